''' <summary>
''' Shows the state of the fiscal certificate held in shared state and lets the user enter a new
''' certificate password, which is saved and used to reload the certificate. The constructor creates
''' the controls, styles them, then sets their texts; the certificate labels are filled only when a
''' caller runs Display_Certifikat_Info or after a password is saved. F8 or the password button runs
''' StartOption_SIFRA, which prompts for the password, keeps a masked and a plain copy in two
''' labels, and runs SaveNewConfigParams. That method writes the config file, reloads the
''' certificate and redraws the labels. Escape or the Cancel button sets DialogResult to Cancel.
''' </summary>
Public Class frm_Service_Pod_Fiskal_CETRIFIKAT

#Region "*** Form Events ***"

    ''' <summary>
    ''' InitializeComponent must run first because Display_GUI and SetAllStaticStrings use the
    ''' controls it creates; if any step throws, the error is logged and the form is still built,
    ''' possibly only partly styled.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("665900200" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_fisk_certifikat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            '*** Save all keys in the form that are used.....
            If e.KeyCode = Keys.Escape Then
                ' Setting DialogResult closes the form when it was opened with ShowDialog, the
                ' same as StartOption_EXIT.
                Me.DialogResult = DialogResult.Cancel
            ElseIf e.KeyCode = Keys.F8 Then
                ' F8 takes the same path as the password button, so the password can still be
                ' changed when Display_GUI hides the buttons.
                StartOption_SIFRA()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("665900202" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "*** Static Strings Sets ***"

    Public Sub SetAllStaticStrings()
        Try
            ' The window title and the main label show the same string.
            Me.Text = str_Podes_Certifikat_LblMain
            lbl_main.Text = str_Podes_Certifikat_LblMain
            lbl_description.Text = str_Podes_Certifikat_Description
            lbl_stat_1.Text = str_Podes_Certifikat_LblStat_1
            lbl_stat_2.Text = str_Podes_Certifikat_LblStat_2
            lbl_stat_3.Text = str_Podes_Certifikat_LblStat_3
            lbl_stat_4.Text = str_Podes_Certifikat_LblStat_4
            lbl_stat_5.Text = str_Podes_Certifikat_LblStat_5
            lbl_stat_6.Text = str_Podes_Certifikat_LblStat_6
            lbl_stat_7.Text = str_Podes_Certifikat_LblStat_7
            lbl_stat_10.Text = str_Podes_Certifikat_LblStat_10


            lbl_stat_11.Text = str_Podes_Certifikat_LblStat_11

            '*** Ultra Buttons ***
            UltraButton_Sifra_Certifikat.Text = str_Podes_Certifikat_Btn_SIFRA_CERTIFIKATA

            lbl_F_options_1.Text = str_Podes_Certifikat_Foptions_1
            lbl_F_options_2.Text = str_Podes_Certifikat_Foptions_2
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("665900203" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "*** GUI Sets ***"
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            '*** Set all labels ***
            SET_GUI_FORMS_LABEL_MAIN(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)

            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_5)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_6)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_7)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_10)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_11)

            ' The masked password label gets the main-label style, unlike the certificate value
            ' labels below it, which use the STATIC2 style.
            SET_GUI_FORMS_LABEL_MAIN(lbl_cert_password)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Izdavatelj)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_status)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Datum_izdavanja)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Datum_isteka)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Serijski_broj)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Verzija)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Subjekt)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Dodatan_opis)

            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)

            '*** Set all ultra buttons ***
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Sifra_Certifikat)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)


            ' In the PC program type the buttons are hidden and the F-key hint labels are shown;
            ' any other type gets the buttons and no hints. Each branch sets all four controls, so
            ' neither relies on the designer defaults.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                '*** PC *********************************************************************
                UltraButton_Sifra_Certifikat.Visible = False
                UltraButton_Cancel.Visible = False

                lbl_F_options_1.Visible = True
                lbl_F_options_2.Visible = True
            Else
                UltraButton_Sifra_Certifikat.Visible = True
                UltraButton_Cancel.Visible = True

                lbl_F_options_1.Visible = False
                lbl_F_options_2.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("665900204" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region

#Region "*** START OPTIONS ***"

    Public Sub Display_Certifikat_Info()
        Try
            ' There are three outcomes: a loaded certificate with an empty error message is shown
            ' as valid; a loaded certificate with an error message still shows its details but in
            ' error colours; and no certificate at all shows "-" placeholders with only the error
            ' message.
            If Not pubCertifikat.v_certificate Is Nothing Then

                If pubCertifikat.v_ERROR_Msg1 = "" Then

                    lbl_status.Text = str_Podes_Certifikat_Status_ISPRAVAN
                    lbl_status.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK

                    lbl_Izdavatelj.Text = pubCertifikat.v_certificate.Issuer
                    lbl_Datum_izdavanja.Text = pubCertifikat.v_certificate.GetEffectiveDateString
                    lbl_Datum_isteka.Text = pubCertifikat.v_certificate.GetExpirationDateString
                    lbl_Serijski_broj.Text = pubCertifikat.v_certificate.SerialNumber
                    lbl_Verzija.Text = pubCertifikat.v_certificate.Version
                    lbl_Subjekt.Text = pubCertifikat.v_certificate.Subject
                    lbl_Dodatan_opis.Text = pubCertifikat.v_private_key
                    lbl_Dodatan_opis.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK

                Else

                    lbl_status.Text = str_Podes_Certifikat_Status_GRESKA
                    lbl_status.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error

                    lbl_Izdavatelj.Text = pubCertifikat.v_certificate.Issuer
                    lbl_Datum_izdavanja.Text = pubCertifikat.v_certificate.GetEffectiveDateString
                    lbl_Datum_isteka.Text = pubCertifikat.v_certificate.GetExpirationDateString
                    lbl_Serijski_broj.Text = pubCertifikat.v_certificate.SerialNumber
                    lbl_Verzija.Text = pubCertifikat.v_certificate.Version
                    lbl_Subjekt.Text = pubCertifikat.v_certificate.Subject
                    ' The error text is put in front of the private-key text, so an error "E" and
                    ' a key text "K" show as "E - K".
                    lbl_Dodatan_opis.Text = pubCertifikat.v_ERROR_Msg1 & " - " & pubCertifikat.v_private_key
                    lbl_Dodatan_opis.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                End If
            Else
                lbl_status.Text = str_Podes_Certifikat_Status_GRESKA
                lbl_status.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error

                lbl_Izdavatelj.Text = "-"
                lbl_Datum_izdavanja.Text = "-"
                lbl_Datum_isteka.Text = "-"
                lbl_Serijski_broj.Text = "-"
                lbl_Verzija.Text = "-"
                lbl_Subjekt.Text = "-"
                lbl_Dodatan_opis.Text = pubCertifikat.v_ERROR_Msg1
                lbl_Dodatan_opis.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
            End If

            ' The visible label shows one asterisk per character, while the second label keeps the
            ' plain text that SaveNewConfigParams reads back into the config.
            lbl_cert_password.Text = GetPasswordChars(varConfig_CERTIFIKAT.v_Password)
            lbl_cert_password_orig.Text = varConfig_CERTIFIKAT.v_Password

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("665900206" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a string of asterisks as long as the input, so "abc" gives "***" and an empty string
    ''' gives "". A Nothing input throws on Length, and the catch returns "".
    ''' </summary>
    Private Function GetPasswordChars(ByVal inPswd As String) As String
        Try
            Dim tmpStr As String = ""
            For i = 0 To inPswd.Length - 1
                tmpStr = tmpStr & "*"
            Next

            Return tmpStr
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The order matters: the password is copied into the config object, the object is serialized
    ''' to the settings file, the certificate is reloaded from that config, and only then are the
    ''' labels redrawn, so they show what the reload produced.
    ''' </summary>
    Public Sub SaveNewConfigParams()
        Try
            '*** NEW PARAM *****************************************************************
            varConfig_CERTIFIKAT.v_Password = lbl_cert_password_orig.Text

            ' The target path is the application directory, a backslash and the certificate
            ' settings file name.
            modFile_SaveObject_Serialized(varConfig_CERTIFIKAT, _
                                         app_directory & "\" & _
                                         str_CONFIG_FILE_NAME_CertifikatSettings)

            Init_Config_GetCertificate()
            '*******************************************************************************

            Display_Certifikat_Info()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("665900208" & vbNewLine & ex.ToString)
            ' After logging, the exception is rethrown so StartOption_SIFRA can show it to the
            ' user in a message box.
            Throw
        End Try
    End Sub

