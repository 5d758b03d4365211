''' <summary>
''' Holds an invoice listing for a date range with its view, sort choice and two totals, the invoice
''' sum and the tip sum.
''' </summary>
Public Class cls_preg_Racuni_PERIOD

    Public Selected_Day_START As Date
    Public Selected_Day_END As Date
    Public ListaRacuna_DTable As DataTable 'Imat ce "dt_racun_get_ALL_BY_DATE"
    Public ListaRacuna_DView As DataView 'Imat ce "dt_racun_get_ALL_BY_DATE"
    Public TOT_Total_RACUNI As Double
    Public TOT_Total_NAPOJNICE As Double
    Public SortBy_Index As Integer
    Public SortBy_Description As String

    Public Sub New()
        TOT_Total_RACUNI = 0.0
        TOT_Total_NAPOJNICE = 0.0
    End Sub

    ''' <summary>
    ''' Zeroes both totals first so repeated calls don't add on. Rows 10.00/1.00 and 20.00/0.00 give
    ''' 30.00 and 1.00.
    ''' </summary>
    Public Sub Recalculate_TOTALS()
        TOT_Total_RACUNI = 0.0
        TOT_Total_NAPOJNICE = 0.0

        Dim tmp_DataRow As DataRow
        ' Sums every table row rather than the DataView, so view filtering doesn't change the
        ' totals.
        For Each tmp_DataRow In ListaRacuna_DTable.Rows

            TOT_Total_RACUNI += mod_convert_data_DB_To_APP_Get_DOUBLE(tmp_DataRow("rz_iznos"))
            TOT_Total_NAPOJNICE += mod_convert_data_DB_To_APP_Get_DOUBLE(tmp_DataRow("rz_fis_nap_iznos"))

        Next
    End Sub

End Class
