' Wraps calls to cls_db_DATABASE_API for database maintenance, system catalog checks, system
' lookup tables, the stored version number, and article lookup and insert. Each public method
' builds its own cls_db_DATABASE_API from the connection string in DB_settings and clears Command.
' It then sets SQL to a stored procedure name (paired with InitializeCommand) or to SQL text
' (paired with InitializeCommand_SQLscript), sets the timeout, adds parameters, runs the command
' and disposes the object. Most methods rethrow failures as a new Exception built from the caught
' message and the caught exception's InnerException; the trigger check and the test call return
' False instead.
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Text.Encoding

Partial Public Class cls_db_DATABASE
    Private DB_obj As cls_db_DATABASE_API
    ''' <summary>
    ''' Every method reads v_CONNECTION_STRING from this public object when it is called, so
    ''' assigning a different settings object sends later calls to another database.
    ''' </summary>
    Public DB_settings As cls_settings_dbase
    ''' <summary>
    ''' Applied as CommandTimeout to every command in this class except the reindex, which sets its
    ''' own much larger value; ADO.NET counts CommandTimeout in seconds.
    ''' </summary>
    Private DB_timeout As Integer = 30000

    ''' <summary>
    ''' Keeps the settings for later calls and builds one API object from their connection string;
    ''' the methods below create their own objects per call.
    ''' </summary>
    Public Sub New(In_DB_settings As cls_settings_dbase)
        DB_settings = In_DB_settings
        DB_obj = New cls_db_DATABASE_API(In_DB_settings.v_CONNECTION_STRING)
    End Sub


    ''' <summary>
    ''' Runs the stored procedure System_DATABASE_REINDEX with no parameters and waits far longer
    ''' than DB_timeout, since rebuilding every index can run a long time.
    ''' </summary>
    Public Sub DBase_DATABASE_REINDEX()
        Try

            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            ' Command is cleared so that the following InitializeCommand builds a fresh command
            ' for the SQL set next; every method repeats this order: clear, set SQL, initialize,
            ' then set the timeout.
            Local_DB_obj.Command = Nothing

            'REINDEX INDEXES FOR ALL TABLES ON DATABASE '
            Local_DB_obj.SQL = "System_DATABASE_REINDEX"
            Local_DB_obj.InitializeCommand()
            ' The timeout can only be set after InitializeCommand, because Command is Nothing
            ' until then.
            Local_DB_obj.Command.CommandTimeout = 500000
            Local_DB_obj.ExecuteStoredProcedure()
            Local_DB_obj.Dispose()


        Catch ex As Exception
            ' The new exception carries the caught message and the caught exception's
            ' InnerException, not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Runs caller-supplied SQL text as a command through ExecuteStoredProcedure; no result set is
    ''' read back.
    ''' </summary>
    Public Sub DBase_EXECUTE_SQL_SCRIPT(inScript As String)
        Try

            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            ' The inner Try/Finally disposes the API object even when the script fails; the outer
            ' Catch then rewraps the error for the caller.
            Try
                Local_DB_obj.Command = Nothing

                Local_DB_obj.SQL = inScript
                Local_DB_obj.InitializeCommand_SQLscript()
                Local_DB_obj.Command.CommandTimeout = DB_timeout
                Local_DB_obj.ExecuteStoredProcedure()
            Finally
                Local_DB_obj.Dispose()
            End Try


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Places in_table_name directly into the SELECT text, so it must be a name SQL Server can
    ''' resolve as a table or view; every row and column is returned.
    ''' </summary>
    Public Function DBase_Get_TABLE(in_table_name As String) As DataTable
        Try
            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Local_DataSet As New DataSet
            Local_DB_obj.Command = Nothing
            'SELECT * FROM [dbase]'
            Local_DB_obj.SQL = ("SELECT * FROM " & in_table_name)
            Local_DB_obj.InitializeCommand_SQLscript()
            Local_DB_obj.Command.CommandTimeout = DB_timeout
            Local_DB_obj.FillDataSet(Local_DataSet, "result")
            Local_DB_obj.Dispose()
            ' The filled table is named "result" by FillDataSet and is renamed here, so a call
            ' with "Items" returns a table whose TableName is "Items".
            Local_DataSet.Tables(0).TableName = in_table_name
            ' Copy gives the caller a table that is not owned by Local_DataSet, so it can be added
            ' to another DataSet; a DataTable can belong to only one DataSet.
            Return Local_DataSet.Tables(0).Copy
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Lists databases from sys.databases whose names start with DBNamePrefix and treats the rest
    ''' of the name as a year. Rows whose year cannot be stored are skipped, and the result is
    ''' sorted by year in ascending order.
    ''' </summary>
    Public Function DBase_Get_SYS_All_DataBases_List() As DataTable
        Try
            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Local_DataSet As New DataSet
            Local_DB_obj.Command = Nothing
            Local_DB_obj.SQL = ("SELECT * FROM sys.databases")
            Local_DB_obj.InitializeCommand_SQLscript()
            Local_DB_obj.Command.CommandTimeout = DB_timeout
            Local_DB_obj.FillDataSet(Local_DataSet, "dbase_list")

            Dim Local_DBASE_items As DataTable = Local_DataSet.Tables(0)
            Dim Local_DataTable As New DataTable
            Local_DataTable.Columns.Add("DbaseName", Type.GetType("System.String"))
            Local_DataTable.Columns.Add("DbaseYear", Type.GetType("System.Int32"))

            Dim ind_item As Integer
            ' Rows are read by index from the catalog table; an empty catalog result gives c = 0
            ' and the loop does not run, so an empty two-column table is returned.
            Dim c As Integer = Local_DBASE_items.Rows.Count
            Dim local_dbname As String = ""
            Dim local_year As String = ""
            For ind_item = 0 To c - 1
                ' A per-row Try lets one bad name be skipped without losing the rest of the list.
                Try
                    local_dbname = mod_convert_data_DB_To_APP_Get_TEXT(Local_DBASE_items.Rows(ind_item)("name"))
                    If local_dbname.StartsWith(DBNamePrefix) Then
                        ' Takes everything after the prefix: for a prefix P and the name P2023,
                        ' the suffix is "2023". Rows.Add converts it into the Int32 DbaseYear
                        ' column, and a suffix such as "2023_old" throws there and is skipped by
                        ' the empty Catch.
                        local_year = local_dbname.Substring(DBNamePrefix.Length, local_dbname.Length - DBNamePrefix.Length)
                        Local_DataTable.Rows.Add(local_dbname, local_year)
                    End If
                Catch ex As Exception
                End Try
            Next

            Dim Local_DataView As DataView = Local_DataTable.DefaultView
            ' The sort is numeric because DbaseYear is Int32, so 2009 comes before 2010; ToTable
            ' returns a new table in that order.
            Local_DataView.Sort = "DbaseYear ASC"
            Local_DB_obj.Dispose()
            Return Local_DataView.ToTable
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Filters sys.databases the same way as DBase_Get_SYS_All_DataBases_List, but rows keep the
    ''' order sys.databases returned them in. There is no per-row Try, so one name with a
    ''' non-numeric suffix makes the whole call throw.
    ''' </summary>
    Public Function DBase_Get_SYS_DATABASE_LIST() As DataTable
        Try
            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Local_DataSet As New DataSet
            Local_DB_obj.Command = Nothing
            Local_DB_obj.SQL = ("SELECT * FROM sys.databases")
            Local_DB_obj.InitializeCommand_SQLscript()
            Local_DB_obj.Command.CommandTimeout = DB_timeout
            Local_DB_obj.FillDataSet(Local_DataSet, "dbase_list")

            Dim Local_DBASE_items As DataTable = Local_DataSet.Tables(0)
            Dim Local_DataTable As New DataTable
            Local_DataTable.Columns.Add("DbaseName", Type.GetType("System.String"))
            Local_DataTable.Columns.Add("DbaseYear", Type.GetType("System.Int32"))

            Dim ind_item As Integer
            Dim c As Integer = Local_DBASE_items.Rows.Count
            Dim local_dbname As String = ""
            Dim local_year As String = ""

            For ind_item = 0 To c - 1
                local_dbname = mod_convert_data_DB_To_APP_Get_TEXT(Local_DBASE_items.Rows(ind_item)("name"))

                If local_dbname.StartsWith(DBNamePrefix) Then
                    local_year = local_dbname.Substring(DBNamePrefix.Length, local_dbname.Length - DBNamePrefix.Length)
                    Local_DataTable.Rows.Add(local_dbname, local_year)
                End If
            Next

            Local_DB_obj.Dispose()
            Return Local_DataTable

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when all five triggers named below appear in sys.triggers of the connected
    ''' database; any failure, including a failed connection, yields False.
    ''' </summary>
    Public Function DBase_Get_SYS_TRIGGERS_ALL_EXISTS() As Boolean
        Try
            Try
                Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
                Dim Local_DataSet As New DataSet

                Dim Local_IF_sys_owner_bckp As Boolean = False
                Dim Local_IF_sys_certificates_s As Boolean = False
                Dim Local_IF_sys_certificates_z As Boolean = False
                Dim Local_IF_sys_assembly_files_s As Boolean = False
                Dim Local_IF_sys_assembly_files_z As Boolean = False

                Local_DB_obj.Command = Nothing
                Local_DB_obj.SQL = ("select * from sys.triggers")
                Local_DB_obj.InitializeCommand_SQLscript()
                Local_DB_obj.Command.CommandTimeout = DB_timeout
                Local_DB_obj.FillDataSet(Local_DataSet, "trigger_list")
                ' The trigger list is already in the DataSet, so the connection object is disposed
                ' before the name scans.
                Local_DB_obj.Dispose()

                Dim Local_result As Boolean

                'check for sys_owner_bckp 
                Dim local_trigger_item_name As String
                ' Each scan walks the trigger rows from the start and stops at the first exact
                ' name match; the five scans run independently over the same table.
                For Each local_data_row As DataRow In Local_DataSet.Tables(0).Rows
                    local_trigger_item_name = mod_convert_data_DB_To_APP_Get_TEXT(local_data_row("name"))
                    If local_trigger_item_name = "sys_owner_bckp" Then
                        Local_IF_sys_owner_bckp = True
                        Exit For
                    End If
                Next

                'check for sys_certificates_s'
                For Each local_data_row As DataRow In Local_DataSet.Tables(0).Rows
                    local_trigger_item_name = mod_convert_data_DB_To_APP_Get_TEXT(local_data_row("name"))
                    If local_trigger_item_name = "sys_certificates_s" Then
                        Local_IF_sys_certificates_s = True
                        Exit For
                    End If
                Next

                'check for sys_certificates_z'
                For Each local_data_row As DataRow In Local_DataSet.Tables(0).Rows
                    local_trigger_item_name = mod_convert_data_DB_To_APP_Get_TEXT(local_data_row("name"))
                    If local_trigger_item_name = "sys_certificates_z" Then
                        Local_IF_sys_certificates_z = True
                        Exit For
                    End If
                Next

                'check for sys_assembly_files_s'
                For Each local_data_row As DataRow In Local_DataSet.Tables(0).Rows
                    local_trigger_item_name = mod_convert_data_DB_To_APP_Get_TEXT(local_data_row("name"))
                    If local_trigger_item_name = "sys_assembly_files_s" Then
                        Local_IF_sys_assembly_files_s = True
                        Exit For
                    End If
                Next

                'check for sys_assembly_files_z'
                For Each local_data_row As DataRow In Local_DataSet.Tables(0).Rows
                    local_trigger_item_name = mod_convert_data_DB_To_APP_Get_TEXT(local_data_row("name"))
                    If local_trigger_item_name = "sys_assembly_files_z" Then
                        Local_IF_sys_assembly_files_z = True
                        Exit For
                    End If
                Next
                ' Or evaluates every operand, which is harmless here because all are plain Boolean
                ' locals; one missing trigger is enough to make the result False.
                If Local_IF_sys_owner_bckp = False Or Local_IF_sys_certificates_s = False Or Local_IF_sys_certificates_z = False Or _
                    Local_IF_sys_assembly_files_s = False Or Local_IF_sys_assembly_files_z = False Then
                    Local_result = False
                Else
                    Local_result = True
                End If
                Return Local_result

            Catch ex As Exception
                ' Rethrowing here is caught by the outer Catch, so this path also ends in False.
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        Catch ex As Exception
            ' Callers cannot tell a missing trigger from an unreachable database, because both
            ' return False.
            Return False
        End Try
    End Function

    Public Function DBase_Get_SYS_TEST_DATABASE() As Boolean
        Try
            Dim Local_DBase_check As Boolean = False
            Dim Local_return_value As Integer = -1
            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Local_DB_obj.Command = Nothing
            Local_DB_obj.SQL = "System_TEST_DATABASE"
            Local_DB_obj.InitializeCommand()
            Local_DB_obj.Command.CommandTimeout = DB_timeout
            ' The output parameter starts as DBNull, so a procedure that never assigns it leaves
            ' the check False.
            Local_DB_obj.AddParameter_Output("@RetIznos", SqlDbType.Int, 12, DBNull.Value)
            Local_DB_obj.ExecuteStoredProcedure()
            If Not Local_DB_obj.Command.Parameters("@RetIznos").Value Is DBNull.Value Then
                ' The value goes through CDbl and then CInt, so a numeric value such as 2.5 rounds
                ' to 2; a value that cannot convert throws, and the method then returns False.
                Local_return_value = CInt(CDbl(Local_DB_obj.Command.Parameters("@RetIznos").Value))
                Local_DBase_check = True
            Else
                Local_DBase_check = False
            End If

            Local_DB_obj.Dispose()
            Return Local_DBase_check
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Loads the printer rows from System_Get_PRINTERI and adds a sypr_description text to each row
    ''' built from its non-empty control strings. The rows are returned in a cls_osn__LIST whose
    ''' table and default view are set.
    ''' </summary>
    Public Function DBase_Get_SYS_PRINTERI() As cls_osn__LIST
        Try
            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Local_DataSet As New DataSet
            Local_DB_obj.Command = Nothing
            Local_DB_obj.SQL = "System_Get_PRINTERI"
            Local_DB_obj.InitializeCommand()
            Local_DB_obj.Command.CommandTimeout = DB_timeout
            Local_DB_obj.FillDataSet(Local_DataSet, "sys_printeri")

            Dim Local_Object_items As New cls_osn__LIST
            Local_Object_items.Lista_DTable = Local_DataSet.Tables(0)

            ' The column is added after the fill, so every row starts with a null description
            ' until the loop below assigns it.
            Local_Object_items.Lista_DTable.Columns.Add("sypr_description", Type.GetType("System.String"))

            Dim ind_item As Integer
            Dim Local_item_naziv As String
            Dim Local_item_num As Integer
            Dim Local_item_B1 As Integer
            Dim Local_item_B2 As Integer

            Dim Local_cntr_text_normal As String
            Dim Local_cntr_text_bold_1 As String
            Dim Local_cntr_text_bold_2 As String
            Dim Local_cntr_cashdrawer As String
            Dim Local_cntr_cutter As String
            Dim Local_description As String

            Dim c As Integer = Local_Object_items.Lista_DTable.Rows.Count
            For ind_item = 0 To c - 1
                Local_item_naziv = mod_convert_data_DB_To_APP_Get_TEXT(Local_Object_items.Lista_DTable.Rows(ind_item)("sypr_name"))
                Local_item_num = mod_convert_data_DB_To_APP_Get_INTEGER(Local_Object_items.Lista_DTable.Rows(ind_item)("sypr_N"))
                Local_item_B1 = mod_convert_data_DB_To_APP_Get_INTEGER(Local_Object_items.Lista_DTable.Rows(ind_item)("sypr_B1"))
                Local_item_B2 = mod_convert_data_DB_To_APP_Get_INTEGER(Local_Object_items.Lista_DTable.Rows(ind_item)("sypr_B2"))

                Local_cntr_text_normal = mod_convert_data_DB_To_APP_Get_TEXT(Local_Object_items.Lista_DTable.Rows(ind_item)("sypr_cntr_text_normal"))
                Local_cntr_text_bold_1 = mod_convert_data_DB_To_APP_Get_TEXT(Local_Object_items.Lista_DTable.Rows(ind_item)("sypr_cntr_text_bold_1"))
                Local_cntr_text_bold_2 = mod_convert_data_DB_To_APP_Get_TEXT(Local_Object_items.Lista_DTable.Rows(ind_item)("sypr_cntr_text_bold_2"))
                Local_cntr_cashdrawer = mod_convert_data_DB_To_APP_Get_TEXT(Local_Object_items.Lista_DTable.Rows(ind_item)("sypr_cntr_ladica"))
                Local_cntr_cutter = mod_convert_data_DB_To_APP_Get_TEXT(Local_Object_items.Lista_DTable.Rows(ind_item)("sypr_cntr_rezac"))

                ' Reset per row so that one printer's description does not carry over into the
                ' next.
                Local_description = ""
                ' Each non-empty control string adds one labelled line. A row with a normal text
                ' of X and a cutter of Y gets "TEXT NORMAL: X", a new line, "CUTTER: Y" and a
                ' trailing new line; the empty fields in between add nothing.
                If Not Local_cntr_text_normal = "" Then
                    Local_description = Local_description & "TEXT NORMAL: " & Local_cntr_text_normal & vbNewLine
                End If

                If Not Local_cntr_text_bold_1 = "" Then
                    Local_description = Local_description & "TEXT BOLD 1: " & Local_cntr_text_bold_1 & vbNewLine
                End If

                If Not Local_cntr_text_bold_2 = "" Then
                    Local_description = Local_description & "TEXT BOLD 2: " & Local_cntr_text_bold_2 & vbNewLine
                End If

                If Not Local_cntr_cashdrawer = "" Then
                    Local_description = Local_description & "CASH DRAWER: " & Local_cntr_cashdrawer & vbNewLine
                End If

                If Not Local_cntr_cutter = "" Then
                    Local_description = Local_description & "CUTTER: " & Local_cntr_cutter & vbNewLine
                End If

                ' Every row gets a value, and it is an empty string when all five control strings
                ' are empty.
                Local_Object_items.Lista_DTable.Rows(ind_item)("sypr_description") = Local_description
            Next

            ' DefaultView is backed by the same table, so the view already shows the new
            ' descriptions.
            Local_Object_items.Lista_DView = Local_Object_items.Lista_DTable.DefaultView
            Local_DB_obj.Dispose()
            Return Local_Object_items
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the article category rows from System_Get_ARTIKAL_KATEGORIJA as filled, still
    ''' belonging to Local_DataSet.
    ''' </summary>
    Public Function DBase_Get_SYS_ARTIKAL_KATEGORIJA() As DataTable
        Try
            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Local_DataSet As New DataSet
            Local_DB_obj.Command = Nothing
            Local_DB_obj.SQL = "System_Get_ARTIKAL_KATEGORIJA"
            Local_DB_obj.InitializeCommand()
            Local_DB_obj.Command.CommandTimeout = DB_timeout
            Local_DB_obj.FillDataSet(Local_DataSet, "sys_ar_kategorije")
            Local_DB_obj.Dispose()
            Return Local_DataSet.Tables(0)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the rows from System_Get_SYS_JMJ as filled, still belonging to Local_DataSet.
    ''' </summary>
    Public Function DBase_Get_SYS_JMJ() As DataTable
        Try
            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Local_DataSet As New DataSet
            Local_DB_obj.Command = Nothing
            Local_DB_obj.SQL = "System_Get_SYS_JMJ"
            Local_DB_obj.InitializeCommand()
            Local_DB_obj.Command.CommandTimeout = DB_timeout
            Local_DB_obj.FillDataSet(Local_DataSet, "sys_jmj")
            Local_DB_obj.Dispose()
            Return Local_DataSet.Tables(0)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Builds the version object from syvs_nr_1, syvs_nr_2 and syvs_nr_3 of the first returned row
    ''' only. An empty result makes Rows(0) throw, and that error is rethrown.
    ''' </summary>
    Public Function DBase_Get_SYS_VERSION() As cls_ser_VERSION_Info
        Try
            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Local_DataSet As New DataSet
            Local_DB_obj.Command = Nothing
            Local_DB_obj.SQL = "System_Get_SYS_VERSION"
            Local_DB_obj.InitializeCommand()
            Local_DB_obj.Command.CommandTimeout = DB_timeout
            Local_DB_obj.FillDataSet(Local_DataSet, "sys_version")
            Dim Local_obj As New cls_ser_VERSION_Info(mod_convert_data_DB_To_APP_Get_INTEGER(Local_DataSet.Tables(0).Rows(0)("syvs_nr_1")), _
                                         mod_convert_data_DB_To_APP_Get_INTEGER(Local_DataSet.Tables(0).Rows(0)("syvs_nr_2")), _
                                         mod_convert_data_DB_To_APP_Get_INTEGER(Local_DataSet.Tables(0).Rows(0)("syvs_nr_3")))
            Local_DB_obj.Dispose()
            Return Local_obj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends the three version numbers to System_Update_SYS_VERSION. The method returns 1 whenever
    ''' no exception occurs, whatever ExecuteStoredProcedure reports.
    ''' </summary>
    Public Function DBase_Update_SYS_VERSION(inObj As cls_ser_VERSION_Info) As Integer
        Try
            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Local_DB_obj.Command = Nothing
            Local_DB_obj.SQL = "System_Update_SYS_VERSION"
            Local_DB_obj.InitializeCommand()
            Local_DB_obj.Command.CommandTimeout = DB_timeout
            Local_DB_obj.AddParameter("@syvs_nr_1", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.version_number_1))
            Local_DB_obj.AddParameter("@syvs_nr_2", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.version_number_2))
            Local_DB_obj.AddParameter("@syvs_nr_3", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.version_number_3))

            Dim Local_Integer As Integer = Local_DB_obj.ExecuteStoredProcedure()
            Local_DB_obj.Dispose()
            Return 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Queries articles through Osnovno_Get_ARTIKLI, sending only the filters that are set. An
    ''' empty barcode or code and an id of -1 mean no filter, so the procedure receives only the
    ''' parameters it should apply.
    ''' </summary>
    Public Function DBase_Get_ARTIKLI_LISTA(in_Obj As cls_osn_ARTIKAL_List) As cls_osn_ARTIKAL_List
        Try
            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim Local_DataSet As New DataSet
            Local_DB_obj.Command = Nothing
            Local_DB_obj.SQL = "Osnovno_Get_ARTIKLI"
            Local_DB_obj.InitializeCommand()
            Local_DB_obj.Command.CommandTimeout = DB_timeout
            If Not in_Obj.Query_ar_barcode = "" Then
                Local_DB_obj.AddParameter("@ar_barcode", SqlDbType.NVarChar, 30, mod_convert_data_APP_To_DB_Get_TEXT(in_Obj.Query_ar_barcode))
            End If
            If Not in_Obj.Query_ar_sifra = "" Then
                Local_DB_obj.AddParameter("@ar_sifra", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(in_Obj.Query_ar_sifra))
            End If
            If Not in_Obj.Query_ar_id_pk = -1 Then
                Local_DB_obj.AddParameter("@ar_id_pk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(in_Obj.Query_ar_id_pk))
            End If
            If Not in_Obj.Query_ar_kat_id_fk = -1 Then
                Local_DB_obj.AddParameter("@ar_kat_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(in_Obj.Query_ar_kat_id_fk))
            End If
            If Not in_Obj.Query_ar_grupa_id_fk = -1 Then
                ' The group filter is sent under the name @ar_grupa_fk, which matches the insert
                ' procedure below, not under a name built from Query_ar_grupa_id_fk.
                Local_DB_obj.AddParameter("@ar_grupa_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(in_Obj.Query_ar_grupa_id_fk))
            End If
            ' Query_ar_is_active chooses between two flags: 1 sends @ar_is_active_DA as True and 2
            ' sends @ar_is_active_NE as True. Any other value, such as 0, sends neither.
            If in_Obj.Query_ar_is_active = 1 Then
                'true active'
                Local_DB_obj.AddParameter("@ar_is_active_DA", SqlDbType.Bit, 1, True)
            ElseIf in_Obj.Query_ar_is_active = 2 Then
                'false active'
                Local_DB_obj.AddParameter("@ar_is_active_NE", SqlDbType.Bit, 1, True)
            End If

            Local_DB_obj.FillDataSet(Local_DataSet, "artikli_list")
            ' A new list object receives the fresh rows, and the query, sort and filter settings
            ' are copied from in_Obj below. The caller can then apply its sorting and filtering to
            ' the new data without changing in_Obj.
            Dim Local_Object_items As New cls_osn_ARTIKAL_List
            Local_Object_items.Lista_DTable = Local_DataSet.Tables(0)
            Local_Object_items.Lista_DView = Local_Object_items.Lista_DTable.DefaultView

            Local_Object_items.Query_ar_id_pk = in_Obj.Query_ar_id_pk
            Local_Object_items.Query_ar_kat_id_fk = in_Obj.Query_ar_kat_id_fk
            Local_Object_items.Query_ar_grupa_id_fk = in_Obj.Query_ar_grupa_id_fk
            Local_Object_items.Query_ar_sifra = in_Obj.Query_ar_sifra
            Local_Object_items.Query_ar_barcode = in_Obj.Query_ar_barcode
            Local_Object_items.Query_ar_is_active = in_Obj.Query_ar_is_active

            Local_Object_items.SortBy_Index = in_Obj.SortBy_Index
            Local_Object_items.SortBy_Description = in_Obj.SortBy_Description

            Local_Object_items.Filter_Main_Index = in_Obj.Filter_Main_Index
            Local_Object_items.Filter_Main_Description = in_Obj.Filter_Main_Description

            Local_Object_items.Filter_Search_Text = in_Obj.Filter_Search_Text

            Local_DB_obj.Dispose()
            Return Local_Object_items
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Function

    ''' <summary>
    ''' Inserts an article through Osnovno_Insert_ARTIKLI and returns the same object it was given,
    ''' with id set from the procedure's scalar result.
    ''' </summary>
    Public Function DBase_Insert_ARTIKLI(inObj As cls_osn_ARTIKAL_Item) As cls_osn_ARTIKAL_Item
        Try
            Dim Local_DB_obj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Local_DB_obj.Command = Nothing
            Local_DB_obj.SQL = "Osnovno_Insert_ARTIKLI"
            Local_DB_obj.InitializeCommand()
            Local_DB_obj.Command.CommandTimeout = DB_timeout

            Local_DB_obj.AddParameter("@ar_sifra", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(inObj.sifra))
            Local_DB_obj.AddParameter("@ar_kpd_sifra", SqlDbType.NVarChar, 10, mod_convert_data_APP_To_DB_Get_TEXT(inObj.sifra_KPD))
            Local_DB_obj.AddParameter("@ar_barcode", SqlDbType.NVarChar, 30, mod_convert_data_APP_To_DB_Get_TEXT(inObj.barcode))
            Local_DB_obj.AddParameter("@ar_naziv", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(inObj.naziv))
            Local_DB_obj.AddParameter("@ar_jmj", SqlDbType.NVarChar, 5, mod_convert_data_APP_To_DB_Get_TEXT(inObj.jmj))
            Local_DB_obj.AddParameter("@ar_pdv_fk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.pdv_id))
            ' Parameter declared as Decimal; the sizes passed to AddParameter act only as limits
            ' for NVarChar values.
            Local_DB_obj.AddParameter("@ar_cijena_vpc", SqlDbType.Decimal, 12, inObj.cijena_vpc)
            Local_DB_obj.AddParameter("@ar_cijena_mpc_1", SqlDbType.Decimal, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.cijena_mpc_1))
            Local_DB_obj.AddParameter("@ar_cijena_mpc_2", SqlDbType.Decimal, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.cijena_mpc_2))
            Local_DB_obj.AddParameter("@ar_cijena_mpc_3", SqlDbType.Decimal, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.cijena_mpc_3))
            Local_DB_obj.AddParameter("@ar_min_kol", SqlDbType.Decimal, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.min_kol_skladiste))
            Local_DB_obj.AddParameter("@ar_grupa_fk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.grupa_id))
            Local_DB_obj.AddParameter("@ar_povratna_naknada", SqlDbType.Decimal, 10, inObj.povratna_naknada)
            Local_DB_obj.AddParameter("@ar_description", SqlDbType.NVarChar, 300, mod_convert_data_APP_To_DB_Get_TEXT(inObj.opis))
            Local_DB_obj.AddParameter("@ar_color_index", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.index_color))
            Local_DB_obj.AddParameter("@ar_size_index", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.index_size))
            ' The active flag is passed as the object's value with no conversion helper.
            Local_DB_obj.AddParameter("@ar_is_active", SqlDbType.Bit, 1, inObj.active)
            Local_DB_obj.AddParameter("@ar_kat_id_fk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Kategorija_ID))
            Local_DB_obj.AddParameter("@ar_kalo", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.kalo))

            ' ExecuteScalar returns the first column of the first row produced by the procedure,
            ' and that value becomes the new article's id on the caller's object.
            inObj.id = Local_DB_obj.ExecuteScalar()

            Local_DB_obj.Dispose()

            ' The caller's object is changed in place, so the same reference the caller passed in
            ' now holds the new id.
            Return inObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


End Class
