''' <summary>
''' Holds one goods-receipt header with its article rows and builds per-tax-rate recapitulations
''' from those rows. RekapitulacijaPoreza_RecalculateAll resets both recap tables and walks
''' ArtikliList_DView, passing each row to two accumulators. The NABAVA accumulator groups by
''' ps_ar_pdv_id_fk and sums the ps_tot_* amounts. The ZADUZENJE accumulator groups by
''' ps_calc_pdv_id_fk and sums the ps_zaduzenje_* amounts. Get_Marza_Total walks the same view to
''' sum a margin. ArtikliList_DView must be assigned before either public method runs, and only rows
''' visible through the view are counted.
''' </summary>
Public Class cls_sklad_PRIMKA_Item
    Public ID As Integer
    Public RedniBrojUSistemu As Integer

    Public Broj As String
    Public Status As Boolean

    ''' <summary>
    ''' Created with the object, so it is never Nothing right after construction.
    ''' </summary>
    Public Dobavljac As New cls_osn_DOBAVLJAC_Item

    Public Time As DateTime
    Public Time_Knjizenja As DateTime
    Public Time_Dospijece As DateTime

    Public Iznos_Netto As Double
    Public Iznos_PDV As Double
    Public Iznos_Total As Double

    Public Iznos_Count_Netto As Double
    Public Iznos_Count_PDV As Double
    Public Iznos_Count_Total As Double

    Public Iznos_Offset_Netto As Double
    Public Iznos_Offset_PDV As Double
    Public Iznos_Offset_Total As Double

    Public Iznos_Zaduzenje_Netto As Double
    Public Iznos_Zaduzenje_PDV As Double
    Public Iznos_Zaduzenje_Total As Double

    Public Iznos_Zaduzenje_PovNaknada As Double
    Public Iznos_MARZA As Double

    Public ZPC_ID As Integer = -1
    Public ZPC_Broj As Integer = 0
    Public ZPC_Nadnevak As DateTime

    Public Napomena As String

    Public StornoSign As String
    Public Storno_ID As Integer = -1
    Public Storno_pr_sys_broj As Integer
    Public Storno_pr_broj As String

    Public Proknjizeno As Boolean

    Public ArtikliList_DTable As DataTable
    Public ArtikliList_DView As DataView

    Public SortBy_Index As Integer
    Public SortBy_Description As String

    ''' <summary>
    ''' Both recap tables start empty with the six-column schema, so the accumulators can add rows
    ''' before any recalculation.
    ''' </summary>
    Public RekapPoreza_DTable_ZADUZENJE As DataTable = GetDataTable_Empty_Porezi()
    Public RekapPoreza_DTable_NABAVA As DataTable = GetDataTable_Empty_Porezi()
    ''' <summary>
    ''' Builds a new, empty table each call. The column order matters because the accumulators add
    ''' rows positionally: tax id, name, percentage, base, tax, total.
    ''' </summary>
    Private Function GetDataTable_Empty_Porezi() As DataTable
        Dim OutTable As New DataTable

        OutTable.Columns.Add("rs_gpdv_id_fk", Type.GetType("System.Int32"))
        OutTable.Columns.Add("gpdv_name", Type.GetType("System.String"))
        OutTable.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
        OutTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        OutTable.Columns.Add("PDV", Type.GetType("System.Double"))
        OutTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Return OutTable
    End Function

    Public Sub RekapitulacijaPoreza_RecalculateAll()
        ' A non-empty table is replaced by a new instance rather than cleared. Callers must
        ' re-read these fields after recalculating, because references taken earlier still point
        ' at the old tables.
        If RekapPoreza_DTable_NABAVA.Rows.Count <> 0 Then RekapPoreza_DTable_NABAVA = GetDataTable_Empty_Porezi()
        If RekapPoreza_DTable_ZADUZENJE.Rows.Count <> 0 Then RekapPoreza_DTable_ZADUZENJE = GetDataTable_Empty_Porezi()

        Dim a As Integer
        ' Each visible row feeds both recaps, so the view's filter decides what is included in
        ' both.
        For a = 0 To ArtikliList_DView.Count - 1 Step 1
            RekapPoreza_NABAVA_AddOrUpdate_Item(ArtikliList_DView.Item(a))
            RekapPoreza_ZADUZENJE_AddOrUpdate_Item(ArtikliList_DView.Item(a))
        Next
    End Sub
    Private Sub RekapPoreza_ZADUZENJE_AddOrUpdate_Item(ByVal inRow As DataRowView)
        ' Rows whose calculated tax id converts to -1 are left out of the ZADUZENJE recap.
        If mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("ps_calc_pdv_id_fk")) = -1 Then Exit Sub

        Dim ExistsBool As Boolean = False
        Dim a As Integer
        ' This is a linear search. The first row with the same tax id is updated and the method
        ' returns, which keeps at most one recap row per tax id.
        For a = 0 To RekapPoreza_DTable_ZADUZENJE.Rows.Count - 1 Step 1
            If mod_convert_data_DB_To_APP_Get_INTEGER(RekapPoreza_DTable_ZADUZENJE.Rows(a).Item("rs_gpdv_id_fk")) = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("ps_calc_pdv_id_fk")) Then
                ExistsBool = True

                ' The running sum is rounded to 2 decimals after each addition. For example, an
                ' existing TOTAL of 10.10 plus a row with ps_zaduzenje_mpc 5.25 gives 15.35.
                RekapPoreza_DTable_ZADUZENJE.Rows(a).Item("TOTAL") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(RekapPoreza_DTable_ZADUZENJE.Rows(a).Item("TOTAL")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("ps_zaduzenje_mpc")), 2)
                RekapPoreza_DTable_ZADUZENJE.Rows(a).Item("OSNOVICA") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(RekapPoreza_DTable_ZADUZENJE.Rows(a).Item("OSNOVICA")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("ps_zaduzenje_vpc")), 2)
                RekapPoreza_DTable_ZADUZENJE.Rows(a).Item("PDV") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(RekapPoreza_DTable_ZADUZENJE.Rows(a).Item("PDV")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("ps_zaduzenje_pdv")), 2)

                Exit Sub
            End If
        Next

        If ExistsBool = False Then
            ' A new tax id gets its own row with the item's values as they are, without rounding.
            ' Its name and percentage come from the gpdv_calc_* columns.
            RekapPoreza_DTable_ZADUZENJE.Rows.Add(inRow.Item("ps_calc_pdv_id_fk"), inRow.Item("gpdv_calc_name"), inRow.Item("gpdv_calc_postotak"), inRow.Item("ps_zaduzenje_vpc"), inRow.Item("ps_zaduzenje_pdv"), inRow.Item("ps_zaduzenje_mpc"))
        End If
    End Sub
    ''' <summary>
    ''' This mirrors the ZADUZENJE accumulator for the purchase side: it is keyed on ps_ar_pdv_id_fk
    ''' and uses the ps_tot_* amounts with gpdv_name and gpdv_postotak.
    ''' </summary>
    Private Sub RekapPoreza_NABAVA_AddOrUpdate_Item(ByVal inRow As DataRowView)
        If mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("ps_ar_pdv_id_fk")) = -1 Then Exit Sub

        Dim ExistsBool As Boolean = False
        Dim a As Integer
        For a = 0 To RekapPoreza_DTable_NABAVA.Rows.Count - 1 Step 1
            If mod_convert_data_DB_To_APP_Get_INTEGER(RekapPoreza_DTable_NABAVA.Rows(a).Item("rs_gpdv_id_fk")) = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("ps_ar_pdv_id_fk")) Then
                ExistsBool = True

                RekapPoreza_DTable_NABAVA.Rows(a).Item("TOTAL") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(RekapPoreza_DTable_NABAVA.Rows(a).Item("TOTAL")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("ps_tot_ukupno")), 2)
                RekapPoreza_DTable_NABAVA.Rows(a).Item("OSNOVICA") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(RekapPoreza_DTable_NABAVA.Rows(a).Item("OSNOVICA")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("ps_tot_osnovica")), 2)
                RekapPoreza_DTable_NABAVA.Rows(a).Item("PDV") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(RekapPoreza_DTable_NABAVA.Rows(a).Item("PDV")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("ps_tot_pdv")), 2)

                Exit Sub
            End If
        Next

        If ExistsBool = False Then
            ' The values map as follows: ps_tot_osnovica goes to OSNOVICA, ps_tot_pdv to PDV and
            ' ps_tot_ukupno to TOTAL, in the schema's column order.
            RekapPoreza_DTable_NABAVA.Rows.Add(inRow.Item("ps_ar_pdv_id_fk"), inRow.Item("gpdv_name"), inRow.Item("gpdv_postotak"), inRow.Item("ps_tot_osnovica"), inRow.Item("ps_tot_pdv"), inRow.Item("ps_tot_ukupno"))
        End If
    End Sub

    ''' <summary>
    ''' The result is the sum of MarzaByIsporuceno over the visible rows. That value is derived from
    ''' ps_tot_osnovica, ps_ar_zavisni_trosak_vpc and ps_zaduzenje_vpc by the shared margin helper.
    ''' </summary>
    Public Function Get_Marza_Total() As Double
        Dim OutValue As Double = 0.0

        For Each CurrRow As DataRowView In ArtikliList_DView
            Dim Kolicina_VALUE As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrRow.Item("ps_ar_kolicina"))
            Dim VPC_VALUE As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrRow.Item("ps_ar_cijena_vpc"))
            Dim Osnovica_VALUE As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrRow.Item("ps_tot_osnovica"))
            Dim igz_ZaduzenjeVPC_VALUE As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrRow.Item("ps_zaduzenje_vpc"))
            Dim ZavisniTrosakVPC_VALUE As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrRow.Item("ps_ar_zavisni_trosak_vpc"))
            Dim ProdajnaCijena_VALUE As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrRow.Item("ps_calc_vpc"))

            Dim MarzaByIsporuceno As Double = mod_kalkulacija_cijena_Get_Marza_From_VPC_VALUE(Osnovica_VALUE, ZavisniTrosakVPC_VALUE, igz_ZaduzenjeVPC_VALUE)
            Dim MarzaByZaduzeno As Double = mod_kalkulacija_cijena_Get_Marza_From_VPC_VALUE(VPC_VALUE, ZavisniTrosakVPC_VALUE, ProdajnaCijena_VALUE)

            Dim MarzaByZaduzeno_POSTOTAK As Double = mod_kalkulacija_cijena_Get_Marza_From_VPC_POSTOTAK(VPC_VALUE, ZavisniTrosakVPC_VALUE, ProdajnaCijena_VALUE)

            OutValue = OutValue + MarzaByIsporuceno
        Next

        ' Rounding happens once on the final sum, unlike the recap tables, which round at every
        ' step.
        Return mod_public_ROUND_DOUBLE(OutValue, 2)
    End Function
End Class
