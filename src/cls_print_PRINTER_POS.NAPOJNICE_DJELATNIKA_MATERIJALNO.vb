' Prints three reports on the POS printer: an employee's turnover and tips by payment type, a
' sold-articles material report with totals and a tax recap, and a special material report that
' also lists its filter values. Each method follows the same sequence: open the interface, reset,
' optional logo, shared header, optional print time, a two-line caption, the period, the body, an
' optional footer, feed and cut, then close. The report objects arrive already filled, so these
' methods only read and format their rows and totals. Any exception is logged with a
' method-specific tag and the interface is still closed, so every open is paired with a close.
Imports Gma.QrCodeNet.Encoding
Imports Gma.QrCodeNet.Encoding.Windows.Forms
Imports Newtonsoft.Json
Imports Infragistics.Win.UltraWinGrid

Partial Public Class cls_print_PRINTER_POS

    ''' <summary>
    ''' Prints one employee's turnover and tips as two lists, one for basic and one for system
    ''' payment types, then a single grand total. Each row shows its np_name on the left and its
    ''' TOTAL on the right.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PROMET_NAPOJNICE_ZBIRNO_ZA_DJELATNIKA(in_OBJ As BluePOSM.cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE)

        Try
            ' Opening must come first, because every later API_PRINT call writes through this
            ' interface. The matching close appears both at the end of the Try block and in the
            ' Catch block.
            StartOption_PRINT_INTERFACE_OPEN()
            ' The reset is sent before any content, so the logo and header are the first output
            ' after it.
            API_PRINT_RESET()

            ' The logo prints only when the layout config enables it, at the configured width and
            ' height.
            If mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then API_PRINT_IMAGE(mod_CONFIGURATION.varConfig_COMP_LOGO_BMP, 2, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            ' The shared shop header follows the logo and comes before the report caption, in the
            ' same order in all three methods.
            MAIN_Print_HEADER()

            ' The print time comes from the local clock in day.month.year hours:minutes form and
            ' is shown only when the print option is on.
            If mod_CONFIGURATION.varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))

            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_FINANCIJSKO_IZVJESCE_MAIN)
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_I_NAPOJNICA_ZBIRNO)

            ' DNEVNO prints a single bold day. PERIOD prints a bold date range without times.
            ' VRIJEME prints the range in normal size with hours and minutes. Any other enum value
            ' falls through every case and prints no period line.
            Select Case in_OBJ.enum_PeriodType
                Case mod_CONSTANTS.Enum_Period_Type.DNEVNO
                    API_PRINT_BOLD_1_Centered(mod_LANGUAGE.str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))
                Case mod_CONSTANTS.Enum_Period_Type.PERIOD
                    API_PRINT_BOLD_1_Centered(mod_LANGUAGE.str_PRINT_ZaPeriod)
                    API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))
                Case mod_CONSTANTS.Enum_Period_Type.VRIJEME
                    API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_ZaPeriod)
                    API_PRINT_NORMAL_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy HH:mm") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy HH:mm"))
            End Select

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_DJELATNIK_NAME)
            API_PRINT_BOLD_1_Centered(in_OBJ.DJELATNIK_NAME)

            '///////////////PROMET I NAPOJNICE PO VRSTAMA PLACANJA\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
            API_PRINT_NORMAL_Enter()
            '<<<<<<<< PRIKAZ PROMETA I NAPOJNICE PO VRSTAMA PLACANJA OSNOVNO
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_PROMET_I_NAPOJNICE_PO_PLACANJIMA_OSNOVNO)
            API_PRINT_NORMAL_Enter()

            ' The index, row count and total variables are shared by both payment-type loops. Each
            ' loop sets them again before use, so no value carries over from the first section.
            Dim a As Integer
            Dim c_Total As Double
            Dim cntr As Integer


            ' An empty table skips its rows, but the section caption above is still printed, so
            ' the slip shows a heading with nothing under it.
            If in_OBJ.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows.Count <> 0 Then
                cntr = in_OBJ.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows.Count

                For a = 0 To cntr - 1
                    ' TOTAL is converted from Object to Double implicitly, not through the
                    ' conversion helper used for np_name. A value that cannot be converted throws,
                    ' and control jumps to the Catch.
                    c_Total = in_OBJ.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows(a)("TOTAL")
                    ' The format groups thousands and always keeps two decimals. For example,
                    ' 1234.5 prints as "1,234.50" and 0 prints as "0.00", with separators taken
                    ' from the current culture.
                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows(a)("np_name")), c_Total.ToString("####,##0.00"))
                Next
            End If
            '<<<<<<<< PRIKAZ PROMETA I NAPOJNICE PO VRSTAMA PLACANJA OSNOVNO

            '<<<<<<<< PRIKAZ PROMETA I NAPOJNICE PO VRSTAMA PLACANJA SYS
            API_PRINT_NORMAL_Enter()
            ' The system payment section is built exactly like the basic one, but from its own
            ' table.
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_PROMET_I_NAPOJNICE_PO_PLACANJIMA_SYS)
            API_PRINT_NORMAL_Enter()

            ' The same empty-table rule applies here: the caption above is printed even when there
            ' are no rows.
            If in_OBJ.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows.Count <> 0 Then
                cntr = in_OBJ.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows.Count

                For a = 0 To cntr - 1
                    c_Total = in_OBJ.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows(a)("TOTAL")
                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows(a)("np_name")), c_Total.ToString("####,##0.00"))
                Next
            End If

            '<<<<<<<< PRIKAZ PROMETA I NAPOJNICE PO VRSTAMA PLACANJA SYS
            API_PRINT_NORMAL_Enter()

            ' The grand total is read from tot_TOTAL rather than summed from the two tables. It
            ' matches the printed rows only as far as the report object computed it from them.
            API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()
            '///////////////PROMET I NAPOJNICE PO VRSTAMA PLACANJA\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\

            '<<<<<<<<<<<<<< PLAVO IZVJESCE
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                ' The footer line and the blank line before it print only when the layout config
                ' enables them. The same check appears in all three reports.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_FOOTER_PLAVO)
            End If
            '<<<<<<<<<<<<< PLAVO IZVJESCE

            API_PRINT_NORMAL_Enter_Feed()
            ' The feed and cut run only on the success path. A failure jumps to the Catch, which
            ' closes the interface without feeding or cutting.
            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The numeric tag is prepended to the full exception text. Each method uses a
            ' different tag, so log entries show which report failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4096456546" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

    ''' <summary>
    ''' Prints the sold-articles report: a four-column article table, a block of precomputed totals,
    ''' and, for a VAT-registered setup, a per-rate tax recap. Everything printed comes from
    ''' In_Obj's view, table and total fields.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_MATERIJALNO_PRODANI_ARTIKLI(ByVal In_Obj As BluePOSM.cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno)

        Try

            '///////////////////////////////DETALJ ARTIKLA
            Dim ar_naziv As String = ""
            ' These working variables hold one row's converted values at a time and are
            ' overwritten on every loop pass.
            Dim rs_cijena As Double = 0
            Dim Kolicina As Double = 0
            Dim dTotal As Double = 0
            Dim NR_PDV As Double = 0
            Dim NR_OSNOVICA As Double = 0
            Dim NR_TOTAL As Double = 0
            Dim NR_naziv As String = ""
            ' b is the index for both the article loop and the tax recap loop.
            Dim b As Integer = 0


            ' The same open, reset, logo and header sequence as the other reports; the close is
            ' repeated in the Catch.
            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()

            If mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then API_PRINT_IMAGE(mod_CONFIGURATION.varConfig_COMP_LOGO_BMP, 2, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            MAIN_Print_HEADER()

            '////////////////////HEADER
            If mod_CONFIGURATION.varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_MATERIJALO_IZVJESCE_1)
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_MATERIJALO_IZVJESCE_2)

            ' Only DNEVNO gets a single-day line. Every other period type is printed as a
            ' start–end date range without times.
            If In_Obj.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.DNEVNO Then
                API_PRINT_BOLD_1_Centered(mod_LANGUAGE.str_PRINT_ZaDan & " " & In_Obj.SelDate.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_BOLD_1_Centered(mod_LANGUAGE.str_PRINT_ZaPeriod)
                API_PRINT_BOLD_1_Centered(In_Obj.SelDate_Start.ToString("dd.MM.yyyy") & "-" & In_Obj.SelDate_End.ToString("dd.MM.yyyy"))
            End If

            '/////////////////SORT
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_BR_ARTIKALA_U_LISTI & " " & In_Obj.ArticlesDView_FULL.Count)

            API_PRINT_NORMAL_Centered(In_Obj.SortBy_Description)
            '////////////////////TABELA

            If In_Obj.ArticlesDView_FULL.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_4_Columns(mod_LANGUAGE.str_PRINT_GR_HEAD_NAZIV_ARTIKLA, mod_LANGUAGE.str_PRINT_GR_HEAD_CIJENA, mod_LANGUAGE.str_PRINT_GR_HEAD_KOL, mod_LANGUAGE.str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_Line_Full()

                For b = 0 To In_Obj.ArticlesDView_FULL.Count - 1
                    ar_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(In_Obj.ArticlesDView_FULL(b).Item("ar_naziv"))
                    ' Price, quantity and total go through the DB-to-app conversion helper before
                    ' they are formatted.
                    rs_cijena = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.ArticlesDView_FULL(b).Item("rs_cijena"))
                    Kolicina = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.ArticlesDView_FULL(b).Item("Kolicina"))
                    dTotal = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.ArticlesDView_FULL(b).Item("Total"))
                    ' Quantity keeps three decimals and price and amount keep two. For example, a
                    ' quantity of 2.5 prints as "2.500" and 1234 prints as "1,234.000".
                    API_PRINT_NORMAL_4_Columns(ar_naziv, rs_cijena.ToString("####,##0.00"), Kolicina.ToString("####,###0.000"), dTotal.ToString("####,##0.00"))
                Next
                API_PRINT_NORMAL_Line_Full()
            End If
            API_PRINT_NORMAL_Enter()


            API_PRINT_NORMAL_Enter()
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_UKUPNE_VRIJEDNOSTI)
            API_PRINT_NORMAL_Enter()
            ' Every figure in this block is a precomputed field of In_Obj, not a sum built from
            ' the printed rows.
            API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_UKUPNA_KOLICINA, In_Obj.v__T_O_T_A_L__KOLICINA.ToString("####,###0.000"))
            API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_POVRATNA_NAKNADA, In_Obj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_OSNOVICA, In_Obj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00"))
            ' The VAT total line and the tax recap below are both gated by the same fiscal flag,
            ' so a non-VAT setup shows neither.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_PDV, In_Obj.v__T_O_T_A_L__PDV.ToString("####,##0.00"))

            ' Only the grand total is printed in bold, which sets it apart from the component
            ' lines above it.
            API_PRINT_BOLD_1_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_UKUPNO, In_Obj.v__T_O_T_A_L.ToString("####,##0.00"))

            API_PRINT_NORMAL_Enter()
            '<<<<<<<<<<<<<<<<<<<<<<REKAPITULACIJA POREZA>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' The recap needs both the VAT flag and at least one row in the recap table.
                ' Otherwise it is left out entirely, borders included.
                If In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows.Count <> 0 Then
                    API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)

                    API_PRINT_NORMAL_Line_Full()
                    ' The header spans two lines: the tax name and base on the first, then VAT and
                    ' total right-aligned on the second. Each row below repeats this two-line
                    ' layout.
                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_GR_HEAD_NAZIV_POREZA, mod_LANGUAGE.str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(mod_LANGUAGE.str_PRINT_GR_HEAD_PDV, mod_LANGUAGE.str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()

                    For b = 0 To In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows.Count - 1

                        NR_PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows(b)("PDV"))
                        NR_OSNOVICA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows(b)("OSNOVICA"))
                        NR_TOTAL = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows(b)("TOTAL"))
                        ' gpdv_name is the label for the rate row, and the three amounts come from
                        ' the PDV, OSNOVICA and TOTAL columns of the same row.
                        NR_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows(b)("gpdv_name"))

                        API_PRINT_NORMAL_LeftAndRight_Smart(NR_naziv, NR_OSNOVICA.ToString("####,##0.00"))
                        ' The second line of each recap row holds the VAT amount and the row
                        ' total, aligned under the header's second line.
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(NR_PDV.ToString("####,##0.00"), NR_TOTAL.ToString("####,##0.00"))

                    Next
                    API_PRINT_NORMAL_Line_Full()

                End If
            End If
            '<<<<<<<<<<<<<<<<<<<<<<REKAPITULACIJA POREZA>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
            '<<<<<<<<<<<<<< PLAVO IZVJESCE
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_FOOTER_PLAVO)
            End If
            '<<<<<<<<<<<<< PLAVO IZVJESCE


            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' This tag identifies the sold-articles report in the error log. The close in this
            ' block still runs.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200011" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

    ''' <summary>
    ''' Prints the special material report: the period, the article count and sort description, then
    ''' five filter lines (employee, payment type, company, orderer, register), the article table
    ''' and one total. It has no tax recap.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_MATERIJALNO_POSEBNO_IZVJESCE(ByVal InObj As BluePOSM.cls_izvj_Mat_POSEBNO)

        Try

            '///////////////////////////////DETALJ ARTIKLA
            Dim ar_naziv As String = ""
            ' These per-row values are reassigned on each pass of the article loop.
            Dim rs_cijena As Double = 0
            Dim Kolicina As Double = 0
            Dim dTotal As Double = 0
            Dim b As Integer = 0


            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()

            If mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then API_PRINT_IMAGE(mod_CONFIGURATION.varConfig_COMP_LOGO_BMP, 2, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            MAIN_Print_HEADER()

            '////////////////////HEADER
            If mod_CONFIGURATION.varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_MAT_POSEBNO_1)
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_MAT_POSEBNO_2)

            ' As in the sold-articles report, any period type other than DNEVNO prints a start–end
            ' date range without times.
            If InObj.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.DNEVNO Then
                API_PRINT_BOLD_1_Centered(mod_LANGUAGE.str_PRINT_ZaDan & " " & InObj.Selected_Day.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_BOLD_1_Centered(mod_LANGUAGE.str_PRINT_ZaPeriod)
                API_PRINT_BOLD_1_Centered(InObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_End.ToString("dd.MM.yyyy"))
            End If

            '/////////////////SORT
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_BR_ARTIKALA_U_LISTI & " " & InObj.ResultDView.Count)

            ' The sort description is printed exactly as supplied by InObj.
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)
            '/////////////////FILTER
            API_PRINT_NORMAL_Enter()


            ' An empty filter name prints "-" in place of a value. In Visual Basic a Nothing
            ' string also compares equal to "", so Nothing prints "-" too. The same rule applies
            ' to each filter below.
            If InObj.Djelatnik_Name <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_DJELATNIK_NAME, InObj.Djelatnik_Name)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_DJELATNIK_NAME, "-")
            End If
            ' The payment-type filter follows the same empty-prints-dash rule.
            If InObj.PayType_Name <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_NACIN_PLACANJA, InObj.PayType_Name)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_NACIN_PLACANJA, "-")
            End If
            ' The company filter follows the same rule.
            If InObj.Tvrtka_Name <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_TVRTKA, InObj.Tvrtka_Name)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_TVRTKA, "-")
            End If
            ' The orderer filter follows the same rule.
            If InObj.Narucitelj_Name <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_NARUCITELJ, InObj.Narucitelj_Name)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_NARUCITELJ, "-")
            End If

            ' The register filter follows the same rule. After this line the filter block is
            ' complete.
            If InObj.Kasa_Name <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_KASA, InObj.Kasa_Name)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_KASA, "-")
            End If

            '/////////////////FILTER
            '////////////////////TABELA

            If InObj.ResultDView.Count <> 0 Then
                ' The table is drawn only when ResultDView has rows, so an empty result prints the
                ' filter lines followed directly by the total.
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_4_Columns(mod_LANGUAGE.str_PRINT_GR_HEAD_NAZIV_ARTIKLA, mod_LANGUAGE.str_PRINT_GR_HEAD_CIJENA, mod_LANGUAGE.str_PRINT_GR_HEAD_KOL, mod_LANGUAGE.str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_Line_Full()

                For b = 0 To InObj.ResultDView.Count - 1
                    ar_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(InObj.ResultDView(b).Item("ar_naziv"))
                    rs_cijena = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ResultDView(b).Item("rs_cijena"))
                    Kolicina = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ResultDView(b).Item("Kolicina"))
                    dTotal = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ResultDView(b).Item("Total"))
                    ' The same column formats as the sold-articles table: two decimals for price
                    ' and amount, three for quantity.
                    API_PRINT_NORMAL_4_Columns(ar_naziv, rs_cijena.ToString("####,##0.00"), Kolicina.ToString("####,###0.000"), dTotal.ToString("####,##0.00"))
                Next
                API_PRINT_NORMAL_Line_Full()
            End If
            API_PRINT_NORMAL_Enter()
            ' The total is InObj.Total as supplied and is not summed here from the rows above.
            API_PRINT_BOLD_1_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_UKUPNO, InObj.Total.ToString("####,##0.00"))

            '<<<<<<<<<<<<<< PLAVO IZVJESCE
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_FOOTER_PLAVO)
            End If
            '<<<<<<<<<<<<< PLAVO IZVJESCE

            API_PRINT_NORMAL_Enter_Feed()
            ' The feed and cut are skipped when an exception is raised before this point.
            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The tag marks failures of the special report. The interface is closed afterwards, as
            ' in the other two methods.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200013" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

End Class
