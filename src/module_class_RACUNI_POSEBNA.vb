''' <summary>
''' Two plain data holders with no methods. The first carries a time range and a set of ID and name
''' filter pairs, each pair starting at -1 and an empty string. The second bundles one such query
''' with a racuni table, its view, a total and the chosen sort.
''' </summary>
Public Class cls_preg_Racuni_POSEBNA_Query
    Public var_UseTime_Start As DateTime
    Public var_UseTime_End As DateTime
    Public var_UseDjelatnik_ID As Integer = -1
    Public var_UseDjelatnik_Name As String = ""
    Public var_UseNacinPlacanja_ID As Integer = -1
    Public var_UseNacinPlacanja_Name As String = ""
    Public var_UseTvrtka_ID As Integer = -1
    Public var_UseTvrtka_Name As String = ""
    Public var_UseNarucitelj_ID As Integer = -1
    Public var_UseNarucitelj_Name As String = ""
    Public var_UseKasa_ID As Integer = -1
    Public var_UseKasa_Name As String = ""
    Public var_UseArtikal_ID As Integer = -1
    Public var_UseArtikal_Name As String = ""
    Public var_UseArtikalGrupa_ID As Integer = -1
    Public var_UseArtikalGrupa_Name As String = ""
    Public var_UsePopust_ID As Integer = -1
    Public var_UsePopust_Name As String = ""
    Public var_Status_ID As Integer = -1 '0 UNPAID, 10 DRAFT, 99 SENT(to printer), 100 FISCALIZED, 120 STORNIRAN
    Public var_UseNapojnica_ID As Integer = -1
    Public var_UseNapojnica_Name As String = ""
    Public var_UseFiskalizacija_ID As Integer = -1
    Public var_UseFiskalizacija_Name As String = ""
End Class

Public Class cls_preg_Racuni_POSEBNA_List
    ''' <summary>
    ''' Created together with the list, so the query details exist before any filter value is
    ''' assigned.
    ''' </summary>
    Public var_QueryDetails As New cls_preg_Racuni_POSEBNA_Query
    Public ListaRacuna_DTable As DataTable
    Public ListaRacuna_DView As DataView
    Public TOT_Total As Double = 0
    ''' <summary>
    ''' These two have no initializer, so they start as 0 and Nothing until set.
    ''' </summary>
    Public SortBy_Index As Integer
    Public SortBy_Description As String
End Class
