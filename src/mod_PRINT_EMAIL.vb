Imports Microsoft.Reporting.WinForms
Imports BluePOSM.mod_CONSTANTS

''' <summary>
''' Slanje A4 izvještaja e-mailom: izvještaj se sprema kao PDF u privremenu mapu i šalje odabranom
''' primatelju s naslovom i tekstom iz postavki e-maila, preko pošiljatelja iz postavki slanja.
''' </summary>
Module mod_PRINT_EMAIL

    ''' <summary>
    ''' Vrijednosti odgovaraju Index stupcu mod_datatables_get_EMAIL_SEND_POSTAVKE.
    ''' </summary>
    Public Enum Enum_EMAIL_Senders_Settigns
        BLUEPOS_REPORTS = 1
        PRILAGODENI = 2
    End Enum

    ''' <summary>
    ''' Vrijednosti odgovaraju Index stupcu mod_datatables_get_EMAIL_DEFAULT_PROVIDERS.
    ''' </summary>
    Public Enum Enum_EMAIL_PREDEFINED_SENDER
        BLUEPOS_REPORTS_HR = 1
    End Enum

    Public Sub mod_print_email_EMAIL_SEND(ByVal PrintIndex As Enum_PrintIndex, ByVal FileName As String, ByVal PrintObj As Object)
        Dim Sender As cls_settings_email_senders_prilagodeni = mod_print_email_Get_SENDER()

        Dim ToAddress As String = mod_print_email_Get_RECIPIENT()
        If ToAddress = "" Then Exit Sub

        Dim fullFileName As String = mod_filesystem_temp_folder_CREATE_CURRENT_TEMP_DIRECTORY() & mod_public_Check_And_CorrectFileName(FileName.Trim & ".pdf")

        Dim oldCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim rpt As New LocalReport
            CreateLocalReport(rpt, PrintObj, PrintIndex)
            Dim objPdf As New cls_rest_REPORT_TO_PDF
            objPdf.PrintReport(rpt, fullFileName)

            Dim objMail As New cls_ser_EMAIL(Sender.SMTP_Server, Sender.Email_Address, Sender.UserName, Sender.Password, Sender.Use_SSL, Sender.Port)
            objMail.Set_Subject(varConfig_EMAIL_TEXT.Naslov)
            objMail.Set_Message(varConfig_EMAIL_TEXT.GetMailSadrzaj())
            objMail.Add_Attachment(fullFileName)
            objMail.SendEmailMessage(ToAddress)
        Finally
            Cursor.Current = oldCursor
        End Try

        Dim frmInfo As New frm_Pub_MESSAGEBOX("E-mail je poslan na adresu " & ToAddress & ".", Enum_MessageBox.MSG_INFO)
        frmInfo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Pošiljatelj prema postavkama slanja. Predefinirani pošiljatelj nema svoj poslužitelj u ovoj
    ''' instalaciji, pa se tada traži prilagođeni pošiljatelj. Nepotpuni podaci javljaju se iznimkom.
    ''' </summary>
    Public Function mod_print_email_Get_SENDER() As cls_settings_email_senders_prilagodeni
        If varConfig_EMAIL_SENDER_SETTINS Is Nothing OrElse varConfig_EMAIL_SENDER_SETTINS.Email_Settings_Index_Enum <> Enum_EMAIL_Senders_Settigns.PRILAGODENI Then
            Throw New Exception("Predefinirani pošiljatelj nije dostupan. U postavkama slanja e-maila odaberite prilagođenog pošiljatelja.")
        End If
        Dim Sender As cls_settings_email_senders_prilagodeni = varConfig_EMAIL_SENDER_PRILAGODENI
        If Sender Is Nothing OrElse Sender.SMTP_Server = "" OrElse Sender.Email_Address = "" Then
            Throw New Exception("Prilagođeni pošiljatelj nije definiran (e-mail adresa i SMTP poslužitelj).")
        End If
        Return Sender
    End Function

    ''' <summary>
    ''' Primatelj iz liste primatelja: jedan se uzima odmah, između više njih bira korisnik.
    ''' Vraća "" kad primatelja nema ili je odabir prekinut.
    ''' </summary>
    Public Function mod_print_email_Get_RECIPIENT() As String
        Dim dt As DataTable = Nothing
        If varConfig_EMAIL_RECIPIENTS IsNot Nothing Then dt = varConfig_EMAIL_RECIPIENTS.Emails_DTable
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            Dim frmErr As New frm_Pub_MESSAGEBOX("Nije definiran niti jedan primatelj e-maila (Servis - Podešavanje - E-mail - Primatelji).", Enum_MessageBox.MSG_ERROR)
            frmErr.ShowDialog()
            Return ""
        End If
        If dt.Rows.Count = 1 Then Return mod_convert_data_DB_To_APP_Get_TEXT(dt.Rows(0)("Email_Address"))

        Dim dv As New DataView(dt)
        dv.Sort = "SortIndex"
        Dim frmSel As New frm_Pub_LIST_SELECT_SMALL
        frmSel.enum_CurFormSelectListSmall = Enum_SelectListSmall.EMAIL_RECIPIENT_LIST
        frmSel.SetData(dv.ToTable)
        frmSel.ShowDialog()
        If frmSel.DialogResult <> DialogResult.OK Then Return ""
        Return mod_convert_data_DB_To_APP_Get_TEXT(frmSel.sel_SortByRow.Cells("Email_Address").Value)
    End Function

End Module
