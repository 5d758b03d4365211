''' <summary>
''' cac:AccountingCustomerParty - kupac (tvrtka s računa).
''' </summary>
Public Class cls_Eracun_UBL21_Sub_ACCOUNTING_CUSTOMER_PARTY
    ''' <summary>
    ''' Every field starts as an empty string, so a value that is never filled reads as "" rather
    ''' than Nothing.
    ''' </summary>
    Public v_EndpointID As String = ""
    Public v_PartyIdentification As String = ""
    Public v_PartyName As String = ""
    Public v_PostalAddress_StreetName As String = ""
    Public v_PostalAddress_CityName As String = ""
    Public v_PostalAddress_PostalZone As String = ""
    Public v_PostalAddress_Country_IdentificationCode As String = ""
    Public v_PartyTaxScheme_CompanyID As String = ""
    Public v_PartyTaxScheme_TaxScheme_ID As String = ""
    Public v_PartyLegalEntity_RegistrationName As String = ""
    ''' <summary>
    ''' Only the customer party has this legal-entity company ID; the supplier party has no matching
    ''' field.
    ''' </summary>
    Public v_PartyLegalEntity_CompanyID As String = ""
End Class
