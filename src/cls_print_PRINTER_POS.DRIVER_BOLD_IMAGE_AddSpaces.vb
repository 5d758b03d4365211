' Draws rows of content onto a print page: single lines of bold text in two fonts (left, centred
' or right aligned), wrapped text blocks, left/right column pairs, images, and an image beside
' wrapped text. It also pads strings with spaces to a fixed width. Every drawing routine places
' its output at the shared vertical cursor Cur_Position_Y and then advances that cursor by the
' height it used, so calling them in order during one PrintPage event stacks rows down the page.
' The single-line routines reuse class-level rectangles, overwriting their Y and Height (and in
' the smart variants X and Width) on each call, so those fields hold only the geometry of the
' latest row. When var_DrawRectangle is set, each routine also outlines the areas it drew with
' var_Pen_Rectangle, using the rectangle from cls_print_RECTANGLE.DrawRec.
Imports System.Drawing.Printing

Partial Public Class cls_print_PRINTER_POS


#Region "WIN_DRIVER_PRINT_BOLD_1"

    ''' <summary>
    ''' Prints one left-aligned row in v_Font_Bold_1 inside the full-line rectangle. X and Width of
    ''' v_Rect_FullLine are expected to be set already, since only Y and Height are written here.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_1(ByVal e As Printing.PrintPageEventArgs, _
                                        ByVal PrintText As String)

        v_Rect_FullLine.Y = Cur_Position_Y
        ' The height comes from a fixed sample word, not from PrintText, so the row always
        ' reserves exactly one line of this font. Text needing more height does not get extra
        ' space, and the cursor moves by one line only.
        v_Rect_FullLine.Height = e.Graphics.MeasureString("Sample", v_Font_Bold_1).Height

        e.Graphics.DrawString(PrintText, v_Font_Bold_1, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)

        ' The outline is drawn after the text with the same rectangle, so it frames exactly the
        ' reserved row.
        If var_DrawRectangle Then
            Dim c_RECT As New cls_print_RECTANGLE(v_Rect_FullLine)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)
        End If

        ' Advancing the shared cursor last is what lets the next routine start directly below this
        ' row.
        Cur_Position_Y += v_Rect_FullLine.Height

    End Sub

    ''' <summary>
    ''' Same one-line layout as WIN_DRIVER_PRINT_BOLD_1, but strFormat_CENTERED centres InText
    ''' horizontally within the full-line rectangle.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_1_Centered(ByVal e As Printing.PrintPageEventArgs, _
                                                 ByVal InText As String)

        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString("Sample", v_Font_Bold_1).Height

        e.Graphics.DrawString(InText, v_Font_Bold_1, Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)

        If var_DrawRectangle Then
            Dim c_RECT As New cls_print_RECTANGLE(v_Rect_FullLine)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)
        End If

        Cur_Position_Y += v_Rect_FullLine.Height

    End Sub

    ''' <summary>
    ''' Same one-line layout, right-aligned with strFormat_RIGHT. The height here is measured from
    ''' the single letter "X" rather than the sample word, and still reserves one line of the font.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_1_RightAlign(ByVal e As Printing.PrintPageEventArgs, _
                                                   ByVal InText As String)

        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString("X", v_Font_Bold_1).Height

        e.Graphics.DrawString(InText, v_Font_Bold_1, Brushes.Black, v_Rect_FullLine, strFormat_RIGHT)

        If var_DrawRectangle Then
            Dim c_RECT As New cls_print_RECTANGLE(v_Rect_FullLine)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)
        End If

        Cur_Position_Y += v_Rect_FullLine.Height

    End Sub


    ''' <summary>
    ''' Prints PrintText wrapped over as many lines as it needs across the paper width. Unlike the
    ''' single-line routines, it advances the cursor by the actual wrapped height.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_1_Multiline(ByVal e As Printing.PrintPageEventArgs, _
                                                  ByVal PrintText As String)

        Try
            Dim NumberOfCharactersCanFit As Integer
            Dim NumberOfLinesCanFit As Integer
            Dim StringForPrinting As String

            Dim StrFormat As New StringFormat()
            ' The layout limit is the full paper width and the page's margin-bounds height less
            ' one line of the bold font. This caps how much text a single call can lay out.
            Dim LayoutSize As New SizeF(v_Rect_PAPER_WIDTH, e.MarginBounds.Height - v_Font_Bold_1.GetHeight(e.Graphics))
            StrFormat.Trimming = StringTrimming.Character
            ' MeasureString returns the wrapped size and also outputs how many characters fit
            ' within LayoutSize. NumberOfLinesCanFit is filled in but not read afterwards.
            Dim actualSize As SizeF = e.Graphics.MeasureString(PrintText, v_Font_Bold_1, LayoutSize, StrFormat, _
                                                               NumberOfCharactersCanFit, NumberOfLinesCanFit)

            ' Only the characters that fit are printed; anything beyond the layout limit is
            ' dropped by this call rather than carried over to another row.
            StringForPrinting = PrintText.Substring(0, NumberOfCharactersCanFit)

            ' The text rectangle is built fresh with the measured height, so the drawn block and
            ' its outline match the wrapped text.
            Dim v_Rect_TEXT As New RectangleF(v_Rect_PAPER_LEFT, Cur_Position_Y, v_Rect_PAPER_WIDTH, actualSize.Height)

            e.Graphics.DrawString(StringForPrinting, v_Font_Bold_1, Brushes.Black, v_Rect_TEXT, StrFormat)

            If var_DrawRectangle Then
                Dim c_RECT As New cls_print_RECTANGLE(v_Rect_TEXT)
                e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)
            End If

            ' If anything above throws, the catch block only logs. The cursor then stays where it
            ' was, so the next row starts at the same position.
            Cur_Position_Y += actualSize.Height
        Catch ex As Exception
            ' Logs a fixed numeric identifier plus the full exception text; the exception is not
            ' rethrown.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("45540000405" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Centred version of the wrapped bold-1 print. Wrapping is measured with the default
    ''' StrFormat, and drawing uses strFormat_CENTERED inside the measured rectangle.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_1_Multiline_Centered(ByVal e As Printing.PrintPageEventArgs, _
                                                           ByVal PrintText As String)

        Try
            Dim NumberOfCharactersCanFit As Integer
            Dim NumberOfLinesCanFit As Integer
            Dim StringForPrinting As String

            Dim StrFormat As New StringFormat()
            ' Here the height limit subtracts one line of v_Font_Normal, while the measurement
            ' itself still uses v_Font_Bold_1.
            Dim LayoutSize As New SizeF(v_Rect_PAPER_WIDTH, e.MarginBounds.Height - v_Font_Normal.GetHeight(e.Graphics))
            StrFormat.Trimming = StringTrimming.Character
            Dim actualSize As SizeF = e.Graphics.MeasureString(PrintText, v_Font_Bold_1, LayoutSize, StrFormat, _
                                                               NumberOfCharactersCanFit, NumberOfLinesCanFit)

            StringForPrinting = PrintText.Substring(0, NumberOfCharactersCanFit)


            Dim v_Rect_TEXT As New RectangleF(v_Rect_PAPER_LEFT, Cur_Position_Y, v_Rect_PAPER_WIDTH, actualSize.Height)

            e.Graphics.DrawString(StringForPrinting, v_Font_Bold_1, Brushes.Black, v_Rect_TEXT, strFormat_CENTERED)

            If var_DrawRectangle Then
                Dim c_RECT As New cls_print_RECTANGLE(v_Rect_TEXT)
                e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)
            End If

            Cur_Position_Y += actualSize.Height
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("45540000401" & vbCrLf & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Prints two bold-1 texts on one row in the preset v_Rect_Left and v_Rect_Right areas,
    ''' left-aligned and right-aligned respectively. Their X and Width are set outside this method.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_1_LeftAndRight(ByVal e As Printing.PrintPageEventArgs, _
                                                     ByVal LeftText As String, _
                                                     ByVal RightText As String)

        v_Rect_Left.Y = Cur_Position_Y
        v_Rect_Left.Height = e.Graphics.MeasureString("Sample", v_Font_Bold_1).Height

        e.Graphics.DrawString(LeftText, v_Font_Bold_1, Brushes.Black, v_Rect_Left, strFormat_LEFT)

        v_Rect_Right.Y = Cur_Position_Y
        ' The right rectangle's height is measured from RightText itself. The cursor, however,
        ' advances by the left rectangle's one-line height only.
        v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Bold_1).Height

        e.Graphics.DrawString(RightText, v_Font_Bold_1, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

        If var_DrawRectangle Then
            Dim c_RECT As New cls_print_RECTANGLE(v_Rect_Left)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)


            Dim c_RECT_2 As New cls_print_RECTANGLE(v_Rect_Right)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT_2.DrawRec)
        End If

        Cur_Position_Y += v_Rect_Left.Height

    End Sub


    ''' <summary>
    ''' Sizes the right column to the measured width of RightText, pinned to the right paper edge.
    ''' The left column gets all the remaining width except a 10-unit gap.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_1_LeftAndRight_Smart(ByVal e As Printing.PrintPageEventArgs, _
                                                           ByVal LeftText As String, _
                                                           ByVal RightText As String)

        v_Rect_Right_Smart.Y = Cur_Position_Y
        v_Rect_Right_Smart.Height = e.Graphics.MeasureString("X", v_Font_Bold_1).Height
        v_Rect_Right_Smart.Width = e.Graphics.MeasureString(RightText, v_Font_Bold_1).Width
        ' Example: with paper left 10, width 280 and RightText 60 wide, X = 10 + 280 - 60 = 230,
        ' so the right text ends exactly at the paper's right edge.
        v_Rect_Right_Smart.X = v_Rect_PAPER_LEFT + v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width

        v_Rect_Left_Smart.X = v_Rect_PAPER_LEFT
        v_Rect_Left_Smart.Y = Cur_Position_Y
        ' With the numbers above, the left width is 280 - 60 - 10 = 210, spanning 10 to 220 and
        ' leaving a 10-unit gap before the right text at 230.
        v_Rect_Left_Smart.Width = v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width - 10
        v_Rect_Left_Smart.Height = e.Graphics.MeasureString("X", v_Font_Bold_1).Height

        ' The left text is drawn into a one-line-high rectangle, so it is confined to a single
        ' line's height.
        e.Graphics.DrawString(LeftText, v_Font_Bold_1, Brushes.Black, v_Rect_Left_Smart, strFormat_LEFT)

        e.Graphics.DrawString(RightText, v_Font_Bold_1, Brushes.Black, v_Rect_Right_Smart, strFormat_RIGHT)

        If var_DrawRectangle Then
            Dim CUR_RECT As New cls_print_RECTANGLE(v_Rect_Right_Smart)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, CUR_RECT.DrawRec)


            Dim CUR_RECT2 As New cls_print_RECTANGLE(v_Rect_Left_Smart)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, CUR_RECT2.DrawRec)

        End If

        ' Both columns share the one-line height, so the row advances by exactly one bold-1 line.
        Cur_Position_Y += v_Rect_Left_Smart.Height

    End Sub

    ''' <summary>
    ''' Like the smart left/right row, except the left text may wrap over several lines within its
    ''' column. The right text stays on the first line at the top right.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_1_LeftAndRight_Smart_Multiline_Left(ByVal e As Printing.PrintPageEventArgs, _
                                                                          ByVal LeftText As String, _
                                                                          ByVal RightText As String)

        v_Rect_Right_Smart.Y = Cur_Position_Y
        v_Rect_Right_Smart.Height = e.Graphics.MeasureString("X", v_Font_Bold_1).Height
        v_Rect_Right_Smart.Width = e.Graphics.MeasureString(RightText, v_Font_Bold_1).Width
        v_Rect_Right_Smart.X = v_Rect_PAPER_LEFT + v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width

        v_Rect_Left_Smart.X = v_Rect_PAPER_LEFT
        v_Rect_Left_Smart.Y = Cur_Position_Y
        v_Rect_Left_Smart.Width = v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width - 10
        ' This one-line height is not used for drawing. new_v_Rect_Left_Smart below carries the
        ' measured wrapped height instead.
        v_Rect_Left_Smart.Height = e.Graphics.MeasureString("X", v_Font_Bold_1).Height

        Dim NumberOfCharactersCanFit As Integer
        Dim NumberOfLinesCanFit As Integer
        Dim StringForPrinting As String
        Dim StrFormat As New StringFormat()
        ' The wrap width is the left column width computed above, so the wrapped lines stay clear
        ' of the right-hand text.
        Dim LayoutSize As New SizeF(v_Rect_Left_Smart.Width, e.MarginBounds.Height - v_Font_Bold_1.GetHeight(e.Graphics))
        StrFormat.Trimming = StringTrimming.Character
        Dim actualSize As SizeF = e.Graphics.MeasureString(LeftText, v_Font_Bold_1, LayoutSize, StrFormat, _
                                                           NumberOfCharactersCanFit, NumberOfLinesCanFit)
        ' Characters beyond the layout limit are dropped, as in the other wrapped routines. There
        ' is no Try block here, so a failure propagates to the caller.
        StringForPrinting = LeftText.Substring(0, NumberOfCharactersCanFit)
        Dim new_v_Rect_Left_Smart As New RectangleF(v_Rect_Left_Smart.X, Cur_Position_Y, v_Rect_Left_Smart.Width, actualSize.Height)

        e.Graphics.DrawString(StringForPrinting, v_Font_Bold_1, Brushes.Black, new_v_Rect_Left_Smart, StrFormat)
        e.Graphics.DrawString(RightText, v_Font_Bold_1, Brushes.Black, v_Rect_Right_Smart, strFormat_RIGHT)

        If var_DrawRectangle Then
            Dim CUR_RECT As New cls_print_RECTANGLE(v_Rect_Right_Smart)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, CUR_RECT.DrawRec)


            Dim CUR_RECT2 As New cls_print_RECTANGLE(new_v_Rect_Left_Smart)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, CUR_RECT2.DrawRec)

        End If

        ' The wrapped left block's height decides how far the row advances.
        Cur_Position_Y += actualSize.Height

    End Sub
