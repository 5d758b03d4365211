''' <summary>
''' Builds tip (napojnice) turnover summaries from the raw per-employee rows in
''' Promet_PO_DJELATNICIMA_NAPOJNICE_RAW_DTable, which the caller must assign before calling
''' Fill_ALL. Fill_ALL sends each raw row through five merge-or-add aggregations: totals per
''' employee, per basic payment type (np_*), per system payment type (sypl_*), and per employee and
''' payment-type pair for each of the two payment families. Fill_PO_DJELATNICIMA_PLACANJA_FULL_DSet
''' then runs, since it needs the finished, name-sorted employee list. It builds two DataSets
''' holding one table per employee and replays the raw rows into them. Get_NAPOJNICE_By_Djelatnik_ID
''' reads those DataSets, so it gives useful data only after Fill_ALL; otherwise it returns empty
''' placeholder tables.
''' </summary>
Public Class cls_izvj_Fin_NAPOJNICE
    ''' <summary>
    ''' These settings and the date fields below are not read by the aggregation;
    ''' Get_NAPOJNICE_By_Djelatnik_ID only copies them onto each per-employee result.
    ''' </summary>
    Public enum_PeriodType As Enum_Period_Type
    Public CurGrafDisplayType As Enum_ChartType

    Public SelectedDay As Date
    Public SelectedDay_Start As Date
    Public SelectedDay_End As Date

    'angazmani predkalkulirani za dani tip razdoblja
    Public Promet_PO_DJELATNICIMA_NAPOJNICE_RAW_DTable As System.Data.DataTable

    'popis djelatnika koji su imali angzaman u danom periodu
    Public Promet_NAPOJNICE_PO_DJELATNICIMA_DTable As System.Data.DataTable

    'sumarno po vrstama placanja bez podjele na djelatnike
    Public Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable As System.Data.DataTable
    ''' <summary>
    ''' Same totals as the table above, but grouped by sypl_id_pk instead of np_id_pk.
    ''' </summary>
    Public Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable As System.Data.DataTable

    'radi ispis skupova svakog djelatnika s detaljima tako da su grupirani u tableove po djelatnicima
    Public Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable As System.Data.DataTable
    ''' <summary>
    ''' Same pairing as the table above, but per employee and system payment type; it is matched on
    ''' sypl_name_long.
    ''' </summary>
    Public Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable As System.Data.DataTable
    ''' <summary>
    ''' Each DataSet gets one table per employee, named with the employee's dj_name text. Its
    ''' DisplayExpression holds the employee ID as text and its Namespace holds the formatted
    ''' employee total; Get_NAPOJNICE_By_Djelatnik_ID reads both back.
    ''' </summary>
    Public Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet As New System.Data.DataSet
    Public Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet As New System.Data.DataSet

    ''' <summary>
    ''' Sum of TOTAL over every raw row, reset to 0 at the start of Fill_ALL; no rounding is applied
    ''' to it.
    ''' </summary>
    Public tot_TOTAL As Double

    ''' <summary>
    ''' The column order set here matters, because every Fill method adds rows with positional
    ''' Rows.Add values that must line up with these columns.
    ''' </summary>
    Sub New()
        MyBase.New()

        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable = New System.Data.DataTable
        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Columns.Add("np_id_pk", Type.GetType("System.Int32"))
        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Columns.Add("np_name", Type.GetType("System.String"))
        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Columns.Add("np_sort", Type.GetType("System.Int32"))
        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable = New System.Data.DataTable
        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Columns.Add("sypl_id_pk", Type.GetType("System.Int32"))
        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Columns.Add("sypl_name_short", Type.GetType("System.String"))
        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Columns.Add("sypl_name_long", Type.GetType("System.String"))
        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Columns.Add("sypl_sort", Type.GetType("System.Int32"))
        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable = New System.Data.DataTable
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Columns.Add("dj_id_pk", Type.GetType("System.Int32"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Columns.Add("dj_name", Type.GetType("System.String"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable = New System.Data.DataTable
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Columns.Add("dj_id_pk", Type.GetType("System.Int32"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Columns.Add("dj_name", Type.GetType("System.String"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Columns.Add("np_id_pk", Type.GetType("System.Int32"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Columns.Add("np_name", Type.GetType("System.String"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Columns.Add("np_sort", Type.GetType("System.Int32"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable = New System.Data.DataTable
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Columns.Add("dj_id_pk", Type.GetType("System.Int32"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Columns.Add("dj_name", Type.GetType("System.String"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Columns.Add("sypl_id_pk", Type.GetType("System.Int32"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Columns.Add("sypl_name_short", Type.GetType("System.String"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Columns.Add("sypl_name_long", Type.GetType("System.String"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Columns.Add("sypl_sort", Type.GetType("System.Int32"))
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
    End Sub

#Region "Fill_DTables"

    ''' <summary>
    ''' Example: the raw rows (employee 3, np 1, 10.5), (employee 3, np 1, 4.25) and (employee 5, np
    ''' 2, 7) give tot_TOTAL 21.75. They also give employee rows 3 = 14.75 and 5 = 7, and payment
    ''' rows np 1 = 14.75 and np 2 = 7. Each aggregation scans its table linearly per raw row.
    ''' </summary>
    Public Sub Fill_ALL()
        tot_TOTAL = 0

        For Each r_promet As DataRow In Me.Promet_PO_DJELATNICIMA_NAPOJNICE_RAW_DTable.Rows
            tot_TOTAL += mod_convert_data_DB_To_APP_Get_DOUBLE(r_promet("TOTAL"))

            ' The same raw row feeds all five tables, so each raw TOTAL is counted once in each of
            ' them.
            Me.Fill_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable(r_promet)
            Me.Fill_PO_VRSTAMA_PLACANJA_SYS_DTable(r_promet)
            Me.Fill_PO_DJELATNICIMA_DTable(r_promet)
            Me.Fill_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_Datatable_For_Print_A4(r_promet)
            Me.Fill_PO_DJELATNICIMA_PLACANJIMA_SYS_Datatable_For_Print_A4(r_promet)

            ' ToTable returns a new table sorted by dj_name and replaces the field's reference, so
            ' later merges search the sorted copy. The final name order decides the order of the
            ' per-employee tables in the DataSets.
            Dim v As DataView = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.DefaultView
            v.Sort = "dj_name"
            Me.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable = v.ToTable()
        Next

        ' This runs after the loop because it creates one DataSet table per row of the complete
        ' employee table.
        Me.Fill_PO_DJELATNICIMA_PLACANJA_FULL_DSet()
    End Sub

    ''' <summary>
    ''' Merges by rz_djelatnik_id_fk. If a row with that dj_id_pk exists, its TOTAL becomes the
    ''' rounded sum; otherwise a new row is added. Example: an existing 14.75 plus an incoming 7 is
    ''' stored as the result of mod_public_ROUND_DOUBLE(21.75, 2).
    ''' </summary>
    Public Sub Fill_PO_DJELATNICIMA_DTable(in_Row As DataRow)
        Dim in_djelatnik_id As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row("rz_djelatnik_id_fk"))
        Dim in_TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row("TOTAL"))

        Dim DTrow_djelatnik_id As Integer
        Dim DTrow_djelatnik_TOTAL As Double

        Dim combine As Boolean = False

        For Each DTable_Row As DataRow In Me.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows
            DTrow_djelatnik_id = mod_convert_data_DB_To_APP_Get_INTEGER(DTable_Row("dj_id_pk"))
            DTrow_djelatnik_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Row("TOTAL"))

            If in_djelatnik_id = DTrow_djelatnik_id Then
                DTable_Row("TOTAL") = mod_public_ROUND_DOUBLE(in_TOTAL + DTrow_djelatnik_TOTAL, 2)
                combine = True
                Exit For
            End If
        Next
        ' On first sight of an ID, the raw TOTAL is stored as it is. The dj_name from that first
        ' raw row is the one kept for the employee.
        If Not combine Then
            Me.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows.Add(in_Row("rz_djelatnik_id_fk"), in_Row("dj_name"), in_Row("TOTAL"))
        End If
    End Sub
    ''' <summary>
    ''' Same merge-or-add pattern, keyed by np_id_pk. np_name and np_sort are taken from the first
    ''' raw row seen for each ID.
    ''' </summary>
    Public Sub Fill_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable(in_Row As DataRow)
        Dim in_np_id As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row("np_id_pk"))
        Dim in_TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row("TOTAL"))

        Dim DTrow_row_np_id As Integer
        Dim DTrow_row_TOTAL As Double

        Dim combine As Boolean = False

        For Each DTable_Row As DataRow In Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows
            DTrow_row_np_id = mod_convert_data_DB_To_APP_Get_INTEGER(DTable_Row("np_id_pk"))
            DTrow_row_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Row("TOTAL"))

            If in_np_id = DTrow_row_np_id Then
                DTable_Row("TOTAL") = mod_public_ROUND_DOUBLE(in_TOTAL + DTrow_row_TOTAL, 2)
                combine = True
                Exit For
            End If
        Next
        If Not combine Then
            Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows.Add(in_Row("np_id_pk"), in_Row("np_name"), in_Row("np_sort"), in_Row("TOTAL"))
        End If
    End Sub
    ''' <summary>
    ''' Same merge-or-add pattern, keyed by sypl_id_pk. The short name, long name and sort value are
    ''' taken from the first raw row seen for each ID.
    ''' </summary>
    Public Sub Fill_PO_VRSTAMA_PLACANJA_SYS_DTable(in_Row As DataRow)
        Dim in_sypl_id As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row("sypl_id_pk"))
        Dim in_TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row("TOTAL"))

        Dim DTRow_sypl_id As Integer
        Dim DTRow_sypl_TOTAL As Double

        Dim combine As Boolean = False
        For Each DTable_Row As DataRow In Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows
            DTRow_sypl_id = mod_convert_data_DB_To_APP_Get_INTEGER(DTable_Row("sypl_id_pk"))
            DTRow_sypl_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Row("TOTAL"))

            If in_sypl_id = DTRow_sypl_id Then
                DTable_Row("TOTAL") = mod_public_ROUND_DOUBLE(in_TOTAL + DTRow_sypl_TOTAL, 2)
                combine = True
                Exit For
            End If
        Next
        If Not combine Then
            Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows.Add(in_Row("sypl_id_pk"), in_Row("sypl_name_short"), in_Row("sypl_name_long"), in_Row("sypl_sort"), in_Row("TOTAL"))
        End If
    End Sub
    ''' <summary>
    ''' Matching uses the dj_name and np_name text, not IDs, so two raw rows merge only when both
    ''' names are equal. The stored IDs and np_sort come from the first raw row for that name pair.
    ''' </summary>
    Public Sub Fill_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_Datatable_For_Print_A4(in_Row As DataRow)
        Dim in_np_name As String
        Dim in_djelatnik_name As String
        Dim in_TOTAL As Double

        Dim row_djelatnik_name As String
        Dim row_np_name As String

        Dim br_redova As Integer
        Dim br_reda As Integer

        Dim combine As Boolean = False

        in_np_name = mod_convert_data_DB_To_APP_Get_TEXT(in_Row("np_name"))
        in_djelatnik_name = mod_convert_data_DB_To_APP_Get_TEXT(in_Row("dj_name"))
        in_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row("TOTAL"))

        br_redova = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Rows.Count

        For br_reda = 0 To br_redova - 1
            row_djelatnik_name = mod_convert_data_DB_To_APP_Get_TEXT(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Rows(br_reda)("dj_name"))
            row_np_name = mod_convert_data_DB_To_APP_Get_TEXT(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Rows(br_reda)("np_name"))

            If row_djelatnik_name = in_djelatnik_name And row_np_name = in_np_name Then
                ' The running total here is the plain sum of the stored and incoming values, with
                ' no rounding call.
                Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Rows(br_reda)("TOTAL") = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Rows(br_reda)("TOTAL")) + in_TOTAL
                combine = True
                Exit For
            End If
        Next

        If Not combine Then
            Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DTable.Rows.Add(in_Row("rz_djelatnik_id_fk"), in_Row("dj_name"), in_Row("np_id_pk"), in_Row("np_name"), in_Row("np_sort"), in_Row("TOTAL"))
        End If
    End Sub
    ''' <summary>
    ''' Same as the basic variant, but the second key is sypl_name_long, so system payment types
    ''' that share a long name merge into one row.
    ''' </summary>
    Public Sub Fill_PO_DJELATNICIMA_PLACANJIMA_SYS_Datatable_For_Print_A4(in_Row As DataRow)
        Dim in_sypl_name As String
        Dim in_djelatnik_name As String
        Dim in_TOTAL As Double

        Dim row_djelatnik_name As String
        Dim row_sypl_name As String

        Dim br_redova As Integer
        Dim br_reda As Integer

        Dim combine As Boolean = False

        in_sypl_name = mod_convert_data_DB_To_APP_Get_TEXT(in_Row("sypl_name_long"))
        in_djelatnik_name = mod_convert_data_DB_To_APP_Get_TEXT(in_Row("dj_name"))
        in_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row("TOTAL"))

        br_redova = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Rows.Count

        For br_reda = 0 To br_redova - 1
            row_djelatnik_name = mod_convert_data_DB_To_APP_Get_TEXT(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Rows(br_reda)("dj_name"))
            row_sypl_name = mod_convert_data_DB_To_APP_Get_TEXT(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Rows(br_reda)("sypl_name_long"))

            If row_djelatnik_name = in_djelatnik_name And row_sypl_name = in_sypl_name Then
                Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Rows(br_reda)("TOTAL") = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Rows(br_reda)("TOTAL")) + in_TOTAL
                combine = True
                Exit For
            End If
        Next

        If Not combine Then
            Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable.Rows.Add(in_Row("rz_djelatnik_id_fk"), in_Row("dj_name"), in_Row("sypl_id_pk"), in_Row("sypl_name_short"), in_Row("sypl_name_long"), in_Row("sypl_sort"), in_Row("TOTAL"))
        End If
    End Sub

#Region "Datasets"
    ''' <summary>
    ''' Runs in two passes. First it creates an empty table for each employee row, in dj_name order.
    ''' Then it replays every raw row into the table whose name equals that row's dj_name. A raw row
    ''' is added only when its dj_name matches an existing table name.
    ''' </summary>
    Public Sub Fill_PO_DJELATNICIMA_PLACANJA_FULL_DSet()
        For Each r_Row_Djelatnik As DataRow In Me.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows
            Dim dj_id As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(r_Row_Djelatnik("dj_id_pk"))
            Dim dj_name As String = mod_convert_data_DB_To_APP_Get_TEXT(r_Row_Djelatnik("dj_name"))
            Dim d_TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(r_Row_Djelatnik("TOTAL"))

            ' The employee total passed here is already final, because the employee table was
            ' complete before this method was called.
            Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables.Add(Me.Priv_Create_Empty_DjelatnikPlacanja_Sys_DataTable(dj_id, dj_name, d_TOTAL))
            Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables.Add(Me.Priv_Create_Empty_DjelatnikPlacanja_Osnovno_DataTable(dj_id, dj_name, d_TOTAL))
        Next

        For Each r_row As DataRow In Me.Promet_PO_DJELATNICIMA_NAPOJNICE_RAW_DTable.Rows
            Me.Insert_DjelatniciPlacanja_OSNOVNO_DSet(r_row)
            Me.Insert_DjelatniciPlacanja_SYS_DSet(r_row)
        Next
    End Sub

    ''' <summary>
    ''' Finds the employee's table by comparing TableName with the raw dj_name. Inside that table it
    ''' merges by np_name, or adds a row when the name is new. If no table has that name, the row is
    ''' ignored.
    ''' </summary>
    Public Sub Insert_DjelatniciPlacanja_OSNOVNO_DSet(in_Row As DataRow)
        Dim in_np_name As String
        Dim in_djelatnik_name As String
        Dim in_TOTAL As Double


        Dim tbabe_index As Integer
        Dim tbabe_count As Integer
        Dim tbabe_name As String

        Dim row_np_name As String

        Dim br_redova As Integer

        Dim br_reda As Integer

        Dim combine As Boolean = False

        in_np_name = mod_convert_data_DB_To_APP_Get_TEXT(in_Row("np_name"))
        in_djelatnik_name = mod_convert_data_DB_To_APP_Get_TEXT(in_Row("dj_name"))
        in_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row("TOTAL"))

        ' The table count is read once. This is sound because this method only adds rows, never
        ' tables.
        tbabe_count = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables.Count

        For tbabe_index = 0 To tbabe_count - 1
            tbabe_name = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables(tbabe_index).TableName

            If tbabe_name = in_djelatnik_name Then
                br_redova = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables(tbabe_index).Rows.Count

                For br_reda = 0 To br_redova - 1
                    row_np_name = mod_convert_data_DB_To_APP_Get_TEXT(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables(tbabe_index).Rows(br_reda)("np_name"))

                    If in_np_name = row_np_name Then
                        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables(tbabe_index).Rows(br_reda)("TOTAL") = mod_convert_data_DB_To_APP_Get_TEXT(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables(tbabe_index).Rows(br_reda)("TOTAL")) + in_TOTAL
                        combine = True
                        Exit For
                    End If
                Next

                If Not combine Then
                    ' The values follow the column order of
                    ' Priv_Create_Empty_DjelatnikPlacanja_Osnovno_DataTable: np_id_pk, np_name,
                    ' np_sort, TOTAL.
                    Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables(tbabe_index).Rows.Add(in_Row("np_id_pk"), in_Row("np_name"), in_Row("np_sort"), in_Row("TOTAL"))
                End If

                ' Only the first table whose name matches is updated.
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' System-payment twin of Insert_DjelatniciPlacanja_OSNOVNO_DSet. It finds the table by dj_name
    ''' and merges rows by sypl_name_long.
    ''' </summary>
    Public Sub Insert_DjelatniciPlacanja_SYS_DSet(in_Row As DataRow)
        Dim in_sypl_name As String
        Dim in_djelatnik_name As String
        Dim in_TOTAL As Double

        Dim tbabe_index As Integer
        Dim tbabe_count As Integer
        Dim tbabe_name As String


        Dim row_sypl_name As String

        Dim br_redova As Integer

        Dim br_reda As Integer

        Dim combine As Boolean = False


        in_sypl_name = mod_convert_data_DB_To_APP_Get_TEXT(in_Row("sypl_name_long"))
        in_djelatnik_name = mod_convert_data_DB_To_APP_Get_TEXT(in_Row("dj_name"))
        in_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row("TOTAL"))

        tbabe_count = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables.Count

        For tbabe_index = 0 To tbabe_count - 1
            tbabe_name = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(tbabe_index).TableName

            If tbabe_name = in_djelatnik_name Then
                br_redova = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(tbabe_index).Rows.Count

                For br_reda = 0 To br_redova - 1
                    row_sypl_name = mod_convert_data_DB_To_APP_Get_TEXT(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(tbabe_index).Rows(br_reda)("sypl_name_long"))

                    If in_sypl_name = row_sypl_name Then
                        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(tbabe_index).Rows(br_reda)("TOTAL") = mod_convert_data_DB_To_APP_Get_TEXT(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(tbabe_index).Rows(br_reda)("TOTAL")) + in_TOTAL
                        combine = True
                        Exit For
                    End If
                Next
                If Not combine Then
                    ' The values follow the column order of
                    ' Priv_Create_Empty_DjelatnikPlacanja_Sys_DataTable: sypl_id_pk, short name,
                    ' long name, sypl_sort, TOTAL.
                    Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(tbabe_index).Rows.Add(in_Row("sypl_id_pk"), in_Row("sypl_name_short"), in_Row("sypl_name_long"), in_Row("sypl_sort"), in_Row("TOTAL"))
                End If
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns a table named after the employee, with two properties used to carry data. Namespace
    ''' receives the total formatted with "####,##0.00"; under a culture that groups with commas,
    ''' 1234.5 becomes "1,234.50" and 0 becomes "0.00". DisplayExpression receives the ID converted
    ''' to text, so 7 becomes "7".
    ''' </summary>
    Private Function Priv_Create_Empty_DjelatnikPlacanja_Sys_DataTable(ByVal djel_ID As Integer, ByVal djel_Name As String, djel_total As Double)
        Dim emptyDTable As New System.Data.DataTable(djel_Name)

        emptyDTable.Namespace = djel_total.ToString("####,##0.00")
        emptyDTable.DisplayExpression = djel_ID
        emptyDTable.Columns.Add("sypl_id_pk", Type.GetType("System.Int32"))
        emptyDTable.Columns.Add("sypl_name_short", Type.GetType("System.String"))
        emptyDTable.Columns.Add("sypl_name_long", Type.GetType("System.String"))
        emptyDTable.Columns.Add("sypl_sort", Type.GetType("System.Int32"))
        emptyDTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Return emptyDTable
    End Function
    ''' <summary>
    ''' Basic-payment twin of the function above. It uses the same name, Namespace and
    ''' DisplayExpression packing, with np_* columns.
    ''' </summary>
    Private Function Priv_Create_Empty_DjelatnikPlacanja_Osnovno_DataTable(ByVal Djelatnik_ID As Integer, ByVal Djelatnik_Name As String, Djelatnik_total As Double)
        Dim emptyDTable As New System.Data.DataTable(Djelatnik_Name)

        emptyDTable.Namespace = Djelatnik_total.ToString("####,##0.00")
        emptyDTable.DisplayExpression = Djelatnik_ID
        emptyDTable.Columns.Add("np_id_pk", Type.GetType("System.Int32"))
        emptyDTable.Columns.Add("np_name", Type.GetType("System.String"))
        emptyDTable.Columns.Add("np_sort", Type.GetType("System.Int32"))
        emptyDTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Return emptyDTable
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Builds a per-employee result by copying this report's period and chart settings onto it. It
    ''' then looks up that employee's tables in both DataSets by ID, not by name. Call it after
    ''' Fill_ALL; before that, both DataSets are empty and only the placeholders are returned.
    ''' </summary>
    Public Function Get_NAPOJNICE_By_Djelatnik_ID(in_djelatnik_id As Integer, in_djelatnik_name As String) As cls_izvj_Fin_DJELATNIK_NAPOJNICE
        Dim out_napojnice As New cls_izvj_Fin_DJELATNIK_NAPOJNICE
        out_napojnice.DJELATNIK_ID = in_djelatnik_id
        out_napojnice.DJELATNIK_NAME = in_djelatnik_name
        out_napojnice.enum_PeriodType = Me.enum_PeriodType
        out_napojnice.SelectedDay = Me.SelectedDay
        out_napojnice.SelectedDay_Start = Me.SelectedDay_Start
        out_napojnice.SelectedDay_End = Me.SelectedDay_End
        out_napojnice.CurGrafDisplayType = Me.CurGrafDisplayType

        Dim cnt_DTables_sys As Integer = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables.Count
        Dim iDTables_sys As Integer

        Dim djel_id As Integer

        For iDTables_sys = 0 To cnt_DTables_sys - 1
            ' Turns the ID stored as text in DisplayExpression back into an integer; for example,
            ' "7" becomes 7.
            djel_id = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(iDTables_sys).DisplayExpression)
            If djel_id = in_djelatnik_id Then
                ' Copy gives the result its own table, so changes to it do not affect the DataSet.
                out_napojnice.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(iDTables_sys).Copy
                ' The total is taken from the formatted Namespace string, such as "1,234.50". Only
                ' this system-payment lookup sets tot_TOTAL on the result.
                out_napojnice.tot_TOTAL = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(iDTables_sys).Namespace
                Exit For
            End If
        Next

        Dim cnt_DTables_osnovno As Integer = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables.Count
        Dim iDTables_osnovno As Integer

        For iDTables_osnovno = 0 To cnt_DTables_osnovno - 1
            djel_id = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables(iDTables_osnovno).DisplayExpression)
            If djel_id = in_djelatnik_id Then
                out_napojnice.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable = Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables(iDTables_osnovno).Copy
                Exit For
            End If
        Next

        ' When no table carries the ID, an empty table with the right columns is used instead. It
        ' is built with ID -1, an empty name and a total of 0.0, so its Namespace is "0.00".
        If out_napojnice.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable Is Nothing Then
            out_napojnice.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable = Me.Priv_Create_Empty_DjelatnikPlacanja_Osnovno_DataTable(-1, "", 0.0)
        End If

        If out_napojnice.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable Is Nothing Then
            out_napojnice.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable = Me.Priv_Create_Empty_DjelatnikPlacanja_Sys_DataTable(-1, "", 0.0)
        End If

        Return out_napojnice
    End Function
End Class
