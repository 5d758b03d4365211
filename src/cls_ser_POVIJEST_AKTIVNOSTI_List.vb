''' <summary>
''' Keeps the caller's result table and its DefaultView for display, together with the chosen date
''' range, and starts the sort fields at -1 and an empty string. The table's columns and rows are
''' not changed, and the stored dates are not used to filter it.
''' </summary>
Public Class cls_ser_POVIJEST_AKTIVNOSTI_List
    Public Selected_Day_Start As Date
    Public Selected_Day_End As Date
    Public ResList_Dtable As DataTable
    Public ResList_Dview As DataView
    '
    Public SortBy_Index As Integer
    Public SortBy_Description As String
    '
    Public Sub New(ByVal dayStart As Date, ByVal dayEnd As Date, ByVal resDTable As DataTable)
        Try
            '
            Selected_Day_Start = dayStart
            Selected_Day_End = dayEnd
            '
            ResList_Dtable = resDTable
            ResList_Dview = ResList_Dtable.DefaultView
            '
            SortBy_Index = -1
            SortBy_Description = ""
            '
        Catch ex As Exception
            ' A failure is only logged, which can leave fields unset.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("578654477" & vbCrLf & ex.ToString)
        End Try
    End Sub
End Class
