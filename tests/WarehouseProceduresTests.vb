' Tests of the warehouse procedures (Skladiste_* in src/db_scripts/SQLQuery_CREATE_STORED_PROCEDURES.sql) under the
' SQL Server stand-in (stubs/SqlServer): each document kind is opened (Get_INIT_*), saved unposted, posted, listed,
' reopened for editing (Set_*_WRITE_MODE) and cancelled, and the stock reports read back what the posted documents
' hold, all through cls_db_DATABASE_API with the parameter names, types, sizes and conversions of the cls_db_DATABASE
' wrappers and the line tables of mod_DATATABLE_GET_TO_DB.
Imports System.Data
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text

''' <summary>One business-year database made from the scripts the way mod_DATABASE_YEAR_CURRENT makes it.</summary>
Public Class WarehouseDatabaseFixture
    Implements IDisposable

    ''' <summary>
    ''' Each connection setting takes its environment variable when it is set and otherwise the
    ''' fixed default after it. Port, User and Password are public because the static Api builds
    ''' every connection from them.
    ''' </summary>
    Public Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_PORT"), "1433")
    Public Shared ReadOnly User As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_USER"), "sa")
    Public Shared ReadOnly Password As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_PASSWORD"), "standin")
    ''' <summary>
    ''' CallerFilePath gives the path this source file had when it was compiled. Taking the
    ''' directory twice climbs from the file's folder to the one above it, which Script and the
    ''' start script path treat as the root holding src and stubs.
    ''' </summary>
    Private Shared ReadOnly Root As String = Path.GetDirectoryName(Path.GetDirectoryName(ThisFile()))
    ''' <summary>
    ''' The current process id goes into every database name, so runs in separate processes against
    ''' one server never share or drop each other's databases.
    ''' </summary>
    Private Shared ReadOnly Prefix As String = "WarehouseTest_" & Process.GetCurrentProcess().Id & "_"
    ''' <summary>
    ''' Names of every database NewDatabase created. Dispose drops exactly these, so a database made
    ''' any other way is left on the server.
    ''' </summary>
    Private ReadOnly Made As New List(Of String)

    ''' <summary>
    ''' Runs the start script through bash once, when the fixture is built, before any database is
    ''' created. A nonzero exit code throws with the script's combined stdout and stderr, so no test
    ''' starts without a reachable server.
    ''' </summary>
    Public Sub New()
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(Root, "stubs", "SqlServer", "start") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New Exception("stubs/SqlServer/start failed: " & output)
        End Using
    End Sub

    ''' <summary>
    ''' The optional parameter is filled in at the call site, so calling this with no argument
    ''' returns this file's own compile-time path.
    ''' </summary>
    Private Shared Function ThisFile(<CallerFilePath> Optional file As String = "") As String
        Return file
    End Function

    ''' <summary>
    ''' Every script is read as code page 1250 rather than the default UTF-8, so non-ASCII
    ''' characters in names and seed data reach the server unchanged.
    ''' </summary>
    Private Shared Function Script(file As String) As String
        Return IO.File.ReadAllText(Path.Combine(Root, "src", "db_scripts", file), Encoding.GetEncoding(1250))
    End Function

    ''' <summary>A new database with tables, types, procedures and system data, plus two goods articles (25 % VAT).</summary>
    Public Function NewDatabase(suffix As String) As String
        ' The prefix is per process, so a suffix has to be unique only within one run. Each test
        ' passes its own suffix, such as "flow" or "y1".
        Dim name = Prefix & suffix
        ' A database of the same name left over from an earlier run is dropped first, so CREATE
        ' DATABASE below does not fail and every test starts from the scripts alone.
        Execute("master", "DROP DATABASE IF EXISTS " & name)
        Execute("master", "CREATE DATABASE [" & name & "]")
        ' The name is recorded right after creation, so Dispose still drops it when a later script
        ' batch throws.
        Made.Add(name)
        ' Tables come first, then data types, then procedures, so procedures that take
        ' table-valued parameters find their types already defined. A GO is appended after each
        ' script so the last batch of one never merges with the first batch of the next.
        Dim text = Script("SQLQuery_CREATE_TABLES.sql") & vbCrLf & "GO" & vbCrLf & Script("SQLQuery_CREATE_DATA_TYPES.sql") & vbCrLf & "GO" & vbCrLf &
                   Script("SQLQuery_CREATE_STORED_PROCEDURES.sql") & vbCrLf & "GO" & vbCrLf
        ' A GO at the start of a CRLF-terminated line marks a batch boundary. Each boundary
        ' becomes "#" and the text is split there. Blank batches are skipped, because the appended
        ' trailing GOs leave empty pieces.
        For Each b In text.Replace(vbCrLf & "GO", "#").Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            If b.Trim <> "" Then Execute(name, b.Trim)
        Next
        ' The system data script runs as one batch: its GO separators are turned back into plain
        ' line breaks instead of being split on.
        Execute(name, Script("SQLQuery_FILL_SYS_DATA.sql").Replace(vbCrLf & "GO", vbCrLf))
        ' Seeds one article group and two articles, with VAT key 1 and group 1. The tests' KAVA
        ' and SOK constants (1 and 2) and the 25 % arithmetic in the line builders rely on the ids
        ' and VAT these rows end up with.
        Execute(name, "INSERT INTO GRUPE_ARTIKALA (ga_name) VALUES ('Piće'); " &
                      "INSERT INTO ARTIKLI (ar_sifra, ar_naziv, ar_jmj, ar_pdv_fk, ar_cijena_vpc, ar_cijena_mpc_1, ar_grupa_fk, ar_is_active, ar_kat_id_fk) " &
                      "VALUES ('1', 'Kava', 'kom', 1, 10.00, 12.50, 1, 1, 1), ('2', 'Sok', 'kom', 1, 4.00, 5.00, 1, 1, 1)")
        Return name
    End Function

    ''' <summary>
    ''' Builds a fresh API object for one statement on the named database. Command is cleared so the
    ''' Initialize* call that follows builds a new command from SQL.
    ''' </summary>
    Public Shared Function Api(database As String, sql As String) As cls_db_DATABASE_API
        Dim a As New cls_db_DATABASE_API(New cls_settings_dbase("127.0.0.1," & Port, database, User, Password, 0).v_CONNECTION_STRING)
        a.Command = Nothing
        a.SQL = sql
        Return a
    End Function

    ''' <summary>As cls_db_DATABASE.DBase_EXECUTE_SQL_SCRIPT.</summary>
    Public Shared Sub Execute(database As String, sql As String)
        ' The text goes through InitializeCommand_SQLscript and then ExecuteStoredProcedure, so
        ' plain SQL runs through the same execution call the procedure wrappers use.
        Dim a = Api(database, sql)
        a.InitializeCommand_SQLscript()
        a.ExecuteStoredProcedure()
        a.Dispose()
    End Sub

    ''' <summary>
    ''' Runs once, after every test of the class has finished, and drops every recorded database
    ''' from master.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each n In Made
            Execute("master", "DROP DATABASE IF EXISTS " & n)
        Next
    End Sub
End Class

''' <summary>
''' One fixture instance, and so one server start, is shared by all tests of this class. xUnit
''' builds a new instance of this class for each test, so Db belongs to that test alone.
''' </summary>
Public Class WarehouseProceduresTests
    Implements IClassFixture(Of WarehouseDatabaseFixture)

    Private ReadOnly Fx As WarehouseDatabaseFixture
    ''' <summary>
    ''' Set at the start of each test to the database it created. Every helper below runs against
    ''' it, and the opening-stock test switches it between two databases.
    ''' </summary>
    Private Db As String
    ''' <summary>
    ''' Article ids of the two seeded articles: KAVA is the first, 'Kava' at 12.50 retail, and SOK
    ''' is the second, 'Sok' at 5.00.
    ''' </summary>
    Private Const KAVA As Integer = 1
    Private Const SOK As Integer = 2

    Public Sub New(fixture As WarehouseDatabaseFixture)
        Fx = fixture
    End Sub

    ' ---- the wrappers' way: parameters as (name, SqlDbType, size, value); "out:" names are outputs ----

    Private Function Cmd(proc As String, ParamArray p() As Object) As cls_db_DATABASE_API
        ' p is read in groups of four items: name, SqlDbType, size, value. Its length must
        ' therefore be a multiple of four, or p(i + 3) runs past the end.
        Dim a = WarehouseDatabaseFixture.Api(Db, proc)
        a.InitializeCommand()
        For i = 0 To p.Length - 1 Step 4
            Dim name = CStr(p(i))
            ' A name with the "out:" prefix becomes an output parameter under the name without the
            ' prefix, and its value slot is ignored. Every other name is an input carrying the
            ' fourth item as its value.
            If name.StartsWith("out:") Then
                a.AddParameter_Output(name.Substring(4), CType(p(i + 1), SqlDbType), CInt(p(i + 2)), DBNull.Value)
            Else
                a.AddParameter(name, CType(p(i + 1), SqlDbType), CInt(p(i + 2)), p(i + 3))
            End If
        Next
        Return a
    End Function

    ''' <summary>
    ''' Runs a procedure and returns all its result sets. Tests read them by position, because each
    ''' procedure's sets come back in a fixed order.
    ''' </summary>
    Private Function Fill(proc As String, ParamArray p() As Object) As DataSet
        Dim a = Cmd(proc, p)
        Dim ds As New DataSet
        a.FillDataSet(ds, "res")
        a.Dispose()
        Return ds
    End Function

    ''' <summary>Get_INIT_* (FillDataSet, then @RetVal) as the DBase_Skladiste_Get_*_INIT wrappers.</summary>
    Private Function Init(proc As String, ByRef retVal As Integer) As DataSet
        ' The Get_INIT_* procedures take no inputs. The only parameter is the @RetVal output.
        Dim a = Cmd(proc, "out:@RetVal", SqlDbType.Int, 12, Nothing)
        Dim ds As New DataSet
        a.FillDataSet(ds, "info")
        ' @RetVal is read after FillDataSet has consumed the results, and a DBNull becomes -1.
        ' Table 0 holds the header of a document still open for editing, or no rows if none is
        ' open. Table 1 holds that document's lines and is also the empty line table that new
        ' lines are added to.
        retVal = If(a.Command.Parameters("@RetVal").Value Is DBNull.Value, -1, CInt(a.Command.Parameters("@RetVal").Value))
        a.Dispose()
        Return ds
    End Function

    ''' <summary>Set_*_WRITE_MODE as the wrappers: ExecuteStoredProcedure, @RetVal (DBNull = -1).</summary>
    Private Function WriteMode(proc As String, idParam As String, id As Integer) As Integer
        ' The output comes first and the document id second, the same order as the wrappers. The
        ' result is 1 when the document was reopened and 0 when it was refused or does not exist,
        ' as the tests assert.
        Dim a = Cmd(proc, "out:@RetVal", SqlDbType.Int, 12, Nothing, idParam, SqlDbType.Int, 10, id)
        a.ExecuteStoredProcedure()
        Dim r = If(a.Command.Parameters("@RetVal").Value Is DBNull.Value, -1, CInt(a.Command.Parameters("@RetVal").Value))
        a.Dispose()
        Return r
    End Function

    ''' <summary>
    ''' Used where only the side effect counts, as with deletes and article replacement. Nothing is
    ''' read back.
    ''' </summary>
    Private Sub Run(proc As String, ParamArray p() As Object)
        Dim a = Cmd(proc, p)
        a.ExecuteStoredProcedure()
        a.Dispose()
    End Sub

    ''' <summary>
    ''' Runs free SQL text against the test's own database, for seed rows and direct checks.
    ''' </summary>
    Private Function Sql(text As String) As DataTable
        Dim a = WarehouseDatabaseFixture.Api(Db, text)
        a.InitializeCommand_SQLscript()
        Dim ds As New DataSet
        a.FillDataSet(ds, "t")
        a.Dispose()
        ' Nothing is returned when the text produces no result set, as the INSERT statements do.
        Return If(ds.Tables.Count > 0, ds.Tables(0), Nothing)
    End Function

    ''' <summary>
    ''' The four converters below go through the application's own modules, so parameter values and
    ''' read-back numbers carry the same conversions as the wrappers.
    ''' </summary>
    Private Shared Function IntDb(v As Object) As Object
        Return mod_convert_data_APP_To_DB_Get_INTEGER(v)
    End Function

    Private Shared Function Tx(v As Object) As Object
        Return mod_convert_data_APP_To_DB_Get_TEXT(v)
    End Function

    Private Shared Function Dt(v As Date) As Object
        Return mod_convert_data_APP_To_DB_Get_DATE(v)
    End Function

    Private Shared Function D(v As Object) As Double
        Return mod_convert_data_DB_To_APP_Get_DOUBLE(v)
    End Function

    ''' <summary>
    ''' Rounds to three decimals so sums of doubles, for example 60 + 15 for osnovica, compare
    ''' exactly with literal totals in the asserts and header parameters.
    ''' </summary>
    Private Shared Function Sum(t As DataTable, column As String) As Double
        Return Math.Round(t.Rows.Cast(Of DataRow)().Sum(Function(r) D(r(column))), 3)
    End Function

    ''' <summary>
    ''' A fixed posting moment at 10:00 on a working day. Tests step from it by hours or days to put
    ''' documents before or after a report's end date. YearStart and YearEnd enclose the whole
    ''' business year, up to its last second.
    ''' </summary>
    Private Shared ReadOnly Day1 As New Date(2026, 2, 2, 10, 0, 0)
    Private Shared ReadOnly YearStart As New Date(2026, 1, 1)
    Private Shared ReadOnly YearEnd As New Date(2026, 12, 31, 23, 59, 59)

    ' ---- PRIMKA (DBase_Skladiste_Insert_PRIMKA / _Update_PRIMKA, lines as the item form adds them) ----

    Private Shared Sub AddPrimkaLine(t As DataTable, ar As Integer, kol As Double, nabVpc As Double, mpc As Double)
        ' Ids of -1 mark a new line not yet saved. Prices carry 25 % VAT: for 10 pcs at purchase
        ' 6.00 and retail 12.50, tot_osnovica is 60, tot_pdv 15, tot_ukupno 75, calc_vpc 10.00,
        ' and the retail charge is 125 split into 100 net and 25 VAT.
        Dim r = t.NewRow()
        r("ps_id_pk") = -1 : r("ps_pr_id_fk") = -1 : r("ps_ar_id_fk") = ar : r("ps_ar_kolicina") = kol
        r("ps_ar_cijena_vpc_osn") = nabVpc : r("ps_ar_rabat") = 0 : r("ps_ar_cijena_vpc") = nabVpc : r("ps_ar_pdv_id_fk") = 1
        ' The purchase side uses the purchase price nabVpc. The zaduzenje columns below value the
        ' same quantity at the retail price mpc.
        r("ps_tot_osnovica") = kol * nabVpc : r("ps_tot_pdv") = Math.Round(kol * nabVpc * 0.25, 2) : r("ps_tot_ukupno") = Math.Round(kol * nabVpc * 1.25, 2)
        r("ps_calc_pdv_id_fk") = 1 : r("ps_calc_mpc") = mpc : r("ps_calc_vpc") = Math.Round(mpc / 1.25, 2)
        ' VAT on the retail charge is retail minus retail/1.25. For 5 Sok at 5.00 that is 25 - 20
        ' = 5.
        r("ps_zaduzenje_mpc") = kol * mpc : r("ps_zaduzenje_vpc") = Math.Round(kol * mpc / 1.25, 2)
        r("ps_zaduzenje_pdv") = Math.Round(kol * mpc - kol * mpc / 1.25, 2) : r("ps_pov_naknada") = 0 : r("ps_tot_pov_naknada") = 0
        t.Rows.Add(r)
    End Sub

    ''' <summary>StartOption_EXIT / StartOption_KNJIZENJE: insert when id = -1, else update. Returns the id.</summary>
    Private Function SavePrimka(id As Integer, sysBroj As Integer, broj As String, dobavljac As Integer, knjizenje As Date,
                                posted As Boolean, lines As DataTable) As Integer
        Dim p As New List(Of Object)
        ' Insert and update differ only in their first parameter: a new document gets its id back
        ' through @RetVal_ID, while an existing one is addressed by @pr_id_pk.
        If id = -1 Then p.AddRange({"out:@RetVal_ID", SqlDbType.Int, 12, Nothing}) Else p.AddRange({"@pr_id_pk", SqlDbType.Int, 10, IntDb(id)})
        ' Every header total is the sum of the matching line column. pr_datum takes only the date
        ' part of the posting moment, while pr_datum_knjizenja keeps the time, which the stock
        ' reports compare against.
        p.AddRange({"@pr_sys_broj", SqlDbType.Int, 10, IntDb(sysBroj), "@pr_broj", SqlDbType.NVarChar, 25, Tx(broj),
                    "@pr_status", SqlDbType.Bit, 1, False, "@pr_pcz_id_fk", SqlDbType.Int, 10, IntDb(-1),
                    "@pr_dobavljac_id_fk", SqlDbType.Int, 10, IntDb(dobavljac), "@pr_datum", SqlDbType.DateTime, 12, Dt(knjizenje.Date),
                    "@pr_datum_knjizenja", SqlDbType.DateTime, 12, Dt(knjizenje), "@pr_datum_dospijeca", SqlDbType.DateTime, 12, Dt(Nothing),
                    "@pr_ukupno_marza", SqlDbType.Decimal, 12, 0.0, "@pr_osnovica", SqlDbType.Decimal, 12, Sum(lines, "ps_tot_osnovica"),
                    "@pr_PDV", SqlDbType.Decimal, 12, Sum(lines, "ps_tot_pdv"), "@pr_ukupno", SqlDbType.Decimal, 12, Sum(lines, "ps_tot_ukupno"),
                    "@pr_napomena", SqlDbType.NVarChar, 50, Tx(""), "@pr_storno_id_fk", SqlDbType.Int, 12, IntDb(-1),
                    "@pr_storno_sign", SqlDbType.NVarChar, 25, Tx(""), "@pr_proknjizeno", SqlDbType.Bit, 25, posted,
                    "@pr_zaduzenje_vpc", SqlDbType.Decimal, 12, Sum(lines, "ps_zaduzenje_vpc"),
                    "@pr_zaduzenje_pdv", SqlDbType.Decimal, 12, Sum(lines, "ps_zaduzenje_pdv"),
                    "@pr_zaduzenje_mpc", SqlDbType.Decimal, 12, Sum(lines, "ps_zaduzenje_mpc"),
                    "@pr_zaduzenje_pov_naknada", SqlDbType.Decimal, 12, 0.0,
                    "@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_PRIMKA(lines.DefaultView)})
        ' id = -1 chooses the insert procedure and any other id the update. Either way the lines
        ' go as one table-valued parameter built by mod_get_datatable_DB_PRIMKA from the table's
        ' default view.
        Dim a = Cmd(If(id = -1, "Skladiste_Insert_PRIMKA_ALL", "Skladiste_Update_PRIMKA_ALL"), p.ToArray())
        ' ExecuteScalar is used as the save wrappers use it. The id comes back through the output
        ' parameter, not through the scalar result.
        a.ExecuteScalar()
        ' On insert a DBNull id becomes -1. On update the id passed in is returned unchanged.
        If id = -1 Then id = If(a.Command.Parameters("@RetVal_ID").Value Is DBNull.Value, -1, CInt(a.Command.Parameters("@RetVal_ID").Value))
        a.Dispose()
        Return id
    End Function

    ''' <summary>A posted receipt of 10 Kava at 6.00 (retail 12.50) and 5 Sok at 3.00 (retail 5.00).</summary>
    Private Function PostedPrimka(knjizenje As Date) As Integer
        Dim nr As Integer
        ' Takes the empty line table from the INIT result and the next document number, which
        ' becomes both pr_sys_broj and part of pr_broj. With no earlier receipt, nr is 1 and
        ' pr_broj is "R-1".
        Dim lines = Init("Skladiste_Get_INIT_PRIMKA", nr).Tables(1)
        AddPrimkaLine(lines, KAVA, 10, 6.0, 12.5)
        AddPrimkaLine(lines, SOK, 5, 3.0, 5.0)
        ' Purchase totals are 75 + 18.75 = 93.75 gross and 60 + 15 = 75 net. The retail charge is
        ' 125 + 25 = 150. Supplier -1 means no supplier.
        Return SavePrimka(-1, nr, "R-" & nr, -1, knjizenje, True, lines)
    End Function

    ' ---- IZDATNICA (DBase_Skladiste_Insert_IZDATNICA / _Update_IZDATNICA) ----

    Private Shared Sub AddIzdatnicaLine(t As DataTable, ar As Integer, kol As Double, nabVpc As Double, mpc As Double)
        ' Issue lines take stock out at the average purchase price and value it at retail. For 3
        ' Kava at 6.00 and 12.50: tot_pros_nab_vpc 18, tot_osnovica 30, tot_pdv 7.5, tot_ukupno
        ' 37.5.
        Dim r = t.NewRow()
        r("is_id_pk") = -1 : r("is_iz_id_fk") = -1 : r("is_ar_id_fk") = ar : r("is_kolicina") = kol
        r("is_pros_nab_vpc") = nabVpc : r("is_vpc") = Math.Round(mpc / 1.25, 2) : r("is_pdv_id_fk") = 1 : r("is_mpc") = mpc
        ' The net value is retail/1.25 rounded to cents, and the VAT column is retail minus that
        ' unrounded net.
        r("is_tot_pros_nab_vpc") = kol * nabVpc : r("is_tot_osnovica") = Math.Round(kol * mpc / 1.25, 2)
        r("is_tot_pdv") = Math.Round(kol * mpc - kol * mpc / 1.25, 2) : r("is_tot_ukupno") = kol * mpc
        r("is_pov_naknada") = 0 : r("is_tot_pov_naknada") = 0
        t.Rows.Add(r)
    End Sub

    Private Function SaveIzdatnica(id As Integer, broj As Integer, datum As Date, posted As Boolean, lines As DataTable) As Integer
        Dim p As New List(Of Object)
        ' As in SavePrimka, a new note returns its id through @RetVal_ID and an existing one is
        ' addressed by @iz_id_pk. A broj of -1 is sent through IntDb unchanged.
        If id = -1 Then p.AddRange({"out:@RetVal_ID", SqlDbType.Int, 12, Nothing}) Else p.AddRange({"@iz_id_pk", SqlDbType.Int, 10, IntDb(id)})
        p.AddRange({"@iz_broj", SqlDbType.Int, 10, IntDb(broj), "@iz_datum", SqlDbType.DateTime, 12, Dt(datum),
                    "@iz_mo_id_fk", SqlDbType.Int, 20, IntDb(-1), "@iz_opis", SqlDbType.NVarChar, 50, Tx("Reprezentacija"),
                    "@iz_napomena", SqlDbType.NVarChar, 50, Tx(""), "@iz_proknjizeno", SqlDbType.Bit, 1, posted,
                    "@iz_tot_pros_nab_vpc", SqlDbType.Decimal, 12, Sum(lines, "is_tot_pros_nab_vpc"),
                    "@iz_vpc", SqlDbType.Decimal, 12, Sum(lines, "is_tot_osnovica"), "@iz_pdv", SqlDbType.Decimal, 12, Sum(lines, "is_tot_pdv"),
                    "@iz_mpc", SqlDbType.Decimal, 12, Sum(lines, "is_tot_ukupno"), "@iz_tot_pov_naknada", SqlDbType.Decimal, 12, 0.0,
                    "@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_IZDATNICA(lines.DefaultView)})
        Dim a = Cmd(If(id = -1, "Skladiste_Insert_IZDATNICA_ALL", "Skladiste_Update_IZDATNICA_ALL"), p.ToArray())
        a.ExecuteScalar()
        ' CInt assumes the insert procedure always fills @RetVal_ID. Unlike SavePrimka, there is
        ' no DBNull check here.
        If id = -1 Then id = CInt(a.Command.Parameters("@RetVal_ID").Value)
        a.Dispose()
        Return id
    End Function

    ''' <summary>DBase_Skladiste_Get_ARTIKAL_INFO: stock = opening + receipts + stock-take differences - issues - sales.</summary>
    Private Function Stock(ar As Integer, dateEnd As Date, Optional ByRef avgNabavnaVpc As Double = 0) As Double
        ' Nine decimal outputs: opening stock quantity and unit purchase price, then quantity and
        ' purchase value for receipts, issues and stock-takes, and the quantity sold through
        ' bills.
        Dim names = {"@RetVal_pocstanje_kolicina", "@RetVal_pocstanje_jedinicna_nabava_vpc", "@RetVal_primke_kolicina",
                     "@RetVal_primke_uk_nabava_vpc", "@RetVal_izdatnice_kolicina", "@RetVal_izdatnice_uk_nabava_vpc",
                     "@RetVal_inventure_kolicina", "@RetVal_inventure_uk_nabava_vpc", "@RetVal_racuni_kolicina"}
        Dim p As New List(Of Object)
        For Each n In names
            p.AddRange({"out:" & n, SqlDbType.Decimal, 12, Nothing})
        Next
        ' dateStart is fixed far back, so the figures cover every posted document up to dateEnd.
        ' Moving dateEnd therefore changes which documents count.
        p.AddRange({"@ar_id_pk", SqlDbType.Int, 12, ar, "@dateStart", SqlDbType.DateTime, 12, New Date(2000, 1, 1),
                    "@dateEnd", SqlDbType.DateTime, 12, Dt(dateEnd)})
        Dim a = Cmd("Skladiste_Get_ARTIKAL_INFO", p.ToArray())
        Dim ds As New DataSet
        a.FillDataSet(ds, "res")
        ' Output values are read only after FillDataSet has drained the result sets, and each is
        ' converted to Double through the application's own converter.
        Dim v = names.ToDictionary(Function(n) n, Function(n) D(a.Command.Parameters(n).Value))
        a.Dispose()
        ' The first result set is the article's own row, so this checks that the figures belong to
        ' the requested article.
        Assert.Equal(ar, CInt(ds.Tables(0).Rows(0)("ar_id_pk")))
        ' cls_sklad_REPORT_Artikal_Info.Recalculate_RESULT
        Dim qty = v("@RetVal_pocstanje_kolicina") + v("@RetVal_primke_kolicina")
        ' The average purchase price covers the opening stock plus receipts only. Issues,
        ' stock-takes and sales do not change it. For 10 pcs received at a total of 60 with no
        ' opening stock, it is 60/10 = 6.00. With no quantity it is 0, which avoids a division by
        ' zero.
        avgNabavnaVpc = If(qty = 0, 0, Math.Round((v("@RetVal_pocstanje_kolicina") * v("@RetVal_pocstanje_jedinicna_nabava_vpc") + v("@RetVal_primke_uk_nabava_vpc")) / qty, 2))
        ' For the flow test this is 0 + 10 + 0 - 3 - 0 = 7.
        Return v("@RetVal_pocstanje_kolicina") + v("@RetVal_primke_kolicina") + v("@RetVal_inventure_kolicina") -
               v("@RetVal_izdatnice_kolicina") - v("@RetVal_racuni_kolicina")
    End Function

    ''' <summary>DBase_Skladiste_Get_KARTICA_ARTIKLA: seven result sets read by position.</summary>
    Private Function Kartica(ar As Integer, dateEnd As Date) As DataSet
        ' Article card over the same wide period as Stock. By the tests' reads, table 0 is the
        ' article, 1 the opening stock, 2 the sales, 3 receipt lines, 4 issue lines, 5 stock-take
        ' lines and 6 price-change lines.
        Dim ds = Fill("Skladiste_Get_KARTICA_ARTIKLA", "@ar_id_pk", SqlDbType.Int, 12, ar, "@dateStart", SqlDbType.DateTime, 12, New Date(2000, 1, 1),
                      "@dateEnd", SqlDbType.DateTime, 12, Dt(dateEnd))
        ' The readers take the sets by index, so a different count would shift every table they
        ' read.
        Assert.Equal(7, ds.Tables.Count)
        Return ds
    End Function

    Private Function ListTables(proc As String, dateStart As Date, dateEnd As Date) As DataSet
        ' The document lists take only the day range. Extra filters, such as supplier or number,
        ' are passed through Fill directly.
        Return Fill(proc, "@day_start", SqlDbType.DateTime, 12, dateStart, "@day_end", SqlDbType.DateTime, 12, dateEnd)
    End Function

    <Fact>
    Public Sub Receipt_of_two_lines_and_an_issue_of_one_leave_stock_card_and_stock_report_right()
        ' Each test builds its own database, so documents and document numbers never carry over
        ' from another test.
        Db = Fx.NewDatabase("flow")
        PostedPrimka(Day1)
        ' The 0 passed for the ByRef number is a literal, so the number it receives is thrown
        ' away. -1 is then sent as the issue number.
        Dim izLines = Init("Skladiste_Get_INIT_IZDATNICA", 0).Tables(1)
        AddIzdatnicaLine(izLines, KAVA, 3, 6.0, 12.5)
        SaveIzdatnica(-1, -1, Day1.AddDays(1), True, izLines)

        Dim avg As Double
        ' 10 received and 3 issued leaves 7. The average stays 6.00 because only receipts feed it.
        Assert.Equal(7.0, Stock(KAVA, YearEnd, avg))
        Assert.Equal(6.0, avg)
        Assert.Equal(5.0, Stock(SOK, YearEnd))
        ' An end one hour after Day1 includes the receipt posted at Day1 but not the issue posted
        ' a day later, so the stock is still 10.
        Assert.Equal(10.0, Stock(KAVA, Day1.AddHours(1)))

        ' the article card: receipt line 10 pcs charged at retail 125.00, issue line 3 pcs discharged 37.50
        Dim card = Kartica(KAVA, YearEnd)
        Assert.Equal("Kava", CStr(card.Tables(0).Rows(0)("ar_naziv")))
        Assert.Equal(0, card.Tables(1).Rows.Count)
        Assert.Equal(10.0, D(card.Tables(3).Rows.Cast(Of DataRow).Single()("ps_ar_kolicina")))
        Assert.Equal(125.0, D(card.Tables(3).Rows(0)("ps_zaduzenje_mpc")))
        Assert.Equal(60.0, D(card.Tables(3).Rows(0)("ps_tot_osnovica")))
        Assert.Equal(3.0, D(card.Tables(4).Rows.Cast(Of DataRow).Single()("is_kolicina")))
        Assert.Equal(37.5, D(card.Tables(4).Rows(0)("is_tot_ukupno")))
        ' The retail balance left on the card is charge minus discharge: 125 - 37.50 = 87.50,
        ' which is the 7 remaining pcs at 12.50.
        Assert.Equal(125.0 - 37.5, D(card.Tables(3).Rows(0)("ps_zaduzenje_mpc")) - D(card.Tables(4).Rows(0)("is_tot_ukupno")))

        ' stock at a date (cls_sklad_REPORT_Stanje_Osnovno): articles, receipts, issues, sales, stock-takes, opening stock
        Dim st = Fill("Skladiste_Get_STANJE_SKLADISTA_KOLICINE", "@dateStart", SqlDbType.DateTime, 12, Dt(YearStart), "@dateEnd", SqlDbType.DateTime, 12, Dt(YearEnd))
        ' Six result sets, in the order of the comment above: articles, receipts, issues, sales,
        ' stock-takes, opening stock.
        Assert.Equal(6, st.Tables.Count)
        Assert.Equal({"Kava", "Sok"}, st.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ar_naziv"))).ToArray())
        ' Sums one quantity column over the rows of table t that belong to article ar, matched
        ' through that table's own id column.
        Dim qty = Function(t As Integer, idCol As String, col As String, ar As Integer) st.Tables(t).Rows.Cast(Of DataRow).Where(Function(r) CInt(r(idCol)) = ar).Sum(Function(r) D(r(col)))
        Assert.Equal(10.0, qty(1, "ps_ar_id_fk", "PrimkeKolicina", KAVA))
        Assert.Equal(5.0, qty(1, "ps_ar_id_fk", "PrimkeKolicina", SOK))
        Assert.Equal(3.0, qty(2, "is_ar_id_fk", "IzdatniceKolicina", KAVA))
        Assert.Equal(0.0, qty(2, "is_ar_id_fk", "IzdatniceKolicina", SOK))
        ' a stock report that ends before the issue does not count it
        Dim before = Fill("Skladiste_Get_STANJE_SKLADISTA_KOLICINE", "@dateStart", SqlDbType.DateTime, 12, Dt(YearStart), "@dateEnd", SqlDbType.DateTime, 12, Dt(Day1.AddHours(1)))
        Assert.Equal(0, before.Tables(2).Rows.Count)
    End Sub

    <Fact>
    Public Sub Receipt_is_opened_saved_unposted_posted_listed_reopened_and_cancelled()
        Db = Fx.NewDatabase("primka")
        ' The first supplier inserted, which the receipt below refers to as id 1.
        Sql("INSERT INTO DOBAVLJACI (do_name) VALUES ('Veletrgovina')")
        Dim nr As Integer
        Dim ds = Init("Skladiste_Get_INIT_PRIMKA", nr)
        ' On an empty database INIT offers number 1 and returns no open header.
        Assert.Equal(1, nr)
        Assert.Equal(0, ds.Tables(0).Rows.Count)
        Dim lines = ds.Tables(1)
        AddPrimkaLine(lines, KAVA, 4, 5.0, 12.5)
        ' saved unposted (StartOption_EXIT): the next opening returns it with its lines, and it is in no list or stock
        Dim id = SavePrimka(-1, nr, "U-77", 1, Day1, False, lines)
        ds = Init("Skladiste_Get_INIT_PRIMKA", nr)
        Assert.Equal(id, CInt(ds.Tables(0).Rows(0)("pr_id_pk")))
        Assert.Equal("Veletrgovina", CStr(ds.Tables(0).Rows(0)("do_name")))
        Assert.Equal(20.0, Sum(ds.Tables(1), "ps_tot_osnovica"))
        ' Unposted documents show in neither the list nor the stock.
        Assert.Equal(0, ListTables("Skladiste_Get_PRIMKE_LIST", YearStart, YearEnd).Tables(0).Rows.Count)
        ' Unposted documents show in neither the list nor the stock: the 4 pcs saved but not
        ' posted leave Kava at 0.
        Assert.Equal(0.0, Stock(KAVA, YearEnd))
        ' posted with one line more
        AddPrimkaLine(ds.Tables(1), SOK, 2, 3.0, 5.0)
        SavePrimka(id, nr, "U-77", 1, Day1, True, ds.Tables(1))
        ' After posting, INIT finds nothing open and the next number moves on to 2.
        Assert.Equal(0, Init("Skladiste_Get_INIT_PRIMKA", nr).Tables(0).Rows.Count)
        Assert.Equal(2, nr)
        ' The supplier filter and the number filter narrow the list to this one receipt.
        Dim list = Fill("Skladiste_Get_PRIMKE_LIST", "@day_start", SqlDbType.DateTime, 12, New Date(2000, 1, 1), "@day_end", SqlDbType.DateTime, 12, New Date(2100, 1, 1),
                        "@pr_dobavljac_id_fk", SqlDbType.Int, 12, IntDb(1), "@pr_broj", SqlDbType.NVarChar, 30, Tx("U-77"))
        Assert.Equal(2, CInt(list.Tables(0).Rows.Cast(Of DataRow).Single()("count_stavke")))
        ' The purchase net over both lines is 4 x 5.00 + 2 x 3.00 = 26.
        Assert.Equal(26.0, D(list.Tables(1).Rows(0)("OSNOVICA")))
        ' The retail charge over both lines is 4 x 12.50 + 2 x 5.00 = 60.
        Assert.Equal(60.0, D(list.Tables(2).Rows(0)("TOTAL")))
        Assert.Equal(0, Fill("Skladiste_Get_PRIMKE_LIST", "@day_start", SqlDbType.DateTime, 12, New Date(2000, 1, 1), "@day_end", SqlDbType.DateTime, 12, New Date(2100, 1, 1),
                             "@pr_broj", SqlDbType.NVarChar, 30, Tx("U-78")).Tables(0).Rows.Count)
        ' The posted receipt now counts: Kava stock is its 4 pcs.
        Assert.Equal(4.0, Stock(KAVA, YearEnd))
        ' the last receipt line pre-fills a new line
        Dim last = Fill("Skladiste_Get_PRIMKE_STAVKE_ARTIKAL_INFO_ZADNJA", "@ps_ar_id_fk", SqlDbType.Int, 12, KAVA).Tables(0)
        Assert.Equal(5.0, D(last.Rows(0)("ps_ar_cijena_vpc")))
        Assert.Equal("PDV 25%", CStr(last.Rows(0)("gpdv_name")))

        ' reopened for editing: 1, and INIT brings it back; a second one is refused while it is open, as is a missing one
        Dim other = PostedPrimka(Day1.AddDays(1))
        ' Reopening returns the document to editing. It leaves the stock and INIT returns it as
        ' the open receipt.
        Assert.Equal(1, WriteMode("Skladiste_Set_PRIMKA_WRITE_MODE", "@pr_id_pk", id))
        Assert.Equal(id, CInt(Init("Skladiste_Get_INIT_PRIMKA", nr).Tables(0).Rows(0)("pr_id_pk")))
        ' Only one receipt can be open at a time, so reopening another while id is open gives 0.
        ' An id that does not exist also gives 0.
        Assert.Equal(0, WriteMode("Skladiste_Set_PRIMKA_WRITE_MODE", "@pr_id_pk", other))
        Assert.Equal(0, WriteMode("Skladiste_Set_PRIMKA_WRITE_MODE", "@pr_id_pk", 999))
        ' With id reopened, only the other receipt's 10 Kava count.
        Assert.Equal(10.0, Stock(KAVA, YearEnd))
        ' cancelled (StartOption_PONISTI_PRIMKU): gone, the by-id read still returns its two result sets
        Run("Skladiste_Delete_PRIMKA_ALL", "@pr_id_pk", SqlDbType.Int, 10, IntDb(id))
        Dim gone = Fill("Skladiste_Get_PRIMKA_BY_ID", "@pr_id_pk", SqlDbType.Int, 10, IntDb(id))
        Assert.Equal(0, gone.Tables(0).Rows.Count)
        Assert.Equal(0, gone.Tables(1).Rows.Count)
        ' With nothing open any more, the other receipt can now be reopened.
        Assert.Equal(1, WriteMode("Skladiste_Set_PRIMKA_WRITE_MODE", "@pr_id_pk", other))
    End Sub

    <Fact>
    Public Sub Issue_note_is_opened_posted_listed_with_its_recaps_reopened_and_cancelled()
        Db = Fx.NewDatabase("izdatnica")
        PostedPrimka(Day1)
        Dim nr As Integer
        Dim ds = Init("Skladiste_Get_INIT_IZDATNICA", nr)
        ' Issue notes have their own numbering, so the first is 1 even though a receipt already
        ' exists.
        Assert.Equal(1, nr)
        AddIzdatnicaLine(ds.Tables(1), KAVA, 2, 6.0, 12.5)
        ' Saved unposted, so the next INIT returns it, with its lines already joined to the
        ' article name.
        Dim id = SaveIzdatnica(-1, nr, Day1.AddDays(1), False, ds.Tables(1))
        ds = Init("Skladiste_Get_INIT_IZDATNICA", nr)
        Assert.Equal(id, CInt(ds.Tables(0).Rows(0)("iz_id_pk")))
        Assert.Equal("Kava", CStr(ds.Tables(1).Rows(0)("ar_naziv")))
        ' Posted through the update, under the number stored in the open header.
        SaveIzdatnica(id, CInt(ds.Tables(0).Rows(0)("iz_broj")), Day1.AddDays(1), True, ds.Tables(1))
        ' Stock is 10 received minus 2 issued.
        Assert.Equal(8.0, Stock(KAVA, YearEnd))
        ' list: headers, purchase recap by VAT group (OSNOVICA), retail recap (TOTAL); cls_sklad_IZDATNICA_List adds the rest
        Dim list = ListTables("Skladiste_Get_IZDATNICE_LIST", New DateTime(1900, 1, 1), New DateTime(2100, 1, 1))
        Assert.Equal(1, CInt(list.Tables(0).Rows.Cast(Of DataRow).Single()("iz_broj")))
        ' count_ukupno is the retail total of the note: 2 x 12.50 = 25.
        Assert.Equal(25.0, D(list.Tables(0).Rows(0)("count_ukupno")))
        Assert.Equal(12.0, D(list.Tables(1).Rows(0)("OSNOVICA")))
        Assert.Equal(25.0, D(list.Tables(2).Rows(0)("TOTAL")))
        Assert.False(list.Tables(1).Columns.Contains("TOTAL") OrElse list.Tables(1).Columns.Contains("PDV"))
        Assert.False(list.Tables(2).Columns.Contains("OSNOVICA") OrElse list.Tables(2).Columns.Contains("PDV"))
        ' A list that starts after the note's date returns no headers.
        Assert.Equal(0, ListTables("Skladiste_Get_IZDATNICE_LIST", Day1.AddDays(2), YearEnd).Tables(0).Rows.Count)
        ' A posted note can be reopened, and while open its 2 pcs no longer reduce the stock.
        Assert.Equal(1, WriteMode("Skladiste_Set_IZDATNICA_WRITE_MODE", "@iz_id_pk", id))
        Assert.Equal(10.0, Stock(KAVA, YearEnd))
        Run("Skladiste_Delete_IZDATNICA_ALL", "@iz_id_pk", SqlDbType.Int, 10, IntDb(id))
        Assert.Equal(0, Fill("Skladiste_Get_IZDATNICA_BY_ID", "@iz_id_pk", SqlDbType.Int, 10, IntDb(id)).Tables(0).Rows.Count)
        ' After deleting the open note, INIT finds none to return.
        Assert.Equal(0, Init("Skladiste_Get_INIT_IZDATNICA", nr).Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub Stocktaking_records_the_difference_and_gets_its_number_when_saved()
        Db = Fx.NewDatabase("inventura")
        PostedPrimka(Day1)
        Dim nr As Integer
        Dim ds = Init("Skladiste_Get_INIT_INVENTURA", nr)
        ' Stock-takes are numbered separately, starting at 1.
        Assert.Equal(1, nr)
        ' counted 9 Kava where the books hold 10: a shortage of 1 at 12.50
        Dim r = ds.Tables(1).NewRow()
        ' The difference is counted minus booked, 9 - 10 = -1. Its values are negative: -1 x 6.00
        ' purchase and -1 x 12.50 retail. is_zat_ukupno is the counted 9 x 12.50.
        r("is_ar_id_fk") = KAVA : r("is_kol_blagajna") = 10 : r("is_kol_zatecena") = 9 : r("is_kol_razlika") = -1
        r("is_pros_nab_vpc") = 6 : r("is_pdv_id_fk") = 1 : r("is_mpc") = 12.5 : r("is_tot_pros_nab_vpc") = -6 : r("is_tot_ukupno") = -12.5
        r("is_zat_ukupno") = 112.5
        ds.Tables(1).Rows.Add(r)
        ' Stock-takes have only an insert here. It returns both the new id and the number given on
        ' save, and header totals are passed as fixed values matching the one line: the difference
        ' at -12.50 retail, the counted stock at 112.50.
        Dim a = Cmd("Skladiste_Insert_INVENTURA_ALL", "out:@RetVal_ID", SqlDbType.Int, 12, Nothing, "out:@RetVal_BROJ", SqlDbType.Int, 12, Nothing,
                    "@iz_datetime", SqlDbType.DateTime, 12, Dt(Day1.AddDays(1)), "@iz_napomena", SqlDbType.NVarChar, 100, Tx(""),
                    "@iz_tot_pros_nab_vpc", SqlDbType.Decimal, 12, -6.0, "@iz_vpc", SqlDbType.Decimal, 12, -10.0,
                    "@iz_pdv", SqlDbType.Decimal, 12, -2.5, "@iz_mpc", SqlDbType.Decimal, 12, -12.5,
                    "@iz_proknjizeno", SqlDbType.Decimal, 12, True, "@iz_tot_pov_naknada", SqlDbType.Decimal, 12, 0.0,
                    "@iz_zat_tot_pros_nab_vpc", SqlDbType.Decimal, 12, 54.0, "@iz_zat_vpc", SqlDbType.Decimal, 12, 90.0,
                    "@iz_zat_pdv", SqlDbType.Decimal, 12, 22.5, "@iz_zat_mpc", SqlDbType.Decimal, 12, 112.5,
                    "@iz_zat_pov_naknada", SqlDbType.Decimal, 12, 0.0,
                    "@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_INVENTURA(ds.Tables(1).DefaultView))
        a.ExecuteScalar()
        Dim id = CInt(a.Command.Parameters("@RetVal_ID").Value)
        ' The number comes from the save itself, not from INIT.
        Assert.Equal(1, CInt(a.Command.Parameters("@RetVal_BROJ").Value))
        a.Dispose()
        ' The difference feeds stock: 10 + (-1) = 9.
        Assert.Equal(9.0, Stock(KAVA, YearEnd))
        Assert.Equal(-1.0, D(Kartica(KAVA, YearEnd).Tables(5).Rows.Cast(Of DataRow).Single()("is_kol_razlika")))
        Dim list = ListTables("Skladiste_Get_INVENTURA_LIST", YearStart, YearEnd)
        ' The list carries the negative difference values in the header, the purchase recap and
        ' the retail recap.
        Assert.Equal(-12.5, D(list.Tables(0).Rows(0)("iz_mpc")))
        Assert.Equal(-6.0, D(list.Tables(1).Rows(0)("OSNOVICA")))
        Assert.Equal(-12.5, D(list.Tables(2).Rows(0)("TOTAL")))
        ' Reopening removes the difference from stock, so Kava goes back to 10, and INIT returns
        ' the reopened stock-take's lines.
        Assert.Equal(1, WriteMode("Skladiste_Set_INVENTURA_WRITE_MODE", "@iz_id_pk", id))
        Assert.Equal(10.0, Stock(KAVA, YearEnd))
        Assert.Equal(-1.0, D(Init("Skladiste_Get_INIT_INVENTURA", nr).Tables(1).Rows(0)("is_kol_razlika")))
        Run("Skladiste_Delete_INVENTURA_ALL", "@iz_id_pk", SqlDbType.Int, 10, IntDb(id))
        Assert.Equal(0, Fill("Skladiste_Get_INVENTURA_BY_ID", "@iz_id_pk", SqlDbType.Int, 10, IntDb(id)).Tables(0).Rows.Count)
    End Sub

    ''' <summary>DBase_Skladiste_Insert_ZPC / _Update_ZPC: one line, stock qty x (new - old) as the charge.</summary>
    Private Function SaveZpc(id As Integer, broj As Integer, nadnevak As Date, posted As Boolean, ar As Integer, kol As Double,
                             oldMpc As Double, newMpc As Double) As Integer
        ' Clone copies only the columns, so the table sent holds just the one line built here and
        ' none of any open document's lines. The 0 for the ByRef number is discarded.
        Dim lines = Init("Skladiste_Get_INIT_PROMJENA_CIJENE", 0).Tables(1).Clone()
        Dim r = lines.NewRow()
        r("pcs_ar_id_fk") = ar : r("pcs_ar_old_price_vpc") = oldMpc / 1.25 : r("pcs_ar_old_pdv_id") = 1 : r("pcs_ar_old_price_mpc") = oldMpc
        r("pcs_ar_new_price_vpc") = newMpc / 1.25 : r("pcs_ar_new_pdv_id") = 1 : r("pcs_ar_new_price_mpc") = newMpc
        ' The charge is the stock quantity times the retail price change. 10 pcs from 12.50 to
        ' 15.00 gives +25.
        r("pcs_ar_kolicina_skladiste") = kol : r("pcs_ar_zaduzenje_mpc") = kol * (newMpc - oldMpc)
        ' The net is the charge/1.25 and the VAT is the charge x 0.2, the VAT share of a 25 %
        ' gross amount. For +25 that is 20 and 5.
        r("pcs_ar_zaduzenje_vpc") = kol * (newMpc - oldMpc) / 1.25 : r("pcs_ar_zaduzenje_pdv") = kol * (newMpc - oldMpc) * 0.2
        lines.Rows.Add(r)
        Dim p As New List(Of Object)
        If id = -1 Then
            p.AddRange({"out:@RetVal_ID", SqlDbType.Int, 12, Nothing, "out:@RetVal_BROJ", SqlDbType.Int, 12, Nothing})
            ' On insert with broj -1 the number parameter is left out and the procedure sets it.
            ' The later change below relies on this.
            If broj <> -1 Then p.AddRange({"@pcz_broj", SqlDbType.Int, 12, IntDb(broj)})
        Else
            ' On update, id and number are both sent, so the caller's broj is written.
            p.AddRange({"@pcz_id_pk", SqlDbType.Int, 10, IntDb(id), "@pcz_broj", SqlDbType.Int, 10, IntDb(broj)})
        End If
        p.AddRange({"@pcz_pr_id_fk", SqlDbType.Int, 12, IntDb(-1), "@pcz_nadnevak", SqlDbType.DateTime, 12, Dt(nadnevak),
                    "@pcz_description", SqlDbType.NVarChar, 50, Tx("Promjena cijene"),
                    "@pcz_zaduzenje_vpc", SqlDbType.Decimal, 12, kol * (newMpc - oldMpc) / 1.25,
                    "@pcz_zaduzenje_pdv", SqlDbType.Decimal, 12, kol * (newMpc - oldMpc) * 0.2,
                    "@pcz_zaduzenje_mpc", SqlDbType.Decimal, 12, kol * (newMpc - oldMpc), "@pcz_proknjizeno", SqlDbType.Bit, 1, posted,
                    "@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_PROMJENA_CIJENE(lines.DefaultView)})
        Dim a = Cmd(If(id = -1, "Skladiste_Insert_PROMJENA_CIJENE_ALL", "Skladiste_Update_PROMJENA_CIJENE_ALL"), p.ToArray())
        a.ExecuteScalar()
        If id = -1 Then id = CInt(a.Command.Parameters("@RetVal_ID").Value)
        a.Dispose()
        Return id
    End Function

    Private Function RetailPrice(ar As Integer) As Double
        ' Reads the article's stored retail price directly, to check whether posting changed it.
        Return D(Sql("SELECT ar_cijena_mpc_1 FROM ARTIKLI WHERE ar_id_pk = " & ar).Rows(0)(0))
    End Function

    <Fact>
    Public Sub Posting_a_price_change_records_its_value_difference_and_leaves_the_price_to_its_caller()
        Db = Fx.NewDatabase("zpc")
        PostedPrimka(Day1)
        Dim nr As Integer
        ' Opening the price-change form on an empty database offers number 1.
        Init("Skladiste_Get_INIT_PROMJENA_CIJENE", nr)
        Assert.Equal(1, nr)
        ' saved unposted, then posted through the update: 12.50 -> 15.00 on 10 pcs = +25.00; the article's price is set
        ' once, by the posting window (frm_Skladiste_ZPC_Item, primka, cjenik), not again by the procedure
        Dim id = SaveZpc(-1, -1, Day1.AddDays(1), False, KAVA, 10, 12.5, 15.0)
        SaveZpc(id, 1, Day1.AddDays(1), True, KAVA, 10, 12.5, 15.0)
        ' After posting, the article's price is still the seeded 12.50.
        Assert.Equal(12.5, RetailPrice(KAVA))
        ' a later change (from the price list, numbered by the procedure); the older posted one renumbered
        Dim later = SaveZpc(-1, -1, Day1.AddDays(2), True, KAVA, 10, 15.0, 14.0)
        Assert.Equal(2, CInt(Fill("Skladiste_Get_PROMJENA_CIJENE_BY_ID", "@pcz_id_pk", SqlDbType.Int, 10, IntDb(later)).Tables(0).Rows(0)("pcz_broj")))
        ' The first change is updated to number 5, and the article price is again left alone.
        SaveZpc(id, 5, Day1.AddDays(1), True, KAVA, 10, 12.5, 15.0)
        Assert.Equal(12.5, RetailPrice(KAVA))
        ' the card and the list show the value difference; the list recaps old and new retail value by VAT group
        Dim zpc = Kartica(KAVA, YearEnd).Tables(6)
        ' The card lists both changes in this order, +25 then -10.
        Assert.Equal({25.0, -10.0}, zpc.Rows.Cast(Of DataRow).Select(Function(x) D(x("pcs_ar_zaduzenje_mpc"))).ToArray())
        Dim list = ListTables("Skladiste_Get_PROMJENA_CIJENE_LIST", New DateTime(1900, 1, 1), New DateTime(2100, 1, 1))
        Assert.Equal(2, list.Tables(0).Rows.Count)
        ' The old retail value recap: 10 x 12.50 + 10 x 15.00.
        Assert.Equal(125.0 + 150.0, D(list.Tables(1).Rows(0)("TOTAL")))
        ' The new retail value recap: 10 x 15.00 + 10 x 14.00.
        Assert.Equal(150.0 + 140.0, D(list.Tables(2).Rows(0)("TOTAL")))
        ' reopened and cancelled
        Assert.Equal(1, WriteMode("Skladiste_Set_PROMJENA_CIJENE_WRITE_MODE", "@pcz_id_pk", later))
        Assert.Equal(later, CInt(Init("Skladiste_Get_INIT_PROMJENA_CIJENE", nr).Tables(0).Rows(0)("pcz_id_pk")))
        Assert.Equal(0, WriteMode("Skladiste_Set_PROMJENA_CIJENE_WRITE_MODE", "@pcz_id_pk", id))
        Run("Skladiste_Delete_PROMJENA_CIJENE_ALL", "@pcz_id_pk", SqlDbType.Int, 10, IntDb(later))
        ' After deleting the reopened change, only the first one remains on the card.
        Assert.Equal(1, Kartica(KAVA, YearEnd).Tables(6).Rows.Count)
    End Sub

    <Fact>
    Public Sub Purchase_order_is_opened_posted_listed_duplicated_reopened_and_cancelled()
        Db = Fx.NewDatabase("narudzbenica")
        Dim nr As Integer
        Dim ds = Init("Skladiste_Get_INIT_NARUDZBENICA", nr)
        Assert.Equal(1, nr)
        ' A purchase order line needs only the article and the quantity.
        Dim r = ds.Tables(1).NewRow()
        r("ns_artikal_id_fk") = SOK : r("ns_kolicina") = 24
        ds.Tables(1).Rows.Add(r)
        ' Insert returns the id and the number. Update sends -1 as the number, so the number stays
        ' whatever the procedure keeps.
        Dim save = Function(id As Integer, posted As Boolean, lines As DataTable) As Integer
                       Dim p As New List(Of Object)
                       If id = -1 Then
                           p.AddRange({"out:@RetVal_ID", SqlDbType.Int, 12, Nothing, "out:@RetVal_BROJ", SqlDbType.Int, 12, Nothing})
                       Else
                           p.AddRange({"@nz_id_pk", SqlDbType.Int, 10, IntDb(id), "@nz_broj", SqlDbType.Int, 10, IntDb(-1)})
                       End If
                       p.AddRange({"@nz_nadnevak", SqlDbType.DateTime, 12, Dt(Day1), "@nz_dj_id_fk", SqlDbType.Int, 10, IntDb(-1),
                                   "@nz_napomena", SqlDbType.NVarChar, 50, Tx(""), "@nz_flag", SqlDbType.Bit, 1, False,
                                   "@nz_proknjizeno", SqlDbType.Bit, 1, posted,
                                   "@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_NARUDZBENICA(lines.DefaultView)})
                       Dim a = Cmd(If(id = -1, "Skladiste_Insert_NARUDZBENICA_ALL", "Skladiste_Update_NARUDZBENICA_ALL"), p.ToArray())
                       a.ExecuteScalar()
                       If id = -1 Then id = CInt(a.Command.Parameters("@RetVal_ID").Value)
                       a.Dispose()
                       Return id
                   End Function
        ' Saved unposted, the order is open, and the next INIT returns it with the article name
        ' joined.
        Dim first = save(-1, False, ds.Tables(1))
        ds = Init("Skladiste_Get_INIT_NARUDZBENICA", nr)
        Assert.Equal(first, CInt(ds.Tables(0).Rows(0)("nz_id_pk")))
        Assert.Equal("Sok", CStr(ds.Tables(1).Rows(0)("ar_naziv")))
        save(first, True, ds.Tables(1))
        Dim list = ListTables("Skladiste_Get_NARUDZBENICA_ZAGLAVLJE", YearStart, YearEnd).Tables(0)
        Assert.Equal(1, CInt(list.Rows.Cast(Of DataRow).Single()("nz_broj")))
        ' StartOption_DUPLICIRAJ: the copy of the order gets the next number and waits in upis
        Dim copy = save(-1, False, Fill("Skladiste_Get_NARUDZBENICA_BY_ID", "@nz_id_pk", SqlDbType.Int, 10, IntDb(first)).Tables(1))
        ds = Init("Skladiste_Get_INIT_NARUDZBENICA", nr)
        Assert.Equal(2, CInt(ds.Tables(0).Rows(0)("nz_broj")))
        Assert.Equal(24.0, D(ds.Tables(1).Rows(0)("ns_kolicina")))
        ' While the copy is open, reopening the original is refused.
        Assert.Equal(0, WriteMode("Skladiste_Set_NARUDZBENICA_WRITE_MODE", "@nz_id_pk", first))
        Run("Skladiste_Delete_NARUDZBENICA_ALL", "@nz_id_pk", SqlDbType.Int, 10, IntDb(copy))
        ' Once the copy is deleted, the original can be reopened.
        Assert.Equal(1, WriteMode("Skladiste_Set_NARUDZBENICA_WRITE_MODE", "@nz_id_pk", first))
        ' A reopened order no longer appears in the header list.
        Assert.Equal(0, ListTables("Skladiste_Get_NARUDZBENICA_ZAGLAVLJE", YearStart, YearEnd).Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub Opening_stock_is_replaced_whole_and_carries_the_old_year_closing_stock_into_the_new_one()
        Db = Fx.NewDatabase("y1")
        Dim oldYear = Db
        PostedPrimka(Day1)
        Dim izLines = Init("Skladiste_Get_INIT_IZDATNICA", 0).Tables(1)
        AddIzdatnicaLine(izLines, KAVA, 3, 6.0, 12.5)
        SaveIzdatnica(-1, -1, Day1.AddDays(1), True, izLines)
        ' _PRIJENOS_SKLADISTA: the closing stock of the old year from each article's card ...
        Dim avg As Double
        ' A far end date gives the old year's closing stock, 7 Kava, and its average purchase
        ' price of 6.00.
        Dim kol = Stock(KAVA, New Date(2100, 1, 1), avg)
        Dim card = Kartica(KAVA, New Date(2100, 1, 1))
        ' The card agrees with the stock: the receipt line minus the issue line.
        Assert.Equal(kol, D(card.Tables(3).Rows(0)("ps_ar_kolicina")) - D(card.Tables(4).Rows(0)("is_kolicina")))
        ' ... written as the new year's opening stock (the new database gets the same articles through the copy script)
        Db = Fx.NewDatabase("y2")
        Dim ps = Fill("Skladiste_Get_POCETNO_STANJE").Tables(0)
        Assert.Equal(0, ps.Rows.Count)
        ' Two opening rows, Sok at 1 and Kava at the closing 7. Each is valued at 12.50 retail, 10
        ' net and 2.50 VAT per piece, with the old year's average as its purchase price.
        For Each row In {(SOK, 1.0), (KAVA, kol)}
            Dim r = ps.NewRow()
            r("ps_ar_id_fk") = row.Item1 : r("ps_pdv_id_fk") = 1 : r("ps_vpc_nabavna") = avg : r("ps_mpc") = 12.5 : r("ps_vpc") = 10
            r("ps_kolicina") = row.Item2 : r("ps_zaduzenje_mpc") = row.Item2 * 12.5 : r("ps_zaduzenje_vpc") = row.Item2 * 10
            r("ps_zaduzenje_pdv") = row.Item2 * 2.5
            ps.Rows.Add(r)
        Next
        ' Sends the whole opening table to the update procedure as one table-valued parameter.
        Dim update = Sub(t As DataTable)
                         Dim a = Cmd("Skladiste_Update_POCETNO_STANJE_ALL", "@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_POCETNO_STANJE(t.DefaultView))
                         a.ExecuteScalar()
                         a.Dispose()
                     End Sub
        update(ps)
        ' Delete only marks the row. The default view hides deleted rows, so the second update
        ' sends Kava alone and the stored opening stock is replaced with that one row.
        ps.Rows(0).Delete()
        update(ps)
        ps = Fill("Skladiste_Get_POCETNO_STANJE").Tables(0)
        Assert.Equal("Kava", CStr(ps.Rows.Cast(Of DataRow).Single()("ar_naziv")))
        ' Opening stock feeds both quantity and average: 7 pcs at a unit price of 6.00.
        Assert.Equal(7.0, Stock(KAVA, New Date(2027, 12, 31), avg))
        Assert.Equal(6.0, avg)
        ' The opening charge is 7 x 12.50 = 87.50, on the card and in the inventory book alike.
        Assert.Equal(87.5, D(Kartica(KAVA, New Date(2027, 12, 31)).Tables(1).Rows(0)("ps_zaduzenje_mpc")))
        Assert.Equal(87.5, D(Fill("Skladiste_Get_KNJIGA_POPISA", "@dateStart", SqlDbType.DateTime, 12, Dt(New Date(2000, 1, 1)),
                                  "@dateEnd", SqlDbType.DateTime, 12, Dt(YearEnd)).Tables(0).Rows(0)("ps_zaduzenje_mpc_total")))
        Assert.Equal(7.0, D(Fill("Skladiste_Get_STANJE_SKLADISTA_KOLICINE", "@dateStart", SqlDbType.DateTime, 12, Dt(YearStart),
                               "@dateEnd", SqlDbType.DateTime, 12, Dt(YearEnd)).Tables(5).Rows(0)("ps_kolicina")))
        ' The old year's database has its own opening table, which stayed empty.
        Db = oldYear
        Assert.Equal(0, Fill("Skladiste_Get_POCETNO_STANJE").Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub Inventory_book_and_card_sum_the_period_documents_and_the_sales()
        Db = Fx.NewDatabase("knjiga")
        PostedPrimka(Day1)
        ' two cash receipts on one day (one with a discount) and one paid by a company to the bank account (payment kind 3)
        Sql("INSERT INTO TVRTKE (tv_ime) VALUES ('Firma d.o.o.'); " &
            "INSERT INTO RACUN_ZAGLAVLJE (rz_broj, rz_broj_full, rz_vrijeme, rz_dan, rz_placanje_id_fk, rz_tvrtka_id_fk, rz_iznos, rz_iznos_bez_popusta, rz_pdv) VALUES " &
            "(1, '1-P1-1', '2026-02-03 08:00', '2026-02-03', 1, NULL, 25.00, 25.00, 5.00), " &
            "(2, '2-P1-1', '2026-02-03 09:00', '2026-02-03', 1, NULL, 11.25, 12.50, 2.25), " &
            "(3, '3-P1-1', '2026-02-03 10:00', '2026-02-03', 3, 1, 12.50, 12.50, 2.50); " &
            "INSERT INTO RACUN_STAVKE (rs_racun_id_fk, rs_artikal_id_fk, rs_kolicina, rs_cijena, rs_cijena_bez_popusta, rs_iznos, rs_iznos_bez_popusta, rs_pdv, rs_gpdv_id_fk) VALUES " &
            "(1, 1, 2, 12.50, 12.50, 25.00, 25.00, 5.00, 1), (2, 1, 1, 11.25, 12.50, 11.25, 12.50, 2.25, 1), (3, 1, 1, 12.50, 12.50, 12.50, 12.50, 2.50, 1)")
        ' The inventory book returns seven result sets. Table 1 holds receipt headers, table 4 the
        ' daily cash totals and table 5 the payments by company.
        Dim book = Fill("Skladiste_Get_KNJIGA_POPISA", "@dateStart", SqlDbType.DateTime, 12, Dt(New Date(2000, 1, 1)), "@dateEnd", SqlDbType.DateTime, 12, Dt(YearEnd))
        Assert.Equal(7, book.Tables.Count)
        Assert.Equal(150.0, D(book.Tables(1).Rows(0)("pr_zaduzenje_mpc")))
        Dim daily = book.Tables(4).Rows.Cast(Of DataRow).Single()
        ' The cash bills are summed for the day: 25 + 11.25 = 36.25, or 37.50 without the
        ' discount. VAT is 5 + 2.25 = 7.25, or 7.50 without the discount.
        Assert.Equal(36.25, D(daily("TOTAL")))
        Assert.Equal(37.5, D(daily("TOTAL_BEZ_POPUSTA")))
        Assert.Equal(7.25, D(daily("PDV")))
        Assert.Equal(7.5, D(daily("PDV_BEZ_POPUSTA")))
        ' The kind-3 bill is reported on its own, under the company's name.
        Dim virman = book.Tables(5).Rows.Cast(Of DataRow).Single()
        Assert.Equal("Firma d.o.o.", CStr(virman("tv_ime")))
        Assert.Equal(12.5, D(virman("TOTAL")))
        ' With the end before Day1, the receipt falls outside the book.
        Assert.Equal(0, Fill("Skladiste_Get_KNJIGA_POPISA", "@dateStart", SqlDbType.DateTime, 12, Dt(New Date(2000, 1, 1)),
                             "@dateEnd", SqlDbType.DateTime, 12, Dt(Day1.AddHours(-1))).Tables(1).Rows.Count)
        ' the sales reach the card, the stock and the stock report
        Assert.Equal(3, Kartica(KAVA, YearEnd).Tables(2).Rows.Count)
        ' Stock is 10 received minus 2 + 1 + 1 sold, which leaves 6.
        Assert.Equal(6.0, Stock(KAVA, YearEnd))
        Dim st = Fill("Skladiste_Get_STANJE_SKLADISTA_KOLICINE", "@dateStart", SqlDbType.DateTime, 12, Dt(YearStart), "@dateEnd", SqlDbType.DateTime, 12, Dt(YearEnd))
        Assert.Equal(4.0, D(st.Tables(3).Rows.Cast(Of DataRow).Single(Function(x) CInt(x("ar_id_pk")) = KAVA)("UtrosakKolicina")))
    End Sub

    <Fact>
    Public Sub Article_replacement_moves_only_the_chosen_document_kinds()
        Db = Fx.NewDatabase("zamjena")
        PostedPrimka(Day1)
        Dim izLines = Init("Skladiste_Get_INIT_IZDATNICA", 0).Tables(1)
        AddIzdatnicaLine(izLines, KAVA, 3, 6.0, 12.5)
        SaveIzdatnica(-1, -1, Day1.AddDays(1), True, izLines)
        ' Only the receipt flag is set, so only receipt lines move from Kava to Sok.
        Run("Skladiste_Set_ZAMJENA_ARTIKLA_SKLAD_DOKUMENTI", "@artikal_id_old", SqlDbType.Int, 12, KAVA, "@artikal_id_new", SqlDbType.Int, 12, SOK,
            "@use_primke", SqlDbType.Bit, 1, True)
        ' Kava's receipt line has moved, while its issue line stays.
        Assert.Equal(0, Kartica(KAVA, YearEnd).Tables(3).Rows.Count)
        Assert.Equal(1, Kartica(KAVA, YearEnd).Tables(4).Rows.Count)
        ' Sok now holds its own 5 plus Kava's 10 received.
        Assert.Equal(15.0, Stock(SOK, YearEnd))
    End Sub

End Class
