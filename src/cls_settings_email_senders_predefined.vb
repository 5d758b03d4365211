''' <summary>
''' Serializable pair of a predefined email sender index and its description.
''' </summary>
<Serializable()> Public Class cls_settings_email_senders_predefined

    Public Email_Predefined_Index_Enum As Integer
    Public Email_Predefined_Opis As String

End Class
