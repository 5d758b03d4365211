''' <summary>
''' Holds one ARTIKAL record. The four ID fields id, Kategorija_ID, pdv_id and grupa_id start at -1
''' instead of 0, while the other numbers default to 0, strings to Nothing and active to False.
''' </summary>
Public Class cls_osn_ARTIKAL_Item

    Public id As Integer = -1
    Public sifra As String
    Public sifra_KPD As String
    Public barcode As String
    Public naziv As String
    Public jmj As String

    Public Kategorija_ID As Integer = -1
    Public Kategorija_Name As String

    Public pdv_id As Integer = -1
    Public pdv_naziv As String
    Public pdv_postotak As Double
    Public pdv_type As Double

    Public cijena_vpc As Double

    Public cijena_mpc_1 As Double
    Public cijena_mpc_2 As Double
    Public cijena_mpc_3 As Double


    Public min_kol_skladiste As Double


    Public grupa_id As Integer = -1
    Public grupa_naziv As String

    Public povratna_naknada As Double

    Public opis As String

    Public index_color As Integer
    Public index_size As Integer

    Public active As Boolean
    Public kalo As Integer

End Class
