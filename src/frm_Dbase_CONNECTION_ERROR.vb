''' <summary>
''' Otvara se pri pokretanju kad test veze sa serverom baze podataka nije prošao. Prikazuje postavke veze
''' (server, korisnik, lozinka), dopušta njihovu izmjenu i ponovno testira vezu prema bazi "master". Tek
''' nakon uspješnog testa nove postavke se upisuju u postavke baze, spremaju u db_init\bpos_db_settings.set
''' i FormMode postaje CONNECTION_OK. Izlaz bez uspješne veze ostavlja CONNECTION_ERROR (program završava).
''' </summary>
Public Class frm_Dbase_CONNECTION_ERROR

    ''' <summary>
    ''' Only a successful test in StartOption_TEST_I_SPREMI sets CONNECTION_OK. Escape and the
    ''' cancel button leave the value CONNECTION_ERROR, and the caller reads this field after the
    ''' dialog closes.
    ''' </summary>
    Public FormMode As Enum_Dbase_Connection_Form_Mode = Enum_Dbase_Connection_Form_Mode.CONNECTION_ERROR

    ''' <summary>
    ''' This field is set only by SetData and is not changed until a test passes.
    ''' StartOption_TEST_I_SPREMI writes into it, so SetData must run before a test can succeed
    ''' without a null reference.
    ''' </summary>
    Private cur_DBsettings As cls_settings_dbase
    ''' <summary>
    ''' These hold the edited host, user and password. The F1 to F3 options change only these
    ''' fields, and their values reach cur_DBsettings only after a successful test.
    ''' </summary>
    Private new_HOST As String = ""
    Private new_USER As String = ""
    Private new_PASSWORD As String = ""

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            ' The form starts with no error text. Only a failed test fills this label.
            lbl_error.Text = ""
        Catch ex As Exception
            mod_log_ErrorFileWrite("3200144002000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal In_DBsettings As cls_settings_dbase)
        Try
            ' The edit fields start from the given settings, so cancelling any input keeps the
            ' value that is already stored.
            cur_DBsettings = In_DBsettings
            new_HOST = In_DBsettings.DBase_HOST
            new_USER = In_DBsettings.DBase_USER
            new_PASSWORD = In_DBsettings.DBase_PASSWORD
            DisplayData()
        Catch ex As Exception
            mod_log_ErrorFileWrite("3200144002001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub DisplayData()
        lbl_host.Text = new_HOST
        lbl_user.Text = new_USER
        lbl_password.Text = mod_public_Get_StarsPasswordString(new_PASSWORD)
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_host_stat)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_user_stat)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_password_stat)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_host)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_user)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_password)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_ERROR(lbl_error)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Host)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_User)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Password)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
        Catch ex As Exception
            mod_log_ErrorFileWrite("3200144002002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_CONNECTION_ERROR_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1
                    StartOption_HOST()
                Case Keys.F2
                    StartOption_USER()
                Case Keys.F3
                    StartOption_PASSWORD()
                Case Keys.F5
                    StartOption_TEST_I_SPREMI()
                Case Keys.Escape
                    Me.DialogResult = DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("3200144002003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Host.Click, UltraButton_User.Click, UltraButton_Password.Click, UltraButton_OK.Click, UltraButton_Cancel.Click
        Try
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Host"
                    StartOption_HOST()
                Case "UltraButton_User"
                    StartOption_USER()
                Case "UltraButton_Password"
                    StartOption_PASSWORD()
                Case "UltraButton_OK"
                    StartOption_TEST_I_SPREMI()
                Case "UltraButton_Cancel"
                    Me.DialogResult = DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("3200144002004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_HOST()
        ' A result equal to str_SYS_KEYBOARD_CANCELED means the input was cancelled, and the
        ' current host stays. Otherwise the entry is trimmed, so surrounding spaces never reach
        ' the server name.
        Dim tmp As String = mod_Input_INSERT_TEXT(new_HOST, "100", lbl_host_stat.Text)
        If tmp <> str_SYS_KEYBOARD_CANCELED Then new_HOST = tmp.Trim
        ' DisplayData runs on both paths, so the labels always match the edit fields.
        DisplayData()
    End Sub

    Sub StartOption_USER()
        Dim tmp As String = mod_Input_INSERT_TEXT(new_USER, "50", lbl_user_stat.Text)
        If tmp <> str_SYS_KEYBOARD_CANCELED Then new_USER = tmp.Trim
        DisplayData()
    End Sub

    Sub StartOption_PASSWORD()
        Dim tmp As String = mod_Input_INSERT_TEXT(new_PASSWORD, "50", lbl_password_stat.Text)
        ' Host and user are trimmed, but the password is not. Leading or trailing spaces that the
        ' user enters stay part of the password.
        If tmp <> str_SYS_KEYBOARD_CANCELED Then new_PASSWORD = tmp
        DisplayData()
    End Sub

    ''' <summary>
    ''' Isti test kao pri pokretanju (TestDbaseHOST_MAIN): otvaranje veze prema bazi "master".
    ''' </summary>
    Sub StartOption_TEST_I_SPREMI()
        ' The previous error is cleared and the form repainted before the test blocks it. This
        ' keeps stale error text off the screen during the wait.
        lbl_error.Text = ""
        Me.Refresh()

        ' The test uses the edited host, user and password and connects to the "master" database,
        ' whichever application database is configured.
        Dim SettingsObj As New cls_settings_dbase(new_HOST, "master", new_USER, new_PASSWORD, 2000)
        Dim Wait As New frm_Pub_WAIT_BW_MAIN
        Wait.enum_IndexDBAction = Enum_DB_Wait.TEST_DATABASE
        Wait.ArgumentObj_1 = SettingsObj
        ' The test method is called directly rather than through a background worker, so this call
        ' blocks until the test ends. An empty ResObj means the connection opened; anything else
        ' is the error text.
        Wait.bw_main_Subwork_TEST_DATABASE()

        If Wait.ResObj = "" Then
            cur_DBsettings.DBase_HOST = new_HOST
            cur_DBsettings.DBase_USER = new_USER
            cur_DBsettings.DBase_PASSWORD = new_PASSWORD
            ' The connection string is rebuilt before saving, so the written file holds a string
            ' that matches the new host, user and password.
            cur_DBsettings.Recalculate_CONNECTION_STRING()
            modFile_SaveObject_Serialized(cur_DBsettings, app_directory & "\" & str_CONFIG_FILE_NAME_DataBaseSettings)

            var_DBhost_OK = True
            FormMode = Enum_Dbase_Connection_Form_Mode.CONNECTION_OK
            ' Setting DialogResult closes the modal form with OK.
            Me.DialogResult = DialogResult.OK
        Else
            ' On failure nothing is written. cur_DBsettings and the settings file keep their old
            ' values, and the form stays open for another attempt.
            lbl_error.Text = CStr(Wait.ResObj)
        End If
    End Sub

End Class
