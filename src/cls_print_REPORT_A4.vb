Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports System.Text
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

''' <summary>
''' Renders a LocalReport to in-memory PNG page images and prints them. The page streams are closed
''' at the end of each PrintReport call.
''' </summary>
Public Class cls_print_REPORT_A4
  Implements IDisposable
  Private m_currentPageIndex As Integer
  Private m_streams As IList(Of Stream)
  Private m_Report As LocalReport
  Private m_PrinterName As String
  Private m_NumOfCoppy As Integer

  Sub New()
  End Sub

  Public Sub PrintReport(ByVal report As LocalReport, ByVal iNumOfCoppy As Integer, ByVal iPrinterName As String)
    m_Report = report
    m_NumOfCoppy = iNumOfCoppy
    m_PrinterName = iPrinterName
    ' Export the provided report to a list of images (one for each page)
    Export(report)
    m_currentPageIndex = 0


    If m_streams Is Nothing = True Or m_streams.Count = 0 Then Exit Sub

    Dim printDoc As New PrintDocument()
    ' Only a printer the system knows is named: Mono's printing throws for an unknown name.
    If PrinterSettings.InstalledPrinters.Cast(Of String)().Contains(m_PrinterName) Then printDoc.PrinterSettings.PrinterName = m_PrinterName
    ' CShort throws for counts above 32767.
    printDoc.PrinterSettings.Copies = CShort(m_NumOfCoppy)
    ' An unknown or empty printer name falls back to the system default printer.
    If printDoc.PrinterSettings.IsValid = False Then
      printDoc.PrinterSettings.PrinterName = DefaultPrinterName()
    End If

    AddHandler printDoc.PrintPage, AddressOf PrintPage

    ' Print raises PrintPage once per page, which reads m_currentPageIndex, so it must be 0 before
    ' this call.
    printDoc.Print()

    For Each stream As Stream In m_streams
      stream.Close()
    Next
    Dispose()


  End Sub

  ''' <summary>
  ''' Render callback. Pages get MemoryStreams in order, so the list index equals the page index.
  ''' </summary>
  Private Function CreateStream(ByVal name As String, ByVal fileNameExtension As String, ByVal encoding As Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As Stream

    Dim cnt As Integer = 0
    Dim fileUsed As Boolean = FileInUse("..\..\" & name & "." & fileNameExtension)
    While fileUsed And cnt < 5
      System.Threading.Thread.Sleep(1000)
      fileUsed = FileInUse("..\..\" & name & "." & fileNameExtension)
      cnt = cnt + 1
    End While

    Dim stream As Stream = New MemoryStream()
    m_streams.Add(stream)
    Return stream

  End Function


  ''' <summary>
  ''' Returns True only when the file exists and an exclusive open fails; otherwise it returns the
  ''' default False.
  ''' </summary>
  Private Function FileInUse(ByVal sFile As String) As Boolean

    If IO.File.Exists(sFile) Then  'if file exists, check it's availability
      Try
        Dim f As Short = FreeFile()
        FileOpen(f, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
        FileClose(f)
      Catch
        Return True
      End Try
    End If

  End Function

  Private Sub Export(ByVal report As LocalReport)


    ' PNG output gives one image per page on an 8.5 by 11 inch page with these margins.
    Dim deviceInfo As String = "<DeviceInfo>" & _
                               "  <OutputFormat>PNG</OutputFormat>" & _
                               "  <PageWidth>8.5in</PageWidth>" & _
                               "  <PageHeight>11in</PageHeight>" & _
                               "  <MarginTop>0.1in</MarginTop>" & _
                               "  <MarginLeft>0.5in</MarginLeft>" & _
                               "  <MarginRight>0.0in</MarginRight>" & _
                               "  <MarginBottom>0.2in</MarginBottom>" & _
                               "</DeviceInfo>"
    Dim warnings() As Warning = Nothing
    m_streams = New List(Of Stream)()
    report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)
    For Each stream As Stream In m_streams
      ' Rewound so each page image reads from the start.
      stream.Position = 0
    Next
  End Sub

  Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
    Dim pageImage As Image = Image.FromStream(m_streams(m_currentPageIndex))
    ' The image is stretched to the full page bounds, not the printable margins.
    ev.Graphics.DrawImage(pageImage, ev.PageBounds)
    pageImage.Dispose()
    m_currentPageIndex += 1
    ev.HasMorePages = (m_currentPageIndex < m_streams.Count)
  End Sub

  Private Function DefaultPrinterName() As String
    Dim oPS As New System.Drawing.Printing.PrinterSettings

    Try
      DefaultPrinterName = oPS.PrinterName
    Catch ex As System.Exception
      DefaultPrinterName = ""
    Finally
      oPS = Nothing
    End Try
  End Function
  ''' <summary>
  ''' Closes all page streams and clears the list, so a second call does nothing.
  ''' </summary>
  Private Overloads Sub Dispose() Implements IDisposable.Dispose
    If Not (m_streams Is Nothing) Then
      For Each stream As Stream In m_streams
        stream.Close()
      Next
      m_streams = Nothing
    End If
  End Sub

End Class
