''' <summary>
''' Serializable settings record holding the Use_TopArtikliTouchGroup flag, Broj_Artikala and
''' Redoslijed_Index.
''' </summary>
<System.Serializable()> Public Class cls_settings_touch_grupe_top_lista
    Public Use_TopArtikliTouchGroup As Boolean
    Public Broj_Artikala As Integer
    Public Redoslijed_Index As Integer
End Class
