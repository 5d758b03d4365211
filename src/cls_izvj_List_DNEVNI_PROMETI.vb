''' <summary>
''' Holds the report data for daily turnover in two shapes, one class for payment methods and one
''' for tax rates. Each class builds a flat DataTable, in which a day's totals repeat on every
''' payment or tax row, and a two-table DataSet in which one row per day is the parent of its
''' breakdown rows. Callers fill both through the AddRow methods. In each DataSet the day row must
''' be added before any breakdown row that carries its KeyIndex. The two classes share the same day
''' columns and differ only in their breakdown columns.
''' </summary>
Public Class cls_izvj_List_DNEVNI_PROMETI_Placanja
    '---------------------------------------------
    'OBJECT PROPERTYS
    '---------------------------------------------
    Public Selected_Day_Start As Date
    ''' <summary>
    ''' Together with Selected_Day_Start this holds a day range for the report; no method in this
    ''' class reads either field, so whatever fills the tables decides how the range is applied.
    ''' </summary>
    Public Selected_Day_End As Date
    ''' <summary>
    ''' A finance object kept with the report for callers; no code in this class reads it.
    ''' </summary>
    Public Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj As cls_izvj_Fin_VRSTE_PLACANJA

    '---------------------------------------------
    'INITIAL DATA OBJECTS
    '---------------------------------------------
    Public ListaPrometaDTable As DataTable
    ''' <summary>
    ''' The source rows and a view over them; no method here reads these fields, but
    ''' AddRow_PoPlacanjima_DataTable_MAIN1 expects a DataRowView with the same column names as the
    ''' day columns below.
    ''' </summary>
    Public ListaPrometaDView As DataView

#Region "PO PLACANJIMA"
    '------------------------
    'MAIN TABLE / REPORT TABLE
    '------------------------
    Public DnevniPrometPoDanima_Po_Placanjima_DTable As DataTable = Get_EmptyDataTable_PO_PLACANJIMA()
    '------------------------
    'MAIN SET / REPORT SET
    '------------------------
    Public DnevniPrometPoDanima_Po_Placanjima_DSet As DataSet = Get_EmptyDataSet_PO_PLACANJIMA()
#End Region

