' Tests of the sales, receipt review, report and management procedures (src/db_scripts/SQLQuery_CREATE_STORED_PROCEDURES.sql,
' its sales section) under the SQL Server stand-in (stubs/SqlServer), called through cls_db_DATABASE_API the way
' cls_db_DATABASE calls them. Two receipts: 5.3.2024 cash (np 1, category 2), two VAT groups, one line with a discount;
' 6.3.2024 card (np 2, category 1) to a company, a service at 25 %.
Imports System.Data
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text

Public Class SalesProceduresTests
    Implements IDisposable

    ''' <summary>
    ''' StartLock and Started make the server start script run once per test process, even when
    ''' instances are built in parallel. Started is set only after the script exits with 0. A failed
    ''' start throws from the constructor, so the next instance tries the script again.
    ''' </summary>
    Private Shared ReadOnly StartLock As New Object
    Private Shared Started As Boolean

    ''' <summary>
    ''' Each connection setting comes from its environment variable and falls back to the value
    ''' shown only when that variable is unset. If(a, b) replaces only Nothing, so a variable that
    ''' is set but empty is used as it is.
    ''' </summary>
    Private Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_PORT"), "1433")
    Private Shared ReadOnly User As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_USER"), "sa")
    Private Shared ReadOnly Password As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_PASSWORD"), "standin")
    ''' <summary>
    ''' ThisFile gives the compile-time path of this source file. Taking its directory twice climbs
    ''' from the tests folder to the folder that holds stubs and src/db_scripts.
    ''' </summary>
    Private Shared ReadOnly Root As String = Path.GetDirectoryName(Path.GetDirectoryName(ThisFile()))

    ''' <summary>
    ''' This instance's own database: the constructor creates it and Dispose drops it, so no test
    ''' sees another test's rows.
    ''' </summary>
    Private ReadOnly Db As String

    Public Sub New()
        SyncLock StartLock
            If Not Started Then
                ' The script path is wrapped in quotes so that a root containing spaces still
                ' reaches bash as one argument.
                Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(Root, "stubs", "SqlServer", "start") & """") With {
                    .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
                Using p = Process.Start(psi)
                    ' Standard output and then standard error are read to their end; they are kept
                    ' only to explain a non-zero exit code in the assertion message.
                    Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
                    p.WaitForExit()
                    Assert.True(p.ExitCode = 0, "stubs/SqlServer/start failed: " & output)
                End Using
                Started = True
            End If
        End SyncLock
        ' NewDatabase runs outside the lock, so once the server is up each instance builds its
        ' database without waiting for the others.
        Db = NewDatabase()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The drop runs while connected to master, because a database cannot be dropped from a
        ' connection that is using it. IF EXISTS makes a second call harmless.
        ExecuteScript("master", "DROP DATABASE IF EXISTS " & Db)
    End Sub

    ''' <summary>
    ''' The compiler fills the optional argument with the caller's source path, so callers pass
    ''' nothing.
    ''' </summary>
    Private Shared Function ThisFile(<CallerFilePath> Optional file As String = "") As String
        Return file
    End Function

    Private Shared Function Api(database As String, sql As String) As cls_db_DATABASE_API
        Dim a As New cls_db_DATABASE_API(New cls_settings_dbase("127.0.0.1," & Port, database, User, Password, 0).v_CONNECTION_STRING)
        a.SQL = sql
        Return a
    End Function

    Private Shared Sub ExecuteScript(database As String, script As String)
        Dim a = Api(database, script)
        ' The text is prepared as a plain script rather than a procedure name and then run. Each
        ' call builds and disposes its own API object, so consecutive scripts share nothing held
        ' by that object.
        a.InitializeCommand_SQLscript()
        a.ExecuteStoredProcedure()
        a.Dispose()
    End Sub

    Private Shared Function Script(name As String) As String
        ' Scripts are decoded with code page 1250. Reading them with another encoding would alter
        ' their non-ASCII characters before they reach the server.
        Return File.ReadAllText(Path.Combine(Root, "src", "db_scripts", name), Encoding.GetEncoding(1250))
    End Function

    ''' <summary>mod_database_KREIRANJE_POCETNE_BAZE_PODATAKA: tables, types, procedures (split on GO), system data.</summary>
    Private Shared Function NewDatabase() As String
        ' The process id plus six hex characters of a new GUID keep names apart between parallel
        ' processes and between instances in one process. The name holds only letters, digits and
        ' underscores, so it also works unbracketed in Dispose's DROP.
        Dim name = "DbSalesTest_" & Process.GetCurrentProcess().Id & "_" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ExecuteScript("master", "CREATE DATABASE [" & name & "]")
        ' An extra GO follows each file so that the last batch of one file never runs together
        ' with the first batch of the next.
        Dim text = Script("SQLQuery_CREATE_TABLES.sql") & vbCrLf & "GO" & vbCrLf & Script("SQLQuery_CREATE_DATA_TYPES.sql") & vbCrLf &
                   "GO" & vbCrLf & Script("SQLQuery_CREATE_STORED_PROCEDURES.sql") & vbCrLf & "GO" & vbCrLf
        ' Every CRLF followed by GO becomes '#', and the text is split there. What remains of a GO
        ' line is left at the start of the next piece and removed by Trim. Blank pieces between
        ' consecutive separators are skipped. Each piece runs as its own batch, which CREATE
        ' PROCEDURE and CREATE TYPE require.
        For Each b In text.Replace(vbCrLf & "GO", "#").Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            If b.Trim <> "" Then ExecuteScript(name, b.Trim)
        Next
        ' The system data runs as one script: its GO lines become blank lines instead of batch
        ' breaks.
        ExecuteScript(name, Script("SQLQuery_FILL_SYS_DATA.sql").Replace(vbCrLf & "GO", vbCrLf))
        Return name
    End Function

    ''' <summary>
    ''' Parameters come in triples of name, SqlDbType and value; a count that is not a multiple of
    ''' three indexes past the end of params. Every parameter gets size 50. The returned command has
    ''' not been run yet: the caller executes or fills it, and then disposes it.
    ''' </summary>
    Private Function Proc(name As String, ParamArray params() As Object) As cls_db_DATABASE_API
        Dim a = Api(Db, name)
        a.InitializeCommand()
        For i = 0 To params.Length - 1 Step 3
            a.AddParameter(CStr(params(i)), CType(params(i + 1), SqlDbType), 50, params(i + 2))
        Next
        Return a
    End Function

    ''' <summary>
    ''' Each result set of the procedure becomes one table of the DataSet, read by position in the
    ''' tests. The API object is disposed once the data is in memory.
    ''' </summary>
    Private Shared Function Fill(a As cls_db_DATABASE_API) As DataSet
        Dim ds As New DataSet
        a.FillDataSet(ds, "result")
        a.Dispose()
        Return ds
    End Function

    ''' <summary>
    ''' CDec fails on a DBNull cell, so a summed column must hold a value in every row. An empty
    ''' table sums to 0.
    ''' </summary>
    Private Shared Function Sum(t As DataTable, column As String) As Decimal
        Return t.Rows.Cast(Of DataRow)().Sum(Function(r) CDec(r(column)))
    End Function

    ''' <summary>
    ''' Single throws unless exactly one row matches. Object.Equals on boxed values also compares
    ''' their types, so value must have the column's .NET type: an Integer finds rows of an int
    ''' column but not of a bigint or decimal one.
    ''' </summary>
    Private Shared Function Row(t As DataTable, column As String, value As Object) As DataRow
        Return t.Rows.Cast(Of DataRow)().Single(Function(r) Object.Equals(r(column), value))
    End Function

    ''' <summary>Master data and both receipts, saved as DBase_Djelatnik_Insert_RACUN_ALL does; returns their ids.</summary>
    Private Function SaveTwoReceipts() As Integer()
        ' This script adds two article groups and three articles, the third with no group and in
        ' category 2. It also adds two employees, one company and a float of 100 on the cash
        ' receipt's day, which the daily report's cash-in-till figure adds to the cash taken.
        ExecuteScript(Db, "INSERT INTO GRUPE_ARTIKALA (ga_name, ga_order_index) VALUES ('Pice', 1), ('Hrana', 2);" &
            "INSERT INTO ARTIKLI (ar_sifra, ar_naziv, ar_jmj, ar_pdv_fk, ar_cijena_mpc_1, ar_grupa_fk, ar_is_active, ar_kat_id_fk) VALUES " &
            "('1', 'Kava', 'kom', 1, 2, 1, 1, 1), ('2', 'Sendvic', 'kom', 2, 5, 2, 1, 1), ('3', 'Servis', 'h', 1, 10, NULL, 1, 2);" &
            "INSERT INTO DJELATNICI (dj_name, dj_sifra, dj_oib, dj_oznaka, dj_active) VALUES ('Ana', '11', '123', 'A', 1), ('Ivo', '22', '456', 'I', 1);" &
            "INSERT INTO TVRTKE (tv_ime, tv_oib) VALUES ('Firma d.o.o.', '99999999999');" &
            "INSERT INTO DNEVNI_POLOG (dp_vrijeme, dp_iznos) VALUES ('2024-03-05', 100)")
        ' First receipt, paid in cash by employee 1 to no company. The coffee line is 2 x 2.0 =
        ' 4.0 with VAT 0.8 in group 1. The sandwich line is 1 x 5.0 less 10 %, so 4.5, with VAT
        ' 0.52 in group 2. That gives a total of 8.5, 9.0 before discount and VAT 0.8 + 0.52 =
        ' 1.32.
        Dim r1 = SaveReceipt(New Date(2024, 3, 5, 9, 15, 0), 1, 1, -1, 8.5, 1.32, 9.0,
                             {1, 2.0, 2.0, 2.0, 4.0, 4.0, 0.8, 1, 0.0}, {2, 5.0, 4.5, 1.0, 5.0, 4.5, 0.52, 2, 10.0})
        ' Second receipt, paid by card by employee 2 to company 1. Its single line is one service
        ' hour at 10.0 with VAT 2.0 in group 1 and no discount, so its total equals its total
        ' before discount.
        Dim r2 = SaveReceipt(New Date(2024, 3, 6, 14, 40, 0), 2, 2, 1, 10.0, 2.0, 10.0, {3, 10.0, 10.0, 1.0, 10.0, 10.0, 2.0, 1, 0.0})
        Return {r1, r2}
    End Function

    ''' <summary>lines: article, price before discount, price, quantity, amount before discount, amount, VAT, VAT group, discount %.</summary>
    Private Function SaveReceipt(time As Date, djelatnik As Integer, placanje As Integer, tvrtka As Integer, total As Double,
                                 pdv As Double, bezPopusta As Double, ParamArray lines()() As Double) As Integer
        ' The lines table comes from the app's own empty-table helper and goes through its
        ' conversion to the table-valued parameter, the same way the app prepares a receipt for
        ' saving.
        Dim stavke = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_RACUN_STAVKE()
        For Each l In lines
            Dim r = stavke.NewRow()
            ' Each line array is read by position in the layout given in the summary: article and
            ' VAT group are cast to Integer and the other values stay Double. Both pov_naknada
            ' columns are set to 0 for every line.
            r("rs_artikal_id_fk") = CInt(l(0)) : r("rs_cijena_bez_popusta") = l(1) : r("rs_cijena") = l(2) : r("rs_kolicina") = l(3)
            r("rs_iznos_bez_popusta") = l(4) : r("rs_iznos") = l(5) : r("rs_pdv") = l(6) : r("rs_gpdv_id_fk") = CInt(l(7))
            r("rs_popust") = l(8) : r("rs_pov_naknada") = 0.0 : r("rs_tot_pov_naknada") = 0.0
            stavke.Rows.Add(r)
        Next
        ' The day is time.Date and the time is the full timestamp. The payment method and the
        ' first payment share the placanje id, and the whole total is paid with it; the payment
        ' mark is G for placanje 1 and K otherwise. The header discount is derived from the
        ' totals: 100 - 100 * 8.5 / 9.0 = 5.555… rounds to 5.56 for the first receipt, and 100 -
        ' 100 * 10 / 10 = 0 for the second.
        Dim a = Proc("Djelatnik_Insert_RACUN_ALL",
            "@rz_sufix", SqlDbType.NVarChar, "-P1-1", "@rz_vrijeme", SqlDbType.DateTime, time, "@rz_dan", SqlDbType.DateTime, time.Date,
            "@rz_kasa_id_fk", SqlDbType.Int, 1, "@rz_djelatnik_id_fk", SqlDbType.Int, djelatnik,
            "@rz_tvrtka_id_fk", SqlDbType.Int, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(tvrtka),
            "@rz_placanje_id_fk", SqlDbType.Int, placanje, "@rz_pl_1_id_fk", SqlDbType.Int, placanje,
            "@rz_pdv", SqlDbType.Decimal, pdv, "@rz_iznos_bez_popusta", SqlDbType.Decimal, bezPopusta,
            "@rz_popust", SqlDbType.Decimal, Math.Round(100 - 100 * total / bezPopusta, 2), "@rz_iznos", SqlDbType.Decimal, total,
            "@rz_pl_1_iznos", SqlDbType.Decimal, total, "@rz_fis_ozn_pos_pros", SqlDbType.NVarChar, "P1",
            "@rz_fis_ozn_nap_uredaja", SqlDbType.NVarChar, "1", "@rz_fis_naknadna_dostava", SqlDbType.Bit, False,
            "@rz_fis_np", SqlDbType.NVarChar, If(placanje = 1, "G", "K"), "@rz_tot_pov_naknada", SqlDbType.Decimal, 0.0,
            "@rz_fis_nap_iznos", SqlDbType.Decimal, 0.0, "@rz_fis_nap_fiskalizirano", SqlDbType.Bit, False,
            "@rz_fis_nap_naknadna_dostava", SqlDbType.Bit, False, "@rz_fis_type", SqlDbType.Int, 1, "@rz_sustav_pdva", SqlDbType.Bit, True,
            "@Stavke_DTable", SqlDbType.Structured, mod_DATATABLE_GET_TO_DB.mod_get_datatable_DB_RACUN(stavke))
        ' Three outputs come back from the procedure: the new receipt id, its sequence number and
        ' the full number with suffix.
        a.AddParameter_Output("@RetVal_BillID", SqlDbType.Int, 12, DBNull.Value)
        a.AddParameter_Output("@RetVal_BillNr", SqlDbType.Int, 12, DBNull.Value)
        a.AddParameter_Output("@RetVal_BillNrFull", SqlDbType.NVarChar, 50, DBNull.Value)
        a.ExecuteStoredProcedure()
        ' Output values are read only after ExecuteStoredProcedure, because they are filled in
        ' when the command completes.
        Dim id = CInt(a.Command.Parameters("@RetVal_BillID").Value)
        ' The full number must be the sequence number followed by the suffix passed in; in a fresh
        ' database the first receipt is number 1 and so becomes 1-P1-1.
        Assert.Equal(CInt(a.Command.Parameters("@RetVal_BillNr").Value) & "-P1-1", CStr(a.Command.Parameters("@RetVal_BillNrFull").Value))
        a.Dispose()
        Return id
    End Function

    ''' <summary>As the DBase_Izvjesca_Get_FINANCIJSKO_* wrappers: one flag (or none), a day or a period.</summary>
    Private Function Financijsko(flag As String, dayStart As Date, dayEnd As Date, Optional ByRef polog As Object = Nothing,
                                 Optional ByRef gotovina As Object = Nothing) As DataSet
        ' The flags and the period are added one by one below, instead of through Proc's triples,
        ' because the flag values are computed.
        Dim a = Proc("Izvjesca_Get_FINANCIJSKO")
        For Each f In {"@use_po_djelatnicima", "@use_po_kategorijama_artikala", "@use_po_grupama_artikala", "@use_po_kasama", "@use_po_vrstama_placanja"}
            ' f = flag turns on just the matching flag. It turns on none when flag is "" (the
            ' basic layout) or names a flag not in this list.
            a.AddParameter(f, SqlDbType.Bit, 1, f = flag)
        Next
        ' Equal start and end mark a single day: (d5, d5) gives True and (d5, d6) gives False.
        a.AddParameter("@is_dnevni_izvjestaj", SqlDbType.Bit, 1, dayStart = dayEnd)
        a.AddParameter_Output("@RET_DNEVNI_POLOG", SqlDbType.Decimal, 10, DBNull.Value)
        a.AddParameter_Output("@RET_GOTOVINA_BLAGAJNA", SqlDbType.Decimal, 10, DBNull.Value)
        a.AddParameter("@day_start", SqlDbType.DateTime, 12, dayStart)
        a.AddParameter("@day_end", SqlDbType.DateTime, 12, dayEnd)
        Dim ds As New DataSet
        a.FillDataSet(ds, "FinPeriodDetaljno")
        ' The outputs are read after FillDataSet and handed back through the ByRef arguments;
        ' callers that pass nothing simply lose them.
        polog = a.Command.Parameters("@RET_DNEVNI_POLOG").Value
        gotovina = a.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value
        a.Dispose()
        Return ds
    End Function

    <Fact>
    Public Sub Saved_receipts_appear_in_the_receipt_lists_for_a_day_and_a_period()
        ' ids(0) is the cash receipt and ids(1) the card receipt; the lists below are checked
        ' against these ids.
        Dim ids = SaveTwoReceipts()
        Dim d5 As New Date(2024, 3, 5), d6 As New Date(2024, 3, 6)
        ' DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DNEVNO / _PERIOD / _KARTICE
        Dim day = Fill(Proc("Pregledi_Get_RACUNI_ZAGLAVLJE", "@day_start", SqlDbType.DateTime, d5, "@day_end", SqlDbType.DateTime, d5)).Tables(0)
        ' Only the cash receipt falls on d5, and its number is sequence 1 of the fresh database
        ' plus the suffix.
        Assert.Equal({"1-P1-1"}, day.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("rz_broj_full"))).ToArray())
        Assert.Equal("Gotovina", CStr(day.Rows(0)("NP_NAZIV_1")))
        ' The receipt was saved with rz_fis_naknadna_dostava False, and the list shows that as an
        ' empty text.
        Assert.Equal("", CStr(day.Rows(0)("rz_fis_naknadna_dostava_str")))
        Dim period = Fill(Proc("Pregledi_Get_RACUNI_ZAGLAVLJE", "@day_start", SqlDbType.DateTime, d5, "@day_end", SqlDbType.DateTime, d6)).Tables(0)
        ' Over both days the totals add up to 8.5 + 10.0 = 18.5.
        Assert.Equal(18.5D, Sum(period, "rz_iznos"))
        ' The card receipt's row is found by its id, since the period list also holds the cash
        ' receipt.
        Assert.Equal("IZUZETO", CStr(Row(period, "rz_id_pk", ids(1))("rz_fis2_status_bpos")))
        Dim kartice = Fill(Proc("Pregledi_Get_RACUNI_ZAGLAVLJE", "@day_start", SqlDbType.DateTime, d5, "@day_end", SqlDbType.DateTime, d6,
                                "@use_kartice", SqlDbType.Bit, True)).Tables(0)
        ' With @use_kartice only the receipt paid by card is listed.
        Assert.Equal({ids(1)}, kartice.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("rz_id_pk"))).ToArray())
        ' DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_POSEBNO: receipts with a discount
        Dim popust = Fill(Proc("Pregledi_Get_RACUNI_ZAGLAVLJE_DISTINCT", "@day_start", SqlDbType.DateTime, d5, "@day_end", SqlDbType.DateTime, d6.AddDays(1),
                               "@djelatnik_id", SqlDbType.Int, DBNull.Value, "@Popust_Included", SqlDbType.Bit, True)).Tables(0)
        ' Here day_end is one day past d6, unlike the other lists. With @Popust_Included only the
        ' cash receipt, whose sandwich line carries 10 %, comes back.
        Assert.Equal({ids(0)}, popust.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("rz_id_pk"))).ToArray())
        ' DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO: headers, lines joined by rz_id_pk, tax recap
        Dim det = Fill(Proc("Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO", "@day_start", SqlDbType.DateTime, d5, "@day_end", SqlDbType.DateTime, d6))
        ' Rows.Find needs a primary key. The relation ties each header to its lines through
        ' rz_id_pk, so GetChildRows returns one receipt's lines: two for the cash receipt.
        det.Tables(0).PrimaryKey = {det.Tables(0).Columns("rz_id_pk")}
        det.Relations.Add(New DataRelation("KeyVeza", det.Tables(0).Columns("rz_id_pk"), det.Tables(1).Columns("rz_id_pk")))
        Assert.Equal(2, det.Tables(0).Rows.Find(ids(0)).GetChildRows("KeyVeza").Length)
        ' The tax recap over the period adds 1.32 from the cash receipt and 2.0 from the card
        ' receipt, giving 3.32.
        Assert.Equal(3.32D, Sum(det.Tables(2), "PDV"))
        ' DBase_Pregledi_Get_RACUN_BY_ID: lines with article and VAT data
        Dim racun = Fill(Proc("Pregledi_Get_RACUN_BY_ID", "@rz_id_pk", SqlDbType.Int, ids(0)))
        ' The sandwich line keeps its 10 % discount, and its VAT data come from group 2, whose
        ' rate in the system data is 13.
        Assert.Equal(10D, CDec(Row(racun.Tables(1), "ar_naziv", "Sendvic")("rs_popust")))
        Assert.Equal(13D, CDec(Row(racun.Tables(1), "ar_naziv", "Sendvic")("gpdv_postotak")))
    End Sub

    <Fact>
    Public Sub Reports_sum_the_receipts_for_a_day_and_for_a_period()
        ' The returned ids are not needed here, because the reports are checked by their amounts.
        SaveTwoReceipts()
        Dim d5 As New Date(2024, 3, 5), d6 As New Date(2024, 3, 6)
        Dim polog As Object = Nothing, gotovina As Object = Nothing
        ' daily basic report: tax recap, receipt row, float and cash in the till (float + cash payments)
        Dim osnovno = Financijsko("", d5, d5, polog, gotovina)
        ' The basic layout, with no flag, gives two result sets: the tax recap and the row with
        ' the receipt count.
        Assert.Equal(2, osnovno.Tables.Count)
        ' On d5, VAT group 1 holds only the coffee line, with amount 4.0; group 2 holds the
        ' sandwich's VAT of 0.52.
        Assert.Equal(4D, CDec(Row(osnovno.Tables(0), "rs_gpdv_id_fk", 1)("TOTAL")))
        Assert.Equal(0.52D, CDec(Row(osnovno.Tables(0), "rs_gpdv_id_fk", 2)("PDV")))
        Assert.Equal(1, CInt(osnovno.Tables(1).Rows(0)("BrojRacuna")))
        ' The cash in the till is the float of 100 plus the day's cash payments of 8.5, which
        ' makes 108.5.
        Assert.Equal(100D, CDec(polog))
        Assert.Equal(108.5D, CDec(gotovina))
        ' the six layouts over the period: number of result sets, count row last
        Dim layouts = {("", 2), ("@use_po_kasama", 6), ("@use_po_grupama_artikala", 4), ("@use_po_djelatnicima", 5),
                       ("@use_po_vrstama_placanja", 5), ("@use_po_kategorijama_artikala", 4)}
        ' Each pair gives a flag and the number of result sets it yields. The last set holds the
        ' count row, and the one before it has a TOTAL column that sums to the period's 18.5; they
        ' are read at Item2 - 1 and Item2 - 2.
        For Each l In layouts
            Dim ds = Financijsko(l.Item1, d5, d6)
            Assert.Equal(l.Item2, ds.Tables.Count)
            Assert.Equal(2, CInt(ds.Tables(l.Item2 - 1).Rows(0)("BrojRacuna")))
            ' The period's final receipt is the card receipt, number 2-P1-1.
            Assert.Equal("2-P1-1", CStr(ds.Tables(l.Item2 - 1).Rows(0)("ZavrsniRacunFull")))
            Assert.Equal(18.5D, Sum(ds.Tables(l.Item2 - 2), "TOTAL"))
        Next
        Dim placanja = Financijsko("@use_po_vrstama_placanja", d5, d6)
        ' Payment method names come from the system data; the cash row carries the 8.5 paid in
        ' cash.
        Assert.Equal(8.5D, CDec(Row(placanja.Tables(1), "np_name", "Gotovina")("TOTAL")))
        Assert.Equal("Kartice", CStr(Row(placanja.Tables(1), "np_name", "Kartica")("sypl_name_long")))
        ' The third set of this layout is split by payment method; the row with id 2 carries the
        ' card receipt's VAT of 2.0.
        Assert.Equal(2D, CDec(placanja.Tables(2).Rows.Cast(Of DataRow)().Single(Function(r) CInt(r("np_id_pk")) = 2)("PDV")))
        Dim djelatnici = Financijsko("@use_po_djelatnicima", d5, d6)
        ' The second employee issued only the card receipt, so the total is 10.
        Assert.Equal(10D, CDec(Row(djelatnici.Tables(0), "dj_name", "Ivo")("TOTAL")))
        Dim kategorije = Financijsko("@use_po_kategorijama_artikala", d5, d6)
        ' The service article was inserted with category 2, which the system data names Usluga,
        ' and it was sold for 10.
        Assert.Equal(10D, CDec(Row(kategorije.Tables(0), "KATEGORIJA_ARTIKALA", "Usluga")("TOTAL")))
        ' sold articles, per hour, the book of outgoing invoices (retail per day + company receipts)
        Dim artikli = Fill(Proc("Izvjesca_Get_PRODANI_ARTIKLI", "@day_start", SqlDbType.DateTime, d5, "@day_end", SqlDbType.DateTime, d6))
        ' Two coffees were sold on the cash receipt.
        Assert.Equal(2D, CDec(Row(artikli.Tables(0), "ar_naziv", "Kava")("Kolicina")))
        Assert.Equal(18.5D, Sum(artikli.Tables(1), "TOTAL"))
        Dim sati = Fill(Proc("Izvjesca_Get_PRODAJA_ARTIKALA_PO_SATIMA", "@day_start", SqlDbType.DateTime, d5, "@day_end", SqlDbType.DateTime, d6)).Tables(0)
        ' The card receipt was saved at 14:40, so hour 14 holds its 10.0.
        Assert.Equal(10D, CDec(Row(sati, "Hour", 14)("Total")))
        Dim knjiga = Fill(Proc("Izvjesca_Get_KNJIGA_IZLAZNIH_RACUNA", "@day_start", SqlDbType.DateTime, d5, "@day_end", SqlDbType.DateTime, d6))
        ' Table 0 holds only the cash receipt of 8.5, the one without a company. Table 1 lists
        ' receipts issued to a company, here just one. Table 2 covers both receipts.
        Assert.Equal(8.5D, Sum(knjiga.Tables(0), "TOTAL"))
        Assert.Equal("Firma d.o.o.", CStr(knjiga.Tables(1).Rows.Cast(Of DataRow)().Single()("tv_ime")))
        Assert.Equal(18.5D, Sum(knjiga.Tables(2), "TOTAL"))
    End Sub

    <Fact>
    Public Sub Fiscal_stamps_written_back_are_read_back()
        Dim ids = SaveTwoReceipts()
        ' count runs the unsigned-receipt counter on a new API object each time. All six outputs
        ' are declared, but only the receipt count is checked.
        Dim count = Sub(expected As Integer)
                        Dim a = Proc("Pregledi_Get_RACUNI_NEPOTPISANI_COUNT")
                        For Each p In {"@Nefisk_Racuni_Count", "@Nefisk_Napojnice_Count", "@Nefisk_ERacun_Count"}
                            a.AddParameter_Output(p, SqlDbType.Int, 12, DBNull.Value)
                        Next
                        For Each p In {"@Nefisk_Top_Vrijeme", "@Nefisk_Napojnice_Top_Vrijeme", "@Nefisk_ERacun_Top_Vrijeme"}
                            a.AddParameter_Output(p, SqlDbType.DateTime, 12, DBNull.Value)
                        Next
                        a.ExecuteStoredProcedure()
                        Assert.Equal(expected, CInt(a.Command.Parameters("@Nefisk_Racuni_Count").Value))
                        a.Dispose()
                    End Sub
        ' Neither receipt has a JIR yet, so both are counted.
        count(2)
        ' The protective code, the JIR with its send and processing times, the tip and the note
        ' are each written by a separate call, each through its own API object.
        Proc("Djelatnik_Update_RACUN_FISKAL_ZKI", "@rz_id_pk", SqlDbType.Int, ids(0), "@rz_fis_zastitni_kod", SqlDbType.NVarChar, "zki-1").ExecuteStoredProcedure()
        Proc("Djelatnik_Update_RACUN_FISKAL", "@rz_id_pk", SqlDbType.Int, ids(0), "@rz_fis_uuid", SqlDbType.NVarChar, "uuid-1",
             "@rz_fis_vrijeme_slanja", SqlDbType.DateTime, New Date(2024, 3, 5, 9, 15, 1), "@rz_fis_vrijeme_obrade", SqlDbType.DateTime, New Date(2024, 3, 5, 9, 15, 2),
             "@rz_fis_jir", SqlDbType.NVarChar, "jir-1", "@rz_fis_paragon_broj", SqlDbType.NVarChar, DBNull.Value,
             "@rz_fis_naknadna_dostava", SqlDbType.Bit, False, "@rz_fis_storno_sign", SqlDbType.NVarChar, DBNull.Value,
             "@rz_fis_racun_source_id", SqlDbType.Int, DBNull.Value, "@rz_fis_np", SqlDbType.NVarChar, "G").ExecuteStoredProcedure()
        ' A tip of 1.5 paid with payment method 1 and not yet fiscalised.
        Proc("Djelatnik_Update_RACUN_FISKAL_NAPOJNICA", "@rz_id_pk", SqlDbType.Int, ids(0), "@rz_fis_nap_uuid", SqlDbType.NVarChar, DBNull.Value,
             "@rz_fis_nap_vrijeme_slanja", SqlDbType.DateTime, DBNull.Value, "@rz_fis_nap_vrijeme_obrade", SqlDbType.DateTime, DBNull.Value,
             "@rz_fis_nap_iznos", SqlDbType.Decimal, 1.5, "@rz_fis_nap_pl_id_fk", SqlDbType.Int, 1, "@rz_fis_nap_naknadna_dostava", SqlDbType.Bit, False,
             "@rz_fis_nap_fiskalizirano", SqlDbType.Bit, False, "@rz_fis_nap_np", SqlDbType.NVarChar, "G").ExecuteStoredProcedure()
        Proc("Management_Update_RACUN_NAPOMENA", "@rz_id_pk", SqlDbType.Int, ids(0), "@rz_napomena", SqlDbType.NVarChar, "ispravak").ExecuteStoredProcedure()
        ' Table 0 of the receipt read by id is its header row, which holds the fiscal fields just
        ' written.
        Dim z = Fill(Proc("Pregledi_Get_RACUN_BY_ID", "@rz_id_pk", SqlDbType.Int, ids(0))).Tables(0).Rows(0)
        Assert.Equal("jir-1", CStr(z("rz_fis_jir")))
        Assert.Equal("zki-1", CStr(z("rz_fis_zastitni_kod")))
        Assert.Equal(New Date(2024, 3, 5, 9, 15, 2), CDate(z("rz_fis_vrijeme_obrade")))
        ' The tip's payment method is shown by its name.
        Assert.Equal("Gotovina", CStr(z("NP_NAZIV_NAPOJNICA")))
        Assert.Equal("ispravak", CStr(z("rz_napomena")))
        ' None of the updates changed the receipt's amount.
        Assert.Equal(8.5D, CDec(z("rz_iznos")))
        ' After the cash receipt got its JIR, only the card receipt remains unsigned.
        count(1)
        ' tips per employee and payment method (the caller sends one period flag, False)
        Dim nap = Fill(Proc("Izvjesca_Get_FINANCIJSKO_NAPOJNICE", "@is_period_nadnevak", SqlDbType.Bit, False,
                            "@day_start", SqlDbType.DateTime, New Date(2024, 3, 1), "@day_end", SqlDbType.DateTime, New Date(2024, 3, 31))).Tables(0)
        ' The month covers the cash receipt, whose tip of 1.5 goes to the employee who issued it.
        Assert.Equal(1.5D, CDec(Row(nap, "dj_name", "Ana")("TOTAL")))
    End Sub

    <Fact>
    Public Sub An_offer_is_saved_listed_read_and_deleted()
        ' The receipts are saved only for their master data: employee 1, company 1 and article 1
        ' used by the offer.
        SaveTwoReceipts()
        ' With no offers in the fresh database, the next offer number is 1.
        Dim broj = Proc("Management_Get_PONUDA_BROJ_NEXT")
        broj.AddParameter_Output("@RetVal_Broj", SqlDbType.Int, 12, DBNull.Value)
        broj.ExecuteStoredProcedure()
        Assert.Equal(1, CInt(broj.Command.Parameters("@RetVal_Broj").Value))
        Dim stavke = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_PONUDA_STAVKE()
        ' Values follow the column order of the app's empty offer table; the line is 3 x 2.0 of
        ' article 1, for 6.0.
        stavke.Rows.Add(DBNull.Value, DBNull.Value, 1, 2.0, 2.0, 3.0, 6.0, 6.0, 1.2, 1, "", 0.0, 0.0, 0.0)
        Dim ins = Proc("Management_Insert_PONUDA_ALL", "@pnz_broj", SqlDbType.Int, 1, "@pnz_nadnevak", SqlDbType.DateTime, New Date(2024, 3, 5, 10, 0, 0),
                       "@pnz_dj_id_fk", SqlDbType.Int, 1, "@pnz_tv_id_fk", SqlDbType.Int, 1, "@pnz_na_id_fk", SqlDbType.Int, DBNull.Value,
                       "@pnz_napomena", SqlDbType.NVarChar, "ponuda", "@pnz_status", SqlDbType.Bit, False,
                       "@Stavke_DTable", SqlDbType.Structured, mod_DATATABLE_GET_TO_DB.mod_get_datatable_DB_PONUDA(stavke.DefaultView))
        ins.AddParameter_Output("@RetVal_ID", SqlDbType.Int, 12, DBNull.Value)
        ' ExecuteScalar runs the insert, and the new id is read from the output parameter, not
        ' from the scalar result.
        ins.ExecuteScalar()
        Dim id = CInt(ins.Command.Parameters("@RetVal_ID").Value)
        ' list is a lambda so that the same query can run again after the delete. A day_end of
        ' 23:59:59 covers the whole day, including the offer's 10:00 timestamp.
        Dim list = Function() Fill(Proc("Management_Get_PONUDA_ZAGLAVLJE", "@day_start", SqlDbType.DateTime, New Date(2024, 3, 5),
                                        "@day_end", SqlDbType.DateTime, New Date(2024, 3, 5, 23, 59, 59))).Tables(0)
        ' count_ukupno is quantity 3 x price 2.0 = 6.
        Assert.Equal(6D, CDec(Row(list(), "pnz_id_pk", id)("count_ukupno")))
        Dim ponuda = Fill(Proc("Management_Get_PONUDA_BY_ID", "@pnz_id_pk", SqlDbType.Int, id))
        Assert.Equal("Firma d.o.o.", CStr(ponuda.Tables(0).Rows(0)("tv_ime")))
        ' Single requires exactly one offer line: the coffee.
        Assert.Equal("Kava", CStr(ponuda.Tables(1).Rows.Cast(Of DataRow)().Single()("ar_naziv")))
        Proc("Management_Delete_PONUDA_ALL", "@pnz_id_pk", SqlDbType.Int, id).ExecuteStoredProcedure()
        ' After the delete, no offer is left for that day.
        Assert.Equal(0, list().Rows.Count)
    End Sub

    <Fact>
    Public Sub Working_tables_start_log_and_card_transactions()
        Dim ids = SaveTwoReceipts()
        ' DBase_Djelatnik_INIT_ALL_WORKING_TABLES: eight tables by position; logins compare the typed code as text
        Dim work = Fill(Proc("Djelatnik_Init_ALL_WORKING_TABLES"))
        ' The eight tables are read by position. Table 1 holds employees, table 3 the
        ' administrator row and table 6 the payment types.
        Assert.Equal(8, work.Tables.Count)
        ' The password column goes through the app's DB-to-text conversion before it is compared,
        ' the same as in the login path.
        Assert.Equal("1234", mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(work.Tables(3).Rows(0)("adm_password")))
        Assert.Equal("Ivo", CStr(Row(work.Tables(1), "dj_sifra", "22")("dj_name")))
        Assert.Equal("G", CStr(Row(work.Tables(6), "sypl_id_pk", 2)("sypl_name_short")))
        ' start log (ExecuteScalar must give an integer) and its list
        Assert.True(Proc("Management_Insert_START_LOG", "@sp_nadnevak", SqlDbType.DateTime, New Date(2024, 3, 5),
                         "@sp_start", SqlDbType.DateTime, New Date(2024, 3, 5, 8, 0, 0), "@sp_ks_id_fk", SqlDbType.Int, 1).ExecuteScalar() > 0)
        ' Equal start and end still find the 08:00 start of that day.
        Dim log = Fill(Proc("Management_Get_START_LOG", "@sp_ks_id_fk", SqlDbType.Int, 1, "@day_start", SqlDbType.DateTime, New Date(2024, 3, 5),
                            "@day_end", SqlDbType.DateTime, New Date(2024, 3, 5))).Tables(0)
        Assert.Equal(New Date(2024, 3, 5, 8, 0, 0), CDate(log.Rows(0)("sp_time")))
        ' M2PAY card transaction of the card receipt
        Assert.True(Proc("xxx_Custom_KARTICE_M2PAY_Insert_Transakcija", "@m2pay_rz_id_fk", SqlDbType.Int, ids(1),
                         "@m2pay_vrijeme", SqlDbType.DateTime, New Date(2024, 3, 6, 14, 40, 5), "@m2pay_Var_PRINT_STATUS", SqlDbType.NVarChar, "ODOBRENO",
                         "@m2pay_Var_PRINT_Iznos", SqlDbType.Decimal, 10.0, "@m2pay_Var_PRINT_Tip", SqlDbType.Decimal, 1.0,
                         "@m2pay_Var_PRINT_Ukupno", SqlDbType.Decimal, 11.0).ExecuteScalar() > 0)
        ' The wide time range keeps the transaction's own timestamp inside it. The row comes back
        ' with the receipt's full number, so the list is joined to the receipt header.
        Dim m2pay = Fill(Proc("xxx_Custom_M2PAY_Get_Transakcije", "@m2pay_vrijeme_start", SqlDbType.DateTime, New Date(2000, 1, 1),
                              "@m2pay_vrijeme_end", SqlDbType.DateTime, New Date(2100, 1, 1), "@m2pay_rz_id_fk", SqlDbType.Int, ids(1))).Tables(0)
        Assert.Equal("2-P1-1", CStr(m2pay.Rows(0)("rz_broj_full")))
        ' The stored total of 11 is the amount of 10 plus the tip of 1.
        Assert.Equal(11D, CDec(m2pay.Rows(0)("m2pay_Var_PRINT_Ukupno")))
    End Sub

End Class
