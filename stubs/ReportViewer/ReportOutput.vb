' Stands in for Microsoft ReportViewer (Microsoft.Reporting.WinForms): the output of the plain renderer — page
' images through System.Drawing (PNG, TIFF, BMP, JPEG; Mono's System.Drawing cannot write EMF), PDF through PDFsharp
' (fonts from the DejaVu family of the system, /usr/share/fonts), and an Excel 2003 XML workbook of the page text
' (pictures are drawn on pages and in PDF, left out of the workbook).
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Security
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace Microsoft.Reporting.WinForms

    Friend Module ReportImage
        Public Function PageBitmap(ByVal page As RenderedPage, ByVal dpi As Integer) As Bitmap
            Dim bmp As New Bitmap(CInt(page.Width * dpi / 72), CInt(page.Height * dpi / 72))
            bmp.SetResolution(dpi, dpi)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.ScaleTransform(dpi / 72.0F, dpi / 72.0F)
                g.TextRenderingHint = Text.TextRenderingHint.AntiAliasGridFit
                DrawPage(g, page)
            End Using
            Return bmp
        End Function

        ''' <summary>Draws the page's text boxes on g, whose unit is the point (a bitmap's or a printer's page).</summary>
        Public Sub DrawPage(ByVal g As Graphics, ByVal page As RenderedPage)
            SyncLock ReportEngine.GdiLock
                For Each d As DrawText In page.Items
                    If d.Image IsNot Nothing Then
                        Using img As Image = Image.FromStream(New MemoryStream(d.Image))
                            g.DrawImage(img, d.X, d.Y, d.W, d.H)
                        End Using
                        Continue For
                    End If
                    If d.Border Then g.DrawRectangle(Pens.Gray, d.X, d.Y, d.W, d.H)
                    g.SetClip(New RectangleF(d.X, d.Y, d.W, d.H))
                    Dim font As Font = ReportEngine.GetFont(d.Size, d.Bold)
                    For i As Integer = 0 To d.Lines.Count - 1
                        ' aligned text is measured on the page's own graphics (its width there differs from the layout's measure)
                        Dim free As Single = d.W - 4 - g.MeasureString(d.Lines(i), font, PointF.Empty, StringFormat.GenericTypographic).Width
                        g.DrawString(d.Lines(i), font, Brushes.Black, d.X + 2 + If(d.Align = 0, 0, If(d.Align = 1, free / 2, free)), d.Y + 2 + i * ReportEngine.LineHeight(d.Size), StringFormat.GenericTypographic)
                    Next
                    g.ResetClip()
                Next
            End SyncLock
        End Sub

        Public Sub WritePage(ByVal page As RenderedPage, ByVal dpi As Integer, ByVal fmt As String, ByVal st As Stream)
            Dim f As ImageFormat
            Select Case fmt
                Case "PNG" : f = ImageFormat.Png
                Case "TIFF" : f = ImageFormat.Tiff
                Case "BMP" : f = ImageFormat.Bmp
                Case "JPEG" : f = ImageFormat.Jpeg
                Case Else
                    Throw New LocalProcessingException("An error occurred during rendering of the report.", New NotSupportedException("OutputFormat " & fmt & " is not supported here; use PNG or TIFF."))
            End Select
            Using bmp As Bitmap = PageBitmap(page, dpi)
                bmp.Save(st, f)
            End Using
        End Sub
    End Module

    ''' <summary>PDFsharp asks for font files by family; this answers with the system's DejaVu fonts.</summary>
    Friend Class DejaVuFontResolver
        Implements IFontResolver
        Public Shared FontFolder As String = "/usr/share/fonts/truetype/dejavu"

        Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(isBold, "DejaVuSans-Bold", "DejaVuSans"))
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Dim path As String = System.IO.Path.Combine(FontFolder, faceName & ".ttf")
            If Not File.Exists(path) Then path = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), If(faceName.EndsWith("Bold"), "arialbd.ttf", "arial.ttf"))
            Return File.ReadAllBytes(path)
        End Function
    End Class

    ''' <summary>
    ''' PDFsharp keeps its font resolver and font caches process-wide: the resolver is set once, and documents are drawn
    ''' one at a time under this module's lock (their lines are measured through System.Drawing under ReportEngine.GdiLock).
    ''' </summary>
    Friend Module ReportPdf
        Private ReadOnly PdfLock As New Object
        Private _fontsSet As Boolean

        Public Sub Write(ByVal pages As List(Of RenderedPage), ByVal title As String, ByVal st As Stream)
            SyncLock PdfLock
                If Not _fontsSet Then
                    If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New DejaVuFontResolver()
                    _fontsSet = True
                End If
                WriteDocument(pages, title, st)
            End SyncLock
        End Sub

        Private Sub WriteDocument(ByVal pages As List(Of RenderedPage), ByVal title As String, ByVal st As Stream)
            Using doc As New PdfDocument()
                doc.Info.Title = If(title, "")
                For Each p As RenderedPage In pages
                    Dim pg As PdfPage = doc.AddPage()
                    pg.Width = XUnit.FromPoint(p.Width)
                    pg.Height = XUnit.FromPoint(p.Height)
                    Using g As XGraphics = XGraphics.FromPdfPage(pg)
                        For Each d As DrawText In p.Items
                            If d.Image IsNot Nothing Then
                                Using img As XImage = XImage.FromStream(New MemoryStream(d.Image))
                                    g.DrawImage(img, d.X, d.Y, d.W, d.H)
                                End Using
                                Continue For
                            End If
                            If d.Border Then g.DrawRectangle(XPens.Gray, d.X, d.Y, d.W, d.H)
                            Dim font As New XFont(ReportEngine.FontName, d.Size, If(d.Bold, XFontStyleEx.Bold, XFontStyleEx.Regular))
                            g.Save()
                            g.IntersectClip(New XRect(d.X, d.Y, d.W, d.H))
                            For i As Integer = 0 To d.Lines.Count - 1
                                ' aligned text is measured with the PDF's own font (its width there differs from the layout's measure)
                                Dim free As Single = CSng(d.W - 4 - g.MeasureString(d.Lines(i), font).Width)
                                g.DrawString(d.Lines(i), font, XBrushes.Black, d.X + 2 + If(d.Align = 0, 0, If(d.Align = 1, free / 2, free)), d.Y + 2 + i * ReportEngine.LineHeight(d.Size) + d.Size, XStringFormats.Default)
                            Next
                            g.Restore()
                        Next
                    End Using
                Next
                doc.Save(st, False)
            End Using
        End Sub
    End Module

    ''' <summary>Excel 2003 XML (SpreadsheetML): one row per line of page items that share a top, one cell per item.</summary>
    Friend Module ReportExcel
        Public Sub Write(ByVal pages As List(Of RenderedPage), ByVal title As String, ByVal st As Stream)
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("<?xml version=""1.0"" encoding=""utf-8""?><?mso-application progid=""Excel.Sheet""?>")
            sb.AppendLine("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""><Worksheet ss:Name=""Report""><Table>")
            For Each p As RenderedPage In pages
                For Each line In p.Items.Where(Function(d) d.Image Is Nothing).GroupBy(Function(d) Math.Round(d.Y, 1)).OrderBy(Function(gr) gr.Key)
                    sb.Append("<Row>")
                    For Each d As DrawText In line.OrderBy(Function(x) x.X)
                        sb.Append("<Cell><Data ss:Type=""String"">").Append(SecurityElement.Escape(String.Join(" ", d.Lines))).Append("</Data></Cell>")
                    Next
                    sb.AppendLine("</Row>")
                Next
            Next
            sb.AppendLine("</Table></Worksheet></Workbook>")
            Dim bytes As Byte() = New System.Text.UTF8Encoding(False).GetBytes(sb.ToString())
            st.Write(bytes, 0, bytes.Length)
        End Sub
    End Module

End Namespace
