''' <summary>
''' Serializable: field names and types form the saved layout, so renaming or retyping one changes
''' stored settings.
''' </summary>
<Serializable()>
Public Class cls_settings_vaga
  Public USE_VAGA As Boolean
  Public VagaType_Name As String
  Public com_port_NUMBER As Integer
  Public com_port_SPEED As Integer
  Public com_port_DATA_BITS As Integer '- Broj bita na com portu
  Public sending_TEXT As String
  Public sending_USE_WRITE_LINE As Boolean
  Public sending_USE_ENTER As Boolean
  Public Zvucni_Signal As Boolean '- Da li korisnik zeli zvucni signal na vagi
End Class
