''' <summary>
''' Knjiga dnevnih prometa po danima: jedan redak po danu s prometom (nadnevak, broj racuna,
''' pocetni i zavrsni racun, osnovica, povratna naknada, PDV, ukupno), linijski graf ukupnog
''' prometa po danima i totali odabranog razdoblja (Tot_DnevniPromet_Fin_OSNOVNO_Obj).
''' Podatke puni frm_Pub_WAIT_BW_PROGRESS (DNEVNI_PROMETI_PO_DANIMA) prije SetData.
''' </summary>
Public Class frm_Izvj_List_DNEVNI_PROMETI_Osnovno

    ''' <summary>
    ''' Set by SetData. Printing and Get_FileName read it afterwards, so it must be set before any
    ''' print option runs.
    ''' </summary>
    Public var_CurrentObj As cls_izvj_List_DNEVNI_PROMETI_Osnovno
    ''' <summary>
    ''' Starts at the enum's default value. The first StartOption_Graf call advances the layout from
    ''' that value.
    ''' </summary>
    Private enum_FrmListView As Enum_FormListView
    ''' <summary>
    ''' Label mode of the line chart, cycled by StartOption_Graf_TEXT and passed to
    ''' SET_GUI_FORMS_ULTRACHART_LINE_VIEW.
    ''' </summary>
    Private enum_ChartDisplay As Enum_ChartView

    Public Sub New()
        Try
            InitializeComponent()
            ' DisplayGraphAndList runs here, before SetData and before the form is shown. The
            ' split is therefore sized from the SplitContainer's design-time height and the
            ' default enum_FrmListView.
            Call Display_GUI()
            Call SetAllStaticStrings()
            Call DisplayGraphAndList()
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' F1 cycles the list/graph layout, F5 cycles the chart labels and F6 resets the zoom. Plus and
    ''' minus zoom the X axis in and out, F8 and F9 jump to the start or end, and F7 prints.
    ''' </summary>
    Private Sub frm_Izvj_List_DNEVNI_PROMETI_Osnovno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1
                    Call StartOption_Graf()
                Case Keys.F5
                    Call StartOption_Graf_TEXT()
                Case Keys.F6
                    Call StartOption_Graf_ALL()
                Case Keys.Oemplus
                    Call StartOption_Graf_PLUS()
                Case Keys.OemMinus
                    Call StartOption_Graf_MINUS()
                Case Keys.F8
                    Call StartOption_Graf_LEFT_ALL()
                Case Keys.F9
                    Call StartOption_Graf_RIGHT_ALL()
                Case Keys.F7
                    Call StartOption_TISAK()
                Case Keys.F10
                    Call memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    Call memFrm_Calendar.ShowDialog()
                Case Keys.Left
                    Call StartOption_Graf_LEFT()
                    ' Left and Right scroll the chart and are marked handled so they are not also
                    ' passed on as navigation. Up and Down are not handled here, so they still
                    ' move through the grid.
                    e.Handled = True
                Case Keys.Right
                    Call StartOption_Graf_RIGHT()
                    e.Handled = True
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shown when the line chart receives no usable data, such as a period with no days of
    ''' turnover.
    ''' </summary>
    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived
        Try
            e.Text = frmReport_DnevPrometPoDanima_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New System.Drawing.Font("Tahoma", 18)
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal inObj As cls_izvj_List_DNEVNI_PROMETI_Osnovno)
        Try
            var_CurrentObj = inObj
            ' Caption format: the str_PERIOD_OD text, the start date, str_DO, then the end date,
            ' with both dates as dd.MM.yyyy.
            lbl_period.Text = str_PERIOD_OD & " " & inObj.Selected_Day_Start.ToString("dd.MM.yyyy") & " " & str_DO & " " & inObj.Selected_Day_End.ToString("dd.MM.yyyy")
            ' dani redom, i u mrezi i na grafu
            inObj.ListaPrometaDView.Sort = "rz_dan"
            ' The sort is set on the caller's DataView itself, and both the grid and the chart are
            ' bound to that view.
            UltraGrid_Main.DataSource = inObj.ListaPrometaDView
            lbl_POVRATNA_NAKNADA.Text = inObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            lbl_OSNOVICA.Text = inObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_OSNOVICA.ToString("####,##0.00")
            lbl_PDV.Text = inObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_PDV.ToString("####,##0.00")
            lbl_total.Text = inObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_TOTAL.ToString("####,##0.00")
            ' Read after binding, so the count is the number of rows in the view.
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & UltraGrid_Main.Rows.Count
            ' Draws TOTAL against rz_dan. Axis labels show the date as dd.MM.yyyy, and data labels
            ' show values in parentheses.
            SET_GUI_FORMS_ULTRACHART_LINE(UltraChart_Main, inObj.ListaPrometa, inObj.ListaPrometaDView, "rz_dan", "TOTAL", "<ITEM_LABEL:dd.MM.yyyy>", "<DATA_VALUE:###,0.00>", "dd.MM.yyyy", "(<DATA_VALUE:#0.00>)")
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_Report_Title_DNEVNI_PROMET_PO_DANIMA_OSNOVNO
            lbl_main.Text = str_Report_Title_DNEVNI_PROMET_PO_DANIMA_OSNOVNO.ToUpper
            lab_F_options_1.Text = frmReport_DnevPrometPoDanima_F_Options_Adv_1
            lab_F_options_2.Text = frmReport_DnevPrometPoDanima_F_Options_Adv_3
            lbl_stat_10.Text = str_PT_POV_NAK
            lbl_stat_9.Text = str_PT_OSNOVICA
            lbl_stat_7.Text = str_PT_PDV
            lbl_stat_6.Text = str_PT_UKUPNO
            UltraButton_Graf.Text = str_Btn_Graf
            UltraButton_Graf_Text.Text = str_Btn_Graf_Text
            UltraButton_Graf_All.Text = str_Btn_Graf_All
            UltraButton_Graf_Plus.Text = str_Btn_Graf_Plus
            UltraButton_Graf_Minus.Text = str_Btn_Graf_Minus
            UltraButton_Graf_LeftAll.Text = str_Btn_Graf_LeftAll
            UltraButton_Graf_Left.Text = str_Btn_Graf_Left
            UltraButton_Graf_Right.Text = str_Btn_Graf_Right
            UltraButton_Graf_RightAll.Text = str_Btn_Graf_RightAll
            UltraButton_Tisak.Text = str_Btn_ISPIS
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayGraphAndList()
        Try
            Select Case enum_FrmListView
                Case Enum_FormListView.LIST_FULL_SCREEN
                    ' The split uses Height, so the panels are stacked top and bottom. A distance
                    ' of 0 gives the whole height to the second panel, and Height gives it to the
                    ' first.
                    Me.SplitContainerMain.SplitterDistance = 0
                Case Enum_FormListView.LIST_AND_GRAPH
                    ' LIST_AND_GRAPH gives the first panel one third of the height; for example, a
                    ' height of 600 gives a distance of 200.
                    Me.SplitContainerMain.SplitterDistance = CInt(Me.SplitContainerMain.Height / 3)
                Case Enum_FormListView.GRAPH_FULL_SCREEN
                    Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_COUNT(lbl_period)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_10)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_POVRATNA_NAKNADA)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_9)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_OSNOVICA)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_7)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_PDV)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_6)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_total)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            ' All fifteen buttons, bottom and up/down, get the same skin regardless of edition;
            ' visibility is decided below.
            For Each btn As Infragistics.Win.Misc.UltraButton In New Infragistics.Win.Misc.UltraButton() {UltraButton_Graf, UltraButton_Graf_Text, UltraButton_Graf_All, UltraButton_Graf_Plus, UltraButton_Graf_Minus, UltraButton_Graf_LeftAll, UltraButton_Graf_Left, UltraButton_Graf_Right, UltraButton_Graf_RightAll, UltraButton_Tisak, UltraButton_Cancel, UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
                Call SET_GUI_FORMS_ULTRA_BUTTON(btn)
            Next

            ' PC izdanje: samo lista s F tipkama; ostala izdanja: gumbi na dnu i strelice
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            ' On PC the grid fills its area and the F-key labels replace both button panels. Other
            ' editions show the button panels and hide the F-key labels.
            If isPC Then UltraGrid_Main.Dock = DockStyle.Fill
            Panel_Buttons_UpDown.Visible = Not isPC
            Panel_Bottom_Buttons.Visible = Not isPC
            lab_F_options_1.Visible = isPC
            lab_F_options_2.Visible = isPC
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection on the active row, so the highlight follows keyboard and button
            ' navigation.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Hides every column and makes it read-only first, so only the eight columns
            ' configured below appear. The last argument sets their order from 0 (date) to 7
            ' (total).
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' The date column keeps the dd.MM.yyyy format used by the chart and the period
            ' caption. The money columns below use N2 with default alignment.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_dan", str_GridHeader_NADNEVAK, "dd.MM.yyyy", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "BR_RACUNA", str_GridHeader_BR_RACUNA, "", 80, , , 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "PocetniRacunFull", str_GridHeader_POCETNI_RACUN, "", 130, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ZavrsniRacunFull", str_GridHeader_ZAVRSNI_RACUN, "", 130, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "OSNOVICA", str_GridHeader_OSNOVICA, "N2", 120, , , 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "POV_NAK", str_GridHeader_POV_NAK, "N2", 90, , , 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "PDV", str_GridHeader_PDV, "N2", 110, , , 6)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "TOTAL", str_GridHeader_UKUPNO, "N2", 130, , , 7)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            ' The helper receives the clicked button's Name, so the navigation it performs depends
            ' on these designer names staying unchanged.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Graf.Click, UltraButton_Graf_Text.Click, UltraButton_Graf_All.Click, UltraButton_Graf_Plus.Click, UltraButton_Graf_Minus.Click, UltraButton_Graf_LeftAll.Click, UltraButton_Graf_Left.Click, UltraButton_Graf_Right.Click, UltraButton_Graf_RightAll.Click, UltraButton_Tisak.Click
        Try
            ' Dispatch is by the button's Name string with no Case Else. A renamed button would do
            ' nothing when clicked.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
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
                Case "UltraButton_Graf_LeftAll"
                    Call StartOption_Graf_LEFT_ALL()
                Case "UltraButton_Graf_Left"
                    Call StartOption_Graf_LEFT()
                Case "UltraButton_Graf_Right"
                    Call StartOption_Graf_RIGHT()
                Case "UltraButton_Graf_RightAll"
                    Call StartOption_Graf_RIGHT_ALL()
                Case "UltraButton_Tisak"
                    Call StartOption_TISAK()
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
            ' The four buttons share the panel height minus the three gaps. For example, with a
            ' height of 400 and a gap of 5: CInt(385 / 4) = 96, giving tops at 0, 101, 202 and
            ' 303. The last button is not stretched, so a rounding remainder stays empty at the
            ' bottom.
            Dim h As Integer = CInt((Panel_Buttons_UpDown.Height - ((buttons.Length - 1) * var_RazmakIzmedjuBotuna)) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Height = h
                buttons(i).Location = New System.Drawing.Point(buttons(i).Location.X, i * (h + var_RazmakIzmedjuBotuna))
            Next
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {UltraButton_Graf, UltraButton_Graf_Text, UltraButton_Graf_All, UltraButton_Graf_Plus, UltraButton_Graf_Minus, UltraButton_Graf_LeftAll, UltraButton_Graf_Left, UltraButton_Graf_Right, UltraButton_Graf_RightAll, UltraButton_Tisak, UltraButton_Cancel}
            ' Eleven buttons share the width minus the ten gaps. For example, with a width of 1100
            ' and a gap of 4: CInt(1060 / 11) = 96, and each button starts 100 pixels after the
            ' previous one.
            Dim wd As Integer = CInt((Panel_Bottom_Buttons.Width - ((buttons.Length - 1) * var_RazmakIzmedjuBotuna)) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Width = wd
                buttons(i).Location = New System.Drawing.Point(i * (wd + var_RazmakIzmedjuBotuna), buttons(i).Location.Y)
            Next
            ' Cancel, which starts at 1000 in the example above, is widened to 100 so the row ends
            ' exactly at the panel's right edge.
            UltraButton_Cancel.Width = Panel_Bottom_Buttons.Width - UltraButton_Cancel.Location.X
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------
    ' GRAF: lista / lista i graf / graf, tekst grafa, zoom i pomak po osi X
    '----------------------------------------------------------------------------------------------
    Public Sub StartOption_Graf()
        ' Cycles the layout: list only, then list and graph, then graph only, then back to list
        ' only. Any other value falls back to list only.
        If enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN Then
            enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH
        ElseIf enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH Then
            enum_FrmListView = Enum_FormListView.GRAPH_FULL_SCREEN
        Else
            enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN
        End If
        Call DisplayGraphAndList()
    End Sub

    Public Sub StartOption_Graf_TEXT()
        Try
            ' Cycles the labels: NO_LABEL, then CHART_TEXT, then CHART_AND_ASIX_TEXT, then
            ' ASIX_TEXT, then back to NO_LABEL.
            If enum_ChartDisplay = Enum_ChartView.NO_LABEL Then
                enum_ChartDisplay = Enum_ChartView.CHART_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_TEXT Then
                enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT Then
                enum_ChartDisplay = Enum_ChartView.ASIX_TEXT
            Else
                enum_ChartDisplay = Enum_ChartView.NO_LABEL
            End If
            Call SET_GUI_FORMS_ULTRACHART_LINE_VIEW(UltraChart_Main, enum_ChartDisplay)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333670015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_ALL()
        ' A scale of 1 with scroll 0 on both axes shows the whole data range. Only the X axis is
        ' changed by the other zoom and scroll options.
        UltraChart_Main.Axis.X.ScrollScale.Scale = 1
        UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
        UltraChart_Main.Axis.Y.ScrollScale.Scale = 1
        UltraChart_Main.Axis.Y.ScrollScale.Scroll = 0
    End Sub

    Public Sub StartOption_Graf_PLUS()
        ' Each press shrinks the visible X fraction by 10% of its current value, for example 1,
        ' then 0.9, then 0.81. The value never drops below 0.0001.
        UltraChart_Main.Axis.X.ScrollScale.Scale = Math.Max(0.0001, UltraChart_Main.Axis.X.ScrollScale.Scale - UltraChart_Main.Axis.X.ScrollScale.Scale / 10)
    End Sub

    Public Sub StartOption_Graf_MINUS()
        ' Grows the visible X fraction by 10% of its current value, capped at 1. It is not an
        ' exact inverse of PLUS: 0.9 becomes 0.99, not 1.
        UltraChart_Main.Axis.X.ScrollScale.Scale = Math.Min(1, UltraChart_Main.Axis.X.ScrollScale.Scale + UltraChart_Main.Axis.X.ScrollScale.Scale / 10)
    End Sub

    Public Sub StartOption_Graf_LEFT()
        ' Moves left by a third of the visible fraction, with a floor of 0.0001 rather than 0. For
        ' example, a scale of 0.9 and a scroll of 0.5 gives 0.2, then 0.0001.
        UltraChart_Main.Axis.X.ScrollScale.Scroll = Math.Max(0.0001, UltraChart_Main.Axis.X.ScrollScale.Scroll - UltraChart_Main.Axis.X.ScrollScale.Scale / 3)
    End Sub

    Public Sub StartOption_Graf_RIGHT()
        ' Moves right by a third of the visible fraction, capped at 1, which is the right end set
        ' by StartOption_Graf_RIGHT_ALL.
        UltraChart_Main.Axis.X.ScrollScale.Scroll = Math.Min(1, UltraChart_Main.Axis.X.ScrollScale.Scroll + UltraChart_Main.Axis.X.ScrollScale.Scale / 3)
    End Sub

    Public Sub StartOption_Graf_LEFT_ALL()
        UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
    End Sub

    Public Sub StartOption_Graf_RIGHT_ALL()
        UltraChart_Main.Axis.X.ScrollScale.Scroll = 1
    End Sub

    '----------------------------------------------------------------------------------------------
    ' TISAK: POS pisac, A4, PDF, Excel (iz mreze), e-mail
    '----------------------------------------------------------------------------------------------
    Private Function Get_FileName() As String
        ' Builds the file name as the trimmed v_PoslProstor and v_NapUredaj joined by an
        ' underscore, then a space, the report title and the selected start-end dates in
        ' dd.MM.yyyy format. The same name is used for PDF, Excel and e-mail.
        Dim var_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "
        var_FileName &= str_Report_Title_DNEVNI_PROMET_PO_DANIMA_OSNOVNO & " " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
        Return var_FileName
    End Function

    Public Sub StartOption_TISAK()
        Try
            ' Without rows, F7 and the print button do nothing and show no message. The Nothing
            ' check must come before Rows.Count, because reading Rows on Nothing would throw.
            If var_CurrentObj.ListaPrometa Is Nothing Then Exit Sub
            If var_CurrentObj.ListaPrometa.Rows.Count = 0 Then Exit Sub
            Dim frm_SelPrint As New frm_Pub_PRINT_SELECT
            frm_SelPrint.ShowDialog()
            Me.Refresh()
            Application.DoEvents()
            Select Case frm_SelPrint.v_Selected_Index
                Case Enum_PrintSelect.PRINT_POS
                    ' The POS print dialog receives the period total, and the A4 path receives the
                    ' whole report object.
                    Dim frm_PosPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, var_CurrentObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_TOTAL)
                    frm_PosPrint.SetPrintObjectAndIndex(var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO)
                    frm_PosPrint.ShowDialog()
                Case Enum_PrintSelect.PRINT_A4
                    Dim frm_A4Print As New frm_Pub_PRINT_A4()
                    frm_A4Print.StartPrint(var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO)
                    frm_A4Print.ShowDialog()
                Case Enum_PrintSelect.PRINT_PDF
                    Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO, Get_FileName(), var_CurrentObj)
                Case Enum_PrintSelect.PRINT_EXCEL_FILE
                    ' Only the Excel export also receives the grid, so its content follows the
                    ' visible columns and the current sort.
                    Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO, Get_FileName(), var_CurrentObj, UltraGrid_Main)
                Case Enum_PrintSelect.PRINT_EMAIL
                    Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO, Get_FileName(), var_CurrentObj)
            End Select
        Catch ex As Exception
            ' Unlike the other handlers, which only log, a failed print is also shown to the user
            ' as an error message box before it is logged.
            Dim frm_msgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_msgBox.ShowDialog()
            Call mod_log_ErrorFileWrite("333670016" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
