''' <summary>
''' Adds hour-period and percentage columns to the caller's table itself, so a second instance built
''' on the same table fails on duplicate columns.
''' </summary>
Public Class cls_izvj_Rest_PRODAJA_PO_SATIMA
    Public Selected_Day_Start As Date
    Public Selected_Day_End As Date
    Public ResList_Dtable As DataTable
    Public ResList_Dview As DataView
    '
    Public SortBy_Index As Integer
    Public SortBy_Description As String
    '
    '
    Public Sub New(ByVal dayStart As Date, ByVal dayEnd As Date, ByVal resDTable As DataTable)
        ' The three columns are added before any row is read, so if a later step throws, the
        ' caller's table keeps the new, partly filled columns.
        Try
            '
            Selected_Day_Start = dayStart
            Selected_Day_End = dayEnd
            '
            ResList_Dtable = resDTable
            ' The table must already have "Total" and "Hour" columns; both are read for every row
            ' in the loops below.
            ResList_Dtable.Columns.Add("Hour_Period", Type.GetType("System.String"))
            ResList_Dtable.Columns.Add("Percent_Double", Type.GetType("System.Double"))
            ResList_Dtable.Columns.Add("Percent_String", Type.GetType("System.String"))
            '
            Dim I As Integer
            '
            Dim Total_SUM As Double = 0
            ' The grand total is needed before any row's share can be computed.
            For I = 0 To ResList_Dtable.Rows.Count - 1
                Total_SUM += mod_convert_data_DB_To_APP_Get_DOUBLE(ResList_Dtable.Rows(I)("Total"))
            Next
            '
            Dim Total As Double = 0
            ' These working variables are reused and overwritten for every row, so no value
            ' carries over from one row to the next.
            Dim Hour As Integer = 0
            Dim Percent As Double = 0
            '
            Dim Percent_String As String = ""
            Dim Hour_Period As String = ""
            '
            Dim Helper_String_1 As String = ""
            Dim Helper_String_2 As String = ""
            '
            For I = 0 To ResList_Dtable.Rows.Count - 1
                '
                Total = mod_convert_data_DB_To_APP_Get_DOUBLE(ResList_Dtable.Rows(I)("Total"))
                Hour = mod_convert_data_DB_To_APP_Get_INTEGER(ResList_Dtable.Rows(I)("Hour"))
                '
                Helper_String_1 = Hour.ToString
                Helper_String_2 = (Hour + 1).ToString
                '
                If (Helper_String_1.Length = 1) Then Helper_String_1 = "0" & Helper_String_1
                If (Helper_String_2.Length = 1) Then Helper_String_2 = "0" & Helper_String_2
                '
                Percent = 100 * Total / Total_SUM
                ' E.g. 12.5 gives "12.50 %"; the separators follow the current culture.
                Percent_String = Percent.ToString("####,##0.00") & " %"
                Hour_Period = Helper_String_1 & " - " & Helper_String_2 & " h"
                '
                ResList_Dtable.Rows(I)("Percent_Double") = Percent
                ResList_Dtable.Rows(I)("Percent_String") = Percent_String
                ResList_Dtable.Rows(I)("Hour_Period") = Hour_Period
                '
            Next
            '
            ResList_Dview = ResList_Dtable.DefaultView
            '
            SortBy_Index = -1
            ' The constructor sets no sort on the view, so the rows keep the table's order until a
            ' caller changes these fields or the view.
            SortBy_Description = ""
            '
        Catch ex As Exception
            ' Errors are logged and passed on to the caller.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6633436676" & vbCrLf & ex.ToString)
            Throw
        End Try
    End Sub
    '
End Class
