' Shows a single automatic-tax setting in a grid, lets the user edit it, and writes it back to the
' configuration file when the form closes. The constructor styles the controls, sets the captions
' and creates an empty settings table. DisplayCurrentConfig then copies the global configuration
' into that table and binds the grid; the constructor does not call it. Editing through Enter or
' the edit button sets a change flag. FormClosing checks that flag and, if it is set, reads row
' 7200 back into a new configuration object, replaces the global one and serializes it to disk.
Imports Infragistics.Win
Public Class frm_Service_Pod_Dod_AUTO_SUGESTIJA_POREZ
    ''' <summary>
    ''' Comes from mod_SETTINGS with its column layout already defined, so the values passed to
    ''' Rows.Add in FillSettingsValues must follow that column order.
    ''' </summary>
    Private Settings_DTable As System.Data.DataTable
    Private Settings_DView As System.Data.DataView
    ''' <summary>
    ''' Becomes True only when the row editor reports a change, so closing the form without a
    ''' confirmed edit leaves the configuration file untouched.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' Created last, so the table stays Nothing if an earlier call throws past its own
            ' handler, and the later DisplayCurrentConfig would then only log an error.
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for every way of closing, including Escape and Cancel, so edits already confirmed are
    ''' saved even when the dialog result is Cancel.
    ''' </summary>
    Private Sub frm_Service_Podesavanje_OsnovnePostavke_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Flag_Is_Changed Then
                SaveNewConfigParams()
            End If
        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Podesavanje_IzgledRacuna_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles MyBase.KeyDown
        Try
            ' Setting DialogResult on a modal form closes it, which leads on to the save check in
            ' FormClosing.
            If (e.KeyCode = Keys.Escape) Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf (e.KeyCode = Keys.Enter) Then
                If (Me.UltraGrid_Main.ActiveRow IsNot Nothing) Then
                    ' The editor returns True only for a changed value. UpdateData commits the
                    ' edited cell to the bound DataView so that GetNewConfigParams reads the new
                    ' value rather than the old one.
                    If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                        Flag_Is_Changed = True
                        Me.UltraGrid_Main.UpdateData()
                    End If
                End If
            End If
        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Functions"
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_Podes_AutoPorez_Main
            lbl_main.Text = str_Podes_AutoPorez_Main
            lbl_description.Text = str_Podes_AutoPorez_Description

            lbl_F_options.Text = str_Podes_AutoPorez_Foptions

            UltraButton_Izmjena.Text = str_Btn_IZMJENA


        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008004" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub DisplayCurrentConfig()
        Try
            ' Appends the setting rows to the table, then the table's DefaultView becomes the
            ' grid's data source, which fires InitializeLayout to shape the columns.
            FillSettingsValues(varConfig_AUTOPOREZ)
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_auto_porez)
        Try
            ' 7200 is the row ID that GetNewConfigParams searches for, so both places must use the
            ' same number. The stored value is converted into the grid's integer display form
            ' before the row is added.
            Settings_DTable.Rows.Add(7200, 2, str_Podes_AutoPorez_LblStat_Artikal_PDV, "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(CInt(inObj.Insert_Artikal_PDV)))
        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Function GetNewConfigParams() As cls_settings_auto_porez
        Dim varReturn As New cls_settings_auto_porez
        Try
            ' Looks up the row whose ID is 7200 and converts its cell back to an integer,
            ' reversing the conversion done in FillSettingsValues.
            varReturn.Insert_Artikal_PDV = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 7200)

            Return varReturn
        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008007" & vbNewLine & ex.ToString)
            ' Hands back the object even after a failure, so a save would then write whatever
            ' defaults the new cls_settings_auto_porez holds.
            Return varReturn
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try

            Dim varNewConfig As cls_settings_auto_porez = GetNewConfigParams()
            ' The global configuration is replaced before the file write, so if serialization
            ' throws, the program keeps the new value in memory while the file keeps the old one.
            varConfig_AUTOPOREZ = varNewConfig
            modFile_SaveObject_Serialized(varConfig_AUTOPOREZ, app_directory & "\" & str_CONFIG_FILE_NAME_AutoPorez)

        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The visible layout depends on the program type. PC hides the edit, cancel and paging
    ''' buttons, shows the function-key hint label and lets the grid fill the form. Any other type
    ''' shows the buttons and hides the label, and leaves Dock as the designer set it.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)

            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)

            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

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
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008010" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Buttons"

    ''' <summary>
    ''' One handler serves all four paging buttons. The button's Name tells the grid helper which
    ''' way to move, so renaming a button changes what it does.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            Dim varSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, varSender.Name)
        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same edit as the Enter key, for layouts where the on-screen buttons are visible.
    ''' </summary>
    Private Sub UltraButton_Izmjena_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Izmjena.Click
        Try
            If (Me.UltraGrid_Main.ActiveRow IsNot Nothing) Then
                If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                    Flag_Is_Changed = True
                    Me.UltraGrid_Main.UpdateData()
                End If
            End If
        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008013" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "UltraGrid_Main"
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on whichever row is active, so the row the editor acts
            ' on is the one shown as selected.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column starts hidden and read-only, and only the name and value columns are
            ' then given headers, widths and alignment. Any other columns in the settings table
            ' stay invisible.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' AutoFree sizing with at most six lines lets rows grow to fit long wrapped setting
            ' names, working together with the CellMultiLine settings below.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", str_GridHeader_NAZIV_POSTAVKE, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", str_GridHeader_VRIJEDNOST, "", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            'LOG ERROR
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30065008015" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
