''' <summary>
''' Holds a DataTable and a DataView, with no sort or filter state.
''' </summary>
Public Class cls_osn_MJESTO_OTPREME_List
    Public Lista_DTable As DataTable
    Public Lista_DView As DataView
End Class
