''' <summary>
''' Holds list state for a single Selected_Day: the result table, its view, a TOT_Total starting at
''' 0 and the chosen sort.
''' </summary>
Public Class cls_preg_Racuni_DNEVNA_List

    '############ REPORT VARIABLE #############
    Public Selected_Day As Date

    Public ListaRacuna_DTable As DataTable
    Public ListaRacuna_DView As DataView

    Public TOT_Total As Double = 0
    Public SortBy_Index As Integer '=2 po broju racuna asc
    Public SortBy_Description As String

    Public Sub New()

    End Sub

End Class
