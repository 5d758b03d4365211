''' <summary>
''' Administratori (korisnici pozadinskog dijela): lista iz Servis_Get_ADMINISTRATORS, unos, izmjena
''' i brisanje. Lozinka i RFID prikazuju se samo kao zvjezdice (stupci *_stars).
''' </summary>
Public Class frm_Service_Info_ADMIN_List

    ''' <summary>
    ''' Holds the table most recently passed to FillGridWithData. The grid is bound to this table's
    ''' DefaultView, so the table is what the grid shows. It includes the hidden raw adm_password
    ''' and adm_rf_id columns that StartOption_IZMJENA reads back.
    ''' </summary>
    Private var_DTable As DataTable

    ''' <summary>
    ''' If InitializeComponent throws, neither Display_GUI nor SetAllStaticStrings runs. Those two
    ''' also catch and log their own errors, so a failure inside one of them does not stop the
    ''' other.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The F5, F6 and F8 keys call the same StartOption_* methods as the touch buttons in
    ''' UltraButtons_ALL_Click. Keyboard and touch modes therefore share one code path for insert,
    ''' edit and delete.
    ''' </summary>
    Private Sub frm_Service_Info_ADMIN_List_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Setting DialogResult on a form shown with ShowDialog closes it and returns
                    ' Cancel to the caller.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F5
                    StartOption_UNOS()
                Case Keys.F6
                    StartOption_IZMJENA()
                Case Keys.F8
                    StartOption_BRISANJE()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The headings and descriptions are fixed Croatian text. Only the three button captions come
    ''' from mod_LANGUAGE.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "ADMINISTRATORI"
            lbl_main.Text = "ADMINISTRATORI"
            lbl_description.Text = "Korisnici koji se prijavljuju u administraciju programa. Lozinka je broj."
            lbl_F_options_1.Text = "F5 - unos     F6 - izmjena     F8 - brisanje"
            lbl_F_options_2.Text = "ESC - izlaz"
            UltraButton_Unos.Text = mod_LANGUAGE.str_Btn_UNOS
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
            UltraButton_Brisi.Text = mod_LANGUAGE.str_Btn_BRISI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The skin colours and control styles are applied first. Visibility is then chosen by program
    ''' type, so the styling holds in both layouts.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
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
            ' IsTouch is True for every program type except PC. Touch mode shows the on-screen
            ' action and navigation buttons and hides the F-key hint labels. PC mode does the
            ' reverse.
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
            ' With no buttons visible in PC mode, the grid fills the whole form. In touch mode the
            ' grid keeps its designed size and position, leaving room for the buttons.
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' One handler serves all four navigation buttons. The button's Name is passed on, and
            ' mod_ultra_grid_NavigateBtnPresseed uses it to decide the movement, so renaming a
            ' button changes what it does.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Unos.Click, UltraButton_Izmjena.Click, UltraButton_Brisi.Click
        Try
            ' The actions are dispatched by the control's Name string, and there is no Case Else.
            ' A renamed button would match no case and do nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Unos" : StartOption_UNOS()
                Case "UltraButton_Izmjena" : StartOption_IZMJENA()
                Case "UltraButton_Brisi" : StartOption_BRISANJE()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' The active row is also marked as selected, so the highlighted row is the same row
            ' that edit and delete read through ActiveRow.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is hidden and made read-only first. Then exactly four columns are
            ' shown, at positions 0 to 3. The raw adm_password and adm_rf_id columns stay hidden,
            ' and only their star versions appear. The star columns must already exist in the
            ' bound table, which RefreshData ensures.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "adm_id_pk", mod_LANGUAGE.str_GridHeader_ID, "", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "adm_name", mod_LANGUAGE.str_GridHeader_NAZIV, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "adm_password_stars", "Lozinka", "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "adm_rf_id_stars", "RFID", "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tablica iz Servis_Get_ADMINISTRATORS s dodanim stupcima adm_password_stars i adm_rf_id_stars.
    ''' </summary>
    Public Sub FillGridWithData(ByVal in_DTable As DataTable)
        Try
            ' The row count shown in the grid caption is taken from the table, not the view. For
            ' example, three administrators give the str_PT_BROJ_STAVKI_U_LISTI text followed by "
            ' 3".
            var_DTable = in_DTable
            UltraGrid_Main.DataSource = var_DTable.DefaultView
            UltraGrid_Main.Text = mod_LANGUAGE.str_PT_BROJ_STAVKI_U_LISTI & " " & var_DTable.Rows.Count
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Ponovno cita listu iz baze, sa zvjezdicama kao EndOption_SERVIS_ADMINISTRATORI.
    ''' </summary>
    Private Sub RefreshData(ByVal in_SelectID As Integer)
        ' There is no Try here. A database or conversion error passes up to the calling
        ' StartOption_* method, which logs it and shows the message.
        Dim dt As DataTable = mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Get_ADMINISTRATORS()
        ' These two columns do not come from the database, so they are added on every reload. Each
        ' row's masked value is built from its raw password or RFID text by
        ' mod_public_Get_StarsPasswordString. The raw values stay in the table for editing.
        dt.Columns.Add("adm_password_stars", Type.GetType("System.String"))
        dt.Columns.Add("adm_rf_id_stars", Type.GetType("System.String"))
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("adm_password_stars") = mod_public_Get_StarsPasswordString(mod_convert_data_DB_To_APP_Get_TEXT(dt.Rows(i)("adm_password")))
            dt.Rows(i)("adm_rf_id_stars") = mod_public_Get_StarsPasswordString(mod_convert_data_DB_To_APP_Get_TEXT(dt.Rows(i)("adm_rf_id")))
        Next
        FillGridWithData(dt)
        ' After insert or edit, the row whose adm_id_pk equals in_SelectID is selected again, so
        ' the user stays on the record just changed.
        mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow(UltraGrid_Main, "adm_id_pk", in_SelectID)
    End Sub

    ''' <summary>
    ''' Naziv, lozinka (broj) i RFID. Odustajanje u bilo kojem koraku ne mijenja nista; kod izmjene
    ''' odustajanje od lozinke ili prazan unos zadrzava staru.
    ''' </summary>
    Private Function Input_ADMINISTRATOR(ByRef inObj As cls_ser_ADMINISTRATOR, ByVal IsNew As Boolean) As Boolean
        ' The three prompts run in order: name (up to 50 characters), password, then RFID.
        ' Cancelling at any step returns False, and the caller then discards inObj without saving.
        Dim var_Name As String = mod_INPUT.mod_Input_INSERT_TEXT(inObj.Name, 50, "Naziv administratora:")
        If var_Name = mod_INPUT.str_SYS_KEYBOARD_CANCELED Then Return False
        ' The form is repainted and pending messages are processed after each input dialog closes.
        ' This keeps the area behind the dialog redrawn before the next prompt or the database
        ' call.
        Me.Refresh()
        Application.DoEvents()
        ' A name made only of spaces counts as empty. It is rejected with an error message and
        ' returns False, the same as a cancel.
        If var_Name.Trim = "" Then
            Dim frmMsg As New frm_Pub_MESSAGEBOX("Naziv administratora nije upisan.", Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            Return False
        End If

        ' The prompt starts from -1 rather than the stored password, so the old value is never
        ' shown. The returned number is a Double, handled in three cases below.
        Dim var_Password As Double = mod_INPUT.mod_Input_INSERT_INTEGER_WITH_PASSWORD_CHARS(-1, "Lozinka administratora (broj):", Not IsNew)
        Me.Refresh()
        Application.DoEvents()
        ' There are three cases. On cancel, a new administrator is abandoned, while an edit keeps
        ' the old password and continues to RFID. A value of 0 or more is stored as whole-number
        ' text, so 4711 becomes "4711". Any other negative result leaves Password unchanged.
        If var_Password = mod_INPUT.var_Enum_KEYBOARD_NR_CANCELED Then
            If IsNew Then Return False
        ElseIf var_Password >= 0 Then
            ' Password is written to inObj before the RFID prompt. If RFID is then cancelled, the
            ' changed object is not saved, because the function still returns False.
            inObj.Password = CLng(var_Password).ToString
        End If

        ' RFID is limited to 25 characters and, unlike the name, may be left empty.
        Dim var_RFID As String = mod_INPUT.mod_Input_INSERT_TEXT(inObj.RFID, 25, "RFID kartica administratora:")
        If var_RFID = mod_INPUT.str_SYS_KEYBOARD_CANCELED Then Return False
        Me.Refresh()
        Application.DoEvents()

        ' Name and RFID are trimmed and copied into inObj only after all three prompts have
        ' succeeded.
        inObj.Name = var_Name.Trim
        inObj.RFID = var_RFID.Trim
        Return True
    End Function

    Public Sub StartOption_UNOS()
        Try
            Dim NewObj As New cls_ser_ADMINISTRATOR
            If Input_ADMINISTRATOR(NewObj, True) = False Then Exit Sub
            ' The insert call returns the new record's ID. That ID is kept on the object so
            ' RefreshData can select the new row.
            NewObj.ID = mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Insert_ADMINISTRATOR(NewObj)
            RefreshData(NewObj.ID)
        Catch ex As Exception
            ' A failure in input, insert or reload is logged with its code. The user then sees the
            ' text produced by mod_public_Get_DBase_ErrorMessage from the full exception text.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201021" & vbCrLf & ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try
            ' Edit needs an active row. With an empty grid or no activated row, nothing happens.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim CurObj As New cls_ser_ADMINISTRATOR
            ' The object is rebuilt from the active row's cells, including the hidden raw password
            ' and RFID columns. Those columns must remain in the data source for editing to work.
            CurObj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("adm_id_pk").Value)
            CurObj.Name = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("adm_name").Value)
            CurObj.Password = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("adm_password").Value)
            CurObj.RFID = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("adm_rf_id").Value)
            If Input_ADMINISTRATOR(CurObj, False) = False Then Exit Sub
            ' The update is keyed on the ID read from the row. All other fields come from
            ' Input_ADMINISTRATOR.
            mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Update_ADMINISTRATOR(CurObj)
            RefreshData(CurObj.ID)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201022" & vbCrLf & ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

    Public Sub StartOption_BRISANJE()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim var_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("adm_name").Value)
            ' The confirmation names the administrator. Any result other than OK leaves the record
            ' untouched.
            Dim frmAsk As New frm_Pub_MESSAGEBOX("Obrisati administratora " & var_Name & "?", Enum_MessageBox.MSG_QUESTION)
            frmAsk.ShowDialog()
            If frmAsk.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            Me.Refresh()
            Application.DoEvents()
            ' The ID is read from the active row only after confirmation, so the record deleted is
            ' the one that was named in the question.
            mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Delete_ADMINISTRATOR(mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("adm_id_pk").Value))
            ' -1 is passed because the deleted record's ID no longer exists to be selected again.
            RefreshData(-1)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71201023" & vbCrLf & ex.ToString)
            ' Unlike insert and edit, this message is built from ex.Message rather than the full
            ' exception text.
            Dim frmMsg As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

End Class
