''' <summary>
''' Model eRačuna (UBL 2.1 Invoice) koji mod_ERACUN_UBL21 puni iz računa ili iz primljenog XML-a i
''' iz kojeg piše XML. Svi iznosi i datumi su već pretvoreni u tekst (mod_eracun_ubl_XML_Convert_*).
''' </summary>
Public Class cls_Eracun_UBL21

    Public var_CustomizationID As String = ""
    Public var_ProfileID As String = ""
    Public var_ID As String = ""
    Public var_IssueDate As String = ""
    Public var_IssueTime As String = ""
    Public var_DueDate As String = ""
    Public var_InvoiceTypeCode As String = ""
    Public var_Note_1 As String = ""
    Public var_Note_2 As String = ""
    Public var_TaxPointDate As String = ""
    Public var_DocumentCurrencyCode As String = ""
    Public var_TaxCurrencyCode As String = ""

    Public var_Email_SUPPLIER As String = ""
    Public var_Email_CUSTOMER As String = ""

    ''' <summary>
    ''' Prodavatelj u sustavu PDV-a: preuzima se iz postavki fiskalizacije kod kreiranja objekta.
    ''' </summary>
    Public var_U_SUSTAVU_PDV As Boolean

    Public var_Obj_ACCOUNTING_SUPPLIER_PARTY As cls_Eracun_UBL21_Sub_ACCOUNTING_SUPPLIER_PARTY
    Public var_Obj_ACCOUNTING_CUSTOMER_PARTY As cls_Eracun_UBL21_Sub_ACCOUNTING_CUSTOMER_PARTY
    Public var_Obj_PAYMENT_MEANS As cls_Eracun_UBL21_Sub_PAYMENT_MEANS
    Public var_Obj_ALLOWANCE_CHARGE_List As List(Of cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE)
    Public var_Obj_TAX_TOTAL As cls_Eracun_UBL21_Sub_TAX_TOTAL
    Public var_Obj_LEGAL_MONETARY_TOTAL As cls_Eracun_UBL21_Sub_LEGAL_MONETARY_TOTAL
    Public var_Obj_INVOICE_LINE_List As List(Of cls_Eracun_UBL21_Sub_INVOICE_LINE)

    Sub New()
        If varConfig_FISKALIZACIJA IsNot Nothing Then var_U_SUSTAVU_PDV = varConfig_FISKALIZACIJA.v_U_Sustavu_PDV

        var_Obj_ACCOUNTING_SUPPLIER_PARTY = New cls_Eracun_UBL21_Sub_ACCOUNTING_SUPPLIER_PARTY
        var_Obj_ACCOUNTING_CUSTOMER_PARTY = New cls_Eracun_UBL21_Sub_ACCOUNTING_CUSTOMER_PARTY
        var_Obj_PAYMENT_MEANS = New cls_Eracun_UBL21_Sub_PAYMENT_MEANS
        var_Obj_ALLOWANCE_CHARGE_List = New List(Of cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE)
        var_Obj_TAX_TOTAL = New cls_Eracun_UBL21_Sub_TAX_TOTAL
        var_Obj_LEGAL_MONETARY_TOTAL = New cls_Eracun_UBL21_Sub_LEGAL_MONETARY_TOTAL
        var_Obj_INVOICE_LINE_List = New List(Of cls_Eracun_UBL21_Sub_INVOICE_LINE)
    End Sub

End Class
