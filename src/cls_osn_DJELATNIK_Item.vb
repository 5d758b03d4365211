''' <summary>
''' Holds one DJELATNIK record. ID starts at -1, the strings at Nothing and both dates at the Date
''' default value.
''' </summary>
Public Class cls_osn_DJELATNIK_Item

    Public ID As Int32 = -1
    Public Aktivan As Boolean
    Public OIB As String

    Public Naziv As String
    Public Oznaka As String
    Public Lozinka As String
    Public BarCode As String

    Public Adresa As String
    Public Mjesto As String
    Public Tel1 As String
    Public Tel2 As String

    Public Status As String
    Public Datum_PocetakRada As Date
    Public Datum_ZavrsetakRada As Date
    Public Zabiljeska As String

End Class
