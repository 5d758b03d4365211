' Loads invoice-header result sets for the review screens and wraps each one in a typed list
' object. Each function opens its own cls_db_DATABASE_API on the configured connection string,
' prepares a stored-procedure command, binds a date range plus selection parameters, fills a
' DataSet and hands its first table to the list. Nine of the ten functions call
' Pregledi_Get_RACUNI_ZAGLAVLJE and differ mainly in the extra parameter they bind and the list
' class they return. DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_POSEBNO calls the _DISTINCT procedure
' with a full filter set taken from a query object. Every function resets the sort state before
' returning, and all but the NAPOJNICE one compute TOT_Total themselves.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class cls_db_DATABASE

    '##########################################################################################
    '##########################################################################################
    '################################ DBASE - Pregledi ########################################
    '########################### Pregledi RACUNI ZAGLAVLJE ####################################
    '##########################################################################################
    '##########################################################################################
    '###################################################################################### GET 
    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_KARTICE(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_preg_Racuni_KARTICE_List
        ' Builds the KARTICE list for DateStart..DateEnd by calling the shared header procedure
        ' with @use_kartice set. The five single-flag functions below follow this exact sequence,
        ' so a change to the steps here usually has to be repeated in each of them.
        Try
            'Glavni dio procedure ----------------------------------------------------------------------------------------------------------------
            Dim DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            ' The DataSet is filled under the table name given to FillDataSet, but the code later
            ' reads it by position with Tables(0), so that name plays no part in the lookup.
            Dim DS As New DataSet

            ' Command is cleared and SQL is set before InitializeCommand. The timeout and
            ' parameters below are applied to the command that InitializeCommand produces, so they
            ' must come after it.
            DB.Command = Nothing
            DB.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DB.InitializeCommand()
            ' The timeout comes from the shared DB_timeout value. A query that runs longer than
            ' that fails inside FillDataSet and reaches the caller through the Catch below.
            DB.Command.CommandTimeout = DB_timeout                    'zjenjeno sa 120 na default

            'set db object parameters --------------------------------------------------------------------------------------------------------
            DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            ' Both bounds pass through the same date converter. How @day_end is matched against
            ' stored times is decided by the converter and the procedure, not by this code. The
            ' size 12 has no effect for fixed-size SqlClient types such as DateTime and Int.
            DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            ' @use_kartice is the only switch this function sends. The other use_ flags seen in
            ' the sibling functions are simply not passed here.
            DB.AddParameter("@use_kartice", SqlDbType.Bit, 1, True)
            'get the dataset
            DB.FillDataSet(DS, "racuni_list")

            'initialize the list object ------------------------------------------------------------------------------------
            Dim Ret_Lista As New cls_preg_Racuni_KARTICE_List
            ' The requested range is stored on the list exactly as the caller passed it, not in
            ' its converted database form.
            Ret_Lista.Selected_Day_START = DateStart                                            'set selected time START (DateStart)
            Ret_Lista.Selected_Day_END = DateEnd                                                'set selected time END (DateEnd)
            ' Only the first result set is used. Any further tables the procedure returns are
            ' ignored, and if the DataSet holds no table at all, indexing Tables(0) throws.
            Ret_Lista.ListaRacuna_DTable = DS.Tables(0)                                           'set lista racuna
            ' DefaultView is a live view over the same rows as ListaRacuna_DTable. A sort or
            ' filter set on it changes what the view shows without copying or reordering the
            ' table.
            Ret_Lista.ListaRacuna_DView = Ret_Lista.ListaRacuna_DTable.DefaultView

            'SET CALCULATIONS
            Ret_Lista.TOT_Total = 0

            Dim dRow As DataRow
            ' TOT_Total is the plain sum of rz_iznos over every row in the table, regardless of
            ' any filter on the view. With no rows it stays 0. For example, rows of 100, 25.5 and
            ' -20 give 105.5.
            For Each dRow In Ret_Lista.ListaRacuna_DTable.Rows
                Ret_Lista.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Item("rz_iznos"))
            Next

            ' Every list leaves this function with sort index 0 and an empty sort description. The
            ' view itself is not sorted here.
            Ret_Lista.SortBy_Index = 0                                                          'set default sort
            Ret_Lista.SortBy_Description = ""                                                   'set default sort

            'End Glavni Dio ----------------------------------------------------------------------------------------------------------------

            'Dispose
            DB.Dispose()

            'Return
            Return Ret_Lista

        Catch eee As Exception
            ' The caller receives a new plain Exception that carries the caught message and the
            ' caught exception's InnerException, not the caught exception itself. Handlers above
            ' therefore cannot catch SqlException or other specific types from these functions,
            ' and the stack trace of the caught exception is not attached.
            Throw New Exception(eee.Message, eee.InnerException)
        End Try
    End Function

    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_STORNO(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_preg_Racuni_STORNO_List
        ' Same sequence as the KARTICE function, but the procedure is switched with @use_storno
        ' and the rows go into a cls_preg_Racuni_STORNO_List.
        Try
            'Glavni dio procedure ----------------------------------------------------------------------------------------------------------------
            Dim DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            ' A new API object and DataSet are created on every call, so these functions share no
            ' database object or result data with one another.
            Dim DS As New DataSet

            DB.Command = Nothing
            DB.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DB.InitializeCommand()
            DB.Command.CommandTimeout = DB_timeout                    'zjenjeno sa 120 na default

            'set db object parameters --------------------------------------------------------------------------------------------------------
            DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            ' Only @use_storno is sent as a switch. The same procedure name serves all the
            ' single-flag lists, so this one parameter alone decides which variant of the header
            ' list comes back.
            DB.AddParameter("@use_storno", SqlDbType.Bit, 1, True)
            'get the dataset
            DB.FillDataSet(DS, "racuni_list")

            'initialize the list object ------------------------------------------------------------------------------------
            Dim Ret_Lista As New cls_preg_Racuni_STORNO_List
            Ret_Lista.Selected_Day_START = DateStart                                            'set selected time START (DateStart)
            Ret_Lista.Selected_Day_END = DateEnd                                                'set selected time END (DateEnd)
            ' Tables(0) is used here too, even though the DataSet was filled under the name
            ' racuni_list.
            Ret_Lista.ListaRacuna_DTable = DS.Tables(0)                                           'set lista racuna
            Ret_Lista.ListaRacuna_DView = Ret_Lista.ListaRacuna_DTable.DefaultView

            'SET CALCULATIONS
            Ret_Lista.TOT_Total = 0

            Dim dRow As DataRow
            For Each dRow In Ret_Lista.ListaRacuna_DTable.Rows
                ' Same summation as in the KARTICE function: every row's rz_iznos is added, so the
                ' total covers all returned rows even when the view is later filtered.
                Ret_Lista.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Item("rz_iznos"))
            Next

            Ret_Lista.SortBy_Index = 0                                                          'set default sort
            Ret_Lista.SortBy_Description = ""                                                   'set default sort

            'End Glavni Dio ----------------------------------------------------------------------------------------------------------------

            'Dispose
            DB.Dispose()

            'Return
            Return Ret_Lista

        Catch eee As Exception
            ' Failures are rewrapped into a plain Exception in the same way as in the function
            ' above.
            Throw New Exception(eee.Message, eee.InnerException)
        End Try
    End Function

    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_TVRTKE(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_preg_Racuni_TVRTKE_List
        ' Returns the TVRTKE list for the range by sending @use_sve_tvrtke. Apart from that flag
        ' and the cls_preg_Racuni_TVRTKE_List type, the steps match the KARTICE function.
        Try
            'Glavni dio procedure ----------------------------------------------------------------------------------------------------------------
            Dim DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DB.Command = Nothing
            DB.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DB.InitializeCommand()
            DB.Command.CommandTimeout = DB_timeout                    'zjenjeno sa 120 na default

            'set db object parameters --------------------------------------------------------------------------------------------------------
            DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            ' @use_sve_tvrtke is the single switch for this list. No tvrtka id is bound, unlike in
            ' DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_BY_TVRTKA.
            DB.AddParameter("@use_sve_tvrtke", SqlDbType.Bit, 1, True)
            'get the dataset
            DB.FillDataSet(DS, "racuni_list")

            'initialize the list object ------------------------------------------------------------------------------------
            Dim Ret_Lista As New cls_preg_Racuni_TVRTKE_List
            Ret_Lista.Selected_Day_START = DateStart                                            'set selected time START (DateStart)
            Ret_Lista.Selected_Day_END = DateEnd                                                'set selected time END (DateEnd)
            Ret_Lista.ListaRacuna_DTable = DS.Tables(0)                                           'set lista racuna
            Ret_Lista.ListaRacuna_DView = Ret_Lista.ListaRacuna_DTable.DefaultView

            'SET CALCULATIONS
            Ret_Lista.TOT_Total = 0

            Dim dRow As DataRow
            For Each dRow In Ret_Lista.ListaRacuna_DTable.Rows
                ' The total is built from the raw table rows, so an empty result leaves TOT_Total
                ' at 0.
                Ret_Lista.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Item("rz_iznos"))
            Next

            Ret_Lista.SortBy_Index = 0                                                          'set default sort
            Ret_Lista.SortBy_Description = ""                                                   'set default sort

            'End Glavni Dio ----------------------------------------------------------------------------------------------------------------

            'Dispose
            DB.Dispose()

            'Return
            Return Ret_Lista

        Catch eee As Exception
            Throw New Exception(eee.Message, eee.InnerException)
        End Try
    End Function

    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NEPOTPISANI(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_preg_Racuni_FISK_NEPOTPISANI_List
        ' Returns the FISK_NEPOTPISANI list by sending @use_nepotpisani, following the same steps
        ' as the other single-flag functions.
        Try
            'Glavni dio procedure ----------------------------------------------------------------------------------------------------------------
            Dim DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DB.Command = Nothing
            DB.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DB.InitializeCommand()
            DB.Command.CommandTimeout = DB_timeout                    'zjenjeno sa 120 na default

            'set db object parameters --------------------------------------------------------------------------------------------------------
            DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            ' Only @use_nepotpisani is bound as a switch, alongside the two dates.
            DB.AddParameter("@use_nepotpisani", SqlDbType.Bit, 1, True)
            'get the dataset
            DB.FillDataSet(DS, "racuni_list")

            'initialize the list object ------------------------------------------------------------------------------------
            Dim Ret_Lista As New cls_preg_Racuni_FISK_NEPOTPISANI_List
            Ret_Lista.Selected_Day_START = DateStart                                            'set selected time START (DateStart)
            Ret_Lista.Selected_Day_END = DateEnd                                                'set selected time END (DateEnd)
            ' The list receives the first table as-is. Column names such as rz_iznos must come
            ' from the procedure, because the loop below reads that column by name and fails if it
            ' is missing.
            Ret_Lista.ListaRacuna_DTable = DS.Tables(0)                                           'set lista racuna
            Ret_Lista.ListaRacuna_DView = Ret_Lista.ListaRacuna_DTable.DefaultView

            'SET CALCULATIONS
            Ret_Lista.TOT_Total = 0

            Dim dRow As DataRow
            For Each dRow In Ret_Lista.ListaRacuna_DTable.Rows
                Ret_Lista.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Item("rz_iznos"))
            Next

            Ret_Lista.SortBy_Index = 0                                                          'set default sort
            Ret_Lista.SortBy_Description = ""                                                   'set default sort

            'End Glavni Dio ----------------------------------------------------------------------------------------------------------------

            'Dispose
            DB.Dispose()

            'Return
            Return Ret_Lista

        Catch eee As Exception
            Throw New Exception(eee.Message, eee.InnerException)
        End Try
    End Function

    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_PARAGON(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_preg_Racuni_FISK_PARAGON_List
        ' Returns the FISK_PARAGON list by sending @use_paragon, following the same steps as the
        ' other single-flag functions.
        Try
            'Glavni dio procedure ----------------------------------------------------------------------------------------------------------------
            Dim DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DB.Command = Nothing
            DB.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DB.InitializeCommand()
            DB.Command.CommandTimeout = DB_timeout                    'zjenjeno sa 120 na default

            'set db object parameters --------------------------------------------------------------------------------------------------------
            DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            ' @use_paragon is the only extra parameter. The dates are bound exactly as in the
            ' other functions.
            DB.AddParameter("@use_paragon", SqlDbType.Bit, 1, True)
            'get the dataset
            DB.FillDataSet(DS, "racuni_list")

            'initialize the list object ------------------------------------------------------------------------------------
            Dim Ret_Lista As New cls_preg_Racuni_FISK_PARAGON_List
            Ret_Lista.Selected_Day_START = DateStart                                            'set selected time START (DateStart)
            Ret_Lista.Selected_Day_END = DateEnd                                                'set selected time END (DateEnd)
            Ret_Lista.ListaRacuna_DTable = DS.Tables(0)                                           'set lista racuna
            Ret_Lista.ListaRacuna_DView = Ret_Lista.ListaRacuna_DTable.DefaultView

            'SET CALCULATIONS
            Ret_Lista.TOT_Total = 0

            Dim dRow As DataRow
            For Each dRow In Ret_Lista.ListaRacuna_DTable.Rows
                ' Each rz_iznos value goes through the DB-to-app double converter before it is
                ' added, so the total is a Double whatever the column's database type.
                Ret_Lista.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Item("rz_iznos"))
            Next

            Ret_Lista.SortBy_Index = 0                                                          'set default sort
            Ret_Lista.SortBy_Description = ""                                                   'set default sort

            'End Glavni Dio ----------------------------------------------------------------------------------------------------------------

            'Dispose
            DB.Dispose()

            'Return
            Return Ret_Lista

        Catch eee As Exception
            Throw New Exception(eee.Message, eee.InnerException)
        End Try
    End Function

    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NAKNADNO_DOSTAVLJENI(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_preg_Racuni_FISK_NAKNADNO_POTPISANI_List
        ' The function name says DOSTAVLJENI, but the flag it sends and the list it returns are
        ' both the NAKNADNO_POTPISANI ones. Otherwise it follows the single-flag sequence.
        Try
            'Glavni dio procedure ----------------------------------------------------------------------------------------------------------------
            Dim DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DB.Command = Nothing
            DB.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DB.InitializeCommand()
            DB.Command.CommandTimeout = DB_timeout                    'zjenjeno sa 120 na default

            'set db object parameters --------------------------------------------------------------------------------------------------------
            DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            ' @use_naknadno_potpisani is the only switch bound here.
            DB.AddParameter("@use_naknadno_potpisani", SqlDbType.Bit, 1, True)
            'get the dataset
            DB.FillDataSet(DS, "racuni_list")

            'initialize the list object ------------------------------------------------------------------------------------
            Dim Ret_Lista As New cls_preg_Racuni_FISK_NAKNADNO_POTPISANI_List
            Ret_Lista.Selected_Day_START = DateStart                                            'set selected time START (DateStart)
            Ret_Lista.Selected_Day_END = DateEnd                                                'set selected time END (DateEnd)
            Ret_Lista.ListaRacuna_DTable = DS.Tables(0)                                           'set lista racuna
            Ret_Lista.ListaRacuna_DView = Ret_Lista.ListaRacuna_DTable.DefaultView

            'SET CALCULATIONS
            Ret_Lista.TOT_Total = 0

            Dim dRow As DataRow
            For Each dRow In Ret_Lista.ListaRacuna_DTable.Rows
                Ret_Lista.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Item("rz_iznos"))
            Next

            Ret_Lista.SortBy_Index = 0                                                          'set default sort
            ' The sort state is reset after the total is computed. The order of these two steps
            ' does not matter, because the loop reads the table, not the view.
            Ret_Lista.SortBy_Description = ""                                                   'set default sort

            'End Glavni Dio ----------------------------------------------------------------------------------------------------------------

            'Dispose
            DB.Dispose()

            'Return
            Return Ret_Lista

        Catch eee As Exception
            Throw New Exception(eee.Message, eee.InnerException)
        End Try
    End Function

    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_BY_PAYTYPE(ByVal DateStart As Date, ByVal DateEnd As Date, ByVal PayTypeID As Integer, ByVal PayTypeName As String) As cls_preg_Racuni_VRSTA_PLACANJA_List
        ' Selects headers for one payment type. PayTypeID is sent as @pay_type_id, while
        ' PayTypeName never reaches the database and is only copied onto the list next to the ID.
        Try
            'Glavni dio procedure ----------------------------------------------------------------------------------------------------------------
            Dim DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DB.Command = Nothing
            DB.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DB.InitializeCommand()
            ' The command preparation is the same as in the flag-based functions. Only the
            ' parameters that follow differ.
            DB.Command.CommandTimeout = DB_timeout                    'zjenjeno sa 120 na default

            'set db object parameters --------------------------------------------------------------------------------------------------------
            DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            ' No use_ flag is bound here; the payment type id is the only selector. It is sent
            ' whatever its value, including -1 or 0, unlike the djelatnik id in the NAPOJNICE
            ' function.
            DB.AddParameter("@pay_type_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(PayTypeID))
            'get the dataset
            DB.FillDataSet(DS, "racuni_list")

            'initialize the list object ------------------------------------------------------------------------------------
            Dim Ret_Lista As New cls_preg_Racuni_VRSTA_PLACANJA_List
            Ret_Lista.Selected_Day_START = DateStart                                            'set selected time START (DateStart)
            Ret_Lista.Selected_Day_END = DateEnd                                                'set selected time END (DateEnd)
            ' The ID and name are stored as given. Nothing checks that the name belongs to that
            ' ID.
            Ret_Lista.NacinPlacanja_ID = PayTypeID
            Ret_Lista.NacinPlacanja_Name = PayTypeName
            Ret_Lista.ListaRacuna_DTable = DS.Tables(0)                                           'set lista racuna
            Ret_Lista.ListaRacuna_DView = Ret_Lista.ListaRacuna_DTable.DefaultView

            'SET CALCULATIONS
            Ret_Lista.TOT_Total = 0

            Dim dRow As DataRow
            For Each dRow In Ret_Lista.ListaRacuna_DTable.Rows
                ' Same rz_iznos summation over all rows. For example, two rows of 50 and 12.5 give
                ' a TOT_Total of 62.5.
                Ret_Lista.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Item("rz_iznos"))
            Next

            Ret_Lista.SortBy_Index = 0                                                          'set default sort
            Ret_Lista.SortBy_Description = ""                                                   'set default sort

            'End Glavni Dio ----------------------------------------------------------------------------------------------------------------

            'Dispose
            DB.Dispose()

            'Return
            Return Ret_Lista

        Catch eee As Exception
            Throw New Exception(eee.Message, eee.InnerException)
        End Try
    End Function

    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_BY_TVRTKA(ByVal DateStart As Date, ByVal DateEnd As Date, ByVal TvrtkaObj As cls_osn_TVRTKA_Item) As cls_preg_Racuni_TVRTKA_List
        ' Selects headers for a single tvrtka. The id is read from TvrtkaObj, and the object
        ' itself is stored on the returned cls_preg_Racuni_TVRTKA_List.
        Try
            'Glavni dio procedure ----------------------------------------------------------------------------------------------------------------
            Dim DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DB.Command = Nothing
            DB.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DB.InitializeCommand()
            DB.Command.CommandTimeout = DB_timeout                    'zjenjeno sa 120 na default

            'set db object parameters --------------------------------------------------------------------------------------------------------
            DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            ' TvrtkaObj is dereferenced here, so passing Nothing raises a NullReferenceException,
            ' which the Catch turns into a plain Exception with the same message.
            DB.AddParameter("@tvrtka_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(TvrtkaObj.ID))
            'get the dataset
            DB.FillDataSet(DS, "racuni_list")

            'initialize the list object ------------------------------------------------------------------------------------
            Dim Ret_Lista As New cls_preg_Racuni_TVRTKA_List
            Ret_Lista.Selected_Day_START = DateStart                                            'set selected time START (DateStart)
            Ret_Lista.Selected_Day_END = DateEnd                                                'set selected time END (DateEnd)
            ' The list keeps the object it was given, not only its ID, alongside the date range.
            Ret_Lista.Tvrtka_Obj = TvrtkaObj
            Ret_Lista.ListaRacuna_DTable = DS.Tables(0)                                           'set lista racuna
            Ret_Lista.ListaRacuna_DView = Ret_Lista.ListaRacuna_DTable.DefaultView

            'SET CALCULATIONS
            Ret_Lista.TOT_Total = 0

            Dim dRow As DataRow
            For Each dRow In Ret_Lista.ListaRacuna_DTable.Rows
                Ret_Lista.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Item("rz_iznos"))
            Next

            Ret_Lista.SortBy_Index = 0                                                          'set default sort
            Ret_Lista.SortBy_Description = ""                                                   'set default sort

            'End Glavni Dio ----------------------------------------------------------------------------------------------------------------

            'Dispose
            DB.Dispose()

            'Return
            Return Ret_Lista

        Catch eee As Exception
            ' Errors, including a missing TvrtkaObj, reach the caller as a plain Exception.
            Throw New Exception(eee.Message, eee.InnerException)
        End Try
    End Function

    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_POSEBNO(ByVal in_queryObj As cls_preg_Racuni_POSEBNA_Query) As cls_preg_Racuni_POSEBNA_List
        ' Runs the _DISTINCT procedure with every filter taken from in_queryObj. Unlike the other
        ' functions, it stores the query object on the list in place of separate date fields.
        Try
            'Glavni dio procedure ----------------------------------------------------------------------------------------------------------------
            Dim DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DB.Command = Nothing
            ' This is the only function that uses the _DISTINCT procedure. All the others call
            ' Pregledi_Get_RACUNI_ZAGLAVLJE.
            DB.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE_DISTINCT"
            DB.InitializeCommand()
            DB.Command.CommandTimeout = DB_timeout                    'zjenjeno sa 120 na default

            'set db object parameters --------------------------------------------------------------------------------------------------------
            DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(in_queryObj.var_UseTime_Start))
            DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(in_queryObj.var_UseTime_End))
            ' The seven id filters from here to @grupa_artikala_id are always bound, whatever
            ' their values. No id value, such as -1, is treated specially in this code; any
            ' meaning for it lies with the procedure.
            DB.AddParameter("@djelatnik_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(in_queryObj.var_UseDjelatnik_ID))                'ovo ce da ostane stvarni ID selecta
            DB.AddParameter("@pay_type_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(in_queryObj.var_UseNacinPlacanja_ID))
            DB.AddParameter("@tvrtka_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(in_queryObj.var_UseTvrtka_ID))
            DB.AddParameter("@narucitelj_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(in_queryObj.var_UseNarucitelj_ID))
            DB.AddParameter("@kasa_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(in_queryObj.var_UseKasa_ID))
            DB.AddParameter("@artikal_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(in_queryObj.var_UseArtikal_ID))
            DB.AddParameter("@grupa_artikala_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(in_queryObj.var_UseArtikalGrupa_ID))

            ' For var_UsePopust_ID, -1 binds no discount parameter, 0 binds @Popust_Excluded, and
            ' any other value, such as 1 or 5, binds @Popust_Included. At most one of the two is
            ' ever sent.
            If Not (in_queryObj.var_UsePopust_ID = -1) Then
                If (in_queryObj.var_UsePopust_ID = 0) Then DB.AddParameter("@Popust_Excluded", SqlDbType.Bit, 1, True) Else DB.AddParameter("@Popust_Included", SqlDbType.Bit, 1, True)
            End If

            ' var_UseNapojnica_ID uses the same three-way choice, but the mapping runs the other
            ' way. 0 sends @Napojnice_Exists, and any other value except -1 sends
            ' @Napojnice_Not_Exists.
            If Not (in_queryObj.var_UseNapojnica_ID = -1) Then
                If (in_queryObj.var_UseNapojnica_ID = 0) Then DB.AddParameter("@Napojnice_Exists", SqlDbType.Bit, 1, True) Else DB.AddParameter("@Napojnice_Not_Exists", SqlDbType.Bit, 1, True)
            End If

            ' var_UseFiskalizacija_ID values 0, 1 and 2 each bind their own parameter. Any other
            ' value, such as -1 or 3, binds none. The three tests are independent, but each
            ' matches a different value, so at most one Fisk parameter is added.
            If (in_queryObj.var_UseFiskalizacija_ID = 0) Then DB.AddParameter("@Fisk_Excluded", SqlDbType.Bit, 1, True)
            If (in_queryObj.var_UseFiskalizacija_ID = 1) Then DB.AddParameter("@Fisk_1", SqlDbType.Bit, 1, True)
            If (in_queryObj.var_UseFiskalizacija_ID = 2) Then DB.AddParameter("@Fisk_2", SqlDbType.Bit, 1, True)

            'get the dataset
            DB.FillDataSet(DS, "racuni_list")

            'initialize the list object ------------------------------------------------------------------------------------
            Dim Ret_Lista As New cls_preg_Racuni_POSEBNA_List
            ' The query object is stored as it was passed. Selected_Day_START and Selected_Day_END
            ' are not assigned by this function.
            Ret_Lista.var_QueryDetails = in_queryObj
            Ret_Lista.ListaRacuna_DTable = DS.Tables(0)                                           'set lista racuna
            Ret_Lista.ListaRacuna_DView = Ret_Lista.ListaRacuna_DTable.DefaultView

            'SET CALCULATIONS
            Ret_Lista.TOT_Total = 0

            Dim dRow As DataRow
            For Each dRow In Ret_Lista.ListaRacuna_DTable.Rows
                ' The total covers every row the _DISTINCT procedure returned, summed the same way
                ' as in the other functions.
                Ret_Lista.TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Item("rz_iznos"))
            Next

            Ret_Lista.SortBy_Index = 0                                                          'set default sort
            Ret_Lista.SortBy_Description = ""                                                   'set default sort

            'End Glavni Dio ----------------------------------------------------------------------------------------------------------------

            'Dispose
            DB.Dispose()

            'Return
            Return Ret_Lista

        Catch eee As Exception
            ' Parameter or procedure errors come back as a plain Exception carrying the caught
            ' message.
            Throw New Exception(eee.Message, eee.InnerException)
        End Try
    End Function

    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NAPOJNICE(ByVal in_day_start As Date, ByVal in_day_end As Date, ByVal in_Djelatnik_ID As Integer, ByVal in_Djelatnik_NAME As String) As cls_preg_Racuni_NAPOJNICE_List
        ' Loads headers for the NAPOJNICE review, optionally limited to one djelatnik. The date
        ' range is always sent, and an in_Djelatnik_ID of -1 means the djelatnik parameter is left
        ' out altogether.
        Try
            'Glavni dio procedure ----------------------------------------------------------------------------------------------------------------
            Dim DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet

            DB.Command = Nothing
            DB.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DB.InitializeCommand()
            ' The command is prepared in the same order as in the other functions: clear, set SQL,
            ' initialize, then set the timeout.
            DB.Command.CommandTimeout = DB_timeout                    'zjenjeno sa 120 na default

            'set db object parameters --------------------------------------------------------------------------------------------------------
            DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(in_day_start))
            ' The next line binds @djelatnik_id only when the id is not -1. For example, 7 sends
            ' 7, while -1 sends nothing and the procedure runs without that parameter.
            DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(in_day_end))
            'add parameter only if djelatnik selected should be used in query..
            If Not (in_Djelatnik_ID = -1) Then DB.AddParameter("@djelatnik_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(in_Djelatnik_ID))

            'get the dataset
            DB.FillDataSet(DS, "napojnice_list")

            'initialize the list object ------------------------------------------------------------------------------------
            Dim Ret_Lista As New cls_preg_Racuni_NAPOJNICE_List
            Ret_Lista.Selected_Day_START = in_day_start                                            'set selected time START (DateStart)
            Ret_Lista.Selected_Day_END = in_day_end                                                'set selected time END (DateEnd)
            ' Djelatnik_ID and Djelatnik_Name are stored as passed, including -1. The name is
            ' never sent to the database.
            Ret_Lista.Djelatnik_ID = in_Djelatnik_ID
            Ret_Lista.Djelatnik_Name = in_Djelatnik_NAME
            ' FillDataSet was given napojnice_list here instead of racuni_list, but the result is
            ' still read positionally through Tables(0).
            Ret_Lista.ListaRacuna_DTable = DS.Tables(0)                                           'set lista racuna
            Ret_Lista.ListaRacuna_DView = Ret_Lista.ListaRacuna_DTable.DefaultView
            ' This is the only function that does not sum rz_iznos inline; it leaves the total to
            ' the list's own Recalculate_TOTAL. That call comes after the table and view are
            ' assigned, so any data it reads is already in place.
            Ret_Lista.Recalculate_TOTAL()                                                       'prvi put kada napuni obj podacima _ 2.

            Ret_Lista.SortBy_Index = 0                                                          'set default sort
            ' Sort defaults are set after the total, in the same way as in the other functions.
            Ret_Lista.SortBy_Description = ""                                                   'set default sort

            'End Glavni Dio ----------------------------------------------------------------------------------------------------------------

            'Dispose
            DB.Dispose()

            'Return
            Return Ret_Lista

        Catch eee As Exception
            ' Any failure, including one raised inside Recalculate_TOTAL, is rewrapped into a
            ' plain Exception here.
            Throw New Exception(eee.Message, eee.InnerException)
        End Try
    End Function

End Class
