' Handles the toolbar buttons of a report form that shows daily turnover by payment type and tax
' in a two-band grid and a line chart. Button clicks either toggle grid state directly or go
' through a single dispatcher that routes by button name to public StartOption methods. The chart
' methods read and write the X axis ScrollScale, or both axes on reset, keeping every value they
' set between 0 and 1. The form-level fields enum_FrmListView and enum_ChartDisplay are cycled
' through fixed sequences and then handed on to other methods to apply. The resize handlers lay
' out the button rows, and the print path opens a choice dialog and then one of five output
' actions on var_CurrentObj.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Placanja_Porezi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hands the click to StartOption_TISAK, so the print path can also be started from code
    ''' without a button.
    ''' </summary>
    Private Sub UltraButton_Tisak_Click(sender As Object, e As EventArgs) Handles UltraButton_Tisak.Click
        Try
            ' OTVORI FORMU...
            StartOption_TISAK()

        Catch ex As Exception
            ' Every handler here catches its own exceptions and writes them to the error log with
            ' a different prefix string, so a failure never reaches the caller.
            mod_log_ErrorFileWrite("6829600410" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' When the form was opened with ShowDialog, setting DialogResult closes it and returns
            ' Cancel to the code that opened it.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600411" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Graf_AllButtons_Click(sender As Object, e As EventArgs) Handles UltraButton_CurItem.Click, _
        UltraButton_PrikazZaglavlja.Click, _
        UltraButton_Graf.Click, _
        UltraButton_Graf_Text.Click, _
        UltraButton_Graf_All.Click, _
        UltraButton_Graf_Plus.Click, _
        UltraButton_Graf_Minus.Click, _
        UltraButton_Graf_Left.Click, _
        UltraButton_Graf_LeftAll.Click, _
        UltraButton_Graf_Right.Click, _
        UltraButton_Graf_RightAll.Click, _
        UltraButton_Minus.Click, _
        UltraButton_Plus.Click

        Try
            Dim button_Temp As Infragistics.Win.Misc.UltraButton
            ' The cast throws if the sender is not an UltraButton, and that exception is caught
            ' and logged below.
            button_Temp = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' Dispatch matches the control's Name string, so renaming a button in the designer
            ' without changing its Case makes the click do nothing, because Select Case has no
            ' Case Else.
            Select Case button_Temp.Name
                ' EXPAND COLLAPSE
                Case "UltraButton_Minus" : StartOption_COLLAPSE_ALL()
                Case "UltraButton_Plus" : StartOption_EXPAND_ALL()

                    ' SHOW HEADERS
                Case "UltraButton_PrikazZaglavlja" : StartOption_SHOW_HEADERS()

                    ' ENTER
                Case "UltraButton_CurItem" : StartOption_ENTER()


                    ' GRAF 
                Case "UltraButton_Graf" : StartOption_Graf()
                Case "UltraButton_Graf_Text" : StartOption_Graf_TEXT()

                Case "UltraButton_Graf_All" : StartOption_Graf_ALL()
                Case "UltraButton_Graf_Plus" : StartOption_Graf_PLUS()
                Case "UltraButton_Graf_Minus" : StartOption_Graf_MINUS()

                Case "UltraButton_Graf_Left" : StartOption_Graf_LEFT()
                Case "UltraButton_Graf_LeftAll" : StartOption_Graf_LEFT_ALL()
                Case "UltraButton_Graf_Right" : StartOption_Graf_RIGHT()
                Case "UltraButton_Graf_RightAll" : StartOption_Graf_RIGHT_ALL()

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600412" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_SHOW_HEADERS()

        Try

            ' ---------------------------------------------------------------------
            ' PRIKAZ GRID HEADERA
            If UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True Then
                ' UGASI
                UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = False
                ' The new state is taken from band 0 only and written to both bands, so if the
                ' bands were out of step, band 1 is brought into line with band 0.
                UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = False
            Else
                ' UPALI
                UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
                ' With fewer than two bands, the Bands(1) access throws after band 0 has already
                ' changed, and the exception is only logged.
                UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = True
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600413" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_ENTER()
        Try

            ' -------------------------------------------------------------
            ' PROVJERI DA LI JE NULL
            If UltraGrid_Main.ActiveRow Is Nothing = False Then
                ' IsExpanded is read and Expanded is written, so each call reverses the active
                ' row's state. With no active row, the method does nothing.
                If UltraGrid_Main.ActiveRow.IsExpanded = True Then
                    UltraGrid_Main.ActiveRow.Expanded = False
                Else
                    UltraGrid_Main.ActiveRow.Expanded = True
                End If
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600414" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EXPAND_ALL()
        Try
            ' Expanding and collapsing all rows is delegated to shared grid helpers that take the
            ' grid as an argument.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_ExpandAll(UltraGrid_Main)

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600415" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_COLLAPSE_ALL()
        Try
            mod_ULTRAGRID_MAIN.mod_ultra_grid_CollapseAll(UltraGrid_Main)

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600416" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ' ---------------------------------------------------------------------------------------------
    ' ----------------------    GRAF TOOLBAR   ----------------------------------------------------
    ' ---------------------------------------------------------------------------------------------

    Public Sub StartOption_Graf()

        Try

            ' Cycles the layout mode: LIST_FULL_SCREEN to LIST_AND_GRAPH to GRAPH_FULL_SCREEN. Any
            ' other value, including GRAPH_FULL_SCREEN, goes back to LIST_FULL_SCREEN, so a call
            ' from any state lands in a known mode.
            If enum_FrmListView = mod_CONSTANTS.Enum_FormListView.LIST_FULL_SCREEN Then
                enum_FrmListView = mod_CONSTANTS.Enum_FormListView.LIST_AND_GRAPH
            ElseIf enum_FrmListView = mod_CONSTANTS.Enum_FormListView.LIST_AND_GRAPH Then
                enum_FrmListView = mod_CONSTANTS.Enum_FormListView.GRAPH_FULL_SCREEN
            Else
                enum_FrmListView = mod_CONSTANTS.Enum_FormListView.LIST_FULL_SCREEN
            End If

            ' PRIKAZI ELEMNTE
            DisplayGraphAndList()

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600417" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_TEXT()

        Try
            ' Cycles labels through NO_LABEL, CHART_TEXT, CHART_AND_ASIX_TEXT, ASIX_TEXT and back
            ' to NO_LABEL. Any unexpected value also resets to NO_LABEL.
            If enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.NO_LABEL Then
                enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.CHART_TEXT
            ElseIf enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.CHART_TEXT Then
                enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.CHART_AND_ASIX_TEXT
            ElseIf enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.CHART_AND_ASIX_TEXT Then
                enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.ASIX_TEXT
            Else
                enum_ChartDisplay = mod_CONSTANTS.Enum_ChartView.NO_LABEL
            End If

            ' ----------------------------------------------------------------------------
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_LINE_VIEW(UltraChart_Main, enum_ChartDisplay)

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600418" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_ALL()
        Try

            ' -----------------------------------------------
            ' POSTAVI IZMJERE 
            UltraChart_Main.Axis.X.ScrollScale.Scale = 1
            ' Scale 1 with Scroll 0 on both axes undoes every zoom and pan done by the buttons
            ' below, which only change the X axis.
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0

            UltraChart_Main.Axis.Y.ScrollScale.Scale = 1
            UltraChart_Main.Axis.Y.ScrollScale.Scroll = 0

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600419" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub StartOption_Graf_PLUS()
        Try
            ' SMANJI CHART
            Dim scale As Double
            Dim new_scale As Double

            ' Each press removes a tenth of the current scale, so the steps shrink as the zoom
            ' deepens. For example, 1 becomes 0.9, then 0.81, then 0.729.
            scale = UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            new_scale = UltraChart_Main.Axis.X.ScrollScale.Scale - scale
            ' The floor keeps the scale above zero no matter how many presses come in a row.
            If new_scale < 0.0001 Then
                new_scale = 0.0001
            End If
            UltraChart_Main.Axis.X.ScrollScale.Scale = new_scale

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600420" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_MINUS()
        Try

            ' POVECAJ
            Dim scale As Double
            Dim new_scale As Double

            ' Each press adds a tenth of the current scale. For example, 0.5 becomes 0.55, while
            ' 0.95 would become 1.045 and is clamped to 1. Because this adds 10% and PLUS removes
            ' 10%, one press of each does not return exactly to the start value.
            scale = UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            new_scale = UltraChart_Main.Axis.X.ScrollScale.Scale + scale
            If new_scale > 1 Then
                new_scale = 1
            End If
            UltraChart_Main.Axis.X.ScrollScale.Scale = new_scale

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600421" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_LEFT()
        Try
            Dim scale As Double
            Dim scroll As Double
            Dim new_scroll As Double

            scale = UltraChart_Main.Axis.X.ScrollScale.Scale
            scroll = UltraChart_Main.Axis.X.ScrollScale.Scroll

            ' The pan step is a third of the visible scale, so panning is slower when zoomed in.
            ' For example, with scale 0.3 and scroll 0.5 the new scroll is 0.4.
            new_scroll = scroll - (scale / 3)
            ' A result below the floor is raised to 0.0001. For example, scroll 0.05 with scale
            ' 0.3 gives -0.05, which becomes 0.0001.
            If new_scroll < 0.0001 Then
                new_scroll = 0.0001
            End If
            UltraChart_Main.Axis.X.ScrollScale.Scroll = new_scroll

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600422" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub StartOption_Graf_LEFT_ALL()
        Try
            ' Jumps to the start of the X range. Unlike LEFT, this sets exactly 0.
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600423" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_RIGHT()
        Try
            Dim scale As Double
            Dim scroll As Double
            Dim new_scroll As Double

            scale = UltraChart_Main.Axis.X.ScrollScale.Scale
            scroll = UltraChart_Main.Axis.X.ScrollScale.Scroll

            ' Mirrors LEFT. For example, scale 0.3 and scroll 0.95 gives 1.05, which is clamped to
            ' 1, the end of the range.
            new_scroll = scroll + (scale / 3)
            If new_scroll > 1 Then
                new_scroll = 1
            End If
            UltraChart_Main.Axis.X.ScrollScale.Scroll = new_scroll

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600424" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub StartOption_Graf_RIGHT_ALL()
        Try
            ' Jumps to the end of the X range and leaves the zoom level unchanged.
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 1

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600425" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' ---------------------------------------------------------------------------------------------
    ''' <summary>
    ''' POSTAVKA VELICINE GUMBA U DONE DESNOM BUTTON PANELU
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    ''' ---------------------------------------------------------------------------------------------
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize

        Try
            ' DEFINISI KOLIKO IMAMO BUTTONA
            Dim num_width As Integer = 4

            ' DOBIJ WIDTH PANELA
            Dim width As Integer = Panel_Buttons_UpDown.Height

            ' EXPAND COLLAPSE
            Dim width_Button_Element As Integer
            ' The four buttons are stacked vertically using the panel height, with (num_width - 1)
            ' gaps of var_RazmakIzmedjuBotuna between them. For example, a height of 400 and a gap
            ' of 5 give (400 - 15) / 4 = 96.25, which CInt rounds to 96.
            width_Button_Element = CInt((width - ((num_width - 1) * var_RazmakIzmedjuBotuna)) / num_width)


            ' POSTAVI SIRINE
            UltraButton_page_up.Height = width_Button_Element
            UltraButton_up.Height = width_Button_Element
            UltraButton_down.Height = width_Button_Element
            UltraButton_page_down.Height = width_Button_Element

            ' NAMJESTI X
            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            ' Each button's Y is its index times (element + gap). With the numbers above, that is
            ' 0, 101, 202 and 303. The X positions are kept as they are.
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, width_Button_Element + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, (2 * width_Button_Element) + (2 * var_RazmakIzmedjuBotuna))
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, (3 * width_Button_Element) + (3 * var_RazmakIzmedjuBotuna))


        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600426" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' ---------------------------------------------------------------------------------------------
    ''' <summary>
    ''' POSTAVKA VELICINE GUMBA U DONE DESNOM BUTTON PANELU
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    ''' ---------------------------------------------------------------------------------------------
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize

        Try

            ' Both rows share the panel width but divide it into a different number of buttons, so
            ' each row gets its own element width.
            Dim num_width As Integer
            Dim num_vissina As Integer
            Dim width As Integer
            Dim heigth As Integer

            ' ------------------------------------------------------------------------------------------------
            ' GRAF TOOLBAR
            ' -------------------------------------------------------------------------------------------------------------------
            ' DEFINISI KOLIKO IMAMO BUTTONA NA DONOJ LIJEVOJ STRANI PANELU
            num_width = 9

            ' DOBIJ WIDTH PANELA
            width = Panel_Bottom_Buttons.Width
            heigth = Panel_Bottom_Buttons.Height

            ' EXPAND COLLAPSE
            Dim width_Button_Element As Integer
            ' Nine chart buttons share the width with eight gaps. For example, a width of 900 and
            ' a gap of 5 give (900 - 40) / 9 = 95.56, which CInt rounds to 96, so the rounding can
            ' push the row slightly wider or narrower than the panel.
            width_Button_Element = CInt((width - ((num_width - 1) * var_RazmakIzmedjuBotuna)) / num_width)


            ' POSTAVI SIRINE
            UltraButton_Graf.Width = width_Button_Element
            UltraButton_Graf_Text.Width = width_Button_Element
            UltraButton_Graf_All.Width = width_Button_Element
            UltraButton_Graf_Plus.Width = width_Button_Element
            UltraButton_Graf_Minus.Width = width_Button_Element
            ' The visual order (LeftAll, Left, Right, RightAll) differs from the order of the
            ' declarations above, so slot indices here decide the placement.
            UltraButton_Graf_LeftAll.Width = width_Button_Element
            UltraButton_Graf_Left.Width = width_Button_Element
            UltraButton_Graf_Right.Width = width_Button_Element
            UltraButton_Graf_RightAll.Width = width_Button_Element


            ' NAMJESTI X
            UltraButton_Graf.Location = New Point(0, UltraButton_Graf.Location.Y)
            UltraButton_Graf_Text.Location = New Point(width_Button_Element + var_RazmakIzmedjuBotuna, UltraButton_Graf_Text.Location.Y)
            UltraButton_Graf_All.Location = New Point((2 * width_Button_Element) + (2 * var_RazmakIzmedjuBotuna), UltraButton_Graf_All.Location.Y)
            UltraButton_Graf_Plus.Location = New Point((3 * width_Button_Element) + (3 * var_RazmakIzmedjuBotuna), UltraButton_Graf_Plus.Location.Y)
            UltraButton_Graf_Minus.Location = New Point((4 * width_Button_Element) + (4 * var_RazmakIzmedjuBotuna), UltraButton_Graf_Minus.Location.Y)
            UltraButton_Graf_LeftAll.Location = New Point((5 * width_Button_Element) + (5 * var_RazmakIzmedjuBotuna), UltraButton_Graf_LeftAll.Location.Y)
            UltraButton_Graf_Left.Location = New Point((6 * width_Button_Element) + (6 * var_RazmakIzmedjuBotuna), UltraButton_Graf_Left.Location.Y)
            UltraButton_Graf_Right.Location = New Point((7 * width_Button_Element) + (7 * var_RazmakIzmedjuBotuna), UltraButton_Graf_Right.Location.Y)
            ' The last chart button is pinned to the right edge instead of slot 8, which absorbs
            ' rounding. With the numbers above, it sits at 804 and not at 808.
            UltraButton_Graf_RightAll.Location = New Point(width - width_Button_Element, UltraButton_Graf_RightAll.Location.Y)


            ' ------------------------------------------------------------------------------------------------
            ' SECOND TOOLBAR
            ' -------------------------------------------------------------------------------------------------------------------
            ' DEFINISI KOLIKO IMAMO BUTTONA U REDU
            num_vissina = 6

            ' EXPAND COLLAPSE
            Dim width_Button_Element_Vissina As Integer
            ' Six buttons share the width with five gaps. For example, a width of 900 and a gap of
            ' 5 give (900 - 25) / 6 = 145.83, which is rounded to 146.
            width_Button_Element_Vissina = CInt((width - ((num_vissina - 1) * var_RazmakIzmedjuBotuna)) / num_vissina)


            ' POSTAVI SIRINE
            UltraButton_PrikazZaglavlja.Width = width_Button_Element_Vissina
            UltraButton_CurItem.Width = width_Button_Element_Vissina
            UltraButton_Minus.Width = width_Button_Element_Vissina
            UltraButton_Plus.Width = width_Button_Element_Vissina
            UltraButton_Tisak.Width = width_Button_Element_Vissina
            UltraButton_Cancel.Width = width_Button_Element_Vissina


            ' NAMJESTI X
            UltraButton_PrikazZaglavlja.Location = New Point(0, UltraButton_PrikazZaglavlja.Location.Y)
            UltraButton_CurItem.Location = New Point(width_Button_Element_Vissina + var_RazmakIzmedjuBotuna, UltraButton_CurItem.Location.Y)
            UltraButton_Minus.Location = New Point((2 * width_Button_Element_Vissina) + (2 * var_RazmakIzmedjuBotuna), UltraButton_Minus.Location.Y)
            UltraButton_Plus.Location = New Point((3 * width_Button_Element_Vissina) + (3 * var_RazmakIzmedjuBotuna), UltraButton_Plus.Location.Y)
            UltraButton_Tisak.Location = New Point((4 * width_Button_Element_Vissina) + (4 * var_RazmakIzmedjuBotuna), UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New Point((5 * width_Button_Element_Vissina) + (5 * var_RazmakIzmedjuBotuna), UltraButton_Cancel.Location.Y)

            ' SIRINA JE OSTATAK...
            UltraButton_Cancel.Width = width - UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600427" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_TISAK()
        Try

            ' Nothing is offered when the report table is missing or has no rows. The null check
            ' must come first, because reading Rows on Nothing would throw.
            If var_CurrentObj.ListaPrometaDTable Is Nothing = True Then Exit Sub
            If var_CurrentObj.ListaPrometaDTable.Rows.Count = 0 Then Exit Sub

            ' ----------------------------------------------------------------------------------
            ' OTVORI FORMU
            Using frm As New frm_Pub_PRINT_SELECT()
            ' The selection dialog is modal, so the code below runs only after the user closes it.
            frm.ShowDialog()

            ' POZOVI FUNKCIJU PRINT
            Me.Refresh()
            ' Refresh and DoEvents repaint this form where the dialog was before the chosen
            ' action, which may open further forms, starts.
            Application.DoEvents()

            ' SWITCH CASE
            Select Case frm.v_Selected_Index
                Case 1 : StartOption_PRINT_POS()
                Case 2 : StartOption_PRINT_A4()
                Case 3 : StartOption_CREATE_PDF()
                Case 4 : StartOption_CREATE_EXCEL()
                Case 5 : StartOption_EMAIL_SEND()
            End Select
            End Using

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600428" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_POS()
        Try

            ' ----------------------------------------------------------------------------
            Using frm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, var_CurrentObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_TOTAL)
            frm.SetPrintObjectAndIndex(var_CurrentObj, mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA)
            frm.ShowDialog()
            End Using

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600429" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub StartOption_PRINT_A4()
        Try

            Using frm As New frm_Pub_PRINT_A4()
            ' StartPrint is given the data and report index before the preview form is shown
            ' modally, and the Using block disposes the form once it closes.
            frm.StartPrint(var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA)
            frm.ShowDialog()
            End Using

        Catch ex As Exception
            mod_log_ErrorFileWrite("6829600430" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub StartOption_CREATE_PDF()
        Try

            ' The file name combines the trimmed business-premises and device values, the report
            ' title, and the selected start and end days in dd.MM.yyyy form, giving the shape
            ' premises_device title start-end.
            Dim FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & _
            " " & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA & " " & _
            var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")

            mod_PRINT_PDF.mod_print_pdf_CREATE_PDF(mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA, _
                                                   FileName, _
                                                   var_CurrentObj)

        Catch ex As Exception
            ' Unlike the other handlers, a failure here is shown to the user in the form's own
            ' message box as well as logged, because the user asked for a file that was not
            ' produced.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("6829600431" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Try

            ' Uses the same naming scheme as the PDF file, so both exports of one report share a
            ' base name.
            Dim FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & _
            " " & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA & " " & _
            var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")

            ' The grid itself is passed along with the data object, so the export can draw on the
            ' grid as well as on var_CurrentObj.
            mod_PRINT_EXCEL.mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA, _
                                                         FileName, _
                                                         var_CurrentObj, _
                                                         Me.UltraGrid_Main)

        Catch ex As Exception
            ' As with the PDF export, the error message is shown to the user before it is logged.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()

            mod_log_ErrorFileWrite("6829600432" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
