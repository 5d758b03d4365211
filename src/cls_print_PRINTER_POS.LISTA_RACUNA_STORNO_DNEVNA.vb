' Prints four receipt-list reports on the POS printer: by payment method, by company, cancelled
' receipts, and a daily list. Each method runs the same sequence: open the print interface, reset,
' print an optional logo and the shared header, then captions and the filter summary, a table
' built from the rows of InObj.ListaRacuna_DView, the total from InObj.TOT_Total, an optional
' footer, a feed and a cut, and finally close the interface. The table is printed only when the
' view has rows, and every entry takes three lines plus a blank one. Opening and closing the
' interface must stay paired, so each catch block closes it as well.
Option Explicit On

Partial Public Class cls_print_PRINTER_POS


#Region "PREGLED LISTA RACUNA"

    ''' <summary>
    ''' Prints the receipt list for one payment method, with InObj.NacinPlacanja_Name and the
    ''' Selected_Day_START to Selected_Day_END period in the heading. The row count comes from the
    ''' view, but the total is printed exactly as InObj.TOT_Total holds it and is never summed here,
    ''' so the two match only if the caller built them from the same data.
    ''' </summary>
    Public Sub MAIN_PRINT_PREGLEDI_LISTA_RACUNA_ZA_NACIN_PLACANJA(ByVal InObj As cls_preg_Racuni_VRSTA_PLACANJA_List)
        ' The Try covers everything from opening the printer interface to closing it, so any
        ' failure along the way still reaches a close in the catch.
        Try
            '****************************************************
            '****************************************************
            Dim rz_broj_full As String = ""
            ' For a Date, Nothing is its minimum value; each loop pass overwrites it before it is
            ' formatted, so that starting value never reaches the paper.
            Dim rz_vrijeme As Date = Nothing
            Dim rz_vrijeme_STR As String = ""
            Dim rz_iznos As Double = 0
            Dim np_name As String = ""
            Dim rz_fis_jir As String = ""

            Dim i As Integer = 0

            '****************************************************
            '****************************************************
            StartOption_PRINT_INTERFACE_OPEN()

            '****************************************************
            '****************************************************
            API_PRINT_RESET()

            '****************************************************
            '****************************************************
            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True) Then
                ' The logo is printed first, ahead of the header, and only when the layout config
                ' enables it; its width and height come from that same config object.
                API_PRINT_IMAGE(mod_CONFIGURATION.varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            ' The class's shared header is printed before any report-specific caption, so all four
            ' lists open the same way.
            MAIN_Print_HEADER()

            ' Now is the time of printing, not part of the selected period, and it is shown only
            ' to the minute.
            If (varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True) Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_RACUNA)

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_ZA_LISTA_NACIN_PLACANJA)

            ' Both ends are formatted as dd.MM.yyyy with no time, so a one-day range prints the
            ' same date on both sides of the dash.
            API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.Selected_Day_START.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_END.ToString("dd.MM.yyyy"))

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(str_PRINT_NACIN_PLACANJA & " " & InObj.NacinPlacanja_Name)

            API_PRINT_NORMAL_Enter()

            ' The count is read from the view, so it reflects any filter the view applies, and it
            ' equals the number of entries the loop below prints.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_RACUNA_U_LISTI & " " & InObj.ListaRacuna_DView.Count)
            ' The loop does no sorting of its own and walks the view in its existing order, so
            ' this line only describes the order the caller set up.
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            ' With no rows, the rules, column heads and entries are all skipped, and the slip
            ' carries just the header, a count of 0 and the total.
            If (InObj.ListaRacuna_DView.Count = 0) Then
                'NEMA NISTA
            Else
                API_PRINT_NORMAL_Line_Full()

                ' The column heads use the same three-line shape as each entry below: receipt
                ' number left and amount right, then time left and payment kind right, then the
                ' JIR alone.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ_RACUNA, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_VRIJEME, str_PRINT_GR_HEAD_VRSTA_PLACANJA)
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_JIR)

                API_PRINT_NORMAL_Line_Full()

                ' Each row reads its columns by name, so the view must expose rz_broj_full,
                ' rz_vrijeme, rz_fis_jir, np_name and rz_iznos. A missing column throws and ends
                ' up in the catch after earlier lines have already been issued to the printer API.
                For i = 0 To InObj.ListaRacuna_DView.Count - 1
                    rz_broj_full = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_broj_full"))
                    rz_vrijeme = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaRacuna_DView.Item(i).Item("rz_vrijeme"))
                    rz_fis_jir = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_fis_jir"))

                    np_name = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("np_name"))

                    ' The amount is printed below with ####,##0.00. Under comma grouping and a dot
                    ' decimal, 1234.5 becomes 1,234.50 and 0 becomes 0.00; the separators follow
                    ' the current culture.
                    rz_iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_DView.Item(i).Item("rz_iznos"))

                    ' An empty JIR is replaced with "-" so the entry's third line is never blank
                    ' and cannot run into the spacer line after it.
                    If (rz_fis_jir = "") Then rz_fis_jir = "-"

                    ' Unlike the minute-level header time, each entry shows seconds, with a
                    ' two-digit day and month and a 24-hour clock.
                    rz_vrijeme_STR = rz_vrijeme.ToString("dd.MM.yyyy HH:mm:ss")

                    '****************************************************
                    '****************************************************
                    API_PRINT_NORMAL_LeftAndRight_Smart(rz_broj_full, rz_iznos.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(rz_vrijeme_STR, np_name)
                    API_PRINT_NORMAL(rz_fis_jir)
                    ' This blank line separates entries, so each receipt takes four lines in
                    ' total.
                    API_PRINT_NORMAL_Enter()
                Next

                ' The closing rule sits inside the Else, so an empty list prints no rules at all.
                API_PRINT_NORMAL_Line_Full()
            End If

            API_PRINT_NORMAL_Enter()
            ' The total uses the same number format as the row amounts, in bold, and follows the
            ' blank line.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.TOT_Total.ToString("####,##0.00"))

            ' The blank line before the footer is printed only when the footer itself is enabled.
            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True) Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' The feed comes before the cut, and the cut is the last printer command before the
            ' interface is closed.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            '****************************************************
            '****************************************************
            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' Each of the four methods writes its own numeric code ahead of the full exception
            ' text, so their log entries can be told apart. The exception is not rethrown, so the
            ' caller gets no sign that the slip failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200021" & vbCrLf &
                                                  ex.ToString)
            ' Close must run here too, because once an exception is thrown the normal close at the
            ' end of the Try is skipped.
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the same table as the payment-method list, but the heading names the company from
    ''' InObj.Tvrtka_Obj.Naziv. If Tvrtka_Obj is Nothing, reading Naziv throws after the header and
    ''' captions are already out, and the catch logs the error and closes the interface.
    ''' </summary>
    Public Sub MAIN_PRINT_PREGLEDI_LISTA_RACUNA_ZA_POJEDINE_TVRTKE(ByVal InObj As cls_preg_Racuni_TVRTKA_List)
        Try
            '****************************************************************************************************
            '                   LISTA RACUNA
            '****************************************************************************************************

            '****************************************************
            '****************************************************
            Dim rz_broj_full As String = ""
            Dim rz_vrijeme As Date = Nothing
            Dim rz_vrijeme_STR As String = ""
            Dim rz_iznos As Double = 0
            Dim np_name As String = ""
            Dim rz_fis_jir As String = ""

            Dim i As Integer = 0

            '****************************************************
            '****************************************************
            StartOption_PRINT_INTERFACE_OPEN()

            '****************************************************
            '****************************************************
            API_PRINT_RESET()

            '****************************************************
            '****************************************************
            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True) Then
                API_PRINT_IMAGE(mod_CONFIGURATION.varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If (varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True) Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_RACUNA)

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_ZA_LISTA_POJED_TVRTKE)

            API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.Selected_Day_START.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_END.ToString("dd.MM.yyyy"))

            API_PRINT_NORMAL_Enter()

            ' Only the company name is printed here; each row still shows its own payment kind in
            ' the second line of the entry.
            API_PRINT_NORMAL_Centered(str_PRINT_TVRTKA & " " & InObj.Tvrtka_Obj.Naziv)

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(str_PRINT_BR_RACUNA_U_LISTI & " " & InObj.ListaRacuna_DView.Count)
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            ' As in the other lists, an empty view skips the whole table frame and leaves only the
            ' header, the count and the total.
            If (InObj.ListaRacuna_DView.Count = 0) Then
                'NEMA NISTA
            Else
                API_PRINT_NORMAL_Line_Full()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ_RACUNA, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_VRIJEME, str_PRINT_GR_HEAD_VRSTA_PLACANJA)
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_JIR)

                API_PRINT_NORMAL_Line_Full()

                For i = 0 To InObj.ListaRacuna_DView.Count - 1
                    rz_broj_full = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_broj_full"))
                    rz_vrijeme = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaRacuna_DView.Item(i).Item("rz_vrijeme"))
                    rz_fis_jir = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_fis_jir"))

                    np_name = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("np_name"))

                    rz_iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_DView.Item(i).Item("rz_iznos"))

                    ' An empty JIR becomes "-" here as well, keeping every entry at three visible
                    ' lines.
                    If (rz_fis_jir = "") Then rz_fis_jir = "-"

                    rz_vrijeme_STR = rz_vrijeme.ToString("dd.MM.yyyy HH:mm:ss")

                    '****************************************************
                    '****************************************************
                    API_PRINT_NORMAL_LeftAndRight_Smart(rz_broj_full, rz_iznos.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(rz_vrijeme_STR, np_name)
                    API_PRINT_NORMAL(rz_fis_jir)
                    API_PRINT_NORMAL_Enter()
                Next

                API_PRINT_NORMAL_Line_Full()
            End If

            ' Unlike the other three methods, the total comes straight after the closing rule and
            ' the blank line follows it, so this slip has no gap above the total.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.TOT_Total.ToString("####,##0.00"))

            API_PRINT_NORMAL_Enter()

            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True) Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            '****************************************************
            '****************************************************
            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' This code differs from those of the other three methods, so the log shows which
            ' report failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200022" & vbCrLf &
                                                  ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the list of cancelled receipts for a date range. Unlike the other range lists, no
    ''' filter value and no blank lines come between the period and the receipt count; the table,
    ''' total and footer steps are the same.
    ''' </summary>
    Public Sub MAIN_PRINT_PREGLEDI_LISTA_RACUNA_STORNO(ByVal InObj As cls_preg_Racuni_STORNO_List)
        Try
            '****************************************************************************************************
            '                   LISTA RACUNA
            '****************************************************************************************************

            '****************************************************
            '****************************************************
            Dim rz_broj_full As String = ""
            Dim rz_vrijeme As Date = Nothing
            Dim rz_vrijeme_STR As String = ""
            Dim rz_iznos As Double = 0
            Dim np_name As String = ""
            Dim rz_fis_jir As String = ""

            Dim i As Integer = 0

            '****************************************************
            '****************************************************
            StartOption_PRINT_INTERFACE_OPEN()

            '****************************************************
            '****************************************************
            API_PRINT_RESET()

            '****************************************************
            '****************************************************
            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True) Then
                API_PRINT_IMAGE(mod_CONFIGURATION.varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If (varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True) Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_RACUNA)

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_ZA_LISTA_STORNIRANI)

            ' The period is printed directly above the count, with no separating blank line, since
            ' this list has no filter name to show.
            API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.Selected_Day_START.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_END.ToString("dd.MM.yyyy"))

            API_PRINT_NORMAL_Centered(str_PRINT_BR_RACUNA_U_LISTI & " " & InObj.ListaRacuna_DView.Count)
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            ' When the view is empty, the slip shows a count of 0 and the total from TOT_Total
            ' with no table.
            If (InObj.ListaRacuna_DView.Count = 0) Then
                'NEMA NISTA
            Else
                API_PRINT_NORMAL_Line_Full()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ_RACUNA, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_VRIJEME, str_PRINT_GR_HEAD_VRSTA_PLACANJA)
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_JIR)

                API_PRINT_NORMAL_Line_Full()

                For i = 0 To InObj.ListaRacuna_DView.Count - 1
                    rz_broj_full = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_broj_full"))
                    rz_vrijeme = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaRacuna_DView.Item(i).Item("rz_vrijeme"))
                    rz_fis_jir = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_fis_jir"))

                    np_name = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("np_name"))

                    ' Amounts are printed exactly as the view holds them; nothing here changes
                    ' their sign for cancelled receipts.
                    rz_iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_DView.Item(i).Item("rz_iznos"))

                    If (rz_fis_jir = "") Then rz_fis_jir = "-"

                    rz_vrijeme_STR = rz_vrijeme.ToString("dd.MM.yyyy HH:mm:ss")

                    '****************************************************
                    '****************************************************
                    API_PRINT_NORMAL_LeftAndRight_Smart(rz_broj_full, rz_iznos.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(rz_vrijeme_STR, np_name)
                    API_PRINT_NORMAL(rz_fis_jir)
                    API_PRINT_NORMAL_Enter()
                Next

                API_PRINT_NORMAL_Line_Full()
            End If

            API_PRINT_NORMAL_Enter()
            ' The total comes from InObj.TOT_Total as given and is not summed from the printed
            ' rows.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.TOT_Total.ToString("####,##0.00"))

            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True) Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            '****************************************************
            '****************************************************
            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' On failure this code is logged and the interface is still closed on the next line.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200020" & vbCrLf &
                                                  ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the receipt list for one day, InObj.Selected_Day, instead of a start and end range.
    ''' The rest matches the other lists: the table is printed only when the view has rows, the
    ''' total comes from TOT_Total, and on error the interface is closed.
    ''' </summary>
    Public Sub MAIN_PRINT_PREGLEDI_LISTA_RACUNA_DNEVNA_LISTA(ByVal InObj As cls_preg_Racuni_DNEVNA_List)
        Try
            '****************************************************************************************************
            '                   LISTA RACUNA
            '****************************************************************************************************

            '****************************************************
            '****************************************************
            Dim rz_broj_full As String = ""
            Dim np_name As String = ""
            Dim rz_fis_jir As String = ""
            Dim rz_vrijeme As Date = Nothing
            Dim rz_vrijeme_STR As String = ""
            Dim rz_iznos As Double = 0
            Dim i As Integer = 0

            '****************************************************
            '****************************************************
            StartOption_PRINT_INTERFACE_OPEN()

            '****************************************************
            '****************************************************
            API_PRINT_RESET()

            '****************************************************
            '****************************************************
            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True) Then
                API_PRINT_IMAGE(mod_CONFIGURATION.varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If (varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True) Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_RACUNA)

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_DNEVNA)

            ' The single day is printed in bold size 1, with no time part, between the captions
            ' and the count.
            API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & InObj.Selected_Day.ToString("dd.MM.yyyy"))

            API_PRINT_NORMAL_Centered(str_PRINT_BR_RACUNA_U_LISTI & " " & InObj.ListaRacuna_DView.Count)
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            If (InObj.ListaRacuna_DView.Count = 0) Then
                'NEMA NISTA
            Else
                API_PRINT_NORMAL_Line_Full()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ_RACUNA, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_VRIJEME, str_PRINT_GR_HEAD_VRSTA_PLACANJA)
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_JIR)

                API_PRINT_NORMAL_Line_Full()

                ' The loop runs from 0 to Count - 1 over the view, the same row walk as in the
                ' other three reports.
                For i = 0 To InObj.ListaRacuna_DView.Count - 1
                    rz_broj_full = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_broj_full"))
                    rz_vrijeme = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaRacuna_DView.Item(i).Item("rz_vrijeme"))
                    rz_fis_jir = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_fis_jir"))

                    np_name = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("np_name"))

                    rz_iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_DView.Item(i).Item("rz_iznos"))

                    If (rz_fis_jir = "") Then rz_fis_jir = "-"

                    rz_vrijeme_STR = rz_vrijeme.ToString("dd.MM.yyyy HH:mm:ss")

                    '****************************************************
                    '****************************************************
                    API_PRINT_NORMAL_LeftAndRight_Smart(rz_broj_full, rz_iznos.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(rz_vrijeme_STR, np_name)
                    API_PRINT_NORMAL(rz_fis_jir)
                    API_PRINT_NORMAL_Enter()
                Next

                API_PRINT_NORMAL_Line_Full()
            End If

            API_PRINT_NORMAL_Enter()
            ' As in the payment-method and cancelled lists, a blank line comes before the bold
            ' total.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.TOT_Total.ToString("####,##0.00"))

            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True) Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            '****************************************************
            '****************************************************
            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' The error is logged under this method's own code, and the close on the next line
            ' keeps the open and close calls paired.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200023" & vbCrLf &
                                                  ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

#End Region

End Class
