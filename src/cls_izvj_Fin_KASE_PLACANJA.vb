''' <summary>
''' Builds per-register (ks_name) payment and tax reports from raw DataTables that the caller
''' assigns before calling Fill_ALL. Fill_ALL first gives rows with a blank register name the
''' str_NEDEFINIRANO label. It then merges detail rows into the system table by register and payment
''' name and copies each register's TOTAL onto its rows as ks_total. Next it splits rows into one
''' DataTable per register name in the DETAILS and SYSTEM DataSets, storing each table's TOTAL sum
''' in its Namespace. Last it derives OSNOVICA and the tot_ sums. Fill_ALL is meant to run once per
''' set of raw tables, because it adds columns to them and adds to the tot_ fields without resetting
''' them.
''' </summary>
Public Class cls_izvj_Fin_KASE_PLACANJA

    Public enum_PeriodType As mod_CONSTANTS.Enum_Period_Type
    Public SelectedDay As Date
    Public SelectedDay_Start As Date
    Public SelectedDay_End As Date

    ''' <summary>
    ''' These four sums are filled from RekapitulacijaPoreza_RAW_DTable at the end of Fill_ALL.
    ''' </summary>
    Public tot_POVRATNA_NAKNADA As Double
    Public tot_TOTAL As Double
    Public tot_OSNOVICA As Double
    Public tot_PDV As Double
    Public DnevniPolog As Double
    Public UkupnoUKasi As Double
    Public UkupanBrojRacuna As Integer = 0
    Public PocetniRacun As Integer = 0
    Public PocetniRacunFull As String
    Public ZavrsniRacun As Integer = 0
    Public ZavrsniRacunFull As String

    Public PoVrstamaPlacanjaObj As cls_izvj_Fin_VRSTE_PLACANJA

    Public enumGraftype As mod_CONSTANTS.Enum_ChartType

    ''' <summary>
    ''' The five RAW tables must be assigned before Fill_ALL runs; each must have a ks_name column,
    ''' except RekapitulacijaPoreza_RAW_DTable, which is read only for TOTAL, PDV and POV_NAK.
    ''' </summary>
    Public Promet_PO_KASAMA_RAW_DTable As DataTable
    Public Promet_PO_KASAMA_PLACANJIMA_MAIN_RAW_DTable As DataTable
    Public Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable As DataTable
    Public RekapitulacijaPoreza_RAW_PO_KASAMA_DTable As DataTable
    Public RekapitulacijaPoreza_RAW_DTable As DataTable

    ''' <summary>
    ''' Holds one row per distinct register and payment pair, with TOTAL summed across matching
    ''' detail rows.
    ''' </summary>
    Public Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable As DataTable
    ''' <summary>
    ''' Each DataSet gets one DataTable per register name, with the table named after the register.
    ''' </summary>
    Public Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet As DataSet = New DataSet
    Public Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DSet As DataSet = New DataSet

    ''' <summary>
    ''' The column order here matters because Priv_AddUpdateItem_KasaPlacanja_DTable_SYSTEM adds
    ''' rows by position as np_name, ks_name, TOTAL, ks_total.
    ''' </summary>
    Public Sub New()
        Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable = New DataTable
        Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Columns.Add("np_name", Type.GetType("System.String"))
        Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Columns.Add("ks_name", Type.GetType("System.String"))
        Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
        Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Columns.Add("ks_total", Type.GetType("System.Double"))
    End Sub

    ''' <summary>
    ''' The step order matters: blank names are labelled before any name matching, the merge runs
    ''' before ks_total is written, and the per-register tables are built before their sums are
    ''' taken.
    ''' </summary>
    Public Sub Fill_ALL()

        Dim i, j As Integer

        'CHECK DATA
        Dim ks_name As String
        For Each ROW As DataRow In Promet_PO_KASAMA_RAW_DTable.Rows
            ' After this loop, rows without a register all carry the same label, so the later
            ' string comparisons group them together.
            ks_name = mod_convert_data_DB_To_APP_Get_TEXT(ROW.Item("ks_name"))
            If ks_name = "" Then
                ROW.Item("ks_name") = mod_LANGUAGE.str_NEDEFINIRANO
            End If
        Next

        'CHECK DATA - DETAIL
        For Each ROW As DataRow In Promet_PO_KASAMA_PLACANJIMA_MAIN_RAW_DTable.Rows
            ks_name = mod_convert_data_DB_To_APP_Get_TEXT(ROW.Item("ks_name"))
            If ks_name = "" Then
                ROW.Item("ks_name") = mod_LANGUAGE.str_NEDEFINIRANO
            End If
        Next

        'CHECK DATA - DETAIL
        For Each ROW As DataRow In Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable.Rows
            ks_name = mod_convert_data_DB_To_APP_Get_TEXT(ROW.Item("ks_name"))
            If ks_name = "" Then
                ROW.Item("ks_name") = mod_LANGUAGE.str_NEDEFINIRANO
            End If
        Next

        'CHECK DATA - DETAIL
        For Each ROW As DataRow In RekapitulacijaPoreza_RAW_PO_KASAMA_DTable.Rows
            ks_name = mod_convert_data_DB_To_APP_Get_TEXT(ROW.Item("ks_name"))
            If ks_name = "" Then
                ' In the per-register tax table, unnamed rows also get the id 1000 and the same
                ' label as their description.
                ROW.Item("ks_id_pk") = 1000
                ROW.Item("ks_name") = mod_LANGUAGE.str_NEDEFINIRANO
                ROW.Item("ks_description") = mod_LANGUAGE.str_NEDEFINIRANO
            End If
        Next

        'MERGE DETAILS
        Dim NUM_ROWS As Integer = Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable.Rows.Count
        For i = 0 To NUM_ROWS - 1
            ' Each detail row is folded into the system table, where rows with the same register
            ' and payment name add up to one total.
            Priv_AddUpdateItem_KasaPlacanja_DTable_SYSTEM(Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable.Rows(i))
        Next

        'Punjenje ks_total:
        Dim dbl_ks_total As Double
        ' The system table already has ks_total from the constructor; the detail raw table gets it
        ' only here.
        Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable.Columns.Add("ks_total", Type.GetType("System.Double"))
        NUM_ROWS = Promet_PO_KASAMA_RAW_DTable.Rows.Count()
        For i = 0 To NUM_ROWS - 1
            ks_name = mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_KASAMA_RAW_DTable.Rows(i).Item("ks_name"))
            dbl_ks_total = mod_convert_data_DB_To_APP_Get_DOUBLE(Promet_PO_KASAMA_RAW_DTable.Rows(i).Item("TOTAL"))
            ' Every detail and system row of this register gets the same register TOTAL. Detail
            ' rows whose register has no row here keep DBNull, while system rows keep the 0 set on
            ' insert.
            Priv_ReFill_Promet_KasePlacanja_DTable_RAW_DETAILS_KasaTotal(ks_name, dbl_ks_total)
            Priv_ReFill_Promet_KasePlacanja_DTable_RAW_SYSTEM_KasaTotal(ks_name, dbl_ks_total)
        Next

        'Creating of data
        Dim Add_New_DataTable As Boolean
        NUM_ROWS = Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable.Rows.Count()
        For i = 0 To NUM_ROWS - 1
            ks_name = mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable.Rows(i).Item("ks_name"))
            ' Despite its name, Add_New_DataTable holds whether a table for this register already
            ' exists. A table is created only when it is False, so each register name gets one
            ' table.
            Add_New_DataTable = Priv_Dtable_Exists_In_KasePlacanja_DataSet_DETAILS(ks_name)
            If (Add_New_DataTable = False) Then
                Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet.Tables.Add(Priv_Create_Empty_KasaPlacanja_DataTable(ks_name))
            Else
                'Is added - do nothing
            End If
            ' The row is appended to its register's table, which the step above guarantees exists.
            Priv_AddItem_To_KasePlacanja_Dset_DTable_DETAILS(Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable.Rows(i))
        Next

        'Creating of data SYSTEM
        NUM_ROWS = Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows.Count()
        For i = 0 To NUM_ROWS - 1
            ks_name = mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("ks_name"))
            ' Same grouping for the merged system rows, so each table here holds one row per
            ' payment name of that register.
            Add_New_DataTable = Priv_Dtable_Exists_In_KasePlacanja_DataSet_SYSTEM(ks_name)
            If (Add_New_DataTable = False) Then
                Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DSet.Tables.Add(Priv_Create_Empty_KasaPlacanja_DataTable(ks_name))
            Else
                'Is added - do nothing
            End If
            Priv_AddItem_To_KasePlacanja_Dset_DTable_SYSTEM(Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows(i))
        Next

        'Punjenje Totala tabele:
        Dim current_Dtable As DataTable
        Dim Total_Dtable As Double
        For i = 0 To Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet.Tables.Count - 1
            current_Dtable = Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet.Tables.Item(i)
            Total_Dtable = 0
            For j = 0 To current_Dtable.Rows.Count - 1
                ' For example, rows of 10.5 and 4.5 give 15, which is then assigned to Namespace
                ' and stored as text.
                Total_Dtable += mod_convert_data_DB_To_APP_Get_DOUBLE(current_Dtable.Rows(j).Item("TOTAL"))
            Next
            current_Dtable.Namespace = Total_Dtable
        Next

        'Punjenje Totala tabele:
        For i = 0 To Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet.Tables.Count - 1
            ' Tables of the system DataSet are taken by the same index and get their TOTAL sums in
            ' Namespace in the same way.
            current_Dtable = Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DSet.Tables.Item(i)
            Total_Dtable = 0
            For j = 0 To current_Dtable.Rows.Count - 1
                Total_Dtable += mod_convert_data_DB_To_APP_Get_DOUBLE(current_Dtable.Rows(j).Item("TOTAL"))
            Next
            current_Dtable.Namespace = Total_Dtable
        Next

        'REKAPITULACIJA POREZA
        Dim Total_Total, Total_Calculated, Total_PDV, Total_PovrNaknada As Double

        RekapitulacijaPoreza_RAW_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        NUM_ROWS = RekapitulacijaPoreza_RAW_DTable.Rows.Count
        For i = 0 To NUM_ROWS - 1
            Total_Total = mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("TOTAL"))
            Total_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("PDV"))
            Total_PovrNaknada = mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("POV_NAK"))
            ' The tax base is what remains after tax and the refund fee. For example, TOTAL 122,
            ' PDV 22 and POV_NAK 0.5 give OSNOVICA 99.5.
            Total_Calculated = Total_Total - Total_PDV - Total_PovrNaknada
            RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("OSNOVICA") = Total_Calculated
        Next

        ' The per-register tax rows get the same OSNOVICA derivation.
        RekapitulacijaPoreza_RAW_PO_KASAMA_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        NUM_ROWS = RekapitulacijaPoreza_RAW_PO_KASAMA_DTable.Rows.Count
        For i = 0 To NUM_ROWS - 1
            Total_Total = mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_PO_KASAMA_DTable.Rows(i).Item("TOTAL"))
            Total_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_PO_KASAMA_DTable.Rows(i).Item("PDV"))
            Total_PovrNaknada = mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_PO_KASAMA_DTable.Rows(i).Item("POV_NAK"))
            Total_Calculated = Total_Total - Total_PDV - Total_PovrNaknada
            RekapitulacijaPoreza_RAW_PO_KASAMA_DTable.Rows(i).Item("OSNOVICA") = Total_Calculated
        Next

        'Totals
        NUM_ROWS = RekapitulacijaPoreza_RAW_DTable.Rows.Count
        For i = 0 To NUM_ROWS - 1
            ' Only the overall tax table feeds the grand totals; the += adds to whatever the
            ' fields already hold.
            tot_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("OSNOVICA"))
            tot_TOTAL += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("TOTAL"))
            tot_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("PDV"))
            tot_POVRATNA_NAKNADA += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("POV_NAK"))
        Next

    End Sub

    ''' <summary>
    ''' The table is named after the register so that the lookups by TableName can find it. Its
    ''' column order (ks_name, np_name, TOTAL) matches the positional Rows.Add calls in both AddItem
    ''' methods and differs from the system table's order.
    ''' </summary>
    Private Function Priv_Create_Empty_KasaPlacanja_DataTable(ByVal kon_Name As String)
        Dim RetDataTable As DataTable
        RetDataTable = New DataTable(kon_Name)
        RetDataTable.Columns.Add("ks_name", Type.GetType("System.String"))
        RetDataTable.Columns.Add("np_name", Type.GetType("System.String"))
        RetDataTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
        Return RetDataTable
    End Function

    ''' <summary>
    ''' Does a linear search of the system table for a row with the same register and payment name.
    ''' On a match it adds this row's TOTAL, rounded to two places. Otherwise it appends a new row,
    ''' with ks_total 0, whose first TOTAL is not rounded. For example, 10.10 already stored plus
    ''' 5.25 becomes 15.35.
    ''' </summary>
    Private Sub Priv_AddUpdateItem_KasaPlacanja_DTable_SYSTEM(ByVal inRow As DataRow)

        Dim cur_ks_name As String
        Dim cur_np_name As String
        Dim cur_Total As Double

        Dim i, NUM_ROWS As Integer

        Dim check_cur_ks_name As String
        Dim check_cur_np_name As String
        Dim check_cur_Total As Double

        'Value in row parameter
        cur_ks_name = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("ks_name"))
        ' The payment name used for grouping comes from sypl_name_long in the detail rows, not
        ' from np_name.
        cur_np_name = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("sypl_name_long"))
        cur_Total = mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("TOTAL"))

        NUM_ROWS = Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows.Count

        For i = 0 To NUM_ROWS - 1
            'Check ROW
            check_cur_ks_name = mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("ks_name"))
            check_cur_np_name = mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("np_name"))
            check_cur_Total = mod_convert_data_DB_To_APP_Get_DOUBLE(Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("TOTAL"))

            If (cur_ks_name = check_cur_ks_name) And (cur_np_name = check_cur_np_name) Then
                Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("TOTAL") = mod_public_ROUND_DOUBLE(check_cur_Total + cur_Total, 2)
                ' Because rows are merged here, there is at most one row per pair, so the first
                ' match is the only one.
                Exit Sub
            End If
        Next
        'Add new
        Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows.Add(cur_np_name, cur_ks_name, cur_Total, 0)

    End Sub

    ''' <summary>
    ''' Finds the DETAILS table whose name equals the row's register name and copies the row there
    ''' by position. If no table matches, the row is silently not added.
    ''' </summary>
    Private Sub Priv_AddItem_To_KasePlacanja_Dset_DTable_DETAILS(ByVal inRow As DataRow)

        Dim i As Integer
        Dim NUM_ROWS As Integer
        Dim mk_current_DTABLE As DataTable = Nothing

        NUM_ROWS = Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet.Tables.Count
        For i = 0 To NUM_ROWS - 1
            If Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet.Tables.Item(i).TableName = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("ks_name")) Then
                mk_current_DTABLE = Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet.Tables.Item(i)
                Exit For
            End If
        Next

        If Not (mk_current_DTABLE Is Nothing) Then
            mk_current_DTABLE.Rows.Add(inRow.Item("ks_name"), inRow.Item("np_name"), inRow.Item("TOTAL"))
        End If

    End Sub

    ''' <summary>
    ''' Same as the DETAILS version, but for the SYSTEM DataSet, whose rows carry the merged
    ''' per-payment totals.
    ''' </summary>
    Private Sub Priv_AddItem_To_KasePlacanja_Dset_DTable_SYSTEM(ByVal inRow As DataRow)

        Dim i As Integer
        Dim NUM_ROWS As Integer
        Dim mk_current_DTABLE As DataTable = Nothing

        NUM_ROWS = Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DSet.Tables.Count
        For i = 0 To NUM_ROWS - 1
            If Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DSet.Tables.Item(i).TableName = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("ks_name")) Then
                mk_current_DTABLE = Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DSet.Tables.Item(i)
                Exit For
            End If
        Next

        If Not (mk_current_DTABLE Is Nothing) Then
            mk_current_DTABLE.Rows.Add(inRow.Item("ks_name"), inRow.Item("np_name"), inRow.Item("TOTAL"))
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as a table name equals Kasa_Name, using VB string equality under the
    ''' project's Option Compare setting; an empty DataSet gives False.
    ''' </summary>
    Private Function Priv_Dtable_Exists_In_KasePlacanja_DataSet_SYSTEM(ByVal Kasa_Name As String) As Boolean

        Dim RetVal As Boolean = False
        Dim i, NUM_ROWS As Integer
        NUM_ROWS = Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DSet.Tables.Count
        For i = 0 To NUM_ROWS - 1
            If Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DSet.Tables.Item(i).TableName = Kasa_Name Then
                RetVal = True
                Exit For
            End If
        Next
        Return RetVal

    End Function

    ''' <summary>
    ''' Same name check against the DETAILS DataSet, used before creating a register's table.
    ''' </summary>
    Private Function Priv_Dtable_Exists_In_KasePlacanja_DataSet_DETAILS(ByVal Kasa_Name As String) As Boolean
        Dim RetVal As Boolean = False
        Dim i, NUM_ROWS As Integer
        NUM_ROWS = Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet.Tables.Count
        For i = 0 To NUM_ROWS - 1
            If Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet.Tables.Item(i).TableName = Kasa_Name Then
                RetVal = True
                Exit For
            End If
        Next
        Return RetVal
    End Function

    ''' <summary>
    ''' Writes the register total into every detail row of that register, so all payment rows of one
    ''' register share the same ks_total.
    ''' </summary>
    Private Sub Priv_ReFill_Promet_KasePlacanja_DTable_RAW_DETAILS_KasaTotal(ByVal inKasaName As String, ByVal inTotal As Double)
        Dim i, NUM_ROWS As Integer
        NUM_ROWS = Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable.Rows.Count
        For i = 0 To NUM_ROWS - 1
            If mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable.Rows(i).Item("ks_name")) = inKasaName Then
                Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable.Rows(i).Item("ks_total") = inTotal
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same as the detail version, for the merged system rows.
    ''' </summary>
    Private Sub Priv_ReFill_Promet_KasePlacanja_DTable_RAW_SYSTEM_KasaTotal(ByVal inKasaName As String, ByVal inTotal As Double)
        Dim i, NUM_ROWS As Integer
        NUM_ROWS = Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows.Count
        For i = 0 To NUM_ROWS - 1
            If mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("ks_name")) = inKasaName Then
                Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("ks_total") = inTotal
            End If
        Next
    End Sub

End Class
