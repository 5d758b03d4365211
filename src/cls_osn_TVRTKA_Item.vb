''' <summary>
''' Plain data holder for a company record: identity, address, tax and bank identifiers, contact
''' details, payment deferral days and a stop-list flag.
''' </summary>
Public Class cls_osn_TVRTKA_Item
    ''' <summary>
    ''' Starts at -1 until an ID is assigned.
    ''' </summary>
    Public ID As Integer = -1

    Public Naziv As String
    Public Adresa As String
    Public Adresa_Broj As String
    Public Mjesto As String
    Public Mjesto_PostanskiBroj As String
    Public Drzava As String

    Public Sifra As String
    Public MB As String
    Public OIB As String
    Public IBAN As String
    Public PorezniBroj As String
    Public Tel As String
    Public EMail As String
    Public KontaktOsoba As String
    Public Zabiljeska As String

    Public BrDanaOdgode As Integer
    Public StopLista As Boolean
End Class
