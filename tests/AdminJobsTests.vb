' The administration jobs run as a user runs them: the program started behind the licence
' check (TestSupport), logged into the back office, its service tools and buttons clicked
' (UserControl_ADMINISTRATOR.UltraToolbarsManager_ToolClick / UltraButton clicks), and every window that opens answered
' through its keys, fields and buttons: typed values go to the touch keyboards in the order they are asked for.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Drives the program's back office through reflection: private tool handlers and the protected
''' OnClick and OnKeyDown are invoked directly, and each modal window shown meanwhile is answered by
''' Run, which hands the newly shown topmost window the next of its queued entries through Answer.
''' An Action(Of Form) entry may call Run again for its own window, so the shared Depth lets only
''' the innermost call answer and Failures carries exceptions from entries out to the outermost.
''' Start keeps one program running in the shared Admin and Main across tests, and Messages records
''' message box texts in order.
''' </summary>
<Collection("MasterServer")>
Public Class AdminJobsTests

    ''' <summary>The master / version server stand-in (stubs/MasterServer), reached through the HTTP proxy.</summary>
    Private ReadOnly F As MasterServerFixture

    ''' <summary>
    ''' xUnit hands every test class of the MasterServer collection the same fixture instance,
    ''' created once for the collection, and runs the collection's tests one after another.
    ''' </summary>
    Public Sub New(fixture As MasterServerFixture)
        F = fixture
    End Sub


    ''' <summary>
    ''' Shared across tests, so the program started by one test is reused by the next; Start
    ''' compares Main with memfrm_frmMain to see whether it still runs.
    ''' </summary>
    Private Shared Admin As UserControl_ADMINISTRATOR
    Private Shared Main As frm_MAIN
    ''' <summary>The texts of the program's message boxes, in the order they were shown.</summary>
    Private Shared ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Nesting level of Run calls: each Run raises it for its own span, and its dialog handler
    ''' answers only while its level is the current one, so a Run called from inside an entry takes
    ''' over the windows until it returns.
    ''' </summary>
    Private Shared Depth As Integer
    ''' <summary>
    ''' Exceptions thrown by Action(Of Form) entries, caught in Answer so the window can still be
    ''' cancelled, and reported together by the outermost Run once Depth is back to 0.
    ''' </summary>
    Private Shared ReadOnly Failures As New List(Of String)

    Private Shared Sub Start()
        ' BackgroundWorker reports its end through SynchronizationContext.Current; with a
        ' WindowsForms context installed, its completion runs on this thread when the waiting
        ' loops below call Application.DoEvents.
        If SynchronizationContext.Current Is Nothing OrElse Not TypeOf SynchronizationContext.Current Is WindowsFormsSynchronizationContext Then
            SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End If
        ' Nothing to do when the program is already running with this main form; after a test sets
        ' Main to Nothing, the program is started again.
        If Main IsNot Nothing AndAlso memfrm_frmMain Is Main Then Return
        StartProgramBehindLicence()
        ' the program's error log folder (ErrorLog) as an installation has it
        Directory.CreateDirectory(app_directory & "/log")
        ' The program's own main form and its back-office control become the shared Main and Admin
        ' that every helper acts on.
        Main = memfrm_frmMain
        Admin = Main.UC_Admin
        Main.Show()
        Main.UC_BPOS_START___KONTROLNI_CENTAR()
    End Sub

    ' ---- a user's hands ----

    ''' <summary>Clicks a back-office tool; the modal windows it opens are answered with the given entries.</summary>
    Private Shared Sub Click(key As String, ParamArray entries() As Object)
        ' The toolbar's click handler is private, so it is found by reflection and invoked with
        ' the manager as sender and the tool looked up by its key, as a real click passes them.
        Dim m = GetType(UserControl_ADMINISTRATOR).GetMethod("UltraToolbarsManager_ToolClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Run(Sub() m.Invoke(Admin, {Admin.UltraToolbarsManager, New ToolClickEventArgs(Admin.UltraToolbarsManager.Tools(key))}), entries)
    End Sub

    ''' <summary>Clicks a back-office button.</summary>
    Private Shared Sub ClickButton(name As String, ParamArray entries() As Object)
        ' Press searches Admin's whole control tree, so name may be any button inside the back
        ' office.
        Run(Sub() Press(Admin, name), entries)
    End Sub

    ''' <summary>
    ''' Runs act on the UI thread and answers each modal window once per showing, topmost first, with the next entry:
    ''' an Action(Of Form) does what it says; a Date (Date() for a period) is picked in the day (period) picker; a
    ''' String is typed into a keyboard and confirmed, names the button of a yes/no question ("DA", "NE") or of two
    ''' options ("1", "2"), or picks a list row ("column=value"); a message box takes "OK" (recorded in Messages) or
    ''' "ODUSTANI".
    ''' A message box with no entry left is confirmed; any other window with no entry left is closed with Escape.
    ''' Waits for the back office's background job.
    ''' </summary>
    Private Shared Sub Run(act As Action, entries() As Object)
        ' Entries are used strictly in the order given, one per window showing; those of a nested
        ' Run come from that Run's own array.
        Dim queue As New Queue(Of Object)(entries)
        ' Windows already given an entry and still visible; a form stays here until it is hidden,
        ' so a handler fired again for the same showing takes no second entry, while the same form
        ' shown again later gets a new one.
        Dim busy As New HashSet(Of Form)
        ' Modal windows open before act, such as the window whose Action entry is calling this
        ' Run, are neither answered nor waited for nor closed here.
        Dim before = Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
        Depth += 1
        Dim level = Depth
        Dim t = OnDialogs(Sub(f)
                              ' Returns while a nested Run is active, because that Run has raised
                              ' Depth above this level.
                              If level <> Depth Then Return
                              busy.RemoveWhere(Function(x) Not x.Visible)
                              If busy.Contains(f) OrElse Not f.Visible Then Return
                              ' A window is answered only while it is the last visible modal form
                              ' in Application.OpenForms, so one with another modal form above it
                              ' is not answered.
                              Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                              If top IsNot f OrElse before.Contains(f) Then Return
                              ' the program's wait and progress windows close themselves
                              If f.GetType.Name.Contains("WAIT") OrElse f.GetType.Name.Contains("PROGRESS") Then Return
                              busy.Add(f)
                              ' With the queue empty, Nothing goes to Answer, which then confirms
                              ' a message box or presses Escape on any other window.
                              Answer(f, If(queue.Count > 0, queue.Dequeue(), Nothing))
                          End Sub)
        Try
            act()
            ' bw_main is a non-public property of the back office, read by reflection so the loop
            ' below can wait for its background job.
            Dim bw = CType(GetType(UserControl_ADMINISTRATOR).GetProperty("bw_main", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Admin), BackgroundWorker)
            Dim limit = Now.AddSeconds(20)
            ' Only the outermost Run (level 1) waits for the back office's job and its please-wait
            ' flag; every level waits while a modal window opened since it began is still visible.
            ' After 20 seconds the loop gives up, and the asserts below report what is still
            ' running.
            Do While ((level = 1 AndAlso (bw.IsBusy OrElse Admin.var_IsPleaseWaitActive)) OrElse Application.OpenForms.Cast(Of Form).Any(Function(x) x.Modal AndAlso x.Visible AndAlso Not before.Contains(x))) AndAlso Now < limit
                Application.DoEvents()
                Thread.Sleep(10)
            Loop
            Assert.False(bw.IsBusy, "the background job did not end")
            Dim left = Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible AndAlso Not before.Contains(x)).ToList()
            ' Setting DialogResult closes a modal form, so a leftover window is shut before the
            ' assert fails and cannot block the following tests.
            For Each x In left
                x.DialogResult = DialogResult.Cancel
            Next
            Assert.True(left.Count = 0, "windows left open: " & String.Join(", ", left.Select(Function(x) x.GetType.Name & " '" & x.Text & "'")))
        Finally
            ' Runs in Finally together with the Depth decrement, so a throwing act or assert still
            ' leaves Depth as it was before this Run.
            t.Dispose()
            Depth -= 1
        End Try
        ' Reached only when nothing above threw: entries left in the queue mean a window the test
        ' expected never showed.
        Assert.True(queue.Count = 0, "entries not asked for: " & String.Join(", ", queue))
        ' Only the outermost Run reports the failures collected from entries, all in one assert,
        ' and it clears the list so the next test starts without them.
        If Depth = 0 AndAlso Failures.Count > 0 Then
            Dim all = String.Join(vbLf, Failures)
            Failures.Clear()
            Assert.True(False, all)
        End If
    End Sub

    Private Shared Sub Answer(f As Form, entry As Object)
        ' A Date fits only the day picker; given to any other window, it falls through to CStr
        ' below and is handled as text. The calendar combo's Value is set by reflection on the
        ' control found by name.
        If TypeOf entry Is Date AndAlso TypeOf f Is frm_Pub_SELECT_DAY Then
            Find(Of Control)(f, "UltraCalCombo_Datum_DAN").GetType.GetProperty("Value").SetValue(Find(Of Control)(f, "UltraCalCombo_Datum_DAN"), entry)
            Press(f, "UltraButton_OK")
            Return
        End If
        ' A Date() gives the period's start in element 0 and its end in element 1.
        If TypeOf entry Is Date() AndAlso TypeOf f Is frm_Pub_SELECT_PERIOD Then
            Dim d = CType(entry, Date())
            Find(Of Control)(f, "UltraCalCombo_Datum_START").GetType.GetProperty("Value").SetValue(Find(Of Control)(f, "UltraCalCombo_Datum_START"), d(0))
            Find(Of Control)(f, "UltraCalCombo_Datum_END").GetType.GetProperty("Value").SetValue(Find(Of Control)(f, "UltraCalCombo_Datum_END"), d(1))
            Press(f, "UltraButton_OK")
            Return
        End If
        If TypeOf entry Is Action(Of Form) Then
            Try
                CType(entry, Action(Of Form))(f)
            Catch ex As Exception
                ' a failed check ends the window, and the test reports it
                Failures.Add(If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex).ToString)
                f.DialogResult = DialogResult.Cancel
            End Try
            Return
        End If
        ' A Nothing entry stays Nothing after CStr.
        Dim text = CStr(entry)
        ' Message boxes are matched first, so one with no entry left (text Nothing) is confirmed
        ' with OK rather than escaped; only "ODUSTANI" cancels it. The lbl_message text is
        ' recorded, or the caption when the box has no such label.
        If f.GetType.Name.StartsWith("frm_Pub_MESSAGEBOX") Then
            Dim l = f.Controls.Find("lbl_message", True)
            Messages.Add(If(l.Length > 0, l(0).Text, f.Text))
            f.DialogResult = If(text = "ODUSTANI", DialogResult.Cancel, DialogResult.OK)
        ElseIf text Is Nothing Then
            Key(f, Keys.Escape)
        ElseIf (TypeOf f Is frm_Pub_LIST_SELECT_SMALL OrElse TypeOf f Is frm_Pub_LIST_SELECT_MEDIUM) AndAlso text.Contains("=") Then
            ' "column=value" picks that row of the list
            PickRow(f, text.Split("="c)(0), text.Split("="c)(1))
            Key(f, Keys.Enter)
        ElseIf TypeOf f Is frm_Input_TWO_OPTIONS Then
            ' "1" answers Yes, and any other text answers No.
            f.DialogResult = If(text = "1", DialogResult.Yes, DialogResult.No)
        ElseIf TypeOf f Is frm_Input_DA_NE Then
            ' Any text other than "DA" presses the NE button.
            Press(f, If(text = "DA", "UltraButton_DA", "UltraButton_NE"))
        ElseIf TypeOf f Is frm_Input_TEXT_Touch OrElse TypeOf f Is frm_Input_NUMBER_Touch Then
            ' The touch keyboards get the whole text at once in text_keyboard, not key by key,
            ' before OK.
            Find(Of Control)(f, "text_keyboard").Text = text
            Press(f, "UltraButton_OK")
        ElseIf TypeOf f Is frm_Input_TEXT OrElse TypeOf f Is frm_Input_NUMBER Then
            Find(Of Control)(f, "txt_value").Text = text
            Press(f, "UltraButton_OK")
        Else
            Throw New InvalidOperationException("no way to answer " & f.GetType.Name & " with " & text)
        End If
    End Sub

    ''' <summary>A key pressed on the form (its KeyDown handlers run as for a real key).</summary>
    Private Shared Sub Key(f As Control, k As Keys)
        ' OnKeyDown is protected, so it is invoked by reflection; it raises KeyDown on f itself,
        ' not on the control holding the focus, so a key reaches only handlers attached to that
        ' control.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(k)})
    End Sub

    Private Shared Function Find(Of T As Control)(f As Control, name As String) As T
        ' Searches all descendants; Single throws when no control, or more than one, has the name.
        Return CType(f.Controls.Find(name, True).Single, T)
    End Function

    Private Shared Sub Press(f As Control, button As String)
        ' Click is raised by invoking Control.OnClick on the named control through reflection, so
        ' any control type can be pressed this way.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of Control)(f, button), {EventArgs.Empty})
    End Sub

    ''' <summary>A button of the window pressed, as an entry.</summary>
    Private Shared Function Choose(button As String) As Action(Of Form)
        ' Used where a window needs a button rather than text; for example,
        ' Choose("btn_print_pdf") answers the F7 choice window with its PDF button.
        Return Sub(f) Press(f, button)
    End Function

    ''' <summary>The run-time's save dialog (Mono's DialogForm): the file name box gets the path, then Save.</summary>
    Private Shared Function SaveAs(file As String) As Action(Of Form)
        Return Sub(f)
                   Dim all As New List(Of Control)
                   Dim walk As Action(Of Control) = Nothing
                   ' Collects every control at any depth into all, in tree order.
                   walk = Sub(c)
                              For Each x As Control In c.Controls
                                  all.Add(x)
                                  walk(x)
                              Next
                          End Sub
                   walk(f)
                   FolderViewFilled(f)
                   ' The file name box is taken to be the first ComboBox whose text contains a
                   ' dot, and the Save button is found by its caption, so both depend on the
                   ' dialog's layout and texts.
                   all.OfType(Of ComboBox).First(Function(c) c.Text.Contains(".")).Text = file
                   all.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
               End Sub
    End Function

    ''' <summary>F7's PDF, Excel and e-mail choices: file.pdf and file.xls saved, the mail sent to the one recipient.</summary>
    Private Shared Sub SaveAndMail(f As Control, file As String)
        ' Cleared so that the assert below compares exactly the three messages of these three
        ' runs.
        Messages.Clear()
        ' Each F7 run answers the choice window with a button, the save dialog with the path and
        ' the confirmation box with OK; the mail run has no save dialog, so it takes two entries.
        Run(Sub() Key(f, Keys.F7), {Choose("btn_print_pdf"), SaveAs(file & ".pdf"), "OK"})
        Run(Sub() Key(f, Keys.F7), {Choose("btn_print_excel"), SaveAs(file & ".xls"), "OK"})
        Run(Sub() Key(f, Keys.F7), {Choose("btn_email"), "OK"})
        Assert.Equal({str_PDF_MsgBox_FILE_CREATED & vbNewLine & file & ".pdf.", str_Excel_MsgBox_FILE_CREATED & vbNewLine & file & ".xls.", "E-mail je poslan na adresu vlasnik@firma.example."}, Messages)
    End Sub

    ''' <summary>Makes the grid row whose column holds value the active row.</summary>
    Private Shared Sub PickRow(f As Control, column As String, value As Object, Optional grid As String = "UltraGrid_Main")
        Dim g = Find(Of UltraGrid)(f, grid)
        ' A numeric value that is not a String is compared as Double, so 80.5 matches a cell
        ' holding 80.50 and the Integer Settings_ID 401 matches a cell holding 401; a String such
        ' as "3" is compared as text. First throws when no row matches.
        g.Rows.Cast(Of UltraGridRow).First(Function(r) If(IsNumeric(value) AndAlso Not TypeOf value Is String, CDbl(r.Cells(column).Value) = CDbl(value), CStr(r.Cells(column).Value) = CStr(value))).Activate()
    End Sub

    Private Shared Function Column(f As Control, name As String, Optional grid As String = "UltraGrid_Main") As String()
        ' The column's cell values as strings, in the grid's row order.
        Return Find(Of UltraGrid)(f, grid).Rows.Cast(Of UltraGridRow).Select(Function(r) CStr(r.Cells(name).Value)).ToArray()
    End Function

    Private Shared Function ErrorLog() As String
        ' The configured error log path with backslashes turned into slashes; an absent file reads
        ' as "", so a test that starts with no log compares from length 0.
        Dim p = app_directory & "/" & str_CONFIG_FILE_NAME_Errors.Replace("\", "/")
        Return If(File.Exists(p), File.ReadAllText(p), "")
    End Function

    ' ---- the jobs ----

    <Fact>
    Public Sub Administrators_are_added_changed_and_removed()
        Start()
        ' Only what the error log gains after this point counts, through Substring(logBefore) at
        ' the end of the test.
        Dim logBefore = ErrorLog().Length
        Dim names As String() = Nothing
        ClickButton("btn_ser_administrators",
            CType(Sub(f)
                      Assert.IsType(Of frm_Service_Info_ADMIN_List)(f)
                      ' The add window's three keyboard entries, in the order it asks for them.
                      Run(Sub() Press(f, "UltraButton_Unos"), {"Vlasnik", "4321", "RF77"})
                      ' Read after the addition and before the change and deletion, so the assert
                      ' below expects the original Administrator and the new Vlasnik.
                      names = Column(f, "adm_name")
                      PickRow(f, "adm_name", "Vlasnik")
                      ' A new name and the password 5555; the last keyboard entry is answered with
                      ' empty text.
                      Run(Sub() Press(f, "UltraButton_Izmjena"), {"Voditelj smjene", "5555", ""})
                      PickRow(f, "adm_name", "Administrator")
                      ' The one OK confirms the message box that the deletion shows.
                      Run(Sub() Press(f, "UltraButton_Brisi"), {"OK"})
                      ' the name alone changed: the password entry left empty
                      PickRow(f, "adm_name", "Voditelj smjene")
                      Run(Sub() Press(f, "UltraButton_Izmjena"), {"Voditelj", "", ""})
                      Key(f, Keys.Escape)
                  End Sub, Action(Of Form)))
        Assert.Equal({"Administrator", "Vlasnik"}, names)
        Dim admins = var_DatabaseObject.DBase_Servis_Get_ADMINISTRATORS()
        ' After the three changes, only the renamed Voditelj remains, and the 5555 set at the
        ' first change survives the rename typed with an empty password.
        Assert.Equal({"Voditelj"}, admins.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("adm_name"))).ToArray())
        Assert.Equal("5555", CStr(admins.Rows(0)("adm_password")))
        Assert.Equal("", ErrorLog().Substring(logBefore))
        ' the last administrator stays: the program's message, without the trace the log keeps
        ClickButton("btn_ser_administrators", CType(Sub(f)
                                                        PickRow(f, "adm_name", "Voditelj")
                                                        ' The first OK answers the box the deletion brings,
                                                        ' as at the deletion above; the second confirms the
                                                        ' refusal whose text is checked below.
                                                        Run(Sub() Press(f, "UltraButton_Brisi"), {"OK", "OK"})
                                                        Key(f, Keys.Escape)
                                                    End Sub, Action(Of Form)))
        Assert.EndsWith("zadnji administrator se ne može obrisati.", Messages.Last)
        Assert.Single(var_DatabaseObject.DBase_Servis_Get_ADMINISTRATORS().Rows)
    End Sub


    ''' <summary>The value a settings dialog shows for one setting (Settings_ID) when opened from its tool.</summary>
    Private Shared Function Shown(tool As String, id As Integer) As String
        Dim value As String = Nothing
        Click(tool, CType(Sub(f)
                              ' Settings_ID is passed as an Integer, so PickRow compares it
                              ' numerically with the cell.
                              PickRow(f, "Settings_ID", id)
                              value = CStr(Find(Of UltraGrid)(f, "UltraGrid_Main").ActiveRow.Cells("Settings_Value").Value)
                              Key(f, Keys.Escape)
                          End Sub, Action(Of Form)))
        Return value
    End Function

    ''' <summary>The program started again on the same folder reads its settings files (splash step 1).</summary>
    Private Shared Sub ReloadSettings()
        Using s As New frm_Pub_SPLASHSCREEN_MAIN
            ' Only the resource step of the splash screen runs; the form is disposed right after,
            ' without being shown.
            s.mod_startup_Init_RESURSI()
        End Using
        ' The working copy of the licence is cloned again from the main one once the settings are
        ' read.
        varConfig_LICENCE_WORK = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)
    End Sub

    ''' <summary>
    ''' Each row names a settings tool, the Settings_ID of one of its settings and the entry typed
    ''' for it; Nothing marks a yes/no setting, which is flipped, and "ID=2" picks a list row.
    ''' </summary>
    <Theory>
    <InlineData("tool_ser_pod_rada_racuni", 41201, "250")>
    <InlineData("tool_ser_pod_rada_ponude", 42000, Nothing)>
    <InlineData("tool_ser_pod_rada_napojnice", 45200, "1")>
    <InlineData("tool_ser_pod_rada_tablica_racun", 44201, "18")>
    <InlineData("tool_ser_pod_rada_prava_djelatnik", 46003, Nothing)>
    <InlineData("tool_ser_pod_rada_prava_voditelj", 46002, Nothing)>
    <InlineData("tool_ser_pod_ispisa_opcije_ispisa", 47200, "3")>
    <InlineData("tool_ser_pod_dod_radno_vrijeme", 50201, "22")>
    <InlineData("tool_ser_pod_dod_skins", 51201, "ID=2")>
    <InlineData("tool_ser_pod_nivo_cijena_nazivi", 48602, "Happy hour")>
    <InlineData("tool_ser_pod_nivo_cijena_postavke", 7201, "15")>
    <InlineData("tool_ser_pod_touch_grupe_artikli_top", 8200, "12")>
    <InlineData("tool_ser_pod_touch_grupe_artikli_main", 32202, "20")>
    <InlineData("tool_ser_dbase_backup_csv", 52200, "6")>
    Public Sub A_setting_changed_in_its_dialog_is_saved_and_read_again_after_a_restart(tool As String, id As Integer, typed As String)
        Start()
        Dim logBefore = ErrorLog().Length
        ' Read through the dialog before the change, so a yes/no setting can be flipped from its
        ' current value.
        Dim before = Shown(tool, id)
        ' yes/no settings are turned the other way
        Dim entry = If(typed, If(before = str_DA, "NE", "DA"))
        Click(tool, CType(Sub(f)
                              PickRow(f, "Settings_ID", id)
                              ' Enter on the activated settings row brings up the window that
                              ' takes the entry, answered in a Run nested in this dialog's entry.
                              Run(Sub() Key(f, Keys.Enter), {entry})
                              Key(f, Keys.Escape)
                          End Sub, Action(Of Form)))
        ' The value is read back only after the settings files are loaded again, so it must have
        ' been saved, not just kept in memory.
        ReloadSettings()
        ' The shown value is compared with the text after the last '=': "ID=2" must read back as
        ' "2", while "DA" or "250" read back as themselves.
        Assert.Equal(entry.Split("="c).Last, Shown(tool, id))
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub

    <Fact>
    Public Sub The_automatic_float_is_kept_for_the_day_and_the_float_list_is_kept()
        Start()
        Dim logBefore = ErrorLog().Length
        Click("tool_ser_pod_rada_osnovno", CType(Sub(f)
                                                     PickRow(f, "Settings_ID", 400)
                                                     ' Setting 400 is set to 150; the asserts below see
                                                     ' it at once in the configuration and in
                                                     ' Timer_AutoPolog being on.
                                                     Run(Sub() Key(f, Keys.Enter), {"150"})
                                                     Key(f, Keys.Escape)
                                                 End Sub, Action(Of Form)))
        Assert.Equal(150.0, varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI)
        Assert.True(Main.Timer_AutoPolog.Enabled)
        ' The working day the program's own conversion gives for this moment.
        Dim today = mod_public_Get_NadnevakRada_From_DateTime(Now).Date
        Dim shown As String() = Nothing
        Dim pos = app_directory & "/" & str_CONFIG_FILE_NAME_Print.Replace("\", "/")
        ' The length of the receipt printer's output file now lets the assert below read only what
        ' this test printed.
        Dim posBefore = If(File.Exists(pos), New FileInfo(pos).Length, 0L)
        ClickButton("btn_ser_dnevni_polog", CType(Sub(f)
                                                      ' Read before any change, so only the automatic
                                                      ' float of 150 is listed.
                                                      shown = Column(f, "dp_iznos")
                                                      ' a float for another day, then changed and removed again
                                                      Run(Sub() Press(f, "UltraButton_Unos"), {today.AddDays(-1), "80,50"})
                                                      ' Numeric comparison: 80.5 matches the row whatever
                                                      ' decimals its cell shows.
                                                      PickRow(f, "dp_iznos", 80.5)
                                                      Run(Sub() Press(f, "UltraButton_Izmjena"), {"90"})
                                                      ' its slip on the receipt printer (F7)
                                                      PickRow(f, "dp_iznos", 90)
                                                      ' F7 prints here with no window to answer, so no
                                                      ' entries are given.
                                                      Run(Sub() Key(f, Keys.F7), {})
                                                      PickRow(f, "dp_iznos", 150)
                                                      ' The automatic float of 150 is deleted, leaving
                                                      ' only the 90 one that the list assert expects.
                                                      Run(Sub() Press(f, "UltraButton_Brisi"), {"OK"})
                                                      Key(f, Keys.Escape)
                                                  End Sub, Action(Of Form)))
        Assert.Equal({150.0}, shown.Select(Function(x) CDbl(x)).ToArray())
        Dim list = var_DatabaseObject.DBase_Servis_Get_DNEVNI_POLOG_LIST()
        Assert.Equal({90.0}, list.BlagajnaList_DTable.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("dp_iznos"))).ToArray())
        Assert.Equal(today.AddDays(-1), CDate(list.BlagajnaList_DTable.Rows(0)("dp_vrijeme")).Date)
        ' The slip shows the float's day as dd.MM.yyyy and the amount with two decimals, 90.00,
        ' with any whitespace between the parts.
        Assert.Matches(str_PRINT_Caption_POLOG_GOTOVINE & "\s+" & str_PRINT_NADNEVAK & "\s+" & today.AddDays(-1).ToString("dd.MM.yyyy") & "\s+" & str_PRINT_IZNOS & "\s+90.00",
                       System.Text.Encoding.UTF8.GetString(File.ReadAllBytes(pos).Skip(CInt(posBefore)).ToArray()))
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub

    <Fact>
    Public Sub A_decimal_setting_confirmed_unchanged_keeps_its_decimals()
        Start()
        Dim logBefore = ErrorLog().Length
        ' the threshold typed once, then its dialog opened again and confirmed as shown
        For Each entry In New Object() {"12,75", Choose("UltraButton_OK")}
            Click("tool_ser_pod_rada_osnovno", CType(Sub(f)
                                                         PickRow(f, "Settings_ID", 401)
                                                         Run(Sub() Key(f, Keys.Enter), {entry})
                                                         Key(f, Keys.Escape)
                                                     End Sub, Action(Of Form)))
        Next
        Assert.Equal(12.75, varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_NEUSKLADENI_ARTIKLI_PRAG_GRESKE)
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub

    <Fact>
    Public Sub Tills_are_added_renamed_chosen_for_this_computer_and_removed()
        Start()
        Dim logBefore = ErrorLog().Length
        Dim names As String() = Nothing
        Click("tool_ser_pod_dod_kasa", CType(Sub(f)
                                                 ' The add window asks for a name, then a
                                                 ' description; Kasa 3 gets an empty description.
                                                 Run(Sub() Press(f, "UltraButton_Unos"), {"Kasa 2", "Terasa"})
                                                 Run(Sub() Press(f, "UltraButton_Unos"), {"Kasa 3", ""})
                                                 PickRow(f, "ks_name", "Kasa 2")
                                                 Run(Sub() Press(f, "UltraButton_Izmjena"), {"Kasa Terasa", "Vani"})
                                                 ' Odaberi makes the active till, now Kasa Terasa,
                                                 ' the one this computer uses; the reloaded settings
                                                 ' below show its name and description.
                                                 Press(f, "UltraButton_Odaberi")
                                                 PickRow(f, "ks_name", "Kasa 3")
                                                 Run(Sub() Press(f, "UltraButton_Brisi"), {"OK"})
                                                 names = Column(f, "ks_name")
                                                 Key(f, Keys.Escape)
                                             End Sub, Action(Of Form)))
        Assert.Contains("Kasa Terasa", names)
        Assert.DoesNotContain("Kasa 3", names)
        ReloadSettings()
        Assert.Equal("Kasa Terasa", varConfig_KASA_INFO.Kasa_Name)
        Assert.Equal("Vani", varConfig_KASA_INFO.Kasa_Description)
        ' this computer becomes the first till again
        Click("tool_ser_pod_dod_kasa", CType(Sub(f)
                                                 PickRow(f, "ks_id_pk", 1)
                                                 Press(f, "UltraButton_Odaberi")
                                                 Key(f, Keys.Escape)
                                             End Sub, Action(Of Form)))
        Assert.Equal(1, varConfig_KASA_INFO.Kasa_ID)
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub

    <Fact>
    Public Sub The_start_log_and_the_activity_log_list_what_was_done()
        Start()
        Dim logBefore = ErrorLog().Length
        ' the program is started again (splash step 10 writes the start with this computer's till)
        Using s As New frm_Pub_SPLASHSCREEN_MAIN
            s.mod_startup_Init_INSERT_START_LOG()
        End Using
        Dim starts As String() = Nothing
        Dim pos = app_directory & "/" & str_CONFIG_FILE_NAME_Print.Replace("\", "/")
        Dim posBefore = If(File.Exists(pos), New FileInfo(pos).Length, 0L)
        ' each list saved as PDF and Excel, and mailed through the SMTP stand-in to the one recipient
        Dim saved = Path.Combine(Path.GetTempPath(), "sv10_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(saved)
        StartStandIn("SmtpServer")
        varConfig_EMAIL_SENDER_SETTINS.Email_Settings_Index_Enum = Enum_EMAIL_Senders_Settigns.PRILAGODENI
        varConfig_EMAIL_SENDER_PRILAGODENI = New cls_settings_email_senders_prilagodeni With {.Email_Address = "blagajna@firma.example", .SMTP_Server = "127.0.0.1", .Port = 2525}
        varConfig_EMAIL_RECIPIENTS.Emails_DTable.Rows.Add("vlasnik@firma.example", 1)
        ' The Date() entry answers the period picker shown first, with today as start and end; the
        ' Action then handles the start list.
        ClickButton("btn_ser_pokretanje_programa", New Date() {Today, Today}, CType(Sub(f)
                                                                                    starts = Column(f, "sp_start")
                                                                                    ' F7, on the receipt printer
                                                                                    Run(Sub() Key(f, Keys.F7), {Choose("btn_print_pos")})
                                                                                    SaveAndMail(f, Path.Combine(saved, "start"))
                                                                                    Key(f, Keys.Escape)
                                                                                End Sub, Action(Of Form)))
        Assert.NotEmpty(starts)
        ' The last listed start lies within 30 minutes of now, on either side.
        Assert.True(Math.Abs((CDate(starts.Last) - Now).TotalMinutes) < 30)
        ' the printout names its order, and each heading stands whole in its column
        Dim printed = System.Text.Encoding.UTF8.GetString(File.ReadAllBytes(pos).Skip(CInt(posBefore)).ToArray())
        Assert.Contains(str_REDOSLIJED & " " & str_SortBy_VRIJEME, printed)
        Assert.Matches(str_PRINT_GR_HEAD_NADNEVAK & " +" & str_PRINT_GR_HEAD_START_DATE & " +" & str_PRINT_GR_HEAD_START_TIME, printed)

        ' the super administrator has switched the activity log on; an administrator deletes an article
        varConfig_SUPER_ADMIN.SupAdm_AKTIVNOST_DJELATNIKA_PRACENJE = True
        ' The activity is recorded under administrator 1 with this name.
        pub_act_Admin_ID = 1 : pub_act_Admin_Name = "Administrator"
        mod_activity_INSERT_ACTIVITY(str_ActLog_BRISANJE_ARTIKLA, "Kava")
        Dim actions As String() = Nothing
        ClickButton("btn_ser_log", New Date() {Today, Today}, CType(Sub(f)
                                                                   actions = Column(f, "ac_action")
                                                                   SaveAndMail(f, Path.Combine(saved, "log"))
                                                                   ' Deleting the period is confirmed once, and the
                                                                   ' list must then be empty.
                                                                   Run(Sub() Press(f, "UltraButton_BrisiPeriod"), {"OK"})
                                                                   Assert.Empty(Column(f, "ac_action"))
                                                                   Key(f, Keys.Escape)
                                                               End Sub, Action(Of Form)))
        Assert.Contains(str_ActLog_BRISANJE_ARTIKLA, actions)
        ' the Excel files keep each entry's time; the start log's day stays a date
        Dim d = ">" & Today.ToString("dd.MM.yyyy")
        Assert.Matches(d & "<.*" & d & " \d\d:\d\d:\d\d<", File.ReadAllText(Path.Combine(saved, "start.xls")))
        Assert.Matches(d & " \d\d:\d\d:\d\d<.*" & str_ActLog_BRISANJE_ARTIKLA, File.ReadAllText(Path.Combine(saved, "log.xls")))
        Directory.Delete(saved, True)
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub


    <Fact>
    Public Sub A_touch_layout_and_a_quick_key_change_the_cashier_screen()
        Start()
        Dim logBefore = ErrorLog().Length
        Dim grupa As New cls_osn_GRUPA_TOUCH_SCREEN_Item With {.Naziv = "Topli napitci"}
        ' The group is created directly in the database, and its new ID is kept on the item for
        ' the link below.
        grupa.ID = var_DatabaseObject.DBase_Insert_TOUCH_SCREEN_GRUPA(grupa)
        Dim kava = var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "901", .naziv = "Kava", .jmj = "kom", .pdv_id = 1,
                .cijena_mpc_1 = 2.0, .active = True, .Kategorija_ID = 1})
        var_DatabaseObject.DBase_Insert_TOUCH_SCREEN_GRUPA_ARTIKAL(grupa, kava.id, 1)

        Click("tool_ser_pod_touch_grupe_artikli_main", CType(Sub(f)
                                                                PickRow(f, "Settings_ID", 32202)
                                                                ' Setting 32202 is set to 22, which the cashier
                                                                ' screen's group buttons must show as a font size of
                                                                ' 22.
                                                                Run(Sub() Key(f, Keys.Enter), {"22"})
                                                                Key(f, Keys.Escape)
                                                            End Sub, Action(Of Form)))
        Click("tool_ser_pod_dod_prilagodene_opcije", CType(Sub(f)
                                                              ' Custom option 1 is set by picking the list row
                                                              ' whose Index is the KALKULATOR value.
                                                              Run(Sub() Press(f, "UltraButton_Opcija_1"), {"Index=" & CInt(Enum_CUSTOM_OPTIONS.KALKULATOR)})
                                                              Key(f, Keys.Escape)
                                                          End Sub, Action(Of Form)))
        ' out of the back office to the cashier's screen
        ClickButton("btn_exit", "OK")
        Try
            Dim touch = Main.UC_Djelatnik_TOUCH
            ' Group buttons sit one level below the panels inside panel_SUB_TOUCH_GRUPE, so both
            ' levels are flattened; Single fails unless exactly one button shows the group's name.
            Dim buttons = touch.panel_SUB_TOUCH_GRUPE.Controls.Cast(Of Control).SelectMany(Function(p) p.Controls.Cast(Of Control)).ToList()
            Dim b = buttons.Single(Function(x) x.Text = "Topli napitci")
            Assert.Equal(22.0F, b.Font.Size)
            Assert.Equal(str_Btn_KALKULATOR, touch.btn_main_CUSTOM_1.Text)
        Finally
            ' Returns to the back office whether or not the asserts hold, so the next test starts
            ' there.
            Main.UC_BPOS_START___KONTROLNI_CENTAR()
        End Try
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub

    <Fact>
    Public Sub An_automatic_task_runs_at_the_next_start_and_is_listed_as_finished()
        Start()
        Dim logBefore = ErrorLog().Length
        Dim task = Path.Combine(app_directory, "tasks", "AdminJobs_" & Guid.NewGuid.ToString("N") & ".txt")
        ' The task file is key = value lines, a blank line, <body> and the SQL to run; planned for
        ' yesterday and not finished, it is due at the next start.
        File.WriteAllText(task, "Task_Name = Nova kasa" & vbCrLf & "Task_Type = SQL skripta" & vbCrLf & "Planned_Time = " & Today.AddDays(-1).ToString("dd.MM.yyyy") & vbCrLf &
                                "Execution_Time = " & vbCrLf & "Finished = False" & vbCrLf & vbCrLf & "<body>" & vbCrLf & vbCrLf &
                                "INSERT INTO KASE (ks_name, ks_description) VALUES ('Kasa iz zadatka', 'zadatak')" & vbCrLf)
        Try
            ' the next start's step "provjera auto zadataka": the due task is shown and run (F9)
            Dim shown As String() = Nothing
            ' The splash screen's task step runs inside Run, so the list of due tasks it shows is
            ' answered: its names are read, F9 runs them, and OK confirms the done message.
            Run(Sub()
                    Using s As New frm_Pub_SPLASHSCREEN_MAIN
                        s.mod_startup_Init_PROVJERA_AUTO_ZADATAKA()
                    End Using
                End Sub, {CType(Sub(f)
                                    shown = Column(f, "v_Name")
                                    Key(f, Keys.F9)
                                End Sub, Action(Of Form)), "OK"})
            Assert.Equal({"Nova kasa"}, shown)
            Assert.Equal(str_frmTaskExecution_MsgBox_DONE_OK, Messages.Last)
            Assert.Contains("Kasa iz zadatka", var_DatabaseObject.DBase_Servis_Get_KASE().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ks_name"))))
            Dim finished As String() = Nothing
            Click("tool_ser_pod_dod_auto_tasks", CType(Sub(f)
                                                           finished = Column(f, "v_Finished")
                                                           Key(f, Keys.Escape)
                                                       End Sub, Action(Of Form)))
            Assert.Equal({str_DA}, finished)
            ' Running the task wrote Finished = True back into its own file.
            Assert.Contains("Finished = True", File.ReadAllText(task))
        Finally
            ' The task file is removed even when an assert fails, so later starts do not find it.
            File.Delete(task)
        End Try
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub

    ''' <summary>Picks a folder in the folder dialog as a user does (its path, then OK).</summary>
    Private Shared Function FolderPicked(folder As String) As Action(Of Form)
        Return Sub(f)
                   ' The dialog form's private field owner holds the FolderBrowserDialog that
                   ' showed it; its SelectedPath is set directly and the form is closed with OK,
                   ' without going through the folder tree.
                   Dim owner = f.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                   CType(owner, FolderBrowserDialog).SelectedPath = folder
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    <Fact>
    Public Sub A_BAK_backup_and_a_gzip_backup_are_written_to_the_chosen_folder()
        Start()
        Dim logBefore = ErrorLog().Length
        ' A unique temporary folder serves as the backup destination and is deleted in Finally.
        Dim folder = Path.Combine(Path.GetTempPath(), "AdminJobs_bak_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Try
            Click("tool_ser_dbase_backup_mdf", CType(Sub(f)
                                                         ' F6 opens the folder dialog, answered with the
                                                         ' folder; F8 and F9 each take two OKs.
                                                         Run(Sub() Key(f, Keys.F6), {FolderPicked(folder)})
                                                         Run(Sub() Key(f, Keys.F8), {"OK", "OK"})
                                                         Run(Sub() Key(f, Keys.F9), {"OK", "OK"})
                                                         Key(f, Keys.Escape)
                                                     End Sub, Action(Of Form)))
            ' The destination is stored as the chosen folder with a trailing backslash added.
            Assert.Equal(folder & "\", varConfig_MDF_BACKUP.Directory_Destination)
            Assert.Equal(str_Frm_BAKbackup_MsgBox_BackupDone_OK, Messages.Last)
            ' Exactly one file named after the database, an underscore and a suffix, with the .bak
            ' extension.
            Dim bak = Directory.GetFiles(folder, var_Config_DBASE.DBase_DBASE_NAME & "_*.bak").Single()
            Dim dump = File.ReadAllText(bak)
            ' The .bak is read as text and must hold SQL statements: the ARTIKLI table's
            ' definition and the administrators' rows.
            Assert.Contains("CREATE TABLE `ARTIKLI`", dump)
            Assert.Contains("INSERT INTO `SYS_ADMINISTRATOR`", dump)
            Dim gz = Directory.GetFiles(Path.Combine(folder, str_CONFIG_GZIP_SubFolder), "*.gzip").Single()
            ' The gzip file, unpacked in memory, must hold the same SQL text.
            Using z As New IO.Compression.GZipStream(File.OpenRead(gz), IO.Compression.CompressionMode.Decompress), r As New StreamReader(z)
                Assert.Contains("CREATE TABLE `ARTIKLI`", r.ReadToEnd())
            End Using
            ' the temporary .bak of the gzip backup is gone
            Assert.Empty(Directory.GetFiles(Path.Combine(folder, str_CONFIG_TEMP_SubFolder)))
        Finally
            Directory.Delete(folder, True)
        End Try
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub

    <Fact>
    Public Sub A_CSV_backup_writes_every_table_with_its_rows()
        Start()
        Dim logBefore = ErrorLog().Length
        Click("tool_ser_dbase_backup_csv", CType(Sub(f)
                                                     ' F8 writes the archive; its one message names the
                                                     ' zip after ": ".
                                                     Run(Sub() Key(f, Keys.F8), {"OK"})
                                                     Key(f, Keys.Escape)
                                                 End Sub, Action(Of Form)))
        ' The path is the text after the first ": " of the last message, so "...: /tmp/a.zip"
        ' gives "/tmp/a.zip".
        Dim zip = Messages.Last.Substring(Messages.Last.IndexOf(": ") + 2)
        Assert.True(File.Exists(zip), zip)
        Using z = Ionic.Zip.ZipFile.Read(zip)
            Dim admins = z.Entries.Single(Function(e) Path.GetFileName(e.FileName) = "SYS_ADMINISTRATOR.csv")
            Using r As New StreamReader(admins.OpenReader())
                ' Lines are split on CRLF or LF with empty ones dropped, leaving the header plus
                ' one line per administrator.
                Dim lines = r.ReadToEnd().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                ' A semicolon-separated header starting with the three administrator columns.
                Assert.StartsWith("adm_id_pk;adm_name;adm_password", lines(0))
                Assert.Equal(var_DatabaseObject.DBase_Servis_Get_ADMINISTRATORS().Rows.Count, lines.Length - 1)
            End Using
            Assert.Contains(z.Entries, Function(e) Path.GetFileName(e.FileName) = "ARTIKLI.csv")
        End Using
        ' unpacked by the program, the archive is let go: it opens for writing with no one else on it
        Dim unpacked = Path.Combine(Path.GetTempPath(), "AdminJobs_csv_" & Guid.NewGuid.ToString("N"))
        mod_public_DotNetZIP_DECOMPRESS_ZIP_FILE(zip, unpacked)
        Assert.Single(Directory.GetFiles(unpacked, "ARTIKLI.csv", SearchOption.AllDirectories))
        Directory.Delete(unpacked, True)
        ' Opening with FileShare.None throws IOException while any handle on the zip is still
        ' open, so this line fails if the unpacking kept one.
        File.Open(zip, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()
        ' The time of the last CSV archive must fall within the last 5 minutes.
        Assert.True((Now - varConfig_WORK_VARIABLES.var_Work_LAST_CSV_ARCHIVE).TotalMinutes < 5)
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub

    <Fact>
    Public Sub Database_information_service_reindex_and_update()
        Start()
        Dim logBefore = ErrorLog().Length
        Dim info As String() = Nothing
        Click("tool_ser_dbase_info", CType(Sub(f)
                                               ' The info window's Vrijednost column must hold the
                                               ' database name and the program's version string.
                                               info = Column(f, "Vrijednost")
                                               Key(f, Keys.Escape)
                                           End Sub, Action(Of Form)))
        Assert.Contains(var_Config_DBASE.DBase_DBASE_NAME, info)
        Assert.Contains(varConfig_Version_PROGRAM.Get_Version_String, info)
        ' the SQL service of this machine is chosen and started by hand at the program's start
        Dim services As String() = Nothing
        Click("tool_ser_dbase_service", CType(Sub(f)
                                                  services = Column(f, "service_name")
                                                  PickRow(f, "service_name", "mariadb")
                                                  ' Enter chooses the mariadb row as the SQL service
                                                  ' and F4 switches manual start on, as the asserts
                                                  ' after the reload show; the second F4 below
                                                  ' switches it off again.
                                                  Key(f, Keys.Enter)
                                                  Key(f, Keys.F4)
                                                  Key(f, Keys.Escape)
                                              End Sub, Action(Of Form)))
        Assert.Contains("mariadb", services)
        ReloadSettings()
        Assert.Equal("mariadb", varConfig_SQL_SERVER_SERVICE.SQL_Service_NAME)
        Assert.True(varConfig_SQL_SERVER_SERVICE.USE_MANUAL_START)
        ' the next start's database step: a stopped service is offered for starting (declined here)
        Dim stopped = System.ServiceProcess.ServiceController.GetServices().Single(Function(x) x.ServiceName = "mariadb").Status = System.ServiceProcess.ServiceControllerStatus.Stopped
        Run(Sub()
                Using s As New frm_Pub_SPLASHSCREEN_MAIN
                    s.mod_startup_Init_TEST_DATABASE()
                End Using
            End Sub, If(stopped, {"ODUSTANI"}, {}))
        Click("tool_ser_dbase_service", CType(Sub(f)
                                                  Key(f, Keys.F4)
                                                  Key(f, Keys.Escape)
                                              End Sub, Action(Of Form)))
        Assert.False(varConfig_SQL_SERVER_SERVICE.USE_MANUAL_START)
        ' Reindex and update each take two OKs, the last message being their success text.
        Click("tool_ser_dbase_reindex", "OK", "OK")
        Assert.Equal(str_UC_Admin_MsgBox_Base_Reindex_OK, Messages.Last)
        Click("tool_ser_dbase_update", "OK", "OK")
        Assert.Equal(str_Frm_DBUpdate_MsgBox_Update_OK, Messages.Last)
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub

    <Fact>
    Public Sub The_super_administrator_settings_stay_closed_to_a_wrong_password()
        Start()
        ' The password window takes the wrong 1234, and OK confirms the message that refuses it.
        Click("tool_ser_pod_sys_osnovno", "1234", "OK")
        Assert.Equal(frm_SistPos_MsgBox_WRONG_PASSWORD, Messages.Last)
    End Sub

    <Fact>
    Public Sub A_receipt_printer_model_from_the_database_gives_its_control_characters()
        Start()
        Dim logBefore = ErrorLog().Length
        Click("tool_ser_pod_ispisa_printer", CType(Sub(f)
                                                       ' The printer model is picked by name from the list
                                                       ' read from the database, and Enter applies it.
                                                       PickRow(f, "sypr_name", "ESC/POS 80 mm")
                                                       Key(f, Keys.Enter)
                                                       Key(f, Keys.Escape)
                                                   End Sub, Action(Of Form)))
        Dim ps = varConfig_PRINTER_POS.PrintSettingsObj
        ' The model's line width of 42 characters and its control strings must appear in the
        ' receipt printer's settings object.
        Assert.Equal(42, ps.var_ChNr_NORMAL_TOTALNUMBER)
        Assert.Equal(ChrW(27) & ChrW(33) & ChrW(0), ps.CONTROL_TextNormal)
        Assert.Equal(ChrW(27) & ChrW(112) & ChrW(0) & ChrW(25) & ChrW(250), ps.CONTROL_Ladica)
        Assert.Equal(ChrW(29) & ChrW(86) & ChrW(66) & ChrW(0), ps.CONTROL_Rezac)
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub


    <Fact>
    Public Sub A_new_business_year_is_opened_with_the_warehouse_carried_over_and_the_old_year_can_be_opened()
        Start()
        Dim logBefore = ErrorLog().Length
        Dim year = Now.Year
        ' The current prefix and settings are kept so Finally can restore them.
        Dim currentPrefix = DBNamePrefix, currentSettings = var_Config_DBASE
        ' a program whose last business year was the previous one (its own first database of that year)
        Dim prefix = "BPTY_" & New String(Guid.NewGuid().ToString("N").Take(8).Select(Function(c) ChrW(AscW("g"c) + Convert.ToInt32(c.ToString, 16))).ToArray) & "_"
        DBNamePrefix = prefix
        ' The program is pointed at a database for the previous year, named the prefix plus that
        ' year.
        var_Config_DBASE = DbSettings(prefix & (year - 1), year - 1)
        Try
            ' The method that creates a year's first database is private in the program's
            ' assembly, so it is invoked by reflection; it shows two message boxes.
            Dim firstDatabase = GetType(cls_db_DATABASE).Assembly.GetType("BluePOSM.mod_DATABASE_YEAR_CURRENT").GetMethod("mod_database_Action_NOVA_BAZA_PODATAKA", BindingFlags.NonPublic Or BindingFlags.Static)
            Run(Sub() firstDatabase.Invoke(Nothing, {year - 1}), {"OK", "OK"})
            ' A new database object, so the inserts below go to the freshly created database.
            var_DatabaseObject = New cls_db_DATABASE(var_Config_DBASE)
            Dim caj = var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "77", .naziv = "Čaj", .jmj = "kom", .pdv_id = 1,
                    .cijena_vpc = 1.6, .cijena_mpc_1 = 2.0, .active = True, .Kategorija_ID = 1})
            Dim opening = var_DatabaseObject.DBase_Skladiste_Get_POCETNO_STANJE()
            Dim row = opening.ArtikliDTable.NewRow()
            ' Opening stock of 7 units whose sums agree: 7 × 1.0 = 7.0 at cost, 7 × 1.6 = 11.2,
            ' and 11.2 + 2.8 = 14.0 = 7 × 2.0 at sale.
            row("ps_ar_id_fk") = caj.id : row("ps_pdv_id_fk") = 1 : row("ps_kolicina") = 7.0 : row("ps_vpc_nabavna") = 1.0
            row("ps_vpc") = 1.6 : row("ps_mpc") = 2.0 : row("ps_nabava_ukupno_vpc") = 7.0 : row("ps_nabava_ukupno_pdv") = 1.75
            row("ps_zaduzenje_vpc") = 11.2 : row("ps_zaduzenje_pdv") = 2.8 : row("ps_zaduzenje_mpc") = 14.0 : row("ps_pov_naknada") = 0.0 : row("ps_uk_pov_naknada") = 0.0
            opening.ArtikliDTable.Rows.Add(row)
            var_DatabaseObject.DBase_Skladiste_Update_POCETNO_STANJE(opening)

            ' the program's database start-up step in the new calendar year: open the year, carry the warehouse over
            Run(AddressOf mod_database_DATABASE_INIT_ALL, {"OK", "1"})
            Assert.Equal(prefix & year, var_Config_DBASE.DBase_DBASE_NAME)
            Assert.Equal(year, var_Config_DBASE.CurrentBussinessYear)
            Assert.Contains(msgbox_startup_OtvaranjeGodine_OK, Messages)
            Assert.Contains(msgbox_startup_PrenosSkladista_OK, Messages)
            Dim carried = var_DatabaseObject.DBase_Skladiste_Get_POCETNO_STANJE().ArtikliDTable
            Assert.Equal({"Čaj"}, carried.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ar_naziv"))).ToArray())
            Assert.Equal(7.0, CDbl(carried.Rows(0)("ps_kolicina")))
            Assert.Equal(caj.id, CInt(carried.Rows(0)("ps_ar_id_fk")))

            ' the back office of the new year switches to the old one, and back to the current year on leaving it
            Main.UC_BPOS_START___KONTROLNI_CENTAR()
            Dim years As String() = Nothing
            ClickButton("btn_ser_poslovna_godina", CType(Sub(f)
                                                             years = Column(f, "DbaseYear")
                                                             ' The year is passed as an Integer, matched
                                                             ' numerically with the DbaseYear cell.
                                                             PickRow(f, "DbaseYear", year - 1)
                                                             Key(f, Keys.Enter)
                                                         End Sub, Action(Of Form)))
            ' The newest year comes first in the list.
            Assert.Equal({CStr(year), CStr(year - 1)}, years)
            Assert.Equal(prefix & (year - 1), var_Config_DBASE.DBase_DBASE_NAME)
            Assert.Equal(7.0, CDbl(var_DatabaseObject.DBase_Skladiste_Get_POCETNO_STANJE().ArtikliDTable.Rows(0)("ps_kolicina")))
            ' Leaving the back office, with its OK, switches back to the current year.
            ClickButton("btn_exit", "OK")
            Assert.Equal(prefix & year, var_Config_DBASE.DBase_DBASE_NAME)
        Finally
            ' the main window's count of unsigned receipts, started on leaving the back office, ends before the drop
            Dim mainWork = CType(GetType(frm_MAIN).GetProperty("bw_main", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Main), BackgroundWorker)
            Dim limit = Now.AddSeconds(20)
            Do While mainWork.IsBusy AndAlso Now < limit
                Application.DoEvents()
                Thread.Sleep(10)
            Loop
            ' The test's settings are put back in memory and in the settings file, and the
            ' database list is read again from master, before the test databases are dropped.
            DBNamePrefix = currentPrefix
            var_Config_DBASE = currentSettings
            var_DatabaseObject = New cls_db_DATABASE(var_Config_DBASE)
            modFile_SaveObject_Serialized(var_Config_DBASE, app_directory & "\" & str_CONFIG_FILE_NAME_DataBaseSettings)
            var_Databases_DTable = New cls_db_DATABASE(DbSettings("master", 0)).DBase_Get_SYS_All_DataBases_List()
            For Each y In {year - 1, year}
                Dim a As New cls_db_DATABASE_API(DbSettings("master", 0).v_CONNECTION_STRING)
                ' IF EXISTS lets the drop pass for a year whose database was never created because
                ' the test failed early.
                a.SQL = "DROP DATABASE IF EXISTS " & prefix & y
                a.InitializeCommand_SQLscript()
                a.ExecuteStoredProcedure()
                a.Dispose()
            Next
            Main.UC_BPOS_START___KONTROLNI_CENTAR()
        End Try
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub


    <Fact>
    Public Sub The_update_window_reads_the_version_server_and_says_a_newer_version_is_there()
        Start()
        Dim logBefore = ErrorLog().Length
        Dim proxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = F.Proxy
        Try
            Dim status As String = Nothing
            Click("tool_ser_info_azuriranje", CType(Sub(f)
                                                        status = Find(Of Control)(f, "lbl_status").Text
                                                        Key(f, Keys.Escape)
                                                    End Sub, Action(Of Form)))
            Assert.Equal("Dostupna je nova verzija programa.", status)
            ' with the version server out of reach the program says so and opens no update window
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:9")
            Dim messagesBefore = Messages.Count
            Click("tool_ser_info_azuriranje", "OK")
            ' Exactly one message box, with some text, is shown for the failed check.
            Assert.Equal(messagesBefore + 1, Messages.Count)
            Assert.NotEqual("", Messages.Last)
        Finally
            WebRequest.DefaultWebProxy = proxy
        End Try
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub

    <Fact>
    Public Sub Master_ping_answered_with_no_action_leaves_the_program_running()
        Start()
        Dim logBefore = ErrorLog().Length
        Dim proxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = F.Proxy
        Dim requests = Path.Combine(F.Dir, "requests.log")
        Dim pingsBefore = If(File.Exists(requests), File.ReadAllLines(requests).Count(Function(l) l.Contains("Ping")), 0)
        Try
            ' the master timer of the running program ticks until it asks the master server
            Dim tick = GetType(frm_Service_Info_MASTER).GetMethod("TimerMaster_Period_Tick", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' The private tick handler is invoked v_master_Timer_SubTotal times on the program's
            ' master form.
            For i = 1 To v_master_Timer_SubTotal
                tick.Invoke(memFrm_Master, {Nothing, EventArgs.Empty})
            Next
            ' bw_master is read by reflection to wait up to 30 seconds for the request to end.
            Dim bw = CType(GetType(frm_Service_Info_MASTER).GetProperty("bw_master", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(memFrm_Master), BackgroundWorker)
            Dim limit = Now.AddSeconds(30)
            Do While bw.IsBusy AndAlso Now < limit
                Application.DoEvents()
                Thread.Sleep(10)
            Loop
            ' One more DoEvents runs what the worker's end queued on this thread before the
            ' asserts.
            Application.DoEvents()
        Finally
            WebRequest.DefaultWebProxy = proxy
        End Try
        Assert.Equal(pingsBefore + 1, File.ReadAllLines(requests).Count(Function(l) l.Contains("Ping")))
        Assert.Equal("", v_master_Result_Obj.v_Add_Error)
        ' The licence index must read -1 after the answer with no action.
        Assert.Equal(-1, varConfig_MASTER.v_master_Index_LICENCA)
        Assert.True(Main.Visible AndAlso Not Main.IsDisposed)
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub


    <Fact>
    Public Sub With_the_archive_on_exit_switched_on_leaving_the_program_writes_a_CSV_archive()
        Start()
        Dim logBefore = ErrorLog().Length
        Click("tool_ser_dbase_backup_csv", CType(Sub(f)
                                                     ' Setting 52001 is set to DA; the Finally below
                                                     ' turns it off again in memory and in its file.
                                                     PickRow(f, "Settings_ID", 52001)
                                                     Run(Sub() Key(f, Keys.Enter), {"DA"})
                                                     Key(f, Keys.Escape)
                                                 End Sub, Action(Of Form)))
        Dim list = Path.Combine(mod_backup_restore_csv_Get_BACKUP_FOLDER(), str_BACKREST_CSV_XML_FILE_NAME).Replace("\", "/")
        ' Counts the rows of the ARHIVA table in the backup folder's XML list, or returns 0 when
        ' the list does not exist yet.
        Dim archives = Function() As Integer
                           If Not File.Exists(list) Then Return 0
                           Dim ds As New DataSet
                           ds.ReadXml(list)
                           Return ds.Tables("ARHIVA").Rows.Count
                       End Function
        Dim before = archives()
        ' back to the login screen, where the exit command ends the program
        ClickButton("btn_exit", "OK")
        Try
            ' Typing the program's exit command as the login password and then running the login
            ' option ends the program.
            Main.UC_Login.TextBox_password.Text = varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_NAREDBA_IZLAZ
            Run(AddressOf Main.UC_Login.StartOption_PRIJAVA, {})
            Assert.True(var_ExitOK)
            Assert.True(Main.IsDisposed OrElse Not Main.Visible)
            Assert.Equal(before + 1, archives())
        Finally
            ' the next test starts the program again
            var_ExitOK = False
            varConfig_CSV_BACKUP.CSV_Backup_ON_EXIT = False
            modFile_SaveObject_Serialized(varConfig_CSV_BACKUP, app_directory & "\" & str_CONFIG_FILE_NAME_CSV_Backup)
            ' With Main set to Nothing, Start finds no running program and starts it again.
            Main = Nothing
        End Try
        Assert.Equal("", ErrorLog().Substring(logBefore))
    End Sub

End Class
