''' <summary>
''' Serializable settings group holding one flag for sound signalling when a card is read.
''' </summary>
<Serializable()> _
Public Class cls_settings_kartica

    Public Kartica_SoundSignal As Boolean

End Class
