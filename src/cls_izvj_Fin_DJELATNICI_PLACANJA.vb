''' <summary>
''' Builds a per-employee payment report from raw tables that the caller assigns before calling
''' Fill_ALL. Fill_ALL first merges the detail rows into a summary table with one row per employee
''' and payment type. It then writes each employee's overall total from the employee table onto both
''' the detail rows and the summary rows. Next it splits both into data sets holding one table per
''' employee and stores each table's TOTAL sum in its Namespace. Last, it adds a computed base
''' column to the tax recap table and adds the recap values to the class totals.
''' </summary>
Public Class cls_izvj_Fin_DJELATNICI_PLACANJA

    Public enum_PeriodType As Enum_Period_Type
    Public SelectedDay As Date
    Public SelectedDay_Start As Date
    Public SelectedDay_End As Date

    Public Promet_PO_DJELATNICIMA_RAW_DTable As DataTable

    ''' <summary>
    ''' The detail table must have dj_name, np_name, sypl_name_long and TOTAL columns, and must not
    ''' already have dj_total, because Fill_ALL adds that column.
    ''' </summary>
    Public Promet_PO_DJELATNICIMA_PLACANJIMA_MAIN_RAW_DTable As DataTable
    Public Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable As DataTable
    ''' <summary>
    ''' Must hold TOTAL, PDV and POV_NAK columns; Fill_ALL adds OSNOVICA to it.
    ''' </summary>
    Public RekapitulacijaPoreza_RAW_DTable As DataTable

    ''' <summary>
    ''' Summary table holding one row per distinct pair of employee name and sypl_name_long value,
    ''' built by Priv_AddUpdateItem_DjelatniciPlacanja_DTable_SYSTEM.
    ''' </summary>
    Public Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable As DataTable

    Public Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet As DataSet
    Public Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet As DataSet

    ''' <summary>
    ''' These totals are only ever added to, never reset, so each Fill_ALL call adds onto whatever
    ''' they already hold.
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

    Public enumGraftype As Enum_ChartType

    ''' <summary>
    ''' The SYSTEM table's column order is np_name, dj_name, TOTAL, dj_total, which the positional
    ''' Rows.Add in the summary builder relies on.
    ''' </summary>
    Public Sub New()
        Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet = New DataSet
        Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet = New DataSet

        Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable = New DataTable
        Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Columns.Add("np_name", Type.GetType("System.String"))
        Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Columns.Add("dj_name", Type.GetType("System.String"))
        Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
        Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Columns.Add("dj_total", Type.GetType("System.Double"))
    End Sub

    Public Sub Fill_ALL()
        Dim NumOfRows As Integer
        Dim i, j As Integer

        NumOfRows = Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable.Rows.Count

        ' Step one must run before the employee totals are stamped, because the stamping loop
        ' writes into the summary rows created here.
        For i = 0 To NumOfRows - 1
            Priv_AddUpdateItem_DjelatniciPlacanja_DTable_SYSTEM(Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable.Rows(i))
        Next

        ' Existing rows get DBNull in the new column until a matching employee row fills it, so a
        ' second Fill_ALL call on the same tables fails here on the duplicate column name.
        Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable.Columns.Add("dj_total", Type.GetType("System.Double"))
        'Punjenje zbirova po djelatniku
        NumOfRows = Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count
        Dim tmpName As String
        Dim Is_Exists As Boolean
        Dim tmpTOTAL As Double
        Dim tmpDOUBLE1 As Double
        For i = 0 To NumOfRows - 1


            tmpName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_DJELATNICIMA_RAW_DTable.Rows(i).Item("dj_name"))
            tmpTOTAL = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Promet_PO_DJELATNICIMA_RAW_DTable.Rows(i).Item("TOTAL"))


            ' An employee name that appears twice in the employee table leaves the last row's
            ' TOTAL on the matching rows.
            Priv_ReFill_Promet_DjelatniciPlacanja_DTable_RAW_DETAILS_DjelatnikTotal(tmpName, tmpTOTAL)
            Priv_ReFill_Promet_DjelatniciPlacanja_DTable_RAW_SYSTEM_DjelatnikTotal(tmpName, tmpTOTAL)

        Next

        'Punjenje Dset-a
        NumOfRows = Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable.Rows.Count
        ' Each detail row is routed into the per-employee table named after its dj_name, creating
        ' that table on first sight. For example, rows for names A, B, A produce two tables.
        For i = 0 To NumOfRows - 1
            tmpName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable.Rows(i).Item("dj_name"))
            Is_Exists = Priv_Dtable_Exists_In_DjelatniciPlacanja_DataSet_DETAILS(tmpName)
            If Is_Exists = False Then
                Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables.Add(Priv_Create_Empty_DjelatniciPlacanja_DataTable(tmpName))
            End If

            Priv_AddItem_To_DjelatniciPlacanja_Dset_DTable_DETAILS(Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable.Rows(i))
        Next

        ' Same routing for the summary rows. These names came from the detail rows in step one, so
        ' both data sets end up with one table per employee name.
        NumOfRows = Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows.Count
        For i = 0 To NumOfRows - 1
            tmpName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("dj_name"))
            Is_Exists = Priv_Dtable_Exists_In_DjelatniciPlacanja_DataSet_SYSTEM(tmpName)
            If Is_Exists = False Then
                Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables.Add(Priv_Create_Empty_DjelatniciPlacanja_DataTable(tmpName))
            End If

            Priv_AddItem_To_DjelatniciPlacanja_Dset_DTable_SYSTEM(Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows(i))
        Next

        Dim tmpDTable As DataTable
        'Seting Namespace as TOTAL for every Djelatnik DataTable in DSet
        NumOfRows = Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables.Count

        For i = 0 To NumOfRows - 1
            tmpDTable = Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables(i)
            tmpDOUBLE1 = 0
            For j = 0 To tmpDTable.Rows.Count - 1

                ' Sums the TOTAL column of one employee's table. For example, rows of 10.5 and 4.5
                ' give 15.
                tmpDOUBLE1 += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDTable.Rows(j).Item("TOTAL"))

            Next
            ' Namespace is used only as a place to carry the employee sum; the Double is converted
            ' to text here.
            tmpDTable.Namespace = tmpDOUBLE1
        Next

        ' The bound is taken from the DETAILS data set while indexing the SYSTEM data set, which
        ' relies on both holding the same number of tables.
        NumOfRows = Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables.Count

        For i = 0 To NumOfRows - 1
            tmpDTable = Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables(i)
            tmpDOUBLE1 = 0
            For j = 0 To tmpDTable.Rows.Count - 1

                tmpDOUBLE1 += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDTable.Rows(j).Item("TOTAL"))

            Next
            tmpDTable.Namespace = tmpDOUBLE1
        Next


        Dim tmpTOTAL_Double, tmpPDV_Double, tmpPOV_NAK_Double As Double


        RekapitulacijaPoreza_RAW_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))

        NumOfRows = RekapitulacijaPoreza_RAW_DTable.Rows.Count
        For i = 0 To NumOfRows - 1
            tmpTOTAL_Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("TOTAL"))
            tmpPDV_Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("PDV"))
            tmpPOV_NAK_Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("POV_NAK"))
            ' The base is the total minus tax and return fee. For example, TOTAL 125.50, PDV 25.10
            ' and POV_NAK 0.40 give 100.00.
            RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("OSNOVICA") = tmpTOTAL_Double - tmpPDV_Double - tmpPOV_NAK_Double
        Next

        NumOfRows = RekapitulacijaPoreza_RAW_DTable.Rows.Count
        ' Runs after OSNOVICA is filled so the base can be summed along with the other three
        ' columns.
        For i = 0 To NumOfRows - 1
            tot_OSNOVICA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("OSNOVICA"))
            tot_TOTAL += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("TOTAL"))
            tot_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("PDV"))
            tot_POVRATNA_NAKNADA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_RAW_DTable.Rows(i).Item("POV_NAK"))
        Next

    End Sub

    ''' <summary>
    ''' Column order dj_name, np_name, TOTAL matches the positional Rows.Add in both AddItem
    ''' methods, and the table name is the employee name that the lookups match on.
    ''' </summary>
    Private Function Priv_Create_Empty_DjelatniciPlacanja_DataTable(ByVal kon_Name As String)
        Dim tmp_DTable As New DataTable(kon_Name)

        tmp_DTable.Columns.Add("dj_name", Type.GetType("System.String"))
        tmp_DTable.Columns.Add("np_name", Type.GetType("System.String"))
        tmp_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Return tmp_DTable
    End Function
    ''' <summary>
    ''' Linear search for a row with the same employee and payment name. On a match it adds this
    ''' TOTAL and stops; otherwise it appends a new row. For example, two detail rows for one
    ''' employee and type with 10 and 5 leave one row of 15.
    ''' </summary>
    Private Sub Priv_AddUpdateItem_DjelatniciPlacanja_DTable_SYSTEM(ByVal inRow As DataRow)
        Dim tmp_DjelatnikName As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("dj_name"))
        Dim tmp_VrstaNaziv As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("sypl_name_long"))
        Dim tmp_Total As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("TOTAL"))

        Dim NumOfRows As Integer
        Dim i As Integer
        Dim tmp_DjName, tmp_VrstaNaziv_FROM_DTABLE As String
        Dim tmp_Total_From_DTable As Double
        NumOfRows = Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows.Count

        For i = 0 To NumOfRows - 1
            tmp_DjName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("dj_name"))
            tmp_VrstaNaziv_FROM_DTABLE = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("np_name"))

            tmp_Total_From_DTable = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("TOTAL"))

            ' Both names are compared as text, and np_name here holds the sypl_name_long value
            ' stored on insert.
            If tmp_DjelatnikName = tmp_DjName And tmp_VrstaNaziv = tmp_VrstaNaziv_FROM_DTABLE Then
                'item already exists, update only

                Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("TOTAL") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(
                    tmp_Total_From_DTable + tmp_Total,
                    2)
                ' Returns at the first match, so each pair has at most one row; the append below
                ' is reached only when no row matched.
                Return
            End If
        Next

        'item do not exists, add item to DTable
        Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows.Add(tmp_VrstaNaziv, tmp_DjelatnikName, tmp_Total, 0)

    End Sub

    ''' <summary>
    ''' Finds the employee table by exact name and copies the raw dj_name, np_name and TOTAL values
    ''' into it. If no table has that name, the row is silently dropped. Fill_ALL creates the table
    ''' just before calling, so the lookup finds it there.
    ''' </summary>
    Private Sub Priv_AddItem_To_DjelatniciPlacanja_Dset_DTable_DETAILS(ByVal inRow As DataRow)
        Dim i As Integer
        Dim tmpDTable As DataTable = Nothing

        For i = 0 To Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables.Count - 1
            If Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables(i).TableName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("dj_name")) Then
                tmpDTable = Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables(i)
                Exit For
            End If
        Next

        ' Guards the case where no table carries the row's employee name.
        If tmpDTable Is Nothing = False Then
            tmpDTable.Rows.Add(inRow.Item("dj_name"), inRow.Item("np_name"), inRow.Item("TOTAL"))
        End If

    End Sub
    ''' <summary>
    ''' Same as the DETAILS variant, but searches the SYSTEM data set and takes rows from the
    ''' summary table, where np_name is the payment name.
    ''' </summary>
    Private Sub Priv_AddItem_To_DjelatniciPlacanja_Dset_DTable_SYSTEM(ByVal inRow As DataRow)
        Dim i As Integer
        Dim tmpDTable As DataTable = Nothing

        For i = 0 To Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables.Count - 1
            If Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables(i).TableName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("dj_name")) Then
                tmpDTable = Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables(i)
                Exit For
            End If
        Next

        If tmpDTable Is Nothing = False Then
            tmpDTable.Rows.Add(inRow.Item("dj_name"), inRow.Item("np_name"), inRow.Item("TOTAL"))
        End If

    End Sub
    ''' <summary>
    ''' Linear scan of table names in the SYSTEM data set. It stops at the first exact match and
    ''' returns False when the data set is empty.
    ''' </summary>
    Private Function Priv_Dtable_Exists_In_DjelatniciPlacanja_DataSet_SYSTEM(ByVal djelatnik_Name As String) As Boolean
        Dim Is_Exists As Boolean = False
        Dim i As Integer

        For i = 0 To Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables.Count - 1
            If Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet.Tables(i).TableName = djelatnik_Name Then
                Is_Exists = True
                Exit For
            End If
        Next

        Return Is_Exists
    End Function
    ''' <summary>
    ''' Same check against the DETAILS data set. It keeps DataSet.Tables.Add from receiving a second
    ''' table with the same name.
    ''' </summary>
    Private Function Priv_Dtable_Exists_In_DjelatniciPlacanja_DataSet_DETAILS(ByVal djelatnik_Name As String) As Boolean
        Dim Is_Exists As Boolean = False
        Dim i As Integer

        For i = 0 To Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables.Count - 1
            If Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables(i).TableName = djelatnik_Name Then
                Is_Exists = True
                Exit For
            End If
        Next

        Return Is_Exists
    End Function

    ''' <summary>
    ''' Writes the employee total onto every detail row for that name. Rows whose name never appears
    ''' in the employee table keep the DBNull from the column add.
    ''' </summary>
    Private Sub Priv_ReFill_Promet_DjelatniciPlacanja_DTable_RAW_DETAILS_DjelatnikTotal(ByVal inDjelatnikName As String, ByVal inTotal As Double)
        Dim i As Integer
        For i = 0 To Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable.Rows.Count - 1
            If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable.Rows(i).Item("dj_name")) = inDjelatnikName Then
                Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable.Rows(i).Item("dj_total") = inTotal
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes the employee total onto every summary row for that name. Rows whose name never
    ''' appears in the employee table keep the 0 they were created with.
    ''' </summary>
    Private Sub Priv_ReFill_Promet_DjelatniciPlacanja_DTable_RAW_SYSTEM_DjelatnikTotal(ByVal inDjelatnikName As String, ByVal inTotal As Double)
        Dim i As Integer
        For i = 0 To Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows.Count - 1
            If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("dj_name")) = inDjelatnikName Then
                Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable.Rows(i).Item("dj_total") = inTotal
            End If
        Next
    End Sub
End Class
