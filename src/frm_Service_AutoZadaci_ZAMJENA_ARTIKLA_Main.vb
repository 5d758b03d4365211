''' <summary>
''' Potvrda zamjene artikla u skladisnim dokumentima: kolicine sa skladisne kartice trenutnog artikla i
''' vrste dokumenata u kojima se radi zamjena (var_Include_*). Prihvati vraca OK, izlaz Cancel.
''' </summary>
Public Class frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Main

    ''' <summary>
    ''' The object passed to SetData. The toggles write its var_Include_* flags, which the caller
    ''' reads after an OK result.
    ''' </summary>
    Private var_CurrentObj As cls_ser_ZAMJENA_ARTIKLA
    ''' <summary>
    ''' Four fixed rows, one per document type. The ID column links each row to its flag.
    ''' </summary>
    Private var_DTable As DataTable

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71208000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.Enter
                    StartOption_UKLJUCI_ISKLJUCI()
                Case Keys.F9
                    StartOption_PRIHVATI()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71208001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "ZAMJENA ARTIKLA"
            lbl_main.Text = "ZAMJENA ARTIKLA"
            lbl_description.Text = ""
            lbl_F_options_1.Text = "ENTER - uključi / isključi vrstu dokumenta     F9 - prihvati zamjenu"
            lbl_F_options_2.Text = "ESC - odustani"
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
            UltraButton_Prihvati.Text = mod_LANGUAGE.str_Btn_PRIHVATI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71208002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Prihvati)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            UltraButton_Izmjena.Visible = IsTouch
            UltraButton_Prihvati.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options_1.Visible = Not IsTouch
            lbl_F_options_2.Visible = Not IsTouch
            ' On PC the grid fills the form, because the buttons it would leave room for are
            ' hidden.
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71208003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71208004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Izmjena.Click, UltraButton_Prihvati.Click
        Try
            ' Dispatch relies on the designer names of the buttons; renaming a button means its
            ' case no longer matches.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena" : StartOption_UKLJUCI_ISKLJUCI()
                Case "UltraButton_Prihvati" : StartOption_PRIHVATI()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71208005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71208006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Dokument", mod_LANGUAGE.str_GridHeader_DOKUMENT, "", 250, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' Three decimals with digit grouping; for example, 1234.5 shows as 1,234.500 under an
            ' English culture.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Kolicina", mod_LANGUAGE.str_GridHeader_KOLICINA, "####,##0.000", 150, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            ' The Zamjena column shows the grid text for each include flag, filled by
            ' DisplayIncludeFlags.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Zamjena", "Zamjena", "", 100, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 2)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71208007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal inObj As cls_ser_ZAMJENA_ARTIKLA)
        Try
            var_CurrentObj = inObj
            ' SetData must run before the form is shown, since the description reads both articles
            ' from the object.
            lbl_description.Text = "Artikal " & var_CurrentObj.Obj_Artikal_CURRENT.sifra & " " & var_CurrentObj.Obj_Artikal_CURRENT.naziv & _
                                   " zamjenjuje se artiklom " & var_CurrentObj.Obj_Artikal_NEW.sifra & " " & var_CurrentObj.Obj_Artikal_NEW.naziv & _
                                   " u odabranim vrstama skladišnih dokumenata."
            ' The table is rebuilt on every call, so the quantities always come from the object
            ' passed last.
            var_DTable = New DataTable
            var_DTable.Columns.Add("ID", Type.GetType("System.Int32"))
            var_DTable.Columns.Add("Dokument", Type.GetType("System.String"))
            var_DTable.Columns.Add("Kolicina", Type.GetType("System.Double"))
            var_DTable.Columns.Add("Zamjena", Type.GetType("System.String"))
            ' IDs 1 to 4 must stay in this order. DisplayIncludeFlags addresses rows by index 0 to
            ' 3, which is ID minus 1.
            var_DTable.Rows.Add(1, "Primke", var_CurrentObj.var_kolicina_primke, "")
            var_DTable.Rows.Add(2, "Izdatnice", var_CurrentObj.var_kolicina_izdatnice, "")
            var_DTable.Rows.Add(3, "Zapisnici o promjeni cijena", var_CurrentObj.var_kolicina_ZPC, "")
            var_DTable.Rows.Add(4, "Inventure", var_CurrentObj.var_kolicina_inventure, "")
            ' The flags are written before binding, so the grid first appears with the current
            ' choices.
            DisplayIncludeFlags()
            UltraGrid_Main.DataSource = var_DTable.DefaultView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71208020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub DisplayIncludeFlags()
        ' Row index 0 is the Primke row (ID 1), and so on down to Inventure at index 3 (ID 4).
        var_DTable.Rows(0)("Zamjena") = mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(var_CurrentObj.var_Include_primke)
        var_DTable.Rows(1)("Zamjena") = mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(var_CurrentObj.var_Include_izdatnice)
        var_DTable.Rows(2)("Zamjena") = mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(var_CurrentObj.var_Include_ZPC)
        var_DTable.Rows(3)("Zamjena") = mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(var_CurrentObj.var_Include_inventure)
    End Sub

    Public Sub StartOption_UKLJUCI_ISKLJUCI()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' Reading the ID cell rather than the row position keeps the toggle correct however
            ' the grid orders its rows.
            Select Case mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ID").Value)
                ' Each ENTER or Izmjena press flips the flag; for example, pressing twice on
                ' Primke restores its original value.
                Case 1 : var_CurrentObj.var_Include_primke = Not var_CurrentObj.var_Include_primke
                Case 2 : var_CurrentObj.var_Include_izdatnice = Not var_CurrentObj.var_Include_izdatnice
                Case 3 : var_CurrentObj.var_Include_ZPC = Not var_CurrentObj.var_Include_ZPC
                Case 4 : var_CurrentObj.var_Include_inventure = Not var_CurrentObj.var_Include_inventure
            End Select
            ' All four cells are rewritten from the object, and the bound view shows the new text
            ' at once.
            DisplayIncludeFlags()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71208021" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRIHVATI()
        Try
            ' The form closes with OK only after this confirmation; declining leaves it open so
            ' choices can still be changed.
            Dim frmAsk As New frm_Pub_MESSAGEBOX("Zamijeniti artikal u odabranim skladišnim dokumentima?", Enum_MessageBox.MSG_QUESTION)
            frmAsk.ShowDialog()
            If frmAsk.DialogResult = Windows.Forms.DialogResult.OK Then Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71208022" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
