''' <summary>
''' Serializable print settings: two Boolean show flags, an integer selector, three closing text
''' lines and an A4 footer. The empty constructor leaves the strings Nothing and the flags False.
''' </summary>
<Serializable()>
Public Class cls_settings_print_izgled_ponude

    'GENERAL

    Public var_CONFIG_Printer_SHOW_NAPOMENA As Boolean

    Public var_CONFIG_Printer_NAZIV_DOKUMENTA As Integer

    Public var_CONFIG_Printer_TEXT_ZAVRSNI_1 As String
    Public var_CONFIG_Printer_TEXT_ZAVRSNI_2 As String
    Public var_CONFIG_Printer_TEXT_ZAVRSNI_3 As String
    Public var_CONFIG_Printer_TEXT_FOOTER_A4 As String

    'A4 ONLY
    Public var_CONFIG_Printer_SHOW_IMAGE_BARCODE As Boolean

    Sub New()

    End Sub

End Class
