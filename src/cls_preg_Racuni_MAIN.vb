''' <summary>
''' Holds a result table, its view, a total starting at zero, and the sort settings.
''' </summary>
Public Class cls_preg_Racuni_MAIN
    Public ListaRacuna_DTable As DataTable
    Public ListaRacuna_DView As DataView
    Public TOT_Total As Double = 0
    Public SortBy_Index As Integer
    Public SortBy_Description As String
End Class
