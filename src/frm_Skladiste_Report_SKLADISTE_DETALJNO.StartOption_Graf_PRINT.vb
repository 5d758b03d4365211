' Handles the toolbar actions of the detailed warehouse report form. These actions choose a sort
' order or filter through modal list dialogs, cycle the list/graph layout and the chart label
' mode, and zoom and pan the chart's X axis. They also send the report to POS print, A4 print,
' PDF, Excel or e-mail. Each action reads or writes the shared var_CurrentObj and form fields such
' as enum_FrmListView and enum_ChartDisplay, then calls the form's apply or redisplay routines.
' Every method catches all exceptions and writes them to the error log with its own numeric code,
' so a failure never reaches the caller.
Imports BluePOSM
Imports System.Data.SqlClient
Imports ZXing
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Imports Microsoft.Reporting.WinForms

Partial Public Class frm_Skladiste_Report_SKLADISTE_DETALJNO
    Inherits Form


    ''' <summary>
    ''' Opens the sort dialog filled from CreateSortBy_Datatable. Only on OK is the chosen row's
    ''' SortIndex stored, the sort applied and the grid fore colors redrawn over the reordered rows,
    ''' so cancelling leaves the current order untouched.
    ''' </summary>
    Public Sub StartOption_REDOSLIJED()
        Try

            Dim frm_sort As New frm_Pub_LIST_SELECT_SORTBY()
            frm_sort.SetData(CreateSortBy_Datatable)
            frm_sort.ShowDialog()
            If frm_sort.DialogResult = DialogResult.OK Then
                ' CInt throws if SortIndex is empty or not numeric; the Catch below logs it and
                ' the previous SortBy_Index stays in place.
                var_CurrentObj.SortBy_Index = CInt(frm_sort.sel_SortByRow.Cells("SortIndex").Value)
                Apply_SortByCurrentIndex()
                RedisplayGridForeColor()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887019" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub StartOption_FILTER()
        Try
            ' The filter table is built once, on first use, and the same table is reused each
            ' later time the dialog opens.
            If FILTER_OPTIONS_dtable Is Nothing Then FILTER_OPTIONS_dtable = CreateFilter_DTable()

            Dim frm_listselect_small As New frm_Pub_LIST_SELECT_SMALL
            frm_listselect_small.enum_CurFormSelectListSmall = mod_CONSTANTS.Enum_SelectListSmall.STANJE_SKLADISTA_FILTER
            frm_listselect_small.SetData(FILTER_OPTIONS_dtable)
            frm_listselect_small.ShowDialog()


            ' Repaints the form and pumps pending messages so the area behind the closed dialog is
            ' redrawn before ApplyFilter runs.
            Me.Refresh()
            Application.DoEvents()

            If frm_listselect_small.DialogResult = DialogResult.OK Then
                Dim Sel_Index As String = CStr(frm_listselect_small.sel_SortByRow.Cells("FilterIndex").Value)
                Dim Sel_Name As String = CStr(frm_listselect_small.sel_SortByRow.Cells("FilterName").Value)

                ' Index zero means no filter, and the description comes from the language text
                ' instead of the row name. Sel_Index is a string converted by CDbl, so a value
                ' such as "3" takes the Else branch and becomes Filter_Main_Index 3 with the row's
                ' FilterName.
                If CDbl(Sel_Index) = 0 Then
                    var_CurrentObj.Filter_Main_Index = 0
                    var_CurrentObj.Filter_Main_Description = mod_LANGUAGE.frm_StanjeSklad_FilterOption_BEZ_FILTERA
                Else
                    var_CurrentObj.Filter_Main_Index = CInt(Sel_Index)
                    var_CurrentObj.Filter_Main_Description = Sel_Name
                End If

                ' Runs only after both the index and the description are set, so ApplyFilter
                ' always sees a matching pair.
                ApplyFilter()
            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44650076705" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Cycles the layout one step per call: LIST_FULL_SCREEN goes to LIST_AND_GRAPH, then to
    ''' GRAPH_FULL_SCREEN, and any other value goes back to LIST_FULL_SCREEN. DisplayGraphAndList
    ''' then lays out the controls for the new mode.
    ''' </summary>
    Public Sub StartOption_Graf()
        Try

            If enum_FrmListView = mod_CONSTANTS.Enum_FormListView.LIST_FULL_SCREEN Then
                enum_FrmListView = mod_CONSTANTS.Enum_FormListView.LIST_AND_GRAPH
            ElseIf enum_FrmListView = mod_CONSTANTS.Enum_FormListView.LIST_AND_GRAPH Then
                'graf 100%
                enum_FrmListView = mod_CONSTANTS.Enum_FormListView.GRAPH_FULL_SCREEN
            Else
                'grid top
                enum_FrmListView = mod_CONSTANTS.Enum_FormListView.LIST_FULL_SCREEN
            End If

            DisplayGraphAndList()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Cycles the labels NO_LABEL, CHART_TEXT, CHART_AND_ASIX_TEXT, ASIX_TEXT and back again. The
    ''' Else also resets any unexpected value to NO_LABEL, and the new mode is pushed to
    ''' UltraChart_Main straight away.
    ''' </summary>
    Public Sub StartOption_Graf_TEXT()
        Try
            If enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.NO_LABEL Then
                enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.CHART_TEXT
            ElseIf enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.CHART_TEXT Then
                enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.CHART_AND_ASIX_TEXT
            ElseIf enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.CHART_AND_ASIX_TEXT Then
                enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.ASIX_TEXT
            Else
                enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.NO_LABEL
            End If

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_COLUMN_VIEW(UltraChart_Main, enum_ChartDisplay)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Resets both axes to the full view: Scale 1 shows the whole range and Scroll 0 starts at its
    ''' beginning.
    ''' </summary>
    Public Sub StartOption_Graf_ALL()
        Try
            Me.UltraChart_Main.Axis.X.ScrollScale.Scale = 1
            Me.UltraChart_Main.Axis.X.ScrollScale.Scroll = 0

            Me.UltraChart_Main.Axis.Y.ScrollScale.Scale = 1
            Me.UltraChart_Main.Axis.Y.ScrollScale.Scroll = 0

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Zooms in by cutting the X scale by a tenth of its current value, so the steps shrink as the
    ''' view narrows: 1 becomes 0.9, then 0.81, then 0.729. The 0.0001 floor keeps the scale above
    ''' zero.
    ''' </summary>
    Public Sub StartOption_Graf_PLUS()
        Try
            Dim NewScale As Double
            Dim NewSkala As Double
            NewScale = Me.UltraChart_Main.Axis.X.ScrollScale.Scale / 10

            NewSkala = Me.UltraChart_Main.Axis.X.ScrollScale.Scale - NewScale

            If NewSkala < 0.0001 Then NewSkala = 0.0001
            Me.UltraChart_Main.Axis.X.ScrollScale.Scale = NewSkala

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887024" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Zooms out by adding a tenth of the current scale, capped at 1, the full range. This is not
    ''' the exact inverse of PLUS: 0.9 becomes 0.99, not 1.
    ''' </summary>
    Public Sub StartOption_Graf_MINUS()
        Try
            Dim NewScale As Double
            Dim NewSkala As Double
            NewScale = Me.UltraChart_Main.Axis.X.ScrollScale.Scale / 10

            NewSkala = Me.UltraChart_Main.Axis.X.ScrollScale.Scale + NewScale

            If NewSkala > 1 Then NewSkala = 1
            Me.UltraChart_Main.Axis.X.ScrollScale.Scale = NewSkala

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887025" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Pans left by a third of the visible width, which is the current scale. With Scale 0.3 and
    ''' Scroll 0.5, the new Scroll is 0.4. The result is clamped at 0.0001.
    ''' </summary>
    Public Sub StartOption_Graf_LEFT()
        Try
            Dim NewScale As Double
            Dim NewSkroll As Double

            NewScale = Me.UltraChart_Main.Axis.X.ScrollScale.Scale
            NewSkroll = Me.UltraChart_Main.Axis.X.ScrollScale.Scroll

            NewSkroll = NewSkroll - NewScale / 3

            If NewSkroll < 0.0001 Then NewSkroll = 0.0001
            Me.UltraChart_Main.Axis.X.ScrollScale.Scroll = NewSkroll

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887026" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the start of the X range without changing the zoom.
    ''' </summary>
    Public Sub StartOption_Graf_LEFT_ALL()
        Try
            Me.UltraChart_Main.Axis.X.ScrollScale.Scroll = 0

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887027" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Pans right by a third of the visible width, clamped at 1. With Scale 0.3 and Scroll 0.95,
    ''' the sum of 1.05 is cut to 1.
    ''' </summary>
    Public Sub StartOption_Graf_RIGHT()
        Try
            Dim NewScale As Double
            Dim NewSkroll As Double

            NewScale = Me.UltraChart_Main.Axis.X.ScrollScale.Scale
            NewSkroll = Me.UltraChart_Main.Axis.X.ScrollScale.Scroll

            NewSkroll = NewSkroll + NewScale / 3

            If NewSkroll > 1 Then NewSkroll = 1
            Me.UltraChart_Main.Axis.X.ScrollScale.Scroll = NewSkroll

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887028" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Jumps to the end of the X range without changing the zoom.
    ''' </summary>
    Public Sub StartOption_Graf_RIGHT_ALL()
        Try
            Me.UltraChart_Main.Axis.X.ScrollScale.Scroll = 1

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887029" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the output choice dialog, then refreshes the tax recapitulation on var_CurrentObj
    ''' before dispatching to POS, A4, PDF, Excel or e-mail (indices 1 to 5). The refill runs
    ''' whatever the dialog returns, and any index outside 1 to 5 does nothing further.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try
            Dim frm_Def_Dan As New frm_Pub_PRINT_SELECT()
            frm_Def_Dan.ShowDialog()

            var_CurrentObj.Refill_REKAPITULACIJA_POREZA()

            Select Case frm_Def_Dan.v_Selected_Index
                Case 1
                    StartOption_PRINT_POS()
                Case 2
                    StartOption_PRINT_A4()
                Case 3
                    StartOption_CREATE_PDF()
                Case 4
                    StartOption_CREATE_EXCEL()
                Case 5
                    StartOption_EMAIL_SEND()
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076700" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS printer comes from configuration, and Total_Stanje_MPC is passed to the
            ' print form alongside the report object and its print index.
            Dim frm_link_pos As New frm_Pub_PRINT_POS(mod_CONFIGURATION.varConfig_PRINTER_POS, var_CurrentObj.Total_Stanje_MPC)
            frm_link_pos.SetPrintObjectAndIndex(var_CurrentObj, mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_DETALJNO)
            frm_link_pos.ShowDialog()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076701" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub StartOption_PRINT_A4()
        Try

            Dim frm_link_a4 As New frm_Pub_PRINT_A4()
            ' The report data is handed over through StartPrint before the dialog is shown
            ' modally.
            frm_link_a4.StartPrint(var_CurrentObj, mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_DETALJNO)
            frm_link_a4.ShowDialog()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076702" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_PDF()
        Try
            Dim file_name As String
            ' Joins the two trimmed fiscal configuration values with an underscore, then adds a
            ' space, the report title, a space, and the end date as day.month.year with dots. The
            ' Excel and e-mail methods below build the same name.
            file_name = mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & mod_LANGUAGE.str_Report_Title_STANJE_SKLADISTA & " " & var_CurrentObj.DateEnd.ToString("dd.MM.yyyy")
            mod_PRINT_PDF.mod_print_pdf_CREATE_PDF(mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_DETALJNO, file_name, var_CurrentObj)

        Catch ex As Exception
            ' Unlike the display actions above, export failures are shown to the user with the
            ' exception message and then logged.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076703" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Try
            Dim file_name As String
            file_name = mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & mod_LANGUAGE.str_Report_Title_STANJE_SKLADISTA & " " & var_CurrentObj.DateEnd.ToString("dd.MM.yyyy")
            ' Excel export also receives UltraGrid_Main, while the PDF and e-mail calls get only
            ' the report object.
            mod_PRINT_EXCEL.mod_print_excel_CREATE_EXCEL(mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_DETALJNO, file_name, var_CurrentObj, UltraGrid_Main)

        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076704" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL_SEND()
        Try
            Dim file_name As String
            file_name = mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & mod_LANGUAGE.str_Report_Title_STANJE_SKLADISTA & " " & var_CurrentObj.DateEnd.ToString("dd.MM.yyyy")
            mod_PRINT_EMAIL.mod_print_email_EMAIL_SEND(mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_DETALJNO, file_name, var_CurrentObj)

        Catch ex As Exception
            ' As with PDF and Excel, a failed send is reported in a message box before it is
            ' written to the log.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076705" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
