' Runs warehouse stored procedures through cls_db_DATABASE_API and turns their result sets and
' output parameters into report objects, article replacement calls and order (narudzbenica)
' objects. Every method follows one sequence: build the API on the connection string, clear
' Command, set the procedure name, call InitializeCommand, set DB_timeout, add parameters, run the
' procedure, read outputs, then Dispose. For three of the reports the procedure gets a fixed start
' of 1 Jan 2000 while the caller's DateStart is still stored on the result. Order methods take the
' header from table 0 and the item list from table 1.
Imports System.Data
Imports System.Data.SqlClient


Partial Public Class cls_db_DATABASE



#Region "687"
   
    '                         RRRR      EEEEE    PPPP     OOO      RRRR      TTTTT 
    '                         R   R     E        P   P   O   O     R   R       T   
    '                         RRRR      EEEE     PPPP    O   O     RRRR        T   
    '                         R  R      E        P       O   O     R  R        T   
    '                         R   R     EEEEE    P        OOO      R   R       T   

#Region "REPORT Report Report"

#Region "Skladiste Artikal Info"

    ''' <summary>
    ''' Calls Skladiste_Get_ARTIKAL_INFO for one article up to DateEnd, with the start fixed at 1
    ''' Jan 2000 instead of DateStart. It fills the article from table 0, takes the receipt rows
    ''' from table 1 and reads nine output totals, using 0 for any null. It then calls
    ''' Recalculate_RESULT on the filled object. The caller's own DateStart and DateEnd are only
    ''' stored on the result.
    ''' </summary>
    Public Function DBase_Skladiste_Get_ARTIKAL_INFO(ByVal DateStart As Date, ByVal DateEnd As Date, ByVal Artikal_ID As Integer) As cls_sklad_REPORT_Artikal_Info
        Try
            Dim DBaseAPI As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            ' InitializeCommand has to create Command from the name in SQL, because the next line
            ' sets CommandTimeout on it. Keep the order clear, set SQL, initialize, then add
            ' parameters.
            DBaseAPI.Command = Nothing
            DBaseAPI.SQL = "Skladiste_Get_ARTIKAL_INFO"
            DBaseAPI.InitializeCommand()
            ' DB_timeout is shared by every method here, so changing it affects all of these
            ' procedure calls.
            DBaseAPI.Command.CommandTimeout = DB_timeout

            ' Each output parameter starts as DBNull and is read back from Command.Parameters by
            ' name after the fill. The names here must match the lookups further down exactly.
            DBaseAPI.AddParameter_Output("@RetVal_pocstanje_kolicina", SqlDbType.Decimal, 12, DBNull.Value)
            DBaseAPI.AddParameter_Output("@RetVal_pocstanje_jedinicna_nabava_vpc", SqlDbType.Decimal, 12, DBNull.Value)

            DBaseAPI.AddParameter_Output("@RetVal_primke_kolicina", SqlDbType.Decimal, 12, DBNull.Value)
            DBaseAPI.AddParameter_Output("@RetVal_primke_uk_nabava_vpc", SqlDbType.Decimal, 12, DBNull.Value)

            DBaseAPI.AddParameter_Output("@RetVal_izdatnice_kolicina", SqlDbType.Decimal, 12, DBNull.Value)
            DBaseAPI.AddParameter_Output("@RetVal_izdatnice_uk_nabava_vpc", SqlDbType.Decimal, 12, DBNull.Value)

            DBaseAPI.AddParameter_Output("@RetVal_inventure_kolicina", SqlDbType.Decimal, 12, DBNull.Value)
            DBaseAPI.AddParameter_Output("@RetVal_inventure_uk_nabava_vpc", SqlDbType.Decimal, 12, DBNull.Value)

            DBaseAPI.AddParameter_Output("@RetVal_racuni_kolicina", SqlDbType.Decimal, 12, DBNull.Value)

            ' The article id is the only input that selects data. DateStart is not sent to the
            ' procedure at all.
            DBaseAPI.AddParameter("@ar_id_pk", SqlDbType.Int, 12, Artikal_ID)

            ''' Odviti se od pocetka korisna kasicna godina
            DBaseAPI.AddParameter("@dateStart", SqlDbType.DateTime, 12, New Date(2000, 1, 1))
            ' Only the end date goes through the APP-to-DB date converter. The fixed start date
            ' above is passed as a plain Date.
            DBaseAPI.AddParameter("@dateEnd", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

            ' FillDataSet runs the procedure and loads its result sets into DS. The output
            ' parameter values are only read from Command after this call has run.
            DBaseAPI.FillDataSet(DS, "res_list")


            ''' ARTIKAL INFO, STANJE NA POCETKU
            Dim ResObj As New cls_sklad_REPORT_Artikal_Info
            ResObj.res_Artikal_Obj = New cls_osn_ARTIKAL_Item
            ' If table 0 has no row, res_Artikal_Obj stays a freshly constructed item rather than
            ' Nothing, so callers can read it without a null check.
            If DS.Tables(0).Rows.Count <> 0 Then
                ResObj.res_Artikal_Obj.id = CType(mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("ar_id_pk")), Integer)
                ResObj.res_Artikal_Obj.sifra = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("ar_sifra"))
                ResObj.res_Artikal_Obj.sifra_KPD = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("ar_kpd_sifra"))
                ResObj.res_Artikal_Obj.barcode = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("ar_barcode"))
                ResObj.res_Artikal_Obj.naziv = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("ar_naziv"))
                ResObj.res_Artikal_Obj.jmj = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("ar_jmj"))
                ResObj.res_Artikal_Obj.pdv_id = CType(mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("ar_pdv_fk")), Integer)
                ResObj.res_Artikal_Obj.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("gpdv_name"))
                ResObj.res_Artikal_Obj.pdv_postotak = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("gpdv_postotak")), Double)
                ResObj.res_Artikal_Obj.pdv_type = CType(mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("gpdv_type")), Double)
                ResObj.res_Artikal_Obj.cijena_vpc = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("ar_cijena_vpc")), Double)
                ResObj.res_Artikal_Obj.cijena_mpc_1 = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("ar_cijena_mpc_1")), Double)
                ResObj.res_Artikal_Obj.cijena_mpc_2 = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("ar_cijena_mpc_2")), Double)
                ResObj.res_Artikal_Obj.cijena_mpc_3 = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("ar_cijena_mpc_3")), Double)
                ResObj.res_Artikal_Obj.min_kol_skladiste = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("ar_min_kol")), Double)
                ResObj.res_Artikal_Obj.grupa_id = CType(mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("ar_grupa_fk")), Integer)
                ResObj.res_Artikal_Obj.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("ga_name"))
                ResObj.res_Artikal_Obj.povratna_naknada = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("ar_povratna_naknada")), Double)
                ResObj.res_Artikal_Obj.opis = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("ar_description"))
                ResObj.res_Artikal_Obj.active = CType(mod_convert_data_DB_To_APP_Get_BOOLEAN(DS.Tables(0).Rows(0)("ar_is_active")), Boolean)
            End If

            ''' Datumi
            ResObj.res_Date_Start = DateStart
            ' These are the caller's dates, not the 1 Jan 2000 start sent to the procedure, so the
            ' result shows the range that was requested.
            ResObj.res_Date_End = DateEnd

            ''' ARTIKAL INFO, PRIMKE DTABLE
            ResObj.RetVal_PrimkeStavke_DTable = DS.Tables(1)
            ''' ARTIKAL INFO, PARAMETRI
            If DBaseAPI.Command.Parameters("@RetVal_pocstanje_kolicina").Value IsNot DBNull.Value Then ResObj.RetVal_pocstanje_kolicina = CType(DBaseAPI.Command.Parameters("@RetVal_pocstanje_kolicina").Value, Double) Else ResObj.RetVal_pocstanje_kolicina = 0
            ' Each output is checked against DBNull first and falls back to 0, so no total is ever
            ' left unset. For example, an article with no inventory rows that returns null gets 0.
            ' CType converts the returned Decimal to Double. Table 1 is assigned just above, so DS
            ' must contain at least two tables or the indexer throws.
            If DBaseAPI.Command.Parameters("@RetVal_pocstanje_jedinicna_nabava_vpc").Value IsNot DBNull.Value Then ResObj.RetVal_pocstanje_jedinicna_nabava_vpc = CType(DBaseAPI.Command.Parameters("@RetVal_pocstanje_jedinicna_nabava_vpc").Value, Double) Else ResObj.RetVal_pocstanje_jedinicna_nabava_vpc = 0

            If DBaseAPI.Command.Parameters("@RetVal_primke_kolicina").Value IsNot DBNull.Value Then ResObj.RetVal_primke_kolicina = CType(DBaseAPI.Command.Parameters("@RetVal_primke_kolicina").Value, Double) Else ResObj.RetVal_primke_kolicina = 0
            If DBaseAPI.Command.Parameters("@RetVal_primke_uk_nabava_vpc").Value IsNot DBNull.Value Then ResObj.RetVal_primke_uk_nabava_vpc = CType(DBaseAPI.Command.Parameters("@RetVal_primke_uk_nabava_vpc").Value, Double) Else ResObj.RetVal_primke_uk_nabava_vpc = 0

            If DBaseAPI.Command.Parameters("@RetVal_izdatnice_kolicina").Value IsNot DBNull.Value Then ResObj.RetVal_izdatnice_kolicina = CType(DBaseAPI.Command.Parameters("@RetVal_izdatnice_kolicina").Value, Double) Else ResObj.RetVal_izdatnice_kolicina = 0
            If DBaseAPI.Command.Parameters("@RetVal_izdatnice_uk_nabava_vpc").Value IsNot DBNull.Value Then ResObj.RetVal_izdatnice_uk_nabava_vpc = CType(DBaseAPI.Command.Parameters("@RetVal_izdatnice_uk_nabava_vpc").Value, Double) Else ResObj.RetVal_izdatnice_uk_nabava_vpc = 0

            If DBaseAPI.Command.Parameters("@RetVal_inventure_kolicina").Value IsNot DBNull.Value Then ResObj.RetVal_inventure_kolicina = CType(DBaseAPI.Command.Parameters("@RetVal_inventure_kolicina").Value, Double) Else ResObj.RetVal_inventure_kolicina = 0
            If DBaseAPI.Command.Parameters("@RetVal_inventure_uk_nabava_vpc").Value IsNot DBNull.Value Then ResObj.RetVal_inventure_uk_nabava_vpc = CType(DBaseAPI.Command.Parameters("@RetVal_inventure_uk_nabava_vpc").Value, Double) Else ResObj.RetVal_inventure_uk_nabava_vpc = 0

            If DBaseAPI.Command.Parameters("@RetVal_racuni_kolicina").Value IsNot DBNull.Value Then ResObj.RetVal_racuni_kolicina = CType(DBaseAPI.Command.Parameters("@RetVal_racuni_kolicina").Value, Double) Else ResObj.RetVal_racuni_kolicina = 0

            ' Called last, once the dates, the receipt table and every output value have been set
            ' on ResObj.
            ResObj.Recalculate_RESULT()

            ''' Caller mora napraviti CLEANUP SAM
            ''' Kako bi moga imati podatke koji se prikazuju u resultu metode (datumi)
            DBaseAPI.Dispose()
            ' DS is never disposed here, because its tables stay referenced by ResObj after the
            ' API object is released.
            Return ResObj

        Catch ex As Exception
            ' The rethrown exception carries the caught message and that exception's
            ' InnerException, so callers always see a plain Exception type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


#End Region

#Region "Skladiste Knjiga Popisa"

    ''' <summary>
    ''' Runs Skladiste_Get_KNJIGA_POPISA from the fixed 1 Jan 2000 start up to DateEnd. The whole
    ''' DataSet and the caller's two dates are handed to the report constructor, which does all the
    ''' table reading.
    ''' </summary>
    Public Function DBase_Skladiste_Get_KNJIGA_POPISA(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_sklad_REPORT_Knjiga_Popisa
        Try
            Dim DBaseAPI As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DBaseAPI.Command = Nothing
            DBaseAPI.SQL = "Skladiste_Get_KNJIGA_POPISA"
            DBaseAPI.InitializeCommand()
            DBaseAPI.Command.CommandTimeout = DB_timeout

            ''' Odviti se od pocetka korisna kasicna godina
            DBaseAPI.AddParameter("@dateStart", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(New Date(2000, 1, 1)))
            DBaseAPI.AddParameter("@dateEnd", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

            ' No output parameters are declared, so the result sets in DS are all that comes back.
            DBaseAPI.FillDataSet(DS, "res_list")

            ''' CTOR
            Dim ResObj As New cls_sklad_REPORT_Knjiga_Popisa(DateStart, DateEnd, DS)


            ''' Caller mora napraviti CLEANUP SAM
            ''' Kako bi moga imati podatke koji se prikazuju u resultu metode (datumi)
            DBaseAPI.Dispose()
            ' ResObj holds DS, so only the API object is disposed before returning.
            Return ResObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "Skladiste Kartice Artikala"

    ''' <summary>
    ''' Same pattern for a single article: the article id plus the fixed 1 Jan 2000 start and the
    ''' converted DateEnd go to Skladiste_Get_KARTICA_ARTIKLA. The constructor receives the caller's
    ''' DateStart, DateEnd and the full DataSet.
    ''' </summary>
    Public Function DBase_Skladiste_Get_KARTICA_ARTIKLA(ByVal DateStart As Date, ByVal DateEnd As Date, ByVal Artikal_ID As Integer) As cls_sklad_REPORT_Kartica_Artikla
        Try
            Dim DBaseAPI As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DBaseAPI.Command = Nothing
            DBaseAPI.SQL = "Skladiste_Get_KARTICA_ARTIKLA"
            DBaseAPI.InitializeCommand()
            DBaseAPI.Command.CommandTimeout = DB_timeout

            ' The article id is sent as is, without the APP-to-DB integer converter.
            DBaseAPI.AddParameter("@ar_id_pk", SqlDbType.Int, 12, Artikal_ID)

            ''' Odviti se od pocetka korisna kasicna godina
            DBaseAPI.AddParameter("@dateStart", SqlDbType.DateTime, 12, New Date(2000, 1, 1))
            DBaseAPI.AddParameter("@dateEnd", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

            ' The result set is filled under the table name res_list, and the constructor gets the
            ' whole DataSet.
            DBaseAPI.FillDataSet(DS, "res_list")

            ''' Ctor
            Dim ResObj As New cls_sklad_REPORT_Kartica_Artikla(DateStart, DateEnd, DS)

            ''' Caller mora napraviti CLEANUP SAM
            ''' Kako bi moga imati podatke koji se prikazuju u resultu metode (datumi)
            DBaseAPI.Dispose()
            Return ResObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


#End Region

#Region "Skladiste Stanje Skladista"

    ''' <summary>
    ''' Calls Skladiste_Get_STANJE_SKLADISTA_KOLICINE, a different name from the method, for stock
    ''' quantities. Unlike the other three reports, it sends the caller's own converted DateStart,
    ''' not the fixed 2000 start.
    ''' </summary>
    Public Function DBase_Skladiste_Get_STANJE_SKLADISTA_NA_DAN(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_sklad_REPORT_Stanje_Osnovno
        Try
            Dim DBaseAPI As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DBaseAPI.Command = Nothing
            DBaseAPI.SQL = "Skladiste_Get_STANJE_SKLADISTA_KOLICINE"
            DBaseAPI.InitializeCommand()
            DBaseAPI.Command.CommandTimeout = DB_timeout

            ''' Odviti se od pocetka korisna kasicna godina
            DBaseAPI.AddParameter("@dateStart", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            ' Both dates go through the same converter, so the range sent matches the one stored
            ' on the result.
            DBaseAPI.AddParameter("@dateEnd", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

            DBaseAPI.FillDataSet(DS, "res_list")


            ''' ctor
            Dim NewResObj As New cls_sklad_REPORT_Stanje_Osnovno(DS, DateStart, DateEnd)


            ''' Caller mora napraviti CLEANUP SAM
            ''' Kako bi moga imati podatke koji se prikazuju u resultu metode (datumi)
            DBaseAPI.Dispose()
            Return NewResObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#End Region

#End Region


#Region "687"

    '                          OOO      SSSS       N   N 
    '                         O   O    S           NN  N 
    '                         O   O     SSS        N N N 
    '                         O   O        S       N  NN 
    '                          OOO     SSSS        N   N 


#Region "OSN Other Other Other Other Other Other Other"

#Region "Skladiste Zamjene Artikala"

    ''' <summary>
    ''' Sends the current and new article ids from ZamjArtObj to
    ''' Skladiste_Set_ZAMJENA_ARTIKLA_SKLAD_DOKUMENTI. For each document kind switched on (primke,
    ''' izdatnice, ZPC, inventure) it adds a True bit parameter. Kinds switched off are left out
    ''' entirely rather than sent as False.
    ''' </summary>
    Public Function DBase_Skladiste_Set_ZAMJENA_ARTIKLA_SKLAD_DOKUMENTI(ByVal ZamjArtObj As cls_ser_ZAMJENA_ARTIKLA) As Integer
        Try
            Dim DBaseAPI As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DBaseAPI.Command = Nothing
            DBaseAPI.SQL = "Skladiste_Set_ZAMJENA_ARTIKLA_SKLAD_DOKUMENTI"
            DBaseAPI.InitializeCommand()
            DBaseAPI.Command.CommandTimeout = DB_timeout

            ' ZamjArtObj and both of its article objects must be set; a Nothing here throws and is
            ' rewrapped by the Catch below.
            DBaseAPI.AddParameter("@artikal_id_old", SqlDbType.Int, 12, ZamjArtObj.Obj_Artikal_CURRENT.id)
            DBaseAPI.AddParameter("@artikal_id_new", SqlDbType.Int, 12, ZamjArtObj.Obj_Artikal_NEW.id)

            ' A parameter is only added when its flag is True. With just primke and inventure on,
            ' the procedure receives @use_primke and @use_inventure and nothing for the other two.
            If ZamjArtObj.var_Include_primke Then
                DBaseAPI.AddParameter("@use_primke", SqlDbType.Bit, 1, True)
            End If

            If ZamjArtObj.var_Include_izdatnice Then
                DBaseAPI.AddParameter("@use_izdatnice", SqlDbType.Bit, 1, True)
            End If

            If ZamjArtObj.var_Include_ZPC Then
                DBaseAPI.AddParameter("@use_zpc", SqlDbType.Bit, 1, True)
            End If

            If ZamjArtObj.var_Include_inventure Then
                DBaseAPI.AddParameter("@use_inventure", SqlDbType.Bit, 1, True)
            End If

            ' ExecuteStoredProcedure is used because no result set or output value is read back.
            DBaseAPI.ExecuteStoredProcedure()

            DBaseAPI.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#End Region

#End Region

#Region "Skladiste Narudzbenice"

#Region "Nartudzbenica Read"

    Public Function DBase_Skladiste_Get_NARUDZBENICA_INIT() As cls_sklad_NARUDZBENICA_Item
        Try
            Dim ResObj As New cls_sklad_NARUDZBENICA_Item
            Dim DS As New DataSet
            Dim DB_RetVal As Integer

            Dim DBaseAPI As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            DBaseAPI.Command = Nothing
            DBaseAPI.SQL = "Skladiste_Get_INIT_NARUDZBENICA"
            DBaseAPI.InitializeCommand()
            DBaseAPI.Command.CommandTimeout = DB_timeout

            DBaseAPI.AddParameter_Output("@RetVal", SqlDbType.Int, 12, DBNull.Value)
            ' The output is declared before the fill so the procedure can set it during the same
            ' call.
            DBaseAPI.FillDataSet(DS, "nar_info")

            ' RetVal is only meaningful here after FillDataSet has run the procedure.
            If DBaseAPI.Command.Parameters("@RetVal").Value IsNot DBNull.Value Then
                DB_RetVal = CType(DBaseAPI.Command.Parameters("@RetVal").Value, Integer)
            Else
                DB_RetVal = -1
            End If

            ' The mapping of the header columns matches the one in
            ' DBase_Skladiste_Get_NARUDZBENICA_BY_ID, so a column change must be made in both
            ' places.
            If DS.Tables(0).Rows.Count <> 0 Then
                ResObj.ID = CType(mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("nz_id_pk")), Integer)
                ResObj.Broj = CType(mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("nz_broj")), Integer)
                ResObj.Nadnevak = mod_convert_data_DB_To_APP_Get_DATE(DS.Tables(0).Rows(0)("nz_nadnevak"))
                ResObj.Djelatnik_ID = CType(mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("nz_dj_id_fk")), Integer)
                ResObj.Djelatnik_NAME = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("dj_name"))
                ResObj.Napomena = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("nz_napomena"))
                ResObj.Flag = CType(mod_convert_data_DB_To_APP_Get_BOOLEAN(DS.Tables(0).Rows(0)("nz_flag")), Boolean)
                ResObj.Proknjizeno = CType(mod_convert_data_DB_To_APP_Get_BOOLEAN(DS.Tables(0).Rows(0)("nz_proknjizeno")), Boolean)
            Else
                ' In this empty case, a RetVal of 15 gives ID -1, Broj 15, Djelatnik_ID -1 and
                ' empty texts. A null RetVal gives Broj -1.
                ResObj.ID = -1
                ResObj.Broj = DB_RetVal
                ResObj.Nadnevak = Nothing
                ResObj.Djelatnik_ID = -1
                ResObj.Djelatnik_NAME = ""
                ResObj.Napomena = ""
                ResObj.Proknjizeno = Nothing
                ResObj.Flag = False
            End If

            ''' POPULATE DTABLE
            ResObj.ArtikliList_DTable = DS.Tables(1)
            ' The view is the table's DefaultView, so both members point at the same rows and
            ' edits made through the view land in the table.
            ResObj.ArtikliList_DView = ResObj.ArtikliList_DTable.DefaultView

            DBaseAPI.Dispose()
            Return ResObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Skladiste_Set_NARUDZBENICA_WRITE_MODE(ByVal ID As Integer) As Integer
        Try
            Dim DB_RetVal As Integer
            Dim DBaseAPI As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            DBaseAPI.Command = Nothing
            DBaseAPI.SQL = "Skladiste_Set_NARUDZBENICA_WRITE_MODE"
            DBaseAPI.InitializeCommand()
            DBaseAPI.Command.CommandTimeout = DB_timeout

            DBaseAPI.AddParameter_Output("@RetVal", SqlDbType.Int, 12, DBNull.Value)
            DBaseAPI.AddParameter("@nz_id_pk", SqlDbType.Int, 10, ID)
            ' ExecuteStoredProcedure runs the call, and @RetVal is only readable after it returns.
            DBaseAPI.ExecuteStoredProcedure()
            If DBaseAPI.Command.Parameters("@RetVal").Value IsNot DBNull.Value Then
                DB_RetVal = CType(DBaseAPI.Command.Parameters("@RetVal").Value, Integer)
            Else
                DB_RetVal = -1
            End If
            DBaseAPI.Dispose()
            ' The API object is disposed before returning; the integer itself is the only result.
            Return DB_RetVal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads one order by its id, passed in as primkaID, through the APP-to-DB integer converter.
    ''' Header columns come from table 0 and the item list from table 1. If no header row is found,
    ''' ID and Broj are -1 and Proknjizeno is False, whereas the INIT method uses the procedure's
    ''' RetVal for Broj.
    ''' </summary>
    Public Function DBase_Skladiste_Get_NARUDZBENICA_BY_ID(ByVal primkaID As Integer) As cls_sklad_NARUDZBENICA_Item
        Try
            Dim ResObj As New cls_sklad_NARUDZBENICA_Item
            Dim DS As New DataSet

            Dim DBaseAPI As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            DBaseAPI.Command = Nothing
            DBaseAPI.SQL = "Skladiste_Get_NARUDZBENICA_BY_ID"
            DBaseAPI.InitializeCommand()
            DBaseAPI.Command.CommandTimeout = DB_timeout


            ''' WHERE
            DBaseAPI.AddParameter("@nz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(primkaID))

            ''' OPEN
            DBaseAPI.FillDataSet(DS, "nar_info")
            ' Only the first row is read, so any extra header rows for the same id are ignored.
            If DS.Tables(0).Rows.Count <> 0 Then
                ResObj.ID = CType(mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("nz_id_pk")), Integer)
                ResObj.Broj = CType(mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("nz_broj")), Integer)
                ResObj.Nadnevak = mod_convert_data_DB_To_APP_Get_DATE(DS.Tables(0).Rows(0)("nz_nadnevak"))
                ResObj.Djelatnik_ID = CType(mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("nz_dj_id_fk")), Integer)
                ResObj.Djelatnik_NAME = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("dj_name"))
                ResObj.Napomena = mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("nz_napomena"))
                ResObj.Flag = CType(mod_convert_data_DB_To_APP_Get_BOOLEAN(DS.Tables(0).Rows(0)("nz_flag")), Boolean)
                ResObj.Proknjizeno = CType(mod_convert_data_DB_To_APP_Get_BOOLEAN(DS.Tables(0).Rows(0)("nz_proknjizeno")), Boolean)
            Else
                ' Broj -1 together with ID -1 lets a caller tell a missing order from a new one,
                ' since the INIT method gives a new order a real Broj.
                ResObj.ID = -1
                ResObj.Broj = -1
                ResObj.Nadnevak = Nothing
                ResObj.Djelatnik_ID = -1
                ResObj.Djelatnik_NAME = ""
                ResObj.Napomena = ""
                ResObj.Proknjizeno = False
                ResObj.Flag = False
            End If

            ''' POPULATE DTABLE
            ResObj.ArtikliList_DTable = DS.Tables(1)
            ' As in the INIT method, table 1 must exist even when no header row was found, because
            ' it is assigned without a check.
            ResObj.ArtikliList_DView = ResObj.ArtikliList_DTable.DefaultView

            DBaseAPI.Dispose()
            Return ResObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' LIST LIST LIST
    ''' </summary>

    Public Function DBase_Skladiste_Get_NARUDZBENICA_LIST(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_sklad_NARUDZBENICA_List
        ' Lists order headers between DateStart and DateEnd through
        ' Skladiste_Get_NARUDZBENICA_ZAGLAVLJE. The dates are sent as they are, without the
        ' APP-to-DB date converter that the report methods use.
        Try
            Dim DBaseAPI As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DBaseAPI.Command = Nothing
            DBaseAPI.SQL = "Skladiste_Get_NARUDZBENICA_ZAGLAVLJE"
            DBaseAPI.InitializeCommand()
            DBaseAPI.Command.CommandTimeout = DB_timeout

            ''' WHERE
            DBaseAPI.AddParameter("@day_start", SqlDbType.DateTime, 12, DateStart)
            DBaseAPI.AddParameter("@day_end", SqlDbType.DateTime, 12, DateEnd)

            ' Only table 0 is used. It holds the header rows for the whole range.
            DBaseAPI.FillDataSet(DS, "nar_list")

            ''' DataTable
            Dim Result As New cls_sklad_NARUDZBENICA_List

            ' The dates are stored on the result so the caller keeps the range that produced the
            ' list.
            Result.DateStart = DateStart
            Result.DateEnd = DateEnd

            ''' POPULATE DTABLE
            Result.NarudzbeniceDTable = DS.Tables(0)
            ' The view is the table's DefaultView, so any sort or filter set on it applies over
            ' the same rows.
            Result.NarudzbeniceDView = Result.NarudzbeniceDTable.DefaultView

            DBaseAPI.Dispose()
            ' Result keeps DS's table alive after the API object is disposed.
            Return Result

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


#End Region

#End Region


End Class
