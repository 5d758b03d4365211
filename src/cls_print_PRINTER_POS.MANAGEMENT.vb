' Prints management reports to a POS printer, one self-contained print job per public method: a
' run history list, a single cash entry, a single offer, a list of offers and a per-article
' summary. Every method follows the same fixed sequence: open the print interface, reset it,
' optionally print the logo, print the shared header and optional print time, then the
' report-specific body, the optional footer, a feed, API_PRINT_REZAC, and finally close the
' interface. Layout choices come from shared configuration objects (varConfig_IZGLED_RACUNA,
' varConfig_PRINT_OPTIONS, varConfig_IZGLED_PONUDE) and str_PRINT_ caption strings, which these
' methods only read. On any exception the method logs it with its own numeric tag, closes the
' interface again and does not rethrow, so callers get no failure signal.
Partial Public Class cls_print_PRINTER_POS

    ''' <summary>
    ''' Prints the run history: a period line from Selected_Day_Start to Selected_Day_End, the row
    ''' count and sort description, then one three-column row per entry of ResultDView.
    ''' </summary>
    Public Sub MAIN_PRINT_MANAGEMENT_POKRETANJE_PROGRAMA(ByVal InObj As cls_ser_POKRETANJE_PROGRAMA)

        Try
            ' Filled per row inside the loop; declared here so the loop only reassigns them.
            Dim var_Nadnevak As Date
            Dim var_Start As Date
            Dim var_Time As Date
            Dim var_A As Integer = 0

            ' The interface must be opened and reset before any output; every later API_PRINT_
            ' call in this method relies on that order.
            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()

            ' The logo is printed only when the layout flag is set, using the shared bitmap and
            ' the configured width and height.
            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True) Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP,
                                2,
                                varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH,
                                varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            ' The shared header follows the logo and precedes every report-specific line, so all
            ' reports start identically.
            MAIN_Print_HEADER()

            ' Now is local machine time, formatted with literal dots and a 24-hour clock, e.g. 5
            ' March 2024 at 14:07 prints "05.03.2024 14:07".
            If (varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True) Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA &
                                     " " &
                                     Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_POVIJEST_POKRETANJA_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_POVIJEST_POKRETANJA_2)

            API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
            ' Both ends of the period are printed as dates only, so a range within a single day
            ' prints as "05.03.2024-05.03.2024".
            API_PRINT_BOLD_1_Centered(InObj.Selected_Day_Start.ToString("dd.MM.yyyy") &
                                      "-" &
                                      InObj.Selected_Day_End.ToString("dd.MM.yyyy"))
            ' The count is printed even when it is zero, so an empty report still states how many
            ' entries it holds.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_UNOSA_U_LISTI &
                                      " " &
                                      CStr(InObj.ResultDView.Count))
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            ' With no rows, the column header and separator lines are skipped entirely, leaving
            ' only the caption block and footer.
            If (InObj.ResultDView.Count <> 0) Then
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_NADNEVAK,
                                           str_PRINT_GR_HEAD_START_DATE,
                                           str_PRINT_GR_HEAD_START_TIME)
                API_PRINT_NORMAL_Line_Full()

                ' Rows are printed in the view's current order, which is the order already
                ' described by SortBy_Description.
                For var_A = 0 To InObj.ResultDView.Count - 1
                    ' Each column is converted from its database value to a Date before
                    ' formatting; the three values are read from columns sp_nadnevak, sp_start and
                    ' sp_time of the same row.
                    var_Nadnevak = mod_convert_data_DB_To_APP_Get_DATE(InObj.ResultDView(var_A).Item("sp_nadnevak"))
                    var_Start = mod_convert_data_DB_To_APP_Get_DATE(InObj.ResultDView(var_A).Item("sp_start"))
                    var_Time = mod_convert_data_DB_To_APP_Get_DATE(InObj.ResultDView(var_A).Item("sp_time"))

                    ' The first two columns show only the date part and the third only hours and
                    ' minutes, e.g. 09:05.
                    API_PRINT_NORMAL_3_Columns(var_Nadnevak.ToString("dd.MM.yyyy"),
                                              var_Start.ToString("dd.MM.yyyy"),
                                              var_Time.ToString("HH:mm"))
                Next
            End If

            ' The footer block adds a blank line before its text, so it is visually separated from
            ' the body.
            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True) Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            ' The feed comes before API_PRINT_REZAC so the last printed lines are advanced past
            ' the print head first.
            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The error tag identifies this method in the log; the full exception text, including
            ' the stack trace, follows on the next line.
            mod_log_ErrorFileWrite("474200026" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

    ''' <summary>
    ''' Prints one cash entry: a caption, the entry date and the amount, each value centered under
    ''' its own label.
    ''' </summary>
    Public Sub MAIN_PRINT_MANAGEMENT_POLOG(ByVal InObj As cls_ser_DNEVNI_POLOG_Item)

        Try

            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()

            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True) Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP,
                                2,
                                varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH,
                                varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If (varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True) Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA &
                                     " " &
                                     Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            ' Unlike the list reports, this one prints no separator lines or columns; blank lines
            ' alone split the label and value pairs.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_POLOG_GOTOVINE)
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_NADNEVAK)
            ' The date is printed bold, e.g. "05.03.2024", with no time part.
            API_PRINT_BOLD_1_Centered(InObj.Nadnevak.ToString("dd.MM.yyyy"))
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_IZNOS)
            ' The format keeps at least one integer digit and always two decimals with group
            ' separators from the current culture; under an en-US culture 1234.5 prints "1,234.50"
            ' and 0 prints "0.00".
            API_PRINT_BOLD_2_Centered(InObj.Iznos.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()

            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True) Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            mod_log_ErrorFileWrite("474211995" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

    ''' <summary>
    ''' Prints one offer: a caption chosen by configuration, date, employee, optional note, optional
    ''' buyer block, a four-column item table, totals with a currency branch by year, closing texts
    ''' and a fixed non-fiscal notice.
    ''' </summary>
    Public Sub MAIN_PRINT_MANAGEMENT_PONUDA(ByVal InObj As cls_man_PONUDA_Item)

        Try

            Dim str_Temp As String
            Dim var_Cijena As Double
            Dim var_Kolicina As Double
            Dim var_Ukupno As Double
            Dim var_A As Integer = 0

            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()

            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True) Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP,
                                2,
                                varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH,
                                varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If (varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True) Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA &
                                     " " &
                                     Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            ' The caption depends on var_CONFIG_Printer_NAZIV_DOKUMENTA: 0 selects
            ' str_PRINT_Caption_PONUDA, 1 str_PRINT_Caption_NALOG, 2 str_PRINT_Caption_DOSTAVNICA;
            ' any other value falls back to the same caption as 0. Each is followed by ": " and
            ' the number, e.g. Broj 17 prints the caption then ": 17".
            If (varConfig_IZGLED_PONUDE.var_CONFIG_Printer_NAZIV_DOKUMENTA = 0) Then
                API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PONUDA &
                                          ": " &
                                          CStr(InObj.Broj))
            ElseIf (varConfig_IZGLED_PONUDE.var_CONFIG_Printer_NAZIV_DOKUMENTA = 1) Then
                API_PRINT_BOLD_2_Centered(str_PRINT_Caption_NALOG &
                                          ": " &
                                          CStr(InObj.Broj))
            ElseIf (varConfig_IZGLED_PONUDE.var_CONFIG_Printer_NAZIV_DOKUMENTA = 2) Then
                API_PRINT_BOLD_2_Centered(str_PRINT_Caption_DOSTAVNICA &
                                          ": " &
                                          CStr(InObj.Broj))
            Else
                API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PONUDA &
                                          ": " &
                                          CStr(InObj.Broj))
            End If

            ' Date and employee are printed left-aligned in normal text, unlike the centered lines
            ' of the list reports.
            API_PRINT_NORMAL(str_PRINT_NADNEVAK &
                             " " &
                             InObj.Nadnevak.ToString("dd.MM.yyyy"))
            API_PRINT_NORMAL(str_PRINT_DJELATNIK_NAME &
                             " " &
                             InObj.Djelatnik_Name)

            ' A non-empty note is printed here regardless of configuration; the later
            ' var_CONFIG_Printer_SHOW_NAPOMENA check prints it a second time when that flag is
            ' set.
            If (InObj.Napomena <> "") Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Multiline(InObj.Napomena)
            End If

            ' Tvrtka_ID equal to -1 skips the whole buyer block; any other value prints caption,
            ' name, and the address and OIB lines only if they are non-empty.
            If (InObj.Tvrtka_ID <> -1) Then

                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_RightAlign(str_PRINT_KUPAC)
                API_PRINT_NORMAL_RightAlign(InObj.Tvrtka_Name)

                ' The four address parts are combined into one comma-separated line by
                ' TXT_FORMAT_GetCombinedNameWithComma; an empty result suppresses the address
                ' line.
                Dim str_Adresa As String = TXT_FORMAT_GetCombinedNameWithComma(InObj.Tvrtka_Address_Name,
                                                                              InObj.Tvrtka_Address_Number,
                                                                              InObj.Tvrtka_Mjesto_PostanskiBroj,
                                                                              InObj.Tvrtka_Mjesto_Name)
                If (str_Adresa <> "") Then
                    API_PRINT_NORMAL_RightAlign(str_Adresa)
                End If
                If (InObj.Tvrtka_OIB <> "") Then
                    API_PRINT_NORMAL_RightAlign(str_PRINT_OIB &
                                                " " &
                                                InObj.Tvrtka_OIB)
                End If
                API_PRINT_NORMAL_Enter()

            End If

            ' The person line is printed only for a non-empty name and goes through the multiline
            ' printer so a long name can wrap.
            If (InObj.Narucitelj_Name <> "") Then

                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Multiline(str_PRINT_OSOBA &
                                                " " &
                                                InObj.Narucitelj_Name)
                API_PRINT_NORMAL_Enter()

            End If

            ' The item count is printed even when zero, in which case the table and its separator
            ' lines are omitted.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI &
                                      " " &
                                      CStr(InObj.Stavke_Ponuda_DView.Count))
            If (InObj.Stavke_Ponuda_DView.Count <> 0) Then
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_4_Columns(str_PRINT_GR_HEAD_NAZIV_ARTIKLA,
                                           str_PRINT_GR_HEAD_CIJENA,
                                           str_PRINT_GR_HEAD_KOL,
                                           str_PRINT_GR_HEAD_UKUPNO)
                API_PRINT_NORMAL_Line_Full()

                ' Each item row reads the name, unit price, quantity and line total from the view;
                ' the line total comes from pns_iznos as stored and is not recomputed from price
                ' times quantity.
                For var_A = 0 To InObj.Stavke_Ponuda_DView.Count - 1

                    str_Temp = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Stavke_Ponuda_DView(var_A).Item("ar_naziv"))
                    var_Cijena = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Stavke_Ponuda_DView(var_A).Item("pns_cijena")))
                    var_Kolicina = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Stavke_Ponuda_DView(var_A).Item("pns_kolicina")))
                    var_Ukupno = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Stavke_Ponuda_DView(var_A).Item("pns_iznos")))

                    ' Quantity uses the same two-decimal money format as the amounts, so a
                    ' quantity of 3 prints "3.00".
                    API_PRINT_NORMAL_4_Columns(str_Temp,
                                               var_Cijena.ToString("####,##0.00"),
                                               var_Kolicina.ToString("####,##0.00"),
                                               var_Ukupno.ToString("####,##0.00"))

                Next

                API_PRINT_NORMAL_Line_Full()
            End If
            API_PRINT_NORMAL_Enter()

            ' Base and tax totals come from the offer object, not from summing the printed rows.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA,
                                                InObj.Tot_Osnovica.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV,
                                                InObj.Tot_PDV.ToString("####,##0.00"))

            ' The offer's year decides the currency layout. Before 2023 the stored Tot_Ukupno is
            ' printed bold under str_PRINT_UKUPNO_KN and its converted value under
            ' str_PRINT_UKUPNO_EUR. In 2023 the stored total goes under str_PRINT_UKUPNO_EUR and
            ' its conversion under str_PRINT_UKUPNO_KN. From 2024 on only the str_PRINT_UKUPNO_EUR
            ' line is printed.
            If (InObj.Nadnevak.Year < 2023) Then
                Dim var_PrintELater As Double
                ' The converted amount is used only for display; Tot_Ukupno itself is never
                ' changed.
                var_PrintELater = mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(InObj.Tot_Ukupno)

                API_PRINT_BOLD_2_LeftAndRight_Smart(str_PRINT_UKUPNO_KN,
                                                    InObj.Tot_Ukupno.ToString("####,##0.00"))
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNO_EUR,
                                                    var_PrintELater.ToString("####,##0.00"))
            ElseIf (InObj.Nadnevak.Year = 2023) Then
                ' This mirrors the earlier branch with the conversion direction reversed, so the
                ' bold line always shows the stored value.
                Dim var_PrintKnLater As Double
                var_PrintKnLater = mod_KONVERZIJA_EURO_Convert_E_U_R_O___TO___K_U_N_A(InObj.Tot_Ukupno)

                API_PRINT_BOLD_2_LeftAndRight_Smart(str_PRINT_UKUPNO_EUR,
                                                    InObj.Tot_Ukupno.ToString("####,##0.00"))
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNO_KN,
                                                    var_PrintKnLater.ToString("####,##0.00"))
            Else
                ' Only one total line is printed here, with no converted amount.
                API_PRINT_BOLD_2_LeftAndRight_Smart(str_PRINT_UKUPNO_EUR,
                                      InObj.Tot_Ukupno.ToString("####,##0.00"))
            End If

            API_PRINT_NORMAL_Enter()

            ' Both the configuration flag and a non-empty note are required for this second print
            ' of the note.
            If (varConfig_IZGLED_PONUDE.var_CONFIG_Printer_SHOW_NAPOMENA = True) Then
                If (InObj.Napomena <> "") Then
                    API_PRINT_NORMAL_Multiline(InObj.Napomena)
                    API_PRINT_NORMAL_Enter()
                End If
            End If

            ' Each of the three closing texts is printed only when non-empty, always in order 1,
            ' 2, 3, each followed by a blank line.
            If (varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_1 <> "") Then
                API_PRINT_NORMAL_Multiline(varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_1)
                API_PRINT_NORMAL_Enter()
            End If
            If (varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_2 <> "") Then
                API_PRINT_NORMAL_Multiline(varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_2)
                API_PRINT_NORMAL_Enter()
            End If
            If (varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_3 <> "") Then
                API_PRINT_NORMAL_Multiline(varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_3)
                API_PRINT_NORMAL_Enter()
            End If

            ' The footer text is framed by a blank line on each side, so it stays separated from
            ' the closing texts above it.
            If (varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_FOOTER_A4 <> "") Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Multiline(varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_FOOTER_A4)
                API_PRINT_NORMAL_Enter()
            End If

            API_PRINT_NORMAL_Enter()
            ' This notice is printed unconditionally on every offer, after all configurable texts.
            API_PRINT_NORMAL_Multiline_Centered(str_PRINT_OVO_NIJE_FISKALIZIRANI_RACUN)
            API_PRINT_NORMAL_Enter()

            ' The exchange-rate line is printed only for 2023 offers, the same year in which both
            ' currency totals appear.
            If (InObj.Nadnevak.Year = 2023) Then
                API_PRINT_NORMAL(str_Print_EURO_TECAJ)
                API_PRINT_NORMAL_Enter()
            End If
            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True) Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Same error handling as the other methods: log with this method's tag, close the
            ' interface, and return without rethrowing.
            mod_log_ErrorFileWrite("476550000" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

    ''' <summary>
    ''' Prints a list of offers matching a query: the search details taken from QueryObj, then two
    ''' lines per offer (number and date, then the amount), then the overall total.
    ''' </summary>
    Public Sub MAIN_PRINT_MANAGEMENT_PONUDA_LISTA(ByVal InObj As cls_man_PONUDA_List)

        Try

            Dim var_Broj As String = ""
            Dim var_Nadnevak As Date = Nothing
            Dim var_Ukupno As Double = 0
            Dim var_A As Integer = 0

            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()

            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True) Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP,
                                2,
                                varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH,
                                varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If (varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True) Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA &
                                     " " &
                                     Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_PONUDA)

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(str_PRINT_Cap_DETALJI_PRETRAGE)

            ' The search period is always printed; the filters below are printed only when set.
            API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE &
                                      " " &
                                      InObj.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") &
                                      "-" &
                                      InObj.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy"))

            ' An ID of -1 means the filter is not used, so its line is omitted; each of the three
            ' filters is checked on its own.
            If (InObj.QueryObj.var_UseDjelatnik_ID <> -1) Then
                API_PRINT_NORMAL_Centered(str_PRINT_DJELATNIK_NAME &
                                          " " &
                                          InObj.QueryObj.var_UseDjelatnik_Name)
            End If
            If (InObj.QueryObj.var_UseTvrtka_ID <> -1) Then
                API_PRINT_NORMAL_Centered(str_PRINT_TVRTKA &
                                          " " &
                                          InObj.QueryObj.var_UseTvrtka_Name)
            End If
            If (InObj.QueryObj.var_UseNarucitelj_ID <> -1) Then
                API_PRINT_NORMAL_Centered(str_PRINT_NARUCITELJ &
                                          " " &
                                          InObj.QueryObj.var_UseNarucitelj_Name)
            End If

            API_PRINT_NORMAL_Enter()

            ' The count of listed offers is printed before the table and stays visible even when
            ' the list is empty.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_STAVKI_U_LISTI &
                                      " " &
                                      CStr(InObj.Ponude_DView.Count))
            If (InObj.Ponude_DView.Count <> 0) Then
                API_PRINT_NORMAL_Line_Full()
                ' The header spans two lines to match the two-line rows: number on the left and
                ' date on the right, then the amount caption right-aligned.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ,
                                      str_PRINT_GR_HEAD_NADNEVAK)
                ' The three trailing spaces are also appended to every row amount, so the header
                ' and the values end in the same column.
                API_PRINT_NORMAL_RightAlign(str_PRINT_GR_HEAD_IZNOS &
                                            "   ")
                API_PRINT_NORMAL_Line_Full()

                For var_A = 0 To InObj.Ponude_DView.Count - 1

                    ' The number is read as text and printed unchanged; the amount comes from the
                    ' count_ukupno column of the same row.
                    var_Broj = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Ponude_DView(var_A).Item("pnz_broj"))
                    var_Nadnevak = mod_convert_data_DB_To_APP_Get_DATE(InObj.Ponude_DView(var_A).Item("pnz_nadnevak"))
                    var_Ukupno = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Ponude_DView(var_A).Item("count_ukupno")))

                    API_PRINT_NORMAL_LeftAndRight_Smart(var_Broj,
                                          var_Nadnevak.ToString("dd.MM.yyyy"))
                    ' The right-aligned amount uses the same padding as the header, e.g. 250
                    ' prints "250.00   " flush right.
                    API_PRINT_NORMAL_RightAlign(var_Ukupno.ToString("####,##0.00") &
                                                "   ")

                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            API_PRINT_NORMAL_Enter()
            ' The bold total is Total_Ukupno from the list object, not a sum computed from the
            ' printed rows.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO,
                                                InObj.Total_Ukupno.ToString("####,##0.00"))

            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True) Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            mod_log_ErrorFileWrite("474200017" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

    ''' <summary>
    ''' Prints a per-article summary across offers for a query: the same search-detail block as the
    ''' offer list, then one row per article with quantity and total, then the overall total.
    ''' </summary>
    Public Sub MAIN_PRINT_MANAGEMENT_PONUDA_PRODANI_ARTIKLI(ByVal InObj As cls_man_PONUDA_Izvj_Prodani_Artikli)

        Try

            Dim var_ArtName As String = ""
            Dim var_Kolicina As Double = 0
            Dim var_Total As Double = 0
            Dim var_A As Integer = 0

            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()

            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True) Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP,
                                2,
                                varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH,
                                varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If (varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True) Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA &
                                     " " &
                                     Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            ' Two bold caption lines are printed, the same pattern the run history report uses.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_UTROSAK_ARTIKALA)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PO_PONUDAMA)

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(str_PRINT_Cap_DETALJI_PRETRAGE)

            API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE &
                                      " " &
                                      InObj.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") &
                                      "-" &
                                      InObj.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy"))

            ' The filter lines follow the same rule as in the offer list: an ID of -1 omits that
            ' line.
            If (InObj.QueryObj.var_UseDjelatnik_ID <> -1) Then
                API_PRINT_NORMAL_Centered(str_PRINT_DJELATNIK_NAME &
                                          " " &
                                          InObj.QueryObj.var_UseDjelatnik_Name)
            End If
            If (InObj.QueryObj.var_UseTvrtka_ID <> -1) Then
                API_PRINT_NORMAL_Centered(str_PRINT_TVRTKA &
                                          " " &
                                          InObj.QueryObj.var_UseTvrtka_Name)
            End If
            If (InObj.QueryObj.var_UseNarucitelj_ID <> -1) Then
                API_PRINT_NORMAL_Centered(str_PRINT_NARUCITELJ &
                                          " " &
                                          InObj.QueryObj.var_UseNarucitelj_Name)
            End If

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(str_PRINT_BR_STAVKI_U_LISTI &
                                      " " &
                                      CStr(InObj.Result_DView.Count))
            If (InObj.Result_DView.Count <> 0) Then
                API_PRINT_NORMAL_Line_Full()
                ' Rows have three columns: article name, then quantity and total, both in the
                ' two-decimal format, e.g. quantity 2.5 and total 40 print "2.50" and "40.00".
                API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_ARTIKAL,
                                           str_PRINT_GR_HEAD_KOLICINA,
                                           str_PRINT_GR_HEAD_UKUPNO)
                API_PRINT_NORMAL_Line_Full()

                For var_A = 0 To InObj.Result_DView.Count - 1

                    var_ArtName = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView(var_A).Item("ar_naziv"))
                    ' Kolicina and Total are read by column name from the result view, so these
                    ' names must match the columns of Result_DView.
                    var_Kolicina = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView(var_A).Item("Kolicina")))
                    var_Total = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView(var_A).Item("Total")))

                    API_PRINT_NORMAL_3_Columns(var_ArtName,
                                               var_Kolicina.ToString("####,##0.00"),
                                               var_Total.ToString("####,##0.00"))
                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            API_PRINT_NORMAL_Enter()
            ' The closing total is taken from Total_Ukupno on the result object and printed bold,
            ' as in the offer list.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO,
                                                InObj.Total_Ukupno.ToString("####,##0.00"))

            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True) Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Logs the failure with the same numeric tag used by
            ' MAIN_PRINT_MANAGEMENT_PONUDA_LISTA, then closes the interface.
            mod_log_ErrorFileWrite("474200017" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

End Class
