''' <summary>
''' Holds one DOBAVLJAC record as string fields. Only ID has an initializer, which is -1.
''' </summary>
Public Class cls_osn_DOBAVLJAC_Item

    Public ID As Int32 = -1
    Public Naziv As String
    Public Adresa As String
    Public Mjesto As String
    Public MB As String
    Public OIB As String
    Public Tel As String
    Public Fax As String
    Public ZiroRacun As String
    Public KontaktOsoba As String
    Public KontaktOsoba_Mob As String
    Public Zabiljeska As String

End Class
