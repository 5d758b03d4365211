' Handles the button panels of a daily turnover report broken down by tax. One shared click
' handler routes the grid and chart buttons to small StartOption routines. These toggle grid
' headers and row expansion, cycle the list/graph layout and the chart label mode, and zoom or pan
' the chart's X axis through its ScrollScale. Two resize handlers recompute equal button sizes and
' positions whenever their panels change size. StartOption_TISAK checks that ListaPrometaDTable
' holds rows, asks for an output target in a modal dialog, and dispatches to POS or A4 printing,
' PDF, Excel or e-mail. Every routine catches its own exceptions and logs them under a distinct
' code, so a failing action never reaches the caller.
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_GUI_MAIN

Imports BluePOSM.mod_PUBLIC_VARIABLES

Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Porezi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on the Name of the clicked control, not on the sender reference, so each Case
    ''' string must match the designer name exactly. A button whose name matches no Case falls
    ''' through the Select Case and does nothing. If sender is not an UltraButton, the conversion
    ''' throws and the error is only logged.
    ''' </summary>
    Private Sub UltraButton_Graf_AllButtons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Graf.Click, UltraButton_PrikazZaglavlja.Click, UltraButton_Graf_Text.Click, UltraButton_CurItem.Click, UltraButton_Graf_RightAll.Click, UltraButton_Graf_Minus.Click, UltraButton_Graf_LeftAll.Click, UltraButton_Minus.Click, UltraButton_Graf_Left.Click, UltraButton_Graf_Right.Click, UltraButton_Graf_Plus.Click, UltraButton_Plus.Click, UltraButton_Graf_All.Click
        Try
            Dim curUltraButton As Infragistics.Win.Misc.UltraButton = sender
            Dim v_button_klik As String = curUltraButton.Name
            Select Case v_button_klik
                Case "UltraButton_Minus"
                    StartOption_COLLAPSE_ALL()
                Case "UltraButton_Plus"
                    StartOption_EXPAND_ALL()
                Case "UltraButton_PrikazZaglavlja"
                    StartOption_SHOW_HEADERS()
                Case "UltraButton_CurItem"
                    StartOption_ENTER()
                Case "UltraButton_Graf"
                    StartOption_Graf()
                Case "UltraButton_Graf_Text"
                    StartOption_Graf_TEXT()
                Case "UltraButton_Graf_All"
                    StartOption_Graf_ALL()
                Case "UltraButton_Graf_Plus"
                    StartOption_Graf_PLUS()
                Case "UltraButton_Graf_Minus"
                    StartOption_Graf_MINUS()
                Case "UltraButton_Graf_Left"
                    StartOption_Graf_LEFT()
                Case "UltraButton_Graf_LeftAll"
                    StartOption_Graf_LEFT_ALL()
                Case "UltraButton_Graf_Right"
                    StartOption_Graf_RIGHT()
                Case "UltraButton_Graf_RightAll"
                    StartOption_Graf_RIGHT_ALL()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366512" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles column headers on the first two bands together, taking band 0's current state as the
    ''' single reference, so the two bands end up matching even if they differed before. The grid
    ''' needs at least two bands. Otherwise Bands(1) throws after band 0 has already been changed,
    ''' and the error is only logged.
    ''' </summary>
    Sub StartOption_SHOW_HEADERS()
        Try
            If UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True Then
                UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = False
                UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = False
            Else
                UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
                UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = True
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366513" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Flips the expansion state of the active row only. When no row is active, nothing happens.
    ''' </summary>
    Sub StartOption_ENTER()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing = False Then
                If UltraGrid_Main.ActiveRow.IsExpanded Then
                    UltraGrid_Main.ActiveRow.Expanded = False
                Else
                    UltraGrid_Main.ActiveRow.Expanded = True
                End If
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366514" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Expanding every row is left to the shared grid helper; this wrapper only adds the logged
    ''' error handling, as does the collapse wrapper below.
    ''' </summary>
    Sub StartOption_EXPAND_ALL()
        Try
            mod_ultra_grid_ExpandAll(UltraGrid_Main)
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366515" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Sub StartOption_COLLAPSE_ALL()
        Try
            mod_ultra_grid_CollapseAll(UltraGrid_Main)
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366516" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Cycles the form layout LIST_FULL_SCREEN to LIST_AND_GRAPH to GRAPH_FULL_SCREEN and back to
    ''' LIST_FULL_SCREEN. Any other current value also lands on LIST_FULL_SCREEN, so the cycle
    ''' recovers from an unexpected state.
    ''' </summary>
    Sub StartOption_Graf()
        Try
            If enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN Then
                enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH
            ElseIf enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH Then
                enum_FrmListView = Enum_FormListView.GRAPH_FULL_SCREEN
            Else
                enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN
            End If
            ' Called only after the state has advanced, so the layout is rebuilt from the new mode
            ' value.
            DisplayGraphAndList()
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366517" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Cycles the chart labels through four modes: NO_LABEL, CHART_TEXT, CHART_AND_ASIX_TEXT,
    ''' ASIX_TEXT, then back to NO_LABEL. An unrecognised value restarts at NO_LABEL.
    ''' </summary>
    Sub StartOption_Graf_TEXT()
        Try
            If enum_ChartDisplay = Enum_ChartView.NO_LABEL Then
                enum_ChartDisplay = Enum_ChartView.CHART_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_TEXT Then
                enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT Then
                enum_ChartDisplay = Enum_ChartView.ASIX_TEXT
            Else
                enum_ChartDisplay = Enum_ChartView.NO_LABEL
            End If
            ' The chosen mode is pushed to the chart through the shared GUI helper, which receives
            ' both the chart and the new mode.
            SET_GUI_FORMS_ULTRACHART_LINE_VIEW(UltraChart_Main, enum_ChartDisplay)
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366518" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the full range on both axes: Scale 1 with Scroll 0. This is the only routine here
    ''' that touches the Y axis; zoom and pan work on X alone.
    ''' </summary>
    Sub StartOption_Graf_ALL()
        Try
            UltraChart_Main.Axis.X.ScrollScale.Scale = 1
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
            UltraChart_Main.Axis.Y.ScrollScale.Scale = 1
            UltraChart_Main.Axis.Y.ScrollScale.Scroll = 0
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366519" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shrinks the X Scale by a tenth of its current value, e.g. 1 becomes 0.9, then 0.81, then
    ''' 0.729. The floor of 0.0001 keeps the Scale positive however often the button is pressed.
    ''' </summary>
    Sub StartOption_Graf_PLUS()
        Try
            Dim delta As Double = UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            Dim tmpValue As Double = UltraChart_Main.Axis.X.ScrollScale.Scale - delta
            If tmpValue < 0.0001 Then tmpValue = 0.0001
            UltraChart_Main.Axis.X.ScrollScale.Scale = tmpValue
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366520" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Grows the X Scale by a tenth of its current value, capped at 1. This is not the exact
    ''' inverse of PLUS: 0.9 grows to 0.99, not back to 1, so repeated presses only approach 1 until
    ''' the cap is hit.
    ''' </summary>
    Sub StartOption_Graf_MINUS()
        Try
            Dim delta As Double = UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            Dim tmpValue As Double = UltraChart_Main.Axis.X.ScrollScale.Scale + delta
            If tmpValue > 1 Then tmpValue = 1
            UltraChart_Main.Axis.X.ScrollScale.Scale = tmpValue
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366521" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Pans left by a third of the current Scale. With Scroll 0.5 and Scale 0.3 the result is 0.4.
    ''' The lower bound is 0.0001 rather than 0, so only LEFT_ALL and ALL set Scroll to exactly 0.
    ''' </summary>
    Sub StartOption_Graf_LEFT()
        Try
            Dim ScaleValue As Double = UltraChart_Main.Axis.X.ScrollScale.Scale
            Dim ScrollValue As Double = UltraChart_Main.Axis.X.ScrollScale.Scroll
            Dim tmpValue As Double = ScrollValue - ScaleValue / 3
            If tmpValue < 0.0001 Then tmpValue = 0.0001
            UltraChart_Main.Axis.X.ScrollScale.Scroll = tmpValue
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366522" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Jumps the X axis to its starting position without changing the zoom.
    ''' </summary>
    Sub StartOption_Graf_LEFT_ALL()
        Try
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366523" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Pans right by a third of the current Scale, capped at 1. With Scroll 0.9 and Scale 0.6 the
    ''' sum is 1.1, which is clamped to 1.
    ''' </summary>
    Sub StartOption_Graf_RIGHT()
        Try
            Dim ScaleValue As Double = UltraChart_Main.Axis.X.ScrollScale.Scale
            Dim ScrollValue As Double = UltraChart_Main.Axis.X.ScrollScale.Scroll
            Dim tmpValue As Double = ScrollValue + ScaleValue / 3
            If tmpValue > 1 Then tmpValue = 1
            UltraChart_Main.Axis.X.ScrollScale.Scroll = tmpValue
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366524" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Jumps the X axis to its end position without changing the zoom.
    ''' </summary>
    Sub StartOption_Graf_RIGHT_ALL()
        Try
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 1
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366525" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the panel height among four stacked buttons with equal gaps between them; X positions
    ''' stay as designed.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim BottomButtonCount As Integer = 4
            Dim NewPanelHeight As Integer = Panel_Buttons_UpDown.Height
            ' The "/" operator yields a Double, which the Integer assignment rounds. With a height
            ' of 200 and a gap of 4: (200 - 3*4) / 4 = 47. The tops then land at 0, 51, 102 and
            ' 153.
            Dim NewButtonHeight As Integer = (NewPanelHeight - (BottomButtonCount - 1) * var_RazmakIzmedjuBotuna) / BottomButtonCount
            UltraButton_page_up.Height = NewButtonHeight
            UltraButton_up.Height = NewButtonHeight
            UltraButton_down.Height = NewButtonHeight
            UltraButton_page_down.Height = NewButtonHeight
            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, NewButtonHeight + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, 2 * NewButtonHeight + 2 * var_RazmakIzmedjuBotuna)
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, 3 * NewButtonHeight + 3 * var_RazmakIzmedjuBotuna)
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366526" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lays out two rows across the panel width: nine chart buttons on top and six action buttons
    ''' below. Each button's Y is kept, so the rows stay where the designer put them.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim TopButtonCount As Integer = 9
            Dim NewPanelWidth As Integer = Panel_Bottom_Buttons.Width
            Dim NewPanelHeight As Integer = Panel_Bottom_Buttons.Height
            ' Example with a width of 900 and a gap of 5: (900 - 8*5) / 9 = 95.56, which rounds to
            ' 96. Each button's left edge is its index times (width + gap).
            Dim NewButtonWidth As Integer = (NewPanelWidth - (TopButtonCount - 1) * var_RazmakIzmedjuBotuna) / TopButtonCount
            UltraButton_Graf.Width = NewButtonWidth
            UltraButton_Graf_Text.Width = NewButtonWidth
            UltraButton_Graf_All.Width = NewButtonWidth
            UltraButton_Graf_Plus.Width = NewButtonWidth
            UltraButton_Graf_Minus.Width = NewButtonWidth
            UltraButton_Graf_LeftAll.Width = NewButtonWidth
            UltraButton_Graf_Left.Width = NewButtonWidth
            UltraButton_Graf_Right.Width = NewButtonWidth
            UltraButton_Graf_RightAll.Width = NewButtonWidth
            '---------ponovo pozicioniram gumbove
            UltraButton_Graf.Location = New Point(0, UltraButton_Graf.Location.Y)
            UltraButton_Graf_Text.Location = New Point(NewButtonWidth + var_RazmakIzmedjuBotuna, UltraButton_Graf_Text.Location.Y)
            UltraButton_Graf_All.Location = New Point(2 * NewButtonWidth + 2 * var_RazmakIzmedjuBotuna, UltraButton_Graf_All.Location.Y)
            UltraButton_Graf_Plus.Location = New Point(3 * NewButtonWidth + 3 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Plus.Location.Y)
            UltraButton_Graf_Minus.Location = New Point(4 * NewButtonWidth + 4 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Minus.Location.Y)
            UltraButton_Graf_LeftAll.Location = New Point(5 * NewButtonWidth + 5 * var_RazmakIzmedjuBotuna, UltraButton_Graf_LeftAll.Location.Y)
            UltraButton_Graf_Left.Location = New Point(6 * NewButtonWidth + 6 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Left.Location.Y)
            UltraButton_Graf_Right.Location = New Point(7 * NewButtonWidth + 7 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Right.Location.Y)
            ' The last top button is anchored to the right edge instead of using index 8 (900 - 96
            ' = 804 rather than 808), so rounding never pushes it past the panel.
            UltraButton_Graf_RightAll.Location = New Point(NewPanelWidth - NewButtonWidth, UltraButton_Graf_RightAll.Location.Y)

            Dim BottomButtonCount As Integer = 6
            ' Same formula for six buttons. A width of 900 and a gap of 5 give (900 - 25) / 6 =
            ' 145.83, which rounds to 146.
            Dim NewButtonWidthBottom As Integer = (NewPanelWidth - (BottomButtonCount - 1) * var_RazmakIzmedjuBotuna) / BottomButtonCount
            UltraButton_PrikazZaglavlja.Width = NewButtonWidthBottom
            UltraButton_CurItem.Width = NewButtonWidthBottom
            UltraButton_Minus.Width = NewButtonWidthBottom
            UltraButton_Plus.Width = NewButtonWidthBottom
            UltraButton_Tisak.Width = NewButtonWidthBottom
            UltraButton_Cancel.Width = NewButtonWidthBottom

            UltraButton_PrikazZaglavlja.Location = New Point(0, UltraButton_PrikazZaglavlja.Location.Y)
            UltraButton_CurItem.Location = New Point(NewButtonWidthBottom + var_RazmakIzmedjuBotuna, UltraButton_CurItem.Location.Y)
            UltraButton_Minus.Location = New Point(2 * NewButtonWidthBottom + 2 * var_RazmakIzmedjuBotuna, UltraButton_Minus.Location.Y)
            UltraButton_Plus.Location = New Point(3 * NewButtonWidthBottom + 3 * var_RazmakIzmedjuBotuna, UltraButton_Plus.Location.Y)
            UltraButton_Tisak.Location = New Point(4 * NewButtonWidthBottom + 4 * var_RazmakIzmedjuBotuna, UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New Point(5 * NewButtonWidthBottom + 5 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
            ' Cancel's width is recomputed so it ends exactly at the panel's right edge. In the
            ' example it sits at 5*151 = 755 and becomes 145 wide, absorbing the rounding error.
            UltraButton_Cancel.Width = NewPanelWidth - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366527" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is offered when the report table is Nothing or empty, so every output routine below
    ''' can assume there is data.
    ''' </summary>
    Sub StartOption_TISAK()
        Try
            If var_CurrentObj.ListaPrometaDTable Is Nothing Then Exit Sub
            If var_CurrentObj.ListaPrometaDTable.Rows.Count = 0 Then Exit Sub
            Dim frm_Pub_PRINT_SELECT As New frm_Pub_PRINT_SELECT()
            frm_Pub_PRINT_SELECT.ShowDialog()
            ' Repaints the form and drains pending messages once the dialog closes, so the area it
            ' covered is redrawn before a possibly slow export starts.
            Me.Refresh()
            Application.DoEvents()

            ' The dialog's v_Selected_Index picks the target, 1 to 5 as marked. Any other value
            ' leaves the report untouched.
            Select Case frm_Pub_PRINT_SELECT.v_Selected_Index
                Case 1 'Print POS
                    StartOption_PRINT_POS()
                Case 2 'Print A4
                    StartOption_PRINT_A4()
                Case 3 'Create pdf
                    StartOption_CREATE_PDF()
                Case 4 'Export To Excel
                    StartOption_CREATE_EXCEL()
                Case 5 'Send-Email
                    StartOption_EMAIL_SEND()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366528" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the POS print dialog with the configured POS printer and the report grand total. It
    ''' then receives the whole report object, with the print index naming this report layout.
    ''' </summary>
    Sub StartOption_PRINT_POS()
        Try
            Dim frm_Pub_PRINT_POS As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, var_CurrentObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_TOTAL) 'koristim jer ima gumbove za tisak kod vise razlicitih printera (naplativ, bez fiskalizacije i sl)
            frm_Pub_PRINT_POS.SetPrintObjectAndIndex(var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA)
            frm_Pub_PRINT_POS.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366529" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the report object and its print index into the A4 print form before showing it
    ''' modally.
    ''' </summary>
    Sub StartOption_PRINT_A4()
        Try

            Dim frm_Pub_PRINT_A4 As New frm_Pub_PRINT_A4()
            frm_Pub_PRINT_A4.StartPrint(var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA)
            frm_Pub_PRINT_A4.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("33366530" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' PDF, Excel and e-mail share one name format: premises code and device code, both trimmed and
    ''' joined by "_", then the report title, then the start and end days as dd.MM.yyyy joined by
    ''' "-". Unlike the other routines, these three also show the exception message to the user
    ''' before logging it.
    ''' </summary>
    Sub StartOption_CREATE_PDF()
        Try
            Dim v_FullReportName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA & " " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA, v_FullReportName, var_CurrentObj)
        Catch ex As Exception
            Dim frm_msg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_msg.ShowDialog()
            mod_log_ErrorFileWrite("33366531" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Sub StartOption_CREATE_EXCEL()
        Try
            Dim v_FullReportName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA & " " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
            ' Unlike PDF and e-mail, the Excel export also receives the main grid along with the
            ' report object.
            Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA, v_FullReportName, var_CurrentObj, UltraGrid_Main)
        Catch ex As Exception
            Dim frm_msg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_msg.ShowDialog()
            mod_log_ErrorFileWrite("33366532" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The same report name as for PDF and Excel is passed to the e-mail helper together with the
    ''' report object.
    ''' </summary>
    Sub StartOption_EMAIL_SEND()
        Try
            Dim v_FullReportName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA & " " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA, v_FullReportName, var_CurrentObj)
        Catch ex As Exception
            Dim frm_msg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_msg.ShowDialog()
            mod_log_ErrorFileWrite("33366533" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
