Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Odabir KPD šifre iz KPD šifrarnika (varPub_KPS_Sifrarnik): jedan redak po šifri najniže razine
''' (col_00x00x00_SIFRA/NAZIV) s nazivima viših razina. F2 sužava listu po razinama šifrarnika
''' (područje A, odjeljak 00, skupina 00.0, razred 00.00, kategorija 00.00.0), F3 vraća cijelu listu,
''' slovo traži po šifri ili nazivu. ENTER odabire redak (sel_Row, DialogResult OK), ESC odustaje.
''' </summary>
Public Class frm_Rest_KPD_SIFRARNIK

    ''' <summary>
    ''' Set only by StartOption_ODABIR; the caller reads it after an OK result.
    ''' </summary>
    Public sel_Row As UltraGridRow
    ''' <summary>
    ''' A view over the table passed to SetData. Filtering changes only which rows the view shows,
    ''' never the table itself.
    ''' </summary>
    Private Var_Current_DView As DataView
    ''' <summary>
    ''' Holds one equality per chosen level, joined with AND, for example "A_SIFRA = 'C' AND
    ''' col_00_SIFRA = '10'".
    ''' </summary>
    Private Filter_Razina As String = ""
    ''' <summary>
    ''' Holds the code and name of the deepest chosen level only, shown in lbl_sortBy.
    ''' </summary>
    Private Filter_Razina_Opis As String = ""
    ''' <summary>
    ''' Built one key at a time in KeyPress and KeyUp, or replaced whole by the touch keyboard.
    ''' </summary>
    Private Filter_Search_Text As String = ""

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' Clears the label so that no search text appears before anything is typed.
            lbl_search.Text = ""
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Rest_KPD_SIFRARNIK_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    StartOption_ODABIR()
                Case Keys.F2
                    StartOption_FILTER_RAZINE()
                Case Keys.F3
                    StartOption_FILTER_PONISTI()
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal in_KPD_Sifrarnik As DataTable)
        Try
            ' A fresh view replaces the old one on each call, but the level and search fields are
            ' kept and re-applied below.
            Var_Current_DView = New DataView(in_KPD_Sifrarnik)
            ' Rows are listed by lowest-level code; the sort is not changed anywhere else in this
            ' form.
            Var_Current_DView.Sort = "col_00x00x00_SIFRA"
            UltraGrid_Main.DataSource = Var_Current_DView
            Apply_Filter()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            lbl_stat_2.Text = str_PT_PRETRAGA
            Me.Text = "KPD ŠIFRARNIK"
            lbl_main.Text = "KPD ŠIFRARNIK"
            lab_F_options_1.Text = "ENTER - Odabir    F2 - Filter po razinama    F3 - Svi"
            lab_F_options_2.Text = "(slovo) - Traži    ESC - Izlaz"
            UltraButton_Filter.Text = str_Btn_FILTER
            UltraButton_Filter_Clear.Text = "SVI"
            UltraButton_OK.Text = str_Btn_ODABERI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_SORTBY(lbl_sortBy)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            ' The PC version is driven by the keyboard, and the other program types by on-screen
            ' buttons.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_Filter, UltraButton_Filter_Clear, UltraButton_OK, UltraButton_Cancel, UltraButton_Keyboard,
                                                                  UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                ' All nine buttons, including the page and row navigation ones, are hidden on PC.
                btn.Visible = Not isPC
            Next
            ' On PC the grid takes the space freed by the hidden button panels.
            If isPC Then
                PanelMain2.Dock = DockStyle.Fill
                UltraGrid_Main.Dock = DockStyle.Fill
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False
            End If
            lab_F_options_1.Visible = isPC
            lab_F_options_2.Visible = isPC
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Filter razine i tekst pretrage vrijede zajedno.
    ''' </summary>
    Private Sub Apply_Filter()
        ' Level filter and search are combined. For example, level "A_SIFRA = 'C'" plus search
        ' ab'c gives "A_SIFRA = 'C' AND (col_00x00x00_SIFRA LIKE'%ab''c%' OR col_00x00x00_NAZIV
        ' LIKE'%ab''c%')".
        Dim filter As String = Filter_Razina
        If Filter_Search_Text <> "" Then
            ' Doubling the single quote keeps a typed apostrophe inside the string literal of the
            ' filter expression.
            Dim txt As String = Replace(Filter_Search_Text, "'", "''")
            If filter <> "" Then filter &= " AND "
            filter &= "(col_00x00x00_SIFRA LIKE'%" & txt & "%' OR col_00x00x00_NAZIV LIKE'%" & txt & "%')"
        End If
        ' An empty filter removes filtering, so every row of the table shows again.
        Var_Current_DView.RowFilter = filter
        lbl_sortBy.Text = Filter_Razina_Opis
        ' The count is taken after the filter is applied, so it reflects only the rows currently
        ' visible.
        UltraGrid_Main.Text = "Broj KPD šifri u listi: " & Var_Current_DView.Count
    End Sub

    ''' <summary>
    ''' Razine se biraju redom; svaka lista nudi samo vrijednosti unutar do tada odabranih. Odustajanje
    ''' zadržava filter do zadnje odabrane razine.
    ''' </summary>
    Public Sub StartOption_FILTER_RAZINE()
        Try
            ' Column prefixes from the top level down, each with matching _SIFRA and _NAZIV
            ' columns. liste holds the select list for the same index.
            Dim razine() As String = {"A", "col_00", "col_00x0", "col_00x00", "col_00x00x0"}
            Dim liste() As Enum_SelectListMedium = {Enum_SelectListMedium.KPD_TREE_A, Enum_SelectListMedium.KPD_TREE_00, Enum_SelectListMedium.KPD_TREE_00x0,
                                                    Enum_SelectListMedium.KPD_TREE_00x00, Enum_SelectListMedium.KPD_TREE_00x00x0}
            Dim filter As String = ""
            Dim opis As String = ""
            For i As Integer = 0 To razine.Length - 1
                ' Built over the whole underlying table with only this run's choices, so neither
                ' the search text nor an earlier level filter narrows the options.
                Dim razina_DView As New DataView(Var_Current_DView.Table, filter, razine(i) & "_SIFRA", DataViewRowState.CurrentRows)
                Dim frmSel As New frm_Pub_LIST_SELECT_MEDIUM
                frmSel.enum_FormSelectMedData = liste(i)
                ' ToTable with distinct=True turns many lowest-level rows into one row per code
                ' and name pair of this level.
                frmSel.SetData(razina_DView.ToTable(True, razine(i) & "_SIFRA", razine(i) & "_NAZIV").DefaultView)
                frmSel.ShowDialog()
                ' Cancelling at any level stops the walk; choices made at earlier levels are
                ' already stored.
                If frmSel.DialogResult <> Windows.Forms.DialogResult.OK Then Exit For
                Dim sifra As String = mod_convert_data_DB_To_APP_Get_TEXT(frmSel.sel_Row.Cells(razine(i) & "_SIFRA").Value)
                If filter <> "" Then filter &= " AND "
                filter &= razine(i) & "_SIFRA = '" & Replace(sifra, "'", "''") & "'"
                opis = sifra & " " & mod_convert_data_DB_To_APP_Get_TEXT(frmSel.sel_Row.Cells(razine(i) & "_NAZIV").Value)
                ' Stored only after an OK choice. Cancelling at the very first list therefore
                ' keeps the previous level filter untouched.
                Filter_Razina = filter
                Filter_Razina_Opis = opis
            Next
            ' Runs once after the loop, whether the user finished every level or cancelled part
            ' way.
            Apply_Filter()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clears levels and search together; this is what F3 and the SVI button do.
    ''' </summary>
    Public Sub StartOption_FILTER_PONISTI()
        Filter_Razina = ""
        Filter_Razina_Opis = ""
        Filter_Search_Text = ""
        lbl_search.Text = ""
        Apply_Filter()
    End Sub

    Public Sub StartOption_ODABIR()
        ' With no active row, nothing happens and the form stays open.
        If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
        sel_Row = UltraGrid_Main.ActiveRow
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' The pressed button's Name is passed to the shared grid helper.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Filter.Click, UltraButton_Filter_Clear.Click, UltraButton_OK.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch relies on the designer names of the buttons; renaming a button means its
            ' case no longer matches.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Filter" : StartOption_FILTER_RAZINE()
                Case "UltraButton_Filter_Clear" : StartOption_FILTER_PONISTI()
                Case "UltraButton_OK" : StartOption_ODABIR()
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' The keyboard starts from the current search text, so editing continues from what was
            ' already typed.
            memFrm_Touch_Keyboard_FULL.SetData(Filter_Search_Text, 20, str_Admin_ListBig_KeyboardMsg)
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            ' Only an OK from the keyboard replaces the search text; cancelling keeps the old text
            ' and filter.
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                Filter_Search_Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                lbl_search.Text = Filter_Search_Text
                Apply_Filter()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            ' Each printable character narrows the list at once. Control characters such as
            ' Backspace are left to KeyUp.
            If Char.IsControl(e.KeyChar) = False Then
                Filter_Search_Text &= e.KeyChar.ToString
                lbl_search.Text = Filter_Search_Text
                Apply_Filter()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyUp(sender As Object, e As KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try
            ' Backspace removes one character per key release. With empty search text nothing
            ' changes.
            If e.KeyCode = Keys.Back And Filter_Search_Text <> "" Then
                Filter_Search_Text = Filter_Search_Text.Substring(0, Filter_Search_Text.Length - 1)
                lbl_search.Text = Filter_Search_Text
                Apply_Filter()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the activated row keeps the highlight on the row that ENTER would pick.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Hides every column first, so only the three columns configured below are meant to be
            ' displayed.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "col_00x00x00_SIFRA", str_GridHeader_SIFRA, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "col_00x00x00_NAZIV", str_GridHeader_NAZIV, "", 520, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "A_NAZIV", "Područje", "", 260, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961936012" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
