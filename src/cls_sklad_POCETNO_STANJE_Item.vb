''' <summary>
''' Plain data record for one article entry: identity and group, purchase and sale prices, VAT id,
''' name and percentage, quantity, and the TOT_zaduzenje totals. It computes nothing, so numbers
''' start at zero and strings at Nothing.
''' </summary>
Public Class cls_sklad_POCETNO_STANJE_Item

   Public Article_ID As Integer
   Public Article_Name As String
   Public Article_JMJ As String
   Public Article_Group_ID As Integer
   Public Article_Group_Name As String

   Public Nabava_Cijena_VPC As Double
   Public Nabava_Ukupno_VPC As Double
   Public Nabava_Ukupno_PDV As Double
   Public VPC As Double

   Public pov_nak As Double

   Public PDV_ID As Integer
   Public PDV_name As String
   Public PDV_postotak As Double
   Public MPC As Double

   Public Kolicina As Double

   Public TOT_zaduzenje_pov_nak As Double
   Public TOT_zaduzenje_vpc As Double
   Public TOT_zaduzenje_pdv As Double
   Public TOT_zaduzenje_mpc As Double

   Public Sub New()

   End Sub

End Class
