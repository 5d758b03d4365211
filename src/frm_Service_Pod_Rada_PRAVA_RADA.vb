''' <summary>
''' Prava rada djelatnika ili voditelja: isti prozor za oba, status u konstruktoru
''' (str_frmDjelatnik_Status_DJELATNIK ili str_frmDjelatnik_Status_VODITELJ) bira postavke i datoteku.
''' </summary>
Public Class frm_Service_Pod_Rada_PRAVA_RADA

    ''' <summary>
    ''' Settings object the grid was last filled from; SaveNewConfigParams replaces it with the
    ''' object it has just saved.
    ''' </summary>
    Private CurrentObj As cls_settings_djelatnik
    ''' <summary>
    ''' Created empty in the constructor, and FillSettingsValues appends rows to it, so it has no
    ''' rows until DisplayCurrentConfig runs.
    ''' </summary>
    Private Settings_DTable As DataTable
    ''' <summary>
    ''' Default view of Settings_DTable, which is what the grid is bound to.
    ''' </summary>
    Private Settings_DView As DataView
    ''' <summary>
    ''' Set only when the row editor reports a change and never cleared. Once one edit is accepted,
    ''' the form saves on close even if a later edit restores the original value.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False
    ''' <summary>
    ''' Status string from the caller. It is compared with str_frmDjelatnik_Status_VODITELJ to pick
    ''' the config slot and file, and it is appended to the titles.
    ''' </summary>
    Private var_Status As String

    ''' <summary>
    ''' var_Status must be stored before SetAllStaticStrings, because the titles are built from it.
    ''' The grid stays empty here, and the caller loads values with DisplayCurrentConfig. Any
    ''' exception is logged and swallowed, so the caller still gets a form even if setup stopped
    ''' partway.
    ''' </summary>
    Public Sub New(ByVal in_Status As String)
        Try
            InitializeComponent()
            var_Status = in_Status
            Display_GUI()
            SetAllStaticStrings()
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Promjene potvrdene u redovima spremaju se kod zatvaranja, bez obzira na nacin izlaza.
    ''' </summary>
    Private Sub frm_Service_Pod_Rada_PRAVA_RADA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path. Escape and the Cancel button only set DialogResult, so a
        ' Cancel result does not discard accepted edits. A failed save is logged, and the form
        ' still closes because e.Cancel is never set.
        Try
            If Flag_Is_Changed Then Call SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Pod_Rada_PRAVA_RADA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape sets DialogResult to Cancel, which closes a modally shown form and leads to
            ' the FormClosing save. Enter takes the same edit path as the Izmjena button.
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                StartOption_IZMJENA()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107002" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "DISPLAY"

    Public Sub SetAllStaticStrings()
        Try
            ' The status is appended exactly as passed in, so both statuses share one layout and
            ' differ only in this suffix.
            Me.Text = "PRAVA RADA - " & var_Status
            lbl_main.Text = "PRAVA RADA - " & var_Status
            lbl_description.Text = "Opcije blagajne koje su dopuštene za odabrani status. Promjene se spremaju pri izlasku iz prozora."
            lbl_F_options.Text = "ENTER - izmjena odabrane postavke        ESC - izlaz"
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Puni tablicu postavki iz Get_Config_By_Status i veze je na grid.
    ''' </summary>
    Public Sub DisplayCurrentConfig()
        Try
            ' Takes the shared in-memory object for the status, so the grid shows the current
            ' program values rather than a fresh read of the file.
            CurrentObj = Get_Config_By_Status()
            ' Rows are appended, not replaced. A second call would add another full set of rows
            ' with the same IDs.
            FillSettingsValues(CurrentObj)
            Settings_DView = Settings_DTable.DefaultView
            ' Assigning DataSource raises InitializeLayout, which hides and formats the columns.
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row per permission, in display order, and type 4 marks a boolean row. The first
    ''' column is the ID that GetNewConfigParams uses to read each value back, so each ID here must
    ''' stay paired with its field there. Every boolean passes through
    ''' mod_settings_Get_Value_ForGrid_BOOLEAN to get its grid form. If inObj is Nothing, the first
    ''' argument list throws before any Add, the error is logged and the table stays empty.
    ''' </summary>
    Public Sub FillSettingsValues(ByVal inObj As cls_settings_djelatnik)
        Try
            'FORMAT Settings_DTable.rows.add(int_ID, int_TYPE, str_NAME, str_DESCRIPTION, str_VALUE)
            Settings_DTable.Rows.Add(46000, 4, "Prijava šifrom", "Prijava upisom šifre.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_LOGIN_SIFRA))
            Settings_DTable.Rows.Add(46001, 4, "Prijava karticom", "Prijava karticom djelatnika.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_LOGIN_KARTICE))
            Settings_DTable.Rows.Add(46002, 4, "Lista računa", "Pregled liste računa.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_RACUN_LISTA))
            Settings_DTable.Rows.Add(46003, 4, "Storniranje računa", "Storniranje izdanog računa.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_RACUN_STORNIRANJE))
            Settings_DTable.Rows.Add(46004, 4, "Izmjena vrste plaćanja", "Izmjena vrste plaćanja izdanog računa.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_RACUN_IZMJENA_VRSTE_PLACANJA))
            Settings_DTable.Rows.Add(46005, 4, "Popust", "Popust na račun i stavku.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_RACUN_POPUST))
            Settings_DTable.Rows.Add(46006, 4, "Cijena artikla", "Izmjena cijene artikla na računu.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_RACUN_ARTIKAL_CIJENA))
            Settings_DTable.Rows.Add(46007, 4, "Dnevni promet djelatnika", "Izvještaj dnevnog prometa djelatnika.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_DJELATNIKA))
            Settings_DTable.Rows.Add(46008, 4, "Dnevni promet ukupno", "Izvještaj ukupnog dnevnog prometa.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_UKUPNO))
            Settings_DTable.Rows.Add(46009, 4, "Promet po danima", "Izvještaj prometa po danima.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_PO_DANIMA))
            Settings_DTable.Rows.Add(46010, 4, "Dnevna prodaja artikala", "Izvještaj dnevne prodaje artikala.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PRODAJA_ARTIKALA))
            Settings_DTable.Rows.Add(46011, 4, "Napojnice djelatnika", "Izvještaj napojnica djelatnika.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE_ZA_DJELATNIKA))
            Settings_DTable.Rows.Add(46012, 4, "Napojnice", "Izvještaj svih napojnica.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE))
            Settings_DTable.Rows.Add(46013, 4, "Promet i napojnice djelatnika", "Izvještaj prometa i napojnica djelatnika.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE_ZA_DJELATNIKA))
            Settings_DTable.Rows.Add(46014, 4, "Promet i napojnice", "Izvještaj prometa i napojnica.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE))
            Settings_DTable.Rows.Add(46015, 4, "Primke", "Rad s primkama.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_SKLADISTE_PRIMKE))
            Settings_DTable.Rows.Add(46016, 4, "Izdatnice", "Rad s izdatnicama.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_SKLADISTE_IZDATNICE))
            Settings_DTable.Rows.Add(46017, 4, "Inventure", "Rad s inventurama.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_SKLADISTE_INVENTURE))
            Settings_DTable.Rows.Add(46018, 4, "Pregled skladišta", "Pregled stanja skladišta.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_SKLADISTE_PREGLED))
            Settings_DTable.Rows.Add(46019, 4, "Status fiskalizacije", "Pregled statusa fiskalizacije.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_OPTION_FISKALIZACIJA_STATUS))
            Settings_DTable.Rows.Add(46020, 4, "Ponude", "Rad s ponudama.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_OPTION_PONUDE))
            Settings_DTable.Rows.Add(46021, 4, "Tvrtke", "Rad s tvrtkama.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_OPTION_TVRKTE))
            Settings_DTable.Rows.Add(46022, 4, "Osobe", "Rad s osobama.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_OPTION_OSOBE))
            Settings_DTable.Rows.Add(46023, 4, "Artikli i cjenik", "Pregled artikala i cjenika.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_OPTION_ARTIKLI_CJENIK))
            ' Last row. A new permission needs a row here, a matching read in GetNewConfigParams
            ' and a field in cls_settings_djelatnik.
            Settings_DTable.Rows.Add(46024, 4, "Dnevni polog", "Pregled i unos dnevnog pologa.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Djelatnik_OPTION_DNEVNI_POLOG))
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107005" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region "CONFIG"

    ''' <summary>
    ''' Novi objekt iz vrijednosti grida, svaka po ID-u svog reda.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_djelatnik
        ' Created before the Try so that the Catch can still return it. On an exception, fields
        ' not yet read keep whatever the cls_settings_djelatnik constructor gave them, and that
        ' partial object is what SaveNewConfigParams writes.
        Dim OUT_Obj As New cls_settings_djelatnik
        Try
            ' Each value is looked up in the grid by row ID, so row order does not matter here,
            ' only the ID. For example, 46003 maps to RACUN_STORNIRANJE both here and in
            ' FillSettingsValues.
            OUT_Obj.var_CONFIG_Djelatnik_LOGIN_SIFRA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46000)
            OUT_Obj.var_CONFIG_Djelatnik_LOGIN_KARTICE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46001)
            OUT_Obj.var_CONFIG_Djelatnik_RACUN_LISTA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46002)
            OUT_Obj.var_CONFIG_Djelatnik_RACUN_STORNIRANJE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46003)
            OUT_Obj.var_CONFIG_Djelatnik_RACUN_IZMJENA_VRSTE_PLACANJA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46004)
            OUT_Obj.var_CONFIG_Djelatnik_RACUN_POPUST = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46005)
            OUT_Obj.var_CONFIG_Djelatnik_RACUN_ARTIKAL_CIJENA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46006)
            OUT_Obj.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_DJELATNIKA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46007)
            OUT_Obj.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_UKUPNO = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46008)
            OUT_Obj.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_PO_DANIMA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46009)
            OUT_Obj.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PRODAJA_ARTIKALA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46010)
            OUT_Obj.var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE_ZA_DJELATNIKA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46011)
            OUT_Obj.var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46012)
            OUT_Obj.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE_ZA_DJELATNIKA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46013)
            OUT_Obj.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46014)
            OUT_Obj.var_CONFIG_Djelatnik_SKLADISTE_PRIMKE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46015)
            OUT_Obj.var_CONFIG_Djelatnik_SKLADISTE_IZDATNICE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46016)
            OUT_Obj.var_CONFIG_Djelatnik_SKLADISTE_INVENTURE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46017)
            OUT_Obj.var_CONFIG_Djelatnik_SKLADISTE_PREGLED = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46018)
            OUT_Obj.var_CONFIG_Djelatnik_OPTION_FISKALIZACIJA_STATUS = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46019)
            OUT_Obj.var_CONFIG_Djelatnik_OPTION_PONUDE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46020)
            OUT_Obj.var_CONFIG_Djelatnik_OPTION_TVRKTE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46021)
            OUT_Obj.var_CONFIG_Djelatnik_OPTION_OSOBE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46022)
            OUT_Obj.var_CONFIG_Djelatnik_OPTION_ARTIKLI_CJENIK = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46023)
            OUT_Obj.var_CONFIG_Djelatnik_OPTION_DNEVNI_POLOG = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 46024)
            Return OUT_Obj
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107006" & vbCrLf & ex.ToString)
            Return OUT_Obj
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try
            Dim NewCfg As cls_settings_djelatnik = GetNewConfigParams()
            ' Any status other than exactly the VODITELJ string takes the Else branch and
            ' overwrites the employee settings. This matches Get_Config_By_Status, so load and
            ' save always use the same slot.
            If var_Status = mod_LANGUAGE.str_frmDjelatnik_Status_VODITELJ Then
                ' The in-memory config is replaced before the file is written. If the write
                ' throws, the running program uses the new values while the file keeps the old
                ' ones.
                mod_CONFIGURATION.varConfig_VODITELJSKI_DIO = NewCfg
                ' The path is app_directory, a backslash, and the status-specific file name.
                mod_FILESYSTEM.modFile_SaveObject_Serialized(NewCfg, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_VoditeljskiDio)
            Else
                mod_CONFIGURATION.varConfig_DJELATNIK_DIO = NewCfg
                mod_FILESYSTEM.modFile_SaveObject_Serialized(NewCfg, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_DjelatnikDio)
            End If
            ' Reached only when both the assignment and the write completed without an exception.
            CurrentObj = NewCfg
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107007" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Styles every control through the shared skin helpers, then shows either the touch buttons or
    ''' the keyboard hint, never both.
    ''' </summary>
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
            ' Only on PC does the grid fill the form in place of the hidden buttons. Touch keeps
            ' the designer layout.
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107008" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the four arrow buttons. The helper receives only the button's Name, so the
    ''' designer names are what it acts on.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' CType throws if a control of another type is wired to this handler, and that error
            ' is logged.
            Dim IN_Ultra_Button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, IN_Ultra_Button.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Izmjena.Click
        Try
            ' Dispatches on the Name string. With no Case Else, renaming either button in the
            ' designer makes its click do nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena" : StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uredivanje aktivnog reda (Enter ili gumb Izmjena); urednik bira mod_SETTINGS prema Settings_Type.
    ''' </summary>
    Public Sub StartOption_IZMJENA()
        Try
            ' There is nothing to edit when no row is active, for example before
            ' DisplayCurrentConfig has filled the grid.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' Returns True only when the user changed the value, so cancelling the editor leaves
            ' Flag_Is_Changed as it was.
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                ' Commits the edited cell to the bound DataTable.
                UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107011" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses with the same comparison as SaveNewConfigParams, so a status that is not VODITELJ
    ''' reads the employee settings.
    ''' </summary>
    Private Function Get_Config_By_Status() As cls_settings_djelatnik
        If var_Status = mod_LANGUAGE.str_frmDjelatnik_Status_VODITELJ Then
            Return mod_CONFIGURATION.varConfig_VODITELJSKI_DIO
        Else
            Return mod_CONFIGURATION.varConfig_DJELATNIK_DIO
        End If
    End Function

#Region "ULTRA GRID MAIN"

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Makes the selection highlight follow the active row as it moves by keyboard or by
            ' the arrow buttons.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107012" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Hides and locks every column first, so the ID and type columns stay out of view.
            ' Only the three named columns are then given headers, widths, alignment and positions
            ' 0 to 2.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            ' AutoFree sizing, capped at 6 lines, lets long names and descriptions wrap instead of
            ' being cut off.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            ' These column keys must match the table built by
            ' mod_settings_Get_Settings_DTable_Empty. A wrong key throws, and the rest of the
            ' layout is skipped and logged.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", mod_LANGUAGE.str_GridHeader_NAZIV_POSTAVKE, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Description", mod_LANGUAGE.str_GridHeader_OPIS, "", 190, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", mod_LANGUAGE.str_GridHeader_VRIJEDNOST, "", 130, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            ' Name and value use 11 points and the description uses 8, so long descriptions take
            ' less height.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellAppearance.FontData.SizeInPoints = 11
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellAppearance.FontData.SizeInPoints = 8
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellAppearance.FontData.SizeInPoints = 11
            UltraGrid_Main.DisplayLayout.Override.CellAppearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71107013" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
