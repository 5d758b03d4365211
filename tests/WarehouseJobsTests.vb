' The warehouse jobs run as a user runs them: the program started behind the licence
' check (TestSupport), the warehouse and the keyboard program type set on the working licence in memory (as the start-up's
' development dialog sets them) before the main window is built, the back office's tools and buttons clicked, and every
' window that opens answered through its keys, fields and buttons. The documents are entered once per program start,
' in this order (today, minutes after midnight), and every report test reads what they imply:
'   articles Kava (8.00 / 10.00), Sok (4.00 / 5.00), Čaj and Čaj novi (2.00 / 3.00), 25 % VAT; supplier Veletrgovina
'   opening stock  Sok 20 at 3.00                                   -> Sok 20
'   00:02 receipt R-1  Kava 10 at 6.00 sold at 12.50, Sok 5 at 3.00 -> Kava 10, Sok 25; Kava's price 10.00 -> 12.50
'   00:03 issue        Kava 3                                         -> Kava 7
'   00:04 stocktaking  Sok counted 24 of 25                           -> Sok 24
'   00:05 price change Sok 5.00 -> 6.00 on 24                         -> +24.00 at retail
'         purchase order Kava 7 (no stock effect)
'   00:07 receipt R-2  Čaj 4 at 1.50 sold at 3.00, then Čaj replaced by Čaj novi in all documents -> Čaj novi 4
'   00:08 cash sale    2 Kava at 12.50 (saved as the cashier saves it) -> Kava 5
'   now   Kava's price set to 13.00 in the article (not through the warehouse): one mismatched article, then the
'         automatic price change documents it (+2.50 on 5)        -> at retail: Kava 65.00, Sok 144.00, Čaj novi 12.00
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Drives the back office of the running program as a user would: tool clicks and key presses go
''' through the program's own handlers by reflection, and a timer answers every modal window from a
''' Script of queued steps. Start builds the program once and adds the master data. Once keeps each
''' document's Script in Done, so a document is entered a single time per program start. Each of the
''' first five documents calls the one before it, so they are entered in scenario order whichever
''' test runs first. Click and Run wait until the back office's background work is over, and Clean
''' then checks that nothing went unanswered and that the error log did not grow. All tests use the
''' same thread and the same static fields.
''' </summary>
Public Class WarehouseJobsTests

    ''' <summary>
    ''' The back office control of Main; Click invokes its tools and Run reads its background
    ''' worker.
    ''' </summary>
    Private Shared Admin As UserControl_ADMINISTRATOR
    ''' <summary>
    ''' The main window this class built; Start compares it with the program's global main window to
    ''' decide whether a new start is needed.
    ''' </summary>
    Private Shared Main As frm_MAIN
    ''' <summary>
    ''' Document name to the Script of its one run. It is cleared when a new program is started,
    ''' because documents held here belong to the database of the earlier start.
    ''' </summary>
    Private Shared ReadOnly Done As New Dictionary(Of String, Script)
    ''' <summary>
    ''' Length of the error log after the set-up, so Clean judges only what was written after it.
    ''' </summary>
    Private Shared LogAtStart As Integer

    ''' <summary>The program behind the licence with the warehouse on, in the back office; once per program start.</summary>
    Private Shared Sub Start()
        ' Windows Forms timers need a WindowsFormsSynchronizationContext on the thread; one is
        ' installed if the runner left a different one.
        If Not TypeOf SynchronizationContext.Current Is WindowsFormsSynchronizationContext Then
            SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End If
        ' An early return while the window built here is still the program's main window; a test
        ' that sets Main to Nothing forces a full new start.
        If Main IsNot Nothing AndAlso memfrm_frmMain Is Main Then Return
        Done.Clear()
        Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "log"))
        StartProgramBehindLicence()
        ' The main window from the licence start is disposed, so the window built below, after the
        ' licence flags are set, is the only one.
        memfrm_frmMain.Dispose()
        varConfig_LICENCE_WORK.var_PROGRAM_USE_SKLADISTE = True
        varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC
        ' The splash screen is used only for its start-up steps; memory objects are set up before
        ' the main form that uses them.
        Using s As New frm_Pub_SPLASHSCREEN_MAIN
            s.mod_startup_Init_MEMORY_OBJECTS()
            s.mod_startup_Init_MAIN_FORM()
        End Using
        Main = memfrm_frmMain
        Admin = Main.UC_Admin
        Main.Show()
        Main.UC_BPOS_START___KONTROLNI_CENTAR()
        ' One group for all four articles. Sale, the automatic price change and the bill's codes
        ' refer to Kava as article 1 and Sok as article 2, so insertion order matters.
        Dim grupa = var_DatabaseObject.DBase_Insert_GRUPA_ARTIKALA("Pića", 1)
        For Each a In {("1", "Kava", 8.0, 10.0), ("2", "Sok", 4.0, 5.0), ("3", "Čaj", 2.0, 3.0), ("4", "Čaj novi", 2.0, 3.0)}
            var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = a.Item1, .naziv = a.Item2, .jmj = "kom", .pdv_id = 1,
                .cijena_vpc = a.Item3, .cijena_mpc_1 = a.Item4, .grupa_id = grupa, .active = True, .Kategorija_ID = 1})
        Next
        var_DatabaseObject.DBase_Insert_DOBAVLJACI(New cls_osn_DOBAVLJAC_Item With {.Naziv = "Veletrgovina"})
        ' The password "11" is the one the bill test types at the login screen; the cashier's tax
        ' number is used again in Sale.
        var_DatabaseObject.DBase_Insert_DJELATNIK(New cls_osn_DJELATNIK_Item With {.Naziv = "Ana", .OIB = "12345678903", .Lozinka = "11", .Oznaka = "A", .Aktivan = True, .Status = "D"})
        ' the back office left and entered again: the program takes the new master data into memory
        Main.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
        Main.UC_BPOS_START___KONTROLNI_CENTAR()
        ' Recorded after all set-up, so messages logged while seeding do not count against any
        ' test.
        LogAtStart = ErrorLog().Length
    End Sub

#Region "a user's hands"
    ''' <summary>Runs a test's body on the tests' one thread (tests/run: -maxthreads 1), where the program's windows live.</summary>
    Private Shared Sub Ui(body As Action)
        ' the culture mod_STARTUP sets before the splash (comma decimals, dotted dates), again for each test: the runner
        ' starts each test with its own culture
        Dim c As New Globalization.CultureInfo("hr-HR", True)
        ' With comma decimals Num(12.5) gives "12,5", and expected report texts such as "10,000"
        ' use the same separators.
        c.NumberFormat.NumberDecimalSeparator = "," : c.NumberFormat.NumberGroupSeparator = "."
        c.DateTimeFormat.ShortDatePattern = "dd.MM.yyyy"
        ' Set again for every test, before the body, because the culture belongs to the thread.
        Thread.CurrentThread.CurrentCulture = c
        body()
    End Sub

    ''' <summary>Clicks a back-office tool (or button, btn_*) and waits until what it started is over; modal windows go to s.</summary>
    Private Shared Sub Click(key As String, s As Script)
        ' Keys starting with btn_ are buttons on the back office, clicked through OnClick. Other
        ' keys are toolbar tools, which are not controls, so the private ToolClick handler is
        ' invoked with a ToolClickEventArgs for that tool.
        If key.StartsWith("btn_") Then
            Run(Sub() Press(Admin, key), s)
        Else
            Dim m = GetType(UserControl_ADMINISTRATOR).GetMethod("UltraToolbarsManager_ToolClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            Run(Sub() m.Invoke(Admin, {Admin.UltraToolbarsManager, New ToolClickEventArgs(Admin.UltraToolbarsManager.Tools(key))}), s)
        End If
    End Sub

    ''' <summary>Runs act on the UI thread and waits for the back office's background jobs it starts (one may start the next).</summary>
    Private Shared Sub Run(act As Action, s As Script)
        ' The watcher starts before act because act can block inside a modal window; the timer
        ' still ticks inside that window's message loop and answers it.
        Dim t = Watch(s, New HashSet(Of Form))
        Try
            act()
            ' A limit of 60 seconds for the background work to end.
            Dim limit = Now.AddSeconds(60)
            Do While Now < limit
                ' The private worker is read again on every pass, since a finished job can start
                ' the next one.
                Dim bw = CType(GetType(UserControl_ADMINISTRATOR).GetProperty("bw_main", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Admin), BackgroundWorker)
                ' Done only when the worker is idle and no please-wait screen is active.
                If Not (bw.IsBusy OrElse Admin.var_IsPleaseWaitActive) Then Exit Do
                ' DoEvents lets the worker's completion handlers and the watcher's timer run on
                ' this thread while it waits.
                Application.DoEvents()
                Thread.Sleep(10)
            Loop
            ' When the limit runs out with the wait screen still active, the test fails here.
            Assert.False(Admin.var_IsPleaseWaitActive, "the background job did not end")
        Finally
            ' Stopping the watcher in every case keeps it from answering windows of a later step.
            t.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A timer that hands the topmost modal window to the script, once per showing, or again when the script has a next step
    ''' for a window that stayed open. While a step runs, the windows it opens modally are answered by a timer of the next
    ''' level (a timer does not tick again inside its own Tick).
    ''' </summary>
    Private Shared ReadOnly Handling As New HashSet(Of Form)

    ''' <summary>
    ''' busy holds the windows already given a step at this level or an outer one; it is shared with
    ''' the nested watchers so a window is not handled twice.
    ''' </summary>
    Private Shared Function Watch(s As Script, busy As HashSet(Of Form)) As System.Windows.Forms.Timer
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        ' since marks the last progress; a window that stays open longer than the patience allowed
        ' is closed.
        Dim since As Date = Now
        AddHandler t.Tick, Sub()
                               ' Hidden windows are removed, so a window instance shown again is
                               ' handed to the script again.
                               busy.RemoveWhere(Function(x) Not x.Visible)
                               ' The last visible modal form in OpenForms is taken as the topmost
                               ' window.
                               Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                               ' a window whose step is still running (e.g. pumping messages in its OK) gets no next step yet
                               If top IsNot Nothing AndAlso Handling.Contains(top) Then Return
                               ' Nothing to do when no modal window is open, or when the top
                               ' window was already handled and the script has no further step for
                               ' its type.
                               If top Is Nothing OrElse (busy.Contains(top) AndAlso Not s.Wants(top)) Then
                                   ' a window its step left open (the step went wrong): closed after a while, so the run ends
                                   Dim patience = If(top IsNot Nothing AndAlso top.GetType.Name.StartsWith("frm_Pub_WAIT"), 300, 30)
                                   If top IsNot Nothing AndAlso (Now - since).TotalSeconds > patience Then
                                       s.Unhandled.Add("left open: " & top.GetType.Name & " " & Shows(top))
                                       ' Setting DialogResult closes the modal window, and the
                                       ' entry in Unhandled makes Clean fail.
                                       top.DialogResult = DialogResult.Cancel
                                       since = Now
                                   End If
                                   ' With no window open the clock restarts, so patience counts
                                   ' only from when a window stays open.
                                   If top Is Nothing Then since = Now
                                   Return
                               End If
                               since = Now
                               ' The inner watcher is started before the step: a step that opens a
                               ' modal window blocks this Tick, and this timer does not tick again
                               ' until the step returns, so the inner timer answers that window.
                               busy.Add(top)
                               Dim inner = Watch(s, busy)
                               Handling.Add(top)
                               Try
                                   s.Handle(top)
                               Finally
                                   Handling.Remove(top)
                                   inner.Dispose()
                               End Try
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>A key pressed on a window (its KeyDown handlers run as for a real key).</summary>
    Private Shared Sub PressKey(f As Control, k As Keys)
        ' OnKeyDown is protected, so it is invoked by reflection. It raises KeyDown on that
        ' control only; key handling done before KeyDown does not run.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(k)})
    End Sub

    Private Shared Function Find(Of T As Control)(f As Control, name As String) As T
        ' Searches all descendants; Single throws when the name is missing or appears more than
        ' once.
        Return CType(f.Controls.Find(name, True).Single, T)
    End Function

    ''' <summary>Enters a text box, types and leaves it (GotFocus, Validating, Validated).</summary>
    Private Shared Sub TypeText(f As Control, name As String, text As String)
        Dim tb = Find(Of Control)(f, name)
        ' Focus, text, then Validating and Validated in the order a user's tab-out causes, so
        ' handlers that format or check the value on leaving run.
        GetType(Control).GetMethod("OnGotFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tb, {EventArgs.Empty})
        tb.Text = text
        GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tb, {New CancelEventArgs})
        GetType(Control).GetMethod("OnValidated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tb, {EventArgs.Empty})
    End Sub

    Private Shared Sub Press(f As Control, button As String)
        ' Raises Click through the protected OnClick, so the button's Click handlers run even when
        ' the form is not active.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of Control)(f, button), {EventArgs.Empty})
    End Sub

    ''' <summary>Makes the grid row whose column shows the value the active row.</summary>
    Private Shared Sub PickRow(f As Control, column As String, value As String, Optional grid As String = "UltraGrid_Main")
        ' The first row whose cell text equals value exactly; throws when none does. Activating it
        ' gives the keys that follow their target row.
        Find(Of UltraGrid)(f, grid).Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells(column).Value) = value).Activate()
    End Sub

    Private Shared Sub SetCalendar(f As Control, name As String, d As Date)
        Find(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, name).Value = d
    End Sub

    Private Shared Function Num(v As Double) As String
        ' Uses the culture set by Ui, so 12.5 is typed as "12,5", as a user would type it.
        Return v.ToString(Globalization.CultureInfo.CurrentCulture)
    End Function

    Private Shared Function T(minute As Integer) As Date
        ' Today at midnight plus the given minutes: T(2) is 00:02 today, the posting time of the
        ' first receipt.
        Return Now.Date.AddMinutes(minute)
    End Function
