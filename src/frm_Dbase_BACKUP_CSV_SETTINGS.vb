''' <summary>
''' Postavke CSV arhive (cnfg\backup_csv.pfx) i ručna izrada arhive. Pozivatelj nakon zatvaranja
''' uključuje ili isključuje TimerBackup_CSV prema CSV_Backup_AUTO.
''' </summary>
Public Class frm_Dbase_BACKUP_CSV_SETTINGS

    ''' <summary>
    ''' Holds the settings object last displayed or saved.
    ''' </summary>
    Private CurrentObj As cls_settings_backup_csv
    ''' <summary>
    ''' Built empty by mod_settings_Get_Settings_DTable_Empty and filled by FillSettingsValues. Its
    ''' rows are the grid's data.
    ''' </summary>
    Private Settings_DTable As DataTable
    Private Settings_DView As DataView
    ''' <summary>
    ''' Set only by a successful edit and never cleared, so one change is enough for FormClosing to
    ''' save every value in the grid.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    ''' <summary>
    ''' Display_GUI runs first so that control styling and touch/PC visibility are in place before
    ''' the grid is bound.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' The table must exist before DisplayCurrentConfig runs, because its
            ' FillSettingsValues call adds rows to it.
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
            DisplayCurrentConfig()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Promjene potvrdene u redovima spremaju se kod zatvaranja, bez obzira na nacin izlaza.
    ''' </summary>
    Private Sub frm_Dbase_BACKUP_CSV_SETTINGS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' A save error is only logged and the form still closes. Escape, the Cancel button and
            ' an ordinary close all pass through here.
            If Flag_Is_Changed Then Call SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_BACKUP_CSV_SETTINGS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape sets DialogResult to Cancel, which closes the modal form through FormClosing,
            ' so changed values are still saved.
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                StartOption_IZMJENA()
            ElseIf e.KeyCode = Keys.F8 Then
                StartOption_IZRADI_ARHIVU()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115002" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "DISPLAY"

    ''' <summary>
    ''' All static texts are fixed Croatian strings except the Izmjena button, which comes from
    ''' mod_LANGUAGE.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "CSV ARHIVA"
            lbl_main.Text = "CSV ARHIVA"
            lbl_description.Text = "Automatska arhiva svih tablica baze podataka u CSV datoteke (ZIP) u mapi arhiva programa. Promjene se spremaju pri izlasku iz prozora."
            lbl_F_options.Text = "ENTER - izmjena postavke     F8 - izradi arhivu sada     ESC - izlaz"
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
            UltraButton_IzradiArhivu.Text = "Izradi arhivu"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Puni tablicu postavki iz mod_CONFIGURATION.varConfig_CSV_BACKUP i veze je na grid.
    ''' </summary>
    Public Sub DisplayCurrentConfig()
        Try
            ' Works on the live object from mod_CONFIGURATION. FillSettingsValues appends rows
            ' without clearing, so each call adds three more.
            CurrentObj = mod_CONFIGURATION.varConfig_CSV_BACKUP
            FillSettingsValues(CurrentObj)
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rows are added positionally and must follow the column order of the empty settings table.
    ''' IDs 52000, 52001 and 52200 are the keys GetNewConfigParams reads back, so a row and its
    ''' reader must change together. Type 4 marks the two Boolean rows and type 2 the hour count.
    ''' </summary>
    Public Sub FillSettingsValues(ByVal inObj As cls_settings_backup_csv)
        Try
            'FORMAT Settings_DTable.rows.add(int_ID, int_TYPE, str_NAME, str_DESCRIPTION, str_VALUE)
            Settings_DTable.Rows.Add(52000, 4, "Automatska arhiva", "CSV arhiva se izrađuje automatski u zadanom razmaku.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.CSV_Backup_AUTO))
            ' If an earlier Add throws, the Catch skips this row and every row after it.
            Settings_DTable.Rows.Add(52001, 4, "Arhiva kod izlaza", "CSV arhiva se izrađuje kod izlaza iz programa.", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.CSV_Backup_ON_EXIT))
            Settings_DTable.Rows.Add(52200, 2, "Razmak arhiva (sati)", "Broj sati između dvije automatske arhive.", inObj.CSV_Backup_INTERVAL)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115005" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region "CONFIG"

    ''' <summary>
    ''' Novi objekt iz vrijednosti grida, svaka po ID-u svog reda.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_backup_csv
        Dim OUT_Obj As New cls_settings_backup_csv
        Try
            ' Values are looked up by ID, so row order in the grid does not matter.
            OUT_Obj.CSV_Backup_AUTO = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 52000)
            OUT_Obj.CSV_Backup_ON_EXIT = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 52001)
            OUT_Obj.CSV_Backup_INTERVAL = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 52200)
            Return OUT_Obj
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115006" & vbCrLf & ex.ToString)
            ' On an exception, the partly filled object is returned with unread fields at their
            ' cls_settings_backup_csv defaults, and SaveNewConfigParams stores it as it is.
            Return OUT_Obj
        End Try
    End Function

    ''' <summary>
    ''' In this form it runs only from FormClosing. It reads the grid rather than CurrentObj, so the
    ''' file follows the values on screen.
    ''' </summary>
    Public Sub SaveNewConfigParams()
        Try
            Dim NewCfg As cls_settings_backup_csv = GetNewConfigParams()
            ' The in-memory configuration is replaced before the file is written. If serialization
            ' throws, the program runs with the new values while the file keeps the old ones.
            mod_CONFIGURATION.varConfig_CSV_BACKUP = NewCfg
            mod_FILESYSTEM.modFile_SaveObject_Serialized(mod_CONFIGURATION.varConfig_CSV_BACKUP, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_CSV_Backup)
            CurrentObj = NewCfg
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115007" & vbCrLf & ex.ToString)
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
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_IzradiArhivu)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            ' Every program type other than PC counts as touch: the buttons are shown and the key
            ' hint label is hidden.
            UltraButton_Izmjena.Visible = IsTouch
            UltraButton_IzradiArhivu.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options.Visible = Not IsTouch
            ' With the buttons hidden, the grid takes the whole form.
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115008" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            Dim IN_Ultra_Button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' The navigation helper receives the button's Name, so renaming a button in the
            ' designer changes what it is given.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, IN_Ultra_Button.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Izmjena.Click, UltraButton_IzradiArhivu.Click
        Try
            ' Dispatch is by the button's Name string. A renamed button matches no Case and does
            ' nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena" : StartOption_IZMJENA()
                Case "UltraButton_IzradiArhivu" : StartOption_IZRADI_ARHIVU()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uredivanje aktivnog reda (Enter ili gumb Izmjena); urednik bira mod_SETTINGS prema Settings_Type.
    ''' </summary>
    Public Sub StartOption_IZMJENA()
        Try
            ' Without an active row, Enter or the button does nothing.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' Only a True result marks the form as changed. UpdateData then commits the edited
            ' cell to the bound table.
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115011" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Ručna CSV arhiva trenutne baze: isti posao kao automatska arhiva glavne forme, uz prikaz napretka.
    ''' </summary>
    Public Sub StartOption_IZRADI_ARHIVU()
        Try
            mod_PUBLIC_VARIABLES_START.var_BackRest_Cur_BluePOS_TYPE = mod_LANGUAGE.str_MALOPRODAJA
            ' ShowDialog blocks until the worker finishes and the progress form closes itself. The
            ' database archived is mod_CONFIGURATION.var_Config_DBASE.
            Dim FrmWaitComp As New frm_Dbase_BACKUP_CSV_PROGRESS(Enum_DB_Wait_With_Progress.STANJE_SKLADISTA_ZA_ZPC, "KREIRANJE ZIP DATOTEKE U TIJEKU...", mod_CONFIGURATION.var_Config_DBASE)
            FrmWaitComp.ShowDialog()
            Me.Refresh()
            Application.DoEvents()

            ' An empty error text is the only success test, because the progress form closes with
            ' OK even on failure.
            If FrmWaitComp.Var_ErrorDescription = "" Then
                ' v_ResultObj holds the ZIP path returned by the export.
                mod_backup_restore_csv.mod_backup_restore_csv_SAVE_XML_BACKUP(CStr(FrmWaitComp.v_ResultObj))
                ' Rucna arhiva takoder pomice vrijeme zadnje arhive, kao i automatska.
                mod_CONFIGURATION.varConfig_WORK_VARIABLES.var_Work_LAST_CSV_ARCHIVE = Now
                ' Saved at once so the new time survives a restart. On failure this block is
                ' skipped and the stored time stays unchanged.
                mod_FILESYSTEM.modFile_SaveObject_Serialized(mod_CONFIGURATION.varConfig_WORK_VARIABLES, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_WorkVariables)
                Dim frmMsg As New frm_Pub_MESSAGEBOX("CSV arhiva je izrađena: " & CStr(FrmWaitComp.v_ResultObj), Enum_MessageBox.MSG_INFO)
                frmMsg.ShowDialog()
            Else
                ' The message shows the exception text caught in the progress form's worker.
                Dim frmMsg As New frm_Pub_MESSAGEBOX("Greška kod izrade CSV arhive - " & FrmWaitComp.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                frmMsg.ShowDialog()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115020" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "ULTRA GRID MAIN"

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the activated row keeps the highlight on the row that Enter or Izmjena
            ' will edit.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115012" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when DisplayCurrentConfig binds the grid to Settings_DView.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column starts hidden and read-only, so only the three set up below appear.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            ' AutoFree sizing with at most 6 lines lets long descriptions wrap and grow a row up
            ' to six lines.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            ' CellMultiLine on these three columns lets their text wrap inside the cell.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", mod_LANGUAGE.str_GridHeader_NAZIV_POSTAVKE, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Description", mod_LANGUAGE.str_GridHeader_OPIS, "", 190, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", mod_LANGUAGE.str_GridHeader_VRIJEDNOST, "", 130, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Name").CellAppearance.FontData.SizeInPoints = 11
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Description").CellAppearance.FontData.SizeInPoints = 8
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Settings_Value").CellAppearance.FontData.SizeInPoints = 11
            UltraGrid_Main.DisplayLayout.Override.CellAppearance.TextVAlign = Infragistics.Win.VAlign.Middle
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71115013" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
