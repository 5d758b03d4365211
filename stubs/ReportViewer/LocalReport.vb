' Stands in for Microsoft ReportViewer (Microsoft.Reporting.WinForms): LocalReport and the types the program
' hands to it. A plain renderer: it reads the embedded report definition (.rdlc), binds the data sources and
' parameters by name, and lays out the definition's text boxes and tables one line per data row (ReportEngine.vb).
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Text

Namespace Microsoft.Reporting.WinForms

    Public Delegate Function CreateStreamCallback(ByVal name As String, ByVal extension As String, ByVal encoding As Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As Stream

    Public Class Warning
        Public ReadOnly Property Message As String
        Friend Sub New(ByVal msg As String)
            Message = msg
        End Sub
    End Class

    Public Class LocalProcessingException
        Inherits Exception
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public ReadOnly Property Values As New List(Of String)
        Public Property Visible As Boolean = True

        Public Sub New(ByVal name As String, ByVal value As String, ByVal visible As Boolean)
            Me.Name = name
            Values.Add(value)
            Me.Visible = visible
        End Sub

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.New(name, value, True)
        End Sub
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        ''' <summary>DataTable, DataView or any IEnumerable of objects.</summary>
        Public Property Value As Object
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Private _resource As String
        Private _resourceAssembly As Assembly
        Private _definition As ReportDefinition
        Private ReadOnly _paramValues As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Property DisplayName As String = ""
        ''' <summary>
        ''' Only stored, and nothing in this stub reads it; the real LocalReport refuses external
        ''' images in a report unless this is true.
        ''' </summary>
        Public Property EnableExternalImages As Boolean
        Public ReadOnly Property DataSources As New ReportDataSourceCollection

        ''' <summary>Name of the definition embedded in the assembly that sets this property.</summary>
        Public Property ReportEmbeddedResource As String
            Get
                Return _resource
            End Get
            <MethodImpl(MethodImplOptions.NoInlining)>
            Set(ByVal value As String)
                _resource = value
                _resourceAssembly = Assembly.GetCallingAssembly()
                _definition = Nothing
                _paramValues.Clear()
            End Set
        End Property

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            Dim def As ReportDefinition = GetDefinition()
            For Each p As ReportParameter In parameters
                If Not def.Parameters.ContainsKey(p.Name) Then
                    Throw New ArgumentException("An attempt was made to set a report parameter '" & p.Name & "' that is not defined in this report.")
                End If
                ' Only the first value is kept, so a multi-value parameter loses the rest here;
                ' the real LocalReport passes all of a parameter's values to the report.
                _paramValues(p.Name) = If(p.Values.Count > 0, p.Values(0), Nothing)
            Next
        End Sub

        ''' <summary>Renders "Image" (deviceInfo OutputFormat PNG, TIFF, BMP, JPEG; one stream per page; EMF is refused), "PDF" or "EXCEL".</summary>
        Public Sub Render(ByVal format As String, ByVal deviceInfo As String, ByVal createStream As CreateStreamCallback, ByRef warnings As Warning())
            Dim pages As List(Of RenderedPage) = Paginate(deviceInfo)
            ' Always an empty array in this stub; the real LocalReport returns the warnings its
            ' processing and rendering gave.
            warnings = New Warning() {}
            If String.Equals(format, "Image", StringComparison.OrdinalIgnoreCase) Then
                Dim fmt As String = ReportEngine.DeviceInfoValue(deviceInfo, "OutputFormat", "TIFF").ToUpperInvariant()
                For i As Integer = 0 To pages.Count - 1
                    Dim st As Stream = createStream(DisplayName & "_" & (i + 1).ToString(), fmt.ToLowerInvariant(), Nothing, "image/" & fmt.ToLowerInvariant(), False)
                    ReportImage.WritePage(pages(i), ReportEngine.Dpi(deviceInfo), fmt, st)
                Next
            Else
                Dim ext As String = If(format.ToUpperInvariant() = "PDF", "pdf", "xls")
                Dim st As Stream = createStream(DisplayName, ext, Nothing, "application/" & ext, False)
                WriteDocument(format, pages, st)
            End If
        End Sub

        ''' <summary>Renders the whole report as one document: "PDF" or "EXCEL".</summary>
        Public Function Render(ByVal format As String) As Byte()
            Dim ms As New MemoryStream()
            WriteDocument(format, Paginate(Nothing), ms)
            Return ms.ToArray()
        End Function

        ''' <summary>The laid-out pages, for the viewer's printing.</summary>
        Friend Function RenderPages() As List(Of RenderedPage)
            Return Paginate(Nothing)
        End Function

        Private Sub WriteDocument(ByVal format As String, ByVal pages As List(Of RenderedPage), ByVal st As Stream)
            ' Only PDF and EXCEL are written and any other name throws, Word and EXCELOPENXML
            ' among them, so Render(format) also refuses Image; the real LocalReport renders all
            ' of these.
            Select Case format.ToUpperInvariant()
                Case "PDF"
                    ReportPdf.Write(pages, DisplayName, st)
                Case "EXCEL"
                    ReportExcel.Write(pages, DisplayName, st)
                Case Else
                    Throw New LocalProcessingException("An error occurred during rendering of the report.", New NotSupportedException("Rendering extension '" & format & "' is not available."))
            End Select
        End Sub

        Private Function Paginate(ByVal deviceInfo As String) As List(Of RenderedPage)
            Try
                Return ReportEngine.Layout(GetDefinition(), _paramValues, DataSources, deviceInfo)
            Catch ex As LocalProcessingException
                Throw
            Catch ex As Exception
                Throw New LocalProcessingException("An error occurred during local report processing.", ex)
            End Try
        End Function

        Private Function GetDefinition() As ReportDefinition
            If _definition IsNot Nothing Then Return _definition
            Dim st As Stream = Nothing
            If _resource <> "" Then
                For Each asm As Assembly In New Assembly() {_resourceAssembly, Assembly.GetEntryAssembly()}
                    If asm IsNot Nothing Then st = asm.GetManifestResourceStream(_resource)
                    If st IsNot Nothing Then Exit For
                Next
            End If
            If st Is Nothing Then
                Throw New LocalProcessingException("An error occurred during local report processing.",
                    New ApplicationException("The report definition for report '" & _resource & "' has not been specified"))
            End If
            Using st
                _definition = ReportDefinition.Load(st)
            End Using
            Return _definition
        End Function
    End Class

End Namespace
