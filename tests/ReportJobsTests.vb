' The report and receipt-review jobs as a user runs them: the back office's own tool
' or button (UserControl_ADMINISTRATOR), the day or period picker answered, the report window read, then its print
' key with A4 chosen, and the A4 preview's report rendered to PDF and read back with pdftotext. The program is
' started behind the licence check (TestSupport) on its own new database, with three receipts saved through
' cls_db_DATABASE as the cashier saves them:
'   day 1 09:15  Ana, cash:  2 x Kava 2.00 (25 %) + 1 x Sendvic 5.00 less 10 % (13 %)  = 8.50, VAT 1.32
'   day 1 14:30  Ivo, card, for Firma d.o.o.: 1 x Servis 10.00 (25 %), tip 1.00 by card = 10.00, VAT 2.00
'   day 2 10:00  Ana, cash:  3 x Kava 2.00 (25 %)                                    = 6.00, VAT 1.20
'   today, now   Ivo, cash:  1 x Sendvic 7.00 (13 %)                                 = 7.00
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Microsoft.Reporting.WinForms

Public Class ReportJobsFixture
    Implements IDisposable

    Public Shared ReadOnly Day1 As New Date(Now.Year, 1, 12)
    Public Shared ReadOnly Day2 As New Date(Now.Year, 1, 13)

    ' Every window of the program lives on the tests' one thread (tests/run: -maxthreads 1), as in the program: Mono's
    ' WinForms and GDI+ used from several threads corrupt their native state.
    Private ReadOnly Ui As Control

    ''' <summary>The machine's print service when this fixture had to start it: CUPS with its PDF printer (cups-pdf, set
    ''' up by .ci/setup), which writes each job to ~/PDF; the program's A4 printing goes to the default printer.</summary>
    Private ReadOnly Cups As Process

    Public Sub New()
        Ui = New Control
        Ui.CreateControl()
        Dim h = Ui.Handle
        If Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 AndAlso File.Exists("/usr/sbin/cupsd") Then
            Cups = Process.Start(New ProcessStartInfo("/usr/sbin/cupsd", "-f") With {.UseShellExecute = False})
            Dim until = Now.AddSeconds(15)
            Do Until Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0 OrElse Now > until
                Thread.Sleep(200)
            Loop
        End If
        Prepare()
    End Sub

    ''' <summary>Runs work on the windows' thread (this one) and returns its result.</summary>
    Public Function OnUi(Of T)(work As Func(Of T)) As T
        Return work()
    End Function

    Public Sub OnUi(work As Action)
        work()
    End Sub

    ''' <summary>
    ''' Hands each modal window to handle on the windows' thread, from a polling thread through BeginInvoke on that
    ''' thread's control (every 100 ms until disposed): under Mono, after earlier tests' windows, a window timer may
    ''' never tick and a dialog may stay unmapped.
    ''' </summary>
    Public Function Answer(handle As Action(Of Form)) As IDisposable
        Dim stopped As New CancellationTokenSource
        Dim pending As New HashSet(Of Form)
        Dim t As New Thread(Sub()
                                Do Until stopped.Token.WaitHandle.WaitOne(100)
                                    Dim forms As Form() = {}
                                    Try
                                        forms = Application.OpenForms.Cast(Of Form).ToArray()
                                    Catch ex As InvalidOperationException
                                    End Try
                                    For Each f In forms
                                        If Not f.Modal Then Continue For
                                        SyncLock pending
                                            If Not pending.Add(f) Then Continue For
                                        End SyncLock
                                        Try
                                            Ui.BeginInvoke(New MethodInvoker(Sub()
                                                                                SyncLock pending
                                                                                    pending.Remove(f)
                                                                                End SyncLock
                                                                                If Not stopped.IsCancellationRequested AndAlso f.Modal Then handle(f)
                                                                            End Sub))
                                        Catch ex As Exception
                                            SyncLock pending
                                                pending.Remove(f)
                                            End SyncLock
                                        End Try
                                    Next
                                Loop
                            End Sub) With {.IsBackground = True}
        t.Start()
        Return New Stopper With {.Source = stopped}
    End Function

    Private Class Stopper
        Implements IDisposable
        Public Source As CancellationTokenSource
        Public Sub Dispose() Implements IDisposable.Dispose
            Source.Cancel()
        End Sub
    End Class

    Private Sub Prepare()
        ' the start-up's own messages (new database, terms of use) confirmed as a user does
        Dim answering = Answer(Sub(f)
                                   If f.GetType.Name.StartsWith("frm_Pub_MESSAGEBOX") OrElse TypeOf f Is frm_Service_Info_UVJETI_KORISTENJA Then f.DialogResult = DialogResult.OK
                               End Sub)
        Try
            StartProgramBehindLicence()
        Finally
            answering.Dispose()
        End Try
        Dim a As New cls_db_DATABASE_API(var_DatabaseObject.DB_settings.v_CONNECTION_STRING)
        a.SQL = "INSERT INTO GRUPE_ARTIKALA (ga_name, ga_order_index) VALUES ('Pice', 1), ('Hrana', 2);" &
            "INSERT INTO ARTIKLI (ar_sifra, ar_naziv, ar_jmj, ar_pdv_fk, ar_cijena_mpc_1, ar_grupa_fk, ar_is_active, ar_kat_id_fk) VALUES " &
            "('1', 'Kava', 'kom', 1, 2, 1, 1, 1), ('2', 'Sendvic', 'kom', 2, 5, 2, 1, 1), ('3', 'Servis', 'h', 1, 10, 1, 1, 2);" &
            "INSERT INTO DJELATNICI (dj_name, dj_sifra, dj_oib, dj_oznaka, dj_active) VALUES ('Ana', '11', '12345678903', 'A', 1), ('Ivo', '22', '12345678903', 'I', 1);" &
            "INSERT INTO TVRTKE (tv_ime, tv_oib) VALUES ('Firma d.o.o.', '99999999999')"
        a.InitializeCommand_SQLscript()
        a.ExecuteStoredProcedure()
        a.Dispose()
        Save(Day1.AddHours(9.25), 1, "Ana", 1, "Gotovina", 2, -1, 0, {1, 2, 2.0, 1, 25.0, 0.0}, {2, 1, 5.0, 2, 13.0, 10.0})
        Save(Day1.AddHours(14.5), 2, "Ivo", 2, "Kartica", 1, 1, 1.0, {3, 1, 10.0, 1, 25.0, 0.0})
        Save(Day2.AddHours(10), 1, "Ana", 1, "Gotovina", 2, -1, 0, {1, 3, 2.0, 1, 25.0, 0.0})
        Save(Now, 2, "Ivo", 1, "Gotovina", 2, -1, 0, {2, 1, 7.0, 2, 13.0, 0.0})
        memfrm_frmMain.Show()
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR()
        Application.DoEvents()
    End Sub

    ''' <summary>A receipt as the cashier closes it; lines: article, quantity, price, VAT group, rate, discount %.</summary>
    Private Shared Sub Save(time As Date, dj As Integer, djName As String, np As Integer, npName As String, category As Integer,
                            tvrtka As Integer, tip As Double, ParamArray lines()() As Object)
        Dim r As New cls_main_RACUN
        For Each l In lines
            Dim row = r.StavkeRacunaDTable.NewRow()
            Dim bez = CDbl(l(1)) * CDbl(l(2)), iznos = Math.Round(bez * (1 - CDbl(l(5)) / 100), 2)
            Dim pdv = Math.Round(iznos - iznos / (1 + CDbl(l(4)) / 100), 2)
            row("rs_artikal_id_fk") = l(0) : row("rs_kolicina") = l(1) : row("rs_cijena_bez_popusta") = l(2)
            row("rs_cijena") = iznos / CDbl(l(1)) : row("rs_iznos") = iznos : row("rs_iznos_bez_popusta") = bez : row("rs_pdv") = pdv
            row("rs_gpdv_id_fk") = l(3) : row("gpdv_postotak") = l(4) : row("gpdv_type") = 1 : row("rs_popust") = l(5)
            row("rs_pov_naknada") = 0.0 : row("rs_tot_pov_naknada") = 0.0
            r.StavkeRacunaDTable.Rows.Add(row)
            r.Total_Ukupno += iznos : r.Total_Bez_Popusta += bez : r.Total_PDV += pdv
        Next
        r.Popust = Math.Round(100 - 100 * r.Total_Ukupno / r.Total_Bez_Popusta, 2)
        r.Racun_Placanje_ID = np : r.Racun_Placanje_Name = npName : r.Racun_Placanje_MainCategory_ID = category
        r.Racun_Placanje_1_ID = np : r.Racun_Placanje_1_Name = npName : r.Racun_Placanje_1_IZNOS = r.Total_Ukupno
        r.Djelatnik_ID = dj : r.Djelatnik_Name = djName : r.Racun_Tvrtka_ID = tvrtka
        r.Kasa_ID = 1 : r.Nadnevak_Vrijeme = time : r.Nadnevak_Dan = time.Date
        r.Fisk_ozn_pos_pros = "P1" : r.Fisk_ozn_nap_uredaja = "1" : r.Fisk_fis_np = If(category = 2, "G", "K")
        r.Fisk_Type = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1 : r.Fisk_zastitni_kod = "ZKI" & time.Hour : r.Fisk_fis_jir = "JIR-" & time.Hour
        If tip > 0 Then r.Fisk_Nap_Iznos = tip : r.Fisk_Nap_Placanje_ID = np : r.Fisk_Nap_np = r.Fisk_fis_np
        var_DatabaseObject.DBase_Djelatnik_Insert_RACUN_ALL(r)
    End Sub

    ''' <summary>The windows' thread keeps serving the program's main window, which later tests may still use.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        OnUi(Sub() memfrm_frmMain.Hide())
        If Cups IsNot Nothing AndAlso Not Cups.HasExited Then Cups.Kill()
    End Sub
