''' <summary>
''' Serializable holder for three string settings, with an empty constructor.
''' </summary>
<Serializable()>
Public Class cls_settings_ext_sust_moj_e_racun

    Public v_Korisnicko_Ime As String
    Public v_Lozinka As String
    Public v_Email As String

    Sub New()

    End Sub

End Class
