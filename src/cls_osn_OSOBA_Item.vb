''' <summary>
''' Holds one record in public fields only, with no methods or checks, so callers read and write
''' each value directly; ID starts at -1, and every String field stays Nothing until assigned.
''' </summary>
Public Class cls_osn_OSOBA_Item

    Public ID As Int32 = -1
    Public Naziv As String
    Public Adresa As String
    Public Adresa_broj As String
    Public Mjesto As String
    Public PostanskiBroj As String
    Public Drzava As String
    Public OIB As String
    Public PorezniBroj As String
    ''' <summary>
    ''' No initializer, so it starts at 0, unlike ID at -1.
    ''' </summary>
    Public Tvrtka_ID As Int32
    Public Tvrtka_Naziv As String
    Public DjelatnoMjesto As String
    Public Tel_privatni As String
    Public Tel_poslovni As String
    Public Mobitel As String
    Public Zabiljeska As String

End Class
