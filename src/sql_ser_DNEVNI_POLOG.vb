''' <summary>
''' An item starts with ID -1, amount 0 and its creation time; the list holds a table and a view.
''' </summary>
Public Class cls_ser_DNEVNI_POLOG_Item
    Public ID As Integer = -1
    Public Nadnevak As Date = Now
    Public Iznos As Double = 0
End Class
Public Class cls_ser_DNEVNI_POLOG_List
    Public BlagajnaList_DView As DataView
    Public BlagajnaList_DTable As DataTable
End Class
