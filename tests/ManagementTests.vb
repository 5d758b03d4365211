' Receipt corrections in management (frm_Manag_RACUN_List through mod_MANAG_RACUN): storno, change of payment method,
' paragon numbers and later delivery of unsigned receipts (fiscal stand-in stubs/Fiskalizacija), on a database made from
' src/db_scripts under the SQL Server stand-in (stubs/SqlServer), saved and read through the program's own cls_db_DATABASE.
' One receipt: 2 x coffee 2.00 + 1 x sandwich 5.00, cash; company and operator have the stand-in's test OIB.
Imports System.Data
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography.X509Certificates
Imports System.Text

''' <summary>
''' Each test gets a new instance of this class, so each instance builds a database of its own and
''' drops it in Dispose. The program's shared settings globals are reassigned to point at that
''' database every time.
''' </summary>
Public Class ManagementTests
    Implements IDisposable

    ''' <summary>
    ''' StartLock and Started make the server start script run once per process, even when test
    ''' instances are created on several threads at once.
    ''' </summary>
    Private Shared ReadOnly StartLock As New Object
    Private Shared Started As Boolean
    ''' <summary>
    ''' The port of the SQL server the tests connect to; the environment variable overrides the
    ''' default 1433.
    ''' </summary>
    Private Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_PORT"), "1433")
    ''' <summary>
    ''' Root is two directory levels above this source file, whose path comes from ThisFile. The
    ''' schema scripts and the start scripts are found from it.
    ''' </summary>
    Private Shared ReadOnly Root As String = Path.GetDirectoryName(Path.GetDirectoryName(ThisFile()))
    ''' <summary>
    ''' Dan is the fixed business day of every saved receipt. Reports are queried from it, and
    ''' receipts carry 09:00 on that day as their time.
    ''' </summary>
    Private Shared ReadOnly Dan As New Date(2024, 3, 5)
    Private Const Oib As String = "12345678903"

    ''' <summary>
    ''' The name of this instance's database: set in the constructor and dropped in Dispose.
    ''' </summary>
    Private ReadOnly Db As String

    Public Sub New()
        SyncLock StartLock
            If Not Started Then
                ' The start script runs through bash with its path in quotes, so a Root that
                ' contains spaces still reaches bash as one argument.
                Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(Root, "stubs", "SqlServer", "start") & """") With {
                    .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
                Using p = Process.Start(psi)
                    ' Both output streams are read only so they can be shown in the failure
                    ' message when the script exits with a non-zero code.
                    Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
                    p.WaitForExit()
                    Assert.True(p.ExitCode = 0, "stubs/SqlServer/start failed: " & output)
                End Using
                Started = True
            End If
        End SyncLock
        ' For process 4120 the name is "DbManagTest_4120_" followed by the first six hex digits of
        ' a new GUID. Together these keep databases of parallel runs and parallel tests apart.
        Db = "DbManagTest_" & Process.GetCurrentProcess().Id & "_" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Execute("master", "CREATE DATABASE [" & Db & "]")
        ' The three schema scripts are joined, and each is followed by a GO line, so the last
        ' batch of one script never runs together with the first batch of the next.
        Dim text = Script("SQLQuery_CREATE_TABLES.sql") & vbCrLf & "GO" & vbCrLf & Script("SQLQuery_CREATE_DATA_TYPES.sql") & vbCrLf &
                   "GO" & vbCrLf & Script("SQLQuery_CREATE_STORED_PROCEDURES.sql") & vbCrLf & "GO" & vbCrLf
        ' Every CRLF followed by GO becomes '#', and the text is split there into batches that are
        ' sent one at a time. GO is a client-side separator the server does not accept, and
        ' statements such as CREATE PROCEDURE must begin their own batch.
        For Each b In text.Replace(vbCrLf & "GO", "#").Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            ' Pieces that hold only whitespace between two separators are skipped.
            If b.Trim <> "" Then Execute(Db, b.Trim)
        Next
        ' The system data script is sent as one batch: its GO lines are turned into plain line
        ' breaks instead of split points.
        Execute(Db, Script("SQLQuery_FILL_SYS_DATA.sql").Replace(vbCrLf & "GO", vbCrLf))
        ' Two articles with VAT groups 1 and 2, and two employees. SavedReceipt refers to articles
        ' 1 and 2, and the storno test refers to employee id 2.
        Execute(Db, "INSERT INTO ARTIKLI (ar_sifra, ar_naziv, ar_jmj, ar_pdv_fk, ar_cijena_mpc_1, ar_is_active, ar_kat_id_fk) VALUES " &
                    "('1', 'Kava', 'kom', 1, 2, 1, 1), ('2', 'Sendvic', 'kom', 2, 5, 1, 1);" &
                    "INSERT INTO DJELATNICI (dj_name, dj_sifra, dj_oib, dj_oznaka, dj_active) VALUES ('Ana', '11', '" & Oib & "', 'A', 1), ('Ivo', '22', '" & Oib & "', 'I', 1)")

        ' From here on every var_DatabaseObject call made by the tests or by the program code they
        ' call goes to this instance's database.
        var_DatabaseObject = New cls_db_DATABASE(Settings(Db))
        varConfig_RAD_OSNOVNO = New cls_settings_rad_osnovno
        varConfig_KASA_INFO = New cls_settings_kasa_info With {.Kasa_ID = 1, .Kasa_Name = "1"}
        varConfig_FISKALIZACIJA = Init_Config_Default_FISKALIZACIJA()
        ' The business premises mark matches Fisk_ozn_pos_pros "P1" on the receipts saved below.
        varConfig_FISKALIZACIJA.v_PoslProstor = "P1"
        ' Payment system table: main category 1 maps to short code "K" and 2 to "G". The
        ' payment-change test expects "K" on the card receipt with main category 1, while the cash
        ' receipt and its storno carry "G".
        var_DTable_PLACANJA_SYS = New DataTable
        var_DTable_PLACANJA_SYS.Columns.Add("sypl_id_pk", GetType(Integer))
        var_DTable_PLACANJA_SYS.Columns.Add("sypl_name_short", GetType(String))
        var_DTable_PLACANJA_SYS.Rows.Add(1, "K")
        var_DTable_PLACANJA_SYS.Rows.Add(2, "G")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The database is dropped from a connection to master rather than to itself. IF EXISTS
        ' keeps Dispose from failing when the database is already gone.
        Execute("master", "DROP DATABASE IF EXISTS " & Db)
    End Sub

    ''' <summary>
    ''' CallerFilePath fills file with this source file's path at compile time, so ThisFile is
    ''' always called with no argument.
    ''' </summary>
    Private Shared Function ThisFile(<CallerFilePath> Optional file As String = "") As String
        Return file
    End Function

    Private Shared Function Settings(database As String) As cls_settings_dbase
        Return New cls_settings_dbase("127.0.0.1," & Port, database, If(Environment.GetEnvironmentVariable("SQLSTANDIN_USER"), "sa"),
                                      If(Environment.GetEnvironmentVariable("SQLSTANDIN_PASSWORD"), "standin"), 2024)
    End Function

    Private Shared Sub Execute(database As String, sql As String)
        ' A new API object is made for each call and disposed after the script has run;
        ' ExecuteStoredProcedure is what sends the plain SQL text set up by
        ' InitializeCommand_SQLscript.
        Dim a As New cls_db_DATABASE_API(Settings(database).v_CONNECTION_STRING)
        a.SQL = sql
        a.InitializeCommand_SQLscript()
        a.ExecuteStoredProcedure()
        a.Dispose()
    End Sub

    Private Shared Function Script(name As String) As String
        ' The scripts are read as Windows-1250 text, so their Central European letters arrive
        ' intact.
        Return File.ReadAllText(Path.Combine(Root, "src", "db_scripts", name), Encoding.GetEncoding(1250))
    End Function

    ''' <summary>The receipt as the cashier closes it (cash, operator Ana), saved by Djelatnik_Insert_RACUN_ALL and read back.</summary>
    Private Function SavedReceipt(Optional jir As String = "JIR-1", Optional zki As String = "ZKI-1") As cls_main_RACUN
        ' Two lines: 2 × article 1 at 2.00 = 4.00 with 0.80 VAT at 25 %, and 1 × article 2 at 5.00
        ' with 0.58 VAT at 13 %. This gives the totals 9.00 and VAT 0.80 + 0.58 = 1.38 set below.
        Dim r As New cls_main_RACUN
        ' Each array holds, in this order: article id, quantity, price, VAT amount, VAT group id
        ' and VAT percentage.
        For Each l In {New Object() {1, 2.0, 2.0, 0.8, 1, 25.0}, New Object() {2, 1.0, 5.0, 0.58, 2, 13.0}}
            Dim row = r.StavkeRacunaDTable.NewRow()
            row("rs_artikal_id_fk") = l(0) : row("rs_kolicina") = l(1) : row("rs_cijena") = l(2) : row("rs_cijena_bez_popusta") = l(2)
            ' The amount is quantity times price, e.g. 2.0 × 2.0 = 4.0. With no discount it is
            ' copied to the amount without discount.
            row("rs_iznos") = CDbl(l(1)) * CDbl(l(2)) : row("rs_iznos_bez_popusta") = row("rs_iznos") : row("rs_pdv") = l(3)
            row("rs_gpdv_id_fk") = l(4) : row("gpdv_postotak") = l(5) : row("gpdv_type") = 1 : row("rs_popust") = 0.0
            row("rs_pov_naknada") = 0.0 : row("rs_tot_pov_naknada") = 0.0
            r.StavkeRacunaDTable.Rows.Add(row)
        Next
        r.Total_Ukupno = 9 : r.Total_Bez_Popusta = 9 : r.Total_PDV = 1.38
        ' Cash, main category 2 (short code "G" in the payment table); the whole 9.00 goes on the
        ' first payment.
        r.Racun_Placanje_ID = 1 : r.Racun_Placanje_Name = "Gotovina" : r.Racun_Placanje_MainCategory_ID = 2
        r.Racun_Placanje_1_ID = 1 : r.Racun_Placanje_1_Name = "Gotovina" : r.Racun_Placanje_1_IZNOS = 9
        r.Djelatnik_ID = 1 : r.Djelatnik_Name = "Ana" : r.Djelatnik_OIB = Oib
        r.Kasa_ID = 1 : r.Nadnevak_Vrijeme = Dan.AddHours(9) : r.Nadnevak_Dan = Dan
        r.Fisk_ozn_pos_pros = "P1" : r.Fisk_ozn_nap_uredaja = "1" : r.Fisk_fis_np = "G" : r.Fisk_Type = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1
        ' The defaults make the receipt look signed. Passing two empty strings leaves it unsigned,
        ' which the later-delivery test needs.
        r.Fisk_zastitni_kod = zki : r.Fisk_fis_jir = jir
        ' The insert returns the receipt with its new Racun_ID. Reading it back yields the fields
        ' as the database holds them, including Racun_Full_Nr, which the storno assertions
        ' compare.
        Dim id = var_DatabaseObject.DBase_Djelatnik_Insert_RACUN_ALL(r).Racun_ID
        Return var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(id)
    End Function

    ''' <summary>Storno as frm_Manag_RACUN_List issues it: saved, then the original linked to it.</summary>
    Private Function Storno(original As cls_main_RACUN, djelatnik As cls_osn_DJELATNIK_Item) As cls_main_RACUN
        ' The storno is inserted first because its new Racun_ID is what the original is then
        ' linked to.
        Dim s = var_DatabaseObject.DBase_Djelatnik_Insert_RACUN_ALL(mod_manag_racun_Get_RACUN_STORNO(original, djelatnik))
        original.Fisk_racun_source_id = s.Racun_ID
        ' Stores the link on the original's row; the storno test later reloads the original and
        ' expects it to be refused as already reversed.
        var_DatabaseObject.DBase_Management_Update_RACUN_ARCHIVE_POVEZNICA(original)
        Return s
    End Function

    ''' <summary>
    ''' The reversal is issued by employee 2. Lines and totals are negated (9.00 → -9.00, VAT 1.38 →
    ''' -1.38, 2 coffees → -2), the payment code stays "G", the source number is the original's, and
    ''' there is no JIR yet.
    ''' </summary>
    <Fact>
    Public Sub Storno_reverses_the_receipt_links_both_and_is_refused_a_second_time()
        Dim original = SavedReceipt()
        ' An empty message from the obstacle check means nothing prevents a storno.
        Assert.Equal("", mod_manag_racun_Get_STORNO_PREPREKA(original))

        Dim ivo As New cls_osn_DJELATNIK_Item With {.ID = 2, .Naziv = "Ivo", .OIB = Oib, .Oznaka = "I"}
        Dim s = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(Storno(original, ivo).Racun_ID)
        Assert.Equal("S", s.Fisk_storno_sign)
        Assert.Equal(-9.0, s.Total_Ukupno)
        Assert.Equal(-1.38, s.Total_PDV, 2)
        Assert.Equal(2, s.Djelatnik_ID)
        Assert.Equal("G", s.Fisk_fis_np)
        Assert.Equal(original.Racun_Full_Nr, s.Fisk_racun_source_full_nr)
        Assert.Equal(-2.0, CDbl(s.StavkeRacunaDTable.Select("rs_artikal_id_fk = 1")(0)("rs_kolicina")))
        Assert.Equal("", s.Fisk_fis_jir)

        ' The storno list from Dan to now holds the one reversal, and the total over all receipts
        ' is 9.00 + (-9.00) = 0.
        Dim lista = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_STORNO(Dan, Now)
        Assert.Equal(1, lista.ListaRacuna_DTable.Rows.Count)
        Assert.Equal(0.0, var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_SVI().TOT_Total, 2)

        ' The reloaded original is refused as already reversed, and the reversal itself is refused
        ' as a storno receipt.
        Assert.Contains("već storniran", mod_manag_racun_Get_STORNO_PREPREKA(var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(original.Racun_ID)))
        Assert.Contains("storno račun", mod_manag_racun_Get_STORNO_PREPREKA(s))
    End Sub

    ''' <summary>
    ''' The payment change is a storno of the original plus a new receipt copied from it. Cash
    ''' reports drop to zero, and card reports carry the 9.00.
    ''' </summary>
    <Fact>
    Public Sub Payment_change_issues_a_new_receipt_with_the_new_payment_and_the_reports_follow()
        Dim original = SavedReceipt()
        ' The copy is taken before Storno writes the storno's id into the original's
        ' Fisk_racun_source_id, so the copy does not carry that link.
        Dim novi = original.Get_Racun_Copy()
        novi.Racun_Placanje_ID = 2 : novi.Racun_Placanje_Name = "Kartica" : novi.Racun_Placanje_MainCategory_ID = 1
        Storno(original, Nothing)
        ' The replacement is prepared from the copy and the original. Signatures are cleared, the
        ' short code follows main category 1 → "K", the full 9.00 moves to payment 1 with id 2,
        ' and the source id is the original's.
        mod_manag_racun_Set_RACUN_ZAMJENSKI(novi, original, Nothing)

        Assert.Equal("", novi.Fisk_zastitni_kod)
        Assert.Equal("", novi.Fisk_fis_jir)
        Assert.Equal("K", novi.Fisk_fis_np)
        Assert.Equal(9.0, novi.Racun_Placanje_1_IZNOS)
        Assert.Equal(2, novi.Racun_Placanje_1_ID)
        Assert.Equal(original.Racun_ID, novi.Fisk_racun_source_id)
        Dim id = var_DatabaseObject.DBase_Djelatnik_Insert_RACUN_ALL(novi).Racun_ID
        ' The replacement is saved as a receipt of its own with a new id.
        Assert.NotEqual(original.Racun_ID, id)

        ' Over Dan to now, card shows 9.00. Cash shows the original 9.00 plus the storno's -9.00 =
        ' 0.
        Dim kartica = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_BY_PAYTYPE(Dan, Now, 2, "Kartica")
        Assert.Equal(9.0, kartica.TOT_Total, 2)
        Dim gotovina = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_BY_PAYTYPE(Dan, Now, 1, "Gotovina")
        Assert.Equal(0.0, gotovina.TOT_Total, 2)
        ' the replacement is not a reversal and may itself be reversed
        Assert.Equal("", mod_manag_racun_Get_STORNO_PREPREKA(var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(id)))
    End Sub

    ''' <summary>
    ''' A paragon number added later through the fiscal-data update must appear in the paragon list
    ''' without disturbing the existing JIR.
    ''' </summary>
    <Fact>
    Public Sub Paragon_number_is_stored_and_lists_the_receipt_as_paragon()
        Dim r = SavedReceipt()
        r.Fisk_fis_paragon_broj = "17/3"
        ' Only the fiscal fields are written; reading the receipt back still shows "JIR-1".
        var_DatabaseObject.DBase_Djelatnik_Update_RACUN_FISKAL(r)

        ' Both ends of the range are Dan, the receipt's business day.
        Dim lista = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_PARAGON(Dan, Dan)
        Assert.Equal("17/3", CStr(lista.ListaRacuna_DTable.Rows(0)("rz_fis_paragon_broj")))
        Assert.Equal("JIR-1", var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Racun_ID).Fisk_fis_jir)
    End Sub

    ''' <summary>
    ''' Starts the fiscal service script, sets the program globals the delivery path reads, and then
    ''' saves an unsigned receipt. Delivering the unsigned list must sign it and empty the list.
    ''' </summary>
    <Fact>
    Public Sub Unsigned_receipts_are_delivered_later_and_get_their_JIR()
        ' The folder that holds the signing certificate: from the environment variable, or a fixed
        ' folder under the user profile.
        Dim dir = If(Environment.GetEnvironmentVariable("FISKSTANDIN_DIR"), Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".local", "share", "bposm-fiskalizacija"))
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(Root, "stubs", "Fiskalizacija", "start") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, "stubs/Fiskalizacija/start failed: " & output)
        End Using
        ' Skin, company tax number in the working licence, the service URL (port 8449 unless
        ' overridden) and the exportable signing certificate are set before delivery.
        ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(1)
        varConfig_LICENCE_WORK = New cls_settings_licence With {.str_CONFIG_CompanyOIB = Oib}
        varConfig_FISKALIZACIJA.v_HostName = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("FISKSTANDIN_PORT"), "8449") & "/FiskalizacijaService"
        pubCertifikat = New cls_fis_CERTIFIKAT(New X509Certificate2(Path.Combine(dir, "certifikat.pfx"), "1234", X509KeyStorageFlags.Exportable), "")

        ' Empty JIR and ZKI make this receipt the only unsigned one in this fresh database.
        Dim r = SavedReceipt("", "")
        ' A very wide date range puts the receipt in the list whatever the machine's clock says.
        Dim lista = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NEPOTPISANI(New Date(2000, 1, 1), New Date(2100, 1, 1))
        Assert.Equal(1, lista.ListaRacuna_DTable.Rows.Count)

        Assert.True(mod_manag_racun_FISKALIZACIJA_DOSTAVA(lista, Enum_WebService_Info.RACUN_LISTA))
        Dim x = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Racun_ID)
        ' 36 characters is the length of a hyphenated GUID string, and the ZKI is 32 characters.
        Assert.Equal(36, x.Fisk_fis_jir.Length)
        Assert.Equal(32, x.Fisk_zastitni_kod.Length)
        ' The receipt is flagged as delivered later, and the unsigned list is empty afterwards.
        Assert.True(x.Fisk_naknadna_dostava)
        Assert.Equal(0, var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NEPOTPISANI(New Date(2000, 1, 1), New Date(2100, 1, 1)).ListaRacuna_DTable.Rows.Count)
    End Sub

End Class
