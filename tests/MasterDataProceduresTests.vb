' Tests of the master-data procedures (Osnovno_* in src/db_scripts/SQLQuery_CREATE_STORED_PROCEDURES.sql) under the
' SQL Server stand-in (stubs/SqlServer): each kind is inserted, listed (with and without the filters callers pass),
' read by id, updated, asked about before deletion and deleted through cls_db_DATABASE_API, with the parameter names,
' types, sizes and value conversions of the cls_db_DATABASE wrappers; plus the refusals the callers handle.
Imports System.Data
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text

''' <summary>One business-year database made from the scripts the way mod_DATABASE_YEAR_CURRENT makes it.</summary>
Public Class MasterDataDatabaseFixture
    Implements IDisposable

    ''' <summary>
    ''' Each connection setting comes from an environment variable and falls back to a fixed default
    ''' when that variable is unset, so the same tests run locally and in a pipeline without edits.
    ''' </summary>
    Public Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_PORT"), "1433")
    Public Shared ReadOnly User As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_USER"), "sa")
    Public Shared ReadOnly Password As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_PASSWORD"), "standin")
    ''' <summary>
    ''' CallerFilePath gives the compile-time path of this source file; taking the directory twice
    ''' climbs from the tests folder to the repository root, which is where the stubs and
    ''' src/db_scripts paths are resolved from.
    ''' </summary>
    Private Shared ReadOnly Root As String = Path.GetDirectoryName(Path.GetDirectoryName(ThisFile()))
    ''' <summary>
    ''' The process id makes the database name unique per test run, so two runs on one server do not
    ''' drop each other's database.
    ''' </summary>
    Public ReadOnly Name As String = "MasterDataTest_" & Process.GetCurrentProcess().Id

    Public Sub New()
        ' The start script is run through bash with the path quoted, so a root path containing
        ' spaces still reaches the script as one argument.
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(Root, "stubs", "SqlServer", "start") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Process.Start(psi)
            ' Both streams are read to the end before waiting, and the text is kept only to
            ' explain a non-zero exit in the thrown message.
            Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New Exception("stubs/SqlServer/start failed: " & output)
        End Using
        ' A database left behind by an earlier run with the same process id is dropped first, so
        ' CREATE DATABASE cannot fail on an existing name.
        Execute("master", "DROP DATABASE IF EXISTS " & Name)
        Execute("master", "CREATE DATABASE [" & Name & "]")
        ' The three scripts are joined with a GO line between them so each script's last batch
        ' ends before the next script's first one begins.
        Dim text = Script("SQLQuery_CREATE_TABLES.sql") & vbCrLf & "GO" & vbCrLf & Script("SQLQuery_CREATE_DATA_TYPES.sql") & vbCrLf & "GO" & vbCrLf &
                   Script("SQLQuery_CREATE_STORED_PROCEDURES.sql") & vbCrLf & "GO" & vbCrLf
        ' GO is a client-side batch separator, not T-SQL, so each batch is sent on its own; this
        ' matters because CREATE PROCEDURE must start its batch. For example, "A" & vbCrLf & "GO"
        ' & vbCrLf & "B" becomes "A#" & vbCrLf & "B", which splits into "A" and a CR/LF-led "B"
        ' that Trim reduces to "B".
        For Each b In text.Replace(vbCrLf & "GO", "#").Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            ' Pieces that are only whitespace, such as the text after the final GO, are skipped
            ' rather than sent as empty commands.
            If b.Trim <> "" Then Execute(Name, b.Trim)
        Next
        ' The fill script runs as one batch, with its GO lines turned into plain line breaks; it
        ' runs after the procedures exist, so the tables it fills are already there.
        Execute(Name, Script("SQLQuery_FILL_SYS_DATA.sql").Replace(vbCrLf & "GO", vbCrLf))
    End Sub

    ''' <summary>
    ''' The Optional default is never used by callers: the compiler supplies the path of the calling
    ''' source file.
    ''' </summary>
    Private Shared Function ThisFile(<CallerFilePath> Optional file As String = "") As String
        Return file
    End Function

    Private Shared Function Script(file As String) As String
        ' The scripts are decoded with the Windows code page 1250 rather than as UTF-8, so the
        ' accented letters in their names and data arrive as the script files store them.
        Return IO.File.ReadAllText(Path.Combine(Root, "src", "db_scripts", file), Encoding.GetEncoding(1250))
    End Function

    ''' <summary>
    ''' Builds a fresh API object per call against the given database on the local server at the
    ''' configured port. The SQL text is either a whole script or a stored procedure name, depending
    ''' on which Initialize method the caller uses next.
    ''' </summary>
    Public Shared Function Api(database As String, sql As String) As cls_db_DATABASE_API
        Dim a As New cls_db_DATABASE_API(New cls_settings_dbase("127.0.0.1," & Port, database, User, Password, 0).v_CONNECTION_STRING)
        ' The command is cleared before the SQL is set, so the Initialize call that follows builds
        ' a new command from this SQL.
        a.Command = Nothing
        a.SQL = sql
        Return a
    End Function

    ''' <summary>As cls_db_DATABASE.DBase_EXECUTE_SQL_SCRIPT.</summary>
    Public Shared Sub Execute(database As String, sql As String)
        ' The command is prepared as a script and run through the same execute method the
        ' stored-procedure path uses.
        Dim a = Api(database, sql)
        a.InitializeCommand_SQLscript()
        a.ExecuteStoredProcedure()
        a.Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs after every test of the class has finished, so nothing a test inserted outlives the
        ' run.
        Execute("master", "DROP DATABASE IF EXISTS " & Name)
    End Sub
End Class

