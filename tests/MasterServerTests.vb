' The master-server client inside the program: the hardware id (System.Management stand-in, stubs/SystemManagement),
' online registration (refused by the licence server stand-in), the periodic ping with its "no action" answer, the
' update check and the background download of the update package, all against stubs/MasterServer reached through
' the HTTP proxy (MasterServerFixture).
Imports System.IO
Imports System.Net
Imports System.Runtime.CompilerServices
Imports System.Threading

' The master / licence and version server stand-in (stubs/MasterServer) on its own port and folder for the tests,
' reached as the HTTP proxy as the program reaches it.
Public Class MasterServerFixture
    Implements IDisposable

    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "MasterServer_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The version folder sits inside Dir, so deleting Dir in Dispose removes it too; tests write
    ''' and rewrite files here while the server is running.
    ''' </summary>
    Public ReadOnly VersionDir As String = Path.Combine(Dir, "version")
    ''' <summary>A port of 127.0.0.1 that nothing listens on, so parallel runs do not meet.</summary>
    Public ReadOnly Port As Integer = FreePort()
    ''' <summary>
    ''' Being a constant, tests can use MasterServerFixture.Readme without an instance, both to
    ''' build file paths and to match the request log line.
    ''' </summary>
    Public Const Readme As String = "bpos_version_MAL_readme.txt"

    ''' <summary>
    ''' The folder and readme are created before the start script runs, so the three-version list is
    ''' in place before any test reaches the server.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(VersionDir)
        File.WriteAllText(Path.Combine(VersionDir, Readme),
            "5.3.2<desc>Ispravci ispisa.<main_separator>5.3.1<desc>Prva verzija s eRačunom.<sub_separator>5.3.0<desc>Starija.")
        ' Each setting is passed as NAME=value, and Run turns each one into an environment
        ' variable for the script.
        Run("start", "MASTERSTANDIN_DIR=" & Dir, "MASTERSTANDIN_PORT=" & Port, "MASTERSTANDIN_VERSION_DIR=" & VersionDir)
    End Sub

    Public ReadOnly Property Proxy As WebProxy
        Get
            ' A new proxy is built on each access; InProgram installs it as
            ' WebRequest.DefaultWebProxy, so the program's web requests go to this port.
            Return New WebProxy("http://127.0.0.1:" & Port)
        End Get
    End Property

    ''' <summary>
    ''' Runs a script from stubs/MasterServer under bash and fails the test on a nonzero exit code,
    ''' putting stdout and stderr in the message.
    ''' </summary>
    Public Sub Run(script As String, ParamArray env As String())
        ' ThisFile gives this source file's path as fixed at compile time; two GetDirectoryName
        ' calls go from tests/MasterServerTests.vb up to the repository root.
        Dim repo = Path.GetDirectoryName(Path.GetDirectoryName(ThisFile()))
        ' The script path is wrapped in double quotes, so a repository path with spaces stays a
        ' single bash argument.
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(repo, "stubs", "MasterServer", script) & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        For Each e In env
            ' Splits at the first '=' only, so a value that itself holds '=' stays whole; an entry
            ' with no '=' makes IndexOf return -1 and Substring throw.
            psi.EnvironmentVariables(e.Substring(0, e.IndexOf("="c))) = e.Substring(e.IndexOf("="c) + 1)
        Next
        Using p = Process.Start(psi)
            ' Both streams are read to the end before waiting, so the failure message can include
            ' everything the script printed.
            Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, "stubs/MasterServer/" & script & " failed: " & output)
        End Using
    End Sub

    ''' <summary>
    ''' Binding to port 0 lets the operating system pick a free loopback port; the listener is
    ''' stopped at once so the server can bind that port.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim p = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return p
    End Function

    ''' <summary>
    ''' CallerFilePath fills file with the path of the calling source file at compile time, so
    ''' callers leave the argument out.
    ''' </summary>
    Private Shared Function ThisFile(<CallerFilePath> Optional file As String = "") As String
        Return file
    End Function

    ''' <summary>
    ''' The stop script gets the same Dir that start was given; errors from deleting the folder are
    ''' swallowed, so a failed cleanup does not fail the run.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Run("stop", "MASTERSTANDIN_DIR=" & Dir)
        Try
            Directory.Delete(Dir, True)
        Catch
        End Try
    End Sub
End Class

