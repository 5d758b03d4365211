''' <summary>
''' Serializable settings: a USE_MANUAL_START flag and the SQL service name.
''' </summary>
<Serializable()> Public Class cls_settings_sql_service
    Public USE_MANUAL_START As Boolean
    Public SQL_Service_NAME As String
End Class
