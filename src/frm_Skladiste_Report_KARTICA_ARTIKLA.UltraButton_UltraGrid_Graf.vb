' Connects this report form's buttons, grid and chart to their actions. Navigation buttons pass
' their own Name to a shared grid-navigation routine. The action buttons open document details or
' editing, print, or close the dialog. The nine chart buttons go through one name-based Select
' Case to StartOption_ handlers, which either cycle a view mode kept in a form field
' (enum_FrmListView, enum_ChartDisplay) or change the X axis ScrollScale of UltraChart_Main. The
' resize handlers space buttons evenly with the var_RazmakIzmedjuBotuna gap. Every shown handler
' catches its own exceptions and writes them to the error log under a numeric code instead of
' letting them propagate.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinChart


Partial Public Class frm_Skladiste_Report_KARTICA_ARTIKLA
    Inherits System.Windows.Forms.Form

#Region "UltraButton_NAVIGATION"

    ''' <summary>
    ''' One handler serves all four navigation buttons, and the clicked button's Name is what tells
    ''' the navigation routine which direction to move. Renaming one of these buttons in the
    ''' designer therefore changes the value that routine receives. If the sender is not an
    ''' UltraButton, CType throws and the error is logged.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As Object, ByVal e As EventArgs) _
   Handles UltraButton_down.Click, UltraButton_up.Click, UltraButton_page_up.Click, UltraButton_page_down.Click

        Try

            Dim UltraButton_Press As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            'NALAZI SE u mod_ULTRAGRID_MAIN.vb

            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, UltraButton_Press.Name)

        Catch ex As Exception
            ' Each handler writes its own numeric code before the exception text, so a log entry
            ' can be traced back to the handler that raised it.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903005" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region


#Region "UltraButton_ACTIONS"

    Private Sub UltraButton_Detalji_Dokumenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Detalji_Dokumenta.Click
        Try

            ' All the work is in StartOption_DETALJI_DOKUMENTA, so this button does the same thing
            ' as any other caller of that routine.
            Call StartOption_DETALJI_DOKUMENTA()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903116" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_UrediDokument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_UrediDokument.Click
        Try

            Call StartOption_IZMJENA_DOKUMENTA()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("736745516" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try

            Call StartOption_PRINT()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903006" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Setting DialogResult on a form shown modally closes it and returns Cancel to the code that
    ''' opened it. No other cleanup is done here.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try

            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903007" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region

#Region "UltraButton_GRAF"
    ''' <summary>
    ''' A single handler for the nine chart buttons. A click is routed by the button's Name string,
    ''' and a name not listed below falls through the Select Case with no effect.
    ''' </summary>
    Private Sub UltraButton_Graf_AllButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles UltraButton_Graf.Click, UltraButton_Graf_Text.Click, UltraButton_Graf_All.Click, UltraButton_Graf_Plus.Click, _
    UltraButton_Graf_Minus.Click, UltraButton_Graf_Left.Click, UltraButton_Graf_LeftAll.Click, UltraButton_Graf_Right.Click, _
    UltraButton_Graf_RightAll.Click

        Try

            Dim UltraButton_Press As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' The cases compare literal control names, so they must stay identical to the designer
            ' names of the buttons listed in the Handles clause.
            Select Case UltraButton_Press.Name

                Case "UltraButton_Graf"
                    Call StartOption_Graf()
                Case "UltraButton_Graf_Text"
                    Call StartOption_Graf_TEXT()
                Case "UltraButton_Graf_All"
                    Call StartOption_Graf_ALL()
                Case "UltraButton_Graf_Plus"
                    Call StartOption_Graf_PLUS()
                Case "UltraButton_Graf_Minus"
                    Call StartOption_Graf_MINUS()
                Case "UltraButton_Graf_Left"
                    Call StartOption_Graf_LEFT()
                Case "UltraButton_Graf_LeftAll"
                    Call StartOption_Graf_LEFT_ALL()
                Case "UltraButton_Graf_Right"
                    Call StartOption_Graf_RIGHT()
                Case "UltraButton_Graf_RightAll"
                    ' Like every other case, this one only forwards the click. All chart state
                    ' changes happen inside the called routine.
                    Call StartOption_Graf_RIGHT_ALL()
            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903008" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region


