Imports System.Net.Mail

''' <summary>
''' Slanje e-mail poruke s privicima preko SMTP poslužitelja iz postavki pošiljatelja. Port -1 znači
''' "nije postavljen" pa se koristi zadani SMTP port (25). EnableSSL znači STARTTLS.
''' </summary>
Public Class cls_ser_EMAIL

    ''' <summary>
    ''' The constructor trims the server and sender address but keeps the user name and password
    ''' exactly as given.
    ''' </summary>
    Private v_SMTP_Server As String
    Private v_From As String
    Private v_UserName As String
    Private v_Password As String
    Private v_EnableSSL As Boolean
    Private v_Port As Integer

    Private v_Subject As String = ""
    Private v_Message As String = ""
    Private v_Attachments As New List(Of String)

    Public Sub New(ByVal in_SMTP_Server As String, ByVal in_From As String, ByVal in_UserName As String, ByVal in_Password As String, ByVal in_EnableSSL As Boolean, ByVal in_Port As Integer)
        ' Nothing arguments become empty strings, so SendEmailMessage can test them against ""
        ' alone.
        v_SMTP_Server = If(in_SMTP_Server, "").Trim
        v_From = If(in_From, "").Trim
        v_UserName = If(in_UserName, "")
        v_Password = If(in_Password, "")
        v_EnableSSL = in_EnableSSL
        v_Port = in_Port
    End Sub

    Public Sub Set_Subject(ByVal inSubject As String)
        v_Subject = If(inSubject, "")
    End Sub

    Public Sub Set_Message(ByVal inMessage As String)
        v_Message = If(inMessage, "")
    End Sub

    Public Sub Add_Attachment(ByVal inFileFullPath As String)
        ' An empty or Nothing path is ignored, since VB compares Nothing as equal to "".
        If inFileFullPath <> "" Then v_Attachments.Add(inFileFullPath)
    End Sub

    ''' <summary>
    ''' Šalje poruku na jednu ili više adresa (odvojenih zarezom ili točka-zarezom). Greške
    ''' poslužitelja idu pozivatelju kao iznimka.
    ''' </summary>
    Public Sub SendEmailMessage(ByVal inToAddress As String)
        If v_SMTP_Server = "" Then Throw New Exception("SMTP poslužitelj nije definiran!")
        If v_From = "" Then Throw New Exception("Adresa pošiljatelja nije definirana!")

        Using msg As New MailMessage()
            msg.From = New MailAddress(v_From)
            For Each adr As String In If(inToAddress, "").Split(New Char() {","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                If adr.Trim <> "" Then msg.To.Add(New MailAddress(adr.Trim))
            Next
            ' This check runs after parsing, so input with only separators or spaces is also
            ' rejected.
            If msg.To.Count = 0 Then Throw New Exception("Adresa primatelja nije definirana!")

            msg.Subject = v_Subject
            msg.Body = v_Message
            msg.SubjectEncoding = System.Text.Encoding.UTF8
            msg.BodyEncoding = New System.Text.UTF8Encoding(False)
            For Each pth As String In v_Attachments
                ' A missing attachment file throws here, before the SMTP connection; disposing the
                ' message also releases the attached files.
                msg.Attachments.Add(New Attachment(pth))
            Next

            Dim client As New SmtpClient(v_SMTP_Server)
            ' Only positive ports are applied, so -1 or 0 leaves the SmtpClient default port.
            If v_Port > 0 Then client.Port = v_Port
            client.EnableSsl = v_EnableSSL
            client.DeliveryMethod = SmtpDeliveryMethod.Network
            ' Credentials are set only when a user name is given; otherwise the client keeps its
            ' default credential settings.
            If v_UserName <> "" Then
                client.UseDefaultCredentials = False
                client.Credentials = New System.Net.NetworkCredential(v_UserName, v_Password)
            End If
            client.Send(msg)
        End Using
    End Sub

End Class
