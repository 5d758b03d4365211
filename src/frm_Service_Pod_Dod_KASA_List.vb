''' <summary>
''' Kase (identifikacija blagajne): lista iz Servis_Get_KASE, unos, izmjena i brisanje, te odabir kase
''' ovog racunala (cnfg\bposm_kinf.bps).
''' </summary>
Public Class frm_Service_Pod_Dod_KASA_List

    ''' <summary>
    ''' The rows from DBase_Servis_Get_KASE that the grid shows. RefreshData replaces it with a
    ''' fresh query after each change.
    ''' </summary>
    Private var_DTable As DataTable
    ''' <summary>
    ''' The caller's settings object for this computer's kasa. It is changed in place, pushed into
    ''' mod_CONFIGURATION and written to disk by SaveKasaInfo.
    ''' </summary>
    Private var_KasaInfo As cls_settings_kasa_info

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keys map to the same actions as the touch buttons: Enter picks this computer's kasa, F5
    ''' inserts, F6 edits, F8 deletes and Escape closes.
    ''' </summary>
    Private Sub frm_Service_Pod_Dod_KASA_List_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                ' Enter only changes which kasa this computer uses. It does not write to the
                ' database.
                Case Keys.Enter
                    StartOption_ODABERI()
                Case Keys.F5
                    StartOption_UNOS()
                Case Keys.F6
                    StartOption_IZMJENA()
                Case Keys.F8
                    StartOption_BRISANJE()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "IDENTIFIKACIJA KASE"
            lbl_main.Text = "IDENTIFIKACIJA KASE"
            lbl_description.Text = "Popis kasa i kasa na kojoj radi ovo računalo."
            lbl_F_options_1.Text = "ENTER - odabir kase ovog računala     F5 - unos     F6 - izmjena     F8 - brisanje"
            lbl_F_options_2.Text = "ESC - izlaz"
            UltraButton_Odaberi.Text = mod_LANGUAGE.str_Btn_ODABERI
            UltraButton_Unos.Text = mod_LANGUAGE.str_Btn_UNOS
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
            UltraButton_Brisi.Text = mod_LANGUAGE.str_Btn_BRISI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203002" & vbCrLf & ex.ToString)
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
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Odaberi)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Unos)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Brisi)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            ' Any program type other than PC counts as touch. Touch mode shows all nine buttons
            ' and hides the F-key labels; PC mode reverses this and docks the grid to fill the
            ' form.
            UltraButton_Odaberi.Visible = IsTouch
            UltraButton_Unos.Visible = IsTouch
            UltraButton_Izmjena.Visible = IsTouch
            UltraButton_Brisi.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options_1.Visible = Not IsTouch
            lbl_F_options_2.Visible = Not IsTouch
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' The navigation helper picks the move from the button's Name, so these control names
            ' must stay as they are.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Odaberi.Click, UltraButton_Unos.Click, UltraButton_Izmjena.Click, UltraButton_Brisi.Click
        Try
            ' Dispatch is by control Name string. A button renamed in the designer would do
            ' nothing when clicked, without any error.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Odaberi" : StartOption_ODABERI()
                Case "UltraButton_Unos" : StartOption_UNOS()
                Case "UltraButton_Izmjena" : StartOption_IZMJENA()
                Case "UltraButton_Brisi" : StartOption_BRISANJE()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection on the active row, because every action below reads its cells
            ' through ActiveRow.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are hidden and made non-editable first. Only the id, name and
            ' description columns are then shown, in order 0 to 2.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ks_id_pk", mod_LANGUAGE.str_GridHeader_ID, "", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ks_name", mod_LANGUAGE.str_GridHeader_KASA, "", 150, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ks_description", mod_LANGUAGE.str_GridHeader_OPIS, "", 250, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before the form is used. Both later steps read var_KasaInfo, so it is
    ''' assigned before DisplayCurrentKasa and the row selection.
    ''' </summary>
    Public Sub SetData(ByVal in_DTable As DataTable, ByVal in_KasaInfo As cls_settings_kasa_info)
        Try
            var_DTable = in_DTable
            var_KasaInfo = in_KasaInfo
            ' The grid binds to the table's DefaultView, so rows must be loaded before the current
            ' kasa's row can be selected by ks_id_pk.
            UltraGrid_Main.DataSource = var_DTable.DefaultView
            DisplayCurrentKasa()
            ' Moves to the row whose ks_id_pk equals this computer's Kasa_ID, so Enter without
            ' moving keeps the same kasa.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow(UltraGrid_Main, "ks_id_pk", var_KasaInfo.Kasa_ID)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub DisplayCurrentKasa()
        ' For a kasa named K1 with description Bar, the caption is str_PT_KASA followed by " K1
        ' (Bar)". The description label also repeats the name.
        UltraGrid_Main.Text = mod_LANGUAGE.str_PT_KASA & " " & var_KasaInfo.Kasa_Name & " (" & var_KasaInfo.Kasa_Description & ")"
        lbl_description.Text = "Popis kasa i kasa na kojoj radi ovo računalo. Trenutna kasa: " & var_KasaInfo.Kasa_Name
    End Sub

    Private Sub RefreshData(ByVal in_SelectID As Integer)
        ' Reloads every kasa from the database instead of editing the local table, so the grid
        ' shows exactly what was stored after an insert, update or delete.
        var_DTable = mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Get_KASE()
        UltraGrid_Main.DataSource = var_DTable.DefaultView
        ' Selects the row given by the caller: the new row after an insert, the edited row after
        ' an update, or this computer's kasa after a delete.
        mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow(UltraGrid_Main, "ks_id_pk", in_SelectID)
    End Sub

    Private Sub SaveKasaInfo()
        ' Sets the global configuration to the same object before writing the file, so the running
        ' program uses the new kasa straight away.
        mod_CONFIGURATION.varConfig_KASA_INFO = var_KasaInfo
        ' The settings are serialised to a file under the application directory, using the file
        ' name constant from mod_CONFIGURATION. DisplayCurrentKasa then shows the change on
        ' screen.
        mod_FILESYSTEM.modFile_SaveObject_Serialized(var_KasaInfo, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_KasaInfo)
        DisplayCurrentKasa()
    End Sub

    ''' <summary>
    ''' Odabrani red postaje kasa ovog racunala.
    ''' </summary>
    Public Sub StartOption_ODABERI()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' Copies the id, name and description from the active row into the settings object.
            ' Only this computer's settings are saved here, not the database.
            var_KasaInfo.Kasa_ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ks_id_pk").Value)
            var_KasaInfo.Kasa_Name = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ks_name").Value)
            var_KasaInfo.Kasa_Description = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ks_description").Value)
            ' Errors in this method are only logged. Unlike insert, edit and delete, no message
            ' box is shown to the user.
            SaveKasaInfo()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203021" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for the name, then the description. It returns False when either prompt is cancelled or
    ''' the name is blank. The ByRef arguments are set, trimmed, only when it returns True, so
    ''' callers can pass in the current values as defaults.
    ''' </summary>
    Private Function Input_KASA(ByRef io_Name As String, ByRef io_Description As String) As Boolean
        Dim var_Name As String = mod_INPUT.mod_Input_INSERT_TEXT(io_Name, 20, "Naziv kase:")
        ' The input helper returns the str_SYS_KEYBOARD_CANCELED value on cancel, so cancelling at
        ' either prompt leaves both arguments unchanged.
        If var_Name = mod_INPUT.str_SYS_KEYBOARD_CANCELED Then Return False
        ' Repaints the form after the input window closes and before the next window or database
        ' call, so no trace of the dialog is left on screen.
        Me.Refresh()
        Application.DoEvents()
        ' A name of only spaces counts as empty and is rejected. A blank description is allowed.
        If var_Name.Trim = "" Then
            Dim frmMsg As New frm_Pub_MESSAGEBOX("Naziv kase nije upisan.", Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            Return False
        End If
        ' The current description is offered as the starting text, and the input helper receives
        ' 50 for it, against 20 for the name.
        Dim var_Desc As String = mod_INPUT.mod_Input_INSERT_TEXT(io_Description, 50, "Opis kase:")
        If var_Desc = mod_INPUT.str_SYS_KEYBOARD_CANCELED Then Return False
        Me.Refresh()
        Application.DoEvents()
        ' Trimming happens only here, after both prompts succeed. For example, "  K2 " is stored
        ' as "K2".
        io_Name = var_Name.Trim
        io_Description = var_Desc.Trim
        Return True
    End Function

    Public Sub StartOption_UNOS()
        Try
            Dim var_Name As String = ""
            Dim var_Desc As String = ""
            If Input_KASA(var_Name, var_Desc) = False Then Exit Sub
            ' The insert returns the new row's ID, which RefreshData uses to select it. Inserting
            ' does not change this computer's kasa.
            Dim NewID As Integer = mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Insert_KASA(var_Name, var_Desc)
            ' Runs only after a successful insert. If the insert throws, the grid keeps its old
            ' rows.
            RefreshData(NewID)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203022" & vbCrLf & ex.ToString)
            ' Database errors are both logged and shown to the user, turned into a message by
            ' mod_public_Get_DBase_ErrorMessage.
            Dim frmMsg As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim var_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ks_id_pk").Value)
            Dim var_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ks_name").Value)
            Dim var_Desc As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ks_description").Value)
            If Input_KASA(var_Name, var_Desc) = False Then Exit Sub
            ' The database is updated first. The local settings below are changed only if this
            ' call does not throw.
            mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Update_KASA(var_ID, var_Name, var_Desc)
            ' Kasa ovog racunala nosi naziv i opis iz liste.
            If var_ID = var_KasaInfo.Kasa_ID Then
                ' If the edited row is this computer's kasa, the saved name and description are
                ' updated too, so the caption and settings file stay in line with the database.
                var_KasaInfo.Kasa_Name = var_Name
                var_KasaInfo.Kasa_Description = var_Desc
                SaveKasaInfo()
            End If
            ' Reloads and selects the edited row again, so the user stays on the same kasa.
            RefreshData(var_ID)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203023" & vbCrLf & ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

    Public Sub StartOption_BRISANJE()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' The name is read only for the confirmation question.
            Dim var_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ks_name").Value)
            Dim frmAsk As New frm_Pub_MESSAGEBOX("Obrisati kasu " & var_Name & "?", Enum_MessageBox.MSG_QUESTION)
            frmAsk.ShowDialog()
            ' Anything other than OK from the question box stops the delete.
            If frmAsk.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            Me.Refresh()
            Application.DoEvents()
            ' The ID is read from the active row at delete time, after the confirmation and
            ' repaint.
            mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Delete_KASA(mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ks_id_pk").Value))
            ' After a delete, the grid goes back to this computer's kasa row rather than a row
            ' next to the deleted one.
            RefreshData(var_KasaInfo.Kasa_ID)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71203024" & vbCrLf & ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

End Class
