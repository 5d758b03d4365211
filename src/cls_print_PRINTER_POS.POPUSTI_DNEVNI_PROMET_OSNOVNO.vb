' Prints two reports on the receipt printer: a discount report and a per-day turnover report. Both
' methods follow the same sequence: open the print interface, reset the printer, print the
' optional logo, header and print time, then a caption and date range, the body rows, totals and
' an optional footer, and finally feed, cut and close. Every value comes from a report object that
' was filled beforehand, together with configuration and localized caption strings from the
' imported modules. The VAT-registration flag in varConfig_FISKALIZACIJA decides whether per-rate
' tables and VAT amounts are printed. Any exception is logged with a fixed numeric prefix, and the
' print interface is still closed.
Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_LOG_ERRORS

Partial Public Class cls_print_PRINTER_POS

    ''' <summary>
    ''' Prints three consecutive sections from one per-rate table: amounts without discount, amounts
    ''' with discount, and their difference. Each section reads its own column prefix (BezPopusta_,
    ''' SaPopustom_, Razlika_) from the same rows and its own group of totals from In_Obj, so the
    ''' three sections must stay in the same layout to line up on paper.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_POS_IZVJESCE_POPUSTI(ByVal In_Obj As cls_izvj_Rest_POPUSTI_IZVJESTAJ)
        Try
            'DEFINE
            Dim varDB_PDV_Vrijednost As Double
            Dim varDB_OSNOVICA As Double
            Dim varDB_TOTAL As Double
            Dim varDB_Naziv_POREZA As String = ""

            ' The interface has to be open before any API_PRINT call. Both the normal end and the
            ' Catch block close it again.
            StartOption_PRINT_INTERFACE_OPEN()

            ' The reset comes before the logo and header, so formatting left over from an earlier
            ' print job does not affect this report.
            API_PRINT_RESET()
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then : API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT) : End If
            MAIN_Print_HEADER()

            ' The print time is the current clock formatted as day.month.year with 24-hour time,
            ' and it is printed only when the option is on.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then : API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm")) : End If

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_IZVJESTAJ_POPUSTA)
            ' Only the date part of the query range is printed; any time component of
            ' Query_Date_Start or Query_Date_End is dropped.
            API_PRINT_BOLD_1_Centered(In_Obj.Query_Date_Start.ToString("dd.MM.yyyy") & "-" & In_Obj.Query_Date_End.ToString("dd.MM.yyyy"))
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()

            ' The row count is read once and reused by all three loops, so every section walks the
            ' same rows in the same order. For an empty table the loops run as 0 To -1, which
            ' executes zero times, and each section shows only its header lines and the totals.
            Dim iTotal_lines_IN_Printer As Integer = In_Obj.DTable_Rekap_Poreza_FULL.Rows.Count

            'ISPIS POREZA BEZ POPUSTA
            API_PRINT_NORMAL_Centered(str_frmPrintA4_lbl_IZVJESTAJ_BEZ_POPUSTA)

            ' The per-rate table is printed only for VAT-registered operation. Otherwise the
            ' section has just its caption and the totals block that follows the If.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                '---
                API_PRINT_NORMAL_Line_Full()

                ' The two header lines match the two lines printed for each row: tax name with
                ' base, then VAT with total, right aligned.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)

                API_PRINT_NORMAL_Line_Full()


                ' Each field passes through the mod_convert_data helpers before formatting. The
                ' tax name column gpdv_name is shared by all three sections, while the amount
                ' columns differ per section.
                For RB_NAR = 0 To iTotal_lines_IN_Printer - 1
                    'Čitanje iz doataset-a
                    varDB_PDV_Vrijednost = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("BezPopusta_TOT_PDV"))

                    varDB_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("BezPopusta_TOT_OSNOVICA"))

                    varDB_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("BezPopusta_TOTAL"))

                    varDB_Naziv_POREZA = mod_convert_data_DB_To_APP_Get_TEXT(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("gpdv_name"))

                    'Ispis PDV
                    '---------------------------------------------------------------
                    API_PRINT_NORMAL_LeftAndRight_Smart(varDB_Naziv_POREZA, varDB_OSNOVICA.ToString("####,##0.00"))
                    ' The format "####,##0.00" groups thousands, keeps at least one integer digit
                    ' and always shows two decimals. For example, 1234.5 becomes 1,234.50 when the
                    ' culture uses a comma group separator and a dot decimal separator; the actual
                    ' separators follow the current culture.
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(varDB_PDV_Vrijednost.ToString("####,##0.00"), varDB_TOTAL.ToString("####,##0.00"))
                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            'Standardni iznosi ukupnog PDV-a, Osnovice, i UKUPNO - BEZ POPUSTA
            '---------------------------------------------------------------
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, In_Obj.Total_BEZ_POPUSTA_PovNak.ToString("####,##0.00"))
            ' The totals block is printed whether or not the operation is VAT-registered. Its
            ' values come directly from In_Obj and are not summed from the rows printed above.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, In_Obj.Total_BEZ_POPUSTA_Osnovica.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, In_Obj.Total_BEZ_POPUSTA_PDV.ToString("####,##0.00"))
            ' The grand total uses the larger bold style, which sets it apart from the component
            ' lines.
            API_PRINT_BOLD_2_LeftAndRight_Smart(str_PRINT_UKUPNO, In_Obj.Total_BEZ_POPUSTA_Ukupno.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()

            'ISPIS POREZA S POPUSTOM
            API_PRINT_NORMAL_Centered(str_frmPrintA4_lbl_IZVJESTAJ_SA_POPUSTOM)
            ' Same layout as the first section, but the rows are read from the SaPopustom_
            ' columns.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                '---
                API_PRINT_NORMAL_Line_Full()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)

                API_PRINT_NORMAL_Line_Full()

                ' This loop reuses the row count captured before the first section.
                For RB_NAR = 0 To iTotal_lines_IN_Printer - 1
                    'Čitanje iz doataset-a
                    varDB_PDV_Vrijednost = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("SaPopustom_TOT_PDV"))

                    varDB_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("SaPopustom_TOT_OSNOVICA"))

                    varDB_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("SaPopustom_TOTAL"))

                    varDB_Naziv_POREZA = mod_convert_data_DB_To_APP_Get_TEXT(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("gpdv_name"))

                    'Ispis PDV
                    '---------------------------------------------------------------
                    API_PRINT_NORMAL_LeftAndRight_Smart(varDB_Naziv_POREZA, varDB_OSNOVICA.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(varDB_PDV_Vrijednost.ToString("####,##0.00"), varDB_TOTAL.ToString("####,##0.00"))
                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            'Standardni iznosi ukupnog PDV-a, Osnovice, i UKUPNO - S POPUSTOM
            '---------------------------------------------------------------
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, In_Obj.Total_SA_POPUSTOM_PovNak.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, In_Obj.Total_SA_POPUSTOM_Osnovica.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, In_Obj.Total_SA_POPUSTOM_PDV.ToString("####,##0.00"))
            API_PRINT_BOLD_2_LeftAndRight_Smart(str_PRINT_UKUPNO, In_Obj.Total_SA_POPUSTOM_Ukupno.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()

            'ISPIS RAZLIKE POREZA
            API_PRINT_NORMAL_Centered(str_frmPrintA4_lbl_IZVJESTAJ_RAZLIKE)
            ' The difference rows are read from the Razlika_ columns as stored in the table;
            ' nothing is subtracted here, so they are consistent with the other two sections only
            ' if the table was filled that way.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                '---
                API_PRINT_NORMAL_Line_Full()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)

                API_PRINT_NORMAL_Line_Full()

                For RB_NAR = 0 To iTotal_lines_IN_Printer - 1
                    'Čitanje iz doataset-a
                    varDB_PDV_Vrijednost = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("Razlika_TOT_PDV"))

                    varDB_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("Razlika_TOT_OSNOVICA"))

                    varDB_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("Razlika_TOTAL"))

                    varDB_Naziv_POREZA = mod_convert_data_DB_To_APP_Get_TEXT(In_Obj.DTable_Rekap_Poreza_FULL.Rows(RB_NAR)("gpdv_name"))

                    'Ispis PDV
                    '---------------------------------------------------------------
                    API_PRINT_NORMAL_LeftAndRight_Smart(varDB_Naziv_POREZA, varDB_OSNOVICA.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(varDB_PDV_Vrijednost.ToString("####,##0.00"), varDB_TOTAL.ToString("####,##0.00"))
                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            'Standardni iznosi ukupnog PDV-a, Osnovice, i UKUPNO - RAZLIKE
            '---------------------------------------------------------------
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, In_Obj.Total_RAZLIKA_PovNak.ToString("####,##0.00"))
            ' The difference totals also come from In_Obj rather than being computed from the two
            ' blocks above.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, In_Obj.Total_RAZLIKA_Osnovica.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, In_Obj.Total_RAZLIKA_PDV.ToString("####,##0.00"))
            API_PRINT_BOLD_2_LeftAndRight_Smart(str_PRINT_UKUPNO, In_Obj.Total_RAZLIKA_Ukupno.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()

            ' The optional footer is preceded by one extra blank line.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' The order is feed, then cut, then close, so the cut command is sent while the
            ' interface is still open.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Any exception in the Try body lands here. If it happens before the cut, the cut is
            ' never sent. The log entry holds the fixed numeric prefix followed by the full
            ' exception text, and then the interface is closed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474277614" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Pravi jedan izvještaj dnevnog prometa.
    ''' Enumbr CLS_IZVJ_LISTA_DNEVNI_PROMETI
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO(ByVal InObj As cls_izvj_List_DNEVNI_PROMETI_Osnovno)
        ' Prints one line block per day from ListaPrometaDView, then period totals from
        ' Tot_DnevniPromet_Fin_OSNOVNO_Obj, then a per-rate tax recap when the operation is
        ' VAT-registered. The totals and the recap are read from that object and are not
        ' accumulated from the printed day rows.
        Try
            'DEFINE
            Dim VARDB_Datum_PROMETA_DATETIME As DateTime
            ' This is an Integer that is filled from a Double conversion. VB's implicit conversion
            ' rounds the value to the nearest whole number instead of truncating it.
            Dim varDB_Broj_Racuna As Integer
            Dim varDB_POVRATNA_NAKNADA As Double
            Dim varDB_OSNOVICA As Double
            Dim varDB_PDV As Double
            Dim varDB_TOTAL As Double

            Dim varDB_Naziv_POREZA As String = ""

            ' These hold the first and last invoice text for the day, printed as read without any
            ' formatting.
            Dim varDB_PocetniRacunFull As String = ""
            Dim varDB_ZavrsniRacunFull As String = ""

            StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then : API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT) : End If
            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then : API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm")) : End If

            ' The caption is split over two bold lines and is followed by the period label and the
            ' date range, with dates only.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_DNEVNI_PROMET_DANI_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_DNEVNI_PROMET_DANI_2)
            API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
            API_PRINT_BOLD_1_Centered(InObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_End.ToString("dd.MM.yyyy"))
            API_PRINT_NORMAL_Enter()

            ' The item count is printed even when it is zero.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_STAVKI_U_LISTI & " " & InObj.ListaPrometaDView.Count)
            ' The column header and the day rows are skipped for an empty view. The totals and the
            ' recap below are still printed.
            If InObj.ListaPrometaDView.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()

                ' The three header lines mirror the three lines of each row: date, invoice count
                ' and total; first and last invoice indented by three spaces; then base, POV_NAK
                ' and VAT, right aligned.
                API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_NADNEVAK, str_PRINT_GR_HEAD_BR_RAC, str_PRINT_GR_HEAD_UKUPNO)
                API_PRINT_NORMAL_LeftAndRight_Smart("   " & str_PRINT_GR_HEAD_POCETNI_RACUN, str_PRINT_GR_HEAD_ZAVRSNI_RACUN)
                API_PRINT_NORMAL_3_Columns_RightAlign(str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_POV_NAK, str_PRINT_GR_HEAD_PDV)
                API_PRINT_NORMAL_Line_Full()

                ' Rows are printed in the view's current order, each accessed by index and then by
                ' column name.
                For iRow = 0 To InObj.ListaPrometaDView.Count - 1
                    'Čitanje iz doataset-a
                    VARDB_Datum_PROMETA_DATETIME = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaPrometaDView(iRow)("rz_dan"))

                    varDB_POVRATNA_NAKNADA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaPrometaDView(iRow)("POV_NAK"))

                    ' The converted Double is assigned to an Integer here, so a stored value such
                    ' as 12.0 prints as 12.
                    varDB_Broj_Racuna = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaPrometaDView(iRow)("BR_RACUNA"))

                    varDB_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaPrometaDView(iRow)("OSNOVICA"))

                    varDB_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaPrometaDView(iRow)("PDV"))

                    varDB_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaPrometaDView(iRow)("TOTAL"))

                    varDB_PocetniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaPrometaDView(iRow)("PocetniRacunFull"))
                    varDB_ZavrsniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaPrometaDView(iRow)("ZavrsniRacunFull"))

                    'Ispis PDV
                    '---------------------------------------------------------------
                    API_PRINT_NORMAL_3_Columns(VARDB_Datum_PROMETA_DATETIME.ToString("dd.MM.yyyy"), varDB_Broj_Racuna, varDB_TOTAL.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart("   " & varDB_PocetniRacunFull, varDB_ZavrsniRacunFull)
                    ' Without VAT registration, the third column prints "-" in place of the
                    ' amount, so the three-column alignment stays the same.
                    If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                        API_PRINT_NORMAL_3_Columns_RightAlign(varDB_OSNOVICA.ToString("####,##0.00"), varDB_POVRATNA_NAKNADA.ToString("####,##0.00"), varDB_PDV.ToString("####,##0.00"))
                    Else
                        API_PRINT_NORMAL_3_Columns_RightAlign(varDB_OSNOVICA.ToString("####,##0.00"), varDB_POVRATNA_NAKNADA.ToString("####,##0.00"), "-")
                    End If
                    ' A full separator line closes each day's block, including the last one.
                    API_PRINT_NORMAL_Line_Full()
                Next
            End If

            'Standardni iznosi ukupnog PDV-a, Osnovice, i UKUPNO
            '---------------------------------------------------------------
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_OSNOVICA.ToString("####,##0.00"))
            ' The VAT total line is left out entirely for non-registered operation, while the base
            ' and total lines are always printed.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_PDV.ToString("####,##0.00"))
            End If
            ' The grand total uses bold style 1 here, whereas the discount report uses style 2.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_TOTAL.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()

            'Rekapitulacija poreza
            '---------------------------------------------------------------
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' The recap needs both VAT registration and at least one row. It reuses varDB_PDV,
                ' varDB_OSNOVICA and varDB_TOTAL, which still hold the last day's values but are
                ' overwritten before each recap line is printed.
                If InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Line_Full()

                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)

                    API_PRINT_NORMAL_Line_Full()

                    ' Each recap row prints two lines in the same layout as the header above it.
                    For Row_Nar = 0 To InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows.Count - 1
                        'Čitanje iz doataset-a
                        varDB_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(Row_Nar)("PDV"))

                        varDB_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(Row_Nar)("OSNOVICA"))

                        varDB_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(Row_Nar)("TOTAL"))

                        varDB_Naziv_POREZA = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(Row_Nar)("gpdv_name"))

                        'Ispis PDV
                        '---------------------------------------------------------------
                        API_PRINT_NORMAL_LeftAndRight_Smart(varDB_Naziv_POREZA, varDB_OSNOVICA.ToString("####,##0.00"))
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(varDB_PDV.ToString("####,##0.00"), varDB_TOTAL.ToString("####,##0.00"))
                    Next
                    API_PRINT_NORMAL_Line_Full()
                End If
            End If


            ' The optional footer, preceded by one blank line, is the same as in the discount
            ' report.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' Feed, cut and close run in the same order as in the discount report.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Same handling as the discount report, with a different fixed numeric prefix, so the
            ' log shows which report failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200016" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

End Class
