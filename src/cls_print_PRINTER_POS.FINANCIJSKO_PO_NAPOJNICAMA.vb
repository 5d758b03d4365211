' Prints two tip-style financial reports on the POS receipt printer, each taking a prepared report
' object whose DataTables, DataSet and total are already filled. Both methods follow the same
' fixed sequence: open the print interface, reset, optional logo, shared header, optional print
' time, captions and a period line, then titled sections of name/amount rows, a bold grand total,
' optional footer, feed and cut, then close the interface. Layout options come from the shared
' varConfig_ globals and captions from the str_PRINT_ strings. On any exception the error is
' logged and the interface is still closed, so the next print job can open it again.
Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_DataTable
Imports BluePOSM.mod_TEXT_Format_Manipulation
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_CONFIGURATION

Partial Public Class cls_print_PRINTER_POS

#Region "IZVJESTAJI - Financijski"

    ''' <summary>
    ''' Prints the full report in four sections: three flat DataTables (by dj_name, np_name and
    ''' sypl_name_long) and one DataSet holding one table per group. Then comes the bold total from
    ''' tot_TOTAL. Every section header prints even when its data is empty, so the receipt layout
    ''' stays the same.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PO_NAPOJNICAMA(ByVal in_OBJ As cls_izvj_Fin_NAPOJNICE)

        Try
            ' The interface must be open before any API_PRINT_ call. Both the normal end and the
            ' Catch block close it, so a failure part-way through does not leave it held open.
            Call StartOption_PRINT_INTERFACE_OPEN()


            ' The reset is issued before the logo and header so it cannot clear anything this
            ' report has already sent.
            Call API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' Logo size comes from configuration. The constant 2 is passed through unchanged
                ' to API_PRINT_IMAGE.
                Call API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' Uses the local clock at print time, formatted as day.month.year hours:minutes in
                ' 24-hour form. It is not the report's own period.
                Call API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_NAPOJNICE_1)
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_NAPOJNICE_2)

            ' DNEVNO prints one date. PERIOD prints date-only start and end joined by "-" in bold.
            ' VRIJEME prints start and end with hours and minutes in normal weight. Any other enum
            ' value prints no period line at all.
            Select Case in_OBJ.enum_PeriodType

                Case Enum_Period_Type.DNEVNO
                    Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))

                Case Enum_Period_Type.PERIOD
                    Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                    Call API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))

                Case Enum_Period_Type.VRIJEME
                    Call API_PRINT_NORMAL_Centered(str_PRINT_ZaPeriod)
                    Call API_PRINT_NORMAL_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy HH:mm") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy HH:mm"))

            End Select

            Call API_PRINT_NORMAL_Enter()

            Call API_PRINT_NORMAL_Line_Full()
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_DJELATNICIMA)
            Call API_PRINT_NORMAL_Centered(str_PRINT_Caption_NAPOJNICE)
            Call API_PRINT_NORMAL_Line_Full()

            ' An empty table prints only the section header. Both values are read through the
            ' DB-to-app conversion helpers, so the conversion of database values is left to those
            ' helpers.
            If in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows.Count <> 0 Then

                Dim OBJ_COUNT As Integer = in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows.Count
                Dim Temp_Total_Value As Double
                Dim Temp_Total_Name As String

                For i As Integer = 0 To OBJ_COUNT - 1
                    Temp_Total_Value = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows(i)("TOTAL"))
                    Temp_Total_Name = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows(i)("dj_name"))
                    ' The "####,##0.00" format always shows two decimals and at least one integer
                    ' digit, grouped by thousands. For example, 1234.5 becomes "1,234.50" and 0
                    ' becomes "0.00". The separators follow the current culture.
                    Call API_PRINT_NORMAL_LeftAndRight_Smart(Temp_Total_Name, Temp_Total_Value.ToString("####,##0.00"))
                Next

            End If

            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Line_Full()
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_VRSTAMA_PLACANJA)
            Call API_PRINT_NORMAL_Centered(str_PRINT_Caption_NAPOJNICE)
            Call API_PRINT_NORMAL_Line_Full()

            ' Same row layout as the previous section, but the label is read from the np_name
            ' column.
            If in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows.Count <> 0 Then

                Dim OBJ_COUNT As Integer = in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows.Count
                Dim Temp_Total_Value As Double
                Dim Temp_Total_Name As String

                For i As Integer = 0 To OBJ_COUNT - 1
                    Temp_Total_Value = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows(i)("TOTAL"))
                    Temp_Total_Name = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows(i)("np_name"))
                    Call API_PRINT_NORMAL_LeftAndRight_Smart(Temp_Total_Name, Temp_Total_Value.ToString("####,##0.00"))
                Next

            End If

            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Line_Full()
            Call API_PRINT_NORMAL_Centered(str_PRINT_UKUPNO_PO_SYS_PLACANJIMA)
            Call API_PRINT_NORMAL_Centered(str_PRINT_Caption_NAPOJNICE)
            Call API_PRINT_NORMAL_Line_Full()

            ' Same row layout again, with the label taken from sypl_name_long.
            If in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows.Count <> 0 Then

                Dim OBJ_COUNT As Integer = in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows.Count
                Dim Temp_Total_Value As Double
                Dim Temp_Total_Name As String

                For i As Integer = 0 To OBJ_COUNT - 1
                    Temp_Total_Value = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows(i)("TOTAL"))
                    Temp_Total_Name = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows(i)("sypl_name_long"))
                    Call API_PRINT_NORMAL_LeftAndRight_Smart(Temp_Total_Name, Temp_Total_Value.ToString("####,##0.00"))
                Next

            End If


            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Line_Full()
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_DJELATNICIMA)
            Call API_PRINT_NORMAL_Centered(str_PRINT_UKUPNO_PO_SYS_PLACANJIMA)
            Call API_PRINT_NORMAL_Centered(str_PRINT_Caption_NAPOJNICE)
            Call API_PRINT_NORMAL_Line_Full()

            ' Each table in this DataSet is one group. Its TableName and Namespace are used as the
            ' two header texts, and its rows hold sypl_name_long/TOTAL pairs. With zero tables
            ' only the section heading is printed.
            Dim DSET_COUNT As Integer = in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables.Count
            Dim OBJ_COUNT_INTERNAL As Integer

            Dim Temp_Total_Value_DJ As Double
            Dim Temp_Total_Name_DJ As String
            Dim DJELATNIK_NAME As String
            Dim DJELATNIK_NAMESPACE As String

            For i As Integer = 0 To DSET_COUNT - 1

                DJELATNIK_NAME = in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(i).TableName
                DJELATNIK_NAMESPACE = in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(i).Namespace

                ' The group header prints TableName on the left and Namespace on the right in
                ' bold, before that group's rows.
                Call API_PRINT_BOLD_1_LeftAndRight_Smart(DJELATNIK_NAME, DJELATNIK_NAMESPACE)
                OBJ_COUNT_INTERNAL = in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(i).Rows.Count

                For j As Integer = 0 To OBJ_COUNT_INTERNAL - 1

                    Temp_Total_Name_DJ = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(i).Rows(j)("sypl_name_long"))
                    Temp_Total_Value_DJ = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(i).Rows(j)("TOTAL"))

                    Call API_PRINT_NORMAL_LeftAndRight_Smart(Temp_Total_Name_DJ, Temp_Total_Value_DJ.ToString("####,##0.00"))

                Next
                ' A blank line after each group keeps consecutive groups visually separated. The
                ' last group is followed by a second blank line from the step below.
                Call API_PRINT_NORMAL_Enter()

            Next

            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Line_Full()

            ' The grand total is taken as given from tot_TOTAL. It is not summed from the printed
            ' rows here, so it only matches them if the report object computed it that way.
            Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))
            Call API_PRINT_NORMAL_Line_Full()

            ' The footer line is optional and is preceded by a blank line only when it is shown.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' Feed must come before the cut so the last printed lines clear the cutter. Closing
            ' follows both steps.
            Call API_PRINT_NORMAL_Enter_Feed()
            Call API_PRINT_REZAC()
            Call StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The numeric prefix tags this method's entries in the error log and is followed by
            ' the full exception text. Anything already sent to the printer before the failure is
            ' not undone.
            Call mod_log_ErrorFileWrite("4742447626" & vbNewLine & ex.ToString)
            Call StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

    ''' <summary>
    ''' Single-person variant of the report above. It adds a third caption and a name block from
    ''' DJELATNIK_NAME, then prints only the two payment-type sections (np_name and sypl_name_long)
    ''' and the total from tot_TOTAL. There is no per-group DataSet section.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PO_NAPOJNICAMA_DJELATNIK(ByVal in_OBJ As cls_izvj_Fin_DJELATNIK_NAPOJNICE)

        Try
            ' The same open/close pairing applies here: the interface is closed on the normal path
            ' and again in the Catch block.
            Call StartOption_PRINT_INTERFACE_OPEN()


            Call API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                Call API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                Call API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_NAPOJNICE_1)
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_NAPOJNICE_2)
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_ZA_DJELATNIKA)

            ' The period line rules are identical to the report above, including printing nothing
            ' for an unlisted enum value.
            Select Case in_OBJ.enum_PeriodType

                Case Enum_Period_Type.DNEVNO
                    Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))

                Case Enum_Period_Type.PERIOD
                    Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                    Call API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))

                Case Enum_Period_Type.VRIJEME
                    Call API_PRINT_NORMAL_Centered(str_PRINT_ZaPeriod)
                    Call API_PRINT_NORMAL_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy HH:mm") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy HH:mm"))

            End Select

            ' Two blank lines before and after the name block set it apart from the captions and
            ' from the first section.
            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Enter()

            Call API_PRINT_NORMAL_Centered(str_PRINT_DJELATNIK)
            Call API_PRINT_BOLD_1_Centered(in_OBJ.DJELATNIK_NAME)
            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Enter()

            Call API_PRINT_NORMAL_Line_Full()

            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_VRSTAMA_PLACANJA)
            Call API_PRINT_NORMAL_Centered(str_PRINT_Caption_NAPOJNICE)
            Call API_PRINT_NORMAL_Line_Full()

            ' Rows print with the same label/amount layout and "####,##0.00" formatting as the
            ' full report. An empty table leaves just the header.
            If in_OBJ.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows.Count <> 0 Then

                Dim OBJ_COUNT As Integer = in_OBJ.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows.Count
                Dim Temp_Total_Value As Double
                Dim Temp_Total_Name As String

                For i As Integer = 0 To OBJ_COUNT - 1
                    Temp_Total_Value = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows(i)("TOTAL"))
                    Temp_Total_Name = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows(i)("np_name"))
                    Call API_PRINT_NORMAL_LeftAndRight_Smart(Temp_Total_Name, Temp_Total_Value.ToString("####,##0.00"))
                Next

            End If

            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Line_Full()
            Call API_PRINT_NORMAL_Centered(str_PRINT_UKUPNO_PO_SYS_PLACANJIMA)
            Call API_PRINT_NORMAL_Centered(str_PRINT_Caption_NAPOJNICE)
            Call API_PRINT_NORMAL_Line_Full()

            ' This second section reads labels from sypl_name_long. Its header prints even when
            ' there are no rows.
            If in_OBJ.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows.Count <> 0 Then

                Dim OBJ_COUNT As Integer = in_OBJ.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows.Count
                Dim Temp_Total_Value As Double
                Dim Temp_Total_Name As String

                For i As Integer = 0 To OBJ_COUNT - 1
                    Temp_Total_Value = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows(i)("TOTAL"))
                    Temp_Total_Name = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows(i)("sypl_name_long"))
                    Call API_PRINT_NORMAL_LeftAndRight_Smart(Temp_Total_Name, Temp_Total_Value.ToString("####,##0.00"))
                Next

            End If

            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Line_Full()

            ' Again the total is printed from tot_TOTAL as supplied, not recomputed from the
            ' section rows.
            Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))
            Call API_PRINT_NORMAL_Line_Full()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' The tail matches the full report: optional footer, then feed, cut and close, in that
            ' order.
            Call API_PRINT_NORMAL_Enter_Feed()
            Call API_PRINT_REZAC()
            Call StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' A separate log prefix from the full report lets the two methods' failures be told
            ' apart in the error file.
            Call mod_log_ErrorFileWrite("47428654" & vbNewLine & ex.ToString)
            Call StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub
#End Region

End Class
