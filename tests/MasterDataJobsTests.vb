' The master-data jobs run as a user runs them: from the back office (UserControl_ADMINISTRATOR)
' behind the licence check, on a database the program made itself under the SQL Server stand-in; every dialog the
' program opens is answered by Dialogs below, and the program's error log must stay empty.
Imports System.Data
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Infragistics.Win.UltraWinGrid
Imports System.Linq

''' <summary>
''' The program started behind the licence check (TestSupport) with the warehouse on in the working licence in memory
''' (suppliers are a warehouse option), in the back office; its error log is read from where it stood at the start.
''' </summary>
Public Class MasterDataJobsFixture
    Implements IDisposable

    ''' <summary>
    ''' Log is the full path of the program's error log, built from the program's own folder and
    ''' file-name settings with a backslash. LogStart is the byte offset up to which the log has
    ''' already been reported, so each check sees only what the latest job caused.
    ''' </summary>
    Public ReadOnly Log As String
    Private LogStart As Long

    ''' <summary>The machine's print service when this fixture had to start it (CUPS with its PDF printer, cups-pdf): label
    ''' printing needs an installed printer, as on Windows.</summary>
    Private ReadOnly Cups As Process

    ''' <summary>
    ''' Tests of this class share one fixture, so the program is started once for the whole class.
    ''' </summary>
    Public Sub New()
        ' The print daemon is started in the foreground (-f) only when no printer is installed and
        ' its binary is present. The process is kept so Dispose can stop it.
        If Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 AndAlso File.Exists("/usr/sbin/cupsd") Then
            Cups = Process.Start(New ProcessStartInfo("/usr/sbin/cupsd", "-f") With {.UseShellExecute = False})
            ' Waits at most 15 seconds, checking every 200 ms, for a printer to show up.
            Dim until = Now.AddSeconds(15)
            Do Until Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0 OrElse Now > until
                Thread.Sleep(200)
            Loop
        End If
        ' The warehouse flag is set in the in-memory licence after the licence check and before
        ' the splash screen builds the main form, so the form is built with the flag on.
        StartProgramBehindLicence()
        varConfig_LICENCE_WORK.var_PROGRAM_USE_SKLADISTE = True
        ' The splash screen's start-up routine builds the main form; the splash itself is disposed
        ' as soon as that returns.
        Using s As New frm_Pub_SPLASHSCREEN_MAIN
            s.mod_startup_Init_MAIN_FORM()
        End Using
        memfrm_frmMain.Show()
        ' The main form is shown and switched to the back office, whose control the Admin property
        ' of the tests reads.
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR()
        Log = app_directory & "\" & str_CONFIG_FILE_NAME_Errors
        ' The log's folder is created from the path with '\' turned into '/', so the program can
        ' write its log there.
        Directory.CreateDirectory(Path.GetDirectoryName(Log.Replace("\", "/")))
        ' The starting offset is the log's current length, or 0 when there is no log yet, so
        ' content from before the fixture is never reported.
        LogStart = If(File.Exists(Log), New FileInfo(Log).Length, 0)
    End Sub

    ''' <summary>What the program wrote to its error log since the last call.</summary>
    Public Function NewErrors() As String
        If Not File.Exists(Log) Then Return ""
        Dim all = File.ReadAllBytes(Log)
        ' Decodes only the bytes from LogStart to the end. A log that was 1200 bytes at the last
        ' call and is 1350 now returns the 150 new bytes.
        Dim s = Text.Encoding.UTF8.GetString(all, CInt(LogStart), all.Length - CInt(LogStart))
        ' Moving the offset to the end makes the next call return only what is written after this
        ' one.
        LogStart = all.Length
        Return s
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only a daemon this fixture started is stopped, and only while it is still running.
        If Cups IsNot Nothing AndAlso Not Cups.HasExited Then Cups.Kill()
    End Sub
End Class

''' <summary>
''' Each test drives the program on the test thread by pressing keys and clicking through
''' reflection. A modal window blocks inside the call that opens it, so its answer must already be
''' queued in a Dialogs instance before that key or click. The program's database is shared by all
''' tests, which left-over rows from earlier tests can affect.
''' </summary>
Public Class MasterDataJobsTests
    Implements IClassFixture(Of MasterDataJobsFixture)

    Private ReadOnly Fx As MasterDataJobsFixture

    ''' <summary>
    ''' Answers the program's modal windows in the order a test expects them, each step on the test's thread after the
    ''' window is shown (a step expected inside another step's work queues behind what is already queued, so the windows
    ''' are expected in the order they open); any other window is noted and closed. Wait/progress windows close alone.
    ''' </summary>
    Private NotInheritable Class Dialogs
        Implements IDisposable

        ''' <summary>
        ''' A first-in-first-out queue of (expected window type, action). A Nothing type stands for
        ''' the run-time's file dialog. Handled holds the windows already answered, so repeated
        ''' timer calls never act on the same window twice.
        ''' </summary>
        Private ReadOnly Steps As New Queue(Of Tuple(Of Type, Action(Of Form)))
        Private ReadOnly Handled As New HashSet(Of Form)
        Private ReadOnly Tmr As System.Windows.Forms.Timer
        ''' <summary>
        ''' Unexpected collects failed steps and windows no step expected. Seen lists every window
        ''' answered, with its texts, and both appear in failure messages.
        ''' </summary>
        Public ReadOnly Unexpected As New List(Of String)
        Public ReadOnly Seen As New List(Of String)

        ''' <summary>
        ''' The UI thread's context, captured in the constructor; every step is posted through it.
        ''' </summary>
        Private ReadOnly Ui As SynchronizationContext

        ''' <summary>Call on the test's UI thread (it has the WinForms synchronization context).</summary>
        Public Sub New()
            Ui = SynchronizationContext.Current
            ' Answer is handed to OnDialogs, and the timer it returns is stopped in Dispose.
            Tmr = OnDialogs(AddressOf Answer)
        End Sub

        Public Sub Expect(Of T As Form)(act As Action(Of T))
            ' The typed action is wrapped in one that takes a Form and casts it, so steps of
            ' different window types share one queue. Answer only runs a step when the window's
            ' type equals the step's type exactly, so the cast succeeds.
            Steps.Enqueue(Tuple.Create(GetType(T), New Action(Of Form)(Sub(f) act(CType(f, T)))))
        End Sub

        ''' <summary>The run-time's file dialog (Mono's "DialogForm"): the file name box gets the path, then Save/Open.</summary>
        Public Sub ExpectFileDialog(fullPath As String)
            ' The Nothing type marks this step; Answer matches it only to a window whose type name
            ' is DialogForm.
            Steps.Enqueue(Tuple.Create(Of Type, Action(Of Form))(Nothing,
                Sub(f)
                    FolderViewFilled(f)
                    Dim all = Controls(f)
                    ' The file-name box is the first combo box whose text holds a dot, i.e. a name
                    ' with an extension, and it receives the full path.
                    all.OfType(Of ComboBox).First(Function(c) c.Text.Contains(".")).Text = fullPath
                    ' Whichever of Save or Open the dialog shows is pressed, so the same step
                    ' serves both kinds of file dialog.
                    all.OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                End Sub))
        End Sub

        ''' <summary>
        ''' Lists every nested control depth-first: each child, followed by all of its descendants.
        ''' </summary>
        Private Shared Function Controls(c As Control) As List(Of Control)
            Dim l As New List(Of Control)
            For Each x As Control In c.Controls
                l.Add(x)
                l.AddRange(Controls(x))
            Next
            Return l
        End Function

        Public ReadOnly Property Done As Boolean
            Get
                ' True once every queued step has been taken off the queue. A step that is still
                ' running counts as taken, so Run also waits until no modal window is open.
                Return Steps.Count = 0
            End Get
        End Property

        Private Sub Answer(f As Form)
            ' Only the last open form that is both modal and visible, the one on top, is answered.
            ' A call for any other form returns at once, as does a call for a form that was
            ' already handled.
            Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
            If top IsNot f OrElse Handled.Contains(f) Then Exit Sub
            Handled.Add(f)
            ' a window shown again (the program keeps some, e.g. the touch keyboards) is answered again
            Dim hidden As EventHandler = Nothing
            ' Once the window hides, it leaves Handled and the handler removes itself, so each new
            ' showing of a reused window is answered exactly once.
            hidden = Sub()
                         If f.Visible Then Exit Sub
                         Handled.Remove(f)
                         RemoveHandler f.VisibleChanged, hidden
                     End Sub
            AddHandler f.VisibleChanged, hidden
            ' wait and progress windows close themselves when their work is done
            If f.GetType.Name.Contains("_WAIT") OrElse f.GetType.Name.Contains("PROGRESS") Then Exit Sub
            Seen.Add(f.GetType.Name & ": " & Text(f))
            ' With an empty queue, head is the Dialogs type, which no window has, so every window
            ' shown after the last step counts as unexpected.
            Dim head = If(Steps.Count > 0, Steps.Peek.Item1, GetType(Dialogs))
            ' A step matches on exact type, or the file-dialog step matches by type name. A window
            ' of another type that appears while a step waits is unexpected, even when a later
            ' step would have matched it.
            If head Is f.GetType OrElse (head Is Nothing AndAlso f.GetType.Name = "DialogForm") Then
                ' The step leaves the queue before it runs, so windows it opens are matched
                ' against the following steps.
                Dim act = Steps.Dequeue.Item2
                ' posted, so that the windows the step opens are answered by the next ticks; a failing step is reported
                Ui.Post(Sub()
                            Try
                                act(f)
                            Catch ex As Exception
                                Unexpected.Add("step failed in " & f.GetType.Name & ": " & ex.ToString)
                                f.Close()
                            End Try
                        End Sub, Nothing)
            Else
                ' An unexpected window is recorded and closed, also through a post, so the code
                ' that opened it can go on.
                Unexpected.Add(f.GetType.Name & ": " & Text(f))
                Ui.Post(Sub() f.Close(), Nothing)
            End If
        End Sub

        ''' <summary>The visible texts of a window (a message box's message).</summary>
        Public Shared Function Text(f As Control) As String
            ' Joins the texts of visible controls with non-empty text, depth-first, each followed
            ' by " | ". A message box whose one label reads "Saved 5." gives "Saved 5. | ".
            Dim s As String = ""
            For Each c As Control In f.Controls
                If c.Visible AndAlso c.Text <> "" Then s &= c.Text & " | "
                s &= Text(c)
            Next
            Return s
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Tmr.Dispose()
        End Sub
    End Class

    Public Sub New(fx As MasterDataJobsFixture)
        Me.Fx = fx
        ' the program's workers and these tests' dialog steps report back on this thread
        If Not TypeOf SynchronizationContext.Current Is WindowsFormsSynchronizationContext Then
            SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End If
    End Sub

    Private ReadOnly Property Admin As UserControl_ADMINISTRATOR
        Get
            ' The back-office control of the main form that the fixture opened.
            Return memfrm_frmMain.UC_Admin
        End Get
    End Property

    Private Function ErrorLog() As String
        Return Fx.NewErrors()
    End Function

    ''' <summary>Lets the program run (worker, dialogs) until the steps are used and no modal window is left; what is
    ''' still open after the time is closed, so the next test starts clean.</summary>
    Private Sub Run(d As Dialogs, Optional seconds As Integer = 60)
        ' Pumps messages every 10 ms. It stops as soon as all steps are taken, no modal window is
        ' visible and the back office is not showing its please-wait state, or when the time (60
        ' seconds by default) runs out.
        Dim until = Now.AddSeconds(seconds)
        Dim modal As Boolean
        Do
            Application.DoEvents()
            Thread.Sleep(10)
            modal = Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible AndAlso f.Modal)
            If d.Done AndAlso Not modal AndAlso Not Admin.var_IsPleaseWaitActive Then Exit Do
        Loop Until Now > until
        ' The names of modal windows still open are taken before closing them, for the failure
        ' message.
        Dim left = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).Select(Function(f) f.GetType.Name).ToList
        ' Closed newest first, with messages pumped after each, so every owner returns from its
        ' modal call before the window beneath it is closed.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.Modal).Reverse.ToList
            f.Close()
            Application.DoEvents()
        Next
        ' Fails when steps remain unused or any modal window had to be closed. The message lists
        ' those windows, the unexpected ones and every window seen.
        Assert.True(d.Done AndAlso left.Count = 0, "left open: " & String.Join(", ", left) & "; unexpected: " & String.Join(vbCrLf, d.Unexpected) &
                    "; seen: " & String.Join(vbCrLf, d.Seen))
    End Sub

    Private Shared Sub Key(f As Control, k As Keys)
        ' OnKeyDown is protected, so reflection calls it to run the control's key handlers
        ' directly, without focus or the message queue. For a key that opens a modal window, the
        ' call returns only after that window has closed.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(k)})
    End Sub

    Private Shared Sub Click(c As Control)
        ' The same for Click: the control's Click handlers run at once, whether or not it has
        ' focus.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Looks for a field first (public or not), then a property. When the name is neither,
    ''' GetProperty returns Nothing and the call throws.
    ''' </summary>
    Private Shared Function Field(Of T)(o As Object, name As String) As T
        Dim fi = o.GetType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        If fi IsNot Nothing Then Return CType(fi.GetValue(o), T)
        Return CType(o.GetType.GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(o), T)
    End Function

    Private Shared Function Grid(f As Form) As UltraGrid
        ' All list and picker windows these tests drive hold their rows in a grid named
        ' UltraGrid_Main.
        Return Field(Of UltraGrid)(f, "UltraGrid_Main")
    End Function

    Private Shared Sub SelectRow(f As Form, column As String, value As Object)
        mod_ultra_grid_SelectRow(Grid(f), column, value)
    End Sub

    Private Shared Function Cells(f As Form, column As String) As String()
        Dim g = Grid(f)
        ' One string per grid row, in the grid's current order, with DBNull read as "".
        Return Enumerable.Range(0, g.Rows.Count).Select(Function(i) CStr(If(IsDBNull(g.Rows(i).Cells(column).Value), "", g.Rows(i).Cells(column).Value))).ToArray
    End Function

    ''' <summary>The text of the report an A4 preview shows (rendered as the viewer renders it).</summary>
    Private Shared Function ReportText(a As frm_Pub_PRINT_A4) As String
        ' The report is rendered in Excel format and the bytes are decoded as UTF-8, so a test can
        ' search the result for a name or a code.
        Dim v = Field(Of Microsoft.Reporting.WinForms.ReportViewer)(a, "ReportViewer_Main")
        Return Text.Encoding.UTF8.GetString(v.LocalReport.Render("EXCEL"))
    End Function

    Private Shared Sub Ok(f As Form)
        ' Setting DialogResult on a modal form closes it, and its ShowDialog returns OK.
        f.DialogResult = DialogResult.OK
    End Sub

    Private Sub Check(d As Dialogs)
        ' Used after Run: no step failed, no window came unexpected, and the program wrote nothing
        ' new to its error log.
        Assert.True(d.Unexpected.Count = 0, "unexpected: " & String.Join(vbCrLf, d.Unexpected) & vbCrLf & "seen: " & String.Join(vbCrLf, d.Seen))
        Assert.Equal("", ErrorLog())
    End Sub

    ' ---- what a user does in a list: F5 new, F6 edit, F8 delete (confirmed), F7 print ----

    Private Shared Sub Add(Of I As Form)(d As Dialogs, l As Form, fill As Action(Of I))
        ' The item window's step is queued before F5 opens it. The step fills the fields, and F9
        ' then saves and closes the item window.
        d.Expect(Of I)(Sub(f)
                           fill(f)
                           Key(f, Keys.F9)
                       End Sub)
        Key(l, Keys.F5)
    End Sub

    Private Shared Sub Edit(Of I As Form)(d As Dialogs, l As Form, column As String, value As Object, change As Action(Of I))
        ' The row is selected first because F6 opens the item window for the selected row.
        SelectRow(l, column, value)
        d.Expect(Of I)(Sub(f)
                           change(f)
                           Key(f, Keys.F9)
                       End Sub)
        Key(l, Keys.F6)
    End Sub

    Private Shared Sub Delete(d As Dialogs, l As Form, column As String, value As Object)
        ' F8 asks for confirmation in a message box, which the queued step answers with OK.
        SelectRow(l, column, value)
        d.Expect(Of frm_Pub_MESSAGEBOX)(AddressOf Ok)
        Key(l, Keys.F8)
    End Sub

    ''' <summary>
    ''' Both steps are queued before F7 because the windows open in that order. report is already
    ''' set when F7 returns, since the preview is modal and answered while Key is blocked.
    ''' </summary>
    Private Shared Function PrintA4(d As Dialogs, l As Form) As String
        Dim report As String = Nothing
        d.Expect(Of frm_Pub_PRINT_SELECT)(Sub(p) Click(Field(Of Control)(p, "btn_print_a4")))
        d.Expect(Of frm_Pub_PRINT_A4)(Sub(a)
                                          report = ReportText(a)
                                          a.Close()
                                      End Sub)
        Key(l, Keys.F7)
        Return report
    End Function

    ''' <summary>
    ''' Print choice, then PDF, then the file dialog gets the path, and the closing message box must
    ''' show the created-file text, a new line and that same path.
    ''' </summary>
    Private Shared Sub PrintPdf(d As Dialogs, l As Form, file As String)
        d.Expect(Of frm_Pub_PRINT_SELECT)(Sub(p) Click(Field(Of Control)(p, "btn_print_pdf")))
        d.ExpectFileDialog(file)
        d.Expect(Of frm_Pub_MESSAGEBOX)(Sub(m)
                                            Assert.Contains(str_PDF_MsgBox_FILE_CREATED & vbNewLine & file, Dialogs.Text(m))
                                            Ok(m)
                                        End Sub)
        Key(l, Keys.F7)
    End Sub

    Private Shared Function IsPdf(file As String) As Boolean
        ' True when the file exists and its first four bytes are the PDF header "%PDF"; a file
        ' shorter than four bytes makes GetString throw.
        Return IO.File.Exists(file) AndAlso Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(file), 0, 4) = "%PDF"
    End Function

    ''' <summary>Opens a back-office list by its button, lets the user work in it, and closes it (Esc).</summary>
    Private Sub InList(Of L As Form)(button As Control, work As Action(Of Dialogs, L))
        ' The list window is itself a step: work runs inside it while the list is open, then Esc
        ' closes it. The button click returns only then, and Run waits for anything still pending.
        Using d As New Dialogs
            d.Expect(Of L)(Sub(f)
                               work(d, f)
                               Key(f, Keys.Escape)
                           End Sub)
            Click(button)
            Run(d)
            Check(d)
        End Using
    End Sub

    Private Shared Function Db(proc As Func(Of cls_db_DATABASE, DataTable), filter As String) As DataRow()
        ' Runs a data call on the program's database object and filters its table with
        ' DataTable.Select syntax.
        Return proc(var_DatabaseObject).Select(filter)
    End Function

    ''' <summary>
    ''' Two companies are added; one is edited and printed to A4 and to PDF, and the other is
    ''' deleted. The database then holds only the edited one with its address and payment delay.
    ''' </summary>
    <Fact>
    Public Sub Companies_are_added_edited_printed_and_deleted()
        Dim names As String() = Nothing, after As String() = Nothing, report As String = Nothing
        ' A unique file name in the temp folder for each run, removed after the checks.
        Dim pdf = Path.Combine(Path.GetTempPath(), "tvrtke_" & Guid.NewGuid().ToString("N") & ".pdf")
        InList(Of frm_Osnovno_TVRTKE_List)(Admin.btn_osn_tvrtke,
            Sub(d, l)
                Add(Of frm_Osnovno_TVRTKE_Item)(d, l, Sub(i)
                                                           i.txt_name.Text = "Drvo d.o.o." : i.txt_oib.Text = "12345678903" : i.txt_place.Text = "Zagreb"
                                                           i.txt_odgoda.Text = "15"
                                                       End Sub)
                Add(Of frm_Osnovno_TVRTKE_Item)(d, l, Sub(i) i.txt_name.Text = "Kamen j.d.o.o.")
                ' The row is found by the name entered when it was added.
                Edit(Of frm_Osnovno_TVRTKE_Item)(d, l, "tv_ime", "Drvo d.o.o.", Sub(i) i.txt_address.Text = "Savska 5")
                ' Names are read while the list is still open, after the edit and before the
                ' deletion.
                names = Cells(l, "tv_ime")
                report = PrintA4(d, l)
                PrintPdf(d, l, pdf)
                Delete(d, l, "tv_ime", "Kamen j.d.o.o.")
                after = Cells(l, "tv_ime")
            End Sub)
        Assert.Contains("Drvo d.o.o.", names)
        Assert.DoesNotContain("Kamen j.d.o.o.", after)
        Assert.Contains("Drvo d.o.o.", report)
        Assert.True(IsPdf(pdf))
        ' the company's row of the PDF holds its address and OIB
        Using p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text = p.StandardOutput.ReadToEnd()
            AssertOnOneLine(text, "Drvo d.o.o.", "Savska 5")
            AssertOnOneLine(text, "Drvo d.o.o.", "12345678903")
        End Using
        File.Delete(pdf)
        ' Only the first company is left, with the address from the edit and the 15-day payment
        ' delay typed when it was added.
        Dim rows = Db(Function(x) x.DBase_Get_TVRTKE_LISTA(-1).Lista_DTable, "tv_ime IN ('Drvo d.o.o.', 'Kamen j.d.o.o.')")
        Assert.Equal(1, rows.Length)
        Assert.Equal("Savska 5", rows(0)("tv_adresa"))
        Assert.Equal(15, CInt(rows(0)("tv_odgoda_placanja")))
    End Sub

    ''' <summary>
    ''' The suppliers button exists because the fixture turned the warehouse option on in the
    ''' working licence.
    ''' </summary>
    <Fact>
    Public Sub Suppliers_are_added_edited_printed_and_deleted()
        Dim names As String() = Nothing, after As String() = Nothing, report As String = Nothing
        InList(Of frm_Osnovno_DOBAVLJACI_List)(Admin.btn_osn_dobavljaci,
            Sub(d, l)
                Add(Of frm_Osnovno_DOBAVLJACI_Item)(d, l, Sub(i)
                                                               i.txt_name.Text = "Mlin d.d." : i.txt_oib.Text = "12345678903"
                                                           End Sub)
                Add(Of frm_Osnovno_DOBAVLJACI_Item)(d, l, Sub(i) i.txt_name.Text = "Pekara d.o.o.")
                Edit(Of frm_Osnovno_DOBAVLJACI_Item)(d, l, "do_name", "Mlin d.d.", Sub(i) i.txt_kontakt.Text = "Ivana")
                names = Cells(l, "do_name")
                report = PrintA4(d, l)
                Delete(d, l, "do_name", "Pekara d.o.o.")
                after = Cells(l, "do_name")
            End Sub)
        Assert.Contains("Mlin d.d.", names)
        Assert.DoesNotContain("Pekara d.o.o.", after)
        Assert.Contains("Mlin d.d.", report)
        ' Only the edited supplier remains, with the contact person typed in the edit.
        Dim rows = Db(Function(x) x.DBase_Get_DOBAVLJACI_LISTA.Lista_DTable, "do_name IN ('Mlin d.d.', 'Pekara d.o.o.')")
        Assert.Equal(1, rows.Length)
        Assert.Equal("Ivana", rows(0)("do_kontakt_osoba"))
    End Sub

    ''' <summary>
    ''' The grid's order is not what is checked, so the names are sorted before comparing.
    ''' </summary>
    <Fact>
    Public Sub Dispatch_places_are_added_edited_and_deleted()
        Dim names As String() = Nothing, after As String() = Nothing
        InList(Of frm_Osnovno_MJESTA_OTPREME_List)(Admin.btn_osn_mjesta_otpreme,
            Sub(d, l)
                Add(Of frm_Osnovno_MJESTA_OTPREME_Item)(d, l, Sub(i) i.txt_oznaka.Text = "SKL-1")
                Add(Of frm_Osnovno_MJESTA_OTPREME_Item)(d, l, Sub(i) i.txt_oznaka.Text = "SKL-2")
                Edit(Of frm_Osnovno_MJESTA_OTPREME_Item)(d, l, "mo_oznaka", "SKL-1", Sub(i) i.txt_note.Text = "glavno")
                names = Cells(l, "mo_oznaka")
                Delete(d, l, "mo_oznaka", "SKL-2")
                after = Cells(l, "mo_oznaka")
            End Sub)
        Assert.Equal({"SKL-1", "SKL-2"}, names.OrderBy(Function(x) x).ToArray)
        Assert.Equal({"SKL-1"}, after)
        Dim rows = Db(Function(x) x.DBase_Get_MJESTA_OTPREME, "mo_oznaka LIKE 'SKL-%'")
        ' The remaining place carries the note added in the edit.
        Assert.Equal("glavno", rows.Single()("mo_note"))
    End Sub

    ''' <summary>
    ''' One group is renamed and deleted plainly. A second group gets an article inserted straight
    ''' into the database while the list is open, so deleting it asks first; after confirming, the
    ''' article is left with no group.
    ''' </summary>
    <Fact>
    Public Sub Article_groups_are_added_edited_deleted_and_a_group_in_use_only_after_asking()
        Dim names As String() = Nothing, after As String() = Nothing, asked As String = Nothing
        InList(Of frm_Osnovno_GRUPE_ARTIKALA_List)(Admin.btn_osn_grupe_artikala,
            Sub(d, l)
                Add(Of frm_Osnovno_GRUPE_ARTIKALA_Item)(d, l, Sub(i) i.txt_name.Text = "PIĆA")
                Add(Of frm_Osnovno_GRUPE_ARTIKALA_Item)(d, l, Sub(i) i.txt_name.Text = "SLATKO")
                Edit(Of frm_Osnovno_GRUPE_ARTIKALA_Item)(d, l, "ga_name", "SLATKO", Sub(i) i.txt_name.Text = "KOLAČI")
                names = Cells(l, "ga_name")
                Delete(d, l, "ga_name", "KOLAČI")
                ' an article of the group: the user is told and asked, the article keeps no group
                var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "G1", .naziv = "Grupni sok", .jmj = "kom", .pdv_id = 1,
                    .cijena_mpc_1 = 2, .grupa_id = CInt(Grid(l).Rows.Cast(Of UltraGridRow).Single(Function(r) CStr(r.Cells("ga_name").Value) = "PIĆA").Cells("ga_id_pk").Value),
                    .active = True, .Kategorija_ID = 1})
                SelectRow(l, "ga_name", "PIĆA")
                ' Deleting a group in use opens the ask window; its texts and the Dokument column
                ' are kept, and Enter confirms.
                d.Expect(Of frm_Osn_DELETE_Ask)(Sub(a)
                                                    asked = Dialogs.Text(a) & String.Join(", ", Cells(a, "Dokument"))
                                                    Key(a, Keys.Enter)
                                                End Sub)
                Key(l, Keys.F8)
                after = Cells(l, "ga_name")
            End Sub)
        Assert.Contains("KOLAČI", names)
        ' None of the three group names is left in the list, nor in the database.
        Assert.Empty(after.Intersect({"PIĆA", "KOLAČI", "SLATKO"}))
        Assert.Contains("Artikli", asked)
        Assert.Empty(Db(Function(x) x.DBase_Get_GRUPA_ARTIKALA, "ga_name IN ('PIĆA', 'KOLAČI', 'SLATKO')"))
        Assert.True(IsDBNull(Article("Grupni sok")("ar_grupa_fk")))
    End Sub

    ''' <summary>
    ''' A payment method is added with a category chosen in a picker and a commission, renamed, and
    ''' deleted.
    ''' </summary>
    <Fact>
    Public Sub Payment_methods_are_added_edited_and_deleted()
        Dim names As String() = Nothing, after As String() = Nothing
        InList(Of frm_Osnovno_NACINI_PLACANJA_List)(Admin.btn_osn_nacini_placanja,
            Sub(d, l)
                Add(Of frm_Osnovno_NACINI_PLACANJA_Item)(d, l, Sub(i)
                                                                    i.txt_name.Text = "Amex"
                                                                    ' The picker's step is queued inside the item's
                                                                    ' step, and F4 on the category field then opens it.
                                                                    ' The first row of the picker is activated and Enter
                                                                    ' picks it.
                                                                    d.Expect(Of frm_Pub_LIST_SELECT_SMALL)(Sub(s)
                                                                                                               Grid(s).Rows(0).Activate()
                                                                                                               Key(s, Keys.Enter)
                                                                                                           End Sub)
                                                                    Key(i.txt_kategorija, Keys.F4)
                                                                    i.txt_provizija.Text = "1.5"
                                                                End Sub)
                Edit(Of frm_Osnovno_NACINI_PLACANJA_Item)(d, l, "np_name", "Amex", Sub(i) i.txt_name.Text = "American Express")
                names = Cells(l, "np_name")
                Delete(d, l, "np_name", "American Express")
                after = Cells(l, "np_name")
            End Sub)
        Assert.Contains("American Express", names)
        Assert.DoesNotContain("American Express", after)
        ' Nothing with the new name is left in the database.
        Assert.Empty(Db(Function(x) x.DBase_Get_NACINI_PLACANJA(-1), "np_name = 'American Express'"))
    End Sub

    ' ---- the touch keyboards: what the user types, then OK / Enter ----

    Private Shared Sub Types(d As Dialogs, text As String)
        ' Sets the text keyboard's text box and presses its OK button.
        d.Expect(Of frm_Input_TEXT_Touch)(Sub(k)
                                              Field(Of TextBox)(k, "text_keyboard").Text = text
                                              Click(Field(Of Control)(k, "UltraButton_OK"))
                                          End Sub)
    End Sub

    ''' <summary>
    ''' The number keyboard is confirmed with Enter rather than its OK button.
    ''' </summary>
    Private Shared Sub TypesNumber(d As Dialogs, number As String)
        d.Expect(Of frm_Input_NUMBER_Touch)(Sub(k)
                                                Field(Of TextBox)(k, "text_keyboard").Text = number
                                                Key(k, Keys.Enter)
                                            End Sub)
    End Sub

    ''' <summary>Picks the row whose column holds value in a selection list and confirms it (Enter).</summary>
    Private Shared Sub Picks(Of F As Form)(d As Dialogs, column As String, value As Object)
        ' Selects the row whose column holds the value in any picker type and confirms it with
        ' Enter.
        d.Expect(Of F)(Sub(s)
                           SelectRow(s, column, value)
                           Key(s, Keys.Enter)
                       End Sub)
    End Sub

    ''' <summary>
    ''' Adds and renames a VAT group through the keyboard windows the list opens. Deleting the 13 %
    ''' group, which an article uses, is refused with a list of documents, and the new group is then
    ''' deleted plainly.
    ''' </summary>
    <Fact>
    Public Sub VAT_groups_are_added_edited_deleted_and_one_in_use_is_refused()
        Dim names As String() = Nothing, after As String() = Nothing, refusal As String = Nothing
        ' an article keeps the 13 % group in use
        var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "PDV13", .naziv = "Knjiga", .jmj = "kom", .pdv_id = 2,
                                                                               .cijena_mpc_1 = 20, .active = True, .Kategorija_ID = 1})
        InList(Of frm_Osnovno_GRUPE_PDV_List)(Admin.btn_osn_grupe_pdv,
            Sub(d, l)
                ' F5 opens, in order: the name keyboard, the rate keyboard, a small picker (first
                ' row taken) and a text keyboard left empty. All four are queued before F5 in that
                ' order.
                Types(d, "PDV 10%")
                TypesNumber(d, "10")
                d.Expect(Of frm_Pub_LIST_SELECT_SMALL)(Sub(s)
                                                           Grid(s).Rows(0).Activate()
                                                           Key(s, Keys.Enter)
                                                       End Sub)
                Types(d, "")
                Key(l, Keys.F5)
                ' F6 on the selected group opens the same sequence as F5, with the new name.
                SelectRow(l, "gpdv_name", "PDV 10%")
                Types(d, "PDV 10% turizam")
                TypesNumber(d, "10")
                d.Expect(Of frm_Pub_LIST_SELECT_SMALL)(Sub(s)
                                                           Grid(s).Rows(0).Activate()
                                                           Key(s, Keys.Enter)
                                                       End Sub)
                Types(d, "")
                Key(l, Keys.F6)
                names = Cells(l, "gpdv_name")
                SelectRow(l, "gpdv_name", "PDV 13%")
                ' F8 on a group in use shows the delete error window; its texts and documents are
                ' kept, and Esc closes it.
                d.Expect(Of frm_Osn_DELETE_Error)(Sub(e)
                                                      refusal = Dialogs.Text(e) & String.Join(", ", Cells(e, "Dokument"))
                                                      Key(e, Keys.Escape)
                                                  End Sub)
                Key(l, Keys.F8)
                ' The group added above is used by nothing, so it is deleted after the usual
                ' confirmation.
                Delete(d, l, "gpdv_name", "PDV 10% turizam")
                after = Cells(l, "gpdv_name")
            End Sub)
        Assert.Contains("PDV 10% turizam", names)
        Assert.DoesNotContain("PDV 10% turizam", after)
        Assert.Contains("PDV 13%", after)
        Assert.Contains("Artikli", refusal)
        Dim pdv = var_DatabaseObject.DBase_Get_PDV_GRUPA()
        ' The pattern "PDV 10%" matches every name that starts with "PDV 10", so neither name
        ' given to the new group is left.
        Assert.Empty(pdv.Select("gpdv_name LIKE 'PDV 10%'"))
        Assert.Single(pdv.Select("gpdv_id_pk = 2"))
    End Sub

    ''' <summary>
    ''' A person is added and linked to a company through the company picker, edited, and a second
    ''' person is deleted. Deleting the linked company is then refused, naming the company and the
    ''' persons.
    ''' </summary>
    <Fact>
    Public Sub Persons_are_added_with_their_company_edited_and_deleted_and_their_company_cannot_be()
        Dim names As String() = Nothing, after As String() = Nothing, refusal As String = Nothing
        ' The company is inserted straight into the database so the picker has it to offer.
        var_DatabaseObject.DBase_Insert_TVRTKE(New cls_osn_TVRTKA_Item With {.Naziv = "Veza d.o.o."})
        InList(Of frm_Osnovno_NARUCITELJI_List)(Admin.btn_osn_narucitelji,
            Sub(d, l)
                Add(Of frm_Osnovno_NARUCITELJI_Item)(d, l, Sub(i)
                                                                i.txt_name.Text = "Ana Kovač"
                                                                ' The picker's step is queued before the button
                                                                ' click opens it.
                                                                Picks(Of frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT)(d, "tv_ime", "Veza d.o.o.")
                                                                Click(Field(Of Control)(i, "UltraButton_SelectCompany"))
                                                            End Sub)
                Add(Of frm_Osnovno_NARUCITELJI_Item)(d, l, Sub(i) i.txt_name.Text = "Ivo Ban")
                Edit(Of frm_Osnovno_NARUCITELJI_Item)(d, l, "na_ime", "Ana Kovač", Sub(i) i.txt_mob_private.Text = "091 111")
                names = Cells(l, "na_ime")
                Delete(d, l, "na_ime", "Ivo Ban")
                after = Cells(l, "na_ime")
            End Sub)
        ' A second list run: the company with a linked person cannot be deleted.
        InList(Of frm_Osnovno_TVRTKE_List)(Admin.btn_osn_tvrtke,
            Sub(d, l)
                SelectRow(l, "tv_ime", "Veza d.o.o.")
                d.Expect(Of frm_Osn_DELETE_Error)(Sub(e)
                                                      refusal = Dialogs.Text(e) & String.Join(", ", Cells(e, "Dokument"))
                                                      Key(e, Keys.Escape)
                                                  End Sub)
                Key(l, Keys.F8)
            End Sub)
        Assert.Contains("Ana Kovač", names)
        Assert.DoesNotContain("Ivo Ban", after)
        ' The person's mobile number from the edit and the linked company's name are both read
        ' back from the database.
        Dim ana = var_DatabaseObject.DBase_Get_NARUCITELJI_LISTA(-1).Lista_DTable.Select("na_ime = 'Ana Kovač'").Single
        Assert.Equal("091 111", ana("na_mob"))
        Assert.Equal("Veza d.o.o.", ana("tv_ime"))
        Assert.Contains("Veza d.o.o.", refusal)
        Assert.Contains("Osobe", refusal)
        Assert.Single(var_DatabaseObject.DBase_Get_TVRTKE_LISTA(-1).Lista_DTable.Select("tv_ime = 'Veza d.o.o.'"))
    End Sub

    ''' <summary>
    ''' Two touch groups are added, one is filled with an article, and the other is deleted. The
    ''' database then shows only the filled group with its one article.
    ''' </summary>
    <Fact>
    Public Sub Touch_groups_are_added_filled_with_articles_and_deleted()
        Dim kava = var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "T1", .naziv = "Espresso", .jmj = "kom", .pdv_id = 1,
                                                                                          .cijena_mpc_1 = 1.5, .active = True, .Kategorija_ID = 1}).id
        Dim names As String() = Nothing, inGroup As String() = Nothing, after As String() = Nothing
        InList(Of frm_Osnovno_GRUPE_TOUCH_List)(Admin.btn_osn_grupe_touch_screen,
            Sub(d, l)
                ' F5 asks for the name and then a number, so each group needs both keyboard steps
                ' queued before F5.
                Types(d, "TOPLI NAPICI")
                TypesNumber(d, "1")
                Key(l, Keys.F5)
                Types(d, "STARO")
                TypesNumber(d, "9")
                Key(l, Keys.F5)
                names = Cells(l, "gt_name")
                SelectRow(l, "gt_name", "TOPLI NAPICI")
                ' Enter on the selected group opens its article list. Inside, F5 opens the
                ' multi-select, where Enter marks the article and F9 confirms the choice.
                d.Expect(Of frm_Osnovno_GRUPE_TOUCH_ARTIKLI_List)(
                    Sub(a)
                        d.Expect(Of frm_Pub_LIST_SELECT_MULTISELECT)(Sub(m)
                                                                          SelectRow(m, "ar_id_pk", kava)
                                                                          Key(m, Keys.Enter)
                                                                          Key(m, Keys.F9)
                                                                      End Sub)
                        Key(a, Keys.F5)
                        ' Read while the group's article list is still open, before Esc closes it.
                        inGroup = Cells(a, "ar_naziv")
                        Key(a, Keys.Escape)
                    End Sub)
                Key(l, Keys.Enter)
                Delete(d, l, "gt_name", "STARO")
                after = Cells(l, "gt_name")
            End Sub)
        Assert.Contains("STARO", names)
        Assert.Equal({"Espresso"}, inGroup)
        Assert.DoesNotContain("STARO", after)
        ' Read back from the database, not from the list.
        Dim ts = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(False)
        Assert.Empty(ts.DTable_TOUCHSCREEN_GRUPE.Select("gt_name = 'STARO'"))
        Dim topli = CInt(ts.DTable_TOUCHSCREEN_GRUPE.Select("gt_name = 'TOPLI NAPICI'").Single()("gt_id_pk"))
        Assert.Equal(kava, CInt(ts.Get_ARTIKLI_By_TouchGrupa_ID(topli).Rows.Cast(Of DataRow).Single()("ar_id_pk")))
    End Sub

    ' ---- the back office's tool menu (UltraToolbarsManager) ----

    Private Sub Tool(key As String, work As Action(Of Dialogs))
        ' work queues the steps before the menu tool fires, because the handler opens its window
        ' modally. The toolbar's click handler is private, so it is called through reflection with
        ' event arguments for the tool with the given key.
        Using d As New Dialogs
            work(d)
            Dim m = GetType(UserControl_ADMINISTRATOR).GetMethod("UltraToolbarsManager_ToolClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            m.Invoke(Admin, {Admin.UltraToolbarsManager, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(Admin.UltraToolbarsManager.Tools(key))})
            Run(d)
            Check(d)
        End Using
    End Sub

    ''' <summary>An article as the user enters it in frm_Osnovno_ARTIKLI_Item (touch keyboards, pickers), then F9.</summary>
    Private Shared Sub FillArticle(d As Dialogs, i As frm_Osnovno_ARTIKLI_Item, name As String, mpc1 As String, mpc2 As String, mpc3 As String,
                                   pdvId As Integer, grupa As String, kpd As String, touchGroup As Integer)
        ' Each keyboard or picker step is queued just before the click that opens it, so the steps
        ' are met in the order the windows open: name, three prices, VAT group by id, article
        ' group by name, register code and touch group.
        Types(d, name)
        Click(i.txt_name)
        TypesNumber(d, mpc1)
        Click(i.txt_price_mpc)
        TypesNumber(d, mpc2)
        Click(i.txt_price_2_mpc)
        TypesNumber(d, mpc3)
        Click(i.txt_price_3_mpc)
        Picks(Of frm_Pub_LIST_SELECT_SMALL)(d, "gpdv_id_pk", pdvId)
        Click(Field(Of Control)(i, "UltraButton_Grupa_PDV_Select"))
        Picks(Of frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT)(d, "ga_name", grupa)
        Click(Field(Of Control)(i, "UltraButton_Grupa_Artikala_Select"))
        Picks(Of frm_Rest_KPD_SIFRARNIK)(d, "col_00x00x00_SIFRA", kpd)
        Click(Field(Of Control)(i, "UltraButton_Sifra_KPD_Select"))
        d.Expect(Of frm_Pub_LIST_SELECT_MULTISELECT)(Sub(m)
                                                          SelectRow(m, "gt_id_pk", touchGroup)
                                                          Key(m, Keys.Enter)
                                                          Key(m, Keys.F9)
                                                      End Sub)
        Click(Field(Of Control)(i, "UltraButton_TSGroup_Select"))
    End Sub

    Private Shared Function Article(name As String) As DataRow
        Dim l As New cls_osn_ARTIKAL_List With {.Query_ar_is_active = -1}
        ' Reads all articles, active or not (-1), and returns the row with that name.
        ' SingleOrDefault gives Nothing when no article has the name and throws when several do.
        Return var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(l).Lista_DTable.Select("ar_naziv = '" & name & "'").SingleOrDefault
    End Function

    <Fact>
    Public Sub Articles_get_VAT_group_KPD_code_touch_group_and_price_levels_are_printed_and_deleted()
        ' An article group, a touch group (its id is kept), an active article to delete later, and
        ' an inactive one for the inactive filter.
        var_DatabaseObject.DBase_Insert_GRUPA_ARTIKALA("SOKOVI", 3)
        Dim bar = var_DatabaseObject.DBase_Insert_TOUCH_SCREEN_GRUPA(New cls_osn_GRUPA_TOUCH_SCREEN_Item With {.Naziv = "BAR", .ShowIndex = 1, .Aktivna = True, .ColorIndex = -1})
        var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "STARI", .naziv = "Stari sok", .jmj = "kom", .pdv_id = 1,
                                                                               .cijena_mpc_1 = 1, .active = True, .Kategorija_ID = 1})
        var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "NEAK", .naziv = "Povučeni sok", .jmj = "kom", .pdv_id = 1,
                                                                               .cijena_mpc_1 = 1, .active = False, .Kategorija_ID = 1})
        Dim report As String = Nothing, viewed As String = Nothing, found As String = Nothing
        Dim sorted As String() = Nothing, inactive As String() = Nothing
        Dim pdf = Path.Combine(Path.GetTempPath(), "artikli_" & Guid.NewGuid().ToString("N") & ".pdf")
        Tool("tool_osn_artikli_lista",
            Sub(d)
                d.Expect(Of frm_Osnovno_ARTIKLI_List)(
                    Sub(l)
                        d.Expect(Of frm_Osnovno_ARTIKLI_Item)(Sub(i)
                                                                  ' Prices use a decimal comma, as the number keyboard
                                                                  ' takes them. VAT group 2 is 13 %, the code is
                                                                  ' 11.07.19 and the touch group is the one just made.
                                                                  FillArticle(d, i, "Cedevita", "2,5", "2,3", "2,1", 2, "SOKOVI", "11.07.19", bar)
                                                                  Key(i, Keys.F9)
                                                              End Sub)
                        Key(l, Keys.F5)
                        SelectRow(l, "ar_naziv", "Cedevita")
                        d.Expect(Of frm_Osnovno_ARTIKLI_Item)(Sub(i)
                                                                  ' The edit retypes only the first price, which
                                                                  ' becomes 2,8.
                                                                  TypesNumber(d, "2,8")
                                                                  Click(i.txt_price_mpc)
                                                                  Key(i, Keys.F9)
                                                              End Sub)
                        Key(l, Keys.F6)
                        ' Enter shows the article read-only; F9 finds it by its code
                        SelectRow(l, "ar_naziv", "Cedevita")
                        d.Expect(Of frm_Osnovno_ARTIKLI_Item)(Sub(i)
                                                                  viewed = Dialogs.Text(i)
                                                                  Key(i, Keys.Escape)
                                                              End Sub)
                        ' Enter opens the article read-only, and its visible texts are kept.
                        Key(l, Keys.Return)
                        SelectRow(l, "ar_naziv", "Stari sok")
                        ' F9 opens the code search, where the new article's code is typed. The
                        ' list's active row then moves to that article, away from the row selected
                        ' before.
                        d.Expect(Of frm_Osnovno_ARTIKLI_BARCODE_Search)(Sub(s)
                                                                             s.txt_BarCode.Text = CStr(Article("Cedevita")("ar_sifra"))
                                                                             Key(s, Keys.Enter)
                                                                         End Sub)
                        Key(l, Keys.F9)
                        found = CStr(Grid(l).ActiveRow.Cells("ar_naziv").Value)
                        ' F2 sorts by name, F12 shows only the inactive articles, then the active ones again
                        Picks(Of frm_Pub_LIST_SELECT_SORTBY)(d, "SortIndex", 2)
                        Key(l, Keys.F2)
                        sorted = Cells(l, "ar_naziv")
                        Picks(Of frm_Pub_LIST_SELECT_SMALL)(d, "FilterIndex", 2)
                        Key(l, Keys.F12)
                        inactive = Cells(l, "ar_naziv")
                        Picks(Of frm_Pub_LIST_SELECT_SMALL)(d, "FilterIndex", 1)
                        Key(l, Keys.F12)
                        report = PrintA4(d, l)
                        PrintPdf(d, l, pdf)
                        Delete(d, l, "ar_naziv", "Stari sok")
                        Key(l, Keys.Escape)
                    End Sub)
            End Sub)
        Dim a = Article("Cedevita")
        Assert.Equal(2, CInt(a("ar_pdv_fk")))
        Assert.Equal("11.07.19", a("ar_kpd_sifra"))
        ' The first price comes from the edit, and the other two are as entered.
        Assert.Equal({2.8, 2.3, 2.1}, {CDbl(a("ar_cijena_mpc_1")), CDbl(a("ar_cijena_mpc_2")), CDbl(a("ar_cijena_mpc_3"))})
        ' VPC is MPC without the 13 % VAT
        Assert.Equal(2.48, CDbl(a("ar_cijena_vpc")), 2)
        Assert.Equal("SOKOVI", a("ga_name"))
        Dim ts = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(False)
        Assert.Equal({bar}, ts.Get_TOUCHSCREEN_GRUPE_By_Artikal_ID(CInt(a("ar_id_pk"))).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("gt_id_pk"))).ToArray)
        Assert.Contains("Cedevita", viewed)
        Assert.Equal("Cedevita", found)
        ' The sorted names must equal themselves ordered under Croatian rules, ignoring case.
        Assert.Equal(sorted.OrderBy(Function(x) x, StringComparer.Create(New Globalization.CultureInfo("hr-HR"), True)).ToArray, sorted)
        Assert.Contains("Povučeni sok", inactive)
        Assert.DoesNotContain("Cedevita", inactive)
        Assert.Contains("Cedevita", report)
        Assert.True(IsPdf(pdf))
        File.Delete(pdf)
        Assert.Null(Article("Stari sok"))
    End Sub

    ''' <summary>Back-office buttons that open their window through the worker (bw_main).</summary>
    Private Sub Button(button As Control, work As Action(Of Dialogs))
        Using d As New Dialogs
            work(d)
            Click(button)
            Run(d)
            Check(d)
        End Using
    End Sub

    ''' <summary>
    ''' Inserts an active article whose VPC is worked out from the MPC at 25 % for VAT group 1 and
    ''' 13 % for any other group, and returns its new id.
    ''' </summary>
    Private Shared Function NewArticle(sifra As String, naziv As String, pdv As Integer, mpc As Double) As Integer
        Return var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = sifra, .naziv = naziv, .jmj = "kom", .pdv_id = pdv,
            .cijena_mpc_1 = mpc, .cijena_vpc = mod_kalkulacija_cijena_Get_VPC_From_MPC(mpc, If(pdv = 1, 25, 13), 0), .active = True, .Kategorija_ID = 1}).id
    End Function

    ''' <summary>
    ''' In the price list, one price is changed and one article moves to another VAT group. The
    ''' automatic VAT change then moves every 25 % article to 5 % while keeping MPC, and the save
    ''' reports how many prices changed.
    ''' </summary>
    <Fact>
    Public Sub Price_list_changes_prices_and_VAT_groups_and_the_bulk_VAT_change_retaxes_every_matching_article()
        ' active 25 % articles that other tests of this class left in the database move to 5 % as well
        Dim others = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(New cls_osn_ARTIKAL_List With {.Query_ar_is_active = 1}).Lista_DTable.Select("ar_pdv_fk = 1").Length
        NewArticle("C1", "Cjenik pivo", 1, 10)
        NewArticle("C2", "Cjenik vino", 1, 5)
        NewArticle("C3", "Cjenik kruh", 2, 4)
        Dim saved As String = Nothing
        Button(Admin.btn_manag_CJENIK,
            Sub(d)
                d.Expect(Of frm_Manag_CJENIK)(
                    Sub(c)
                        ' Enter: new MPC of the beer (VPC follows)
                        SelectRow(c, "ar_naziv", "Cjenik pivo")
                        TypesNumber(d, "12,5")
                        Key(c, Keys.Return)
                        ' F5: the bread moves to 25 %, its MPC stays
                        SelectRow(c, "ar_naziv", "Cjenik kruh")
                        ' F5 opens the VAT picker, and group 1 is chosen.
                        Picks(Of frm_Pub_LIST_SELECT_SMALL)(d, "gpdv_id_pk", 1)
                        Key(c, Keys.F5)
                        ' F3: every 25 % article to 5 %, MPC kept
                        d.Expect(Of frm_Manag_CJENIK_POREZ_AUTO)(Sub(a)
                                                                     Picks(Of frm_Pub_LIST_SELECT_SMALL)(d, "gpdv_id_pk", 1)
                                                                     Click(Field(Of Control)(a, "btn_cur_porez_select"))
                                                                     Picks(Of frm_Pub_LIST_SELECT_SMALL)(d, "gpdv_id_pk", 3)
                                                                     Click(Field(Of Control)(a, "btn_new_porez_select"))
                                                                     Click(Field(Of Control)(a, "btn_izr_bez_promjene_MPC"))
                                                                     Key(a, Keys.F9)
                                                                 End Sub)
                        Key(c, Keys.F3)
                        ' F8: save (asked), then the count of changed prices
                        d.Expect(Of frm_Pub_MESSAGEBOX)(AddressOf Ok)
                        Key(c, Keys.F8)
                        d.Expect(Of frm_Pub_MESSAGEBOX)(Sub(m)
                                                            saved = Dialogs.Text(m)
                                                            Ok(m)
                                                        End Sub)
                    End Sub)
            End Sub)
        Dim pivo = Article("Cjenik pivo"), vino = Article("Cjenik vino"), kruh = Article("Cjenik kruh")
        Assert.Equal({3, 3, 3}, {CInt(pivo("ar_pdv_fk")), CInt(vino("ar_pdv_fk")), CInt(kruh("ar_pdv_fk"))})
        Assert.Equal({12.5, 5.0, 4.0}, {CDbl(pivo("ar_cijena_mpc_1")), CDbl(vino("ar_cijena_mpc_1")), CDbl(kruh("ar_cijena_mpc_1"))})
        ' MPC divided by 1.05: 12.5 → 11.905 → 11.9, 5 → 4.762 → 4.76, 4 → 3.810 → 3.81.
        Assert.Equal({11.9, 4.76, 3.81}, {CDbl(pivo("ar_cijena_vpc")), CDbl(vino("ar_cijena_vpc")), CDbl(kruh("ar_cijena_vpc"))})
        ' The three articles here plus every earlier active group-1 article. With two earlier
        ' ones, the message ends " 5. | ".
        Assert.EndsWith($" {3 + others}. | ", saved)
    End Sub

    ''' <summary>The pages a print preview shows, drawn again the way the preview draws them.</summary>
    Private Shared Function PreviewPages(p As PrintPreviewDialog) As List(Of Bitmap)
        ' The document is printed again into a preview controller, which keeps each page as an
        ' image.
        Dim c As New Drawing.Printing.PreviewPrintController
        p.Document.PrintController = c
        p.Document.Print()
        ' Each page image is copied into a new Bitmap of its own.
        Return c.GetPreviewPageInfo.Select(Function(i) New Bitmap(i.Image)).ToList
    End Function

    ''' <summary>Share of a page's pixels that are not white (a label sheet with barcodes is far from blank).</summary>
    Private Shared Function Ink(b As Bitmap) As Double
        ' Samples every fourth pixel in both directions and counts those with brightness under
        ' 0.5. A 800 × 1000 page gives 200 × 250 = 50000 samples.
        Dim n As Integer = 0
        For y = 0 To b.Height - 1 Step 4
            For x = 0 To b.Width - 1 Step 4
                If b.GetPixel(x, y).GetBrightness < 0.5 Then n += 1
            Next
        Next
        Return n / ((b.Width \ 4) * (b.Height \ 4))
    End Function

    ''' <summary>
    ''' A label of one article prints on one page that is neither blank nor mostly dark. Two labels
    ''' of a size that fits two on a page print on a single page.
    ''' </summary>
    <Fact>
    Public Sub Shelf_labels_of_chosen_articles_print_with_their_barcodes()
        var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "N1", .naziv = "Naljepnica mlijeko", .jmj = "kom", .pdv_id = 2,
                                                                               .cijena_mpc_1 = 1.29, .barcode = "3850000000018", .active = True, .Kategorija_ID = 1})
        Dim pages As List(Of Bitmap) = Nothing
        ' one label of each article named, in the print preview
        Dim print = Sub(names As String())
                        Button(Admin.btn_manag_NALJEPNICE_ISPIS,
                            Sub(d)
                                d.Expect(Of frm_Manag_NALJEPNICE_ISPIS)(
                                    Sub(n)
                                        d.Expect(Of frm_Input_TWO_OPTIONS)(Sub(o) Click(Field(Of Control)(o, "UltraButton_OPCIJA_2")))
                                        d.Expect(Of frm_Pub_LIST_SELECT_MULTISELECT)(Sub(m)
                                                                                          For Each name In names
                                                                                              SelectRow(m, "ar_naziv", name)
                                                                                              Key(m, Keys.Enter)
                                                                                          Next
                                                                                          Key(m, Keys.F9)
                                                                                      End Sub)
                                        d.Expect(Of frm_Input_NALJEPNICA_TIP)(Sub(t) Click(Field(Of Control)(t, "UltraButton_TIP_1")))
                                        TypesNumber(d, "1")
                                        d.Expect(Of PrintPreviewDialog)(Sub(p)
                                                                            pages = PreviewPages(p)
                                                                            p.Close()
                                                                        End Sub)
                                        Key(n, Keys.F7)
                                        Key(n, Keys.Escape)
                                    End Sub)
                            End Sub)
                    End Sub
        print({"Naljepnica mlijeko"})
        Assert.Single(pages)
        ' At least 0.05 % of the samples are dark, so the page is not blank, and at most half are,
        ' so it is not mostly dark.
        Assert.InRange(Ink(pages(0)), 0.0005, 0.5)

        ' labels of 500 x 400 fit one column of two rows on the page: two labels fill it, and no blank page follows
        var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "N2", .naziv = "Naljepnica jogurt", .jmj = "kom", .pdv_id = 2,
                                                                               .cijena_mpc_1 = 0.99, .barcode = "3850000000025", .active = True, .Kategorija_ID = 1})
        ' The label size is saved and restored in Finally, so the global setting is back for later
        ' tests even when printing fails.
        Dim size = {varConfig_PRINT_NALJEPNICE.var_CONFIG_BarCode_Image_Width, varConfig_PRINT_NALJEPNICE.var_CONFIG_BarCode_Image_Heigth}
        varConfig_PRINT_NALJEPNICE.var_CONFIG_BarCode_Image_Width = 500
        varConfig_PRINT_NALJEPNICE.var_CONFIG_BarCode_Image_Heigth = 400
        Try
            print({"Naljepnica mlijeko", "Naljepnica jogurt"})
        Finally
            varConfig_PRINT_NALJEPNICE.var_CONFIG_BarCode_Image_Width = size(0)
            varConfig_PRINT_NALJEPNICE.var_CONFIG_BarCode_Image_Heigth = size(1)
        End Try
        ' Two labels of this size fill one page, and no empty page follows.
        Assert.Single(pages)
    End Sub

    ''' <summary>
    ''' An article gets a code picked from the register after narrowing it level by level. The list,
    ''' the database and the A4 report then show the code with the register's description and
    ''' category.
    ''' </summary>
    <Fact>
    Public Sub KPD_codes_are_given_to_articles_in_the_KPD_register_and_printed()
        NewArticle("K1", "KPD kava", 1, 3)
        Dim withCode As String() = Nothing, narrowed As String() = Nothing, report As String = Nothing
        Tool("tool_osn_artikli_kpd_sifrarnik",
            Sub(d)
                d.Expect(Of frm_Osnovno_ARTIKLI_KPD_List)(
                    Sub(k)
                        SelectRow(k, "ar_naziv", "KPD kava")
                        ' the code list the program ships (cnfg\kpd_sifrarnik.bps), narrowed level by level (F2), then one code picked
                        d.Expect(Of frm_Rest_KPD_SIFRARNIK)(
                            Sub(s)
                                ' Each "column|code" entry is split at '|' into a column prefix
                                ' and a code. The five pickers narrow from A down to col_00x00x0
                                ' and are queued before F2 opens them in that order.
                                For Each level In {"A|C", "col_00|10", "col_00x0|10.8", "col_00x00|10.83", "col_00x00x0|10.83.1"}
                                    Picks(Of frm_Pub_LIST_SELECT_MEDIUM)(d, level.Split("|"c)(0) & "_SIFRA", level.Split("|"c)(1))
                                Next
                                Key(s, Keys.F2)
                                ' Under 10.83.1, the narrowed register shows exactly the codes
                                ' 10.83.11 and 10.83.13.
                                narrowed = Cells(s, "col_00x00x00_SIFRA")
                                SelectRow(s, "col_00x00x00_SIFRA", "10.83.11")
                                Key(s, Keys.Enter)
                            End Sub)
                        ' F6 on the selected article opens the register, whose step picks the
                        ' code.
                        Key(k, Keys.F6)
                        withCode = Cells(k, "ar_kpd_sifra")
                        report = PrintA4(d, k)
                        Key(k, Keys.Escape)
                    End Sub)
            End Sub)
        Assert.Equal({"10.83.11", "10.83.13"}, narrowed)
        Assert.Contains("10.83.11", withCode)
        Assert.Equal("10.83.11", Article("KPD kava")("ar_kpd_sifra"))
        Assert.Contains("10.83.11", report)
        ' the code's description and category come from the code list
        Assert.Contains("Kava, bez kofeina ili pržena", report)
        Assert.Contains("Prerađeni čaj i kava", report)
    End Sub

    ''' <summary>
    ''' An article that a saved receipt line refers to cannot be deleted. The refusal names the
    ''' article and the receipts, and the article stays in the database.
    ''' </summary>
    <Fact>
    Public Sub An_article_on_a_receipt_is_not_deleted_and_the_list_says_why()
        Dim id = NewArticle("R1", "Prodani sok", 1, 2)
        ' One line of 1 × 2.00 with 0.40 VAT at 25 %, saved for this register on today's date so
        ' the article is in use.
        Dim r As New cls_main_RACUN
        Dim row = r.StavkeRacunaDTable.NewRow()
        row("rs_artikal_id_fk") = id : row("rs_kolicina") = 1.0 : row("rs_cijena") = 2.0 : row("rs_cijena_bez_popusta") = 2.0
        row("rs_iznos") = 2.0 : row("rs_iznos_bez_popusta") = 2.0 : row("rs_pdv") = 0.4 : row("rs_gpdv_id_fk") = 1 : row("gpdv_postotak") = 25.0
        row("gpdv_type") = 1 : row("rs_popust") = 0.0 : row("rs_pov_naknada") = 0.0 : row("rs_tot_pov_naknada") = 0.0
        r.StavkeRacunaDTable.Rows.Add(row)
        r.Total_Ukupno = 2 : r.Total_Bez_Popusta = 2 : r.Total_PDV = 0.4
        r.Racun_Placanje_ID = 1 : r.Racun_Placanje_Name = "Gotovina" : r.Racun_Placanje_MainCategory_ID = 2
        r.Racun_Placanje_1_ID = 1 : r.Racun_Placanje_1_Name = "Gotovina" : r.Racun_Placanje_1_IZNOS = 2
        r.Kasa_ID = varConfig_KASA_INFO.Kasa_ID : r.Nadnevak_Vrijeme = Now : r.Nadnevak_Dan = Today
        var_DatabaseObject.DBase_Djelatnik_Insert_RACUN_ALL(r)
        Dim refusal As String = Nothing
        Tool("tool_osn_artikli_lista",
            Sub(d)
                d.Expect(Of frm_Osnovno_ARTIKLI_List)(
                    Sub(l)
                        SelectRow(l, "ar_naziv", "Prodani sok")
                        ' F8 shows the delete error window; its texts and documents are kept, and
                        ' Esc closes it.
                        d.Expect(Of frm_Osn_DELETE_Error)(Sub(e)
                                                              refusal = Dialogs.Text(e) & String.Join(", ", Cells(e, "Dokument"))
                                                              Key(e, Keys.Escape)
                                                          End Sub)
                        Key(l, Keys.F8)
                        Key(l, Keys.Escape)
                    End Sub)
            End Sub)
        Assert.Contains("Prodani sok", refusal)
        Assert.Contains("Računi", refusal)
        Assert.NotNull(Article("Prodani sok"))
    End Sub

    ''' <summary>
    ''' An employee is added and edited, a second one is added and deleted, and the list is printed
    ''' to A4 and to PDF. The PIN is stored but does not appear in the report.
    ''' </summary>
    <Fact>
    Public Sub Employees_are_added_edited_printed_and_deleted()
        Dim names As String() = Nothing
        Dim report As String = Nothing
        Dim pdf As String = Path.Combine(Path.GetTempPath(), "djelatnici_" & Guid.NewGuid().ToString("N") & ".pdf")
        ' The same pattern as InList: the list is a step, the work runs inside it, and the button
        ' click returns once Esc closes the list.
        Using d As New Dialogs
            d.Expect(Of frm_Osnovno_DJELATNICI_List)(
                Sub(l)
                    d.Expect(Of frm_Osnovno_DJELATNICI_Item)(
                        Sub(i)
                            ' Name, login PIN, tax number and mark, then F9 saves.
                            i.txt_name.Text = "Marko Horvat" : i.txt_lozinka.Text = "4321" : i.txt_oib.Text = "12345678903" : i.txt_oznaka.Text = "MH"
                            Key(i, Keys.F9)
                        End Sub)
                    Key(l, Keys.F5)
                    d.Expect(Of frm_Osnovno_DJELATNICI_Item)(
                        Sub(i)
                            i.txt_address.Text = "Ilica 1"
                            Key(i, Keys.F9)
                        End Sub)
                    ' F6 edits the list's active row, which is the employee just added, as the
                    ' address read back for that name shows.
                    Key(l, Keys.F6)
                    Add(Of frm_Osnovno_DJELATNICI_Item)(d, l, Sub(i)
                                                                   i.txt_name.Text = "Privremeni Radnik" : i.txt_lozinka.Text = "1"
                                                               End Sub)
                    Delete(d, l, "dj_name", "Privremeni Radnik")
                    names = Cells(l, "dj_name")
                    ' The print steps are written out here: A4 report text kept, then PDF with the
                    ' file dialog, and the closing message box is simply confirmed.
                    d.Expect(Of frm_Pub_PRINT_SELECT)(Sub(p) Click(Field(Of Control)(p, "btn_print_a4")))
                    d.Expect(Of frm_Pub_PRINT_A4)(Sub(a)
                                                      report = ReportText(a)
                                                      a.Close()
                                                  End Sub)
                    Key(l, Keys.F7)
                    d.Expect(Of frm_Pub_PRINT_SELECT)(Sub(p) Click(Field(Of Control)(p, "btn_print_pdf")))
                    d.ExpectFileDialog(pdf)
                    d.Expect(Of frm_Pub_MESSAGEBOX)(AddressOf Ok)
                    Key(l, Keys.F7)
                    Key(l, Keys.Escape)
                End Sub)
            Click(Admin.btn_osn_djelatnici)
            Run(d)
            Check(d)
        End Using
        Assert.Contains("Marko Horvat", names)
        Assert.DoesNotContain("Privremeni Radnik", names)
        Assert.Empty(var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(False).Lista_DTable.Select("dj_name = 'Privremeni Radnik'"))
        Assert.Contains("Marko Horvat", report)
        ' the login PIN is not printed
        Assert.DoesNotContain("4321", report)
        Assert.True(IsPdf(pdf))
        File.Delete(pdf)
        Dim saved = var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(False).Lista_DTable.Select("dj_name = 'Marko Horvat'")
        Assert.Equal("Ilica 1", saved(0)("dj_adresa"))
        Assert.Equal("4321", saved(0)("dj_sifra"))
    End Sub

End Class
