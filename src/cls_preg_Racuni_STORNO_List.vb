''' <summary>
''' Holds the same fields as the other invoice lists, over a START to END range: table, view,
''' TOT_Total starting at 0 and the sort choice.
''' </summary>
Public Class cls_preg_Racuni_STORNO_List

    '############ REPORT VARIABLE #############
    Public Selected_Day_START As Date
    Public Selected_Day_END As Date

    Public ListaRacuna_DTable As DataTable
    Public ListaRacuna_DView As DataView

    Public TOT_Total As Double = 0
    Public SortBy_Index As Integer '=2 po broju racuna asc
    Public SortBy_Description As String

    Public Sub New()

    End Sub

End Class
