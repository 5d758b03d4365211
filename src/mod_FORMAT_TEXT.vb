''' <summary>
''' Fixed-width text for the plain-text reports (rich text boxes) and for devices that print or show
''' a fixed number of characters. Like the printer's own TXT_FORMAT_ helpers, a text longer than its
''' column is cut to the column width, so the columns after it stay in place.
''' </summary>
Public Module mod_FORMAT_TEXT

    ''' <summary>
    ''' Left-aligns the text in a column of inTotalLength characters (spaces after it).
    ''' </summary>
    Public Function mod_text_format_Add_SPACES_AFTER(ByVal inText As String, ByVal inTotalLength As Integer) As String
        If inText Is Nothing Then inText = ""
        If inTotalLength < 0 Then inTotalLength = 0
        If inText.Length > inTotalLength Then Return inText.Substring(0, inTotalLength)
        Return inText.PadRight(inTotalLength)
    End Function

    ''' <summary>
    ''' Right-aligns the text in a column of inTotalLength characters (spaces before it).
    ''' </summary>
    Public Function mod_text_format_Add_SPACES_BEFORE(ByVal inText As String, ByVal inTotalLength As Integer) As String
        If inText Is Nothing Then inText = ""
        If inTotalLength < 0 Then inTotalLength = 0
        If inText.Length > inTotalLength Then Return inText.Substring(0, inTotalLength)
        Return inText.PadLeft(inTotalLength)
    End Function

    ''' <summary>
    ''' A separator line of inTotalLength "-" characters, as the POS printer prints it.
    ''' </summary>
    Public Function mod_text_format_Get_FULL_LINE(ByVal inTotalLength As Integer) As String
        If inTotalLength < 0 Then inTotalLength = 0
        Return New String("-"c, inTotalLength)
    End Function

    ''' <summary>
    ''' Replaces the Croatian letters that printers and customer displays without the code page cannot
    ''' show with their plain letters, one character for one, so padded columns keep their width.
    ''' </summary>
    Public Function mod_text_format_CORRECT_CROATIAN_LETTERS(ByVal inText As String) As String
        If inText Is Nothing Then Return ""
        Dim fromChars As String = ChrW(&H10D) & ChrW(&H107) & ChrW(&H161) & ChrW(&H111) & ChrW(&H17E) &
                                  ChrW(&H10C) & ChrW(&H106) & ChrW(&H160) & ChrW(&H110) & ChrW(&H17D)
        Dim toChars As String = "ccsdzCCSDZ"
        Dim sb As New System.Text.StringBuilder(inText)
        For i As Integer = 0 To fromChars.Length - 1
            sb.Replace(fromChars(i), toChars(i))
        Next
        Return sb.ToString
    End Function

End Module
