''' <summary>
''' Status fiskalizacije: postavke, certifikat, broj nepotpisanih racuna i napojnica, te test veze
''' (echo) sa servisom porezne uprave (F5 / gumb Test veze).
''' </summary>
Public Class frm_Service_Pod_Fiskal_STATUS

    ''' <summary>
    ''' Labels are styled and captioned here. The values appear only after DisplayCurrentConfig is
    ''' called, and the connection test runs only on request.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77098000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Pod_Fiskal_STATUS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Esc goes through StartOption_EXIT, the same path as the Izlaz button.
            If e.KeyCode = Keys.Escape Then
                StartOption_EXIT()
            ElseIf e.KeyCode = Keys.F5 Then
                StartOption_TEST_VEZE()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77098001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.str_UC_Admin_tool_ser_POD_FIS_STATUS
            lbl_main.Text = mod_LANGUAGE.str_UC_Admin_tool_ser_POD_FIS_STATUS
            lbl_description.Text = "Postavke fiskalizacije, stanje certifikata, nepotpisani računi i veza sa servisom porezne uprave."
            lbl_stat_1.Text = mod_LANGUAGE.frmMAIN_Fisk & ":"
            lbl_stat_2.Text = "Adresa servisa:"
            lbl_stat_3.Text = "Poslovni prostor:"
            lbl_stat_4.Text = "Naplatni uređaj:"
            lbl_stat_5.Text = "Slijednost:"
            lbl_stat_6.Text = "U sustavu PDV-a:"
            lbl_stat_7.Text = mod_LANGUAGE.str_Podes_Certifikat_LblStat_11
            lbl_stat_8.Text = mod_LANGUAGE.str_Podes_Certifikat_LblStat_3
            lbl_stat_9.Text = "Nepotpisani računi:"
            lbl_stat_10.Text = "Nepotpisane napojnice:"
            lbl_stat_11.Text = "Veza sa servisom:"
            lbl_F_options.Text = "F5 - Test veze        ESC - Izlaz"
            UltraButton_Test_Veze.Text = "Test veze"
            UltraButton_Cancel.Text = "Izlaz"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77098002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            For Each lbl As Label In New Label() {lbl_stat_1, lbl_stat_2, lbl_stat_3, lbl_stat_4, lbl_stat_5, lbl_stat_6, lbl_stat_7, lbl_stat_8, lbl_stat_9, lbl_stat_10, lbl_stat_11}
                SET_GUI_FORMS_LABEL_STATIC(lbl)
            Next
            For Each lbl As Label In New Label() {lbl_Fiskalizacija, lbl_Adresa, lbl_Posl_Prostor, lbl_Nap_Uredaj, lbl_Slijednost, lbl_Sustav_PDV, lbl_Certifikat, lbl_Certifikat_Istek, lbl_Nepotpisani_Racuni, lbl_Nepotpisane_Napojnice, lbl_Veza}
                SET_GUI_FORMS_LABEL_STATIC2(lbl)
            Next
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Test_Veze)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' PC - tipke, ostali tipovi programa - gumbi.
            Dim IsTouch As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            UltraButton_Test_Veze.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            lbl_F_options.Visible = Not IsTouch
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77098003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayCurrentConfig()
        Try
            ' Shows the yes or no text for fiscalization. When the licence has var_ADD_DEMO set,
            ' the demo caption is appended in brackets.
            lbl_Fiskalizacija.Text = If(varConfig_FISKALIZACIJA.v_UseFiskalizacija, str_DA, str_NE) & If(varConfig_LICENCE_WORK.var_ADD_DEMO, " (" & frmMAIN_Demo & ")", "")
            lbl_Adresa.Text = varConfig_FISKALIZACIJA.v_HostName
            ' An empty business premise or device label is shown as "-" so the line is not blank.
            lbl_Posl_Prostor.Text = If(varConfig_FISKALIZACIJA.v_PoslProstor = "", "-", varConfig_FISKALIZACIJA.v_PoslProstor)
            lbl_Nap_Uredaj.Text = If(varConfig_FISKALIZACIJA.v_NapUredaj = "", "-", varConfig_FISKALIZACIJA.v_NapUredaj)
            lbl_Slijednost.Text = varConfig_FISKALIZACIJA.v_Slijednost
            lbl_Sustav_PDV.Text = If(varConfig_FISKALIZACIJA.v_U_Sustavu_PDV, str_DA, str_NE)

            ' The certificate counts as faulty when none is loaded or when it carries an error
            ' message. OrElse stops the second check from reading a Nothing object.
            If pubCertifikat Is Nothing OrElse pubCertifikat.v_ERROR_Msg1 <> "" Then
                ' The error text is appended only when an object exists to supply it.
                lbl_Certifikat.Text = str_Podes_Certifikat_Status_GRESKA & If(pubCertifikat Is Nothing, "", " - " & pubCertifikat.v_ERROR_Msg1)
                lbl_Certifikat.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                lbl_Certifikat_Istek.Text = "-"
            Else
                lbl_Certifikat.Text = str_Podes_Certifikat_Status_ISPRAVAN
                lbl_Certifikat.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                ' Expiry is shown as day.month.year with 24-hour time.
                lbl_Certifikat_Istek.Text = pubCertifikat.v_Date_Expire.ToString("dd.MM.yyyy HH:mm")
                ' The date turns to the error color when fewer than 240 hours (10 days) remain.
                ' With 239 hours left it shows red; with 240 it shows the OK color.
                lbl_Certifikat_Istek.ForeColor = If(pubCertifikat.Certificate_Hours_Left() < 240, ObjSkin_FORMS.Form_ForeColor_Error, ObjSkin_FORMS.Form_ForeColor_OK)
            End If

            ' Counts of receipts and tips not yet signed come from the database. Zero shows in the
            ' OK color, and any other count shows in the error color.
            Dim Info As cls_fis_NEPOTPISANI_RACUNI_INFO = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_NEPOTPISANI_INFO()
            lbl_Nepotpisani_Racuni.Text = Info.Nepotpisani_Racuni_COUNT.ToString
            lbl_Nepotpisani_Racuni.ForeColor = If(Info.Nepotpisani_Racuni_COUNT = 0, ObjSkin_FORMS.Form_ForeColor_OK, ObjSkin_FORMS.Form_ForeColor_Error)
            lbl_Nepotpisane_Napojnice.Text = Info.Nepotpisane_Napojnice_COUNT.ToString
            lbl_Nepotpisane_Napojnice.ForeColor = If(Info.Nepotpisane_Napojnice_COUNT = 0, ObjSkin_FORMS.Form_ForeColor_OK, ObjSkin_FORMS.Form_ForeColor_Error)

            ' The connection status is reset to "-" on each refresh and is only filled in by
            ' StartOption_TEST_VEZE.
            lbl_Veza.Text = "-"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77098004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Echo poruka servisu (kao test veze kod pokretanja); rezultat se prikazuje u lbl_Veza.
    ''' </summary>
    Public Sub StartOption_TEST_VEZE()
        Try
            ' Echo request with a fixed text. Only success, or the returned error description, is
            ' used here.
            Dim objFISEcho As New cls_fis_ECHO
            objFISEcho.EchoMessage = "BluePOS_ECHO"
            ' The wait form receives the configured service address, the ECHO request type, the
            ' echo object, the demo flag and the database object. ShowDialog blocks until it
            ' closes, so its result is ready on the next line.
            Dim FormWaitFiskal As New frm_Pub_WAIT_FISKALIZACIJA_RACUNI(varConfig_FISKALIZACIJA.v_HostName, Nothing, Enum_WebService_Info.ECHO, objFISEcho, varConfig_LICENCE_WORK.var_ADD_DEMO, var_DatabaseObject)
            FormWaitFiskal.ShowDialog()

            ' An empty error description means the echo succeeded. The time of the test is
            ' appended so that repeated tests can be told apart.
            If FormWaitFiskal.Var_ErrorDescription = "" Then
                lbl_Veza.Text = "U REDU (" & Now.ToString("HH:mm:ss") & ")"
                lbl_Veza.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
            Else
                lbl_Veza.Text = str_Podes_Certifikat_Status_GRESKA & " - " & FormWaitFiskal.Var_ErrorDescription
                lbl_Veza.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77098005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EXIT()
        ' Setting DialogResult closes the form when it is shown modally.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Test_Veze.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch relies on the designer names of the buttons.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Test_Veze" : StartOption_TEST_VEZE()
                Case "UltraButton_Cancel" : StartOption_EXIT()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77098006" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
