' Maps supplier, orderer and company records between application item objects and SQL Server
' stored procedures, with one method for each list, insert, update or delete operation. Every
' method follows the same sequence: build a cls_db_DATABASE_API on
' DB_settings.v_CONNECTION_STRING, clear its Command, name the procedure in SQL, call
' InitializeCommand, apply DB_timeout, add typed parameters, execute, then Dispose. Item
' properties go through the mod_convert_data_APP_To_DB_Get_TEXT or _INTEGER helpers before they
' become parameter values; the company BrDanaOdgode and StopLista values are the exceptions. List
' methods wrap the first result table in a list object with its default view and sort index 0, and
' insert methods write the scalar result back into the caller's item. Failures reach callers as a
' new Exception that carries the original message and inner exception.
Partial Public Class cls_db_DATABASE

#Region "DOBAVLJAČI"
    ''' <summary>
    ''' Sends every editable supplier field to Osnovno_Update_DOBAVLJACI, keyed by the item's ID,
    ''' and hands back the same item instance; nothing read from the database is copied into it, so
    ''' the returned object holds exactly what the caller passed in.
    ''' </summary>
    Public Function DBase_Update_DOBAVLJACI(ByVal inObj As cls_osn_DOBAVLJAC_Item) As cls_osn_DOBAVLJAC_Item
        Try
            Dim ret_value As Integer
            ' A fresh API object is built on each call, so parameters added here never mix with
            ' those of another method call.
            Dim x_settings As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '---------------------------------------------------------------------------------------------
            x_settings.Command = Nothing
            ' SQL must be set before InitializeCommand, because the command is built for whatever
            ' procedure name SQL holds at that moment.
            x_settings.SQL = "Osnovno_Update_DOBAVLJACI"
            x_settings.InitializeCommand()
            ' The timeout is applied only after InitializeCommand, because Command was cleared to
            ' Nothing just above and has no command object until initialization.
            x_settings.Command.CommandTimeout = DB_timeout
            '---------------------------------------
            x_settings.AddParameter("@do_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            x_settings.AddParameter("@do_name", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            x_settings.AddParameter("@do_maticni_broj", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.MB))
            x_settings.AddParameter("@do_oib", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.OIB))

            x_settings.AddParameter("@do_adresa", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa))
            x_settings.AddParameter("@do_mjesto", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mjesto))
            x_settings.AddParameter("@do_tel", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel))
            x_settings.AddParameter("@do_fax", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Fax))
            x_settings.AddParameter("@do_ziro_racun", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.ZiroRacun))
            x_settings.AddParameter("@do_kontakt_osoba", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.KontaktOsoba))
            x_settings.AddParameter("@do_kontakt_osoba_mob", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.KontaktOsoba_Mob))
            x_settings.AddParameter("@do_biljeska", SqlDbType.NVarChar, 40, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Zabiljeska))

            ' Success is signalled only by the absence of an exception; on any database error
            ' control jumps to the Catch below and inObj is not returned.
            ret_value = x_settings.ExecuteStoredProcedure
            '----------------------------------------------------------------------------------------
            x_settings.Dispose()

            Return inObj
        Catch ex As Exception
            ' Only ex.Message and ex.InnerException are carried into a plain Exception, so callers
            ' cannot catch by the original type, such as a SqlException, and must work from the
            ' message text.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes one supplier by primary key through Osnovno_Delete_DOBAVLJACI. The result is the
    ''' constant 1 whenever the call completes, whatever number of rows the procedure affected;
    ''' errors reach the caller as exceptions instead of a different return value.
    ''' </summary>
    Public Function DBase_Delete_DOBAVLJACI(ByVal dobavljaci_ID As Integer) As Integer
        Try
            Dim x_settings As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '---------------------------------------------------------------------------------------------
            x_settings.Command = Nothing
            x_settings.SQL = "Osnovno_Delete_DOBAVLJACI"
            x_settings.InitializeCommand()
            x_settings.Command.CommandTimeout = DB_timeout
            '---------------------------------------
            x_settings.AddParameter("@do_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(dobavljaci_ID))

            ' The procedure's return value is not read here; reaching the next line means the call
            ' completed without an exception.
            x_settings.ExecuteStoredProcedure()
            '----------------------------------------------------------------------------------------
            x_settings.Dispose()

            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "NARUČITELJI"
    Public Function DBase_Get_NARUCITELJI_LISTA(ByVal Tvrtka_ID As Integer) As cls_osn_OSOBA_List
        Try
            Dim Lista_item As cls_osn_OSOBA_List
            Dim x_settings As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            ' FillDataSet puts the result into this set under the name "narucitelji_list"; later
            ' steps read it only by index, as Tables(0).
            Dim x_data_set As New DataSet
            '---------------------------------------------------------------------------------------------
            x_settings.Command = Nothing
            x_settings.SQL = "Osnovno_Get_NARUCITELJI"
            x_settings.InitializeCommand()
            '-------------------------------------------
            '-- PARAMETRI
            If Not Tvrtka_ID = -1 Then
                ' Adding the parameter is the only difference between the filtered and the -1
                ' call; the procedure name and every other setting stay the same.
                x_settings.AddParameter("@na_tvrtka_fk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(Tvrtka_ID))
            End If

            ' Here the timeout is set after the parameters, which still works because it only has
            ' to be in place before FillDataSet runs the command.
            x_settings.Command.CommandTimeout = DB_timeout
            ' The inner handler disposes the API object before a bare Throw, which rethrows the
            ' same exception unchanged to the outer Catch; the success path disposes further below
            ' instead.
            Try
                x_settings.FillDataSet(x_data_set, "narucitelji_list")
            Catch
                x_settings.Dispose()
                Throw
            End Try
            '----------------------------------------------------------------------------------------
            Lista_item = New cls_osn_OSOBA_List
            ' Tables(0) is the first result set the procedure returned; if there is none,
            ' DataSet.Tables(0) raises an exception, which the outer Catch turns into a plain
            ' Exception.
            Lista_item.Lista_DTable = x_data_set.Tables(0)
            ' The view shares the table's rows, so sorting or filtering applied through
            ' Lista_DView works on the same data without copying it.
            Lista_item.Lista_DView = Lista_item.Lista_DTable.DefaultView
            Lista_item.SortBy_Index = 0 ' default sort po sifri
            ' The description is cleared together with the index so the new list starts in one
            ' consistent sort state.
            Lista_item.SortBy_Description = ""

            x_settings.Dispose()

            Return Lista_item
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Inserts a new orderer through Osnovno_Insert_NARUCITELJI without sending any ID. The first
    ''' column of the first row that ExecuteScalar returns is assigned to inObj.ID, so the caller's
    ''' own object carries that value after the method returns, as does the returned reference.
    ''' </summary>
    Public Function DBase_Insert_NARUCITELJI(ByVal inObj As cls_osn_OSOBA_Item) As cls_osn_OSOBA_Item
        Try
            Dim x_settings As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '---------------------------------------------------------------------------------------------
            x_settings.Command = Nothing
            x_settings.SQL = "Osnovno_Insert_NARUCITELJI"
            x_settings.InitializeCommand()
            x_settings.Command.CommandTimeout = DB_timeout
            '---------------------------------------
            x_settings.AddParameter("@na_ime", SqlDbType.NVarChar, 100, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            x_settings.AddParameter("@na_oib", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.OIB))
            ' The company link is an Int value passed through the integer helper, unlike the
            ' neighbouring text fields.
            x_settings.AddParameter("@na_tvrtka_fk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Tvrtka_ID))
            ' Widths differ from field to field (100 for the name, 15 for phone numbers and OIB,
            ' 50 for state and tax number); a changed column size in the procedure needs the
            ' matching change here.
            x_settings.AddParameter("@na_djelatno_mjesto", SqlDbType.NVarChar, 20, mod_convert_data_APP_To_DB_Get_TEXT(inObj.DjelatnoMjesto))
            x_settings.AddParameter("@na_tel_u_tvrtci", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel_poslovni))
            x_settings.AddParameter("@na_tel", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel_privatni))
            x_settings.AddParameter("@na_mob", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mobitel))
            x_settings.AddParameter("@na_kucna_adresa", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa))
            x_settings.AddParameter("@na_adresa_broj", SqlDbType.NVarChar, 10, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa_broj))
            x_settings.AddParameter("@na_mjesto", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mjesto))
            x_settings.AddParameter("@na_mjesto_postanski_broj", SqlDbType.NVarChar, 10, mod_convert_data_APP_To_DB_Get_TEXT(inObj.PostanskiBroj))
            x_settings.AddParameter("@na_state", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Drzava))
            x_settings.AddParameter("@na_porezni_broj", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.PorezniBroj))
            x_settings.AddParameter("@na_biljeska", SqlDbType.NVarChar, 40, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Zabiljeska))
            Try
                ' The scalar result is converted implicitly to the type of ID on assignment; a
                ' database error or a result that cannot convert throws at this point and goes
                ' through the inner Catch.
                inObj.ID = x_settings.ExecuteScalar()
            Catch
                x_settings.Dispose()
                Throw
            End Try
            '----------------------------------------------------------------------------------------
            x_settings.Dispose()

            Return inObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Update_NARUCITELJI(ByVal inObj As cls_osn_OSOBA_Item) As cls_osn_OSOBA_Item
        Try
            Dim ret_value As Integer
            Dim x_settings As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '---------------------------------------------------------------------------------------------
            x_settings.Command = Nothing
            x_settings.SQL = "Osnovno_Update_NARUCITELJI"
            x_settings.InitializeCommand()
            x_settings.Command.CommandTimeout = DB_timeout
            '---------------------------------------
            x_settings.AddParameter("@na_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            x_settings.AddParameter("@na_ime", SqlDbType.NVarChar, 100, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            x_settings.AddParameter("@na_oib", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.OIB))
            x_settings.AddParameter("@na_tvrtka_fk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Tvrtka_ID))
            x_settings.AddParameter("@na_djelatno_mjesto", SqlDbType.NVarChar, 20, mod_convert_data_APP_To_DB_Get_TEXT(inObj.DjelatnoMjesto))
            x_settings.AddParameter("@na_tel_u_tvrtci", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel_poslovni))
            x_settings.AddParameter("@na_tel", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel_privatni))
            x_settings.AddParameter("@na_mob", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mobitel))
            x_settings.AddParameter("@na_kucna_adresa", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa))
            x_settings.AddParameter("@na_adresa_broj", SqlDbType.NVarChar, 10, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa_broj))
            x_settings.AddParameter("@na_mjesto", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mjesto))
            x_settings.AddParameter("@na_mjesto_postanski_broj", SqlDbType.NVarChar, 10, mod_convert_data_APP_To_DB_Get_TEXT(inObj.PostanskiBroj))
            x_settings.AddParameter("@na_state", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Drzava))
            x_settings.AddParameter("@na_porezni_broj", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.PorezniBroj))
            x_settings.AddParameter("@na_biljeska", SqlDbType.NVarChar, 40, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Zabiljeska))
            ' As in the other updates, completing without an exception is the only sign of
            ' success.
            ret_value = x_settings.ExecuteStoredProcedure
            '----------------------------------------------------------------------------------------
            x_settings.Dispose()

            Return inObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes one orderer by primary key through Osnovno_Delete_NARUCITELJI, with the same
    ''' contract as the supplier delete: 1 on completion, an exception on failure.
    ''' </summary>
    Public Function DBase_Delete_NARUCITELJI(ByVal narucitelj_ID As Integer) As Integer
        Try
            Dim x_settings As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '---------------------------------------------------------------------------------------------
            x_settings.Command = Nothing
            x_settings.SQL = "Osnovno_Delete_NARUCITELJI"
            x_settings.InitializeCommand()
            x_settings.Command.CommandTimeout = DB_timeout
            '------------------------------------------- 
            x_settings.AddParameter("@na_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(narucitelj_ID))

            x_settings.ExecuteStoredProcedure()
            '----------------------------------------------------------------------------------------
            x_settings.Dispose()

            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "TVRTKE"
    Public Function DBase_Get_TVRTKE_LISTA(ByVal Tvrtka_ID As Integer) As cls_osn_TVRTKA_List
        Try
            Dim Lista_item As cls_osn_TVRTKA_List
            Dim x_settings As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim x_data_set As New DataSet
            '---------------------------------------------------------------------------------------------
            x_settings.Command = Nothing
            x_settings.SQL = "Osnovno_Get_TVRTKE"
            x_settings.InitializeCommand()
            ' Unlike the orderer list, the timeout is set here before any parameter is added;
            ' either order works as long as it comes after InitializeCommand.
            x_settings.Command.CommandTimeout = DB_timeout
            '------------------------------------------- 
            '-- PARAMETRI
            If Not Tvrtka_ID = -1 Then
                x_settings.AddParameter("@tv_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(Tvrtka_ID))
            End If

            ' This fill has no inner handler of its own, so on failure control goes straight to
            ' the outer Catch, which rewraps the exception.
            x_settings.FillDataSet(x_data_set, "tvrtke_list")
            '----------------------------------------------------------------------------------------
            Lista_item = New cls_osn_TVRTKA_List
            ' Only the first result table is kept; the name "tvrtke_list" given to FillDataSet is
            ' not used to look it up.
            Lista_item.Lista_DTable = x_data_set.Tables(0)
            Lista_item.Lista_DView = Lista_item.Lista_DTable.DefaultView
            Lista_item.SortBy_Index = 0 ' default sort po sifri
            Lista_item.SortBy_Description = ""

            x_settings.Dispose()

            Return Lista_item
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Inserts a company through Osnovno_Insert_TVRTKE and, as with orderers, writes the scalar
    ''' result into inObj.ID, mutating the caller's object and also returning it.
    ''' </summary>
    Public Function DBase_Insert_TVRTKE(ByVal inObj As cls_osn_TVRTKA_Item) As cls_osn_TVRTKA_Item
        Try
            Dim x_settings As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '---------------------------------------------------------------------------------------------
            x_settings.Command = Nothing
            x_settings.SQL = "Osnovno_Insert_TVRTKE"
            x_settings.InitializeCommand()
            x_settings.Command.CommandTimeout = DB_timeout
            '-------------------------------------------
            x_settings.AddParameter("@tv_ime", SqlDbType.NVarChar, 100, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            x_settings.AddParameter("@tv_adresa", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa))
            x_settings.AddParameter("@tv_mjesto", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mjesto))
            x_settings.AddParameter("@tv_maticni_broj", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.MB))
            x_settings.AddParameter("@tv_oib", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.OIB))
            x_settings.AddParameter("@tv_porezni_broj", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.PorezniBroj))
            x_settings.AddParameter("@tv_iban", SqlDbType.NVarChar, 30, mod_convert_data_APP_To_DB_Get_TEXT(inObj.IBAN))
            x_settings.AddParameter("@tv_tel", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel))
            x_settings.AddParameter("@tv_adresa_broj", SqlDbType.NVarChar, 10, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa_Broj))
            x_settings.AddParameter("@tv_email", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.EMail))
            x_settings.AddParameter("@tv_kontakt_osoba", SqlDbType.NVarChar, 20, mod_convert_data_APP_To_DB_Get_TEXT(inObj.KontaktOsoba))
            x_settings.AddParameter("@tv_mjesto_postanski_broj", SqlDbType.NVarChar, 10, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mjesto_PostanskiBroj))
            x_settings.AddParameter("@tv_sifra", SqlDbType.NVarChar, 30, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Sifra))
            ' BrDanaOdgode is passed as it stands, without the integer helper, so whatever the
            ' item holds, for example 30, is sent directly as an Int parameter.
            x_settings.AddParameter("@tv_odgoda_placanja", SqlDbType.Int, 10, inObj.BrDanaOdgode)
            ' StopLista also bypasses the conversion helpers and is sent as a Bit parameter of
            ' size 1.
            x_settings.AddParameter("@tv_stop_tvrtka", SqlDbType.Bit, 1, inObj.StopLista)
            x_settings.AddParameter("@tv_state", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Drzava))
            x_settings.AddParameter("@tv_note", SqlDbType.NVarChar, 40, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Zabiljeska))
            Try
                ' On success the item's ID holds the returned scalar; on failure the inner Catch
                ' disposes the API object and rethrows unchanged to the outer handler.
                inObj.ID = x_settings.ExecuteScalar()
            Catch
                x_settings.Dispose()
                Throw
            End Try
            '----------------------------------------------------------------------------------------
            x_settings.Dispose()

            Return inObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Update_TVRTKE(ByVal inObj As cls_osn_TVRTKA_Item) As cls_osn_TVRTKA_Item
        Try
            Dim ret_value As Integer
            Dim x_settings As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '---------------------------------------------------------------------------------------------
            x_settings.Command = Nothing
            x_settings.SQL = "Osnovno_Update_TVRTKE"
            x_settings.InitializeCommand()
            x_settings.Command.CommandTimeout = DB_timeout
            '-------------------------------------------
            x_settings.AddParameter("@tv_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            x_settings.AddParameter("@tv_ime", SqlDbType.NVarChar, 100, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            x_settings.AddParameter("@tv_adresa", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa))
            x_settings.AddParameter("@tv_mjesto", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mjesto))
            x_settings.AddParameter("@tv_maticni_broj", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.MB))
            x_settings.AddParameter("@tv_oib", SqlDbType.NVarChar, 25, mod_convert_data_APP_To_DB_Get_TEXT(inObj.OIB))
            x_settings.AddParameter("@tv_porezni_broj", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.PorezniBroj))
            x_settings.AddParameter("@tv_iban", SqlDbType.NVarChar, 30, mod_convert_data_APP_To_DB_Get_TEXT(inObj.IBAN))
            x_settings.AddParameter("@tv_tel", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel))
            x_settings.AddParameter("@tv_adresa_broj", SqlDbType.NVarChar, 10, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa_Broj))
            x_settings.AddParameter("@tv_email", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.EMail))
            x_settings.AddParameter("@tv_kontakt_osoba", SqlDbType.NVarChar, 20, mod_convert_data_APP_To_DB_Get_TEXT(inObj.KontaktOsoba))
            x_settings.AddParameter("@tv_mjesto_postanski_broj", SqlDbType.NVarChar, 10, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mjesto_PostanskiBroj))
            x_settings.AddParameter("@tv_sifra", SqlDbType.NVarChar, 30, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Sifra))
            ' The same two raw values as in the insert, BrDanaOdgode and StopLista, reach the
            ' procedure without passing through the conversion helpers.
            x_settings.AddParameter("@tv_odgoda_placanja", SqlDbType.Int, 10, inObj.BrDanaOdgode)
            x_settings.AddParameter("@tv_state", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Drzava))
            x_settings.AddParameter("@tv_stop_tvrtka", SqlDbType.Bit, 1, inObj.StopLista)
            x_settings.AddParameter("@tv_note", SqlDbType.NVarChar, 40, mod_convert_data_APP_To_DB_Get_TEXT(inObj.Zabiljeska))
            ' Completing without an exception is the only success signal; the caller's item is not
            ' refreshed from the database.
            ret_value = x_settings.ExecuteStoredProcedure
            '----------------------------------------------------------------------------------------
            x_settings.Dispose()

            Return inObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes one company by primary key through Osnovno_Delete_TVRTKE and returns 1 on
    ''' completion, matching the supplier and orderer deletes.
    ''' </summary>
    Public Function DBase_Delete_TVRTKE(ByVal tvrtka_ID As Integer) As Integer
        Try
            Dim x_settings As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '---------------------------------------------------------------------------------------------
            x_settings.Command = Nothing
            x_settings.SQL = "Osnovno_Delete_TVRTKE"
            x_settings.InitializeCommand()
            x_settings.Command.CommandTimeout = DB_timeout
            '------------------------------------------- 
            x_settings.AddParameter("@tv_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(tvrtka_ID))

            x_settings.ExecuteStoredProcedure()
            '----------------------------------------------------------------------------------------
            x_settings.Dispose()

            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region


End Class
