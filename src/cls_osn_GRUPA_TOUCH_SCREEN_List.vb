''' <summary>
''' Builds a DataSet that holds one DataTable per touch-screen group, filled with that group's
''' articles, plus an optional first table of top-selling articles. All work happens in the
''' constructor. It keeps the given tables, creates an empty table for each active group, or only
''' for the configured group when that filter ID is nonzero, and then copies each article (sorted by
''' ar_sifra) into the table whose name equals the article's gt_name. After that it looks up each
''' top-seller by ID in the full article table and appends it with its sold quantity. Errors are
''' written to the error log and not rethrown, so a failure leaves a partly built DataSet.
''' </summary>
Public Class cls_osn_GRUPA_TOUCH_SCREEN_List
    Public GrupeArtikala_DTable As DataTable
    Public GrupeArtikala_DView As DataView
    Public FullArtikli_DTable As DataTable
    Public TopArtikli_DTable As DataTable
    Public ListaArtikala_DTable As DataTable
    Public ListaArtikala_DView As DataView


    ''' <summary>
    ''' Created along with the object, so it exists even if the constructor stops early; consumers
    ''' read the group tables from it in the order they were added.
    ''' </summary>
    Public FullList_DSet As New DataSet


    Public Sub New(ByVal Grupe_DTable As DataTable, _
                   ByVal Artikli_DTable As DataTable, _
                   ByVal in_Full_Artikli_DTable As DataTable, _
                   ByVal in_Top_Artikli_DTable As DataTable)

        Try
            GrupeArtikala_DTable = Grupe_DTable
            ' DefaultView is the single shared view of the table, so the Sort set below also
            ' applies to every other user of Artikli_DTable.DefaultView.
            GrupeArtikala_DView = GrupeArtikala_DTable.DefaultView
            ListaArtikala_DTable = Artikli_DTable
            ListaArtikala_DView = ListaArtikala_DTable.DefaultView
            ' The order of this view is the order in which rows are appended to each group table.
            ListaArtikala_DView.Sort = "ar_sifra"

            FullArtikli_DTable = in_Full_Artikli_DTable
            TopArtikli_DTable = in_Top_Artikli_DTable

            Dim GroupIndex As Integer, ArticleIndex As Integer
            Dim cTabName As String = ""
            Dim tblColorIndex As Integer = -1

            Dim curTableID As Integer = 0
            ' Counts every group row, inactive ones included; the loop skips inactive ones itself.
            Dim nrTables As Integer = Grupe_DTable.Rows.Count
            ' Despite its name, this is the number of article rows in the sorted view, which is
            ' the bound of the article loop.
            Dim nrColumns As Integer = ListaArtikala_DView.Count
            ' The top-sellers table is created before the group loop, so it is always
            ' Tables(0), even with zero group rows.
            If TopArtikli_DTable IsNot Nothing Then
                cTabName = strMAIN_TOP_ARTIKLI
                ' Group ID and color index are both -1 here; the extra Kolicina column gives this
                ' table 12 columns, matching the 12 values InsertArticleIntoDataSet_TopList
                ' passes.
                Dim TopArtikliTable As DataTable = GetEmptyDataTable(cTabName, -1, -1)
                TopArtikliTable.Columns.Add("Kolicina", Type.GetType("System.Double"))
                FullList_DSet.Tables.Add(TopArtikliTable)
            End If
            For GroupIndex = 0 To nrTables - 1

                ' Only active groups get a table, so articles of an inactive group find no
                ' matching name and are dropped during insertion.
                If mod_convert_data_DB_To_APP_Get_BOOLEAN(Grupe_DTable.Rows(GroupIndex)("gt_active")) Then
                    curTableID = mod_convert_data_DB_To_APP_Get_INTEGER(Grupe_DTable.Rows(GroupIndex)("gt_id_pk"))
                    cTabName = mod_convert_data_DB_To_APP_Get_TEXT(Grupe_DTable.Rows(GroupIndex)("gt_name"))
                    tblColorIndex = mod_convert_data_DB_To_APP_Get_INTEGER(Grupe_DTable.Rows(GroupIndex)("gt_color_index"))

                    ' A nonzero filter ID limits the DataSet to one group: with ID 5, only group
                    ' 5's table is created (after the top table, if any), and every other article
                    ' is dropped; 0 means no filter.
                    If varConfig_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_ID <> 0 Then
                        If curTableID = varConfig_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_ID Then
                            FullList_DSet.Tables.Add(GetEmptyDataTable(cTabName, curTableID, tblColorIndex))
                        End If
                    Else
                        FullList_DSet.Tables.Add(GetEmptyDataTable(cTabName, curTableID, tblColorIndex))
                    End If
                End If
            Next GroupIndex

            For ArticleIndex = 0 To nrColumns - 1
                ' Articles are routed by group name, not by group ID.
                InsertArticleIntoDataSet(ListaArtikala_DView.Item(ArticleIndex))
            Next ArticleIndex

            If TopArtikli_DTable IsNot Nothing Then
                Dim i As Integer
                Dim nrRows_TOP As Integer = TopArtikli_DTable.Rows.Count
                Dim ArticleID As Integer
                Dim ProdanaKolicina As Double
                Dim ArticleRowView As DataRow

                ' Top-seller rows are appended in the order they appear in TopArtikli_DTable.
                For i = 0 To nrRows_TOP - 1
                    ArticleID = mod_convert_data_DB_To_APP_Get_INTEGER(TopArtikli_DTable.Rows(i)("ar_id_pk"))
                    ProdanaKolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(TopArtikli_DTable.Rows(i)("Kolicina"))
                    ' The lookup uses FullArtikli_DTable rather than the sorted article list, so a
                    ' top seller is listed regardless of which group tables were created.
                    ArticleRowView = GetArticleRowView_ByID(ArticleID)


                    ' IDs with no match in the full table are skipped, and no row is added for
                    ' them.
                    If ArticleRowView IsNot Nothing Then
                        InsertArticleIntoDataSet_TopList(ArticleRowView, ProdanaKolicina)
                    End If

                Next i
            End If

        Catch ex As Exception
            ' Any exception ends the constructor at that point; tables and rows added before it
            ' remain in FullList_DSet.
            mod_log_ErrorFileWrite("120220" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a table with 11 columns in a fixed order, because both insert methods pass their
    ''' values by position through Rows.Add.
    ''' </summary>
    Private Function GetEmptyDataTable(ByVal in_DTableName As String, ByVal TableID As Integer, ByVal ColorIndex As Integer) As DataTable
        Dim BookDataTable As New DataTable

        Try
            BookDataTable.TableName = in_DTableName
            ' The group ID and color index are stored as strings in Namespace and
            ' DisplayExpression; for example, ID 7 and color 3 give "7" and "3", which readers
            ' must parse back.
            BookDataTable.Namespace = CStr(TableID)
            BookDataTable.DisplayExpression = CStr(ColorIndex)

            BookDataTable.Columns.Add("gt_id_pk", Type.GetType("System.Int32"))
            BookDataTable.Columns.Add("gt_name", Type.GetType("System.String"))
            BookDataTable.Columns.Add("gt_active", Type.GetType("System.Boolean"))
            BookDataTable.Columns.Add("ar_id_pk", Type.GetType("System.Int32"))
            BookDataTable.Columns.Add("ar_sifra", Type.GetType("System.String"))
            BookDataTable.Columns.Add("ar_naziv", Type.GetType("System.String"))
            BookDataTable.Columns.Add("ar_jmj", Type.GetType("System.String"))
            BookDataTable.Columns.Add("ar_cijena_mpc_1", Type.GetType("System.Double"))
            BookDataTable.Columns.Add("ar_color_index", Type.GetType("System.Int32"))
            BookDataTable.Columns.Add("ar_size_index", Type.GetType("System.Int32"))
            BookDataTable.Columns.Add("gt_ar_order", Type.GetType("System.Int32"))


            Return BookDataTable

        Catch ex As Exception
            mod_log_ErrorFileWrite("120221" & vbNewLine & ex.ToString)
            ' On error the table is returned as far as it was built, possibly with fewer columns,
            ' so a later Rows.Add with more values than columns fails and is logged by the caller.
            Return BookDataTable
        End Try
    End Function

    ''' <summary>
    ''' Scans the tables in order for one whose TableName equals the article's gt_name; an article
    ''' with no match is silently not added.
    ''' </summary>
    Private Sub InsertArticleIntoDataSet(ByVal in_ArticleRowView As DataRowView)
        Try
            Dim i As Integer
            Dim nrTables As Integer = FullList_DSet.Tables.Count
            Dim cTabName As String = mod_convert_data_DB_To_APP_Get_TEXT(in_ArticleRowView("gt_name"))

            For i = 0 To nrTables - 1
                If FullList_DSet.Tables(i).TableName = cTabName Then
                    ' The value order must match the column order of GetEmptyDataTable exactly.
                    FullList_DSet.Tables(i).Rows.Add(in_ArticleRowView("gt_id_pk"), _
                                                     in_ArticleRowView("gt_name"), _
                                                     in_ArticleRowView("gt_active"), _
                                                     in_ArticleRowView("ar_id_pk"), _
                                                     in_ArticleRowView("ar_sifra"), _
                                                     in_ArticleRowView("ar_naziv"), _
                                                     in_ArticleRowView("ar_jmj"), _
                                                     in_ArticleRowView("ar_cijena_mpc_1"), _
                                                     in_ArticleRowView("ar_color_index"), _
                                                     in_ArticleRowView("ar_size_index"), _
                                                     in_ArticleRowView("gt_ar_order"))
                    ' Only the first table with a matching name gets the row, so when two groups
                    ' share a name, all their articles go to the first.
                    Exit For
                End If
            Next i

        Catch ex As Exception
            mod_log_ErrorFileWrite("120222" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Linear scan that returns the first row with the given ar_id_pk, or Nothing when there is no
    ''' match or an error occurs; called once per top-seller, so the cost grows as top rows times
    ''' article rows.
    ''' </summary>
    Private Function GetArticleRowView_ByID(ByVal inID As Integer) As DataRow
        Try
            Dim _Vrati As DataRow = Nothing
            Dim i As Integer
            Dim nr As Integer = FullArtikli_DTable.Rows.Count
            Dim ArticleID As Integer

            For i = 0 To nr - 1
                ArticleID = mod_convert_data_DB_To_APP_Get_INTEGER(FullArtikli_DTable.Rows(i)("ar_id_pk"))
                If ArticleID = inID Then
                    _Vrati = FullArtikli_DTable.Rows(i)
                    Exit For
                End If
            Next i
            Return _Vrati

        Catch ex As Exception
            mod_log_ErrorFileWrite("456222" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function

    Private Sub InsertArticleIntoDataSet_TopList(ByVal in_ArticleRow As DataRow, ByVal ProdanaKolicina As Double)
        Try
            ' Group ID -1 and the top-list name fill the group columns, gt_ar_order is left as
            ' DBNull, and the sold quantity goes last into the Kolicina column; this is only
            ' called after the top table has been created.
            FullList_DSet.Tables(strMAIN_TOP_ARTIKLI).Rows.Add(-1, _
                                             strMAIN_TOP_ARTIKLI, _
                                             True, _
                                             in_ArticleRow("ar_id_pk"), _
                                             in_ArticleRow("ar_sifra"), _
                                             in_ArticleRow("ar_naziv"), _
                                             in_ArticleRow("ar_jmj"), _
                                             in_ArticleRow("ar_cijena_mpc_1"), _
                                             in_ArticleRow("ar_color_index"), _
                                             in_ArticleRow("ar_size_index"), _
                                             DBNull.Value, _
                                             ProdanaKolicina)
        Catch ex As Exception
            mod_log_ErrorFileWrite("457222" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
