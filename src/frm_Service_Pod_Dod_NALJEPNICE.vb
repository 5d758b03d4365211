' Shows the label-printing settings as an editable name/value grid and saves them to a serialized
' config file. The constructor only builds an empty table, so SetCurrentConfig must be called
' afterwards to fill it from the global config object and bind it to the grid. Rows are edited one
' at a time through the edit button or the Enter key, and each successful edit sets a change flag.
' When the form closes with that flag set, the grid values are read back by settings ID into a new
' object, which replaces the global config and is written to disk. The program type decides
' between a PC layout and a layout with on-screen buttons.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Public Class frm_Service_Pod_Dod_NALJEPNICE

    ''' <summary>
    ''' Assigned the saved settings object in SaveNewConfigParams, so it points at the same instance
    ''' as the global config.
    ''' </summary>
    Private CurrentObj As cls_settings_print_naljepnice

    ''' <summary>
    ''' One row per setting, in the column order ID, type code, label, value; it backs
    ''' Settings_DView and through it the grid.
    ''' </summary>
    Private Settings_DTable As DataTable
    Private Settings_DView As DataView

    ''' <summary>
    ''' Set only when the row edit routine reports success, and checked on closing to decide whether
    ''' to save.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False


#Region " INIT "

    Public Sub New()

        ' This call is required by the designer.
        Try
            InitializeComponent()

            Display_GUI()
            SetAllStaticStrings()

            ' Built after the layout calls, but before SetCurrentConfig can add rows to it; if
            ' creation fails it stays Nothing, and the later Rows.Add calls throw and get logged.
            Settings_DTable = Create_Empty_Settings_DTable()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588000" & vbNewLine & ex.ToString)
        End Try


        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub frm_Service_Podesavanje_Print_BarCode_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Flag_Is_Changed Then
                ' This runs on every close, including Escape and Cancel, so edits already made in
                ' the grid are saved even when the dialog is cancelled.
                SaveNewConfigParams()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Podesavanje_Print_BarCode_Rad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            If e.KeyCode = Keys.Escape Then

                ' Setting DialogResult on a modal form closes it, which raises FormClosing and its
                ' save check.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            ElseIf e.KeyCode = Keys.Enter Then

                ' Reuses the edit handler, which ignores its sender and event arguments, so
                ' passing Nothing is enough.
                UltraButton_Izmjena_Click(Nothing, Nothing)

            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588003" & vbNewLine & ex.ToString)
        End Try

    End Sub


    Public Sub SetAllStaticStrings()
        Try

            Me.Text = str_Podesavanje_Print_Naljepnice_LblMain

            lbl_main.Text = str_Podesavanje_Print_Naljepnice_LblMain
            lbl_description.Text = str_Podesavanje_Print_Naljepnice_Description
            lbl_F_options.Text = str_Podesavanje_Print_Naljepnice_Foptions

            UltraButton_Izmjena.Text = str_Btn_IZMJENA

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588004" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region " CONFIG params change "

    Public Sub SetCurrentConfig()
        Try

            ' FillSettingsValues appends rows without clearing the table, so calling
            ' SetCurrentConfig twice would duplicate every setting.
            FillSettingsValues(varConfig_PRINT_NALJEPNICE)
            Settings_DView = Settings_DTable.DefaultView

            UltraGrid_Main.DataSource = Settings_DView

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_print_naljepnice)
        Try

            ' The type codes match the readers in GetNewConfigParams: rows with 2 are read back as
            ' integers, 6 as text and 4 as booleans.
            Settings_DTable.Rows.Add(18200, 2, frm_Podesavanje_Print_Naljepnice_lbl_stat_IMAGE_WIDTH, inObj.var_CONFIG_BarCode_Image_Width)
            Settings_DTable.Rows.Add(18201, 2, frm_Podesavanje_Print_Naljepnice_lbl_stat_IMAGE_HEIGTH, inObj.var_CONFIG_BarCode_Image_Heigth)
            Settings_DTable.Rows.Add(18202, 2, frm_Podesavanje_Print_Naljepnice_lbl_stat_RAZMAK_SLIKA_X, inObj.var_CONFIG_Razmak_Slika_X)
            Settings_DTable.Rows.Add(18203, 2, frm_Podesavanje_Print_Naljepnice_lbl_stat_RAZMAK_SLIKA_Y, inObj.var_CONFIG_Razmak_Slika_Y)

            Settings_DTable.Rows.Add(18204, 2, frm_Podesavanje_Print_Naljepnice_lbl_stat_MARGINA_TOP, inObj.var_CONFIG_Margine_TOP)
            Settings_DTable.Rows.Add(18205, 2, frm_Podesavanje_Print_Naljepnice_lbl_stat_MARGINA_BOTTOM, inObj.var_CONFIG_Margine_BOTTOM)
            Settings_DTable.Rows.Add(18206, 2, frm_Podesavanje_Print_Naljepnice_lbl_stat_MARGINA_LEFT, inObj.var_CONFIG_Margine_LEFT)
            Settings_DTable.Rows.Add(18207, 2, frm_Podesavanje_Print_Naljepnice_lbl_stat_MARGINA_RIGHT, inObj.var_CONFIG_Margine_RIGHT)

            Settings_DTable.Rows.Add(18800, 6, frm_Podesavanje_Print_Naljepnice_lbl_stat_FONT_NORMAL, inObj.FontName_NORMAL)
            Settings_DTable.Rows.Add(18801, 6, frm_Podesavanje_Print_Naljepnice_lbl_stat_FONT_BOLD, inObj.FontName_BOLD)

            ' Boolean settings are stored in their grid display form and converted back by the
            ' BOOLEAN getter when read.
            Settings_DTable.Rows.Add(18000, 4, frm_Podesavanje_Print_Naljepnice_lbl_stat_PRIMKA_ISPIS_JMJ_POSEBNO, mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.Primka_ISPIS_JMJ_POSEBNO))
            Settings_DTable.Rows.Add(18001, 4, frm_Podesavanje_Print_Naljepnice_lbl_stat_ISPIS_BAR_KOD_BROJA, mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.Primka_ISPIS_BAR_KOD_BROJA))

        Catch ex As Exception
            ' If one Rows.Add throws, the rows added before it stay in the table and all later
            ' settings are missing.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Values are looked up by Settings_ID, not by row position, so sorting or reordering the view
    ''' does not matter. On an error, Nothing is returned.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_print_naljepnice
        ' A fresh object, so any property not read below keeps the class default rather than the
        ' current config value.
        Dim retObj As New cls_settings_print_naljepnice

        Try

            ' Each ID here must equal one used in FillSettingsValues; a new setting needs a row
            ' there and a read here with the same ID.
            retObj.var_CONFIG_BarCode_Image_Width = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 18200)
            retObj.var_CONFIG_BarCode_Image_Heigth = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 18201)
            retObj.var_CONFIG_Razmak_Slika_X = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 18202)
            retObj.var_CONFIG_Razmak_Slika_Y = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 18203)

            retObj.var_CONFIG_Margine_TOP = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 18204)
            retObj.var_CONFIG_Margine_BOTTOM = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 18205)
            retObj.var_CONFIG_Margine_LEFT = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 18206)
            retObj.var_CONFIG_Margine_RIGHT = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 18207)

            retObj.FontName_NORMAL = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 18800)
            retObj.FontName_BOLD = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 18801)

            retObj.Primka_ISPIS_JMJ_POSEBNO = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 18000)
            retObj.Primka_ISPIS_BAR_KOD_BROJA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 18001)

            Return retObj

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588007" & vbNewLine & ex.ToString)
            ' Nothing tells SaveNewConfigParams that reading failed.
            Return Nothing
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try

            Dim tmpObj As cls_settings_print_naljepnice

            tmpObj = GetNewConfigParams()
            ' If reading failed, both the global config and the file stay unchanged.
            If tmpObj Is Nothing Then Exit Sub

            ' The global object is replaced before the file is written, so if serialization
            ' throws, memory holds the new values while the file keeps the old ones.
            varConfig_PRINT_NALJEPNICE = tmpObj
            CurrentObj = varConfig_PRINT_NALJEPNICE

            ' The file sits directly in the application directory, joined with a backslash.
            modFile_SaveObject_Serialized(varConfig_PRINT_NALJEPNICE, app_directory & "\" & str_CONFIG_FILE_NAME_Print_Naljepnice)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588008" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region " MODULE funcions "

    Public Function Create_Empty_Settings_DTable() As DataTable
        Try
            Dim tmpDTable As New DataTable

            ' Column names are referenced by name in InitializeLayout. Settings_Value is typed
            ' Object so one column can hold integers, text and boolean display values.
            tmpDTable.Columns.Add("Settings_ID", Type.GetType("System.Int32"))
            tmpDTable.Columns.Add("Settings_Type", Type.GetType("System.Int32"))

            tmpDTable.Columns.Add("Settings_Name", Type.GetType("System.String"))
            tmpDTable.Columns.Add("Settings_Value", Type.GetType("System.Object"))

            Return tmpDTable

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588009" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function


    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_MAIN(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)

            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' PC mode hides the edit, cancel and navigation buttons, shows the F-key options label
            ' and lets the grid fill the form. Every other program type does the reverse.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Izmjena.Visible = False
                UltraButton_Cancel.Visible = False

                lbl_F_options.Visible = True

                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                UltraGrid_Main.Dock = DockStyle.Fill

            Else
                UltraButton_Izmjena.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                lbl_F_options.Visible = False

            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588010" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_up.Click, UltraButton_page_up.Click, UltraButton_down.Click
        Try

            Dim _currentBtn As Infragistics.Win.Misc.UltraButton
            _currentBtn = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' The navigation helper receives the button's Name, so renaming these buttons changes
            ' the value it gets.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, _currentBtn.Name)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try

            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Izmjena_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Izmjena.Click
        Try

            ' With no active row there is nothing to edit.
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            ' UpdateData commits the grid's pending cell changes to the bound view. It runs only
            ' when the edit routine returns True, which is also the only place the change flag is
            ' set.
            If mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then

                Flag_Is_Changed = True

                UltraGrid_Main.UpdateData()

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588013" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region

#Region " ULTRA GRID MAIN "

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try

            ' Marks the activated row as selected. If ActiveRow is Nothing here, the exception is
            ' logged.
            UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            ' All columns are hidden and locked first, and only Settings_Name and Settings_Value
            ' are set up again below, so the ID and type columns stay hidden.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", str_GridHeader_NAZIV_POSTAVKE, "", 340, HAlign.Left, HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", str_GridHeader_VRIJEDNOST, "", 120, HAlign.Right, HAlign.Right, 1)

            ' Multi-line cells let long setting labels and values wrap inside their fixed-width
            ' columns.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellMultiLine = DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellMultiLine = DefaultableBoolean.True

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6588015" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


End Class
