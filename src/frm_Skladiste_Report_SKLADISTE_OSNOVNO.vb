Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Osnovno stanje skladišta (količine) trenutno ili na odabrani dan i vrijeme: ulaz, izlaz i stanje
''' po artiklu, s redoslijedom, filterom, pretragom i ispisom. Red je istog oblika kao u
''' frm_Skladiste_Report_SKLADISTE_DETALJNO, bez financijskih vrijednosti i grafa.
''' </summary>
Public Class frm_Skladiste_Report_SKLADISTE_OSNOVNO
    ''' <summary>
    ''' The report object this form shows, assigned only in SetData; sorting, filtering, searching
    ''' and every print path read it, so before SetData those calls throw inside their Try blocks
    ''' and only write a log entry.
    ''' </summary>
    Public var_CurrentObj As cls_sklad_REPORT_Stanje_Osnovno
    ''' <summary>
    ''' Built on the first filter request and kept for the life of the form, so later filter dialogs
    ''' reuse the same option rows.
    ''' </summary>
    Dim FILTER_OPTIONS_dtable As DataTable

    ''' <summary>
    ''' InitializeComponent must run first because every following step touches controls it creates;
    ''' grid data is not bound here but later, in SetData.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            ' KeyPress appends to this label and its text is passed on as the search string, so it
            ' has to start empty.
            Me.lbl_search.Text = ""
            ' Without advanced search, typed keys only jump to a row by first letter and never
            ' build search text, so both search labels are hidden.
            If varConfig_ADVANCED_SEARCH = False Then
                Me.lbl_stat_5.Visible = False
                Me.lbl_search.Visible = False
            End If
            Call Display_GUI()
            Call Me.SetAllStaticStrings()

            ' The configuration flag chooses between a fixed bordered window and a borderless one.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Skladiste_Report_SKLADISTE_OSNOVNO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' These shortcuts must stay in step with the hard-coded hint texts set in
            ' SetAllStaticStrings.
            Select Case e.KeyCode
                Case Keys.F2 : Call StartOption_REDOSLIJED()
                Case Keys.F7 : Call StartOption_PRINT()
                ' The calculator and calendar are shared form instances; they are only shown, and
                ' their results are not used here.
                Case Keys.F10 : memFrm_Calculator.ShowDialog()
                Case Keys.F11 : memFrm_Calendar.ShowDialog()
                Case Keys.F12 : Call StartOption_FILTER()
                ' Setting DialogResult on a modally shown form closes it, the same as the Cancel
                ' button.
                Case Keys.Escape : Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_frmPrintA4_MAIN_STRING_SKLAD_STANJE_SKLADISTA_OSNOVNO
            Me.lbl_main.Text = str_frmPrintA4_MAIN_STRING_SKLAD_STANJE_SKLADISTA_OSNOVNO
            Me.lbl_stat_5.Text = str_PT_PRETRAGA

            ' Unlike the other captions, these two hint lines are literal text, so a change to the
            ' key handling needs a matching edit here.
            Me.lab_F_options_1.Text = "F2 - Redoslijed    F12 - Filter    (slovo) - Traži"
            Me.lab_F_options_2.Text = "F7 - Tisak    F10 - Kalkulator    F11 - Kalendar    ESC - Izlaz"

            Me.UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            Me.UltraButton_Filter.Text = str_Btn_FILTER
            Me.UltraButton_Tisak.Text = str_Btn_ISPIS
            Me.UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The grid is bound to the report object's DataView, so later Sort and RowFilter changes on
    ''' that view show up in the grid directly; it is bound first because ApplyFilter counts the
    ''' grid's rows.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_sklad_REPORT_Stanje_Osnovno)
        Try
            var_CurrentObj = InObj

            Me.UltraGrid_Main.DataSource = var_CurrentObj.DView_STANJE_SKLADISTA

            ' novi podaci uvijek kreću složeni po nazivu i bez filtera
            var_CurrentObj.SortBy_Index = 1
            Call Apply_SortByCurrentIndex()

            ' Index 0 has no Case in ApplyFilter, so with an empty search text the RowFilter
            ' becomes an empty string and every row is shown.
            var_CurrentObj.Filter_Main_Index = 0
            var_CurrentObj.Filter_Main_Description = frm_StanjeSklad_FilterOption_BEZ_FILTERA
            var_CurrentObj.Filter_Search_Text = ""
            Call ApplyFilter()

            ' The date is written as day.month.year with a 24-hour time.
            lbl_Desciption.Text = str_PT_NA_DAN & " " & var_CurrentObj.DateEnd.ToString("dd.MM.yyyy HH:mm")
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The SortIndex values 1 to 4 must match the Case values in Apply_SortByCurrentIndex, because
    ''' the chosen row's SortIndex is stored unchanged in SortBy_Index.
    ''' </summary>
    Public Function CreateSortBy_Datatable() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("SortIndex", System.Type.GetType("System.Int32"))
        dt.Columns.Add("SortByName", System.Type.GetType("System.String"))
        dt.Rows.Add(1, str_SortBy_NAZIV_ARTIKLA)
        dt.Rows.Add(2, str_SortBy_SIFRA)
        dt.Rows.Add(3, str_SortBy_GRUPA_ARTIKLA)
        dt.Rows.Add(4, str_SortBy_STANJE_NA_SKLADISTU)
        Return dt
    End Function

    ''' <summary>
    ''' An index outside 1 to 4 matches no Case, so the view's Sort and the stored description stay
    ''' as they were, while the label is still rewritten from that description.
    ''' </summary>
    Public Sub Apply_SortByCurrentIndex()
        Try
            Select Case var_CurrentObj.SortBy_Index
                Case 1
                    var_CurrentObj.DView_STANJE_SKLADISTA.Sort = "ar_naziv"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                Case 2
                    var_CurrentObj.DView_STANJE_SKLADISTA.Sort = "ar_sifra"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA
                Case 3
                    ' Items with the same group are ordered by name, so rows within a group come
                    ' out in a stable order.
                    var_CurrentObj.DView_STANJE_SKLADISTA.Sort = "ga_name, ar_naziv"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA_ARTIKLA
                Case 4
                    ' Ascending stock puts negative quantities first; items with equal stock are
                    ' ordered by name.
                    var_CurrentObj.DView_STANJE_SKLADISTA.Sort = "kol_stanje, ar_naziv"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_STANJE_NA_SKLADISTU
            End Select
            Me.lbl_SortBy.Text = var_CurrentObj.SortBy_Description
            ' Row colours are reapplied after every sort, just as ApplyFilter does after every
            ' filter.
            Call RedisplayGridForeColor()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' FilterIndex 0 to 3 lines up with ApplyFilter: 1, 2 and 3 each add a stock condition, and 0
    ''' adds none.
    ''' </summary>
    Private Function CreateFilter_DTable() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("FilterIndex", System.Type.GetType("System.Int32"))
        dt.Columns.Add("FilterName", System.Type.GetType("System.String"))
        dt.Rows.Add(0, frm_StanjeSklad_FilterOption_BEZ_FILTERA)
        dt.Rows.Add(1, frm_StanjeSklad_FilterOption_ISPOD_MIN_VRIJEDNOSTI)
        dt.Rows.Add(2, frm_StanjeSklad_FilterOption_ISPOD_NULTE_VRIJEDNOSTI)
        dt.Rows.Add(3, frm_StanjeSklad_FilterOption_IZNAD_NULTE_VRIJEDNOSTI)
        Return dt
    End Function

    ''' <summary>
    ''' Filter stanja (1 ispod minimalne količine, 2 negativno, 3 pozitivno) i pretraga po nazivu,
    ''' spojeni s AND, kao u detaljnom stanju skladišta.
    ''' </summary>
    Sub ApplyFilter()
        Try
            Dim TheFilter As String = ""
            ' With no Case Else, index 0 or any other unknown value leaves the stock condition
            ' empty.
            Select Case var_CurrentObj.Filter_Main_Index
                Case 1 : TheFilter = "kol_stanje < ar_min_kol"
                Case 2 : TheFilter = "kol_stanje < 0"
                Case 3 : TheFilter = "kol_stanje > 0"
            End Select
            ' With filter index 3 and no search text the result is just "kol_stanje > 0"; the
            ' joiner appears only when a name part follows.
            If TheFilter <> "" And var_CurrentObj.Filter_Search_Text <> "" Then TheFilter = TheFilter & " AND "
            If var_CurrentObj.Filter_Search_Text <> "" Then
                ' Square brackets are escaped before asterisks and percent signs, because escaping
                ' them afterwards would also wrap the brackets added for those characters. Search
                ' text a*[b becomes a*[[]b, then a[*][[]b, giving ar_naziv LIKE'%a[*][[]b%'.
                TheFilter = TheFilter & "ar_naziv LIKE'%" & Replace(Replace(Replace(Replace(var_CurrentObj.Filter_Search_Text, "'", "''"), "[", "[[]"), "*", "[*]"), "%", "[%]") & "%'"
            End If
            ' An empty string here removes all row filtering from the view.
            var_CurrentObj.DView_STANJE_SKLADISTA.RowFilter = TheFilter

            lbl_filter.Text = str_PT_FILTER & " " & var_CurrentObj.Filter_Main_Description
            ' The count is read from the grid after the new RowFilter is set, so it shows the rows
            ' left after filtering.
            lbl_ListCount.Text = frm_StanjeSklad_CountLabel & " " & Me.UltraGrid_Main.Rows.Count
            Call RedisplayGridForeColor()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only rows that are currently in the grid are coloured. A row is marked as an error when its
    ''' stock is negative or below its minimum: stock 2 with minimum 5 is an error, while stock 5
    ''' with minimum 5 keeps the normal colour.
    ''' </summary>
    Public Sub RedisplayGridForeColor()
        Try
            Dim Stanje As Double
            Dim MinKol As Double
            For Each rowCurrent As UltraGridRow In Me.UltraGrid_Main.Rows
                Stanje = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowCurrent.Cells("kol_stanje").Value)
                MinKol = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowCurrent.Cells("ar_min_kol").Value)
                If Stanje < 0 Or Stanje < MinKol Then
                    rowCurrent.Appearance.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Else
                    rowCurrent.Appearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
                End If
            Next
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A new sort dialog is created each time; on any result other than OK the current sort is
    ''' kept.
    ''' </summary>
    Public Sub StartOption_REDOSLIJED()
        Try
            Dim frm_sort As New frm_Pub_LIST_SELECT_SORTBY()
            frm_sort.SetData(CreateSortBy_Datatable)
            frm_sort.ShowDialog()
            If frm_sort.DialogResult = DialogResult.OK Then
                ' The chosen row's SortIndex is the value later looked up by
                ' Apply_SortByCurrentIndex.
                var_CurrentObj.SortBy_Index = CInt(frm_sort.sel_SortByRow.Cells("SortIndex").Value)
                Call Apply_SortByCurrentIndex()
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' On any result other than OK the filter index, the description and the RowFilter stay as they
    ''' were.
    ''' </summary>
    Public Sub StartOption_FILTER()
        Try
            If FILTER_OPTIONS_dtable Is Nothing Then FILTER_OPTIONS_dtable = CreateFilter_DTable()

            Dim frm_listselect_small As New frm_Pub_LIST_SELECT_SMALL
            frm_listselect_small.enum_CurFormSelectListSmall = Enum_SelectListSmall.STANJE_SKLADISTA_FILTER
            frm_listselect_small.SetData(FILTER_OPTIONS_dtable)
            frm_listselect_small.ShowDialog()
            ' Refresh and DoEvents repaint this form once the dialog has closed, before the filter
            ' work starts.
            Me.Refresh()
            Application.DoEvents()

            If frm_listselect_small.DialogResult = DialogResult.OK Then
                var_CurrentObj.Filter_Main_Index = CInt(frm_listselect_small.sel_SortByRow.Cells("FilterIndex").Value)
                ' For index 0 the fixed text is the same string that row 0 of the options table
                ' holds as FilterName.
                If var_CurrentObj.Filter_Main_Index = 0 Then
                    var_CurrentObj.Filter_Main_Description = frm_StanjeSklad_FilterOption_BEZ_FILTERA
                Else
                    var_CurrentObj.Filter_Main_Description = CStr(frm_listselect_small.sel_SortByRow.Cells("FilterName").Value)
                End If
                Call ApplyFilter()
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This is the single path by which typing, backspace and the on-screen keyboard change the
    ''' search text; it reruns the whole filter, so the chosen stock condition stays in force.
    ''' </summary>
    Sub Grid_START_SEARCH_ADVANCED_MAIN(ByVal search_text As String)
        Try
            var_CurrentObj.Filter_Search_Text = search_text
            Call ApplyFilter()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888009" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "PRINT"
    ''' <summary>
    ''' The chosen index selects one of five outputs; any other value runs none of them.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try
            Dim frm_Def_Dan As New frm_Pub_PRINT_SELECT()
            frm_Def_Dan.ShowDialog()
            Me.Refresh()
            Application.DoEvents()

            Select Case frm_Def_Dan.v_Selected_Index
                Case 1 : Call StartOption_PRINT_POS()
                Case 2 : Call StartOption_PRINT_A4()
                Case 3 : Call StartOption_CREATE_PDF()
                Case 4 : Call StartOption_CREATE_EXCEL()
                Case 5 : Call StartOption_EMAIL_SEND()
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_POS()
        Try
            Dim frm_link_pos As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, 0)
            ' The POS printout receives the whole report object together with this report's print
            ' index.
            frm_link_pos.SetPrintObjectAndIndex(var_CurrentObj, Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_OSNOVNO)
            frm_link_pos.ShowDialog()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_A4()
        Try
            Dim frm_link_a4 As New frm_Pub_PRINT_A4()
            frm_link_a4.StartPrint(var_CurrentObj, Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_OSNOVNO)
            frm_link_a4.ShowDialog()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' All three file outputs take their name from here: the two fiscal settings joined by an
    ''' underscore, then the report title and the report's end date as day.month.year, separated by
    ''' spaces.
    ''' </summary>
    Private Function Get_ReportFileName() As String
        Return varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_STANJE_SKLADISTA & " " & var_CurrentObj.DateEnd.ToString("dd.MM.yyyy")
    End Function

    ''' <summary>
    ''' The file outputs show the error text in a message box as well as logging it, while the other
    ''' handlers here only log.
    ''' </summary>
    Public Sub StartOption_CREATE_PDF()
        Try
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_OSNOVNO, Get_ReportFileName(), var_CurrentObj)
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            Call mod_log_ErrorFileWrite("43888013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Try
            ' Of the three file outputs, only the Excel export also receives the grid.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_OSNOVNO, Get_ReportFileName(), var_CurrentObj, Me.UltraGrid_Main)
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            Call mod_log_ErrorFileWrite("43888014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL_SEND()
        Try
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_OSNOVNO, Get_ReportFileName(), var_CurrentObj)
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            Call mod_log_ErrorFileWrite("43888015" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "GUI"
    ''' <summary>
    ''' Applies the skin colours and styles, then chooses the layout from the program type; the PC
    ''' layout hides the touch panels, and every other type shows them.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_Desciption)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_filter)
            Call SET_GUI_FORMS_LABEL_SORTBY(Me.lbl_SortBy)
            Call SET_GUI_FORMS_LABEL_SORTBY(Me.lbl_ListCount)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_5)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_search)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)
            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            ' Exactly these nine buttons get the common button styling.
            For Each btn As Infragistics.Win.Misc.UltraButton In New Infragistics.Win.Misc.UltraButton() {UltraButton_Redoslijed, UltraButton_Filter, UltraButton_Tisak, UltraButton_Cancel, UltraButton_Keyboard, UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
                Call SET_GUI_FORMS_ULTRA_BUTTON(btn)
            Next

            ' PC: grid preko cijele površine i F opcije umjesto touch botuna.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                ' Docking to Fill lets the grid take over the space left by the two hidden panels.
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
            Else
                Me.Panel_Buttons_UpDown.Visible = True
                Me.Panel_Bottom_Buttons.Visible = True
                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            ' pet botuna (navigacija i tipkovnica) dijele visinu panela, zadnji uzima ostatak
            Dim Btns() As Infragistics.Win.Misc.UltraButton = {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down, UltraButton_Keyboard}
            ' With a gap of 5 and a height of 403: (403 - 20) / 5 = 76.6, which CInt rounds to 77.
            ' The tops are then 0, 82, 164, 246 and 328.
            Dim H_Button As Integer = CInt((Panel_Buttons_UpDown.Height - 4 * var_RazmakIzmedjuBotuna) / 5)
            For i As Integer = 0 To 4
                ' Only the top and height change; the left edge and width stay as designed. The
                ' array order fixes the top-to-bottom order on screen.
                Btns(i).SetBounds(Btns(i).Left, i * (H_Button + var_RazmakIzmedjuBotuna), Btns(i).Width, H_Button)
            Next
            ' In the example above the keyboard button ends up 403 - 328 = 75 high, so the
            ' rounding never lets the column run past the panel.
            UltraButton_Keyboard.Height = Panel_Buttons_UpDown.Height - UltraButton_Keyboard.Top
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim Btns() As Infragistics.Win.Misc.UltraButton = {UltraButton_Redoslijed, UltraButton_Filter, UltraButton_Tisak, UltraButton_Cancel}
            ' With a gap of 5 and a width of 600: (600 - 15) / 4 = 146.25, which CInt rounds to
            ' 146. The lefts are then 0, 151, 302 and 453.
            Dim W_Button As Integer = CInt((Panel_Bottom_Buttons.Width - 3 * var_RazmakIzmedjuBotuna) / 4)
            For i As Integer = 0 To 3
                ' Each button keeps its designed top and height; the array order fixes the
                ' left-to-right order.
                Btns(i).SetBounds(i * (W_Button + var_RazmakIzmedjuBotuna), Btns(i).Top, W_Button, Btns(i).Height)
            Next
            ' Cancel gets 600 - 453 = 147 in the example above, which closes the gap left by
            ' rounding at the right edge.
            UltraButton_Cancel.Width = Panel_Bottom_Buttons.Width - UltraButton_Cancel.Left
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("43888018" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UI_EVENTS"
    ''' <summary>
    ''' All columns are hidden first, so the eight calls below alone decide which columns are
    ''' visible and in what order (0 to 7); two header lines are set because most captions are
    ''' joined with vbNewLine.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 220, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 50, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA_ARTIKLA_1 & vbNewLine & str_GridHeader_GRUPA_ARTIKLA_2, "", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            ' The minimum quantity is shown with two decimals, while the three quantity columns
            ' use three.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_min_kol", str_GridHeader_MIN & vbNewLine & str_GridHeader_KOL, "N2", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "kol_ulaz", str_GridHeader_ULAZNA_KOLICINA_1 & vbNewLine & str_GridHeader_ULAZNA_KOLICINA_2, "N3", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "kol_izlaz", str_GridHeader_IZLAZNA_KOLICINA_1 & vbNewLine & str_GridHeader_IZLAZNA_KOLICINA_2, "N3", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "kol_stanje", str_GridHeader_STANJE_NA_SKLADISTU_1 & vbNewLine & str_GridHeader_STANJE_NA_SKLADISTU_2, "N3", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
        Catch ex As Exception
            mod_log_ErrorFileWrite("43888019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the activated row gives it the grid's selected-row appearance.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("43888020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            If varConfig_ADVANCED_SEARCH = True Then
                ' Control characters, including backspace, are skipped here; KeyUp shortens the
                ' text on backspace instead.
                If Char.IsControl(e.KeyChar) = False Then
                    lbl_search.Text = lbl_search.Text & e.KeyChar.ToString
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                End If
            Else
                ' Without advanced search every key, including control characters, is passed on as
                ' a first letter for the name column.
                mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", e.KeyChar)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("43888021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try
            ' The empty check keeps Substring from being called with a length of -1; the text abc
            ' becomes ab.
            If varConfig_ADVANCED_SEARCH = True And e.KeyCode = Keys.Back And lbl_search.Text <> "" Then
                lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("43888022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            memFrm_Touch_Keyboard_FULL.SetData("", 20, str_Admin_ListBig_KeyboardMsg)
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                If varConfig_ADVANCED_SEARCH = True Then
                    ' The keyboard result replaces the whole search text, so confirming an empty
                    ' string clears the name search.
                    lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                ElseIf memFrm_Touch_Keyboard_FULL.keyboard_string <> "" Then
                    mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", memFrm_Touch_Keyboard_FULL.keyboard_string.Substring(0, 1))
                End If
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("43888023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_down.Click, UltraButton_down.Click, UltraButton_up.Click, UltraButton_page_up.Click
        Try
            ' The button's Name is passed as the only hint about the direction of movement.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("43888024" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The four bottom buttons share one handler and are told apart by control Name, so a renamed
    ''' button matches no Case and does nothing.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Redoslijed.Click, UltraButton_Filter.Click, UltraButton_Tisak.Click, UltraButton_Cancel.Click
        Try
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Redoslijed" : Call StartOption_REDOSLIJED()
                Case "UltraButton_Filter" : Call StartOption_FILTER()
                Case "UltraButton_Tisak" : Call StartOption_PRINT()
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("43888025" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
