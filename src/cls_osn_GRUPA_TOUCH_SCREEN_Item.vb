Public Class cls_osn_GRUPA_TOUCH_SCREEN_Item

    'PODATCI KOJE VRACAM
    Public ID As Integer = -1
    Public Naziv As String = ""
    Public Aktivna As Boolean = True
    Public ShowIndex As Integer = 1 'Sluzi prilikom prikazivanje tabova...
    Public ColorIndex As Integer = -1 'Oznacava boju gipke... -1 for same color. 0+ for different colors.

    'LISTA ARTIKALA koji su u ovoj grupi
    Public ListaArtikala_DTable As DataTable = Nothing
    Public ListaArtikala_DView As DataView = Nothing

End Class