''' <summary>
''' xUnit builds one fixture for the whole class, so all tests share a single database. That is why
''' the assertions look rows up by their own ids, use Contains, or filter lists down to the ids a
''' test created, and never count whole tables.
''' </summary>
Public Class MasterDataProceduresTests
    Implements IClassFixture(Of MasterDataDatabaseFixture)

    Private ReadOnly Db As MasterDataDatabaseFixture

    Public Sub New(fixture As MasterDataDatabaseFixture)
        Db = fixture
    End Sub

    ' ---- the wrappers' way: a stored procedure, parameters as (name, SqlDbType, size, value) ----

    Private Function Cmd(proc As String, ParamArray p() As Object) As cls_db_DATABASE_API
        ' Parameters arrive flattened in groups of four, as name, SqlDbType, size and value. For
        ' example, {"@ga_name", NVarChar, 20, "x", "@ga_order_index", Int, 10, 1} gives two
        ' AddParameter calls at i = 0 and i = 4, so the array length must be a multiple of four.
        Dim a = MasterDataDatabaseFixture.Api(Db.Name, proc)
        a.InitializeCommand()
        For i = 0 To p.Length - 1 Step 4
            a.AddParameter(CStr(p(i)), CType(p(i + 1), SqlDbType), CInt(p(i + 2)), p(i + 3))
        Next
        Return a
    End Function

    ''' <summary>
    ''' The insert procedures return the new primary key as the first column of their result, which
    ''' ExecuteScalar yields and this function turns into an Integer for the tests to reuse as an
    ''' id.
    ''' </summary>
    Private Function Scalar(proc As String, ParamArray p() As Object) As Integer
        Dim a = Cmd(proc, p)
        Dim r = a.ExecuteScalar()
        a.Dispose()
        Return r
    End Function

    Private Sub Run(proc As String, ParamArray p() As Object)
        Dim a = Cmd(proc, p)
        a.ExecuteStoredProcedure()
        a.Dispose()
    End Sub

    ''' <summary>
    ''' Procedures that return several result sets, such as the DeleteInfo ones, arrive as several
    ''' tables in one DataSet; Tables(0) holds the first result set.
    ''' </summary>
    Private Function Fill(proc As String, ParamArray p() As Object) As DataSet
        Dim a = Cmd(proc, p)
        Dim ds As New DataSet
        a.FillDataSet(ds, "list")
        a.Dispose()
        Return ds
    End Function

    Private Function Table(proc As String, ParamArray p() As Object) As DataTable
        Return Fill(proc, p).Tables(0)
    End Function

    Private Sub Sql(text As String)
        MasterDataDatabaseFixture.Execute(Db.Name, text)
    End Sub

    Private Shared Function Tx(v As Object) As Object
        ' Runs the application's text conversion used by the wrappers, so each parameter value
        ' reaches the procedure in the form the program sends.
        Return mod_convert_data_APP_To_DB_Get_TEXT(v)
    End Function

    Private Shared Function Nr(v As Object) As Object
        ' The integer conversion turns -1 into NULL, as the group, price and company assertions
        ' below show, so -1 means "none" wherever an id or optional number passes through Nr.
        Return mod_convert_data_APP_To_DB_Get_INTEGER(v)
    End Function

    Private Shared Function Ids(tbl As DataTable, column As String) As Integer()
        ' Each cell is converted with CInt, so a NULL in the chosen column throws; callers only
        ' use key columns here.
        Return tbl.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(column))).ToArray()
    End Function

    ''' <summary>DelInfo rows as "Dokument=Broj".</summary>
    Private Shared Function Uses(tbl As DataTable) As String()
        ' Each row is joined into one "Dokument=Broj" string, so a whole usage table can be
        ' compared to an expected array in a single assertion.
        Return tbl.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Dokument")) & "=" & CInt(r("Broj"))).ToArray()
    End Function

    Private Shared Function Refusal(action As Action) As String
        ' ThrowsAny also accepts derived exception types, so the tests only check that the message
        ' names the refusing constraint, not which exception class the API raised.
        Return Assert.ThrowsAny(Of Exception)(action).Message
    End Function

    ' DBase_Insert_ARTIKLI / DBase_Update_ARTIKLI
    Private Function SaveArtikal(a As cls_osn_ARTIKAL_Item) As Integer
        Dim p As New List(Of Object)
        If a.id <> -1 Then p.AddRange({"@ar_id_pk", SqlDbType.Int, 10, Nr(a.id)})
        ' cijena_vpc, povratna_naknada and active are passed without a conversion, so a -1 in
        ' those fields is sent as -1 rather than NULL, unlike the other prices that go through Nr.
        p.AddRange({"@ar_sifra", SqlDbType.NVarChar, 15, Tx(a.sifra), "@ar_kpd_sifra", SqlDbType.NVarChar, 10, Tx(a.sifra_KPD),
                    "@ar_barcode", SqlDbType.NVarChar, 30, Tx(a.barcode), "@ar_naziv", SqlDbType.NVarChar, 50, Tx(a.naziv),
                    "@ar_jmj", SqlDbType.NVarChar, 5, Tx(a.jmj), "@ar_pdv_fk", SqlDbType.Int, 10, Nr(a.pdv_id),
                    "@ar_cijena_vpc", SqlDbType.Decimal, 12, a.cijena_vpc, "@ar_cijena_mpc_1", SqlDbType.Decimal, 12, Nr(a.cijena_mpc_1),
                    "@ar_cijena_mpc_2", SqlDbType.Decimal, 12, Nr(a.cijena_mpc_2), "@ar_cijena_mpc_3", SqlDbType.Decimal, 12, Nr(a.cijena_mpc_3),
                    "@ar_min_kol", SqlDbType.Decimal, 12, Nr(a.min_kol_skladiste), "@ar_grupa_fk", SqlDbType.Int, 10, Nr(a.grupa_id),
                    "@ar_povratna_naknada", SqlDbType.Decimal, 10, a.povratna_naknada, "@ar_description", SqlDbType.NVarChar, 300, Tx(a.opis),
                    "@ar_color_index", SqlDbType.Int, 10, Nr(a.index_color), "@ar_size_index", SqlDbType.Int, 10, Nr(a.index_size),
                    "@ar_is_active", SqlDbType.Bit, 1, a.active, "@ar_kat_id_fk", SqlDbType.Int, 10, Nr(a.Kategorija_ID),
                    "@ar_kalo", SqlDbType.Int, 10, Nr(a.kalo)})
        If a.id = -1 Then Return Scalar("Osnovno_Insert_ARTIKLI", p.ToArray())
        Run("Osnovno_Update_ARTIKLI", p.ToArray())
        Return a.id
    End Function

    Private Shared Function Artikal(sifra As String, naziv As String, barcode As String, grupa As Integer, active As Boolean, kat As Integer) As cls_osn_ARTIKAL_Item
        ' Builds an article with fixed prices and VAT group 1; cijena_mpc_2 and index_size of -1
        ' are sent as NULL, and a grupa of -1 leaves the article without a group.
        Return New cls_osn_ARTIKAL_Item With {.sifra = sifra, .naziv = naziv, .barcode = barcode, .jmj = "kom", .pdv_id = 1,
            .cijena_vpc = 8, .cijena_mpc_1 = 10, .cijena_mpc_2 = -1, .cijena_mpc_3 = 9.5, .grupa_id = grupa, .index_color = 2,
            .index_size = -1, .active = active, .Kategorija_ID = kat, .kalo = 0}
    End Function

    ' DBase_Get_ARTIKLI_LISTA: a filter is sent only when set
    Private Function Artikli(Optional barcode As String = "", Optional sifra As String = "", Optional id As Integer = -1,
                             Optional kat As Integer = -1, Optional grupa As Integer = -1, Optional active As Integer = -1) As DataTable
        ' Each filter is added only when it differs from its default, so Artikli() with no
        ' arguments sends no parameters and lists every article.
        Dim p As New List(Of Object)
        If barcode <> "" Then p.AddRange({"@ar_barcode", SqlDbType.NVarChar, 30, Tx(barcode)})
        If sifra <> "" Then p.AddRange({"@ar_sifra", SqlDbType.NVarChar, 15, Tx(sifra)})
        If id <> -1 Then p.AddRange({"@ar_id_pk", SqlDbType.Int, 12, Nr(id)})
        If kat <> -1 Then p.AddRange({"@ar_kat_id_fk", SqlDbType.Int, 12, Nr(kat)})
        If grupa <> -1 Then p.AddRange({"@ar_grupa_fk", SqlDbType.Int, 12, Nr(grupa)})
        ' active = 1 sends only the DA flag and active = 2 sends only the NE flag; any other value
        ' sends neither, so both active and inactive articles come back.
        If active = 1 Then p.AddRange({"@ar_is_active_DA", SqlDbType.Bit, 1, True})
        If active = 2 Then p.AddRange({"@ar_is_active_NE", SqlDbType.Bit, 1, True})
        Return Table("Osnovno_Get_ARTIKLI", p.ToArray())
    End Function

    <Fact>
    Public Sub Articles_with_barcodes_KPD_code_prices_and_VAT_group_round_trip()
        ' The new group's id is reused below both as the article's group and as a list filter.
        Dim grupa = Scalar("Osnovno_Insert_GRUPE_ARTIKALA", "@ga_name", SqlDbType.NVarChar, 20, Tx("Pića"), "@ga_order_index", SqlDbType.Int, 10, Nr(1))
        Dim a = Artikal("A100", "Kava s mlijekom", "3850000000017", grupa, True, 1)
        a.opis = "šalica" : a.sifra_KPD = "11.07.19"
        a.id = SaveArtikal(a)
        Dim b = Artikal("A101", "Dostava", "", -1, False, 2)
        b.id = SaveArtikal(b)
        ' Ids come from an increasing key, so the second insert gets a larger id than the first.
        Assert.True(a.id > 0 AndAlso b.id > a.id)
        ' The article id is declared as NVarChar for this parameter, as the barcode wrapper
        ' declares it. The returned value is the new barcode row's key.
        Assert.True(Scalar("Osnovno_Insert_ARTIKLI_BARKOD", "@arbk_ar_id_fk", SqlDbType.NVarChar, 15, Nr(a.id), "@arbk_ar_barcode", SqlDbType.NVarChar, 30, Tx("200001")) > 0)

        ' read by id: stored values and the joined group, VAT group and category
        Dim r = Artikli(id:=a.id).Rows(0)
        Assert.Equal({"A100", "Kava s mlijekom", "3850000000017", "šalica", "11.07.19", "Pića", "Roba", "DA"},
                     {r("ar_sifra"), r("ar_naziv"), r("ar_barcode"), r("ar_description"), r("ar_kpd_sifra"), r("ga_name"), r("syak_name"), r("ar_is_active_str")})
        ' A VAT rate of 25 comes back for pdv_id 1, the rate the fill script gives that VAT group.
        Assert.Equal({10D, 9.5D, 25D}, {CDec(r("ar_cijena_mpc_1")), CDec(r("ar_cijena_mpc_3")), CDec(r("gpdv_postotak"))})
        Assert.Equal(DBNull.Value, r("ar_cijena_mpc_2"))    ' -1 (no price) goes in as NULL
        Assert.True(CBool(r("ar_is_active")))

        ' each filter the callers pass
        Assert.Equal({a.id}, Ids(Artikli(barcode:="3850000000017"), "ar_id_pk"))
        Assert.Equal({b.id}, Ids(Artikli(sifra:="A101"), "ar_id_pk"))
        Assert.Equal({a.id}, Ids(Artikli(grupa:=grupa), "ar_id_pk"))
        Assert.Contains(a.id, Ids(Artikli(kat:=1), "ar_id_pk"))
        Assert.DoesNotContain(b.id, Ids(Artikli(kat:=1), "ar_id_pk"))
        Assert.DoesNotContain(b.id, Ids(Artikli(active:=1), "ar_id_pk"))
        ' Filtering with active:=2 keeps only inactive articles; narrowing to a and b leaves just
        ' b.
        Assert.Equal({b.id}, Ids(Artikli(active:=2), "ar_id_pk").Where(Function(x) x = a.id OrElse x = b.id).ToArray())
        ' With no filter both the active and the inactive article are listed.
        Assert.Equal(2, Ids(Artikli(), "ar_id_pk").Where(Function(x) x = a.id OrElse x = b.id).Count())
        ' A lookup by an extra barcode finds the article that owns it, together with the article's
        ' name.
        Dim bk = Table("Osnovno_Get_ARTIKLI_BAR_KODOVI_LISTA", "@arbk_ar_barcode", SqlDbType.NVarChar, 30, Tx("200001"))
        Assert.Equal("Kava s mlijekom", CStr(bk.Rows(0)("ar_naziv")))
        Assert.Equal(a.id, mod_convert_data_DB_To_APP_Get_INTEGER(bk.Rows(0)("arbk_ar_id_fk")))

        ' full update, price change, KPD code, VAT group move
        a.naziv = "Kava" : a.active = False : a.cijena_mpc_2 = 11.2
        SaveArtikal(a)
        ' The price-only update changes the VAT group and the wholesale and first retail prices
        ' while leaving the other fields as they are.
        Run("Osnovno_Update_ARTIKLI_CIJENA", "@ar_id_pk", SqlDbType.Int, 10, Nr(a.id), "@ar_pdv_fk", SqlDbType.Int, 10, Nr(2),
            "@ar_cijena_vpc", SqlDbType.Decimal, 12, 9.0, "@ar_cijena_mpc_1", SqlDbType.Decimal, 12, 10.17)
        Run("Osnovno_Update_ARTIKLI_KPD_SIFRA", "@ar_id_pk", SqlDbType.Int, 10, Nr(a.id), "@ar_kpd_sifra", SqlDbType.NVarChar, 10, Tx("56.30.10"))
        ' The VAT move acts on every article in group 2, not on one article: a, which was moved to
        ' group 2 just above, ends in group 3, as the assertion below shows.
        Run("Osnovno_Update_ARTIKLI_PDV_GRUPA", "@ar_pdv_fk_current", SqlDbType.Int, 10, 2, "@ar_pdv_fk_new", SqlDbType.Int, 10, 3)
        r = Artikli(id:=a.id).Rows(0)
        Assert.Equal({"Kava", "56.30.10", "NE"}, {r("ar_naziv"), r("ar_kpd_sifra"), r("ar_is_active_str")})
        Assert.Equal({11.2D, 9D, 10.17D, 3D}, {CDec(r("ar_cijena_mpc_2")), CDec(r("ar_cijena_vpc")), CDec(r("ar_cijena_mpc_1")), CDec(r("ar_pdv_fk"))})

        ' frm_Osnovno_ARTIKLI_List: nothing uses it -> both DelInfo tables empty; barcodes first, then the article
        Dim info = Fill("Osnovno_DeleteInfo_ARTIKLI", "@ar_id_pk", SqlDbType.Int, 10, Nr(a.id))
        Assert.Equal({0, 0}, {info.Tables(0).Rows.Count, info.Tables(1).Rows.Count})
        ' The article's barcodes are removed before the article itself, in the order the list form
        ' uses.
        Run("Osnovno_Delete_ARTIKLI_BAR_KODOVI_ALL", "@arbk_ar_id_fk", SqlDbType.Int, 12, Nr(a.id))
        Assert.Equal(0, Table("Osnovno_Get_ARTIKLI_BAR_KODOVI_LISTA", "@ar_id_pk", SqlDbType.Int, 12, Nr(a.id)).Rows.Count)
        ' With no documents or groups using it, the article delete succeeds and a read by id
        ' returns no rows.
        Run("Osnovno_Delete_ARTIKLI", "@ar_id_pk", SqlDbType.Int, 10, Nr(a.id))
        Assert.Equal(0, Artikli(id:=a.id).Rows.Count)
    End Sub

    <Fact>
    Public Sub Article_used_by_a_document_is_refused_and_one_in_a_touch_group_is_asked_about()
        Dim a = Artikal("B200", "Sok od naranče", "", -1, True, 1)
        a.id = SaveArtikal(a)
        ' The returned id of the new touch group is used as the group key when the article is
        ' linked below.
        Dim gt = Scalar("Osnovno_Insert_GRUPE_TOUCH_SCREEN", "@gt_name", SqlDbType.NVarChar, 30, Tx("Sokovi"), "@gt_order_index", SqlDbType.Int, 10, 1,
                        "@gt_color_index", SqlDbType.Int, 10, Nr(-1), "@gt_active", SqlDbType.Bit, 1, True)
        ' The order value is derived from the id, for example 20007 for an article with id 7.
        Run("Osnovno_Insert_GRUPE_TOUCH_SCREEN_ARTIKAL", "@gt_id_fk", SqlDbType.Int, 10, Nr(gt), "@ar_id_fk", SqlDbType.Int, 10, Nr(a.id), "@gt_ar_order", SqlDbType.Int, 10, 20000 + a.id)
        Dim info = Fill("Osnovno_DeleteInfo_ARTIKLI", "@ar_id_pk", SqlDbType.Int, 10, Nr(a.id))
        ' A touch group alone is not a document: it shows only in the second DelInfo table.
        Assert.Empty(Uses(info.Tables(0)))
        Assert.Equal({"Touch screen grupe=1"}, Uses(info.Tables(1)))

        ' Rows are written straight into the item tables with only the foreign-key columns set.
        ' Two goods-receipt items for the same article give Primke=2, and one receipt item gives
        ' Računi=1.
        Sql("INSERT INTO PRIMKA_STAVKE (ps_pr_id_fk, ps_ar_id_fk) VALUES (901, " & a.id & "), (901, " & a.id & "), (902, " & a.id & ");" &
            "INSERT INTO RACUN_STAVKE (rs_racun_id_fk, rs_artikal_id_fk) VALUES (903, " & a.id & ")")
        Assert.Equal({"Računi=1", "Primke=2"}, Uses(Fill("Osnovno_DeleteInfo_ARTIKLI", "@ar_id_pk", SqlDbType.Int, 10, Nr(a.id)).Tables(0)))
        ' The delete fails on the foreign key, and SQL Server's message for that failure contains
        ' "REFERENCE constraint". The next assertion shows the article is still there.
        Assert.Contains("REFERENCE constraint", Refusal(Sub() Run("Osnovno_Delete_ARTIKLI", "@ar_id_pk", SqlDbType.Int, 10, Nr(a.id))))
        Assert.Single(Artikli(id:=a.id).Rows)
    End Sub

    <Fact>
    Public Sub Article_groups_are_asked_about_and_their_articles_keep_going_without_a_group()
        ' The group's name and order index are set on insert and then changed by the update.
        Dim id = Scalar("Osnovno_Insert_GRUPE_ARTIKALA", "@ga_name", SqlDbType.NVarChar, 20, Tx("Hrana"), "@ga_order_index", SqlDbType.Int, 10, Nr(5))
        Run("Osnovno_Update_GRUPE_ARTIKALA", "@ga_id_pk", SqlDbType.Int, 10, Nr(id), "@ga_name", SqlDbType.NVarChar, 20, Tx("Topla hrana"), "@ga_order_index", SqlDbType.Int, 10, Nr(2))
        ' The group list has no id filter, so the row is picked out of the whole table with
        ' DataTable.Select.
        Dim row = Table("Osnovno_Get_GRUPE_ARTIKALA").Select("ga_id_pk = " & id)(0)
        Assert.Equal({"Topla hrana", "2"}, {CStr(row("ga_name")), CStr(row("ga_order_index"))})
        Dim a = Artikal("C300", "Sendvič", "", id, True, 1)
        a.id = SaveArtikal(a)

        ' A group that holds one article reports Artikli=1, yet its delete below still succeeds.
        Assert.Equal({"Artikli=1"}, Uses(Table("Osnovno_DeleteInfo_GRUPE_ARTIKALA", "@ga_id_pk", SqlDbType.Int, 10, Nr(id))))
        Run("Osnovno_Delete_GRUPE_ARTIKALA", "@ga_id_pk", SqlDbType.Int, 10, Nr(id))
        Assert.Empty(Table("Osnovno_Get_GRUPE_ARTIKALA").Select("ga_id_pk = " & id))
        ' After its group is deleted the article remains and its group column reads NULL.
        Assert.Equal(DBNull.Value, Artikli(id:=a.id).Rows(0)("ar_grupa_fk"))
    End Sub

    <Fact>
    Public Sub VAT_groups_in_use_cannot_be_deleted_until_their_articles_move()
        ' The rate is passed as a Double into a Decimal parameter, and the empty text is converted
        ' like every other text field.
        Dim pdv = Scalar("Osnovno_Insert_GRUPE_PDV", "@gpdv_name", SqlDbType.NVarChar, 20, Tx("PDV 10%"), "@gpdv_postotak", SqlDbType.Decimal, 12, 10.0,
                         "@gpdv_type", SqlDbType.Int, 10, Nr(1), "@gpdv_text_porezne_obveze", SqlDbType.NVarChar, 150, Tx(""))
        Run("Osnovno_Update_GRUPE_PDV", "@gpdv_id_pk", SqlDbType.Int, 10, Nr(pdv), "@gpdv_name", SqlDbType.NVarChar, 20, Tx("PDV 10,5%"),
            "@gpdv_postotak", SqlDbType.Decimal, 12, 10.5, "@gpdv_type", SqlDbType.Int, 10, Nr(2), "@gpdv_text_porezne_obveze", SqlDbType.NVarChar, 150, Tx("čl. 38"))
        Dim row = Table("Osnovno_Get_GRUPE_PDV").Select("gpdv_id_pk = " & pdv)(0)
        Assert.Equal({"PDV 10,5%", "čl. 38"}, {CStr(row("gpdv_name")), CStr(row("gpdv_text_porezne_obveze"))})
        ' The update stores 10.5 and type 2 exactly, and both read back as Decimal.
        Assert.Equal({10.5D, 2D}, {CDec(row("gpdv_postotak")), CDec(row("gpdv_type"))})

        Dim a = Artikal("D400", "Knjiga", "", -1, True, 1)
        a.pdv_id = pdv
        a.id = SaveArtikal(a)
        ' Setting a.pdv_id ties the article to the new VAT group, so DeleteInfo counts it as
        ' Artikli=1.
        Assert.Equal({"Artikli=1"}, Uses(Table("Osnovno_DeleteInfo_GRUPE_PDV", "@gpdv_id_pk", SqlDbType.Int, 10, Nr(pdv))))
        ' Unlike an article group, a VAT group that is still in use cannot be deleted.
        Assert.Contains("REFERENCE constraint", Refusal(Sub() Run("Osnovno_Delete_GRUPE_PDV", "@gpdv_id_pk", SqlDbType.Int, 10, Nr(pdv))))
        ' Moving the group's articles to VAT group 3 clears the usage; the ids go in without Nr
        ' because neither one is -1.
        Run("Osnovno_Update_ARTIKLI_PDV_GRUPA", "@ar_pdv_fk_current", SqlDbType.Int, 10, pdv, "@ar_pdv_fk_new", SqlDbType.Int, 10, 3)
        ' DeleteInfo now reports nothing, and the delete that follows succeeds.
        Assert.Empty(Uses(Table("Osnovno_DeleteInfo_GRUPE_PDV", "@gpdv_id_pk", SqlDbType.Int, 10, Nr(pdv))))
        Run("Osnovno_Delete_GRUPE_PDV", "@gpdv_id_pk", SqlDbType.Int, 10, Nr(pdv))
        Assert.Empty(Table("Osnovno_Get_GRUPE_PDV").Select("gpdv_id_pk = " & pdv))
    End Sub

    <Fact>
    Public Sub Touch_groups_hold_their_articles_in_order_and_take_them_along_when_deleted()
        Dim g As New cls_osn_GRUPA_TOUCH_SCREEN_Item With {.Naziv = "Pizze", .ShowIndex = 3, .ColorIndex = 4, .Aktivna = True}
        ' Order index and active flag go in without a conversion, while the colour index passes
        ' through Nr.
        g.ID = Scalar("Osnovno_Insert_GRUPE_TOUCH_SCREEN", "@gt_name", SqlDbType.NVarChar, 30, Tx(g.Naziv), "@gt_order_index", SqlDbType.Int, 10, g.ShowIndex,
                      "@gt_color_index", SqlDbType.Int, 10, Nr(g.ColorIndex), "@gt_active", SqlDbType.Bit, 1, g.Aktivna)
        ' The update renames the group, changes its order and colour, and sets it inactive, all of
        ' which the group row shows below.
        Run("Osnovno_Update_GRUPE_TOUCH_SCREEN", "@gt_id_pk", SqlDbType.Int, 10, Nr(g.ID), "@gt_name", SqlDbType.NVarChar, 30, Tx("Pizze i tijesta"),
            "@gt_order_index", SqlDbType.Int, 10, 4, "@gt_color_index", SqlDbType.Int, 10, Nr(5), "@gt_active", SqlDbType.Bit, 1, False)
        Dim active = Artikal("E500", "Margherita", "", -1, True, 1)
        active.id = SaveArtikal(active)
        Dim inactive = Artikal("E501", "Capricciosa", "", -1, False, 1)
        inactive.id = SaveArtikal(inactive)
        ' frm_Osnovno_GRUPE_TOUCH_ARTIKLI_List: all out, then the list in its order
        Run("Osnovno_Delete_GRUPE_TOUCH_SCREEN_ARTIKAL_ALL", "@gt_id_fk", SqlDbType.Int, 10, Nr(g.ID))
        Run("Osnovno_Insert_GRUPE_TOUCH_SCREEN_ARTIKAL", "@gt_id_fk", SqlDbType.Int, 10, Nr(g.ID), "@ar_id_fk", SqlDbType.Int, 10, Nr(inactive.id), "@gt_ar_order", SqlDbType.Int, 10, 1)
        Run("Osnovno_Insert_GRUPE_TOUCH_SCREEN_ARTIKAL", "@gt_id_fk", SqlDbType.Int, 10, Nr(g.ID), "@ar_id_fk", SqlDbType.Int, 10, Nr(active.id), "@gt_ar_order", SqlDbType.Int, 10, 2)

        ' The procedure returns groups in Tables(0) and group-article links in Tables(1), one row
        ' per link with the group id.
        Dim all = Fill("Osnovno_Get_GRUPE_TOUCH_SCREEN_ARTIKLI")
        Dim grp = all.Tables(0).Select("gt_id_pk = " & g.ID)(0)
        Assert.Equal({"Pizze i tijesta", "4", "5", "False"}, {CStr(grp("gt_name")), CStr(grp("gt_order_index")), CStr(grp("gt_color_index")), CStr(grp("gt_active"))})
        ' With order 1 for the inactive article and 2 for the active one, the links come back in
        ' that order.
        Assert.Equal({inactive.id, active.id}, all.Tables(1).Select("gt_id_pk = " & g.ID).Select(Function(x) CInt(x("ar_id_pk"))).ToArray())
        ' Passing @ar_is_active leaves out links to inactive articles, so only the active one
        ' remains in this group.
        Dim onlyActive = Fill("Osnovno_Get_GRUPE_TOUCH_SCREEN_ARTIKLI", "@ar_is_active", SqlDbType.Bit, 1, True).Tables(1)
        Assert.Equal({active.id}, onlyActive.Select("gt_id_pk = " & g.ID).Select(Function(x) CInt(x("ar_id_pk"))).ToArray())

        ' Removes one link by group and article, leaving only the active article in the group.
        Run("Osnovno_Delete_GRUPE_TOUCH_SCREEN_ARTIKAL", "@gt_id_fk", SqlDbType.Int, 10, Nr(g.ID), "@ar_id_fk", SqlDbType.Int, 10, Nr(inactive.id))
        ' Removes the article from every touch group at once; the article id is passed as a plain
        ' integer here.
        Run("Osnovno_Delete_GRUPE_TOUCH_SCREEN_BY_ARTIKAL_ID", "@ar_id_fk", SqlDbType.Int, 10, active.id)
        ' Re-adding the active article with order 7 leaves exactly one link, which DeleteInfo
        ' reports as Artikli=1.
        Run("Osnovno_Insert_GRUPE_TOUCH_SCREEN_ARTIKAL", "@gt_id_fk", SqlDbType.Int, 10, Nr(g.ID), "@ar_id_fk", SqlDbType.Int, 10, Nr(active.id), "@gt_ar_order", SqlDbType.Int, 10, 7)
        Assert.Equal({"Artikli=1"}, Uses(Table("Osnovno_DeleteInfo_TOUCH_SCREEN_GRUPE", "@gt_id_pk", SqlDbType.Int, 10, Nr(g.ID))))
        ' Deleting the group also removes its links, as both result tables show, while the linked
        ' article itself remains.
        Run("Osnovno_Delete_GRUPE_TOUCH_SCREEN", "@gt_id_pk", SqlDbType.Int, 10, Nr(g.ID))
        all = Fill("Osnovno_Get_GRUPE_TOUCH_SCREEN_ARTIKLI")
        Assert.Empty(all.Tables(0).Select("gt_id_pk = " & g.ID))
        Assert.Empty(all.Tables(1).Select("gt_id_pk = " & g.ID))
        Assert.Single(Artikli(id:=active.id).Rows)
    End Sub

    ' DBase_Insert_DJELATNIK / DBase_Update_DJELATNIK
    Private Function SaveDjelatnik(d As cls_osn_DJELATNIK_Item) As Integer
        Dim p As New List(Of Object)
        If d.ID <> -1 Then p.AddRange({"@dj_id_pk", SqlDbType.Int, 20, Nr(d.ID)})
        ' Dates go through the date conversion, which sends an unset date as NULL, as the end-date
        ' assertion below shows.
        p.AddRange({"@dj_name", SqlDbType.NVarChar, 30, Tx(d.Naziv), "@dj_oib", SqlDbType.NVarChar, 20, Tx(d.OIB), "@dj_sifra", SqlDbType.NVarChar, 10, Tx(d.Lozinka),
                    "@dj_barcode", SqlDbType.NVarChar, 30, Tx(d.BarCode), "@dj_adresa", SqlDbType.NVarChar, 30, Tx(d.Adresa), "@dj_mjesto", SqlDbType.NVarChar, 30, Tx(d.Mjesto),
                    "@dj_tel", SqlDbType.NVarChar, 15, Tx(d.Tel1), "@dj_mob", SqlDbType.NVarChar, 15, Tx(d.Tel2),
                    "@dj_work_start", SqlDbType.DateTime, 20, mod_convert_data_APP_To_DB_Get_DATE(d.Datum_PocetakRada),
                    "@dj_work_end", SqlDbType.DateTime, 20, mod_convert_data_APP_To_DB_Get_DATE(d.Datum_ZavrsetakRada), "@dj_active", SqlDbType.Bit, 1, d.Aktivan,
                    "@dj_note", SqlDbType.NVarChar, 40, Tx(d.Zabiljeska), "@dj_oznaka", SqlDbType.NVarChar, 20, Tx(d.Oznaka), "@dj_status", SqlDbType.NVarChar, 1, Tx(d.Status)})
        If d.ID = -1 Then Return Scalar("Osnovno_Insert_DJELATNICI", p.ToArray())
        Run("Osnovno_Update_DJELATNICI", p.ToArray())
        Return d.ID
    End Function

    Private Function Djelatnici(activeOnly As Boolean) As DataTable
        ' @active_only is sent only when the flag is true; without it every employee is listed.
        Return If(activeOnly, Table("Osnovno_Get_DJELATNICI", "@active_only", SqlDbType.Bit, 1, True), Table("Osnovno_Get_DJELATNICI"))
    End Function

    <Fact>
    Public Sub Employees_round_trip_and_one_who_issued_a_receipt_stays()
        Dim d As New cls_osn_DJELATNIK_Item With {.ID = -1, .Naziv = "Ana Anić", .OIB = "12345678903", .Lozinka = "4321", .BarCode = "DJ01", .Adresa = "Ilica 1",
            .Mjesto = "Zagreb", .Tel1 = "01", .Tel2 = "091", .Datum_PocetakRada = New Date(2024, 1, 2), .Aktivan = True, .Zabiljeska = "", .Oznaka = "ANA", .Status = "D"}
        d.ID = SaveDjelatnik(d)
        Dim row = Djelatnici(True).Select("dj_id_pk = " & d.ID)(0)
        ' The password comes back in dj_sifra, alongside the name, code, status and place.
        Assert.Equal({"Ana Anić", "4321", "ANA", "D", "Zagreb"}, {row("dj_name"), row("dj_sifra"), row("dj_oznaka"), row("dj_status"), row("dj_mjesto")})
        Assert.Equal(New Date(2024, 1, 2), CDate(row("dj_work_start")))
        Assert.Equal(DBNull.Value, row("dj_work_end"))     ' no end date (Date.MinValue) goes in as NULL

        d.Aktivan = False : d.Datum_ZavrsetakRada = New Date(2024, 6, 30) : d.Naziv = "Ana Horvat"
        SaveDjelatnik(d)
        ' After the update sets the employee inactive, the active-only list no longer contains
        ' them, while the full list below still does.
        Assert.Empty(Djelatnici(True).Select("dj_id_pk = " & d.ID))
        row = Djelatnici(False).Select("dj_id_pk = " & d.ID)(0)
        Assert.Equal({"Ana Horvat", "False"}, {CStr(row("dj_name")), CStr(row("dj_active"))})

        Assert.Empty(Uses(Table("Osnovno_DeleteInfo_DJELATNIK", "@dj_id_pk", SqlDbType.Int, 10, Nr(d.ID))))
        ' A receipt header with only a number and the employee key is enough to count as a use of
        ' the employee.
        Sql("INSERT INTO RACUN_ZAGLAVLJE (rz_broj, rz_djelatnik_id_fk) VALUES (1, " & d.ID & ")")
        Assert.Equal({"Računi=1"}, Uses(Table("Osnovno_DeleteInfo_DJELATNIK", "@dj_id_pk", SqlDbType.Int, 10, Nr(d.ID))))
        Assert.Contains("REFERENCE constraint", Refusal(Sub() Run("Osnovno_Delete_DJELATNICI", "@dj_id_pk", SqlDbType.Int, 10, Nr(d.ID))))

        ' Only name, password, code and active flag are set; every other text goes in through the
        ' text conversion.
        Dim free As New cls_osn_DJELATNIK_Item With {.ID = -1, .Naziv = "Ivo Ivić", .Lozinka = "5555", .Oznaka = "IVO", .Aktivan = True}
        free.ID = SaveDjelatnik(free)
        Run("Osnovno_Delete_DJELATNICI", "@dj_id_pk", SqlDbType.Int, 10, Nr(free.ID))
        Assert.Empty(Djelatnici(False).Select("dj_id_pk = " & free.ID))
    End Sub

    <Fact>
    Public Sub Suppliers_round_trip_and_one_with_a_goods_receipt_stays()
        ' Flattened parameter groups for one supplier. The value of @do_name sits at index 3,
        ' after its name, type and size at indexes 0 to 2.
        Dim dob As Object() = {"@do_name", SqlDbType.NVarChar, 50, Tx("Veletrgovina d.o.o."), "@do_maticni_broj", SqlDbType.NVarChar, 25, Tx("0123"),
            "@do_oib", SqlDbType.NVarChar, 25, Tx("98765432109"), "@do_adresa", SqlDbType.NVarChar, 50, Tx("Put 2"), "@do_mjesto", SqlDbType.NVarChar, 50, Tx("Split"),
            "@do_tel", SqlDbType.NVarChar, 15, Tx("021"), "@do_fax", SqlDbType.NVarChar, 15, Tx(""), "@do_ziro_racun", SqlDbType.NVarChar, 25, Tx("HR12"),
            "@do_kontakt_osoba", SqlDbType.NVarChar, 25, Tx("Marko"), "@do_kontakt_osoba_mob", SqlDbType.NVarChar, 15, Tx("098"), "@do_biljeska", SqlDbType.NVarChar, 40, Tx("")}
        Dim id = Scalar("Osnovno_Insert_DOBAVLJACI", dob)
        ' Changes only the name value in place before the update.
        dob(3) = Tx("Veletrgovina Split d.o.o.")
        ' The update takes the same parameters with the id group in front, which Concat builds
        ' from a four-item array and the insert array.
        Run("Osnovno_Update_DOBAVLJACI", {"@do_id_pk", SqlDbType.Int, 10, Nr(id)}.Concat(dob).ToArray())
        Dim row = Table("Osnovno_Get_DOBAVLJACI").Select("do_id_pk = " & id)(0)
        Assert.Equal({"Veletrgovina Split d.o.o.", "98765432109", "HR12", "Marko"}, {row("do_name"), row("do_oib"), row("do_ziro_racun"), row("do_kontakt_osoba")})
        ' The empty fax reads back as an empty string through the application's text conversion,
        ' whether or not it is stored as NULL.
        Assert.Equal("", mod_convert_data_DB_To_APP_Get_TEXT(row("do_fax")))

        Sql("INSERT INTO PRIMKA_ZAGLAVLJE (pr_sys_broj, pr_dobavljac_id_fk) VALUES (1, " & id & ")")
        Assert.Equal({"Primke=1"}, Uses(Table("Osnovno_DeleteInfo_DOBAVLJACI", "@do_id_pk", SqlDbType.Int, 10, Nr(id))))
        Assert.Contains("REFERENCE constraint", Refusal(Sub() Run("Osnovno_Delete_DOBAVLJACI", "@do_id_pk", SqlDbType.Int, 10, Nr(id))))
        ' Deleting the goods receipt clears the supplier's usage, so the next DeleteInfo is empty
        ' and the delete succeeds.
        Sql("DELETE FROM PRIMKA_ZAGLAVLJE WHERE pr_dobavljac_id_fk = " & id)
        Assert.Empty(Uses(Table("Osnovno_DeleteInfo_DOBAVLJACI", "@do_id_pk", SqlDbType.Int, 10, Nr(id))))
        Run("Osnovno_Delete_DOBAVLJACI", "@do_id_pk", SqlDbType.Int, 10, Nr(id))
        Assert.Empty(Table("Osnovno_Get_DOBAVLJACI").Select("do_id_pk = " & id))
    End Sub

    ' DBase_Insert_TVRTKE / DBase_Update_TVRTKE
    Private Function SaveTvrtka(t As cls_osn_TVRTKA_Item) As Integer
        Dim p As New List(Of Object)
        If t.ID <> -1 Then p.AddRange({"@tv_id_pk", SqlDbType.Int, 10, Nr(t.ID)})
        p.AddRange({"@tv_ime", SqlDbType.NVarChar, 100, Tx(t.Naziv), "@tv_adresa", SqlDbType.NVarChar, 50, Tx(t.Adresa), "@tv_mjesto", SqlDbType.NVarChar, 50, Tx(t.Mjesto),
                    "@tv_maticni_broj", SqlDbType.NVarChar, 25, Tx(t.MB), "@tv_oib", SqlDbType.NVarChar, 25, Tx(t.OIB), "@tv_porezni_broj", SqlDbType.NVarChar, 50, Tx(t.PorezniBroj),
                    "@tv_iban", SqlDbType.NVarChar, 30, Tx(t.IBAN), "@tv_tel", SqlDbType.NVarChar, 15, Tx(t.Tel), "@tv_adresa_broj", SqlDbType.NVarChar, 10, Tx(t.Adresa_Broj),
                    "@tv_email", SqlDbType.NVarChar, 50, Tx(t.EMail), "@tv_kontakt_osoba", SqlDbType.NVarChar, 20, Tx(t.KontaktOsoba),
                    "@tv_mjesto_postanski_broj", SqlDbType.NVarChar, 10, Tx(t.Mjesto_PostanskiBroj), "@tv_sifra", SqlDbType.NVarChar, 30, Tx(t.Sifra),
                    "@tv_odgoda_placanja", SqlDbType.Int, 10, t.BrDanaOdgode, "@tv_stop_tvrtka", SqlDbType.Bit, 1, t.StopLista,
                    "@tv_state", SqlDbType.NVarChar, 50, Tx(t.Drzava), "@tv_note", SqlDbType.NVarChar, 40, Tx(t.Zabiljeska)})
        If t.ID = -1 Then Return Scalar("Osnovno_Insert_TVRTKE", p.ToArray())
        Run("Osnovno_Update_TVRTKE", p.ToArray())
        Return t.ID
    End Function

    ' DBase_Insert_NARUCITELJI / DBase_Update_NARUCITELJI
    Private Function SaveOsoba(o As cls_osn_OSOBA_Item) As Integer
        Dim p As New List(Of Object)
        If o.ID <> -1 Then p.AddRange({"@na_id_pk", SqlDbType.Int, 10, Nr(o.ID)})
        p.AddRange({"@na_ime", SqlDbType.NVarChar, 100, Tx(o.Naziv), "@na_oib", SqlDbType.NVarChar, 15, Tx(o.OIB), "@na_tvrtka_fk", SqlDbType.Int, 10, Nr(o.Tvrtka_ID),
                    "@na_djelatno_mjesto", SqlDbType.NVarChar, 20, Tx(o.DjelatnoMjesto), "@na_tel_u_tvrtci", SqlDbType.NVarChar, 15, Tx(o.Tel_poslovni),
                    "@na_tel", SqlDbType.NVarChar, 15, Tx(o.Tel_privatni), "@na_mob", SqlDbType.NVarChar, 15, Tx(o.Mobitel), "@na_kucna_adresa", SqlDbType.NVarChar, 25, Tx(o.Adresa),
                    "@na_adresa_broj", SqlDbType.NVarChar, 10, Tx(o.Adresa_broj), "@na_mjesto", SqlDbType.NVarChar, 25, Tx(o.Mjesto),
                    "@na_mjesto_postanski_broj", SqlDbType.NVarChar, 10, Tx(o.PostanskiBroj), "@na_state", SqlDbType.NVarChar, 50, Tx(o.Drzava),
                    "@na_porezni_broj", SqlDbType.NVarChar, 50, Tx(o.PorezniBroj), "@na_biljeska", SqlDbType.NVarChar, 40, Tx(o.Zabiljeska)})
        If o.ID = -1 Then Return Scalar("Osnovno_Insert_NARUCITELJI", p.ToArray())
        Run("Osnovno_Update_NARUCITELJI", p.ToArray())
        Return o.ID
    End Function

    <Fact>
    Public Sub Companies_and_their_persons_round_trip_and_are_kept_while_used()
        Dim t As New cls_osn_TVRTKA_Item With {.ID = -1, .Naziv = "Obrt Štefica", .Adresa = "Glavna", .Adresa_Broj = "3", .Mjesto = "Osijek", .OIB = "11111111111",
            .IBAN = "HR1723600001101234565", .Sifra = "K1", .BrDanaOdgode = 15, .StopLista = False, .Drzava = "HR", .EMail = "a@b.hr"}
        t.ID = SaveTvrtka(t)
        Dim other As New cls_osn_TVRTKA_Item With {.ID = -1, .Naziv = "Druga tvrtka", .BrDanaOdgode = 0}
        other.ID = SaveTvrtka(other)
        ' Changing the delay, stop flag and note before saving again checks that the update writes
        ' those fields.
        t.BrDanaOdgode = 30 : t.StopLista = True : t.Zabiljeska = "kasni"
        SaveTvrtka(t)
        ' read by id (DBase_Get_TVRTKE_LISTA(Tvrtka_ID)) and the whole list (-1)
        Dim one = Table("Osnovno_Get_TVRTKE", "@tv_id_pk", SqlDbType.Int, 10, Nr(t.ID))
        Assert.Single(one.Rows)
        Assert.Equal({"Obrt Štefica", "HR1723600001101234565", "30", "True", "kasni"},
                     {CStr(one.Rows(0)("tv_ime")), CStr(one.Rows(0)("tv_iban")), CStr(one.Rows(0)("tv_odgoda_placanja")), CStr(one.Rows(0)("tv_stop_tvrtka")), CStr(one.Rows(0)("tv_note"))})
        Assert.Contains(other.ID, Ids(Table("Osnovno_Get_TVRTKE"), "tv_id_pk"))

        Dim o As New cls_osn_OSOBA_Item With {.ID = -1, .Naziv = "Petra Perić", .OIB = "22222222222", .Tvrtka_ID = t.ID, .Mobitel = "099", .Mjesto = "Osijek"}
        o.ID = SaveOsoba(o)
        Dim alone As New cls_osn_OSOBA_Item With {.ID = -1, .Naziv = "Bez tvrtke", .Tvrtka_ID = -1}
        alone.ID = SaveOsoba(alone)
        o.DjelatnoMjesto = "nabava"
        SaveOsoba(o)
        ' Filtering by company returns only that company's persons, each joined with the company
        ' name.
        Dim ofCompany = Table("Osnovno_Get_NARUCITELJI", "@na_tvrtka_fk", SqlDbType.Int, 10, Nr(t.ID))
        Assert.Equal({o.ID}, Ids(ofCompany, "na_id_pk"))
        Assert.Equal({"Petra Perić", "nabava", "Obrt Štefica"}, {ofCompany.Rows(0)("na_ime"), ofCompany.Rows(0)("na_djelatno_mjesto"), ofCompany.Rows(0)("tv_ime")})
        Dim everyone = Table("Osnovno_Get_NARUCITELJI")
        ' The person saved with Tvrtka_ID -1 reads back with a NULL company key.
        Assert.Equal(DBNull.Value, everyone.Select("na_id_pk = " & alone.ID)(0)("na_tvrtka_fk"))

        ' a company with its persons or its receipts is refused; a person on an offer too
        Assert.Equal({"Osobe=1"}, Uses(Table("Osnovno_DeleteInfo_TVRTKE", "@tv_id_pk", SqlDbType.Int, 10, Nr(t.ID))))
        Assert.Contains("REFERENCE constraint", Refusal(Sub() Run("Osnovno_Delete_TVRTKE", "@tv_id_pk", SqlDbType.Int, 10, Nr(t.ID))))
        ' One offer header points at both the company and the person, so both now count as in use.
        Sql("INSERT INTO PONUDA_ZAGLAVLJE (pnz_broj, pnz_tv_id_fk, pnz_na_id_fk) VALUES (1, " & t.ID & ", " & o.ID & ")")
        Assert.Equal({"Ponude=1"}, Uses(Table("Osnovno_DeleteInfo_NARUCITELJI", "@na_id_pk", SqlDbType.Int, 10, Nr(o.ID))))
        Assert.Contains("REFERENCE constraint", Refusal(Sub() Run("Osnovno_Delete_NARUCITELJI", "@na_id_pk", SqlDbType.Int, 10, Nr(o.ID))))
        Assert.Empty(Uses(Table("Osnovno_DeleteInfo_NARUCITELJI", "@na_id_pk", SqlDbType.Int, 10, Nr(alone.ID))))
        Run("Osnovno_Delete_NARUCITELJI", "@na_id_pk", SqlDbType.Int, 10, Nr(alone.ID))
        Assert.Empty(Table("Osnovno_Get_NARUCITELJI").Select("na_id_pk = " & alone.ID))
        ' The second company has no persons and no documents, so DeleteInfo is empty and its
        ' delete succeeds.
        Assert.Empty(Uses(Table("Osnovno_DeleteInfo_TVRTKE", "@tv_id_pk", SqlDbType.Int, 10, Nr(other.ID))))
        Run("Osnovno_Delete_TVRTKE", "@tv_id_pk", SqlDbType.Int, 10, Nr(other.ID))
        ' Reading the deleted id returns an empty table rather than failing.
        Assert.Empty(Table("Osnovno_Get_TVRTKE", "@tv_id_pk", SqlDbType.Int, 10, Nr(other.ID)).Rows)
    End Sub

    <Fact>
    Public Sub Dispatch_places_round_trip_and_one_on_a_goods_issue_stays()
        ' The new dispatch place's id is used below for the update, the usage check and the
        ' delete.
        Dim id = Scalar("Osnovno_Insert_MJESTA_OTPREME", "@mo_oznaka", SqlDbType.NVarChar, 20, Tx("Skladište 2"), "@mo_note", SqlDbType.NVarChar, 20, Tx(""))
        Run("Osnovno_Update_MJESTA_OTPREME", "@mo_id_pk", SqlDbType.Int, 10, Nr(id), "@mo_oznaka", SqlDbType.NVarChar, 20, Tx("Skladište B"), "@mo_note", SqlDbType.NVarChar, 20, Tx("podrum"))
        Dim row = Table("Osnovno_Get_MJESTA_OTPREME").Select("mo_id_pk = " & id)(0)
        Assert.Equal({"Skladište B", "podrum"}, {CStr(row("mo_oznaka")), CStr(row("mo_note"))})
        ' A goods-issue header that names this place makes it count as in use, as Izdatnice=1.
        Sql("INSERT INTO IZDATNICA_ZAGLAVLJE (iz_broj, iz_mo_id_fk) VALUES (1, " & id & ")")
        Assert.Equal({"Izdatnice=1"}, Uses(Table("Osnovno_DeleteInfo_MJESTA_OTPREME", "@mo_id_pk", SqlDbType.Int, 10, Nr(id))))
        Assert.Contains("REFERENCE constraint", Refusal(Sub() Run("Osnovno_Delete_MJESTA_OTPREME", "@mo_id_pk", SqlDbType.Int, 10, Nr(id))))
        Dim free = Scalar("Osnovno_Insert_MJESTA_OTPREME", "@mo_oznaka", SqlDbType.NVarChar, 20, Tx("Kuhinja"), "@mo_note", SqlDbType.NVarChar, 20, Tx(""))
        Run("Osnovno_Delete_MJESTA_OTPREME", "@mo_id_pk", SqlDbType.Int, 10, Nr(free))
        ' Of the two places this test made, only the used one remains; other tests' rows are
        ' filtered out by id.
        Assert.Equal({id}, Ids(Table("Osnovno_Get_MJESTA_OTPREME"), "mo_id_pk").Where(Function(x) x = id OrElse x = free).ToArray())
    End Sub

    ' DBase_Insert_NACINI_PLACANJA (@RetVal) / DBase_Update_NACINI_PLACANJA, both run through FillDataSet
    Private Function SaveNacinPlacanja(n As cls_osn_VRSTA_PLACANJA_Item) As Integer
        Dim a = MasterDataDatabaseFixture.Api(Db.Name, If(n.ID = -1, "Osnovno_Insert_NACINI_PLACANJA", "Osnovno_Update_NACINI_PLACANJA"))
        a.InitializeCommand()
        ' Insert and update differ in their first parameter: the insert declares @RetVal as
        ' output, while the update passes the key in @np_id_pk.
        If n.ID = -1 Then a.AddParameter_Output("@RetVal", SqlDbType.Int, 12, DBNull.Value) Else a.AddParameter("@np_id_pk", SqlDbType.Int, 10, Nr(n.ID))
        a.AddParameter("@np_name", SqlDbType.NVarChar, 20, Tx(n.Naziv))
        a.AddParameter("@np_category_fk", SqlDbType.Int, 10, Nr(n.Kategorija_ID))
        ' The commission goes through Nr only on insert, so on update a value of -1 would be sent
        ' as -1.
        a.AddParameter("@np_kar_provizija", SqlDbType.Decimal, 12, If(n.ID = -1, Nr(n.Provizija), n.Provizija))
        a.AddParameter("@np_sort", SqlDbType.Int, 10, Nr(n.SortIndex))
        a.AddParameter("@np_index", SqlDbType.Int, 10, Nr(n.Index))
        ' The active flag is declared Int and its value passes through the DB-to-app Boolean
        ' conversion.
        a.AddParameter("@np_active", SqlDbType.Int, 10, mod_convert_data_DB_To_APP_Get_BOOLEAN(n.Is_Active))
        a.FillDataSet(New DataSet, "NpInfo")
        ' The output value is read only after the command has run; a NULL there gives -1, and an
        ' update simply returns the id it was given.
        Dim id = If(n.ID = -1, If(a.Command.Parameters("@RetVal").Value Is DBNull.Value, -1, CInt(a.Command.Parameters("@RetVal").Value)), n.ID)
        a.Dispose()
        Return id
    End Function

    Private Function NaciniPlacanja(isActive As Integer) As DataTable
        ' -1 lists all methods; any other value is sent as the @np_active bit, where 1 keeps
        ' active and 0 keeps inactive methods.
        Return If(isActive = -1, Table("Osnovno_Get_NACINI_PLACANJA"), Table("Osnovno_Get_NACINI_PLACANJA", "@np_active", SqlDbType.Bit, 1, isActive))
    End Function

    <Fact>
    Public Sub Payment_methods_return_their_id_through_RetVal_and_one_used_on_a_receipt_stays()
        Dim n As New cls_osn_VRSTA_PLACANJA_Item With {.ID = -1, .Naziv = "Maestro", .Kategorija_ID = 1, .Provizija = 1.5, .SortIndex = 9, .Index = 9, .Is_Active = True}
        n.ID = SaveNacinPlacanja(n)
        ' The assertion only requires the new id to be greater than 3.
        Assert.True(n.ID > 3)
        Dim row = NaciniPlacanja(1).Select("np_id_pk = " & n.ID)(0)
        ' The category name Kartice is joined in for category id 1.
        Assert.Equal({"Maestro", "Kartice"}, {CStr(row("np_name")), CStr(row("sypl_name_long"))})
        Assert.Equal(1.5D, CDec(row("np_kar_provizija")))
        ' The update makes the method inactive, so it leaves the active list and shows in the
        ' inactive one with the new name and commission.
        n.Is_Active = False : n.Provizija = 1.75 : n.Naziv = "Maestro kartica"
        SaveNacinPlacanja(n)
        Assert.Empty(NaciniPlacanja(1).Select("np_id_pk = " & n.ID))
        row = NaciniPlacanja(0).Select("np_id_pk = " & n.ID)(0)
        Assert.Equal({"Maestro kartica", "False"}, {CStr(row("np_name")), CStr(row("np_active"))})
        Assert.Equal(1.75D, CDec(row("np_kar_provizija")))
        Assert.Contains(n.ID, Ids(NaciniPlacanja(-1), "np_id_pk"))

        ' The receipt header names payment 1 as its main payment and the new method as its first
        ' split payment, and that second reference is what blocks the delete.
        Sql("INSERT INTO RACUN_ZAGLAVLJE (rz_broj, rz_placanje_id_fk, rz_pl_1_id_fk) VALUES (2, 1, " & n.ID & ")")
        Assert.Contains("REFERENCE constraint", Refusal(Sub() Run("Osnovno_Delete_NACINI_PLACANJA", "@np_id_pk", SqlDbType.Int, 10, Nr(n.ID))))
        ' A second, unused method is deleted without refusal and drops out of the full list.
        Dim free = SaveNacinPlacanja(New cls_osn_VRSTA_PLACANJA_Item With {.ID = -1, .Naziv = "Bon", .Kategorija_ID = 4, .SortIndex = 10, .Index = 10, .Is_Active = True})
        Run("Osnovno_Delete_NACINI_PLACANJA", "@np_id_pk", SqlDbType.Int, 10, Nr(free))
        Assert.DoesNotContain(free, Ids(NaciniPlacanja(-1), "np_id_pk"))
    End Sub

    <Fact>
    Public Sub Duplicate_names_and_codes_are_refused_with_the_constraint_the_program_recognises()
        ' The program recognises each duplicate by the constraint name in the server message, so
        ' every refusal here checks that name.
        Dim a = Artikal("F600", "Voda", "", -1, True, 1)
        a.id = SaveArtikal(a)
        ' A different code with a name that already exists trips the name constraint.
        Assert.Contains("UQ_ARTIKLI_ar_naziv", Refusal(Sub() SaveArtikal(Artikal("F601", "Voda", "", -1, True, 1))))
        ' The same code with a new name trips the code constraint.
        Assert.Contains("UQ_ARTIKLI_ar_sifra", Refusal(Sub() SaveArtikal(Artikal("F600", "Mineralna voda", "", -1, True, 1))))
        Dim b = Artikal("F602", "Gazirana voda", "", -1, True, 1)
        b.id = SaveArtikal(b)
        ' An update that moves an existing article onto another article's code is refused the same
        ' way as an insert.
        b.sifra = "F600"
        Assert.Contains("UQ_ARTIKLI_ar_sifra", Refusal(Sub() SaveArtikal(b)))
        SaveDjelatnik(New cls_osn_DJELATNIK_Item With {.ID = -1, .Naziv = "Luka", .Lozinka = "7777", .Oznaka = "LUK", .Aktivan = True})
        ' Two employees may not share the password stored in dj_sifra, even with different names
        ' and codes.
        Assert.Contains("UQ_DJELATNICI_dj_sifra", Refusal(Sub() SaveDjelatnik(New cls_osn_DJELATNIK_Item With {.ID = -1, .Naziv = "Lana", .Lozinka = "7777", .Oznaka = "LAN", .Aktivan = True})))
        Dim tsGrupa As Object() = {"@gt_name", SqlDbType.NVarChar, 30, Tx("Voda"), "@gt_order_index", SqlDbType.Int, 10, 1,
                                   "@gt_color_index", SqlDbType.Int, 10, Nr(-1), "@gt_active", SqlDbType.Bit, 1, True}
        ' Reusing the same parameter array makes the second insert an exact duplicate of the
        ' first.
        Scalar("Osnovno_Insert_GRUPE_TOUCH_SCREEN", tsGrupa)
        Assert.Contains("UQ_GRUPE_TOUCH_SCREEN_gt_name", Refusal(Sub() Scalar("Osnovno_Insert_GRUPE_TOUCH_SCREEN", tsGrupa)))
        ' No test inserts a payment method with this name, so the refusal comes from a row already
        ' written by the fill script.
        Assert.Contains("UQ_NACINI_PLACANJA_name", Refusal(Sub() SaveNacinPlacanja(New cls_osn_VRSTA_PLACANJA_Item With {.ID = -1, .Naziv = "Gotovina", .Kategorija_ID = 1, .Is_Active = True})))
    End Sub

End Class