''' <summary>
''' xUnit creates one MasterServerFixture for all test classes in the "MasterServer" collection and
''' disposes of it after they all finish; tests in one collection do not run in parallel.
''' </summary>
<CollectionDefinition("MasterServer")>
Public Class MasterServerCollection
    Implements ICollectionFixture(Of MasterServerFixture)
End Class

<Collection("MasterServer")>
Public Class MasterServerTests

    ''' <summary>
    ''' The fixture is shared, so one server serves every test, and any test that changes files in
    ''' VersionDir must put them back.
    ''' </summary>
    Private ReadOnly F As MasterServerFixture

    Public Sub New(fixture As MasterServerFixture)
        F = fixture
    End Sub

    ''' <summary>Runs a test with app_directory in a fresh temporary folder, the program's web requests going through
    ''' the given proxy, and fresh licence and master settings.</summary>
    Private Shared Sub InProgram(proxy As IWebProxy, work As Action(Of String))
        ' no main window of an earlier test may take the finished update's restart order
        StopProgramBehindLicence()
        ' The saved directory and proxy are restored in Finally even when work throws; the skin,
        ' the settings and the ping result reset below are not restored.
        Dim beforeDir As String = app_directory
        Dim beforeProxy As IWebProxy = WebRequest.DefaultWebProxy
        Dim dir As String = Path.Combine(Path.GetTempPath(), "MasterServerTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        app_directory = dir
        WebRequest.DefaultWebProxy = proxy
        ' Resets the program's globals, so each test starts from the default licence and master
        ' settings with no earlier ping result.
        ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(1)
        varConfig_LICENCE_MAIN = Init_Config_Default_LICENCE()
        varConfig_MASTER = Init_Config_Default_MASTER()
        v_master_Result_Obj = Nothing
        Try
            work(dir)
        Finally
            app_directory = beforeDir
            WebRequest.DefaultWebProxy = beforeProxy
            Try
                Directory.Delete(dir, True)
            Catch
            End Try
        End Try
    End Sub

    <Fact>
    Public Sub The_processor_id_is_the_CPUID_signature_and_feature_bits_as_Windows_shows_them()
        ' The input is laid out like /proc/cpuinfo, with tab-separated keys and a blank line
        ' between processor blocks.
        Dim cpuinfo = "processor	: 0" & vbLf & "vendor_id	: GenuineIntel" & vbLf & "cpu family	: 6" & vbLf & "model		: 158" & vbLf &
                      "stepping	: 10" & vbLf & "flags		: fpu vme de pse tsc msr pae mce cx8 apic sep mtrr pge mca cmov pat pse36 clflush dts acpi mmx fxsr sse sse2 ss ht tm pbe syscall nx lm" & vbLf & vbLf &
                      "processor	: 1" & vbLf & "cpu family	: 99" & vbLf
        Assert.Equal("BFEBFBFF000906EA", System.Management.mod_wmi_MACHINE.Get_ProcessorId(cpuinfo))
        ' family above 15 goes to the extended family field (here 26 = 0xF + 0xB)
        Assert.Equal("00000001" & "00B00F21", System.Management.mod_wmi_MACHINE.Get_ProcessorId("cpu family : 26" & vbLf & "model : 2" & vbLf & "stepping : 1" & vbLf & "flags : fpu"))
        ' Input with no cpu family line yields an empty id.
        Assert.Equal("", System.Management.mod_wmi_MACHINE.Get_ProcessorId("CPU implementer : 0x41" & vbLf))
    End Sub

    <Fact>
    Public Sub The_hardware_id_is_read_from_this_machine_the_same_each_time()
        ' Called twice to show the id is non-empty and comes out the same on each call.
        mod_lic_INIT_HW_INFO()
        Dim first As String = HW_ID_Long
        Assert.NotEqual("", first)
        mod_lic_INIT_HW_INFO()
        Assert.Equal(first, HW_ID_Long)
    End Sub

    <Fact>
    Public Sub Online_registration_is_refused_and_the_licence_stays_invalid()
        InProgram(F.Proxy,
            Sub(dir)
                mod_lic_INIT_HW_INFO()
                Dim lic As cls_settings_licence = Init_Config_Default_LICENCE()
                lic.str_CONFIG_CompanyOIB = "12345678903"
                lic.var_Distributer_Password = "1234"
                ' The calculated id is derived from the short hardware id and this licence; the
                ' refusal description must contain it.
                lic.var_MAIN_HW_ID_CALCULATED = mod_lic_Get_HW_ID_Calculated(HW_ID_Short, lic)

                Dim frm As New frm_Pub_WAIT_BW_MAIN
                frm.enum_IndexDBAction = Enum_DB_Wait.REGISTRACIJA
                frm.ArgumentObj_1 = lic
                ' Calls the registration worker body directly on the test thread rather than
                ' through a background worker, so ResObj is already set when the call returns.
                frm.bw_main_Subwork_R_E_G_I_S_T_R_A_C_I_J_A()
                Dim res As cls_master_REGISTRATION_RESULT = DirectCast(frm.ResObj, cls_master_REGISTRATION_RESULT)

                Assert.Equal(CInt(Enum_Info_REGISTRATION_RESULT.USER_ERROR), res.RegError_Enum)
                Assert.Equal("", res.ActivationCode)
                Assert.Contains(lic.var_MAIN_HW_ID_CALCULATED, res.RegError_Description)
                ' The result is copied into the licence as the program would copy it; with an
                ' empty activation code the licence check must then fail.
                lic.v_ID = res.res_Licence_ID
                lic.var_MAIN_ACTIVATION_CODE = res.ActivationCode
                Assert.False(mod_lic_Is_licence_OK(lic))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_ping_answered_with_no_action_keeps_the_orders_and_saves_the_reply()
        InProgram(F.Proxy,
            Sub(dir)
                ' These preset order values must survive the ping, because the server answers with
                ' no action.
                varConfig_MASTER.v_master_Index_DUGOVANJE = 3
                varConfig_MASTER.v_master_Var_DATE_DUGOVANJE_EXPIRE = New Date(2030, 1, 1)
                Dim frm As New frm_Service_Info_MASTER
                frm.INIT_ALL()
                ' Both worker steps run synchronously, with Nothing as arguments, before the saved
                ' settings file is read.
                frm.bw_master_DoWork(Nothing, Nothing)
                frm.bw_master_RunWorkerCompleted(Nothing, Nothing)

                Assert.Equal("", v_master_Result_Obj.v_Add_Error)
                ' The master settings are saved under app_directory\cnfg, here the temporary
                ' folder.
                Dim saved = CType(modFile_GetObject_Deserialized(Path.Combine(dir, "cnfg", "bpos_mast.bps")), cls_settings_master)
                Assert.Equal(3, saved.v_master_Index_DUGOVANJE)
                Assert.Equal(New Date(2030, 1, 1), saved.v_master_Var_DATE_DUGOVANJE_EXPIRE)
                ' The -1 licence and update indexes and version 5.3.2, the first entry in the
                ' readme, come from the server's reply.
                Assert.Equal(-1, saved.v_master_Index_LICENCA)
                Assert.Equal(-1, saved.v_master_Index_UPDATE)
                Assert.Equal("5.3.2", saved.v_master_Var_ACTUAL_VERSION)
                Assert.False(var_NEW_VERSION_DOWNLOAD_IN_PROGRESS)
            End Sub)
    End Sub

    <Fact>
    Public Sub An_unreachable_master_server_changes_no_order_and_saves_nothing()
        ' A proxy on port 9 of loopback, which this test expects to be unreachable.
        InProgram(New WebProxy("http://127.0.0.1:9"),
            Sub(dir)
                varConfig_MASTER.v_master_Index_DUGOVANJE = 2
                Dim frm As New frm_Service_Info_MASTER
                frm.INIT_ALL()
                frm.bw_master_DoWork(Nothing, Nothing)
                frm.bw_master_RunWorkerCompleted(Nothing, Nothing)

                Assert.NotEqual("", v_master_Result_Obj.v_Add_Error)
                ' The ping's error text is copied into the master settings as well, while the
                ' order is kept and no file is written.
                Assert.Equal(v_master_Result_Obj.v_Add_Error, varConfig_MASTER.v_Add_Error)
                Assert.Equal(2, varConfig_MASTER.v_master_Index_DUGOVANJE)
                Assert.False(File.Exists(Path.Combine(dir, "cnfg", "bpos_mast.bps")))
            End Sub)
    End Sub

    ''' <summary>
    ''' Runs the version-info worker body synchronously and parses its text result into the full
    ''' version object.
    ''' </summary>
    Private Shared Function Read_Web_Version() As cls_ser_VERSION_Full
        Dim frm As New frm_Pub_WAIT_BW_MAIN
        frm.enum_IndexDBAction = Enum_DB_Wait.WEB_VERZIJA_INFO
        frm.bw_main_Subwork_WEB_VERZIJA_INFO()
        Return mod_version_update_Get_VERSION_FULL_From_TXT(CStr(frm.ResObj))
    End Function

    <Fact>
    Public Sub The_update_window_says_whether_the_version_server_has_a_newer_version()
        InProgram(F.Proxy,
            Sub(dir)
                Dim ver = Read_Web_Version()
                ' The readme lists 5.3.2 first, then 5.3.1 and 5.3.0 after separators: 5.3.2 is
                ' the available version, the program is 5.3.1 and the older list has two entries.
                Assert.Equal("5.3.1", ver.Version_PROGRAM)
                Assert.Equal("5.3.2", ver.Version_AVAILABLE)
                Assert.False(CBool(ver.Version_UP_TO_DATE))
                Assert.Equal(2, ver.ObjVersion_List_OLD.Count)
                Dim frm As New frm_Service_Info_AZURIRANJE_Main
                frm.SetData(ver)
                Assert.Equal("Dostupna je nova verzija programa.", frm.lbl_status.Text)
                ' over HTTPS: the stand-in logs what it served inside the TLS tunnel as https://...
                Assert.Contains("GET https://version.example/" & MasterServerFixture.Readme & " -> 200", File.ReadAllText(Path.Combine(F.Dir, "requests.log")))

                Dim readme = Path.Combine(F.VersionDir, MasterServerFixture.Readme)
                Dim text = File.ReadAllText(readme)
                Try
                    ' With 5.3.1 on top the program counts as up to date; the original text is
                    ' restored in Finally because later tests share the fixture.
                    File.WriteAllText(readme, "5.3.1<desc>Trenutna.<main_separator>5.3.0<desc>Starija.")
                    Assert.True(CBool(Read_Web_Version().Version_UP_TO_DATE))
                Finally
                    File.WriteAllText(readme, text)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub An_automatic_update_order_downloads_the_package_in_the_background()
        InProgram(F.Proxy,
            Sub(dir)
                ' With this context set, work the download posts back to this thread runs when
                ' Download_In_Background pumps messages.
                SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                Dim package = Path.Combine(F.VersionDir, str_Version_PACKAGE_NAME)
                Dim local = Path.Combine(dir, str_Version_PACKAGE_SUBFOLDER_NAME, str_Version_PACKAGE_NAME)
                ' An upper bound of 150000 gives 150001 bytes; a Random seeded with 5 fills the
                ' same bytes on every run.
                Dim bytes(150000) As Byte
                Call New Random(5).NextBytes(bytes)
                varConfig_MASTER.v_master_Index_UPDATE = Enum_UPDATE_TYPES.UPDATE_AUTOMATSKI

                ' no package on the server: the order stays, nothing is left behind
                Download_In_Background()
                ' With no package on the server, the automatic order stays as it was and no local
                ' file is created.
                Assert.Equal(CInt(Enum_UPDATE_TYPES.UPDATE_AUTOMATSKI), varConfig_MASTER.v_master_Index_UPDATE)
                Assert.False(File.Exists(local))

                ' Once the package exists, the second run must copy it byte for byte into the
                ' local subfolder and clear the update order to -1.
                File.WriteAllBytes(package, bytes)
                Try
                    Download_In_Background()
                    Assert.Equal(bytes, File.ReadAllBytes(local))
                    Assert.Contains("GET https://version.example/" & str_Version_PACKAGE_NAME & " -> 200", File.ReadAllText(Path.Combine(F.Dir, "requests.log")))
                    Assert.Equal(-1, varConfig_MASTER.v_master_Index_UPDATE)
                Finally
                    ' The package is deleted even on failure, so later tests find no package on
                    ' the server.
                    File.Delete(package)
                End Try
            End Sub)
    End Sub

    Private Shared Sub Download_In_Background()
        ' Starts the update as if a ping had ordered it; the flag must be set right away, which
        ' shows the download continues in the background.
        mod_master_MASTER_OBJECT_APPLY_UPDATE(Enum_Info_VERSION_UPDATE_TYPE.ON_PING)
        Assert.True(var_NEW_VERSION_DOWNLOAD_IN_PROGRESS)
        ' Waits up to 30 seconds, pumping messages every 20 ms, then fails if the download flag is
        ' still set.
        Dim until = Now.AddSeconds(30)
        While var_NEW_VERSION_DOWNLOAD_IN_PROGRESS AndAlso Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Assert.False(var_NEW_VERSION_DOWNLOAD_IN_PROGRESS)
    End Sub

End Class
