' Tests of the SQL Server stand-in (stubs/SqlServer): starts it, then talks to it through the program's own
' data-access wrapper (cls_db_DATABASE_API over System.Data.SqlClient) the way cls_db_DATABASE and
' mod_DATABASE_YEAR_CURRENT do.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.CompilerServices

Public Class SqlServerStandInTests

    Private Shared ReadOnly StartLock As New Object
    Private Shared Started As Boolean

    Private Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_PORT"), "1433")
    Private Shared ReadOnly User As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_USER"), "sa")
    Private Shared ReadOnly Password As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_PASSWORD"), "standin")

    Public Sub New()
        SyncLock StartLock
            If Started Then Return
            Dim start = Path.Combine(Path.GetDirectoryName(Path.GetDirectoryName(ThisFile())), "stubs", "SqlServer", "start")
            Dim psi As New ProcessStartInfo("bash", """" & start & """") With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            Using p = Process.Start(psi)
                Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
                p.WaitForExit()
                Assert.True(p.ExitCode = 0, "stubs/SqlServer/start failed: " & output)
            End Using
            Started = True
        End SyncLock
    End Sub

    Private Shared Function ThisFile(<CallerFilePath> Optional file As String = "") As String
        Return file
    End Function

    Private Shared Function Settings(database As String, Optional pwd As String = Nothing) As cls_settings_dbase
        Return New cls_settings_dbase("127.0.0.1," & Port, database, User, If(pwd, Password), 0)
    End Function

    ''' <summary>As cls_db_DATABASE.DBase_EXECUTE_SQL_SCRIPT.</summary>
    Private Shared Sub ExecuteScript(database As String, script As String)
        Dim api As New cls_db_DATABASE_API(Settings(database).v_CONNECTION_STRING)
        api.SQL = script
        api.InitializeCommand_SQLscript()
        api.ExecuteStoredProcedure()
        api.Dispose()
    End Sub

    ''' <summary>As cls_db_DATABASE.DBase_Get_SYS_All_DataBases_List (its query and fill).</summary>
    Private Shared Function Query(database As String, sql As String) As DataTable
        Dim api As New cls_db_DATABASE_API(Settings(database).v_CONNECTION_STRING)
        Dim ds As New DataSet
        api.SQL = sql
        api.InitializeCommand_SQLscript()
        api.FillDataSet(ds, "result")
        api.Dispose()
        Return ds.Tables(0)
    End Function

    Private Shared Function NewDatabase(suffix As String) As String
        Dim name = "SqlStandInTest_" & Process.GetCurrentProcess().Id & suffix
        ExecuteScript("master", "DROP DATABASE IF EXISTS " & name)
        ExecuteScript("master", "CREATE DATABASE [" & name & "]")
        Return name
    End Function

    <Fact>
    Public Sub Created_database_is_in_the_database_list_of_master()
        Dim name = NewDatabase("_list")
        Try
            Dim names = Query("master", "SELECT * FROM sys.databases").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("name"))).ToList()
            Assert.Contains(name, names)
            Assert.Contains("master", names)
        Finally
            ExecuteScript("master", "DROP DATABASE " & name)
        End Try
    End Sub

    <Fact>
    Public Sub Script_split_on_GO_then_procedure_with_output_and_table_parameter_returns_two_result_sets()
        Dim name = NewDatabase("_proc")
        Try
            Dim script = String.Join(vbCrLf, {
                "CREATE TABLE udt_NARUDZBENICA_STAVKE (ns_id_pk INT NULL, ns_nz_id_fk INT NULL, ns_artikal_id_fk INT NULL, ns_kolicina DECIMAL(18,3) NULL)",
                "GO",
                "CREATE TABLE NZ (nz_id_pk INT AUTO_INCREMENT PRIMARY KEY, nz_broj INT, nz_napomena VARCHAR(200));",
                "CREATE TABLE NS (ns_id_pk INT AUTO_INCREMENT PRIMARY KEY, ns_nz_id_fk INT, ns_artikal_id_fk INT, ns_kolicina DECIMAL(18,3))",
                "GO",
                "CREATE PROCEDURE Test_Insert_NARUDZBENICA(INOUT p_RetVal_ID INT, IN p_nz_broj INT, IN p_nz_napomena VARCHAR(200))",
                "COMMENT '@Stavke_DTable udt_NARUDZBENICA_STAVKE'",
                "BEGIN",
                "  SET p_nz_napomena = IFNULL(p_nz_napomena, 'bez napomene');",
                "  INSERT INTO NZ (nz_broj, nz_napomena) VALUES (p_nz_broj, p_nz_napomena);",
                "  SET p_RetVal_ID = LAST_INSERT_ID();",
                "  INSERT INTO NS (ns_nz_id_fk, ns_artikal_id_fk, ns_kolicina) SELECT p_RetVal_ID, ns_artikal_id_fk, ns_kolicina FROM Stavke_DTable;",
                "  SELECT nz_id_pk, nz_broj, nz_napomena FROM NZ WHERE nz_id_pk = p_RetVal_ID;",
                "  SELECT ns_artikal_id_fk, ns_kolicina FROM NS WHERE ns_nz_id_fk = p_RetVal_ID ORDER BY ns_artikal_id_fk;",
                "END",
                "GO", ""})
            ' as mod_database_KREIRANJE_POCETNE_BAZE_PODATAKA splits the script files
            For Each batch In script.Replace(vbCrLf & "GO", "#").Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                If batch.Trim <> "" Then ExecuteScript(name, batch.Trim)
            Next

            Dim rows As New DataTable
            rows.Columns.Add("ns_artikal_id_fk", GetType(Integer)) : rows.Columns.Add("ns_kolicina", GetType(Double))
            rows.Rows.Add(7, 2.5) : rows.Rows.Add(3, 1)
            Dim api As New cls_db_DATABASE_API(Settings(name).v_CONNECTION_STRING)
            api.SQL = "Test_Insert_NARUDZBENICA"
            api.InitializeCommand()
            api.AddParameter_Output("@RetVal_ID", SqlDbType.Int, 12, DBNull.Value)
            api.AddParameter("@nz_broj", SqlDbType.Int, 12, 15)
            api.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_DATATABLE_GET_TO_DB.mod_get_datatable_DB_NARUDZBENICA(rows.DefaultView))
            Dim ds As New DataSet
            api.FillDataSet(ds, "NZ")

            Assert.Equal(2, ds.Tables.Count)
            Dim id = CInt(api.Command.Parameters("@RetVal_ID").Value)
            Assert.Equal(id, CInt(ds.Tables(0).Rows(0)("nz_id_pk")))
            Assert.Equal("bez napomene", CStr(ds.Tables(0).Rows(0)("nz_napomena")))
            Assert.Equal({3, 7}, ds.Tables(1).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("ns_artikal_id_fk"))).ToArray())
            Assert.Equal(2.5D, CDec(ds.Tables(1).Rows(1)("ns_kolicina")))
            api.Dispose()
        Finally
            ExecuteScript("master", "DROP DATABASE " & name)
        End Try
    End Sub

    <Fact>
    Public Sub Failing_statement_gives_its_message_to_the_caller()
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() ExecuteScript("master", "UPDATE nema_tablice SET x = 1"))
        Assert.Contains("nema_tablice", ex.Message)
        Assert.Contains("doesn't exist", ex.Message)
    End Sub

    <Fact>
    Public Sub Login_with_a_wrong_password_is_refused()
        Dim api As New cls_db_DATABASE_API(Settings("master", "not-" & Password).v_CONNECTION_STRING)
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() api.OpenConnection())
        Assert.Contains("Login failed for user '" & User & "'", ex.Message)
    End Sub

    <Fact>
    Public Sub Backup_writes_a_dump_of_the_database_to_disk()
        Dim name = NewDatabase("_bak")
        Dim bak = Path.Combine(Path.GetTempPath(), name & ".bak")
        Try
            ExecuteScript(name, "CREATE TABLE ARTIKLI (ar_id_pk INT PRIMARY KEY, ar_naziv VARCHAR(100)); INSERT INTO ARTIKLI VALUES (1, 'Čokolada')")
            ExecuteScript(name, "BACKUP DATABASE [" & name & "] TO DISK = N'" & bak & "'")
            Dim dump = File.ReadAllText(bak)
            Assert.Contains("CREATE TABLE `ARTIKLI`", dump)
            Assert.Contains("Čokolada", dump)
        Finally
            File.Delete(bak)
            ExecuteScript("master", "DROP DATABASE " & name)
        End Try
    End Sub

    <Fact>
    Public Sub Parameterized_backup_writes_the_bak_file_named_by_its_parameter()
        Dim name = NewDatabase("_pbak")
        ' a quote in the path: the value must reach the backup as a value, not pasted into the statement
        Dim bak = Path.Combine(Path.GetTempPath(), name & " it's.bak")
        Try
            ExecuteScript(name, "CREATE TABLE ARTIKLI (ar_id_pk INT PRIMARY KEY)")
            ' as frm_Dbase_BACKUP_BAK_PROGRESS (CommandType.Text with parameters: sp_executesql)
            Dim api As New cls_db_DATABASE_API(Settings(name).v_CONNECTION_STRING)
            api.SQL = "BACKUP DATABASE @db_name TO DISK = @disk_path WITH INIT"
            api.InitializeCommand_SQLscript()
            api.AddParameter("@db_name", SqlDbType.NVarChar, 128, name)
            api.AddParameter("@disk_path", SqlDbType.NVarChar, 260, bak)
            api.ExecuteStoredProcedure()
            api.Dispose()
            Assert.Contains("CREATE TABLE `ARTIKLI`", File.ReadAllText(bak))
        Finally
            File.Delete(bak)
            ExecuteScript("master", "DROP DATABASE " & name)
        End Try
    End Sub

End Class
