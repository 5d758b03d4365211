''' <summary>
''' Pairs a DataTable with a DataView and has no logic of its own.
''' </summary>
Public Class cls_osn_GRUPA_ARTIKALA_List
    Public Lista_DTable As DataTable
    Public Lista_DView As DataView
End Class
