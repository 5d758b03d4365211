''' <summary>
''' Top lista artikala: prodani artikli razdoblja poredani po prodanoj kolicini (najprodavaniji
''' prvi), graf kolicina, redoslijed i totali. Koristi isti objekt kao izvjesce prodanih artikala.
''' </summary>
Public Class frm_Izvj_Rest_PRODAJA_TOP_LISTA_ARTIKALA

    ''' <summary>
    ''' Holds the object passed to SetData. SetData replaces its article table with a
    ''' one-row-per-article version, so the caller's object is changed as well, and all later
    ''' sorting and printing use the grouped rows.
    ''' </summary>
    Public var_CurrentObj As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno
    ''' <summary>
    ''' Grid/chart split state; it starts at the enum default until StartOption_Graf changes it.
    ''' </summary>
    Private enum_FrmListView As Enum_FormListView
    ''' <summary>
    ''' Chart label mode; it starts at the enum default until StartOption_Graf_TEXT changes it.
    ''' </summary>
    Private enum_ChartDisplay As Enum_ChartView

    ''' <summary>
    ''' Prepares styling, fixed captions and the split, and picks the border from the toolbar
    ''' setting. The window title and headline are left for SetData here.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Call Display_GUI()
            Call SetAllStaticStrings()
            Call DisplayGraphAndList()
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            ' Failures are logged under this form's own code range and swallowed.
            Call mod_log_ErrorFileWrite("333690000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same key map as the bottom buttons: F1 view, F2 order, F5 labels, F6 full view, plus and
    ''' minus zoom, F8 and F9 scroll ends, F7 print, F10 calculator, F11 calendar. Left and Right
    ''' scroll one step and are consumed.
    ''' </summary>
    Private Sub frm_Izvj_Rest_PRODAJA_TOP_LISTA_ARTIKALA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1
                    Call StartOption_Graf()
                Case Keys.F2
                    Call StartOption_REDOSLIJED()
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
                    e.Handled = True
                Case Keys.Right
                    Call StartOption_Graf_RIGHT()
                    e.Handled = True
                Case Keys.Escape
                    ' Closes the modal form with a Cancel result.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' When the chart gets no drawable data, it shows a centred text with best-fit sizing in place
    ''' of bars.
    ''' </summary>
    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived
        Try
            e.Text = frmReport_ProdArtikli_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New System.Drawing.Font("Tahoma", 18)
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the object, sets the titles and period, and collapses the article rows into one row
    ''' per article. It then binds the grid to the grouped view, sorts by quantity with the largest
    ''' first, and fills the total labels, row count and chart.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno)
        Try
            var_CurrentObj = inObj
            Me.Text = str_UC_Admin_tool_izv_TOP_LISTA_ARTIKALA
            lbl_main.Text = str_frmPrintA4_MAIN_STRING_IZVJ_POS_TOP_LISTA_ARTIKALA
            ' A daily report shows a single date; any other period type shows a start-to-end
            ' range.
            If inObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                lbl_period.Text = str_ZA_DAN & " " & inObj.SelDate.ToString("dd.MM.yyyy")
            Else
                lbl_period.Text = str_ZA_PERIOD & " " & inObj.SelDate_Start.ToString("dd.MM.yyyy") & " - " & inObj.SelDate_End.ToString("dd.MM.yyyy")
            End If
            ' jedan redak po artiklu: kolicine i iznosi njegovih redaka (po cijeni i PDV grupi) zbrojeni, cijena zadnjeg
            Dim dt As DataTable = inObj.ArticlesDataTable_FULL.Clone
            ' Groups on ar_id_pk in first-seen order. For an article with rows of quantity 3 and
            ' total 6.00 at price 2.00, and quantity 2 and total 5.00 at price 2.50, the result is
            ' one row with quantity 5, total 11.00 and price 2.50.
            For Each grp In inObj.ArticlesDataTable_FULL.AsEnumerable.GroupBy(Function(r) r("ar_id_pk"))
                ' The last source row of each group gives the non-summed fields, such as name,
                ' group and price.
                dt.ImportRow(grp.Last)
                For Each col As String In New String() {"Kolicina", "POV_NAK", "PDV", "TOTAL"}
                    ' Overwrites the four summed columns on the row just imported. Because the
                    ' sums are kept, the column totals across the table do not change.
                    dt.Rows(dt.Rows.Count - 1)(col) = grp.Sum(Function(r) mod_convert_data_DB_To_APP_Get_DOUBLE(r(col)))
                Next
            Next
            ' The grouped table and its view replace the originals on the object itself. Calling
            ' SetData again on the same object leaves the rows as they are, since every group is
            ' already a single row.
            inObj.ArticlesDataTable_FULL = dt
            inObj.ArticlesDView_FULL = dt.DefaultView
            UltraGrid_Main.DataSource = inObj.ArticlesDView_FULL
            ' Index 1 is quantity descending, which is what makes this a top list.
            inObj.SortBy_Index = 1
            Call Apply_SortByCurrentIndex()
            ' The five totals are read from the object as they stand; grouping does not
            ' recalculate them.
            lbl_TOTAL_KOLICINA.Text = inObj.v__T_O_T_A_L__KOLICINA.ToString("####,##0.00")
            lbl_POVRATNA_NAKNADA.Text = inObj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00")
            lbl_osnovica.Text = inObj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00")
            lbl_PDV.Text = inObj.v__T_O_T_A_L__PDV.ToString("####,##0.00")
            lbl_TOTAL.Text = inObj.v__T_O_T_A_L.ToString("####,##0.00")
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & inObj.ArticlesDataTable_FULL.Rows.Count
            ' Article names label the bars and quantities give their heights, drawn in the
            ' quantity order set above.
            Call SET_GUI_FORMS_ULTRACHART_COLUMN(UltraChart_Main, inObj.ArticlesDataTable_FULL, inObj.ArticlesDView_FULL, "ar_naziv", "Kolicina", "<DATA_VALUE:###,0.00>")
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the function-key hints, the captions of the five total labels and the button texts.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            lab_F_options_1.Text = frmReport_ProdArtikli_F_option_1
            lab_F_options_2.Text = frmReport_ProdArtikli_F_option_2
            lbl_Stat6.Text = str_PT_UKUPNA_KOLICINA
            lbl_Stat5.Text = str_PT_POV_NAK
            lbl_Stat4.Text = str_PT_OSNOVICA
            lbl_Stat2.Text = str_PT_PDV
            lbl_Stat3.Text = str_PT_UKUPNO
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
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
            Call mod_log_ErrorFileWrite("333690004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Distance 0 hides the first panel, the full height hides the second, and a third of the
    ''' height gives the first panel one third, e.g. 450 gives 150.
    ''' </summary>
    Public Sub DisplayGraphAndList()
        Try
            Select Case enum_FrmListView
                Case Enum_FormListView.LIST_FULL_SCREEN
                    Me.SplitContainerMain.SplitterDistance = 0
                Case Enum_FormListView.LIST_AND_GRAPH
                    Me.SplitContainerMain.SplitterDistance = CInt(Me.SplitContainerMain.Height / 3)
                Case Enum_FormListView.GRAPH_FULL_SCREEN
                    Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Skins the five caption and value label pairs, the grid and the buttons, then applies the
    ''' edition layout below.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_COUNT(lbl_period)
            Call SET_GUI_FORMS_LABEL_COUNT(lbl_SortBy)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat6)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_KOLICINA)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat5)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_POVRATNA_NAKNADA)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat4)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_osnovica)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat2)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_PDV)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat3)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            For Each btn As Infragistics.Win.Misc.UltraButton In New Infragistics.Win.Misc.UltraButton() {UltraButton_Redoslijed, UltraButton_Graf, UltraButton_Graf_Text, UltraButton_Graf_All, UltraButton_Graf_Plus, UltraButton_Graf_Minus, UltraButton_Graf_LeftAll, UltraButton_Graf_Left, UltraButton_Graf_Right, UltraButton_Graf_RightAll, UltraButton_Tisak, UltraButton_Cancel, UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
                Call SET_GUI_FORMS_ULTRA_BUTTON(btn)
            Next

            ' PC izdanje: samo lista s F tipkama; ostala izdanja: gumbi na dnu i strelice
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            ' On the PC edition the grid fills the area freed by the hidden panels.
            If isPC Then UltraGrid_Main.Dock = DockStyle.Fill
            Panel_Buttons_UpDown.Visible = Not isPC
            Panel_Bottom_Buttons.Visible = Not isPC
            lab_F_options_1.Visible = isPC
            lab_F_options_2.Visible = isPC
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The four SortIndex values must stay in step with the four Cases in Apply_SortByCurrentIndex.
    ''' </summary>
    Public Function GetOrderDatatable() As DataTable
        Dim DT As New DataTable
        DT.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        DT.Columns.Add("SortByName", Type.GetType("System.String"))
        DT.Rows.Add(New Object() {1, str_SortBy_PRODANA_KOLICINA})
        DT.Rows.Add(New Object() {2, str_SortBy_IZNOS})
        DT.Rows.Add(New Object() {3, str_SortBy_NAZIV_ARTIKLA})
        DT.Rows.Add(New Object() {4, str_SortBy_SIFRA_ARTIKLA})
        Return DT
    End Function

    ''' <summary>
    ''' Sets the view's sort and description, then refreshes the chart's article-name text from the
    ''' re-sorted view. An unknown index keeps the previous sort.
    ''' </summary>
    Public Sub Apply_SortByCurrentIndex()
        Try
            Select Case var_CurrentObj.SortBy_Index
                Case 1
                    ' Highest quantity first.
                    var_CurrentObj.ArticlesDView_FULL.Sort = "Kolicina DESC"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_PRODANA_KOLICINA
                Case 2
                    ' Highest amount first.
                    var_CurrentObj.ArticlesDView_FULL.Sort = "Total DESC"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS
                Case 3
                    ' Name and code orders are ascending.
                    var_CurrentObj.ArticlesDView_FULL.Sort = "ar_naziv"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                Case 4
                    var_CurrentObj.ArticlesDView_FULL.Sort = "ar_sifra"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA
            End Select
            lbl_SortBy.Text = var_CurrentObj.SortBy_Description
            Call SET_GUI_FORMS_ULTRACHART_COLUMN_REFILL_CHART_TEXT(UltraChart_Main, var_CurrentObj.ArticlesDView_FULL, "ar_naziv", "<DATA_VALUE:###,0.00>")
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies a new order only when the picker returns OK.
    ''' </summary>
    Public Sub StartOption_REDOSLIJED()
        Try
            Dim frm_ListSelect As New frm_Pub_LIST_SELECT_SORTBY
            Call frm_ListSelect.SetData(GetOrderDatatable)
            frm_ListSelect.ShowDialog()
            If frm_ListSelect.DialogResult = Windows.Forms.DialogResult.OK Then
                var_CurrentObj.SortBy_Index = CType(frm_ListSelect.sel_SortByRow.Cells("SortIndex").Value, Integer)
                Call Apply_SortByCurrentIndex()
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection on the row that navigation has just activated.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Only the seven columns set below are visible; all others, including PDV and the base
            ' amount, stay hidden and read-only. After grouping, the price shown is the one from
            ' the article's last source row.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA_ARTIKALA, "", 130, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rs_cijena", str_GridHeader_CIJENA, "N2", 100, , , 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Kolicina", str_GridHeader_KOLICINA, "N2", 80, , , 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "POV_NAK", str_GridHeader_POV_NAK, "N2", 70, , , 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Total", str_GridHeader_IZNOS, "N2", 120, , , 6)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            ' The grid helper is given the pressed button's Name.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Redoslijed.Click, UltraButton_Graf.Click, UltraButton_Graf_Text.Click, UltraButton_Graf_All.Click, UltraButton_Graf_Plus.Click, UltraButton_Graf_Minus.Click, UltraButton_Graf_LeftAll.Click, UltraButton_Graf_Left.Click, UltraButton_Graf_Right.Click, UltraButton_Graf_RightAll.Click, UltraButton_Tisak.Click
        Try
            ' Matches button Names as literal strings; an unmatched Name does nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Redoslijed"
                    Call StartOption_REDOSLIJED()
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
            Call mod_log_ErrorFileWrite("333690012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        ' Closes the form with a Cancel result.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
            ' Equal heights for the four buttons. A height of 300 with a gap of 4 gives (300 - 12)
            ' / 4 = 72, so the buttons start at 0, 76, 152 and 228.
            Dim h As Integer = CInt((Panel_Buttons_UpDown.Height - ((buttons.Length - 1) * var_RazmakIzmedjuBotuna)) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Height = h
                buttons(i).Location = New System.Drawing.Point(buttons(i).Location.X, i * (h + var_RazmakIzmedjuBotuna))
            Next
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {UltraButton_Redoslijed, UltraButton_Graf, UltraButton_Graf_Text, UltraButton_Graf_All, UltraButton_Graf_Plus, UltraButton_Graf_Minus, UltraButton_Graf_LeftAll, UltraButton_Graf_Left, UltraButton_Graf_Right, UltraButton_Graf_RightAll, UltraButton_Tisak, UltraButton_Cancel}
            ' Equal widths for twelve buttons. A width of 1000 with a gap of 4 gives (1000 - 44) /
            ' 12 = 79.7, which rounds to 80, so the step is 84 and Cancel starts at 924.
            Dim wd As Integer = CInt((Panel_Bottom_Buttons.Width - ((buttons.Length - 1) * var_RazmakIzmedjuBotuna)) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Width = wd
                buttons(i).Location = New System.Drawing.Point(i * (wd + var_RazmakIzmedjuBotuna), buttons(i).Location.Y)
            Next
            ' Refits Cancel to the panel edge. In the example above, that is 76 rather than 80,
            ' because rounding up overshot.
            UltraButton_Cancel.Width = Panel_Bottom_Buttons.Width - UltraButton_Cancel.Location.X
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------
    ' GRAF: lista / lista i graf / graf, tekst grafa, zoom i pomak po osi X
    '----------------------------------------------------------------------------------------------
    Public Sub StartOption_Graf()
        ' Cycles list, list with graph, graph, and back to list.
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
            ' Label modes cycle in a fixed ring of four. Unknown values fall back to no labels.
            If enum_ChartDisplay = Enum_ChartView.NO_LABEL Then
                enum_ChartDisplay = Enum_ChartView.CHART_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_TEXT Then
                enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT Then
                enum_ChartDisplay = Enum_ChartView.ASIX_TEXT
            Else
                enum_ChartDisplay = Enum_ChartView.NO_LABEL
            End If
            Call SET_GUI_FORMS_ULTRACHART_COLUMN_VIEW(UltraChart_Main, enum_ChartDisplay)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("333690015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_ALL()
        ' Restores the full, unscrolled range on both axes.
        UltraChart_Main.Axis.X.ScrollScale.Scale = 1
        UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
        UltraChart_Main.Axis.Y.ScrollScale.Scale = 1
        UltraChart_Main.Axis.Y.ScrollScale.Scroll = 0
    End Sub

    Public Sub StartOption_Graf_PLUS()
        ' Each press shows 90% of the previous X range, never below 0.0001.
        UltraChart_Main.Axis.X.ScrollScale.Scale = Math.Max(0.0001, UltraChart_Main.Axis.X.ScrollScale.Scale - UltraChart_Main.Axis.X.ScrollScale.Scale / 10)
    End Sub

    Public Sub StartOption_Graf_MINUS()
        ' Each press widens the X range by 10% of itself, never past the whole range (1).
        UltraChart_Main.Axis.X.ScrollScale.Scale = Math.Min(1, UltraChart_Main.Axis.X.ScrollScale.Scale + UltraChart_Main.Axis.X.ScrollScale.Scale / 10)
    End Sub

    Public Sub StartOption_Graf_LEFT()
        ' Steps left by a third of the visible width. The lower bound is 0.0001, so repeated
        ' presses never reach 0 exactly; F8 does.
        UltraChart_Main.Axis.X.ScrollScale.Scroll = Math.Max(0.0001, UltraChart_Main.Axis.X.ScrollScale.Scroll - UltraChart_Main.Axis.X.ScrollScale.Scale / 3)
    End Sub

    Public Sub StartOption_Graf_RIGHT()
        ' Steps right by a third of the visible width, up to 1.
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
        ' Uses the premises and device prefix, then the title with either the single day or the
        ' date range, depending on the period type.
        Dim var_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "
        If var_CurrentObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
            var_FileName &= str_UC_Admin_tool_izv_TOP_LISTA_ARTIKALA & " " & var_CurrentObj.SelDate.ToString("dd.MM.yyyy")
        Else
            var_FileName &= str_UC_Admin_tool_izv_TOP_LISTA_ARTIKALA & " " & var_CurrentObj.SelDate_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.SelDate_End.ToString("dd.MM.yyyy")
        End If
        Return var_FileName
    End Function

    Public Sub StartOption_TISAK()
        Try
            ' With no article rows there is nothing to print or export.
            If var_CurrentObj.ArticlesDataTable_FULL Is Nothing Then Exit Sub
            If var_CurrentObj.ArticlesDataTable_FULL.Rows.Count = 0 Then Exit Sub
            Dim frm_SelPrint As New frm_Pub_PRINT_SELECT
            frm_SelPrint.ShowDialog()
            Me.Refresh()
            Application.DoEvents()
            Select Case frm_SelPrint.v_Selected_Index
                Case Enum_PrintSelect.PRINT_POS
                    ' The POS slip receives the total stored on the object; this form does not
                    ' compute one itself.
                    Dim frm_PosPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, var_CurrentObj.v__T_O_T_A_L)
                    frm_PosPrint.SetPrintObjectAndIndex(var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA)
                    frm_PosPrint.ShowDialog()
                Case Enum_PrintSelect.PRINT_A4
                    Dim frm_A4Print As New frm_Pub_PRINT_A4()
                    frm_A4Print.StartPrint(var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA)
                    frm_A4Print.ShowDialog()
                Case Enum_PrintSelect.PRINT_PDF
                    Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA, Get_FileName(), var_CurrentObj)
                Case Enum_PrintSelect.PRINT_EXCEL_FILE
                    ' The Excel export is given the grid together with the report object.
                    Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA, Get_FileName(), var_CurrentObj, UltraGrid_Main)
                Case Enum_PrintSelect.PRINT_EMAIL
                    Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA, Get_FileName(), var_CurrentObj)
            End Select
        Catch ex As Exception
            ' Errors here are both shown to the user and logged.
            Dim frm_msgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_msgBox.ShowDialog()
            Call mod_log_ErrorFileWrite("333690016" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
