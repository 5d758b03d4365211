''' <summary>
''' Holds one integer and two boolean public fields; the Serializable attribute lets instances be
''' serialized.
''' </summary>
<System.Serializable()> Public Class cls_settings_rad_napojnice

    Public var_CONFIG_LISTA_NAPOJNICA_DJELATNIK_DIO As Integer
    Public var_CONFIG_LISTA_NAPOJNICA_DJELATNIK_DIO_TOTAL As Boolean
    Public var_CONFIG_NAPOJNICA_AUTO_PLACANJE As Boolean

End Class
