' Builds a per-tax-group summary from input tables. Each constructor first sums grand totals:
' quantity from the article rows, and the other amounts from the recap table. It then builds a
' DataSet of copied group and article tables, linked from gpdv_id_pk to rs_gpdv_id_fk. The helper
' calls must run in constructor order. INIT_DATASET adds and zeroes the group total columns,
' FILL_DATASET_TOTAL_VALUES adds each article's amounts into its group, Fill_OSNOVICA_VALUE
' derives the base from those sums, and Fill_TOTAL_INTO_MAIN_ARTICLE_TABLE copies the finished
' group totals onto every article row.
Imports System.Data
Public Class cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama
    Public enum_PeriodType As Enum_Period_Type
    Public SelDate As DateTime
    Public SelDate_Start As DateTime
    Public SelDate_End As DateTime

    ''' <summary>
    ''' The constructors point these at the caller's tables, not copies. The DataSet works on
    ''' copies, so its computed columns never reach these tables.
    ''' </summary>
    Public PDV_Grupe_DataTable_FULL As New DataTable
    Public ArticlesDataTable_FULL As New DataTable
    ''' <summary>
    ''' Set to the input article table's DefaultView, so it shows the caller's rows, not the copy in
    ''' the DataSet that receives the TOT_ values.
    ''' </summary>
    Public ArticlesDView_FULL As New DataView
    Public RekapitulacijaPoreza_DTable_FULL As New DataTable
    Public Artikli_PoPoreznimGrupama_DSet As New DataSet

    ''' <summary>
    ''' Grand totals are independent of the per-group sums: quantity comes from the article rows,
    ''' the rest from the table passed as RekapitulacijaTOTALDTable.
    ''' </summary>
    Public v__T_O_T_A_L__KOLICINA As Double = 0
    Public v__T_O_T_A_L__POV_NAK As Double = 0
    Public v__T_O_T_A_L__OSNOVICA As Double = 0
    Public v__T_O_T_A_L__PDV As Double = 0
    Public v__T_O_T_A_L As Double = 0

    Public SortBy_Index As Integer
    Public SortBy_Description As String

    'FOR DAY CONSTRUCTOR
    Public Sub New(ByVal in_GrupaPDV_DTable As DataTable,
                   ByVal in_Artikali_DTable As DataTable,
                   ByVal RekapitulacijaDTable As DataTable,
                   RekapitulacijaTOTALDTable As DataTable,
                   InDate As DateTime)
        ' Only SelDate is set here; SelDate_Start and SelDate_End keep their default values in
        ' this day variant.
        SelDate = InDate

        PDV_Grupe_DataTable_FULL = in_GrupaPDV_DTable
        ArticlesDataTable_FULL = in_Artikali_DTable
        ArticlesDView_FULL = ArticlesDataTable_FULL.DefaultView
        RekapitulacijaPoreza_DTable_FULL = RekapitulacijaTOTALDTable
        SortBy_Index = 0
        SortBy_Description = ""

        v__T_O_T_A_L__KOLICINA = 0
        v__T_O_T_A_L__POV_NAK = 0
        v__T_O_T_A_L__OSNOVICA = 0
        v__T_O_T_A_L__PDV = 0
        v__T_O_T_A_L = 0

        Dim Row As Integer
        ' An empty recap table leaves all four totals at 0.
        For Row = 0 To RekapitulacijaPoreza_DTable_FULL.Rows.Count - 1 Step 1
            v__T_O_T_A_L__POV_NAK += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(Row).Item("POV_NAK"))
            v__T_O_T_A_L__OSNOVICA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(Row).Item("OSNOVICA"))
            v__T_O_T_A_L__PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(Row).Item("PDV"))
            v__T_O_T_A_L += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(Row).Item("TOTAL"))
        Next

        For Row = 0 To ArticlesDataTable_FULL.Rows.Count - 1 Step 1
            v__T_O_T_A_L__KOLICINA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ArticlesDataTable_FULL.Rows(Row).Item("Kolicina"))
        Next

        ' The order matters: totals must accumulate into zeroed columns before the base is derived
        ' and before the totals are copied to article rows.
        INIT_DATASET()
        FILL_DATASET_TOTAL_VALUES()
        Fill_OSNOVICA_VALUE()
        Fill_TOTAL_INTO_MAIN_ARTICLE_TABLE()
    End Sub

    'FOR PERIOD CONSTRUCTOR
    Public Sub New(ByVal in_GrupaPDV_DTable As DataTable,
                   ByVal in_Artikali_DTable As DataTable,
                   ByVal RekapitulacijaDTable As DataTable,
                   RekapitulacijaTOTALDTable As DataTable,
                   InDateStart As DateTime,
                   InDateEnd As DateTime)
        ' Same as the day constructor, except that it stores a start and end date instead of
        ' SelDate.
        SelDate_Start = InDateStart
        SelDate_End = InDateEnd

        PDV_Grupe_DataTable_FULL = in_GrupaPDV_DTable
        ArticlesDataTable_FULL = in_Artikali_DTable
        ArticlesDView_FULL = ArticlesDataTable_FULL.DefaultView
        RekapitulacijaPoreza_DTable_FULL = RekapitulacijaTOTALDTable
        SortBy_Index = 0
        SortBy_Description = ""

        v__T_O_T_A_L__KOLICINA = 0
        v__T_O_T_A_L__POV_NAK = 0
        v__T_O_T_A_L__OSNOVICA = 0
        v__T_O_T_A_L__PDV = 0
        v__T_O_T_A_L = 0

        Dim Row As Integer
        For Row = 0 To RekapitulacijaPoreza_DTable_FULL.Rows.Count - 1 Step 1
            v__T_O_T_A_L__POV_NAK += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(Row).Item("POV_NAK"))
            v__T_O_T_A_L__OSNOVICA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(Row).Item("OSNOVICA"))
            v__T_O_T_A_L__PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(Row).Item("PDV"))
            v__T_O_T_A_L += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(Row).Item("TOTAL"))
        Next

        For Row = 0 To ArticlesDataTable_FULL.Rows.Count - 1 Step 1
            v__T_O_T_A_L__KOLICINA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ArticlesDataTable_FULL.Rows(Row).Item("Kolicina"))
        Next

        INIT_DATASET()
        FILL_DATASET_TOTAL_VALUES()
        Fill_OSNOVICA_VALUE()
        Fill_TOTAL_INTO_MAIN_ARTICLE_TABLE()
    End Sub

    Sub INIT_DATASET()
        ' A fresh DataSet on each call means the relation name is never added twice if this runs
        ' again.
        Artikli_PoPoreznimGrupama_DSet = New DataSet

        Artikli_PoPoreznimGrupama_DSet.Tables.Add(PDV_Grupe_DataTable_FULL.Copy)
        Artikli_PoPoreznimGrupama_DSet.Tables.Add(ArticlesDataTable_FULL.Copy)

        ' New Double columns start as DBNull, so the loop below sets them to 0 to give the later
        ' additions a numeric starting value.
        Artikli_PoPoreznimGrupama_DSet.Tables(0).Columns.Add("Tot_OSNOVICA", Type.GetType("System.Double"))
        Artikli_PoPoreznimGrupama_DSet.Tables(0).Columns.Add("Tot_PDV", Type.GetType("System.Double"))
        Artikli_PoPoreznimGrupama_DSet.Tables(0).Columns.Add("Tot_POV_NAK", Type.GetType("System.Double"))
        Artikli_PoPoreznimGrupama_DSet.Tables(0).Columns.Add("Tot_UKUPNO", Type.GetType("System.Double"))

        For Each PoreznaGrRow As DataRow In Artikli_PoPoreznimGrupama_DSet.Tables(0).Rows
            PoreznaGrRow.Item("Tot_OSNOVICA") = 0
            PoreznaGrRow.Item("Tot_PDV") = 0
            PoreznaGrRow.Item("Tot_POV_NAK") = 0
            PoreznaGrRow.Item("Tot_UKUPNO") = 0
        Next

        'CONFIGURE KEYS
        Dim dc(0) As Data.DataColumn
        dc(0) = Artikli_PoPoreznimGrupama_DSet.Tables(0).Columns("gpdv_id_pk")
        ' The key makes gpdv_id_pk unique and non-null, so duplicate or null group IDs in the
        ' input raise an exception here.
        Artikli_PoPoreznimGrupama_DSet.Tables(0).PrimaryKey = dc

        'CONFIGURE RELATION
        Dim relation As DataRelation
        ' By default the relation adds a foreign-key constraint. Adding it throws if an article's
        ' rs_gpdv_id_fk matches no group ID, or if the two column types differ.
        relation = New DataRelation("KeyVeza",
                                    Artikli_PoPoreznimGrupama_DSet.Tables(0).Columns("gpdv_id_pk"),
                                    Artikli_PoPoreznimGrupama_DSet.Tables(1).Columns("rs_gpdv_id_fk"))
        Artikli_PoPoreznimGrupama_DSet.Relations.Add(relation)
    End Sub

    Sub FILL_DATASET_TOTAL_VALUES()
        For Each ArticleRow As DataRow In Artikli_PoPoreznimGrupama_DSet.Tables(1).Rows
            InsertOrUpdate_TOTAL_VALUE(ArticleRow)
        Next
    End Sub

    ''' <summary>
    ''' Adds the row's PDV, POV_NAK and TOTAL into the matching group's Tot_PDV, Tot_POV_NAK and
    ''' Tot_UKUPNO; the base is derived later, not summed here. Example: two articles with TOTAL 125
    ''' and 50, PDV 25 and 10, POV_NAK 0.5 and 0 leave their group at 175, 35 and 0.5.
    ''' </summary>
    Sub InsertOrUpdate_TOTAL_VALUE(ByVal inRow As DataRow)

        For Each PoreznaGrRow As DataRow In Artikli_PoPoreznimGrupama_DSet.Tables(0).Rows
            If inRow.Item("rs_gpdv_id_fk") = PoreznaGrRow.Item("gpdv_id_pk") Then
                PoreznaGrRow.Item("Tot_PDV") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(PoreznaGrRow.Item("Tot_PDV")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("PDV"))
                PoreznaGrRow.Item("Tot_POV_NAK") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(PoreznaGrRow.Item("Tot_POV_NAK")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("POV_NAK"))
                PoreznaGrRow.Item("Tot_UKUPNO") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(PoreznaGrRow.Item("Tot_UKUPNO")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("TOTAL"))
                ' The group key is unique, so the scan stops at the first match. An article with
                ' no matching group adds nothing.
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' The base is total minus tax minus POV_NAK; for the example above, 175 - 35 - 0.5 gives
    ''' Tot_OSNOVICA 139.5.
    ''' </summary>
    Sub Fill_OSNOVICA_VALUE()
        For Each PoreznaGrRow As DataRow In Artikli_PoPoreznimGrupama_DSet.Tables(0).Rows
            PoreznaGrRow.Item("Tot_OSNOVICA") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(PoreznaGrRow.Item("Tot_UKUPNO")) - mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(PoreznaGrRow.Item("Tot_PDV")) - mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(PoreznaGrRow.Item("Tot_POV_NAK"))

        Next
    End Sub

    ''' <summary>
    ''' Compares every group with every article, so the cost grows with their product. The article
    ''' copy must already carry TOT_OSNOVICA, TOT_PDV, TOT_UKUPNO and TOT_POV_NAK columns, or the
    ''' assignment throws.
    ''' </summary>
    Sub Fill_TOTAL_INTO_MAIN_ARTICLE_TABLE()

        For Each PoreznaGrRow As DataRow In Artikli_PoPoreznimGrupama_DSet.Tables(0).Rows
            For Each ArticleRow As DataRow In Artikli_PoPoreznimGrupama_DSet.Tables(1).Rows
                If PoreznaGrRow.Item("gpdv_id_pk") = ArticleRow.Item("rs_gpdv_id_fk") Then
                    ArticleRow.Item("TOT_OSNOVICA") = PoreznaGrRow.Item("Tot_OSNOVICA")
                    ArticleRow.Item("TOT_PDV") = PoreznaGrRow.Item("Tot_PDV")
                    ArticleRow.Item("TOT_UKUPNO") = PoreznaGrRow.Item("Tot_UKUPNO")
                    ArticleRow.Item("TOT_POV_NAK") = PoreznaGrRow.Item("Tot_POV_NAK")
                End If
            Next
        Next

    End Sub

End Class
