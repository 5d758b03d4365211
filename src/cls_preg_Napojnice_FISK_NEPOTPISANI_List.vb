''' <summary>
''' Copies into a second table only those rows of the full table whose rz_vrijeme lies within about
''' 47 hours of now, then sums rz_iznos and rz_fis_nap_iznos over that copy.
''' Create_DTable_FILTER_2_DANA must run before Recalculate_TOTALS, which reads the filtered table.
''' </summary>
Public Class cls_preg_Napojnice_FISK_NEPOTPISANI_List
    Public Selected_Day_START As Date
    Public Selected_Day_END As Date

    Public ListaRacuna_DTable_FULL As DataTable
    Public ListaRacuna_DView_FULL As DataView

    Public ListaRacuna_DTable_LAST_2_DANA As DataTable
    Public ListaRacuna_DView_LAST_2_DANA As DataView

    Public TOT_Total_RACUNI As Double = 0.0
    Public TOT_Total_NAPOJNICE As Double = 0.0

    Public SortBy_Index As Integer
    Public SortBy_Description As String

    Public Sub Recalculate_TOTALS()
        ' Reset first, so repeated calls recompute rather than accumulate.
        TOT_Total_RACUNI = 0.0
        TOT_Total_NAPOJNICE = 0.0

        For Each DRow As DataRow In ListaRacuna_DTable_LAST_2_DANA.Rows
            TOT_Total_RACUNI += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DRow("rz_iznos"))
            TOT_Total_NAPOJNICE += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DRow("rz_fis_nap_iznos"))
        Next

    End Sub

    Public Sub Create_DTable_FILTER_2_DANA()
        Dim dan_prodaje As Date
        Dim VrijemeProtokoloGettotal As TimeSpan
        Dim BrojDana As Integer

        ' Clone copies the columns only, giving an empty table with the same schema that ImportRow
        ' can fill.
        ListaRacuna_DTable_LAST_2_DANA = ListaRacuna_DTable_FULL.Clone

        For Each DRow As DataRow In ListaRacuna_DTable_FULL.Rows
            dan_prodaje = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DRow("rz_vrijeme"))
            VrijemeProtokoloGettotal = mod_PUBLIC_FUNCTIONS.mod_public_Get_TimeSpan(dan_prodaje, Now)
            ' CInt rounds the hours, so 47.4 hours becomes 47 and the row is kept, while 47.6
            ' becomes 48 and the row is dropped.
            BrojDana = CInt(VrijemeProtokoloGettotal.TotalHours)

            If Not BrojDana > 47 Then
                ListaRacuna_DTable_LAST_2_DANA.ImportRow(DRow)
            End If
        Next

        ListaRacuna_DView_LAST_2_DANA = ListaRacuna_DTable_LAST_2_DANA.DefaultView

    End Sub
End Class
