''' <summary>
''' Serializable settings holder with a single DataTable field, Emails_DTable, and no methods.
''' </summary>
<System.Serializable()> Public Class cls_settings_email_recipients
    Public Emails_DTable As DataTable
End Class
