''' <summary>
''' Postavke rada s ponudama (cnfg\bpos_pod_rada_ponude.bps).
''' </summary>
<Serializable()>
Public Class cls_settings_rad_ponude
    Public var_CONFIG_SHOW_BOTUN_GLAVNI_EKRAN As Boolean
End Class
