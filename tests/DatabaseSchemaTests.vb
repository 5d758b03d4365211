' Tests of the database scripts (src/db_scripts): a business-year database is made, updated and carried into the
' next year under the SQL Server stand-in (stubs/SqlServer), with the scripts read and split on GO the way
' mod_DATABASE_YEAR_CURRENT does, and the System_/Servis_ procedures called the way cls_db_DATABASE calls them.
Imports System.Data
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text

''' <summary>
''' The test runner builds a new instance for each test, so the constructor runs every time. The
''' shared lock and flag limit the start script to one successful run per process.
''' </summary>
Public Class DatabaseSchemaTests

    ''' <summary>
    ''' StartLock guards Started, so two test instances built in parallel cannot both run the start
    ''' script.
    ''' </summary>
    Private Shared ReadOnly StartLock As New Object
    Private Shared Started As Boolean

    ''' <summary>
    ''' Port, user and password come from environment variables, with fixed defaults used when a
    ''' variable is unset.
    ''' </summary>
    Private Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_PORT"), "1433")
    Private Shared ReadOnly User As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_USER"), "sa")
    Private Shared ReadOnly Password As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_PASSWORD"), "standin")
    ''' <summary>
    ''' ThisFile gives the path of this source file. Going up two directory levels reaches the
    ''' folder that holds tests, src and stubs.
    ''' </summary>
    Private Shared ReadOnly Root As String = Path.GetDirectoryName(Path.GetDirectoryName(ThisFile()))

    ''' <summary>
    ''' Started is set only after the script exits with 0. After a failed start, the next test tries
    ''' again and reports the collected output in its assertion message.
    ''' </summary>
    Public Sub New()
        SyncLock StartLock
            If Started Then Return
            ' The script path is wrapped in quotes so that spaces in Root survive being passed to
            ' bash.
            Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(Root, "stubs", "SqlServer", "start") & """") With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            Using p = Process.Start(psi)
                Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
                p.WaitForExit()
                Assert.True(p.ExitCode = 0, "stubs/SqlServer/start failed: " & output)
            End Using
            Started = True
        End SyncLock
    End Sub

    ''' <summary>
    ''' CallerFilePath is filled in at compile time with the calling source file, so a call without
    ''' an argument returns this file's path.
    ''' </summary>
    Private Shared Function ThisFile(<CallerFilePath> Optional file As String = "") As String
        Return file
    End Function

    Private Shared Function Api(database As String, sql As String) As cls_db_DATABASE_API
        Dim a As New cls_db_DATABASE_API(New cls_settings_dbase("127.0.0.1," & Port, database, User, Password, 0).v_CONNECTION_STRING)
        a.SQL = sql
        Return a
    End Function

    ''' <summary>As cls_db_DATABASE.DBase_EXECUTE_SQL_SCRIPT.</summary>
    Private Shared Sub ExecuteScript(database As String, script As String)
        Dim a = Api(database, script)
        ' The text goes in as a script command rather than a procedure name, as cls_db_DATABASE
        ' does for its scripts.
        a.InitializeCommand_SQLscript()
        a.ExecuteStoredProcedure()
        a.Dispose()
    End Sub

    Private Shared Function Fill(a As cls_db_DATABASE_API) As DataSet
        Dim ds As New DataSet
        ' Each helper disposes its API object after one use, so every call works on a fresh
        ' object.
        a.FillDataSet(ds, "result")
        a.Dispose()
        Return ds
    End Function

    Private Shared Function Proc(database As String, name As String, ParamArray params() As Object) As cls_db_DATABASE_API
        Dim a = Api(database, name)
        a.InitializeCommand()
        ' The parameters come in triples of name, SqlDbType and value, with the size fixed at 50.
        ' A count that is not a multiple of 3 fails with an index error.
        For i = 0 To params.Length - 1 Step 3
            a.AddParameter(CStr(params(i)), CType(params(i + 1), SqlDbType), 50, params(i + 2))
        Next
        Return a
    End Function

    Private Shared Function Script(name As String) As String
        ' The scripts are read with code page 1250, so their Croatian letters decode as written.
        Return File.ReadAllText(Path.Combine(Root, "src", "db_scripts", name), Encoding.GetEncoding(1250))
    End Function

    ''' <summary>As mod_database_KREIRANJE_POCETNE_BAZE_PODATAKA / _UPDATE_BAZE_PODATAKA split a script.</summary>
    Private Shared Function Batches(text As String) As List(Of String)
        ' Each CRLF followed by GO becomes "#", the text is split on "#", and blank pieces are
        ' dropped. For example "A" CRLF "GO" CRLF "B" gives ["A", "B"]. A GO after a bare LF does
        ' not split, and any "#" already in the script also splits it.
        Return text.Replace(vbCrLf & "GO", "#").Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries).
            Select(Function(b) b.Trim).Where(Function(b) b <> "").ToList()
    End Function

    ''' <summary>mod_database_KREIRANJE_POCETNE_BAZE_PODATAKA: CREATE DATABASE, tables + types + procedures, system data.</summary>
    Private Shared Function NewDatabase(suffix As String) As String
        ' The process id and the suffix keep names apart between runs and between tests. Any
        ' leftover database from an earlier run is dropped first.
        Dim name = "DbSchemaTest_" & Process.GetCurrentProcess().Id & suffix
        ExecuteScript("master", "DROP DATABASE IF EXISTS " & name)
        ExecuteScript("master", "CREATE DATABASE [" & name & "]")
        ' The three scripts are joined with GO lines, so a single split yields every table, type
        ' and procedure batch in that order.
        Dim list = Batches(Script("SQLQuery_CREATE_TABLES.sql") & vbCrLf & "GO" & vbCrLf & Script("SQLQuery_CREATE_DATA_TYPES.sql") & vbCrLf & "GO" & vbCrLf &
                           Script("SQLQuery_CREATE_STORED_PROCEDURES.sql") & vbCrLf & "GO" & vbCrLf)
        ' FILL_SYS_DATA has its GO lines turned into line breaks, so it runs as one batch after
        ' all objects exist.
        list.Add(Script("SQLQuery_FILL_SYS_DATA.sql").Replace(vbCrLf & "GO", vbCrLf))
        list.ForEach(Sub(b) ExecuteScript(name, b))
        Return name
    End Function

    ''' <summary>mod_database_UPDATE_BAZE_PODATAKA's queue.</summary>
    Private Shared Sub UpdateDatabase(name As String)
        ' The update batches run before the drops and again after them. Procedures are dropped
        ' before data types because SQL Server refuses to drop a type that a procedure still uses.
        ' Types, then procedures, are created last.
        Dim update = Batches(Script("SQLQuery_UPDATE_TO_CURRENT.sql"))
        Dim list As New List(Of String)(update)
        list.Add(Script("SQLQuery_DROP_ALL_PROCEDURES.sql").Replace(vbCrLf & "GO", vbCrLf))
        list.Add(Script("SQLQuery_DROP_ALL_DATA_TYPES.sql").Replace(vbCrLf & "GO", vbCrLf))
        list.AddRange(update)
        list.AddRange(Batches(Script("SQLQuery_CREATE_DATA_TYPES.sql")))
        list.AddRange(Batches(Script("SQLQuery_CREATE_STORED_PROCEDURES.sql")))
        list.ForEach(Sub(b) ExecuteScript(name, b))
    End Sub

    ''' <summary>
    ''' IF EXISTS makes dropping a database that was never created harmless.
    ''' </summary>
    Private Shared Sub Drop(ParamArray names() As String)
        For Each n In names
            ExecuteScript("master", "DROP DATABASE IF EXISTS " & n)
        Next
    End Sub

    Private Shared Function Version(database As String) As String
        ' The three parts of the first row are joined with dots, for example 5, 3 and 1 give
        ' "5.3.1".
        Dim row = Fill(Proc(database, "System_Get_SYS_VERSION")).Tables(0).Rows(0)
        Return row("syvs_nr_1") & "." & row("syvs_nr_2") & "." & row("syvs_nr_3")
    End Function

    <Fact>
    Public Sub New_database_passes_the_cashier_start_checks()
        Dim db = NewDatabase("_new")
        Try
            ' the program's version (mod_UPDATE.varConfig_Version_PROGRAM)
            Assert.Equal("5.3.1", Version(db))
            ' Proc also takes plain SQL text; the trigger names are gathered from the first table
            ' of the result.
            Dim triggers = Fill(Proc(db, "select * from sys.triggers")).Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("name"))).ToList()
            For Each t In {"sys_owner_bckp", "sys_certificates_s", "sys_certificates_z", "sys_assembly_files_s", "sys_assembly_files_z"}
                Assert.Contains(t, triggers)
            Next
            ' the login compares the typed code with adm_password as text (modDjelatnik_Get_ADMINISTRATOR_Row)
            Dim admins = Fill(Proc(db, "Servis_Get_ADMINISTRATORS")).Tables(0)
            ' The first administrator's password must come back as the text "1234".
            Assert.Equal("1234", CStr(admins.Rows(0)("adm_password")))
            Dim test = Proc(db, "System_TEST_DATABASE")
            ' The output parameter starts as DBNull, and the test only requires the procedure to
            ' set it to some value.
            test.AddParameter_Output("@RetIznos", SqlDbType.Int, 12, DBNull.Value)
            test.ExecuteStoredProcedure()
            Assert.NotEqual(DBNull.Value, test.Command.Parameters("@RetIznos").Value)
        Finally
            Drop(db)
        End Try
    End Sub

    <Fact>
    Public Sub Update_path_run_twice_keeps_data_and_brings_back_what_an_older_database_lacks()
        Dim db = NewDatabase("_upd")
        Try
            ' This makes the database look older: it adds a row, drops a column and a trigger, and
            ' lowers the version. Running the update twice then shows the update can be repeated.
            ExecuteScript(db, "INSERT INTO ARTIKLI (ar_sifra, ar_naziv) VALUES ('7', 'Čaj'); ALTER TABLE ARTIKLI DROP COLUMN ar_kpd_sifra; " &
                              "DROP TRIGGER sys_owner_bckp; UPDATE SYS_VERSION SET syvs_nr_2 = 2")
            UpdateDatabase(db)
            UpdateDatabase(db)
            Assert.Equal("5.3.1", Version(db))
            ' Selecting ar_kpd_sifra fails unless the update brought the dropped column back.
            Dim art = Fill(Proc(db, "SELECT ar_naziv, ar_kpd_sifra FROM ARTIKLI")).Tables(0)
            Assert.Equal("Čaj", CStr(art.Rows(0)("ar_naziv")))
            Assert.Contains("sys_owner_bckp", Fill(Proc(db, "select * from sys.triggers")).Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("name"))))
            Assert.Equal(3, Fill(Proc(db, "System_Get_PRINTERI")).Tables(0).Rows.Count)
        Finally
            Drop(db)
        End Try
    End Sub

    <Fact>
    Public Sub New_business_year_carries_master_data_over_with_the_same_keys()
        Dim src = NewDatabase("_y1")
        ' The destination name follows NewDatabase's pattern but is created by hand below, as the
        ' year opening does.
        Dim dest = "DbSchemaTest_" & Process.GetCurrentProcess().Id & "_y2"
        Try
            ExecuteScript(src, "INSERT INTO ARTIKLI (ar_sifra, ar_naziv) VALUES ('1', 'Kava'), ('2', 'Sok'); DELETE FROM ARTIKLI WHERE ar_sifra = '1'")
            ' A second administrator is added first, so administrator 1 can be deleted; only
            ' "Vlasnik" should then reach the new year.
            Proc(src, "Servis_Insert_ADMINISTRATOR", "@adm_name", SqlDbType.NVarChar, "Vlasnik", "@adm_password", SqlDbType.Int, 777, "@adm_rf_id", SqlDbType.NVarChar, DBNull.Value).ExecuteScalar()
            Proc(src, "Servis_Delete_ADMINISTRATOR", "@adm_id_pk", SqlDbType.Int, 1).ExecuteStoredProcedure()
            ' mod_database_OTVARANJE_POSLOVNE_GODINE: the new database as a first one, then the copy script on the old one
            Drop(dest)
            ExecuteScript("master", "CREATE DATABASE [" & dest & "]")
            Dim list = Batches(Script("SQLQuery_CREATE_TABLES.sql") & vbCrLf & "GO" & vbCrLf & Script("SQLQuery_CREATE_DATA_TYPES.sql") & vbCrLf & "GO" & vbCrLf &
                               Script("SQLQuery_CREATE_STORED_PROCEDURES.sql") & vbCrLf & "GO" & vbCrLf)
            list.Add(Script("SQLQuery_FILL_SYS_DATA.sql").Replace(vbCrLf & "GO", vbCrLf))
            list.ForEach(Sub(b) ExecuteScript(dest, b))
            ' The copy script names both databases through placeholders, which are replaced by the
            ' real names. It runs on the source database as one batch, with its GO lines removed.
            ExecuteScript(src, Script("SQLQuery_OTVARANJE_GODINE_COPY.sql").Replace("BluePOSM_DB_SRC", src).Replace("BluePOSM_DB_DEST", dest).Replace(vbCrLf & "GO", ""))

            Dim art = Fill(Proc(dest, "SELECT ar_id_pk, ar_naziv FROM ARTIKLI")).Tables(0)
            Assert.Equal(1, art.Rows.Count)
            Assert.Equal(2, CInt(art.Rows(0)("ar_id_pk")))
            Dim admins = Fill(Proc(dest, "Servis_Get_ADMINISTRATORS")).Tables(0)
            Assert.Equal({"Vlasnik"}, admins.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("adm_name"))).ToArray())
            Assert.Equal("5.3.1", Version(dest))
        Finally
            Drop(src, dest)
        End Try
    End Sub

    <Fact>
    Public Sub Issued_receipt_and_the_last_administrator_cannot_be_removed()
        Dim db = NewDatabase("_trg")
        Try
            ' A header with key 1 and one line are inserted so the triggers have an issued receipt
            ' to guard.
            ExecuteScript(db, "INSERT INTO RACUN_ZAGLAVLJE (rz_broj, rz_iznos) VALUES (1, 10); INSERT INTO RACUN_STAVKE (rs_racun_id_fk, rs_iznos) VALUES (1, 10)")
            ' fiscal data and the fields Management_Update_RACUN_* change stay writable
            ExecuteScript(db, "UPDATE RACUN_ZAGLAVLJE SET rz_fis_jir = 'jir', rz_napomena = 'n' WHERE rz_id_pk = 1")
            ' Changing the amount must fail with an error that names sys_certificates_z; deleting
            ' lines must fail with one that names sys_assembly_files_s.
            Assert.Contains("sys_certificates_z", Assert.ThrowsAny(Of Exception)(Sub() ExecuteScript(db, "UPDATE RACUN_ZAGLAVLJE SET rz_iznos = 1")).Message)
            Assert.Contains("sys_assembly_files_s", Assert.ThrowsAny(Of Exception)(Sub() ExecuteScript(db, "DELETE FROM RACUN_STAVKE")).Message)
            ' Here administrator 1 is the only one, so deleting it must fail with an error that
            ' names sys_owner_bckp.
            Dim ex = Assert.ThrowsAny(Of Exception)(Sub() Proc(db, "Servis_Delete_ADMINISTRATOR", "@adm_id_pk", SqlDbType.Int, 1).ExecuteStoredProcedure())
            Assert.Contains("sys_owner_bckp", ex.Message)
        Finally
            Drop(db)
        End Try
    End Sub

    <Fact>
    Public Sub Daily_float_is_one_row_per_working_day()
        Dim db = NewDatabase("_polog")
        Try
            ' frm_MAIN inserts the automatic float at every start and every hour
            Dim id1 = Proc(db, "Servis_Insert_DNEVNI_POLOG", "@dp_vrijeme", SqlDbType.DateTime, New Date(2024, 3, 5), "@dp_iznos", SqlDbType.Decimal, 100.0).ExecuteScalar()
            Dim id2 = Proc(db, "Servis_Insert_DNEVNI_POLOG", "@dp_vrijeme", SqlDbType.DateTime, New Date(2024, 3, 5), "@dp_iznos", SqlDbType.Decimal, 50.0).ExecuteScalar()
            Assert.True(id1 > 0)
            Assert.Equal(id1, id2)
            ' An update at 18:00 on the same day returns the same id and replaces the amount with
            ' 80; the next day has no row.
            Assert.Equal(id1, Proc(db, "Servis_Update_DNEVNI_POLOG", "@dp_vrijeme", SqlDbType.DateTime, New Date(2024, 3, 5, 18, 0, 0), "@dp_iznos", SqlDbType.Decimal, 80.0).ExecuteScalar())
            Dim day = Fill(Proc(db, "Servis_Get_DNEVNI_POLOG_BY_NADNEVAK", "@dp_vrijeme", SqlDbType.DateTime, New Date(2024, 3, 5))).Tables(0)
            Assert.Equal(80D, CDec(day.Rows(0)("dp_iznos")))
            Assert.Equal(0, Fill(Proc(db, "Servis_Get_DNEVNI_POLOG_BY_NADNEVAK", "@dp_vrijeme", SqlDbType.DateTime, New Date(2024, 3, 6))).Tables(0).Rows.Count)
        Finally
            Drop(db)
        End Try
    End Sub

End Class
