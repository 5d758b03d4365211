''' <summary>
''' Serializable holder of one integer setting, Email_Settings_Index_Enum.
''' </summary>
<Serializable()> Public Class cls_settings_email_senders_settings

    Public Email_Settings_Index_Enum As Integer

End Class