#End Region

#Region "*** ALLCONTROL BUTTONS START EVENTS ***"

    ''' <summary>
    ''' One handler serves both buttons and chooses the action by the control's Name. The Case
    ''' strings must match the designer names, and a name that matches neither Case does nothing.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Sifra_Certifikat.Click, _
                  UltraButton_Cancel.Click
        Try
            ' CType throws InvalidCastException if the sender is not an UltraButton; the exception
            ' is logged by the catch below.
            Dim whichButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Select Case whichButton.Name


                Case "UltraButton_Sifra_Certifikat"
                    '*** Start - Manual process start option *****************************************************************
                    StartOption_SIFRA()

                Case "UltraButton_Cancel"
                    '*** Cancel process start option *****************************************************************
                    StartOption_EXIT()

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("665900209" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "*** START OPTION *** "

    Public Sub StartOption_SIFRA()
        Try
            Dim tPassword As String = mod_INPUT.mod_Input_INSERT_TEXT("", 20, mod_LANGUAGE.str_Podes_Certifikat_Message_INSERT_PASSWORD)

            ' Only the keyboard's cancel sentinel is rejected, so any other result, including an
            ' empty string, is stored and saved as the new password.
            If tPassword <> str_SYS_KEYBOARD_CANCELED Then
                lbl_cert_password.Text = GetPasswordChars(tPassword)
                lbl_cert_password_orig.Text = tPassword
                ' Errors from the save reach the catch below, because SaveNewConfigParams rethrows
                ' them after logging.
                SaveNewConfigParams()
            End If

        Catch ex As Exception
            ' Failures inside SaveNewConfigParams are logged there and then passed on to this
            ' message box.
            Dim strMessage As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

            ' The error text comes from a helper that is passed the full exception string. The
            ' message box is modal, so the log line below is written only after the user closes
            ' it.
            Dim message As New frm_Pub_MESSAGEBOX(strMessage, Enum_MessageBox.MSG_ERROR)
            message.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("665900212" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_EXIT()
        Try

            ' Gives the same result as pressing Escape in the KeyDown handler.
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("665900214" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
