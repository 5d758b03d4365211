''' <summary>
''' Korisnički podaci za posrednika Moj eRačun (korisničko ime, lozinka, e-mail), koje koristi slanje eRačuna
''' (ERacun_Send_MOJ_E_RACUN). Lozinka se prikazuje samo zvjezdicama.
''' </summary>
Public Class frm_Service_Pod_ExtSus_ERACUN_MOJ_E_RACUN
    ''' <summary>
    ''' Only the three StartOption input methods set this flag. Form_FormClosing uses it to skip
    ''' writing the Moj eRačun config file when nothing was edited.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    ''' <summary>
    ''' The value labels stay empty after construction. The caller must call DisplayCurrentConfig to
    ''' copy the stored credentials into them.
    ''' </summary>
    Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            ' Errors during setup are logged and swallowed, so the form can still open.
            mod_log_ErrorFileWrite("5891001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The whole Moj eRačun config object is saved, including fields that were not edited, and only
    ''' when at least one edit was accepted.
    ''' </summary>
    Private Sub Form_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Kod svakog zatvaranja (i ESC) spremaju se izmjene, ako ih je bilo.
            If Flag_Is_Changed Then
                modFile_SaveObject_Serialized(varConfig_EXT_SUSTAVI_MOJ_E_RACUN, app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_MojERacun)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5891002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This form has no API key, so F9 does nothing here. The keys are ESC, F4 for the username, F6
    ''' for the password and F8 for the email.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                StartOption_EXIT()
            ElseIf e.KeyCode = Keys.F4 Then
                StartOption_KORISNICKOIME()
            ElseIf e.KeyCode = Keys.F6 Then
                StartOption_LOZINKA()
            ElseIf e.KeyCode = Keys.F8 Then
                StartOption_EMAIL()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5891003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "MOJ ERAČUN"
            lbl_description.Text = "Slanje eRačuna kroz servis Moj eRačun: korisnički podaci računa kod posrednika."
            lbl_stat1.Text = "Korisnik:"
            lbl_stat2.Text = "Lozinka:"
            lbl_stat3.Text = "Email:"
            lbl_F_options_1.Text = "F4 - Korisničko ime    F6 - Lozinka"
            lbl_F_options_2.Text = "F8 - Email    ESC - Izlaz"
            UltraButton_KorisnickoIme.Text = "Korisničko ime"
            UltraButton_Lozinka.Text = "Lozinka"
            UltraButton_Email.Text = "Email"
        Catch ex As Exception
            mod_log_ErrorFileWrite("5891004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only the password is masked with stars. The username and email are copied unchanged from the
    ''' shared config.
    ''' </summary>
    Public Sub DisplayCurrentConfig()
        Try
            lbl_korisnicko_ime.Text = varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Korisnicko_Ime
            lbl_lozinka.Text = mod_PUBLIC_FUNCTIONS.mod_public_Get_StarsPasswordString(varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Lozinka)
            lbl_email.Text = varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Email
        Catch ex As Exception
            mod_log_ErrorFileWrite("5891005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            SET_GUI_FORMS_LABEL_MAIN(lbl_korisnicko_ime)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            SET_GUI_FORMS_LABEL_MAIN(lbl_lozinka)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat3)
            SET_GUI_FORMS_LABEL_MAIN(lbl_email)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_KorisnickoIme)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Lozinka)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Email)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            ' PC: samo opis tipki; ostale vrste programa: botuni na ekranu.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            ' Each program type gets exactly one visible input path: buttons on non-PC, or the two
            ' F-key legend labels on PC.
            UltraButton_KorisnickoIme.Visible = Not IsPC
            UltraButton_Lozinka.Visible = Not IsPC
            UltraButton_Email.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            lbl_F_options_1.Visible = IsPC
            lbl_F_options_2.Visible = IsPC
        Catch ex As Exception
            mod_log_ErrorFileWrite("5891006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clicks are routed by the sender's Name. The Case strings must match the designer names of
    ''' the four handled buttons.
    ''' </summary>
    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_KorisnickoIme.Click, UltraButton_Lozinka.Click, UltraButton_Email.Click, UltraButton_Cancel.Click
        Try
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_KorisnickoIme"
                    StartOption_KORISNICKOIME()
                Case "UltraButton_Lozinka"
                    StartOption_LOZINKA()
                Case "UltraButton_Email"
                    StartOption_EMAIL()
                Case "UltraButton_Cancel"
                    StartOption_EXIT()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("5891007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_KORISNICKOIME()
        Try
            ' The prompt is prefilled with the stored username, with a maximum of 50 characters.
            Dim xVAL As String = mod_INPUT.mod_Input_INSERT_TEXT(varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Korisnicko_Ime, 50, "Unesite korisničko ime (Moj eRačun)")
            ' Cancelling returns before anything is assigned, so the flag stays as it was and
            ' nothing extra is saved on close.
            If xVAL = str_SYS_KEYBOARD_CANCELED Then Return
            varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Korisnicko_Ime = xVAL
            Flag_Is_Changed = True
            lbl_korisnicko_ime.Text = varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Korisnicko_Ime
        Catch ex As Exception
            ' The user sees the error through the shared message box, and the full exception is
            ' also written to the error log.
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("5891008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_LOZINKA()
        Try
            ' The prompt starts blank, so the stored password is never echoed into the editor.
            ' Whatever is confirmed, up to 40 characters, overwrites it.
            Dim xVAL As String = mod_INPUT.mod_Input_INSERT_TEXT("", 40, "Unesite lozinku (Moj eRačun)")
            If xVAL = str_SYS_KEYBOARD_CANCELED Then Return
            varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Lozinka = xVAL
            Flag_Is_Changed = True
            ' The label is refreshed through the star-masking helper, the same as in
            ' DisplayCurrentConfig.
            lbl_lozinka.Text = mod_PUBLIC_FUNCTIONS.mod_public_Get_StarsPasswordString(varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Lozinka)
        Catch ex As Exception
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("5891009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL()
        Try
            ' The email prompt starts from the current value and allows 50 characters.
            Dim xVAL As String = mod_INPUT.mod_Input_INSERT_TEXT(varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Email, 50, "Unesite e-mail adresu")
            If xVAL = str_SYS_KEYBOARD_CANCELED Then Return
            varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Email = xVAL
            Flag_Is_Changed = True
            lbl_email.Text = varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Email
        Catch ex As Exception
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("5891010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EXIT()
        Try
            ' Zatvaranje modalne forme pokreće FormClosing, koji sprema izmjene.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("5891011" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
