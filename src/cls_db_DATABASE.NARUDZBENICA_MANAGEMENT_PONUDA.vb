' Runs stored procedures for NARUDZBENICA documents with their item lists, for start-log rows, for
' single-field RACUN changes, and for PONUDA lookups and reports. Every method follows the same
' order: build a cls_db_DATABASE_API on DB_settings.v_CONNECTION_STRING, name the procedure, call
' InitializeCommand, set DB_timeout on the new Command, add parameters converted by the
' mod_convert_data helpers, then execute, read output parameters or fill a DataSet, and dispose.
' The methods share no state: each creates and disposes its own cls_db_DATABASE_API, so calls need
' no order among themselves. Any caught error is thrown again as a plain Exception that keeps the
' caught message and that exception's inner exception.
Partial Public Class cls_db_DATABASE

#Region "Sklad:::NARUDZBE"
    ''' <summary>
    ''' Saves a new NARUDZBENICA header and all its item rows in one procedure call, then writes the
    ''' database-assigned ID and Broj back onto InObj. The same object is returned, so callers can
    ''' keep using their own reference.
    ''' </summary>
    Public Function DBase_Skladiste_Insert_NARUDZBENICA(InObj As cls_sklad_NARUDZBENICA_Item) As cls_sklad_NARUDZBENICA_Item
        Try
            Dim DBase As cls_db_DATABASE_API
            Dim out_ID As Integer
            Dim out_broj As Integer
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Skladiste_Insert_NARUDZBENICA_ALL"
            '_____________________________________________
            DBase.InitializeCommand()
            ' Command was set to Nothing just above, so it is only usable after InitializeCommand
            ' has built it; the timeout must therefore be set after that call.
            DBase.Command.CommandTimeout = DB_timeout
            ' Both output parameters start as DBNull; if the procedure leaves one unset, the
            ' checks below turn it into -1.
            DBase.AddParameter_Output("@RetVal_ID", SqlDbType.Int, 12, DBNull.Value)
            DBase.AddParameter_Output("@RetVal_BROJ", SqlDbType.Int, 12, DBNull.Value)
            DBase.AddParameter("@nz_nadnevak", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.Nadnevak))
            DBase.AddParameter("@nz_dj_id_fk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Djelatnik_ID))
            DBase.AddParameter("@nz_napomena", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(InObj.Napomena))
            DBase.AddParameter("@nz_flag", SqlDbType.Bit, 25, InObj.Flag)
            DBase.AddParameter("@nz_proknjizeno", SqlDbType.Bit, 25, InObj.Proknjizeno)

            ' The whole item view is turned into a DataTable and sent as one structured
            ' (table-valued) parameter, so the header and its rows travel in a single call.
            DBase.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_NARUDZBENICA(InObj.ArtikliList_DView))

            ' The scalar result is stored in ID only briefly; the output parameter read next
            ' replaces it in every case.
            InObj.ID = DBase.ExecuteScalar()
            ' Example: if the procedure sets @RetVal_ID to 57 and leaves @RetVal_BROJ null, InObj
            ' ends with ID = 57 and Broj = -1. Callers can test for -1 to spot a missing value.
            If DBase.Command.Parameters("@RetVal_ID").Value IsNot DBNull.Value Then
                InObj.ID = DBase.Command.Parameters("@RetVal_ID").Value
            Else
                InObj.ID = -1
            End If

            If DBase.Command.Parameters("@RetVal_BROJ").Value IsNot DBNull.Value Then
                InObj.Broj = DBase.Command.Parameters("@RetVal_BROJ").Value
            Else
                InObj.Broj = -1
            End If
            DBase.Dispose()

            Return InObj
        Catch ex As Exception
            ' Only the message and the inner exception survive, so callers see a plain Exception,
            ' whatever type was originally thrown.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends the header fields and the full item table again under the existing ID. InObj is not
    ''' changed, and nothing is returned.
    ''' </summary>
    Public Sub DBase_Skladiste_Update_NARUDZBENICA(InObj As cls_sklad_NARUDZBENICA_Item)
        Try
            Dim DBase As cls_db_DATABASE_API
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Skladiste_Update_NARUDZBENICA_ALL"
            '_____________________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            DBase.AddParameter("@nz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.ID))
            ' Broj is sent from the object, so the number set by the insert must still be on InObj
            ' when this runs.
            DBase.AddParameter("@nz_broj", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Broj))
            DBase.AddParameter("@nz_nadnevak", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.Nadnevak))
            DBase.AddParameter("@nz_dj_id_fk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Djelatnik_ID))
            DBase.AddParameter("@nz_napomena", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(InObj.Napomena))
            DBase.AddParameter("@nz_flag", SqlDbType.Bit, 25, InObj.Flag)
            DBase.AddParameter("@nz_proknjizeno", SqlDbType.Bit, 25, InObj.Proknjizeno)
            ' The complete item list is passed each time, built from the current ArtikliList_DView
            ' in the same way as the insert.
            DBase.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_NARUDZBENICA(InObj.ArtikliList_DView))
            ' Run through ExecuteScalar, but the result is discarded.
            DBase.ExecuteScalar()
            DBase.Dispose()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Removes a NARUDZBENICA by its ID alone. The procedure receives no item list, so any handling
    ''' of the rows is left to the database.
    ''' </summary>
    Public Sub DBase_Skladiste_Delete_NARUDZBENICA(ID As Integer)
        Try
            Dim DBase As cls_db_DATABASE_API
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Skladiste_Delete_NARUDZBENICA_ALL"
            '_____________________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            DBase.AddParameter("@nz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(ID))
            DBase.ExecuteStoredProcedure()
            DBase.Dispose()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region


#Region "MANAGEMENT::Start Log"
    ''' <summary>
    ''' Reads start-log rows for one inKasaID between the two dates and returns only the first table
    ''' of the filled DataSet.
    ''' </summary>
    Public Function DBase_Management_Get_START_LOG(inKasaID As Integer, inDay_START As Date, inDay_END As Date) As DataTable
        Try
            Dim DBase As cls_db_DATABASE_API
            Dim dSet As DataSet
            Dim ds_DTable As DataTable

            dSet = New DataSet

            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Management_Get_START_LOG"
            '_____________________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            DBase.AddParameter("@sp_ks_id_fk", SqlDbType.Int, 35, mod_convert_data_APP_To_DB_Get_INTEGER(inKasaID))
            DBase.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(inDay_START))
            DBase.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(inDay_END))
            ' The DataSet was created empty just above, so Tables(0) below is the first result set
            ' this procedure returns.
            DBase.FillDataSet(dSet, "start_list")


            ds_DTable = dSet.Tables(0)
            DBase.Dispose()

            Return ds_DTable
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Function
    ''' <summary>
    ''' Adds a start-log row for a date, a start time and an inKasaID. Whatever ExecuteScalar
    ''' returns is handed back as an Integer.
    ''' </summary>
    Public Function DBase_Management_Insert_START_LOG(inNadnevak As Date, inStartTime As Date, inKasaID As Integer) As Integer
        Try
            Dim DBase As cls_db_DATABASE_API
            Dim ret_val As Integer

            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Management_Insert_START_LOG"
            '_____________________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            DBase.AddParameter("@sp_nadnevak", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(inNadnevak))
            DBase.AddParameter("@sp_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(inStartTime))
            DBase.AddParameter("@sp_ks_id_fk", SqlDbType.Int, 35, mod_convert_data_APP_To_DB_Get_INTEGER(inKasaID))
            ' The returned value is passed to the caller unchanged; this method does not check it.
            ret_val = DBase.ExecuteScalar()


            DBase.Dispose()
            Return ret_val
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "MANAGEMENT::RACUN"
    ''' <summary>
    ''' Changes only the due date of one RACUN, picked by Racun_ID. It returns the constant 1
    ''' whenever no exception occurs, not a count of affected rows.
    ''' </summary>
    Public Function DBase_Management_Update_RACUN_DATUM_DOSPIJECA(RacunOBJ As cls_main_RACUN) As Integer
        Try
            Dim DBase As cls_db_DATABASE_API
            Dim query_val As Integer
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Management_Update_RACUN_DATUM_DOSPIJECA"
            '_____________________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            DBase.AddParameter("@rz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(RacunOBJ.Racun_ID))
            DBase.AddParameter("@rz_datum_dospijeca", SqlDbType.DateTime, 10, mod_convert_data_APP_To_DB_Get_DATE(RacunOBJ.Nadnevak_Dospijece))
            DBase.ExecuteStoredProcedure()
            DBase.Dispose()


            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Changes only the Napomena of one RACUN. Unlike the due-date, TVRTKA and ARCHIVE_POVEZNICA
    ''' updates, it returns what ExecuteStoredProcedure gives back.
    ''' </summary>
    Public Function DBase_Management_Update_RACUN_NAPOMENA(RacunOBJ As cls_main_RACUN) As Integer
        Try
            Dim DBase As cls_db_DATABASE_API
            Dim query_val As Integer
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Management_Update_RACUN_NAPOMENA"
            '_____________________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            DBase.AddParameter("@rz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(RacunOBJ.Racun_ID))
            ' The text parameter is declared with size 200, four times the 50 used for the
            ' NARUDZBENICA Napomena above.
            DBase.AddParameter("@rz_napomena", SqlDbType.NVarChar, 200, mod_convert_data_APP_To_DB_Get_TEXT(RacunOBJ.Napomena))
            query_val = DBase.ExecuteStoredProcedure()
            DBase.Dispose()

            Return query_val
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sets the Racun_Narucitelj_ID on one RACUN and returns the ExecuteStoredProcedure result, the
    ''' same way as the Napomena update.
    ''' </summary>
    Public Function DBase_Management_Update_RACUN_OSOBA(RacunOBJ As cls_main_RACUN) As Integer
        Try
            Dim DBase As cls_db_DATABASE_API
            Dim query_val As Integer
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Management_Update_RACUN_OSOBA"
            '_____________________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            DBase.AddParameter("@rz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(RacunOBJ.Racun_ID))
            DBase.AddParameter("@rz_narucitelj_id_fk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(RacunOBJ.Racun_Narucitelj_ID))
            query_val = DBase.ExecuteStoredProcedure()
            DBase.Dispose()

            Return query_val
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Stores Fisk_racun_source_id on the RACUN given by Racun_ID. It returns 1 on success,
    ''' whatever the procedure reports.
    ''' </summary>
    Public Function DBase_Management_Update_RACUN_ARCHIVE_POVEZNICA(CreatedBillObject As cls_main_RACUN) As Integer
        Try
            Dim DBase As cls_db_DATABASE_API
            Dim query_val As Integer

            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Management_Update_RACUN_ARCHIVE_POVEZNICA"
            '_____________________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            DBase.AddParameter("@rz_id_pk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Racun_ID))
            DBase.AddParameter("@rz_fis_racun_source_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Fisk_racun_source_id))
            DBase.ExecuteStoredProcedure()

            DBase.Dispose()

            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Sets Racun_Tvrtka_ID on one RACUN and returns the constant 1 on success.
    ''' </summary>
    Public Function DBase_Management_Update_RACUN_TVRTKA(RacunOBJ As cls_main_RACUN) As Integer
        Try
            Dim DBase As cls_db_DATABASE_API
            Dim query_val As Integer
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Management_Update_RACUN_TVRTKA"
            '_____________________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            DBase.AddParameter("@rz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(RacunOBJ.Racun_ID))
            DBase.AddParameter("@rz_tvrtka_id_fk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(RacunOBJ.Racun_Tvrtka_ID))
            DBase.ExecuteStoredProcedure()
            DBase.Dispose()


            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Loads one PONUDA by ID. The procedure must return two result sets: the header with its
    ''' totals first, and the item rows second.
    ''' </summary>
    Public Function Management_Get_PONUDA_BY_ID(in_ID As Integer) As cls_man_PONUDA_Item
        Try
            Dim PonudaItem As cls_man_PONUDA_Item
            PonudaItem = New cls_man_PONUDA_Item
            Dim dSet, DSet_2 As DataSet
            Dim DBase As cls_db_DATABASE_API
            dSet = New DataSet
            DSet_2 = New DataSet
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Management_Get_PONUDA_BY_ID"
            '________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            ' in_ID is passed as is, without the mod_convert_data_APP_To_DB_Get_INTEGER step the
            ' other methods use.
            DBase.AddParameter("@pnz_id_pk", SqlDbType.Int, 12, in_ID)
            DBase.FillDataSet(dSet, "ponude_list")

            ' When no header row matches, the new, unfilled cls_man_PONUDA_Item is returned as it
            ' is, and the item table is never read.
            If dSet.Tables(0).Rows.Count <> 0 Then
                PonudaItem.ID = mod_convert_data_DB_To_APP_Get_INTEGER(dSet.Tables(0).Rows(0)("pnz_id_pk"))
                PonudaItem.Broj = mod_convert_data_DB_To_APP_Get_INTEGER(dSet.Tables(0).Rows(0)("pnz_broj"))
                PonudaItem.Nadnevak = mod_convert_data_DB_To_APP_Get_DATE(dSet.Tables(0).Rows(0)("pnz_nadnevak"))
                PonudaItem.Djelatnik_ID = mod_convert_data_DB_To_APP_Get_INTEGER(dSet.Tables(0).Rows(0)("pnz_dj_id_fk"))
                PonudaItem.Djelatnik_Name = mod_convert_data_DB_To_APP_Get_TEXT(dSet.Tables(0).Rows(0)("dj_name"))

                PonudaItem.Tvrtka_ID = mod_convert_data_DB_To_APP_Get_INTEGER(dSet.Tables(0).Rows(0)("pnz_tv_id_fk"))
                PonudaItem.Tvrtka_Name = mod_convert_data_DB_To_APP_Get_TEXT(dSet.Tables(0).Rows(0)("tv_ime"))
                PonudaItem.Tvrtka_Address_Name = mod_convert_data_DB_To_APP_Get_TEXT(dSet.Tables(0).Rows(0)("tv_adresa"))
                PonudaItem.Tvrtka_Address_Number = mod_convert_data_DB_To_APP_Get_TEXT(dSet.Tables(0).Rows(0)("tv_adresa_broj"))
                PonudaItem.Tvrtka_Mjesto_Name = mod_convert_data_DB_To_APP_Get_TEXT(dSet.Tables(0).Rows(0)("tv_mjesto"))
                PonudaItem.Tvrtka_Mjesto_PostanskiBroj = mod_convert_data_DB_To_APP_Get_TEXT(dSet.Tables(0).Rows(0)("tv_mjesto_postanski_broj"))
                PonudaItem.Tvrtka_Drzava = mod_convert_data_DB_To_APP_Get_TEXT(dSet.Tables(0).Rows(0)("tv_state"))
                PonudaItem.Tvrtka_OIB = mod_convert_data_DB_To_APP_Get_TEXT(dSet.Tables(0).Rows(0)("tv_oib"))
                PonudaItem.Narucitelj_ID = mod_convert_data_DB_To_APP_Get_INTEGER(dSet.Tables(0).Rows(0)("pnz_na_id_fk"))
                PonudaItem.Narucitelj_Name = mod_convert_data_DB_To_APP_Get_TEXT(dSet.Tables(0).Rows(0)("na_ime"))
                PonudaItem.Napomena = mod_convert_data_DB_To_APP_Get_TEXT(dSet.Tables(0).Rows(0)("pnz_napomena"))
                PonudaItem.Status = mod_convert_data_DB_To_APP_Get_BOOLEAN(dSet.Tables(0).Rows(0)("pnz_status"))
                PonudaItem.Tot_PovNak = mod_convert_data_DB_To_APP_Get_DOUBLE(dSet.Tables(0).Rows(0)("count_pov_nak"))
                PonudaItem.Tot_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(dSet.Tables(0).Rows(0)("count_pdv"))
                PonudaItem.Tot_Ukupno = mod_convert_data_DB_To_APP_Get_DOUBLE(dSet.Tables(0).Rows(0)("count_ukupno"))
                ' Osnovica is derived instead of read. For example, Ukupno 125.00, PovNak 0.50 and
                ' PDV 25.00 give 125.00 - 0.50 - 25.00 = 99.50.
                PonudaItem.Tot_Osnovica = PonudaItem.Tot_Ukupno - PonudaItem.Tot_PovNak - PonudaItem.Tot_PDV
                ' The second result set is kept as it is, and the view is that table's
                ' DefaultView, so filtering the view works on the same rows.
                PonudaItem.Stavke_Ponuda_DTable = dSet.Tables(1)
                PonudaItem.Stavke_Ponuda_DView = PonudaItem.Stavke_Ponuda_DTable.DefaultView
            End If

            DBase.Dispose()
            Return PonudaItem
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Asks the database for the next PONUDA number through an output parameter.
    ''' </summary>
    Public Function Management_Get_PONUDA_BROJ_NEXT() As Integer
        Try
            Dim ponuda_broj As Integer
            Dim DBase As cls_db_DATABASE_API
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Management_Get_PONUDA_BROJ_NEXT"
            '_____________________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout

            DBase.AddParameter_Output("@RetVal_Broj", SqlDbType.Int, 12, DBNull.Value)
            DBase.ExecuteStoredProcedure()
            If DBase.Command.Parameters("@RetVal_Broj").Value IsNot DBNull.Value Then
                ponuda_broj = DBase.Command.Parameters("@RetVal_Broj").Value
            Else
                ' A null output is read as "no number yet", so numbering starts at 1.
                ponuda_broj = 1
            End If
            DBase.Dispose()

            Return ponuda_broj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Fills InObj with PONUDA headers that match its QueryObj and returns the same object. The
    ''' date range is always applied; each other filter is optional.
    ''' </summary>
    Public Function Management_Get_PONUDA_ZAGLAVLJE_LIST(InObj As cls_man_PONUDA_List) As cls_man_PONUDA_List
        Try
            Dim dSet As DataSet
            Dim DBase As cls_db_DATABASE_API

            dSet = New DataSet
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Management_Get_PONUDA_ZAGLAVLJE"
            '________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            DBase.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.QueryObj.var_UseTime_Start))
            DBase.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.QueryObj.var_UseTime_End))

            ' A value of -1 marks a filter as unused: the parameter is left out entirely, so the
            ' procedure falls back to its own default for it.
            If InObj.QueryObj.var_UseNarucitelj_ID <> -1 Then DBase.AddParameter("@pnz_na_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.QueryObj.var_UseNarucitelj_ID))
            If InObj.QueryObj.var_UseTvrtka_ID <> -1 Then DBase.AddParameter("@pnz_tv_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.QueryObj.var_UseTvrtka_ID))
            If InObj.QueryObj.var_UseDjelatnik_ID <> -1 Then DBase.AddParameter("@pnz_dj_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.QueryObj.var_UseDjelatnik_ID))

            ' Status has three cases: -1 leaves it out, 0 sends False, and any other value sends
            ' True. For example, var_Status_ID = 2 sends True.
            If InObj.QueryObj.var_Status_ID <> -1 Then
                If InObj.QueryObj.var_Status_ID = 0 Then
                    DBase.AddParameter("@pnz_status", SqlDbType.Bit, 1, False)
                Else
                    DBase.AddParameter("@pnz_status", SqlDbType.Bit, 1, True)
                End If
            End If
            DBase.FillDataSet(dSet, "start_list")

            ' Recalculate_Total_Values is called only after the new table and view are assigned,
            ' so it runs against the freshly loaded rows.
            With InObj
                .Ponude_DTable = dSet.Tables(0)
                .Ponude_DView = .Ponude_DTable.DefaultView
                .Recalculate_Total_Values()
            End With

            DBase.Dispose()


            Return InObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Function
    ''' <summary>
    ''' Builds the sold-articles report for PONUDA documents. It uses the same date range and
    ''' optional filters as the header list, and fills Result_DTable and Result_DView on InObj.
    ''' </summary>
    Public Function Management_Get_PONUDA_ZAGLAVLJE_PRODANI_ARTIKLI(InObj As cls_man_PONUDA_Izvj_Prodani_Artikli) As cls_man_PONUDA_Izvj_Prodani_Artikli
        Try
            Dim dSet As DataSet
            Dim DBase As cls_db_DATABASE_API

            dSet = New DataSet
            DBase = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Management_Get_PONUDA_PRODANI_ARTIKLI"
            '________________________________
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            DBase.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.QueryObj.var_UseTime_Start))
            DBase.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.QueryObj.var_UseTime_End))

            ' The same -1 rule applies: each ID filter is sent only when set, so a query with
            ' every filter at -1 restricts by date alone.
            If InObj.QueryObj.var_UseNarucitelj_ID <> -1 Then DBase.AddParameter("@pnz_na_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.QueryObj.var_UseNarucitelj_ID))
            If InObj.QueryObj.var_UseTvrtka_ID <> -1 Then DBase.AddParameter("@pnz_tv_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.QueryObj.var_UseTvrtka_ID))
            If InObj.QueryObj.var_UseDjelatnik_ID <> -1 Then DBase.AddParameter("@pnz_dj_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.QueryObj.var_UseDjelatnik_ID))
            ' Status follows the header list exactly: -1 leaves it out, 0 sends False, and any
            ' other value sends True.
            If InObj.QueryObj.var_Status_ID <> -1 Then
                If InObj.QueryObj.var_Status_ID = 0 Then
                    DBase.AddParameter("@pnz_status", SqlDbType.Bit, 1, False)
                Else
                    DBase.AddParameter("@pnz_status", SqlDbType.Bit, 1, True)
                End If
            End If

            DBase.FillDataSet(dSet, "res_list")

            ' The table is assigned, then the view, then the totals are recalculated; this order
            ' lets the recalculation see the rows just loaded.
            With InObj
                .Result_DTable = dSet.Tables(0)
                .Result_DView = .Result_DTable.DefaultView
                .Recalculate_Total_Values()
            End With

            DBase.Dispose()

            Return InObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Function
End Class
