Imports System.IO
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Sprema pripremljeni LocalReport kao PDF datoteku. Greska iscrtavanja ide pozivatelju (on je pokazuje ili
''' dodaje naziv izvjestaja), a mapa datoteke se stvara ako je nema.
''' </summary>
Public Class cls_rest_REPORT_TO_PDF

    Public Sub PrintReport(ByVal report As LocalReport, ByVal FullFileName As String)
        Dim pdf As Byte() = report.Render("PDF")
        Dim folder As String = Path.GetDirectoryName(FullFileName)
        If folder <> "" AndAlso Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
        File.WriteAllBytes(FullFileName, pdf)
    End Sub

End Class
