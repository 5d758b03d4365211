' Formats receipt text into fixed-width lines and sends it to the current printer's output: a
' serial port, a parallel port or a stream writer to a file. The single-line methods work in the
' same order. They optionally correct letters, optionally sleep for the configured delay, pad or
' center the text to widths from p_print_info.PrintSettingsObj, and then write it. The multiline
' methods split text into pieces by a width and hand each piece to a single-line method, calling
' PORT_PRINT_NORMAL_Enter between pieces but not after the last. The shared field v_FONT_INDEX
' records which control sequence was last sent to a port (1 normal, 2 bold 1, 3 bold 2), so a
' sequence is sent again only when the style changes.
Partial Public Class cls_print_PRINTER_POS
    'what type of voluntary info

#Region "FUNCTIONS print THINGS"
    ''' <summary>
    ''' Splits the text by the normal line width and hands each piece to PORT_PRINT_NORMAL_Centered,
    ''' so letter correction and any delay are left to that call.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_Multiline_Centered(ByVal PrintText As String)
        'sets the text as the stream string
        Dim aLinesForPrint() As String = TXT_FORMAT_GetTextForPrint_Multiline(PrintText, _
                                                                              p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER, 0)
        '****PRINT THEM
        Dim i As Integer
        ' An empty array gives a loop from 0 to -1, so nothing is written at all.
        For i = 0 To aLinesForPrint.Length - 1
            PORT_PRINT_NORMAL_Centered(aLinesForPrint(i))
            ' A break goes only between pieces, so three pieces give two Enter calls, and the
            ' caller decides whether the last line is ended.
            If i <> aLinesForPrint.Length - 1 Then
                PORT_PRINT_NORMAL_Enter()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Prints one normal-font line with LeftText first and RightText placed after the left part's
    ''' padding, so the right text ends the line.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)
        ' Correction runs before any width is measured, so RightText.Length below is the length of
        ' the corrected text.
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            LeftText = mod_text_format_CORRECT_CROATIAN_LETTERS(LeftText)
            RightText = mod_text_format_CORRECT_CROATIAN_LETTERS(RightText)
        End If

        '****delay
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)

        'get right string
        Dim sRight As String = RightText
        'get left string
        Dim sLeft As String = TXT_FORMAT_AddSpacesAfterText_ToString(LeftText, _
                                                                     p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER - RightText.Length)

        'connect 
        Dim sText As String = sLeft & sRight

        ' The left part was padded to the total width minus the right text's length. With a total
        ' of 40 and RightText "12.50" (5 characters), the left part is padded to 35 and the joined
        ' line has 40 characters. An interface value that matches no case writes nothing.
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                ' Only the port branches track the font: the normal-font sequence is sent only
                ' when v_FONT_INDEX shows another style was last used, and the index is set so
                ' later normal writes skip it.
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                ' The text goes out with no line ending; callers add one with
                ' PORT_PRINT_NORMAL_Enter.
                p_serial.Write(sText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(sText)
            ' The file branch writes only the text, with no control sequences, and flushes after
            ' each write so the text reaches the file at once; v_FONT_INDEX is not changed here.
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(sText)
                p_StreamWriter.Flush()
        End Select

    End Sub
    ''' <summary>
    ''' Prints two right-aligned columns. The local sRight holds LeftText with leading spaces for
    ''' the left column width, and sLeft holds RightText with leading spaces for the right column
    ''' width, so the joined text still reads left column first.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_LeftAndRight_RightAlign(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            LeftText = mod_text_format_CORRECT_CROATIAN_LETTERS(LeftText)
            RightText = mod_text_format_CORRECT_CROATIAN_LETTERS(RightText)
        End If

        '****delay
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)

        'get left string aligned
        Dim sRight As String = TXT_FORMAT_AddSpacesBeforeText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING)
        'get right string aligned
        Dim sLeft As String = TXT_FORMAT_AddSpacesBeforeText_ToString(RightText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING)
        'connect 
        Dim sText As String = sRight & sLeft

        ' The write steps match PORT_PRINT_NORMAL_LeftAndRight; only the padding of the two
        ' columns differs.
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(sText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(sText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(sText)
                p_StreamWriter.Flush()
        End Select

    End Sub
    ''' <summary>
    ''' Prints a two-column block whose cells may wrap. Each side is split by its own column width,
    ''' the left side left-aligned and the right side right-aligned, and row i pairs the i-th pieces
    ''' of both.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_LeftAndRight_Multiline(ByVal LeftText As String, ByVal RightText As String)
        '****STRINGS FOR PRINT AND KOLONIZACIJA
        Dim aLeft() As String = TXT_FORMAT_GetTextForPrint_Multiline(LeftText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING, Enum_AlignTextHorizontal.LEFT)
        ' The split works on uncorrected text; letter correction and the delay run once per row
        ' inside PORT_PRINT_NORMAL_LeftAndRight.
        Dim aRight() As String = TXT_FORMAT_GetTextForPrint_Multiline(RightText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING, Enum_AlignTextHorizontal.RIGHT)

        'LINE NUMBERS, take the bigger one
        Dim iLineNrLeft As Integer = aLeft.Length
        Dim iLineNrRight As Integer = aRight.Length
        Dim iLineNr As Integer

        ' The row count is the larger line count, so 3 left pieces and 1 right piece give 3 rows.
        If iLineNrLeft > iLineNrRight Then 'left is bigger
            iLineNr = iLineNrLeft
        Else 'else is right is bigger
            iLineNr = iLineNrRight
        End If

        Dim sLeft As String
        Dim sRight As String

        '****PRINT THEM............
        Dim i As Integer
        For i = 0 To iLineNr - 1
            ' Both cells are reset each pass, so a side that has run out of pieces prints as an
            ' empty string; in the 3-and-1 example, rows 1 and 2 get an empty right cell.
            sLeft = ""
            sRight = ""

            ' Comparing with count - 1 keeps the index inside the shorter array.
            If i <= iLineNrLeft - 1 Then
                sLeft = aLeft(i)
            End If
            If i <= iLineNrRight - 1 Then
                sRight = aRight(i)
            End If
            '--------prints line
            PORT_PRINT_NORMAL_LeftAndRight(sLeft, sRight)
            'break the line
            If i <> iLineNr - 1 Then
                ' Rows are separated but not ended, as in the other multiline methods.
                PORT_PRINT_NORMAL_Enter()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Prints three columns as one normal-font line. The first column gets trailing spaces to its
    ''' width, so it is left-aligned; the second and third get leading spaces to their widths, so
    ''' they are right-aligned.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_3_Columns(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            Col1Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col1Text)
            Col2Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col2Text)
            Col3Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col3Text)
        End If

        '****delay
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)

        'get col1 aligned
        Dim s1 As String = TXT_FORMAT_AddSpacesAfterText_ToString(Col1Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING)
        'get col2 aligned
        Dim s2 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col2Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING)
        'get col3 aligned
        Dim s3 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col3Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING)

        'connect 
        Dim sText As String = s1 & s2 & s3

        ' Same delay-free write steps and font tracking as the two-column prints; the delay
        ' already ran above.
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(sText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(sText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(sText)
                p_StreamWriter.Flush()
        End Select

    End Sub
    ''' <summary>
    ''' Same as PORT_PRINT_NORMAL_3_Columns, except that the first column also gets leading spaces,
    ''' so all three columns are right-aligned within the same widths.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_3_Columns_RightAlign(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            Col1Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col1Text)
            Col2Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col2Text)
            Col3Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col3Text)
        End If

        '****delay
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)

        'get col1 aligned
        Dim s1 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col1Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING)
        'get col2 aligned
        Dim s2 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col2Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING)
        'get col3 aligned
        Dim s3 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col3Text, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING)

        'connect 
        Dim sText As String = s1 & s2 & s3

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(sText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(sText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(sText)
                p_StreamWriter.Flush()
        End Select

    End Sub

    ''' <summary>
    ''' Four-column print using the var_ChNr4 widths. The first column is left-aligned by trailing
    ''' spaces and the other three are right-aligned by leading spaces.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_4_Columns(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String, ByVal Col4Text As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            Col1Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col1Text)
            Col2Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col2Text)
            Col3Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col3Text)
            Col4Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col4Text)
        End If

        '****delay
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)

        'get col1 aligned
        Dim s1 As String = TXT_FORMAT_AddSpacesAfterText_ToString(Col1Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING)
        'get col2 aligned
        Dim s2 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col2Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING)
        'get col3 aligned
        Dim s3 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col3Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING)
        'get col4 aligned
        Dim s4 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col4Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING)
        'connect 
        Dim sText As String = s1 & s2 & s3 & s4

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(sText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(sText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(sText)
                p_StreamWriter.Flush()
        End Select

    End Sub
    ''' <summary>
    ''' Right-aligned four-column print with its own width set, var_ChNr4_NORMAL_RIGHT, so its
    ''' layout can differ from PORT_PRINT_NORMAL_4_Columns; every column gets leading spaces.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_4_Columns_RightAlign(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String, ByVal Col4Text As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            Col1Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col1Text)
            Col2Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col2Text)
            Col3Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col3Text)
            Col4Text = mod_text_format_CORRECT_CROATIAN_LETTERS(Col4Text)
        End If

        '****delay
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)

        'get col1 aligned
        Dim s1 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col1Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_RIGHT_COL1_STRING)
        'get col2 aligned
        Dim s2 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col2Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_RIGHT_COL2_STRING)
        'get col3 aligned
        Dim s3 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col3Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_RIGHT_COL3_STRING)
        'get col4 aligned
        Dim s4 As String = TXT_FORMAT_AddSpacesBeforeText_ToString(Col4Text, p_print_info.PrintSettingsObj.var_ChNr4_NORMAL_RIGHT_COL4_STRING)
        'connect 
        Dim sText As String = s1 & s2 & s3 & s4

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_serial.Write(sText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(sText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(sText)
                p_StreamWriter.Flush()
        End Select

    End Sub
    ''' <summary>
    ''' Prints a separator that TXT_FORMAT_GetFullLine builds from the normal line width; no letter
    ''' correction is applied, and the normal font is restored on the ports first.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_Line_Full()

        '****delay
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)

        'get the string
        Dim sText As String = TXT_FORMAT_GetFullLine(p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)


        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(sText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(sText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(sText)
                p_StreamWriter.Flush()
        End Select

    End Sub
    ''' <summary>
    ''' Prints the separator from TXT_FORMAT_GetSemiLine_Right for the normal line width, after the
    ''' delay and, on the ports, after switching back to the normal font.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_Line_Right()
        '****delay
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)

        'get the string
        Dim sText As String = TXT_FORMAT_GetSemiLine_Right(p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(sText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                p_paralel.Write(sText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(sText)
                p_StreamWriter.Flush()
        End Select


    End Sub

    ''' <summary>
    ''' Ends the current line. Unlike the print methods it neither sleeps nor sends a font sequence,
    ''' so the font index stays as the last print left it, and it can sit between lines of any
    ''' style.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_Enter()
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                ' vbNewLine is a carriage return plus a line feed; the file branch uses WriteLine,
                ' which writes the writer's own newline.
                p_serial.Write(vbNewLine)
            Case Enum_PrintInterface.LPT
                p_paralel.Write(vbNewLine)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.WriteLine("")
                p_StreamWriter.Flush()
        End Select
    End Sub

    ''' <summary>
    ''' Feeds the configured number of empty lines after a single delay, not one delay per line.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL_Enter_Feed()

        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        Dim i As Integer
        ' A count of zero or less leaves every loop below empty, so on the ports only the font
        ' switch can happen.
        Dim iNRproreza As Integer = p_print_info.CurrentPRINTER_BR_PRAZNIH_LINIJA

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                ' The normal font is restored before feeding, so the port is left in normal mode
                ' for whatever prints next.
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                For i = 0 To iNRproreza - 1
                    p_serial.Write(vbNewLine)
                Next
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If

                For i = 0 To iNRproreza - 1
                    p_paralel.Write(vbNewLine)
                Next
            Case Enum_PrintInterface.FILE
                ' With a count of 3 the file gets three empty lines and a single flush at the end.
                For i = 0 To iNRproreza - 1
                    p_StreamWriter.WriteLine("")
                Next
                p_StreamWriter.Flush()
        End Select

    End Sub
    ''' <summary>
    ''' Writes text in the first bold style with no padding and no delay; index 2 marks on the port
    ''' that the bold-1 sequence is active.
    ''' </summary>
    Private Sub PORT_PRINT_BOLD_1(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
        End If
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_serial.Write(PrintText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If

                p_paralel.Write(PrintText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select
    End Sub
    ''' <summary>
    ''' Centers the corrected text to the bold-1 width, which is held apart from the normal width,
    ''' and then writes it; this method has no delay step.
    ''' </summary>
    Private Sub PORT_PRINT_BOLD_1_Centered(ByVal InText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            InText = mod_text_format_CORRECT_CROATIAN_LETTERS(InText)
        End If

        Dim PrintText As String = TXT_FORMAT_GetTextCentered(InText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER)

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_serial.Write(PrintText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If

                p_paralel.Write(PrintText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()

        End Select
    End Sub
    ''' <summary>
    ''' Adds leading spaces against the bold-1 width after the delay, and then passes the result to
    ''' PORT_PRINT_BOLD_1 for the font switch and the write.
    ''' </summary>
    Private Sub PORT_PRINT_BOLD_1_RightAlign(ByVal InText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            InText = mod_text_format_CORRECT_CROATIAN_LETTERS(InText)
        End If

        '****delay
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)

        ' The width comes from the bold-1 setting, not the normal one, so the same text pads
        ' differently here than in normal-font prints.
        Dim iNumber As Integer = p_print_info.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER
        Dim PrintText As String = TXT_FORMAT_AddSpacesBeforeText_ToString(InText, iNumber)
        Call PORT_PRINT_BOLD_1(PrintText)
    End Sub
    ''' <summary>
    ''' Splits the text left-aligned by the bold-1 width and prints each piece with
    ''' PORT_PRINT_BOLD_1. The breaks use the normal Enter, which sends no font sequence, so the
    ''' bold style stays active across pieces.
    ''' </summary>
    Private Sub PORT_PRINT_BOLD_1_Multiline(ByVal PrintText As String)
        'sets the text as the stream string
        Dim aLinesForPrint() As String = TXT_FORMAT_GetTextForPrint_Multiline(PrintText, _
                                                                              p_print_info.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER, Enum_AlignTextHorizontal.LEFT)
        '****PRINT THEM
        Dim i As Integer
        For i = 0 To aLinesForPrint.Length - 1
            PORT_PRINT_BOLD_1(aLinesForPrint(i))
            If i <> aLinesForPrint.Length - 1 Then
                PORT_PRINT_NORMAL_Enter()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Splits left-aligned by the bold-1 width, and then PORT_PRINT_BOLD_1_Centered centers each
    ''' piece again, so the final alignment comes from that call and not from the split.
    ''' </summary>
    Private Sub PORT_PRINT_BOLD_1_Multiline_Centered(ByVal PrintText As String)
        'sets the text as the stream string
        Dim aLinesForPrint() As String = TXT_FORMAT_GetTextForPrint_Multiline(PrintText, _
                                                                              p_print_info.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER, Enum_AlignTextHorizontal.LEFT)
        '****PRINT THEM
        Dim i As Integer
        For i = 0 To aLinesForPrint.Length - 1
            PORT_PRINT_BOLD_1_Centered(aLinesForPrint(i))
            If i <> aLinesForPrint.Length - 1 Then
                PORT_PRINT_NORMAL_Enter()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Bold-1 counterpart of PORT_PRINT_NORMAL_LeftAndRight, without a delay step. The left text is
    ''' padded to the bold-1 width minus the right text's length; with a width of 20 and a
    ''' 5-character right text, the left part is padded to 15.
    ''' </summary>
    Private Sub PORT_PRINT_BOLD_1_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            LeftText = mod_text_format_CORRECT_CROATIAN_LETTERS(LeftText)
            RightText = mod_text_format_CORRECT_CROATIAN_LETTERS(RightText)
        End If

        'get right string
        Dim sRight As String = RightText
        'get left string
        Dim sLeft As String = TXT_FORMAT_AddSpacesAfterText_ToString(LeftText, _
                                                                     p_print_info.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER - RightText.Length)
        'connect 
        Dim sText As String = sLeft & sRight
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If
                p_serial.Write(sText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 2 Then
                    v_FONT_INDEX = 2
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_1)
                End If

                p_paralel.Write(sText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(sText)
                p_StreamWriter.Flush()
        End Select

    End Sub


    ''' <summary>
    ''' Writes text in the second bold style with no padding and no delay; index 3 marks on the port
    ''' that the bold-2 sequence is active.
    ''' </summary>
    Private Sub PORT_PRINT_BOLD_2(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
        End If

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If

                p_serial.Write(PrintText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If

                p_paralel.Write(PrintText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select
    End Sub
    ''' <summary>
    ''' Centers the corrected text to the bold-2 width and writes it with the bold-2 sequence,
    ''' without a delay.
    ''' </summary>
    Private Sub PORT_PRINT_BOLD_2_Centered(ByVal InText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            InText = mod_text_format_CORRECT_CROATIAN_LETTERS(InText)
        End If
        Dim PrintText As String = TXT_FORMAT_GetTextCentered(InText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER)

        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_serial.Write(PrintText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If

                p_paralel.Write(PrintText)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
        End Select
    End Sub
    ''' <summary>
    ''' Same flow as PORT_PRINT_BOLD_1_RightAlign, but uses the bold-2 width and PORT_PRINT_BOLD_2.
    ''' </summary>
    Private Sub PORT_PRINT_BOLD_2_RightAlign(ByVal InText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            InText = mod_text_format_CORRECT_CROATIAN_LETTERS(InText)
        End If

        '****delay
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)

        Dim iNumber As Integer = p_print_info.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER
        Dim PrintText As String = TXT_FORMAT_AddSpacesBeforeText_ToString(InText, iNumber)
        Call PORT_PRINT_BOLD_2(PrintText)
    End Sub

    ''' <summary>
    ''' Left-aligned wrapping by the bold-2 width, with each piece printed by PORT_PRINT_BOLD_2 and
    ''' normal Enter calls between pieces.
    ''' </summary>
    Private Sub PORT_PRINT_BOLD_2_Multiline(ByVal PrintText As String)
        'sets the text as the stream string
        Dim aLinesForPrint() As String = TXT_FORMAT_GetTextForPrint_Multiline(PrintText, _
                                                                              p_print_info.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER, Enum_AlignTextHorizontal.LEFT)
        '****PRINT THEM
        Dim i As Integer
        For i = 0 To aLinesForPrint.Length - 1
            PORT_PRINT_BOLD_2(aLinesForPrint(i))
            If i <> aLinesForPrint.Length - 1 Then
                PORT_PRINT_NORMAL_Enter()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Wraps by the bold-2 width and centers each piece through PORT_PRINT_BOLD_2_Centered; an
    ''' empty split prints nothing.
    ''' </summary>
    Private Sub PORT_PRINT_BOLD_2_Multiline_Centered(ByVal PrintText As String)
        'sets the text as the stream string
        Dim aLinesForPrint() As String = TXT_FORMAT_GetTextForPrint_Multiline(PrintText, _
                                                                              p_print_info.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER, Enum_AlignTextHorizontal.LEFT)
        '****PRINT THEM
        Dim i As Integer
        For i = 0 To aLinesForPrint.Length - 1
            PORT_PRINT_BOLD_2_Centered(aLinesForPrint(i))
            If i <> aLinesForPrint.Length - 1 Then
                PORT_PRINT_NORMAL_Enter()
            End If
        Next
    End Sub
#End Region

End Class
