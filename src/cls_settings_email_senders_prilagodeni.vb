''' <summary>
''' Serializable record of one sender's SMTP details; the constructor starts every string empty,
''' Use_SSL off and SortIndex at 1.
''' </summary>
<System.Serializable()> Public Class cls_settings_email_senders_prilagodeni
    Public Email_Address, SMTP_Server, UserName, Password As String
    Public Use_SSL As Boolean
    Public Port As Integer
    Public SortIndex As Integer
    Sub New()
        Email_Address = ""
        SMTP_Server = ""
        UserName = ""
        Password = ""
        Use_SSL = False
        ' -1 lies outside the 0–65535 TCP port range.
        Port = -1
        SortIndex = 1
    End Sub
End Class
