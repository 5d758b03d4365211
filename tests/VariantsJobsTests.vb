' The customer variants' jobs, run as their users run them: custom\cust.txt edited as the
' customer's installation sets it, the program started behind the licence check (TestSupport), the back office's tool
' clicked or the cashier's key pressed, and every window that opens answered through its fields, keys and buttons.
Imports System.IO
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Public Class VariantsJobsTests
    Implements IDisposable

    ''' <summary>
    ''' The program's own directory with no trailing separator. The constructor makes it the
    ''' program's app_directory, and the config, custom and log files are all read from or written
    ''' under it.
    ''' </summary>
    Private ReadOnly Bin As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
    ''' <summary>
    ''' A scratch folder for each test instance, named with eight hex digits of a new GUID. It holds
    ''' the files a test writes, and Dispose deletes it.
    ''' </summary>
    Private ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "VariantsJobs_" & Guid.NewGuid().ToString("N").Substring(0, 8))
    ''' <summary>
    ''' Length of the error log when the instance was built. NewErrors returns only what was written
    ''' after it, so errors logged by earlier tests don't fail this one.
    ''' </summary>
    Private ReadOnly LogStart As Long
    ''' <summary>
    ''' The user that answers the program's windows. StartBackOffice creates it after the program
    ''' starts, so a test that never starts the program leaves it Nothing, which Dispose allows for
    ''' with U?.
    ''' </summary>
    Private U As Korisnik

    ''' <summary>
    ''' Prepares the folders the program writes to and the scratch folder, points the program at
    ''' Bin, and stores a fiscal config whose premises code is PP1. Every receipt number asserted
    ''' later, such as 1-PP1-1, carries that code.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Bin, "log"))
        Directory.CreateDirectory(Path.Combine(Bin, "tasks"))
        Directory.CreateDirectory(Work)
        ' the premises code an installation has
        app_directory = Bin
        ' Reads the stored fiscal settings when their file exists and otherwise gives Nothing,
        ' which the next line replaces with the defaults. The save below works either way.
        Dim fisk = TryCast(If(File.Exists(Path.Combine(Bin, "cnfg", "bpos_fiskal.bps")), modFile_GetObject_Deserialized(Bin & "\" & str_CONFIG_FILE_NAME_Fiskalizacija), Nothing), cls_settings_fiskalizacija)
        If fisk Is Nothing Then fisk = Init_Config_Default_FISKALIZACIJA()
        fisk.v_PoslProstor = "PP1"
        modFile_SaveObject_Serialized(fisk, Bin & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
        ' Taken last, after the config is saved, so only errors logged from here on count in
        ' NewErrors.
        LogStart = If(File.Exists(ErrorFile()), New FileInfo(ErrorFile()).Length, 0)
    End Sub

    ''' <summary>
    ''' Stops the answering timer first, so no window is answered while the main form closes.
    ''' var_ExitOK is raised only around Close and Dispose and lowered afterwards, so the next test
    ''' starts with it False. A failed deletion of the scratch folder is swallowed, so disposal
    ''' itself doesn't throw.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        U?.Dispose()
        If memfrm_frmMain IsNot Nothing Then
            var_ExitOK = True
            memfrm_frmMain.Close()
            memfrm_frmMain.Dispose()
            var_ExitOK = False
        End If
        Try
            Directory.Delete(Work, True)
        Catch
        End Try
    End Sub

    Private Function ErrorFile() As String
        ' The configured error file name uses backslashes. Turned into forward slashes, it
        ' combines with Bin into a path that resolves where '/' is the separator.
        Return Path.Combine(Bin, str_CONFIG_FILE_NAME_Errors.Replace("\", "/"))
    End Function

    ''' <summary>
    ''' Decodes as UTF-8 only the bytes past LogStart. When the log is now shorter than LogStart,
    ''' both Min calls give its length, so the count is 0 and the result is empty. A missing log
    ''' also gives the empty string every test asserts on.
    ''' </summary>
    Private Function NewErrors() As String
        If Not File.Exists(ErrorFile()) Then Return ""
        Dim b = File.ReadAllBytes(ErrorFile())
        Return Text.Encoding.UTF8.GetString(b, CInt(Math.Min(LogStart, b.Length)), CInt(b.Length - Math.Min(LogStart, b.Length)))
    End Function

    ''' <summary>custom\cust.txt as the customer's installation has it: the template with the given lines changed.</summary>
    Private Sub Custom(ParamArray lines As String())
        ' Always starts from the template cust_orig.bps, so each call replaces cust.txt whole and
        ' no switch set by an earlier test carries over. Custom() with no lines writes the
        ' template unchanged.
        Dim text = File.ReadAllText(Path.Combine(Bin, "custom", "cust_orig.bps"))
        For Each l In lines
            ' The setting's name is the text before the first '='; for example
            ' "v_Calvatec_ProfitniCentar = 456" gives v_Calvatec_ProfitniCentar. A name with no
            ' "name = " line in the template leaves the text as it was.
            Dim name = l.Split("="c)(0).Trim()
            ' Replaces every whole line that starts with "name = ", since multiline mode makes ^
            ' match at each line start. Dollar signs are doubled because Regex.Replace reads $ in
            ' a replacement as a group reference.
            text = System.Text.RegularExpressions.Regex.Replace(text, "(?m)^" & name & " = [^\r\n]*", l.Replace("$", "$$"))
        Next
        File.WriteAllText(Path.Combine(Bin, "custom", "cust.txt"), text)
    End Sub

#Region "the user's hands"
    Private Shared Sub Key(c As Control, k As Keys)
        ' Calls the control's protected OnKeyDown by reflection, so its KeyDown handlers run as
        ' for a pressed key, without the control needing focus. DoEvents then runs whatever those
        ' handlers posted to the message queue.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {New KeyEventArgs(k)})
        Application.DoEvents()
    End Sub

    Private Shared Function Ctl(Of T As Control)(owner As Control, name As String) As T
        ' Searches the whole control tree under owner and returns the first control with that
        ' name. A missing name throws at the (0) index, which fails the answer it runs in.
        Return CType(owner.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Press(owner As Control, name As String)
        Dim b = Ctl(Of Control)(owner, name)
        ' Raises Click through the protected OnClick, as a click on the button does, for any kind
        ' of control. It then lets the queued messages run.
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>Makes the grid row whose column holds the value the active one, as a click on it does.</summary>
    Private Shared Sub PickRow(owner As Control, column As String, value As String, Optional grid As String = "UltraGrid_Main")
        Dim g = Ctl(Of UltraGrid)(owner, grid)
        For i = 0 To g.Rows.Count - 1
            ' Compares the cell's string form, so a value must be given as its Convert.ToString
            ' text. Only the first matching row is activated.
            If Convert.ToString(g.Rows(i).Cells(column).Value) = value Then g.Rows(i).Activate() : Return
        Next
        ' A missing row throws, and Korisnik then records it as unexpected for the window being
        ' answered.
        Throw New Exception(grid & ": no row with " & column & " = " & value)
    End Sub

    Private Shared Function Rows(owner As Control, column As String, Optional grid As String = "UltraGrid_Main") As String()
        Dim g = Ctl(Of UltraGrid)(owner, grid)
        ' Returns each row's cell in the column as a string, top to bottom in the grid's current
        ' order. The tests compare these lists to see the filtering and the sorting.
        Return Enumerable.Range(0, g.Rows.Count).Select(Function(i) Convert.ToString(g.Rows(i).Cells(column).Value)).ToArray()
    End Function

    ''' <summary>A period chosen in the program's period window.</summary>
    Private Sub Period(od As Date, [do] As Date)
        ' Only registers the answer. The period window must be opened by a later action, and
        ' answers of one window type are used in the order they were registered.
        U.Answer("frm_Pub_SELECT_PERIOD", Sub(f)
                                              Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, "UltraCalCombo_Datum_START").Value = od
                                              Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, "UltraCalCombo_Datum_END").Value = [do]
                                              Press(f, "UltraButton_OK")
                                          End Sub)
    End Sub

    ''' <summary>A real mouse click (xdotool on the X screen) at a screen point; the events it raises are then handled.</summary>
    Private Shared Sub MouseClick(p As Point)
        ' --sync makes xdotool wait until the pointer has reached the point before it clicks, and
        ' the test waits for the process to end.
        Using x = Process.Start(New ProcessStartInfo("xdotool", "mousemove --sync " & p.X & " " & p.Y & " click 1") With {.UseShellExecute = False})
            x.WaitForExit()
        End Using
        ' About 300 ms of message handling (ten rounds of 30 ms), so the click's mouse events
        ' reach the form and their handlers run before the caller goes on.
        For i = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(30)
        Next
    End Sub

    ''' <summary>The visible items of the open drop-down menus, with the screen point of each one's middle.</summary>
    Private Shared Function MenuItems() As Dictionary(Of String, Point)
        Dim items As New Dictionary(Of String, Point)
        ' ToolStripManager keeps weak references to every tool strip in a private static list.
        ' Read by reflection, that list yields the drop-downs that are open now.
        Dim strips = CType(GetType(ToolStripManager).GetField("toolstrips", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), List(Of WeakReference))
        For Each strip In strips.ToList()
            Dim d = TryCast(strip.Target, ToolStripDropDown)
            ' A collected strip leaves a Nothing target, and a hidden drop-down is a menu that
            ' isn't open; both are skipped.
            If d Is Nothing OrElse Not d.Visible Then Continue For
            For Each it As ToolStripItem In d.Items
                ' Keyed by text, so of two visible items with the same text the later one wins.
                ' The point is the item's middle: bounds at X 0 with width 100 give X 50, which is
                ' then turned into screen coordinates.
                If it.Visible Then items(it.Text) = d.PointToScreen(New Point(it.Bounds.X + it.Bounds.Width \ 2, it.Bounds.Y + it.Bounds.Height \ 2))
            Next
        Next
        Return items
    End Function

    ''' <summary>The back office's Servis button "Vanjski sustavi" clicked, and in its menu the given item: the items of the
    ''' open menus (the item's own menu when it has one).</summary>
    Private Shared Function OpenExternalMenu(item As String) As Dictionary(Of String, Point)
        Dim button = memfrm_frmMain.UC_Admin.Controls.Find("udd_ser_ext_sustavi", True)(0)
        ' Clicks 20 pixels in from the button's left edge at half its height, a point inside the
        ' button, which opens its drop-down.
        MouseClick(button.PointToScreen(New Point(20, button.Height \ 2)))
        Dim first = MenuItems()
        ' An item not found in the first menu isn't clicked, and the same menus are read again. A
        ' found item is clicked to open its own submenu, whose items join the result.
        If first.ContainsKey(item) Then MouseClick(first(item))
        Return MenuItems()
    End Function

#End Region

    ''' <summary>The program started behind the licence check, the back office open; two article groups, three articles,
    ''' a supplier and two receipts of today saved through the program's own database calls.</summary>
    Private Sub StartBackOffice()
        ' the culture mod_STARTUP.main sets before the splash: comma decimals, dotted dates
        Dim c As New Globalization.CultureInfo("hr-HR", True)
        c.NumberFormat.NumberDecimalSeparator = "," : c.NumberFormat.NumberGroupSeparator = "."
        c.DateTimeFormat.ShortDatePattern = "dd.MM.yyyy" : c.DateTimeFormat.LongDatePattern = "dd.MM.yyyy HH:mm:ss"
        ' Set on the test's thread before the program starts, so numbers print with decimal
        ' commas. The asserted texts such as 2,4 and 2,50 depend on it.
        Threading.Thread.CurrentThread.CurrentCulture = c
        StartProgramBehindLicence()
        ' Created after the program has started; from here on each modal window is answered,
        ' confirmed, left alone or counted as unexpected.
        U = New Korisnik
        ' The returned group ids go into the articles below. The receipts refer to articles by the
        ' ids 1, 2 and 3, and the assertions read these as Kruh, Kifla and Sok, in this order.
        Dim pekara = var_DatabaseObject.DBase_Insert_GRUPA_ARTIKALA("Pekarski proizvodi", 1)
        Dim pica = var_DatabaseObject.DBase_Insert_GRUPA_ARTIKALA("Pića", 2)
        ' Each tuple holds the code, the name, the group id, cijena_vpc and cijena_mpc_1.
        For Each a In {("1", "Kruh", pekara, 2.0, 2.5), ("2", "Kifla", pekara, 0.5, 0.8), ("3", "Sok", pica, 1.5, 3.0)}
            var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = a.Item1, .naziv = a.Item2, .jmj = "kom", .pdv_id = 1,
                .cijena_vpc = a.Item4, .cijena_mpc_1 = a.Item5, .grupa_id = a.Item3, .active = True, .Kategorija_ID = 1})
        Next
        ' The supplier that GoodsReceipt refers to as id 1.
        var_DatabaseObject.DBase_Insert_DOBAVLJACI(New cls_osn_DOBAVLJAC_Item With {.Naziv = "Mlin d.o.o."})
        memfrm_frmMain.Show()
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR()
        ' Lets the start screen finish showing before the test acts on it.
        Application.DoEvents()
    End Sub

    ''' <summary>A receipt of today, cash or card, saved as the cashier's closing saves it.</summary>
    Private Shared Function Receipt(minute As Integer, card As Boolean, ParamArray lines As (id As Integer, qty As Double, price As Double)()) As cls_main_RACUN
        ' Builds the bill as the cashier's screen would hold it and saves it with the call the
        ' closing uses. It then reads the bill back by id, so the caller gets the stored receipt
        ' with its number.
        Dim r As New cls_main_RACUN
        For Each l In lines
            Dim row = r.StavkeRacunaDTable.NewRow()
            row("rs_artikal_id_fk") = l.id : row("rs_kolicina") = l.qty : row("rs_cijena") = l.price : row("rs_cijena_bez_popusta") = l.price
            ' rs_pdv is 0.2 of the VAT-inclusive amount, which is the 25% VAT contained in it. For
            ' example, 2 x 2,50 = 5,00 holds 1,00, the VAT in the first CSV line asserted later.
            row("rs_iznos") = l.qty * l.price : row("rs_iznos_bez_popusta") = l.qty * l.price : row("rs_pdv") = l.qty * l.price * 0.2
            row("rs_gpdv_id_fk") = 1 : row("gpdv_postotak") = 25.0 : row("gpdv_type") = 1 : row("rs_popust") = 0.0
            row("rs_pov_naknada") = 0.0 : row("rs_tot_pov_naknada") = 0.0
            r.StavkeRacunaDTable.Rows.Add(row)
        Next
        ' The totals follow the lines: (1, 2, 2.5) and (3, 1, 3.0) give 5,00 + 3,00 = 8,00 with
        ' VAT 1,60. That 8,00 is the UKUPNO asserted on the printout.
        r.Total_Ukupno = lines.Sum(Function(l) l.qty * l.price) : r.Total_Bez_Popusta = r.Total_Ukupno : r.Total_PDV = r.Total_Ukupno * 0.2
        ' Card and cash differ in four fields: payment id 2 or 1, the name, main category 1 or 2,
        ' and the fiscal mark K or G. The whole amount goes to the first payment.
        r.Racun_Placanje_ID = If(card, 2, 1) : r.Racun_Placanje_Name = If(card, "Kartica", "Gotovina") : r.Racun_Placanje_MainCategory_ID = If(card, 1, 2)
        r.Racun_Placanje_1_ID = r.Racun_Placanje_ID : r.Racun_Placanje_1_Name = r.Racun_Placanje_Name : r.Racun_Placanje_1_IZNOS = r.Total_Ukupno
        ' The minute sets the time of day: minute 1 is 00:01 and minute 61 is 01:01, which the
        ' hour filter in the receipt list test tells apart.
        r.Djelatnik_ID = 1 : r.Djelatnik_Name = "Admin" : r.Kasa_ID = 1 : r.Nadnevak_Vrijeme = Today.AddMinutes(minute) : r.Nadnevak_Dan = Today
        r.Fisk_ozn_pos_pros = varConfig_FISKALIZACIJA.v_PoslProstor : r.Fisk_ozn_nap_uredaja = "1" : r.Fisk_fis_np = If(card, "K", "G")
        ' Thirty-one letters plus the minute give each receipt its own code, 32 characters for
        ' minutes 1 to 9. The JIR is a new GUID, so each printout can be matched to its receipt.
        r.Fisk_Type = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1 : r.Fisk_zastitni_kod = New String("a"c, 31) & minute : r.Fisk_fis_jir = Guid.NewGuid().ToString()
        Return var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(var_DatabaseObject.DBase_Djelatnik_Insert_RACUN_ALL(r).Racun_ID)
    End Function

    ''' <summary>Handles the events until the back office's work in the background has shown its result (at most 30 s).</summary>
    Private Shared Sub WaitFor(done As Func(Of Boolean))
        ' Gives up silently after 30 seconds; the caller's next assertion then fails on whatever
        ' is missing.
        Dim limit = Now.AddSeconds(30)
        Do Until done() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Sub Tool(key As String)
        Dim admin = memfrm_frmMain.UC_Admin
        ' Calls the back office's private ToolClick handler by reflection with the tool of that
        ' key, as a click on the toolbar tool would raise it. The tool doesn't need to be on
        ' screen.
        GetType(UserControl_ADMINISTRATOR).GetMethod("UltraToolbarsManager_ToolClick", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(admin, {admin.UltraToolbarsManager, New ToolClickEventArgs(admin.UltraToolbarsManager.Tools(key))})
        Application.DoEvents()
    End Sub

    ''' <summary>A goods receipt of today from the supplier: 10 x Kruh bought at 2,00, sold at 3,75 (VPC 3,00), saved as the
    ''' warehouse saves it.</summary>
    Private Shared Sub GoodsReceipt()
        ' The header totals match the single line: 10 x 2,00 = 20,00 net, plus 5,00 VAT at 25%,
        ' makes 25,00. The new price 3,00 is 3,75 with VAT, so the stock is charged 30,00 + 7,50 =
        ' 37,50, and the margin is 10 x 1,00 = 10,00, the value the goods receipt list shows.
        Dim p As New cls_sklad_PRIMKA_Item With {.Broj = "R-77", .RedniBrojUSistemu = 1, .Status = True, .Time = Today,
            .Time_Knjizenja = Today, .Time_Dospijece = Today.AddDays(30), .Napomena = "", .StornoSign = "", .Proknjizeno = True,
            .Iznos_Netto = 20, .Iznos_PDV = 5, .Iznos_Total = 25, .Iznos_MARZA = 10,
            .Iznos_Zaduzenje_Netto = 30, .Iznos_Zaduzenje_PDV = 7.5, .Iznos_Zaduzenje_Total = 37.5}
        ' The supplier saved in StartBackOffice.
        p.Dobavljac.ID = 1
        Dim t As New DataTable
        Dim values As New Dictionary(Of String, Object) From {
            {"ps_ar_id_fk", 1}, {"ps_ar_kolicina", 10.0}, {"ps_ar_cijena_vpc_osn", 2.0}, {"ps_ar_rabat", 0.0}, {"ps_ar_cijena_vpc", 2.0},
            {"ps_ar_pdv_id_fk", 1}, {"ps_ar_cijena_mpc", 2.5}, {"ps_ar_zavisni_trosak_vpc", 0.0}, {"ps_tot_osnovica", 20.0}, {"ps_tot_pdv", 5.0},
            {"ps_tot_ukupno", 25.0}, {"ps_old_vpc", 2.0}, {"ps_old_pdv_id_fk", 1}, {"ps_old_mpc", 2.5}, {"ps_calc_marza_JMJ", 1.0},
            {"ps_calc_marza_percent", 50.0}, {"ps_calc_marza_ukupno", 10.0}, {"ps_calc_vpc", 3.0}, {"ps_calc_pdv_id_fk", 1}, {"ps_calc_mpc", 3.75},
            {"ps_zaduzenje_vpc", 30.0}, {"ps_zaduzenje_pdv", 7.5}, {"ps_zaduzenje_mpc", 37.5}, {"ps_pov_naknada", 0.0}, {"ps_tot_pov_naknada", 0.0}}
        For Each kv In values
            ' Each column's type is the type of its value: Integer for the ids and Double for the
            ' amounts. Keys and Values of one dictionary enumerate in the same order, so each
            ' value lands in its own column.
            t.Columns.Add(kv.Key, kv.Value.GetType())
        Next
        t.Rows.Add(values.Values.ToArray())
        p.ArtikliList_DTable = t : p.ArtikliList_DView = t.DefaultView
        ' A positive id shows that the save worked.
        Assert.True(var_DatabaseObject.DBase_Skladiste_Insert_PRIMKA(p).ID > 0)
    End Sub

    ''' <summary>The file dialog answered as a user does: the file name typed (or the one offered kept), Save.</summary>
    Private Sub SaveAs(Optional fileName As String = Nothing)
        ' DialogForm is the type name of the file dialog's window. Only the answer is registered
        ' here; the dialog opens with a later action.
        U.Answer("DialogForm", Sub(d)
                                   FolderViewFilled(d)
                                   Dim all = Descendants(d).ToList()
                                   If fileName IsNot Nothing Then
                                       ' The file name box is the editable combo of exactly the
                                       ' ComboBox type. The exact type test leaves out other combo
                                       ' kinds in the dialog.
                                       all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox)).Text = fileName
                                   End If
                                   ' The Save button's text may carry an '&' mnemonic, which is
                                   ' removed before comparing.
                                   all.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
                               End Sub)
    End Sub

    ''' <summary>
    ''' Walks the whole tree depth first, yielding each control before its children.
    ''' </summary>
    Private Shared Iterator Function Descendants(c As Control) As IEnumerable(Of Control)
        For Each x As Control In c.Controls
            Yield x
            For Each y In Descendants(x)
                Yield y
            Next
        Next
    End Function

    <Fact>
    Public Sub Calvatec_functions_work_on_saved_receipts()
        ' The folder ends with a separator because the program's message, asserted below, joins it
        ' directly with the file name PP1_1_.
        Dim csvDir = Path.Combine(Work, "csv") & "/"
        Directory.CreateDirectory(csvDir)
        Dim backup = Path.Combine(Work, "backup.sh")
        ' A shell script that only creates backup.done; that file proves the transfer ran the
        ' backup program. chmod makes the script executable.
        File.WriteAllText(backup, "#!/bin/sh" & vbLf & "touch " & Path.Combine(Work, "backup.done") & vbLf)
        Process.Start("chmod", "+x " & backup).WaitForExit()
        Custom("v_Calvatec_IsUsed = True", "v_Calvatec_ProfitniCentar = 456", "v_Calvatec_Default_Folder = " & csvDir, "v_Calvatec_Backup_Bat = " & backup)
        StartBackOffice()
        Dim r1 = Receipt(1, False, (1, 2, 2.5), (3, 1, 3.0))
        Dim r2 = Receipt(2, True, (2, 3, 0.8))
        GoodsReceipt()
        Dim printFile = Path.Combine(Bin, "log", "bcprint.txt")
        ' Length of the printer output before this test. Only the bytes after it are checked, as
        ' with the error log.
        Dim printStart = If(File.Exists(printFile), New FileInfo(printFile).Length, 0)

        ' Each answer adds a line, so the order of seen is the order the windows were answered. It
        ' is compared with the expected list at the end.
        Dim seen As New List(Of String)
        ' Each window the main screen opens is registered inside this answer, before the press
        ' that opens it. Windows of one type, such as the period window, take that type's answers
        ' in registration order.
        U.Answer("frm_Custom_CALVATEC_Main", Sub(m)
                                                 ' a CSV of a chosen period, saved where the user confirms
                                                 Period(Today, Today)
                                                 SaveAs()
                                                 ' Creating the CSV uses the two answers registered
                                                 ' just above: the period window and the file dialog.
                                                 Press(m, "UltraButton_Create_CSV")
                                                 ' the transfer: today's CSV into the default folder, then the backup program
                                                 Press(m, "UltraButton_Prijenos_CSV")
                                                 ' the margin report
                                                 U.Answer("frm_Skladiste_Report_RUC_Query", Sub(q) Press(q, "UltraButton_OK"))
                                                 U.Answer("frm_Custom_CALVATEC_Ruc", Sub(f)
                                                                                        Dim g = Ctl(Of UltraGrid)(f, "UltraGrid_Main")
                                                                                        For i = 0 To g.Rows.Count - 1
                                                                                            seen.Add("ruc " & CStr(g.Rows(i).Cells("ar_naziv").Value) & " " & CDbl(g.Rows(i).Cells("rest_prodana_kolicina").Value) & " " & CDbl(g.Rows(i).Cells("rest_ukupno_prodaja_mpc").Value) & " " & CDbl(g.Rows(i).Cells("rest_ukupno_ruc").Value))
                                                                                        Next
                                                                                        Key(f, Keys.Escape)
                                                                                    End Sub)
                                                 ' Uses both answers above: the query window is
                                                 ' confirmed and the margin grid is read. The
                                                 ' expected ruc lines carry the sums of the saved
                                                 ' receipts, for example Kifla 3 x 0,80 = 2,4.
                                                 Press(m, "UltraButton_RUC")
                                                 ' receipts of an article group, each printed on the POS printer
                                                 U.Answer("frm_Pub_LIST_SELECT_MEDIUM", Sub(l)
                                                                                           PickRow(l, "ga_name", "Pekarski proizvodi")
                                                                                           Press(l, "UltraButton_OK")
                                                                                       End Sub)
                                                 Period(Today, Today)
                                                 ' The list of receipts that hold an article of the
                                                 ' bakery group: r1 (Kruh) and r2 (Kifla), so both
                                                 ' headers appear.
                                                 U.Answer("frm_Custom_CALVATEC_Racuni_Zaglavlje_Grupa_Lista", Sub(f)
                                                                                                                 seen.Add("zaglavlja " & String.Join(",", Rows(f, "rz_broj_full")))
                                                                                                                 ' the second receipt clicked with the mouse, and its content shown
                                                                                                                 Dim g As DataGridView = Ctl(Of UltraGrid)(f, "UltraGrid_Main")
                                                                                                                 Dim cell = g.Columns.Cast(Of DataGridViewColumn).Select(Function(c) g.GetCellDisplayRectangle(c.Index, 1, True)).OrderByDescending(Function(c) c.Width).First() ' a cell in view
                                                                                                                 ' The click selects the second row; its number and
                                                                                                                 ' selected state are then read back from the grid.
                                                                                                                 MouseClick(g.PointToScreen(New Point(cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2)))
                                                                                                                 seen.Add("odabran " & CStr(Ctl(Of UltraGrid)(f, "UltraGrid_Main").ActiveRow.Cells("rz_broj_full").Value) & " " & Ctl(Of UltraGrid)(f, "UltraGrid_Main").ActiveRow.Selected)
                                                                                                                 U.Answer("frm_Pregledi_RACUN_Item", Sub(d)
                                                                                                                                                         seen.Add("sadrzaj " & CType(d, frm_Pregledi_RACUN_Item).CurrentBill.Racun_Full_Nr)
                                                                                                                                                         Key(d, Keys.Escape)
                                                                                                                                                     End Sub)
                                                                                                                 ' The contents window opens for the active row, so
                                                                                                                 ' the receipt shown is the one just clicked.
                                                                                                                 Press(f, "UltraButton_PregledSadrzaja")
                                                                                                                 ' the order chosen with a click on "by amount"
                                                                                                                 U.Answer("frm_Pub_LIST_SELECT_SORTBY", Sub(o)
                                                                                                                                                            Dim sg As DataGridView = Ctl(Of UltraGrid)(o, "UltraGrid_Main")
                                                                                                                                                            Dim r = Array.IndexOf(Rows(o, "SortByName"), str_SortBy_IZNOS)
                                                                                                                                                            Dim c = sg.GetCellDisplayRectangle(sg.Columns("SortByName").Index, r, True)
                                                                                                                                                            MouseClick(sg.PointToScreen(New Point(c.X + c.Width \ 2, c.Y + c.Height \ 2)))
                                                                                                                                                        End Sub)
                                                                                                                 ' By amount, the 2,40 receipt comes before the 8,00
                                                                                                                 ' one, hence the expected order 2-PP1-1,1-PP1-1.
                                                                                                                 Press(f, "UltraButton_Redoslijed")
                                                                                                                 seen.Add("po iznosu " & String.Join(",", Rows(f, "rz_broj_full")))
                                                                                                                 ' Prints each receipt of the list on the POS
                                                                                                                 ' printer; the printer file is checked after the
                                                                                                                 ' test.
                                                                                                                 Press(f, "UltraButton_TisakRacuna")
                                                                                                                 Key(f, Keys.Escape)
                                                                                                             End Sub)
                                                 Press(m, "UltraButton_ListaRacuna_GrupaArtikala")
                                                 ' receipt items of an article group
                                                 U.Answer("frm_Pub_LIST_SELECT_MEDIUM", Sub(l)
                                                                                           PickRow(l, "ga_name", "Pekarski proizvodi")
                                                                                           Press(l, "UltraButton_OK")
                                                                                       End Sub)
                                                 Period(Today, Today)
                                                 U.Answer("frm_Custom_CALVATEC_Racuni_Stavke_Grupa_Lista", Sub(f)
                                                                                                              ' Only bakery items are listed: Kruh from r1 and
                                                                                                              ' Kifla from r2. Sok is in the drinks group.
                                                                                                              seen.Add("stavke " & String.Join(",", Rows(f, "ar_naziv")))
                                                                                                              Key(f, Keys.Escape)
                                                                                                          End Sub)
                                                 Press(m, "UltraButton_StavkeRacuna_GrupaArtikala")
                                                 ' goods receipts with their margin, one opened and printed on A4 (PDF)
                                                 Period(Today, Today)
                                                 U.Answer("frm_Custom_CALVATEC_Primke_Lista", Sub(f)
                                                                                                 ' The goods receipt's number and its margin, 10, as
                                                                                                 ' saved in GoodsReceipt.
                                                                                                 seen.Add("primke " & String.Join(",", Rows(f, "pr_broj")) & " " & String.Join(",", Rows(f, "add_marza_value")))
                                                                                                 PickRow(f, "pr_broj", "R-77")
                                                                                                 U.Answer("frm_Custom_CALVATEC_Primka_Item", Sub(i)
                                                                                                                                                seen.Add("primka " & String.Join(",", Rows(i, "ar_naziv")))
                                                                                                                                                U.Answer("frm_Pub_PRINT_A4", Sub(a)
                                                                                                                                                                                 ' The PDF's save dialog is answered with a name in
                                                                                                                                                                                 ' the scratch folder, and the file is later read
                                                                                                                                                                                 ' back as a PDF.
                                                                                                                                                                                 SaveAs(Path.Combine(Work, "primka.pdf"))
                                                                                                                                                                                 Press(a, "btn_pdf")
                                                                                                                                                                                 Key(a, Keys.Escape)
                                                                                                                                                                             End Sub)
                                                                                                                                                Press(i, "UltraButton_Tisak_A4")
                                                                                                                                                ' The Excel export's dialog keeps the offered name,
                                                                                                                                                ' and the last assertion finds the file in csvDir.
                                                                                                                                                SaveAs()
                                                                                                                                                Press(i, "UltraButton_Excel")
                                                                                                                                                Key(i, Keys.Escape)
                                                                                                                                            End Sub)
                                                                                                 Press(f, "UltraButton_DetaljiPrimke")
                                                                                                 Key(f, Keys.Escape)
                                                                                             End Sub)
                                                 Press(m, "UltraButton_Primke_Lista")
                                                 Key(m, Keys.Escape)
                                             End Sub)
        ' the user's clicks: Servis, Vanjski sustavi, Eksterne funkcije (or Vanjski sustavi), Calvatec
        Dim menu = OpenExternalMenu(str_UC_Admin_tool_ser_EXTERNE_FUNKCIJE)
        ' When the variant's item isn't among the opened menus, it sits under the other submenu.
        ' Clicking that submenu opens one more menu, which is read again.
        If Not menu.ContainsKey(str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI_CALVATEC) Then
            MouseClick(menu(str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI))
            menu = MenuItems()
        End If
        MouseClick(menu(str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI_CALVATEC))

        ' No window may have been unexpected, and the error log must not have grown. The logged
        ' text serves as the failure message.
        Assert.Empty(U.Unexpected)
        Dim logged = NewErrors()
        Assert.True(logged = "", logged)
        Dim dan = Today.ToString("dd.MM.yyyy")
        ' The expected lines are in answering order. Kruh 2 5 is two at 2,50, and Sok 1 3 is one
        ' at 3,00.
        Assert.Equal({"ruc Kruh 2 5 0", "ruc Kifla 3 2,4 1,92", "ruc Sok 1 3 2,4", "zaglavlja 1-PP1-1,2-PP1-1", "odabran 2-PP1-1 True", "sadrzaj 2-PP1-1", "po iznosu 2-PP1-1,1-PP1-1", "stavke Kruh,Kifla",
                      "primke R-77 10", "primka Kruh"}, seen.ToArray())
        ' the CSV made for the period and the one transferred hold the same lines (appended when in the same minute)
        Dim csvLines = Directory.GetFiles(csvDir, "PP1_1_*.csv").SelectMany(Function(f) File.ReadAllLines(f, Text.Encoding.GetEncoding(1250))).ToList()
        For Each l In {"PP1;1;456;1;" & dan & ";00:01;1;Kruh;kom;2,00;2,00;2,50;1,00;5,00;0,00;0,00;;;",
                       "PP1;1;456;1;" & dan & ";00:01;3;Sok;kom;1,00;0,00;3,00;0,60;3,00;0,00;0,00;;;",
                       "PP1;1;456;2;" & dan & ";00:02;2;Kifla;kom;3,00;0,00;0,80;0,48;2,40;0,00;0,00;;;"}
            ' Each line must appear twice, once from the period CSV and once from the transfer:
            ' three lines for the two receipts, six in all. Profit centre 456 comes from cust.txt,
            ' 00:01 and 00:02 are the receipts' minutes, and Kifla's 0,48 is 0,2 x 2,40.
            Assert.Equal(2, csvLines.Where(Function(x) x = l).Count())
        Next
        Assert.Equal(6, csvLines.Count)
        Assert.Contains(U.Messages, Function(m) m.StartsWith("Akcija kreiranja CSV datoteke " & csvDir & "PP1_1_"))
        Assert.Contains("Akcija prijenosa CSV datoteke uspješno završena.", U.Messages)
        ' The PDF confirmation is the message constant, a line break, and the file path followed
        ' by a dot.
        Assert.Contains(str_PDF_MsgBox_FILE_CREATED & vbNewLine & Path.Combine(Work, "primka.pdf") & ".", U.Messages)
        Assert.True(File.Exists(Path.Combine(Work, "backup.done")), "the backup program ran")
        ' each receipt of the group printed on the POS printer, as a copy
        Dim bytes = File.ReadAllBytes(printFile)
        ' Only the printer output this test produced.
        Dim printed = Text.Encoding.UTF8.GetString(bytes, CInt(printStart), CInt(bytes.Length - printStart))
        ' The receipt heading, its Kruh line (2,50 x 2 = 5,00), the total and the JIR made in
        ' Receipt tie this printout to r1.
        Assert.Matches("Račun broj: 1-PP1-1[\s\S]*1 - Kruh +2,50 +2,000 +5,00[\s\S]*UKUPNO EUR: +8,00[\s\S]*JIR: " & r1.Fisk_fis_jir, printed)
        Assert.Matches("Račun broj: 2-PP1-1[\s\S]*2 - Kifla +0,80 +3,000 +2,40[\s\S]*JIR: " & r2.Fisk_fis_jir, printed)
        ' Splitting on the copy caption gives one piece more than the caption's occurrences, so
        ' this means two copies, one for each listed receipt.
        Assert.Equal(2, printed.Split({str_PRINT_Cap_KOPIJA}, StringSplitOptions.None).Length - 1)
        ' the goods receipt on A4 (PDF) and in Excel
        Assert.StartsWith("%PDF", File.ReadAllText(Path.Combine(Work, "primka.pdf")))
        Assert.Contains("Kruh", File.ReadAllText(Path.Combine(csvDir, "Pp1_1_primka_r-77.xls")))
    End Sub

    ''' <summary>The cashier's PC screen (program type PC, as the licence sets it), an employee with the PIN 11.</summary>
    Private Sub StartCashier(Optional started As Boolean = False)
        ' started:=True keeps a back office that is already running in the test.
        If Not started Then StartBackOffice()
        ' The main form is disposed and rebuilt through the splash screen's start-up steps, so it
        ' is built anew for program type PC.
        memfrm_frmMain.Dispose()
        varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC
        Using s As New frm_Pub_SPLASHSCREEN_MAIN
            s.mod_startup_Init_MEMORY_OBJECTS()
            s.mod_startup_Init_MAIN_FORM()
        End Using
        ' the company as its licence carries it (fiscalisation needs its OIB)
        varConfig_LICENCE_MAIN.str_CONFIG_CompanyOIB = "12345678903"
        varConfig_LICENCE_MAIN.str_CONFIG_CompanyName = "PEKARA D.O.O."
        ' The working licence is a clone of the main one, so the clone is made after the company
        ' data are set. The clone's program type is then set to PC again.
        varConfig_LICENCE_WORK = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)
        varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC
        ' The employee whose PIN 11 is typed below.
        var_DatabaseObject.DBase_Insert_DJELATNIK(New cls_osn_DJELATNIK_Item With {.Naziv = "Ana", .OIB = "12345678903", .Lozinka = "11", .Oznaka = "A", .Aktivan = True, .Status = "D"})
        memfrm_frmMain.Show()
        ' Leaves the control centre for the login screen, where the PIN is typed.
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
        Application.DoEvents()
        memfrm_frmMain.UC_Login.TextBox_password.Text = "11"
        ' Enter on the main form submits the login; the cashier screen must be visible afterwards.
        Key(memfrm_frmMain, Keys.Enter)
        Assert.True(memfrm_frmMain.UC_Djelatnik.Visible)
    End Sub

    ''' <summary>A code typed into the bill's entry cell, then Enter.</summary>
    Private Shared Sub Code(code As String)
        Dim g = Ctl(Of UltraGrid)(memfrm_frmMain.UC_Djelatnik, "UltraGrid_Main")
        ' Without an active cell in the grid's add row, an Enter moves there first. The first
        ' character's key press puts the cell into editing, the whole code then replaces the
        ' editor's text, and Enter through ProcessDialogKey commits it, as typing and pressing
        ' Enter do.
        If g.ActiveCell Is Nothing OrElse Not g.ActiveCell.Row.IsAddRow Then Key(g, Keys.Enter)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {New KeyPressEventArgs(code(0))})
        CType(g.EditingControl, TextBox).Text = code
        g.GetType().GetMethod("ProcessDialogKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {Keys.Enter})
        Application.DoEvents()
    End Sub

    ''' <summary>A bakery option chosen from the cashier's F2 menu.</summary>
    Private Sub BakeryOption(button As String)
        ' Registered before F2. With this variant switched on, F2 opens the bakery options window,
        ' where the given button is pressed.
        U.Answer("frm_Custom_SOLSATO_Djelatnik_Opcije", Sub(f) Press(f, button))
        Key(memfrm_frmMain, Keys.F2)
    End Sub

    <Fact>
    Public Sub Solsato_bakery_menu_of_the_cashier_and_the_bakery_module_with_the_programs_settings()
        ' A database name for this run only, so repeated runs don't use the same database.
        Dim ext = "BPT_pekara_" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Created through the master database; the Finally below drops it whatever the test's
        ' outcome.
        Dim master As New cls_db_DATABASE_API(DbSettings("master", 0).v_CONNECTION_STRING) With {.SQL = "CREATE DATABASE " & ext}
        master.InitializeCommand_SQLscript() : master.ExecuteStoredProcedure() : master.Dispose()
        Try
            ' Settings for the new database; its host, user and password fill the variant's
            ' external database switches.
            Dim host = DbSettings(ext, 0)
            Custom("v_PekHrst_IsUsed = True", "v_PekHrst_PROGRAM_ID = 7", "v_PekHrst_PROGRAM_TYPE = 2",
                   "v_PekHrst_EXTERNAL_DB_HOST = " & host.DBase_HOST, "v_PekHrst_EXTERNAL_DB_NAME = " & ext,
                   "v_PekHrst_EXTERNAL_DB_USER = " & host.DBase_USER, "v_PekHrst_EXTERNAL_DB_PASSWORD = " & host.DBase_PASSWORD)
            StartCashier()
            Code("1")
            Code("3")
            ' Kruh 2,50 plus Sok 3,00 gives 5,50.
            Assert.Equal(5.5, memfrm_frmMain.UC_Djelatnik.v_Current_RACUN.Total_Ukupno, 2)

            ' a discount on the whole bill
            U.Answer("frm_Input_NUMBER", Sub(f)
                                             Ctl(Of TextBox)(f, "txt_value").Text = "10"
                                             Press(f, "UltraButton_OK")
                                         End Sub)
            BakeryOption("btn_Option_BillDiscount")
            ' 10% off 5,50 is 0,55, which leaves 4,95.
            Assert.Equal(4.95, memfrm_frmMain.UC_Djelatnik.v_Current_RACUN.Total_Ukupno, 2)

            ' the calculator
            Dim calculator = False
            U.Answer("frm_Service_Info_KALKULATOR", Sub(f)
                                                        calculator = True
                                                        Key(f, Keys.Escape)
                                                    End Sub)
            BakeryOption("btn_Kalkulator")
            Assert.True(calculator)

            ' the bakery's head office: the module gets the program's settings and reaches both databases
            Dim info = ""
            U.Answer("frm_pub_MAIN", Sub(f)
                                         ' The connection check writes the program ID, the program
                                         ' type and the state of both databases into txt_Info,
                                         ' which is read before the window is cancelled.
                                         Press(f, "btn_ProvjeraVeze")
                                         info = Ctl(Of TextBox)(f, "txt_Info").Text
                                         f.DialogResult = DialogResult.Cancel
                                     End Sub)
            BakeryOption("btn_Option_Solsato_Centrala")
            ' These are the values that Custom set in cust.txt above.
            Assert.Contains("Program ID:      7", info)
            Assert.Contains("Tip programa:    2", info)
            Assert.Contains("Baza programa: veza u redu (" & var_Config_DBASE.DBase_DBASE_NAME & ")", info)
            Assert.Contains("Vanjska baza: veza u redu (" & ext & ")", info)

            ' the user leaves the bill for the login
            BakeryOption("btn_Option_ChangeUser")
            Assert.True(memfrm_frmMain.UC_Login.Visible)

            ' the administrator opens the bakery module from the back office's external systems
            memfrm_frmMain.UC_Login.TextBox_password.Text = "1234"
            Key(memfrm_frmMain, Keys.Enter)
            Assert.True(memfrm_frmMain.UC_Admin.Visible)
            ' The variant's tool must be visible in the back office with the switch on.
            ' With_the_switches_off_no_variant_shows checks the opposite case.
            Assert.True(memfrm_frmMain.UC_Admin.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_solsato").SharedProps.Visible)
            info = ""
            U.Answer("frm_pub_MAIN", Sub(f)
                                         info = Ctl(Of TextBox)(f, "txt_Info").Text
                                         Press(f, "btn_Izlaz")
                                     End Sub)
            ' Opens the module from the toolbar; its info must show the external host and
            ' database.
            Tool("tool_ser_pod_ext_sustavi_solsato")
            Assert.Contains("Vanjska baza:    " & host.DBase_HOST & " / " & ext, info)

            Assert.Empty(U.Unexpected)
            Dim logged = NewErrors()
        Assert.True(logged = "", logged)
        Finally
            ' Drops the test database even when an assertion above has failed.
            master = New cls_db_DATABASE_API(DbSettings("master", 0).v_CONNECTION_STRING) With {.SQL = "DROP DATABASE IF EXISTS " & ext}
            master.InitializeCommand_SQLscript() : master.ExecuteStoredProcedure() : master.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Belnerio_receipt_is_saved_with_the_chosen_date()
        ' With this switch, closing a bill first asks for its date.
        Custom("v_Belnerio_OdabirNadnevkaRacun = True")
        StartCashier()
        Dim chosen = Today.AddDays(-3)
        Code("1")
        U.Answer("frm_Pub_SELECT_DAY", Sub(f)
                                           Dim dan = Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, "UltraCalCombo_Datum_DAN")
                                           dan.Value = chosen
                                           ' Enter in the calendar combo confirms the chosen day.
                                           Key(dan, Keys.Enter)
                                       End Sub)
        ' F5 closes the bill, after which the login must show. If it doesn't, the collected
        ' messages become the failure text.
        Key(memfrm_frmMain, Keys.F5)
        Assert.True(memfrm_frmMain.UC_Login.Visible, String.Join("; ", U.Messages))
        Dim saved = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_SVI().ListaRacuna_DTable
        ' Exactly one receipt exists: the one just closed.
        Assert.Equal(1, saved.Rows.Count)
        Dim r = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(CInt(saved.Rows(0)("rz_id_pk")))
        ' Saved with the chosen day, three days back, and with Kruh's price of 2,50.
        Assert.Equal(chosen, r.Nadnevak_Vrijeme.Date)
        Assert.Equal(2.5, r.Total_Ukupno)
        Assert.Empty(U.Unexpected)
        Dim logged = NewErrors()
        Assert.True(logged = "", logged)
    End Sub

    <Fact>
    Public Sub With_the_switches_off_no_variant_shows()
        ' Uses the template unchanged; the test expects none of the variants to show then.
        Custom()
        StartBackOffice()
        For Each submenu In {str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI, str_UC_Admin_tool_ser_EXTERNE_FUNKCIJE}
            ' Each submenu is opened in turn. The external systems item must be there, and neither
            ' variant's item may be.
            Dim items = OpenExternalMenu(submenu)
            Assert.Contains(str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI, items.Keys)
            Assert.DoesNotContain(str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI_CALVATEC, items.Keys)
            Assert.DoesNotContain(str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI_SOLSATO, items.Keys)
            ' A click at the screen's top-left corner closes the open menus before the next round.
            MouseClick(New Point(5, 5))
        Next
        StartCashier(started:=True)
        ' F2 opens the cashier's own menu, and a receipt is closed with today's date without asking
        Dim menu = ""
        ' Records which window F2 opens. Any other window type would be cancelled and counted in
        ' Unexpected.
        U.Answer("frm_Djelatnik_OPCIJE", Sub(f)
                                                    menu = f.GetType().Name
                                                    Key(f, Keys.Escape)
                                                End Sub)
        Code("1")
        Key(memfrm_frmMain, Keys.F2)
        Assert.Equal("frm_Djelatnik_OPCIJE", menu)
        ' With the date switch off, F5 closes the bill at once. A day window opening here would
        ' have no answer and would show up in Unexpected.
        Key(memfrm_frmMain, Keys.F5)
        Dim saved = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_SVI().ListaRacuna_DTable
        Assert.Equal(Today, CDate(saved.Rows(0)("rz_vrijeme")).Date)
        Assert.Empty(U.Unexpected)
        Dim logged = NewErrors()
        Assert.True(logged = "", logged)
    End Sub

    ''' <summary>The daily report of sold articles by VAT group, from the back office's tool, laid out when shown.</summary>
    <Fact>
    Public Sub Sold_articles_by_VAT_group_report_lays_out_its_buttons_and_grid()
        Custom()
        StartBackOffice()
        Receipt(1, False, (1, 2, 2.5), (3, 1, 3.0))
        Dim layout As New List(Of String)
        ' Enter on the day combo accepts the day the combo offers.
        U.Answer("frm_Pub_SELECT_DAY", Sub(f) Key(Ctl(Of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)(f, "UltraCalCombo_Datum_DAN"), Keys.Enter))
        U.Answer("frm_Izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama",
                 Sub(f)
                     Application.DoEvents()
                     Dim bottom = Ctl(Of Control)(f, "Panel_Bottom_Buttons"), upDown = Ctl(Of Control)(f, "Panel_Buttons_UpDown")
                     ' each row of buttons fills the bottom panel's width, side by side without overlap
                     For Each row In {{"UltraButton_Graf", "UltraButton_Graf_Text", "UltraButton_Graf_All", "UltraButton_Graf_Plus", "UltraButton_Graf_Minus", "UltraButton_Graf_LeftAll", "UltraButton_Graf_Left", "UltraButton_Graf_Right", "UltraButton_Graf_RightAll"},
                                      {"UltraButton_PrikazZaglavlja", "UltraButton_Minus", "UltraButton_Plus", "UltraButton_Tisak", "UltraButton_Cancel", "", "", "", ""}}.Cast(Of String).Select(Function(n, i) (n, i \ 9)).GroupBy(Function(x) x.Item2)
                         Dim buttons = row.Where(Function(x) x.n <> "").Select(Function(x) Ctl(Of Control)(f, x.n)).ToList()
                         ' True when the first button starts at 0, the last ends at the panel's
                         ' client width, and no button starts before the previous one ends.
                         layout.Add("row fills the panel: " & (buttons.First().Left = 0 AndAlso buttons.Last().Right = bottom.ClientSize.Width AndAlso
                                    Enumerable.Range(1, buttons.Count - 1).All(Function(i) buttons(i).Left >= buttons(i - 1).Right)))
                     Next
                     ' the four paging buttons share the side panel's height
                     Dim pages = {"UltraButton_page_up", "UltraButton_up", "UltraButton_down", "UltraButton_page_down"}.Select(Function(n) Ctl(Of Control)(f, n)).ToList()
                     ' The last button's bottom may differ from the panel's client height by at
                     ' most 2 pixels, and no button may start above the previous one's bottom.
                     layout.Add("paging fills the side: " & (pages.First().Top = 0 AndAlso Math.Abs(pages.Last().Bottom - upDown.ClientSize.Height) <= 2 AndAlso
                                Enumerable.Range(1, 3).All(Function(i) pages(i).Top >= pages(i - 1).Bottom)))
                     ' All lines of the single receipt are in VAT group 1, which is shown as PDV
                     ' 25%.
                     layout.Add("grid: " & String.Join(",", Rows(f, "gpdv_name")))
                     Key(f, Keys.Escape)
                 End Sub)
        Tool("tool_izv_mat_dnev_ProdaniArtikli_po_pdv_grupama")
        ' The report is built in the background; the wait ends once the answer has run.
        WaitFor(Function() layout.Count > 0)
        Assert.Empty(U.Unexpected)
        Dim logged = NewErrors()
        Assert.True(logged = "", logged)
        Assert.Equal({"row fills the panel: True", "row fills the panel: True", "paging fills the side: True", "grid: PDV 25%"}, layout.ToArray())
    End Sub

    ''' <summary>The detailed receipt lists of the back office take the period with hours and the receipt numbers the
    ''' user enters (an empty number is refused), and list just those receipts.</summary>
    <Fact>
    Public Sub Receipt_lists_take_the_hours_and_the_receipt_numbers_entered()
        Custom()
        StartBackOffice()
        Receipt(1, False, (1, 2, 2.5))
        ' Receipt 1 is at 00:01 and receipt 2 at 01:01.
        Receipt(61, True, (2, 3, 0.8))
        Dim listed As New List(Of String)
        Dim refused As Boolean
        ' One answer serves both list windows: it records the numbers shown and closes the window.
        Dim list = Sub(f As Form)
                       listed.Add(String.Join(",", Rows(f, "rz_broj_full")))
                       Key(f, Keys.Escape)
                   End Sub
        U.Answer("frm_Pub_SELECT_PERIOD_WITH_TIME", Sub(f)
                                                        ' Hours 1 to 1 of today take in only the receipt of
                                                        ' 01:01, which is 2-PP1-1.
                                                        Ctl(Of TextBox)(f, "txt_hour_start").Text = "1"
                                                        Ctl(Of TextBox)(f, "txt_hour_end").Text = "1"
                                                        Press(f, "UltraButton_OK")
                                                    End Sub)
        U.Answer("frm_Pregledi_RACUN_List_Detaljno", list)
        Tool("tool_racuni_detail_vrijeme")
        WaitFor(Function() listed.Count = 1)
        U.Answer("frm_Pub_SELECT_PERIOD_BROJEVI_RACUNA", Sub(f)
                                                             ' An end number with the start left empty must be
                                                             ' refused, so the window stays up with no dialog
                                                             ' result. With the start set to 1, only receipt 1 is
                                                             ' listed.
                                                             Ctl(Of TextBox)(f, "txt_nr_end").Text = "1"
                                                             Press(f, "UltraButton_OK")
                                                             refused = f.Visible AndAlso f.DialogResult = DialogResult.None
                                                             Ctl(Of TextBox)(f, "txt_nr_start").Text = "1"
                                                             Press(f, "UltraButton_OK")
                                                         End Sub)
        U.Answer("frm_Pregledi_RACUN_List_Detaljno", list)
        Tool("tool_racuni_detail_brojevi")
        WaitFor(Function() listed.Count = 2)
        Assert.Equal({"2-PP1-1", "1-PP1-1"}, listed.ToArray())
        Assert.True(refused)
        Assert.Empty(U.Unexpected)
        Dim logged = NewErrors()
        Assert.True(logged = "", logged)
    End Sub

End Class

''' <summary>Answers the program's modal windows as the user does: a window of a type given an answer gets it (first
''' come), a message box is confirmed (its text kept), a window that works and closes itself is left alone; any other
''' window is cancelled and counted as unexpected.</summary>
Friend Class Korisnik
    Implements IDisposable

    ''' <summary>
    ''' The registered answers in order, each a window type name with its action. The first answer
    ''' of a type is used once and then removed.
    ''' </summary>
    Private ReadOnly Answers As New List(Of KeyValuePair(Of String, Action(Of Form)))
    ''' <summary>
    ''' Windows already answered while shown, so the timer doesn't answer the same window twice.
    ''' </summary>
    Private ReadOnly Handled As New HashSet(Of Form)
    ''' <summary>
    ''' The texts of the confirmed message boxes, in order.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Types of windows cancelled for lack of an answer, and errors thrown by answers, each
    ''' prefixed with its window type.
    ''' </summary>
    Public ReadOnly Unexpected As New List(Of String)
    ''' <summary>
    ''' The timer OnDialogs returns after taking Handle; Dispose stops it.
    ''' </summary>
    Private ReadOnly T As Windows.Forms.Timer

    Public Sub New()
        T = OnDialogs(AddressOf Handle)
    End Sub

    Public Sub Answer(type As String, a As Action(Of Form))
        ' Answers match by the window's type name only; several answers of one type are used in
        ' the order they were added.
        Answers.Add(New KeyValuePair(Of String, Action(Of Form))(type, a))
    End Sub

    Private Sub Handle(f As Form)
        ' a window kept in memory (the period window) is answered again each time it is shown
        Handled.RemoveWhere(Function(x) Not x.Visible)
        If Not f.Visible OrElse Handled.Contains(f) Then Return
        ' only the topmost modal window is the user's
        If Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible) IsNot f Then Return
        Handled.Add(f)
        Dim type = f.GetType.Name
        ' The earliest answer for this type wins and is removed, so a second window of the same
        ' type takes the next one.
        Dim i = Answers.FindIndex(Function(x) x.Key = type)
        If i >= 0 Then
            Dim a = Answers(i).Value
            Answers.RemoveAt(i)
            ' run from the message queue, not inside the timer's tick, so that the windows it opens are answered too
            f.BeginInvoke(Sub()
                              Try
                                  ' An exception from an answer, such as a missing control or a
                                  ' failed assertion, is recorded with the window type. The window
                                  ' is cancelled if it is still showing, so it doesn't stay open.
                                  a(f)
                              Catch ex As Exception
                                  Unexpected.Add(type & ": " & ex.Message)
                                  If f.Visible Then f.DialogResult = DialogResult.Cancel
                              End Try
                          End Sub)
        ElseIf type.StartsWith("frm_Pub_MESSAGEBOX") Then
            Dim l = f.Controls.Find("lbl_message", True)
            ' Keeps the label's text when the box has one, and its caption otherwise; OK then
            ' confirms the box.
            Messages.Add(If(l.Length > 0, l(0).Text, f.Text))
            f.DialogResult = DialogResult.OK
        ElseIf type.Contains("WAIT") OrElse type.Contains("Wait") OrElse type.Contains("PROGRESS") OrElse type.Contains("MultiPrint") Then
        Else
            ' Windows whose type names mark waiting, progress or MultiPrint fall into the empty
            ' branch above and are left to close themselves. Any other window is counted and
            ' cancelled, so an unplanned dialog fails the test's Assert.Empty rather than staying
            ' open.
            Unexpected.Add(type)
            f.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        T.Dispose()
    End Sub
End Class
