Partial Public Class cls_db_DATABASE

#Region "MANAGEMENT - PONUDA"


    Public Function Management_Update_PONUDA_STATUS(inObj As cls_man_PONUDA_Item) As cls_man_PONUDA_Item
        Try
            Dim varReturn As cls_man_PONUDA_Item = inObj

            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBObj.Command = Nothing
            DBObj.SQL = "Management_Update_PONUDA_STATUS"
            DBObj.InitializeCommand()
            ' CommandTimeout can only be set after InitializeCommand, because Command was cleared
            ' to Nothing just above and only exists once that call has run.
            DBObj.Command.CommandTimeout = DB_timeout

            ' The key goes through the same INTEGER converter as in the full update, so both
            ' procedures receive @pnz_id_pk in the same form.
            DBObj.AddParameter("@pnz_id_pk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            ' Status is passed as is into a Bit parameter, without the converters used for the
            ' other fields.
            DBObj.AddParameter("@pnz_status", SqlDbType.Bit, 1, inObj.Status)

            DBObj.ExecuteStoredProcedure()

            DBObj.Dispose()

            Return varReturn

        Catch ex As Exception
            ' The rethrow keeps only the original message and its inner exception. The original
            ' exception type, such as SqlException, and its stack trace do not reach the caller.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function


    ''' <summary>
    ''' Saves a new offer header together with its item rows in one procedure call, then writes the
    ''' new key back into the argument. The same object is modified and returned, so the caller's
    ''' reference sees the new ID even if the return value is ignored.
    ''' </summary>
    Public Function Management_Insert_PONUDA(inObj As cls_man_PONUDA_Item) As cls_man_PONUDA_Item
        Try
            Dim varReturn As cls_man_PONUDA_Item = inObj

            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBObj.Command = Nothing
            DBObj.SQL = "Management_Insert_PONUDA_ALL"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            ' The output parameter is registered before the inputs and starts as DBNull. After the
            ' call it holds the key the procedure assigned. It is read back from the command by
            ' name, so this name and the one read below must match.
            DBObj.AddParameter_Output("@RetVal_ID", SqlDbType.Int, 12, DBNull.Value)
            DBObj.AddParameter("@pnz_broj", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Broj))
            DBObj.AddParameter("@pnz_nadnevak", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(inObj.Nadnevak))
            DBObj.AddParameter("@pnz_dj_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Djelatnik_ID))
            DBObj.AddParameter("@pnz_tv_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Tvrtka_ID))
            DBObj.AddParameter("@pnz_na_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Narucitelj_ID))
            DBObj.AddParameter("@pnz_napomena", SqlDbType.NVarChar, 200, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Napomena))
            DBObj.AddParameter("@pnz_status", SqlDbType.Bit, 1, inObj.Status)
            ' The items go as a table-valued (Structured) parameter built from the offer's item
            ' view by mod_get_datatable_DB_PONUDA. The header and all items reach the procedure in
            ' one round trip, and the table's columns have to match the table type the procedure
            ' declares.
            DBObj.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_PONUDA(inObj.Stavke_Ponuda_DView))

            ' ExecuteScalar is called here, but its own result is not read. The key comes from the
            ' output parameter instead.
            DBObj.ExecuteScalar()

            ' If the procedure leaves @RetVal_ID as DBNull, ID becomes -1, which callers can test
            ' as no key returned. Otherwise a returned value such as 57 goes through CInt and is
            ' stored as ID 57.
            If DBObj.Command.Parameters("@RetVal_ID").Value IsNot DBNull.Value Then
                inObj.ID = CInt(DBObj.Command.Parameters("@RetVal_ID").Value)
            Else
                inObj.ID = -1
            End If

            DBObj.Dispose()

            Return inObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Sub Management_Update_PONUDA(inObj As cls_man_PONUDA_Item)
        Try
            Dim varReturn As cls_man_PONUDA_Item = inObj

            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBObj.Command = Nothing
            DBObj.SQL = "Management_Update_PONUDA_ALL"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@pnz_id_pk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            DBObj.AddParameter("@pnz_broj", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Broj))
            DBObj.AddParameter("@pnz_nadnevak", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(inObj.Nadnevak))
            DBObj.AddParameter("@pnz_dj_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Djelatnik_ID))
            DBObj.AddParameter("@pnz_tv_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Tvrtka_ID))
            DBObj.AddParameter("@pnz_na_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Narucitelj_ID))
            DBObj.AddParameter("@pnz_napomena", SqlDbType.NVarChar, 200, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Napomena))
            DBObj.AddParameter("@pnz_status", SqlDbType.Bit, 1, inObj.Status)
            ' The full item table is sent again on each update. What happens to stored items that
            ' are missing from it is decided by the procedure.
            DBObj.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_PONUDA(inObj.Stavke_Ponuda_DView))

            DBObj.ExecuteStoredProcedure()

            DBObj.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Removes an offer by its key alone. Nothing is returned, so the caller cannot tell whether a
    ''' row existed.
    ''' </summary>
    Public Sub Management_Delete_PONUDA(inID As Integer)
        Try
            Dim varReturn As cls_man_PONUDA_Item

            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBObj.Command = Nothing
            DBObj.SQL = "Management_Delete_PONUDA_ALL"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@pnz_id_pk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inID))
            DBObj.ExecuteStoredProcedure()

            DBObj.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

#End Region


#Region "SERVIS"


    ''' <summary>
    ''' Loads the daily deposit list and wraps the first result table in a list object. Its view is
    ''' the table's DefaultView, so sorting or filtering that view affects anyone else using the
    ''' same table's default view.
    ''' </summary>
    Public Function DBase_Servis_Get_DNEVNI_POLOG_LIST() As cls_ser_DNEVNI_POLOG_List
        Try

            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds As New DataSet
            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Get_DNEVNI_POLOG_LIST_ALL"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout
            ' The table name given to FillDataSet does not matter for the following lines, which
            ' take the first table by index.
            DBObj.FillDataSet(ds, "dnevni_polog_list")

            Dim BlagajnaList As New cls_ser_DNEVNI_POLOG_List

            BlagajnaList.BlagajnaList_DTable = ds.Tables(0)
            BlagajnaList.BlagajnaList_DView = BlagajnaList.BlagajnaList_DTable.DefaultView

            DBObj.Dispose()

            Return BlagajnaList

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Looks up the deposit for one date. It returns Nothing when the procedure yields no rows, so
    ''' callers must check for Nothing before reading the result.
    ''' </summary>
    Public Function DBase_Servis_Get_DNEVNI_POLOG_BY_NADNEVAK(inNadnevak As Date) As cls_ser_DNEVNI_POLOG_Item
        Try

            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds As New DataSet

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Get_DNEVNI_POLOG_BY_NADNEVAK"

            DBObj.InitializeCommand()
            DBObj.AddParameter("@dp_vrijeme", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(inNadnevak))

            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.FillDataSet(ds, "dnevni_polog")

            Dim PologItem As cls_ser_DNEVNI_POLOG_Item = Nothing

            ' Rows.Count is an Integer used as a condition, so any nonzero count counts as True.
            ' Only row 0 is read, so if several rows come back for the date, the rest are ignored.
            If ds.Tables(0).Rows.Count Then
                PologItem = New cls_ser_DNEVNI_POLOG_Item
                PologItem.ID = mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0)("dp_id_pk"))
                PologItem.Nadnevak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(ds.Tables(0).Rows(0)("dp_vrijeme"))
                PologItem.Iznos = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("dp_iznos"))
            End If

            DBObj.Dispose()
            Return PologItem

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Inserts a deposit from the object's date and amount. The procedure's scalar result is stored
    ''' as the ID on the same object, and that object is returned.
    ''' </summary>
    Public Function DBase_Servis_Insert_DNEVNI_POLOG(inObj As cls_ser_DNEVNI_POLOG_Item) As cls_ser_DNEVNI_POLOG_Item
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Infragistics As Integer

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Insert_DNEVNI_POLOG"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@dp_vrijeme", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(inObj.Nadnevak))
            DBObj.AddParameter("@dp_iznos", SqlDbType.Decimal, 12, inObj.Iznos)

            ' The scalar result is converted to Integer on assignment and taken as the new row's
            ' key.
            Infragistics = DBObj.ExecuteScalar()
            Dim PologItem As cls_ser_DNEVNI_POLOG_Item = inObj
            PologItem.ID = Infragistics

            DBObj.Dispose()

            Return PologItem

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The procedure receives only the date and the amount, with no key. The ID on the passed
    ''' object is then replaced by whatever scalar the procedure returns.
    ''' </summary>
    Public Function DBase_Servis_Update_DNEVNI_POLOG(inObj As cls_ser_DNEVNI_POLOG_Item) As cls_ser_DNEVNI_POLOG_Item
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Infragistics As Integer

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Update_DNEVNI_POLOG"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@dp_vrijeme", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(inObj.Nadnevak))
            DBObj.AddParameter("@dp_iznos", SqlDbType.Decimal, 12, inObj.Iznos)

            Infragistics = DBObj.ExecuteScalar()
            Dim PologItem As cls_ser_DNEVNI_POLOG_Item = inObj
            PologItem.ID = Infragistics

            DBObj.Dispose()

            Return PologItem

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes one deposit by key and returns the constant 1 once the procedure call has returned.
    ''' A failure shows up as an exception, not as a different return value.
    ''' </summary>
    Public Function DBase_Servis_Delete_DNEVNI_POLOG(PologID As Integer) As Integer
        Try

            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Delete_DNEVNI_POLOG"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@dp_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(PologID))

            DBObj.ExecuteStoredProcedure()
            DBObj.Dispose()

            Return 1

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes one activity log entry by key. The function has no Return statement, so callers
    ''' receive Integer's default value of 0.
    ''' </summary>
    Public Function DBase_Servis_Delete_ACTIVITY_LOG(ActivityLog_ID As Integer) As Integer
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Delete_ACTIVITY_LOG"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@ac_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(ActivityLog_ID))

            DBObj.ExecuteStoredProcedure()
            DBObj.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes log entries between two dates, leaving inclusiveness to the procedure. Like the
    ''' single delete, it ends without Return and yields 0.
    ''' </summary>
    Public Function DBase_Servis_Delete_ACTIVITY_LOG_Period(DateStart As Date, DateEnd As Date) As Integer
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Delete_ACTIVITY_LOG_PERIOD"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DBObj.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

            DBObj.ExecuteStoredProcedure()
            DBObj.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Fetches log entries for a date range and passes the range, together with the first result
    ''' table, to the list class constructor.
    ''' </summary>
    Public Function DBase_Servis_Get_ACTIVITY_LOG(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_ser_POVIJEST_AKTIVNOSTI_List
        Try

            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds As New DataSet
            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Get_ACTIVITY_LOG"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@date_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DBObj.AddParameter("@date_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            DBObj.FillDataSet(ds, "activity_log")

            Dim ActivityList As New cls_ser_POVIJEST_AKTIVNOSTI_List(DateStart, DateEnd, ds.Tables(0))

            DBObj.Dispose()

            Return ActivityList

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Nothing is written unless the super-admin tracking flag is True. When the flag is off the
    ''' call does nothing and raises no error, so callers can call it without checking the flag
    ''' themselves.
    ''' </summary>
    Public Sub DBase_Servis_Insert_ACTIVITY_LOG(in_LogItem As cls_ser_POVIJEST_AKTIVNOSTI_Item)
        Try
            If varConfig_SUPER_ADMIN.SupAdm_AKTIVNOST_DJELATNIKA_PRACENJE = True Then
                Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
                Dim infragistics As Integer

                DBObj.Command = Nothing
                DBObj.SQL = "Servis_Insert_ACTIVITY_LOG"
                DBObj.InitializeCommand()
                DBObj.Command.CommandTimeout = DB_timeout

                DBObj.AddParameter("@ac_time", SqlDbType.DateTime, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(in_LogItem.CurrentTime))
                DBObj.AddParameter("@ac_korisnik", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_LogItem.Korisnik))
                DBObj.AddParameter("@ac_action", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_LogItem.Activity_Name))
                DBObj.AddParameter("@ac_description", SqlDbType.NVarChar, 100, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_LogItem.Activity_Description))

                infragistics = DBObj.ExecuteScalar()

                DBObj.Dispose()
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a till by key. There is no Return statement, so the result is Integer's default 0.
    ''' </summary>
    Public Function DBase_Servis_Delete_KASA(kasa_ID As Integer) As Integer
        Try

            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Delete_KASA"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@ks_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(kasa_ID))

            DBObj.ExecuteStoredProcedure()
            DBObj.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the first result table directly. A DataSet holds its rows in memory, so the table
    ''' stays readable after DBObj is disposed.
    ''' </summary>
    Public Function DBase_Servis_Get_KASE() As DataTable
        Try

            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds As New DataSet
            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Get_KASE"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout
            DBObj.FillDataSet(ds, "kasa_list")

            DBObj.Dispose()

            Return ds.Tables(0)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the procedure's scalar result as an Integer, taken as the new till's key. The name
    ''' and description parameters are declared with sizes 20 and 50.
    ''' </summary>
    Public Function DBase_Servis_Insert_KASA(kasa_name As String, kasa_description As String) As Integer
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Infragistics As Integer

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Insert_KASA"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@ks_name", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(kasa_name))
            DBObj.AddParameter("@ks_description", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(kasa_description))

            Infragistics = DBObj.ExecuteScalar()
            DBObj.Dispose()

            Return Infragistics

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Unlike the insert, this runs through ExecuteStoredProcedure and returns that call's Integer
    ''' result unchanged.
    ''' </summary>
    Public Function DBase_Servis_Update_KASA(kasa_ID As Integer, kasa_name As String, kasa_description As String) As Integer
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Infragistics As Integer

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Update_KASA"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@ks_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(kasa_ID))
            DBObj.AddParameter("@ks_name", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(kasa_name))
            DBObj.AddParameter("@ks_description", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(kasa_description))

            Infragistics = DBObj.ExecuteStoredProcedure()
            DBObj.Dispose()

            Return Infragistics

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the administrator rows as a raw DataTable, with no wrapping class.
    ''' </summary>
    Public Function DBase_Servis_Get_ADMINISTRATORS() As DataTable
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Get_ADMINISTRATORS"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout
            DBObj.FillDataSet(DS, "list_admins")

            DBObj.Dispose()

            Return DS.Tables(0)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The password is sent as an Int through the INTEGER converter, so Password must hold a value
    ''' that converter accepts. RFID is sent as text with size 25. The procedure's scalar result is
    ''' returned to the caller.
    ''' </summary>
    Public Function DBase_Servis_Insert_ADMINISTRATOR(InObj As cls_ser_ADMINISTRATOR) As Integer
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Infragistics As Integer

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Insert_ADMINISTRATOR"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@adm_name", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(InObj.Name))
            DBObj.AddParameter("@adm_password", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Password))
            DBObj.AddParameter("@adm_rf_id", SqlDbType.NVarChar, 25, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(InObj.RFID))

            Infragistics = DBObj.ExecuteScalar()
            DBObj.Dispose()

            Return Infragistics

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Servis_Update_ADMINISTRATOR(InObj As cls_ser_ADMINISTRATOR) As Integer
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Infragistics As Integer

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Update_ADMINISTRATOR"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@adm_id_pk", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.ID))
            DBObj.AddParameter("@adm_name", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(InObj.Name))
            DBObj.AddParameter("@adm_password", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Password))
            DBObj.AddParameter("@adm_rf_id", SqlDbType.NVarChar, 25, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(InObj.RFID))

            Infragistics = DBObj.ExecuteStoredProcedure()
            DBObj.Dispose()

            Return Infragistics

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the constant 1 after the delete call returns, the same convention as
    ''' DBase_Servis_Delete_DNEVNI_POLOG.
    ''' </summary>
    Public Function DBase_Servis_Delete_ADMINISTRATOR(admin_ID As Integer) As Integer
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            DBObj.Command = Nothing
            DBObj.SQL = "Servis_Delete_ADMINISTRATOR"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout

            DBObj.AddParameter("@adm_id_pk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(admin_ID))

            DBObj.ExecuteStoredProcedure()
            DBObj.Dispose()

            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the whole DataSet rather than one table. Every result set the procedure produces
    ''' reaches the caller, indexed in the order the procedure returns them.
    ''' </summary>
    Public Function DBase_Djelatnik_INIT_ALL_WORKING_TABLES() As DataSet
        Try

            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds As New DataSet
            DBObj.Command = Nothing
            DBObj.SQL = "Djelatnik_Init_ALL_WORKING_TABLES"
            DBObj.InitializeCommand()
            DBObj.Command.CommandTimeout = DB_timeout
            DBObj.FillDataSet(ds, "kon_tables")

            DBObj.Dispose()

            Return ds

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

End Class