#Region "UltraGrid_Main"

    ''' <summary>
    ''' Selects the newly active row and then changes the grid-wide selected-row appearance. The
    ''' text becomes black, and the background is copied from the active row's ForeColor. Because
    ''' UltraGrid_Main_RedisplayRowColors sets that ForeColor by validity, the highlight colour
    ''' follows the row's normal or error colour. If there is no active row, the resulting exception
    ''' is caught and logged.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles _
   UltraGrid_Main.AfterRowActivate

        Try

            Me.UltraGrid_Main.ActiveRow.Selected = True
            Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black
            ' The Override is shared by all rows, so this line recolours the selection highlight
            ' every time a different row becomes active.
            Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor = Me.UltraGrid_Main.ActiveRow.Appearance.ForeColor

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903009" & vbNewLine & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Recolours every row by its IS_VALID cell, using the skin's normal row colour for valid rows
    ''' and its error colour for the rest. The data source must contain an IS_VALID column. If
    ''' reading or converting a cell throws, the loop stops there: earlier rows keep their new
    ''' colours and later rows keep their old ones.
    ''' </summary>
    Private Sub UltraGrid_Main_RedisplayRowColors()

        Try

            Dim int32_number_of_rows As Integer = Me.UltraGrid_Main.Rows.Count
            Dim int32_row_counter As Integer

            Dim bool_IS_VALID As Boolean

            ' Vrsimo po veliet redova
            For int32_row_counter = 0 To int32_number_of_rows - 1 Step 1

                ' The raw database value goes through the shared DB-to-app conversion helper
                ' before CBool. The cell value is not cast directly.
                bool_IS_VALID = CBool(mod_convert_data_DB_To_APP_Get_BOOLEAN(Me.UltraGrid_Main.Rows(int32_row_counter).Cells("IS_VALID").Value))

                If bool_IS_VALID = True Then
                    Me.UltraGrid_Main.Rows(int32_row_counter).Appearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
                Else
                    Me.UltraGrid_Main.Rows(int32_row_counter).Appearance.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                End If

            Next

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("193242004" & vbNewLine & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Builds the visible layout in two stages. First every column is hidden and made read-only.
    ''' Then the twelve listed columns are explicitly configured, so any other column from the data
    ''' source stays hidden. Each key string must match a data column name. The format strings give
    ''' dates as day.month.year hour:minute, quantities with three decimals (N3), and prices and
    ''' amounts with two (N2). The trailing integers run 0 to 11 in the order the columns are listed
    ''' here.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Two header lines are needed because most captions are two strings joined with
            ' vbNewLine. With one line, the second part would not show.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            Me.UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "RedBr", str_GridHeader_REDNI_BROJ_1 & vbNewLine & str_GridHeader_REDNI_BROJ_2, "", CStr(50), HAlign.Left, HAlign.Left, 0)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Dokument_Datum", str_GridHeader_NADNEVAK, "dd.MM.yyyy HH:mm", CStr(100), HAlign.Left, HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Dokument_Type", str_GridHeader_TIP_DOKUMENTA_1 & vbNewLine & str_GridHeader_TIP_DOKUMENTA_2, "", CStr(130), HAlign.Left, HAlign.Left, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Dokument_Broj_Sys", str_GridHeader_BROJ_DOKUMENTA_1 & vbNewLine & str_GridHeader_BROJ_DOKUMENTA_2, "", CStr(90), HAlign.Right, HAlign.Right, 3)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Kolicina_Ulaz", str_GridHeader_ULAZNA_KOLICINA_1 & vbNewLine & str_GridHeader_ULAZNA_KOLICINA_2, "N3", CStr(90), HAlign.Right, HAlign.Right, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Kolicina_Izlaz", str_GridHeader_IZLAZNA_KOLICINA_1 & vbNewLine & str_GridHeader_IZLAZNA_KOLICINA_2, "N3", CStr(90), HAlign.Right, HAlign.Right, 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Kolicina_Stanje", str_GridHeader_STANJE_NA_SKLADISTU_1 & vbNewLine & str_GridHeader_STANJE_NA_SKLADISTU_2, "N3", CStr(90), HAlign.Right, HAlign.Right, 6)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Cijena_MPC", str_GridHeader_CIJENA & vbNewLine & str_GridHeader_MPC, "N2", CStr(90), HAlign.Right, HAlign.Right, 7)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Zaduzenje_MPC", str_GridHeader_ZADUZENJE_MPC_1 & vbNewLine & str_GridHeader_ZADUZENJE_MPC_2, "N2", CStr(90), HAlign.Right, HAlign.Right, 8)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Raduzenje_MPC", str_GridHeader_RAZDUZENJE_MPC_1 & vbNewLine & str_GridHeader_RAZDUZENJE_MPC_2, "N2", CStr(90), HAlign.Right, HAlign.Right, 9)
            ' The Saldo caption is a single string, unlike its neighbours, so it uses only the
            ' first of the two header lines.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Saldo", str_GridHeader_SALDO, "N2", CStr(90), HAlign.Right, HAlign.Right, 10)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "DIFFERENCE", str_GridHeader_GRESKA, "N2", CStr(60), HAlign.Right, HAlign.Right, 11)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903010" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "PANEL_BUTTONS_UPDOWN"

    ''' <summary>
    ''' Divides the panel height among the four vertical navigation buttons, with a gap of
    ''' var_RazmakIzmedjuBotuna between neighbours and none at the top or bottom edge.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim HowManyHorizontalButtons As Integer
            Dim PanelHeight As Integer
            Dim ButtonHeight As Integer

            'Calculation Height...
            HowManyHorizontalButtons = 4
            PanelHeight = Me.Panel_Buttons_UpDown.Height

            ' Example: a panel 200 high with a gap of 4 gives (200 - 3*4) / 4 = 47, so the buttons
            ' start at 0, 51, 102 and 153, and the last one ends exactly at 200. CInt rounds
            ' non-integer results, so the bottom edge can miss the panel edge by a pixel or two.
            ButtonHeight = CInt((PanelHeight - ((HowManyHorizontalButtons - 1) * var_RazmakIzmedjuBotuna)) / HowManyHorizontalButtons)

            'Setting Height...
            Me.UltraButton_page_up.Height = ButtonHeight
            Me.UltraButton_up.Height = ButtonHeight
            Me.UltraButton_down.Height = ButtonHeight
            Me.UltraButton_page_down.Height = ButtonHeight

            'Setting Location...
            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            ' Each button's top is its index times (ButtonHeight + gap), which keeps the order
            ' page up, up, down, page down from top to bottom.
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, ButtonHeight + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, 2 * ButtonHeight + (2 * var_RazmakIzmedjuBotuna))
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, 3 * ButtonHeight + (3 * var_RazmakIzmedjuBotuna))

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903011" & vbNewLine & ex.ToString)
        End Try

    End Sub


