Public Class cls_preg_Racuni_TVRTKA_List
    Public Selected_Day_START As Date
    Public Selected_Day_END As Date

    'Parameters
    Public Tvrtka_Obj As cls_osn_TVRTKA_Item


    'lista podataka U DATATABLE
    Public ListaRacuna_DTable As Data.DataTable

    'lista podataka U VIEW
    Public ListaRacuna_DView As Data.DataView

    ''' <summary>
    ''' Starts at 0, so an empty result gives a zero total.
    ''' </summary>
    Public TOT_Total As Double = 0

    Public SortBy_Index As Integer
    Public SortBy_Description As String
End Class
