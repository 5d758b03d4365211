' Saves articles and employees, lists employees and suppliers, and inserts suppliers, with each
' method running exactly one stored procedure through its own new cls_db_DATABASE_API built from
' DB_settings.v_CONNECTION_STRING. Every method follows the same order: clear Command, name the
' procedure in SQL, call InitializeCommand, set the timeout on the resulting Command, add
' parameters, execute, Dispose, return. Most values pass through mod_CONVERT_DATA converters
' before being bound; a few are bound directly. Any exception is caught and rethrown as a new
' System.Exception carrying the caught message and the caught exception's InnerException.
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid

Partial Public Class cls_db_DATABASE
    'ARTIKLI

    Public Function DBase_Update_ARTIKLI(ByVal inObj As cls_osn_ARTIKAL_Item) As cls_osn_ARTIKAL_Item
        ' Sends every editable article field to Osnovno_Update_ARTIKLI, keyed by @ar_id_pk. The
        ' object is returned as passed: nothing the procedure returns is written back into it, so
        ' callers keep the same reference with the same values.
        Try
            Dim v_db_connect As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim rtn As Integer

            'setup command properties !!!!! 
            v_db_connect.Command = Nothing
            ' SQL holds a stored procedure name, not a query text, because execution goes through
            ' ExecuteStoredProcedure.
            v_db_connect.SQL = "Osnovno_Update_ARTIKLI"
            ' InitializeCommand must come after SQL is set and before the timeout line. Command
            ' was set to Nothing just above, so reading Command.CommandTimeout any earlier would
            ' hit a null reference.
            v_db_connect.InitializeCommand()
            ' DB_timeout is shared by every method in this class, so changing it changes the
            ' timeout of all these calls.
            v_db_connect.Command.CommandTimeout = DB_timeout

            ' The id goes through the APP_To_DB integer converter, like every other integer key
            ' here. Whatever that converter yields for an unset id is what the procedure sees.
            v_db_connect.AddParameter("@ar_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.id))
            ' Text fields go through the text converter, and the size argument matches the
            ' declared NVarChar length. For example, @ar_sifra has size 15, the same as its
            ' NVarChar(15) declaration.
            v_db_connect.AddParameter("@ar_sifra", SqlDbType.NVarChar, 15, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.sifra))
            v_db_connect.AddParameter("@ar_kpd_sifra", SqlDbType.NVarChar, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.sifra_KPD))
            v_db_connect.AddParameter("@ar_barcode", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.barcode))
            v_db_connect.AddParameter("@ar_naziv", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.naziv))
            v_db_connect.AddParameter("@ar_jmj", SqlDbType.NVarChar, 5, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.jmj))
            v_db_connect.AddParameter("@ar_pdv_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.pdv_id))
            ' The wholesale price is bound directly from inObj.cijena_vpc with no converter,
            ' unlike the neighbouring decimal parameters.
            v_db_connect.AddParameter("@ar_cijena_vpc", SqlDbType.Decimal, 12, inObj.cijena_vpc)
            v_db_connect.AddParameter("@ar_cijena_mpc_1", SqlDbType.Decimal, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.cijena_mpc_1))
            v_db_connect.AddParameter("@ar_cijena_mpc_2", SqlDbType.Decimal, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.cijena_mpc_2))
            v_db_connect.AddParameter("@ar_cijena_mpc_3", SqlDbType.Decimal, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.cijena_mpc_3))
            v_db_connect.AddParameter("@ar_min_kol", SqlDbType.Decimal, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.min_kol_skladiste))
            v_db_connect.AddParameter("@ar_grupa_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.grupa_id))
            ' povratna_naknada is also bound directly, with size 10 instead of the 12 used for the
            ' price parameters.
            v_db_connect.AddParameter("@ar_povratna_naknada", SqlDbType.Decimal, 10, inObj.povratna_naknada)

            'nove
            v_db_connect.AddParameter("@ar_description", SqlDbType.NVarChar, 300, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.opis))
            v_db_connect.AddParameter("@ar_color_index", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.index_color))
            v_db_connect.AddParameter("@ar_size_index", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.index_size))
            ' The active flag is bound as a Bit straight from inObj.active without conversion.
            v_db_connect.AddParameter("@ar_is_active", SqlDbType.Bit, 1, inObj.active)
            v_db_connect.AddParameter("@ar_kat_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Kategorija_ID))
            v_db_connect.AddParameter("@ar_kalo", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.kalo))

            'execute stored procedure
            rtn = v_db_connect.ExecuteStoredProcedure()

            ' Dispose releases the API object's resources once the procedure has finished.
            v_db_connect.Dispose()

            Return inObj
        Catch ex As System.Exception
            ' The rethrown exception keeps the message and the caught exception's InnerException,
            ' so callers can use the same catch pattern for any procedure here.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes one article by id through Osnovno_Delete_ARTIKLI. The constant 1 only means the call
    ''' returned without an exception; a failure reaches the caller as an exception, never as a
    ''' different return value.
    ''' </summary>
    Public Function DBase_Delete_ARTIKLI(ByVal Article_ID As Integer) As Integer
        Try
            Dim v_db_connect As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            'setup command properties !!!!! 
            v_db_connect.Command = Nothing
            v_db_connect.SQL = "Osnovno_Delete_ARTIKLI"
            v_db_connect.InitializeCommand()
            v_db_connect.Command.CommandTimeout = DB_timeout

            ' Article_ID is already an Integer, but it still goes through the integer converter,
            ' so it is bound the same way as every other key.
            v_db_connect.AddParameter("@ar_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(Article_ID))

            'execute stored procedure
            v_db_connect.ExecuteStoredProcedure()

            v_db_connect.Dispose()

            Return 1
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Moves articles from one PDV group to another in a single procedure call, so this app never
    ''' loops over articles itself. Both ids are bound raw, with no converter. True is returned
    ''' whenever the call completes.
    ''' </summary>
    Public Function DBase_Update_ARTIKLI_New_PDV_Group(ByVal inCur_PDV_ID As Integer, ByVal inNew_PDV_ID As Integer) As Boolean
        Try
            Dim v_db_connect As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            'setup command properties !!!!! 
            v_db_connect.Command = Nothing
            v_db_connect.SQL = "Osnovno_Update_ARTIKLI_PDV_GRUPA"
            v_db_connect.InitializeCommand()
            v_db_connect.Command.CommandTimeout = DB_timeout

            v_db_connect.AddParameter("@ar_pdv_fk_current", SqlDbType.Int, 10, inCur_PDV_ID)
            v_db_connect.AddParameter("@ar_pdv_fk_new", SqlDbType.Int, 10, inNew_PDV_ID)

            'execute stored procedure
            v_db_connect.ExecuteStoredProcedure()

            v_db_connect.Dispose()

            Return True
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Updates only the price-related columns of one article: id, PDV key, wholesale price and
    ''' first retail price. Other fields on inObj are ignored. The method returns 1 on completion.
    ''' </summary>
    Public Function DBase_Update_ARTIKLI_New_Cijena(ByVal inObj As cls_osn_ARTIKAL_Item) As Integer
        Try
            Dim v_db_connect As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim rtn As Integer

            'setup command properties !!!!! 
            v_db_connect.Command = Nothing
            v_db_connect.SQL = "Osnovno_Update_ARTIKLI_CIJENA"
            v_db_connect.InitializeCommand()
            v_db_connect.Command.CommandTimeout = DB_timeout

            v_db_connect.AddParameter("@ar_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.id))
            v_db_connect.AddParameter("@ar_pdv_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.pdv_id))
            ' Both prices are bound directly here, whereas the full update routes cijena_mpc_1
            ' through a converter.
            v_db_connect.AddParameter("@ar_cijena_vpc", SqlDbType.Decimal, 12, inObj.cijena_vpc)
            v_db_connect.AddParameter("@ar_cijena_mpc_1", SqlDbType.Decimal, 12, inObj.cijena_mpc_1)

            'execute stored procedure
            rtn = v_db_connect.ExecuteStoredProcedure()

            v_db_connect.Dispose()

            Return 1
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Writes only the KPD code of one article, keyed by id. The text is bound with the same
    ''' NVarChar length of 10 used by the full article update. The method returns 1 on completion.
    ''' </summary>
    Public Function DBase_Update_ARTIKLI_KPD_Sifra(ByVal inObj As cls_osn_ARTIKAL_Item) As Integer
        Try
            Dim v_db_connect As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim rtn As Integer

            'setup command properties !!!!! 
            v_db_connect.Command = Nothing
            v_db_connect.SQL = "Osnovno_Update_ARTIKLI_KPD_SIFRA"
            v_db_connect.InitializeCommand()
            v_db_connect.Command.CommandTimeout = DB_timeout

            v_db_connect.AddParameter("@ar_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.id))
            v_db_connect.AddParameter("@ar_kpd_sifra", SqlDbType.NVarChar, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.sifra_KPD))

            'execute stored procedure
            rtn = v_db_connect.ExecuteStoredProcedure()

            v_db_connect.Dispose()

            Return 1
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    'DJELATNICI
    Public Function DBase_Get_DJELATNIK_LISTA(active_only As Boolean) As cls_osn_DJELATNIK_List
        ' Loads employees into a DataTable, appends a localized text column for the active flag,
        ' and wraps the table in a cls_osn_DJELATNIK_List together with its default view and sort
        ' settings reset.
        Try
            Dim v_db_connect As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim v_imp_table_ds As New DataSet
            Dim i_row As Integer
            Dim i_NumOfRows As Integer

            'setup command properties !!!!! 
            v_db_connect.Command = Nothing
            v_db_connect.SQL = "Osnovno_Get_DJELATNICI"
            v_db_connect.InitializeCommand()
            v_db_connect.Command.CommandTimeout = DB_timeout

            ' When active_only is False, the parameter is left out entirely rather than sent as
            ' False, so the procedure falls back to its own default for @active_only.
            If active_only = True Then
                v_db_connect.AddParameter("@active_only", SqlDbType.Bit, 1, True)
            End If

            'execute stored procedure
            v_db_connect.FillDataSet(v_imp_table_ds, "djelatnici_list")

            Dim v_Item As New cls_osn_DJELATNIK_List
            ' Only the first result table is used. It is taken by position, not by the
            ' "djelatnici_list" name passed to FillDataSet.
            v_Item.Lista_DTable = v_imp_table_ds.Tables(0)
            i_NumOfRows = v_Item.Lista_DTable.Rows.Count

            ' dj_active_string is added locally after the fill, so it exists only in this table
            ' and is never written back to the database.
            v_Item.Lista_DTable.Columns.Add("dj_active_string", Type.GetType("System.String"))
            For i_row = 0 To i_NumOfRows - 1
                ' Each row's dj_active value is converted through the DB_To_APP boolean converter
                ' and mapped to text. For example, a row whose value converts to True gets
                ' mod_LANGUAGE.str_AKTIVNO; anything else gets str_NEAKTIVNO. With zero rows the
                ' loop runs from 0 to -1 and does nothing.
                If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(v_Item.Lista_DTable.Rows(i_row).Item("dj_active")) = True Then
                    v_Item.Lista_DTable.Rows(i_row).Item("dj_active_string") = mod_LANGUAGE.str_AKTIVNO
                Else
                    v_Item.Lista_DTable.Rows(i_row).Item("dj_active_string") = mod_LANGUAGE.str_NEAKTIVNO
                End If
            Next

            ' DefaultView is a view over the same table, so it already contains the added column
            ' and reflects later row changes.
            v_Item.Lista_DView = v_Item.Lista_DTable.DefaultView
            ' The sort state always starts at index 0 with an empty description, whatever the
            ' caller had before.
            v_Item.SortBy_Index = 0
            v_Item.SortBy_Description = ""

            v_db_connect.Dispose()

            Return v_Item
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Insert_DJELATNIK(ByVal inObj As cls_osn_DJELATNIK_Item) As cls_osn_DJELATNIK_Item
        ' Inserts an employee through Osnovno_Insert_DJELATNICI, using ExecuteScalar rather than
        ' ExecuteStoredProcedure. The scalar the procedure returns is written into inObj.ID, so
        ' the same object comes back carrying its new key.
        Try
            Dim v_db_connect As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            'setup command properties !!!!! 
            v_db_connect.Command = Nothing
            v_db_connect.SQL = "Osnovno_Insert_DJELATNICI"
            v_db_connect.InitializeCommand()
            v_db_connect.Command.CommandTimeout = DB_timeout

            v_db_connect.AddParameter("@dj_name", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            v_db_connect.AddParameter("@dj_oib", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.OIB))
            ' @dj_sifra is filled from inObj.Lozinka, and below it Tel1 and Tel2 feed @dj_tel and
            ' @dj_mob. When renaming properties, the parameter names do not match the property
            ' names.
            v_db_connect.AddParameter("@dj_sifra", SqlDbType.NVarChar, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Lozinka))
            v_db_connect.AddParameter("@dj_barcode", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.BarCode))
            v_db_connect.AddParameter("@dj_adresa", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa))
            v_db_connect.AddParameter("@dj_mjesto", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mjesto))
            v_db_connect.AddParameter("@dj_tel", SqlDbType.NVarChar, 15, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel1))
            v_db_connect.AddParameter("@dj_mob", SqlDbType.NVarChar, 15, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel2))
            ' Both work dates go through the date converter and are bound as DateTime with size
            ' 20.
            v_db_connect.AddParameter("@dj_work_start", SqlDbType.DateTime, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(inObj.Datum_PocetakRada))
            v_db_connect.AddParameter("@dj_work_end", SqlDbType.DateTime, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(inObj.Datum_ZavrsetakRada))
            ' The active flag is bound directly as a Bit, without a converter.
            v_db_connect.AddParameter("@dj_active", SqlDbType.Bit, 1, inObj.Aktivan)
            v_db_connect.AddParameter("@dj_note", SqlDbType.NVarChar, 40, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Zabiljeska))
            v_db_connect.AddParameter("@dj_oznaka", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Oznaka))
            ' Status is limited to a single character by its NVarChar length of 1.
            v_db_connect.AddParameter("@dj_status", SqlDbType.NVarChar, 1, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Status))

            'execute stored procedure
            inObj.ID = v_db_connect.ExecuteScalar()

            v_db_connect.Dispose()

            Return inObj
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Update_DJELATNIK(ByVal inObj As cls_osn_DJELATNIK_Item) As cls_osn_DJELATNIK_Item
        Try
            Dim v_db_connect As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim rtn As Integer

            'setup command properties !!!!! 
            v_db_connect.Command = Nothing
            v_db_connect.SQL = "Osnovno_Update_DJELATNICI"
            v_db_connect.InitializeCommand()
            v_db_connect.Command.CommandTimeout = DB_timeout

            ' The id parameter is declared here with size 20, while the delete method uses 10 for
            ' the same @dj_id_pk.
            v_db_connect.AddParameter("@dj_id_pk", SqlDbType.Int, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            v_db_connect.AddParameter("@dj_name", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            v_db_connect.AddParameter("@dj_oib", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.OIB))
            v_db_connect.AddParameter("@dj_sifra", SqlDbType.NVarChar, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Lozinka))
            v_db_connect.AddParameter("@dj_barcode", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.BarCode))
            v_db_connect.AddParameter("@dj_adresa", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa))
            v_db_connect.AddParameter("@dj_mjesto", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mjesto))
            v_db_connect.AddParameter("@dj_tel", SqlDbType.NVarChar, 15, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel1))
            v_db_connect.AddParameter("@dj_mob", SqlDbType.NVarChar, 15, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel2))
            v_db_connect.AddParameter("@dj_work_start", SqlDbType.DateTime, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(inObj.Datum_PocetakRada))
            v_db_connect.AddParameter("@dj_work_end", SqlDbType.DateTime, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(inObj.Datum_ZavrsetakRada))
            v_db_connect.AddParameter("@dj_active", SqlDbType.Bit, 1, inObj.Aktivan)
            v_db_connect.AddParameter("@dj_note", SqlDbType.NVarChar, 40, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Zabiljeska))
            v_db_connect.AddParameter("@dj_oznaka", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Oznaka))
            v_db_connect.AddParameter("@dj_status", SqlDbType.NVarChar, 1, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Status))

            'execute stored procedure
            rtn = v_db_connect.ExecuteStoredProcedure()

            v_db_connect.Dispose()

            Return inObj
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes one employee by id through Osnovno_Delete_DJELATNICI. The constant 1 only confirms
    ''' that no exception occurred.
    ''' </summary>
    Public Function DBase_Delete_DJELATNIK(ByVal Djelatnik_ID As Integer) As Integer
        Try
            Dim v_db_connect As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            'setup command properties !!!!! 
            v_db_connect.Command = Nothing
            v_db_connect.SQL = "Osnovno_Delete_DJELATNICI"
            v_db_connect.InitializeCommand()
            v_db_connect.Command.CommandTimeout = DB_timeout

            v_db_connect.AddParameter("@dj_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(Djelatnik_ID))

            'execute stored procedure
            v_db_connect.ExecuteStoredProcedure()

            v_db_connect.Dispose()

            Return 1
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    'DOBAVLJAC
    Public Function DBase_Get_DOBAVLJACI_LISTA() As cls_osn_DOBAVLJAC_List
        ' Loads suppliers the same way as the employee list, but without parameters and without
        ' any added display column.
        Try
            Dim v_db_connect As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim v_imp_table_ds As New DataSet

            'setup command properties !!!!! 
            v_db_connect.Command = Nothing
            v_db_connect.SQL = "Osnovno_Get_DOBAVLJACI"
            v_db_connect.InitializeCommand()
            v_db_connect.Command.CommandTimeout = DB_timeout

            'execute stored procedure
            v_db_connect.FillDataSet(v_imp_table_ds, "dobavljaci_list")

            Dim v_Item As New cls_osn_DOBAVLJAC_List
            ' As with employees, the first table is taken by position, and the view and sort state
            ' are set up the same way.
            v_Item.Lista_DTable = v_imp_table_ds.Tables(0)
            v_Item.Lista_DView = v_Item.Lista_DTable.DefaultView
            v_Item.SortBy_Index = 0
            v_Item.SortBy_Description = ""

            v_db_connect.Dispose()

            Return v_Item
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Insert_DOBAVLJACI(ByVal inObj As cls_osn_DOBAVLJAC_Item) As cls_osn_DOBAVLJAC_Item
        ' Inserts a supplier through Osnovno_Insert_DOBAVLJACI. The value returned by
        ' ExecuteScalar becomes inObj.ID, so the caller's object receives its database key in
        ' place.
        Try
            Dim v_db_connect As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            'setup command properties !!!!! 
            v_db_connect.Command = Nothing
            v_db_connect.SQL = "Osnovno_Insert_DOBAVLJACI"
            v_db_connect.InitializeCommand()
            v_db_connect.Command.CommandTimeout = DB_timeout

            v_db_connect.AddParameter("@do_name", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            ' MB feeds @do_maticni_broj. Like OIB, it is bound as NVarChar(25).
            v_db_connect.AddParameter("@do_maticni_broj", SqlDbType.NVarChar, 25, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.MB))
            v_db_connect.AddParameter("@do_oib", SqlDbType.NVarChar, 25, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.OIB))
            v_db_connect.AddParameter("@do_adresa", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Adresa))
            v_db_connect.AddParameter("@do_mjesto", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Mjesto))
            v_db_connect.AddParameter("@do_tel", SqlDbType.NVarChar, 15, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tel))
            v_db_connect.AddParameter("@do_fax", SqlDbType.NVarChar, 15, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Fax))
            v_db_connect.AddParameter("@do_ziro_racun", SqlDbType.NVarChar, 25, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.ZiroRacun))
            v_db_connect.AddParameter("@do_kontakt_osoba", SqlDbType.NVarChar, 25, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.KontaktOsoba))
            v_db_connect.AddParameter("@do_kontakt_osoba_mob", SqlDbType.NVarChar, 15, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.KontaktOsoba_Mob))
            ' Zabiljeska feeds @do_biljeska with a limit of 40 characters, the same length as the
            ' employee note.
            v_db_connect.AddParameter("@do_biljeska", SqlDbType.NVarChar, 40, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Zabiljeska))

            'execute stored procedure
            inObj.ID = v_db_connect.ExecuteScalar()

            v_db_connect.Dispose()

            Return inObj
        Catch ex As System.Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function


End Class
