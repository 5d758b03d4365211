''' <summary>
''' Serializable holder for four selections of the same custom-option enum type.
''' </summary>
<Serializable()>
Public Class cls_settings_custom_options
    Public CustomOption_1_Enum As Enum_CUSTOM_OPTIONS
    Public CustomOption_2_Enum As Enum_CUSTOM_OPTIONS
    Public CustomOption_3_Enum As Enum_CUSTOM_OPTIONS
    Public CustomOption_4_Enum As Enum_CUSTOM_OPTIONS
End Class
