' Stands in for Microsoft ReportViewer (Microsoft.Reporting.WinForms.ReportViewer): a plain viewer control that shows
' the pages of its LocalReport as images one under another, and prints them through PrintDocument.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _pages As New List(Of Bitmap)
        Private ReadOnly _panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .BackColor = Color.DarkGray}
        Private _printIndex As Integer

        Public ReadOnly Property LocalReport As New LocalReport

        Public Sub New()
            Controls.Add(_panel)
        End Sub

        ''' <summary>Renders the report again and shows its pages (96 dpi on screen).</summary>
        Public Sub RefreshReport()
            For Each c As Control In _panel.Controls
                c.Dispose()
            Next
            _panel.Controls.Clear()
            _pages.Clear()
            Dim pageDpi As Integer = 96
            Dim warnings As Warning() = Nothing
            Dim streams As New List(Of IO.MemoryStream)
            LocalReport.Render("Image", "<DeviceInfo><OutputFormat>PNG</OutputFormat><DpiX>" & pageDpi & "</DpiX></DeviceInfo>",
                               Function(n, ext, enc, mime, seek)
                                   Dim ms As New IO.MemoryStream()
                                   streams.Add(ms)
                                   Return ms
                               End Function, warnings)
            For Each ms As IO.MemoryStream In streams
                ms.Position = 0
                Dim bmp As New Bitmap(ms)
                _pages.Add(bmp)
                _panel.Controls.Add(New PictureBox With {.Image = bmp, .SizeMode = PictureBoxSizeMode.AutoSize, .Margin = New Padding(10)})
            Next
        End Sub

        ''' <summary>
        ''' Shows the print dialog and prints the report's pages on the chosen printer, their text drawn as text
        ''' (in points, from the page's top left corner), so that a PDF printer keeps it.
        ''' </summary>
        Public Function PrintDialog() As DialogResult
            Using dlg As New System.Windows.Forms.PrintDialog(), doc As New PrintDocument()
                dlg.Document = doc
                dlg.UseEXDialog = True
                Dim res As DialogResult = dlg.ShowDialog(Me)
                Dim pages As List(Of RenderedPage) = If(res = DialogResult.OK, LocalReport.RenderPages(), Nothing)
                If pages IsNot Nothing AndAlso pages.Count > 0 Then
                    doc.DocumentName = LocalReport.DisplayName
                    _printIndex = 0
                    AddHandler doc.PrintPage, Sub(s, e)
                                                  e.Graphics.PageUnit = GraphicsUnit.Point
                                                  ReportImage.DrawPage(e.Graphics, pages(_printIndex))
                                                  _printIndex += 1
                                                  e.HasMorePages = _printIndex < pages.Count
                                              End Sub
                    doc.Print()
                End If
                Return res
            End Using
        End Function
    End Class

End Namespace
