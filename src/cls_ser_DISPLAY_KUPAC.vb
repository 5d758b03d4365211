''' <summary>
''' Sends text and control strings for three pole display models over one SerialPort. Every display
''' call does nothing while the port is closed and never throws to the caller. Errors are logged
''' with a numeric code and swallowed. OpenPort is the exception: it returns the error message
''' instead.
''' </summary>
Public Class cls_ser_DISPLAY_KUPAC

    ''' <summary>
    ''' Serial port object that every routine in the class uses. The constructor creates it and
    ''' nothing here replaces it. Because the field is Public, outside code can swap it or use it
    ''' directly, and every routine uses whatever object the field holds at the moment of the call.
    ''' The members used are PortName, BaudRate, Open, Close, IsOpen and Write with a string.
    ''' </summary>
    Public COM_Obj As cls_ser_COM_PORT
    ''' <summary>
    ''' Holds all the configuration: port number and speed, model name, field widths, flags and the
    ''' control strings written to the port. Most properties are read fresh on every call, so a
    ''' changed width, flag or model name takes effect on the next display call. Port number and
    ''' speed are read only inside OpenPort, so a change to them needs ClosePort and OpenPort again.
    ''' </summary>
    Public SettignsObj As cls_settings_display_kupac

    Private ComPort As String = ""
    Private ComSpeed As Integer = 0

    ''' <summary>
    ''' These are scratch values that every text call overwrites before using them, so they carry
    ''' nothing from one call to the next. Two calls running at once on the same instance would
    ''' share them.
    ''' </summary>
    Private UpText As String
    ''' <summary>
    ''' The L and R fields hold the left and right column pieces of a split row. UpText and DownText
    ''' hold rows padded to the full width. Which ones a routine fills depends on the layout it
    ''' builds.
    ''' </summary>
    Private UpTextL As String
    Private UpTextR As String
    Private DownText As String
    Private DownTextL As String
    Private DownTextR As String

    ''' <summary>
    ''' Holds the whole screen content for one update, top to bottom with no separators. It is built
    ''' after padding and before the letter correction and the write.
    ''' </summary>
    Private PrintText As String

    '#####################################################################################################################
    '#####################################################################################################################
    '#####################################################################################################################
    '##############################################                  #####################################################
    '##############################################   MENU FUNCTIONS #####################################################
    '##############################################                  #####################################################
    '#####################################################################################################################
    '#####################################################################################################################
    '#####################################################################################################################


    Public Sub New(ByVal settings_Obj As cls_settings_display_kupac)
        ' If creating the port fails, the error is only logged and COM_Obj stays Nothing. Every
        ' later call then fails inside its own Try: OpenPort returns the message, and the other
        ' routines log and return.
        Try
            ' The settings reference is stored before the port object is created, so it is kept
            ' even when creating the port throws.
            SettignsObj = settings_Obj
            ' The port is only created here, not opened. Until OpenPort succeeds, IsOpen is False
            ' and every text, clear, blink and cursor routine returns without writing anything.
            COM_Obj = New cls_ser_COM_PORT
        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420016" & vbNewLine & ex.ToString)
            '###############################################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' The port is not closed before PortName is set.
    ''' </summary>
    Public Function OpenPort() As String
        ' Returns "" on success and the exception text on failure, so callers test for an empty
        ' string rather than catching. Failures here are not written to the error log.
        Try
            ' The port name is "COM" plus the configured number, so 3 gives "COM3". SerialPort
            ' throws when PortName is set on a port that is already open, so calling OpenPort
            ' twice returns an error message rather than reopening.
            COM_Obj.PortName = "COM" & SettignsObj.COM_Port.ToString
            ' Speed is applied before Open, so the port opens at the configured rate. Any other
            ' line settings are whatever the cls_ser_COM_PORT object already holds.
            COM_Obj.BaudRate = SettignsObj.COM_Speed
            ' If Open throws, PortName and BaudRate have already been changed on the object. A
            ' later OpenPort sets them again from the current settings before it retries.
            COM_Obj.Open()
            ' Once this returns, IsOpen is True and the display routines start writing on their
            ' next call.
            Return ""
        Catch ex As Exception
            ' Only the message is returned, not the stack trace that the logged paths write with
            ' ex.ToString.
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Returns True when Close completes, and False after logging 23420000 when it throws. After a
    ''' successful close, IsOpen is False and the display routines stop writing until the port is
    ''' opened again.
    ''' </summary>
    Public Function ClosePort() As Boolean
        Try
            COM_Obj.Close()
            Return True
        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420000" & vbNewLine & ex.ToString)
            '###############################################################################################################
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lets callers ask whether the port is open, for example before deciding to call OpenPort. The
    ''' display routines do not call this method; they test COM_Obj.IsOpen themselves inside their
    ''' own Try blocks.
    ''' </summary>
    Public Function COM_Port_Opened() As Boolean
        ' Also returns False when IsOpen itself throws, for example when COM_Obj was never created
        ' because the constructor failed.
        Try
            Return COM_Obj.IsOpen
        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420001" & vbNewLine & ex.ToString)
            '###############################################################################################################
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills both rows with one text each, and each row is padded or cut to
    ''' Display_NrOfChars_TOTAL. The arguments are handed on unchanged, and all padding happens in
    ''' the model routine.
    ''' </summary>
    Public Sub DISPLAY_TEXT_UPDOWN(ByVal Text_Up As String, ByVal Text_Down As String)
        ' Errors inside the device routines are caught and logged there. This Catch therefore only
        ' sees failures in the dispatch itself, such as SettignsObj being Nothing, and both levels
        ' log under 23420002.
        Try

            ' The model is chosen by comparing Display_DeviceTypeName with the mod_LANGUAGE name
            ' strings. Any value that matches none of them is treated as BCD_1100.
            Select Case Me.SettignsObj.Display_DeviceTypeName
                ' Select Case runs the first Case whose string equals the configured name. The
                ' order of these Cases would matter only if two of the mod_LANGUAGE names were
                ' equal.
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_1100
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UPDOWN(Text_Up, Text_Down)
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_2L
                    Call SUB_BIXOLON_BCD_2000_2L_DISPLAY_TEXT_UPDOWN(Text_Up, Text_Down)
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_4L
                    Call SUB_BIXOLON_BCD_2000_4L_DISPLAY_TEXT_UPDOWN(Text_Up, Text_Down)
                ' The fallback routine writes the two-row layout, so an unmatched name gets output
                ' without the header and blank rows that the four-line routines put in front.
                Case Else
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UPDOWN(Text_Up, Text_Down)
            End Select

        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420002" & vbNewLine & ex.ToString)
            '###############################################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' Each row is split into a left-aligned column and a right-aligned column, with widths taken
    ''' from the Line1 and Line2 settings; for example, "Kava" goes on the left and "12.50" on the
    ''' right. The four texts go unchanged to the model routine.
    ''' </summary>
    Public Sub DISPLAY_TEXT_UP2DOWN2(ByVal Text_Up_Left As String, ByVal Text_Up_Right As String, ByVal Text_Down_Left As String, ByVal Text_Down_Right As String)
        Try

            ' All nine dispatchers here use this same Select shape. Supporting another model
            ' therefore means adding a Case to each of them, and also adding a routine for each
            ' operation.
            Select Case Me.SettignsObj.Display_DeviceTypeName
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_1100
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UP2DOWN2(Text_Up_Left, Text_Up_Right, Text_Down_Left, Text_Down_Right)
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_2L
                    Call SUB_BIXOLON_BCD_2000_2L_DISPLAY_TEXT_UP2DOWN2(Text_Up_Left, Text_Up_Right, Text_Down_Left, Text_Down_Right)
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_4L
                    Call SUB_BIXOLON_BCD_2000_4L_DISPLAY_TEXT_UP2DOWN2(Text_Up_Left, Text_Up_Right, Text_Down_Left, Text_Down_Right)
                Case Else
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UP2DOWN2(Text_Up_Left, Text_Up_Right, Text_Down_Left, Text_Down_Right)
            End Select

        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420003" & vbNewLine & ex.ToString)
            '###############################################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' Splits only the upper row into left and right columns. The lower row takes one text padded
    ''' to Display_NrOfChars_TOTAL. A failure in the dispatch itself is logged under 23420004, the
    ''' code the model routines also use.
    ''' </summary>
    Public Sub DISPLAY_TEXT_UP2DOWN(ByVal Text_Up_Left As String, ByVal Text_Up_Right As String, ByVal Text_Down As String)
        Try

            Select Case Me.SettignsObj.Display_DeviceTypeName
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_1100
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UP2DOWN(Text_Up_Left, Text_Up_Right, Text_Down)
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_2L
                    Call SUB_BIXOLON_BCD_2000_2L_DISPLAY_TEXT_UP2DOWN(Text_Up_Left, Text_Up_Right, Text_Down)
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_4L
                    Call SUB_BIXOLON_BCD_2000_4L_DISPLAY_TEXT_UP2DOWN(Text_Up_Left, Text_Up_Right, Text_Down)
                Case Else
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UP2DOWN(Text_Up_Left, Text_Up_Right, Text_Down)
            End Select

        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420004" & vbNewLine & ex.ToString)
            '###############################################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' The reverse of DISPLAY_TEXT_UP2DOWN: the upper row is one full-width text and the lower row
    ''' is split into columns by the Line2 widths. Dispatch failures share code 23420005 with the
    ''' model routines.
    ''' </summary>
    Public Sub DISPLAY_TEXT_UPDOWN2(ByVal Text_Up As String, ByVal Text_Down_Left As String, ByVal Text_Down_Right As String)
        Try

            Select Case Me.SettignsObj.Display_DeviceTypeName
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_1100
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UPDOWN2(Text_Up, Text_Down_Left, Text_Down_Right)
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_2L
                    Call SUB_BIXOLON_BCD_2000_2L_DISPLAY_TEXT_UPDOWN2(Text_Up, Text_Down_Left, Text_Down_Right)
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_4L
                    Call SUB_BIXOLON_BCD_2000_4L_DISPLAY_TEXT_UPDOWN2(Text_Up, Text_Down_Left, Text_Down_Right)
                Case Else
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UPDOWN2(Text_Up, Text_Down_Left, Text_Down_Right)
            End Select

        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420005" & vbNewLine & ex.ToString)
            '###############################################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' Clears the display through the model routine, which first re-sends the configured cursor
    ''' state and then the clear string. No text and no home string are written on this path.
    ''' </summary>
    Public Sub DISPLAY_CLEARALL()
        Try
            Select Case Me.SettignsObj.Display_DeviceTypeName
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_1100
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_CLEARALL()
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_2L
                    Call SUB_BIXOLON_BCD_2000_2L_DISPLAY_CLEARALL()
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_4L
                    Call SUB_BIXOLON_BCD_2000_4L_DISPLAY_CLEARALL()
                Case Else
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_CLEARALL()
            End Select
        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420006" & vbNewLine & ex.ToString)
            '###############################################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' Starts blinking by writing CONTROL_Blink_ON through the model routine. The text and clear
    ''' routines send no blink string, so this class leaves the blink state as last set by
    ''' BLINK_START or BLINK_STOP.
    ''' </summary>
    Public Sub DISPLAY_BLINK_START()
        Try
            Select Case Me.SettignsObj.Display_DeviceTypeName
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_1100
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_BLINK_START()
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_2L
                    Call SUB_BIXOLON_BCD_2000_2L_DISPLAY_BLINK_START()
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_4L
                    Call SUB_BIXOLON_BCD_2000_4L_DISPLAY_BLINK_START()
                Case Else
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_BLINK_START()
            End Select
        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420007" & vbNewLine & ex.ToString)
            '###############################################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' Writes CONTROL_Blink_OFF through the model routine. This call and DISPLAY_BLINK_START are
    ''' the only places that send blink strings.
    ''' </summary>
    Public Sub DISPLAY_BLINK_STOP()
        Try
            Select Case Me.SettignsObj.Display_DeviceTypeName
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_1100
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_BLINK_STOP()
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_2L
                    Call SUB_BIXOLON_BCD_2000_2L_DISPLAY_BLINK_STOP()
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_4L
                    Call SUB_BIXOLON_BCD_2000_4L_DISPLAY_BLINK_STOP()
                Case Else
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_BLINK_STOP()
            End Select
        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420008" & vbNewLine & ex.ToString)
            '###############################################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' All three model routines write the same CONTROL_Cursor_ON string. The model choice only
    ''' decides which of these matching routines runs.
    ''' </summary>
    Public Sub DISPLAY_CURSOR_SHOW()
        Try
            Select Case Me.SettignsObj.Display_DeviceTypeName
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_1100
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_CURSOR_SHOW()
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_2L
                    Call SUB_BIXOLON_BCD_2000_2L_DISPLAY_CURSOR_SHOW()
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_4L
                    Call SUB_BIXOLON_BCD_2000_4L_DISPLAY_CURSOR_SHOW()
                Case Else
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_CURSOR_SHOW()
            End Select
        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420009" & vbNewLine & ex.ToString)
            '###############################################################################################################
        End Try

    End Sub

    ''' <summary>
    ''' As with DISPLAY_CURSOR_SHOW, every model routine writes the same CONTROL_Cursor_OFF string.
    ''' This call does not change the Display_ShowCursor setting itself.
    ''' </summary>
    Public Sub DISPLAY_CURSOR_HIDE()
        Try
            Select Case Me.SettignsObj.Display_DeviceTypeName
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_1100
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_CURSOR_HIDE()
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_2L
                    Call SUB_BIXOLON_BCD_2000_2L_DISPLAY_CURSOR_HIDE()
                Case mod_LANGUAGE.str_DISPLAY_KUPAC_BIXOLON_BCD_2000_4L
                    Call SUB_BIXOLON_BCD_2000_4L_DISPLAY_CURSOR_HIDE()
                Case Else
                    Call SUB_BIXOLON_BCD_1100_DISPLAY_CURSOR_HIDE()
            End Select
        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420010" & vbNewLine & ex.ToString)
            '###############################################################################################################
        End Try
    End Sub

    '#####################################################################################################################
    '#####################################################################################################################
    '#####################################################################################################################
    '##############################################                  #####################################################
    '################################   BIXOLON   BCD_1100 ###############################################################
    '##############################################                  #####################################################
    '#####################################################################################################################
    '#####################################################################################################################
    '#####################################################################################################################

    Private Sub SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UPDOWN(ByVal Text_Up As String, ByVal Text_Down As String)
        ' Padding errors are caught inside the helpers. This Catch therefore sees failures from a
        ' Nothing COM_Obj, from settings access, from the letter correction and from the writes,
        ' all logged under 23420002.
        Try
            ' When the port is closed this returns without writing or logging, so text sent before
            ' OpenPort succeeds is dropped silently.
            If COM_Obj.IsOpen = True Then
                ' Each row gets trailing spaces up to Display_NrOfChars_TOTAL, or is cut to that
                ' width. With 20, "TOTAL 12.50" (11 characters) gets 9 spaces, and a 25-character
                ' text keeps only its first 20.
                UpText = API_AddSpacesAfterText_ToString(Text_Up, SettignsObj.Display_NrOfChars_TOTAL)
                ' The lower row is padded the same way, so PrintText is twice
                ' Display_NrOfChars_TOTAL long when both paddings succeed.
                DownText = API_AddSpacesAfterText_ToString(Text_Down, SettignsObj.Display_NrOfChars_TOTAL)

                ' Both rows are padded to the same full width and sent as one string. Each update
                ' therefore rewrites every character position, and text left over from the
                ' previous update is overwritten with spaces without a clear.
                PrintText = UpText & DownText
                ' This runs on the already padded string, so if it changed the length of any text,
                ' every column after that point would shift.
                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If

                ' The cursor state is re-sent from Display_ShowCursor before every text write. A
                ' DISPLAY_CURSOR_SHOW or DISPLAY_CURSOR_HIDE call therefore only lasts until the
                ' next text update or clear.
                If SettignsObj.Display_ShowCursor = True Then
                    ' Cursor string, home string and text go out as three separate Write calls in
                    ' a fixed order: cursor state first, then home, then the text.
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                ' The fixed-width layout relies on CONTROL_Cursor_Home placing the following text
                ' at the first position. It is sent on every update, right before the text, with
                ' nothing written between the two.
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                ' If any Write throws, the strings already written stay sent and the remaining
                ' ones are skipped. The Catch only logs, so the caller gets no signal.
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420002" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UP2DOWN2(ByVal Text_Up_Left As String, ByVal Text_Up_Right As String, ByVal Text_Down_Left As String, ByVal Text_Down_Right As String)
        Try
            If COM_Obj.IsOpen = True Then
                ' Left column: "Kava" with Display_NrOfChars_Line1_Left at 12 becomes "Kava"
                ' followed by 8 spaces, so the text starts at the first position of the row.
                UpTextL = API_AddSpacesAfterText_ToString(Text_Up_Left, SettignsObj.Display_NrOfChars_Line1_Left)
                ' Right column: the spaces go in front, so the text ends at the right edge of its
                ' field, at position 20 of a 12 + 8 row.
                UpTextR = API_AddSpacesBeforeText_ToString(Text_Up_Right, SettignsObj.Display_NrOfChars_Line1_Right)
                ' The lower row uses its own Line2 widths, so its column split can fall at a
                ' different position from the upper row's.
                DownTextL = API_AddSpacesAfterText_ToString(Text_Down_Left, SettignsObj.Display_NrOfChars_Line2_Left)
                DownTextR = API_AddSpacesBeforeText_ToString(Text_Down_Right, SettignsObj.Display_NrOfChars_Line2_Right)

                ' No line break is sent between rows, so the lower row's text follows the upper
                ' row's text directly. The rows line up only when Line1_Left + Line1_Right equals
                ' the row width, for example 12 + 8 for 20 characters. Line2_Left + Line2_Right
                ' covers the lower row the same way.
                PrintText = UpTextL & UpTextR & DownTextL & DownTextR
                ' The correction runs after the four pieces are joined, so it also sees the
                ' padding spaces between the columns.
                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If


                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                ' All four column pieces go out in a single Write after the home string.
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420003" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UP2DOWN(ByVal Text_Up_Left As String, ByVal Text_Up_Right As String, ByVal Text_Down As String)
        Try
            If COM_Obj.IsOpen = True Then
                ' The upper row is split by the Line1 widths, as in the four-column routine.
                UpTextL = API_AddSpacesAfterText_ToString(Text_Up_Left, SettignsObj.Display_NrOfChars_Line1_Left)
                UpTextR = API_AddSpacesBeforeText_ToString(Text_Up_Right, SettignsObj.Display_NrOfChars_Line1_Right)
                ' The lower row is one text padded to the full width, so this layout does not use
                ' the Line2 widths.
                DownText = API_AddSpacesAfterText_ToString(Text_Down, SettignsObj.Display_NrOfChars_TOTAL)

                ' The lower row here is padded to Display_NrOfChars_TOTAL. Line1_Left +
                ' Line1_Right has to add up to the same number, or the lower row starts early or
                ' late.
                PrintText = UpTextL & UpTextR & DownText
                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If

                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420004" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_1100_DISPLAY_TEXT_UPDOWN2(ByVal Text_Up As String, ByVal Text_Down_Left As String, ByVal Text_Down_Right As String)
        Try
            If COM_Obj.IsOpen = True Then
                ' The upper row is one text padded to the full width. Only the Line2 pair of
                ' widths is used here, and the Line1 widths are ignored.
                UpText = API_AddSpacesAfterText_ToString(Text_Up, SettignsObj.Display_NrOfChars_TOTAL)
                DownTextL = API_AddSpacesAfterText_ToString(Text_Down_Left, SettignsObj.Display_NrOfChars_Line2_Left)
                DownTextR = API_AddSpacesBeforeText_ToString(Text_Down_Right, SettignsObj.Display_NrOfChars_Line2_Right)

                ' The upper row is Display_NrOfChars_TOTAL wide and the lower row is Line2_Left +
                ' Line2_Right wide.
                PrintText = UpText & DownTextL & DownTextR
                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If

                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420005" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_1100_DISPLAY_CLEARALL()
        Try
            If COM_Obj.IsOpen = True Then

                ' The configured cursor state is re-applied before clearing, the same as before a
                ' text write.
                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                ' The clear string follows the cursor string, and no home string or text is
                ' written after it. Positioning for later text comes from the home string that
                ' each text routine sends.
                COM_Obj.Write(SettignsObj.CONTROL_Text_Clear)


            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420006" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_1100_DISPLAY_BLINK_START()
        Try
            If COM_Obj.IsOpen = True Then
                ' One write of CONTROL_Blink_ON and nothing else; cursor and text are not sent.
                COM_Obj.Write(SettignsObj.CONTROL_Blink_ON)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420007" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_1100_DISPLAY_BLINK_STOP()
        Try
            If COM_Obj.IsOpen = True Then
                ' One write of CONTROL_Blink_OFF; cursor and text are not sent.
                COM_Obj.Write(SettignsObj.CONTROL_Blink_OFF)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420008" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_1100_DISPLAY_CURSOR_SHOW()
        Try
            ' The next text or clear call overrides this, because those calls send the cursor
            ' state from Display_ShowCursor.
            If COM_Obj.IsOpen = True Then
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420009" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_1100_DISPLAY_CURSOR_HIDE()
        Try
            If COM_Obj.IsOpen = True Then
                ' Writes CONTROL_Cursor_OFF only. Display_ShowCursor is untouched, so a later text
                ' or clear call with that flag True turns the cursor back on.
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420010" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    '#####################################################################################################################
    '#####################################################################################################################
    '#####################################################################################################################
    '##############################################                  #####################################################
    '################################   BIXOLON   BCD_2000_2L ############################################################
    '##############################################                  #####################################################
    '#####################################################################################################################
    '#####################################################################################################################
    '#####################################################################################################################

    Private Sub SUB_BIXOLON_BCD_2000_2L_DISPLAY_TEXT_UPDOWN(ByVal Text_Up As String, ByVal Text_Down As String)
        Try
            ' This builds and sends exactly what the BCD_1100 routine does for the same input.
            If COM_Obj.IsOpen = True Then
                UpText = API_AddSpacesAfterText_ToString(Text_Up, SettignsObj.Display_NrOfChars_TOTAL)
                DownText = API_AddSpacesAfterText_ToString(Text_Down, SettignsObj.Display_NrOfChars_TOTAL)

                PrintText = UpText & DownText
                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If

                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420002" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' Same layout and writes as the BCD_1100 four-column routine. Each model has its own copy of
    ''' these routines, so a layout change made in one does not reach the others.
    ''' </summary>
    Private Sub SUB_BIXOLON_BCD_2000_2L_DISPLAY_TEXT_UP2DOWN2(ByVal Text_Up_Left As String, ByVal Text_Up_Right As String, ByVal Text_Down_Left As String, ByVal Text_Down_Right As String)
        Try
            If COM_Obj.IsOpen = True Then
                UpTextL = API_AddSpacesAfterText_ToString(Text_Up_Left, SettignsObj.Display_NrOfChars_Line1_Left)
                UpTextR = API_AddSpacesBeforeText_ToString(Text_Up_Right, SettignsObj.Display_NrOfChars_Line1_Right)
                DownTextL = API_AddSpacesAfterText_ToString(Text_Down_Left, SettignsObj.Display_NrOfChars_Line2_Left)
                DownTextR = API_AddSpacesBeforeText_ToString(Text_Down_Right, SettignsObj.Display_NrOfChars_Line2_Right)

                PrintText = UpTextL & UpTextR & DownTextL & DownTextR
                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If

                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420003" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' Same as the BCD_1100 version: the Line1 columns on the upper row and a full-width lower row.
    ''' </summary>
    Private Sub SUB_BIXOLON_BCD_2000_2L_DISPLAY_TEXT_UP2DOWN(ByVal Text_Up_Left As String, ByVal Text_Up_Right As String, ByVal Text_Down As String)
        Try
            If COM_Obj.IsOpen = True Then
                UpTextL = API_AddSpacesAfterText_ToString(Text_Up_Left, SettignsObj.Display_NrOfChars_Line1_Left)
                UpTextR = API_AddSpacesBeforeText_ToString(Text_Up_Right, SettignsObj.Display_NrOfChars_Line1_Right)
                DownText = API_AddSpacesAfterText_ToString(Text_Down, SettignsObj.Display_NrOfChars_TOTAL)

                PrintText = UpTextL & UpTextR & DownText
                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If

                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420004" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' Same as the BCD_1100 version: a full-width upper row and the Line2 columns on the lower row.
    ''' </summary>
    Private Sub SUB_BIXOLON_BCD_2000_2L_DISPLAY_TEXT_UPDOWN2(ByVal Text_Up As String, ByVal Text_Down_Left As String, ByVal Text_Down_Right As String)
        Try
            If COM_Obj.IsOpen = True Then
                UpText = API_AddSpacesAfterText_ToString(Text_Up, SettignsObj.Display_NrOfChars_TOTAL)
                DownTextL = API_AddSpacesAfterText_ToString(Text_Down_Left, SettignsObj.Display_NrOfChars_Line2_Left)
                DownTextR = API_AddSpacesBeforeText_ToString(Text_Down_Right, SettignsObj.Display_NrOfChars_Line2_Right)

                PrintText = UpText & DownTextL & DownTextR
                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If

                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420005" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' Writes the cursor state and then the clear string, exactly as for BCD_1100.
    ''' </summary>
    Private Sub SUB_BIXOLON_BCD_2000_2L_DISPLAY_CLEARALL()
        Try
            If COM_Obj.IsOpen = True Then

                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Text_Clear)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420006" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' Writes CONTROL_Blink_ON as for BCD_1100. All three models read the same settings property,
    ''' so the string sent is identical.
    ''' </summary>
    Private Sub SUB_BIXOLON_BCD_2000_2L_DISPLAY_BLINK_START()
        Try
            If COM_Obj.IsOpen = True Then
                COM_Obj.Write(SettignsObj.CONTROL_Blink_ON)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420007" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' The same single write of CONTROL_Blink_OFF as the other models.
    ''' </summary>
    Private Sub SUB_BIXOLON_BCD_2000_2L_DISPLAY_BLINK_STOP()
        Try
            If COM_Obj.IsOpen = True Then
                COM_Obj.Write(SettignsObj.CONTROL_Blink_OFF)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420008" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' The same single write of CONTROL_Cursor_ON. The next text or clear call re-sends the state
    ''' configured in Display_ShowCursor.
    ''' </summary>
    Private Sub SUB_BIXOLON_BCD_2000_2L_DISPLAY_CURSOR_SHOW()
        Try
            If COM_Obj.IsOpen = True Then
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420009" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    ''' <summary>
    ''' The same single write of CONTROL_Cursor_OFF as the other models.
    ''' </summary>
    Private Sub SUB_BIXOLON_BCD_2000_2L_DISPLAY_CURSOR_HIDE()
        Try
            If COM_Obj.IsOpen = True Then
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420010" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub


    '#####################################################################################################################
    '#####################################################################################################################
    '#####################################################################################################################
    '##############################################                  #####################################################
    '################################   BIXOLON   BCD_2000_4L ############################################################
    '##############################################                  #####################################################
    '#####################################################################################################
    '#####################################################################################################################
    '#####################################################################################################################

    Private Sub SUB_BIXOLON_BCD_2000_4L_DISPLAY_TEXT_UPDOWN(ByVal Text_Up As String, ByVal Text_Down As String)
        ' Besides the settings and the port, this routine reads varConfig_LICENCE_WORK. If that
        ' access throws, the whole update is skipped and logged under 23420002.
        Try
            If COM_Obj.IsOpen = True Then
                ' These are locals, not the shared scratch fields. They hold the header row and
                ' the blank row that come before the caller's text.
                Dim UpText1 As String
                Dim DownText1 As String

                ' On the four-line model the caller's text fills the third and fourth blocks of
                ' the output. The first block always holds the object type and name from
                ' varConfig_LICENCE_WORK, and it is rebuilt on every call.
                UpText1 = varConfig_LICENCE_WORK.str_CONFIG_ObjectType & " " & varConfig_LICENCE_WORK.str_CONFIG_ObjectName
                ' A header longer than Display_NrOfChars_TOTAL is cut to its first
                ' Display_NrOfChars_TOTAL characters.
                UpText1 = API_AddSpacesAfterText_ToString(UpText1, SettignsObj.Display_NrOfChars_TOTAL)
                ' Padding an empty string gives a full row of spaces, which blanks the row under
                ' the header.
                DownText1 = API_AddSpacesAfterText_ToString("", SettignsObj.Display_NrOfChars_TOTAL)

                ' The caller's two rows are padded exactly as on the two-line models; only their
                ' place in the output changes, after the two header blocks.
                UpText = API_AddSpacesAfterText_ToString(Text_Up, SettignsObj.Display_NrOfChars_TOTAL)
                ' With a width of 20 and Text_Down "NEXT" (4 characters), this block is "NEXT"
                ' plus 16 spaces and fills output positions 61 to 80.
                DownText = API_AddSpacesAfterText_ToString(Text_Down, SettignsObj.Display_NrOfChars_TOTAL)

                ' The output is four blocks of Display_NrOfChars_TOTAL characters each, sent with
                ' no line breaks; with 20 characters per row that is 80 characters.
                PrintText = UpText1 & DownText1 & UpText & DownText
                ' The header goes through the letter correction together with the caller's text,
                ' because the correction runs on the joined string.
                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If

                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                ' One write carries all four blocks, header included, so the header is sent again
                ' on every text update.
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420002" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_2000_4L_DISPLAY_TEXT_UP2DOWN2(ByVal Text_Up_Left As String, ByVal Text_Up_Right As String, ByVal Text_Down_Left As String, ByVal Text_Down_Right As String)
        Try
            If COM_Obj.IsOpen = True Then
                ' Local header and blank rows, rebuilt on every call.
                Dim UpText1 As String
                Dim DownText1 As String

                ' This is the same header and blank row as the single-column four-line routine.
                UpText1 = varConfig_LICENCE_WORK.str_CONFIG_ObjectType & " " & varConfig_LICENCE_WORK.str_CONFIG_ObjectName
                ' When ObjectType and ObjectName are both empty, the header is a single space,
                ' which padding turns into a full row of spaces. The & operator treats a Nothing
                ' string as empty, so Nothing values give the same result.
                UpText1 = API_AddSpacesAfterText_ToString(UpText1, SettignsObj.Display_NrOfChars_TOTAL)
                ' Padding "" gives Display_NrOfChars_TOTAL spaces: the helper's loop runs from 0
                ' to TOTAL - 1 and adds one space on each pass.
                DownText1 = API_AddSpacesAfterText_ToString("", SettignsObj.Display_NrOfChars_TOTAL)

                ' The caller's first row is split by the Line1 widths, as in the two-line
                ' routines.
                UpTextL = API_AddSpacesAfterText_ToString(Text_Up_Left, SettignsObj.Display_NrOfChars_Line1_Left)
                UpTextR = API_AddSpacesBeforeText_ToString(Text_Up_Right, SettignsObj.Display_NrOfChars_Line1_Right)
                ' The caller's second row is split by the Line2 widths.
                DownTextL = API_AddSpacesAfterText_ToString(Text_Down_Left, SettignsObj.Display_NrOfChars_Line2_Left)
                DownTextR = API_AddSpacesBeforeText_ToString(Text_Down_Right, SettignsObj.Display_NrOfChars_Line2_Right)

                ' The header and blank rows come first, then the two-column rows. The total is
                ' four times Display_NrOfChars_TOTAL only when the column widths add up to that
                ' width.
                PrintText = UpText1 & DownText1 & UpTextL & UpTextR & DownTextL & DownTextR

                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If

                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420003" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_2000_4L_DISPLAY_TEXT_UP2DOWN(ByVal Text_Up_Left As String, ByVal Text_Up_Right As String, ByVal Text_Down As String)
        Try
            If COM_Obj.IsOpen = True Then
                Dim UpText1 As String
                Dim DownText1 As String

                ' The header is rebuilt on every call from the current object type and name, so a
                ' change to either shows on the next text update.
                UpText1 = varConfig_LICENCE_WORK.str_CONFIG_ObjectType & " " & varConfig_LICENCE_WORK.str_CONFIG_ObjectName
                UpText1 = API_AddSpacesAfterText_ToString(UpText1, SettignsObj.Display_NrOfChars_TOTAL)
                DownText1 = API_AddSpacesAfterText_ToString("", SettignsObj.Display_NrOfChars_TOTAL)

                ' The caller's upper row is split by the Line1 widths.
                UpTextL = API_AddSpacesAfterText_ToString(Text_Up_Left, SettignsObj.Display_NrOfChars_Line1_Left)
                UpTextR = API_AddSpacesBeforeText_ToString(Text_Up_Right, SettignsObj.Display_NrOfChars_Line1_Right)
                ' The caller's lower row is padded to the full Display_NrOfChars_TOTAL width,
                ' while its upper row is Line1_Left + Line1_Right wide.
                DownText = API_AddSpacesAfterText_ToString(Text_Down, SettignsObj.Display_NrOfChars_TOTAL)

                ' The blocks go in this order: header, blank row, split row, full-width row.
                PrintText = UpText1 & DownText1 & UpTextL & UpTextR & DownText
                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If

                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420004" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_2000_4L_DISPLAY_TEXT_UPDOWN2(ByVal Text_Up As String, ByVal Text_Down_Left As String, ByVal Text_Down_Right As String)
        Try
            If COM_Obj.IsOpen = True Then
                Dim UpText1 As String
                Dim DownText1 As String

                ' Same header and blank row as the other four-line routines.
                UpText1 = varConfig_LICENCE_WORK.str_CONFIG_ObjectType & " " & varConfig_LICENCE_WORK.str_CONFIG_ObjectName
                UpText1 = API_AddSpacesAfterText_ToString(UpText1, SettignsObj.Display_NrOfChars_TOTAL)
                DownText1 = API_AddSpacesAfterText_ToString("", SettignsObj.Display_NrOfChars_TOTAL)

                ' The caller's upper row is one text padded to the full width.
                UpText = API_AddSpacesAfterText_ToString(Text_Up, SettignsObj.Display_NrOfChars_TOTAL)
                ' The left column of the caller's lower row is left-aligned in
                ' Display_NrOfChars_Line2_Left characters.
                DownTextL = API_AddSpacesAfterText_ToString(Text_Down_Left, SettignsObj.Display_NrOfChars_Line2_Left)
                ' The right column is right-aligned in Display_NrOfChars_Line2_Right characters.
                DownTextR = API_AddSpacesBeforeText_ToString(Text_Down_Right, SettignsObj.Display_NrOfChars_Line2_Right)

                ' The header and blank rows come first, then the full-width row, then the
                ' two-column row built from the Line2 widths.
                PrintText = UpText1 & DownText1 & UpText & DownTextL & DownTextR
                If SettignsObj.Display_CorrectCroatianLetters = True Then
                    PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
                End If

                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_Home)
                COM_Obj.Write(PrintText)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420005" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_2000_4L_DISPLAY_CLEARALL()
        Try
            If COM_Obj.IsOpen = True Then

                ' Same as the other models: the cursor state, then the clear string. The header
                ' rows are not written back after clearing; they come back with the next text
                ' call.
                If SettignsObj.Display_ShowCursor = True Then
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
                Else
                    COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
                End If
                COM_Obj.Write(SettignsObj.CONTROL_Text_Clear)

            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420006" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_2000_4L_DISPLAY_BLINK_START()
        Try
            If COM_Obj.IsOpen = True Then
                ' Single write of CONTROL_Blink_ON, as for the other models.
                COM_Obj.Write(SettignsObj.CONTROL_Blink_ON)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420007" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_2000_4L_DISPLAY_BLINK_STOP()
        Try
            If COM_Obj.IsOpen = True Then
                ' Single write of CONTROL_Blink_OFF, as for the other models.
                COM_Obj.Write(SettignsObj.CONTROL_Blink_OFF)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420008" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_2000_4L_DISPLAY_CURSOR_SHOW()
        Try
            If COM_Obj.IsOpen = True Then
                ' Single write of CONTROL_Cursor_ON, as for the other models.
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_ON)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420009" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub

    Private Sub SUB_BIXOLON_BCD_2000_4L_DISPLAY_CURSOR_HIDE()
        Try
            If COM_Obj.IsOpen = True Then
                ' Single write of CONTROL_Cursor_OFF, as for the other models.
                COM_Obj.Write(SettignsObj.CONTROL_Cursor_OFF)
            End If
        Catch ex As Exception
            '##################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420010" & vbNewLine & ex.ToString)
            '##################################################################################
        End Try
    End Sub


    '#####################################################################################################################
    '#####################################################################################################################
    '#####################################################################################################################
    '##############################################                  #####################################################
    '################################   HELP FUNCTIONS ###################################################################
    '##############################################                  #####################################################
    '#####################################################################################################################
    '#####################################################################################################################
    '#####################################################################################################################



    Public Function API_AddSpacesAfterText_ToString(ByVal in_string As String, ByVal TotalLength As String) As String
        ' Left-aligns in_string in a field of TotalLength characters. Shorter text gets trailing
        ' spaces and longer text is cut to its first TotalLength characters. TotalLength is
        ' declared as String and converted to a number where it is compared and subtracted, so a
        ' non-numeric value throws. A Nothing in_string or a negative length also throws. The
        ' Catch then logs and returns "", so that piece adds no characters and everything written
        ' after it shifts left.
        Try
            ' Starts empty; both branches assign it before it is returned.
            Dim outstring As String = ""
            ' Length is read before TotalLength is converted, so a Nothing input fails here and
            ' goes straight to the Catch.
            Dim CurrentLen As Integer = in_string.Length
            ' For "ABCDEFGHIJ" (10 characters) with TotalLength 6, 10 > 6 is true, so only this
            ' branch runs and it returns "ABCDEF" with no padding.
            If CurrentLen > TotalLength Then 'Ako je trenutna duzina stringa veca od ukupne duzine (ko lubenica i durbin)
                outstring = in_string.Substring(0, TotalLength) 'Uzmi od pocetka ukupan broj karaktera
            Else
                ' Text that fits is kept whole, and the padding is appended below.
                outstring = in_string

                Dim nrOfspaces As Integer = TotalLength - 1 'u slucaju da je duzina jednaka za poslije rezultat ce biti 0 razmaka, dok prije treba bit -1

                ' The loop runs from 0 to TotalLength - 1 - length inclusive, so it adds exactly
                ' TotalLength - length spaces. For "ABC" and 20 it runs 0 to 16 and adds 17
                ' spaces, giving 20 characters. When the length already equals TotalLength the
                ' range is 0 to -1 and nothing is added.
                For i = 0 To (nrOfspaces - in_string.Length)
                    ' Each pass appends one space at the end, which keeps the text at the left
                    ' edge of its field.
                    outstring = outstring & " "
                Next
            End If

            ' For a non-Nothing input and a TotalLength that is a whole, non-negative number, the
            ' result is exactly TotalLength characters long. With TotalLength 0 it is "".
            Return outstring
        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420012" & vbNewLine & ex.ToString)
            '###############################################################################################################
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The display routines use this for the right-hand column of a split row.
    ''' </summary>
    Public Function API_AddSpacesBeforeText_ToString(ByVal in_string As String, ByVal TotalLength As String) As String
        ' Right-aligns in_string in a field of TotalLength characters by putting spaces in front.
        ' It has the same conversion of TotalLength and the same Catch as the left-aligning
        ' version, so Nothing or a non-numeric length gives "".
        Try
            Dim outstring As String = ""
            ' Length is read first, so a Nothing input fails here before TotalLength is converted.
            Dim CurrentLen As Integer = in_string.Length
            ' Text that is too long still keeps its leftmost characters, so the end of the text is
            ' what is cut. For example, "1234567.89" with 8 becomes "1234567.".
            If CurrentLen > TotalLength Then 'Ako je trenutna duzina stringa veca od ukupne duzine (ko lubenica i durbin)
                ' Text that is too long gets no spaces in this branch; only the cut is applied.
                outstring = in_string.Substring(0, TotalLength) 'Uzmi od pocetka ukupan broj karaktera
            Else
                ' Text that fits is kept whole, and spaces are put in front of it below.
                outstring = in_string
                ' The loop below runs from 0 to this value inclusive, so it prepends TotalLength -
                ' length spaces. "12.50" with 8 gives three spaces and then "12.50". When the
                ' length equals TotalLength this value is -1 and no spaces are added.
                Dim nrOfspaces As Integer = TotalLength - in_string.Length - 1
                ' Each pass puts one more space in front. "7" with 4 gives nrOfspaces 2, so passes
                ' 0, 1 and 2 produce "   7".
                For i = 0 To nrOfspaces
                    outstring = " " & outstring
                Next
            End If
            ' The result is exactly TotalLength long under the same conditions as the
            ' left-aligning helper, so the two column pieces add up to the configured widths.
            Return outstring
        Catch ex As Exception
            '###############################################################################################################
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("23420013" & vbNewLine & ex.ToString)
            '###############################################################################################################
            Return ""
        End Try
    End Function


End Class
