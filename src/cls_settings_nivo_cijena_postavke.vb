''' <summary>
''' Serializable holder for three integer settings, all zero after the empty constructor.
''' </summary>
<Serializable()>
Public Class cls_settings_nivo_cijena_postavke

    Public varConfig_REPREZENTACIJA_POPUST_INDEX As Integer
    Public varConfig_REPREZENTACIJA_POPUST_POSTOTAK As Integer
    Public varConfig_OSOBA_POPUST_INDEX As Integer

    Sub New()

    End Sub

End Class
