''' <summary>
''' Settings for a point-of-sale receipt printer: how the device is reached (interface, port, speed,
''' delay, code page), how receipt lines are laid out, which Windows printer, fonts and dimensions
''' to use, and a nested print-settings object, kept as one serializable unit.
''' </summary>
<System.Serializable()> _
Public Class cls_settings_printer_pos_racun
    Public CurrentPRINTER_ID As Integer
    Public CurrentPRINTER_NAME As String
    Public CurrentPRINTER_OPIS As String
    Public CurrentPRINTER_INTERFACE As mod_CONSTANTS.Enum_PrintInterface
    Public CurrentPRINTER_PORT As Integer
    Public CurrentPRINTER_PORT_SPEED As Integer
    Public CurrentPRINTER_PrintDelay_ms As Integer
    Public CurrentPRINTER_KODNA_STRANICA As Integer

    Public CurrentPRINTER_CORRECT_CHARS As Boolean

    Public CurrentPRINTER_BR_PRAZNIH_LINIJA As Integer

    Public CurrentPRINTER_ISPIS_SVAKE_STAVKE_POSEBNO As Boolean


    Public WinCurrentPRINTER_Name As String = ""

    ''' <summary>
    ''' All three font slots default to the same face, with sizes rising from 9 (normal) to 12 (bold
    ''' 1) and 14 (bold 2).
    ''' </summary>
    Public WinCurrentPRINTER_FontNormal_NAME As String = "Microsoft Sans Serif"
    Public WinCurrentPRINTER_FontNormal_Size As Integer = 9
    Public WinCurrentPRINTER_FontBold1_NAME As String = "Microsoft Sans Serif"
    Public WinCurrentPRINTER_FontBold1_Size As Integer = 12
    Public WinCurrentPRINTER_FontBold2_NAME As String = "Microsoft Sans Serif"
    Public WinCurrentPRINTER_FontBold2_Size As Integer = 14

    Public WinCurrentPRINTER_Dimensions_Use_Custom As Boolean = True
    Public WinCurrentPRINTER_Dimensions_LEFT_MARGIN As Integer = 0
    Public WinCurrentPRINTER_Dimensions_WIDTH As Integer = 280


    ''' <summary>
    ''' Created with New, so every constructed instance starts with a non-null nested settings
    ''' object, which is serialized along with this class.
    ''' </summary>
    Public PrintSettingsObj As New cls_print_SETTINGS()
End Class
