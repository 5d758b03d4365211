Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' Certifikat poslužitelja porezne uprave (cert_posl\cis.porezna-uprava.hr.cer): podaci o certifikatu
''' i je li u spremistu pouzdanih korijenskih certifikata trenutnog korisnika (CurrentUser\Root);
''' F8 / gumb Instalacija ga dodaje u spremiste.
''' </summary>
Public Class frm_Service_Pod_Fiskal_CETRIFIKAT_POSLUZITELJ

    ''' <summary>
    ''' Certificate read from the server certificate file by Display_Certifikat_Info. It is Nothing
    ''' until that method runs and whenever loading fails. Certifikat_Instaliran and
    ''' StartOption_INSTALACIJA both read it, so each of them needs a loaded value.
    ''' </summary>
    Private var_Certifikat As X509Certificate2

    ''' <summary>
    ''' Styles and captions are set here, but the certificate details are not loaded. The caller
    ''' must call Display_Certifikat_Info before showing the form; otherwise F8 does nothing,
    ''' because var_Certifikat is still Nothing.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77099000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Pod_Fiskal_CETRIFIKAT_POSLUZITELJ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Setting DialogResult closes the form when it is shown modally.
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = DialogResult.Cancel
            ElseIf e.KeyCode = Keys.F8 Then
                StartOption_INSTALACIJA()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77099001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.str_UC_Admin_tool_ser_POD_FIS_POSLUZITELJSKI_CERTIFIKAT
            lbl_main.Text = mod_LANGUAGE.str_UC_Admin_tool_ser_POD_FIS_POSLUZITELJSKI_CERTIFIKAT
            lbl_description.Text = "Certifikat poslužitelja porezne uprave kojemu računalo vjeruje kod spajanja na servis fiskalizacije."
            lbl_stat_1.Text = mod_LANGUAGE.str_Podes_Certifikat_LblStat_11
            lbl_stat_2.Text = mod_LANGUAGE.str_Podes_Certifikat_LblStat_1
            lbl_stat_3.Text = mod_LANGUAGE.str_Podes_Certifikat_LblStat_2
            lbl_stat_4.Text = mod_LANGUAGE.str_Podes_Certifikat_LblStat_3
            lbl_stat_5.Text = mod_LANGUAGE.str_Podes_Certifikat_LblStat_4
            lbl_stat_6.Text = mod_LANGUAGE.str_Podes_Certifikat_LblStat_6
            lbl_stat_7.Text = "Otisak:"
            lbl_stat_8.Text = "Datoteka:"
            lbl_F_options.Text = "F8 - Instalacija certifikata        ESC - Izlaz"
            UltraButton_Instalacija.Text = "Instalacija"
            UltraButton_Cancel.Text = "Izlaz"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77099002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            For Each lbl As Label In New Label() {lbl_stat_1, lbl_stat_2, lbl_stat_3, lbl_stat_4, lbl_stat_5, lbl_stat_6, lbl_stat_7, lbl_stat_8}
                SET_GUI_FORMS_LABEL_STATIC(lbl)
            Next
            For Each lbl As Label In New Label() {lbl_status, lbl_Izdavatelj, lbl_Datum_izdavanja, lbl_Datum_isteka, lbl_Serijski_broj, lbl_Subjekt, lbl_Otisak, lbl_Datoteka}
                SET_GUI_FORMS_LABEL_STATIC2(lbl)
            Next
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Instalacija)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            Dim IsTouch As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            UltraButton_Instalacija.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            lbl_F_options.Visible = Not IsTouch
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77099003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Display_Certifikat_Info()
        Try
            ' The path joins the application folder with a configured relative file name. It is
            ' shown in lbl_Datoteka even when loading fails, so the user can see which file was
            ' expected.
            Dim strPath As String = app_directory & "\" & str_CONFIG_FILE_NAME_Certifikat_Posluzitelj
            lbl_Datoteka.Text = strPath
            ' Cleared before loading, so a failed reload cannot leave an earlier certificate in
            ' place for the installed check or for installation.
            var_Certifikat = Nothing
            Try
                ' The X509Certificate2 constructor throws when the file is missing or is not a
                ' readable certificate. The inner Catch turns that into the status text instead of
                ' ending the method in the outer handler.
                var_Certifikat = New X509Certificate2(strPath)
            Catch ex As Exception
                lbl_status.Text = str_Podes_Certifikat_Status_GRESKA & " - " & ex.Message
            End Try

            ' Without a certificate, every detail label shows "-" and the method returns before
            ' Certifikat_Instaliran, which would otherwise read the thumbprint of Nothing.
            If var_Certifikat Is Nothing Then
                lbl_status.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                For Each lbl As Label In New Label() {lbl_Izdavatelj, lbl_Datum_izdavanja, lbl_Datum_isteka, lbl_Serijski_broj, lbl_Subjekt, lbl_Otisak}
                    lbl.Text = "-"
                Next
                Exit Sub
            End If

            lbl_Izdavatelj.Text = var_Certifikat.Issuer
            lbl_Datum_izdavanja.Text = var_Certifikat.GetEffectiveDateString
            lbl_Datum_isteka.Text = var_Certifikat.GetExpirationDateString
            lbl_Serijski_broj.Text = var_Certifikat.SerialNumber
            lbl_Subjekt.Text = var_Certifikat.Subject
            lbl_Otisak.Text = var_Certifikat.Thumbprint

            ' The status depends only on whether the current user's root store holds a certificate
            ' with the same thumbprint; issuer and subject are not compared.
            If Certifikat_Instaliran() Then
                lbl_status.Text = "INSTALIRAN"
                lbl_status.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
            Else
                lbl_status.Text = "NIJE INSTALIRAN"
                lbl_status.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77099004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Function Certifikat_Instaliran() As Boolean
        ' Looks in the current user's trusted root store, not the machine store. This is the same
        ' store that StartOption_INSTALACIJA adds the certificate to.
        Dim storeP As New X509Store(StoreName.Root, StoreLocation.CurrentUser)
        storeP.Open(OpenFlags.ReadOnly)
        ' validOnly is False, so an expired or otherwise unverified copy found in the store still
        ' counts as installed.
        Dim objCollP As X509Certificate2Collection = storeP.Certificates.Find(X509FindType.FindByThumbprint, var_Certifikat.Thumbprint, False)
        storeP.Close()
        ' The store is closed before the count is read; the returned collection stays usable after
        ' Close.
        Return objCollP.Count <> 0
    End Function

    Public Sub StartOption_INSTALACIJA()
        Try
            ' There is nothing to install when the file could not be loaded.
            If var_Certifikat Is Nothing Then Exit Sub
            ' The add is skipped when the thumbprint is already present, so repeated F8 presses
            ' only refresh the display.
            If Not Certifikat_Instaliran() Then
                Dim storeP As New X509Store(StoreName.Root, StoreLocation.CurrentUser)
                storeP.Open(OpenFlags.ReadWrite)
                ' Adding to the current user's root store makes Windows ask the user for
                ' confirmation. If the user refuses, Add throws, and the Catch below shows the
                ' exception message.
                storeP.Add(var_Certifikat)
                storeP.Close()
                Dim FormMsg As New frm_Pub_MESSAGEBOX(msgbox_startup_Certifikat_Posluzitelj_UspjesnoInstaliran, Enum_MessageBox.MSG_INFO)
                FormMsg.ShowDialog()
            End If
            ' Reloads the file and checks the store again, so the status label turns to installed
            ' after a successful add.
            Display_Certifikat_Info()
        Catch ex As Exception
            ' Unlike the other handlers in this form, this failure is shown to the user as well as
            ' logged.
            Dim FormMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FormMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77099005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Instalacija.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch relies on the designer names of the buttons; renaming a button silently
            ' stops its action.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Instalacija" : StartOption_INSTALACIJA()
                Case "UltraButton_Cancel" : Me.DialogResult = DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77099006" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
