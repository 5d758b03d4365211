''' <summary>
''' cac:PaymentMeans - način plaćanja i IBAN primatelja.
''' </summary>
Public Class cls_Eracun_UBL21_Sub_PAYMENT_MEANS
    Public var_PaymentMeansCode As String = ""
    Public var_InstructionNote As String = ""
    Public var_PayeeFinancialAccount_ID As String = ""
End Class
