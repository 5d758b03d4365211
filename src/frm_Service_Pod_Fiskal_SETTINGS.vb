''' <summary>
''' Postavke fiskalizacije (cnfg\bpos_fiskal.bps, cls_settings_fiskalizacija): adresa servisa porezne
''' uprave, poslovni prostor, naplatni uredaj, slijednost, sustav PDV-a. Otvara se nakon provjere
''' lozinke (StartOption_SERVIS_PODESAVANJE_FISKALIZACIJA_POSTAVKE); promjene se spremaju kod zatvaranja.
''' </summary>
Public Class frm_Service_Pod_Fiskal_SETTINGS

    ''' <summary>
    ''' Rows of the settings grid, one per setting, holding ID, type, name, description and value.
    ''' The layout comes from mod_settings_Get_Settings_DTable_Empty.
    ''' </summary>
    Private Settings_DTable As DataTable
    Private Settings_DView As DataView
    ''' <summary>
    ''' Set only when the row editor reports a confirmed change. FormClosing writes the grid back
    ''' only when this is True, so closing without edits leaves the settings file untouched.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' The table is created here but stays empty until DisplayCurrentConfig is called from
            ' outside. Each call appends another seven rows, so that method is meant to run once
            ' per form instance.
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Pod_Fiskal_SETTINGS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Runs for every way of closing (Esc, the Izlaz button or the window close box), so
            ' confirmed edits are saved even when the form ends with Cancel.
            If Flag_Is_Changed Then Call SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Pod_Fiskal_SETTINGS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                ' Enter opens the editor for the currently active grid row.
                StartOption_IZMJENA()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.str_UC_Admin_tool_ser_POD_FIS_PODESAVANJE
            lbl_main.Text = mod_LANGUAGE.str_UC_Admin_tool_ser_POD_FIS_PODESAVANJE
            lbl_description.Text = "Podaci za fiskalizaciju računa kod porezne uprave. Promjene se spremaju pri izlasku iz prozora."
            lbl_F_options.Text = "ENTER - izmjena odabrane postavke        ESC - izlaz"
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayCurrentConfig()
        Try
            ' Reads the live configuration object. The grid holds its values, and the global
            ' configuration is not replaced until SaveNewConfigParams runs.
            Dim inObj As cls_settings_fiskalizacija = mod_CONFIGURATION.varConfig_FISKALIZACIJA
            'FORMAT Settings_DTable.rows.add(int_ID, int_TYPE, str_NAME, str_DESCRIPTION, str_VALUE)
            Settings_DTable.Rows.Add(8602, 1, "Oznaka poslovnog prostora", "Oznaka poslovnog prostora prijavljena poreznoj upravi.", inObj.v_PoslProstor)
            Settings_DTable.Rows.Add(8603, 1, "Oznaka naplatnog uređaja", "Broj naplatnog uređaja u poslovnom prostoru.", inObj.v_NapUredaj)
            Settings_DTable.Rows.Add(8601, 1, "Oznaka slijednosti", "P - na razini poslovnog prostora, N - na razini naplatnog uređaja.", inObj.v_Slijednost)
            ' Type 4 rows carry booleans converted to the grid's display value and are read back
            ' with the BOOLEAN getter; type 1 rows hold text and are read back with the TEXT
            ' getter.
            Settings_DTable.Rows.Add(8604, 4, "U sustavu PDV-a", "Obveznik je u sustavu PDV-a (porezi se šalju u poruci).", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.v_U_Sustavu_PDV))
            Settings_DTable.Rows.Add(8605, 4, "Plaćanje po naknadi", "Plaćanje po naknadi.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.v_Placanje_Po_Naknadi))
            Settings_DTable.Rows.Add(8606, 1, "Tekst porezne obveze", "Tekst o poreznoj obvezi na računu.", inObj.v_Text_Porezne_Obveze)
            Settings_DTable.Rows.Add(8600, 1, "Adresa servisa fiskalizacije", "Adresa web servisa porezne uprave.", inObj.v_HostName)
            ' The grid is bound through the table's default view, so it shows the rows in the
            ' order they were added.
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Function GetNewConfigParams() As cls_settings_fiskalizacija
        ' Builds a fresh object rather than editing the global one, so the live configuration is
        ' replaced only by a fully assembled object.
        Dim OUT_Obj As New cls_settings_fiskalizacija
        Try
            ' v_UseFiskalizacija has no grid row, so it is carried over from the current
            ' configuration. Without this line, every save would reset it to the class default.
            OUT_Obj.v_UseFiskalizacija = mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_UseFiskalizacija
            ' Each value is fetched by its row ID. For example, 8600 returns the service address
            ' that DisplayCurrentConfig put in the last row.
            OUT_Obj.v_HostName = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 8600)
            OUT_Obj.v_Slijednost = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 8601)
            OUT_Obj.v_PoslProstor = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 8602)
            OUT_Obj.v_NapUredaj = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 8603)
            OUT_Obj.v_U_Sustavu_PDV = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 8604)
            OUT_Obj.v_Placanje_Po_Naknadi = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 8605)
            OUT_Obj.v_Text_Porezne_Obveze = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 8606)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097005" & vbCrLf & ex.ToString)
        End Try
        Return OUT_Obj
    End Function

    Public Sub SaveNewConfigParams()
        Try
            ' The global configuration is replaced first, so the rest of the program sees the new
            ' values even if writing the file afterwards fails.
            mod_CONFIGURATION.varConfig_FISKALIZACIJA = GetNewConfigParams()
            ' The whole object is serialized to the fiscalization settings file in the application
            ' folder.
            mod_FILESYSTEM.modFile_SaveObject_Serialized(mod_CONFIGURATION.varConfig_FISKALIZACIJA, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_Fiskalizacija)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097006" & vbCrLf & ex.ToString)
        End Try
    End Sub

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
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            Dim IN_Ultra_Button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' The button's Name is passed on, and the navigation helper chooses the direction from
            ' it.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, IN_Ultra_Button.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097008" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Izmjena.Click
        Try
            ' Actions are chosen by button Name, so these strings must match the designer names.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena" : StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try
            ' Nothing happens when no row is active, for example on an empty grid.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' The editor returns True only when the user confirmed a change. Only then is the form
            ' marked as changed and the edit committed to the bound table.
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                ' Commits the pending cell change to the data source, so GetNewConfigParams reads
                ' the new value.
                UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on whichever row keyboard or button navigation
            ' activates.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097011" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are first hidden and locked through the helper; the three calls below
            ' then set up the name, description and value columns.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            ' Rows grow with wrapped text, up to six lines per row.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", mod_LANGUAGE.str_GridHeader_NAZIV_POSTAVKE, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Description", mod_LANGUAGE.str_GridHeader_OPIS, "", 190, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", mod_LANGUAGE.str_GridHeader_VRIJEDNOST, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellAppearance.FontData.SizeInPoints = 8
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77097012" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
