' Groups an article row, a quantity and a calculated barcode string.
Imports System.Data
Public Class cls_rest_BARCODE_RESULT
    Public Article_Row As DataRow
    Public Kolicina As Double
    Public CalculatedBarCode As String
End Class
