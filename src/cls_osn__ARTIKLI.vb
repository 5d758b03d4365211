''' <summary>
''' Holds list state with no logic of its own: query values defaulting to -1 or empty strings, sort
''' and filter choices, search text, and a DataTable with its DataView. cls_osn__LIST keeps only the
''' table and view pair.
''' </summary>
Public Class cls_osn_ARTIKAL_List

    Public Query_ar_id_pk As Integer = -1
    Public Query_ar_kat_id_fk As Integer = -1
    Public Query_ar_grupa_id_fk As Integer = -1
    Public Query_ar_sifra As String = ""
    Public Query_ar_barcode As String = ""

    'v 1.1.27
    Public Query_ar_is_active As Integer = -1

    Public Lista_DTable As DataTable
    Public Lista_DView As DataView

    Public SortBy_Index As Integer
    Public SortBy_Description As String

    Public Filter_Main_Index As Integer
    Public Filter_Main_Description As String

    Public Filter_Search_Text As String

End Class

Public Class cls_osn__LIST

    Public Lista_DTable As DataTable
    Public Lista_DView As DataView


End Class