#End Region

#Region "WIN_DRIVER_PRINT_BOLD_2"

    ''' <summary>
    ''' Bold-2 counterpart of WIN_DRIVER_PRINT_BOLD_1: one left-aligned line in v_Font_Bold_2, with
    ''' the height fixed by the sample word so only one line is reserved.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2(ByVal e As Printing.PrintPageEventArgs, _
                                        ByVal PrintText As String)

        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString("Sample", v_Font_Bold_2).Height

        e.Graphics.DrawString(PrintText, v_Font_Bold_2, Brushes.Black, v_Rect_FullLine, strFormat_LEFT)

        If var_DrawRectangle Then
            Dim c_RECT As New cls_print_RECTANGLE(v_Rect_FullLine)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)
        End If

        Cur_Position_Y += v_Rect_FullLine.Height

    End Sub

    ''' <summary>
    ''' Centred single line in v_Font_Bold_2; the shared v_Rect_FullLine is overwritten with this
    ''' row's Y and Height.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2_Centered(ByVal e As Printing.PrintPageEventArgs, _
                                                 ByVal InText As String)

        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString("Sample", v_Font_Bold_2).Height

        e.Graphics.DrawString(InText, v_Font_Bold_2, Brushes.Black, v_Rect_FullLine, strFormat_CENTERED)

        If var_DrawRectangle Then
            Dim c_RECT As New cls_print_RECTANGLE(v_Rect_FullLine)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)
        End If

        Cur_Position_Y += v_Rect_FullLine.Height

    End Sub

    ''' <summary>
    ''' Right-aligned single line in v_Font_Bold_2, with the height measured from "X".
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2_RightAlign(ByVal e As Printing.PrintPageEventArgs, _
                                                   ByVal InText As String)

        v_Rect_FullLine.Y = Cur_Position_Y
        v_Rect_FullLine.Height = e.Graphics.MeasureString("X", v_Font_Bold_2).Height

        e.Graphics.DrawString(InText, v_Font_Bold_2, Brushes.Black, v_Rect_FullLine, strFormat_RIGHT)

        If var_DrawRectangle Then
            Dim c_RECT As New cls_print_RECTANGLE(v_Rect_FullLine)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)
        End If

        Cur_Position_Y += v_Rect_FullLine.Height

    End Sub

    ''' <summary>
    ''' Wrapped bold-2 text across the paper width. The layout height is the margin-bounds height
    ''' less one bold-2 line, and only the characters that fit are printed.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2_Multiline(ByVal e As Printing.PrintPageEventArgs, _
                                                  ByVal PrintText As String)

        Try

        
            Dim NumberOfCharactersCanFit As Integer
            Dim NumberOfLinesCanFit As Integer
            Dim StringForPrinting As String

            Dim StrFormat As New StringFormat()
            Dim LayoutSize As New SizeF(v_Rect_PAPER_WIDTH, e.MarginBounds.Height - v_Font_Bold_2.GetHeight(e.Graphics))
            StrFormat.Trimming = StringTrimming.Character
            Dim actualSize As SizeF = e.Graphics.MeasureString(PrintText, v_Font_Bold_2, LayoutSize, StrFormat, _
                                                               NumberOfCharactersCanFit, NumberOfLinesCanFit)

            StringForPrinting = PrintText.Substring(0, NumberOfCharactersCanFit)

            Dim v_Rect_TEXT As New RectangleF(v_Rect_PAPER_LEFT, Cur_Position_Y, v_Rect_PAPER_WIDTH, actualSize.Height)

            e.Graphics.DrawString(StringForPrinting, v_Font_Bold_2, Brushes.Black, v_Rect_TEXT, StrFormat)

            If var_DrawRectangle Then
                Dim c_RECT As New cls_print_RECTANGLE(v_Rect_TEXT)
                e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)
            End If

            Cur_Position_Y += actualSize.Height
        Catch ex As Exception
            ' Uses the same log identifier as WIN_DRIVER_PRINT_BOLD_1_Multiline.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("45540000405" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Centred wrapped bold-2 text. As in the bold-1 version, the height limit is reduced by one
    ''' v_Font_Normal line and drawing uses strFormat_CENTERED.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2_Multiline_Centered(ByVal e As Printing.PrintPageEventArgs, _
                                                           ByVal PrintText As String)

        Try
            Dim NumberOfCharactersCanFit As Integer
            Dim NumberOfLinesCanFit As Integer
            Dim StringForPrinting As String

            Dim StrFormat As New StringFormat()
            Dim LayoutSize As New SizeF(v_Rect_PAPER_WIDTH, e.MarginBounds.Height - v_Font_Normal.GetHeight(e.Graphics))
            StrFormat.Trimming = StringTrimming.Character
            Dim actualSize As SizeF = e.Graphics.MeasureString(PrintText, v_Font_Bold_2, LayoutSize, StrFormat, _
                                                               NumberOfCharactersCanFit, NumberOfLinesCanFit)

            StringForPrinting = PrintText.Substring(0, NumberOfCharactersCanFit)


            Dim v_Rect_TEXT As New RectangleF(v_Rect_PAPER_LEFT, Cur_Position_Y, v_Rect_PAPER_WIDTH, actualSize.Height)

            e.Graphics.DrawString(StringForPrinting, v_Font_Bold_2, Brushes.Black, v_Rect_TEXT, strFormat_CENTERED)

            If var_DrawRectangle Then
                Dim c_RECT As New cls_print_RECTANGLE(v_Rect_TEXT)
                e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)
            End If

            Cur_Position_Y += actualSize.Height
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("45540000401" & vbCrLf & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Two-column bold-2 row in the preset left and right rectangles. Only Y and Height are set
    ''' here, and the cursor advances by the left height.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2_LeftAndRight(ByVal e As Printing.PrintPageEventArgs, _
                                                     ByVal LeftText As String, _
                                                     ByVal RightText As String)

        v_Rect_Left.Y = Cur_Position_Y
        v_Rect_Left.Height = e.Graphics.MeasureString("Sample", v_Font_Bold_2).Height

        e.Graphics.DrawString(LeftText, v_Font_Bold_2, Brushes.Black, v_Rect_Left, strFormat_LEFT)

        v_Rect_Right.Y = Cur_Position_Y
        v_Rect_Right.Height = e.Graphics.MeasureString(RightText, v_Font_Bold_2).Height

        e.Graphics.DrawString(RightText, v_Font_Bold_2, Brushes.Black, v_Rect_Right, strFormat_RIGHT)

        If var_DrawRectangle Then
            Dim c_RECT As New cls_print_RECTANGLE(v_Rect_Left)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)


            Dim c_RECT_2 As New cls_print_RECTANGLE(v_Rect_Right)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT_2.DrawRec)
        End If

        Cur_Position_Y += v_Rect_Left.Height

    End Sub


    ''' <summary>
    ''' Bold-2 smart row: the right column shrinks to RightText's measured width at the right paper
    ''' edge, and the left column takes the rest minus a 10-unit gap.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2_LeftAndRight_Smart(ByVal e As Printing.PrintPageEventArgs, _
                                                           ByVal LeftText As String, _
                                                           ByVal RightText As String)

        v_Rect_Right_Smart.Y = Cur_Position_Y
        v_Rect_Right_Smart.Height = e.Graphics.MeasureString("X", v_Font_Bold_2).Height
        v_Rect_Right_Smart.Width = e.Graphics.MeasureString(RightText, v_Font_Bold_2).Width
        v_Rect_Right_Smart.X = v_Rect_PAPER_LEFT + v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width

        v_Rect_Left_Smart.X = v_Rect_PAPER_LEFT
        v_Rect_Left_Smart.Y = Cur_Position_Y
        v_Rect_Left_Smart.Width = v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width - 10
        v_Rect_Left_Smart.Height = e.Graphics.MeasureString("X", v_Font_Bold_2).Height

        e.Graphics.DrawString(LeftText, v_Font_Bold_2, Brushes.Black, v_Rect_Left_Smart, strFormat_LEFT)

        e.Graphics.DrawString(RightText, v_Font_Bold_2, Brushes.Black, v_Rect_Right_Smart, strFormat_RIGHT)

        If var_DrawRectangle Then
            Dim CUR_RECT As New cls_print_RECTANGLE(v_Rect_Right_Smart)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, CUR_RECT.DrawRec)


            Dim CUR_RECT2 As New cls_print_RECTANGLE(v_Rect_Left_Smart)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, CUR_RECT2.DrawRec)

        End If

        Cur_Position_Y += v_Rect_Left_Smart.Height

    End Sub

    ''' <summary>
    ''' Bold-2 version of the wrapped-left smart row. The left text wraps within the left column and
    ''' sets the row height, while the right text stays on the first line.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_BOLD_2_LeftAndRight_Smart_Multiline_Left(ByVal e As Printing.PrintPageEventArgs, _
                                                                          ByVal LeftText As String, _
                                                                          ByVal RightText As String)

        v_Rect_Right_Smart.Y = Cur_Position_Y
        v_Rect_Right_Smart.Height = e.Graphics.MeasureString("X", v_Font_Bold_2).Height
        v_Rect_Right_Smart.Width = e.Graphics.MeasureString(RightText, v_Font_Bold_2).Width
        v_Rect_Right_Smart.X = v_Rect_PAPER_LEFT + v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width

        v_Rect_Left_Smart.X = v_Rect_PAPER_LEFT
        v_Rect_Left_Smart.Y = Cur_Position_Y
        v_Rect_Left_Smart.Width = v_Rect_PAPER_WIDTH - v_Rect_Right_Smart.Width - 10
        v_Rect_Left_Smart.Height = e.Graphics.MeasureString("X", v_Font_Bold_2).Height

        Dim NumberOfCharactersCanFit As Integer
        Dim NumberOfLinesCanFit As Integer
        Dim StringForPrinting As String
        Dim StrFormat As New StringFormat()
        Dim LayoutSize As New SizeF(v_Rect_Left_Smart.Width, e.MarginBounds.Height - v_Font_Bold_2.GetHeight(e.Graphics))
        StrFormat.Trimming = StringTrimming.Character
        Dim actualSize As SizeF = e.Graphics.MeasureString(LeftText, v_Font_Bold_2, LayoutSize, StrFormat, _
                                                           NumberOfCharactersCanFit, NumberOfLinesCanFit)
        StringForPrinting = LeftText.Substring(0, NumberOfCharactersCanFit)

        ' Uses the column's X and width with the wrapped height, so the outline and the text
        ' agree.
        Dim new_v_Rect_Left_Smart As New RectangleF(v_Rect_Left_Smart.X, Cur_Position_Y, v_Rect_Left_Smart.Width, actualSize.Height)

        e.Graphics.DrawString(StringForPrinting, v_Font_Bold_2, Brushes.Black, new_v_Rect_Left_Smart, StrFormat)
        e.Graphics.DrawString(RightText, v_Font_Bold_2, Brushes.Black, v_Rect_Right_Smart, strFormat_RIGHT)

        If var_DrawRectangle Then
            Dim CUR_RECT As New cls_print_RECTANGLE(v_Rect_Right_Smart)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, CUR_RECT.DrawRec)


            Dim CUR_RECT2 As New cls_print_RECTANGLE(new_v_Rect_Left_Smart)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, CUR_RECT2.DrawRec)

        End If

        Cur_Position_Y += actualSize.Height

    End Sub

#End Region

#Region "Images"

    ''' <summary>
    ''' Draws an image scaled to Img_Width by Img_Height at the cursor, placed horizontally by
    ''' InPosition, then advances the cursor by Img_Height.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_IMAGE(ByVal e As Printing.PrintPageEventArgs, _
                                       ByVal inImage As Image, _
                                       ByVal InPosition As Integer, _
                                       ByVal Img_Width As Integer, _
                                       ByVal Img_Height As Integer)


        ' 1 means left edge, 2 centred, 3 right edge; any other value falls back to the left edge.
        ' Example with paper left 10, width 280 and an image 100 wide: centred X = 10 + (280 -
        ' 100) / 2 = 100, right X = 10 + 280 - 100 = 190.
        Select Case InPosition
            Case 1
                v_Rect_Image.X = v_Rect_PAPER_LEFT
            Case 2
                v_Rect_Image.X = v_Rect_PAPER_LEFT + ((v_Rect_PAPER_WIDTH - Img_Width) / 2)
            Case 3
                v_Rect_Image.X = v_Rect_PAPER_LEFT + v_Rect_PAPER_WIDTH - Img_Width
            Case Else
                v_Rect_Image.X = v_Rect_PAPER_LEFT
        End Select

        v_Rect_Image.Width = Img_Width
        v_Rect_Image.Height = Img_Height
        v_Rect_Image.Y = Cur_Position_Y

        ' DrawImage stretches the image to fill v_Rect_Image, so the caller's width and height
        ' decide the printed size, not the image's own dimensions.
        e.Graphics.DrawImage(inImage, v_Rect_Image)

        If var_DrawRectangle Then
            Dim c_RECT As New cls_print_RECTANGLE(v_Rect_Image)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)
        End If

        ' The cursor moves by the requested height, not by the image's own pixel height.
        Cur_Position_Y += Img_Height

    End Sub

    ''' <summary>
    ''' Places an image beside a wrapped block of v_Font_Normal text in one band, then moves the
    ''' cursor below whichever of the two is taller.
    ''' </summary>
    Private Sub WIN_DRIVER_PRINT_IMAGE_AND_TEXT(ByVal e As Printing.PrintPageEventArgs, _
                                                ByVal inMultilineText As String, _
                                                ByVal inImage As Image, _
                                                ByVal in_ImageAlign As Integer, _
                                                ByVal Img_Width As Integer, _
                                                ByVal Img_Height As Integer)
        ' This gap sits between the image and the text, and is also subtracted from the text width
        ' in both layouts.
        Dim Margin_Image_Text As Integer = 10


        ' 1 puts the image at the left paper edge and 2 at the right edge; any other value is
        ' treated like 1 for the image.
        Select Case in_ImageAlign
            Case 1
                v_Rect_ImgAndText_Image.X = v_Rect_PAPER_LEFT
            Case 2
                v_Rect_ImgAndText_Image.X = v_Rect_PAPER_LEFT + v_Rect_PAPER_WIDTH - Img_Width
            Case Else
                v_Rect_ImgAndText_Image.X = v_Rect_PAPER_LEFT
        End Select

        v_Rect_ImgAndText_Image.Width = Img_Width
        v_Rect_ImgAndText_Image.Height = Img_Height
        v_Rect_ImgAndText_Image.Y = Cur_Position_Y

        e.Graphics.DrawImage(inImage, v_Rect_ImgAndText_Image)

        ' The bottom of the image is kept so the cursor moves at least this far, even when the
        ' text block is shorter.
        Dim MinimumYPosition As Double = Cur_Position_Y + Img_Height

        ' With paper left 10, width 280 and a 100-wide image, align 1 puts the text at 10 + 100 +
        ' 10 = 120. Align 2 puts the text at 10 and the image at 190. For any other value, both
        ' image and text start at the paper left.
        Select Case in_ImageAlign
            Case 1
                v_Rect_ImgAndText_Text.X = v_Rect_PAPER_LEFT + v_Rect_ImgAndText_Image.Width + Margin_Image_Text
            Case 2
                v_Rect_ImgAndText_Text.X = v_Rect_PAPER_LEFT
            Case Else
                v_Rect_ImgAndText_Text.X = v_Rect_PAPER_LEFT
        End Select

        ' The text width is the same in both layouts: 280 - 100 - 10 = 170 with the numbers above.
        ' In align 2 the text therefore ends at 180, 10 units before the image.
        v_Rect_ImgAndText_Text.Width = v_Rect_PAPER_WIDTH - Img_Width - Margin_Image_Text
        v_Rect_ImgAndText_Text.Y = Cur_Position_Y

        Dim NumberOfCharactersCanFit As Integer
        Dim NumberOfLinesCanFit As Integer
        Dim StringForPrinting As String

        Dim StrFormat As New StringFormat()
        Dim LayoutSize As New SizeF(v_Rect_ImgAndText_Text.Width, e.MarginBounds.Height - v_Font_Normal.GetHeight(e.Graphics))
        StrFormat.Trimming = StringTrimming.Character
        Dim actualSize As SizeF = e.Graphics.MeasureString(inMultilineText, v_Font_Normal, LayoutSize, StrFormat, _
                                                           NumberOfCharactersCanFit, NumberOfLinesCanFit)
        ' Text beyond what fits the layout limit is dropped, as in the wrapped text routines.
        StringForPrinting = inMultilineText.Substring(0, NumberOfCharactersCanFit)
        Dim new_v_Rect_ImgAndText_Text As New RectangleF(v_Rect_ImgAndText_Text.X, Cur_Position_Y, v_Rect_ImgAndText_Text.Width, actualSize.Height)
        e.Graphics.DrawString(StringForPrinting, v_Font_Normal, Brushes.Black, new_v_Rect_ImgAndText_Text, StrFormat)

        If var_DrawRectangle Then
            Dim c_RECT As New cls_print_RECTANGLE(v_Rect_ImgAndText_Image)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT.DrawRec)


            Dim c_RECT_2 As New cls_print_RECTANGLE(new_v_Rect_ImgAndText_Text)
            e.Graphics.DrawRectangle(var_Pen_Rectangle, c_RECT_2.DrawRec)
        End If

        ' The taller block sets the next position. An 80-high image beside 50 units of text moves
        ' the cursor by 80; beside 120 units of text it moves by 120.
        Dim new_Y_pos As Double = Cur_Position_Y + actualSize.Height

        If new_Y_pos < MinimumYPosition Then
            Cur_Position_Y = MinimumYPosition
        Else
            Cur_Position_Y = new_Y_pos
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Pads in_string on the right with spaces to exactly TotalLength characters, or cuts it to
    ''' TotalLength characters if it is longer. TotalLength is a String and is converted to a number
    ''' implicitly wherever it is compared or used.
    ''' </summary>
    Private Function TXT_FORMAT_AddSpacesAfterText_ToString(ByVal in_string As String, _
                                                            ByVal TotalLength As String) As String

        Try

            Dim strResult As String = ""

            Dim in_string_Length As Integer = in_string.Length

            ' Longer input keeps its first TotalLength characters: "ABCDEFG" with "5" gives
            ' "ABCDE".
            If in_string_Length > TotalLength Then
                strResult = in_string.Substring(0, TotalLength)
            Else

                strResult = in_string

                Dim temp_length As Integer = CDbl(TotalLength) - 1

                Dim cntSPACES As Integer

                ' The loop runs from 0 to (TotalLength - 1 - length) inclusive, which is
                ' TotalLength - length passes. For example, "AB" with "5" runs 0 To 2, adds three
                ' spaces and gives "AB   ". When the length already equals TotalLength the range
                ' is 0 To -1 and nothing is added.
                For cntSPACES = 0 To (temp_length - in_string.Length)
                    strResult = strResult & " "
                Next

            End If

            Return strResult
        Catch ex As Exception
            ' A null in_string or a non-numeric TotalLength ends here: the error is logged and an
            ' empty string is returned instead of an exception.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("48420001" & vbCrLf & ex.ToString)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Mirror of the previous function: pads on the left so the text ends at column TotalLength.
    ''' Longer input is truncated the same way, keeping its leftmost characters.
    ''' </summary>
    Private Function TXT_FORMAT_AddSpacesBeforeText_ToString(ByVal in_string As String, _
                                                            ByVal TotalLength As String) As String

        Try

            Dim strResult As String = ""

            Dim in_string_Length As Integer = in_string.Length

            If in_string_Length > TotalLength Then
                strResult = in_string.Substring(0, TotalLength)
            Else

                strResult = in_string

                ' temp_length is one less than the number of spaces needed. "42" with "6" gives 6
                ' - 2 - 1 = 3, so the loop 0 To 3 prepends four spaces and returns "    42".
                Dim temp_length As Integer = CDbl(TotalLength) - in_string.Length - 1

                Dim cntSPACES As Integer

                ' When the string is already TotalLength long, temp_length is -1 and the loop does
                ' not run.
                For cntSPACES = 0 To temp_length
                    strResult = " " & strResult
                Next

            End If

            Return strResult
        Catch ex As Exception
            ' Same error handling as the after-text version, but with its own log identifier.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("48420002" & vbCrLf & ex.ToString)
            Return ""
        End Try

    End Function

End Class
