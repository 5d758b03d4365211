' Tests of the ReportViewer stand-in (stubs/ReportViewer) with the program's own article list definition
' (src/Rep_osn_Artikli_list.rdlc, embedded in this test assembly under the program's resource name).
Imports System.Data
Imports System.Text
Imports System.Threading.Tasks
Imports Microsoft.Reporting.WinForms

Public Class ReportViewerStandInTests

    Private Shared Function ArticleReport(ByVal rows As Integer) As LocalReport
        Dim dt As New DataTable
        dt.Columns.Add("ar_sifra", GetType(Integer))
        dt.Columns.Add("ar_naziv")
        For i As Integer = 1 To rows
            dt.Rows.Add(100 + i, "Artikl " & i)
        Next
        Dim rep As New LocalReport
        rep.ReportEmbeddedResource = "BluePOSM.Rep_osn_Artikli_list.rdlc"
        Dim ds As New ReportDataSource
        ds.Name = "ds_osn_Artikli_list_dt_osn_Artikli_list"
        ds.Value = New DataView(dt)
        rep.DataSources.Add(ds)
        Return rep
    End Function

    <Fact>
    Public Sub Renders_parameters_and_one_line_per_row()
        Dim rep As LocalReport = ArticleReport(70)
        rep.SetParameters(New ReportParameter() {New ReportParameter("MAIN_LABEL", "LISTA ARTIKALA", True)})
        Dim text As String = Encoding.UTF8.GetString(rep.Render("EXCEL"))
        Assert.Contains("LISTA ARTIKALA", text)
        Assert.Contains(">170<", text)
        Assert.Contains("Artikl 70", text)
        Dim pdf As Byte() = rep.Render("PDF")
        Assert.Equal("%PDF", Encoding.ASCII.GetString(pdf, 0, 4))
    End Sub

    <Fact>
    Public Sub Unknown_parameter_is_refused()
        Assert.Throws(Of ArgumentException)(Sub() ArticleReport(1).SetParameters(New ReportParameter() {New ReportParameter("NO_SUCH", "x", True)}))
    End Sub

    <Fact>
    Public Sub Missing_definition_or_data_source_fails_rendering()
        Dim missing As New LocalReport
        missing.ReportEmbeddedResource = "BluePOSM.Rep_none.rdlc"
        Assert.Throws(Of LocalProcessingException)(Function() missing.Render("PDF"))
        Dim noData As LocalReport = ArticleReport(1)
        noData.DataSources.Clear()
        Dim ex = Assert.Throws(Of LocalProcessingException)(Function() noData.Render("PDF"))
        Assert.Contains("ds_osn_Artikli_list_dt_osn_Artikli_list", ex.InnerException.Message)
    End Sub

    ' The program renders reports on its background workers (A4 receipts, PDF files) while its window thread renders
    ' others: pages as images and PDFs drawn from several threads at once all come out whole, in a time limit. Under
    ' Mono the renderer's shared GDI+ text objects drawn from two threads at once corrupted Pango's lists and then
    ' crashed or hung the process.
    <Fact>
    Public Sub Reports_rendered_on_several_threads_at_once_all_come_out()
        ' one thread writes PDFs, three draw page images
        Dim work As Task(Of Integer)() = Enumerable.Range(0, 4).Select(Function(t) Task.Run(
            Function()
                Dim done As Integer = 0
                For i As Integer = 1 To 60
                    Dim rep As LocalReport = ArticleReport(i)
                    rep.SetParameters(New ReportParameter() {New ReportParameter("MAIN_LABEL", "LISTA " & t, True)})
                    If t = 0 Then
                        If Encoding.ASCII.GetString(rep.Render("PDF"), 0, 4) = "%PDF" Then done += 1
                    Else
                        Dim pages As New List(Of IO.MemoryStream)
                        rep.Render("Image", "<DeviceInfo><OutputFormat>PNG</OutputFormat><DpiX>96</DpiX></DeviceInfo>",
                                   Function(n, ext, enc, mime, seek)
                                       pages.Add(New IO.MemoryStream())
                                       Return pages.Last()
                                   End Function, Nothing)
                        If pages.Count > 0 AndAlso pages.All(Function(m) m.Length > 0) Then done += 1
                    End If
                Next
                Return done
            End Function)).ToArray()
        Assert.True(Task.WaitAll(work, TimeSpan.FromSeconds(120)), "the renders did not finish in 2 minutes")
        Assert.Equal({60, 60, 60, 60}, work.Select(Function(x) x.Result).ToArray())
    End Sub

End Class
