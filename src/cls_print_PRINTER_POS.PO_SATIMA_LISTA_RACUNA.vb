' Prints four reports to the POS receipt printer: hourly sales, and three receipt lists (special,
' company and credit-card). Every routine follows the same sequence: open the print interface,
' reset, optional logo, shop header, optional print time, captions and query details, a table of
' rows read from a data view, an optional footer, then paper feed and cut. The routines share
' global configuration flags (varConfig_*) and caption strings (str_PRINT_*); they take all report
' data from the passed object and compute nothing beyond formatting. Any exception is logged with
' a routine-specific numeric tag, and the interface is closed on both the success and failure
' paths.
Imports System.Drawing.Printing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinChart
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports Ionic.Zip
Imports Newtonsoft.Json.Linq
Imports MKP_POS_Link.JsonLINK_IN_Response_F110
Imports ZXing
Imports MKP_POS_Link
Imports Newtonsoft.Json


Partial Public Class cls_print_PRINTER_POS



    ''' <summary>
    ''' Prints the hourly sales report from InObj.ResList_Dview; each row's period, receipt count,
    ''' total and percentage text come ready-made from the view's columns, so this routine only
    ''' formats and lays them out.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_PRODAJA_PO_SATIMA(ByVal InObj As cls_izvj_Rest_PRODAJA_PO_SATIMA)

        Try

            Dim LINE_Period As String = ""
            Dim LINE_BR_RACUNA As Integer = 0
            Dim LINE_TOTAL As Double = 0.0
            Dim LINE_PERCENT_STR As String = ""

            Dim cnt As Integer = 0

            ' The interface must be opened before any API_PRINT_* call; every path out of this
            ' routine, including the Catch block, ends with the matching close.
            StartOption_PRINT_INTERFACE_OPEN()

            ' Reset comes first so that no text style left by an earlier print job carries into
            ' this report.
            API_PRINT_RESET()

            ' Logo size comes from configuration; the image is printed before the header so it
            ' sits at the very top of the slip.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            ' The optional print-time stamp uses the local clock formatted as day.month.year
            ' hour:minute, so the seconds are dropped.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & DateAndTime.Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PRODAJA_PO_SATIMA_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PRODAJA_PO_SATIMA_2)

            API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
            ' Both ends of the selected range are printed as dates only, for example
            ' "01.02.yyyy-28.02.yyyy"; any time-of-day part of the range values is not shown.
            API_PRINT_BOLD_1_Centered(InObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_End.ToString("dd.MM.yyyy"))
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            API_PRINT_NORMAL_Enter()
            ' The item count is printed even when it is zero, so an empty report still states "0"
            ' rather than showing nothing.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_STAVKI_U_LISTI & " " & InObj.ResList_Dview.Count)

            ' The table header and rows are skipped for an empty view, leaving just captions,
            ' count and footer.
            If InObj.ResList_Dview.Count <> 0 Then

                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_LeftAndRight(str_PRINT_GR_HEAD_PERIOD, str_PRINT_GR_HEAD_UKUPNO)
                ' Each data row spans two printed lines; this second header line names the columns
                ' of the lower line, with an empty first column so the count and percentage line
                ' up under the period/total line.
                API_PRINT_NORMAL_3_Columns("", str_PRINT_GR_HEAD_BR_RACUNA, str_PRINT_GR_HEAD_POSTOTAK)
                API_PRINT_NORMAL_Line_Full()

                ' Zero-based loop over the view; for a count of 0 the body would not run, although
                ' the surrounding If already excludes that case.
                For cnt = 0 To InObj.ResList_Dview.Count - 1

                    ' Every row variable is overwritten on each pass before it is used, so no
                    ' value from a previous row can leak into the next.
                    LINE_Period = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ResList_Dview(cnt).Item("Hour_Period"))
                    LINE_BR_RACUNA = mod_convert_data_DB_To_APP_Get_INTEGER(InObj.ResList_Dview(cnt).Item("BR_RACUNA"))
                    LINE_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ResList_Dview(cnt).Item("Total"))
                    LINE_PERCENT_STR = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ResList_Dview(cnt).Item("Percent_String"))

                    ' "####,##0.00" always gives at least one integer digit and exactly two
                    ' decimals with group separators from the current culture: 0 becomes "0.00"
                    ' and 1234567.891 becomes "1,234,567.89" under a comma-grouping culture.
                    API_PRINT_NORMAL_LeftAndRight(LINE_Period, LINE_TOTAL.ToString("####,##0.00"))
                    ' The percentage is printed as stored in Percent_String, not derived from
                    ' LINE_TOTAL, so its rounding and format are whatever the source produced.
                    API_PRINT_NORMAL_3_Columns("", LINE_BR_RACUNA.ToString, LINE_PERCENT_STR)
                    ' A full separator line is printed after every row, not only at the end, so
                    ' each hour block is boxed on the slip.
                    API_PRINT_NORMAL_Line_Full()

                Next
            End If

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' The feed advances the paper past the cutter so the last printed line is not lost
            ' when the cut is made.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The numeric prefix identifies this routine in the error log; the close call is
            ' repeated here because the close at the end of the Try is skipped once an exception
            ' is thrown.
            mod_log_ErrorFileWrite("4742521235" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub


    ''' <summary>
    ''' Prints the special receipt list; unlike the company and card lists, it also prints each
    ''' active search filter from InObj.var_QueryDetails before the table.
    ''' </summary>
    Public Sub MAIN_PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA(ByVal InObj As cls_preg_Racuni_POSEBNA_List)

        Try

            Dim LINE_BR_RACUNA_STR As String = ""
            Dim LINE_BR_RACUNA_VRIJEME As Date
            Dim LINE_BR_RACUNA_VRIJEME_STR As String = ""
            Dim LINE_IZNOS As Double = 0.0
            Dim LINE_NAP_NAME As String = ""
            Dim LINE_NAP_FIS_JIR As String = ""

            Dim cnt As Integer = 0

            StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & DateAndTime.Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_RACUNA)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_POSEBNA)

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_Cap_DETALJI_PRETRAGE)
            ' The period line is built from the query's own start and end values, formatted as
            ' dates only.
            API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.var_QueryDetails.var_UseTime_Start.ToString("dd.MM.yyyy") & "-" & InObj.var_QueryDetails.var_UseTime_End.ToString("dd.MM.yyyy"))

            ' An ID of -1 marks a filter that was not used; for example, var_UseKasa_ID = 3 prints
            ' the KASA line with var_UseKasa_Name, while -1 omits it, so only the filters that
            ' narrowed the list appear.
            If InObj.var_QueryDetails.var_UseDjelatnik_ID <> -1 Then API_PRINT_NORMAL_Centered(str_PRINT_DJELATNIK_NAME & " " & InObj.var_QueryDetails.var_UseDjelatnik_Name)
            If InObj.var_QueryDetails.var_UseNacinPlacanja_ID <> -1 Then API_PRINT_NORMAL_Centered(str_PRINT_NACIN_PLACANJA & " " & InObj.var_QueryDetails.var_UseNacinPlacanja_Name)
            If InObj.var_QueryDetails.var_UseTvrtka_ID <> -1 Then API_PRINT_NORMAL_Centered(str_PRINT_TVRTKA & " " & InObj.var_QueryDetails.var_UseTvrtka_Name)
            If InObj.var_QueryDetails.var_UseNarucitelj_ID <> -1 Then API_PRINT_NORMAL_Centered(str_PRINT_NARUCITELJ & " " & InObj.var_QueryDetails.var_UseNarucitelj_Name)
            If InObj.var_QueryDetails.var_UseKasa_ID <> -1 Then API_PRINT_NORMAL_Centered(str_PRINT_KASA & " " & InObj.var_QueryDetails.var_UseKasa_Name)
            If InObj.var_QueryDetails.var_UseArtikal_ID <> -1 Then API_PRINT_NORMAL_Centered(str_PRINT_ARTIKAL & " " & InObj.var_QueryDetails.var_UseArtikal_Name)
            If InObj.var_QueryDetails.var_UsePopust_ID <> -1 Then API_PRINT_NORMAL_Centered(str_PRINT_POPUST & " " & InObj.var_QueryDetails.var_UsePopust_Name)
            If InObj.var_QueryDetails.var_UseNapojnica_ID <> -1 Then API_PRINT_NORMAL_Centered(str_PRINT_NAPOJNICA & " " & InObj.var_QueryDetails.var_UseNapojnica_Name)
            If InObj.var_QueryDetails.var_UseFiskalizacija_ID <> -1 Then API_PRINT_NORMAL_Centered(str_PRINT_FISKALIZACIJA & " " & InObj.var_QueryDetails.var_UseFiskalizacija_Name)

            API_PRINT_NORMAL_Enter()
            ' The receipt count is printed before the sort description, which is the reverse of
            ' the item-count order in the hourly report.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_RACUNA_U_LISTI & " " & InObj.ListaRacuna_DView.Count)
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            If InObj.ListaRacuna_DView.Count <> 0 Then

                API_PRINT_NORMAL_Line_Full()

                ' The header lines match the three-line row layout below: number and amount, then
                ' time and payment type, then the fiscal code on its own line.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ_RACUNA, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_VRIJEME, str_PRINT_GR_HEAD_VRSTA_PLACANJA)
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_JIR)
                API_PRINT_NORMAL_Line_Full()

                For cnt = 0 To InObj.ListaRacuna_DView.Count - 1

                    ' rz_broj_full is printed as stored, so the receipt number's format comes
                    ' entirely from the data.
                    LINE_BR_RACUNA_STR = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView(cnt).Item("rz_broj_full"))
                    LINE_BR_RACUNA_VRIJEME = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaRacuna_DView(cnt).Item("rz_vrijeme"))

                    LINE_NAP_FIS_JIR = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView(cnt).Item("rz_fis_jir"))
                    LINE_NAP_NAME = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView(cnt).Item("np_name"))
                    LINE_IZNOS = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_DView(cnt).Item("rz_iznos"))
                    ' A receipt with no fiscal code gets "-" so its third line is never blank and
                    ' every row keeps the same three-line shape.
                    If LINE_NAP_FIS_JIR = "" Then LINE_NAP_FIS_JIR = "-"

                    ' Receipt times keep seconds ("dd.MM.yyyy HH:mm:ss"), unlike the
                    ' minute-precision print stamp in the header.
                    LINE_BR_RACUNA_VRIJEME_STR = LINE_BR_RACUNA_VRIJEME.ToString("dd.MM.yyyy HH:mm:ss")

                    ' The _Smart variant is used for rows whose left text can be long (receipt
                    ' number or timestamp) alongside a right-hand value.
                    API_PRINT_NORMAL_LeftAndRight_Smart(LINE_BR_RACUNA_STR, LINE_IZNOS.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(LINE_BR_RACUNA_VRIJEME_STR, LINE_NAP_NAME)
                    API_PRINT_NORMAL(LINE_NAP_FIS_JIR)
                    ' A blank line, rather than a separator, divides receipts; a single full line
                    ' closes the whole table after the loop.
                    API_PRINT_NORMAL_Enter()

                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            API_PRINT_NORMAL_Enter()
            ' The grand total comes from InObj.TOT_Total, not from summing the printed rows, so it
            ' is printed as supplied, including for an empty list.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.TOT_Total.ToString("####,##0.00"))

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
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
    ''' Prints the company receipt list; it uses the same row layout and total as the special list,
    ''' but shows only the selected day range and no filter details.
    ''' </summary>
    Public Sub MAIN_PRINT_PREGLEDI_LISTA_RACUNA_ZA_TVRTKE(ByVal InObj As cls_preg_Racuni_TVRTKE_List)

        Try

            Dim LINE_BR_RACUNA_STR As String = ""
            Dim LINE_BR_RACUNA_VRIJEME As Date
            Dim LINE_BR_RACUNA_VRIJEME_STR As String = ""
            Dim LINE_IZNOS As Double = 0.0
            Dim LINE_NAP_NAME As String = ""
            Dim LINE_NAP_FIS_JIR As String = ""

            Dim cnt As Integer = 0

            StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & DateAndTime.Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_RACUNA)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_ZA_LISTA_TVRTKE)
            ' The range is printed as a single line, with no separate "for period" caption as in
            ' the hourly report.
            API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.Selected_Day_START.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_END.ToString("dd.MM.yyyy"))

            ' There is no blank line before the count here, unlike the special list, so the count
            ' follows the period directly.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_RACUNA_U_LISTI & " " & InObj.ListaRacuna_DView.Count)
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            If InObj.ListaRacuna_DView.Count <> 0 Then

                API_PRINT_NORMAL_Line_Full()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ_RACUNA, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_VRIJEME, str_PRINT_GR_HEAD_VRSTA_PLACANJA)
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_JIR)
                API_PRINT_NORMAL_Line_Full()

                For cnt = 0 To InObj.ListaRacuna_DView.Count - 1

                    LINE_BR_RACUNA_STR = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView(cnt).Item("rz_broj_full"))
                    LINE_BR_RACUNA_VRIJEME = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaRacuna_DView(cnt).Item("rz_vrijeme"))

                    LINE_NAP_FIS_JIR = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView(cnt).Item("rz_fis_jir"))
                    LINE_NAP_NAME = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView(cnt).Item("np_name"))
                    LINE_IZNOS = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_DView(cnt).Item("rz_iznos"))
                    If LINE_NAP_FIS_JIR = "" Then LINE_NAP_FIS_JIR = "-"

                    LINE_BR_RACUNA_VRIJEME_STR = LINE_BR_RACUNA_VRIJEME.ToString("dd.MM.yyyy HH:mm:ss")

                    API_PRINT_NORMAL_LeftAndRight_Smart(LINE_BR_RACUNA_STR, LINE_IZNOS.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(LINE_BR_RACUNA_VRIJEME_STR, LINE_NAP_NAME)
                    API_PRINT_NORMAL(LINE_NAP_FIS_JIR)
                    API_PRINT_NORMAL_Enter()

                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            API_PRINT_NORMAL_Enter()
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.TOT_Total.ToString("####,##0.00"))

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' A different log tag from the special list, so the failing report can be told apart
            ' in the log.
            mod_log_ErrorFileWrite("474200018" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try


    End Sub

    ''' <summary>
    ''' Prints the credit-card receipt list; it is the same as the company list except for the
    ''' second caption, the input type and the log tag.
    ''' </summary>
    Public Sub MAIN_PRINT_PREGLEDI_LISTA_RACUNA_ZA_KREDITNE_KARTICE(ByVal InObj As cls_preg_Racuni_KARTICE_List)

        Try

            Dim LINE_BR_RACUNA_STR As String = ""
            Dim LINE_BR_RACUNA_VRIJEME As Date
            Dim LINE_BR_RACUNA_VRIJEME_STR As String = ""
            Dim LINE_IZNOS As Double = 0.0
            Dim LINE_NAP_NAME As String = ""
            Dim LINE_NAP_FIS_JIR As String = ""

            Dim cnt As Integer = 0

            StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & DateAndTime.Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_RACUNA)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_ZA_LISTA_KRED_KARTICE)
            API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.Selected_Day_START.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_END.ToString("dd.MM.yyyy"))

            API_PRINT_NORMAL_Centered(str_PRINT_BR_RACUNA_U_LISTI & " " & InObj.ListaRacuna_DView.Count)
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            If InObj.ListaRacuna_DView.Count <> 0 Then

                API_PRINT_NORMAL_Line_Full()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ_RACUNA, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_VRIJEME, str_PRINT_GR_HEAD_VRSTA_PLACANJA)
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_JIR)
                API_PRINT_NORMAL_Line_Full()

                For cnt = 0 To InObj.ListaRacuna_DView.Count - 1

                    LINE_BR_RACUNA_STR = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView(cnt).Item("rz_broj_full"))
                    LINE_BR_RACUNA_VRIJEME = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaRacuna_DView(cnt).Item("rz_vrijeme"))

                    LINE_NAP_FIS_JIR = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView(cnt).Item("rz_fis_jir"))
                    LINE_NAP_NAME = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView(cnt).Item("np_name"))
                    LINE_IZNOS = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_DView(cnt).Item("rz_iznos"))
                    If LINE_NAP_FIS_JIR = "" Then LINE_NAP_FIS_JIR = "-"

                    LINE_BR_RACUNA_VRIJEME_STR = LINE_BR_RACUNA_VRIJEME.ToString("dd.MM.yyyy HH:mm:ss")

                    API_PRINT_NORMAL_LeftAndRight_Smart(LINE_BR_RACUNA_STR, LINE_IZNOS.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(LINE_BR_RACUNA_VRIJEME_STR, LINE_NAP_NAME)
                    API_PRINT_NORMAL(LINE_NAP_FIS_JIR)
                    API_PRINT_NORMAL_Enter()

                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            API_PRINT_NORMAL_Enter()
            ' Printed in bold outside the table, after a blank line, so the total stands apart
            ' from the last separator.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.TOT_Total.ToString("####,##0.00"))

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Logs this routine's own tag, then closes the interface so that the open call made at
            ' the start is always matched.
            mod_log_ErrorFileWrite("474200019" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

End Class
