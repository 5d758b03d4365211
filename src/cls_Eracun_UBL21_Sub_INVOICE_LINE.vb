''' <summary>
''' cac:InvoiceLine - jedna stavka računa s popustima/naknadama stavke i cijene.
''' </summary>
Public Class cls_Eracun_UBL21_Sub_INVOICE_LINE
    Public var_ID As String = ""
    Public var_Note As String = ""
    Public var_InvoicedQuantity As String = ""
    Public var_LineExtensionAmount As String = ""
    ''' <summary>
    ''' The list is created with the line, so it is never Nothing. An empty list means the line has
    ''' no line-level allowances or charges.
    ''' </summary>
    Public InvoiceLIne_ALLOWANCE_CHARGE_List As New List(Of cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE)

    Public var_Item_Description As String = ""
    Public var_Item_Name As String = ""
    Public var_Item_BuyersItemIdentification_ID As String = ""
    Public var_Item_SellersItemIdentification_ID As String = ""
    Public var_Item_StandardItemIdentification As String = ""
    Public var_Item_ClassifiedTaxCategory_ID As String = ""
    Public var_Item_ClassifiedTaxCategory_Percent As String = ""
    Public var_Item_ClassifiedTaxCategory_TaxScheme_ID As String = ""

    Public var_Price_PriceAmount As String = ""
    Public var_Price_BaseQuantity As String = ""
    ''' <summary>
    ''' Kept apart from the line-level list because these entries belong to the price. It also
    ''' exists from construction, so it can be added to without a null check.
    ''' </summary>
    Public var_Price_ALLOWANCE_CHARGE_List As New List(Of cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE)
End Class
