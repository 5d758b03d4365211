''' <summary>
''' Lozinka web cjenika s QR kodom (cnfg\bps_ext_qrkodcjenik.bps).
''' </summary>
<Serializable()>
Public Class cls_settings_ext_sust_cjenik_qr_kod

    Public v_Lozinka As String

End Class
