''' <summary>
''' Touch grupa najprodavanijih artikala (cnfg\topart.bps).
''' </summary>
Public Class frm_Service_Pod_Dod_TOP_LISTA_ARTIKALA

    ''' <summary>
    ''' Holds the object given to InitCurrentConfig until a save replaces it with the object read
    ''' from the grid.
    ''' </summary>
    Private CurrentObj As cls_settings_touch_grupe_top_lista
    ''' <summary>
    ''' Created empty by the constructor with the shared settings columns. Its three rows are added
    ''' in FillSettingsValues and edited through the bound grid.
    ''' </summary>
    Private Settings_DTable As DataTable
    Private Settings_DView As DataView
    ''' <summary>
    ''' Set only after a confirmed row edit and never cleared, so the close handler saves once
    ''' anything has changed.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    ''' <summary>
    ''' Controls must exist before Display_GUI and SetAllStaticStrings touch them, so
    ''' InitializeComponent runs first. The table stays empty until InitCurrentConfig fills it.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Promjene potvrdene u redovima spremaju se kod zatvaranja, bez obzira na nacin izlaza.
    ''' </summary>
    Private Sub frm_Service_Pod_Dod_TOP_LISTA_ARTIKALA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Reached on every way of closing, so Escape and the Cancel button keep changes
            ' already confirmed in the grid.
            If Flag_Is_Changed Then Call SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Pod_Dod_TOP_LISTA_ARTIKALA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes a modally shown form by setting DialogResult, which triggers
            ' FormClosing; Enter edits the active row.
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                StartOption_IZMJENA()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112002" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "DISPLAY"

    Public Sub SetAllStaticStrings()
        Try
            ' Fixed captions; only the edit button text is localised.
            Me.Text = "TOP LISTA ARTIKALA"
            lbl_main.Text = "TOP LISTA ARTIKALA"
            lbl_description.Text = "Touch grupa s najprodavanijim artiklima na blagajni. Promjene se spremaju pri izlasku iz prozora."
            lbl_F_options.Text = "ENTER - izmjena odabrane postavke        ESC - izlaz"
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Puni tablicu postavki iz inObj i veze je na grid.
    ''' </summary>
    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_touch_grupe_top_lista)
        Try
            ' Here this step is named InitCurrentConfig, not SetData as in the sibling forms. Rows
            ' are added before binding so the grid gets all three when DataSource is set. A second
            ' call appends three more rows with the same IDs, because the table is never cleared.
            CurrentObj = inObj
            FillSettingsValues(CurrentObj)
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_touch_grupe_top_lista)
        Try
            'FORMAT Settings_DTable.rows.add(int_ID, int_TYPE, str_NAME, str_DESCRIPTION, str_VALUE)
            Settings_DTable.Rows.Add(49000, 4, "Touch grupa top liste", "Na touch ekranu prikazuje se grupa najprodavanijih artikala.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.Use_TopArtikliTouchGroup))
            ' The 1 to 1000 range appears only in this description text; no code in this form
            ' compares Broj_Artikala against it.
            Settings_DTable.Rows.Add(8200, 2, "Broj artikala", "Broj artikala u top listi (od 1 do 1000).", inObj.Broj_Artikala)
            Settings_DTable.Rows.Add(49201, 2, "Redoslijed", "Redoslijed artikala u top listi.", inObj.Redoslijed_Index)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112005" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region "CONFIG"

    ''' <summary>
    ''' Novi objekt iz vrijednosti grida, svaka po ID-u svog reda.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_touch_grupe_top_lista
        ' A new object is filled so the active configuration is not touched until
        ' SaveNewConfigParams takes it.
        Dim OUT_Obj As New cls_settings_touch_grupe_top_lista
        Try
            ' A failing read leaves later properties at the defaults of a new object, and that
            ' object is still returned. For example, if ID 8200 fails, the flag comes from the
            ' grid while Broj_Artikala and Redoslijed_Index keep their defaults.
            OUT_Obj.Use_TopArtikliTouchGroup = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 49000)
            OUT_Obj.Broj_Artikala = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 8200)
            OUT_Obj.Redoslijed_Index = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 49201)
            Return OUT_Obj
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112006" & vbCrLf & ex.ToString)
            Return OUT_Obj
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try
            ' The global configuration is assigned first and then written to the application
            ' directory under the configured file name. If the write throws, the program runs on
            ' the new values and CurrentObj keeps the old object.
            Dim NewCfg As cls_settings_touch_grupe_top_lista = GetNewConfigParams()
            mod_CONFIGURATION.varConfig_TOP_ARTIKLI_TOUCH_GROUP = NewCfg
            mod_FILESYSTEM.modFile_SaveObject_Serialized(mod_CONFIGURATION.varConfig_TOP_ARTIKLI_TOUCH_GROUP, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_TopArtikliTouchGroup)
            CurrentObj = NewCfg
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112007" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

    Private Sub Display_GUI()
        Try
            ' Colours come from the form skin current at construction and are not refreshed later.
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
            ' Touch means any program type other than PC: on-screen buttons are shown and the key
            ' hint is hidden. On PC the hint is shown and the grid is docked to fill the form.
            UltraButton_Izmjena.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options.Visible = Not IsTouch
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112008" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' The helper decides the movement from the button's Name, so these designer names must
            ' stay as they are.
            Dim IN_Ultra_Button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, IN_Ultra_Button.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Izmjena.Click
        Try
            ' String match on the control name; no Case Else, so any other name does nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena" : StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uredivanje aktivnog reda (Enter ili gumb Izmjena); urednik bira mod_SETTINGS prema Settings_Type.
    ''' </summary>
    Public Sub StartOption_IZMJENA()
        Try
            ' Nothing happens without an active row. The flag is raised and UpdateData commits the
            ' edited cell into the bound table only when the mod_SETTINGS editor returns True.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112011" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "ULTRA GRID MAIN"

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the active row selected so the highlight follows navigation; an exception from
            ' a missing ActiveRow is only logged.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112012" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are hidden and locked, and then only the three setting columns get
            ' captions, widths of 180, 190 and 130, alignment and positions 0 to 2. These keys
            ' must exist in the settings table, or Columns.Item throws and the rest of the layout
            ' is skipped.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            ' AutoFree lets each row grow to fit its wrapped text, up to six lines.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", mod_LANGUAGE.str_GridHeader_NAZIV_POSTAVKE, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Description", mod_LANGUAGE.str_GridHeader_OPIS, "", 190, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", mod_LANGUAGE.str_GridHeader_VRIJEDNOST, "", 130, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            ' 11 point for name and value and 8 point for the description.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellAppearance.FontData.SizeInPoints = 11
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellAppearance.FontData.SizeInPoints = 8
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellAppearance.FontData.SizeInPoints = 11
            UltraGrid_Main.DisplayLayout.Override.CellAppearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71112013" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
