' Sends receipt lines to a POS printer in one of two ways: as raw text and control strings over a
' serial port, a parallel port or an output file, or as GDI+ drawing on a Windows print page. The
' PORT_ routines choose the channel from p_print_info.CurrentPRINTER_INTERFACE and write straight
' to p_serial, p_paralel or p_StreamWriter, so those must be ready before any call. The
' WIN_DRIVER_ routines run inside a PrintPage handler. Each one sets the Y of shared layout
' rectangles to Cur_Position_Y, draws with v_Font_Normal, optionally outlines the cells and then
' moves Cur_Position_Y down by the height it used. Rows therefore stack top to bottom only when
' they are called in printing order.
Imports Newtonsoft.Json
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Ports


Partial Public Class cls_print_PRINTER_POS



    '=================================
    '=================================

    '=========================================================

    Private Sub PORT_PRINT_BOLD_2_LeftAndRight(ByVal LeftText As String, ByVal RightText As String)

        ' Builds one bold-2 row with the left text at the start and the right text ending at the
        ' row width, then writes it to the active channel. Letter correction runs first, so the
        ' padding is based on the lengths of the text that is actually sent.
        If p_print_info.CurrentPRINTER_CORRECT_CHARS Then
            LeftText = mod_text_format_CORRECT_CROATIAN_LETTERS(LeftText)
            RightText = mod_text_format_CORRECT_CROATIAN_LETTERS(RightText)
        End If

        Dim List_Right As String = RightText
        ' The padding helper receives the bold-2 row width minus the length of the right text,
        ' which keeps the end of the row free for the right text. For a row width of 24 and
        ' RightText "12,50" the helper gets 19; if it pads the left text to 19 characters, the
        ' right text fills columns 20 to 24. A right text longer than the row width produces a
        ' negative width.
        Dim AddedSpaces As String = TXT_FORMAT_AddSpacesAfterText_ToString(LeftText, p_print_info.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER - RightText.Length)
        Dim PrintString As String = AddedSpaces & List_Right

        ' No line terminator is added to PrintString in any branch.
        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case Enum_PrintInterface.COM

                ' v_FONT_INDEX holds the font mode that was last sent, and 3 stands for bold-2 in
                ' this routine. The control string is sent only when the mode changes, so a run of
                ' bold-2 rows sends it once. Any code that switches the printer to another mode
                ' must also update v_FONT_INDEX, or this check would skip a control the printer
                ' needs.
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_serial.Write(PrintString)

            Case Enum_PrintInterface.LPT

                ' Uses the same cached font switch as the serial branch and the same v_FONT_INDEX
                ' field.
                If v_FONT_INDEX <> 3 Then
                    v_FONT_INDEX = 3
                    p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_TextBold_2)
                End If
                p_paralel.Write(PrintString)

            ' File output gets no font control, only the text. Flush pushes each row to the file
            ' as soon as it is written.
            Case Enum_PrintInterface.FILE
                p_StreamWriter.Write(PrintString)
                p_StreamWriter.Flush()

        End Select

    End Sub

    ''' <summary>
    ''' Sends the drawer control string to the port. The configured delay runs first, even when no
    ''' control string is set. An empty control string then ends the call with nothing sent.
    ''' </summary>
    Private Sub PORT_PRINT_LADICA()

        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        If p_print_info.PrintSettingsObj.CONTROL_Ladica = "" Then Exit Sub

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case Enum_PrintInterface.COM
                p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_Ladica)

            Case Enum_PrintInterface.LPT
                p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_Ladica)

            ' Nothing is written for file output.
            Case Enum_PrintInterface.FILE

        End Select

    End Sub

    ''' <summary>
    ''' Sends the cutter control string in the same order as the drawer routine: the optional delay,
    ''' then an early exit on an empty control string, then a write for serial or parallel ports
    ''' only.
    ''' </summary>
    Private Sub PORT_PRINT_REZAC()

        If p_print_info.CurrentPRINTER_PrintDelay_ms <> 0 Then Threading.Thread.Sleep(p_print_info.CurrentPRINTER_PrintDelay_ms)
        If p_print_info.PrintSettingsObj.CONTROL_Rezac = "" Then Exit Sub

        Select Case p_print_info.CurrentPRINTER_INTERFACE

            Case Enum_PrintInterface.COM
                p_serial.Write(p_print_info.PrintSettingsObj.CONTROL_Rezac)

            Case Enum_PrintInterface.LPT
                p_paralel.Write(p_print_info.PrintSettingsObj.CONTROL_Rezac)

            Case Enum_PrintInterface.FILE

        End Select

    End Sub

    ''' <summary>
    ''' Draws one line of text left-aligned inside the shared full-width rectangle and moves the
    ''' cursor down by one line. The row height is the measured height of "X" in v_Font_Normal, so
    ''' every single-line row has the same height whatever the text. The rectangle's X and Width
    ''' keep their existing values.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal PrintText As String)

        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

        ' The layout rectangle is one line high and the cursor moves by one line only, so long
        ' text gets no extra rows here. The Multiline variants measure the wrapped height and
        ' advance by it instead.
        e.Graphics.DrawString(PrintText, v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)
        ' When var_DrawRectangle is set, the cell is outlined using the rectangle that
        ' cls_print_RECTANGLE builds from the same bounds.
        If var_DrawRectangle Then
            Dim oRectangle As New cls_print_RECTANGLE(v_Rect_FullLine)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangle.DrawRec)
        End If

        ' Moving down by the fixed line height places the next call directly below this one.
        Cur_Position_Y += v_Rect_FullLine.Height

    End Sub

    ''' <summary>
    ''' Works like the left-aligned line but draws with the centered format; the measurement,
    ''' outline and cursor step are the same.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_Centered(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal InText As String)

        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

        e.Graphics.DrawString(InText, v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)
        If var_DrawRectangle Then
            Dim oRectangle As New cls_print_RECTANGLE(v_Rect_FullLine)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangle.DrawRec)
        End If

        Cur_Position_Y += v_Rect_FullLine.Height

    End Sub

    ''' <summary>
    ''' Right-aligned counterpart of the single-line routine, with the same height and cursor step.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_RightAlign(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal InText As String)

        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

        e.Graphics.DrawString(InText, v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_RIGHT)
        If var_DrawRectangle Then
            Dim oRectangle As New cls_print_RECTANGLE(v_Rect_FullLine)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangle.DrawRec)
        End If

        Cur_Position_Y += v_Rect_FullLine.Height

    End Sub

    ''' <summary>
    ''' Draws text that may wrap over several lines across the paper width and moves the cursor by
    ''' the height actually used. MeasureString with a layout size reports how many characters fit,
    ''' and the text is cut to that count. Anything that would run past the available height is
    ''' dropped, not carried to a later page.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_Multiline(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal PrintText As String)

        Try

            Dim charactersOnPage As Int32
            Dim linesPerPage As Int32
            Dim CutText As String

            ' Sets the value of charactersOnPage to the number of characters 
            ' of the text that will fit within the bounds of the page.
            Dim stringFORMAT As New StringFormat()
            ' The layout height is the page margin height minus one font line height, measured
            ' with this page's Graphics. The width is the paper width, so the wrapping matches the
            ' rectangle that is drawn.
            Dim stringSIZE As New SizeF(v_Rect_PAPER_WIDTH, e.MarginBounds.Height - v_Font_Normal.GetHeight(e.Graphics))
            ' Character trimming is set on the format used for both measuring and drawing, so the
            ' fitted count and the drawn text agree.
            stringFORMAT.Trimming = StringTrimming.Character

            ' charactersOnPage and linesPerPage are output arguments that this overload fills in,
            ' and sizePRINTTEXT.Height is the wrapped height. For example, text that wraps to
            ' three lines of a 14-unit font gives a height of about 42, and the cursor moves by
            ' that amount.
            Dim sizePRINTTEXT As SizeF = e.Graphics.MeasureString(PrintText, v_Font_Normal, stringSIZE, stringFORMAT, charactersOnPage, linesPerPage)

            ' Draws the string within the bounds of the page.
            CutText = PrintText.Substring(0, charactersOnPage)

            ' The draw rectangle starts at the paper's left edge, not at v_Rect_FullLine.X, and
            ' its height is the measured wrapped height.
            Dim v_Rect_Multiline_Auto As New RectangleF(v_Rect_PAPER_LEFT, Cur_Position_Y, v_Rect_PAPER_WIDTH, sizePRINTTEXT.Height)
            e.Graphics.DrawString(CutText, v_Font_Normal, Brushes.Black, v_Rect_Multiline_Auto, stringFORMAT)

            If var_DrawRectangle Then
                Dim oRectangle As New cls_print_RECTANGLE(v_Rect_Multiline_Auto)
                e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangle.DrawRec)
            End If

            Cur_Position_Y += sizePRINTTEXT.Height

        Catch ex As Exception
            ' Any failure while measuring or drawing is logged under its own code. The cursor step
            ' is the last statement in the Try, so after a failure the cursor stays where it was
            ' and the next row is drawn at the same Y.
            mod_log_ErrorFileWrite("45540000405" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Centered version of the multiline routine. Measuring uses a default-aligned format with
    ''' character trimming, while drawing uses strFormat_CENTERED. The height and the cut point
    ''' therefore come from the measuring format, not from the one used to draw.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_Multiline_Centered(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal PrintText As String)

        Try

            Dim charactersOnPage As Int32
            Dim linesPerPage As Int32
            Dim CutText As String

            ' Sets the value of charactersOnPage to the number of characters 
            ' of the text that will fit within the bounds of the page.
            Dim stringFORMAT As New StringFormat()
            Dim stringSIZE As New SizeF(v_Rect_PAPER_WIDTH, e.MarginBounds.Height - v_Font_Normal.GetHeight(e.Graphics))
            stringFORMAT.Trimming = StringTrimming.Character

            Dim sizePRINTTEXT As SizeF = e.Graphics.MeasureString(PrintText, v_Font_Normal, stringSIZE, stringFORMAT, charactersOnPage, linesPerPage)

            ' Draws the string within the bounds of the page.
            CutText = PrintText.Substring(0, charactersOnPage)

            Dim v_Rect_Multiline As New RectangleF(v_Rect_PAPER_LEFT, Cur_Position_Y, v_Rect_PAPER_WIDTH, sizePRINTTEXT.Height)
            e.Graphics.DrawString(CutText, v_Font_Normal, Brushes.Black, v_Rect_Multiline, strFormat_CENTERED)

            If var_DrawRectangle Then
                Dim oRectangle As New cls_print_RECTANGLE(v_Rect_Multiline)
                e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangle.DrawRec)
            End If

            Cur_Position_Y += sizePRINTTEXT.Height

        Catch ex As Exception
            ' This code differs from the one in the left-aligned variant, which tells the two
            ' apart in the error file.
            mod_log_ErrorFileWrite("45540000401" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the left text left-aligned in v_Rect_Left and the right text right-aligned in
    ''' v_Rect_Right on the same row. Only Y and Height are set here. The X and Width of both
    ''' rectangles keep their existing values, so the two columns have fixed widths whatever the
    ''' length of the text.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_LeftAndRight(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)

        v_Rect_Left.Y = Cur_Position_Y
        v_Rect_Left.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

        e.Graphics.DrawString(LeftText, v_Font_Normal, Brushes.Black, v_Rect_Left, strFormat_LEFT)

        v_Rect_Right.Y = Cur_Position_Y
        v_Rect_Right.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

        e.Graphics.DrawString(RightText, v_Font_Normal, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

        If var_DrawRectangle Then

            Dim oRectangleLEFT As New cls_print_RECTANGLE(v_Rect_Left)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangleLEFT.DrawRec)

            Dim oRectangleRIGHT As New cls_print_RECTANGLE(v_Rect_Right)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangleRIGHT.DrawRec)

        End If

        ' Both cells have the same height, so stepping by the left cell's height is enough.
        Cur_Position_Y += v_Rect_Left.Height

    End Sub

    ''' <summary>
    ''' Uses the same two fixed cells as the plain left-and-right row, but both texts are
    ''' right-aligned, so the left text ends at the right edge of v_Rect_Left.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_LeftAndRight_RightAlign(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)

        v_Rect_Left.Y = Cur_Position_Y
        v_Rect_Left.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

        e.Graphics.DrawString(LeftText, v_Font_Normal, Brushes.Black, v_Rect_Left, strFormat_RIGHT)

        v_Rect_Right.Y = Cur_Position_Y
        v_Rect_Right.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

        e.Graphics.DrawString(RightText, v_Font_Normal, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

        If var_DrawRectangle Then

            Dim oRectangleLEFT As New cls_print_RECTANGLE(v_Rect_Left)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangleLEFT.DrawRec)

            Dim oRectangleRIGHT As New cls_print_RECTANGLE(v_Rect_Right)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangleRIGHT.DrawRec)

        End If

        Cur_Position_Y += v_Rect_Left.Height

    End Sub

    ''' <summary>
    ''' Sizes the right cell to fit RightText exactly and gives the left text whatever width
    ''' remains, so a short right text leaves more room on the left.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)

        v_Rect_Right_Smart.Y = Cur_Position_Y
        v_Rect_Right_Smart.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        v_Rect_Right_Smart.Width = e.Graphics.MeasureString(RightText, v_Font_Normal).Width
        ' The right cell sits flush with the paper's right edge. With paper left 10, width 280 and
        ' a right text measuring 60, X = 10 + 280 - 60 = 230.
        v_Rect_Right_Smart.X = v_Rect_PAPER_LEFT + v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width

        v_Rect_Left_Smart.X = v_Rect_PAPER_LEFT
        v_Rect_Left_Smart.Y = Cur_Position_Y

        ' A 10-unit gap separates the two cells. Continuing the example, the left width is 280 -
        ' 60 - 10 = 210, so the left cell ends at X 220. A right text wider than the paper width
        ' minus 10 makes this width negative.
        v_Rect_Left_Smart.Width = (v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width) - 10
        v_Rect_Left_Smart.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

        e.Graphics.DrawString(LeftText, v_Font_Normal, Brushes.Black, v_Rect_Left_Smart, strFormat_LEFT)
        e.Graphics.DrawString(RightText, v_Font_Normal, Brushes.Black, v_Rect_Right_Smart, strFormat_RIGHT)

        If var_DrawRectangle Then

            Dim oRectangleRIGHT As New cls_print_RECTANGLE(v_Rect_Right_Smart)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangleRIGHT.DrawRec)

            Dim oRectangleLEFT As New cls_print_RECTANGLE(v_Rect_Left_Smart)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangleLEFT.DrawRec)

        End If

        ' Both cells are one line high, so the cursor moves by one line.
        Cur_Position_Y += v_Rect_Left_Smart.Height

    End Sub

    ''' <summary>
    ''' Uses the same measured right cell and remaining left width as the smart row, but lets the
    ''' left text wrap over several lines in that width while the right text stays on the first
    ''' line. This routine has no Try block, unlike the other multiline routines, so a failure here
    ''' reaches the caller.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Smart_Multiline_Left(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)

        v_Rect_Right_Smart.Y = Cur_Position_Y
        v_Rect_Right_Smart.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

        v_Rect_Right_Smart.Width = e.Graphics.MeasureString(RightText, v_Font_Normal).Width
        v_Rect_Right_Smart.X = v_Rect_PAPER_LEFT + v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width

        v_Rect_Left_Smart.X = v_Rect_PAPER_LEFT
        v_Rect_Left_Smart.Y = Cur_Position_Y

        v_Rect_Left_Smart.Width = (v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width) - 10
        v_Rect_Left_Smart.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        '==========================================================================

        Dim charactersOnPage As Int32
        Dim linesPerPage As Int32
        Dim CutText As String

        ' Sets the value of charactersOnPage to the number of characters 
        ' of the text that will fit within the bounds of the page.
        Dim stringFORMAT As New StringFormat()
        ' The wrapping width is the left cell's width, so the left text never runs under the right
        ' cell. The height is the margin height minus one line.
        Dim stringSIZE As New SizeF(v_Rect_Left_Smart.Width, e.MarginBounds.Height - v_Font_Normal.GetHeight(e.Graphics))
        stringFORMAT.Trimming = StringTrimming.Character

        Dim sizePRINTTEXT As SizeF = e.Graphics.MeasureString(LeftText, v_Font_Normal, stringSIZE, stringFORMAT, charactersOnPage, linesPerPage)

        ' Draws the string within the bounds of the page.
        CutText = LeftText.Substring(0, charactersOnPage)

        ' The wrapped rectangle keeps the left cell's X and width but takes its height from the
        ' measurement. For drawing and outlining, this height replaces the one-line height set
        ' above.
        Dim v_Rect_Multiline_Auto As New RectangleF(v_Rect_Left_Smart.X, Cur_Position_Y, v_Rect_Left_Smart.Width, sizePRINTTEXT.Height)
        e.Graphics.DrawString(CutText, v_Font_Normal, Brushes.Black, v_Rect_Multiline_Auto, stringFORMAT)
        '=========================================

        e.Graphics.DrawString(RightText, v_Font_Normal, Brushes.Black, v_Rect_Right_Smart, strFormat_RIGHT)

        If var_DrawRectangle Then

            Dim oRectangleRIGHT As New cls_print_RECTANGLE(v_Rect_Right_Smart)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangleRIGHT.DrawRec)

            Dim oRectangleLEFT As New cls_print_RECTANGLE(v_Rect_Multiline_Auto)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangleLEFT.DrawRec)

        End If
        ' The cursor moves by the wrapped height of the left text only; the single-line right cell
        ' is not taken into account.
        Cur_Position_Y += sizePRINTTEXT.Height

    End Sub

    ''' <summary>
    ''' Wraps both texts independently, the left within the width of v_Rect_Left and the right
    ''' within the width of v_Rect_Right, both starting at the current Y. The cursor then moves
    ''' below whichever column ended lower.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_LeftAndRight_Multiline_Both(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal LeftText As String, ByVal RightText As String)

        v_Rect_Left.Y = Cur_Position_Y
        v_Rect_Right.Y = Cur_Position_Y

        '=========================================
        Dim Cur_PosY_LEFT As Double
        Dim Cur_PosY_RIGHT As Double
        '=========================================

        Dim charactersOnPage As Int32
        Dim linesPerPage As Int32
        Dim CutText As String

        ' Sets the value of charactersOnPage to the number of characters 
        ' of the text that will fit within the bounds of the page.
        Dim stringFORMAT As New StringFormat()
        ' Each column gets its own format and its own measurement, so the character count and
        ' height of one side never affect the other.
        Dim stringSIZE As New SizeF(v_Rect_Left.Width, e.MarginBounds.Height - v_Font_Normal.GetHeight(e.Graphics))
        stringFORMAT.Trimming = StringTrimming.Character

        Dim sizePRINTTEXT As SizeF = e.Graphics.MeasureString(LeftText, v_Font_Normal, stringSIZE, stringFORMAT, charactersOnPage, linesPerPage)

        ' Draws the string within the bounds of the page.
        CutText = LeftText.Substring(0, charactersOnPage)

        Dim v_Rect_Multiline_Auto As New RectangleF(v_Rect_Left.X, Cur_Position_Y, v_Rect_Left.Width, sizePRINTTEXT.Height)
        e.Graphics.DrawString(CutText, v_Font_Normal, Brushes.Black, v_Rect_Multiline_Auto, strFormat_LEFT)

        ' Stores the bottom of the left column, because the right column is measured from the same
        ' starting Y.
        Cur_PosY_LEFT = Cur_Position_Y + sizePRINTTEXT.Height

        '===================================================
        Dim charactersOnPage_2 As Int32
        Dim linesPerPage_2 As Int32
        Dim CutText_2 As String

        ' Sets the value of charactersOnPage_2 to the number of characters 
        ' of the text that will fit within the bounds of the page.
        Dim stringFORMAT_2 As New StringFormat()
        Dim stringSIZE_2 As New SizeF(v_Rect_Right.Width, e.MarginBounds.Height - v_Font_Normal.GetHeight(e.Graphics))
        stringFORMAT_2.Trimming = StringTrimming.Character

        Dim sizePRINTTEXT_2 As SizeF = e.Graphics.MeasureString(RightText, v_Font_Normal, stringSIZE_2, stringFORMAT_2, charactersOnPage_2, linesPerPage_2)

        ' Draws the string within the bounds of the page.
        CutText_2 = RightText.Substring(0, charactersOnPage_2)

        Dim v_Rect_Multiline_Auto_2 As New RectangleF(v_Rect_Right.X, Cur_Position_Y, v_Rect_Right.Width, sizePRINTTEXT_2.Height)
        e.Graphics.DrawString(CutText_2, v_Font_Normal, Brushes.Black, v_Rect_Multiline_Auto_2, strFormat_RIGHT)

        Cur_PosY_RIGHT = Cur_Position_Y + sizePRINTTEXT_2.Height


        If var_DrawRectangle Then

            Dim oRectangleLEFT As New cls_print_RECTANGLE(v_Rect_Multiline_Auto)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangleLEFT.DrawRec)

            Dim oRectangleRIGHT As New cls_print_RECTANGLE(v_Rect_Multiline_Auto_2)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangleRIGHT.DrawRec)

        End If

        ' Taking the larger bottom keeps the next row clear of both columns. For example, a left
        ' text of three 14-unit lines and a right text of one line end at Y+42 and Y+14, so the
        ' cursor moves to Y+42. When the two are equal, the left value is used, which is the same
        ' number.
        If Cur_PosY_LEFT < Cur_PosY_RIGHT Then
            Cur_Position_Y = Cur_PosY_RIGHT
        Else
            Cur_Position_Y = Cur_PosY_LEFT
        End If

    End Sub

    ''' <summary>
    ''' Draws three fixed-width columns on one row, the first left-aligned and the other two
    ''' right-aligned. Only Y and Height of v_Rect_3Col_1 to v_Rect_3Col_3 are set; their X and
    ''' Width keep their existing values.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_3_Columns(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)

        v_Rect_3Col_1.Y = Cur_Position_Y
        v_Rect_3Col_1.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col1Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_1, strFormat_LEFT)

        v_Rect_3Col_2.Y = Cur_Position_Y
        v_Rect_3Col_2.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col2Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_2, strFormat_RIGHT)

        v_Rect_3Col_3.Y = Cur_Position_Y
        v_Rect_3Col_3.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col3Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_3, strFormat_RIGHT)

        If var_DrawRectangle Then
            Dim ObjRectangle_LEFT_col1 As New cls_print_RECTANGLE(v_Rect_3Col_1)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col1.DrawRec)

            Dim ObjRectangle_LEFT_col2 As New cls_print_RECTANGLE(v_Rect_3Col_2)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col2.DrawRec)

            Dim ObjRectangle_LEFT_col3 As New cls_print_RECTANGLE(v_Rect_3Col_3)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col3.DrawRec)
        End If

        ' All three cells have the same height, so the first cell's height is the step.
        Cur_Position_Y += v_Rect_3Col_1.Height

    End Sub

    ''' <summary>
    ''' Uses the same cells as the three-column row, with every column right-aligned.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_3_Columns_RightAlign(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String)

        v_Rect_3Col_1.Y = Cur_Position_Y
        v_Rect_3Col_1.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col1Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_1, strFormat_RIGHT)

        v_Rect_3Col_2.Y = Cur_Position_Y
        v_Rect_3Col_2.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col2Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_2, strFormat_RIGHT)

        v_Rect_3Col_3.Y = Cur_Position_Y
        v_Rect_3Col_3.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col3Text, v_Font_Normal, Brushes.Black, v_Rect_3Col_3, strFormat_RIGHT)

        If var_DrawRectangle Then
            Dim ObjRectangle_LEFT_col1 As New cls_print_RECTANGLE(v_Rect_3Col_1)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col1.DrawRec)

            Dim ObjRectangle_LEFT_col2 As New cls_print_RECTANGLE(v_Rect_3Col_2)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col2.DrawRec)

            Dim ObjRectangle_LEFT_col3 As New cls_print_RECTANGLE(v_Rect_3Col_3)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col3.DrawRec)
        End If

        Cur_Position_Y += v_Rect_3Col_1.Height

    End Sub

    ''' <summary>
    ''' Draws four fixed-width columns on one row, the first left-aligned and the rest
    ''' right-aligned. It uses v_Rect_4Col_1 to v_Rect_4Col_4, whose X and Width are not changed
    ''' here.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_4_Columns(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String, ByVal Col4Text As String)

        v_Rect_4Col_1.Y = Cur_Position_Y
        v_Rect_4Col_1.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col1Text, v_Font_Normal, Brushes.Black, v_Rect_4Col_1, strFormat_LEFT)

        v_Rect_4Col_2.Y = Cur_Position_Y
        v_Rect_4Col_2.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col2Text, v_Font_Normal, Brushes.Black, v_Rect_4Col_2, strFormat_RIGHT)

        v_Rect_4Col_3.Y = Cur_Position_Y
        v_Rect_4Col_3.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col3Text, v_Font_Normal, Brushes.Black, v_Rect_4Col_3, strFormat_RIGHT)

        v_Rect_4Col_4.Y = Cur_Position_Y
        v_Rect_4Col_4.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col4Text, v_Font_Normal, Brushes.Black, v_Rect_4Col_4, strFormat_RIGHT)

        If var_DrawRectangle Then

            Dim ObjRectangle_LEFT_col1 As New cls_print_RECTANGLE(v_Rect_4Col_1)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col1.DrawRec)

            Dim ObjRectangle_LEFT_col2 As New cls_print_RECTANGLE(v_Rect_4Col_2)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col2.DrawRec)

            Dim ObjRectangle_LEFT_col3 As New cls_print_RECTANGLE(v_Rect_4Col_3)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col3.DrawRec)

            Dim ObjRectangle_LEFT_col4 As New cls_print_RECTANGLE(v_Rect_4Col_4)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col4.DrawRec)

        End If

        Cur_Position_Y += v_Rect_4Col_1.Height

    End Sub

    ''' <summary>
    ''' Draws all four columns right-aligned. This routine has its own set of rectangles,
    ''' v_Rect_4_Right_Col_1 to v_Rect_4_Right_Col_4, so its column positions can differ from those
    ''' of the four-column row with a left-aligned first column.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_4_Columns_RightAlign(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal Col1Text As String, ByVal Col2Text As String, ByVal Col3Text As String, ByVal Col4Text As String)

        v_Rect_4_Right_Col_1.Y = Cur_Position_Y
        v_Rect_4_Right_Col_1.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col1Text, v_Font_Normal, Brushes.Black, v_Rect_4_Right_Col_1, strFormat_RIGHT)

        v_Rect_4_Right_Col_2.Y = Cur_Position_Y
        v_Rect_4_Right_Col_2.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col2Text, v_Font_Normal, Brushes.Black, v_Rect_4_Right_Col_2, strFormat_RIGHT)

        v_Rect_4_Right_Col_3.Y = Cur_Position_Y
        v_Rect_4_Right_Col_3.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col3Text, v_Font_Normal, Brushes.Black, v_Rect_4_Right_Col_3, strFormat_RIGHT)

        v_Rect_4_Right_Col_4.Y = Cur_Position_Y
        v_Rect_4_Right_Col_4.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height
        e.Graphics.DrawString(Col4Text, v_Font_Normal, Brushes.Black, v_Rect_4_Right_Col_4, strFormat_RIGHT)

        If var_DrawRectangle Then

            Dim ObjRectangle_LEFT_col1 As New cls_print_RECTANGLE(v_Rect_4_Right_Col_1)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col1.DrawRec)

            Dim ObjRectangle_LEFT_col2 As New cls_print_RECTANGLE(v_Rect_4_Right_Col_2)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col2.DrawRec)

            Dim ObjRectangle_LEFT_col3 As New cls_print_RECTANGLE(v_Rect_4_Right_Col_3)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col3.DrawRec)

            Dim ObjRectangle_LEFT_col4 As New cls_print_RECTANGLE(v_Rect_4_Right_Col_4)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, ObjRectangle_LEFT_col4.DrawRec)

        End If

        Cur_Position_Y += v_Rect_4_Right_Col_1.Height

    End Sub

    ''' <summary>
    ''' Draws a horizontal rule at the current Y, from the paper's left edge across the full-line
    ''' width. The cursor does not move, so the next row starts at the same Y with the rule along
    ''' its top edge.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_Line_Full(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        v_Rect_FullLine.Y = Cur_Position_Y
        e.Graphics.DrawLine(Pens.Black, v_Rect_PAPER_LEFT, Cur_Position_Y, v_Rect_PAPER_LEFT + v_Rect_FullLine.Width, Cur_Position_Y)
    End Sub

    Private Sub WIN_DRIVER_PRINT_NORMAL_Line_Right(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        v_Rect_FullLine.Y = Cur_Position_Y
        ' The rule starts at half of the full line's right-edge coordinate and runs to that edge.
        ' With paper left 10 and a full-line width of 280, it goes from X 145 to X 290. The cursor
        ' does not move.
        e.Graphics.DrawLine(Pens.Black, ((v_Rect_PAPER_LEFT + v_Rect_FullLine.Width)) / 2, Cur_Position_Y, v_Rect_PAPER_LEFT + v_Rect_FullLine.Width, Cur_Position_Y)
    End Sub

    ''' <summary>
    ''' Produces one blank row of standard height. The placeholder space and the outline are drawn
    ''' only when var_DrawRectangle is set, and the cursor moves down in both cases.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_Enter(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

        If var_DrawRectangle Then
            e.Graphics.DrawString(" ", v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)
            Dim oRectangle As New cls_print_RECTANGLE(v_Rect_FullLine)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangle.DrawRec)
        End If

        Cur_Position_Y += v_Rect_FullLine.Height

    End Sub

    ''' <summary>
    ''' Feeds the configured number of blank rows, each the height of one "X" line. A count of zero
    ''' or less skips the loop and leaves the cursor unchanged.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_NORMAL_Enter_Feed(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim i As Int32
        For i = 0 To p_print_info.CurrentPRINTER_BR_PRAZNIH_LINIJA - 1

            v_Rect_FullLine.Y = Cur_Position_Y
            v_Rect_FullLine.Height = e.Graphics.MeasureString("X", v_Font_Normal).Height

            ' Unlike the single blank row, this draws the placeholder space on every pass; only
            ' the outline depends on var_DrawRectangle.
            e.Graphics.DrawString(" ", v_Font_Normal, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)

            If var_DrawRectangle Then
                Dim oRectangle As New cls_print_RECTANGLE(v_Rect_FullLine)
                e.Graphics.DrawRectangle(var_Pen_Rectangle, oRectangle.DrawRec)
            End If

            Cur_Position_Y += v_Rect_FullLine.Height

        Next

    End Sub

End Class
