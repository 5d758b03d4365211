''' <summary>
''' Edits the token and e-mail settings held in the shared varConfig_EXT_SUSTAVI_IE_RACUNI object.
''' The constructor styles the controls and loads language strings, and the caller fills the value
''' labels through DisplayCurrentConfig. Token and e-mail are changed through StartOption_TOKEN and
''' StartOption_EMAIL, which are reached by the buttons or by F4 and F8, while Escape and the Cancel
''' button go to StartOption_EXIT. Edits go straight into the shared object and are written to disk
''' only when the form closes, so every way out, Cancel included, keeps them. Each handler logs
''' failures under its own numeric prefix instead of letting them propagate.
''' </summary>
Public Class frm_Service_Pod_ExtSus_ERACUN_IE_RACUN
    Sub New()

        ' This call is required by the designer.
        Try
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.

            Display_GUI()
            ' Display_GUI runs first so styling and visibility are set before texts are assigned;
            ' neither call fills lbl_token or lbl_email.
            SetAllStaticStrings()

        Catch ex As Exception
            mod_log_ErrorFileWrite("408134100" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Pod_ExtSust_IERacuni_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The whole shared config object is serialized here, the only place this form's edits
            ' are saved; a failure is only logged, so the changes are lost without notice.
            modFile_SaveObject_Serialized(varConfig_EXT_SUSTAVI_IE_RACUNI, app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_IERacuni)
        Catch ex As Exception
            mod_log_ErrorFileWrite("408134101" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Pod_ExtSust_IERacuni_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' The shortcuts mirror the three buttons and work in both layouts chosen by
            ' Display_GUI, even when the buttons are hidden.
            If e.KeyCode = Keys.Escape Then
                StartOption_EXIT()
            ElseIf e.KeyCode = Keys.F4 Then
                StartOption_TOKEN()
            ElseIf e.KeyCode = Keys.F8 Then
                StartOption_EMAIL()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("408134102" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try

            Me.Text = mod_LANGUAGE.str_Podes_IERacuni_LblMain

            lbl_description.Text = mod_LANGUAGE.str_Podes_IERacuni_LblDescription
            lbl_stat1.Text = mod_LANGUAGE.str_PT_TOKEN
            lbl_stat3.Text = mod_LANGUAGE.str_PT_EMAIL

            lbl_F_options_1.Text = mod_LANGUAGE.str_Podes_IERacuni_Foptions_1
            lbl_F_options_2.Text = mod_LANGUAGE.str_Podes_IERacuni_Foptions_2

            UltraButton_Token.Text = mod_LANGUAGE.str_Btn_TOKEN
            UltraButton_Email.Text = mod_LANGUAGE.str_Btn_EMAIL

        Catch ex As Exception
            mod_log_ErrorFileWrite("408134103" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayCurrentConfig()
        Try
            ' The token label gets the result of mod_public_Get_StarsPasswordString, not the raw
            ' token, while the e-mail is shown as stored.
            lbl_token.Text = mod_PUBLIC_FUNCTIONS.mod_public_Get_StarsPasswordString(varConfig_EXT_SUSTAVI_IE_RACUNI.v_Token)
            lbl_email.Text = varConfig_EXT_SUSTAVI_IE_RACUNI.v_Email
        Catch ex As Exception
            mod_log_ErrorFileWrite("408134104" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)

            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat3)

            SET_GUI_FORMS_LABEL_MAIN(lbl_token)
            SET_GUI_FORMS_LABEL_MAIN(lbl_email)

            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Token)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Email)

            ' On the PC program type the buttons are hidden and the F-key hint labels are shown,
            ' so the form is driven by keyboard; any other type shows the buttons and hides the
            ' hints.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Token.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_Email.Visible = False

                lbl_F_options_1.Visible = True
                lbl_F_options_2.Visible = True
            Else
                UltraButton_Cancel.Visible = True
                UltraButton_Email.Visible = True
                UltraButton_Token.Visible = True

                lbl_F_options_1.Visible = False
                lbl_F_options_2.Visible = False
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("408134105" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Token.Click, UltraButton_Email.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch goes by the control's Name string, so renaming a button in the designer
            ' makes its click do nothing, with no error.
            Dim Clicked As Infragistics.Win.Misc.UltraButton = sender

            Select Case Clicked.Name

                Case "UltraButton_Token"
                    StartOption_TOKEN()
                Case "UltraButton_Email"
                    StartOption_EMAIL()
                Case "UltraButton_Cancel"
                    StartOption_EXIT()
            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("408134106" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_TOKEN()
        Try

            ' The prompt starts from an empty string rather than the current token; any result
            ' other than the cancel sentinel overwrites the stored token.
            Dim xTOKEN As String = mod_INPUT.mod_Input_INSERT_TEXT("", 40, str_Podes_IERacuni_keyboard_Msg_UNOS_TOKEN)

            ' A cancelled prompt returns str_SYS_KEYBOARD_CANCELED, leaving both the config and
            ' the label unchanged.
            If xTOKEN <> str_SYS_KEYBOARD_CANCELED Then

                varConfig_EXT_SUSTAVI_IE_RACUNI.v_Token = xTOKEN

                Me.lbl_token.Text = mod_PUBLIC_FUNCTIONS.mod_public_Get_StarsPasswordString(varConfig_EXT_SUSTAVI_IE_RACUNI.v_Token)

            End If

        Catch ex2 As Exception
            ' Unlike the other handlers, failures here are shown to the user in a message box
            ' before being logged.
            Dim strMsg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex2.Message)
            Dim obj_Frm_Msg As New frm_Pub_MESSAGEBOX(strMsg, Enum_MessageBox.MSG_ERROR)
            obj_Frm_Msg.ShowDialog()

            mod_log_ErrorFileWrite("408134107" & vbNewLine & ex2.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL()
        Try

            ' Unlike the token prompt, this one starts from the stored e-mail so it can be edited
            ' in place.
            Dim xEMAIL As String = mod_INPUT.mod_Input_INSERT_TEXT(varConfig_EXT_SUSTAVI_IE_RACUNI.v_Email, 50, str_Podes_IERacuni_keyboard_Msg_UNOS_EMAIL)

            If xEMAIL <> str_SYS_KEYBOARD_CANCELED Then
                varConfig_EXT_SUSTAVI_IE_RACUNI.v_Email = xEMAIL

                Me.lbl_email.Text = varConfig_EXT_SUSTAVI_IE_RACUNI.v_Email

            End If

        Catch ex2 As Exception
            Dim strMsg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex2.Message)
            Dim obj_Frm_Msg As New frm_Pub_MESSAGEBOX(strMsg, Enum_MessageBox.MSG_ERROR)
            obj_Frm_Msg.ShowDialog()

            mod_log_ErrorFileWrite("408134108" & vbNewLine & ex2.ToString)
        End Try
    End Sub

    Public Sub StartOption_EXIT()
        Try
            ' Setting DialogResult closes a form shown with ShowDialog, which raises FormClosing
            ' and saves the config; earlier edits are not undone.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("408134109" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
