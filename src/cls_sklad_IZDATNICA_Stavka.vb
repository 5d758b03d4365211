Option Explicit On
Imports System.Data.SqlClient

''' <summary>
''' One line of an issue slip; the TOT_ fields hold line totals next to the per-unit prices.
''' </summary>
Public Class cls_sklad_IZDATNICA_Stavka
    Public ID As Integer
    Public ArtikalObj As cls_osn_ARTIKAL_Item

    Public Kol_Kolicina As Double

    Public Pros_nab_vpc As Double 'Nabavna VPC
    Public VPC As Double 'Cijena koju prodajemo u MP

    Public PDV_ID As Integer 'PDV 
    Public PDV_name As String
    Public PDV_postotak As Double

    Public MPC As Double 'Konacna cijena

    Public pov_nak As Double

    Public TOT_pov_nak As Double
    Public TOT_nab_vpc As Double 'Nabavna VPC
    Public TOT_vpc As Double 'Cijena koju prodajemo u MP
    Public TOT_pdv As Double 'PDV 
    Public TOT_mpc As Double 'Konacna cijena


    Public Sub New(ByVal in_ArticleObj As cls_osn_ARTIKAL_Item)
        ' -1 marks a line that has not been saved yet.
        ID = -1
        ArtikalObj = in_ArticleObj
        Kol_Kolicina = 0
    End Sub

End Class
