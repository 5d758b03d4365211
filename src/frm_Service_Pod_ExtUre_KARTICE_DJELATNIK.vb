Imports Infragistics.Win
''' <summary>
''' Postavke čitača kartica djelatnika: zvučni signal kod očitanja kartice.
''' </summary>
Public Class frm_Service_Pod_ExtUre_KARTICE_DJELATNIK
    ''' <summary>
    ''' Holds the rows shown in the grid, one row per setting. It is created in the constructor and
    ''' filled by FillSettingsValues, so it must exist before InitCurrentConfig runs.
    ''' </summary>
    Private Settings_DTable As System.Data.DataTable
    ''' <summary>
    ''' This view over Settings_DTable is bound to UltraGrid_Main by InitCurrentConfig. Values
    ''' committed with UpdateData reach the table through it.
    ''' </summary>
    Private Settings_DView As System.Data.DataView
    ''' <summary>
    ''' Only StartOption_IZMJENA sets this, and only when an edit is accepted. Form_FormClosing
    ''' checks it, so a form closed without edits writes nothing to disk.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False
    ''' <summary>
    ''' The object passed to InitCurrentConfig, which supplies the initial value shown in the grid.
    ''' </summary>
    Private Var_CurrentObj As cls_settings_kartica

    ''' <summary>
    ''' Layout and texts are applied before the table is created. The grid gets its row and data
    ''' source only in InitCurrentConfig, so the caller must invoke that after construction.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            ' Each handler in this form logs its own code with the exception text and goes no
            ' further, so a log entry points to the method that failed and the form stays open.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' ESC and the Cancel button only set DialogResult, which closes the modal dialog and leads
    ''' here. An edit that was already accepted is therefore saved even when the user leaves with
    ''' ESC.
    ''' </summary>
    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Izmjene se spremaju kod svakog zatvaranja (i ESC), ali samo ako ih je bilo.
            If Flag_Is_Changed Then SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the editor for the active row. Escape sets DialogResult to Cancel, which closes
    ''' the form through Form_FormClosing.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.Enter
                    StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Functions"
    Public Sub SetAllStaticStrings()
        Try
            ' The key legend in lbl_F_options lists the keys handled in Form_KeyDown. Display_GUI
            ' shows it only on PC.
            Me.Text = "KARTICE DJELATNIKA"
            lbl_main.Text = "KARTICE DJELATNIKA"
            lbl_description.Text = "Čitač kartica djelatnika."
            lbl_F_options.Text = "ENTER - Izmjena    ESC - Izlaz"
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The table is filled before its default view is bound, so the grid lays itself out with the
    ''' row already present. A second call adds the row again, giving two rows with ID 61900.
    ''' </summary>
    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_kartica)
        Try
            Var_CurrentObj = inObj
            FillSettingsValues(Var_CurrentObj)
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_kartica)
        Try
            ' ID 61900 is the key that GetNewConfigParams uses to read this value back. The
            ' boolean is put into grid form by mod_settings_Get_Value_ForGrid_BOOLEAN.
            Settings_DTable.Rows.Add(61900, 4, "Zvučni signal kod očitanja kartice", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.Kartica_SoundSignal))
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads from the grid row with ID 61900 rather than from Var_CurrentObj, so the result
    ''' reflects edits committed by StartOption_IZMJENA. If the read throws, the error is logged and
    ''' a new cls_settings_kartica with its default value is returned.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_kartica
        Dim varReturn As New cls_settings_kartica
        Try
            varReturn.Kartica_SoundSignal = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 61900)
            Return varReturn
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190007" & vbNewLine & ex.ToString)
            Return varReturn
        End Try
    End Function

    ''' <summary>
    ''' Replaces the global varConfig_KARTICA_DJELATNIK with the grid values, then serializes it to
    ''' str_CONFIG_FILE_NAME_kartica_djelatnik under app_directory. In this form it is called only
    ''' from Form_FormClosing.
    ''' </summary>
    Public Sub SaveNewConfigParams()
        Try
            Dim varNewConfig As cls_settings_kartica = GetNewConfigParams()
            varConfig_KARTICA_DJELATNIK = varNewConfig
            modFile_SaveObject_Serialized(varConfig_KARTICA_DJELATNIK, app_directory & "\" & str_CONFIG_FILE_NAME_kartica_djelatnik)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try
            ' With no active row, for example in an empty grid, nothing happens.
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Return
            ' The flag is set and UpdateData commits the cell to the bound table only when
            ' mod_settings_E_D_I_T___R_O_W returns True.
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                Me.UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            ' Applies the shared skin to the form and every control, then chooses the input style
            ' from the licence program type.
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

            ' PC: tipke i opis tipki; ostale vrste programa: botuni na ekranu.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            ' On PC the six on-screen buttons are hidden and the key legend is shown. Elsewhere it
            ' is the reverse, and only on PC does the grid fill the form.
            UltraButton_Izmjena.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            UltraButton_page_up.Visible = Not IsPC
            UltraButton_up.Visible = Not IsPC
            UltraButton_down.Visible = Not IsPC
            UltraButton_page_down.Visible = Not IsPC
            lbl_F_options.Visible = IsPC
            If IsPC Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190010" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Buttons"
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            ' The button's Name is what mod_ultra_grid_NavigateBtnPresseed receives, so renaming
            ' these buttons changes what that call gets.
            Dim varSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, varSender.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Izmjena.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch goes by the control's Name string. A renamed button matches no Case and
            ' does nothing.
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena"
                    StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190012" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UltraGrid_Main"
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on the row that keyboard or button navigation has just
            ' activated.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are first hidden and made non-editable. Then only Settings_Name and
            ' Settings_Value are set up again, with header texts, widths of 200 and 70 and
            ' alignments. These names must match the columns of the table from
            ' mod_settings_Get_Settings_DTable_Empty.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' AutoFree row sizing, capped at 6 lines, together with multi-line cells lets a long
            ' setting name wrap inside its row instead of being cut off.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", str_GridHeader_NAZIV_POSTAVKE, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", str_GridHeader_VRIJEDNOST, "", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6190014" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
