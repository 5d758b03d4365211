' Prints four kinds of list and a basic financial summary on a POS receipt printer; the file holds
' part of the class. Every public routine follows the same sequence: open the print interface,
' reset, optional logo, header, optional print time, caption, summary lines, column headings, one
' block per row, optional footer, feed, and API_PRINT_REZAC. The list routines read rows by index
' and column name from the list object's Lista_DView, and the financial routine reads totals and a
' tax table from its report object. Shared configuration objects decide whether the logo, print
' time, footer and VAT sections appear. Any exception stops the output, is logged with a numeric
' code unique to the routine, and the interface is closed in the Catch, so each run closes what it
' opened on either path.
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging
Partial Public Class cls_print_PRINTER_POS

#Region " MAIN PRINT "

#Region " OSNOVNO "

    ''' <summary>
    ''' PRINT LISTA ARTIKALA
    ''' </summary>
    Public Sub MAIN_PRINT_OSNOVNO_LISTA_ARTIKALA(ByVal InObj As cls_osn_ARTIKAL_List)

        ' Everything from opening the interface to the final close sits in one Try, so a failure
        ' at any step stops the rest of the job and goes to the Catch below.
        Try

            ' Must run before any API_PRINT call, and every path through this routine later
            ' reaches StartOption_PRINT_INTERFACE_CLOSE exactly once.
            Call StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            ' The logo prints only when the layout config enables it, using the shared company
            ' bitmap and the configured width and height.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' The print time is the current local time, day first and on a 24-hour clock.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If


            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_ARTIKALA)


            ' The filter description is printed even when it is empty, whereas the other lists
            ' skip an empty search text.
            API_PRINT_NORMAL_Centered(str_PRINT_FILTER & " " & InObj.Filter_Main_Description)
            ' The count is taken from the view, so it matches the number of rows the loop below
            ' prints.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & InObj.Lista_DView.Count)

            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Line_Full()
            ' These column headings match the row layout below: code and name on the left, price
            ' on the right.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_SIFRA_ARTIKLA, str_PRINT_GR_HEAD_CIJENA)
            API_PRINT_NORMAL_Line_Full()

            Dim i As Integer
            Dim var_ar_sifra As String
            Dim var_ar_naziv As String
            Dim var_ar_cijena As Double
            ' With an empty view the upper bound is -1, so the loop body never runs and only the
            ' headings are printed.
            For i = 0 To InObj.Lista_DView.Count - 1

                ' Columns are read by name through the conversion helpers; a column missing from
                ' the view throws, which ends the print through the Catch.
                var_ar_sifra = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("ar_sifra"))
                var_ar_naziv = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("ar_naziv"))
                ' Only the ar_cijena_mpc_1 column is printed as the price.
                var_ar_cijena = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Lista_DView.Item(i).Item("ar_cijena_mpc_1")))

                ' The left side reads code, a period, then name. The price format groups thousands
                ' and keeps two decimals with the current culture's separators, so 1234.5 gives
                ' "1,234.50" and 0 gives "0.00" in an English culture.
                API_PRINT_NORMAL_LeftAndRight_Smart(var_ar_sifra & ". " & var_ar_naziv, var_ar_cijena.ToString("####,##0.00"))

            Next


            ' The footer is optional and comes after the last row, separated by one blank line.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then

                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)

            End If

            ' The feed and API_PRINT_REZAC close every successful print, in this order.
            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()

            Call StartOption_PRINT_INTERFACE_CLOSE()


        Catch ex As Exception

            ' The numeric prefix identifies this routine in the error log.
            mod_log_ErrorFileWrite("474200004" & vbNewLine & ex.ToString)

            ' The close is repeated here because the one at the end of the Try is skipped when an
            ' earlier step throws.
            Call StartOption_PRINT_INTERFACE_CLOSE()

        End Try

    End Sub

    ''' <summary>
    ''' PRINT LISTA DJELATNIKA
    ''' </summary>
    Public Sub MAIN_PRINT_OSNOVNO_LISTA_DJELATNIKA(ByVal InObj As cls_osn_DJELATNIK_List)

        Try

            Call StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If


            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_DJELATNIKA)


            ' A search-text line is added only when a search text was entered.
            If InObj.Filter_Search_Text <> "" Then
                API_PRINT_NORMAL_Centered(str_PRINT_SEARCH_TEXT & " " & InObj.Filter_Search_Text)
            End If

            API_PRINT_NORMAL_Centered(str_PRINT_BR_DJELATNIKA_U_LISTI & " " & InObj.Lista_DView.Count)

            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            ' The heading spans three lines that mirror the three lines printed for each employee:
            ' name and label, address and place, OIB and mobile.
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_DJELATNIKA, str_PRINT_GR_HEAD_OZNAKA)
            API_PRINT_NORMAL_RightAlign(str_PRINT_GR_HEAD_ADRESA & ", " & str_PRINT_GR_HEAD_MJESTO)
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_OIB, str_PRINT_GR_HEAD_MOBITEL)
            API_PRINT_NORMAL_Line_Full()

            Dim i As Integer
            Dim var_DJ_name = ""
            Dim var_DJ_oznaka = ""
            Dim var_DJ_OIB = ""
            Dim var_DJ_MOB = ""
            Dim var_adresa As String = ""
            Dim var_mjesto As String = ""
            Dim var_print_adresaMjesto As String = ""

            For i = 0 To InObj.Lista_DView.Count - 1

                ' Cleared on every row so that an address from the previous employee cannot carry
                ' over.
                var_print_adresaMjesto = ""

                var_DJ_name = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("dj_name"))
                var_DJ_oznaka = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("dj_oznaka"))
                var_adresa = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("dj_adresa"))
                var_mjesto = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("dj_mjesto"))
                var_DJ_MOB = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("dj_mob"))
                var_DJ_OIB = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("dj_oib"))

                ' Address and place are joined with ", " only when both exist: address A alone
                ' gives "A", place B alone gives "B", and both give "A, B".
                If var_adresa <> "" Then
                    var_print_adresaMjesto = var_adresa
                End If

                If var_mjesto <> "" Then
                    If var_print_adresaMjesto <> "" Then
                        var_print_adresaMjesto = var_print_adresaMjesto & ", " & var_mjesto
                    Else
                        var_print_adresaMjesto = var_mjesto
                    End If

                End If

                ' Empty name, mobile, address and OIB are replaced with "-" so that no printed
                ' line is blank; the label gets no placeholder and may print empty.
                If var_DJ_name = "" Then
                    var_DJ_name = "-"
                End If

                If var_DJ_MOB = "" Then
                    var_DJ_MOB = "-"
                End If

                If var_print_adresaMjesto = "" Then
                    var_print_adresaMjesto = "-"
                End If

                If var_DJ_OIB = "" Then
                    var_DJ_OIB = "-"
                End If

                API_PRINT_NORMAL_LeftAndRight_Smart(var_DJ_name, var_DJ_oznaka)
                API_PRINT_NORMAL_RightAlign(var_print_adresaMjesto)
                ' The OIB, or its "-" placeholder, is passed through
                ' mod_public_Get_StarsPasswordString rather than printed as read.
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_public_Get_StarsPasswordString(var_DJ_OIB), var_DJ_MOB)
                ' Two blank lines separate employee blocks; the supplier and company lists add no
                ' spacing between rows.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Enter()
            Next
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then

                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)

            End If
            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()

            Call StartOption_PRINT_INTERFACE_CLOSE()


        Catch ex As Exception

            ' The numeric prefix identifies the employee list in the error log; the interface is
            ' then closed.
            mod_log_ErrorFileWrite("474200006" & vbNewLine & ex.ToString)

            Call StartOption_PRINT_INTERFACE_CLOSE()

        End Try

    End Sub

    ''' <summary>
    ''' PRINT LISTA DOBAVLJAČA
    ''' </summary>
    Public Sub MAIN_PRINT_OSNOVNO_LISTA_DOBAVLJACA(ByVal InObj As cls_osn_DOBAVLJAC_List)

        Try

            Call StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If


            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_DOBAVLJACA)


            ' As for employees, the search-text line appears only when the search text is not
            ' empty.
            If InObj.Filter_Search_Text <> "" Then
                API_PRINT_NORMAL_Centered(str_PRINT_SEARCH_TEXT & " " & InObj.Filter_Search_Text)
            End If

            API_PRINT_NORMAL_Centered(str_PRINT_BR_DOBAVLJACA_U_LISTI & " " & InObj.Lista_DView.Count)

            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            API_PRINT_NORMAL_Line_Full()
            ' The heading mirrors the two lines printed for each supplier: name and OIB, then
            ' address and place.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_DOBAVLJACA, str_PRINT_GR_HEAD_NAZIV_OIB)
            API_PRINT_NORMAL_RightAlign(str_PRINT_GR_HEAD_ADRESA & ", " & str_PRINT_GR_HEAD_MJESTO)
            API_PRINT_NORMAL_Line_Full()

            Dim i As Integer
            Dim var_do_name As String
            Dim var_do_oib As String
            Dim var_do_adresa As String = ""
            Dim var_do_mjesto As String = ""
            Dim var_adresaMjesto As String = ""

            For i = 0 To InObj.Lista_DView.Count - 1

                ' Reset per row, as in the employee list.
                var_adresaMjesto = ""

                var_do_name = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("do_name"))
                var_do_oib = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("do_oib"))
                var_do_adresa = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("do_adresa"))
                var_do_mjesto = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("do_mjesto"))


                ' The same join rule as for employees: ", " is placed only between a non-empty
                ' address and a non-empty place.
                If var_do_adresa <> "" Then
                    var_adresaMjesto = var_do_adresa
                End If

                If var_do_mjesto <> "" Then
                    If var_adresaMjesto <> "" Then
                        var_adresaMjesto = var_adresaMjesto & ", " & var_do_mjesto
                    Else
                        var_adresaMjesto = var_do_mjesto
                    End If

                End If


                ' Empty fields print as "-" so each supplier keeps both of its lines.
                If var_do_name = "" Then
                    var_do_name = "-"
                End If

                If var_do_oib = "" Then
                    var_do_oib = "-"
                End If

                If var_adresaMjesto = "" Then
                    var_adresaMjesto = "-"
                End If

                ' Each supplier takes exactly two lines, with no blank line between suppliers.
                API_PRINT_NORMAL_LeftAndRight_Smart(var_do_name, var_do_oib)
                API_PRINT_NORMAL_RightAlign(var_adresaMjesto)

            Next

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then

                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)

            End If

            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()

            Call StartOption_PRINT_INTERFACE_CLOSE()


        Catch ex As Exception

            ' The numeric prefix identifies the supplier list in the error log.
            mod_log_ErrorFileWrite("474200007" & vbNewLine & ex.ToString)

            Call StartOption_PRINT_INTERFACE_CLOSE()

        End Try

    End Sub

    ''' <summary>
    ''' PRINT LISTA TVRTKI
    ''' </summary>
    Public Sub MAIN_PRINT_OSNOVNO_LISTA_TVRTKI(ByVal InObj As cls_osn_TVRTKA_List)

        Try

            Call StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If


            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_TVRTKI)


            ' The search-text line is conditional, as in the employee and supplier lists.
            If InObj.Filter_Search_Text <> "" Then
                API_PRINT_NORMAL_Centered(str_PRINT_SEARCH_TEXT & " " & InObj.Filter_Search_Text)
            End If

            API_PRINT_NORMAL_Centered(str_PRINT_BR_TVRTKI_U_LISTI & " " & InObj.Lista_DView.Count)

            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_TVRTKE, str_PRINT_GR_HEAD_NAZIV_OIB)
            API_PRINT_NORMAL_RightAlign(str_PRINT_GR_HEAD_ADRESA & ", " & str_PRINT_GR_HEAD_MJESTO)
            API_PRINT_NORMAL_Line_Full()

            Dim i As Integer
            Dim var_tv_name As String
            Dim var_tv_oib As String
            Dim var_tv_adresa As String = ""
            Dim var_tv_adresa_broj As String = ""
            Dim var_tv_mjesto As String = ""
            ' -1 is the value the code treats as "no postal code".
            Dim var_tv_mjesto_postanski_broj As Integer = -1
            Dim var_do_mjesto_postanski_broj_print As String
            Dim var_adresaMjesto As String = ""

            For i = 0 To InObj.Lista_DView.Count - 1
                var_adresaMjesto = ""

                var_tv_name = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("tv_ime"))
                var_tv_oib = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("tv_oib"))
                var_tv_adresa = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("tv_adresa"))
                var_tv_adresa_broj = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("tv_adresa_broj"))
                var_tv_mjesto = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Lista_DView.Item(i).Item("tv_mjesto"))
                ' The postal code is read as an integer, unlike the text columns around it.
                var_tv_mjesto_postanski_broj = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(InObj.Lista_DView.Item(i).Item("tv_mjesto_postanski_broj")))

                ' A real code becomes a prefix with a trailing space, so 123 gives "123 ", while
                ' -1 gives an empty prefix.
                If var_tv_mjesto_postanski_broj = -1 Then
                    var_do_mjesto_postanski_broj_print = ""
                Else
                    var_do_mjesto_postanski_broj_print = var_tv_mjesto_postanski_broj.ToString & " "
                End If

                ' Street and house number are joined with a space; the number is used only when a
                ' street is present.
                If var_tv_adresa <> "" Then
                    var_adresaMjesto = var_tv_adresa & " " & var_tv_adresa_broj
                End If

                ' The postal prefix goes only in front of the place, so for street S, number N,
                ' code 123 and place P the line reads "S N, 123 P". A postal code with no place is
                ' not printed.
                If var_tv_mjesto <> "" Then
                    If var_adresaMjesto <> "" Then
                        var_adresaMjesto = var_adresaMjesto & ", " & var_do_mjesto_postanski_broj_print & var_tv_mjesto
                    Else
                        var_adresaMjesto = var_do_mjesto_postanski_broj_print & var_tv_mjesto
                    End If

                End If


                If var_tv_name = "" Then
                    var_tv_name = "-"
                End If

                If var_tv_oib = "" Then
                    var_tv_oib = "-"
                End If

                If var_adresaMjesto = "" Then
                    var_adresaMjesto = "-"
                End If

                ' Each company prints as two lines, name with OIB, then address, in the layout of
                ' the heading above.
                API_PRINT_NORMAL_LeftAndRight_Smart(var_tv_name, var_tv_oib)
                API_PRINT_NORMAL_RightAlign(var_adresaMjesto)

            Next


            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then

                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)

            End If

            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()

            Call StartOption_PRINT_INTERFACE_CLOSE()


        Catch ex As Exception

            ' The numeric prefix identifies the company list in the error log.
            mod_log_ErrorFileWrite("474200008" & vbNewLine & ex.ToString)

            Call StartOption_PRINT_INTERFACE_CLOSE()

        End Try

    End Sub

    ''' <summary>
    ''' Prints the basic financial report: the period, invoice count and range, the totals, the cash
    ''' in the till for a single day, and, when the business is in the VAT system, a breakdown per
    ''' tax.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_OSNOVNO(ByVal in_OBJ As cls_izvj_Fin_OSNOVNO)

        Try

            Call StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANCIJSKO_IZVJESCE_MAIN)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANCIJSKO_OSNOVNO)

            API_PRINT_NORMAL_Enter()

            ' A daily report prints one date. Any other period type prints a caption, then the
            ' start and end dates joined by "-".
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))
            Else

                API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))

            End If

            API_PRINT_NORMAL_Enter()

            ' The invoice count is converted with CStr. The first and last invoice use the
            ' object's ready-made full text as given.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPAN_BROJ_RACUNA, CStr(in_OBJ.UkupanBrojRacuna))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_RACUN, in_OBJ.PocetniRacunFull)
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZAVRSNI_RACUN, in_OBJ.ZavrsniRacunFull)

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_SVIM_PLACANJIMA)

            API_PRINT_NORMAL_Enter()

            ' All amounts use the same grouped two-decimal format as the item prices.
            API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_POVRATNA_NAKNADA, in_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_OSNOVICA, in_OBJ.tot_OSNOVICA.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()

            ' The VAT total line appears only when the business is in the VAT system; the grand
            ' total is always printed, in bold.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_PDV, in_OBJ.tot_PDV.ToString("####,##0.00"))
            End If

            API_PRINT_BOLD_1_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))

            '////////////////////////////////////////

            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then

                ' The cash-in-till section, with the cash deposit and the bold total in the till,
                ' is printed only for daily reports.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI)
                API_PRINT_NORMAL_Enter()


                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))
                API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO_U_KASI, in_OBJ.UkupnoUKasi.ToString("####,##0.00"))

            End If

            '////////////////////////////////////////

            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then

                ' The tax breakdown requires both the VAT setting and at least one row, so its
                ' headings never print over an empty table.
                If in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then

                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    ' Each tax takes two lines: name and base on the first, rate and total
                    ' right-aligned on the second, matching these two heading lines.
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()

                    Dim var_pdv_postotak As Double
                    Dim var_pdv_osnovica As Double
                    Dim var_pdv_total As Double
                    Dim var_pdv_name As String
                    Dim i As Integer

                    For i = 0 To in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count - 1
                        ' Columns PDV, OSNOVICA, TOTAL and gpdv_name are read by name; a missing
                        ' column throws and ends the print through the Catch.
                        var_pdv_postotak = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows.Item(i).Item("PDV")))
                        var_pdv_osnovica = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows.Item(i).Item("OSNOVICA")))
                        var_pdv_total = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows.Item(i).Item("TOTAL")))
                        var_pdv_name = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.RekapitulacijaPoreza_DTable.Rows.Item(i).Item("gpdv_name"))

                        API_PRINT_NORMAL_LeftAndRight_Smart(var_pdv_name, var_pdv_osnovica.ToString("####,##0.00"))
                        ' The rate uses the amount format too, so 25 prints as "25.00".
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(var_pdv_postotak.ToString("####,##0.00"), var_pdv_total.ToString("####,##0.00"))

                    Next

                End If

            End If
            '////////////////////////////////////////

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then

                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)

            End If

            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()

            Call StartOption_PRINT_INTERFACE_CLOSE()


        Catch ex As Exception

            ' The numeric prefix identifies the financial report in the error log; the interface
            ' is then closed.
            mod_log_ErrorFileWrite("474200120" & vbNewLine & ex.ToString)

            Call StartOption_PRINT_INTERFACE_CLOSE()

        End Try

    End Sub

#End Region

#End Region

End Class
