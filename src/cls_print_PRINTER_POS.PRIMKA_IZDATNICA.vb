' Prints two warehouse documents, PRIMKA and IZDATNICA, on the POS printer, laying each out from
' the document object passed in and from global configuration flags. Both methods follow the same
' order: open the print interface, reset, optional logo, the shared header, optional print time, a
' caption, header fields, an item table read row by row from a data view, totals, optional footer,
' then feed, cut and close. Formatting is delegated to the API_PRINT_* helpers of this class. Any
' exception is written to the error log under a code unique to the method, and the interface is
' closed on that path too.
Partial Public Class cls_print_PRINTER_POS


    ''' <summary>
    ''' Each item takes two printed lines: name, quantity and line total, then the two prices
    ''' right-aligned beneath, so the column heads printed before the loop use the same two-line
    ''' shape.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_PRIMKA(ByVal InObj As cls_sklad_PRIMKA_Item)
        Try
            Dim ArtCounter As Integer = 0

            ' The interface is opened before any API_PRINT call, and
            ' StartOption_PRINT_INTERFACE_CLOSE is reached both at the end of the Try and in the
            ' Catch.
            StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            ' The logo is sent only when the layout flag is set, and its size comes from the
            ' configured width and height.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            ' The print time comes from Now when printing, not from any date stored on the
            ' document.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PRIMKA)
            ' A nonzero setting adds a second bold caption under the first, and zero prints only
            ' the PRIMKA caption.
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV <> 0 Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_BOLD_2_Centered(str_PRINT_Caption_KALKULACIJA)
            End If

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL(str_PRINT_SYS_BROJ_PRIMKE & " " & InObj.RedniBrojUSistemu)
            API_PRINT_NORMAL(str_PRINT_BROJ_PRIMKE & " " & InObj.Broj)

            ' An unset Date holds 01.01.0001, so year 1 is taken as "no date" and the line is
            ' skipped; the same test guards the booking and due dates below.
            If InObj.Time.Year <> 1 Then
                API_PRINT_NORMAL(str_PRINT_NADNEVAK & " " & InObj.Time.ToString("dd.MM.yyyy"))
            End If

            If InObj.Time_Knjizenja.Year <> 1 Then
                API_PRINT_NORMAL(str_PRINT_VRIJEME_KNJIZENJA & " " & InObj.Time_Knjizenja.ToString("dd.MM.yyyy HH:mm"))
            End If

            If InObj.Time_Dospijece.Year <> 1 Then
                API_PRINT_NORMAL(str_PRINT_VRIJEME_DOSPIJECA & " " & InObj.Time_Dospijece.ToString("dd.MM.yyyy"))
            End If

            ' A ZPC_ID of -1 means no linked ZPC, and the number line is left out.
            If InObj.ZPC_ID <> -1 Then
                API_PRINT_NORMAL(str_PRINT_ZPC & " " & InObj.ZPC_Broj)
            End If


            ' The supplier caption is always printed, while each supplier field below it appears
            ' only when it is non-empty, so a supplier with no data leaves just the caption.
            API_PRINT_NORMAL_RightAlign(str_PRINT_DOBAVLJAC)
            If InObj.Dobavljac.Naziv <> "" Then
                API_PRINT_NORMAL_RightAlign(InObj.Dobavljac.Naziv)
            End If
            If InObj.Dobavljac.Adresa <> "" Then
                API_PRINT_NORMAL_RightAlign(InObj.Dobavljac.Adresa)
            End If
            If InObj.Dobavljac.Mjesto <> "" Then
                API_PRINT_NORMAL_RightAlign(InObj.Dobavljac.Mjesto)
            End If
            If InObj.Dobavljac.MB <> "" Then
                API_PRINT_NORMAL_RightAlign(str_PRINT_MB & " " & InObj.Dobavljac.MB)
            End If
            If InObj.Dobavljac.OIB <> "" Then
                API_PRINT_NORMAL_RightAlign(str_PRINT_OIB & " " & InObj.Dobavljac.OIB)
            End If

            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            ' The item count is printed even when it is 0; only the table and its separators
            ' depend on there being rows.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & InObj.ArtikliList_DView.Count)

            Dim tmp_ArtName As String
            Dim tmp_Art_KOLICINA, tmp_Art_UKUPNO, tmp_Art_MPC, tmp_Art_ZADUZ_MPC As Double

            If InObj.ArtikliList_DView.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_ARTIKAL, str_PRINT_GR_HEAD_KOL, str_PRINT_GR_HEAD_UKUPNO)
                API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_MPC, str_PRINT_GR_HEAD_ZADUZENJE_MPC)
                API_PRINT_NORMAL_Line_Full()
                ' The row count is read once before the loop.
                Dim loop_limit As Integer = InObj.ArtikliList_DView.Count
                For ArtCounter = 0 To (loop_limit - 1)

                    ' Fields are read by column name from the data view, so a column missing from
                    ' its query throws and the error ends up in the Catch below.
                    tmp_ArtName = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ArtikliList_DView(ArtCounter)("ar_naziv"))
                    tmp_Art_KOLICINA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ArtikliList_DView(ArtCounter)("ps_ar_kolicina"))
                    tmp_Art_UKUPNO = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ArtikliList_DView(ArtCounter)("ps_tot_ukupno"))
                    tmp_Art_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ArtikliList_DView(ArtCounter)("ps_calc_mpc"))
                    tmp_Art_ZADUZ_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ArtikliList_DView(ArtCounter)("ps_zaduzenje_mpc"))


                    ' Quantities get three decimals and money two, with group separators from the
                    ' current culture, so 1234.5 prints as "1,234.500" and "1,234.50" in an
                    ' English culture.
                    API_PRINT_NORMAL_3_Columns(tmp_ArtName, tmp_Art_KOLICINA.ToString("####,##0.000"), tmp_Art_UKUPNO.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(tmp_Art_MPC.ToString("####,##0.00"), tmp_Art_ZADUZ_MPC.ToString("####,##0.00"))

                    API_PRINT_NORMAL_Enter()

                Next

                API_PRINT_NORMAL_Line_Full()
            End If

            ' The totals are printed whether or not the item table had rows.
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_MARZA_UKUPNO, InObj.Iznos_MARZA.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()


            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_POV_NAK, InObj.Iznos_Zaduzenje_PovNaknada.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_VPC, InObj.Iznos_Zaduzenje_Netto.ToString("####,##0.00"))
            ' PDV amounts are printed only for a business inside the PDV system, while the total
            ' line is printed either way.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_PDV, InObj.Iznos_Zaduzenje_PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_ZADUZENJE_UKUPNO, InObj.Iznos_Zaduzenje_Total.ToString("####,##0.00"))

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()


            ' A second block prints the document's own base, PDV and total, separate from the
            ' charge amounts above.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Iznos_Netto.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Iznos_PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Iznos_Total.ToString("####,##0.00"))


            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' The paper is fed and cut before the interface is closed, so the cut comes after the
            ' last line.
            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The log entry is the method's code, a CR LF pair and the full exception text, and
            ' the interface is closed afterwards so a failed job does not leave it open.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("476550000" & Chr(13) & Chr(10) & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try


    End Sub

    ''' <summary>
    ''' The sequence matches the PRIMKA method. It differs in the caption source, a two-column item
    ''' row, two total blocks (nabava and zaduzenje) and, for PDV businesses, two tax recap tables.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_IZDATNICA(ByVal InObj As cls_sklad_IZDATNICA_Item)
        Try

            Dim ArtCounter As Integer = 0

            StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            ' An empty configured name falls back to the built-in IZDATNICA caption; otherwise the
            ' configured text replaces it completely.
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_IZDATNICA_NAZIV = "" Then
                API_PRINT_BOLD_2_Centered(str_PRINT_Caption_IZDATNICA)
            Else
                API_PRINT_BOLD_2_Centered(varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_IZDATNICA_NAZIV)
            End If


            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL(str_PRINT_BROJ & " " & InObj.Broj)

            If InObj.Time.Year <> 1 Then
                ' Unlike the PRIMKA date, this date also prints hours and minutes.
                API_PRINT_NORMAL(str_PRINT_NADNEVAK & " " & InObj.Time.ToString("dd.MM.yyyy HH:mm"))
            End If
            ' A MjestoOtpremeID of -1 means no dispatch place, so the name is not printed.
            If InObj.MjestoOtpremeID <> -1 Then
                API_PRINT_NORMAL(str_PRINT_MJESTO_OTPREME & " " & InObj.MjestoOtpremeName)
            End If
            ' Description and note lines appear only when their text is non-empty.
            If InObj.Opis <> "" Then
                API_PRINT_NORMAL(str_PRINT_OPIS & " " & InObj.Opis)
            End If
            If InObj.Napomena <> "" Then
                API_PRINT_NORMAL(str_PRINT_NAPOMENA & " " & InObj.Napomena)
            End If


            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & InObj.Result_DView.Count)

            Dim tmp_ArtName As String
            Dim tmp_Art_KOLICINA, tmp_Art_UKUPNO_MPC, tmp_Art_MPC As Double
            ' The two header lines mirror the two lines printed for each row: name with quantity,
            ' then price with line total.
            If InObj.Result_DView.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_ARTIKAL, str_PRINT_GR_HEAD_KOLICINA)
                API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_MPC, str_PRINT_GR_HEAD_UKUPNO_MPC)
                API_PRINT_NORMAL_Line_Full()

                For ArtCounter = 0 To (InObj.Result_DView.Count - 1)


                    tmp_ArtName = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView(ArtCounter)("ar_naziv"))
                    ' These column names use the is_ prefix and come from Result_DView, not from
                    ' the PRIMKA item view.
                    tmp_Art_KOLICINA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView(ArtCounter)("is_kolicina"))
                    tmp_Art_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView(ArtCounter)("is_mpc"))
                    tmp_Art_UKUPNO_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView(ArtCounter)("is_tot_ukupno"))


                    API_PRINT_NORMAL_LeftAndRight_Smart(tmp_ArtName, tmp_Art_KOLICINA.ToString("####,##0.000"))
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(tmp_Art_MPC.ToString("####,##0.00"), tmp_Art_UKUPNO_MPC.ToString("####,##0.00"))
                    API_PRINT_NORMAL_Enter()

                Next

                API_PRINT_NORMAL_Line_Full()
            End If

            API_PRINT_NORMAL_Enter()
            ' The return fee total is printed even when the item list is empty.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_POV_NAK, InObj.Count_POVRATNA_NAKNADA.ToString("####,##0.00"))


            API_PRINT_NORMAL_Enter()
            ' Each total block has a centered caption, then base, optional PDV and a bold total,
            ' and the nabava block always comes before the zaduzenje block.
            API_PRINT_NORMAL_Centered(str_PRINT_UKUPNO_NABAVA)
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Count_Nabava_OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Count_Nabava_PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Count_Nabava_UKUPNO.ToString("####,##0.00"))

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_UKUPNO_ZADUZENJE)
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Count_Zaduzenje_PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Count_Zaduzenje_UKUPNO.ToString("####,##0.00"))

            ' The tax recap needs both the PDV flag and at least one row; each row prints the tax
            ' name, base and amount in three columns.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                If InObj.Rekap_Poreza_NABAVA_DView.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_REKAP_POREZA_NABAVA)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(str_PRINT_POREZ_NAZIV, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)

                    Dim tmp_Porez_NAZIV As String
                    Dim tmp_Porez_OSNOVICA, tmp_Porez_PDV As Double

                    ' ArtCounter is reused as the loop index, and the For statement sets it back
                    ' to 0, so its value from the item loop does not matter.
                    For ArtCounter = 0 To (InObj.Rekap_Poreza_NABAVA_DView.Count - 1)


                        tmp_Porez_NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekap_Poreza_NABAVA_DView(ArtCounter)("gpdv_name"))
                        tmp_Porez_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_NABAVA_DView(ArtCounter)("OSNOVICA"))
                        tmp_Porez_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_NABAVA_DView(ArtCounter)("PDV"))

                        API_PRINT_NORMAL_3_Columns(tmp_Porez_NAZIV, tmp_Porez_OSNOVICA.ToString("####,##0.00"), tmp_Porez_PDV.ToString("####,##0.00"))
                    Next
                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' The zaduzenje recap follows the nabava recap with the same layout, reading
                ' gpdv_name, OSNOVICA and PDV from its own view.
                If InObj.Rekap_Poreza_ZADUZENJE_DView.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_REKAP_POREZA_ZADUZENJE)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(str_PRINT_POREZ_NAZIV, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)

                    Dim tmp_Porez_NAZIV As String
                    Dim tmp_Porez_OSNOVICA, tmp_Porez_PDV As Double
                    For ArtCounter = 0 To (InObj.Rekap_Poreza_ZADUZENJE_DView.Count - 1)

                        tmp_Porez_NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekap_Poreza_ZADUZENJE_DView(ArtCounter)("gpdv_name"))
                        tmp_Porez_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_ZADUZENJE_DView(ArtCounter)("OSNOVICA"))
                        tmp_Porez_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_ZADUZENJE_DView(ArtCounter)("PDV"))

                        API_PRINT_NORMAL_3_Columns(tmp_Porez_NAZIV, tmp_Porez_OSNOVICA.ToString("####,##0.00"), tmp_Porez_PDV.ToString("####,##0.00"))
                    Next

                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            ' The footer line is printed only when the layout flag asks for it, after a blank
            ' line.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' This code differs from the one in the PRIMKA method, so the log shows which document
            ' failed to print.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("476550002" & Chr(13) & Chr(10) & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

End Class
