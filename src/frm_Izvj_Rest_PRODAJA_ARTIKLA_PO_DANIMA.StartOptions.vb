' Drives the button strip, grid and chart of a form that reports one selected article's sales per
' day over a date range. One click handler routes chart buttons by control name to StartOption_*
' methods, which either cycle the form's view state (enum_FrmListView, enum_ChartDisplay) or move
' the X-axis ScrollScale of UltraChart_Main. Two resize handlers spread equally sized buttons
' across their panels, with gaps of var_RazmakIzmedjuBotuna. The print entry point asks for an
' output kind and hands Current_ResObj to the POS, A4, PDF, Excel or email path. Each method
' catches its own exceptions and logs them under a distinct numeric code.
Imports Infragistics.Win

Partial Public Class frm_Izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves nine chart buttons and dispatches on the button's Name string. If a
    ''' button is renamed in the designer, its case no longer matches and the click silently does
    ''' nothing. The sort, print and cancel buttons are not in this Handles list.
    ''' </summary>
    Private Sub UltraButton_Graf_AllButtons_Click(sender As Object, e As EventArgs) Handles UltraButton_Graf.Click, _
        UltraButton_Graf_Text.Click, UltraButton_Graf_RightAll.Click, UltraButton_Graf_Minus.Click, UltraButton_Graf_LeftAll.Click,
        UltraButton_Graf_Left.Click, UltraButton_Graf_Right.Click, UltraButton_Graf_Plus.Click, UltraButton_Graf_All.Click
        Try
            Dim Temp_Button As Infragistics.Win.Misc.UltraButton
            ' DirectCast throws if the sender is not an UltraButton; the Catch below logs that
            ' instead of letting it escape.
            Temp_Button = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            Select Case Temp_Button.Name
                Case Is = "UltraButton_Graf"
                    StartOption_Graf()
                Case Is = "UltraButton_Graf_Text"
                    StartOption_Graf_TEXT()
                Case Is = "UltraButton_Graf_All"
                    StartOption_Graf_ALL()
                Case Is = "UltraButton_Graf_Plus"
                    StartOption_Graf_PLUS()
                Case Is = "UltraButton_Graf_Minus"
                    StartOption_Graf_MINUS()
                Case Is = "UltraButton_Graf_Left"
                    StartOption_Graf_LEFT()
                Case Is = "UltraButton_Graf_LeftAll"
                    StartOption_Graf_LEFT_ALL()
                Case Is = "UltraButton_Graf_Right"
                    StartOption_Graf_RIGHT()
                Case Is = "UltraButton_Graf_RightAll"
                    StartOption_Graf_RIGHT_ALL()
            End Select
        Catch ex As Exception
            ' Each handler logs under its own numeric prefix, so a log entry can be traced to the
            ' method that wrote it.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '##############################################################
    '##############################################################
    '##############################################################
    '##############################################################
    '##############################################################
    'ROWS SELECTION!!
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Makes the activated row also the selected row, so the highlight follows activation.
            ' If ActiveRow is Nothing, the NullReferenceException is caught and logged.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '##############################################################
    '##############################################################
    '##############################################################
    '##############################################################
    '##############################################################
    'Initialize Layout
    '##############################################################
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are first hidden and made read-only. Only the columns configured below
            ' become visible again; any other column in the bound table stays hidden.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            ' Hides the band caption but keeps the column headers visible.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True


            ' The day column uses the date format "dd.MM.yyyy". The numeric columns below use
            ' "N2", two decimals with group separators. The trailing integers 0 to 5 follow the
            ' order of these calls.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_dan", str_GridHeader_NADNEVAK, "dd.MM.yyyy", 100, HAlign.Left, HAlign.Left, 0) 'Left, Right, Center

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "KOLICINA", str_GridHeader_KOLICINA, "N2", 70, HAlign.Left, HAlign.Left, 1)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "POV_NAK", str_GridHeader_POV_NAK, "N2", 80, HAlign.Right, HAlign.Right, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "OSNOVICA", str_GridHeader_OSNOVICA, "N2", 110, HAlign.Right, HAlign.Right, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "PDV", str_GridHeader_PDV, "N2", 80, HAlign.Right, HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "TOTAL", str_GridHeader_IZNOS, "N2", 120, HAlign.Right, HAlign.Right, 5)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '#######################################################
    '#######################################################
    '#######################################################
    '#######################################################
    '#######################################################
    '#######################################################
    Public Sub StartOption_REDOSLIJED()
        Try
            ' A sort-choice dialog is filled from GetDTable_Order and shown modally.
            Dim Temp_Form_ListSearch As New frm_Pub_LIST_SELECT_SORTBY
            Temp_Form_ListSearch.SetData(GetDTable_Order)
            Temp_Form_ListSearch.ShowDialog()

            ' The sort changes only on OK; cancelling keeps the current SortBy_Index. The index is
            ' read from the chosen row's "SortIndex" cell and then applied. If no row was chosen,
            ' the exception is logged.
            If Temp_Form_ListSearch.DialogResult = Windows.Forms.DialogResult.OK Then
                Current_ResObj.SortBy_Index = CInt(Temp_Form_ListSearch.sel_SortByRow.Cells("SortIndex").Value)
                Apply_SortByCurrentIndex()
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf()
        Try
            ' Three-step cycle: list full screen, then list and chart, then chart full screen,
            ' then back to list. Any unexpected value also falls back to list full screen.
            ' DisplayGraphAndList then applies the new layout.
            If enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN Then
                enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH
            ElseIf enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH Then
                enum_FrmListView = Enum_FormListView.GRAPH_FULL_SCREEN
            Else
                enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN
            End If

            DisplayGraphAndList()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_TEXT()
        Try
            ' Four-step label cycle: none, chart text, chart and axis text, axis text only, then
            ' back to none. Unknown values reset to none.
            If enum_ChartDisplay = Enum_ChartView.NO_LABEL Then
                enum_ChartDisplay = Enum_ChartView.CHART_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_TEXT Then
                enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT Then
                enum_ChartDisplay = Enum_ChartView.ASIX_TEXT
            Else
                enum_ChartDisplay = Enum_ChartView.NO_LABEL
            End If

            ' The new mode affects the chart only once it is pushed here.
            SET_GUI_FORMS_ULTRACHART_COLUMN_VIEW(UltraChart_Main, enum_ChartDisplay)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186018" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_ALL()
        Try
            ' On the Infragistics ScrollScale, Scale 1 shows the whole axis and Scroll 0 is the
            ' start. This resets zoom and pan on both axes, while the other zoom and pan buttons
            ' move only X.
            UltraChart_Main.Axis.X.ScrollScale.Scale = 1
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
            UltraChart_Main.Axis.Y.ScrollScale.Scale = 1
            UltraChart_Main.Axis.Y.ScrollScale.Scroll = 0
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_PLUS()
        Try
            Dim Temp_step As Double
            Dim Temp_ScaleValue As Double
            ' Each click zooms in by shrinking the visible fraction by a tenth of its current
            ' value. For example, 1 becomes 0.9, then 0.81. The floor of 0.0001 keeps Scale
            ' positive.
            Temp_step = UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            Temp_ScaleValue = UltraChart_Main.Axis.X.ScrollScale.Scale - Temp_step

            If Temp_ScaleValue < 0.0001 Then Temp_ScaleValue = 0.0001

            UltraChart_Main.Axis.X.ScrollScale.Scale = Temp_ScaleValue
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_MINUS()
        Try
            Dim Temp_step As Double
            Dim Temp_ScaleValue As Double
            ' Each click zooms out by growing the fraction by a tenth, capped at 1. For example,
            ' 0.81 becomes 0.891, then 0.9801, then 1.078, which is capped to 1. Because steps are
            ' relative, plus then minus from 1 gives 0.99, not 1.
            Temp_step = UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            Temp_ScaleValue = UltraChart_Main.Axis.X.ScrollScale.Scale + Temp_step

            If Temp_ScaleValue > 1 Then Temp_ScaleValue = 1

            UltraChart_Main.Axis.X.ScrollScale.Scale = Temp_ScaleValue
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_LEFT()
        Try
            Dim ScaleValue As Double
            Dim ScrollValue As Double
            Dim Temp_step As Double
            Dim Temp_ScrollValue As Double


            ScaleValue = UltraChart_Main.Axis.X.ScrollScale.Scale
            ScrollValue = UltraChart_Main.Axis.X.ScrollScale.Scroll

            ' The pan step is a third of the visible fraction, so a step moves the view by about a
            ' third of what is shown. For example, Scale 0.3 and Scroll 0.5 give 0.4.
            Temp_step = ScaleValue / 3
            Temp_ScrollValue = ScrollValue - Temp_step

            ' Here the lower clamp is 0.0001, while the jump-to-start button sets Scroll to
            ' exactly 0.
            If Temp_ScrollValue < 0.0001 Then Temp_ScrollValue = 0.0001

            UltraChart_Main.Axis.X.ScrollScale.Scroll = Temp_ScrollValue

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_LEFT_ALL()
        Try
            ' Jumps to the start of the X axis without changing the zoom.
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_RIGHT()
        Try
            Dim ScaleValue As Double
            Dim ScrollValue As Double
            Dim Temp_step As Double
            Dim Temp_ScrollValue As Double


            ScaleValue = UltraChart_Main.Axis.X.ScrollScale.Scale
            ScrollValue = UltraChart_Main.Axis.X.ScrollScale.Scroll

            ' This mirrors the left pan. For example, Scale 0.3 and Scroll 0.95 give 1.05, which
            ' is clamped to 1, the end of the axis.
            Temp_step = ScaleValue / 3
            Temp_ScrollValue = ScrollValue + Temp_step

            If Temp_ScrollValue > 1 Then Temp_ScrollValue = 1

            UltraChart_Main.Axis.X.ScrollScale.Scroll = Temp_ScrollValue
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186024" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_RIGHT_ALL()
        Try
            ' Jumps to the end of the X axis without changing the zoom.
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 1
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186025" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '##############################################################
    '##############################################################
    '##############################################################
    '##############################################################
    '##############################################################
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim NoButtons As Integer
            Dim BoxHeight As Integer
            Dim ButtonHeight As Integer

            NoButtons = 4

            BoxHeight = Panel_Buttons_UpDown.Height
            ' The panel height, minus three gaps, is split into four equal buttons. For example,
            ' height 200 and gap 4 give (200 - 12) / 4 = 47. CInt rounds, so the stack may miss
            ' the panel edge by a pixel or two.
            ButtonHeight = CInt((BoxHeight - ((NoButtons - 1) * var_RazmakIzmedjuBotuna)) / NoButtons)

            UltraButton_page_up.Height = ButtonHeight
            UltraButton_up.Height = ButtonHeight
            UltraButton_down.Height = ButtonHeight
            UltraButton_page_down.Height = ButtonHeight

            ' Only Y is changed; each button keeps its designer X. Button k (0 to 3) starts at k *
            ' (ButtonHeight + gap).
            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, ButtonHeight + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, 2 * ButtonHeight + 2 * var_RazmakIzmedjuBotuna)
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, 3 * ButtonHeight + 3 * var_RazmakIzmedjuBotuna)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186026" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim NoButtons As Integer
            Dim BoxWidth As Integer
            Dim BoxHeight As Integer
            Dim ButtonWidth As Integer

            NoButtons = 12

            BoxWidth = Panel_Bottom_Buttons.Width
            BoxHeight = Panel_Bottom_Buttons.Height
            ' Twelve buttons share the width, with eleven gaps between them. For example, width
            ' 1200 and gap 4 give (1200 - 44) / 12 = 96.33, which CInt turns into 96.
            ButtonWidth = CInt((BoxWidth - ((NoButtons - 1) * var_RazmakIzmedjuBotuna)) / NoButtons)

            UltraButton_Graf.Width = ButtonWidth
            UltraButton_Graf_Text.Width = ButtonWidth
            UltraButton_Graf_All.Width = ButtonWidth
            UltraButton_Graf_Plus.Width = ButtonWidth
            UltraButton_Graf_Minus.Width = ButtonWidth
            UltraButton_Graf_LeftAll.Width = ButtonWidth
            UltraButton_Graf_Left.Width = ButtonWidth
            UltraButton_Graf_Right.Width = ButtonWidth
            UltraButton_Graf_RightAll.Width = ButtonWidth
            UltraButton_Redoslijed.Width = ButtonWidth
            UltraButton_Tisak.Width = ButtonWidth
            UltraButton_Cancel.Width = ButtonWidth

            ' Left-to-right order: sort, graph view, labels, all, plus, minus, far left, left,
            ' right, far right, print, cancel. Button k starts at k * (ButtonWidth + gap), and its
            ' designer Y is kept.
            UltraButton_Redoslijed.Location = New Point(0, UltraButton_Redoslijed.Location.Y)
            UltraButton_Graf.Location = New Point(ButtonWidth + var_RazmakIzmedjuBotuna, UltraButton_Graf.Location.Y)
            UltraButton_Graf_Text.Location = New Point(2 * ButtonWidth + 2 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Text.Location.Y)
            UltraButton_Graf_All.Location = New Point(3 * ButtonWidth + 3 * var_RazmakIzmedjuBotuna, UltraButton_Graf_All.Location.Y)
            UltraButton_Graf_Plus.Location = New Point(4 * ButtonWidth + 4 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Plus.Location.Y)
            UltraButton_Graf_Minus.Location = New Point(5 * ButtonWidth + 5 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Minus.Location.Y)
            UltraButton_Graf_LeftAll.Location = New Point(6 * ButtonWidth + 6 * var_RazmakIzmedjuBotuna, UltraButton_Graf_LeftAll.Location.Y)
            UltraButton_Graf_Left.Location = New Point(7 * ButtonWidth + 7 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Left.Location.Y)
            UltraButton_Graf_Right.Location = New Point(8 * ButtonWidth + 8 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Right.Location.Y)
            UltraButton_Graf_RightAll.Location = New Point(9 * ButtonWidth + 9 * var_RazmakIzmedjuBotuna, UltraButton_Graf_RightAll.Location.Y)
            UltraButton_Tisak.Location = New Point(10 * ButtonWidth + 10 * var_RazmakIzmedjuBotuna, UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New Point(11 * ButtonWidth + 11 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
            ' The last button stretches to the panel's right edge to absorb rounding. With the
            ' numbers above, it starts at 1100 and gets width 100.
            UltraButton_Cancel.Width = BoxWidth - UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("55186027" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '################################################################################################################################
    '################################################################################################################################
    'PRINT
    Public Sub StartOption_TISAK()
        Try
            ' With no result table, or an empty one, the method returns without showing the output
            ' dialog.
            If Current_ResObj.ResultDTable Is Nothing Then Exit Sub
            If Current_ResObj.ResultDTable.Rows.Count = 0 Then Exit Sub

            Dim Temp_FORM_PRINT_SELECT As frm_Pub_PRINT_SELECT

            Temp_FORM_PRINT_SELECT = New frm_Pub_PRINT_SELECT
            Temp_FORM_PRINT_SELECT.ShowDialog()

            ' Repaints the form and pumps pending messages after the modal dialog closes, before a
            ' possibly long output step starts.
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            ' Indexes 1 to 5 choose the output; any other value falls through and nothing is
            ' produced.
            Select Case Temp_FORM_PRINT_SELECT.v_Selected_Index
                Case 1 '"Direct to printer via POS"
                    StartOption_PRINT_POS()
                Case 2 '"Direct to printer via A4"
                    StartOption_PRINT_A4()
                Case 3 '"Create PDF"
                    StartOption_CREATE_PDF()
                Case 4 '"Create Excel"
                    StartOption_CREATE_EXCEL()
                Case 5 '"Send Email to me"
                    StartOption_EMAIL_SEND()
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("455443300600" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS printer setting and the result total are passed to the constructor. The
            ' result object and report index must be set before ShowDialog, so that the dialog has
            ' something to print.
            Dim Temp_Form_Print As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Current_ResObj.Result_Total_UKUPNO)
            Temp_Form_Print.SetPrintObjectAndIndex(Current_ResObj, Enum_PrintIndex.PRINT_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA)
            Temp_Form_Print.ShowDialog()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("455443300601" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_A4()
        Try
            Dim Temp_Form_ReportViewer As New frm_Pub_PRINT_A4
            ' StartPrint receives the data and report index before the viewer is shown modally.
            Temp_Form_ReportViewer.StartPrint(Current_ResObj, Enum_PrintIndex.PRINT_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA)
            Temp_Form_ReportViewer.ShowDialog()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("455443300602" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_PDF()
        Try
            Dim Temp_FileName As String
            ' The base file name is built from two trimmed configuration fields, the report title,
            ' the article name and the date range. The pattern is "<a>_<b> <title> <article>
            ' dd.MM.yyyy-dd.MM.yyyy". If Selected_Article is Nothing, the Catch below reports the
            ' error.
            Temp_FileName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " &
                str_Report_Title_PRODAJA_ARTIKLA_PO_DANIMA & " " & Current_ResObj.Selected_Article.naziv & " " &
                Current_ResObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & Current_ResObj.Selected_Day_End.ToString("dd.MM.yyyy")
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA, Temp_FileName, Current_ResObj)

        Catch ex As Exception
            ' Unlike the other handlers, export failures are shown to the user in a message box
            ' before being logged.
            Dim Temp_Frm_Msgbox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Temp_Frm_Msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("455443300603" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Try
            Dim Temp_FileName As String
            ' Uses the same name composition as the PDF export, so both files share one base name.
            Temp_FileName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " &
                str_Report_Title_PRODAJA_ARTIKLA_PO_DANIMA & " " & Current_ResObj.Selected_Article.naziv & " " &
                Current_ResObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & Current_ResObj.Selected_Day_End.ToString("dd.MM.yyyy")
            ' The Excel export also receives the grid, in addition to the result object.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA, Temp_FileName, Current_ResObj, UltraGrid_Main)

        Catch ex As Exception
            Dim Temp_Frm_Msgbox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Temp_Frm_Msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("455443300604" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL_SEND()
        Try
            Dim Temp_FileName As String
            ' Uses the same base name as the PDF and Excel exports, then passes it with the result
            ' object to the email routine.
            Temp_FileName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " &
                str_Report_Title_PRODAJA_ARTIKLA_PO_DANIMA & " " & Current_ResObj.Selected_Article.naziv & " " &
                Current_ResObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & Current_ResObj.Selected_Day_End.ToString("dd.MM.yyyy")
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA, Temp_FileName, Current_ResObj)

        Catch ex As Exception
            ' A failure to send is shown to the user and then logged under this method's code.
            Dim Temp_Frm_Msgbox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Temp_Frm_Msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("455443300605" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
