' The start-up jobs, behind the licence check: the splash's steps create the year database
' and write the start log, frm_MAIN shows the login, the administrator (system data, 1234) reaches the back office and
' its toolbar, an employee the cashier screen of the work settings' kind.
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Infragistics.Win.UltraWinToolbars

Public Class StartJobsTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        StopProgramBehindLicence()
    End Sub

    ''' <summary>Types the code on the login screen and confirms it; returns the messages the program showed.</summary>
    Private Shared Function Login(code As String) As List(Of String)
        Dim shown As New List(Of String)
        Using t = OnDialogs(Sub(d)
                                Dim l = d.Controls.Find("lbl_message", True)
                                shown.Add(If(l.Length > 0, l(0).Text, d.Text))
                                d.DialogResult = DialogResult.OK
                            End Sub)
            memfrm_frmMain.UC_Login.TextBox_password.Text = code
            memfrm_frmMain.UC_Login.StartOption_PRIJAVA()
            Application.DoEvents()
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub Start_up_creates_the_year_database_from_the_scripts_and_writes_the_start_log()
        Dim errors = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, str_CONFIG_FILE_NAME_Errors.Replace("\"c, Path.DirectorySeparatorChar))
        Dim logged = If(File.Exists(errors), New FileInfo(errors).Length, 0)
        Dim messages = StartProgramBehindLicence()

        ' the question, the confirmation and (every 30 days) the terms of use, nothing else
        Assert.Equal(2, messages.Where(Function(m) Not m.StartsWith("frm_Service_Info_UVJETI_KORISTENJA")).Count)
        Assert.Contains("uspješno je kreirana", messages(1))
        Assert.Equal(var_Config_DBASE.DBase_DBASE_NAME, CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_DataBaseSettings), cls_settings_dbase).DBase_DBASE_NAME)
        Assert.Equal(DBNamePrefix & Now.Year, var_Config_DBASE.DBase_DBASE_NAME)
        Assert.Equal(1, var_DTable_ADMINISTRATORS.Rows.Count)
        Dim log = var_DatabaseObject.DBase_Management_Get_START_LOG(varConfig_KASA_INFO.Kasa_ID, Today, Today)
        Assert.Equal(1, log.Rows.Count)
        Assert.Equal(logged, If(File.Exists(errors), New FileInfo(errors).Length, 0))
    End Sub

    <Fact>
    Public Sub Main_window_shows_the_login_the_administrator_logs_in_with_1234_and_a_wrong_code_is_refused()
        StartProgramBehindLicence()
        memfrm_frmMain.Show()
        Assert.True(memfrm_frmMain.UC_Login.Visible)

        Assert.Equal({frm_SistPos_MsgBox_WRONG_PASSWORD}, Login("9999"))
        Assert.True(memfrm_frmMain.UC_Login.Visible)

        Assert.Empty(Login("1234"))
        Assert.True(memfrm_frmMain.UC_Admin.Visible)
        Assert.False(memfrm_frmMain.UC_Login.Visible)
        Assert.Equal("Administrator", pub_act_Admin_Name)
    End Sub

    <Fact>
    Public Sub Back_office_toolbar_gives_every_tool_its_own_handler_and_a_tool_opens_its_window()
        StartProgramBehindLicence()
        Dim admin = memfrm_frmMain.UC_Admin
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim manager = CType(admin.GetType.GetProperty("UltraToolbarsManager", flags).GetValue(admin), UltraToolbarsManager)
        Dim tools = CType(GetType(ToolsCollection).GetProperty("All", flags).GetValue(manager.Tools), List(Of ToolBase))
        Dim handled = Regex.Matches(File.ReadAllText(Path.Combine(Root(), "src", "UserControl_ADMINISTRATOR.ToolClick.vb")), "Case ""(tool_[^""]+)""").Cast(Of Match).Select(Function(m) m.Groups(1).Value)
        Dim leaves = tools.Where(Function(t) TypeOf t IsNot PopupMenuTool).Select(Function(t) t.Key)
        Assert.Equal(handled.OrderBy(Function(k) k), leaves.OrderBy(Function(k) k))
        Assert.True(tools.All(Function(t) Not String.IsNullOrEmpty(t.SharedProps.Caption)))

        Dim opened As New List(Of String)
        Using t = OnDialogs(Sub(d)
                                opened.Add(d.GetType.Name)
                                d.DialogResult = DialogResult.Cancel
                            End Sub)
            admin.GetType.GetMethod("UltraToolbarsManager_ToolClick", flags).Invoke(admin, {manager, New ToolClickEventArgs(manager.Tools("tool_osn_artikli_lista"))})
            Dim until = Now.AddSeconds(20)
            Do Until opened.Count > 0 OrElse Now > until
                Application.DoEvents() : Threading.Thread.Sleep(20)
            Loop
        End Using
        Assert.Equal({"frm_Osnovno_ARTIKLI_List"}, opened)
    End Sub

    <Fact>
    Public Sub An_employee_reaches_the_cashier_screen_touch_or_PC_as_the_work_settings_say()
        StartProgramBehindLicence()
        var_DatabaseObject.DBase_Insert_DJELATNIK(New cls_osn_DJELATNIK_Item With {.Naziv = "Ana", .Lozinka = "11", .OIB = "12345678903", .Oznaka = "A", .Aktivan = True, .Status = "D"})
        memfrm_frmMain.Show()
        Login("1234")
        ' leaving the back office reloads the working tables and shows the login again
        Using t = OnDialogs(Sub(d) If TypeOf d Is frm_Pub_MESSAGEBOX Then d.DialogResult = DialogResult.OK)
            memfrm_frmMain.UC_Admin.StartOption_EXIT()
        End Using
        Assert.True(memfrm_frmMain.UC_Login.Visible)

        Assert.Equal(Enum_PROGRAM_TYPE.TOUCH, varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM)
        Assert.Empty(Login("11"))
        Assert.True(memfrm_frmMain.UC_Djelatnik_TOUCH.Visible)
        Assert.False(memfrm_frmMain.UC_Djelatnik.Visible)
        Assert.Equal("Ana", pub_act_Djelatnik_Name)

        memfrm_frmMain.UC_BPOS_START___M_A_I_N()
        varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC
        Assert.Empty(Login("11"))
        Assert.True(memfrm_frmMain.UC_Djelatnik.Visible)
        Assert.False(memfrm_frmMain.UC_Djelatnik_TOUCH.Visible)
    End Sub

End Class
