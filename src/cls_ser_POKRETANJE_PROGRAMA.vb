''' <summary>
''' Keeps a start day and an end day together with a result table, its view and the sort settings.
''' </summary>
Public Class cls_ser_POKRETANJE_PROGRAMA
    Public Selected_Day_Start As Date
    Public Selected_Day_End As Date
    Public ResultDTable As DataTable
    Public ResultDView As DataView
    Public SortBy_Index As Integer
    Public SortBy_Description As String
End Class
