''' <summary>
''' cac:AllowanceCharge - popust ("false") ili naknada ("true") na dokumentu, stavci ili cijeni.
''' </summary>
Public Class cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE
    Public var_ChargeIndicator As String = ""
    Public var_AllowanceChargeReason As String = ""
    Public var_MultiplierFactorNumeric As String = ""
    Public var_Amount As String = ""
    Public var_BaseAmount As String = ""
    Public var_TaxCategory_ID As String = ""
    Public var_TaxCategory_Percent As String = ""
    Public var_TaxCategory_TaxExemptionReason As String = ""
    Public var_TaxCategory_TaxScheme_ID As String = ""
End Class
