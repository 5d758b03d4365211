''' <summary>
''' Serializable Popust settings: an active flag, an integer PopustType and a Double PopustPostotak.
''' </summary>
<Serializable()>
Public Class cls_settings_popust

    Public PopustActive As Boolean
    Public PopustType As Integer

    Public PopustPostotak As Double

End Class
