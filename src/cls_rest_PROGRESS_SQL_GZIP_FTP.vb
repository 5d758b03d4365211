''' <summary>
''' Holds a work index, a started flag and maximum and current counters; the second constructor
''' copies all four fields from another instance into a separate snapshot.
''' </summary>
Public Class cls_rest_PROGRESS_SQL_GZIP_FTP

    Public WorkIndex_Current As Integer
    Public WorkIndex_IsStarted As Boolean
    Public Counter_MAX As Integer
    Public Counter_CURRENT As Integer

    Public Sub New()
    End Sub

    Public Sub New(inObj As cls_rest_PROGRESS_SQL_GZIP_FTP)
        WorkIndex_Current = inObj.WorkIndex_Current
        WorkIndex_IsStarted = inObj.WorkIndex_IsStarted
        Counter_MAX = inObj.Counter_MAX
        Counter_CURRENT = inObj.Counter_CURRENT
    End Sub

End Class
