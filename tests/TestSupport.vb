' The one shared test helper: the checkout root, the stand-ins (stubs/<name>/start), the SQL Server stand-in's connection
' settings, and the program started behind the licence check: the splash's own start-up steps in the
' order of frm_Pub_SPLASHSCREEN_MAIN.Timer_START_Tick, the licence step reduced to its non-dialog tail (no licence file
' is written, no activation code made), so that the program itself creates its year database and leaves frm_MAIN built.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Threading

<Assembly: SettleFonts>

''' <summary>
''' After each test, the finalizers (of the windows' fonts above all) run while no window draws: libgdiplus (with
''' fontconfig, pango and GLib) may crash when a font is finalized on the finalizer thread while the windows' thread draws.
''' (The finalizer thread cannot be held during a test: Mono also reaps child processes on it.)
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public NotInheritable Class SettleFontsAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    ''' <summary>The program's windows and background workers report back on the test's thread, as under its message
    ''' loop (the runner gives each test its own synchronization context).</summary>
    Public Overrides Sub Before(methodUnderTest As MethodInfo)
        If Not TypeOf SynchronizationContext.Current Is WindowsFormsSynchronizationContext Then
            SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End If
    End Sub

    Public Overrides Sub After(methodUnderTest As MethodInfo)
        GC.Collect()
        GC.WaitForPendingFinalizers()
        LastTestEnd = Date.UtcNow
    End Sub
End Class

Friend Module TestSupport

    ''' <summary>When the last test ended: what the installation's folders hold from before was left by earlier tests.</summary>
    Public LastTestEnd As Date = Process.GetCurrentProcess().StartTime.ToUniversalTime()
    Private ReadOnly Started As New HashSet(Of String)
    Private ReadOnly Databases As New List(Of String)

    ''' <summary>The checkout root: the first folder up from the calling source file that holds .ci.</summary>
    Public Function Root(<CallerFilePath> Optional file As String = "") As String
        Dim d = Path.GetDirectoryName(file)
        Do Until Directory.Exists(Path.Combine(d, ".ci"))
            d = Path.GetDirectoryName(d)
        Loop
        Return d
    End Function

    ''' <summary>Runs stubs/&lt;name&gt;/start once per test process (the stand-ins' environment variables pass through).</summary>
    Public Sub StartStandIn(name As String)
        SyncLock Started
            If Started.Contains(name) Then Return
            Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(Root(), "stubs", name, "start") & """") With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            Using p = Process.Start(psi)
                Dim err = p.StandardError.ReadToEndAsync()
                Dim output = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Assert.True(p.ExitCode = 0, "stubs/" & name & "/start failed: " & output & err.Result)
            End Using
            Started.Add(name)
        End SyncLock
    End Sub

    Private Function Env(name As String, value As String) As String
        Return If(Environment.GetEnvironmentVariable(name), value)
    End Function

    ''' <summary>Connection settings of a database on the SQL Server stand-in.</summary>
    Public Function DbSettings(database As String, year As Integer) As cls_settings_dbase
        Return New cls_settings_dbase("127.0.0.1," & Env("SQLSTANDIN_PORT", "1433"), database, Env("SQLSTANDIN_USER", "sa"),
                                      Env("SQLSTANDIN_PASSWORD", "standin"), year)
    End Function

    ''' <summary>The run-time's file dialog (Mono's DialogForm) given time to fill its folder view (at most 5 s): a button
    ''' pressed before that may leave the dialog open.</summary>
    Public Sub FolderViewFilled(d As Form)
        ' it opens in the folder it used last (kept in ~/.mono/mwf_config), which a test may have deleted since: Save and
        ' Open would then only say that the folder does not exist, and no test answers that
        Const any As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
        Dim view = GetType(FileDialog).GetField("mwfFileView", any).GetValue(d.GetType.GetField("owner", any).GetValue(d))
        Dim folder = CStr(view.GetType.GetProperty("CurrentRealFolder", any).GetValue(view))
        If folder IsNot Nothing Then Directory.CreateDirectory(folder)
        Dim views As New List(Of ListView), walk As Action(Of Control) = Nothing
        walk = Sub(c)
                   If TypeOf c Is ListView Then views.Add(CType(c, ListView))
                   For Each x As Control In c.Controls : walk(x) : Next
               End Sub
        walk(d)
        Dim until = Now.AddSeconds(5)
        Do While views.Count > 0 AndAlso views(0).Items.Count = 0 AndAlso Now < until
            Application.DoEvents() : Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Hands each open modal window to handle (looked for every 100 ms, handled from the UI thread's message loop) until
    ''' the timer is disposed; a window is not handed on again while handle is still busy with it (e.g. its closing asks a
    ''' question, which is handed on in turn).
    ''' </summary>
    Public Function OnDialogs(handle As Action(Of Form)) As System.Windows.Forms.Timer
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        Dim busy As New HashSet(Of Form)
        Dim tick As Action = Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal AndAlso f.IsHandleCreated AndAlso busy.Add(f) Then
                                       f.BeginInvoke(Sub()
                                                         Try
                                                             If Not f.IsDisposed Then handle(f)
                                                         Finally
                                                             busy.Remove(f)
                                                         End Try
                                                     End Sub)
                                   End If
                               Next
                           End Sub
        ' Mono fires a Forms timer in a modal loop only while DoEvents runs or the modal form is loaded, and its file
        ' dialog never is; the run-time's idle event comes in every loop, and ticks too when the timer is 100 ms late
        Dim last = Now
        AddHandler t.Tick, Sub()
                               last = Now
                               tick()
                           End Sub
        Dim idle As EventHandler = Sub()
                                       If t.Enabled AndAlso Now > last.AddMilliseconds(200) Then
                                           last = Now
                                           tick()
                                       End If
                                   End Sub
        AddHandler Application.Idle, idle
        AddHandler t.Disposed, Sub() RemoveHandler Application.Idle, idle
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Prepares the program folder (app_directory: the database settings with a new prefix, the fiscal settings at
    ''' stubs/Fiskalizacija) and runs the splash's start-up steps; the program's messages are confirmed as a user would
    ''' (OK, terms accepted) and returned. memfrm_frmMain is built, var_DatabaseObject is the new year database; the
    ''' calling thread gets the WinForms synchronization context, so BackgroundWorkers complete on it (pump with DoEvents).
    ''' </summary>
    Public Function StartProgramBehindLicence(Optional prefix As String = Nothing) As List(Of String)
        StopProgramBehindLicence()
        app_directory = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar) ' not xunit's shadow copy
        ' background workers report back on this thread, as under the program's message loop
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        ' each start is a fresh installation: the settings, customer options and tasks earlier tests saved are removed
        ' (what the program ships and what this test wrote before the start stay), so no test depends on those before it
        For Each d In {"cnfg", "custom", "tasks"}
            If Not Directory.Exists(Path.Combine(app_directory, d)) Then Continue For
            For Each f In Directory.GetFiles(Path.Combine(app_directory, d))
                If File.GetLastWriteTimeUtc(f) <= LastTestEnd AndAlso
                    Not {"kpd_sifrarnik.bps", "cust_orig.bps", "readme.txt"}.Contains(Path.GetFileName(f)) Then File.Delete(f)
            Next
        Next
        StartStandIn("SqlServer")
        StartStandIn("Fiskalizacija")
        Dim point As New ProcessStartInfo("bash", """" & Path.Combine(Root(), "stubs", "Fiskalizacija", "point-program") & """ """ & app_directory & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Process.Start(point)
            Dim err = p.StandardError.ReadToEndAsync()
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, "stubs/Fiskalizacija/point-program failed: " & output & err.Result)
        End Using
        ' letters only, so the year never appears inside the prefix
        If prefix Is Nothing Then prefix = "BPT_" & New String(Guid.NewGuid().ToString("N").Take(8).Select(Function(c) ChrW(AscW("g"c) + Convert.ToInt32(c.ToString, 16))).ToArray) & "_"
        SyncLock Databases
            Databases.Add(prefix & Now.Year)
            If Databases.Count = 1 Then AddHandler AppDomain.CurrentDomain.DomainUnload, AddressOf DropDatabases
        End SyncLock
        modFile_SaveObject_Serialized(DbSettings(prefix & Now.Year, Now.Year), app_directory & "\" & str_CONFIG_FILE_NAME_DataBaseSettings)
        File.WriteAllText(app_directory & "\" & str_CONFIG_FILE_NAME_DBNAmePrefix, prefix)

        Dim messages As New List(Of String)
        Dim answer = OnDialogs(Sub(f)
                                   If Not (f.GetType.Name.StartsWith("frm_Pub_MESSAGEBOX") Or TypeOf f Is frm_Service_Info_UVJETI_KORISTENJA) Then Return
                                   Dim l = f.Controls.Find("lbl_message", True)
                                   messages.Add(f.GetType.Name & ": " & If(l.Length > 0, l(0).Text, f.Text))
                                   f.DialogResult = DialogResult.OK
                               End Sub)
        Try
            Using s As New frm_Pub_SPLASHSCREEN_MAIN
                s.mod_startup_Init_RESURSI()
                s.mod_startup_Init_HW_INFO()
                s.mod_startup_Init_MASTER_ALL()
                s.mod_startup_Init_AZURIRANJE()
                s.mod_startup_Init_REMOTE_USERS()
                s.mod_startup_Init_TEST_DATABASE()
                ' mod_startup_Init_CHECK_HWID_LICENCE: only its tail, the licence stays as the program found it
                varConfig_LICENCE_WORK = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)
                s.mod_startup_Init_MEMORY_OBJECTS()
                s.mod_startup_Init_DATABASE()
                s.mod_startup_Init_INSERT_START_LOG()
                s.mod_startup_Init_PROVJERA_AUTO_ZADATAKA()
                s.mod_startup_Init_CERTIFIKAT()
                s.mod_startup_Init_CUSTOM_OPTIONS()
                s.mod_startup_Init_MAIN_FORM()
                If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then mod_database_DATABASE_CHECK_ALL_TRIGGERS_EXISTS()
                s.mod_startup_Init_FISKALIZACIJA_CONNECTION_TEST()
                s.mod_startup_Init_FISKALIZACIJA_NEFISK_RACUNI_PREDHODNA_GODINA()
                s.mod_startup_Init_FISKALIZACIJA_NEFISK_RACUNI_TRENUTNA_GODINA()
                s.mod_startup_Init_FISKALIZACIJA_DISPLAY_INFO()
                mod_master_MASTER_OBJECT_APPLY_PING()
                s.mod_startup_Init_UVJETI_KORISTENJA_INFO()
                Set_FISKALIZACIJA2_Active()
                Set_NAPOJNICA_Active()
                Set_POV_NAK_Active()
            End Using
        Finally
            answer.Dispose()
        End Try
        Return messages
    End Function

    ''' <summary>
    ''' Disposes the main and master windows the last start built, so their timers (update, registration, licence, master
    ''' ping...) can no longer act in later tests; for a test class's Dispose.
    ''' </summary>
    Public Sub StopProgramBehindLicence()
        For Each f As Form In New Form() {memfrm_frmMain, memFrm_Master}
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Dispose()
        Next
        memfrm_frmMain = Nothing
        memFrm_Master = Nothing
    End Sub

    ''' <summary>A4 reports: some line of the PDF's text (pdftotext -layout) holds the caption with its value after it.</summary>
    Public Sub AssertOnOneLine(pdfText As String, caption As String, value As String)
        Assert.True(pdfText.Split(ChrW(10)).Any(Function(l) l.Contains(caption) AndAlso l.IndexOf(value, l.IndexOf(caption) + caption.Length) >= 0),
                    "no line holds """ & caption & """ followed by """ & value & """:" & vbLf & pdfText)
    End Sub

    Private Sub DropDatabases(sender As Object, e As EventArgs)
        For Each d In Databases
            Try
                Dim a As New cls_db_DATABASE_API(DbSettings("master", 0).v_CONNECTION_STRING)
                a.SQL = "DROP DATABASE IF EXISTS " & d
                a.InitializeCommand_SQLscript()
                a.ExecuteStoredProcedure()
                a.Dispose()
            Catch
            End Try
        Next
    End Sub

End Module
