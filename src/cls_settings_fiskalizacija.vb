''' <summary>
''' Serializable bag of public fields with no behaviour: three Booleans and five Strings.
''' </summary>
<Serializable()>
Public Class cls_settings_fiskalizacija
  Public v_UseFiskalizacija As Boolean
  Public v_HostName As String
  Public v_PoslProstor As String
  Public v_NapUredaj As String
  Public v_Slijednost As String
  Public v_U_Sustavu_PDV As Boolean
  Public v_Placanje_Po_Naknadi As Boolean
  Public v_Text_Porezne_Obveze As String
End Class