#End Region


#Region "PANELS"

    ''' <summary>
    ''' Lays out thirteen equal-width buttons in one row: nine chart buttons, then edit, details,
    ''' print and cancel. Each button's left edge is its index times (ButtonWidth + gap). The Y
    ''' positions are left unchanged.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize

        Try
            Dim HowManyHorizontalButtons As Integer
            Dim PanelWidth As Integer
            Dim PanelHeight As Integer
            Dim ButtonWidth As Integer

            'Calculation Width...
            HowManyHorizontalButtons = 13
            PanelWidth = Me.Panel_Bottom_Buttons.Width
            PanelHeight = Me.Panel_Bottom_Buttons.Height

            ' Example: a panel 1300 wide with a gap of 4 gives (1300 - 12*4) / 13 = 96.3, rounded
            ' by CInt to 96. The buttons then start at multiples of 100.
            ButtonWidth = CInt((PanelWidth - ((HowManyHorizontalButtons - 1) * var_RazmakIzmedjuBotuna)) / HowManyHorizontalButtons)
            'Setting Width...
            Me.UltraButton_Graf.Width = ButtonWidth
            Me.UltraButton_Graf_Text.Width = ButtonWidth
            Me.UltraButton_Graf_All.Width = ButtonWidth
            Me.UltraButton_Graf_Plus.Width = ButtonWidth
            Me.UltraButton_Graf_Minus.Width = ButtonWidth
            Me.UltraButton_Graf_LeftAll.Width = ButtonWidth
            Me.UltraButton_Graf_Left.Width = ButtonWidth
            Me.UltraButton_Graf_Right.Width = ButtonWidth
            Me.UltraButton_Graf_RightAll.Width = ButtonWidth

            Me.UltraButton_UrediDokument.Width = ButtonWidth
            Me.UltraButton_Detalji_Dokumenta.Width = ButtonWidth

            Me.UltraButton_Tisak.Width = ButtonWidth
            Me.UltraButton_Cancel.Width = ButtonWidth


            'Setting Location...
            Me.UltraButton_Graf.Location = New Point(0, Me.UltraButton_Graf.Location.Y)
            ' The order of these location assignments sets the on-screen order. LeftAll is placed
            ' before Left here even though the width assignments above list them in a different
            ' order.
            Me.UltraButton_Graf_Text.Location = New Point(ButtonWidth + var_RazmakIzmedjuBotuna, Me.UltraButton_Graf_Text.Location.Y)
            Me.UltraButton_Graf_All.Location = New Point((2 * ButtonWidth) + (2 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_All.Location.Y)
            Me.UltraButton_Graf_Plus.Location = New Point((3 * ButtonWidth) + (3 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_Plus.Location.Y)
            Me.UltraButton_Graf_Minus.Location = New Point((4 * ButtonWidth) + (4 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_Minus.Location.Y)
            Me.UltraButton_Graf_LeftAll.Location = New Point((5 * ButtonWidth) + (5 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_LeftAll.Location.Y)
            Me.UltraButton_Graf_Left.Location = New Point((6 * ButtonWidth) + (6 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_Left.Location.Y)
            Me.UltraButton_Graf_Right.Location = New Point((7 * ButtonWidth) + (7 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_Right.Location.Y)
            Me.UltraButton_Graf_RightAll.Location = New Point((8 * ButtonWidth) + (8 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_RightAll.Location.Y)

            Me.UltraButton_UrediDokument.Location = New Point((9 * ButtonWidth) + (9 * var_RazmakIzmedjuBotuna), Me.UltraButton_UrediDokument.Location.Y)
            Me.UltraButton_Detalji_Dokumenta.Location = New Point((10 * ButtonWidth) + (10 * var_RazmakIzmedjuBotuna), Me.UltraButton_Detalji_Dokumenta.Location.Y)

            Me.UltraButton_Tisak.Location = New Point((11 * ButtonWidth) + (11 * var_RazmakIzmedjuBotuna), Me.UltraButton_Tisak.Location.Y)
            Me.UltraButton_Cancel.Location = New Point((12 * ButtonWidth) + (12 * var_RazmakIzmedjuBotuna), Me.UltraButton_Cancel.Location.Y)
            ' The last button is stretched to the panel's right edge to absorb the rounding
            ' remainder. In the 1300-wide example it starts at 1200 and becomes 100 wide instead
            ' of 96.
            Me.UltraButton_Cancel.Width = PanelWidth - Me.UltraButton_Cancel.Location.X


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903012" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region


#Region "StartOption_GRAPH"

    ''' <summary>
    ''' Each click advances the layout one step: list only, then list with graph, then graph only.
    ''' Any other value, including graph only, goes back to list only, so the three modes repeat in
    ''' that order.
    ''' </summary>
    Public Sub StartOption_Graf()
        Try

            If enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN Then
                enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH
            ElseIf enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH Then
                enum_FrmListView = Enum_FormListView.GRAPH_FULL_SCREEN
            Else
                enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN
            End If

            ' The mode field has to be updated before this call, because DisplayGraphAndList
            ' applies whatever enum_FrmListView holds at the time it runs.
            Call DisplayGraphAndList()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Cycles the chart's labelling through four states: no labels, chart text, chart and axis
    ''' text, axis text only. Any unexpected value restarts at no labels. The chosen state is kept
    ''' in enum_ChartDisplay and passed to the shared chart styling routine.
    ''' </summary>
    Public Sub StartOption_Graf_TEXT()
        Try

            'MOGUCE IZVEDBE POGLEDA/PRIKAZA GRAFA

            If enum_ChartDisplay = Enum_ChartView.NO_LABEL Then
                enum_ChartDisplay = Enum_ChartView.CHART_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_TEXT Then
                enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT Then
                enum_ChartDisplay = Enum_ChartView.ASIX_TEXT
            Else
                enum_ChartDisplay = Enum_ChartView.NO_LABEL
            End If

            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_LINE_VIEW(Me.UltraChart_Main, enum_ChartDisplay)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Undoes all zooming and scrolling on both axes. Scale 1 with scroll 0 is the widest setting
    ''' the zoom handlers here allow, starting from the beginning of the axis.
    ''' </summary>
    Public Sub StartOption_Graf_ALL()
        Try

            Me.UltraChart_Main.Axis.X.ScrollScale.Scale = 1
            Me.UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
            Me.UltraChart_Main.Axis.Y.ScrollScale.Scale = 1
            Me.UltraChart_Main.Axis.Y.ScrollScale.Scroll = 0

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Zooms in on the X axis only, by removing a tenth of the current scale each click. Example: 1
    ''' becomes 0.9, then 0.81, then 0.729. The steps shrink geometrically, and the Y axis is left
    ''' as it is.
    ''' </summary>
    Public Sub StartOption_Graf_PLUS()
        Try

            Dim double_20_procenata As Double = Me.UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            Dim double_Scale As Double = Me.UltraChart_Main.Axis.X.ScrollScale.Scale - double_20_procenata

            ' The scale is never taken below 0.0001, so repeated clicks stop at that floor instead
            ' of approaching zero forever.
            If double_Scale < 0.0001 Then
                double_Scale = 0.0001
            End If

            Me.UltraChart_Main.Axis.X.ScrollScale.Scale = double_Scale

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903017" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Zooms out on the X axis by adding a tenth of the current scale, capped at 1. It is not an
    ''' exact inverse of StartOption_Graf_PLUS: 0.9 becomes 0.99, not 1. From 0.9801 the next step
    ''' gives 1.078, which the cap turns into 1.
    ''' </summary>
    Public Sub StartOption_Graf_MINUS()
        Try

            Dim double_20_procenata As Double = Me.UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            Dim double_Scale As Double = Me.UltraChart_Main.Axis.X.ScrollScale.Scale + double_20_procenata

            If double_Scale > 1 Then
                double_Scale = 1
            End If

            Me.UltraChart_Main.Axis.X.ScrollScale.Scale = double_Scale

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903018" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Pans the X axis left by one third of the current scale, so the step shrinks as the view
    ''' zooms in. Example: scale 0.3 and scroll 0.5 give a new scroll of 0.4.
    ''' </summary>
    Public Sub StartOption_Graf_LEFT()
        Try

            Dim double_Scale As Double = Me.UltraChart_Main.Axis.X.ScrollScale.Scale
            Dim double_Scroll_OLD As Double = Me.UltraChart_Main.Axis.X.ScrollScale.Scroll
            Dim double_Scroll_NEW As Double = 0

            double_Scroll_NEW = double_Scroll_OLD - (double_Scale / 3)

            ' Panning left stops at 0.0001, not 0. Only StartOption_Graf_LEFT_ALL sets the scroll
            ' to exactly 0.
            If double_Scroll_NEW < 0.0001 Then
                double_Scroll_NEW = 0.0001
            End If

            Me.UltraChart_Main.Axis.X.ScrollScale.Scroll = double_Scroll_NEW

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903019" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Jumps the X axis to its start and keeps the current zoom scale.
    ''' </summary>
    Public Sub StartOption_Graf_LEFT_ALL()
        Try

            Me.UltraChart_Main.Axis.X.ScrollScale.Scroll = 0

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Pans the X axis right by one third of the current scale and caps the scroll at 1. Example:
    ''' scroll 0.9 with scale 0.6 would give 1.1, so it is set to 1.
    ''' </summary>
    Public Sub StartOption_Graf_RIGHT()
        Try

            Dim double_Scale As Double = Me.UltraChart_Main.Axis.X.ScrollScale.Scale
            Dim double_Scroll_OLD As Double = Me.UltraChart_Main.Axis.X.ScrollScale.Scroll
            Dim double_Scroll_NEW As Double = 0

            double_Scroll_NEW = double_Scroll_OLD + (double_Scale / 3)

            If double_Scroll_NEW > 1 Then
                double_Scroll_NEW = 1
            End If

            Me.UltraChart_Main.Axis.X.ScrollScale.Scroll = double_Scroll_NEW

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903021" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region


End Class
