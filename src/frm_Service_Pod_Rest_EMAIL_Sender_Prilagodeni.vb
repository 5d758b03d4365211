''' <summary>
''' Prilagođeni pošiljatelj izvještaja: e-mail adresa, SMTP poslužitelj, korisnik, lozinka, SSL (STARTTLS) i port.
''' Otvara se za pregled (SetView_READ_ONLY); izmjena (F8) otvara uređivanje. Izmjene se spremaju kod zatvaranja.
''' </summary>
Public Class frm_Service_Pod_Rest_EMAIL_Sender_Prilagodeni
    ''' <summary>
    ''' Becomes True only after one of the StartOption_ editors stores a value; FormClosing then
    ''' publishes Var_CurrentObj to the global setting and saves it.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False
    ''' <summary>
    ''' The object passed to SetData; every editor writes straight into it, and nothing reaches
    ''' varConfig_EMAIL_SENDER_PRILAGODENI until the form closes with changes.
    ''' </summary>
    Private Var_CurrentObj As cls_settings_email_senders_prilagodeni
    ''' <summary>
    ''' Starts False, so all fields are editable until SetView_READ_ONLY is called; each
    ''' StartOption_ editor returns at once while it is True.
    ''' </summary>
    Private IsReadOnly As Boolean = False

    ''' <summary>
    ''' SetData must follow construction before any editor runs, because every editor reads
    ''' Var_CurrentObj; without it the resulting exception is caught and shown as an error message.
    ''' </summary>
    Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("7102001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Kod svakog zatvaranja (i ESC) spremaju se izmjene, ako ih je bilo.
            If Flag_Is_Changed Then
                ' The global reference is replaced by the edited object before serializing, so the
                ' rest of the program sees the new values even if writing the file then fails and
                ' is only logged.
                varConfig_EMAIL_SENDER_PRILAGODENI = Var_CurrentObj
                modFile_SaveObject_Serialized(varConfig_EMAIL_SENDER_PRILAGODENI, app_directory & "\" & str_CONFIG_FILE_NAME_Email_Sender_Prilagodeni)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("7102002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' F2 to F7 map to the six fields and F8 switches to edit mode; in read-only mode the
            ' field editors return immediately, so only F8 and ESC have an effect.
            If e.KeyCode = Keys.Escape Then
                StartOption_EXIT()
            ElseIf e.KeyCode = Keys.F2 Then
                StartOption_EMAIL()
            ElseIf e.KeyCode = Keys.F3 Then
                StartOption_SMTP()
            ElseIf e.KeyCode = Keys.F4 Then
                StartOption_KORISNICKOIME()
            ElseIf e.KeyCode = Keys.F5 Then
                StartOption_LOZINKA()
            ElseIf e.KeyCode = Keys.F6 Then
                StartOption_SSL()
            ElseIf e.KeyCode = Keys.F7 Then
                StartOption_PORT()
            ElseIf e.KeyCode = Keys.F8 Then
                SetView_EDIT()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("7102003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "PRILAGOĐENI POŠILJATELJ"
            lbl_description.Text = "Prilagođeni pošiljatelj: vlastita e-mail adresa i SMTP poslužitelj."
            lbl_stat1.Text = "Email adresa:"
            lbl_stat2.Text = "SMTP poslužitelj:"
            lbl_stat3.Text = "Korisnik:"
            lbl_stat4.Text = "Lozinka:"
            lbl_stat5.Text = "SSL:"
            lbl_stat6.Text = "Port:"
            lbl_F_options_1.Text = "F2 - Email  F3 - SMTP  F4 - Korisnik  F5 - Lozinka"
            lbl_F_options_2.Text = "F6 - SSL  F7 - Port  F8 - Izmjena  ESC - Izlaz"
            UltraButton_Email.Text = "Email"
            UltraButton_SMTP.Text = "SMTP poslužitelj"
            UltraButton_KorisnickoIme.Text = "Korisnik"
            UltraButton_Lozinka.Text = "Lozinka"
            UltraButton_SSL.Text = "SSL"
            UltraButton_Port.Text = "Port"
            UltraButton_Izmjena.Text = "Izmjena"
        Catch ex As Exception
            mod_log_ErrorFileWrite("7102004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal inObj As cls_settings_email_senders_prilagodeni)
        Try
            Var_CurrentObj = inObj
            ' SetData only copies values into the labels; it does not touch Flag_Is_Changed, so
            ' loading data alone never causes a save.
            lbl_email.Text = Var_CurrentObj.Email_Address
            lbl_smtp_server.Text = Var_CurrentObj.SMTP_Server
            lbl_korisnicko_ime.Text = Var_CurrentObj.UserName
            ' The password is never shown in clear text: the label gets the masked string from
            ' mod_public_Get_StarsPasswordString.
            lbl_lozinka.Text = mod_PUBLIC_FUNCTIONS.mod_public_Get_StarsPasswordString(Var_CurrentObj.Password)
            lbl_ssl.Text = If(Var_CurrentObj.Use_SSL, str_DA, str_NE)
            ' A port of zero or less shows as an empty label, e.g. 0 gives "" and 587 gives "587";
            ' StartOption_PORT formats it the same way.
            lbl_port.Text = If(Var_CurrentObj.Port > 0, Var_CurrentObj.Port.ToString, "")
        Catch ex As Exception
            mod_log_ErrorFileWrite("7102005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            SET_GUI_FORMS_LABEL_MAIN(lbl_email)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            SET_GUI_FORMS_LABEL_MAIN(lbl_smtp_server)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat3)
            SET_GUI_FORMS_LABEL_MAIN(lbl_korisnicko_ime)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat4)
            SET_GUI_FORMS_LABEL_MAIN(lbl_lozinka)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat5)
            SET_GUI_FORMS_LABEL_MAIN(lbl_ssl)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat6)
            SET_GUI_FORMS_LABEL_MAIN(lbl_port)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Email)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_SMTP)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_KorisnickoIme)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Lozinka)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_SSL)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Port)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            ' PC: samo opis tipki; ostale vrste programa: botuni na ekranu.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_Email.Visible = Not IsPC
            UltraButton_SMTP.Visible = Not IsPC
            UltraButton_KorisnickoIme.Visible = Not IsPC
            UltraButton_Lozinka.Visible = Not IsPC
            UltraButton_SSL.Visible = Not IsPC
            UltraButton_Port.Visible = Not IsPC
            UltraButton_Izmjena.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            lbl_F_options_1.Visible = IsPC
            lbl_F_options_2.Visible = IsPC
        Catch ex As Exception
            mod_log_ErrorFileWrite("7102006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Email.Click, UltraButton_SMTP.Click, UltraButton_KorisnickoIme.Click, UltraButton_Lozinka.Click, UltraButton_SSL.Click, UltraButton_Port.Click, UltraButton_Izmjena.Click, UltraButton_Cancel.Click
        Try
            ' Button Names must match these strings exactly; an unmatched name falls through
            ' without any action.
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Email"
                    StartOption_EMAIL()
                Case "UltraButton_SMTP"
                    StartOption_SMTP()
                Case "UltraButton_KorisnickoIme"
                    StartOption_KORISNICKOIME()
                Case "UltraButton_Lozinka"
                    StartOption_LOZINKA()
                Case "UltraButton_SSL"
                    StartOption_SSL()
                Case "UltraButton_Port"
                    StartOption_PORT()
                Case "UltraButton_Izmjena"
                    SetView_EDIT()
                Case "UltraButton_Cancel"
                    StartOption_EXIT()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("7102007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL()
        Try
            ' The same read-only guard opens every field editor, so the form stays a pure viewer
            ' until SetView_EDIT runs.
            If IsReadOnly Then Return
            Dim xVAL As String = mod_INPUT.mod_Input_INSERT_TEXT(Var_CurrentObj.Email_Address, 50, "Unesite e-mail adresu pošiljatelja")
            ' The input helper signals cancel by returning the str_SYS_KEYBOARD_CANCELED sentinel;
            ' on cancel nothing is stored and the flag stays as it was.
            If xVAL = str_SYS_KEYBOARD_CANCELED Then Return
            ' An empty result is accepted without validation and clears the address; a non-empty
            ' one must pass mod_public_Check_Email_Address, otherwise the error is shown and the
            ' old address is kept.
            If xVAL <> "" AndAlso Not mod_public_Check_Email_Address(xVAL) Then
                Dim frm_Err As New frm_Pub_MESSAGEBOX(xVAL & " - " & frm_EmailRecipients_Msg_EmailFormatError, Enum_MessageBox.MSG_ERROR)
                frm_Err.ShowDialog()
                Return
            End If
            Var_CurrentObj.Email_Address = xVAL
            Flag_Is_Changed = True
            lbl_email.Text = Var_CurrentObj.Email_Address
        Catch ex As Exception
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("7102008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_SMTP()
        Try
            If IsReadOnly Then Return
            ' The server name is not validated, so any non-cancel result, including an empty one,
            ' is stored as it is.
            Dim xVAL As String = mod_INPUT.mod_Input_INSERT_TEXT(Var_CurrentObj.SMTP_Server, 100, "Unesite SMTP poslužitelj")
            If xVAL = str_SYS_KEYBOARD_CANCELED Then Return
            Var_CurrentObj.SMTP_Server = xVAL
            Flag_Is_Changed = True
            lbl_smtp_server.Text = Var_CurrentObj.SMTP_Server
        Catch ex As Exception
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("7102009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_KORISNICKOIME()
        Try
            If IsReadOnly Then Return
            Dim xVAL As String = mod_INPUT.mod_Input_INSERT_TEXT(Var_CurrentObj.UserName, 100, "Unesite korisničko ime za SMTP")
            If xVAL = str_SYS_KEYBOARD_CANCELED Then Return
            Var_CurrentObj.UserName = xVAL
            Flag_Is_Changed = True
            lbl_korisnicko_ime.Text = Var_CurrentObj.UserName
        Catch ex As Exception
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("7102010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_LOZINKA()
        Try
            If IsReadOnly Then Return
            ' The prompt starts empty rather than pre-filled, so the stored password never appears
            ' in the input; any non-cancel result, including an empty string, replaces it.
            Dim xVAL As String = mod_INPUT.mod_Input_INSERT_TEXT("", 50, "Unesite lozinku za SMTP")
            If xVAL = str_SYS_KEYBOARD_CANCELED Then Return
            Var_CurrentObj.Password = xVAL
            Flag_Is_Changed = True
            lbl_lozinka.Text = mod_PUBLIC_FUNCTIONS.mod_public_Get_StarsPasswordString(Var_CurrentObj.Password)
        Catch ex As Exception
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("7102011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_SSL()
        Try
            If IsReadOnly Then Return
            ' The boolean prompt returns a string; only a value equal to str_D sets Use_SSL to
            ' True, and any other non-cancel value sets it to False.
            Dim xVAL As String = mod_INPUT.mod_Input_INSERT_BOOLEAN("Koristiti SSL (STARTTLS)?")
            If xVAL = str_SYS_KEYBOARD_CANCELED Then Return
            Var_CurrentObj.Use_SSL = (xVAL = str_D)
            Flag_Is_Changed = True
            lbl_ssl.Text = If(Var_CurrentObj.Use_SSL, str_DA, str_NE)
        Catch ex As Exception
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("7102012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PORT()
        Try
            If IsReadOnly Then Return
            ' The number comes back as a Double and is compared with the
            ' var_Enum_KEYBOARD_NR_CANCELED sentinel; CInt then rounds to Integer, e.g. 587 stays
            ' 587, and a value outside Integer range throws, which the catch reports.
            Dim xVAL As Double = mod_INPUT.mod_Input_INSERT_INTEGER(Var_CurrentObj.Port, "Unesite SMTP port", False)
            If xVAL = var_Enum_KEYBOARD_NR_CANCELED Then Return
            Var_CurrentObj.Port = CInt(xVAL)
            Flag_Is_Changed = True
            lbl_port.Text = If(Var_CurrentObj.Port > 0, Var_CurrentObj.Port.ToString, "")
        Catch ex As Exception
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("7102013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Pregled bez izmjena: vrijednosti se vide, a uređivanje se uključuje izmjenom (F8).
    ''' </summary>
    Public Sub SetView_READ_ONLY()
        ' Set_Edit_Buttons has no Try block, so an exception from it reaches the caller's handler.
        IsReadOnly = True
        Set_Edit_Buttons()
    End Sub

    Public Sub SetView_EDIT()
        IsReadOnly = False
        Set_Edit_Buttons()
    End Sub

    Private Sub Set_Edit_Buttons()
        Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
        ' In edit mode on a non-PC install the six field buttons show and Izmjena hides; in
        ' read-only mode it is the reverse. On a PC all of them stay hidden and F8 is used
        ' instead. The Cancel button is left as Display_GUI set it.
        For Each btn As Infragistics.Win.Misc.UltraButton In New Infragistics.Win.Misc.UltraButton() {UltraButton_Email, UltraButton_SMTP, UltraButton_KorisnickoIme, UltraButton_Lozinka, UltraButton_SSL, UltraButton_Port}
            btn.Visible = (Not IsPC) AndAlso (Not IsReadOnly)
        Next
        UltraButton_Izmjena.Visible = (Not IsPC) AndAlso IsReadOnly
    End Sub

    Public Sub StartOption_EXIT()
        Try
            ' Zatvaranje modalne forme pokreće FormClosing, koji sprema izmjene.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("7102014" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
