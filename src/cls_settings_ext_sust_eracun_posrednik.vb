' Serializable record of the chosen e-invoice provider as enum index and name.
Imports BluePOSM.Module8_MER

<Serializable()> Public Class cls_settings_ext_sust_eracun_posrednik

    Public v_ERacun_Provider_Index As Enum_ERACUN_PROVIDERI
    Public v_ERacun_Provider As String = ""
End Class
