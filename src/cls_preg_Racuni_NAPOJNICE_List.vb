''' <summary>
''' Keeps a date range, employee, sort choice and a receipt table with a view over it, and sums each
''' row's receipt and tip amounts into two totals that change only when Recalculate_TOTAL runs.
''' </summary>
Public Class cls_preg_Racuni_NAPOJNICE_List

    Public Selected_Day_START As DateTime
    Public Selected_Day_END As DateTime

    Public ListaRacuna_DTable As DataTable
    Public ListaRacuna_DView As DataView


    Public TOT_Total_RACUNI As Double = 0
    Public TOT_Total_NAPOJNICE As Double = 0

    Public SortBy_Index As Integer = 0
    Public SortBy_Description As String

    Public Djelatnik_ID As Integer = -1
    Public Djelatnik_Name As String = ""


    Public Sub Recalculate_TOTAL()

        ' Reset first so that calling this again does not add onto the previous totals.
        TOT_Total_RACUNI = 0
        TOT_Total_NAPOJNICE = 0

        Dim drCurr As DataRow

        ' Loops over the table rather than the view, so any filter on the view leaves the totals
        ' unchanged.
        For Each drCurr In ListaRacuna_DTable.Rows
            TOT_Total_RACUNI += mod_convert_data_DB_To_APP_Get_DOUBLE(drCurr("rz_iznos"))
            TOT_Total_NAPOJNICE += mod_convert_data_DB_To_APP_Get_DOUBLE(drCurr("rz_fis_nap_iznos"))
        Next

    End Sub

End Class
