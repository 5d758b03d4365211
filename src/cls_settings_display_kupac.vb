''' <summary>
''' Marked serializable, so renaming or retyping a field changes its serialized form.
''' </summary>
<Serializable()> _
Public Class cls_settings_display_kupac

    'displej kupca
    Public Display_IsUsed As Boolean
    ''' <summary>
    ''' Integer settings start at zero and flags at False until assigned, having no initializer.
    ''' </summary>
    Public COM_Port As Integer
    Public COM_Speed As Integer
    Public Display_NrOfChars_TOTAL As Integer
    Public Display_NrOfChars_Line1_Left As Integer
    Public Display_NrOfChars_Line1_Right As Integer
    Public Display_NrOfChars_Line2_Left As Integer
    Public Display_NrOfChars_Line2_Right As Integer
    Public Display_CorrectCroatianLetters As Boolean
    Public Display_ShowCursor As Boolean
    ''' <summary>
    ''' Unlike the control strings, this has no initializer, so it stays Nothing until set.
    ''' </summary>
    Public Display_DeviceTypeName As String

    'DISPLAY CONTROL
    Public CONTROL_Cursor_Home As String = ""
    ''' <summary>
    ''' Each control string starts empty rather than Nothing, so its Length can be read before
    ''' assignment.
    ''' </summary>
    Public CONTROL_Text_Clear As String = ""
    Public CONTROL_Cursor_OFF As String = ""
    Public CONTROL_Cursor_ON As String = ""
    Public CONTROL_Blink_ON As String = ""
    Public CONTROL_Blink_OFF As String = ""

    'DISPLAY CONTROL SOURCE
    Public CONTROL_SOURCE_Cursor_Home As String = ""
    ''' <summary>
    ''' Each SOURCE field pairs with the same-suffixed control field above, six pairs, also starting
    ''' empty.
    ''' </summary>
    Public CONTROL_SOURCE_Text_Clear As String = ""
    Public CONTROL_SOURCE_Cursor_OFF As String = ""
    Public CONTROL_SOURCE_Cursor_ON As String = ""
    Public CONTROL_SOURCE_Blink_ON As String = ""
    Public CONTROL_SOURCE_Blink_OFF As String = ""

End Class
