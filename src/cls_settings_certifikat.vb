''' <summary>
''' Serializable holder for a single public field, v_Password.
''' </summary>
<Serializable()>
Public Class cls_settings_certifikat
  Public v_Password As String
End Class