#Region "PO PLACANJIMA"
    ''' <summary>
    ''' Builds the flat report table. It runs from the field initializer, so every instance starts
    ''' with its own empty table.
    ''' </summary>
    Public Function Get_EmptyDataTable_PO_PLACANJIMA() As DataTable
        Dim NewTable As New DataTable

        ' Column order matters: the AddRow methods fill rows with positional Object arrays, so
        ' reordering or inserting a column here shifts every value that follows.
        NewTable.Columns.Add("StartIndex", Type.GetType("System.Boolean"))
        NewTable.Columns.Add("rz_dan", Type.GetType("System.DateTime"))
        NewTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        NewTable.Columns.Add("POV_NAK", Type.GetType("System.Double"))
        NewTable.Columns.Add("PDV", Type.GetType("System.Double"))
        NewTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
        ' The column is typed String, while AddRow_PoPlacanjima_DataTable_MAIN passes the
        ' converted integer invoice count into this position.
        NewTable.Columns.Add("BR_RACUNA", Type.GetType("System.String"))
        NewTable.Columns.Add("PocetniRacunFull", Type.GetType("System.String"))
        NewTable.Columns.Add("ZavrsniRacunFull", Type.GetType("System.String"))

        ' The last two columns hold one payment method per row. A day with three payment methods
        ' becomes three rows that repeat the same day totals and differ only here and in the
        ' StartIndex flag.
        NewTable.Columns.Add("PLACANJE_NAME", Type.GetType("System.String"))
        NewTable.Columns.Add("PLACANJE_TOTAL", Type.GetType("System.Double"))

        ' The table has no primary key, so duplicate rows for the same day and payment are
        ' accepted as they come.
        Return NewTable
    End Function

    ''' <summary>
    ''' Builds the parent/child form of the same report. Table 0 holds one row per day, table 1
    ''' holds payment rows, and KeyIndex links them.
    ''' </summary>
    Public Function Get_EmptyDataSet_PO_PLACANJIMA() As DataSet
        '--------------------
        'DNEVNI PROMETI
        '--------------------
        Dim TableTEMP_DnevniPromet_Qry_List As New DataTable

        ' KeyIndex replaces the StartIndex flag of the flat table. It is the caller-chosen key
        ' that ties a day row to its payment rows.
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("KeyIndex", Type.GetType("System.Int32"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("rz_dan", Type.GetType("System.DateTime"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("POV_NAK", Type.GetType("System.Double"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("PDV", Type.GetType("System.Double"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("TOTAL", Type.GetType("System.Double"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("BR_RACUNA", Type.GetType("System.String"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("PocetniRacunFull", Type.GetType("System.String"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("ZavrsniRacunFull", Type.GetType("System.String"))

        '--------------------
        'PLACANJA
        '--------------------
        Dim TableTEMP_PlacanjaPoDanima_Qry_List As New DataTable

        ' Child side of the relation: every payment row must carry the KeyIndex of a day row
        ' already present in table 0.
        TableTEMP_PlacanjaPoDanima_Qry_List.Columns.Add("KeyIndex", Type.GetType("System.Int32"))
        TableTEMP_PlacanjaPoDanima_Qry_List.Columns.Add("PLACANJE_NAME", Type.GetType("System.String"))
        TableTEMP_PlacanjaPoDanima_Qry_List.Columns.Add("PLACANJE_TOTAL", Type.GetType("System.Double"))

        ' Tables are added in this order because the rest of the class reaches them by position,
        ' Tables(0) and Tables(1), not by name.
        Dim SetCLASS As New DataSet

        SetCLASS.Tables.Add(TableTEMP_DnevniPromet_Qry_List)
        SetCLASS.Tables.Add(TableTEMP_PlacanjaPoDanima_Qry_List)

        ' Makes KeyIndex unique in the day table, so adding a second day row with an existing
        ' index raises a ConstraintException.
        Dim Column(0) As DataColumn
        Column(0) = SetCLASS.Tables(0).Columns("KeyIndex")
        SetCLASS.Tables(0).PrimaryKey = Column

        ' With default settings this relation also creates a foreign-key constraint on table 1.
        ' For example, add a day row with index 3, then payment rows with index 3;
        ' GetChildRows("KeyVeza") on that day row then returns both. A payment row with index 4
        ' and no day row 4 is rejected.
        Dim rel2 As New DataRelation("KeyVeza", SetCLASS.Tables(0).Columns("KeyIndex"), SetCLASS.Tables(1).Columns("KeyIndex"))
        SetCLASS.Relations.Add(rel2)

        Return SetCLASS
    End Function
#End Region

#Region "PO PLACANJIMA"
    '---------------------------
    'DataTable ROW ADD  -     ADD Custom ROW
    '---------------------------   
    Public Sub AddRow_PoPlacanjima_DataTable_MAIN1(BasicRowView As DataRowView, FirstFlag As Boolean, inPlacanjeName As String, inPlacanjeTotal As Double)
        '
        Dim newDataROW As Data.DataRow
        ' Copies the nine day columns straight from the given row view by name, with no
        ' conversion, so that view must expose every one of these columns. The flag and the
        ' payment name and amount come from the caller.
        newDataROW = DnevniPrometPoDanima_Po_Placanjima_DTable.Rows.Add(New Object() {FirstFlag, _
                                     BasicRowView("rz_dan"), _
                                     BasicRowView("OSNOVICA"), _
                                     BasicRowView("POV_NAK"), _
                                     BasicRowView("PDV"), _
                                     BasicRowView("TOTAL"), _
                                     BasicRowView("BR_RACUNA"), _
                                     BasicRowView("PocetniRacunFull"), _
                                     BasicRowView("ZavrsniRacunFull"), _
                                     inPlacanjeName, _
                                     inPlacanjeTotal})
        '
    End Sub

    '---------------------------
    'DataTable ROW ADD  -     ADD Custom ROW
    '---------------------------   
    Public Sub AddRow_PoPlacanjima_DataTable_MAIN(in_rz_dan As Date, in_OSNOVICA As Double, in_POV_NAK As Double, in_PDV As Double, in_TOTAL As Double, in_BR_RACUNA As Integer, in_PocetniRacunFull As String, in_ZavrsniRacunFull As String, FirstFlag As Boolean, inPlacanjeName As String, inPlacanjeTotal As Double)
        '
        Dim newDataROW As Data.DataRow
        ' Same row shape as AddRow_PoPlacanjima_DataTable_MAIN1, but built from separate values.
        ' The date, invoice count and both invoice texts pass through mod_CONVERT_DATA first,
        ' while the payment name and amount are stored as given.
        newDataROW = DnevniPrometPoDanima_Po_Placanjima_DTable.Rows.Add(New Object() {FirstFlag, _
                                     mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(in_rz_dan), _
                                     in_OSNOVICA, _
                                     in_POV_NAK, _
                                     in_PDV, _
                                     in_TOTAL, _
                                     mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_BR_RACUNA), _
                                     mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_PocetniRacunFull), _
                                     mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_ZavrsniRacunFull), _
                                     inPlacanjeName, _
                                     inPlacanjeTotal})
        '
    End Sub
    '------------------------
    'Dataset ROW ADD
    '------------------------    
    Public Sub AddRow_PoPlacanjima_DataSet_DNEVNI_PROMETI(in_rz_dan As Date, in_OSNOVICA As Double, in_POV_NAK As Double, in_PDV As Double, in_TOTAL As Double, in_BR_RACUNA As Integer, in_PocetniRacunFull As String, in_ZavrsniRacunFull As String, InIndex As Integer)
        '
        Dim xROW As Data.DataRow
        '
        xROW = DnevniPrometPoDanima_Po_Placanjima_DSet.Tables(0).Rows.Add(New Object() {InIndex, _
                                                    mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(in_rz_dan), _
                                                    in_OSNOVICA, _
                                                    in_POV_NAK, _
                                                    in_PDV, _
                                                    in_TOTAL, _
                                                    mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_BR_RACUNA), _
                                                    mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_PocetniRacunFull), _
                                                    mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_ZavrsniRacunFull)})
        '------------------------
    End Sub

    '------------------------
    'Dataset ROW ADD
    '------------------------    
    Public Sub AddRow_PoPlacanjima_DataSet_PLACANJA(inPlacanjeName As String, inPlacanjeTotal As Double, InIndex As Integer)
        '
        Dim xROW As Data.DataRow
        '
        xROW = DnevniPrometPoDanima_Po_Placanjima_DSet.Tables(1).Rows.Add(New Object() {InIndex, _
                                                    inPlacanjeName, _
                                                    inPlacanjeTotal})
    End Sub

#End Region

End Class

#Region "PO PORESKIM STOPAMA"
''' <summary>
''' Tax-rate version of the same report. It shares the day columns and the parent/child layout with
''' the payment class, but each breakdown row carries a tax name, base, tax amount and total instead
''' of a payment name and amount.
''' </summary>
Public Class cls_izvj_List_DNEVNI_PROMETI_Porezi
    '---------------------------------------------
    'OBJECT PROPERTYS
    '---------------------------------------------
    Public Selected_Day_Start As Date
    Public Selected_Day_End As Date
    ''' <summary>
    ''' Finance object kept with the report for callers; no code in this class reads it.
    ''' </summary>
    Public Tot_DnevniPromet_Fin_OSNOVNO_Obj As cls_izvj_Fin_OSNOVNO

    '---------------------------------------------
    'INITIAL DATA OBJECTS
    '---------------------------------------------
    Public ListaPrometaDTable As DataTable
    ''' <summary>
    ''' Source data and its view, as in the payment class; no method here reads them.
    ''' </summary>
    Public ListaPrometaDView As DataView

#Region "PO PORESKIM STOPAMA"
    '------------------------
    'MAIN TABLE / REPORT TABLE
    '------------------------
    Public DnevniPrometPoDanima_Po_Porezima_DTable As DataTable = Get_EmptyDataTable_PO_POREZIMA()
    '------------------------
    'MAIN SET / REPORT SET
    '------------------------
    Public DnevniPrometPoDanima_Po_Porezima_DSet As DataSet = Get_EmptyDataSet_PO_POREZIMA()

#End Region


#Region "PO PORESKIM STOPAMA"
    ''' <summary>
    ''' Builds the flat tax table for each new instance from the field initializer, one row per day
    ''' and tax rate, with the day totals repeated on each row.
    ''' </summary>
    Public Function Get_EmptyDataTable_PO_POREZIMA() As DataTable
        Dim NewTable As New DataTable

        ' Positional layout: AddRow_PoPorezima_DataTable_MAIN fills these thirteen columns in
        ' exactly this order.
        NewTable.Columns.Add("StartIndex", Type.GetType("System.Boolean"))
        NewTable.Columns.Add("rz_dan", Type.GetType("System.DateTime"))
        NewTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        NewTable.Columns.Add("POV_NAK", Type.GetType("System.Double"))
        NewTable.Columns.Add("PDV", Type.GetType("System.Double"))
        NewTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
        NewTable.Columns.Add("BR_RACUNA", Type.GetType("System.String"))
        NewTable.Columns.Add("PocetniRacunFull", Type.GetType("System.String"))
        NewTable.Columns.Add("ZavrsniRacunFull", Type.GetType("System.String"))
        '
        NewTable.Columns.Add("POREZ_NAME", Type.GetType("System.String"))
        ' The three tax amounts sit after POREZ_NAME. A day with two tax rates becomes two rows
        ' whose first nine values match and whose last four differ.
        NewTable.Columns.Add("POREZ_OSNOVICA", Type.GetType("System.Double"))
        NewTable.Columns.Add("POREZ_PDV", Type.GetType("System.Double"))
        NewTable.Columns.Add("POREZ_TOTAL", Type.GetType("System.Double"))

        Return NewTable
    End Function

    ''' <summary>
    ''' Builds the parent/child tax set. Table 0 holds the day rows and table 1 the per-rate rows,
    ''' linked on KeyIndex with the same constraints as the payment set.
    ''' </summary>
    Public Function Get_EmptyDataSet_PO_POREZIMA() As DataSet
        '--------------------
        'DNEVNI PROMETI
        '--------------------
        Dim TableTEMP_DnevniPromet_Qry_List As New DataTable

        TableTEMP_DnevniPromet_Qry_List.Columns.Add("KeyIndex", Type.GetType("System.Int32"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("rz_dan", Type.GetType("System.DateTime"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("POV_NAK", Type.GetType("System.Double"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("PDV", Type.GetType("System.Double"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("TOTAL", Type.GetType("System.Double"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("BR_RACUNA", Type.GetType("System.String"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("PocetniRacunFull", Type.GetType("System.String"))
        TableTEMP_DnevniPromet_Qry_List.Columns.Add("ZavrsniRacunFull", Type.GetType("System.String"))

        '--------------------
        'POREZI
        '--------------------
        Dim TableTEMP_PorezniStopePoDanima_Qry_List As New DataTable

        ' Child key: each tax row must reuse the KeyIndex of a day row already added through
        ' AddRow_PoPorezima_DataSet_DNEVNI_PROMETI.
        TableTEMP_PorezniStopePoDanima_Qry_List.Columns.Add("KeyIndex", Type.GetType("System.Int32"))
        TableTEMP_PorezniStopePoDanima_Qry_List.Columns.Add("POREZ_NAME", Type.GetType("System.String"))
        TableTEMP_PorezniStopePoDanima_Qry_List.Columns.Add("POREZ_OSNOVICA", Type.GetType("System.Double"))
        TableTEMP_PorezniStopePoDanima_Qry_List.Columns.Add("POREZ_PDV", Type.GetType("System.Double"))
        TableTEMP_PorezniStopePoDanima_Qry_List.Columns.Add("POREZ_TOTAL", Type.GetType("System.Double"))

        Dim SetCLASS As New DataSet

        SetCLASS.Tables.Add(TableTEMP_DnevniPromet_Qry_List)
        SetCLASS.Tables.Add(TableTEMP_PorezniStopePoDanima_Qry_List)

        ' A primary key on the day table, so each KeyIndex may appear only once there, while the
        ' tax table may repeat it once per rate.
        Dim Column(0) As DataColumn
        Column(0) = SetCLASS.Tables(0).Columns("KeyIndex")
        SetCLASS.Tables(0).PrimaryKey = Column

        ' The relation enforces that no tax row is added before its day row. Calling
        ' AddRow_PoPorezima_DataSet_POREZI with an index that has no day row raises a constraint
        ' error.
        Dim rel2 As New DataRelation("KeyVeza", SetCLASS.Tables(0).Columns("KeyIndex"), SetCLASS.Tables(1).Columns("KeyIndex"))
        SetCLASS.Relations.Add(rel2)

        Return SetCLASS
    End Function
#End Region

#Region "PO PORESKIM STOPAMA"
    '---------------------------
    'DataTable ROW ADD  -     ADD Custom ROW
    ' za PORESKU STOPU
    '---------------------------   
    Public Sub AddRow_PoPorezima_DataTable_MAIN(in_rz_dan As Date, in_OSNOVICA As Double, in_POV_NAK As Double, in_PDV As Double, in_TOTAL As Double, in_BR_RACUNA As Integer, in_PocetniRacunFull As String, in_ZavrsniRacunFull As String, FirstFlag As Boolean, inPorezName As String, inPorezOSNOVICA As Double, inPorezPDV As Double, inPorezTOTAL As Double)
        '
        Dim newDataROW As Data.DataRow
        ' The tax name goes through mod_CONVERT_DATA here, but AddRow_PoPorezima_DataSet_POREZI
        ' stores it unchanged, so the same input can reach the two shapes in different forms.
        newDataROW = DnevniPrometPoDanima_Po_Porezima_DTable.Rows.Add(New Object() {FirstFlag, _
                                     mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(in_rz_dan), _
                                     in_OSNOVICA, _
                                     in_POV_NAK, _
                                     in_PDV, _
                                     in_TOTAL, _
                                     mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_BR_RACUNA), _
                                     mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_PocetniRacunFull), _
                                     mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_ZavrsniRacunFull), _
                                     mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inPorezName), _
                                     inPorezOSNOVICA, _
                                     inPorezPDV, _
                                     inPorezTOTAL})
        '
    End Sub
    '------------------------
    'Dataset ROW ADD DNEVNI PROMETI PO DANIMA
    '------------------------    
    Public Sub AddRow_PoPorezima_DataSet_DNEVNI_PROMETI(in_rz_dan As Date, in_OSNOVICA As Double, in_POV_NAK As Double, in_PDV As Double, in_TOTAL As Double, in_BR_RACUNA As Integer, in_PocetniRacunFull As String, in_ZavrsniRacunFull As String, InIndex As Integer)
        '
        Dim xROW As Data.DataRow
        '
        xROW = DnevniPrometPoDanima_Po_Porezima_DSet.Tables(0).Rows.Add(New Object() {InIndex, _
                                                    mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(in_rz_dan), _
                                                    in_OSNOVICA, _
                                                    in_POV_NAK, _
                                                    in_PDV, _
                                                    in_TOTAL, _
                                                    mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_BR_RACUNA), _
                                                    mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_PocetniRacunFull), _
                                                    mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_ZavrsniRacunFull)})
        '------------------------
    End Sub

    '------------------------
    'Dataset ROW ADD POREZI
    '------------------------    
    Public Sub AddRow_PoPorezima_DataSet_POREZI(inPorezName As String, inPorezOSNOVICA As Double, inPorezPDV As Double, inPorezTOTAL As Double, InIndex As Integer)
        '
        Dim xROW As Data.DataRow
        '
        xROW = DnevniPrometPoDanima_Po_Porezima_DSet.Tables(1).Rows.Add(New Object() {InIndex, _
                                                    inPorezName, _
                                                    inPorezOSNOVICA, _
                                                    inPorezPDV, _
                                                    inPorezTOTAL})
    End Sub

#End Region

End Class
#End Region
