Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Lista naručitelja (osoba) kao lista dobavljača: F2 redoslijed, F5 upis, F6 izmjena, F8 brisanje
''' (osoba s računima se ne briše), ENTER pregled, slovo traži po imenu. Osoba se uređuje u
''' frm_Osnovno_NARUCITELJI_Item, koji je i sprema. SetData mora biti pozvan prije prikaza.
''' </summary>
Public Class frm_Osnovno_NARUCITELJI_List

    ''' <summary>
    ''' The list object every handler works on. Its Lista_DView is the grid's data source, and its
    ''' sort index, sort description and search text are stored on it. It stays Nothing until
    ''' SetData runs, so any handler used before then raises a null reference that its Try block
    ''' catches and logs.
    ''' </summary>
    Public Var_CurrentList_Obj As cls_osn_OSOBA_List

    Public Sub New()
        Try
            InitializeComponent()
            ' Skinning runs before the static strings are assigned. Both depend only on global
            ' configuration, not on the list data.
            Display_GUI()
            SetAllStaticStrings()
            lbl_search.Text = ""
            ' With advanced search off, both search labels are hidden, because typing then jumps
            ' to a row by first letter instead of building a filter text.
            If varConfig_ADVANCED_SEARCH = False Then
                lbl_stat_2.Visible = False
                lbl_search.Visible = False
            End If
            ' The bordered style is used only when the toolbar setting is on. Otherwise the form
            ' has no border at all.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_NARUCITELJI_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Keyboard routing mirrors the on-screen buttons in UltraButton_ALL_Click, so both
            ' paths reach the same StartOption methods.
            Select Case e.KeyCode
                Case Keys.F2
                    StartOption_NARUCITELJI_REDOSLIJED()
                Case Keys.F5
                    StartOption_NARUCITELJI_UPIS()
                Case Keys.F6
                    StartOption_NARUCITELJI_IZMJENA()
                Case Keys.F8
                    StartOption_NARUCITELJI_BRISI()
                Case Keys.Enter
                    StartOption_NARUCITELJI_PREGLED_PODATAKA()
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                ' Escape closes the dialog with OK, whereas the Cancel button in
                ' UltraButton_ALL_Click closes it with Cancel.
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.OK
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal InObj As cls_osn_OSOBA_List)
        Try
            ' The data source is bound before sorting, so Apply_GridListSort orders the view the
            ' grid already shows. Index 1 makes the name column the default sort.
            Var_CurrentList_Obj = InObj
            UltraGrid_Main.DataSource = Var_CurrentList_Obj.Lista_DView
            Var_CurrentList_Obj.SortBy_Index = 1
            Apply_GridListSort()
        Catch ex As Exception
            ' Failures here are both shown to the user and logged, unlike the layout handlers,
            ' which only log.
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            lbl_stat_2.Text = str_PT_PRETRAGA
            Me.Text = "NARUČITELJI"
            lbl_main.Text = "NARUČITELJI"
            lab_F_options_1.Text = "F2 - Redoslijed    F5 - Upis    F6 - Izmjena    F8 - Briši"
            lab_F_options_2.Text = str_Admin_ListBig_Foption2_DOBAVLJACI
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Upis.Text = str_Btn_UNOS
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Brisi.Text = str_Btn_BRISI
            UltraButton_PregledPodataka.Text = str_Btn_DETALJNI_PRIKAZ
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the choices offered by the sort picker. The SortIndex values 1, 2 and 3 must match
    ''' the cases in Apply_GridListSort, which maps them to the name, company and place columns.
    ''' </summary>
    Public Function CreateSortByList_Narucitelji() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        tbl.Columns.Add("SortByName", Type.GetType("System.String"))
        tbl.Rows.Add(1, str_SortBy_NAZIV)
        tbl.Rows.Add(2, str_SortBy_TVRTKA)
        tbl.Rows.Add(3, str_SortBy_MJESTO)
        Return tbl
    End Function

    Public Sub Apply_GridListSort()
        Try
            Dim sortText As String = ""
            ' The sort is set on the DataView itself, so it stays in force while a search filter
            ' is applied. Any index other than 1 to 3 exits early and leaves both the view and the
            ' label unchanged.
            Select Case Var_CurrentList_Obj.SortBy_Index
                Case 1
                    Var_CurrentList_Obj.Lista_DView.Sort = "na_ime"
                    sortText = str_SortBy_NAZIV
                Case 2
                    Var_CurrentList_Obj.Lista_DView.Sort = "tv_ime"
                    sortText = str_SortBy_TVRTKA
                Case 3
                    Var_CurrentList_Obj.Lista_DView.Sort = "na_mjesto"
                    sortText = str_SortBy_MJESTO
                Case Else
                    Exit Sub
            End Select
            ' Example: index 2 sorts on tv_ime, and the label reads str_REDOSLIJED, a space, then
            ' str_SortBy_TVRTKA. The description is also stored on the list object.
            Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & sortText
            lbl_sortBy.Text = Var_CurrentList_Obj.SortBy_Description
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943004" & vbNewLine & ex.ToString)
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
            ' PC mode is decided from the licence's program type. Every button in the list below
            ' is hidden in PC mode and shown otherwise.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_Redoslijed, UltraButton_Upis, UltraButton_Izmjena, UltraButton_Brisi, UltraButton_PregledPodataka,
                                                                  UltraButton_Cancel, UltraButton_Keyboard, UltraButton_page_up, UltraButton_up,
                                                                  UltraButton_down, UltraButton_page_down}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                btn.Visible = Not isPC
            Next
            ' U PC načinu rada nema gumba: grid zauzima cijeli prostor, a rade F tipke.
            If isPC Then
                PanelMain2.Dock = DockStyle.Fill
                UltraGrid_Main.Dock = DockStyle.Fill
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False
            End If
            ' The F-key hint labels do the opposite of the buttons. They are shown only in PC
            ' mode, where keys are the only way to reach the options.
            lab_F_options_1.Visible = isPC
            lab_F_options_2.Visible = isPC
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down, UltraButton_Keyboard}
            ' Splits the panel height evenly among five stacked buttons after subtracting the four
            ' gaps. Example with height 503 and a gap of 5: (503 - 20) / 5 = 96.6, which CInt
            ' rounds to 97, giving tops 0, 102, 204, 306 and 408.
            Dim height As Integer = CInt((Panel_Buttons_UpDown.Height - (buttons.Length - 1) * var_RazmakIzmedjuBotuna) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Location = New Point(buttons(i).Location.X, i * (height + var_RazmakIzmedjuBotuna))
                buttons(i).Height = height
            Next
            ' The last button, the keyboard one, is sized to reach exactly the panel's bottom, so
            ' rounding leaves no gap or overflow. In the example above it gets 503 - 408 = 95.
            UltraButton_Keyboard.Height = Panel_Buttons_UpDown.Height - UltraButton_Keyboard.Location.Y
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {UltraButton_Redoslijed, UltraButton_Upis, UltraButton_Izmjena, UltraButton_Brisi,
                                                                  UltraButton_PregledPodataka, UltraButton_Cancel}
            ' Same even split, but across six buttons side by side. Example with width 600 and a
            ' gap of 4: (600 - 20) / 6 = 96.67, rounded to 97, giving left edges 0, 101, 202, 303,
            ' 404 and 505.
            Dim width As Integer = CInt((Panel_Bottom_Buttons.Width - (buttons.Length - 1) * var_RazmakIzmedjuBotuna) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Location = New Point(i * (width + var_RazmakIzmedjuBotuna), buttons(i).Location.Y)
                buttons(i).Width = width
            Next
            ' Cancel, the last button, takes whatever width remains: 600 - 505 = 95 in that
            ' example.
            UltraButton_Cancel.Width = Panel_Bottom_Buttons.Width - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Search_Resize(sender As Object, e As EventArgs) Handles panel_pretraga.Resize
        Try
            ' Each label gets half the panel width less 10 pixels, and the search text starts 5
            ' pixels past the midpoint. Example: a width of 400 gives two 190-pixel labels at x 5
            ' and x 205.
            lbl_stat_2.Width = CInt(panel_pretraga.Width / 2 - 10)
            lbl_search.Width = CInt(panel_pretraga.Width / 2 - 10)
            lbl_stat_2.Location = New Point(5, 0)
            lbl_search.Location = New Point(CInt(panel_pretraga.Width / 2 + 5), 0)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            ' Passes the clicked button's Name, rather than the button itself, to the shared grid
            ' navigation helper.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Redoslijed.Click, UltraButton_Upis.Click, UltraButton_Izmjena.Click,
                                                                              UltraButton_Brisi.Click, UltraButton_PregledPodataka.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch is by the designer Name string. If one of these buttons is renamed, no Case
            ' matches and its click does nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Redoslijed" : StartOption_NARUCITELJI_REDOSLIJED()
                Case "UltraButton_Upis" : StartOption_NARUCITELJI_UPIS()
                Case "UltraButton_Izmjena" : StartOption_NARUCITELJI_IZMJENA()
                Case "UltraButton_Brisi" : StartOption_NARUCITELJI_BRISI()
                Case "UltraButton_PregledPodataka" : StartOption_NARUCITELJI_PREGLED_PODATAKA()
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' Opens the touch keyboard empty, with 20 in the slot that the item forms fill with a
            ' text box's MaxLength.
            memFrm_Touch_Keyboard_FULL.SetData("", 20, str_Admin_ListBig_KeyboardMsg)
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                ' In advanced search the keyboard result replaces the whole search text rather
                ' than appending to it. An empty result therefore resets the pattern to LIKE '%%'.
                If varConfig_ADVANCED_SEARCH Then
                    lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                ElseIf memFrm_Touch_Keyboard_FULL.keyboard_string <> "" Then
                    mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "na_ime", memFrm_Touch_Keyboard_FULL.keyboard_string.Substring(0, 1))
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            If varConfig_ADVANCED_SEARCH = True Then
                ' Control characters such as Backspace are skipped here. Backspace is handled in
                ' UltraGrid_Main_KeyUp, which trims the last character instead.
                If Char.IsControl(e.KeyChar) = False Then
                    lbl_search.Text = lbl_search.Text & e.KeyChar.ToString
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                End If
            Else
                ' Without advanced search, each key press, control characters included, goes
                ' straight to the first-letter jump on the name column.
                mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "na_ime", e.KeyChar)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyUp(sender As Object, e As KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try
            ' The non-empty check guards the Substring below, which would get a length of -1 on an
            ' empty string.
            If varConfig_ADVANCED_SEARCH = True And e.KeyCode = Keys.Back And lbl_search.Text <> "" Then
                lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Grid_START_SEARCH_ADVANCED_MAIN(ByVal search_text As String)
        Try
            ' The search text is stored on the shared list object as well as applied to the view.
            Var_CurrentList_Obj.Filter_Search_Text = search_text
            ' Builds a LIKE pattern that matches the text anywhere in na_ime. Quotes are doubled,
            ' and [, * and % are put in brackets so the DataView filter treats them as literal
            ' characters. Example: O'Ne%l becomes na_ime LIKE'%O''Ne[%]l%'.
            Var_CurrentList_Obj.Lista_DView.RowFilter = "na_ime LIKE'%" & Replace(Replace(Replace(Replace(search_text, "'", "''"), "[", "[[]"), "*", "[*]"), "%", "[%]") & "%'"
            ' The count is refreshed because the filter changes how many rows the grid holds.
            DisplayGridHeaderText()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub DisplayGridHeaderText()
        ' Counts the grid's rows, which follow the view's RowFilter, so the caption shows how many
        ' persons currently pass the search.
        UltraGrid_Main.Text = "Broj naručitelja u listi:" & " " & UltraGrid_Main.Rows.Count
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps selection in step with activation, so the highlighted row is the one that the
            ' F6, F8 and Enter actions read through ActiveRow.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is first hidden and made non-editable, so only the six configured below
            ' appear. Columns such as na_id_pk stay bound but hidden, and Get_Osoba_From_Row still
            ' reads them.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Each call gives a column key, its header text and width, two alignments, and an
            ' index that runs 0 to 5 across the six visible columns. Name and company are
            ' left-aligned; the rest are right-aligned.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "na_ime", str_GridHeader_IME_OSOBE, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_ime", str_GridHeader_TVRTKA, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "na_oib", str_GridHeader_OIB, "", 110, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "na_kucna_adresa", str_GridHeader_ADRESA, "", 150, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "na_mjesto", str_GridHeader_MJESTO, "", 120, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "na_mob", str_GridHeader_MOB, "", 100, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            ' Shows the initial count once the layout is in place.
            DisplayGridHeaderText()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The fifteen columns copied back into the grid row after an edit. na_id_pk is left out, so an
    ''' edit never changes the row's key.
    ''' </summary>
    Private Shared ReadOnly Kolone() As String = {"na_ime", "na_oib", "na_tvrtka_fk", "tv_ime", "na_djelatno_mjesto", "na_tel", "na_tel_u_tvrtci", "na_mob",
                                                  "na_kucna_adresa", "na_adresa_broj", "na_mjesto", "na_mjesto_postanski_broj", "na_state", "na_porezni_broj", "na_biljeska"}

    ''' <summary>
    ''' Rebuilds a person object from a grid row, hidden columns included, running each cell through
    ''' the shared DB-to-app converters. The edit and read-only view dialogs both take this object
    ''' as their input.
    ''' </summary>
    Private Function Get_Osoba_From_Row(ByVal in_Row As UltraGridRow) As cls_osn_OSOBA_Item
        Dim obj As New cls_osn_OSOBA_Item
        obj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row.Cells("na_id_pk").Value)
        obj.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_ime").Value)
        obj.OIB = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_oib").Value)
        obj.Tvrtka_ID = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row.Cells("na_tvrtka_fk").Value)
        obj.Tvrtka_Naziv = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_ime").Value)
        obj.DjelatnoMjesto = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_djelatno_mjesto").Value)
        obj.Tel_privatni = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_tel").Value)
        obj.Tel_poslovni = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_tel_u_tvrtci").Value)
        obj.Mobitel = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_mob").Value)
        obj.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_kucna_adresa").Value)
        obj.Adresa_broj = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_adresa_broj").Value)
        obj.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_mjesto").Value)
        obj.PostanskiBroj = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_mjesto_postanski_broj").Value)
        obj.Drzava = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_state").Value)
        obj.PorezniBroj = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_porezni_broj").Value)
        obj.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("na_biljeska").Value)
        Return obj
    End Function

    ''' <summary>
    ''' Writes all sixteen fields, key included, into a row. The parameter is Object so the same
    ''' code can fill both the DataRowView from AddNew and the scratch DataRow in the edit path;
    ''' both are indexed by column name through late binding.
    ''' </summary>
    Private Sub Set_Row_Values(ByVal in_Row As Object, ByVal obj As cls_osn_OSOBA_Item)
        in_Row("na_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(obj.ID)
        in_Row("na_ime") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Naziv)
        in_Row("na_oib") = mod_convert_data_APP_To_DB_Get_TEXT(obj.OIB)
        in_Row("na_tvrtka_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(obj.Tvrtka_ID)
        in_Row("tv_ime") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Tvrtka_Naziv)
        in_Row("na_djelatno_mjesto") = mod_convert_data_APP_To_DB_Get_TEXT(obj.DjelatnoMjesto)
        in_Row("na_tel") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Tel_privatni)
        in_Row("na_tel_u_tvrtci") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Tel_poslovni)
        in_Row("na_mob") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Mobitel)
        in_Row("na_kucna_adresa") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Adresa)
        in_Row("na_adresa_broj") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Adresa_broj)
        in_Row("na_mjesto") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Mjesto)
        in_Row("na_mjesto_postanski_broj") = mod_convert_data_APP_To_DB_Get_TEXT(obj.PostanskiBroj)
        in_Row("na_state") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Drzava)
        in_Row("na_porezni_broj") = mod_convert_data_APP_To_DB_Get_TEXT(obj.PorezniBroj)
        in_Row("na_biljeska") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Zabiljeska)
    End Sub

    Public Sub StartOption_NARUCITELJI_REDOSLIJED()
        Try
            Dim formSelect As New frm_Pub_LIST_SELECT_SORTBY
            formSelect.SetData(CreateSortByList_Narucitelji)
            formSelect.ShowDialog()
            If formSelect.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The chosen row's SortIndex (1 to 3, from CreateSortByList_Narucitelji) is stored
                ' before the sort is applied. If the picker is cancelled, nothing changes.
                Var_CurrentList_Obj.SortBy_Index = formSelect.sel_SortByRow.Cells("SortIndex").Value
                Apply_GridListSort()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_NARUCITELJI_UPIS()
        Try
            Dim formItem As New frm_Osnovno_NARUCITELJI_Item
            ' Nothing combined with VIEW_NEW opens a blank entry form.
            formItem.DisplayData(Nothing, Enum_DialogMode.VIEW_NEW)
            formItem.ShowDialog()
            If formItem.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The new row is added only to the in-memory view. It is filled from the object
                ' the item form returns, so its ID is whatever that form produced.
                Dim newRow As DataRowView = Var_CurrentList_Obj.Lista_DView.AddNew
                Set_Row_Values(newRow, formItem.Var_CurrentNarucitelj)
                ' EndEdit commits the pending row to the underlying table. Before this call the
                ' row is not part of the list, and the select by ID below could not find it.
                newRow.EndEdit()
                ' The row is located by ID rather than by position, because the view's sort may
                ' place it anywhere.
                mod_ultra_grid_SelectRow(UltraGrid_Main, "na_id_pk", formItem.Var_CurrentNarucitelj.ID)
                DisplayGridHeaderText()
            End If
        Catch ex As Exception
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943018" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_NARUCITELJI_IZMJENA()
        Try
            ' Edit, view and delete all do nothing when no row is active.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As UltraGridRow = UltraGrid_Main.ActiveRow
            Dim formItem As New frm_Osnovno_NARUCITELJI_Item
            formItem.DisplayData(Get_Osoba_From_Row(activeRow), Enum_DialogMode.VIEW_EDIT)
            formItem.ShowDialog()
            If formItem.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim obj As cls_osn_OSOBA_Item = formItem.Var_CurrentNarucitelj
                ' A new row from the list's table, never added to it, serves only as a buffer. It
                ' lets the edit pass through the same app-to-DB converters as an insert; its
                ' values are then copied cell by cell into the existing grid row.
                Dim tmpRow As DataRow = Var_CurrentList_Obj.Lista_DTable.NewRow
                Set_Row_Values(tmpRow, obj)
                For Each kolona As String In Kolone
                    activeRow.Cells(kolona).Value = tmpRow(kolona)
                Next
                ' UpdateData pushes the edited cells into the bound data source.
                UltraGrid_Main.UpdateData()
                ' The row is reselected by ID and scrolled into view, because a changed name,
                ' company or place can move it under the current sort.
                mod_ultra_grid_SelectRow(UltraGrid_Main, "na_id_pk", obj.ID)
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(activeRow)
            End If
        Catch ex As Exception
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_NARUCITELJI_PREGLED_PODATAKA()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim formItem As New frm_Osnovno_NARUCITELJI_Item
            ' Same row mapping as the edit path, but in read-only mode and with nothing read back
            ' afterwards.
            formItem.DisplayData(Get_Osoba_From_Row(UltraGrid_Main.ActiveRow), Enum_DialogMode.VIEW_READONLY)
            formItem.ShowDialog()
        Catch ex As Exception
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_NARUCITELJI_BRISI()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As UltraGridRow = UltraGrid_Main.ActiveRow
            ' The position is captured before deletion so the selection can move to whichever row
            ' takes its place.
            Dim nIndex As Integer = activeRow.Index
            Dim var_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(activeRow.Cells("na_id_pk").Value)
            Dim var_Naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("na_ime").Value)

            ' Osoba koju koriste računi ne briše se; prikazuje se što je koristi.
            Dim dsDeleteInfo As DataSet = var_DatabaseObject.DBase_DeleteInfo_NARUCITELJI(var_ID)
            ' Any row in the first returned table means the person is still in use. The details go
            ' to the error form, and nothing is deleted.
            If dsDeleteInfo.Tables(0).Rows.Count <> 0 Then
                Dim frmDeleteError As New frm_Osn_DELETE_Error
                frmDeleteError.DisplayData(var_Naziv, Enum_Form_Data_DeleteError.NARUCITELJI, dsDeleteInfo)
                frmDeleteError.ShowDialog()
                Exit Sub
            End If

            Dim msgAsk As New frm_Pub_MESSAGEBOX(str_Admin_ListBig_NARUCITELJI_AskDelete, Enum_MessageBox.MSG_QUESTION)
            msgAsk.ShowDialog()
            ' Any answer other than OK leaves both the database and the grid untouched.
            If msgAsk.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' The database delete runs first. If it throws, the catch below reports the error and
            ' the grid row is kept.
            var_DatabaseObject.DBase_Delete_NARUCITELJI(var_ID)
            ' False stops the grid from showing its own confirmation, since the user has already
            ' been asked above.
            activeRow.Delete(False)
            ' Selecting by the saved index brings the row that moved up into that position into
            ' focus.
            mod_ultra_grid_SelectRow(UltraGrid_Main, nIndex)
            DisplayGridHeaderText()
        Catch ex As Exception
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961943021" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
