Imports System.IO
Imports System.Security
Imports System.Text

''' <summary>
''' Izvoz mreze (UltraGrid) u Excel datoteku: Excel 2003 XML radna knjiga (SpreadsheetML), koju Excel i
''' LibreOffice otvaraju i pod nastavkom .xls. Prvi red je naslov, zatim naslovi vidljivih stupaca i redovi mreze
''' redom kojim ih mreza prikazuje.
''' </summary>
Public Class cls_rest_EXCEL_EXPORT

    Public Sub mod_excel_SAVE(ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal FullFileName As String, ByVal SheetName As String, ByVal Title As String)
        Dim stupci As New List(Of Object)
        For Each col As Object In Grid.DisplayLayout.Bands(0).Columns
            If Not col.Hidden Then stupci.Add(col)
        Next

        Dim sb As New StringBuilder
        sb.AppendLine("<?xml version=""1.0"" encoding=""utf-8""?><?mso-application progid=""Excel.Sheet""?>")
        sb.AppendLine("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
        sb.AppendLine("<Worksheet ss:Name=""" & SecurityElement.Escape(If(SheetName, "Sheet1")) & """><Table>")
        sb.AppendLine("<Row><Cell><Data ss:Type=""String"">" & SecurityElement.Escape(If(Title, "")) & "</Data></Cell></Row>")
        sb.Append("<Row>")
        For Each col As Object In stupci
            Dim naslov As String = CStr(col.Header.Caption)
            sb.Append(Celija(If(naslov = "", CStr(col.Key), naslov)))
        Next
        sb.AppendLine("</Row>")
        For Each red As Object In Grid.Rows
            sb.Append("<Row>")
            For Each col As Object In stupci
                sb.Append(Celija(red.Cells(CStr(col.Key)).Value))
            Next
            sb.AppendLine("</Row>")
        Next
        sb.AppendLine("</Table></Worksheet></Workbook>")
        File.WriteAllText(FullFileName, sb.ToString(), New UTF8Encoding(False))
    End Sub

    ''' <summary>Brojevi idu kao Number (invarijantni zapis), datumi kao tekst dd.MM.yyyy (s vremenom dd.MM.yyyy HH:mm:ss), ostalo kao tekst.</summary>
    Private Function Celija(ByVal v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return "<Cell/>"
        If TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is Integer OrElse TypeOf v Is Single OrElse TypeOf v Is Long OrElse TypeOf v Is Short Then
            Return "<Cell><Data ss:Type=""Number"">" & Convert.ToString(v, Globalization.CultureInfo.InvariantCulture) & "</Data></Cell>"
        End If
        Dim tekst As String = If(TypeOf v Is Date, CDate(v).ToString(If(CDate(v).TimeOfDay = TimeSpan.Zero, "dd.MM.yyyy", "dd.MM.yyyy HH:mm:ss")), CStr(v))
        Return "<Cell><Data ss:Type=""String"">" & SecurityElement.Escape(tekst) & "</Data></Cell>"
    End Function

End Class
