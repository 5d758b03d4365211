''' <summary>
''' Holds display settings for touch-screen article buttons: font and icon sizes, a fixed set of
''' five button color schemes, and a panel grid size. The color class is filled entirely by field
''' initializers, so a new instance is usable at once. Each scheme has two back colors and a fore
''' color, plus a matching set of three for the pressed state. The font, icon and panel classes have
''' no initializers, so their sizes start at 0 and FontName at Nothing until assigned.
''' </summary>
Public Class cls_osn_GRUPA_TOUCH_SCREEN_Btn_Display_Artikal
    Public FontSize As Integer
    Public FontName As String
    Public FontBoolean As Boolean
    Public IconSize As Integer
End Class
Public Class cls_osn_ARTIKAL_Colors
    ''' <summary>
    ''' These are per-instance defaults: changing a color on one instance does not affect any other
    ''' instance.
    ''' </summary>
    Public Color_ArticleBtn_BLUE_BackColor As Color = Color.SteelBlue
    ''' <summary>
    ''' FromArgb with three arguments sets alpha to 255, so every color built this way is fully
    ''' opaque.
    ''' </summary>
    Public Color_ArticleBtn_BLUE_BackColor2 As Color = Color.FromArgb(0, 0, 64)
    Public Color_ArticleBtn_BLUE_ForeColor As Color = Color.White

    ''' <summary>
    ''' Each scheme's _Press fields mirror its three normal fields one to one, so adding a scheme
    ''' means adding six fields.
    ''' </summary>
    Public Color_ArticleBtn_BLUE_BackColor_Press As Color = Color.LightSteelBlue
    Public Color_ArticleBtn_BLUE_BackColor2_Press As Color = Color.FromArgb(49, 92, 127)
    Public Color_ArticleBtn_BLUE_ForeColor_Press As Color = Color.Black

    Public Color_ArticleBtn_BLACK_BackColor As Color = Color.FromArgb(64, 64, 64)
    Public Color_ArticleBtn_BLACK_BackColor2 As Color = Color.Black
    Public Color_ArticleBtn_BLACK_ForeColor As Color = Color.White

    Public Color_ArticleBtn_BLACK_BackColor_Press As Color = Color.FromArgb(224, 224, 224)
    Public Color_ArticleBtn_BLACK_BackColor2_Press As Color = Color.FromArgb(64, 64, 64)
    Public Color_ArticleBtn_BLACK_ForeColor_Press As Color = Color.Black

    Public Color_ArticleBtn_GREEN_BackColor As Color = Color.PaleGreen
    Public Color_ArticleBtn_GREEN_BackColor2 As Color = Color.SeaGreen
    Public Color_ArticleBtn_GREEN_ForeColor As Color = Color.Black

    Public Color_ArticleBtn_GREEN_BackColor_Press As Color = Color.SeaGreen
    Public Color_ArticleBtn_GREEN_BackColor2_Press As Color = Color.FromArgb(0, 64, 0)
    Public Color_ArticleBtn_GREEN_ForeColor_Press As Color = Color.White

    Public Color_ArticleBtn_YELLOW_BackColor As Color = Color.Yellow
    Public Color_ArticleBtn_YELLOW_BackColor2 As Color = Color.Olive
    Public Color_ArticleBtn_YELLOW_ForeColor As Color = Color.Black

    Public Color_ArticleBtn_YELLOW_BackColor_Press As Color = Color.FromArgb(192, 192, 0)
    Public Color_ArticleBtn_YELLOW_BackColor2_Press As Color = Color.FromArgb(64, 64, 0)
    Public Color_ArticleBtn_YELLOW_ForeColor_Press As Color = Color.White

    Public Color_ArticleBtn_RED_BackColor As Color = Color.Red
    Public Color_ArticleBtn_RED_BackColor2 As Color = Color.Maroon
    Public Color_ArticleBtn_RED_ForeColor As Color = Color.White

    Public Color_ArticleBtn_RED_BackColor_Press As Color = Color.LightCoral
    Public Color_ArticleBtn_RED_BackColor2_Press As Color = Color.Red
    Public Color_ArticleBtn_RED_ForeColor_Press As Color = Color.Black
End Class
Public Class cls_osn_GRUPA_TOUCH_SCREEN_PanelMatrix
    Public Panel_max_HORIZONTAL_nr As Integer
    Public Panel_max_VERTICAL_nr As Integer
End Class
