Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Lista tvrtki (kupaca) kao lista dobavljača: F2 redoslijed, F5 upis, F6 izmjena, F7 tisak (POS, A4,
''' PDF, Excel, e-mail), F8 brisanje (tvrtka s računima ili osobama se ne briše), ENTER pregled, slovo
''' traži po nazivu. SetData mora biti pozvan prije prikaza.
''' </summary>
Public Class frm_Osnovno_TVRTKE_List

    ''' <summary>
    ''' Holds the list object whose Lista_DView feeds the grid and whose SortBy_Index,
    ''' SortBy_Description and Filter_Search_Text this form updates. It is also what the print and
    ''' export paths receive. It stays Nothing until SetData runs, so sorting, searching, adding and
    ''' printing before then throw, and the exception is only caught and logged.
    ''' </summary>
    Public Var_CurrentList_Obj As cls_osn_TVRTKA_List

    ''' <summary>
    ''' Styling runs before the captions are set, and the search label starts empty. This matters
    ''' because typed characters are appended to it and backspace trims it. With advanced search
    ''' off, both search labels are hidden, and typing then only jumps to a row by the first letter
    ''' of its name.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            lbl_search.Text = ""
            If varConfig_ADVANCED_SEARCH = False Then
                lbl_stat_2.Visible = False
                lbl_search.Visible = False
            End If
            ' The fixed border is used only when the toolbar setting is on; otherwise the form is
            ' borderless.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_TVRTKE_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' The touch buttons call the same StartOption methods as these keys, so keyboard and
            ' touch behave the same. F10 and F11 open the shared calculator and calendar forms as
            ' modal dialogs.
            Select Case e.KeyCode
                Case Keys.F2
                    StartOption_TVRTKE_REDOSLIJED()
                Case Keys.F5
                    StartOption_TVRTKE_UPIS()
                Case Keys.F6
                    StartOption_TVRTKE_IZMJENA()
                Case Keys.F7
                    StartOption_TVRTKE_TISAK()
                Case Keys.F8
                    StartOption_TVRTKE_BRISI()
                Case Keys.Enter
                    StartOption_TVRTKE_PREGLED_PODATAKA()
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                ' Escape closes the modal form with OK, while the Cancel button closes it with
                ' Cancel, so a caller that checks DialogResult sees these two ways of leaving
                ' differently.
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.OK
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The data source is bound first, then the sort is reset to index 1 (by name), so every call
    ''' starts sorted by name whatever the list object held before. Apply_GridListSort reads
    ''' Var_CurrentList_Obj, so the assignment must come first.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_osn_TVRTKA_List)
        Try
            Var_CurrentList_Obj = InObj
            UltraGrid_Main.DataSource = Var_CurrentList_Obj.Lista_DView
            Var_CurrentList_Obj.SortBy_Index = 1
            Apply_GridListSort()
        Catch ex As Exception
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            lbl_stat_2.Text = str_PT_PRETRAGA
            Me.Text = str_CAP_TVRTKE
            lbl_main.Text = str_CAP_TVRTKE
            lab_F_options_1.Text = str_Admin_ListBig_Foption1_DOBAVLJACI
            lab_F_options_2.Text = str_Admin_ListBig_Foption2_DOBAVLJACI
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Upis.Text = str_Btn_UNOS
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Brisi.Text = str_Btn_BRISI
            UltraButton_Tisak.Text = str_Btn_ISPIS
            UltraButton_PregledPodataka.Text = str_Btn_DETALJNI_PRIKAZ
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the rows offered by the sort-selection dialog. The SortIndex values 1–3 must match
    ''' the cases in Apply_GridListSort, because the chosen row's SortIndex is stored directly as
    ''' SortBy_Index.
    ''' </summary>
    Public Function CreateSortByList_Tvrtke() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        tbl.Columns.Add("SortByName", Type.GetType("System.String"))
        tbl.Rows.Add(1, str_SortBy_NAZIV)
        tbl.Rows.Add(2, str_SortBy_ADRESA)
        tbl.Rows.Add(3, str_SortBy_MJESTO)
        Return tbl
    End Function

    ''' <summary>
    ''' Sets the DataView sort column for the current index, then builds the caption shown in
    ''' lbl_sortBy. For example, index 3 sorts by tv_mjesto and the label reads the REDOSLIJED text,
    ''' a space, then the MJESTO text.
    ''' </summary>
    Public Sub Apply_GridListSort()
        Try
            Dim sortText As String = ""
            Select Case Var_CurrentList_Obj.SortBy_Index
                Case 1
                    Var_CurrentList_Obj.Lista_DView.Sort = "tv_ime"
                    sortText = str_SortBy_NAZIV
                Case 2
                    Var_CurrentList_Obj.Lista_DView.Sort = "tv_adresa"
                    sortText = str_SortBy_ADRESA
                Case 3
                    Var_CurrentList_Obj.Lista_DView.Sort = "tv_mjesto"
                    sortText = str_SortBy_MJESTO
                ' An index outside 1–3 returns early, so the view's sort, the stored description
                ' and the label all keep their previous values.
                Case Else
                    Exit Sub
            End Select
            Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & sortText
            lbl_sortBy.Text = Var_CurrentList_Obj.SortBy_Description
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933004" & vbNewLine & ex.ToString)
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
            ' The program type decides the layout. In PC mode all twelve touch buttons are hidden
            ' and the F-key hint labels are shown. Otherwise the buttons are shown and the hints
            ' are hidden.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_Redoslijed, UltraButton_Upis, UltraButton_Izmjena, UltraButton_Brisi, UltraButton_PregledPodataka,
                                                                  UltraButton_Tisak, UltraButton_Cancel, UltraButton_Keyboard, UltraButton_page_up, UltraButton_up,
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
            lab_F_options_1.Visible = isPC
            lab_F_options_2.Visible = isPC
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the panel height evenly among five buttons with the gap between them. Example: height
    ''' 500 and gap 5 give (500 − 4·5)/5 = 96, so the buttons sit at y = 0, 101, 202, 303 and 404.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down, UltraButton_Keyboard}
            Dim height As Integer = CInt((Panel_Buttons_UpDown.Height - (buttons.Length - 1) * var_RazmakIzmedjuBotuna) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Location = New Point(buttons(i).Location.X, i * (height + var_RazmakIzmedjuBotuna))
                buttons(i).Height = height
            Next
            ' CInt rounding can leave the stack short of or past the panel edge, so the last
            ' button is stretched or shrunk to end exactly at the bottom. Example: height 503 and
            ' gap 5 give 96.6, which rounds to 97. The keyboard button then starts at 408 and gets
            ' 503 − 408 = 95.
            UltraButton_Keyboard.Height = Panel_Buttons_UpDown.Height - UltraButton_Keyboard.Location.Y
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {UltraButton_Redoslijed, UltraButton_Upis, UltraButton_Izmjena, UltraButton_Brisi,
                                                                  UltraButton_PregledPodataka, UltraButton_Tisak, UltraButton_Cancel}
            ' The same even split, done horizontally over seven buttons. Example: width 700 and
            ' gap 5 give (700 − 30)/7 ≈ 95.7, which rounds to 96, placing the buttons at x = 0,
            ' 101, … 606.
            Dim width As Integer = CInt((Panel_Bottom_Buttons.Width - (buttons.Length - 1) * var_RazmakIzmedjuBotuna) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Location = New Point(i * (width + var_RazmakIzmedjuBotuna), buttons(i).Location.Y)
                buttons(i).Width = width
            Next
            ' The Cancel button takes whatever width is left so the row ends at the panel edge. In
            ' the example above that is 700 − 606 = 94.
            UltraButton_Cancel.Width = Panel_Bottom_Buttons.Width - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Search_Resize(sender As Object, e As EventArgs) Handles panel_pretraga.Resize
        Try
            ' The two labels split the panel in half with margins. Example: width 400 gives each
            ' label 190, with the caption at x = 5 and the search text at x = 205, so it ends at
            ' 395.
            lbl_stat_2.Width = CInt(panel_pretraga.Width / 2 - 10)
            lbl_search.Width = CInt(panel_pretraga.Width / 2 - 10)
            lbl_stat_2.Location = New Point(5, 0)
            lbl_search.Location = New Point(CInt(panel_pretraga.Width / 2 + 5), 0)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            ' The helper is given the button's Name rather than the button itself, so renaming one
            ' of these controls changes what it receives.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Redoslijed.Click, UltraButton_Upis.Click, UltraButton_Izmjena.Click,
                                                                              UltraButton_Brisi.Click, UltraButton_PregledPodataka.Click, UltraButton_Tisak.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch is by control Name string and there is no Case Else. A renamed button
            ' therefore does nothing when clicked.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Redoslijed" : StartOption_TVRTKE_REDOSLIJED()
                Case "UltraButton_Upis" : StartOption_TVRTKE_UPIS()
                Case "UltraButton_Izmjena" : StartOption_TVRTKE_IZMJENA()
                Case "UltraButton_Brisi" : StartOption_TVRTKE_BRISI()
                Case "UltraButton_PregledPodataka" : StartOption_TVRTKE_PREGLED_PODATAKA()
                Case "UltraButton_Tisak" : StartOption_TVRTKE_TISAK()
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' The on-screen keyboard opens empty.
            memFrm_Touch_Keyboard_FULL.SetData("", 20, str_Admin_ListBig_KeyboardMsg)
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                ' In advanced mode the keyboard result replaces the search text instead of
                ' appending to it, and the filter is reapplied. An empty result therefore resets
                ' the filter to match every row.
                If varConfig_ADVANCED_SEARCH Then
                    lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                ElseIf memFrm_Touch_Keyboard_FULL.keyboard_string <> "" Then
                    mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "tv_ime", memFrm_Touch_Keyboard_FULL.keyboard_string.Substring(0, 1))
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            If varConfig_ADVANCED_SEARCH = True Then
                ' Control characters such as backspace are not appended here. Backspace is handled
                ' in KeyUp instead.
                If Char.IsControl(e.KeyChar) = False Then
                    lbl_search.Text = lbl_search.Text & e.KeyChar.ToString
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                End If
            Else
                mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "tv_ime", e.KeyChar)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyUp(sender As Object, e As KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try
            ' Removes the last search character on backspace. The empty-text check prevents
            ' Substring(0, −1); for example, "abc" becomes "ab" and the filter is reapplied.
            If varConfig_ADVANCED_SEARCH = True And e.KeyCode = Keys.Back And lbl_search.Text <> "" Then
                lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the view to rows whose name or OIB contains the text anywhere, and stores the text
    ''' on the list object. The header count is refreshed afterwards because filtering changes the
    ''' grid's row count.
    ''' </summary>
    Public Sub Grid_START_SEARCH_ADVANCED_MAIN(ByVal search_text As String)
        Try
            Var_CurrentList_Obj.Filter_Search_Text = search_text
            ' The text is escaped for DataView LIKE syntax. Quotes are doubled, and the wildcard
            ' characters [, * and % are each wrapped in brackets. "[" is handled before "*" and
            ' "%", so the brackets added for those are not escaped again. Example: "a*b" becomes
            ' tv_ime LIKE'%a[*]b%' OR tv_oib LIKE'%a[*]b%'. Empty text gives '%%', which matches
            ' any row with a non-null name or OIB.
            Var_CurrentList_Obj.Lista_DView.RowFilter = "tv_ime LIKE'%" & Replace(Replace(Replace(Replace(search_text, "'", "''"), "[", "[[]"), "*", "[*]"), "%", "[%]") & "%' OR tv_oib LIKE'%" & Replace(Replace(Replace(Replace(search_text, "'", "''"), "[", "[[]"), "*", "[*]"), "%", "[%]") & "%'"
            DisplayGridHeaderText()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub DisplayGridHeaderText()
        ' Counts the grid's rows, which follow the DataView filter, so the header shows how many
        ' companies are currently visible rather than the table total.
        UltraGrid_Main.Text = "Broj tvrtki u listi:" & " " & UltraGrid_Main.Rows.Count
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selection is made to follow the active row, so moving with the arrow or navigation
            ' buttons also highlights the row.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' The helper runs first for every column. Then only the six columns below get a
            ' header, width, alignment and order index 0–5.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_ime", str_GridHeader_NAZIV_TVRTKE, "", 240, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_oib", str_GridHeader_OIB, "", 120, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_adresa", str_GridHeader_ADRESA, "", 160, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_mjesto", str_GridHeader_MJESTO, "", 130, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_tel", str_GridHeader_TEL, "", 100, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_email", str_GridHeader_EMAIL, "", 150, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            DisplayGridHeaderText()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every company field from a grid row into a new item for the detail form. Each named
    ''' column must exist in the data source, or reading its cell throws.
    ''' </summary>
    Private Function Get_Tvrtka_From_Row(ByVal in_Row As UltraGridRow) As cls_osn_TVRTKA_Item
        Dim obj As New cls_osn_TVRTKA_Item
        obj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row.Cells("tv_id_pk").Value)
        obj.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_ime").Value)
        obj.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_adresa").Value)
        obj.Adresa_Broj = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_adresa_broj").Value)
        obj.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_mjesto").Value)
        obj.Mjesto_PostanskiBroj = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_mjesto_postanski_broj").Value)
        obj.Drzava = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_state").Value)
        obj.Sifra = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_sifra").Value)
        obj.MB = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_maticni_broj").Value)
        obj.OIB = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_oib").Value)
        obj.IBAN = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_iban").Value)
        obj.PorezniBroj = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_porezni_broj").Value)
        obj.Tel = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_tel").Value)
        obj.EMail = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_email").Value)
        obj.KontaktOsoba = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_kontakt_osoba").Value)
        obj.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("tv_note").Value)
        obj.BrDanaOdgode = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row.Cells("tv_odgoda_placanja").Value)
        obj.StopLista = mod_convert_data_DB_To_APP_Get_BOOLEAN(in_Row.Cells("tv_stop_tvrtka").Value)
        Return obj
    End Function

    ''' <summary>
    ''' The row is typed Object so one routine can fill both the DataRowView from AddNew (when
    ''' adding) and a detached DataRow (when editing). Both are indexed by column name through late
    ''' binding.
    ''' </summary>
    Private Sub Set_Row_Values(ByVal in_Row As Object, ByVal obj As cls_osn_TVRTKA_Item)
        in_Row("tv_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(obj.ID)
        in_Row("tv_ime") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Naziv)
        in_Row("tv_adresa") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Adresa)
        in_Row("tv_adresa_broj") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Adresa_Broj)
        in_Row("tv_mjesto") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Mjesto)
        in_Row("tv_mjesto_postanski_broj") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Mjesto_PostanskiBroj)
        in_Row("tv_state") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Drzava)
        in_Row("tv_sifra") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Sifra)
        in_Row("tv_maticni_broj") = mod_convert_data_APP_To_DB_Get_TEXT(obj.MB)
        in_Row("tv_oib") = mod_convert_data_APP_To_DB_Get_TEXT(obj.OIB)
        in_Row("tv_iban") = mod_convert_data_APP_To_DB_Get_TEXT(obj.IBAN)
        in_Row("tv_porezni_broj") = mod_convert_data_APP_To_DB_Get_TEXT(obj.PorezniBroj)
        in_Row("tv_tel") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Tel)
        in_Row("tv_email") = mod_convert_data_APP_To_DB_Get_TEXT(obj.EMail)
        in_Row("tv_kontakt_osoba") = mod_convert_data_APP_To_DB_Get_TEXT(obj.KontaktOsoba)
        in_Row("tv_note") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Zabiljeska)
        in_Row("tv_odgoda_placanja") = obj.BrDanaOdgode
        in_Row("tv_stop_tvrtka") = obj.StopLista
    End Sub

    Public Sub StartOption_TVRTKE_REDOSLIJED()
        Try
            Dim formSelect As New frm_Pub_LIST_SELECT_SORTBY
            formSelect.SetData(CreateSortByList_Tvrtke)
            formSelect.ShowDialog()
            If formSelect.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The SortIndex cell of the chosen row from CreateSortByList_Tvrtke becomes the
                ' new sort index, and the sort is applied immediately.
                Var_CurrentList_Obj.SortBy_Index = formSelect.sel_SortByRow.Cells("SortIndex").Value
                Apply_GridListSort()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_TVRTKE_UPIS()
        Try
            Dim formItem As New frm_Osnovno_TVRTKE_Item
            ' No item is passed because the dialog starts empty in VIEW_NEW mode. The new company
            ' is read back from VarCurrentCompany only when the dialog returns OK.
            formItem.DisplayData(Nothing, Enum_DialogMode.VIEW_NEW)
            formItem.ShowDialog()
            If formItem.DialogResult = Windows.Forms.DialogResult.OK Then
                ' AddNew creates a pending row in the view, and EndEdit commits it to the
                ' underlying table. Only then does the grid show it, so it can be selected by its
                ' tv_id_pk.
                Dim newRow As DataRowView = Var_CurrentList_Obj.Lista_DView.AddNew
                Set_Row_Values(newRow, formItem.VarCurrentCompany)
                newRow.EndEdit()
                ' Selecting by ID relies on the item form having set VarCurrentCompany.ID. The
                ' row's position depends on the current sort, so an index cannot be used here.
                mod_ultra_grid_SelectRow(UltraGrid_Main, "tv_id_pk", formItem.VarCurrentCompany.ID)
                DisplayGridHeaderText()
            End If
        Catch ex As Exception
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933018" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_TVRTKE_IZMJENA()
        Try
            ' The method does nothing when no row is active, so F6 on an empty or filtered-out
            ' list is ignored.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As UltraGridRow = UltraGrid_Main.ActiveRow
            Dim formItem As New frm_Osnovno_TVRTKE_Item
            formItem.DisplayData(Get_Tvrtka_From_Row(activeRow), Enum_DialogMode.VIEW_EDIT)
            formItem.ShowDialog()
            If formItem.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim obj As cls_osn_TVRTKA_Item = formItem.VarCurrentCompany
                ' NewRow creates a detached row that is never added to the table. It is used only
                ' so Set_Row_Values can apply the same conversions as on insert. The converted
                ' values are then copied into the active grid row.
                Dim tmpRow As DataRow = Var_CurrentList_Obj.Lista_DTable.NewRow
                Set_Row_Values(tmpRow, obj)
                ' tv_id_pk is left out of this list, so the edited row keeps its original key.
                For Each kolona As String In {"tv_ime", "tv_adresa", "tv_adresa_broj", "tv_mjesto", "tv_mjesto_postanski_broj", "tv_state", "tv_sifra",
                                              "tv_maticni_broj", "tv_oib", "tv_iban", "tv_porezni_broj", "tv_tel", "tv_email", "tv_kontakt_osoba", "tv_note",
                                              "tv_odgoda_placanja", "tv_stop_tvrtka"}
                    activeRow.Cells(kolona).Value = tmpRow(kolona)
                Next
                ' Commits the cell edits to the data source. If the sort column changed (for
                ' example, a renamed company under the name sort), the row can move, so it is
                ' reselected by ID and scrolled into view.
                UltraGrid_Main.UpdateData()
                mod_ultra_grid_SelectRow(UltraGrid_Main, "tv_id_pk", obj.ID)
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(activeRow)
            End If
        Catch ex As Exception
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_TVRTKE_PREGLED_PODATAKA()
        Try
            ' Read-only view of the active row. Nothing is written back after the dialog closes.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim formItem As New frm_Osnovno_TVRTKE_Item
            formItem.DisplayData(Get_Tvrtka_From_Row(UltraGrid_Main.ActiveRow), Enum_DialogMode.VIEW_READONLY)
            formItem.ShowDialog()
        Catch ex As Exception
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_TVRTKE_BRISI()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As UltraGridRow = UltraGrid_Main.ActiveRow
            ' The position is captured before deletion so selection can fall back to the same
            ' index afterwards.
            Dim nIndex As Integer = activeRow.Index
            Dim var_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(activeRow.Cells("tv_id_pk").Value)
            Dim var_Naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("tv_ime").Value)

            ' Tvrtka koju koriste računi ili osobe ne briše se; prikazuje se što je koristi.
            Dim dsDeleteInfo As DataSet = var_DatabaseObject.DBase_DeleteInfo_TVRTKE(var_ID)
            ' Any row in the first table means the company is still referenced. The dialog lists
            ' those uses from the dataset, and the method returns before asking for confirmation.
            If dsDeleteInfo.Tables(0).Rows.Count <> 0 Then
                Dim frmDeleteError As New frm_Osn_DELETE_Error
                frmDeleteError.DisplayData(var_Naziv, Enum_Form_Data_DeleteError.TVRTKE, dsDeleteInfo)
                frmDeleteError.ShowDialog()
                Exit Sub
            End If

            Dim msgAsk As New frm_Pub_MESSAGEBOX(str_frm_SelListMediumEdit_AskDelete, Enum_MessageBox.MSG_QUESTION)
            msgAsk.ShowDialog()
            ' Any answer other than OK cancels without touching the database or the grid.
            If msgAsk.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' The database delete runs before the grid row is removed. If it throws, the catch
            ' shows the error and the row stays in the list. Delete(False) removes the row without
            ' the grid's own confirmation prompt, since the user has already confirmed.
            var_DatabaseObject.DBase_Delete_TVRTKE(var_ID)
            activeRow.Delete(False)
            mod_ultra_grid_SelectRow(UltraGrid_Main, nIndex)
            DisplayGridHeaderText()
        Catch ex As Exception
            Dim msgBox = New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_TVRTKE_TISAK()
        Try
            Dim formPrint As New frm_Pub_PRINT_SELECT
            formPrint.ShowDialog()
            ' Refresh and DoEvents repaint the form after the selection dialog closes and before a
            ' possibly long print or export starts.
            Me.Refresh()
            Application.DoEvents()
            ' The export name is built from the two trimmed fiscal settings joined by "_", then a
            ' space and the list caption. Example: values "01" and "2" give "01_2 " followed by
            ' the TVRTKE caption.
            Dim _FileInfo As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_CAP_TVRTKE
            ' Indexes 1–5 select POS print, A4 preview, PDF, Excel and e-mail. Any other value,
            ' such as from a dialog closed without a choice, does nothing.
            Select Case formPrint.v_Selected_Index
                Case 1
                    Dim formPOSPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, -1)
                    formPOSPrint.SetPrintObjectAndIndex(Var_CurrentList_Obj, Enum_PrintIndex.PRINT_OSNOVNO_LISTA_TVRTKI)
                    formPOSPrint.ShowDialog()
                Case 2
                    Dim formA4 As New frm_Pub_PRINT_A4
                    formA4.StartPrint(Var_CurrentList_Obj, Enum_PrintIndex.PRINT_OSNOVNO_LISTA_TVRTKI)
                    formA4.ShowDialog()
                Case 3
                    mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_OSNOVNO_LISTA_TVRTKI, _FileInfo, Var_CurrentList_Obj)
                Case 4
                    ' Only the Excel export also receives the grid itself, in addition to the list
                    ' object.
                    mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_OSNOVNO_LISTA_TVRTKI, _FileInfo, Var_CurrentList_Obj, UltraGrid_Main)
                Case 5
                    mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_OSNOVNO_LISTA_TVRTKI, _FileInfo, Var_CurrentList_Obj)
            End Select
        Catch ex As Exception
            ' Unlike the other actions, a print error is shown with the raw exception message
            ' rather than the database error text.
            Dim msgBox = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2961933022" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
