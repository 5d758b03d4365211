' Prints three warehouse reports on the POS receipt printer: an item card with one block per stock
' movement over a period, a material journal with inbound and outbound quantities and values per
' item, and a detailed stock-on-date list with optional tax recapitulations. Each method follows
' the same sequence: open the print interface, reset, optional logo, the shared header, optional
' print time, captions, a column header and one block per row, precomputed totals, optional
' footer, feed, cut and close. Row values come from DataView or DataTable columns looked up by
' name through the mod_convert_data helpers, so the report objects passed in must carry those
' columns. On an exception the error is logged with a report-specific code and the interface is
' closed again.
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_LOG_ERRORS
Imports BluePOSM.mod_CONVERT_DATA

Partial Public Class cls_print_PRINTER_POS


#Region "PRINT - IZVJESTAJI > SKLADIŠTE"

    ''' <summary>
    ''' Prints the item card from a prepared cls_sklad_REPORT_Kartica_Artikla. The article and
    ''' period come from the report object, the movement rows from tbl_DView_Result_PERIOD, and the
    ''' closing quantity and financial totals from its var_period_ fields; nothing is summed here.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_KARTICA_ARTIKLA(ByVal InObj As cls_sklad_REPORT_Kartica_Artikla)

        Try

            Dim i As Integer = 0

            ' Holds the current row's values. They are overwritten on each loop pass, so nothing
            ' carries over from one row to the next.
            Dim PrintRBr As Integer
            Dim PrintDate As DateTime
            Dim PrintDoc_Type_TEXT As String
            Dim PrintKOL_Ulaz As Double
            Dim PrintKOL_Izlaz As Double
            Dim PrintZaduzenje_MPC As Double
            Dim PrintRazduzenje_MPC As Double
            Dim PrintStanje As Double
            Dim PrintSaldo As Double


            ' Opens the interface before any API_PRINT_ call; every output call below writes to it
            ' until StartOption_PRINT_INTERFACE_CLOSE at the end or in the Catch.
            Call StartOption_PRINT_INTERFACE_OPEN()
            Call API_PRINT_RESET()

            ' The logo is printed only when the layout config enables it, sized by the configured
            ' width and height.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                Call API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If


            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' Uses the local clock at print time, not a date from the report object.
                Call API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now().ToString("dd.MM.yyyy HH:mm"))
            End If

            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_MAT_KARTICA_1)
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_MAT_KARTICA_2)
            Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
            ' Prints the period range with dates only; the time part of res_Date_Start and
            ' res_Date_End is dropped.
            Call API_PRINT_BOLD_1_Centered(InObj.res_Date_Start.ToString("dd.MM.yyyy") & "-" & InObj.res_Date_End.ToString("dd.MM.yyyy"))

            ' Counts every row in the view, including rows with RedBr = -1 that the loop prints
            ' without a sequence number.
            Call API_PRINT_NORMAL_Centered(str_PRINT_BR_UNOSA_U_LISTI & " " & CStr(InObj.tbl_DView_Result_PERIOD.Count))

            Call API_PRINT_NORMAL_Enter()


            Call API_PRINT_NORMAL(str_PRINT_NAZIV_ARTIKLA & " " & InObj.res_Artikal_Obj.naziv)



            ' The unit line is left out when jmj is an empty string.
            If InObj.res_Artikal_Obj.jmj <> "" Then
                Call API_PRINT_NORMAL(str_PRINT_JMJ & " " & InObj.res_Artikal_Obj.jmj)
            End If

            ' A grupa_id of -1 leaves out the group line, so grupa_naziv is only printed for an
            ' article that has a group id.
            If InObj.res_Artikal_Obj.grupa_id <> -1 Then
                Call API_PRINT_NORMAL(str_PRINT_GRUPA_ARTIKLA & " " & InObj.res_Artikal_Obj.grupa_naziv)
            End If


            Call API_PRINT_NORMAL_Enter()

            ' With no rows, the header and the loop are skipped, but the separator line and both
            ' totals blocks below still print.
            If InObj.tbl_DView_Result_PERIOD.Count <> 0 Then

                Call API_PRINT_NORMAL_Line_Full()
                ' The header spans three printed lines in the same layout the loop uses for each
                ' row, so each heading stands above its value.
                Call API_PRINT_NORMAL(str_PRINT_GR_HEAD_BROJ & "    " & str_PRINT_GR_HEAD_NADNEVAK & "    " & str_PRINT_GR_HEAD_DOC_TYPE)
                Call API_PRINT_NORMAL_RightAlign(str_PRINT_GR_HEAD_KOL_ULAZ & "    " & str_PRINT_GR_HEAD_KOL_IZLAZ & "    " & str_PRINT_GR_HEAD_KOL_STANJE)
                Call API_PRINT_NORMAL_3_Columns_RightAlign(str_PRINT_GR_HEAD_ZADUZENJE_MPC, str_PRINT_GR_HEAD_RAZDUZENJE_MPC, str_PRINT_GR_HEAD_SALDO)
                Call API_PRINT_NORMAL_Line_Full()



                For i = 0 To InObj.tbl_DView_Result_PERIOD.Count - 1

                    ' The column names must match the view exactly, including the spelling of
                    ' "Raduzenje_MPC" below; a missing column throws and sends control to the
                    ' Catch.
                    PrintRBr = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(InObj.tbl_DView_Result_PERIOD.Item(i).Item("RedBr")))
                    PrintDate = mod_convert_data_DB_To_APP_Get_DATE(InObj.tbl_DView_Result_PERIOD.Item(i).Item("Dokument_Datum"))
                    PrintDoc_Type_TEXT = mod_convert_data_DB_To_APP_Get_TEXT(InObj.tbl_DView_Result_PERIOD.Item(i).Item("Dokument_Type"))
                    PrintKOL_Ulaz = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.tbl_DView_Result_PERIOD.Item(i).Item("Kolicina_Ulaz")))
                    PrintKOL_Izlaz = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.tbl_DView_Result_PERIOD.Item(i).Item("Kolicina_Izlaz")))
                    PrintStanje = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.tbl_DView_Result_PERIOD.Item(i).Item("Kolicina_Stanje")))
                    PrintZaduzenje_MPC = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.tbl_DView_Result_PERIOD.Item(i).Item("Zaduzenje_MPC")))
                    PrintRazduzenje_MPC = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.tbl_DView_Result_PERIOD.Item(i).Item("Raduzenje_MPC")))
                    PrintSaldo = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.tbl_DView_Result_PERIOD.Item(i).Item("Saldo")))


                    ' A row with RedBr = -1 prints only its document type text, indented, plus the
                    ' quantity balance and the saldo; its date, in/out quantities and MPC amounts
                    ' are read but not printed.
                    If PrintRBr = -1 Then

                        Call API_PRINT_NORMAL("                         " & PrintDoc_Type_TEXT)
                        ' Quantities use three decimals with digit grouping under the current
                        ' culture, e.g. 1234.5 prints as "1,234.500" under en-US or "1.234,500"
                        ' under hr-HR.
                        Call API_PRINT_NORMAL_RightAlign(PrintStanje.ToString("####,##0.000"))
                        ' The two empty strings keep the saldo in the third right-aligned column,
                        ' under the same heading as on normal rows.
                        Call API_PRINT_NORMAL_3_Columns_RightAlign("", "", PrintSaldo.ToString("####,##0.00"))
                        Call API_PRINT_NORMAL_Enter()

                    Else

                        ' Normal rows print number, date with time, and document type on the first
                        ' line, then quantities, then amounts, matching the three-line header.
                        Call API_PRINT_NORMAL(CStr(PrintRBr) & "    " & PrintDate.ToString("dd.MM.yyyy HH:mm") & "    " & PrintDoc_Type_TEXT)
                        Call API_PRINT_NORMAL_RightAlign(PrintKOL_Ulaz.ToString("####,##0.000") & "    " & PrintKOL_Izlaz.ToString("####,##0.000") & "    " & PrintStanje.ToString("####,##0.000"))
                        Call API_PRINT_NORMAL_3_Columns_RightAlign(PrintZaduzenje_MPC.ToString("####,##0.00"), PrintRazduzenje_MPC.ToString("####,##0.00"), PrintSaldo.ToString("####,##0.00"))
                        Call API_PRINT_NORMAL_Enter()

                    End If

                Next

            End If

            ' These totals are taken from the report object as prepared, so they can differ from
            ' the printed rows if the view was filtered after the totals were computed.
            Call API_PRINT_NORMAL_Line_Full()
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNA_KOLICINA, InObj.var_period_Start_KOLICINA.ToString("####,##0.000"))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNA_ULAZNA_KOLICINA, InObj.var_period_KOLICINA_ULAZ.ToString("####,##0.000"))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNA_IZLAZNA_KOLICINA, InObj.var_period_KOLICINA_IZLAZ.ToString("####,##0.000"))
            Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_STANJE, InObj.var_period_KOLICINA_STANJE.ToString("####,##0.000"))


            Call API_PRINT_NORMAL_Enter()
            ' The financial block mirrors the quantity block: opening saldo, debit, credit and the
            ' bold closing saldo, with two decimals.
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_SALDO, InObj.var_period_Start_SALDO.ToString("####,##0.00"))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNO_DUGUJE, InObj.var_period_FIN_ZADUZENJE.ToString("####,##0.00"))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNO_POTRAZUJE, InObj.var_period_FIN_RAZDUZENJE.ToString("####,##0.00"))
            Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_SALDO, InObj.var_period_FIN_SALDO.ToString("####,##0.00"))


            ' The footer text is printed only when the layout config enables it.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then

                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)

            End If

            ' The paper is fed before the cut command; the interface is closed only after the cut
            ' has been sent.
            Call API_PRINT_NORMAL_Enter_Feed()
            Call API_PRINT_REZAC()
            Call StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception

            ' The numeric code in the log tells the three reports apart: 476550010 here, 476550011
            ' for the journal and 476550009 for the stock list.
            mod_log_ErrorFileWrite("476550010" & vbCrLf & ex.ToString())
            Call StartOption_PRINT_INTERFACE_CLOSE()

        End Try

    End Sub


    ''' <summary>
    ''' Prints the material journal: one two-line block per item from ResultList_DView with
    ''' inbound/outbound quantities and outbound values by VPC and MPC, then the two outbound totals
    ''' that the report object already holds.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_MATERIJALNI_DNEVNIK(ByVal InObj As cls_sklad_REPORT_Materijalni_Dnevnik)

        Try

            Dim i As Integer = 0

            Dim PrintArtikal As String
            Dim PrintKol_Ulaz As Double
            Dim PrintKol_Izlaz As Double
            Dim PrintIzlaz_VPC As Double
            Dim PrintIzlaz_MPC As Double


            Call StartOption_PRINT_INTERFACE_OPEN()
            Call API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                Call API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If


            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                Call API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now().ToString("dd.MM.yyyy HH:mm"))
            End If

            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_MATERIJALNI_DNEVNIK_1)
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_MATERIJALNI_DNEVNIK_2)
            Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
            Call API_PRINT_BOLD_1_Centered(InObj.DateStart.ToString("dd.MM.yyyy") & "-" & InObj.DateEnd.ToString("dd.MM.yyyy"))

            ' Prints the sort order text supplied by the report object as it stands.
            Call API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            Call API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & CStr(InObj.ResultList_DView.Count))

            If InObj.ResultList_DView.Count <> 0 Then

                Call API_PRINT_NORMAL_Line_Full()
                ' The header spans two lines matching each item block: name with "in / out"
                ' quantities, then the VPC and MPC values.
                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_ARTIKAL, str_PRINT_GR_HEAD_KOL_ULAZ & " / " & str_PRINT_GR_HEAD_KOL_IZLAZ)
                Call API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_IZLAZ_PO_VPC, str_PRINT_GR_HEAD_IZLAZ_PO_MPC)
                Call API_PRINT_NORMAL_Line_Full()


                For i = 0 To InObj.ResultList_DView.Count - 1

                    PrintArtikal = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ResultList_DView.Item(i).Item("ar_naziv"))
                    PrintKol_Ulaz = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ResultList_DView.Item(i).Item("kol_ulaz")))
                    PrintKol_Izlaz = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ResultList_DView.Item(i).Item("kol_izlaz")))
                    PrintIzlaz_VPC = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ResultList_DView.Item(i).Item("Izlaz_VPC")))
                    PrintIzlaz_MPC = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ResultList_DView.Item(i).Item("Izlaz_MPC")))

                    ' Item name on the left, quantities on the right joined by " / ", e.g. inbound
                    ' 12 and outbound 3.5 print as "12.000 / 3.500".
                    Call API_PRINT_NORMAL_LeftAndRight_Smart(PrintArtikal, PrintKol_Ulaz.ToString("####,##0.000") & " / " & PrintKol_Izlaz.ToString("####,##0.000"))
                    ' Outbound values at VPC and MPC use two decimals, aligned to the right.
                    Call API_PRINT_NORMAL_LeftAndRight_RightAlign(PrintIzlaz_VPC.ToString("####,##0.00"), PrintIzlaz_MPC.ToString("####,##0.00"))
                    Call API_PRINT_NORMAL_Enter()

                Next

            End If

            ' Unlike the stock report, this closing line prints even when the list is empty.
            Call API_PRINT_NORMAL_Line_Full()
            Call API_PRINT_NORMAL_Enter()
            ' Totals come from the report object, not from summing the loop values.
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_PRODAJA_PO_VPC, InObj.Total_Izlaz_VPC.ToString("####,##0.00"))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_PRODAJA_PO_MPC, InObj.Total_Izlaz_MPC.ToString("####,##0.00"))


            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then

                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)

            End If

            Call API_PRINT_NORMAL_Enter_Feed()
            Call API_PRINT_REZAC()
            Call StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception

            mod_log_ErrorFileWrite("476550011" & vbCrLf & ex.ToString())
            Call StartOption_PRINT_INTERFACE_CLOSE()

        End Try

    End Sub


    ''' <summary>
    ''' Prints stock on a given date: item rows from DView_STANJE_SKLADISTA with quantity and
    ''' VPC/MPC value, three stock totals, and, for a VAT-registered setup, tax recapitulations for
    ''' purchase and for the charged amount.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_STANJE_NA_DAN_DETALJNO(ByVal InObj As cls_sklad_REPORT_Stanje_Detaljno)

        Try

            Dim i As Integer = 0

            Dim PrintArtikal As String
            Dim PrintStanje_KONTROLNI As Double
            Dim PrintStanje_VPC As Double
            Dim PrintStanje_MPC As Double


            Call StartOption_PRINT_INTERFACE_OPEN()
            Call API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                Call API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If


            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                Call API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now().ToString("dd.MM.yyyy HH:mm"))
            End If

            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_STANJE_SKLADISTA_1)
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_STANJE_SKLADISTA_2)


            Call API_PRINT_BOLD_1_Centered(str_PRINT_NaDan)
            ' Unlike the period reports, the cut-off date is printed with its time.
            Call API_PRINT_BOLD_1_Centered(InObj.DateEnd.ToString("dd.MM.yyyy HH:mm"))

            Call API_PRINT_NORMAL_Centered(InObj.SortBy_Description)


            Call API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & CStr(InObj.DView_STANJE_SKLADISTA.Count))


            ' Each filter line prints only when its description or search text is not empty, so an
            ' unfiltered list shows neither.
            If InObj.Filter_Main_Description <> "" Then
                Call API_PRINT_NORMAL_Centered(str_PT_FILTER & " " & InObj.Filter_Main_Description)
            End If

            If InObj.Filter_Search_Text <> "" Then
                Call API_PRINT_NORMAL_Centered(str_PRINT_SEARCH_TEXT & " " & InObj.Filter_Search_Text)
            End If

            If InObj.DView_STANJE_SKLADISTA.Count <> 0 Then

                Call API_PRINT_NORMAL_Line_Full()
                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_ARTIKAL, str_PRINT_GR_HEAD_KOLICINA)
                Call API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_STANJE_PO_VPC, str_PRINT_GR_HEAD_STANJE_PO_MPC)
                Call API_PRINT_NORMAL_Line_Full()

                For i = 0 To InObj.DView_STANJE_SKLADISTA.Count - 1

                    PrintArtikal = mod_convert_data_DB_To_APP_Get_TEXT(InObj.DView_STANJE_SKLADISTA.Item(i).Item("ar_naziv"))
                    ' kol_stanje is the stock quantity printed on the right of the item line with
                    ' three decimals.
                    PrintStanje_KONTROLNI = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DView_STANJE_SKLADISTA.Item(i).Item("kol_stanje")))
                    PrintStanje_VPC = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DView_STANJE_SKLADISTA.Item(i).Item("stanje_VPC")))
                    PrintStanje_MPC = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DView_STANJE_SKLADISTA.Item(i).Item("stanje_MPC")))

                    Call API_PRINT_NORMAL_LeftAndRight_Smart(PrintArtikal, PrintStanje_KONTROLNI.ToString("####,##0.000"))
                    Call API_PRINT_NORMAL_LeftAndRight_RightAlign(PrintStanje_VPC.ToString("####,##0.00"), PrintStanje_MPC.ToString("####,##0.00"))
                    Call API_PRINT_NORMAL_Enter()

                Next

                ' This closing line prints only when rows exist, so an empty list goes straight to
                ' the totals.
                Call API_PRINT_NORMAL_Line_Full()

            End If


            Call API_PRINT_NORMAL_Enter()
            ' Three totals follow: stock at purchase VPC, at VPC and at MPC, all read from the
            ' report object.
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_STANJE_NAB_VPC, InObj.Total_Stanje_Nabava_VPC.ToString("####,##0.00"))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_STANJE_PO_VPC, InObj.Total_Stanje_VPC.ToString("####,##0.00"))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_STANJE_PO_MPC, InObj.Total_Stanje_MPC.ToString("####,##0.00"))

            ' These locals are shared by both recapitulation loops; each row overwrites them
            ' before printing.
            Dim rWealthDblNABAVE As Double
            Dim rWealthDblPRODAJE As Double
            Dim rWealthDblUKUPNO As Double
            Dim rPorezName As String

            ' Both tax recapitulations print only for a VAT-registered setup and only when their
            ' table has rows; otherwise the report ends after the totals.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then

                If InObj.Rekapitulacija_Poreza_NABAVA.Rows.Count <> 0 Then

                    Call API_PRINT_NORMAL_Enter()
                    Call API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    Call API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_NABAVA)
                    Call API_PRINT_NORMAL_Line_Full()
                    Call API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)
                    Call API_PRINT_NORMAL_Line_Full()

                    ' Reuses i from the item loop; it is reset by the For, so the earlier value
                    ' does not matter.
                    For i = 0 To InObj.Rekapitulacija_Poreza_NABAVA.Rows.Count - 1

                        rWealthDblNABAVE = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_NABAVA.Rows(i).Item("PDV")))
                        rWealthDblPRODAJE = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_NABAVA.Rows(i).Item("OSNOVICA")))
                        rWealthDblUKUPNO = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_NABAVA.Rows(i).Item("UKUPNO")))
                        rPorezName = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekapitulacija_Poreza_NABAVA.Rows(i).Item("gpdv_name"))
                        ' Columns are tax name, base (OSNOVICA) and tax amount (PDV), matching the
                        ' header printed above.
                        Call API_PRINT_NORMAL_3_Columns(rPorezName, rWealthDblPRODAJE.ToString("####,##0.00"), rWealthDblNABAVE.ToString("####,##0.00"))

                    Next

                    Call API_PRINT_NORMAL_Line_Full()

                End If

            End If

            ' The second block repeats the same layout for Rekapitulacija_Poreza_PRODAJA, under
            ' the ZADUZENJE caption instead of NABAVA.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then

                If InObj.Rekapitulacija_Poreza_PRODAJA.Rows.Count <> 0 Then

                    Call API_PRINT_NORMAL_Enter()
                    Call API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    Call API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_ZADUZENJE)
                    Call API_PRINT_NORMAL_Line_Full()
                    Call API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)
                    Call API_PRINT_NORMAL_Line_Full()

                    For i = 0 To InObj.Rekapitulacija_Poreza_PRODAJA.Rows.Count - 1

                        rWealthDblNABAVE = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_PRODAJA.Rows(i).Item("PDV")))
                        rWealthDblPRODAJE = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_PRODAJA.Rows(i).Item("OSNOVICA")))
                        rWealthDblUKUPNO = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_PRODAJA.Rows(i).Item("UKUPNO")))
                        rPorezName = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekapitulacija_Poreza_PRODAJA.Rows(i).Item("gpdv_name"))
                        ' Same column mapping as the purchase block: name, then OSNOVICA, then
                        ' PDV.
                        Call API_PRINT_NORMAL_3_Columns(rPorezName, rWealthDblPRODAJE.ToString("####,##0.00"), rWealthDblNABAVE.ToString("####,##0.00"))

                    Next

                    Call API_PRINT_NORMAL_Line_Full()

                End If

            End If


            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then

                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)

            End If

            ' Feed, cut and close follow the same order as in the other two reports.
            Call API_PRINT_NORMAL_Enter_Feed()
            Call API_PRINT_REZAC()
            Call StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception

            ' Logs code 476550009 with the exception text, then closes the interface so that the
            ' failure does not leave it open.
            mod_log_ErrorFileWrite("476550009" & vbCrLf & ex.ToString())
            Call StartOption_PRINT_INTERFACE_CLOSE()

        End Try

    End Sub


#End Region

End Class
