''' <summary>
''' Holds a material journal report's date range, sort choice, outbound VPC and MPC totals, source
''' article table, and result table with its view.
''' </summary>
Public Class cls_sklad_REPORT_Materijalni_Dnevnik
    Public DateStart As DateTime
    Public DateEnd As DateTime
    Public SortBy_Index As Integer = 0 '0 - Nema...
    Public SortBy_Description As String = ""

    Public Total_Izlaz_VPC As Double
    Public Total_Izlaz_MPC As Double

    Public DTable_Artikli As DataTable

    ''' <summary>
    ''' The result table gets its schema from the shared empty-table helper at construction.
    ''' ResultList_DView stays Nothing until a caller assigns it.
    ''' </summary>
    Public ResultList_DTable As DataTable = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_MATERIJALNI_DNEVNIK()
    Public ResultList_DView As DataView
End Class
