''' <summary>
''' cac:TaxTotal - ukupni porez i po jedna podgrupa (cac:TaxSubtotal) za svaku poreznu kategoriju i stopu.
''' </summary>
Public Class cls_Eracun_UBL21_Sub_TAX_TOTAL
    Public var_TaxAmount As String = ""
    Public TaXSubTotal_List As New List(Of cls_Eracun_UBL21_Sub_TAX_TOTAL_SUB)
End Class
