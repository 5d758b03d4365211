Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_CONSTANTS

Partial Public Class cls_db_DATABASE

#Region "IZVJESCA"
    ''' <summary>
    ''' Builds the per-day sales report for one article over a date range. The procedure must return
    ''' at least two result sets, because the first and second tables are both handed to the report
    ''' class along with the article and the range.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_PRODAJA_ARTIKLA_O_DANIMA(ByVal ArtikalObj As cls_osn_ARTIKAL_Item, ByVal DateStart As DateTime, ByVal DateEnd As DateTime) As cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA
        Dim DBase As cls_db_DATABASE_API = Nothing
        Try
            ' deklaracije
            Dim DSet_prodaja_artikla As DataSet
            Dim retObj As cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA

            ' inicijalizacije
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DSet_prodaja_artikla = New DataSet

            ' Clearing Command first makes InitializeCommand build a fresh command for the
            ' procedure named below.
            DBase.Command = Nothing
            DBase.SQL = "Izvjesca_Get_PRODAJA_ARTIKLA_PO_DANIMA"
            DBase.InitializeCommand()

            ' postavi vrijeme za timeout
            DBase.Command.CommandTimeout = DB_timeout

            ' parametri
            DBase.AddParameter("@ar_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(ArtikalObj.id))
            DBase.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            ' The start and end are passed through unchanged. Their order and inclusiveness are
            ' left to the procedure.
            DBase.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

            ' If the procedure returns only one result set, Tables(1) below throws. The catch then
            ' disposes DBase before rethrowing.
            DBase.FillDataSet(DSet_prodaja_artikla, "prod_artikala")

            ' deklaracije
            retObj = New cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA(ArtikalObj, DateStart, DateEnd, DSet_prodaja_artikla.Tables(0), DSet_prodaja_artikla.Tables(1))

            ' zatvaranja
            DBase.Dispose()

            ' return
            Return retObj
        Catch ex As Exception
            ' Callers get a plain Exception with the original message and the original's
            ' InnerException, not the original exception itself. The type and stack trace of the
            ' failure are lost, so a caller cannot catch SqlException from here.
            If DBase IsNot Nothing Then DBase.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Hourly sales report for a range. Only the first result table is used, together with the
    ''' range, to build the report object.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_PRODAJA_ARTIKALA_PO_SATIMA(ByVal DateStart As DateTime, ByVal DateEnd As DateTime) As cls_izvj_Rest_PRODAJA_PO_SATIMA
        Dim DBase As cls_db_DATABASE_API = Nothing
        Try
            ' deklaracije
            Dim DSet_prodaja_artikla As DataSet
            Dim retObj As cls_izvj_Rest_PRODAJA_PO_SATIMA

            ' inicijalizacije
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DSet_prodaja_artikla = New DataSet

            DBase.Command = Nothing
            DBase.SQL = "Izvjesca_Get_PRODAJA_ARTIKALA_PO_SATIMA"
            DBase.InitializeCommand()

            ' postavi vrijeme za timeout
            DBase.Command.CommandTimeout = DB_timeout

            ' parametri
            DBase.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DBase.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

            DBase.FillDataSet(DSet_prodaja_artikla, "prod_po_satima")

            ' deklaracije
            retObj = New cls_izvj_Rest_PRODAJA_PO_SATIMA(DateStart, DateEnd, DSet_prodaja_artikla.Tables(0))

            ' zatvaranja
            DBase.Dispose()

            ' return
            Return retObj
        Catch ex As Exception
            If DBase IsNot Nothing Then DBase.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function DBase_Izvjesca_Get_TOP_LISTA_ARTIKALA(ByVal BrojArtikala As Integer) As DataTable
        Dim DBase As cls_db_DATABASE_API = Nothing
        Try
            ' deklaracije
            Dim DSet As DataSet

            ' inicijalizacije
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DSet = New DataSet

            DBase.Command = Nothing
            DBase.SQL = "Izvjesca_Get_TOP_LISTA_ARTIKALA"
            DBase.InitializeCommand()

            ' postavi vrijeme za timeout
            DBase.Command.CommandTimeout = DB_timeout

            ' parametri
            DBase.AddParameter("@topNr", SqlDbType.Int, 12, BrojArtikala)

            ' The DataSet holds its rows in memory, so the returned first table stays usable after
            ' the wrapper is disposed below.
            DBase.FillDataSet(DSet, "top_lista")

            ' zatvaranja
            DBase.Dispose()

            ' return
            Return DSet.Tables(0)
        Catch ex As Exception
            If DBase IsNot Nothing Then DBase.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Builds the monthly turnover report from a procedure that takes no parameters. The result
    ''' depends only on the database contents and on the business year in effect when the call is
    ''' made.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_PROMET_PO_MJESCIMA() As cls_izvj_Rest_PRODAJA_PO_MJESECIMA
        Dim Dbase As cls_db_DATABASE_API = Nothing
        Try
            Dim DSet_PrometPoMjesecima As DataSet
            Dim retObj As cls_izvj_Rest_PRODAJA_PO_MJESECIMA

            Dbase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DSet_PrometPoMjesecima = New DataSet

            ' PREGLED PROMET PO MJESECIMA
            Dbase.SQL = "Izvjesca_Get_PROMET_PO_MESECIMA"

            ' Here SQL is assigned before Command is cleared, the reverse of the other methods.
            ' Both still happen before InitializeCommand runs.
            Dbase.Command = Nothing
            Dbase.InitializeCommand()

            ' postavi vrijeme za timeout
            Dbase.Command.CommandTimeout = DB_timeout

            ' The procedure takes no parameters. The year is applied afterwards by the class
            ' constructor through CurrentBussinessYear.
            Dbase.FillDataSet(DSet_PrometPoMjesecima, "PrometPoMjesecima")

            ' ucitaj klasu
            retObj = New cls_izvj_Rest_PRODAJA_PO_MJESECIMA(DSet_PrometPoMjesecima.Tables(0), DB_settings.CurrentBussinessYear)

            ' zatvaranja
            Dbase.Dispose()

            ' return
            Return retObj
        Catch ex As Exception
            If Dbase IsNot Nothing Then Dbase.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "PREGLEDI"
    ' osnovni zaglavlje
    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_SVI() As cls_preg_Racuni_MAIN
        ' Returns all receipt headers by passing fixed bounds of 1 Jan 2000 and 1 Jan 2100 to the
        ' same procedure the daily and period views use. Receipts dated outside those bounds are
        ' not returned.
        Dim DBase As cls_db_DATABASE_API = Nothing
        Try
            ' deklaracije
            Dim DSet As DataSet
            Dim retObj As cls_preg_Racuni_MAIN

            ' inicijalizacije
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DSet = New DataSet

            DBase.Command = Nothing
            DBase.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DBase.InitializeCommand()

            ' postavi vrijeme za timeout
            DBase.Command.CommandTimeout = DB_timeout

            ' parametri
            DBase.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(New DateTime(2000, 1, 1)))
            DBase.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(New DateTime(2100, 1, 1)))

            DBase.FillDataSet(DSet, "racuni_list")

            ' deklaracije
            retObj = New cls_preg_Racuni_MAIN
            ' The first result table holds the receipt header rows, and the totals loop below
            ' reads their rz_iznos column.
            retObj.ListaRacuna_DTable = DSet.Tables(0)
            ' DefaultView is the table's own view, so a sort applied through it is shared with
            ' anything else bound to that table.
            retObj.ListaRacuna_DView = retObj.ListaRacuna_DTable.DefaultView
            ' totali
            retObj.TOT_Total = 0
            ' TOT_Total is reset to 0 just above, so the sum starts from zero. For example, rows
            ' of 10.00, 25.50 and 4.50 give 40.00.
            For Each MyRow As DataRow In retObj.ListaRacuna_DTable.Rows
                ' The day total is summed from the rz_iznos of every header row. An empty result
                ' leaves TOT_Total at 0.
                retObj.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(MyRow("rz_iznos"))
            Next

            ' SORT::prvo polje
            retObj.SortBy_Index = 0
            retObj.SortBy_Description = ""

            ' zatvaranja
            DBase.Dispose()

            ' return
            Return retObj
        Catch ex As Exception
            If DBase IsNot Nothing Then DBase.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DNEVNO(ByVal in_day As DateTime) As cls_preg_Racuni_DNEVNA_List
        Dim DBase As cls_db_DATABASE_API = Nothing
        Try
            ' deklaracije
            Dim DSet As DataSet
            Dim retObj As cls_preg_Racuni_DNEVNA_List

            ' inicijalizacije
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DSet = New DataSet

            DBase.Command = Nothing
            DBase.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DBase.InitializeCommand()

            ' postavi vrijeme za timeout
            DBase.Command.CommandTimeout = DB_timeout

            ' parametri
            DBase.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(in_day))
            DBase.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(in_day))

            DBase.FillDataSet(DSet, "racuni_list")

            ' deklaracije
            retObj = New cls_preg_Racuni_DNEVNA_List
            ' Selected_Day stores in_day exactly as passed, including any time part.
            retObj.Selected_Day = in_day
            retObj.ListaRacuna_DTable = DSet.Tables(0)
            retObj.ListaRacuna_DView = retObj.ListaRacuna_DTable.DefaultView
            ' totali
            retObj.TOT_Total = 0
            ' Summed the same way as in DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_SVI: from the rz_iznos
            ' of each header row, after TOT_Total is reset to 0.
            For Each MyRow As DataRow In retObj.ListaRacuna_DTable.Rows
                retObj.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(MyRow("rz_iznos"))
            Next

            ' SORT::prvo polje
            retObj.SortBy_Index = 0
            retObj.SortBy_Description = ""

            ' zatvaranja
            DBase.Dispose()

            ' return
            Return retObj
        Catch ex As Exception
            If DBase IsNot Nothing Then DBase.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Period view using the same procedure as the daily and all-headers views, but with bounds
    ''' given by the caller. Both bounds are stored on the result object.
    ''' </summary>
    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_PERIOD(ByVal DateStart As DateTime, ByVal DateEnd As DateTime) As cls_preg_Racuni_PERIOD
        Dim DBase As cls_db_DATABASE_API = Nothing
        Try
            ' deklaracije
            Dim DSet As DataSet
            Dim retObj As cls_preg_Racuni_PERIOD

            ' inicijalizacije
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DSet = New DataSet

            DBase.Command = Nothing
            DBase.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DBase.InitializeCommand()

            ' postavi vrijeme za timeout
            DBase.Command.CommandTimeout = DB_timeout

            ' parametri
            DBase.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DBase.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

            DBase.FillDataSet(DSet, "racuni_list")

            ' deklaracije
            retObj = New cls_preg_Racuni_PERIOD
            retObj.Selected_Day_START = DateStart
            retObj.Selected_Day_END = DateEnd
            retObj.ListaRacuna_DTable = DSet.Tables(0)
            ' Totals come from the object's own Recalculate_TOTALS instead of the inline loop the
            ' other header views use. It is called only after the table and view have been
            ' assigned.
            retObj.ListaRacuna_DView = retObj.ListaRacuna_DTable.DefaultView
            ' totali
            retObj.Recalculate_TOTALS()
            ' SORT::prvo polje
            retObj.SortBy_Index = 0
            retObj.SortBy_Description = ""

            ' zatvaranja
            DBase.Dispose()

            ' return
            Return retObj
        Catch ex As Exception
            If DBase IsNot Nothing Then DBase.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ' detalji
    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO(ByVal in_day_start As DateTime, ByVal in_day_end As DateTime) As cls_preg_Racuni_DETALJNA_List
        ' Detailed receipt view for a date range. The procedure has to return three result sets in
        ' a fixed order: receipt headers, receipt items, and a tax recap with TOTAL, PDV and
        ' POV_NAK columns. The method adds an OSNOVICA column to the recap, links items to headers
        ' through rz_id_pk, exposes both tables as views, and sums the recap into the four totals
        ' on the result object.
        Dim DBase As cls_db_DATABASE_API = Nothing
        Try
            ' deklaracije
            Dim DSet As DataSet
            Dim retObj As cls_preg_Racuni_DETALJNA_List
            Dim i, TableCount As Integer
            Dim NewKey As DataColumn()
            Dim KeyVeza As DataRelation
            Dim DBase_Total As Double
            Dim DBase_Pdv As Double
            Dim DBase_PovrNak As Double

            ' inicijalizacije
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DSet = New DataSet

            DBase.Command = Nothing
            DBase.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO"
            DBase.InitializeCommand()

            ' postavi vrijeme za timeout
            DBase.Command.CommandTimeout = DB_timeout

            ' parametri
            DBase.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(in_day_start))
            DBase.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(in_day_end))

            ' If fewer than three tables come back, Tables(2) below throws. The catch then
            ' disposes DBase before rethrowing.
            DBase.FillDataSet(DSet, "racuni_list")

            '---------------------------------
            ' ispravka rekapitulacije poreza::
            '---------------------------------
            DSet.Tables(2).Columns.Add("OSNOVICA", Type.GetType("System.Double"))
            ' Rows.Count - 1 is -1 for an empty table, so the loop is skipped and no OSNOVICA
            ' value is written.
            TableCount = DSet.Tables(2).Rows.Count - 1
            For i = 0 To TableCount
                DBase_Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(2).Rows(i)("TOTAL"))
                DBase_Pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(2).Rows(i)("PDV"))
                DBase_PovrNak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(2).Rows(i)("POV_NAK"))
                ' OSNOVICA is the tax base derived from the fetched columns as TOTAL - PDV -
                ' POV_NAK, e.g. 125.00 - 25.00 - 0.50 = 99.50. The column has to be added and
                ' filled here, because the totals loop further down reads it from the same table.
                DSet.Tables(2).Rows(i)("OSNOVICA") = DBase_Total - DBase_Pdv - DBase_PovrNak
            Next

            ' deklaracije
            retObj = New cls_preg_Racuni_DETALJNA_List
            ' For PERIOD the bounds are the Selected_Day_* fields, and BrRacuna_* are left
            ' untouched.
            retObj.enum_PeriodType = Enum_Period_Type.PERIOD
            retObj.Selected_Day_START = in_day_start
            retObj.Selected_Day_END = in_day_end
            retObj.ListaRacuna_DSet = DSet

            ' The key is built as a one-element column array, because PrimaryKey takes an array
            ' even when the key has a single column.
            NewKey = New DataColumn(0) {}
            NewKey(0) = retObj.ListaRacuna_DSet.Tables(0).Columns("rz_id_pk")
            ' Setting the key throws if the header table has a duplicate or null rz_id_pk. This
            ' must happen before the relation is added below.
            retObj.ListaRacuna_DSet.Tables(0).PrimaryKey = NewKey
            ' The relation makes every detail row in Tables(1) point to a header in Tables(0)
            ' through rz_id_pk. Relations.Add throws if a detail row has no matching header, so
            ' the header and item result sets must cover the same receipts.
            KeyVeza = New DataRelation("KeyVeza", _
                                        retObj.ListaRacuna_DSet.Tables(0).Columns("rz_id_pk"), _
                                        retObj.ListaRacuna_DSet.Tables(1).Columns("rz_id_pk"))

            retObj.ListaRacuna_DSet.Relations.Add(KeyVeza)
            ' DefaultView is each table's own view. Sorting or filtering it affects every user of
            ' that table's DefaultView.
            retObj.ListaRacuna_Zaglavlje_DView = retObj.ListaRacuna_DSet.Tables(0).DefaultView
            retObj.ListaRacuna_StavkeDetails_Dview = retObj.ListaRacuna_DSet.Tables(1).DefaultView

            '---------------------------------
            ' upis rekapitulacije poreza
            '---------------------------------
            retObj.RekapitulacijaPoreza = DSet.Tables(2)
            ' RekapitulacijaPoreza is the same Tables(2) that received OSNOVICA above, so the loop
            ' reads the values just computed. For example, two recap rows with TOTAL 125.00 and
            ' 62.50 give TOT_Total 187.50.
            TableCount = retObj.RekapitulacijaPoreza.Rows.Count - 1
            For i = 0 To TableCount
                ' The totals are added with += onto the new object, so they are correct only if it
                ' starts at zero. The Rows.Count - 1 bound makes an empty tax table skip the loop
                ' and leave them as they are.
                retObj.TOT_Osnovica += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("OSNOVICA"))
                retObj.TOT_Total_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("PDV"))
                retObj.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("TOTAL"))
                retObj.TOT_Povratna_Naknada += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("POV_NAK"))
            Next

            ' SORT::prvo polje
            retObj.SortBy_Index = 0
            retObj.SortBy_Description = ""

            ' zatvaranja
            DBase.Dispose()

            ' return
            Return retObj
        Catch ex As Exception
            If DBase IsNot Nothing Then DBase.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Uses the same procedure and post-processing as DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO,
    ''' and marks the result VRIJEME.
    ''' </summary>
    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO_VRIJEME(ByVal in_day_start As DateTime, ByVal in_day_end As DateTime) As cls_preg_Racuni_DETALJNA_List
        Dim DBase As cls_db_DATABASE_API = Nothing
        Try
            ' deklaracije
            Dim DSet As DataSet
            Dim retObj As cls_preg_Racuni_DETALJNA_List
            Dim i, TableCount As Integer
            Dim NewKey As DataColumn()
            Dim KeyVeza As DataRelation
            Dim DBase_Total As Double
            Dim DBase_Pdv As Double
            Dim DBase_PovrNak As Double

            ' inicijalizacije
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DSet = New DataSet

            DBase.Command = Nothing
            DBase.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO"
            DBase.InitializeCommand()

            ' postavi vrijeme za timeout
            DBase.Command.CommandTimeout = DB_timeout

            ' parametri
            DBase.AddParameter("@vrijeme_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(in_day_start))
            ' Only this pair of bounds is sent. The @day_start/@day_end and @broj_start/@broj_end
            ' parameters used by the sibling methods are absent from this call.
            DBase.AddParameter("@vrijeme_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(in_day_end))

            DBase.FillDataSet(DSet, "racuni_list")

            '---------------------------------
            ' ispravka rekapitulacije poreza::
            '---------------------------------
            DSet.Tables(2).Columns.Add("OSNOVICA", Type.GetType("System.Double"))
            ' OSNOVICA is derived as in the date variant: TOTAL - PDV - POV_NAK for each recap
            ' row, written before the recap is summed.
            TableCount = DSet.Tables(2).Rows.Count - 1
            For i = 0 To TableCount
                DBase_Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(2).Rows(i)("TOTAL"))
                DBase_Pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(2).Rows(i)("PDV"))
                DBase_PovrNak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(2).Rows(i)("POV_NAK"))
                DSet.Tables(2).Rows(i)("OSNOVICA") = DBase_Total - DBase_Pdv - DBase_PovrNak
            Next

            ' deklaracije
            retObj = New cls_preg_Racuni_DETALJNA_List
            ' The period type tells consumers which bounds are filled. Here these are the
            ' Selected_Day_* fields, used as time values.
            retObj.enum_PeriodType = Enum_Period_Type.VRIJEME
            retObj.Selected_Day_START = in_day_start
            retObj.Selected_Day_END = in_day_end
            retObj.ListaRacuna_DSet = DSet

            NewKey = New DataColumn(0) {}
            NewKey(0) = retObj.ListaRacuna_DSet.Tables(0).Columns("rz_id_pk")
            ' The key and relation are built as in the date variant, with the same requirements on
            ' rz_id_pk in both tables.
            retObj.ListaRacuna_DSet.Tables(0).PrimaryKey = NewKey
            KeyVeza = New DataRelation("KeyVeza", _
                                        retObj.ListaRacuna_DSet.Tables(0).Columns("rz_id_pk"), _
                                        retObj.ListaRacuna_DSet.Tables(1).Columns("rz_id_pk"))

            retObj.ListaRacuna_DSet.Relations.Add(KeyVeza)
            retObj.ListaRacuna_Zaglavlje_DView = retObj.ListaRacuna_DSet.Tables(0).DefaultView
            retObj.ListaRacuna_StavkeDetails_Dview = retObj.ListaRacuna_DSet.Tables(1).DefaultView

            '---------------------------------
            ' upis rekapitulacije poreza
            '---------------------------------
            retObj.RekapitulacijaPoreza = DSet.Tables(2)
            ' The totals are summed from the recap only after OSNOVICA has been filled, so the
            ' OSNOVICA total reflects the derived values.
            TableCount = retObj.RekapitulacijaPoreza.Rows.Count - 1
            For i = 0 To TableCount
                retObj.TOT_Osnovica += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("OSNOVICA"))
                retObj.TOT_Total_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("PDV"))
                retObj.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("TOTAL"))
                retObj.TOT_Povratna_Naknada += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("POV_NAK"))
            Next

            ' SORT::prvo polje
            retObj.SortBy_Index = 0
            retObj.SortBy_Description = ""

            ' zatvaranja
            DBase.Dispose()

            ' return
            Return retObj
        Catch ex As Exception
            If DBase IsNot Nothing Then DBase.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO_BROJEVI(ByVal BrRacuna_start As Integer, ByVal BrRacuna_end As Integer) As cls_preg_Racuni_DETALJNA_List
        Dim DBase As cls_db_DATABASE_API = Nothing
        Try
            ' deklaracije
            Dim DSet As DataSet
            Dim retObj As cls_preg_Racuni_DETALJNA_List
            Dim i, TableCount As Integer
            Dim NewKey As DataColumn()
            Dim KeyVeza As DataRelation
            Dim DBase_Total As Double
            Dim DBase_Pdv As Double
            Dim DBase_PovrNak As Double

            ' inicijalizacije
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DSet = New DataSet

            DBase.Command = Nothing
            DBase.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO"
            DBase.InitializeCommand()

            ' postavi vrijeme za timeout
            DBase.Command.CommandTimeout = DB_timeout

            ' parametri
            DBase.AddParameter("@broj_start", SqlDbType.Int, 12, BrRacuna_start)
            ' The numbers are passed raw, not through the INTEGER converter, so any Integer
            ' reaches the procedure unchanged. Whether the end number is inclusive is left to the
            ' procedure.
            DBase.AddParameter("@broj_end", SqlDbType.Int, 12, BrRacuna_end)

            DBase.FillDataSet(DSet, "racuni_list")

            '---------------------------------
            ' ispravka rekapitulacije poreza::
            '---------------------------------
            DSet.Tables(2).Columns.Add("OSNOVICA", Type.GetType("System.Double"))
            ' Same OSNOVICA derivation as before. For example, TOTAL 50.00, PDV 10.00 and POV_NAK
            ' 0 give 40.00.
            TableCount = DSet.Tables(2).Rows.Count - 1
            For i = 0 To TableCount
                DBase_Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(2).Rows(i)("TOTAL"))
                DBase_Pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(2).Rows(i)("PDV"))
                DBase_PovrNak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(2).Rows(i)("POV_NAK"))
                DSet.Tables(2).Rows(i)("OSNOVICA") = DBase_Total - DBase_Pdv - DBase_PovrNak
            Next

            ' deklaracije
            retObj = New cls_preg_Racuni_DETALJNA_List
            ' For BROJEVI only BrRacuna_START/END are set, and the Selected_Day_* fields are left
            ' untouched.
            retObj.enum_PeriodType = Enum_Period_Type.BROJEVI
            retObj.BrRacuna_START = BrRacuna_start
            retObj.BrRacuna_END = BrRacuna_end
            retObj.ListaRacuna_DSet = DSet

            NewKey = New DataColumn(0) {}
            NewKey(0) = retObj.ListaRacuna_DSet.Tables(0).Columns("rz_id_pk")
            ' As in the other detailed variants, the header key is set here and KeyVeza is added
            ' just after it.
            retObj.ListaRacuna_DSet.Tables(0).PrimaryKey = NewKey
            KeyVeza = New DataRelation("KeyVeza", _
                                        retObj.ListaRacuna_DSet.Tables(0).Columns("rz_id_pk"), _
                                        retObj.ListaRacuna_DSet.Tables(1).Columns("rz_id_pk"))

            retObj.ListaRacuna_DSet.Relations.Add(KeyVeza)
            retObj.ListaRacuna_Zaglavlje_DView = retObj.ListaRacuna_DSet.Tables(0).DefaultView
            retObj.ListaRacuna_StavkeDetails_Dview = retObj.ListaRacuna_DSet.Tables(1).DefaultView

            '---------------------------------
            ' upis rekapitulacije poreza
            '---------------------------------
            retObj.RekapitulacijaPoreza = DSet.Tables(2)
            TableCount = retObj.RekapitulacijaPoreza.Rows.Count - 1
            For i = 0 To TableCount
                retObj.TOT_Osnovica += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("OSNOVICA"))
                retObj.TOT_Total_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("PDV"))
                retObj.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("TOTAL"))
                retObj.TOT_Povratna_Naknada += mod_convert_data_DB_To_APP_Get_DOUBLE(retObj.RekapitulacijaPoreza.Rows(i)("POV_NAK"))
            Next

            ' SORT::prvo polje
            retObj.SortBy_Index = 0
            retObj.SortBy_Description = ""

            ' zatvaranja
            DBase.Dispose()

            ' return
            Return retObj
        Catch ex As Exception
            ' Dispose also runs on this path, so the wrapper is released whether the failure came
            ' from the fill, the key, the relation or the totals.
            If DBase IsNot Nothing Then DBase.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region


End Class
