''' <summary>
''' Izgled touch grupa i artikala na blagajni (cnfg\touch_art.bps). Blagajna ga primjenjuje kod ponovnog
''' učitavanja touch ekrana.
''' </summary>
Public Class frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_Main

    ''' <summary>
    ''' Touch screen layout settings currently shown. DisplayCurrentConfig takes it from
    ''' mod_CONFIGURATION.varConfig_TOUCH_GRUPE_ARTIKLI, and it is replaced after a successful save.
    ''' </summary>
    Private CurrentObj As cls_settings_touch_grupe_artikli
    ''' <summary>
    ''' Holds the nine setting rows, keyed by ID. The rows mix integer, text and boolean values, and
    ''' each kind is read back with its own getter in GetNewConfigParams.
    ''' </summary>
    Private Settings_DTable As DataTable
    Private Settings_DView As DataView
    ''' <summary>
    ''' Set after any confirmed edit and never cleared. Closing the form then writes all nine
    ''' values, not only the edited ones.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    ''' <summary>
    ''' The constructor leaves the table empty. DisplayCurrentConfig must be called before the form
    ''' is shown, or the grid has no rows to edit.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Promjene potvrdene u redovima spremaju se kod zatvaranja, bez obzira na nacin izlaza.
    ''' </summary>
    Private Sub frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The save reads the grid, so it needs the grid's rows still in place. During
            ' FormClosing the form has not yet been disposed.
            If Flag_Is_Changed Then Call SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Escape does not skip saving. Any edit confirmed before it is still written by
                ' FormClosing.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                StartOption_IZMJENA()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111002" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "DISPLAY"

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "TOUCH GRUPE I ARTIKLI"
            lbl_main.Text = "TOUCH GRUPE I ARTIKLI"
            ' The window covers the look of touch group and article buttons on the till screen.
            lbl_description.Text = "Izgled gumba touch grupa i artikala na ekranu blagajne. Promjene se spremaju pri izlasku iz prozora."
            lbl_F_options.Text = "ENTER - izmjena odabrane postavke        ESC - izlaz"
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Puni tablicu postavki iz mod_CONFIGURATION.varConfig_TOUCH_GRUPE_ARTIKLI i veze je na grid.
    ''' </summary>
    Public Sub DisplayCurrentConfig()
        Try
            ' Reads the global as it is at call time.
            CurrentObj = mod_CONFIGURATION.varConfig_TOUCH_GRUPE_ARTIKLI
            FillSettingsValues(CurrentObj)
            Settings_DView = Settings_DTable.DefaultView
            ' Assigning the view raises InitializeLayout, which looks up the Settings_Name,
            ' Settings_Description and Settings_Value columns by key.
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_touch_grupe_artikli)
        Try
            'FORMAT Settings_DTable.rows.add(int_ID, int_TYPE, str_NAME, str_DESCRIPTION, str_VALUE)
            Settings_DTable.Rows.Add(32202, 2, "Veličina slova grupa", "Veličina slova gumba touch grupa (od 8 do 40).", inObj.varConfig_Touch_GRUPE_FONT_SIZE)
            ' Rows are added in display order, not ID order. For example, 32600 comes second,
            ' between 32202 and 32000, and the grid keeps this order because the view has no sort.
            Settings_DTable.Rows.Add(32600, 6, "Vrsta slova grupa", "Vrsta slova gumba touch grupa.", inObj.varConfig_Touch_GRUPE_FONT_NAME)
            ' Booleans are turned into grid values with mod_settings_Get_Value_ForGrid_BOOLEAN and
            ' read back with the BOOLEAN getter. These two calls must stay a matched pair for each
            ' boolean row.
            Settings_DTable.Rows.Add(32000, 4, "Boje grupa", "Gumbi touch grupa prikazuju se u boji grupe.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_Touch_GRUPE_USE_COLORS))
            ' Type 4 marks the boolean rows (32000 to 32004), and each of them is read back with
            ' the BOOLEAN getter.
            Settings_DTable.Rows.Add(32001, 4, "Ikone artikala", "Gumbi artikala prikazuju ikonu artikla.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_Touch_ARTIKLI_USE_DISPLAY_ICONS))
            Settings_DTable.Rows.Add(32002, 4, "Cijena artikla", "Gumbi artikala prikazuju cijenu.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_Touch_ARTIKLI_USE_DISPLAY_CIJENA))
            Settings_DTable.Rows.Add(32003, 4, "Automatska količina", "Dodir artikla odmah dodaje stavku s količinom 1.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_Touch_ARTIKLI_USE_AUTO_KOLICINA))
            ' Type 2 rows (32202, 32203, 32204) go in as the raw integer and come back through the
            ' INTEGER getter. For example, order value 3 is shown as 3 and stored back as 3 in
            ' varConfig_Touch_ARTIKLI_USE_REDOSLIJED.
            Settings_DTable.Rows.Add(32203, 2, "Redoslijed artikala", "Redoslijed gumba artikala (0 - 4).", inObj.varConfig_Touch_ARTIKLI_USE_REDOSLIJED)
            Settings_DTable.Rows.Add(32004, 4, "Veličina gumba artikla", "Gumbi artikala koriste veličinu zadanu na artiklu.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.varConfig_Touch_ARTIKLI_USE_SIZE_INDEX))
            ' The limits stated in the descriptions (8 to 40, 0 to 4, 0 to 2) are not checked
            ' anywhere in this form.
            Settings_DTable.Rows.Add(32204, 2, "Boje artikala", "0 - bez boja, 1 i 2 - boje artikala prema postavci.", inObj.varConfig_Touch_ARTIKLI_USE_COLORS_INDEX)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111005" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region "CONFIG"

    ''' <summary>
    ''' Novi objekt iz vrijednosti grida, svaka po ID-u svog reda.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_touch_grupe_artikli
        ' A new object is filled from the grid, so the global keeps its old settings until
        ' SaveNewConfigParams assigns the result.
        Dim OUT_Obj As New cls_settings_touch_grupe_artikli
        Try
            OUT_Obj.varConfig_Touch_GRUPE_FONT_SIZE = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 32202)
            ' The font name row has type 6, but it is read back as text, the same way as the name
            ' rows in the other settings forms.
            OUT_Obj.varConfig_Touch_GRUPE_FONT_NAME = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 32600)
            ' Each getter is called with the row ID, so a field and its row are linked only
            ' through this number. An ID here must match the one in FillSettingsValues.
            OUT_Obj.varConfig_Touch_GRUPE_USE_COLORS = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 32000)
            OUT_Obj.varConfig_Touch_ARTIKLI_USE_DISPLAY_ICONS = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 32001)
            OUT_Obj.varConfig_Touch_ARTIKLI_USE_DISPLAY_CIJENA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 32002)
            OUT_Obj.varConfig_Touch_ARTIKLI_USE_AUTO_KOLICINA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 32003)
            OUT_Obj.varConfig_Touch_ARTIKLI_USE_REDOSLIJED = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 32203)
            OUT_Obj.varConfig_Touch_ARTIKLI_USE_SIZE_INDEX = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 32004)
            OUT_Obj.varConfig_Touch_ARTIKLI_USE_COLORS_INDEX = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 32204)
            Return OUT_Obj
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111006" & vbCrLf & ex.ToString)
            ' If any getter throws, the remaining fields are never assigned, and the object
            ' returned keeps their initial values.
            Return OUT_Obj
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try
            Dim NewCfg As cls_settings_touch_grupe_artikli = GetNewConfigParams()
            ' The new object becomes the global before it is written to disk. The change is
            ' visible in memory even if the write fails.
            mod_CONFIGURATION.varConfig_TOUCH_GRUPE_ARTIKLI = NewCfg
            ' Persists to app_directory plus str_CONFIG_FILE_NAME_TouchGroupArtikliMain, joined
            ' with a backslash.
            mod_FILESYSTEM.modFile_SaveObject_Serialized(mod_CONFIGURATION.varConfig_TOUCH_GRUPE_ARTIKLI, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_TouchGroupArtikliMain)
            ' Updated only after the write has returned without an exception.
            CurrentObj = NewCfg
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111007" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            UltraButton_Izmjena.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options.Visible = Not IsTouch
            ' On PC the on-screen buttons are hidden, so the grid takes the whole form and
            ' keyboard hints replace the buttons.
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111008" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            Dim IN_Ultra_Button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' The pressed button's Name is the only input that tells the helper which of the four
            ' buttons was used.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, IN_Ultra_Button.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Izmjena.Click
        Try
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                ' Cancel behaves like Escape: it sets DialogResult and leaves saving to
                ' FormClosing.
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena" : StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uredivanje aktivnog reda (Enter ili gumb Izmjena); urednik bira mod_SETTINGS prema Settings_Type.
    ''' </summary>
    Public Sub StartOption_IZMJENA()
        Try
            ' Guards against an empty grid, where Enter or Izmjena would otherwise pass Nothing to
            ' the editor.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' The editor receives the row itself and signals a confirmed change by returning True.
            ' Only then is the form marked changed.
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                ' Without this commit, the last edited cell could still be pending in the grid
                ' when GetNewConfigParams reads it on close.
                UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111011" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "ULTRA GRID MAIN"

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Makes the active row also the selected row, so the highlight follows the arrow
            ' buttons. If ActiveRow is Nothing, the catch logs the error.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111012" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Applied to all columns first, so the specific header, width and alignment calls
            ' below override it for the three named columns.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            ' Multi-line cells with AutoFree sizing let descriptions wrap, with each row capped at
            ' six lines.
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", mod_LANGUAGE.str_GridHeader_NAZIV_POSTAVKE, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Description", mod_LANGUAGE.str_GridHeader_OPIS, "", 190, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", mod_LANGUAGE.str_GridHeader_VRIJEDNOST, "", 130, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellAppearance.FontData.SizeInPoints = 11
            ' Descriptions are 8 pt against 11 pt for names and values, which keeps the longer
            ' text compact.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellAppearance.FontData.SizeInPoints = 8
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellAppearance.FontData.SizeInPoints = 11
            ' Vertical centring is set on the layout override, so it applies to every cell of the
            ' grid.
            UltraGrid_Main.DisplayLayout.Override.CellAppearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71111013" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
