' Sends each receipt-printing call either to a Windows print-driver page or to a raw output
' channel (serial port, parallel port or stream writer), chosen by
' p_print_info.CurrentPRINTER_INTERFACE. For driver printing,
' StartPrivate_PRINTER_DRIVER_SET_ALL_CONFIG_PARAMS must run for each page before any API_ call.
' It stores the page's PrintPageEventArgs in var_e and lays out the shared column rectangles. For
' the other interfaces, the PORT_ routines format text to a fixed character count and apply
' optional letter correction and delay. They send a normal-text control sequence only when
' v_FONT_INDEX shows another font was last used, and the API_ wrapper then ends the line with
' PORT_PRINT_NORMAL_Enter. StartOption_PRINT_INTERFACE_CLOSE closes whichever channel the current
' interface uses.
Imports System.IO.Ports
Imports Newtonsoft.Json.Linq
Imports System.Drawing.Printing
Imports BarcodeControl_PrintClass
Imports System.Net.Mail
Imports System.IO.StringReader

Partial Public Class cls_print_PRINTER_POS


    ''' <summary>
    ''' Closes the channel that matches the current interface; the driver case has nothing to close,
    ''' since driver output is drawn through the page event. If the channel object is Nothing or
    ''' Close throws, the exception is caught and written to the error log, so this sub never throws
    ''' to its caller.
    ''' </summary>
    Private Sub StartOption_PRINT_INTERFACE_CLOSE()
        Try
            Select Case p_print_info.CurrentPRINTER_INTERFACE
                Case Enum_PrintInterface.COM
                    p_serial.Close()
                Case Enum_PrintInterface.LPT
                    p_paralel.Close()
                Case Enum_PrintInterface.FILE
                    p_StreamWriter.Close()
                Case Enum_PrintInterface.DRIVER
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '******************************************************************************************
    '************************************** WINDOWS DRIVER PRINTING OPTION 
    '******************************************************************************************
    ''' <summary>
    ''' Lays out the column rectangles for one page of driver printing and keeps the page's event
    ''' arguments in var_e. Only X and Width are set here; Y and Height stay 0. Run it at the start
    ''' of each page, before any API_ call.
    ''' </summary>
    Private Sub StartPrivate_PRINTER_DRIVER_SET_ALL_CONFIG_PARAMS(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Width of one character cell, taken as one twentieth of the printable width; the 3- and
        ' 4-column layouts below are measured in these cells.
        Dim v_CharPixelWidth As Integer
        ' Kept so the API_ wrappers, which take no event arguments, can hand this page's graphics
        ' context to the WIN_DRIVER_ routines; if this sub is skipped for a page, var_e still
        ' holds whatever was stored last.
        var_e = e

        ' With custom dimensions on, width and left margin come from the settings and the driver's
        ' MarginBounds are ignored; otherwise both come from the page's margin rectangle.
        If p_print_info.WinCurrentPRINTER_Dimensions_Use_Custom = True Then
            v_Rect_PAPER_WIDTH = p_print_info.WinCurrentPRINTER_Dimensions_WIDTH
            v_Rect_PAPER_LEFT = p_print_info.WinCurrentPRINTER_Dimensions_LEFT_MARGIN
        Else
            v_Rect_PAPER_WIDTH = e.MarginBounds.Width
            v_Rect_PAPER_LEFT = e.MarginBounds.Left()
        End If

        ' CType rounds to the nearest integer, with exact halves going to the even value. Width
        ' 400 gives 20, 410 gives 20 (from 20.5) and 430 gives 22 (from 21.5). Because of this
        ' rounding, the fixed cell counts below can add up to slightly more or less than the real
        ' width, and the last column of each layout takes up the difference.
        v_CharPixelWidth = CType(v_Rect_PAPER_WIDTH / 20, Integer)

        ' The full-line rectangle spans the whole printable width, starting at the left margin.
        v_Rect_FullLine.X = v_Rect_PAPER_LEFT
        v_Rect_FullLine.Y = 0.0F
        v_Rect_FullLine.Width = v_Rect_PAPER_WIDTH
        v_Rect_FullLine.Height = 0.0F

        v_Rect_Left.X = v_Rect_PAPER_LEFT
        v_Rect_Left.Y = 0.0F
        ' The split point is the rounded midpoint; width 401 gives Left 200 (200.5 rounds to even)
        ' and Right 201.
        v_Rect_Left.Width = CType(v_Rect_PAPER_WIDTH / 2, Integer)
        v_Rect_Left.Height = 0.0F

        ' The right column starts exactly where the left one ends.
        v_Rect_Right.X = v_Rect_PAPER_LEFT + v_Rect_Left.Width
        v_Rect_Right.Y = 0.0F
        ' Measured back from the right edge instead of taken as a second half, so the two columns
        ' together always cover exactly PAPER_WIDTH whatever the rounding.
        v_Rect_Right.Width = (v_Rect_PAPER_LEFT + v_Rect_PAPER_WIDTH) - v_Rect_Right.X
        v_Rect_Right.Height = 0.0F

        ' The Smart pair repeats the Left/Right geometry in fields of its own.
        v_Rect_Left_Smart.X = v_Rect_PAPER_LEFT
        v_Rect_Left_Smart.Y = 0.0F
        v_Rect_Left_Smart.Width = CType(v_Rect_PAPER_WIDTH / 2, Integer)
        v_Rect_Left_Smart.Height = 0.0F

        ' Right_Smart is positioned and sized from v_Rect_Left and v_Rect_Right rather than from
        ' the Smart fields, so those two must already be set above; because the values match, the
        ' result equals v_Rect_Right.
        v_Rect_Right_Smart.X = v_Rect_PAPER_LEFT + v_Rect_Left.Width
        v_Rect_Right_Smart.Y = 0.0F
        v_Rect_Right_Smart.Width = (v_Rect_PAPER_LEFT + v_Rect_PAPER_WIDTH) - v_Rect_Right.X
        v_Rect_Right_Smart.Height = 0.0F

        v_Rect_Left_Big.X = v_Rect_PAPER_LEFT
        v_Rect_Left_Big.Y = 0.0F
        ' Left_Big takes four fifths of the width. With width 400 it is 320, and Right_Small,
        ' measured to the right edge, is 80.
        v_Rect_Left_Big.Width = CType(v_Rect_PAPER_WIDTH * 4 / 5, Integer)
        v_Rect_Left_Big.Height = 0.0F

        v_Rect_Right_Small.X = v_Rect_PAPER_LEFT + v_Rect_Left_Big.Width
        v_Rect_Right_Small.Y = 0.0F
        v_Rect_Right_Small.Width = (v_Rect_PAPER_LEFT + v_Rect_PAPER_WIDTH) - v_Rect_Right_Small.X
        v_Rect_Right_Small.Height = 0.0F

        v_Rect_3Col_1.X = v_Rect_PAPER_LEFT
        v_Rect_3Col_1.Y = 0.0F
        ' Three-column layout in cells 10, 5 and the rest. With width 400 (cell 20) the columns
        ' are 200, 100 and 100; with width 430 (cell 22) they are 220, 110 and 100.
        v_Rect_3Col_1.Width = 10 * v_CharPixelWidth
        v_Rect_3Col_1.Height = 0.0F

        v_Rect_3Col_2.X = v_Rect_PAPER_LEFT + v_Rect_3Col_1.Width
        v_Rect_3Col_2.Y = 0.0F
        v_Rect_3Col_2.Width = 5 * v_CharPixelWidth
        v_Rect_3Col_2.Height = 0.0F

        v_Rect_3Col_3.X = v_Rect_PAPER_LEFT + v_Rect_3Col_1.Width + v_Rect_3Col_2.Width
        v_Rect_3Col_3.Y = 0.0F
        ' The last column gets whatever the first two leave. Those use 15 of the 20 cells, so it
        ' stays positive for any rounding of the cell width.
        v_Rect_3Col_3.Width = v_Rect_PAPER_WIDTH - v_Rect_3Col_1.Width - v_Rect_3Col_2.Width
        v_Rect_3Col_3.Height = 0.0F

        v_Rect_4Col_1.X = v_Rect_PAPER_LEFT
        v_Rect_4Col_1.Y = 0.0F
        ' Four-column layout in cells 10, 3, 3 and the rest; width 400 gives 200, 60, 60 and 80.
        v_Rect_4Col_1.Width = 10 * v_CharPixelWidth
        v_Rect_4Col_1.Height = 0.0F

        v_Rect_4Col_2.X = v_Rect_PAPER_LEFT + v_Rect_4Col_1.Width
        v_Rect_4Col_2.Y = 0.0F
        v_Rect_4Col_2.Width = 3 * v_CharPixelWidth
        v_Rect_4Col_2.Height = 0.0F

        v_Rect_4Col_3.X = v_Rect_PAPER_LEFT + v_Rect_4Col_1.Width + v_Rect_4Col_2.Width
        v_Rect_4Col_3.Y = 0.0F
        v_Rect_4Col_3.Width = 3 * v_CharPixelWidth
        v_Rect_4Col_3.Height = 0.0F

        v_Rect_4Col_4.X = v_Rect_PAPER_LEFT + v_Rect_4Col_1.Width + v_Rect_4Col_2.Width + v_Rect_4Col_3.Width
        v_Rect_4Col_4.Y = 0.0F
        ' The fourth column absorbs the remainder, so the row ends at the right margin even when
        ' the cell width was rounded.
        v_Rect_4Col_4.Width = v_Rect_PAPER_WIDTH - v_Rect_4Col_1.Width - v_Rect_4Col_2.Width - v_Rect_4Col_3.Width
        v_Rect_4Col_4.Height = 0.0F

        v_Rect_4_Right_Col_1.X = v_Rect_PAPER_LEFT
        v_Rect_4_Right_Col_1.Y = 0.0F
        ' Second four-column layout with a narrower first column, in cells 7, 4, 4 and the rest;
        ' width 400 gives 140, 80, 80 and 100.
        v_Rect_4_Right_Col_1.Width = 7 * v_CharPixelWidth
        v_Rect_4_Right_Col_1.Height = 0.0F

        v_Rect_4_Right_Col_2.X = v_Rect_PAPER_LEFT + v_Rect_4_Right_Col_1.Width
        v_Rect_4_Right_Col_2.Y = 0.0F
        v_Rect_4_Right_Col_2.Width = 4 * v_CharPixelWidth
        v_Rect_4_Right_Col_2.Height = 0.0F

        v_Rect_4_Right_Col_3.X = v_Rect_PAPER_LEFT + v_Rect_4_Right_Col_1.Width + v_Rect_4_Right_Col_2.Width
        v_Rect_4_Right_Col_3.Y = 0.0F
        v_Rect_4_Right_Col_3.Width = 4 * v_CharPixelWidth
        v_Rect_4_Right_Col_3.Height = 0.0F

        v_Rect_4_Right_Col_4.X = v_Rect_PAPER_LEFT + v_Rect_4_Right_Col_1.Width + v_Rect_4_Right_Col_2.Width + v_Rect_4_Right_Col_3.Width
        v_Rect_4_Right_Col_4.Y = 0.0F
        ' As with the other layouts, the final column is the remainder, so the four widths always
        ' sum to PAPER_WIDTH.
        v_Rect_4_Right_Col_4.Width = v_Rect_PAPER_WIDTH - v_Rect_4_Right_Col_1.Width - v_Rect_4_Right_Col_2.Width - v_Rect_4_Right_Col_3.Width
        v_Rect_4_Right_Col_4.Height = 0.0F

    End Sub
    '*******************************************************************************************************************************
    '************************************************ API ( working on hardware or windows driver ):   v4.11
    '**************************************************************************************************************
    Private Sub API_PRINT_RESET()
        ' Sends the normal-text control sequence straight to a serial or parallel port; file and
        ' driver output get nothing. It leaves v_FONT_INDEX unchanged, so the next PORT_ write
        ' still decides whether to resend the sequence from the index recorded earlier.
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
            Case Enum_PrintInterface.LPT
                p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
            Case Enum_PrintInterface.FILE
            Case Enum_PrintInterface.DRIVER
        End Select
    End Sub

    ''' <summary>
    ''' Pattern shared by the API_ wrappers below. Under the driver, the call goes to the
    ''' WIN_DRIVER_ routine with the page stored in var_e. Otherwise it goes to the PORT_ routine
    ''' followed by PORT_PRINT_NORMAL_Enter, because the PORT_ routines write text without ending
    ''' the line.
    ''' </summary>
    Private Sub API_PRINT_NORMAL(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL(var_e, PrintText)
        Else
            PORT_PRINT_NORMAL(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_NORMAL_Centered(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_Centered(var_e, PrintText)
        Else
            PORT_PRINT_NORMAL_Centered(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_NORMAL_RightAlign(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_RightAlign(var_e, PrintText)
        Else
            PORT_PRINT_NORMAL_RightAlign(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_NORMAL_Multiline(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_Multiline(var_e, PrintText)
        Else
            PORT_PRINT_NORMAL_Multiline(PrintText)
            ' The port multiline routine puts line ends only between its wrapped pieces, so this
            ' Enter closes the last piece.
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_NORMAL_Multiline_Centered(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_Multiline_Centered(var_e, PrintText)
        Else
            PORT_PRINT_NORMAL_Multiline_Centered(PrintText)
            ' Same as the plain multiline case: the last wrapped piece gets its line end here, not
            ' from the port routine.
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_NORMAL_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight(var_e, LeftText, RightText)
        Else
            PORT_PRINT_NORMAL_LeftAndRight(LeftText, RightText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_NORMAL_LeftAndRight_RightAlign(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight_RightAlign(var_e, LeftText, RightText)
        Else
            PORT_PRINT_NORMAL_LeftAndRight_RightAlign(LeftText, RightText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_NORMAL_LeftAndRight_Smart(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(var_e, LeftText, RightText)
        Else
            ' Ports have no separate Smart form, so this prints as a plain left-and-right line.
            PORT_PRINT_NORMAL_LeftAndRight(LeftText, RightText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_NORMAL_LeftAndRight_Smart_Multiline_Left(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart_Multiline_Left(var_e, LeftText, RightText)
        Else
            ' On ports the multiline behaviour is dropped, and one left-and-right line is printed,
            ' the same as the Smart variant.
            PORT_PRINT_NORMAL_LeftAndRight(LeftText, RightText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_NORMAL_LeftAndRight_Multiline_Both(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Multiline_Both(var_e, LeftText, RightText)
        Else
            ' Wrapping on both sides has its own port routine,
            ' PORT_PRINT_NORMAL_LeftAndRight_Multiline, unlike the Smart variants.
            PORT_PRINT_NORMAL_LeftAndRight_Multiline(LeftText, RightText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_NORMAL_3_Columns(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_3_Columns(var_e, Col1Text, Col2Text, Col3Text)
        Else
            PORT_PRINT_NORMAL_3_Columns(Col1Text, Col2Text, Col3Text)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_NORMAL_3_Columns_RightAlign(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_3_Columns_RightAlign(var_e, Col1Text, Col2Text, Col3Text)
        Else
            PORT_PRINT_NORMAL_3_Columns_RightAlign(Col1Text, Col2Text, Col3Text)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_NORMAL_4_Columns(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String, ByVal Col4Text As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_4_Columns(var_e, Col1Text, Col2Text, Col3Text, Col4Text)
        Else
            PORT_PRINT_NORMAL_4_Columns(Col1Text, Col2Text, Col3Text, Col4Text)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_NORMAL_4_Columns_RightAlign(ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String, ByVal Col4Text As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_4_Columns_RightAlign(var_e, Col1Text, Col2Text, Col3Text, Col4Text)
        Else
            PORT_PRINT_NORMAL_4_Columns_RightAlign(Col1Text, Col2Text, Col3Text, Col4Text)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_NORMAL_Line_Full()
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_Line_Full(var_e)
        Else
            PORT_PRINT_NORMAL_Line_Full()
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_NORMAL_Line_Right()
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_Line_Right(var_e)
        Else
            PORT_PRINT_NORMAL_Line_Right()
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    ''' <summary>
    ''' Ends the current line only; no text is written, and no extra Enter is added on ports.
    ''' </summary>
    Private Sub API_PRINT_NORMAL_Enter()
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_NORMAL_Enter(var_e)
        Else
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_NORMAL_Enter_Feed()
        ' The feed is issued only on ports, followed by a line end; under the driver this call
        ' does nothing.
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
        Else
            PORT_PRINT_NORMAL_Enter_Feed()
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    ''' <summary>
    ''' The bold families follow the same dispatch as the normal family, with the PORT_PRINT_BOLD_1
    ''' routines used on ports.
    ''' </summary>
    Private Sub API_PRINT_BOLD_1(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_1(var_e, PrintText)
        Else
            PORT_PRINT_BOLD_1(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_BOLD_1_Centered(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_1_Centered(var_e, PrintText)
        Else
            PORT_PRINT_BOLD_1_Centered(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_BOLD_1_RightAlign(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_1_RightAlign(var_e, PrintText)
        Else
            PORT_PRINT_BOLD_1_RightAlign(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_BOLD_1_Multiline(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_1_Multiline(var_e, PrintText)
        Else
            PORT_PRINT_BOLD_1_Multiline(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_BOLD_1_Multiline_Centered(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_1_Multiline_Centered(var_e, PrintText)
        Else
            PORT_PRINT_BOLD_1_Multiline_Centered(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_BOLD_1_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_1_LeftAndRight(var_e, LeftText, RightText)
        Else
            PORT_PRINT_BOLD_1_LeftAndRight(LeftText, RightText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_BOLD_1_LeftAndRight_Smart(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_1_LeftAndRight_Smart(var_e, LeftText, RightText)
        Else
            ' As in the normal family, the Smart and Smart_Multiline_Left bold variants fall back
            ' on ports to the plain bold left-and-right routine.
            PORT_PRINT_BOLD_1_LeftAndRight(LeftText, RightText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_BOLD_1_LeftAndRight_Smart_Multiline_Left(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_1_LeftAndRight_Smart_Multiline_Left(var_e, LeftText, RightText)
        Else
            PORT_PRINT_BOLD_1_LeftAndRight(LeftText, RightText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    ''' <summary>
    ''' Second bold size, dispatched the same way to the WIN_DRIVER_PRINT_BOLD_2 or
    ''' PORT_PRINT_BOLD_2 routines.
    ''' </summary>
    Private Sub API_PRINT_BOLD_2(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_2(var_e, PrintText)
        Else
            PORT_PRINT_BOLD_2(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_BOLD_2_Centered(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_2_Centered(var_e, PrintText)
        Else
            PORT_PRINT_BOLD_2_Centered(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_BOLD_2_RightAlign(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_2_RightAlign(var_e, PrintText)
        Else
            PORT_PRINT_BOLD_2_RightAlign(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_BOLD_2_Multiline(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_2_Multiline(var_e, PrintText)
        Else
            PORT_PRINT_BOLD_2_Multiline(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_BOLD_2_Multiline_Centered(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_2_Multiline_Centered(var_e, PrintText)
        Else
            PORT_PRINT_BOLD_2_Multiline_Centered(PrintText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub
    Private Sub API_PRINT_BOLD_2_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(var_e, LeftText, RightText)
        Else
            PORT_PRINT_BOLD_2_LeftAndRight(LeftText, RightText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_BOLD_2_LeftAndRight_Smart(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight_Smart(var_e, LeftText, RightText)
        Else
            ' Bold 2 Smart variants, like the others, print as a plain bold 2 left-and-right line
            ' on ports.
            PORT_PRINT_BOLD_2_LeftAndRight(LeftText, RightText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    Private Sub API_PRINT_BOLD_2_LeftAndRight_Smart_Multiline_Left(ByVal LeftText As String, ByVal RightText As String)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_BOLD_2_LeftAndRight_Smart_Multiline_Left(var_e, LeftText, RightText)
        Else
            PORT_PRINT_BOLD_2_LeftAndRight(LeftText, RightText)
            PORT_PRINT_NORMAL_Enter()
        End If
    End Sub

    ''' <summary>
    ''' Images are drawn only under the driver; on ports the call prints nothing and writes no line
    ''' end.
    ''' </summary>
    Private Sub API_PRINT_IMAGE(ByVal inImage As System.Drawing.Image, ByVal InPosition As Integer, ByVal Img_Width As Integer, ByVal Img_Height As Integer)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_IMAGE(var_e, inImage, InPosition, Img_Width, Img_Height)
        Else
        End If
    End Sub
    Private Sub API_PRINT_IMAGE_AND_TEXT(ByVal inImage As System.Drawing.Image, ByVal inMultilineText As String, ByVal InPosition As Integer, ByVal Img_Width As Integer, ByVal Img_Height As Integer)
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
            WIN_DRIVER_PRINT_IMAGE_AND_TEXT(var_e, inMultilineText, inImage, InPosition, Img_Width, Img_Height)
        Else
            ' On ports only the text is printed, wrapped through API_PRINT_NORMAL_Multiline, which
            ' also supplies the closing line end; the image is not sent.
            API_PRINT_NORMAL_Multiline(inMultilineText)
        End If
    End Sub

    Private Sub API_PRINT_LADICA()
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
        Else
            ' Issued only on ports; under the driver nothing is sent.
            PORT_PRINT_LADICA()
        End If
    End Sub

    Private Sub API_PRINT_REZAC()
        If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then
        Else
            ' Like API_PRINT_LADICA, this reaches only port interfaces.
            PORT_PRINT_REZAC()
        End If
    End Sub

    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////// PORT implementation:::
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

    '**************************************************************************************************************
    '************************************** BASE SUBROUTINES
    '**************************************************************************************************************
    Private Sub PORT_PRINT_RESET()
        ' Behaves the same as API_PRINT_RESET: the control sequence reaches COM or LPT only, and
        ' v_FONT_INDEX is not updated.
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
            Case Enum_PrintInterface.LPT
                p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
            Case Enum_PrintInterface.FILE
            Case Enum_PrintInterface.DRIVER
        End Select
    End Sub

    ''' <summary>
    ''' Writes text without a line end. Letter correction runs first, so every interface, the file
    ''' included, receives the corrected text.
    ''' </summary>
    Private Sub PORT_PRINT_NORMAL(ByVal PrintText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            PrintText = mod_text_format_CORRECT_CROATIAN_LETTERS(PrintText)
        End If

        ' Optional pause before every write. With multiline output it is applied once per wrapped
        ' piece, so a 50 ms delay over 4 pieces adds 200 ms.
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                ' A v_FONT_INDEX of 1 marks normal text as the active font. The control sequence
                ' is sent only on a change, so consecutive normal writes send it once. The check
                ' relies on v_FONT_INDEX matching the last font sequence actually sent to the
                ' port.
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(PrintText)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(PrintText)
            Case Enum_PrintInterface.FILE
                ' File output receives plain text with no control sequences and is flushed after
                ' every write.
                p_StreamWriter.Write(PrintText)
                p_StreamWriter.Flush()
            ' The driver case writes nothing here; driver output is drawn by the WIN_DRIVER_
            ' routines instead.
            Case Enum_PrintInterface.DRIVER
        End Select
    End Sub

    Private Sub PORT_PRINT_NORMAL_Centered(ByVal InText As String)
        ' Correction comes before centering, so the padding is computed on the text that is
        ' actually written.
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            InText = mod_text_format_CORRECT_CROATIAN_LETTERS(InText)
        End If
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If
        Dim v_TextOnPrinter As String
        ' Centered within the normal-font line width in characters, var_ChNr_NORMAL_TOTALNUMBER.
        v_TextOnPrinter = TXT_FORMAT_GetTextCentered(InText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                ' Same font-switch rule as PORT_PRINT_NORMAL: the normal sequence goes out only
                ' when another font was last recorded.
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(v_TextOnPrinter)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(v_TextOnPrinter)
            Case Enum_PrintInterface.FILE
                ' The centered string, padding included, goes to the file unchanged and is flushed
                ' at once.
                p_StreamWriter.Write(v_TextOnPrinter)
                p_StreamWriter.Flush()
            Case Enum_PrintInterface.DRIVER
        End Select
    End Sub

    Private Sub PORT_PRINT_NORMAL_RightAlign(ByVal InText As String)
        If p_print_info.CurrentPRINTER_CORRECT_CHARS = True Then
            InText = mod_text_format_CORRECT_CROATIAN_LETTERS(InText)
        End If
        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then
            System.Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        End If

        Dim v_TextOnPrinter As String
        ' Right alignment is done by TXT_FORMAT_AddSpacesBeforeText_ToString against the same
        ' normal-font character width, after correction, so the corrected length decides the
        ' padding.
        v_TextOnPrinter = TXT_FORMAT_AddSpacesBeforeText_ToString(InText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)
        Select Case p_print_info.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.COM
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_serial.Write(v_TextOnPrinter)
            Case Enum_PrintInterface.LPT
                If v_FONT_INDEX <> 1 Then
                    v_FONT_INDEX = 1
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextNormal)
                End If
                p_paralel.Write(v_TextOnPrinter)
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(v_TextOnPrinter)
                p_StreamWriter.Flush()
            Case Enum_PrintInterface.DRIVER
        End Select
    End Sub

    Private Sub PORT_PRINT_NORMAL_Multiline(ByVal PrintText As String)
        Dim i As Integer
        Dim v_Array_Temp_Lines() As String

        ' Wraps to the normal-font character width. Correction is not applied here but inside
        ' PORT_PRINT_NORMAL for each piece, so the wrap points are measured on the uncorrected
        ' text.
        v_Array_Temp_Lines = TXT_FORMAT_GetTextForPrint_Multiline(PrintText, p_print_info.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER, 0)

        ' An empty array prints nothing, because the loop body never runs; the wrapper's Enter
        ' then gives a blank line.
        For i = 0 To v_Array_Temp_Lines.Length - 1
            PORT_PRINT_NORMAL(v_Array_Temp_Lines(i))
            ' No Enter after the last piece, because the calling API_ wrapper writes it; a 3-piece
            ' text gets 2 line ends here and 1 from the wrapper.
            If i <> v_Array_Temp_Lines.Length - 1 Then PORT_PRINT_NORMAL_Enter()
        Next

    End Sub

End Class
