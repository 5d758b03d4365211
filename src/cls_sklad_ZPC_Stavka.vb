''' <summary>
''' One item of a ZPC record: its own ID and parent ZPC_ID, an article, old and new VPC, PDV group
''' and MPC values, a quantity, and three Zaduzenje amounts. Numeric amounts start at 0 and PDV
''' group IDs at -1.
''' </summary>
Public Class cls_sklad_ZPC_Stavka
    Public ID As Integer
    Public ZPC_ID As Integer

    Public ArtikalObj As cls_osn_ARTIKAL_Item

    Public Stara_VPC As Double = 0
    Public Stara_PDV_Grupa_ID As Integer = -1
    Public Stara_PDV_Grupa_Name As String = -1
    Public Stara_PDV_Grupa_Postotak As Double = 0
    Public Stara_MPC As Double = 0

    Public Nova_VPC As Double = 0
    Public Nova_PDV_Grupa_ID As Integer = -1
    Public Nova_PDV_Grupa_Name As String = 0
    Public Nova_PDV_Grupa_Postotak As Double = 0
    Public Nova_MPC As Double = 0

    Public Kolicina As Double = 0

    Public Zaduzenje_VPC As Double = 0
    Public Zaduzenje_PDV As Double = 0
    Public Zaduzenje_MPC As Double = 0


End Class
