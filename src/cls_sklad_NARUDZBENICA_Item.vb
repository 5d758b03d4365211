''' <summary>
''' Holds one record's values: ID, Broj and Djelatnik_ID start at -1, Flag and Proknjizeno start
''' False, and the record carries its own article DataTable and DataView plus a sort index and
''' description.
''' </summary>
Public Class cls_sklad_NARUDZBENICA_Item

#Region "Variable|Property"
    Public ID As Integer = -1
    Public Broj As Integer = -1
    Public Nadnevak As Date
    Public Djelatnik_ID As Integer = -1
    Public Djelatnik_NAME As String = ""
    Public Flag As Boolean = False
    Public Napomena As String

    Public Proknjizeno As Boolean = False

    Public ArtikliList_DTable As DataTable
    Public ArtikliList_DView As DataView

    Public SortBy_Index As Integer
    Public SortBy_Description As String
#End Region

End Class
