' Wraps stored-procedure calls for card-payment transaction records, bill listings, a bill's
' second fiscal fields and article barcode lists. Every method follows the same sequence. It
' creates a cls_db_DATABASE_API on DB_settings.v_CONNECTION_STRING, clears Command, sets SQL to a
' procedure name, calls InitializeCommand, applies the shared DB_timeout, adds parameters,
' executes, then calls Dispose. Optional filters treat -1 (integers) and an empty string (text) as
' "not given", and such a parameter is simply not sent. Failures reach callers as a plain
' Exception built from the caught exception's message and its inner exception.
Partial Public Class cls_db_DATABASE


    Public Function DBase_Custom_M2PAY_Get_Transakcija(ByVal QueryObj As cls_M2PAY_TRANSAKCIJE_List_Query) As cls_M2PAY_TRANSAKCIJE_List
        ' Declared outside Try so the Catch can dispose it. It is still Nothing if the constructor
        ' throws, which is why the Catch checks it first.
        Dim DB_API As cls_db_DATABASE_API = Nothing
        Try
            DB_API = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim results As New DataSet
            ' Command is cleared here and only read after InitializeCommand, so InitializeCommand
            ' must supply a new Command before CommandTimeout is set on it.
            DB_API.Command = Nothing
            DB_API.SQL = "xxx_Custom_M2PAY_Get_Transakcije"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = DB_timeout
            DB_API.AddParameter("@m2pay_vrijeme_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(QueryObj.Query_m2pay_vrijeme_start))
            DB_API.AddParameter("@m2pay_vrijeme_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(QueryObj.Query_m2pay_vrijeme_end))
            ' -1 means no filter on this key, so the parameter is left off entirely rather than
            ' sent as -1.
            If (QueryObj.Query_m2pay_id_pk <> -1) Then
                DB_API.AddParameter("@m2pay_id_pk", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(QueryObj.Query_m2pay_id_pk))
            End If
            If (QueryObj.Query_m2pay_rz_id_fk <> -1) Then
                DB_API.AddParameter("@m2pay_rz_id_fk", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(QueryObj.Query_m2pay_rz_id_fk))
            End If
            ' In VB a Nothing string compares equal to "", so both a Nothing and an empty status
            ' skip the filter.
            If (QueryObj.Query_m2pay_Var_PRINT_STATUS <> "") Then
                DB_API.AddParameter("@m2pay_Var_PRINT_STATUS", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(QueryObj.Query_m2pay_Var_PRINT_STATUS))
            End If
            If (QueryObj.Query_Var_PRINT_Transaction_Type <> "") Then
                DB_API.AddParameter("@m2pay_Var_PRINT_Transaction_Type", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(QueryObj.Query_Var_PRINT_Transaction_Type))
            End If
            ' The table is named "res_list" here, but the code below reads it by index 0, so only
            ' the first result set is used.
            DB_API.FillDataSet(results, "res_list")
            Dim RVal As New cls_M2PAY_TRANSAKCIJE_List
            RVal.QueryObj = QueryObj
            RVal.ResList_DTable = results.Tables(0)
            RVal.ResList_Dview = RVal.ResList_DTable.DefaultView
            ' Totals are computed from the full table just attached, before any sort state is set.
            RVal.Recalculate_TOTAL()
            RVal.SortBy_Index = 0
            ' Nothing here sets Sort on the view, so rows keep the order the procedure returned
            ' them in.
            RVal.SortBy_Description = "" ' OrderBY  MUSI SE RADITI U PROCEDURI
            ' Disposed before returning on the success path, and in the Catch on the failure path.
            DB_API.Dispose()
            Return RVal
        Catch ex As Exception
            If (DB_API IsNot Nothing) Then
                DB_API.Dispose()
            End If
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Reuses the listing procedure to find the transaction for one bill. Only the bill key is
    ''' sent, plus fixed dates. Returns Nothing when no row matches; otherwise the first row is
    ''' mapped into a cls_M2PAY_TRANSACTION_RESULT, and any further rows are ignored.
    ''' </summary>
    Public Function DBase_Custom_M2PAY_Get_Transakcija_By_Racun_ID(ByVal in_racun_ID As Integer) As cls_M2PAY_TRANSACTION_RESULT
        Try
            Dim DB_API As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim results As New DataSet
            DB_API.Command = Nothing
            DB_API.SQL = "xxx_Custom_M2PAY_Get_Transakcije"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = DB_timeout
            ' The bounds run from 2000-01-01 to 2100-01-01, so the date filter only excludes rows
            ' outside that span.
            DB_API.AddParameter("@m2pay_vrijeme_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(New Date(2000, 1, 1)))
            DB_API.AddParameter("@m2pay_vrijeme_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(New Date(2100, 1, 1)))
            DB_API.AddParameter("@m2pay_rz_id_fk", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_racun_ID))
            DB_API.FillDataSet(results, "res_list")
            Dim RVal As cls_M2PAY_TRANSACTION_RESULT = Nothing
            ' An empty table leaves RVal as Nothing, so callers must check for Nothing before use.
            If (results.Tables(0).Rows.Count <> 0) Then
                RVal = mod_OBJECT_FROM_ROW.mod_objects_from_row_Get_M2PAY_TRANSACTION_RESULT_From_DataRow(results.Tables(0).Rows(0))
            End If
            DB_API.Dispose()
            Return RVal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Stores one transaction result by passing every field of inObj to the insert procedure. Text
    ''' goes through the TEXT converter, the bill key through the INTEGER converter and the times
    ''' through the DATE converter.
    ''' </summary>
    Public Sub DBase_Custom_M2PAY_Insert_Transakcija(ByVal inObj As cls_M2PAY_TRANSACTION_RESULT)
        Try
            Dim DB_API As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DB_API.Command = Nothing
            DB_API.SQL = "xxx_Custom_KARTICE_M2PAY_Insert_Transakcija"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = DB_timeout
            DB_API.AddParameter("@m2pay_rz_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.m2pay_rz_id_fk))
            ' @m2pay_vrijeme takes the same Var_PRINT_Time value as @m2pay_Var_PRINT_Time at the
            ' line below.
            DB_API.AddParameter("@m2pay_vrijeme", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(inObj.Var_PRINT_Time))
            DB_API.AddParameter("@m2pay_Var_transactionResultId", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_transactionResultId))
            DB_API.AddParameter("@m2pay_Var_RESULT_transactionID", SqlDbType.NVarChar, 40, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_RESULT_transactionID))
            DB_API.AddParameter("@m2pay_Var_RESULT_FinStatus", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_RESULT_FinStatus))
            DB_API.AddParameter("@m2pay_Var_PRINT_merchantName", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_merchantName))
            DB_API.AddParameter("@m2pay_Var_PRINT_merchantAddress", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_merchantAddress))
            DB_API.AddParameter("@m2pay_Var_PRINT_Time", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(inObj.Var_PRINT_Time))
            DB_API.AddParameter("@m2pay_Var_PRINT_STATUS", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_STATUS))
            DB_API.AddParameter("@m2pay_Var_PRINT_Transaction_Type", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_Transaction_Type))
            ' The three amounts are passed straight through, without a mod_CONVERT_DATA helper.
            DB_API.AddParameter("@m2pay_Var_PRINT_Iznos", SqlDbType.Decimal, 12, inObj.Var_PRINT_Iznos)
            DB_API.AddParameter("@m2pay_Var_PRINT_Tip", SqlDbType.Decimal, 12, inObj.Var_PRINT_Tip)
            DB_API.AddParameter("@m2pay_Var_PRINT_Ukupno", SqlDbType.Decimal, 12, inObj.Var_PRINT_Ukupno)
            DB_API.AddParameter("@m2pay_Var_PRINT_ID_Terminala", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_ID_Terminala))
            DB_API.AddParameter("@m2pay_Var_PRINT_ID_Trgovca", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_ID_Trgovca))
            DB_API.AddParameter("@m2pay_Var_PRINT_ID_KARTICA_Name", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_ID_KARTICA_Name))
            DB_API.AddParameter("@m2pay_Var_PRINT_ID_KARTICA_ID", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_ID_KARTICA_ID))
            DB_API.AddParameter("@m2pay_Var_PRINT_Nacin_Unosa", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_Nacin_Unosa))
            DB_API.AddParameter("@m2pay_Var_PRINT_Provjere", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_Provjere))
            DB_API.AddParameter("@m2pay_Var_PRINT_Vrsta_Kartice", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_Vrsta_Kartice))
            DB_API.AddParameter("@m2pay_Var_PRINT_Broj_Odobrenja", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_Broj_Odobrenja))
            DB_API.AddParameter("@m2pay_Var_PRINT_GUID", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_GUID))
            DB_API.AddParameter("@m2pay_Var_PRINT_GUID_STORNO_PRODAJE", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_GUID_STORNO_PRODAJE))
            DB_API.AddParameter("@m2pay_Var_PRINT_RRN", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_RRN))
            DB_API.AddParameter("@m2pay_Var_PRINT_AID", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_AID))
            DB_API.AddParameter("@m2pay_Var_PRINT_TVR", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_TVR))
            DB_API.AddParameter("@m2pay_Var_PRINT_IAD", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_IAD))
            DB_API.AddParameter("@m2pay_Var_PRINT_TSI", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_TSI))
            DB_API.AddParameter("@m2pay_Var_PRINT_ARC", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Var_PRINT_ARC))
            ' The procedure's scalar result is converted to Integer, and the method returns
            ' nothing to the caller.
            Dim newID As Integer = DB_API.ExecuteScalar
            DB_API.Dispose()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_FISK_2(ByVal inObj As cls_preg_Racuni_FISK2) As cls_preg_Racuni_FISK2
        Try
            Dim DB_API As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim results As New DataSet
            DB_API.Command = Nothing
            DB_API.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = DB_timeout
            DB_API.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(inObj.Query_Day_START))
            DB_API.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(inObj.Query_Day_END))
            If (inObj.Query_STATUS = 2) Then
                DB_API.AddParameter("@use_fisk2_cekanje", SqlDbType.Bit, 1, True)
            ElseIf (inObj.Query_STATUS = 0) Then
                DB_API.AddParameter("@use_fisk2_all", SqlDbType.Bit, 1, True)
            ElseIf (inObj.Query_STATUS = 3) Then
                DB_API.AddParameter("@pay_type_category_id", SqlDbType.Int, 12, 3)
                DB_API.AddParameter("@use_sve_tvrtke", SqlDbType.Bit, 1, True)
            End If

            DB_API.FillDataSet(results, "racuni_list")
            ' Same reference as inObj, so the caller's object already holds the new table, view
            ' and totals.
            Dim RVal As cls_preg_Racuni_FISK2 = inObj
            RVal.ListaRacuna_DTable = results.Tables(0)
            RVal.ListaRacuna_DView = RVal.ListaRacuna_DTable.DefaultView
            ' Totals are recomputed after the new table replaces the old one, so they match the
            ' current query.
            RVal.Recalculate_TOTALS()
            RVal.SortBy_Index = 0
            RVal.SortBy_Description = "" ' OrderBY  MUSI SE RADITI U PROCEDURI
            DB_API.Dispose()
            Return RVal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Writes Fisk2_ID and Fisk2_POSREDNIK for bill Racun_ID and returns the same object unchanged.
    ''' The object is never reloaded from the database.
    ''' </summary>
    Public Function DBase_Djelatnik_Update_RACUN_FISKAL_2(ByVal CreatedBillObject As cls_main_RACUN) As cls_main_RACUN
        Try
            Dim DB_API As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DB_API.Command = Nothing
            DB_API.SQL = "Djelatnik_Update_RACUN_FISKAL_2"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = DB_timeout
            DB_API.AddParameter("@rz_id_pk", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Racun_ID))
            DB_API.AddParameter("@rz_fis2_id", SqlDbType.NVarChar, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk2_ID))
            DB_API.AddParameter("@rz_fis2_posrednik", SqlDbType.NVarChar, 15, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk2_POSREDNIK))
            DB_API.ExecuteStoredProcedure()
            Dim RVal As cls_main_RACUN = CreatedBillObject
            DB_API.Dispose()
            Return RVal
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns the raw first result table of the barcode list. in_ID = -1 drops the article filter
    ''' and an empty barcode drops the barcode filter. With both unset the procedure runs with no
    ''' parameters.
    ''' </summary>
    Public Function DBase_Get_ARTIKLI_BAR_KODOVI_LISTA(ByVal in_ID As Integer, ByVal inbarkod As String) As DataTable
        Try
            Dim DB_API As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim results As New DataSet
            DB_API.Command = Nothing
            DB_API.SQL = "Osnovno_Get_ARTIKLI_BAR_KODOVI_LISTA"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = DB_timeout
            If (in_ID <> -1) Then
                DB_API.AddParameter("@ar_id_pk", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_ID))
            End If
            ' A Nothing barcode also counts as empty here and skips the filter.
            If (inbarkod <> "") Then
                DB_API.AddParameter("@arbk_ar_barcode", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inbarkod))
            End If
            DB_API.FillDataSet(results, "list")
            DB_API.Dispose()
            Return results.Tables(0)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Adds one barcode to the article in_ID and returns the procedure's scalar result converted to
    ''' Integer.
    ''' </summary>
    Public Function DBase_Insert_ARTIKLI_BAR_KOD(ByVal in_ID As Integer, ByVal barkod As String) As Integer
        Try
            Dim DB_API As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DB_API.Command = Nothing
            DB_API.SQL = "Osnovno_Insert_ARTIKLI_BARKOD"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = DB_timeout
            DB_API.AddParameter("@arbk_ar_id_fk", SqlDbType.NVarChar, 15, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_ID))
            DB_API.AddParameter("@arbk_ar_barcode", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(barkod))
            ' ExecuteScalar is converted implicitly to Integer, so the procedure must return a
            ' value that converts to one.
            Dim result As Integer = DB_API.ExecuteScalar
            DB_API.Dispose()
            Return result
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Removes every barcode row whose foreign key is in_ID, using the _ALL procedure. The method
    ''' returns no count.
    ''' </summary>
    Public Sub DBase_Delete_ARTIKLI_BAR_KODOVI_LISTA(ByVal in_ID As Integer)
        Try
            Dim DB_API As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DB_API.Command = Nothing
            DB_API.SQL = "Osnovno_Delete_ARTIKLI_BAR_KODOVI_ALL"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = DB_timeout
            DB_API.AddParameter("@arbk_ar_id_fk", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_ID))
            DB_API.ExecuteStoredProcedure()
            DB_API.Dispose()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


End Class
