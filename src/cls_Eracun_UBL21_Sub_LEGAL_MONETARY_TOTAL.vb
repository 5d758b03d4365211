''' <summary>
''' cac:LegalMonetaryTotal - zbrojevi dokumenta.
''' </summary>
Public Class cls_Eracun_UBL21_Sub_LEGAL_MONETARY_TOTAL
    ''' <summary>
    ''' Every total defaults to "", so a total that is never set stays empty text and is not zero.
    ''' </summary>
    Public var_LineExtensionAmount As String = ""
    Public var_TaxExclusiveAmount As String = ""
    Public var_TaxInclusiveAmount As String = ""
    Public var_AllowanceTotalAmount As String = ""
    Public var_ChargeTotalAmount As String = ""
    Public var_PrepaidAmount As String = ""
    Public var_PayableRoundingAmount As String = ""
    Public var_PayableAmount As String = ""
End Class
