' Formats plain text for a fixed-width POS printout. It centres a string in a line width, builds
' full or right-half dash rules, joins street and town parts into one address line, and word-wraps
' text into indented lines. The helpers share no state, and each width argument is a character
' count. All but the wrapper catch any exception, log it with a numeric code through
' mod_log_ErrorFileWrite and return an empty string.
Partial Public Class cls_print_PRINTER_POS
#Region " Varijable "

#End Region

#Region " PRIVATE: Texte: FORMATIRANJE "

    ''' <summary>
    ''' Pads only on the left, so the result is not filled out to TotalLength on the right. Text
    ''' longer than TotalLength is cut to its first TotalLength characters.
    ''' </summary>
    Private Function TXT_FORMAT_GetTextCentered(ByVal in_string As String, ByVal TotalLength As String) As String
        Try
            'CENTRIRANJE TEXTA
            Dim spaceine As String = ""
            Dim in_string_len As Integer = in_string.Length
            If in_string_len > TotalLength Then
                spaceine = in_string.Substring(0, TotalLength)
            Else
                ' Dividing gives a Double that is rounded to even when it is stored as an Integer.
                ' Width 40 with 7 characters gives 33/2 = 16.5, which becomes 16 spaces; 9
                ' characters gives 15.5, which also becomes 16.
                Dim RemaningSpace As Integer = (TotalLength - in_string_len) / 2
                spaceine = in_string
                For i As Integer = 0 To RemaningSpace - 1
                    spaceine = " " & spaceine
                Next
            End If

            Return spaceine
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("48420003" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function

    Private Function TXT_FORMAT_GetSemiLine_Right(ByVal FullLineLength As String) As String
        Try
            'Function vraca pola linije - desno
            Dim spaceine As String = ""
            ' Half the width, rounded to even, becomes dashes and the rest becomes leading spaces,
            ' so the dashes sit flush right. Width 41 gives 20.5, which becomes 20 dashes after 21
            ' spaces.
            Dim spaceNum As Integer = FullLineLength / 2
            Dim linijaNum As Integer = FullLineLength - spaceNum
            Dim i As Integer = 0
            For i = 0 To linijaNum - 1
                spaceine = spaceine & " "
            Next

            For i = 0 To spaceNum - 1
                spaceine = spaceine & "-"
            Next

            Return spaceine
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("48420004" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function

    Private Function TXT_FORMAT_GetFullLine(ByVal FullLineLength As String) As String
        Try
            'Function vraca cijelu liniju
            Dim spaceine As String = ""
            For i As Integer = 0 To FullLineLength - 1
                spaceine = spaceine & "-"
            Next
            Return spaceine
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("48420005" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function

    Private Function TXT_FORMAT_GetCombinedNameWithComma(ByVal in_Adress_Name As String, ByVal in_Adress_Number As String, ByVal in_PostanskiBroj As String, ByVal in_Mjesto As String) As String
        Try
            Dim strPomocna As String = ""

            ' The street name and the town decide the layout. The house number appears only with
            ' the street and the postal code only with the town, so each is dropped when its
            ' partner is empty.
            If in_Adress_Name = "" And in_Mjesto = "" Then
                strPomocna = ""
            ElseIf in_Adress_Name <> "" And in_Mjesto = "" Then
                strPomocna = in_Adress_Name & " " & in_Adress_Number
            ElseIf in_Adress_Name = "" And in_Mjesto <> "" Then
                strPomocna = in_PostanskiBroj & " " & in_Mjesto
            Else
                strPomocna = in_Adress_Name & " " & in_Adress_Number & ", " & in_PostanskiBroj & " " & in_Mjesto
            End If

            Return strPomocna
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("48420008" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Each line starts with SpacesNr spaces and holds at most TotalCharNr - SpacesNr characters of
    ''' text. Returns Nothing when no line is produced, for example for an empty inText. There is no
    ''' Try, so exceptions reach the caller.
    ''' </summary>
    Private Function TXT_FORMAT_GetTextForPrint_Multiline(ByVal inText As String, ByVal TotalCharNr As Integer, ByVal SpacesNr As Integer) As String()
        'Function vraca multiline stringArray 

        Dim i As Integer
        Dim strPomocna() As String = inText.Split(Chr(32))          'Char(32) = space
        Dim strPomocnaCount As Integer = strPomocna.Length
        'Trim
        For i = 0 To strPomocnaCount - 1
            strPomocna(i) = strPomocna(i).Trim
        Next

        'Space text
        Dim strSpace As String = ""
        For i = 0 To SpacesNr - 1
            strSpace = strSpace & " "
        Next

        'populacija
        Dim tempString As String = ""
        Dim tempSTRING_testLEN As String = ""
        Dim i_count As Integer = 0
        Dim StringArray() As String = Nothing
        For i = 0 To strPomocnaCount - 1
            If tempString = "" Then
                tempString = strPomocna(i)
            Else
                tempString = tempString & " " & strPomocna(i)
            End If

            ' tempSTRING_testLEN holds the line as it was before the current word was added. With
            ' usable width 8 and "aaa bbb ccc", the line "aaa bbb" (7) fits, but adding "ccc"
            ' makes 11, so "aaa bbb" is emitted and "ccc" starts the next line. The non-empty
            ' check keeps an overlong first word from emitting an empty line.
            If tempString.Length > (TotalCharNr - SpacesNr) AndAlso tempSTRING_testLEN <> "" Then
                tempString = strPomocna(i)

                'add to NEW
                If tempSTRING_testLEN.Length > (TotalCharNr - SpacesNr) Then
                    ' A word wider than the usable width is cut, not split across lines.
                    tempSTRING_testLEN = tempSTRING_testLEN.Substring(0, TotalCharNr - SpacesNr)    'OVO TRIMA WORD AKO JE PREVELIK
                End If
                ReDim Preserve StringArray(i_count)
                StringArray(i_count) = strSpace & tempSTRING_testLEN
                i_count = i_count + 1
            End If
            tempSTRING_testLEN = tempString
        Next

        ' Flushes the last pending line, which the loop never emits.
        If tempString <> "" Then
            If tempSTRING_testLEN.Length > (TotalCharNr - SpacesNr) Then
                tempSTRING_testLEN = tempSTRING_testLEN.Substring(0, TotalCharNr - SpacesNr)    'OVO TRIMA WORD AKO JE PREVELIK
            End If
            ReDim Preserve StringArray(i_count)
            StringArray(i_count) = strSpace & tempSTRING_testLEN
        End If

        Return StringArray
    End Function

#End Region

End Class
