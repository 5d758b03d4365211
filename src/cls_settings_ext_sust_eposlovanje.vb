''' <summary>
''' Serializable holder of username, password, email and API key settings.
''' </summary>
<Serializable()> Public Class cls_settings_ext_sust_eposlovanje

    Public v_Korisnicko_Ime As String
    Public v_Lozinka As String
    Public v_Email As String
    Public v_API_KEY As String

End Class
