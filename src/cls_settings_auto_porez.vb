''' <summary>
''' Serializable setting holding one Double, Insert_Artikal_PDV, with no behaviour.
''' </summary>
<Serializable()> _
Public Class cls_settings_auto_porez

   Public Insert_Artikal_PDV As Double

End Class
