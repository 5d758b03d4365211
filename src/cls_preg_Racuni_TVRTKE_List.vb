''' <summary>
''' There is no company parameter here, so the report covers all companies.
''' </summary>
Public Class cls_preg_Racuni_TVRTKE_List
    Public Selected_Day_START As Date
    Public Selected_Day_END As Date

    'lista podataka U DATATABLE
    Public ListaRacuna_DTable As Data.DataTable

    'lista podataka U VIEW
    Public ListaRacuna_DView As Data.DataView

    Public TOT_Total As Double = 0

    Public SortBy_Index As Integer
    Public SortBy_Description As String
End Class
