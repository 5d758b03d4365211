''' <summary>
''' Pristupni podaci servisa IE-računi (cnfg\bps_ext_ieracuni.bps).
''' </summary>
<Serializable()>
Public Class cls_settings_ext_sust_ie_racun

    Public v_Token As String
    Public v_Email As String

End Class
