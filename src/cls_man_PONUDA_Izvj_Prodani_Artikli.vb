' Sums tax, quantity and total over the rows of a caller-supplied DataView and keeps the results
' in three public fields.
Imports System.Data

Public Class cls_man_PONUDA_Izvj_Prodani_Artikli
    'SUPPORT OBJECTS
    Public QueryObj As cls_preg_Racuni_POSEBNA_Query

    'IN OBJECTS
    Public Result_DView As DataView
    Public Result_DTable As DataTable

    Public Total_Kolicine As Double
    Public Total_PDV As Double
    Public Total_Ukupno As Double

    Sub New()

    End Sub

    ''' <summary>
    ''' Sums only the rows the view exposes, so a RowFilter narrows the totals. If Result_DView is
    ''' Nothing, the failure at Count happens before the reset, so the old totals stay and the error
    ''' is logged.
    ''' </summary>
    Sub Recalculate_Total_Values()
        Try

            Dim ViewRowsCount As Integer = Result_DView.Count
            Dim RowIndex As Integer

            Total_PDV = 0
            Total_Kolicine = 0
            Total_Ukupno = 0

            For RowIndex = 0 To ViewRowsCount - 1
                Total_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Result_DView(RowIndex).Item("PDV"))
                Total_Kolicine += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Result_DView(RowIndex).Item("Kolicina"))
                Total_Ukupno += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Result_DView(RowIndex).Item("Total"))
            Next


        Catch ex As Exception
            mod_log_ErrorFileWrite("30064423" + vbNewLine + ex.ToString)
        End Try
    End Sub
End Class