End Class

Public Class ReportJobsTests
    Implements IClassFixture(Of ReportJobsFixture)

    Private ReadOnly F As ReportJobsFixture

    Public Sub New(fixture As ReportJobsFixture)
        F = fixture
    End Sub

    ''' <summary>What one job showed: report windows' texts, A4 reports' PDF texts, messages, new error-log text.</summary>
    Public Class Shown
        Public ReadOnly Forms As New List(Of String)
        Public ReadOnly Pdfs As New List(Of String)
        Public ReadOnly Reports As New List(Of String)
        Public ReadOnly Names As New List(Of String)
        Public ReadOnly Messages As New List(Of String)
        Public ReadOnly Printed As New List(Of String)
        Public Errors As String = ""
        Public ReadOnly Property Form As String
            Get
                Return String.Join(vbLf, Forms)
            End Get
        End Property
        Public ReadOnly Property Pdf As String
            Get
                Return String.Join(vbLf, Pdfs)
            End Get
        End Property
    End Class

    Private Shared ReadOnly Day1 As Date = ReportJobsFixture.Day1
    Private Shared ReadOnly Day2 As Date = ReportJobsFixture.Day2
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Private Shared Function N(v As Double) As String
        Return v.ToString("####,##0.00")
    End Function

    Private Shared Function Member(o As Object, name As String) As Object
        Dim t = o.GetType
        Do While t IsNot Nothing
            Dim f = t.GetField(name, Flags Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(o)
            Dim p = t.GetProperty(name, Flags Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(o)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

    Private Shared Sub Invoke(o As Object, name As String, ParamArray args() As Object)
        o.GetType.GetMethod(name, Flags).Invoke(o, args)
    End Sub

    ''' <summary>The texts a user sees on a window: labels, text boxes, and the grids' visible cells.</summary>
    Private Shared Function Text(c As Control) As String
        Dim sb As New StringBuilder
        For Each ch As Control In c.Controls
            If TypeOf ch Is DataGridView Then
                For Each r As DataGridViewRow In DirectCast(ch, DataGridView).Rows
                    For Each cell As DataGridViewCell In r.Cells
                        If cell.Visible Then sb.Append(CStr(If(cell.FormattedValue, ""))).Append("|")
                    Next
                    sb.AppendLine()
                Next
            ElseIf ch.Visible AndAlso ch.Text <> "" Then
                sb.Append(ch.Text).Append(" ; ")
            End If
            sb.Append(Text(ch))
        Next
        Return sb.ToString
    End Function

    Private Shared Function PdfText(pdf As Byte()) As String
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllBytes(file, pdf)
        Using p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim t = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            IO.File.Delete(file)
            Return t
        End Using
    End Function

    ''' <summary>Where the CUPS PDF printer (cups-pdf) writes each job.</summary>
    Private Shared ReadOnly PrinterOut As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    Private Shared Function PrinterFiles() As String()
        Return If(Directory.Exists(PrinterOut), Directory.GetFiles(PrinterOut, "*.pdf"), New String() {})
    End Function

    ''' <summary>Whether a file the printer wrote after before was taken holds every value (waits up to 30 s for one).</summary>
    Private Shared Function PrintedWith(before As String(), ParamArray values As String()) As Boolean
        Dim sw = Stopwatch.StartNew
        Do
            Thread.Sleep(500)
            For Each printed In PrinterFiles().Except(before)
                Try
                    Dim text = PdfText(File.ReadAllBytes(printed))
                    If values.All(Function(v) text.Contains(v)) Then Return True
                Catch ex As IOException ' still being written
                End Try
            Next
        Loop Until sw.Elapsed.TotalSeconds > 30
        Return False
    End Function

    ''' <summary>
    ''' Clicks an admin tool (key) or button (btn_*), answers the dialogs as a user would (day Day1 or the period,
    ''' list pickers: row pick, print choice: A4), and on each report window runs act (default: its print key),
    ''' or runs start instead of the tool.
    ''' </summary>
    Private Function Run(key As String, Optional pick As Integer = 0, Optional periodEnd As Date = Nothing,
                         Optional act As Action(Of Form, Shown) = Nothing, Optional print As Boolean = False,
                         Optional start As Action = Nothing) As Shown
        Return F.OnUi(Function() RunHere(key, pick, periodEnd, act, print, start))
    End Function

    Private Function RunHere(key As String, pick As Integer, periodEnd As Date, act As Action(Of Form, Shown),
                             print As Boolean, start As Action) As Shown
        If periodEnd = Nothing Then periodEnd = Day2
        ' xunit runs each test under its own synchronization context, which hands a BackgroundWorker's completion (the
        ' report window the tool opens) to a pool thread; with the WinForms one it comes back to this thread's message
        ' loop as under the program's, and no window is shown or painted from a second thread.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Dim res As New Shown
        Dim handled As New HashSet(Of Form)
        Dim pickerAt As Date = Date.MinValue
        Dim admin = memfrm_frmMain.UC_Admin
        Dim errFile = app_directory & "\" & str_CONFIG_FILE_NAME_Errors
        Dim errBefore = If(File.Exists(errFile), New FileInfo(errFile).Length, 0)
        Dim timer = F.Answer(
            Sub(f)
                If handled.Contains(f) Then Return
                Dim name = f.GetType.Name
                If TypeOf f Is frm_Pub_SELECT_DAY OrElse TypeOf f Is frm_Pub_SELECT_PERIOD Then
                    ' one shared instance each: answered again on each showing
                    If (Now - pickerAt).TotalSeconds < 1 Then Return
                    pickerAt = Now
                    If TypeOf f Is frm_Pub_SELECT_DAY Then
                        DirectCast(f, frm_Pub_SELECT_DAY).UltraCalCombo_Datum_DAN.Value = Day1
                    Else
                        DirectCast(f, frm_Pub_SELECT_PERIOD).UltraCalCombo_Datum_START.Value = Day1
                        DirectCast(f, frm_Pub_SELECT_PERIOD).UltraCalCombo_Datum_END.Value = periodEnd
                    End If
                    Invoke(f, "StartOption_NASTAVAK")
                    Return
                End If
                handled.Add(f)
                Select Case True
                    Case name.StartsWith("frm_Pub_MESSAGEBOX")
                        Dim l = f.Controls.Find("lbl_message", True)
                        res.Messages.Add(If(l.Length > 0, l(0).Text, f.Text))
                        f.DialogResult = DialogResult.OK
                    Case TypeOf f Is frm_Pub_PRINT_SELECT
                        DirectCast(f, frm_Pub_PRINT_SELECT).v_Selected_Index = Enum_PrintSelect.PRINT_A4
                        f.DialogResult = DialogResult.OK
                    Case TypeOf f Is frm_Pub_PRINT_A4
                        Dim rv = DirectCast(Member(f, "ReportViewer_Main"), ReportViewer)
                        res.Reports.Add(rv.LocalReport.ReportEmbeddedResource)
                        res.Names.Add(rv.LocalReport.DisplayName)
                        res.Pdfs.Add(PdfText(rv.LocalReport.Render("PDF")))
                        If print Then
                            ' the preview's print key: the print dialog (answered below), then the pages to the printer
                            f.BeginInvoke(New MethodInvoker(Sub()
                                                                Invoke(f, "btn_print_Click", Nothing, EventArgs.Empty)
                                                                f.Close()
                                                            End Sub))
                        Else
                            f.Close()
                        End If
                    Case f.GetType.Namespace = "System.Windows.Forms"
                        ' the print dialog: its default printer
                        res.Printed.Add(name)
                        f.DialogResult = DialogResult.OK
                    Case name.StartsWith("frm_Pub_LIST_SELECT")
                        Dim g = DirectCast(Member(f, "UltraGrid_Main"), UltraGrid)
                        g.Rows(pick).Activate()
                        If f.GetType.GetMethod("UltraButton_OK_Click", Flags) IsNot Nothing Then
                            Invoke(f, "UltraButton_OK_Click", Nothing, EventArgs.Empty)
                        Else
                            f.GetType.GetField("sel_SortByRow", Flags).SetValue(f, g.ActiveRow)
                            f.DialogResult = DialogResult.OK
                        End If
                    Case name = "frm_Pub_SELECT_PERIOD_WITH_TIME"
                        Member(f, "UltraCalCombo_Datum_START").Value = Day1
                        Member(f, "UltraCalCombo_Datum_END").Value = periodEnd
                        Invoke(f, "StartOption_NASTAVAK")
                    Case name = "frm_Pub_SELECT_PERIOD_BROJEVI_RACUNA"
                        Member(f, "txt_nr_start").Text = "2"
                        Member(f, "txt_nr_end").Text = "3"
                        Invoke(f, "StartOption_NASTAVAK")
                    Case name.EndsWith("Special_Query")
                        ' query: employee Ana (the first row of the picker), over the period where the form has one
                        f.BeginInvoke(New MethodInvoker(
                            Sub()
                                If Member(f, "UltraCalCombo_Datum_START") IsNot Nothing Then
                                    Member(f, "UltraCalCombo_Datum_START").Value = Day1
                                    Member(f, "UltraCalCombo_Datum_END").Value = periodEnd
                                End If
                                Invoke(f, "StartOptions_SelectDjelatnik")
                                Invoke(f, "UltraButton_OK_Click", Nothing, EventArgs.Empty)
                            End Sub))
                    Case name = "frm_Pub_WAIT_BW_PROGRESS" OrElse name = "frm_Izvj_Mat_PRODANI_ARTIKLI_Auto_Print" OrElse name = "frm_Pregledi_RACUN_List_MultiPrint"
                        handled.Remove(f)
                    Case Else
                        Dim a = act
                        f.BeginInvoke(New MethodInvoker(
                            Sub()
                                ' read once the window has shown what its Load and Shown handlers fill in
                                Application.DoEvents()
                                res.Forms.Add(name & ": " & Text(f))
                                If a IsNot Nothing Then a(f, res) Else PrintKey(f)
                                f.Close()
                            End Sub))
                End Select
            End Sub)
        Try
            If start IsNot Nothing Then
                start()
            ElseIf key.StartsWith("btn") Then
                Invoke(admin, "UltraButton_Click", Member(admin, key), EventArgs.Empty)
            Else
                Dim mgr = DirectCast(Member(admin, "UltraToolbarsManager"), UltraToolbarsManager)
                Invoke(mgr, "OnToolClick", mgr.Tools(key))
            End If
            Dim sw = Stopwatch.StartNew
            Do
                Application.DoEvents()
                Threading.Thread.Sleep(20)
                Dim bw = DirectCast(Member(admin, "bw_main"), ComponentModel.BackgroundWorker)
                If sw.ElapsedMilliseconds > 1000 AndAlso Not admin.var_IsPleaseWaitActive AndAlso (bw Is Nothing OrElse Not bw.IsBusy) Then Exit Do
            Loop Until sw.Elapsed.TotalSeconds > 60
        Finally
            timer.Dispose()
        End Try
        If File.Exists(errFile) AndAlso New FileInfo(errFile).Length > errBefore Then
            Using fs As New FileStream(errFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                fs.Position = errBefore
                res.Errors = New StreamReader(fs).ReadToEnd()
            End Using
        End If
        Return res
    End Function

    ''' <summary>The window's print key (F7, "Ispis" / "Tisak").</summary>
    Private Shared Sub PrintKey(f As Form)
        Dim m = f.GetType.GetMethods().FirstOrDefault(Function(x) x.GetParameters.Length = 0 AndAlso
            {"StartOption_PRINT", "StartOption_TISAK", "StartOption_ISPIS"}.Contains(x.Name))
        If m IsNot Nothing Then m.Invoke(f, Nothing)
    End Sub

    ''' <summary>Runs the job; its window shows every value, its A4 report exists and its PDF holds the pdf values.</summary>
    Private Function Check(key As String, report As String, shows As String, pdfHolds As String, Optional pick As Integer = 0) As Shown
        Dim r = Run(key, pick)
        Assert.Equal("", r.Errors & String.Join(vbLf, r.Messages))
        Assert.NotEmpty(r.Forms)
        For Each v In shows.Split(";"c)
            Assert.Contains(Value(v), r.Form)
        Next
        If report <> "" Then Assert.Contains("BluePOSM." & report & ".rdlc", r.Reports)
        For Each v In pdfHolds.Split(";"c).Where(Function(x) x <> "")
            Assert.Contains(Value(v), r.Pdf)
        Next
        Return r
    End Function

    ''' <summary>"#18.5" is an amount as the program shows it (####,##0.00); any other text stays as it is.</summary>
    Private Shared Function Value(v As String) As String
        Return If(v.StartsWith("#"), N(Double.Parse(v.Substring(1), Globalization.CultureInfo.InvariantCulture)), v)
    End Function

    ' The basic financial report: day 1 has two receipts for 18.50 (VAT 3.32), the period three for 24.50 (VAT 4.52).
    <Theory>
    <InlineData("tool_izv_fin_dnev_Osnovno", "#18.5;#3.32;#15.18;1-P1-1;2-P1-1", "#18.5;#3.32;#8.5")>
    <InlineData("tool_izv_fin_period_Osnovno", "#24.5;#4.52;3-P1-1", "#24.5;#4.52")>
    Public Sub Financial_basic(key As String, shows As String, pdf As String)
        Dim r = Check(key, "Rep_izvj_fin_Osnovno", shows, pdf)
        AssertOnOneLine(r.Pdf, str_frmPrintA4_lbl_UKUPNO, Value(pdf.Split(";"c)(0)))
    End Sub

    ' Financial breakdowns: the same turnover cut by employee, payment, group, category, till (daily and period).
    <Theory>
    <InlineData("tool_izv_fin_dnev_Po_Djelatnicima", "Rep_izvj_fin_PoDjelatnicima", "Ana;Ivo;#8.5;#10;#18.5", "Ana;Ivo")>
    <InlineData("tool_izv_fin_period_Po_Djelatnicima", "Rep_izvj_fin_PoDjelatnicima", "#14.5;#24.5", "Ana")>
    <InlineData("tool_izv_fin_dnev_Po_Djelatnicima_Placanja", "Rep_izvj_fin_PoDjelatnicima_Placanja", "Gotovina;Kartica;#18.5", "Ana;Ivo")>
    <InlineData("tool_izv_fin_dnev_Po_Grupama_Artikala", "Rep_izvj_fin_PoGrupamaArtikala", "Pice;Hrana;#14;#4.5", "Pice;Hrana")>
    <InlineData("tool_izv_fin_period_Po_Grupama_Artikala", "Rep_izvj_fin_PoGrupamaArtikala", "#20;#24.5", "Pice")>
    <InlineData("tool_izv_fin_dnev_Po_Kategorijama_Artikala", "Rep_izvj_fin_PoKategorijamaArtikla", "#8.5;#10;#18.5", "")>
    <InlineData("tool_izv_fin_dnev_Po_Vrstama_Placanja", "Rep_izvj_fin_PoVrstamaPlacanja", "Gotovina;Kartica;#8.5;#10", "Gotovina;Kartica")>
    <InlineData("tool_izv_fin_period_Po_Vrstama_Placanja_Porezi", "Rep_izvj_fin_PoVrstamaPlacanja_Porezi", "Gotovina;#14.5;#24.5", "Gotovina")>
    <InlineData("tool_izv_fin_dnev_Po_Kasama", "Rep_izvj_fin_PoKasama", "#18.5", "")>
    <InlineData("tool_izv_fin_period_Po_Kasama_Placanja", "Rep_izvj_fin_PoKasama_Placanja", "#24.5;#14.5", "")>
    Public Sub Financial_breakdowns(key As String, report As String, shows As String, pdf As String)
        Dim r = Check(key, report, shows, pdf)
        AssertOnOneLine(r.Pdf, str_frmPrintA4_lbl_UKUPNO, N(If(key.Contains("_dnev_"), 18.5, 24.5)))
    End Sub

    ' Tip reports: Ivo's tip of 1.00 by card on day 1, alone and with the turnover (18.50 + 1.00; Ivo 10.00 + 1.00).
    <Theory>
    <InlineData("tool_izv_Napojnice_DnevniIzvjestaj", 0, "Rep_izvj_fin_Napojnice", "Ivo;Kartica;#1", "Ivo")>
    <InlineData("tool_izv_Napojnice_PeriodicniIzvjestaj_Djelatnik", 1, "Rep_izvj_fin_NapojniceDjelatnik", "Ivo;#1", "Ivo")>
    <InlineData("tool_izv_Promet_I_Napojnice_Dnevno", 0, "Rep_izvj_fin_Promet_Napojnice_Zbirno", "#18.5;#19.5", "#19.5")>
    <InlineData("tool_izv_Promet_I_Napojnice_Djelatnik_Period", 1, "", "Ivo;#11", "")>
    Public Sub Tips(key As String, pick As Integer, report As String, shows As String, pdf As String)
        Dim r = Check(key, report, shows, pdf, pick)
        If report <> "" Then AssertOnOneLine(r.Pdf, str_frmPrintA4_lbl_UKUPNO, N(If(report.EndsWith("Zbirno"), 19.5, 1)))
        ' cash in the till with tips: the day's cash receipt (8.50) and no float
        If report.EndsWith("Zbirno") Then AssertOnOneLine(r.Pdf, str_frmPrintA4_lbl_UKUPNO_U_KASI_PROMET_NAPOJNICE, N(8.5))
    End Sub

    ' Sales reports: sold articles in all cuts, daily books, by hour, article by day, months, discounts.
    <Theory>
    <InlineData("tool_izv_mat_dnev_ProdaniArtikli", "Rep_izvj_mat_ProdaniArtikli", "Kava;Sendvic;Servis;#4.5;#18.5", "Kava;Servis")>
    <InlineData("tool_izv_mat_period_ProdaniArtikli_Filtrirani", "Rep_izvj_mat_PosebnoIzvjesce", "Ana;Kava;Sendvic", "Kava")>
    <InlineData("tool_izv_mat_period_ProdaniArtikli_PoGrupama", "Rep_izvj_mat_ProdaniArtikli_PoGrupama", "Pice;Hrana;#20", "Pice")>
    <InlineData("tool_izv_mat_period_ProdaniArtikli_PoGrupi", "Rep_izvj_mat_ProdaniArtikli_PoGrupi", "Pice;Kava;Servis;#16", "Kava")>
    <InlineData("tool_izv_mat_dnev_ProdaniArtikli_po_pdv_grupama", "Rep_izvj_mat_ProdaniArtikli_PoPDV_Grupama", "PDV 25%;PDV 13%;#18.5", "PDV 13%")>
    <InlineData("tool_izv_dnevniPrometPoDanima_Osnovno", "Rep_izvj_DnevniPrometPoDanima", "#18.5;#6;#24.5", "")>
    <InlineData("tool_izv_dnevniPrometPoDanima_PoPorezima", "Rep_izvj_DnevniPrometPoDanima_PoPorezima", "#24.5", "")>
    <InlineData("tool_izv_dnevniPrometPoDanima_PoPlacanjima", "Rep_izvj_DnevniPrometPoDanima_PoPlacanjima", "#24.5;#19.98", "Gotovina;Kartica;#14.5")>
    <InlineData("tool_izv_dnevniPrometPoDanima_PoPlacanjimaPorezima", "Rep_izvj_DnevniPrometPoDanima_PoPlacanjimaPorezima", "#24.5", "")>
    <InlineData("tool_izv_prodaja_po_satima", "Rep_izvj_ProdajaPoSatima", "09 - 10 h;14 - 15 h;#8.5;#10;#6", "")>
    <InlineData("tool_izv_prodaja_artikla_po_danima", "Rep_izvj_ProdajaArtiklaPoDanima", "#4;#6", "")>
    <InlineData("tool_izv_PrometPoMjesecima", "Rep_izvj_PrometiPoMjesecima", "#24.5;#4.52", "")>
    <InlineData("tool_izv_popust_financijsko", "Rep_izvj_popusti", "#0.5;#24.5", "")>
    Public Sub Sales_reports(key As String, report As String, shows As String, pdf As String)
        Dim r = Check(key, report, shows, pdf)
        If key = "tool_izv_mat_dnev_ProdaniArtikli" Then AssertOnOneLine(r.Pdf, str_frmPrintA4_lbl_UKUPNO, N(18.5))
        ' a period's report (the PDF's default name) is named after the period's last day
        If key.Contains("_period_") Then Assert.All(r.Names, Sub(n) Assert.EndsWith(Day2.ToString("yyyyMMdd"), n))
        If key.StartsWith("tool_izv_dnevniPrometPoDanima_Po") Then
            ' Daily payment and tax reports: day 1 (cash at 25 % and 13 %, card at 25 %) prints its own figures once, its tax or payment lines theirs
            Assert.Single(r.Pdf.Split(ChrW(10)), Function(l) l.Contains(N(18.5)))
            If key.EndsWith("PoPorezima") Then AssertOnOneLine(r.Pdf, "PDV 25%", N(14)) Else AssertOnOneLine(r.Pdf, "Gotovin", N(8.5))
        End If
    End Sub

    ' The top list up to today: Sendvic sold at 4.50 (less 10 %) and at 7.00 stands once, 2 for 11.50, between
    ' Kava (5) and Servis (1), on screen and on A4.
    <Fact>
    Public Sub Top_list_sums_each_article()
        Dim r = Run("tool_izv_top_artikli", periodEnd:=Today)
        Assert.Equal("", r.Errors & String.Join(vbLf, r.Messages))
        Assert.Contains("BluePOSM.Rep_izvj_Pos_TopListaArtikala.rdlc", r.Reports)
        For Each t In {r.Form, r.Pdf}
            Dim rows = t.Split(ChrW(10)).Where(Function(l) {"Kava", "Sendvic", "Servis"}.Any(Function(a) l.Contains(a))).ToArray()
            Assert.Equal({"Kava", "Sendvic", "Servis"}, rows.Select(Function(l) {"Kava", "Sendvic", "Servis"}.First(Function(a) l.Contains(a))))
            AssertOnOneLine(rows(1), "Sendvic", N(2))
            AssertOnOneLine(rows(1), "Sendvic", N(11.5))
        Next
    End Sub

    ' The daily sold-articles report of each day of the period goes to the receipt printer by itself.
    <Fact>
    Public Sub Automatic_print_runs_through_the_period()
        Dim r = Run("tool_izv_mat_dnev_ProdaniArtikli_AutoPrint")
        Assert.Equal("", r.Errors)
        Assert.Equal({str_UC_Admin_MsgBox_Mat_AutoPrint_Complete}, r.Messages)
    End Sub

    ' The book of incoming invoices needs the warehouse, which this licence does not hold; the book of outgoing invoices
    ' lists each day's turnover as one invoice and the receipt for a company on its own.
    <Fact>
    Public Sub Invoice_books()
        Assert.Single(Run("btn_izvj_ulazni_racuni").Messages)
        Dim r = Check("btn_izvj_izlazni_racuni", "Rep_izvj_KnjigaIzlaznihRacuna", "#8.5;#6;Firma d.o.o.;2-P1-1;#10;#24.5", "2-P1-1")
        AssertOnOneLine(r.Pdf, str_frmPrintA4_lbl_UKUPNO, N(24.5))
    End Sub

    ' Receipt lists by day, card, company, payment, storno; special and detailed lists with their lines.
    <Theory>
    <InlineData("btn_preg_dnevna_lista", 0, "Rep_preg_Racuni_list", "1-P1-1;2-P1-1;#18.5", "1-P1-1")>
    <InlineData("btn_preg_racuni_za_kred_kartice", 0, "Rep_preg_Racuni_list", "2-P1-1;Ivo;#10", "2-P1-1")>
    <InlineData("btn_preg_racuni_za_pojed_tvrtke", 0, "Rep_preg_Racuni_list", "Firma d.o.o.;2-P1-1;#10", "2-P1-1")>
    <InlineData("btn_preg_racuni_za_nacin_placanja", 0, "Rep_preg_Racuni_list", "Gotovina;1-P1-1;3-P1-1;#14.5", "3-P1-1")>
    <InlineData("btn_preg_posebna_lista", 0, "Rep_preg_Racuni_list_Posebna", "1-P1-1;3-P1-1", "3-P1-1")>
    <InlineData("tool_racuni_detail_period", 1, "Rep_preg_Racuni_list_Details_SaStavkama", "1-P1-1;3-P1-1;#24.5;#4.52", "1-P1-1;3-P1-1;Sendvic")>
    <InlineData("tool_racuni_detail_brojevi", 0, "Rep_preg_Racuni_list_Details_BezStavki", "2-P1-1;3-P1-1;#16;#3.2", "2-P1-1;3-P1-1")>
    Public Sub Receipt_lists(key As String, pick As Integer, report As String, shows As String, pdf As String)
        Dim r = Check(key, report, shows, pdf, pick)
        If key = "tool_racuni_detail_period" Then AssertOnOneLine(r.Pdf, str_frmPrintA4_lbl_OSNOVICA, N(19.98))
    End Sub

    ' The detailed list's receipts reprinted one by one (with their lines) on the POS printer (log/bcprint.txt),
    ' each marked as a copy.
    <Fact>
    Public Sub Multi_reprint_marks_each_receipt_a_copy()
        Dim printFile = Path.Combine(Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "log")).FullName, "bcprint.txt")
        Dim start = If(File.Exists(printFile), New FileInfo(printFile).Length, 0)
        Dim r = Run("tool_racuni_detail_period", act:=Sub(f, res)
                                                          Member(f, "var_CurrentObj").PrintOption = 2
                                                          Invoke(f, "StartOption_PRINT_POS")
                                                      End Sub)
        Assert.Equal("", r.Errors & String.Join(vbLf, r.Messages))
        Dim printed = Encoding.UTF8.GetString(File.ReadAllBytes(printFile).Skip(CInt(start)).ToArray)
        Assert.Contains("3-P1-1", printed)
        Assert.Equal(3, printed.Split({str_PRINT_Cap_KOPIJA}, StringSplitOptions.None).Length - 1)
    End Sub

    ' The discounts report of the two days on the POS printer (log/bcprint.txt): its period from the first day to the
    ' last, and the totals without discounts (25.00), with them (24.50) and the discount (0.50 on Sendvic).
    <Fact>
    Public Sub Discounts_report_prints_its_period_on_the_POS_printer()
        Dim printFile = Path.Combine(Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "log")).FullName, "bcprint.txt")
        Dim start = If(File.Exists(printFile), New FileInfo(printFile).Length, 0)
        Dim r = Run("tool_izv_popust_financijsko", act:=Sub(f, res)
                                                            If TypeOf f Is frm_Izvj_Rest_POPUSTI_IZVJESTAJ Then DirectCast(f, frm_Izvj_Rest_POPUSTI_IZVJESTAJ).StartOption_PRINT_POS()
                                                        End Sub)
        Assert.Equal("", r.Errors & String.Join(vbLf, r.Messages))
        Dim printed = Encoding.UTF8.GetString(File.ReadAllBytes(printFile).Skip(CInt(start)).ToArray)
        Assert.Contains(Day1.ToString("dd.MM.yyyy") & "-" & Day2.ToString("dd.MM.yyyy"), printed)
        For Each v In {25, 24.5, 0.5}
            AssertOnOneLine(printed, str_PRINT_UKUPNO, N(v))
        Next
    End Sub

    ' The storno list of a period without reversals is empty.
    <Fact>
    Public Sub Storno_list_of_a_period_without_reversals_is_empty()
        Dim r = Run("btn_preg_stornirani_racuni")
        Assert.Equal("", r.Errors)
        Assert.DoesNotContain("P1-1", r.Form)
    End Sub

    ' One receipt opened from the day's list and its copy printed on A4: marked as a copy, on one page.
    <Fact>
    Public Sub Receipt_copy_from_the_list()
        Dim r = Run("btn_preg_dnevna_lista", act:=Sub(f, res)
                                                        If TypeOf f Is frm_Pregledi_RACUN_List_Main Then
                                                            DirectCast(Member(f, "UltraGrid_Main"), UltraGrid).Rows(1).Activate()
                                                            Invoke(f, "StartOption_DETALJI_RACUNA")
                                                        Else
                                                            res.Forms.Add(String.Join(" ", DirectCast(Member(f, "UltraGrid_Main"), DataGridView).Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.Name)))
                                                            PrintKey(f)
                                                        End If
                                                    End Sub)
        Assert.Equal("", r.Errors & String.Join(vbLf, r.Messages))
        Assert.Contains("Servis", r.Forms(1))
        ' the item grid shows the lines' columns, none of the header's (number, time) or of columns no reader uses
        Assert.Contains("ar_naziv", r.Forms(2))
        Assert.DoesNotContain("rz_", r.Forms(2))
        Assert.DoesNotContain("pnp", r.Forms(2))
        Assert.Contains("Rep_racun_A4_PDV_DA", String.Join(" ", r.Reports))
        Assert.Contains("Servis", r.Pdf)
        Assert.Contains("2-P1-1", r.Pdf)
        AssertOnOneLine(r.Pdf, str_frmPrintA4_lbl_UKUPNO_EUR, N(10))
        Assert.Contains(str_frmPrintA4_lbl_KOPIJA_RACUNA, r.Pdf)
        Assert.Contains(vbLf & "Oznaka djelatnika: I" & vbLf, r.Pdf)
        Assert.Equal(1, r.Pdf.Count(Function(c) c = ChrW(12)))
    End Sub

    ' The cashier's own daily turnover from the cashier's report menu: today's receipt of Ivo.
    <Fact>
    Public Sub Cashier_own_daily_report()
        ' Ivo signed in as a cashier (not a manager): UserControl_LOGIN gives him the cashier's rights
        varConfig_DJELATNIK_VODITELJ_USED = varConfig_DJELATNIK_DIO
        Dim r = Run("", start:=Sub() mod_StartOpt_StartOption_IZVJESTAJI_IZBORNIK(2, "Ivo"),
                    act:=Sub(f, res)
                             If TypeOf f Is frm_Djelatnik_OPCIJE_IZVJESTAJI Then
                                 Invoke(f, "UltraButton_ALL_Click", Member(f, "btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK"), EventArgs.Empty)
                             End If
                         End Sub)
        Assert.Equal("", r.Errors & String.Join(vbLf, r.Messages))
        Assert.Equal(2, r.Forms.Count)
        Assert.Contains("Ivo", r.Forms(1))
        Assert.Contains(N(7), r.Forms(1))
    End Sub

    ' The start-up of this test run is in the start log of a period that reaches today.
    <Fact>
    Public Sub Start_log()
        Dim r = Run("btn_ser_pokretanje_programa", periodEnd:=Today)
        Assert.Equal("", r.Errors & String.Join(vbLf, r.Messages))
        Assert.Contains(Today.ToString("dd.MM.yyyy"), r.Form)
        Assert.Contains("BluePOSM.Rep_manag_PokretanjePrograma.rdlc", r.Reports)
    End Sub

    ' The article list (CreateListReport_OSNOVNO_ARTIKLI) from the master data tool: A4 preview, PDF, and its print key
    ' with the print dialog's default printer: the CUPS PDF printer's file holds the articles.
    <Fact>
    Public Sub Article_list_prints_to_A4_PDF_and_the_printer()
        Assert.True(Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0, "no printer: .ci/setup sets up the CUPS PDF printer")
        Dim before = PrinterFiles()
        Dim r = Run("tool_osn_artikli_lista", print:=True)
        Assert.Equal("", r.Errors & String.Join(vbLf, r.Messages))
        Assert.Contains("Servis", r.Form)
        Assert.Equal({"BluePOSM.Rep_osn_Artikli_list.rdlc"}, r.Reports)
        For Each a In {"Kava", "Sendvic", "Servis"}
            Assert.Contains(a, r.Pdf)
        Next
        Assert.Single(r.Printed)
        Assert.True(PrintedWith(before, "Kava", "Sendvic", "Servis"), "the printer wrote no file with the articles")
    End Sub

    ' The cashier's A4 receipt (mod_ZAKLJUCAK, A4 chosen) prints in frm_Pub_WAIT_BW_MAIN on the A4 printer of the receipt
    ' settings; the default names a Windows printer this machine lacks, so it goes to the default printer (under Mono
    ' the unknown name threw and the receipt was silently not printed).
    <Fact>
    Public Sub Receipt_on_A4_prints_on_the_default_printer_when_the_set_one_is_missing()
        Dim installed = Drawing.Printing.PrinterSettings.InstalledPrinters.Cast(Of String).ToList
        Assert.NotEmpty(installed)
        Assert.DoesNotContain(varConfig_IZGLED_RACUNA.var_CONFIG_Printer_DEFAULT_A4_PRINTER, installed)
        Dim before = PrinterFiles()
        F.OnUi(Sub()
                   SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
                   Using w As New frm_Pub_WAIT_BW_MAIN With {.enum_IndexDBAction = Enum_DB_Wait.PRINT_RACUN_A4,
                                                         .ArgumentObj_1 = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(2)}
                       ' time limit: the window closes only when its worker is done
                       Dim limit As New System.Windows.Forms.Timer With {.Interval = 60000}
                       AddHandler limit.Tick, Sub()
                                                  limit.Stop()
                                                  w.GetType.GetField("FormCloseOK", Flags).SetValue(w, True)
                                                  w.Close()
                                              End Sub
                       limit.Start()
                       Assert.Equal(DialogResult.OK, w.ShowDialog())
                       limit.Dispose()
                       Assert.Equal("", w.m_bw_ErrMess)
                   End Using
               End Sub)
        ' the A4 receipt is printed as page images: the printer's new file has pages, no text
        Dim sw = Stopwatch.StartNew
        Do Until PrinterFiles().Except(before).Any OrElse sw.Elapsed.TotalSeconds > 30
            Thread.Sleep(500)
        Loop
        Assert.NotEmpty(PrinterFiles().Except(before))
    End Sub

    ' A period that ends before it starts holds no receipt: the reports show nothing for it.
    <Fact>
    Public Sub A_period_ending_before_its_start_shows_no_turnover()
        Dim r = Run("tool_izv_fin_period_Osnovno", periodEnd:=Day1.AddDays(-1))
        Assert.Equal("", r.Errors)
        Assert.DoesNotContain(N(24.5), r.Form)
        Assert.DoesNotContain(N(18.5), r.Form)
    End Sub

    ' The CALVATEC list of receipt lines of one article group over a period.
    <Fact>
    Public Sub Receipt_lines_of_one_article_group()
        Dim q As New cls_custom_CALVATEC_RACUNI_STAVKE With {.DateStart = Day1, .DateEnd = Day2.AddDays(1).AddSeconds(-1), .Grupa_Artikala_ID = 1}
        Dim t = var_DatabaseObject.DBase_CUSTOM_CALVATEC_Pregledi_Get_RACUNI_STAVKE_PO_GRUPI_ARTIKALA(q).Result_DTable
        Assert.Equal({"Kava", "Servis", "Kava"}, t.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("ar_naziv"))).ToArray)
        Assert.Equal(20.0, t.Rows.Cast(Of DataRow).Sum(Function(x) CDbl(x("rs_iznos"))), 2)
    End Sub

End Class
