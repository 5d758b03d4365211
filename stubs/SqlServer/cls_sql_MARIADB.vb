' Stand-in for Microsoft SQL Server (TDS listener handing on to MariaDB): the MariaDB side of one client
' connection. SQL batches go to MariaDB as they are, except the few T-SQL-only statements the program sends
' (sys.databases, sys.triggers, CREATE DATABASE [x], ALTER DATABASE .. SET RECOVERY, DBCC SHRINKFILE, BACKUP
' DATABASE, USE), which are answered from MariaDB's catalog and tools. Stored procedure calls become CALL with the
' arguments matched by name; parameterized text (sp_executesql) runs like a batch with its values as MariaDB
' command parameters (conventions: README.md).
Imports System.IO
Imports System.Text.RegularExpressions
Imports MySqlConnector

Public Class cls_sql_MARIADB
    Implements IDisposable

    Private Const NAME_RX As String = "(\[(?:[^\]]|\]\])+\]|[A-Za-z_][\w@$]*)"
    Private Shared ReadOnly RX_USE As New Regex("^USE\s+" & NAME_RX & "$", RegexOptions.IgnoreCase)
    Private Shared ReadOnly RX_DATABASES As New Regex("^SELECT\s+\*\s+FROM\s+(master\.)?sys\.databases$", RegexOptions.IgnoreCase)
    Private Shared ReadOnly RX_TRIGGERS As New Regex("^SELECT\s+\*\s+FROM\s+sys\.triggers$", RegexOptions.IgnoreCase)
    Private Shared ReadOnly RX_CREATE_DB As New Regex("^CREATE\s+DATABASE\s+" & NAME_RX & "$", RegexOptions.IgnoreCase)
    Private Shared ReadOnly RX_RECOVERY As New Regex("^ALTER\s+DATABASE\s+" & NAME_RX & "\s+SET\s+RECOVERY\s+(SIMPLE|FULL|BULK_LOGGED)$", RegexOptions.IgnoreCase)
    Private Shared ReadOnly RX_SHRINKFILE As New Regex("^DBCC\s+SHRINKFILE\s*\(\s*N?'((?:[^']|'')*)'\s*(,\s*\d+\s*)?\)$", RegexOptions.IgnoreCase)
    ' database: name or @variable; disk: literal or @variable (the variables of a parameterized batch)
    Private Shared ReadOnly RX_BACKUP As New Regex("^BACKUP\s+DATABASE\s+(?:" & NAME_RX & "|(@\w+))\s+TO\s+DISK\s*=\s*(?:N?'((?:[^']|'')*)'|(@\w+))(\s+WITH\s+.*)?$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
    Private Shared ReadOnly RX_TVP_DECL As New Regex("@(\w+)\s+(\w+)")

    Private ReadOnly m_out As cls_tds_WRITER
    Private ReadOnly m_conn As MySqlConnection
    Private ReadOnly m_loginDatabase As String

    ''' <summary>Opens MariaDB in the login's database; a database that does not exist fails the login (4060).</summary>
    Public Sub New(out As cls_tds_WRITER, database As String)
        m_out = out
        m_loginDatabase = database
        Dim cs As New MySqlConnectionStringBuilder With {
            .Server = Settings.MariaDbHost, .Port = CUInt(Settings.MariaDbPort),
            .UserID = Settings.Login, .Password = Settings.Password,
            .AllowUserVariables = True, .GuidFormat = MySqlGuidFormat.None, .ConvertZeroDateTime = True,
            .Pooling = False, .DefaultCommandTimeout = 0, .CharacterSet = "utf8mb4", .SslMode = MySqlSslMode.None}
        m_conn = New MySqlConnection(cs.ConnectionString)
        m_conn.Open()
        SameCollation()
        Try
            m_conn.ChangeDatabase(database)
        Catch ex As MySqlException
            m_conn.Dispose()
            Throw New cls_tds_ERROR(4060, "Cannot open database """ & database & """ requested by the login. The login failed.", 11)
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_conn.Dispose()
    End Sub

    ''' <summary>sp_reset_connection: a fresh session (no temporary tables or variables) in the login's database.</summary>
    Public Sub Reset()
        m_conn.ResetConnectionAsync().GetAwaiter().GetResult()
        SameCollation()
        m_conn.ChangeDatabase(m_loginDatabase)
    End Sub

    ''' <summary>Literals and parameters compare like the tables: the server's collation (case-insensitive,
    ''' accent-sensitive, as SQL Server's default).</summary>
    Private Sub SameCollation()
        Cmd("SET NAMES utf8mb4 COLLATE utf8mb4_uca1400_as_ci").ExecuteNonQuery()
    End Sub

    Private Shared Function Unquote(name As String) As String
        If name.StartsWith("[") Then Return name.Substring(1, name.Length - 2).Replace("]]", "]")
        Return name
    End Function

    Private Shared Function Q(name As String) As String
        Return "`" & name.Replace("`", "``") & "`"
    End Function

    Private Function Cmd(sql As String) As MySqlCommand
        Return New MySqlCommand(sql, m_conn) With {.CommandTimeout = 0}
    End Function

    '******************************************************************************
    ' SQL batch

    Public Sub Batch(sql As String)
        Try
            Dim rows = RunText(sql, Nothing, cls_tds_WRITER.TOKEN_DONE)
            m_out.Done(cls_tds_WRITER.TOKEN_DONE, If(rows >= 0, cls_tds_WRITER.DONE_COUNT, 0), 0, Math.Max(rows, 0))
        Catch ex As Exception
            SendError(ex, cls_tds_WRITER.TOKEN_DONE, "")
        End Try
        m_out.Flush(4)
    End Sub

    ''' <summary>sp_executesql: the text (first parameter) and its declarations (second), then the values by name.
    ''' The text runs like a batch; the values go to MariaDB as command parameters, never pasted into the text, and
    ''' in BACKUP DATABASE @db TO DISK = @path they are the name and the path.</summary>
    Public Sub ExecuteSql(params As List(Of cls_tds_PARAM))
        Try
            If params.Count = 0 OrElse TypeOf params(0).Value IsNot String Then
                Throw New cls_tds_ERROR(214, "Procedure expects parameter '@statement' of type 'ntext/nchar/nvarchar'.")
            End If
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            ' The declarations in params(1) are never read: each value goes to MariaDB under its
            ' name as given, where SQL Server converts every value to the type declared for it
            ' there.
            For i = 2 To params.Count - 1
                If params(i).IsOutput Then
                    Throw New cls_tds_ERROR(8162, "The SQL Server stand-in returns no output parameters of parameterized text (" & params(i).Name & ").")
                End If
                values(params(i).Name) = params(i).Value
            Next
            Dim rows = RunText(CStr(params(0).Value), values, cls_tds_WRITER.TOKEN_DONEINPROC)
            m_out.ReturnStatus(0)
            m_out.Done(cls_tds_WRITER.TOKEN_DONEPROC, If(rows >= 0, cls_tds_WRITER.DONE_COUNT, 0), 0, Math.Max(rows, 0))
        Catch ex As Exception
            SendError(ex, cls_tds_WRITER.TOKEN_DONEPROC, "")
        End Try
        m_out.Flush(4)
    End Sub

    ''' <summary>Runs one batch text (values: the parameters of sp_executesql, else Nothing); sends its result sets
    ''' and returns MariaDB's affected-rows count, or -1.</summary>
    Private Function RunText(sql As String, values As Dictionary(Of String, Object), doneToken As Byte) As Long
        Dim t = sql.Trim().TrimEnd(";"c).Trim()
        Dim m As Match
        Dim rows As Long = -1
        m = RX_USE.Match(t)
        If m.Success Then
            UseDatabase(Unquote(m.Groups(1).Value))
        ElseIf RX_DATABASES.IsMatch(t) Then
            ' Only name, database_id and collation_name come back. Here database_id is a row
            ' number in name order, so it shifts when databases are added, where SQL Server's
            ' sys.databases has many more columns and fixed ids.
            rows = Results(Cmd("SELECT SCHEMA_NAME AS name, ROW_NUMBER() OVER (ORDER BY SCHEMA_NAME) AS database_id, " &
                               "DEFAULT_COLLATION_NAME AS collation_name FROM information_schema.SCHEMATA ORDER BY SCHEMA_NAME"),
                           doneToken)
        ElseIf RX_TRIGGERS.IsMatch(t) Then
            ' parent_table holds the table's name, where SQL Server's sys.triggers has no
            ' parent_table column and gives parent_id, an object id.
            rows = Results(Cmd("SELECT TRIGGER_NAME AS name, EVENT_OBJECT_TABLE AS parent_table, CREATED AS create_date " &
                               "FROM information_schema.TRIGGERS WHERE TRIGGER_SCHEMA = DATABASE() ORDER BY TRIGGER_NAME"),
                           doneToken)
        ElseIf RX_CREATE_DB.IsMatch(t) Then
            m = RX_CREATE_DB.Match(t)
            Cmd("CREATE DATABASE " & Q(Unquote(m.Groups(1).Value))).ExecuteNonQuery()
        ElseIf RX_RECOVERY.IsMatch(t) Then
            ' MariaDB keeps no recovery model per database (its redo log is the server's): only the name is checked
            RequireDatabase(Unquote(RX_RECOVERY.Match(t).Groups(1).Value))
        ElseIf RX_SHRINKFILE.IsMatch(t) Then
            ' MariaDB has no log file per database: the database's own "<name>_log" and "<name>" files are known
            Dim file = RX_SHRINKFILE.Match(t).Groups(1).Value.Replace("''", "'")
            ' Nothing is shrunk: a matching name just succeeds with no result set, where SQL
            ' Server returns a row of file sizes.
            If Not (String.Equals(file, m_conn.Database & "_log", StringComparison.OrdinalIgnoreCase) OrElse
                    String.Equals(file, m_conn.Database, StringComparison.OrdinalIgnoreCase)) Then
                Throw New cls_tds_ERROR(8985, "Could not locate file '" & file & "' for database '" & m_conn.Database & "' in sys.database_files. The file either does not exist, or was dropped.")
            End If
        ElseIf RX_BACKUP.IsMatch(t) Then
            m = RX_BACKUP.Match(t)
            Dim database = If(m.Groups(1).Success, Unquote(m.Groups(1).Value), VariableValue(m.Groups(2).Value, values))
            Dim disk = If(m.Groups(3).Success, m.Groups(3).Value.Replace("''", "'"), VariableValue(m.Groups(4).Value, values))
            Backup(database, disk)
        Else
            Dim c = Cmd(sql)
            If values IsNot Nothing Then
                For Each v In values
                    c.Parameters.AddWithValue(v.Key, v.Value)
                Next
            End If
            rows = Results(c, doneToken)
        End If
        Return rows
    End Function

    ''' <summary>The text value of a variable of a parameterized batch (137 when the batch has no such parameter).</summary>
    Private Shared Function VariableValue(name As String, values As Dictionary(Of String, Object)) As String
        Dim v As Object = Nothing
        If values Is Nothing OrElse Not values.TryGetValue(name, v) Then
            Throw New cls_tds_ERROR(137, "Must declare the scalar variable """ & name & """.")
        End If
        Return Convert.ToString(v)
    End Function

    Private Sub UseDatabase(name As String)
        Dim old = m_conn.Database
        Try
            m_conn.ChangeDatabase(name)
        Catch ex As MySqlException
            Throw New cls_tds_ERROR(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        End Try
        m_out.EnvChange(1, name, old)
    End Sub

    Private Sub RequireDatabase(name As String)
        Dim c = Cmd("SELECT COUNT(*) FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = @n")
        c.Parameters.AddWithValue("@n", name)
        If Convert.ToInt64(c.ExecuteScalar()) = 0 Then
            Throw New cls_tds_ERROR(5011, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        End If
    End Sub

    ''' <summary>BACKUP DATABASE: a full dump (tables, data, routines, triggers) written by the dump tool to the path.</summary>
    Private Sub Backup(database As String, path As String)
        RequireDatabase(database)
        Dim file = path.Replace("\"c, "/"c)
        Dim folder = IO.Path.GetDirectoryName(IO.Path.GetFullPath(file))
        ' The path must be absolute and its folder must exist. A relative path, which SQL Server
        ' would place in its default backup folder, fails here with 3201.
        If Not IO.Path.IsPathRooted(file) OrElse Not Directory.Exists(folder) Then
            Throw New cls_tds_ERROR(3201, "Cannot open backup device '" & path & "'. Operating system error 3(The system cannot find the path specified.). BACKUP DATABASE is terminating abnormally.")
        End If
        ' The file is a SQL text dump written by the dump tool, not SQL Server's backup format, so
        ' SQL Server's RESTORE cannot read it.
        Dim psi As New ProcessStartInfo(Settings.DumpTool) With {.RedirectStandardError = True, .UseShellExecute = False}
        For Each a In {"--no-defaults", "--host=" & Settings.MariaDbHost, "--port=" & Settings.MariaDbPort, "--user=" & Settings.Login,
                       "--single-transaction", "--routines", "--triggers", "--events", "--result-file=" & file, database}
            psi.ArgumentList.Add(a)
        Next
        psi.Environment("MYSQL_PWD") = Settings.Password
        Using p = Process.Start(psi)
            Dim err = p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then
                Throw New cls_tds_ERROR(3013, "BACKUP DATABASE is terminating abnormally. " & err.Trim())
            End If
        End Using
        m_out.ErrorOrInfo(False, 3014, 0, "BACKUP DATABASE successfully processed (" & New FileInfo(file).Length & " bytes written to '" & path & "').")
    End Sub

    '******************************************************************************
    ' result sets

    ''' <summary>Runs the command and sends every result set (COLMETADATA, ROWs, DONE/DONEINPROC);
    ''' returns MariaDB's affected-rows count.</summary>
    Private Function Results(c As MySqlCommand, doneToken As Byte) As Long
        Using rd = c.ExecuteReader()
            Do
                If rd.FieldCount > 0 Then
                    Dim cols As New List(Of cls_tds_TYPE)
                    Dim schema = rd.GetColumnSchema()
                    For i = 0 To rd.FieldCount - 1
                        cols.Add(MapColumn(rd, i, schema(i)))
                    Next
                    m_out.ColMetadata(cols)
                    Dim n As Long = 0
                    Dim values(rd.FieldCount - 1) As Object
                    Do While rd.Read()
                        rd.GetValues(values)
                        m_out.Row(cols, values)
                        m_out.FlushFull(4)
                        n += 1
                    Loop
                    m_out.Done(doneToken, cls_tds_WRITER.DONE_MORE Or cls_tds_WRITER.DONE_COUNT, cls_tds_WRITER.CMD_SELECT, n)
                End If
            Loop While rd.NextResult()
            Return rd.RecordsAffected
        End Using
    End Function

    ''' <summary>MariaDB column -> the SQL Server type the program reads (README.md, "Result columns").</summary>
    Private Shared Function MapColumn(rd As MySqlDataReader, i As Integer, col As Data.Common.DbColumn) As cls_tds_TYPE
        Dim t As cls_tds_TYPE
        Dim ft = rd.GetFieldType(i)
        Dim size = If(col.ColumnSize, -1)
        If ft Is GetType(Boolean) OrElse (CType(col, MySqlDbColumn).ProviderType = MySqlDbType.Bit AndAlso size = 1) Then
            t = cls_tds_TYPE.Make(cls_tds_TYPE.BITN, 1)
        ElseIf ft Is GetType(SByte) OrElse ft Is GetType(Byte) OrElse ft Is GetType(Short) OrElse ft Is GetType(UShort) OrElse ft Is GetType(Integer) Then
            ' TINYINT and SMALLINT columns are reported as int (4 bytes), where SQL Server reports
            ' tinyint and smallint.
            t = cls_tds_TYPE.Make(cls_tds_TYPE.INTN, 4)
        ElseIf ft Is GetType(UInteger) OrElse ft Is GetType(Long) OrElse ft Is GetType(ULong) Then
            ' a table column declared BIGINT stays bigint; computed integers (COUNT(*), arithmetic) are SQL Server's int
            t = cls_tds_TYPE.Make(cls_tds_TYPE.INTN, If(String.IsNullOrEmpty(col.BaseTableName), 4, 8))
        ElseIf ft Is GetType(Decimal) Then
            Dim sc = Math.Min(If(col.NumericScale, 0), 38)
            t = cls_tds_TYPE.Make(cls_tds_TYPE.DECIMALN, 17, Math.Max(Math.Min(If(col.NumericPrecision, 38), 38), Math.Max(sc, 1)), sc)
        ElseIf ft Is GetType(Double) Then
            t = cls_tds_TYPE.Make(cls_tds_TYPE.FLTN, 8)
        ElseIf ft Is GetType(Single) Then
            t = cls_tds_TYPE.Make(cls_tds_TYPE.FLTN, 4)
        ElseIf ft Is GetType(DateTime) OrElse ft Is GetType(DateOnly) Then
            ' DATE values are sent as datetime, so the client gets a time of midnight, where SQL
            ' Server's date type carries no time.
            t = cls_tds_TYPE.Make(cls_tds_TYPE.DATETIMN, 8)
        ElseIf ft Is GetType(TimeSpan) Then
            t = cls_tds_TYPE.Make(cls_tds_TYPE.TIMEN, 0, 0, 7)
        ElseIf ft Is GetType(Byte()) Then
            t = cls_tds_TYPE.Make(cls_tds_TYPE.BIGVARBIN, If(size > 0 AndAlso size <= 8000, size, &HFFFF))
        Else
            t = cls_tds_TYPE.Make(cls_tds_TYPE.NVARCHAR, If(size > 0 AndAlso size <= 4000, size * 2, &HFFFF))
        End If
        t.Name = col.ColumnName
        Return t
    End Function

    Private Sub SendError(ex As Exception, doneToken As Byte, procName As String)
        Dim number = 50000, errClass As Byte = 16
        If TypeOf ex Is cls_tds_ERROR Then
            number = CType(ex, cls_tds_ERROR).Number : errClass = CType(ex, cls_tds_ERROR).ErrClass
        ElseIf TypeOf ex Is MySqlException Then
            ' MariaDB's own error numbers pass through unchanged, so the client sees MariaDB's
            ' number for a fault rather than SQL Server's (a duplicate key is 1062, not 2627).
            number = CType(ex, MySqlException).Number
        Else
            Console.Error.WriteLine(ex.ToString())
        End If
        m_out.ErrorOrInfo(True, number, errClass, ex.Message, procName)
        m_out.Done(doneToken, cls_tds_WRITER.DONE_ERROR, 0, 0)
    End Sub

    '******************************************************************************
    ' stored procedure call (RPC)

    Public Sub Rpc(procName As String, params As List(Of cls_tds_PARAM))
        Dim tempTables As New List(Of String)
        Try
            ' the procedure, its parameters in order, and its comment (table-valued parameters)
            Dim look = Cmd("SELECT r.ROUTINE_NAME, r.ROUTINE_COMMENT, p.PARAMETER_NAME, p.PARAMETER_MODE " &
                           "FROM information_schema.ROUTINES r LEFT JOIN information_schema.PARAMETERS p " &
                           "ON p.SPECIFIC_SCHEMA = r.ROUTINE_SCHEMA AND p.SPECIFIC_NAME = r.ROUTINE_NAME AND p.ROUTINE_TYPE = 'PROCEDURE' " &
                           "WHERE r.ROUTINE_SCHEMA = DATABASE() AND r.ROUTINE_TYPE = 'PROCEDURE' AND r.ROUTINE_NAME = @n " &
                           "ORDER BY p.ORDINAL_POSITION")
            look.Parameters.AddWithValue("@n", procName)
            Dim routine As String = Nothing, comment As String = ""
            Dim dbParams As New List(Of KeyValuePair(Of String, String))
            Using rd = look.ExecuteReader()
                Do While rd.Read()
                    routine = rd.GetString(0) : comment = If(rd.IsDBNull(1), "", rd.GetString(1))
                    If Not rd.IsDBNull(2) Then dbParams.Add(New KeyValuePair(Of String, String)(rd.GetString(2), rd.GetString(3)))
                Loop
            End Using
            If routine Is Nothing Then Throw New cls_tds_ERROR(2812, "Could not find stored procedure '" & procName & "'.")
            Dim tvps As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each tm As Match In RX_TVP_DECL.Matches(comment)
                tvps(tm.Groups(1).Value) = tm.Groups(2).Value
            Next

            ' the client's parameters: '@x' is MariaDB's p_x, or the temporary table x of a table-valued parameter
            Dim byName As New Dictionary(Of String, cls_tds_PARAM)(StringComparer.OrdinalIgnoreCase)
            For Each p In params
                Dim bare = p.Name.TrimStart("@"c)
                If p.Type.TdsType = cls_tds_TYPE.TVP Then
                    If Not tvps.ContainsKey(bare) Then
                        Throw New cls_tds_ERROR(8145, p.Name & " is not a table-valued parameter of procedure " & routine & " (its COMMENT must name it: '@" & bare & " <template table>').")
                    End If
                ElseIf Not dbParams.Exists(Function(kv) String.Equals(kv.Key, "p_" & bare, StringComparison.OrdinalIgnoreCase)) Then
                    Throw New cls_tds_ERROR(8145, p.Name & " is not a parameter for procedure " & routine & " (no MariaDB parameter p_" & bare & ").")
                End If
                byName(bare) = p
            Next

            ' table-valued parameters: a temporary table per parameter, shaped like its template, rows by position
            For Each tv In tvps
                Cmd("DROP TEMPORARY TABLE IF EXISTS " & Q(tv.Key)).ExecuteNonQuery()
                Cmd("CREATE TEMPORARY TABLE " & Q(tv.Key) & " LIKE " & Q(tv.Value)).ExecuteNonQuery()
                tempTables.Add(tv.Key)
                If byName.ContainsKey(tv.Key) Then FillTvp(tv.Key, tv.Value, byName(tv.Key))
            Next

            ' CALL with IN arguments as parameters and INOUT/OUT ones through user variables
            Dim callCmd = Cmd("")
            Dim pre As New Text.StringBuilder, args As New List(Of String), outVars As New List(Of String)
            Dim outParams As New List(Of cls_tds_PARAM)
            For i = 0 To dbParams.Count - 1
                Dim mode = dbParams(i).Value
                Dim p As cls_tds_PARAM = Nothing
                If dbParams(i).Key.StartsWith("p_", StringComparison.OrdinalIgnoreCase) Then byName.TryGetValue(dbParams(i).Key.Substring(2), p)
                Dim value As Object = If(p Is Nothing, DBNull.Value, p.Value)
                If mode = "IN" Then
                    If p IsNot Nothing AndAlso p.IsOutput Then
                        Throw New cls_tds_ERROR(8162, "The formal parameter """ & p.Name & """ was not declared as an OUTPUT parameter, but the actual parameter passed in requested output.")
                    End If
                    args.Add("@bpv" & i)
                    callCmd.Parameters.AddWithValue("@bpv" & i, value)
                Else
                    pre.Append("SET @bpo" & i & " = @bpv" & i & "; ")
                    callCmd.Parameters.AddWithValue("@bpv" & i, If(mode = "OUT", DBNull.Value, value))
                    args.Add("@bpo" & i)
                    If p IsNot Nothing AndAlso p.IsOutput Then outVars.Add("@bpo" & i) : outParams.Add(p)
                End If
            Next
            callCmd.CommandText = pre.ToString() & "CALL " & Q(routine) & "(" & String.Join(", ", args) & ")"
            Dim affected = Results(callCmd, cls_tds_WRITER.TOKEN_DONEINPROC)

            Dim outValues(outParams.Count - 1) As Object
            If outParams.Count > 0 Then
                Using rd = Cmd("SELECT " & String.Join(", ", outVars)).ExecuteReader()
                    rd.Read()
                    rd.GetValues(outValues)
                End Using
            End If
            ' The return status is always 0, whatever the procedure does, where SQL Server sends
            ' the value of the procedure's RETURN statement.
            m_out.ReturnStatus(0)
            For i = 0 To outParams.Count - 1
                m_out.ReturnValue(outParams(i).Ordinal, outParams(i).Name, outParams(i).Type, outValues(i))
            Next
            m_out.Done(cls_tds_WRITER.TOKEN_DONEPROC, If(affected >= 0, cls_tds_WRITER.DONE_COUNT, 0), 0, Math.Max(affected, 0))
        Catch ex As Exception
            SendError(ex, cls_tds_WRITER.TOKEN_DONEPROC, procName)
        Finally
            For Each tt In tempTables
                Try
                    Cmd("DROP TEMPORARY TABLE IF EXISTS " & Q(tt)).ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End Try
        m_out.Flush(4)
    End Sub

    Private Sub FillTvp(table As String, template As String, p As cls_tds_PARAM)
        Dim rows = CType(p.Value, List(Of Object()))
        If rows.Count = 0 Then Return
        Dim n = p.Type.Columns.Count
        Dim names As New List(Of String)
        For i = 0 To n - 1 : names.Add("@c" & i) : Next
        Dim ins = Cmd("INSERT INTO " & Q(table) & " VALUES (" & String.Join(", ", names) & ")")
        For i = 0 To n - 1 : ins.Parameters.Add(New MySqlParameter("@c" & i, Nothing)) : Next
        Try
            For Each row In rows
                For i = 0 To n - 1 : ins.Parameters(i).Value = row(i) : Next
                ins.ExecuteNonQuery()
            Next
        Catch ex As MySqlException
            Throw New cls_tds_ERROR(ex.Number, "Table-valued parameter " & p.Name & " (" & n & " columns, template " & template & "): " & ex.Message)
        End Try
    End Sub

End Class
