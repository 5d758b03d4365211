''' <summary>
''' Serializable holder for three description strings, left Nothing by the empty constructor.
''' </summary>
<Serializable()>
Public Class cls_settings_nivo_cijena_nazivi

    Public Nivo_POPUST_1_Description As String
    Public Nivo_POPUST_2_Description As String
    Public Nivo_POPUST_3_Description As String

    Sub New()

    End Sub

End Class
