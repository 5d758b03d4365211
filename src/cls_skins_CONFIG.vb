''' <summary>
''' Colour set for forms: the main colour, the status-label colours and the button colours.
''' </summary>
Public Class cls_skins_CONFIG

    ' main boje za formu
    Public var_Color_Full_MAIN As Color

    ' status poruke
    Public var_Color_Label_ERROR As Color
    Public var_Color_Label_OK As Color
    Public var_Color_Label_ADD As Color

    ' tipi buttona
    Public var_Color_Button_ARTIKLI As Color
    Public var_Color_Button_LOGIN As Color
    Public var_Color_Button_FORMS As Color
End Class
