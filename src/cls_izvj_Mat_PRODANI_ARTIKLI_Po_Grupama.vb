' Builds the data for a report of sold articles by group from four caller-supplied tables: article
' groups, sold articles, a tax recapitulation per group, and a recapitulation total. Each
' constructor first adds total and count columns to the groups and articles tables. It then adds a
' pseudo group for articles without a group and runs the fill methods in a fixed order: group
' totals from the recapitulation, copies onto articles, article counts per group, and copies of
' those counts back. Next it splits articles, recapitulation rows and group totals into one table
' per group inside three DataSets, matched through each table's Namespace, which holds the group
' id. Finally it builds a two-table DataSet joined by a relation for the report and sums grand
' totals into public fields.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms

''' <summary>
''' All the work happens in the constructors. The public methods read and write the shared Orig_
''' fields, so they assume those tables are already assigned and, for most of them, that the TOT_
''' columns already exist.
''' </summary>
Public Class cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama
    ''' <summary>
    ''' Group name for the pseudo group with id -1, which collects articles and recapitulation rows
    ''' without a group. The constructors and Reset_GrupaArtikalaID_Null_To_Minus1 write it into
    ''' rows.
    ''' </summary>
    Public str_GrupaArtikala_BezGrupe As String = "BEZ GRUPE"

    ''' <summary>
    ''' Set to DNEVNO by the single-date constructor, which fills only SelDate, and to PERIOD by the
    ''' range constructor, which fills only SelDate_Start and SelDate_End. The date fields a
    ''' constructor does not fill keep DateTime's default value.
    ''' </summary>
    Public enum_PeriodType As mod_CONSTANTS.Enum_Period_Type
    Public SelDate As DateTime
    Public SelDate_Start As DateTime
    Public SelDate_End As DateTime
    ''' <summary>
    ''' These fields hold the caller's own DataTable objects, not copies, so columns and rows added
    ''' by this class also appear in the caller's tables.
    ''' </summary>
    Public Orig_GrupeArtikala_DTable As DataTable
    Public Orig_Artikli_DTable As DataTable
    Public Orig_Artikli_DView As DataView
    Public Orig_Rekapitulacija_DTable As DataTable
    Public Orig_Rekapitulacija_TOTAL_DTable1 As DataTable

    ''' <summary>
    ''' Each of the first three DataSets gets one table per group, in the order of the rows in
    ''' Orig_GrupeArtikala_DTable, with the group id as Namespace and the group name as TableName.
    ''' Artikli_DataSource_DSet instead holds copies of the groups and articles tables, joined by a
    ''' relation.
    ''' </summary>
    Public Artikli_DSet As New DataSet
    Public Rekapitulacija_DSet As New DataSet
    Public Total_Values_DSet As New DataSet
    Public Artikli_DataSource_DSet As New DataSet

    Public SortBy_Index As Integer
    Public SortBy_Description As String
    Public SortBy_ColumnName As String


    ''' <summary>
    ''' Grand totals over every recapitulation row. Fill_TotalValues_From_Rekapitulacija resets and
    ''' refills them.
    ''' </summary>
    Public v__T_O_T_A_L__POV_NAK As Double = 0.0
    Public v__T_O_T_A_L__OSNOVICA As Double = 0.0
    Public v__T_O_T_A_L__PDV As Double = 0.0
    Public v__T_O_T_A_L As Double = 0.0


    ''' <summary>
    ''' REPORT CONSTRUCTOR
    ''' </summary>
    Public Sub New(ByVal in_GrupaArtikala_DTable As DataTable, ByVal in_Artikali_DTable As DataTable, ByVal RekapitulacijaDTable As DataTable, ByVal RekapitulacijaTOTALDTable As DataTable, ByVal InDate As DateTime)
        ' Any exception in the steps below is logged with this constructor's code and stops
        ' construction at that point, leaving the later fields and DataSets empty or partly
        ' filled.
        Try
            Me.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.DNEVNO
            Me.SelDate = InDate

            Me.Orig_GrupeArtikala_DTable = in_GrupaArtikala_DTable

            ' Columns.Add throws if a column of that name already exists, so passing tables that
            ' have already been through a constructor ends construction here through the catch.
            ' The new columns start as DBNull in every existing row.
            Me.Orig_GrupeArtikala_DTable.Columns.Add("TOT_POV_NAK", System.Type.GetType("System.Double"))
            Me.Orig_GrupeArtikala_DTable.Columns.Add("TOT_OSNOVICA", System.Type.GetType("System.Double"))
            Me.Orig_GrupeArtikala_DTable.Columns.Add("TOT_PDV", System.Type.GetType("System.Double"))
            Me.Orig_GrupeArtikala_DTable.Columns.Add("TOT_UKUPNO", System.Type.GetType("System.Double"))
            Me.Orig_GrupeArtikala_DTable.Columns.Add("TOT_COUNT", System.Type.GetType("System.Int32"))

            Me.Orig_Artikli_DTable = in_Artikali_DTable

            Me.Orig_Artikli_DTable.Columns.Add("TOT_POV_NAK", System.Type.GetType("System.Double"))
            Me.Orig_Artikli_DTable.Columns.Add("TOT_OSNOVICA", System.Type.GetType("System.Double"))
            Me.Orig_Artikli_DTable.Columns.Add("TOT_PDV", System.Type.GetType("System.Double"))
            Me.Orig_Artikli_DTable.Columns.Add("TOT_UKUPNO", System.Type.GetType("System.Double"))
            Me.Orig_Artikli_DTable.Columns.Add("TOT_COUNT", System.Type.GetType("System.Int32"))

            Me.Orig_Rekapitulacija_DTable = RekapitulacijaDTable
            Me.Orig_Rekapitulacija_TOTAL_DTable1 = RekapitulacijaTOTALDTable


            'Add new Column OSNOVICA Into Rekapitulacija_TOTAL_Table
            Me.Fill_Rekapitulacija_Total_Add_Osnovica_Column()


            'Check if exist Articles without Goods Group
            Dim v_isExist As Boolean = Me.IsExist_ArticleWithNoGroup()
            ' The pseudo group is added before any totals are computed, so it gets its own totals,
            ' count and per-group tables like a real group. Rows.Add fills values by position, so
            ' ga_id_pk and ga_name must be the first two columns of the groups table. Its TOT_
            ' columns are filled by the steps below.
            If v_isExist = True Then
                Me.Orig_GrupeArtikala_DTable.Rows.Add(-1, str_GrupaArtikala_BezGrupe)
            End If
            'Reset Articles without Groups to "-1"
            Me.Reset_GrupaArtikalaID_Null_To_Minus1()


            'Fill GRUPE_ARTIKALA with Total Values from Rekapitulacija_Table
            Me.Fill_TotalValues_GrupeArtikala_From_Rekapitulacija()
            'Fill LISTA_ARTIKALA with Total Values from GRUPE_ARTIKALA
            Me.Fill_TotalValues_ListaArtikala_From_GrupeArtikala()

            'Fill GRUPE_ARTIKALA with TotalCount from LISTA_ARTIKALA
            Me.Fill_TotalCount_GrupeArtikala_From_ListaArtikala()
            'Fill LISTA_ARTIKALA with TotalCount from GRUPE_ARTIKALA
            Me.Fill_TotalCount_ListaArtikala_From_GrupeArtikala()

            'TOTAL VALUES
            Me.Fill_TotalValues_From_Rekapitulacija()


            '................................................................................................................................
            Dim in_ga_id_pk As Integer
            Dim in_ga_name As String
            ' Order matters in the calls above: article totals and counts are copied from the
            ' group rows, so the group columns must be filled first. This loop then creates one
            ' empty table per group in each of the three DataSets, and the Insert methods below
            ' find those tables by the group id held in Namespace.
            For i As Integer = 0 To Me.Orig_GrupeArtikala_DTable.Rows.Count - 1
                in_ga_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_GrupeArtikala_DTable.Rows(i).Item("ga_id_pk"))
                in_ga_name = mod_convert_data_DB_To_APP_Get_TEXT(Me.Orig_GrupeArtikala_DTable.Rows(i).Item("ga_name"))

                Me.Artikli_DSet.Tables.Add(Me.Get_DTable_GrupaArtikala_ArtikliList(in_ga_id_pk, in_ga_name))
                Me.Rekapitulacija_DSet.Tables.Add(Me.Get_DTable_GrupaArtikala_RekapitulacijaPoreza(in_ga_id_pk, in_ga_name))
                Me.Total_Values_DSet.Tables.Add(Me.Get_DTable_GrupaArtikala_TotalValues(in_ga_id_pk, in_ga_name))
            Next
            '................................................................................................................................

            Me.SortBy_Index = -1
            Me.SortBy_Description = ""

            '...........................................
            'INSERT ARTICLES into corresponding DTABLE
            For i As Integer = 0 To Me.Orig_Artikli_DTable.Rows.Count - 1
                ' Each article row goes into the table whose Namespace equals its ar_grupa_fk. An
                ' article whose group has no row in the groups table is placed in no table.
                Me.InsertArticleRowsIntoDataSet(Me.Orig_Artikli_DTable.Rows(i))
            Next
            'INSERT REKAPITULACIJA ROWS into corresponding DTABLE
            For i As Integer = 0 To Me.Orig_Rekapitulacija_DTable.Rows.Count - 1
                ' Recapitulation rows are routed on their ga_id_pk, so a group's table gets one
                ' row per tax-rate row of that group.
                Me.InsertRekapitulacijaPorezaRowIntoDataSet(Me.Orig_Rekapitulacija_DTable.Rows(i))
            Next
            'INSERT TOTAL ROWS into corresponding DTABLE
            For i As Integer = 0 To Me.Orig_GrupeArtikala_DTable.Rows.Count - 1
                ' Each group row, including the pseudo group, adds one total row to the table that
                ' carries its id.
                Me.InsertTotalValueRowIntoDataSet(Me.Orig_GrupeArtikala_DTable.Rows(i))
            Next
            '...........................................

            '........................................................
            'REPORT DATA SOURCE
            Me.Artikli_DataSource_DSet.Tables.Add(Me.Orig_GrupeArtikala_DTable.Copy)
            ' Copy takes both structure and data, so the report source does not change if the
            ' original tables change later. It is taken after all fill steps so it includes the
            ' TOT_ columns and the pseudo group. Tables(0) is the groups copy and Tables(1) the
            ' articles copy.
            Me.Artikli_DataSource_DSet.Tables.Add(Me.Orig_Artikli_DTable.Copy)

            'Set the PrimaryKey column.
            Dim columns(0) As DataColumn
            ' Making ga_id_pk the primary key requires its values to be unique and not null. A
            ' duplicate group id throws here and is logged by the catch.
            columns(0) = Artikli_DataSource_DSet.Tables(0).Columns("ga_id_pk")

            'Set the PrimaryKey for the Table.
            Me.Artikli_DataSource_DSet.Tables(0).PrimaryKey = columns

            ' Create a data relation object.
            Dim relPorudzbinaStavka As New DataRelation("KeyVeza", _
                                                        Me.Artikli_DataSource_DSet.Tables(0).Columns("ga_id_pk"), _
                                                        Me.Artikli_DataSource_DSet.Tables(1).Columns("ar_grupa_fk"))
            ' Adding the relation also creates a foreign key constraint by default, so every
            ' non-null ar_grupa_fk in the articles copy must match a group id. That is why
            ' articles without a group were first reset to -1 and given the -1 pseudo group. The
            ' report can then reach each group's articles through the relation named KeyVeza.
            Me.Artikli_DataSource_DSet.Relations.Add(relPorudzbinaStavka)
            '........................................................

            Me.Orig_Artikli_DView = Me.Orig_Artikli_DTable.DefaultView

        Catch ex As Exception
            ' The logged code tells this constructor apart from the range constructor, which logs
            ' its own code.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454000" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' REPORT CONSTRUCTOR
    ''' </summary>
    Public Sub New(ByVal in_GrupaArtikala_DTable As DataTable, ByVal in_Artikali_DTable As DataTable, ByVal RekapitulacijaDTable As DataTable, ByVal RekapitulacijaTOTALDTable As DataTable, ByVal InDate_START As DateTime, ByVal InDate_END As DateTime)
        ' Same sequence as the single-date constructor; only the period type, the stored dates and
        ' the logged error code differ, so a change to one must be mirrored in the other.
        Try
            Me.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.PERIOD
            Me.SelDate_Start = InDate_START
            Me.SelDate_End = InDate_END

            Me.Orig_GrupeArtikala_DTable = in_GrupaArtikala_DTable

            Me.Orig_GrupeArtikala_DTable.Columns.Add("TOT_POV_NAK", System.Type.GetType("System.Double"))
            Me.Orig_GrupeArtikala_DTable.Columns.Add("TOT_OSNOVICA", System.Type.GetType("System.Double"))
            Me.Orig_GrupeArtikala_DTable.Columns.Add("TOT_PDV", System.Type.GetType("System.Double"))
            Me.Orig_GrupeArtikala_DTable.Columns.Add("TOT_UKUPNO", System.Type.GetType("System.Double"))
            Me.Orig_GrupeArtikala_DTable.Columns.Add("TOT_COUNT", System.Type.GetType("System.Int32"))

            Me.Orig_Artikli_DTable = in_Artikali_DTable

            Me.Orig_Artikli_DTable.Columns.Add("TOT_POV_NAK", System.Type.GetType("System.Double"))
            Me.Orig_Artikli_DTable.Columns.Add("TOT_OSNOVICA", System.Type.GetType("System.Double"))
            Me.Orig_Artikli_DTable.Columns.Add("TOT_PDV", System.Type.GetType("System.Double"))
            Me.Orig_Artikli_DTable.Columns.Add("TOT_UKUPNO", System.Type.GetType("System.Double"))
            Me.Orig_Artikli_DTable.Columns.Add("TOT_COUNT", System.Type.GetType("System.Int32"))

            Me.Orig_Rekapitulacija_DTable = RekapitulacijaDTable
            Me.Orig_Rekapitulacija_TOTAL_DTable1 = RekapitulacijaTOTALDTable


            'Add new Column OSNOVICA Into Rekapitulacija_TOTAL_Table
            Me.Fill_Rekapitulacija_Total_Add_Osnovica_Column()


            'Check if exist Articles without Goods Group
            Dim v_isExist As Boolean = Me.IsExist_ArticleWithNoGroup()
            ' As in the other constructor, the pseudo group row must exist before the fill steps
            ' and before the relation is created at the end, or articles with group -1 would break
            ' the foreign key constraint.
            If v_isExist = True Then
                Me.Orig_GrupeArtikala_DTable.Rows.Add(-1, str_GrupaArtikala_BezGrupe)
            End If
            'Reset Articles without Groups to "-1"
            Me.Reset_GrupaArtikalaID_Null_To_Minus1()


            'Fill GRUPE_ARTIKALA with Total Values from Rekapitulacija_Table
            Me.Fill_TotalValues_GrupeArtikala_From_Rekapitulacija()
            'Fill LISTA_ARTIKALA with Total Values from GRUPE_ARTIKALA
            Me.Fill_TotalValues_ListaArtikala_From_GrupeArtikala()

            'Fill GRUPE_ARTIKALA with TotalCount from LISTA_ARTIKALA
            Me.Fill_TotalCount_GrupeArtikala_From_ListaArtikala()
            'Fill LISTA_ARTIKALA with TotalCount from GRUPE_ARTIKALA
            Me.Fill_TotalCount_ListaArtikala_From_GrupeArtikala()

            'TOTAL VALUES
            Me.Fill_TotalValues_From_Rekapitulacija()


            '................................................................................................................................
            Dim in_ga_id_pk As Integer
            Dim in_ga_name As String
            For i As Integer = 0 To Me.Orig_GrupeArtikala_DTable.Rows.Count - 1
                in_ga_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_GrupeArtikala_DTable.Rows(i).Item("ga_id_pk"))
                in_ga_name = mod_convert_data_DB_To_APP_Get_TEXT(Me.Orig_GrupeArtikala_DTable.Rows(i).Item("ga_name"))

                Me.Artikli_DSet.Tables.Add(Me.Get_DTable_GrupaArtikala_ArtikliList(in_ga_id_pk, in_ga_name))
                Me.Rekapitulacija_DSet.Tables.Add(Me.Get_DTable_GrupaArtikala_RekapitulacijaPoreza(in_ga_id_pk, in_ga_name))
                Me.Total_Values_DSet.Tables.Add(Me.Get_DTable_GrupaArtikala_TotalValues(in_ga_id_pk, in_ga_name))
            Next
            '................................................................................................................................

            Me.SortBy_Index = -1
            Me.SortBy_Description = ""

            '...........................................
            'INSERT ARTICLES into corresponding DTABLE
            For i As Integer = 0 To Me.Orig_Artikli_DTable.Rows.Count - 1
                Me.InsertArticleRowsIntoDataSet(Me.Orig_Artikli_DTable.Rows(i))
            Next
            'INSERT REKAPITULACIJA ROWS into corresponding DTABLE
            For i As Integer = 0 To Me.Orig_Rekapitulacija_DTable.Rows.Count - 1
                Me.InsertRekapitulacijaPorezaRowIntoDataSet(Me.Orig_Rekapitulacija_DTable.Rows(i))
            Next
            'INSERT TOTAL ROWS into corresponding DTABLE
            For i As Integer = 0 To Me.Orig_GrupeArtikala_DTable.Rows.Count - 1
                Me.InsertTotalValueRowIntoDataSet(Me.Orig_GrupeArtikala_DTable.Rows(i))
            Next
            '...........................................

            '........................................................
            'REPORT DATA SOURCE
            Me.Artikli_DataSource_DSet.Tables.Add(Me.Orig_GrupeArtikala_DTable.Copy)
            Me.Artikli_DataSource_DSet.Tables.Add(Me.Orig_Artikli_DTable.Copy)

            'Set the PrimaryKey column.
            Dim columns(0) As DataColumn
            columns(0) = Artikli_DataSource_DSet.Tables(0).Columns("ga_id_pk")

            'Set the PrimaryKey for the Table.
            Me.Artikli_DataSource_DSet.Tables(0).PrimaryKey = columns

            ' Create a data relation object.
            Dim relPorudzbinaStavka As New DataRelation("KeyVeza", _
                                                        Me.Artikli_DataSource_DSet.Tables(0).Columns("ga_id_pk"), _
                                                        Me.Artikli_DataSource_DSet.Tables(1).Columns("ar_grupa_fk"))
            Me.Artikli_DataSource_DSet.Relations.Add(relPorudzbinaStavka)
            '........................................................

            Me.Orig_Artikli_DView = Me.Orig_Artikli_DTable.DefaultView

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454001" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Add new Column OSNOVICA Into Rekapitulacija_TOTAL_Table
    ''' </summary>
    Public Sub Fill_Rekapitulacija_Total_Add_Osnovica_Column()
        ' Works only on the recapitulation total table: it adds OSNOVICA and sets it in each row
        ' to TOTAL minus POV_NAK minus PDV, rounded to two decimals. For example, TOTAL 117.00,
        ' POV_NAK 0.50 and PDV 16.93 give 99.57. The per-group methods read OSNOVICA from the
        ' other recapitulation table, which must already carry that column when it arrives.
        Dim v_TOTAL As Double
        Dim v_POV_NAK As Double
        Dim v_PDV As Double

        Try
            ' Can only succeed once per table, because Columns.Add throws when OSNOVICA already
            ' exists.
            Me.Orig_Rekapitulacija_TOTAL_DTable1.Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))

            For Each row As DataRow In Me.Orig_Rekapitulacija_TOTAL_DTable1.Rows
                v_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL"))
                v_POV_NAK = mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("POV_NAK"))
                v_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("PDV"))

                row.Item("OSNOVICA") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(v_TOTAL - v_POV_NAK - v_PDV, 2)
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fill ITEMS(GRUPE_ARTIKALA) with Total Values from Rekapitulacija_Table   (POV_NAK, OSNOVICA, PDV, TOTAL)
    ''' </summary>
    Public Sub Fill_TotalValues_GrupeArtikala_From_Rekapitulacija()
        Try
            Dim i As Integer
            ' For each group row, this scans every recapitulation row and sums the four amounts of
            ' the rows whose ga_id_pk matches, so the cost grows with groups times recapitulation
            ' rows. For example, two rows for group 3 with TOTAL 10.00 and 5.50 give TOT_UKUPNO
            ' 15.50.
            Dim v_GrupeCount As Integer = Me.Orig_GrupeArtikala_DTable.Rows.Count
            Dim v_RecapCount As Integer = Me.Orig_Rekapitulacija_DTable.Rows.Count
            Dim v_tot_pov_nak As Double
            Dim v_tot_osnovica As Double
            Dim v_tot_pdv As Double
            Dim v_tot_ukupno As Double
            Dim v_ga_id_pk As Integer


            For n As Integer = 0 To v_GrupeCount - 1
                v_ga_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_GrupeArtikala_DTable.Rows(n).Item("ga_id_pk"))
                ' Reset for each group so sums do not carry over from the previous group. A group
                ' with no matching rows therefore gets 0.0 in all four columns rather than DBNull.
                v_tot_pov_nak = 0.0
                v_tot_osnovica = 0.0
                v_tot_pdv = 0.0
                v_tot_ukupno = 0.0

                For i = 0 To v_RecapCount - 1
                    If v_ga_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_Rekapitulacija_DTable.Rows(i).Item("ga_id_pk")) Then
                        v_tot_pov_nak += mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_Rekapitulacija_DTable.Rows(i).Item("POV_NAK"))
                        v_tot_osnovica += mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_Rekapitulacija_DTable.Rows(i).Item("OSNOVICA"))
                        v_tot_pdv += mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_Rekapitulacija_DTable.Rows(i).Item("PDV"))
                        v_tot_ukupno += mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_Rekapitulacija_DTable.Rows(i).Item("TOTAL"))
                    End If

                Next

                Me.Orig_GrupeArtikala_DTable.Rows(n).Item("TOT_POV_NAK") = v_tot_pov_nak
                Me.Orig_GrupeArtikala_DTable.Rows(n).Item("TOT_OSNOVICA") = v_tot_osnovica
                Me.Orig_GrupeArtikala_DTable.Rows(n).Item("TOT_PDV") = v_tot_pdv
                Me.Orig_GrupeArtikala_DTable.Rows(n).Item("TOT_UKUPNO") = v_tot_ukupno
            Next
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fill ITEMS(GRUPE_ARTIKALA) with TotalCount from LISTA_ARTIKALA
    ''' </summary>
    Public Sub Fill_TotalCount_GrupeArtikala_From_ListaArtikala()
        Try
            Dim i As Integer
            ' Counts the article rows whose ar_grupa_fk equals each group's id. For example, three
            ' articles in group 7 give TOT_COUNT 3, and a group without articles gets 0. Articles
            ' already reset to -1 count toward the pseudo group.
            Dim v_GrupeCount As Integer = Me.Orig_GrupeArtikala_DTable.Rows.Count
            Dim v_ArtikliCount As Integer = Me.Orig_Artikli_DTable.Rows.Count
            Dim v_tot_count As Integer
            Dim v_ga_id_pk As Integer

            For n As Integer = 0 To v_GrupeCount - 1
                v_ga_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_GrupeArtikala_DTable.Rows(n).Item("ga_id_pk"))
                v_tot_count = 0

                For i = 0 To v_ArtikliCount - 1
                    If v_ga_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_Artikli_DTable.Rows(i).Item("ar_grupa_fk")) Then
                        v_tot_count += 1
                    End If
                Next

                Me.Orig_GrupeArtikala_DTable.Rows(n).Item("TOT_COUNT") = v_tot_count
            Next
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fill ITEMS(LISTA_ARTIKALA) with Total Values from GRUPE_ARTIKALA  (POV_NAK, OSNOVICA, PDV, TOTAL)
    ''' </summary>
    Public Sub Fill_TotalValues_ListaArtikala_From_GrupeArtikala()
        Try
            Dim i As Integer
            ' Copies each group's four totals onto every article row of that group, so an article
            ' row carries its group's totals, not its own. Article rows whose ar_grupa_fk matches
            ' no group keep DBNull in these columns. This must run after
            ' Fill_TotalValues_GrupeArtikala_From_Rekapitulacija, because it reads the group TOT_
            ' columns.
            Dim v_GrupeCount As Integer = Me.Orig_GrupeArtikala_DTable.Rows.Count
            Dim v_ArtikliCount As Integer = Me.Orig_Artikli_DTable.Rows.Count
            Dim v_tot_pov_nak As Double
            Dim v_tot_osnovica As Double
            Dim v_tot_pdv As Double
            Dim v_tot_ukupno As Double
            Dim v_ga_id_pk As Integer

            For n As Integer = 0 To v_GrupeCount - 1
                v_ga_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_GrupeArtikala_DTable.Rows(n).Item("ga_id_pk"))
                v_tot_pov_nak = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_GrupeArtikala_DTable.Rows(n).Item("TOT_POV_NAK"))
                v_tot_osnovica = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_GrupeArtikala_DTable.Rows(n).Item("TOT_OSNOVICA"))
                v_tot_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_GrupeArtikala_DTable.Rows(n).Item("TOT_PDV"))
                v_tot_ukupno = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_GrupeArtikala_DTable.Rows(n).Item("TOT_UKUPNO"))

                For i = 0 To v_ArtikliCount - 1
                    If v_ga_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_Artikli_DTable.Rows(i).Item("ar_grupa_fk")) Then
                        Me.Orig_Artikli_DTable.Rows(i).Item("TOT_POV_NAK") = v_tot_pov_nak
                        Me.Orig_Artikli_DTable.Rows(i).Item("TOT_OSNOVICA") = v_tot_osnovica
                        Me.Orig_Artikli_DTable.Rows(i).Item("TOT_PDV") = v_tot_pdv
                        Me.Orig_Artikli_DTable.Rows(i).Item("TOT_UKUPNO") = v_tot_ukupno
                    End If

                Next
            Next
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fill ITEMS(LISTA_ARTIKALA) with TotalCount from GRUPE_ARTIKALA
    ''' </summary>
    Public Sub Fill_TotalCount_ListaArtikala_From_GrupeArtikala()
        Try
            Dim i As Integer
            ' Copies each group's TOT_COUNT to each of its article rows. It must follow
            ' Fill_TotalCount_GrupeArtikala_From_ListaArtikala, or DBNull would be copied instead
            ' of the count.
            Dim v_GrupeCount As Integer = Me.Orig_GrupeArtikala_DTable.Rows.Count
            Dim v_ArtikliCount As Integer = Me.Orig_Artikli_DTable.Rows.Count
            Dim v_ga_id_pk As Integer

            For n As Integer = 0 To v_GrupeCount - 1
                v_ga_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_GrupeArtikala_DTable.Rows(n).Item("ga_id_pk"))

                For i = 0 To v_ArtikliCount - 1
                    If v_ga_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_Artikli_DTable.Rows(i).Item("ar_grupa_fk")) Then
                        Me.Orig_Artikli_DTable.Rows(i).Item("TOT_COUNT") = Me.Orig_GrupeArtikala_DTable.Rows(n).Item("TOT_COUNT")
                    End If
                Next
            Next
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Total Values from Rekapitulacija_Table   (POV_NAK, OSNOVICA, PDV, TOTAL)
    ''' </summary>
    Public Sub Fill_TotalValues_From_Rekapitulacija()
        Try
            Dim i As Integer
            Dim v_RecapCount As Integer = Me.Orig_Rekapitulacija_DTable.Rows.Count
            ' Resetting the fields first means a repeated call recomputes the totals instead of
            ' adding to the earlier sums.
            Me.v__T_O_T_A_L__POV_NAK = 0.0
            Me.v__T_O_T_A_L__OSNOVICA = 0.0
            Me.v__T_O_T_A_L__PDV = 0.0
            Me.v__T_O_T_A_L = 0.0

            ' Sums every recapitulation row regardless of group. These totals equal the sums of
            ' the per-group TOT_ values whenever each ga_id_pk in the recapitulation matches
            ' exactly one group row.
            For i = 0 To v_RecapCount - 1
                Me.v__T_O_T_A_L__POV_NAK += mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_Rekapitulacija_DTable.Rows(i).Item("POV_NAK"))
                Me.v__T_O_T_A_L__OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_Rekapitulacija_DTable.Rows(i).Item("OSNOVICA"))
                Me.v__T_O_T_A_L__PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_Rekapitulacija_DTable.Rows(i).Item("PDV"))
                Me.v__T_O_T_A_L += mod_convert_data_DB_To_APP_Get_DOUBLE(Me.Orig_Rekapitulacija_DTable.Rows(i).Item("TOTAL"))
            Next
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454006" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' INSERT ARTICLES into corresponding DTABLE
    ''' </summary>
    Public Sub InsertArticleRowsIntoDataSet(ByVal inRow As DataRow)
        Try
            ' The article's ar_grupa_fk is compared as text with each table's Namespace, which
            ' Get_DTable_GrupaArtikala_ArtikliList set to the group id. Every table is checked, so
            ' the search is linear in the number of groups.
            Dim artikal_ar_grupa_fk As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("ar_grupa_fk"))

            For i As Integer = 0 To Me.Artikli_DSet.Tables.Count - 1
                If Me.Artikli_DSet.Tables(i).Namespace = artikal_ar_grupa_fk.ToString Then
                    ' Values are added by position and must follow the column order of
                    ' Get_DTable_GrupaArtikala_ArtikliList; for example, the source column Total
                    ' fills TOTAL. The article row's TOT_ columns are not carried into the
                    ' per-group table.
                    Me.Artikli_DSet.Tables(i).Rows.Add(inRow.Item("ar_sifra"), inRow.Item("ar_naziv"), inRow.Item("Kolicina"), inRow.Item("Total"), inRow.Item("POV_NAK"), inRow.Item("PDV"), inRow.Item("ar_grupa_fk"), inRow.Item("ga_name"), inRow.Item("rs_cijena"))
                End If
            Next
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' INSERT REKAPITULACIJA ROWS into corresponding DTABLE
    ''' </summary>
    Public Sub InsertRekapitulacijaPorezaRowIntoDataSet(ByVal inRow As DataRow)
        Try
            Dim artikal_ga_id_pk As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("ga_id_pk"))

            For i As Integer = 0 To Me.Rekapitulacija_DSet.Tables.Count - 1
                If Me.Rekapitulacija_DSet.Tables(i).Namespace = artikal_ga_id_pk.ToString Then
                    ' Values are added by position and must follow the column order of
                    ' Get_DTable_GrupaArtikala_RekapitulacijaPoreza. A row goes into every table
                    ' whose Namespace matches its group id.
                    Me.Rekapitulacija_DSet.Tables(i).Rows.Add(inRow.Item("TOTAL"), inRow.Item("POV_NAK"), inRow.Item("OSNOVICA"), inRow.Item("PDV"), inRow.Item("gpdv_name"), inRow.Item("gpdv_postotak"), inRow.Item("rs_gpdv_id_fk"), inRow.Item("ga_id_pk"), inRow.Item("ga_name"))
                End If
            Next
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' INSERT TOTAL ROWS into corresponding DTABLE
    ''' </summary>
    Public Sub InsertTotalValueRowIntoDataSet(ByVal inRow As DataRow)
        Try
            Dim artikal_ga_id_pk As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("ga_id_pk"))

            For i As Integer = 0 To Me.Total_Values_DSet.Tables.Count - 1
                If Me.Total_Values_DSet.Tables(i).Namespace = artikal_ga_id_pk.ToString Then
                    ' Values follow the column order of Get_DTable_GrupaArtikala_TotalValues,
                    ' where TOT_OSNOVICA comes before TOT_POV_NAK, unlike in the groups table.
                    Me.Total_Values_DSet.Tables(i).Rows.Add(inRow.Item("ga_id_pk"), inRow.Item("ga_name"), inRow.Item("TOT_OSNOVICA"), inRow.Item("TOT_POV_NAK"), inRow.Item("TOT_PDV"), inRow.Item("TOT_UKUPNO"))
                End If
            Next
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Get Table Structure FOR ARTIKLI GRUPE ARTIKALA
    ''' </summary>
    Private Function Get_DTable_GrupaArtikala_ArtikliList(ByVal in_GrupaArtikalaID As Integer, ByVal in_GrupaArtikalaName As String) As DataTable
        Try
            Dim tabela As New DataTable
            tabela.TableName = in_GrupaArtikalaName
            ' Namespace is a string, so the integer id is stored as its decimal text, the same
            ' form the Insert methods compare against through ToString; id -1 becomes "-1".
            ' TableName carries the group name for display.
            tabela.Namespace = in_GrupaArtikalaID

            tabela.Columns.Add("ar_sifra", System.Type.GetType("System.String"))
            tabela.Columns.Add("ar_naziv", System.Type.GetType("System.String"))
            tabela.Columns.Add("Kolicina", System.Type.GetType("System.Double"))
            tabela.Columns.Add("TOTAL", System.Type.GetType("System.Double"))
            tabela.Columns.Add("POV_NAK", System.Type.GetType("System.Double"))
            tabela.Columns.Add("PDV", System.Type.GetType("System.Double"))
            tabela.Columns.Add("ar_grupa_fk", System.Type.GetType("System.Int32"))
            tabela.Columns.Add("ga_name", System.Type.GetType("System.String"))
            tabela.Columns.Add("rs_cijena", System.Type.GetType("System.Double"))

            Return tabela
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454010" & vbNewLine & ex.ToString)
            ' On failure the error is logged and Nothing is returned to the constructor loop,
            ' which passes the result straight to Tables.Add.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Get Table Structure FOR REKAPITULACIJA PDV
    ''' </summary>
    Private Function Get_DTable_GrupaArtikala_RekapitulacijaPoreza(ByVal in_GrupaArtikalaID As Integer, ByVal in_GrupaArtikalaName As String)
        Try
            Dim tabela As New DataTable
            tabela.TableName = in_GrupaArtikalaName
            ' Same pattern as the article table builder: Namespace holds the group id that
            ' InsertRekapitulacijaPorezaRowIntoDataSet compares against.
            tabela.Namespace = in_GrupaArtikalaID

            tabela.Columns.Add("TOTAL", System.Type.GetType("System.Double"))
            tabela.Columns.Add("POV_NAK", System.Type.GetType("System.Double"))
            tabela.Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))
            tabela.Columns.Add("PDV", System.Type.GetType("System.Double"))
            tabela.Columns.Add("gpdv_name", System.Type.GetType("System.String"))
            tabela.Columns.Add("gpdv_postotak", System.Type.GetType("System.Double"))
            tabela.Columns.Add("rs_gpdv_id_fk", System.Type.GetType("System.Int32"))
            tabela.Columns.Add("ga_id_pk", System.Type.GetType("System.Int32"))
            tabela.Columns.Add("ga_name", System.Type.GetType("System.String"))

            Return tabela
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454011" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Get Table Structure FOR TOTAL VALUES 
    ''' </summary>
    Private Function Get_DTable_GrupaArtikala_TotalValues(ByVal in_GrupaArtikalaID As Integer, ByVal in_GrupaArtikalaName As String) As DataTable
        Try
            Dim tabela As New DataTable
            tabela.TableName = in_GrupaArtikalaName
            ' Namespace holds the group id that InsertTotalValueRowIntoDataSet compares against.
            tabela.Namespace = in_GrupaArtikalaID

            tabela.Columns.Add("ga_id_pk", System.Type.GetType("System.Int32"))
            tabela.Columns.Add("ga_name", System.Type.GetType("System.String"))
            tabela.Columns.Add("TOT_OSNOVICA", System.Type.GetType("System.Double"))
            tabela.Columns.Add("TOT_POV_NAK", System.Type.GetType("System.Double"))
            tabela.Columns.Add("TOT_PDV", System.Type.GetType("System.Double"))
            tabela.Columns.Add("TOT_UKUPNO", System.Type.GetType("System.Double"))

            Return tabela
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454012" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reset Articles without Groups to "-1"
    ''' </summary>
    Public Sub Reset_GrupaArtikalaID_Null_To_Minus1()
        Try
            Dim i As Integer
            Dim i_RecapCount As Integer
            Dim i_ArticleCount As Integer

            ' Rows whose group value converts to -1 are rewritten with a literal -1 and the pseudo
            ' group name, in both the recapitulation and the article tables. The later integer
            ' comparisons, the Namespace match and the report relation then all see the same -1 as
            ' the pseudo group row.
            i_RecapCount = Me.Orig_Rekapitulacija_DTable.Rows.Count

            For i = 0 To i_RecapCount - 1
                If mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_Rekapitulacija_DTable.Rows(i).Item("ga_id_pk")) = -1 Then
                    Me.Orig_Rekapitulacija_DTable.Rows(i).Item("ga_id_pk") = -1
                    Me.Orig_Rekapitulacija_DTable.Rows(i).Item("ga_name") = str_GrupaArtikala_BezGrupe
                End If
            Next

            i_ArticleCount = Me.Orig_Artikli_DTable.Rows.Count

            For i = 0 To i_ArticleCount - 1
                If mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_Artikli_DTable.Rows(i).Item("ar_grupa_fk")) = -1 Then
                    Me.Orig_Artikli_DTable.Rows(i).Item("ar_grupa_fk") = -1
                    Me.Orig_Artikli_DTable.Rows(i).Item("ga_name") = str_GrupaArtikala_BezGrupe
                End If
            Next

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Check if exist Articles without Goods Group
    ''' </summary>
    Public Function IsExist_ArticleWithNoGroup() As Boolean
        Try
            Dim b_Return As Boolean = False
            Dim i As Integer
            Dim i_ArticleCount As Integer

            i_ArticleCount = Me.Orig_Artikli_DTable.Rows.Count

            ' Stops at the first article whose ar_grupa_fk converts to -1. An empty articles table
            ' gives False.
            For i = 0 To i_ArticleCount - 1
                If mod_convert_data_DB_To_APP_Get_INTEGER(Me.Orig_Artikli_DTable.Rows(i).Item("ar_grupa_fk")) = -1 Then
                    b_Return = True
                    Exit For
                End If
            Next

            Return b_Return
        Catch ex As Exception
            ' After logging, the function reaches its end without a Return, so Visual Basic
            ' returns False and the constructor adds no pseudo group.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("20454014" & vbNewLine & ex.ToString)
        End Try
    End Function

End Class
