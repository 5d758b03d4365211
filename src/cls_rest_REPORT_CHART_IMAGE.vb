Imports System.Drawing
Imports System.Drawing.Drawing2D

''' <summary>
''' Slike grafova za A4 izvjestaje (parametri GRAPH_IMAGE). Crta jednostavan graf iz jednog stupca oznaka i jednog
''' stupca vrijednosti DataView-a. Formati su oblika "&lt;DATA_VALUE:###,0.00&gt;", "&lt;ITEM_LABEL:dd.MM.yyyy&gt;" ili
''' "&lt;SERIES_LABEL&gt;" (oznaka kako jest).
''' </summary>
Public Class cls_rest_REPORT_CHART_IMAGE

    ''' <summary>
    ''' Colours for pie slices, their legend squares and bars are picked as index Mod 8, so the
    ''' ninth item reuses the first colour; COLUMN and LINE draw in SteelBlue only.
    ''' </summary>
    Private Shared ReadOnly Boje As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple, Color.Goldenrod, Color.Teal, Color.SlateGray}

    ''' <summary>
    ''' The label format is fixed to "&lt;SERIES_LABEL&gt;", which has no colon, so pie legend
    ''' labels are printed as they are; the DTable argument is not passed on.
    ''' </summary>
    Public Function GetReport_PIE(ByVal Width As Integer, ByVal Height As Integer, ByVal DTable As DataTable, ByVal DView As DataView, ByVal LabelColumn As String, ByVal ValueColumn As String, ByVal DataValueFormat As String) As Image
        Return Nacrtaj("PIE", Width, Height, DView, LabelColumn, ValueColumn, "<SERIES_LABEL>", DataValueFormat)
    End Function

    ''' <summary>
    ''' Unlike PIE and COLUMN, the caller's LabelFormat reaches Oblikuj, so date or number labels
    ''' can be formatted.
    ''' </summary>
    Public Function GetReport_BAR(ByVal Width As Integer, ByVal Height As Integer, ByVal DTable As DataTable, ByVal DView As DataView, ByVal LabelColumn As String, ByVal ValueColumn As String, ByVal LabelFormat As String, ByVal DataValueFormat As String) As Image
        Return Nacrtaj("BAR", Width, Height, DView, LabelColumn, ValueColumn, LabelFormat, DataValueFormat)
    End Function

    Public Function GetReport_COLUMN(ByVal Width As Integer, ByVal Height As Integer, ByVal DTable As DataTable, ByVal DView As DataView, ByVal LabelColumn As String, ByVal ValueColumn As String, ByVal DataValueFormat As String) As Image
        Return Nacrtaj("COLUMN", Width, Height, DView, LabelColumn, ValueColumn, "<SERIES_LABEL>", DataValueFormat)
    End Function

    Public Function GetReport_LINE(ByVal Width As Integer, ByVal Height As Integer, ByVal DTable As DataTable, ByVal DView As DataView, ByVal LabelColumn As String, ByVal ValueColumn As String, ByVal LabelFormat As String, ByVal DataValueFormat As String) As Image
        Return Nacrtaj("LINE", Width, Height, DView, LabelColumn, ValueColumn, LabelFormat, DataValueFormat)
    End Function

    ''' <summary>"&lt;DATA_VALUE:###,0.00&gt;" -> "###,0.00"; bez dvotocke prazan format.</summary>
    Private Function Oblikuj(ByVal v As Object, ByVal fmt As String) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Dim f As String = ""
        ' The format is everything after the first colon with trailing ">" removed, e.g.
        ' "<ITEM_LABEL:dd.MM.yyyy>" gives "dd.MM.yyyy".
        If fmt IsNot Nothing AndAlso fmt.Contains(":") Then f = fmt.Substring(fmt.IndexOf(":") + 1).TrimEnd(">"c)
        ' A Nothing provider means the current culture, so "###,0.00" uses local group and decimal
        ' separators; non-formattable values or an empty format fall back to CStr.
        If f <> "" AndAlso TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(f, Nothing)
        Return CStr(v)
    End Function

    Private Function Nacrtaj(ByVal Vrsta As String, ByVal Width As Integer, ByVal Height As Integer, ByVal DView As DataView, ByVal LabelColumn As String, ByVal ValueColumn As String, ByVal LabelFormat As String, ByVal DataValueFormat As String) As Image
        ' Width and height are raised to at least 50, so zero or negative sizes still give a
        ' usable bitmap.
        Dim bmp As New Bitmap(Math.Max(Width, 50), Math.Max(Height, 50))
        Try
            Dim oznake As New List(Of String)
            Dim vrijednosti As New List(Of Double)
            If DView IsNot Nothing Then
                For Each red As DataRowView In DView
                    oznake.Add(Oblikuj(red(LabelColumn), LabelFormat))
                    ' A DBNull value counts as 0; a non-numeric value makes CDbl throw, which the
                    ' Catch below logs.
                    vrijednosti.Add(If(IsDBNull(red(ValueColumn)), 0.0R, CDbl(red(ValueColumn))))
                Next
            End If
            Using g As Graphics = Graphics.FromImage(bmp), font As New Font("DejaVu Sans", 8.0F, FontStyle.Regular, GraphicsUnit.Pixel)
                g.Clear(Color.White)
                g.SmoothingMode = SmoothingMode.AntiAlias
                ' An empty or missing view returns a plain white bitmap; the Using block still
                ' disposes the Graphics and font.
                If vrijednosti.Count = 0 Then Return bmp
                ' The floor of 0.000001 keeps the scale divisions below finite when every value is
                ' zero or negative.
                Dim max As Double = Math.Max(vrijednosti.Max(), 0.000001)
                Dim w As Integer = bmp.Width, h As Integer = bmp.Height
                Select Case Vrsta
                    Case "PIE"
                        ' Only positive values make up the total; a zero or negative item gets no
                        ' slice but still gets a legend square and text.
                        Dim ukupno As Double = vrijednosti.Where(Function(x) x > 0).Sum()
                        ' The pie sits in the left half, e.g. 400x200 gives Min(200, 200) - 20 =
                        ' 180 px, with the legend starting at x = 210.
                        Dim d As Integer = Math.Min(w \ 2, h) - 20
                        Dim kut As Single = -90
                        For i As Integer = 0 To vrijednosti.Count - 1
                            ' Slices are proportional to 360 degrees, e.g. values 30 and 10 give
                            ' 270 and 90, drawn clockwise from -90 (the top).
                            Dim dio As Single = If(ukupno > 0 AndAlso vrijednosti(i) > 0, CSng(360 * vrijednosti(i) / ukupno), 0)
                            Using b As New SolidBrush(Boje(i Mod Boje.Length))
                                If dio > 0 Then g.FillPie(b, 10, 10, d, d, kut, dio)
                                g.FillRectangle(b, d + 30, 10 + i * 14, 10, 10)
                            End Using
                            g.DrawString(oznake(i) & "  " & Oblikuj(vrijednosti(i), DataValueFormat), font, Brushes.Black, d + 44, 8 + i * 14)
                            kut += dio
                        Next
                    Case "BAR"
                        ' Each item gets an equal band, e.g. h = 220 and four values give 50 px
                        ' bands with 40 px bars.
                        Dim visina As Single = CSng((h - 20) / vrijednosti.Count)
                        For i As Integer = 0 To vrijednosti.Count - 1
                            ' The largest value fills 55% of the width, starting at 30% where the
                            ' label area ends; negatives are clamped to 0 and drawn 1 px wide.
                            Dim duljina As Single = CSng(Math.Max(vrijednosti(i), 0) / max * (w * 0.55))
                            g.FillRectangle(New SolidBrush(Boje(i Mod Boje.Length)), CSng(w * 0.3), 10 + i * visina, Math.Max(duljina, 1), visina * 0.8F)
                            g.DrawString(oznake(i), font, Brushes.Black, New RectangleF(2, 10 + i * visina, w * 0.3F - 4, visina))
                            g.DrawString(Oblikuj(vrijednosti(i), DataValueFormat), font, Brushes.Black, w * 0.3F + duljina + 4, 10 + i * visina)
                        Next
                    Case Else ' COLUMN, LINE
                        ' Each item gets an equal slot of (w - 20) / n; the baseline sits 24 px
                        ' above the bottom to leave room for labels.
                        Dim sirina As Single = CSng((w - 20) / vrijednosti.Count)
                        Dim dno As Single = h - 24
                        Dim prethodna As PointF = PointF.Empty
                        g.DrawLine(Pens.Gray, 10, dno, w - 10, dno)
                        For i As Integer = 0 To vrijednosti.Count - 1
                            ' Heights scale so the largest value reaches 20 px below the top of
                            ' the image.
                            Dim vis As Single = CSng(Math.Max(vrijednosti(i), 0) / max * (dno - 20))
                            Dim x As Single = 10 + i * sirina
                            If Vrsta = "COLUMN" Then
                                g.FillRectangle(Brushes.SteelBlue, x + sirina * 0.1F, dno - vis, sirina * 0.8F, vis)
                            Else
                                Dim t As New PointF(x + sirina / 2, dno - vis)
                                ' Only consecutive points are joined; the first point is just
                                ' stored as the start of the line.
                                If i > 0 Then g.DrawLine(New Pen(Color.SteelBlue, 2), prethodna, t)
                                prethodna = t
                            End If
                            g.DrawString(oznake(i), font, Brushes.Black, New RectangleF(x, dno + 2, sirina, 20))
                        Next
                        ' The maximum value is printed top left as the only scale reference.
                        g.DrawString(Oblikuj(max, DataValueFormat), font, Brushes.Black, 10, 2)
                End Select
            End Using
        Catch ex As Exception
            ' Drawing errors are only logged, and the bitmap is still returned, possibly blank or
            ' partly drawn.
            mod_log_ErrorFileWrite("7700001" & vbNewLine & ex.ToString)
        End Try
        Return bmp
    End Function

End Class
