' Combines the Promet figures with the Napojnice figures into merged per-employee,
' per-payment-type and per-system-payment tables, plus combined totals. SetData_ALL must run
' first: it takes references to tables and totals already computed by three other report objects.
' FILL_Promet_I_Napojnice_MAIN then builds the merged flat tables and totals.
' FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet builds the merged per-employee DataSets, which
' FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DTable_FULL and Get_Promet_Napojnice_By_Djelatnik_ID
' both read, so it must run before them. Every merge works the same way: a linear scan for a
' matching key adds the incoming TOTAL to the existing row, and otherwise a new row is appended.
Option Strict Off
Option Explicit On

Public Class cls_izvj_Fin_PROMET_I_NAPOJNICE

    ''' <summary>
    ''' Period settings copied from the DJELATNICI_PLACANJA object in SetData_ALL and passed
    ''' unchanged into each per-employee result object.
    ''' </summary>
    Public enum_PeriodType As mod_CONSTANTS.Enum_Period_Type
    Public SelectedDay As Date
    Public SelectedDay_Start As Date
    Public SelectedDay_End As Date

    ''' <summary>
    ''' Rows carry dj_id_pk, dj_name and TOTAL, the columns that
    ''' Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI reads when merging them in
    ''' FILL_Promet_I_Napojnice_MAIN.
    ''' </summary>
    Public Promet_PO_DJELATNICIMA_RAW_DTable As DataTable

    Public Promet_PO_DJELATNICIMA_PLACANJIMA_MAIN_RAW_DTable As DataTable
    Public Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable As DataTable
    Public RekapitulacijaPoreza_RAW_DTable As DataTable
    Public Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable As DataTable


    ''' <summary>
    ''' One table per employee, named by the employee name.
    ''' FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet copies the tables before merging, so these
    ''' source sets are only read here.
    ''' </summary>
    Public Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet As DataSet
    Public Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet As DataSet
    Public RekapitulacijaPoreza_UKUPNO_DTable As DataTable

    Public tot_TOTAL As Double = 0
    Public tot_OSNOVICA As Double = 0
    Public tot_PDV As Double = 0
    Public tot_POVRATNA_NAKNADA As Double = 0
    ''' <summary>
    ''' Added to the summed cash-payment amount to give ukupno_UkupnoUKasi_PROMET_I_NAPOJNICE.
    ''' </summary>
    Public DnevniPolog As Double = 0
    Public UkupnoUKasi As Double = 0
    Public UkupanBrojRacuna As Integer = 0
    Public PocetniRacun As Integer = 0
    Public PocetniRacunFull As String
    Public ZavrsniRacun As Integer = 0
    Public ZavrsniRacunFull As String
    Public CurGrafTypeShow As mod_CONSTANTS.Enum_ChartType

    'NOVO 27.11.2018: (preraspodjelu napojnica raditi u predefiniranom grafikonu) 
    Public resObj_Fin_VRSTE_PLACANJA As cls_izvj_Fin_VRSTE_PLACANJA
    ''' <summary>
    ''' The Napojnice input tables, filled from the NAPOJNICE object in SetData_ALL. Their rows are
    ''' read and their values copied into this class's own merged tables.
    ''' </summary>
    Public Promet_NAPOJNICE_PO_DJELATNICIMA_DTable As DataTable
    Public Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable As DataTable
    Public Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable As DataTable
    Public Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet As DataSet
    Public Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet As DataSet
    Public Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable As DataTable
    ''' <summary>
    ''' Taken from the NAPOJNICE object's tot_TOTAL and added to tot_TOTAL to form
    ''' ukupno_PROMET_I_NAPOJNICE.
    ''' </summary>
    Public ukupno_NAPOJNICE As Double


    'NOVO - 29.11.2018: (PROMET I NAPOJNICE)
    Public Promet_I_Napojnice_PO_DJELATNICIMA_DTable As DataTable
    ''' <summary>
    ''' Outputs of FILL_Promet_I_Napojnice_MAIN, rebuilt as new empty tables on each call, so
    ''' repeated calls do not double-count.
    ''' </summary>
    Public Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable As DataTable
    Public Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable As DataTable
    ''' <summary>
    ''' Outputs of FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet. Each table's Namespace is set
    ''' to the string form of its TOTAL sum, which Get_Promet_Napojnice_By_Djelatnik_ID reads back.
    ''' </summary>
    Public Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet As DataSet
    Public Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet As DataSet
    Public Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable As DataTable
    Public ukupno_PROMET_I_NAPOJNICE As Double
    Public ukupno_UkupnoUKasi_PROMET_I_NAPOJNICE As Double

#Region "SetData_ALL"
    ''' <summary>
    ''' Assigns references only. The tables are shared with the source objects rather than copied,
    ''' and a Nothing argument raises a NullReferenceException on its first member access.
    ''' </summary>
    Public Sub SetData_ALL(ByVal inObj_Fin_DJELATNICI_PLACANJA As cls_izvj_Fin_DJELATNICI_PLACANJA, ByVal inObj_Fin_VRSTE_PLACANJA As cls_izvj_Fin_VRSTE_PLACANJA, ByVal inObj_Fin_NAPOJNICE As cls_izvj_Fin_NAPOJNICE)

        Me.enum_PeriodType = inObj_Fin_DJELATNICI_PLACANJA.enum_PeriodType
        Me.SelectedDay = inObj_Fin_DJELATNICI_PLACANJA.SelectedDay
        Me.SelectedDay_Start = inObj_Fin_DJELATNICI_PLACANJA.SelectedDay_Start
        Me.SelectedDay_End = inObj_Fin_DJELATNICI_PLACANJA.SelectedDay_End

        Me.Promet_PO_DJELATNICIMA_RAW_DTable = inObj_Fin_DJELATNICI_PLACANJA.Promet_PO_DJELATNICIMA_RAW_DTable

        Me.Promet_PO_DJELATNICIMA_PLACANJIMA_MAIN_RAW_DTable = inObj_Fin_DJELATNICI_PLACANJA.Promet_PO_DJELATNICIMA_PLACANJIMA_MAIN_RAW_DTable
        Me.Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable = inObj_Fin_DJELATNICI_PLACANJA.Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable
        Me.RekapitulacijaPoreza_RAW_DTable = inObj_Fin_DJELATNICI_PLACANJA.RekapitulacijaPoreza_RAW_DTable
        Me.Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable = inObj_Fin_DJELATNICI_PLACANJA.Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable
        Me.Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet = inObj_Fin_DJELATNICI_PLACANJA.Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet
        Me.Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet = inObj_Fin_DJELATNICI_PLACANJA.Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet
        Me.RekapitulacijaPoreza_UKUPNO_DTable = inObj_Fin_DJELATNICI_PLACANJA.RekapitulacijaPoreza_RAW_DTable

        Me.tot_POVRATNA_NAKNADA = inObj_Fin_DJELATNICI_PLACANJA.tot_POVRATNA_NAKNADA
        Me.tot_TOTAL = inObj_Fin_DJELATNICI_PLACANJA.tot_TOTAL
        Me.tot_OSNOVICA = inObj_Fin_DJELATNICI_PLACANJA.tot_OSNOVICA
        Me.tot_PDV = inObj_Fin_DJELATNICI_PLACANJA.tot_PDV
        Me.DnevniPolog = inObj_Fin_DJELATNICI_PLACANJA.DnevniPolog
        Me.UkupnoUKasi = inObj_Fin_DJELATNICI_PLACANJA.UkupnoUKasi
        Me.UkupanBrojRacuna = inObj_Fin_DJELATNICI_PLACANJA.UkupanBrojRacuna
        Me.PocetniRacun = inObj_Fin_DJELATNICI_PLACANJA.PocetniRacun
        Me.PocetniRacunFull = inObj_Fin_DJELATNICI_PLACANJA.PocetniRacunFull
        Me.ZavrsniRacun = inObj_Fin_DJELATNICI_PLACANJA.ZavrsniRacun
        Me.ZavrsniRacunFull = inObj_Fin_DJELATNICI_PLACANJA.ZavrsniRacunFull
        ' The source object names this value enumGraftype. It is later handed to the result object
        ' as CurGrafDisplayType.
        Me.CurGrafTypeShow = inObj_Fin_DJELATNICI_PLACANJA.enumGraftype

        'NOVO 27.11.2018: 
        Me.resObj_Fin_VRSTE_PLACANJA = inObj_Fin_VRSTE_PLACANJA

        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable = inObj_Fin_NAPOJNICE.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable
        Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable = inObj_Fin_NAPOJNICE.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable

        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet = inObj_Fin_NAPOJNICE.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet = inObj_Fin_NAPOJNICE.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet

        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable = inObj_Fin_NAPOJNICE.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable
        Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable = inObj_Fin_NAPOJNICE.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable
        Me.ukupno_NAPOJNICE = inObj_Fin_NAPOJNICE.tot_TOTAL

    End Sub
#End Region


    ''' <summary>
    ''' Promet rows are merged before Napojnice rows for both payment tables. A payment type's name
    ''' and sort value come from whichever source first contains its np_id_pk.
    ''' </summary>
    Public Sub FILL_Promet_I_Napojnice_MAIN()

        Me.Promet_I_Napojnice_PO_DJELATNICIMA_DTable = New DataTable
        Me.Promet_I_Napojnice_PO_DJELATNICIMA_DTable.Columns.Add("dj_id_pk", Type.GetType("System.Int32"))
        Me.Promet_I_Napojnice_PO_DJELATNICIMA_DTable.Columns.Add("dj_name", Type.GetType("System.String"))
        Me.Promet_I_Napojnice_PO_DJELATNICIMA_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Me.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable = New DataTable
        Me.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable.Columns.Add("np_id_pk", Type.GetType("System.Int32"))
        Me.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable.Columns.Add("np_name", Type.GetType("System.String"))
        Me.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable.Columns.Add("np_sort", Type.GetType("System.Int32"))
        Me.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Me.Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable = New DataTable
        Me.Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Columns.Add("sypl_name_long", Type.GetType("System.String"))
        Me.Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Dim Row As DataRow
        Dim tmpRekapss_GOTOVINSKO_PLACANJE As String
        Dim tmpRekap_Iznos As Double
        Dim tmpRekap_GOTOVINSKO_PLACANJE As Double

        'Fill: Promet_PO_NACINU_PLACANJA_MAIN
        For Each Row In Me.resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows
            Call Sub_Promet_I_Napojnice_AddOrUpdate_NACINI_PLACANJA_OSNOVNO(Row)
        Next

        'Fill: Promet_PO_NACINU_PLACANJA_SYS
        For Each Row In Me.resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows
            Call Sub_Promet_I_Napojnice_AddOrUpdate_NACINI_PLACANJA_SYS(Row)
        Next

        'Fill: Promet_PO_VRSTE_PLACANJA_Napojnice_MAIN
        For Each Row In Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows
            Call Sub_Promet_I_Napojnice_AddOrUpdate_NACINI_PLACANJA_OSNOVNO(Row)
        Next
        'Fill: Promet_PO_VRSTE_PLACANJA_Napojnice_SYS
        For Each Row In Me.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows
            Call Sub_Promet_I_Napojnice_AddOrUpdate_NACINI_PLACANJA_SYS(Row)
        Next

        'Fill: Promet_PO_Napojnice_DJELATNICIMA_DSet
        For Each Row In Me.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows
            Call Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI(Row)
        Next

        'Fill: Promet_PO_DJELATNICIMA_DSet
        For Each Row In Me.Promet_PO_DJELATNICIMA_RAW_DTable.Rows
            Call Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI(Row)
        Next

        ' Uses the input totals directly, not the merged tables. For example, tot_TOTAL 1000.00
        ' plus ukupno_NAPOJNICE 50.00 gives 1050.00.
        Me.ukupno_PROMET_I_NAPOJNICE = Me.tot_TOTAL + Me.ukupno_NAPOJNICE

        ' Sums only system-payment rows whose upper-cased name equals the literal. The merged
        ' table already holds both sources, so the sum includes the Napojnice amounts paid that
        ' way.
        tmpRekap_GOTOVINSKO_PLACANJE = 0
        For Each RowSys As DataRow In Me.Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Rows
            tmpRekapss_GOTOVINSKO_PLACANJE = mod_convert_data_DB_To_APP_Get_TEXT(RowSys("sypl_name_long"))
            tmpRekap_Iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(RowSys("TOTAL"))
            ' Rows whose names differ only in case stay separate in the SYS merge, because it
            ' compares exactly. All such rows match here and are added together.
            If tmpRekapss_GOTOVINSKO_PLACANJE.ToUpper = "GOTOVINSKO PLAĆANJE" Then
                tmpRekap_GOTOVINSKO_PLACANJE += tmpRekap_Iznos
            End If
        Next

        ' For example, DnevniPolog 200.00 plus a matching row of 1050.00 gives 1250.00.
        Me.ukupno_UkupnoUKasi_PROMET_I_NAPOJNICE = Me.DnevniPolog + tmpRekap_GOTOVINSKO_PLACANJE

    End Sub


    ''' <summary>
    ''' Works on copies of the Promet DataSets, so the shared source tables keep their values while
    ''' the Napojnice rows are merged in.
    ''' </summary>
    Public Sub FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet()
        Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet = New DataSet
        Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet = New DataSet

        For Each Table As DataTable In Me.Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables
            Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables.Add(Table.Copy)
        Next
        For Each Table As DataTable In Me.Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables
            Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables.Add(Table.Copy)
        Next

        '---------------------------------------------------------------------------------------------------------
        'Fill: 
        For Each Table As DataTable In Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_OSNOVNO_DSet.Tables
            Call Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI_PLACANJA_OSNOVNO_DSet(Table)
        Next

        'Fill: 
        For Each Table As DataTable In Me.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables
            Call Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI_PLACANJA_SYS_DSet(Table)
        Next
        '---------------------------------------------------------------------------------------------------------

        Dim tmpSum As Double
        ' Each table's TOTAL sum is stored in its Namespace property, which is a string. Option
        ' Strict Off lets the Double convert implicitly.
        For Each Table As DataTable In Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables
            tmpSum = 0.0
            For Each Row As DataRow In Table.Rows
                tmpSum += mod_convert_data_DB_To_APP_Get_DOUBLE(Row("TOTAL"))
            Next
            Table.Namespace = tmpSum
        Next

        For Each Table As DataTable In Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables
            tmpSum = 0.0
            For Each Row As DataRow In Table.Rows
                tmpSum += mod_convert_data_DB_To_APP_Get_DOUBLE(Row("TOTAL"))
            Next
            Table.Namespace = tmpSum
        Next

    End Sub


    ''' <summary>
    ''' Flattens the merged system DataSet into one row per employee and payment. It reads that
    ''' DataSet, so FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet must run first.
    ''' </summary>
    Public Sub FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DTable_FULL()
        Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable = New DataTable
        Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Columns.Add("dj_name", Type.GetType("System.String"))
        Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Columns.Add("sypl_name_long", Type.GetType("System.String"))
        Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))


        For Each Table As DataTable In Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables
            For Each Row As DataRow In Table.Rows
                ' The table name becomes dj_name. The per-employee system tables hold the payment
                ' name in their np_name column, which goes into sypl_name_long here.
                Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows.Add(Table.TableName, Row("np_name"), Row("TOTAL"))

            Next
        Next

    End Sub


#Region "SubDNEVNI_PrometiNacinaPlacanja_AddOrUpdate_NACINI_PLACANJA_OSNOVNO"
    ''' <summary>
    ''' Merges on np_id_pk. Matched totals are rounded to 2 decimals, for example 120.50 plus 10.25
    ''' gives 130.75, but a newly appended row keeps the incoming TOTAL as it is.
    ''' </summary>
    Public Sub Sub_Promet_I_Napojnice_AddOrUpdate_NACINI_PLACANJA_OSNOVNO(ByVal in_Row As DataRow)

        Dim in_np_id_pk As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row("np_id_pk"))
        Dim tmp_TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row("TOTAL"))

        Dim int_1 As Integer
        Dim dbl_1 As Double
        Dim Jel_NEMA_t1 As Boolean = False
        For Each Row1 As DataRow In Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable.Rows
            int_1 = mod_convert_data_DB_To_APP_Get_INTEGER(Row1("np_id_pk"))
            dbl_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(Row1("TOTAL"))
            If in_np_id_pk = int_1 Then
                Row1("TOTAL") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(tmp_TOTAL + dbl_1, 2)
                ' Despite its name, this flag is True when a matching row was found.
                Jel_NEMA_t1 = True
                Exit For
            End If
        Next

        If Jel_NEMA_t1 = False Then
            Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable.Rows.Add(in_Row("np_id_pk"), in_Row("np_name"), in_Row("np_sort"), in_Row("TOTAL"))
        End If

    End Sub
#End Region
#Region "Sub_Promet_AddOrUpdate_NACINI_PLACANJA_SYS"
    ''' <summary>
    ''' Merges on exact sypl_name_long equality, with no rounding. The row count is taken before the
    ''' scan, and only rows already in the table are compared.
    ''' </summary>
    Public Sub Sub_Promet_I_Napojnice_AddOrUpdate_NACINI_PLACANJA_SYS(ByVal inRow As DataRow)
        Dim curr_Sys_No As Integer = Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Rows.Count
        Dim Jel_NEMA_t As Boolean = False

        Dim in_sypl_naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow("sypl_name_long"))
        Dim in_sypl_total As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("TOTAL"))

        Dim tmp_sypl_naziv As String
        Dim tmp_sypl_total As Double
        Dim i As Integer
        For i = 0 To curr_Sys_No - 1
            tmp_sypl_naziv = mod_convert_data_DB_To_APP_Get_TEXT(Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Rows(i)("sypl_name_long"))
            tmp_sypl_total = mod_convert_data_DB_To_APP_Get_DOUBLE(Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Rows(i)("TOTAL"))
            If in_sypl_naziv = tmp_sypl_naziv Then
                Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Rows(i)("TOTAL") = tmp_sypl_total + in_sypl_total
                Jel_NEMA_t = True
                Exit For
            End If
        Next

        If Jel_NEMA_t = False Then
            ' An unseen payment name with a zero TOTAL is not appended. A zero TOTAL for an
            ' existing name just adds 0.
            If in_sypl_total <> 0 Then
                Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Rows.Add(inRow("sypl_name_long"), inRow("TOTAL"))
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Matches on dj_name, not dj_id_pk, so two ids sharing a name are merged into one row. Totals
    ''' are added without rounding.
    ''' </summary>
    Public Sub Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI(ByVal inRow As DataRow)
        Dim in_dj_name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow("dj_name"))
        Dim tmp_dj_name As String
        Dim Jel_NEMA_t As Boolean = False

        For Each Row As DataRow In Me.Promet_I_Napojnice_PO_DJELATNICIMA_DTable.Rows
            tmp_dj_name = mod_convert_data_DB_To_APP_Get_TEXT(Row("dj_name"))
            If tmp_dj_name = in_dj_name Then
                Row("TOTAL") = mod_convert_data_DB_To_APP_Get_DOUBLE(Row("TOTAL")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("TOTAL"))
                Jel_NEMA_t = True
                Exit For
            End If
        Next

        If Jel_NEMA_t = False Then
            Me.Promet_I_Napojnice_PO_DJELATNICIMA_DTable.Rows.Add(inRow("dj_id_pk"), inRow("dj_name"), inRow("TOTAL"))
        End If

    End Sub


#Region "Sub_Promet_AddOrUpdate_DJELATNICI_PLACANJA_OSNOVNO_DSet"
    ''' <summary>
    ''' Finds the copied table whose TableName equals the incoming table's name and merges every
    ''' incoming row into it. Only the first same-named table is used.
    ''' </summary>
    Public Sub Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI_PLACANJA_OSNOVNO_DSet(ByVal in_Table As DataTable)

        Dim curr_t_No As Integer = Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables.Count
        Dim i As Integer
        Dim tmp_dj_name As String
        For i = 0 To curr_t_No - 1
            tmp_dj_name = Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables(i).TableName
            If tmp_dj_name = in_Table.TableName Then
                Dim tmp_Table As DataTable
                For Each Row As DataRow In in_Table.Rows
                    tmp_Table = Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables(i)
                    Call Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI_PLACANJA_OSNOVNO_Table(tmp_Table, Row)

                Next
                Exit For
            End If
        Next

    End Sub
#End Region
#Region "Sub_Promet_AddOrUpdate_DJELATNICI_PLACANJA_SYS_DSet"
    ''' <summary>
    ''' Same matching as the OSNOVNO variant, but applied to the system DataSet and merged through
    ''' the SYS table routine.
    ''' </summary>
    Public Sub Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI_PLACANJA_SYS_DSet(ByVal in_Table As DataTable)

        Dim curr_t_No As Integer = Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables.Count
        Dim i As Integer
        Dim tmp_dj_name As String
        For i = 0 To curr_t_No - 1
            tmp_dj_name = Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables(i).TableName
            If tmp_dj_name = in_Table.TableName Then
                Dim tmp_Table As DataTable
                For Each Row As DataRow In in_Table.Rows
                    tmp_Table = Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables(i)
                    Call Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI_PLACANJA_SYS_Table(tmp_Table, Row)

                Next
                Exit For
            End If
        Next

    End Sub
#End Region


    ''' <summary>
    ''' Rows are matched on np_name. A new row is given the table name as its first value, so the
    ''' target tables are expected to have an employee-name column ahead of np_name and TOTAL.
    ''' </summary>
    Public Sub Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI_PLACANJA_OSNOVNO_Table(ByRef in_table As DataTable, ByVal inRow As DataRow)
        Dim in_np_name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow("np_name"))
        Dim tmp_np_name As String
        Dim Jel_NEMA_t As Boolean = False

        For Each Row As DataRow In in_table.Rows
            tmp_np_name = mod_convert_data_DB_To_APP_Get_TEXT(Row("np_name"))
            If tmp_np_name = in_np_name Then
                Row("TOTAL") = mod_convert_data_DB_To_APP_Get_DOUBLE(Row("TOTAL")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("TOTAL"))
                Jel_NEMA_t = True
                Exit For
            End If
        Next

        If Jel_NEMA_t = False Then
            in_table.Rows.Add(in_table.TableName, inRow("np_name"), inRow("TOTAL"))
        End If

    End Sub
    ''' <summary>
    ''' The incoming row's sypl_name_long is compared with the target table's np_name column. A new
    ''' row is appended with just two values, the name and TOTAL.
    ''' </summary>
    Public Sub Sub_Promet_I_Napojnice_AddOrUpdate_DJELATNICI_PLACANJA_SYS_Table(ByRef in_table As DataTable, ByVal inRow As DataRow)
        Dim in_np_name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow("sypl_name_long"))
        Dim tmp_sypl_name As String
        Dim Jel_NEMA_t As Boolean = False

        For Each Row As DataRow In in_table.Rows
            tmp_sypl_name = mod_convert_data_DB_To_APP_Get_TEXT(Row("np_name"))
            If tmp_sypl_name = in_np_name Then
                Row("TOTAL") = mod_convert_data_DB_To_APP_Get_DOUBLE(Row("TOTAL")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("TOTAL"))
                Jel_NEMA_t = True
                Exit For
            End If
        Next

        If Jel_NEMA_t = False Then
            in_table.Rows.Add(inRow("sypl_name_long"), inRow("TOTAL"))
        End If

    End Sub


    ''' <summary>
    ''' Looks up the employee by table name only; in_Djelatnik_ID is stored on the result but not
    ''' used in the lookup. It reads the merged DataSets, so
    ''' FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet must run first.
    ''' </summary>
    Public Function Get_Promet_Napojnice_By_Djelatnik_ID(ByVal in_Djelatnik_ID As Integer, ByVal in_Djelatnik_NAME As String) As cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE

        Dim resObj As New cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE

        resObj.enum_PeriodType = Me.enum_PeriodType
        resObj.CurGrafDisplayType = Me.CurGrafTypeShow
        resObj.SelectedDay = Me.SelectedDay
        resObj.SelectedDay_Start = Me.SelectedDay_Start
        resObj.SelectedDay_End = Me.SelectedDay_End

        resObj.DJELATNIK_ID = in_Djelatnik_ID
        resObj.DJELATNIK_NAME = in_Djelatnik_NAME

        For Each Table As DataTable In Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables
            If Table.TableName = in_Djelatnik_NAME Then

                ' The table is copied, so changes made through the result object do not reach this
                ' class's DataSet.
                resObj.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable = Table.Copy
                ' Parses the sum stored in Namespace during the DataSet fill. The system table's
                ' sum is not carried over.
                resObj.tot_TOTAL = mod_convert_data_STRING_To_DOUBLE(Table.Namespace)

                Exit For
            End If
        Next
        For Each Table As DataTable In Me.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables
            If Table.TableName = in_Djelatnik_NAME Then

                resObj.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable = Table.Copy

                Exit For
            End If
        Next

        ' When no table matches the name, empty tables with np_name and TOTAL columns are
        ' supplied, so the result's tables are never Nothing.
        If resObj.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable Is Nothing Then
            resObj.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable = New DataTable
            resObj.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Columns.Add("np_name", Type.GetType("System.String"))
            resObj.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
        End If
        If resObj.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable Is Nothing Then
            resObj.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable = New DataTable
            resObj.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Columns.Add("np_name", Type.GetType("System.String"))
            resObj.PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
        End If

        Return resObj

    End Function


End Class
