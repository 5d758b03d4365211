''' <summary>
''' cac:TaxSubtotal - osnovica i porez jedne porezne kategorije.
''' </summary>
Public Class cls_Eracun_UBL21_Sub_TAX_TOTAL_SUB
    Public var_TaxableAmount As String = ""
    Public var_TaxAmount As String = ""
    Public var_TaxCategory_ID As String = ""
    Public var_TaxCategory_Percent As String = ""
    Public var_TaxCategory_TaxExemptionReason As String = ""
    Public var_TaxCategory_TaxScheme_ID As String = ""
End Class
