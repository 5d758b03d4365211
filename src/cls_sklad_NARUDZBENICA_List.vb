''' <summary>
''' Groups a start and end date with a DataTable and DataView.
''' </summary>
Public Class cls_sklad_NARUDZBENICA_List

    Public DateStart As Date
    Public DateEnd As Date

    Public NarudzbeniceDTable As DataTable
    Public NarudzbeniceDView As DataView

End Class