#End Region

#Region "what the program shows"
    ''' <summary>What a user does in each window as it opens: per window type, the next step; messages are read and confirmed.</summary>
    Private Class Script
        ''' <summary>
        ''' One queue per form type name. Each showing of a form of that type takes the next step,
        ''' so steps for one type run in the order they were queued.
        ''' </summary>
        Private ReadOnly Steps As New Dictionary(Of String, Queue(Of Action(Of Form)))
        ''' <summary>
        ''' Texts of message boxes answered by default, in the order shown.
        ''' </summary>
        Public ReadOnly Messages As New List(Of String)
        ''' <summary>
        ''' Windows closed without a step: those with no step or default answer, and those left open
        ''' past their patience.
        ''' </summary>
        Public ReadOnly Unhandled As New List(Of String)
        ''' <summary>
        ''' Window texts captured by steps under a name, for the test's assertions.
        ''' </summary>
        Public ReadOnly Values As New Dictionary(Of String, String)
        ''' <summary>
        ''' For each A4 print, the report resource name and then the text of the rendered PDF.
        ''' </summary>
        Public ReadOnly Pdfs As New List(Of String)

        ''' <summary>
        ''' Queues a step for forms of type F and returns the script, so calls can be chained. The
        ''' step receives the form already cast to F.
        ''' </summary>
        Public Function [On](Of F As Form)(act As Action(Of F)) As Script
            Dim n = GetType(F).Name
            If Not Steps.ContainsKey(n) Then Steps(n) = New Queue(Of Action(Of Form))
            Steps(n).Enqueue(Sub(x) act(CType(x, F)))
            Return Me
        End Function

        Public Function Wants(f As Form) As Boolean
            Dim q As Queue(Of Action(Of Form)) = Nothing
            Return Steps.TryGetValue(f.GetType.Name, q) AndAlso q.Count > 0
        End Function

        ''' <summary>
        ''' A queued step comes first. Without one, message boxes are read and confirmed, print
        ''' selection picks A4, and an A4 preview is rendered to PDF text and closed. Wait and
        ''' database execution windows are left to close themselves; any other window is recorded
        ''' and cancelled.
        ''' </summary>
        Public Sub Handle(f As Form)
            If Wants(f) Then
                Steps(f.GetType.Name).Dequeue()(f)
            ElseIf f.GetType.Name.StartsWith("frm_Pub_MESSAGEBOX") Then
                Messages.Add(f.Controls.Find("lbl_message", True).Single.Text)
                f.DialogResult = DialogResult.OK
            ElseIf TypeOf f Is frm_Pub_PRINT_SELECT Then
                CType(f, frm_Pub_PRINT_SELECT).v_Selected_Index = Enum_PrintSelect.PRINT_A4
                f.DialogResult = DialogResult.OK
            ElseIf TypeOf f Is frm_Pub_PRINT_A4 Then
                Dim rv = CType(f, frm_Pub_PRINT_A4).ReportViewer_Main
                ' The resource name comes first, so Holds can check which report was printed as
                ' well as its contents.
                Pdfs.Add(rv.LocalReport.ReportEmbeddedResource & vbLf & PdfText(rv.LocalReport.Render("PDF")))
                f.Close()
            ElseIf Not f.GetType.Name.StartsWith("frm_Pub_WAIT") AndAlso Not f.GetType.Name.StartsWith("frm_Dbase_EXECUTE") Then
                Unhandled.Add(f.GetType.Name)
                f.DialogResult = DialogResult.Cancel
            End If
        End Sub

        ''' <summary>The period pickers: from 1 January (or the day given) to today.</summary>
        Public Function ThisYear(Optional from As Date = Nothing) As Script
            ' A missing date (the default value) or any date before 1 January of this year becomes
            ' 1 January. On 1 January the yesterday passed by the daily check is also moved up to
            ' 1 January.
            If from < New Date(Now.Year, 1, 1) Then from = New Date(Now.Year, 1, 1)
            Return [On](Of frm_Pub_SELECT_PERIOD)(Sub(p)
                                                       p.UltraCalCombo_Datum_START.Value = from
                                                       p.UltraCalCombo_Datum_END.Value = Now.Date
                                                       ' Confirms through the picker's own continue
                                                       ' routine, as its button would.
                                                       p.StartOption_NASTAVAK()
                                                   End Sub)
        End Function

        ''' <summary>A row picked in a list window (by the column's text) and confirmed with Enter.</summary>
        Public Function Pick(Of F As Form)(column As String, value As String) As Script
            ' Picks the row and confirms with Enter, the way the list windows accept a choice.
            Return [On](Of F)(Sub(l)
                                  PickRow(l, column, value)
                                  PressKey(l, Keys.Enter)
                              End Sub)
        End Function

        ''' <summary>A report or list window: what it shows kept under name, then printed (F7, A4) and closed.</summary>
        Public Function Report(Of F As Form)(name As String, Optional print As Boolean = True) As Script
            ' Captured before printing; F7 starts the print whose selection and A4 windows Handle
            ' answers by default, after which the report window is closed.
            Return [On](Of F)(Sub(r)
                                  Values(name) = Shows(r)
                                  If print Then PressKey(r, Keys.F7)
                                  r.Close()
                              End Sub)
        End Function
    End Class

    ''' <summary>Everything a window shows: its visible texts, and each grid row's visible cells (column=value).</summary>
    Private Shared Function Shows(c As Control) As String
        ' Walks the control tree depth first and adds each control's children after the control
        ' itself, so texts appear in the order in which they are nested.
        Dim sb As New Text.StringBuilder
        For Each ch As Control In c.Controls
            If TypeOf ch Is UltraGrid Then
                For Each r As DataGridViewRow In CType(ch, DataGridView).Rows
                    ' The grid's empty row for new entries is skipped.
                    If r.IsNewRow Then Continue For
                    sb.Append("{ ")
                    For Each cell As DataGridViewCell In r.Cells
                        ' Only visible columns with a non-empty value, as "name=value " with the
                        ' formatted value, so numbers read "10,000" as on screen. That is why
                        ' expected parts look like "kol_izlaz=5,000 kol_stanje=5,000".
                        If cell.OwningColumn.Visible AndAlso Not IsDBNull(cell.Value) AndAlso CStr(cell.Value) <> "" Then sb.Append(cell.OwningColumn.Name & "=" & cell.FormattedValue.ToString & " ")
                    Next
                    sb.Append("} ")
                Next
            ElseIf ch.Visible AndAlso ch.Text <> "" Then
                ' Each visible text is followed by " ; ", which lets expected parts such as
                ' "Dostupni artikli: ; 1 " join a label and the value after it.
                sb.Append(ch.Text).Append(" ; ")
            End If
            sb.Append(Shows(ch))
        Next
        Return sb.ToString
    End Function

    Private Shared Function PdfText(pdf As Byte()) As String
        ' pdftotext needs a file, and it must be on the PATH; "-" sends its text to standard
        ' output.
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllBytes(file, pdf)
        Using p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Reading all the output before WaitForExit keeps the tool from blocking on a full
            ' pipe.
            Dim txt = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            IO.File.Delete(file)
            Return txt
        End Using
    End Function

    Private Shared Function ErrorLog() As String
        ' The program's error file under app_directory, with backslashes turned into slashes.
        Dim p = app_directory & "/" & str_CONFIG_FILE_NAME_Errors.Replace("\", "/")
        ' An empty string when no error file exists yet, so a start with no log gives an offset of
        ' 0.
        Return If(File.Exists(p), File.ReadAllText(p), "")
    End Function

    Private Shared Function Sql(query As String) As DataTable
        ' A new database object per query on the current database's connection string, disposed
        ' after the fill.
        Dim a As New cls_db_DATABASE_API(var_DatabaseObject.DB_settings.v_CONNECTION_STRING)
        a.SQL = query
        a.InitializeCommand_SQLscript()
        Dim ds As New DataSet
        a.FillDataSet(ds, "x")
        a.Dispose()
        Return ds.Tables(0)
    End Function

    ''' <summary>One value of a query's first row.</summary>
    Private Shared Function One(query As String) As String
        ' CONCAT queries return text formatted by the database with dots ("10.00"). Invariant
        ' culture keeps any non-text value, such as a COUNT, free of the UI's comma format.
        Return Convert.ToString(Sql(query).Rows(0)(0), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Nothing unexpected happened: no window left unanswered, nothing new in the program's error log.</summary>
    Private Shared Sub Clean(s As Script)
        ' Besides unanswered windows, a confirmed message mentioning an exception counts as a
        ' failure, because such messages were answered with OK by default.
        Assert.True(s.Unhandled.Count = 0 AndAlso Not s.Messages.Any(Function(m) m.Contains("Exception") OrElse m.Contains("Throw...")),
                    String.Join(vbLf, s.Unhandled) & vbLf & "messages: " & String.Join(" | ", s.Messages))
        ' Only text appended to the log since Start is compared, so errors from the set-up or an
        ' earlier start are ignored.
        Assert.Equal("", ErrorLog().Substring(LogAtStart))
    End Sub

    ''' <summary>Asserts that text holds every ";"-separated part.</summary>
    Private Shared Sub Holds(text As String, parts As String)
        ' Each part is checked on its own, not in order; spaces are kept, so a part like " 00:03"
        ' must match with its leading space.
        For Each p In parts.Split(";"c)
            Assert.True(text.Contains(p), "missing """ & p & """ in: " & text)
        Next
    End Sub
#End Region

#Region "the documents, each entered once per program start"
    ''' <summary>Runs a document's entry once; later calls return what it showed.</summary>
    Private Shared Function Once(name As String, make As Func(Of Script)) As Script
        ' Start comes first: a new program start clears Done, so the document is entered again in
        ' the new database.
        Start()
        ' The Script of the first run is returned on later calls, and the test reads the values it
        ' captured then.
        If Not Done.ContainsKey(name) Then Done(name) = make()
        Return Done(name)
    End Function

    ''' <summary>Opening stock (btn_sklad_pocetno_stanje): F5 picks Sok, Enter gives it 20 at 3.00, F12 saves.</summary>
    Private Shared Function OpeningStock() As Script
        Return Once("pocetno", Function()
                                   Dim s As New Script
                                   ' F5 opens the article multi-selection, which the inner watcher
                                   ' answers while this step waits. Enter then opens the item
                                   ' window for the active Sok row, the list is captured with its
                                   ' new line, and F12 saves.
                                   s.On(Of frm_Skladiste_POCETNO_STANJE_List)(Sub(f)
                                                                                  PressKey(f, Keys.F5)
                                                                                  PickRow(f, "ar_naziv", "Sok")
                                                                                  PressKey(f, Keys.Enter)
                                                                                  s.Values("list") = Shows(f)
                                                                                  PressKey(f, Keys.F12)
                                                                              End Sub)
                                   ' With Sok the active row, the mark button is pressed and the
                                   ' choice confirmed.
                                   s.On(Of frm_Pub_LIST_SELECT_MULTISELECT)(Sub(f)
                                                                                PickRow(f, "ar_naziv", "Sok")
                                                                                Press(f, "UltraButton_OznaciPonisti")
                                                                                Press(f, "UltraButton_OK")
                                                                            End Sub)
                                   s.On(Of frm_Skladiste_POCETNO_STANJE_Item)(Sub(f)
                                                                                  ' 20 units at an average purchase price of 3.00, so
                                                                                  ' opening stock at retail is 20 x 5.00 = 100.00.
                                                                                  TypeText(f, "txt_stanje", "20")
                                                                                  TypeText(f, "txt_pros_nab_vpc", "3")
                                                                                  Press(f, "UltraButton_OK")
                                                                              End Sub)
                                   Click("btn_sklad_pocetno_stanje", s)
                                   Return s
                               End Function)
    End Function

    ''' <summary>Header of a receipt: number, supplier picked, dates, posting time 00:minute.</summary>
    Private Shared Sub ReceiptHeader(s As Script, broj As String, minute As Integer)
        ' The supplier button opens the list that the Pick queued below answers. Both dates are
        ' today at midnight, and the posting time typed is 00:minute. F9 accepts the header.
        s.On(Of frm_Skladiste_PRIMKA_Zaglavlje)(Sub(f)
                                                    TypeText(f, "txt_broj_primke", broj)
                                                    Press(f, "UltraButton_Select_Dobavljac")
                                                    SetCalendar(f, "UltraCalCombo_DatumPrimke", T(0))
                                                    SetCalendar(f, "UltraCalCombo_DatumKnjizenja", T(0))
                                                    TypeText(f, "txt_hour", "0") : TypeText(f, "txt_minute", CStr(minute))
                                                    PressKey(f, Keys.F9)
                                                End Sub)
        s.Pick(Of frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT)("do_name", "Veletrgovina")
    End Sub

    ''' <summary>A receipt line: the article picked (F5), quantity, purchase price and retail price typed, OK.</summary>
    Private Shared Sub ReceiptLine(s As Script, naziv As String, kolicina As Double, nabavna As Double, mpc As Double)
        ' Each line adds one Pick and one line step, so the order of calls is the order in which
        ' the lines are entered.
        s.Pick(Of frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT)("ar_naziv", naziv)
        s.On(Of frm_Skladiste_PRIMKA_Stavka)(Sub(f)
                                                 TypeText(f, "txt_nab_kolicina", Num(kolicina))
                                                 TypeText(f, "txt_nab_VPC", Num(nabavna))
                                                 TypeText(f, "txt_kalk_MPC", Num(mpc))
                                                 Press(f, "UltraButton_OK")
                                             End Sub)
    End Sub

    ''' <summary>Goods receipt R-1 (tool_sklad_primke_upis) at 00:02: F4 header, F5 twice, F11 totals into the header, F9.</summary>
    Private Shared Function Receipt() As Script
        ' OpeningStock runs first, so Sok's 20 are in stock before the receipt adds 5.
        Return Once("primka", Function()
                                  OpeningStock()
                                  Dim s As New Script
                                  ' F4 opens the header, each F5 consumes the next queued article
                                  ' pick and line, F11 carries the totals into the header, and F9
                                  ' posts.
                                  s.On(Of frm_Skladiste_PRIMKA_Item)(Sub(f)
                                                                         PressKey(f, Keys.F4)
                                                                         PressKey(f, Keys.F5)
                                                                         PressKey(f, Keys.F5)
                                                                         PressKey(f, Keys.F11)
                                                                         s.Values("item") = Shows(f)
                                                                         PressKey(f, Keys.F9)
                                                                     End Sub)
                                  ReceiptHeader(s, "R-1", 2)
                                  ReceiptLine(s, "Kava", 10, 6, 12.5)
                                  ReceiptLine(s, "Sok", 5, 3, 5)
                                  ' On posting, the price change information window lists Kava,
                                  ' whose retail price goes from 10.00 to 12.50; Enter accepts it.
                                  s.On(Of frm_Skladiste_ZPC_Artikli_Info)(Sub(f)
                                                                              s.Values("zpc") = Shows(f)
                                                                              PressKey(f, Keys.Enter)
                                                                          End Sub)
                                  Click("tool_sklad_primke_upis", s)
                                  ' Posted flag, net price and retail price of Kava after posting;
                                  ' the test expects "1 10.00 12.50", where 10.00 is 12.50 without
                                  ' 25 % VAT (12.50 / 1.25).
                                  s.Values("kava") = One("SELECT CONCAT(pr_proknjizeno, ' ', ar_cijena_vpc, ' ', ar_cijena_mpc_1) FROM PRIMKA_ZAGLAVLJE, ARTIKLI WHERE pr_broj = 'R-1' AND ar_naziv = 'Kava'")
                                  Return s
                              End Function)
    End Function

    ''' <summary>Goods issue (tool_sklad_izdatnice_upis) at 00:03: F4 header, F5 Kava 3, F9.</summary>
    Private Shared Function Issue() As Script
        ' Receipt runs first, so Kava has 10 in stock before 3 are issued.
        Return Once("izdatnica", Function()
                                     Receipt()
                                     Dim s As New Script
                                     s.On(Of frm_Skladiste_IZDATNICA_Item)(Sub(f)
                                                                               PressKey(f, Keys.F4)
                                                                               PressKey(f, Keys.F5)
                                                                               s.Values("item") = Shows(f)
                                                                               PressKey(f, Keys.F9)
                                                                           End Sub)
                                     ' The description typed here is what the lists and reports
                                     ' later show for the issue.
                                     s.On(Of frm_Skladiste_IZDATNICA_Zaglavlje)(Sub(f)
                                                                                    TypeText(f, "txt_opis", "Reprezentacija")
                                                                                    SetCalendar(f, "UltraCalCombo_Datum", T(0))
                                                                                    TypeText(f, "txt_hour", "0") : TypeText(f, "txt_minute", "3")
                                                                                    PressKey(f, Keys.F9)
                                                                                End Sub)
                                     s.Pick(Of frm_Pub_LIST_SELECT_MEDIUM)("ar_naziv", "Kava")
                                     s.On(Of frm_Skladiste_IZDATNICA_Stavka)(Sub(f)
                                                                                 ' 3 Kava leaves 7; at the average purchase price of
                                                                                 ' 6.00 that is 18.00, and 3 x 12.50 = 37.50 at
                                                                                 ' retail.
                                                                                 TypeText(f, "txt_kol_kolicina", "3")
                                                                                 Press(f, "UltraButton_OK")
                                                                             End Sub)
                                     Click("tool_sklad_izdatnice_upis", s)
                                     Return s
                                 End Function)
    End Function

    ''' <summary>Stocktaking (tool_sklad_inventura_upis) at 00:04: F4 header, F5 Sok counted 24, F9.</summary>
    Private Shared Function Stocktaking() As Script
        ' Issue runs first, so the book stock of Sok is 20 + 5 = 25 when it is counted.
        Return Once("inventura", Function()
                                     Issue()
                                     Dim s As New Script
                                     s.On(Of frm_Skladiste_INVENTURA_Item)(Sub(f)
                                                                               PressKey(f, Keys.F4)
                                                                               PressKey(f, Keys.F5)
                                                                               s.Values("item") = Shows(f)
                                                                               PressKey(f, Keys.F9)
                                                                           End Sub)
                                     s.On(Of frm_Skladiste_INVENTURA_Zaglavlje)(Sub(f)
                                                                                    SetCalendar(f, "UltraCalCombo_DatumInventure", T(0))
                                                                                    TypeText(f, "txt_hour", "0") : TypeText(f, "txt_minute", "4")
                                                                                    Press(f, "UltraButton_OK")
                                                                                End Sub)
                                     s.Pick(Of frm_Pub_LIST_SELECT_MEDIUM)("ar_naziv", "Sok")
                                     s.On(Of frm_Skladiste_INVENTURA_Stavka)(Sub(f)
                                                                                 ' The book quantity the window fills in is read
                                                                                 ' before the counted 24 is typed; the test expects
                                                                                 ' "25,000".
                                                                                 s.Values("knjizno") = f.txt_stanje_zateceno.Text
                                                                                 TypeText(f, "txt_stanje_zateceno", "24")
                                                                                 Press(f, "UltraButton_OK")
                                                                             End Sub)
                                     Click("tool_sklad_inventura_upis", s)
                                     Return s
                                 End Function)
    End Function

    ''' <summary>Price change (tool_sklad_kalkulacija_cijena_upis) at 00:05: F4 header, F5 Sok's new retail price 6.00, F9.</summary>
    Private Shared Function PriceChange() As Script
        ' Stocktaking runs first, so the price change applies to the 24 Sok that were counted.
        Return Once("zpc", Function()
                               Stocktaking()
                               Dim s As New Script
                               s.On(Of frm_Skladiste_ZPC_Item)(Sub(f)
                                                                   PressKey(f, Keys.F4)
                                                                   PressKey(f, Keys.F5)
                                                                   s.Values("item") = Shows(f)
                                                                   PressKey(f, Keys.F9)
                                                               End Sub)
                               s.On(Of frm_Skladiste_ZPC_Zaglavlje)(Sub(f)
                                                                        SetCalendar(f, "UltraCalCombo_Datum", T(0))
                                                                        TypeText(f, "txt_hour", "0") : TypeText(f, "txt_minute", "5")
                                                                        TypeText(f, "txt_napomena", "Nove cijene")
                                                                        PressKey(f, Keys.F9)
                                                                    End Sub)
                               s.Pick(Of frm_Pub_LIST_SELECT_MEDIUM)("ar_naziv", "Sok")
                               s.On(Of frm_Skladiste_ZPC_Stavka)(Sub(f)
                                                                     ' Quantity in stock the line is priced on; after the
                                                                     ' stocktaking it is 24, so the change is charged at
                                                                     ' 24 x (6.00 - 5.00) = 24.00.
                                                                     s.Values("kolicina") = CStr(f.CurrentObject.Kolicina)
                                                                     TypeText(f, "txt_nova_MPC", "6")
                                                                     Press(f, "UltraButton_OK")
                                                                 End Sub)
                               Click("tool_sklad_kalkulacija_cijena_upis", s)
                               Return s
                           End Function)
    End Function

    ''' <summary>Purchase order (tool_sklad_narudzbenice_upis): F4 today, F5 Kava, F6 quantity 7, F9.</summary>
    Private Shared Function PurchaseOrder() As Script
        ' Does not call an earlier document: a purchase order does not move stock.
        Return Once("narudzbenica", Function()
                                        Dim s As New Script
                                        ' F4 opens the day picker, F5 the multi-selection, and F6
                                        ' with Kava active asks for its quantity, before the
                                        ' window is captured and F9 posts.
                                        s.On(Of frm_Skladiste_NARUDZBENICA_Item)(Sub(f)
                                                                                     PressKey(f, Keys.F4)
                                                                                     PressKey(f, Keys.F5)
                                                                                     PickRow(f, "ar_naziv", "Kava")
                                                                                     PressKey(f, Keys.F6)
                                                                                     s.Values("item") = Shows(f)
                                                                                     PressKey(f, Keys.F9)
                                                                                 End Sub)
                                        s.On(Of frm_Pub_SELECT_DAY)(Sub(f)
                                                                        f.UltraCalCombo_Datum_DAN.Value = T(0)
                                                                        f.StartOption_NASTAVAK()
                                                                    End Sub)
                                        s.On(Of frm_Pub_LIST_SELECT_MULTISELECT)(Sub(f)
                                                                                     PickRow(f, "ar_naziv", "Kava")
                                                                                     Press(f, "UltraButton_OznaciPonisti")
                                                                                     Press(f, "UltraButton_OK")
                                                                                 End Sub)
                                        s.On(Of frm_Input_NUMBER)(Sub(f)
                                                                      TypeText(f, "txt_value", "7")
                                                                      Press(f, "UltraButton_OK")
                                                                  End Sub)
                                        Click("tool_sklad_narudzbenice_upis", s)
                                        Return s
                                    End Function)
    End Function

    ''' <summary>Receipt R-2 at 00:07 (Čaj 4 at 1.50, its own price 3.00, so posted without a price change), then Čaj replaced
    ''' by Čaj novi in all warehouse documents (tool_ser_auto_zadaci_zamjena_artikala).</summary>
    Private Shared Function Replacement() As Script
        Return Once("zamjena", Function()
                                   ' R-2 has a Script of its own that Done does not keep, so it is
                                   ' checked with Clean at once.
                                   Dim r As New Script
                                   r.On(Of frm_Skladiste_PRIMKA_Item)(Sub(f)
                                                                          PressKey(f, Keys.F4)
                                                                          PressKey(f, Keys.F5)
                                                                          PressKey(f, Keys.F9)
                                                                      End Sub)
                                   ReceiptHeader(r, "R-2", 7)
                                   ' Čaj's retail price of 3.00 equals its article price, so no
                                   ' price change window opens; this script has no step for one,
                                   ' and such a window would be reported as unhandled.
                                   ReceiptLine(r, "Čaj", 4, 1.5, 3)
                                   Click("tool_sklad_primke_upis", r)
                                   Clean(r)
                                   Dim s As New Script
                                   s.On(Of frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Query)(Sub(f)
                                                                                             ' The two select buttons open the same list type, so
                                                                                             ' the two Picks queued below answer them in order;
                                                                                             ' PickRow compares whole texts, so "Čaj" does not
                                                                                             ' match "Čaj novi".
                                                                                             Press(f, "btn_cur_artikal_select")
                                                                                             Press(f, "btn_new_artikal_select")
                                                                                             Press(f, "UltraButton_OK")
                                                                                         End Sub)
                                   s.Pick(Of frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT)("ar_naziv", "Čaj")
                                   s.Pick(Of frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT)("ar_naziv", "Čaj novi")
                                   s.On(Of frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Main)(Sub(f)
                                                                                            s.Values("main") = Shows(f)
                                                                                            Press(f, "UltraButton_Prihvati")
                                                                                        End Sub)
                                   Click("tool_ser_auto_zadaci_zamjena_artikala", s)
                                   Return s
                               End Function)
    End Function

    ''' <summary>A cash sale at 00:08 of 2 Kava at 12.50, saved as the cashier saves a closed receipt.</summary>
    Private Shared Sub Sale()
        ' Wrapped in Once, with an empty Script returned, so the sale is saved only once per
        ' program start.
        Once("racun", Function()
                          Dim r As New cls_main_RACUN
                          Dim row = r.StavkeRacunaDTable.NewRow()
                          ' 2 x 12.50 = 25.00 including 25 % VAT; the VAT is 25.00 - 25.00 / 1.25
                          ' = 5.00.
                          row("rs_artikal_id_fk") = 1 : row("rs_kolicina") = 2.0 : row("rs_cijena") = 12.5 : row("rs_cijena_bez_popusta") = 12.5
                          row("rs_iznos") = 25.0 : row("rs_iznos_bez_popusta") = 25.0 : row("rs_pdv") = 5.0 : row("rs_gpdv_id_fk") = 1
                          row("gpdv_postotak") = 25.0 : row("gpdv_type") = 1 : row("rs_popust") = 0.0 : row("rs_pov_naknada") = 0.0 : row("rs_tot_pov_naknada") = 0.0
                          r.StavkeRacunaDTable.Rows.Add(row)
                          r.Total_Ukupno = 25 : r.Total_Bez_Popusta = 25 : r.Total_PDV = 5
                          r.Racun_Placanje_ID = 1 : r.Racun_Placanje_Name = "Gotovina" : r.Racun_Placanje_MainCategory_ID = 2
                          r.Racun_Placanje_1_ID = 1 : r.Racun_Placanje_1_Name = "Gotovina" : r.Racun_Placanje_1_IZNOS = 25
                          r.Djelatnik_ID = 1 : r.Djelatnik_Name = "Ana" : r.Djelatnik_OIB = "12345678903"
                          ' Sold at 00:08 today, after the documents entered earlier, so reports
                          ' at 00:03 do not include it.
                          r.Kasa_ID = 1 : r.Nadnevak_Vrijeme = T(8) : r.Nadnevak_Dan = T(0)
                          r.Fisk_ozn_pos_pros = "P1" : r.Fisk_ozn_nap_uredaja = "1" : r.Fisk_fis_np = "G" : r.Fisk_Type = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1
                          r.Fisk_zastitni_kod = "ZKI-1" : r.Fisk_fis_jir = "JIR-1"
                          var_DatabaseObject.DBase_Djelatnik_Insert_RACUN_ALL(r)
                          Return New Script
                      End Function)
    End Sub

    ''' <summary>Kava's price set to 13.00 in the article outside the warehouse, the mismatched articles listed
    ''' (tool_sklad_alati_neuskladeni_artikli), the automatic price change run (tool_sklad_alati_auto_ZPC) and the list again.</summary>
    Private Shared Function MismatchAndAutoZpc() As Script
        Return Once("auto_zpc", Function()
                                    ' The price is changed directly in the article, not through
                                    ' the warehouse: 13.00 at retail, 10.40 net (13.00 / 1.25).
                                    var_DatabaseObject.DBase_Update_ARTIKLI_New_Cijena(New cls_osn_ARTIKAL_Item With {.id = 1, .naziv = "Kava", .pdv_id = 1, .cijena_vpc = 10.4, .cijena_mpc_1 = 13})
                                    Dim s As New Script
                                    ' The mismatched list is captured before the automatic price
                                    ' change runs.
                                    s.Report(Of frm_Skladiste_Servis_NEUSKLADENI_ARTIKLI)("neuskladeni", print:=False)
                                    Click("tool_sklad_alati_neuskladeni_artikli", s)
                                    s.On(Of frm_Skladiste_Servis_AUTO_ZPC)(Sub(f)
                                                                               s.Values("auto") = Shows(f)
                                                                               f.StartOption_GENERIRANJE_ZPC_DOKUMENATA()
                                                                           End Sub)
                                    Click("tool_sklad_alati_auto_ZPC", s)
                                    ' A second run finds every article in line, and the last
                                    ' message records that.
                                    Click("tool_sklad_alati_auto_ZPC", s)
                                    Return s
                                End Function)
    End Function

    ''' <summary>All documents of the scenario, in order.</summary>
    Private Shared Sub AllDocuments()
        ' PriceChange brings in the first five documents in order; then the order, R-2 with the
        ' replacement, the sale and the price mismatch follow, as in the scenario.
        PriceChange()
        PurchaseOrder()
        Replacement()
        Sale()
        MismatchAndAutoZpc()
    End Sub
#End Region

#Region "documents"
    <Fact>
    Public Sub Goods_receipt_with_two_lines_is_entered_posted_and_printed()
        Ui(AddressOf Goods_receipt_with_two_lines_is_entered_posted_and_printed_)
    End Sub

    Private Shared Sub Goods_receipt_with_two_lines_is_entered_posted_and_printed_()
        Dim s = Receipt()
        Clean(s)
        ' Net 10 x 6.00 + 5 x 3.00 = 75.00, VAT 25 % = 18.75, total 93.75.
        Holds(s.Values("item"), "R-1;Veletrgovina;ar_naziv=Kava;ps_ar_kolicina=10,0000;ar_naziv=Sok;ps_ar_kolicina=5,0000;75,00;18,75;93,75")
        ' Kava's retail price changes with the receipt's calculation (10,00 -> 12,50), once; Sok's stays
        Holds(s.Values("zpc"), "Kava;10,00;12,50")
        Assert.Equal("1 10.00 12.50", s.Values("kava"))
        ' printed from the list (view, F7, A4)
        Dim p As New Script
        ' Enter on R-1 opens it for viewing; there F7 prints and Escape closes it, and the list's
        ' own step then closes the list.
        p.Pick(Of frm_Skladiste_PRIMKA_List)("pr_broj", "R-1")
        p.On(Of frm_Skladiste_PRIMKA_Item)(Sub(f)
                                               PressKey(f, Keys.F7)
                                               PressKey(f, Keys.Escape)
                                           End Sub)
        p.On(Of frm_Skladiste_PRIMKA_List)(Sub(f) PressKey(f, Keys.Escape))
        Click("tool_sklad_primke_list_all", p)
        Clean(p)
        Holds(p.Pdfs.Single, "Rep_sklad_Primka;R-1;Veletrgovina;Kava;Sok")
        AssertOnOneLine(p.Pdfs.Single, str_frmPrintA4_lbl_BROJ_PRIMKE, "R-1")
        AssertOnOneLine(p.Pdfs.Single, str_frmPrintA4_lbl_UKUPNO, "93,75")
    End Sub

    <Fact>
    Public Sub Receipts_of_a_supplier_are_listed_printed_and_one_is_reopened_and_posted_again()
        Ui(AddressOf Receipts_of_a_supplier_are_listed_printed_and_one_is_reopened_and_posted_again_)
    End Sub

    Private Shared Sub Receipts_of_a_supplier_are_listed_printed_and_one_is_reopened_and_posted_again_()
        ' Every document exists, so the supplier's list holds R-1 and R-2.
        AllDocuments()
        Dim s As New Script
        s.ThisYear()
        ' The second option, after which a supplier is picked from the list.
        s.On(Of frm_Input_TWO_OPTIONS)(Sub(f) Press(f, "UltraButton_OPCIJA_2"))
        s.Pick(Of frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT)("do_name", "Veletrgovina")
        s.On(Of frm_Skladiste_PRIMKA_List)(Sub(f)
                                               s.Values("list") = Shows(f)
                                               PressKey(f, Keys.F7)
                                               ' F6 on R-2 reopens it for writing; the item step
                                               ' below posts it again with F9.
                                               PickRow(f, "pr_broj", "R-2")
                                               PressKey(f, Keys.F6)
                                           End Sub)
        ' reopened for writing (Retry), receipt entry opens it: posted again, nothing to change in prices
        s.On(Of frm_Skladiste_PRIMKA_Item)(Sub(f)
                                               s.Values("reopened") = Shows(f)
                                               PressKey(f, Keys.F9)
                                           End Sub)
        Click("tool_sklad_primke_list", s)
        Clean(s)
        Holds(s.Values("list"), "pr_broj=R-1;pr_broj=R-2;Broj primki u listi: 2")
        Holds(s.Pdfs.Single, "Rep_sklad_Lista_Primke;R-1;R-2")
        Holds(s.Values("reopened"), "R-2;ar_naziv=Čaj novi")
        ' After being posted again R-2 is posted and still has its one line.
        Assert.Equal("1 1", One("SELECT CONCAT(pr_proknjizeno, ' ', (SELECT COUNT(*) FROM PRIMKA_STAVKE WHERE ps_pr_id_fk = pr_id_pk)) FROM PRIMKA_ZAGLAVLJE WHERE pr_broj = 'R-2'"))
    End Sub

    <Fact>
    Public Sub Goods_issue_is_posted_at_the_average_purchase_price_listed_and_printed()
        Ui(AddressOf Goods_issue_is_posted_at_the_average_purchase_price_listed_and_printed_)
    End Sub

    Private Shared Sub Goods_issue_is_posted_at_the_average_purchase_price_listed_and_printed_()
        Dim s = Issue()
        Clean(s)
        Holds(s.Values("item"), "Reprezentacija;ar_naziv=Kava;is_kolicina=3")
        ' Posted, 3 units at the average purchase price of 6.00 from R-1, and 3 x 12.50 = 37.50 at
        ' retail.
        Assert.Equal("1 3.000 6.00 37.50", One("SELECT CONCAT(iz_proknjizeno, ' ', is_kolicina, ' ', is_pros_nab_vpc, ' ', is_tot_ukupno) FROM IZDATNICA_ZAGLAVLJE JOIN IZDATNICA_STAVKE ON is_iz_id_fk = iz_id_pk"))
        Dim l As New Script
        l.ThisYear()
        l.On(Of frm_Skladiste_IZDATNICA_List)(Sub(f)
                                                  l.Values("list") = Shows(f)
                                                  PressKey(f, Keys.F7)
                                                  ' Enter opens the issue in its own window, which the
                                                  ' item step prints and closes before this step goes
                                                  ' on to Escape.
                                                  PickRow(f, "iz_opis", "Reprezentacija")
                                                  PressKey(f, Keys.Enter)
                                                  PressKey(f, Keys.Escape)
                                              End Sub)
        l.On(Of frm_Skladiste_IZDATNICA_Item)(Sub(f)
                                                  PressKey(f, Keys.F7)
                                                  PressKey(f, Keys.Escape)
                                              End Sub)
        Click("tool_sklad_izdatnice_list", l)
        Clean(l)
        Holds(l.Values("list"), "Reprezentacija;37,50;Broj izdatnica u listi: 1")
        Holds(l.Pdfs(0), "Rep_sklad_Lista_Izdatnice;Reprezentacij;37,50")
        Holds(l.Pdfs(1), "Rep_sklad_Izdatnica;Reprezentacij;Kava")
    End Sub

    <Fact>
    Public Sub Stocktaking_records_the_shortage_against_the_book_stock_and_is_listed_and_printed()
        Ui(AddressOf Stocktaking_records_the_shortage_against_the_book_stock_and_is_listed_and_printed_)
    End Sub

    Private Shared Sub Stocktaking_records_the_shortage_against_the_book_stock_and_is_listed_and_printed_()
        Dim s = Stocktaking()
        Clean(s)
        ' Book stock 20 + 5 = 25, typed against the counted 24.
        Assert.Equal("25,000", s.Values("knjizno"))
        Holds(s.Values("item"), "ar_naziv=Sok")
        ' Posted, book 25, counted 24, difference -1.
        Assert.Equal("1 25.000 24.000 -1.000", One("SELECT CONCAT(iz_proknjizeno, ' ', is_kol_blagajna, ' ', is_kol_zatecena, ' ', is_kol_razlika) FROM INVENTURA_ZAGLAVLJE JOIN INVENTURA_STAVKE ON is_iz_id_fk = iz_id_pk"))
        Dim l As New Script
        l.On(Of frm_Skladiste_INVENTURA_List)(Sub(f)
                                                  l.Values("list") = Shows(f)
                                                  PressKey(f, Keys.F7)
                                                  PressKey(f, Keys.Escape)
                                              End Sub)
        Click("tool_sklad_inventura_list_all", l)
        Clean(l)
        ' difference -1 at 5.00 = -5.00 at retail; counted 24 x 5.00 = 120.00
        Holds(l.Values("list"), "5,00;120,00")
        Holds(l.Pdfs.Single, "Rep_sklad_Lista_Inventura;5,00;120,00")
    End Sub

    <Fact>
    Public Sub Price_change_sets_the_new_price_once_and_charges_the_stock_at_the_difference()
        Ui(AddressOf Price_change_sets_the_new_price_once_and_charges_the_stock_at_the_difference_)
    End Sub

    Private Shared Sub Price_change_sets_the_new_price_once_and_charges_the_stock_at_the_difference_()
        Dim s = PriceChange()
        Clean(s)
        ' Stock when the price is changed: 25 less the shortage of 1.
        Assert.Equal("24", s.Values("kolicina"))
        Holds(s.Values("item"), "ar_naziv=Sok;24,00")
        ' Net 6.00 / 1.25 = 4.80, retail 6.00, posted, charged 24 x (6.00 - 5.00) = 24.00.
        Assert.Equal("4.80 6.00 1 24.00", One("SELECT CONCAT(ar_cijena_vpc, ' ', ar_cijena_mpc_1, ' ', pcz_proknjizeno, ' ', pcz_zaduzenje_mpc) FROM ARTIKLI, PROMJENA_CIJENE_ZAGLAVLJE WHERE ar_naziv = 'Sok' AND pcz_description = 'Nove cijene'"))
        Dim l As New Script
        l.ThisYear()
        l.On(Of frm_Skladiste_ZPC_List)(Sub(f)
                                            l.Values("list") = Shows(f)
                                            PressKey(f, Keys.F7)
                                            PressKey(f, Keys.Escape)
                                        End Sub)
        Click("tool_sklad_kalkulacija_cijena_list", l)
        Clean(l)
        Holds(l.Values("list"), "Nove cijene;24,00")
        Holds(l.Pdfs.Single, "Rep_sklad_Lista_ZPC;Nove cijene;24,00")
    End Sub

    <Fact>
    Public Sub Purchase_order_is_posted_and_a_goods_receipt_is_made_from_it()
        Ui(AddressOf Purchase_order_is_posted_and_a_goods_receipt_is_made_from_it_)
    End Sub

    Private Shared Sub Purchase_order_is_posted_and_a_goods_receipt_is_made_from_it_()
        Dim s = PurchaseOrder()
        Clean(s)
        Holds(s.Values("item"), "ar_naziv=Kava;ns_kolicina=7")
        ' Posted with 7 Kava, and it moved no stock.
        Assert.Equal("1 7.000", One("SELECT CONCAT(nz_proknjizeno, ' ', ns_kolicina) FROM NARUDZBENICA_ZAGLAVLJE JOIN NARUDZBENICA_STAVKE ON ns_nz_id_fk = nz_id_pk"))
        ' from the list: a receipt from the order opens in entry with its line; cancelled there (F12)
        Dim l As New Script
        l.ThisYear()
        l.On(Of frm_Skladiste_NARUDZBENICA_List)(Sub(f)
                                                     l.Values("list") = Shows(f)
                                                     ' Enter opens the order for viewing, and the create
                                                     ' button then starts a goods receipt from it.
                                                     PressKey(f, Keys.Enter)
                                                     Press(f, "UltraButton_KreirajPrimku")
                                                 End Sub)
        l.On(Of frm_Skladiste_NARUDZBENICA_Item)(Sub(f)
                                                     l.Values("view") = Shows(f)
                                                     PressKey(f, Keys.Escape)
                                                 End Sub)
        l.On(Of frm_Skladiste_PRIMKA_Item)(Sub(f)
                                               l.Values("primka") = Shows(f)
                                               PressKey(f, Keys.F12)
                                           End Sub)
        Click("tool_sklad_narudzbenice_list", l)
        Clean(l)
        Assert.True(l.Values.ContainsKey("primka"), "messages: " & String.Join(" | ", l.Messages))
        Holds(l.Values("view"), "ar_naziv=Kava;ns_kolicina=7")
        Holds(l.Values("primka"), "ar_naziv=Kava;ps_ar_kolicina=7")
        ' No unposted receipt remains, so the F12 in receipt entry did not keep the receipt made
        ' from the order.
        Assert.Equal("0", One("SELECT COUNT(*) FROM PRIMKA_ZAGLAVLJE WHERE IFNULL(pr_proknjizeno, 0) = 0"))
    End Sub

    <Fact>
    Public Sub Opening_stock_is_saved_and_printed()
        Ui(AddressOf Opening_stock_is_saved_and_printed_)
    End Sub

    Private Shared Sub Opening_stock_is_saved_and_printed_()
        Dim s = OpeningStock()
        Clean(s)
        Holds(s.Values("list"), "ar_naziv=Sok;ps_kolicina=20")
        ' Stored as 20 units at 3.00, as entered.
        Assert.Equal("20.000 3.00", One("SELECT CONCAT(ps_kolicina, ' ', ps_vpc_nabavna) FROM POCETNO_STANJE"))
        Dim p As New Script
        p.On(Of frm_Skladiste_POCETNO_STANJE_List)(Sub(f)
                                                       PressKey(f, Keys.F7)
                                                       PressKey(f, Keys.Escape)
                                                   End Sub)
        Click("btn_sklad_pocetno_stanje", p)
        Clean(p)
        Holds(p.Pdfs.Single, "Rep_sklad_PocetnoStanje;Sok;20")
    End Sub

    <Fact>
    Public Sub An_article_is_replaced_by_another_in_all_warehouse_documents()
        Ui(AddressOf An_article_is_replaced_by_another_in_all_warehouse_documents_)
    End Sub

    Private Shared Sub An_article_is_replaced_by_another_in_all_warehouse_documents_()
        Dim s = Replacement()
        Clean(s)
        Holds(s.Values("main"), "Čaj;Čaj novi;Kolicina=4")
        Holds(String.Join("|", s.Messages), "uspješno")
        ' R-2's line now refers to Čaj novi with its 4 units.
        Assert.Equal("Čaj novi 4.000", One("SELECT CONCAT(ar_naziv, ' ', ps_ar_kolicina) FROM PRIMKA_STAVKE JOIN ARTIKLI ON ar_id_pk = ps_ar_id_fk JOIN PRIMKA_ZAGLAVLJE ON pr_id_pk = ps_pr_id_fk WHERE pr_broj = 'R-2'"))
    End Sub

    <Fact>
    Public Sub Leaving_an_unsaved_document_asks_first_then_keeps_it_as_a_draft()
        Ui(AddressOf Leaving_an_unsaved_document_asks_first_then_keeps_it_as_a_draft_)
    End Sub

    Private Shared Sub Leaving_an_unsaved_document_asks_first_then_keeps_it_as_a_draft_()
        AllDocuments()
        Dim s As New Script
        Dim stillOpen As Boolean
        ' Two steps for the same window: the first Escape asks and is cancelled, and the window,
        ' still open, gets the second step, which records that and presses Escape again.
        s.On(Of frm_Skladiste_IZDATNICA_Item)(Sub(f)
                                                  PressKey(f, Keys.F4)
                                                  PressKey(f, Keys.F5)
                                                  PressKey(f, Keys.Escape)
                                              End Sub)
        s.On(Of frm_Skladiste_IZDATNICA_Item)(Sub(f)
                                                  stillOpen = True
                                                  PressKey(f, Keys.Escape)
                                              End Sub)
        ' The header is filled with the time 00:09, after every scenario document.
        s.On(Of frm_Skladiste_IZDATNICA_Zaglavlje)(Sub(f)
                                                       SetCalendar(f, "UltraCalCombo_Datum", T(0))
                                                       TypeText(f, "txt_hour", "0") : TypeText(f, "txt_minute", "9")
                                                       PressKey(f, Keys.F9)
                                                   End Sub)
        s.Pick(Of frm_Pub_LIST_SELECT_MEDIUM)("ar_naziv", "Sok")
        s.On(Of frm_Skladiste_IZDATNICA_Stavka)(Sub(f)
                                                    TypeText(f, "txt_kol_kolicina", "2")
                                                    Press(f, "UltraButton_OK")
                                                End Sub)
        ' Messages are answered here with Cancel instead of the default OK, and recorded.
        s.On(Of frm_Pub_MESSAGEBOX)(Sub(m)
                                        s.Messages.Add(m.lbl_message.Text)
                                        m.DialogResult = DialogResult.Cancel
                                    End Sub)
        Click("tool_sklad_izdatnice_upis", s)
        Assert.True(stillOpen)
        ' One message for each Escape; the first asks about a document saved but not posted.
        Assert.Equal(2, s.Messages.Count)
        Assert.Equal(frm_Izdatnica_AskToExit_PORUKA_SNIMANJE_ALI_NIJE_PROKNJIZENO, s.Messages(0))
        ' the draft is opened again by the next entry, with its line; cancelled there (F12)
        Dim d As New Script
        ' The next issue entry opens the kept draft with its 2 Sok; F12 there discards it.
        d.On(Of frm_Skladiste_IZDATNICA_Item)(Sub(f)
                                                  d.Values("draft") = Shows(f)
                                                  PressKey(f, Keys.F12)
                                              End Sub)
        Click("tool_sklad_izdatnice_upis", d)
        Holds(d.Values("draft"), "ar_naziv=Sok;is_kolicina=2")
        ' Only the posted issue of the scenario is left after the draft is discarded.
        Assert.Equal("1", One("SELECT COUNT(*) FROM IZDATNICA_ZAGLAVLJE"))
        Clean(s) : Clean(d)
    End Sub
#End Region

#Region "stock reports"
    <Fact>
    Public Sub Basic_stock_now_and_at_a_past_time()
        Ui(AddressOf Basic_stock_now_and_at_a_past_time_)
    End Sub

    Private Shared Sub Basic_stock_now_and_at_a_past_time_()
        AllDocuments()
        Dim s As New Script
        s.Report(Of frm_Skladiste_Report_SKLADISTE_OSNOVNO)("now")
        Click("tool_sklad_stanje_osnovno_trenutno", s)
        Clean(s)
        ' Kava in 10 and out 3 + 2 = 5, leaving 5. Sok in 5 (the opening stock is not counted as
        ' in) and out 1, leaving 20 + 5 - 1 = 24. Čaj novi 4 from R-2.
        Holds(s.Values("now"), "ar_naziv=Kava ar_jmj=kom ar_min_kol=0,00 ga_name=Pića kol_ulaz=10,000 kol_izlaz=5,000 kol_stanje=5,000;ar_naziv=Sok ar_jmj=kom ar_min_kol=0,00 ga_name=Pića kol_ulaz=5,000 kol_izlaz=1,000 kol_stanje=24,000;ar_naziv=Čaj novi ar_jmj=kom ar_min_kol=0,00 ga_name=Pića kol_ulaz=4,000 kol_izlaz=0,000 kol_stanje=4,000")
        Holds(s.Pdfs.Single, "Rep_sklad_StanjeNaDan_Osnovno;Kava;Sok")
        ' at 00:03, after the issue: Kava 7, Sok 25
        Dim p As New Script
        ' The historic view asks for a day and then a time; 00:03 includes the issue and nothing
        ' after it.
        p.On(Of frm_Pub_SELECT_DAY)(Sub(f)
                                        f.UltraCalCombo_Datum_DAN.Value = T(0)
                                        f.StartOption_NASTAVAK()
                                    End Sub)
        p.On(Of frm_Pub_SELECT_DAY_WITH_TIME)(Sub(f)
                                                  TypeText(f, "txt_hour", "0") : TypeText(f, "txt_minute", "3")
                                                  f.StartOption_NASTAVAK()
                                              End Sub)
        p.Report(Of frm_Skladiste_Report_SKLADISTE_OSNOVNO)("then", print:=False)
        Click("tool_sklad_stanje_osnovno_povijest", p)
        Clean(p)
        ' At 00:03 Kava has 3 out and 7 left, and Sok has 25 with nothing out yet.
        Holds(p.Values("then"), " 00:03;ar_naziv=Kava ar_jmj=kom ar_min_kol=0,00 ga_name=Pića kol_ulaz=10,000 kol_izlaz=3,000 kol_stanje=7,000;kol_ulaz=5,000 kol_izlaz=0,000 kol_stanje=25,000")
    End Sub

    <Fact>
    Public Sub Detailed_stock_with_values_now_and_at_a_past_time()
        Ui(AddressOf Detailed_stock_with_values_now_and_at_a_past_time_)
    End Sub

    Private Shared Sub Detailed_stock_with_values_now_and_at_a_past_time_()
        AllDocuments()
        Dim s As New Script
        s.Report(Of frm_Skladiste_Report_SKLADISTE_DETALJNO)("now")
        Click("tool_sklad_stanje_detaljno_trenutno", s)
        Clean(s)
        ' Kava 5 x 13.00 = 65.00, Sok 24 x 6.00 = 144.00, Čaj novi 4 x 3.00 = 12.00: 221.00 at retail, 176.80 net
        Holds(s.Values("now"), "kol_stanje=5,000 vpc=10,40 mpc=13,00 stanje_VPC=52,00 stanje_MPC=65,00;kol_stanje=24,000 vpc=4,80 mpc=6,00 stanje_VPC=115,20 stanje_MPC=144,00;221,00;176,80")
        Holds(s.Pdfs.Single, "Rep_sklad_StanjeNaDan_Detaljno;Kava;Sok")
        Dim p As New Script
        p.On(Of frm_Pub_SELECT_DAY)(Sub(f)
                                        f.UltraCalCombo_Datum_DAN.Value = T(0)
                                        f.StartOption_NASTAVAK()
                                    End Sub)
        p.On(Of frm_Pub_SELECT_DAY_WITH_TIME)(Sub(f)
                                                  TypeText(f, "txt_hour", "0") : TypeText(f, "txt_minute", "3")
                                                  f.StartOption_NASTAVAK()
                                              End Sub)
        p.Report(Of frm_Skladiste_Report_SKLADISTE_DETALJNO)("then", print:=False)
        Click("tool_sklad_stanje_detaljno_povijest", p)
        Clean(p)
        ' at 00:03: Kava 7 x 12.50 = 87.50, Sok 25 x 5.00 = 125.00 (the prices of that time)
        Holds(p.Values("then"), "stanje_MPC=87,50;stanje_MPC=125,00;212,50")
    End Sub

    <Fact>
    Public Sub Article_card_shows_every_movement_and_balance()
        Ui(AddressOf Article_card_shows_every_movement_and_balance_)
    End Sub

    Private Shared Sub Article_card_shows_every_movement_and_balance_()
        AllDocuments()
        Dim s As New Script
        ' The article list comes first, then the period.
        s.Pick(Of frm_Pub_LIST_SELECT_MEDIUM)("ar_naziv", "Sok")
        s.ThisYear()
        ' the card read and printed; the receipt opened from its row (Enter); the stocktaking corrected from its row (F12):
        ' reopened for writing, left unchanged, posted again by the card
        s.On(Of frm_Skladiste_Report_KARTICA_ARTIKLA)(Sub(f)
                                                          s.Values("card") = Shows(f)
                                                          PressKey(f, Keys.F7)
                                                          ' Enter on the receipt row opens R-1 for viewing;
                                                          ' F12 on the stocktaking row reopens it, and the
                                                          ' card posts it again unchanged.
                                                          PickRow(f, "Dokument_Type", "Primka")
                                                          PressKey(f, Keys.Enter)
                                                          PickRow(f, "Dokument_Type", "Inventura")
                                                          PressKey(f, Keys.F12)
                                                          s.Values("after") = Shows(f)
                                                          f.Close()
                                                      End Sub)
        s.On(Of frm_Skladiste_PRIMKA_Item)(Sub(f)
                                               s.Values("primka") = Shows(f)
                                               PressKey(f, Keys.Escape)
                                           End Sub)
        s.On(Of frm_Skladiste_INVENTURA_Item)(Sub(f)
                                                  s.Values("inventura") = Shows(f)
                                                  PressKey(f, Keys.Escape)
                                              End Sub)
        Click("tool_sklad_izvjestaji_kartica_artikla", s)
        Clean(s)
        Holds(s.Values("primka"), "R-1;ar_naziv=Sok")
        Holds(s.Values("inventura"), "ar_naziv=Sok")
        Holds(s.Values("after"), "Kolicina_Stanje=24,000;Saldo=144,00;Kartica artikla je ispravna.")
        ' After correction through the card the stocktaking is posted again.
        Assert.Equal("1", One("SELECT CONCAT(iz_proknjizeno) FROM INVENTURA_ZAGLAVLJE"))
        ' opening 20, receipt +5, shortage -1, price change 5.00 -> 6.00 on 24: balance 144.00
        Holds(s.Values("card"), "Sok;Dokument_Type=Početno stanje Kolicina_Stanje=20,000;Dokument_Type=Primka Kolicina_Ulaz=5,000 Kolicina_Izlaz=0,000 Kolicina_Stanje=25,000;Dokument_Type=Inventura Kolicina_Ulaz=0,000 Kolicina_Izlaz=1,000 Kolicina_Stanje=24,000;Zaduzenje_MPC=24,00 Raduzenje_MPC=0,00 Saldo=144,00;Kartica artikla je ispravna.")
        Holds(s.Pdfs.Single, "Rep_sklad_KarticaArtikla;Sok")
    End Sub

    <Fact>
    Public Sub Inventory_book_balance_equals_the_stock_at_retail()
        Ui(AddressOf Inventory_book_balance_equals_the_stock_at_retail_)
    End Sub

    Private Shared Sub Inventory_book_balance_equals_the_stock_at_retail_()
        AllDocuments()
        Dim s As New Script
        s.ThisYear()
        s.Report(Of frm_Skladiste_Report_KNJIGA_POPISA)("book")
        Click("tool_sklad_izvjestaji_knjiga_popisa", s)
        Clean(s)
        ' 100 opening + 150 R-1 - 37.50 issue - 5 shortage + 24 ZPC + 12 R-2 - 25 sales + 2.50 automatic ZPC = 221.00
        Holds(s.Values("book"), "Opis_Knjizenja=Dnevni promet;Razduzenje=25,00;Opis_Knjizenja=Izdatnica;37,50;Zaduzenje=150,00;Zaduzenje=2,50;221,00")
        Holds(s.Pdfs.Single, "Rep_sklad_KnjigaPopisa;221,00")
    End Sub

    <Fact>
    Public Sub Margin_report_of_the_period()
        Ui(AddressOf Margin_report_of_the_period_)
    End Sub

    Private Shared Sub Margin_report_of_the_period_()
        AllDocuments()
        Dim s As New Script
        s.On(Of frm_Skladiste_Report_RUC_Query)(Sub(f)
                                                    f.UltraCalCombo_Datum_START.Value = New Date(Now.Year, 1, 1)
                                                    f.UltraCalCombo_Datum_END.Value = Now.Date
                                                    Press(f, "UltraButton_OK")
                                                End Sub)
        s.Report(Of frm_Skladiste_Report_RUC)("ruc")
        Click("tool_sklad_izvjestaji_RUC", s)
        Clean(s)
        ' 2 Kava sold for 20.00 net, bought at 6.00: margin 8.00
        Holds(s.Values("ruc"), "ar_naziv=Kava;rest_prodana_kolicina=2,00 rest_pros_nabavna_vpc=6,00;rest_ukupno_nabava_vpc=12,00 rest_ukupno_prodaja_vpc=20,00;rest_ukupno_ruc=8,00")
        Holds(s.Pdfs.Single, "Rep_sklad_RUC;Kava")
    End Sub

    <Fact>
    Public Sub Price_changes_of_one_article()
        Ui(AddressOf Price_changes_of_one_article_)
    End Sub

    Private Shared Sub Price_changes_of_one_article_()
        AllDocuments()
        Dim s As New Script
        s.Pick(Of frm_Pub_LIST_SELECT_MEDIUM)("ar_naziv", "Sok")
        s.ThisYear()
        s.Report(Of frm_Skladiste_Servis_ZPC_ZA_ARTIKAL)("zpc")
        Click("tool_sklad_izvjestaji_zpc_za_artikal", s)
        Clean(s)
        ' Sok's one price change: 5.00 to 6.00 on 24 units, charged 24.00.
        Holds(s.Values("zpc"), "Sok;pcs_ar_old_price_mpc=5,00;pcs_ar_new_price_mpc=6,00;pcs_ar_kolicina_skladiste=24,00;pcs_ar_zaduzenje_mpc=24,00")
        Holds(s.Pdfs.Single, "Rep_sklad_ZPC_Za_Artikal;24,00")
    End Sub

    <Fact>
    Public Sub Material_journal_counts_the_outgoing_quantities_and_values()
        Ui(AddressOf Material_journal_counts_the_outgoing_quantities_and_values_)
    End Sub

    Private Shared Sub Material_journal_counts_the_outgoing_quantities_and_values_()
        AllDocuments()
        Dim s As New Script
        s.ThisYear()
        s.Report(Of frm_Skladiste_Report_MATERIJALNI_DNEVNIK)("journal")
        Click("tool_sklad_izvjestaji_mat_dnevnik", s)
        Clean(s)
        ' Kava: 3 issued + 2 sold = 50.00 net, 62.50 retail; Sok: the shortage of 1 = 4.00 / 5.00
        Holds(s.Values("journal"), "ar_naziv=Kava;kol_izlaz=5,000 Izlaz_VPC=50,00 Izlaz_MPC=62,50;ar_naziv=Sok;kol_izlaz=1,000 Izlaz_VPC=4,00 Izlaz_MPC=5,00;54,00;67,50")
        Holds(s.Pdfs.Single, "Rep_sklad_MaterijalniDnevnik;67,50")
        AssertOnOneLine(s.Pdfs.Single, str_frmPrintA4_lbl_UKUPNA_PRODAJA_PO_MPC, "67,50")
    End Sub
#End Region

#Region "services"
    <Fact>
    Public Sub A_price_set_outside_the_warehouse_is_listed_as_mismatched_and_documented_by_the_automatic_price_change()
        Ui(AddressOf A_price_set_outside_the_warehouse_is_listed_as_mismatched_and_documented_by_the_automatic_price_change_)
    End Sub

    Private Shared Sub A_price_set_outside_the_warehouse_is_listed_as_mismatched_and_documented_by_the_automatic_price_change_()
        AllDocuments()
        Dim s = MismatchAndAutoZpc()
        Clean(s)
        ' Kava 5 in stock at 12.50 in the warehouse, 13.00 in the article: 2.50
        Holds(s.Values("neuskladeni"), "ar_naziv=Kava;2,50;Broj artikala u listi: 1")
        Holds(s.Values("auto"), "Kava")
        ' The latest price change header is the automatic one: 5 Kava x (13.00 - 12.50) = 2.50.
        Assert.Equal("13.00 2.50", One("SELECT CONCAT(ar_cijena_mpc_1, ' ', pcz_zaduzenje_mpc) FROM ARTIKLI, PROMJENA_CIJENE_ZAGLAVLJE WHERE ar_naziv = 'Kava' AND pcz_id_pk = (SELECT MAX(pcz_id_pk) FROM PROMJENA_CIJENE_ZAGLAVLJE)"))
        ' run again: nothing left to document
        Assert.Equal(str_UC_Admin_MsgBox_AUTO_ZPC_STOPPED_SVI_USKLADENI, s.Messages.Last)
    End Sub

    <Fact>
    Public Sub Warehouse_analysis_finds_nothing_to_check()
        Ui(AddressOf Warehouse_analysis_finds_nothing_to_check_)
    End Sub

    Private Shared Sub Warehouse_analysis_finds_nothing_to_check_()
        AllDocuments()
        Dim s As New Script
        s.Report(Of frm_Skladiste_Servis_ANALIZA_SKLADISTA)("analiza", print:=False)
        Click("tool_sklad_alati_analiza_skladista", s)
        Clean(s)
        ' The only message is the question the analysis asks before it runs.
        Assert.Equal(str_UC_Admin_MsgBox_Ask_ANALIZA_SKLADISTA, s.Messages.Single)
        Holds(s.Values("analiza"), "Broj stavki u listi: 0")
    End Sub

    <Fact>
    Public Sub Stock_and_inventory_book_agree_every_day()
        Ui(AddressOf Stock_and_inventory_book_agree_every_day_)
    End Sub

    Private Shared Sub Stock_and_inventory_book_agree_every_day_()
        AllDocuments()
        Dim s As New Script
        ' the service compares day by day: the last two days keep the run short
        s.ThisYear(Now.Date.AddDays(-1))
        s.Report(Of frm_Skladiste_Servis_RAZLIKA_SKLADISTE_KNJIG_POPISA)("razlika", print:=False)
        Click("tool_sklad_alati_analiza_knjpop_sklad", s)
        Clean(s)
        ' On today's row the stock and the inventory book both stand at 221.00, with no
        ' difference.
        Holds(s.Values("razlika"), Now.ToString("dd.MM.yyyy") & " Saldo_Skladiste=221,00 Saldo_KnjigaPopisa=221,00 Saldo_Razlika=0,00")
        Assert.DoesNotContain(str_GRESKA, s.Values("razlika"))
    End Sub

    ''' <summary>A code typed into the bill's entry cell and Enter, then the line's quantity typed and Enter (the cashier's grid).</summary>
    Private Shared Sub BillLine(code As String, kolicina As String)
        ' The cashier's bill grid on the cashier control of the main window.
        Dim g = Find(Of UltraGrid)(Main.UC_Djelatnik, "UltraGrid_Main")
        Dim key = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim enter = GetType(DataGridView).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Enter moves to the new-entry row when the active cell is not already in it.
        If g.ActiveCell Is Nothing OrElse Not g.ActiveCell.Row.IsAddRow Then PressKey(g, Keys.Enter)
        ' The first character, pressed as a key, starts editing as typing would; the whole text is
        ' then set in the editor, and Enter through ProcessDialogKey commits it and looks the
        ' article up by code.
        key.Invoke(g, {New KeyPressEventArgs(code(0))})
        CType(g.EditingControl, TextBox).Text = code
        enter.Invoke(g, {Keys.Enter})
        Application.DoEvents()
        ' The quantity cell of the last real line, which is the line just added.
        g.ActiveCell = g.Rows.Cast(Of UltraGridRow).Last(Function(r) Not r.IsAddRow).Cells("rs_kolicina")
        key.Invoke(g, {New KeyPressEventArgs(kolicina(0))})
        CType(g.EditingControl, TextBox).Text = kolicina
        enter.Invoke(g, {Keys.Enter})
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Availability_of_the_articles_on_the_current_bill()
        Ui(AddressOf Availability_of_the_articles_on_the_current_bill_)
    End Sub

    Private Shared Sub Availability_of_the_articles_on_the_current_bill_()
        AllDocuments()
        ' 7 Kava against 5 in stock is not available; 2 Sok against 24 is.
        Dim s As New Script
        ' the cashier Ana logs in and puts 7 Kava (5 in stock) and 2 Sok (24 in stock) on the bill
        Run(Sub()
                ' Leaving the back office shows the login, and the cashier's password with Enter
                ' opens the cashier's screen; Run waits for what the login starts.
                Main.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
                Main.UC_Login.TextBox_password.Text = "11"
                PressKey(Main, Keys.Enter)
            End Sub, s)
        Try
            Assert.True(Main.UC_Djelatnik.Visible)
            BillLine("1", "7")
            BillLine("2", "2")
            ' F2, the warehouse menu, availability for the bill
            s.On(Of frm_Djelatnik_OPCIJE)(Sub(f) Press(f, "btn_Option_SKLADISTE"))
            s.On(Of frm_Djelatnik_OPCIJE_SKLADISTE)(Sub(f) Press(f, "btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN"))
            s.Report(Of frm_Skladiste_Report_DOSTUPNOST_INFO)("dostupnost", print:=False)
            ' F2 opens the options, where the warehouse menu and then availability for the bill
            ' are chosen.
            Run(Sub() PressKey(Main, Keys.F2), s)
        Finally
            ' back in the back office, as after the administrator's login
            Main.UC_BPOS_START___KONTROLNI_CENTAR()
        End Try
        Clean(s)
        ' One article available (Sok) and one not (Kava).
        Holds(s.Values("dostupnost"), "Kava;7,00;5,00;Sok;2,00;24,00;Dostupni artikli: ; 1 ;Nedostupni artikli: ; 1 ")
    End Sub
#End Region

#Region "business years"
    ''' <summary>A posted receipt (10 Kava at 6.00, retail 12.50) and posted issues, saved as the warehouse windows save them.</summary>
    Private Shared Sub LastYearsDocuments(db As cls_db_DATABASE, dan As Date, ParamArray izdano As Double())
        ' The receipt is added only on 1 December, so a later call for 2 December adds only
        ' issues.
        If dan.Month = 12 AndAlso dan.Day = 1 Then
            Dim primka = db.DBase_Skladiste_Get_PRIMKA_INIT()
            Dim r = primka.ArtikliList_DTable.NewRow()
            r("ps_ar_id_fk") = 1 : r("ps_ar_kolicina") = 10.0 : r("ps_ar_cijena_vpc") = 6.0 : r("ps_ar_pdv_id_fk") = 1
            r("ps_tot_osnovica") = 60.0 : r("ps_tot_pdv") = 15.0 : r("ps_tot_ukupno") = 75.0
            ' 10 x 12.50 = 125.00 at retail: 100.00 net and 25.00 VAT.
            r("ps_calc_pdv_id_fk") = 1 : r("ps_calc_mpc") = 12.5 : r("ps_zaduzenje_mpc") = 125.0 : r("ps_zaduzenje_vpc") = 100.0 : r("ps_zaduzenje_pdv") = 25.0
            primka.ArtikliList_DTable.Rows.Add(r)
            primka.ArtikliList_DView = primka.ArtikliList_DTable.DefaultView
            ' Posted at 08:00 that day; the issues below are dated 09:00, after the receipt.
            primka.Broj = "S-1" : primka.Time = dan : primka.Time_Knjizenja = dan.AddHours(8) : primka.Proknjizeno = True
            db.DBase_Skladiste_Insert_PRIMKA(primka)
        End If
        For Each kol In izdano
            Dim izdatnica = db.DBase_Skladiste_Get_IZDATNICA_INIT()
            Dim z = izdatnica.Result_DTable.NewRow()
            z("is_ar_id_fk") = 1 : z("is_kolicina") = kol : z("is_pros_nab_vpc") = 6.0 : z("is_pdv_id_fk") = 1 : z("is_mpc") = 12.5
            ' Per unit: 6.00 purchase, 10.00 net, 2.50 VAT, 12.50 retail.
            z("is_tot_pros_nab_vpc") = 6 * kol : z("is_tot_osnovica") = 10 * kol : z("is_tot_pdv") = 2.5 * kol : z("is_tot_ukupno") = 12.5 * kol
            izdatnica.Result_DTable.Rows.Add(z)
            izdatnica.Result_DView = izdatnica.Result_DTable.DefaultView
            izdatnica.Time = dan.AddHours(9) : izdatnica.Proknjizeno = True
            db.DBase_Skladiste_Insert_IZDATNICA(izdatnica)
        Next
    End Sub

    Private Shared Sub OnMaster(query As String)
        ' The server's master database, reached with the current host and credentials; year 0
        ' because no business year applies.
        Dim a As New cls_db_DATABASE_API(New cls_settings_dbase(var_Config_DBASE.DBase_HOST, "master", var_Config_DBASE.DBase_USER, var_Config_DBASE.DBase_PASSWORD, 0).v_CONNECTION_STRING)
        a.SQL = query
        a.InitializeCommand_SQLscript()
        a.ExecuteStoredProcedure()
        a.Dispose()
    End Sub

    <Fact>
    Public Sub The_year_opening_carries_the_stock_over_and_opening_stock_is_made_again_from_the_archived_year()
        Ui(AddressOf The_year_opening_carries_the_stock_over_and_opening_stock_is_made_again_from_the_archived_year_)
    End Sub

    Private Shared Sub The_year_opening_carries_the_stock_over_and_opening_stock_is_made_again_from_the_archived_year_()
        ' a program of its own: last year's database with stock, this year's not made yet
        Main = Nothing
        Start()
        Dim prefix = DBNamePrefix
        Dim y = Now.Year
        Dim lastYear As New cls_settings_dbase(var_Config_DBASE.DBase_HOST, prefix & (y - 1), var_Config_DBASE.DBase_USER, var_Config_DBASE.DBase_PASSWORD, y - 1)
        Try
            ' last year's database made as the program makes its first one, with the articles and 10 - 3 Kava
            Dim made As New Script
            Dim err As String = Nothing
            ' The program's private routine for creating its first database, invoked by
            ' reflection; it returns error text, and an empty string means success.
            Run(Sub() err = CStr(GetType(frm_MAIN).Assembly.GetType("BluePOSM.mod_DATABASE_YEAR_CURRENT").GetMethod("mod_database_KREIRANJE_POCETNE_BAZE_PODATAKA", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {lastYear})), made)
            Assert.Equal("", err)
            Dim old As New cls_db_DATABASE(lastYear)
            Dim grupa = old.DBase_Insert_GRUPA_ARTIKALA("Pića", 1)
            old.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "1", .naziv = "Kava", .jmj = "kom", .pdv_id = 1, .cijena_vpc = 10, .cijena_mpc_1 = 12.5, .grupa_id = grupa, .active = True, .Kategorija_ID = 1})
            LastYearsDocuments(old, New Date(y - 1, 12, 1), 3.0)
            ' This year's database is dropped so the start-up has to open the new year.
            OnMaster("DROP DATABASE IF EXISTS " & prefix & y)
            var_Config_DBASE = lastYear
            ' The saved settings point at last year, as they would on the first start of a new
            ' year.
            modFile_SaveObject_Serialized(var_Config_DBASE, app_directory & "\" & str_CONFIG_FILE_NAME_DataBaseSettings)

            ' the start-up's database step: the new year is opened, with the warehouse carried over (the first option)
            Dim o As New Script
            ' The first option opens the new year with the warehouse carried over.
            o.On(Of frm_Input_TWO_OPTIONS)(Sub(f) Press(f, "UltraButton_OPCIJA_1"))
            Run(Sub()
                    Using sp As New frm_Pub_SPLASHSCREEN_MAIN
                        sp.mod_startup_Init_DATABASE()
                    End Using
                End Sub, o)
            Clean(o)
            Assert.Equal(prefix & y, var_Config_DBASE.DBase_DBASE_NAME)
            Assert.Contains(msgbox_startup_PrenosSkladista_OK, o.Messages)
            ' 10 - 3 = 7 Kava carried over at the average purchase price of 6.00 and the retail
            ' price of 12.50.
            Assert.Equal("Kava 7.000 6.00 12.50", One("SELECT CONCAT(ar_naziv, ' ', ps_kolicina, ' ', ps_vpc_nabavna, ' ', ps_mpc) FROM POCETNO_STANJE JOIN ARTIKLI ON ar_id_pk = ps_ar_id_fk"))

            ' two more Kava issued in the archived year, then the opening stock made again from it
            LastYearsDocuments(old, New Date(y - 1, 12, 2), 2.0)
            Dim a As New Script
            ' The archived database is chosen as the source of the new opening stock.
            a.Pick(Of frm_Dbase_DATABASE_List)("DbaseName", prefix & (y - 1))
            a.On(Of frm_Manag_SKLADISTE_POCETNO_STANJE_Item)(Sub(f)
                                                                 a.Values("item") = Shows(f)
                                                                 ' F5 makes the opening stock from the items shown.
                                                                 PressKey(f, Keys.F5)
                                                             End Sub)
            Click("tool_sklad_alati_pocetno_stanje_arhiva", a)
            Clean(a)
            Holds(a.Values("item"), "Kava;5,000")
            Assert.Equal(str_UC_Admin_MsgBox_Mat_PocetnoStanje_Kreirano, a.Messages.Last)
            Assert.Equal("Kava 5.000 6.00 12.50", One("SELECT CONCAT(ar_naziv, ' ', ps_kolicina, ' ', ps_vpc_nabavna, ' ', ps_mpc) FROM POCETNO_STANJE JOIN ARTIKLI ON ar_id_pk = ps_ar_id_fk"))
        Finally
            ' Last year's database is dropped even when an assertion failed, so the next run can
            ' make it again.
            OnMaster("DROP DATABASE IF EXISTS " & lastYear.DBase_DBASE_NAME)
            ' the next test starts a program of its own again
            Main = Nothing
        End Try
    End Sub
#End Region

End Class
