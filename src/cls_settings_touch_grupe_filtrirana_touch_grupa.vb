''' <summary>
''' Jedna touch grupa na koju je suzen prikaz artikala na blagajni (cnfg\bpos_filter_touch_grupa.bps).
''' ID 0 znaci da filter nije postavljen.
''' </summary>
<Serializable()>
Public Class cls_settings_touch_grupe_filtrirana_touch_grupa
    Public Touch_Screen_Grupa_ID As Integer
    Public Touch_Screen_Grupa_Name As String
End Class
