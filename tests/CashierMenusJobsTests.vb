' The cashier's drawer, menus and customer display and the fiscal windows, run as a user runs them: the program started
' behind the licence check as in ManagementJobsTests (JobsUi), the touch cashier's buttons and menus, the back office's
' tools, every window answered as the user answers it. Stand-ins: the tax authority (stubs/Fiskalizacija), the
' e-invoice intermediary (stubs/MojERacun, through the HTTPS proxy setting), the customer display (stubs/Devices) and
' the machine's print service (CUPS with its PDF printer, cups-pdf) for the receipt printer's Windows driver.
Imports System.IO
Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' Runs the program's cashier screen, back office and fiscal windows end to end, with each test
''' scripting the windows it expects and answering each one as a user would. Each test gets its own
''' temporary folder and a fresh program start, because xUnit builds a new instance per test.
''' Dispose undoes only what a test started: the print service process in Cups, and the e-invoice
''' service flagged by Mer. Helpers build shared situations such as a company, a company bill and
''' the e-invoice settings. Nearly every test reads back what windows showed or said, then ends by
''' asserting that ErrorLog is empty.
''' </summary>
Public Class CashierMenusJobsTests
    Implements IDisposable

    ''' <summary>
    ''' The eight hex characters of a new GUID make the folder unique per instance, so parallel or
    ''' repeated runs do not share files; Dispose deletes it.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "CashierMenusJobs_" & Guid.NewGuid().ToString("N").Substring(0, 8))
    ''' <summary>
    ''' Set only when the drawer test had to launch the print daemon itself, so Dispose never kills
    ''' a daemon it did not start.
    ''' </summary>
    Private Cups As Process
    ''' <summary>
    ''' Set once MojERacun has started the e-invoice service, so Dispose stops it with the same
    ''' MERSTANDIN_DIR it was started with.
    ''' </summary>
    Private Mer As Boolean

    ''' <summary>
    ''' The folder is created before the program starts, so every later StandIn call that points
    ''' into Dir finds it present.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Dir)
        StartProgram()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The program is closed first, then the licence-wrapped run is stopped, so no window is
        ' still driving the program when its outside services go away.
        CloseProgram()
        StopProgramBehindLicence()
        ' HasExited is checked because Kill on a process that already ended throws.
        If Cups IsNot Nothing AndAlso Not Cups.HasExited Then Cups.Kill()
        If Mer Then StandIn("MojERacun", "stop", "MERSTANDIN_DIR=" & Path.Combine(Dir, "mer"))
        ' Clearing the proxy variables keeps a later test in the same process from sending HTTPS
        ' traffic to a port nobody listens on any more.
        Environment.SetEnvironmentVariable("https_proxy", Nothing)
        Environment.SetEnvironmentVariable("no_proxy", Nothing)
        Try
            ' A failed delete, for example a file still held open, is swallowed so cleanup cannot
            ' fail a test that passed.
            Directory.Delete(Dir, True)
        Catch
        End Try
    End Sub

    ''' <summary>What a window shows (type, rows of its main grid, the names in them); then it is closed.</summary>
    Private Shared Function Seen(shown As List(Of String)) As Action(Of Form)
        ' The returned handler runs on the window when it opens and appends one summary string per
        ' window to the shared list.
        Return Sub(f)
                   ' Pending messages are pumped first so the grid has bound its rows before they
                   ' are counted.
                   Application.DoEvents()
                   Dim g = f.Controls.Find("UltraGrid_Main", True)
                   Dim s = f.GetType.Name
                   ' A window without a grid named UltraGrid_Main adds only its type name, which
                   ' is how the calendar and about windows appear in the expected lists.
                   If g.Length > 0 Then
                       Dim grid = CType(g(0), Infragistics.Win.UltraWinGrid.UltraGrid)
                       s &= " " & grid.Rows.Count
                       Dim v = TryCast(grid.DataSource, DataView)
                       If v IsNot Nothing Then
                           For Each r As DataRowView In v
                               ' Only the columns that the bound table actually has are appended,
                               ' in this order, so an articles list with two rows gives
                               ' "frm_Osnovno_ARTIKLI_List 2 Kava Sendvic".
                               For Each c In {"ar_naziv", "tv_ime", "rz_broj_full"}
                                   If v.Table.Columns.Contains(c) Then s &= " " & Convert.ToString(r(c))
                               Next
                           Next
                       End If
                   End If
                   shown.Add(s)
                   ' Setting DialogResult on a modal form closes it, so each inspected window is
                   ' dismissed with Cancel and nothing in it is saved.
                   f.DialogResult = DialogResult.Cancel
               End Sub
    End Function

    Private Shared Sub Answer(f As Form, r As DialogResult)
        ' Setting the result closes the modal window and returns r to the code that opened it, for
        ' example Yes to a two-option question.
        f.DialogResult = r
    End Sub

    ''' <summary>A company (R1) bill closed at the cashier on the transaction account: an e-invoice (fiscalisation 2.0).</summary>
    Private Shared Function CompanyReceipt(ParamArray barcodes As String()) As cls_main_RACUN
        ' The payment-type row whose np_id_pk is 3 is chosen with the R1 company button, and then
        ' the company is picked by its OIB. Company must have inserted that OIB first, or the
        ' selection finds no row.
        Return Close(Cashier(barcodes), "btn_Option_ZAKLJUCAK_VRSTE_PLACANJA",
                     W("frm_Djelatnik_OPCIJE_NACINI_PLACANJA", Sub(f)
                                                                   mod_ultra_grid_SelectRow(Grid(f, "UltraGrid_PaymentType"), "np_id_pk", 3)
                                                                   Click(f, "UltraButton_Odaberi_R1_TVRTKA")
                                                               End Sub),
                     W("frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT", Sub(f)
                                                                   mod_ultra_grid_SelectRow(Grid(f), "tv_oib", "98765432106")
                                                                   Click(f, "UltraButton_OK")
                                                               End Sub))
    End Function

    Private Shared Sub Company()
        ' The OIB inserted here is the one CompanyReceipt selects, and the name appears in the
        ' expected e-invoice list strings.
        var_DatabaseObject.DBase_Insert_TVRTKE(New cls_osn_TVRTKA_Item With {.Naziv = "Kupac d.o.o.", .Adresa = "Ilica", .Adresa_Broj = "1", .Mjesto = "Zagreb",
                                                                          .Mjesto_PostanskiBroj = "10000", .OIB = "98765432106", .Drzava = "HR"})
        ' The control-centre exit step runs after the insert, the same call used elsewhere after
        ' back-office changes, so the cashier works with the new data.
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
    End Sub

    Private Shared Function FiskDir() As String
        ' The environment variable wins when it is set. Otherwise the folder under HOME is used,
        ' where the certificate and the fiscal log are read.
        Return If(Environment.GetEnvironmentVariable("FISKSTANDIN_DIR"), Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".local/share/bposm-fiskalizacija"))
    End Function

    <Fact>
    Public Sub The_drawer_button_sends_a_job_to_the_receipt_printers_Windows_driver()
        ' the receipt printer's driver: the machine's print service with its PDF printer (started here when it is not running)
        If Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 AndAlso File.Exists("/usr/sbin/cupsd") Then
            ' With -f the daemon stays in the foreground, so this Process handle is the daemon
            ' itself and Dispose can kill it.
            Cups = Process.Start(New ProcessStartInfo("/usr/sbin/cupsd", "-f") With {.UseShellExecute = False})
            Dim until = Now.AddSeconds(15)
            ' Polls every 200 ms for up to 15 seconds until the print service lists at least one
            ' printer. The assertion below then requires one named PDF.
            Do Until Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0 OrElse Now > until
                Threading.Thread.Sleep(200)
            Loop
        End If
        Assert.Contains("PDF", Drawing.Printing.PrinterSettings.InstalledPrinters.Cast(Of String))
        ' New PDF files in this folder are taken as the jobs the printer received.
        Dim outDir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' the receipt printer's settings file goes back as it was (the other jobs print to the program's file)
        Dim settings = Path.Combine(app_directory, str_CONFIG_FILE_NAME_Printer_POS.Replace("\", "/"))
        Dim saved = If(File.Exists(settings), File.ReadAllBytes(settings), Nothing)
        Try
            Drawer(outDir)
        Finally
            ' Nothing means there was no settings file before the test, so the one the test
            ' created is deleted; otherwise the original bytes are written back.
            If saved Is Nothing Then File.Delete(settings) Else File.WriteAllBytes(settings, saved)
        End Try
    End Sub

    Private Shared Sub Drawer(outDir As String)
        BackOffice()
        ' an ESC/POS model with its drawer code, on the Windows driver (the receipt printer's interfaces are file and driver)
        Drive(Sub() ToolClick("tool_ser_pod_ispisa_printer"),
              W("frm_Service_Pod_Ispis_PRINTER_RACUN_POS", Sub(f)
                                                               ' Choosing the model row and then Odaberi takes over
                                                               ' that model's settings. Sucelje and WinPrinter open
                                                               ' the two small lists that the following steps
                                                               ' answer: first the driver interface, then the
                                                               ' printer named PDF.
                                                               mod_ultra_grid_SelectRow(Grid(f), "sypr_name", "ESC/POS 80 mm")
                                                               Click(f, "UltraButton_Odaberi")
                                                               Click(f, "UltraButton_Sucelje")
                                                               Click(f, "UltraButton_WinPrinter")
                                                               Click(f, "UltraButton_Cancel")
                                                           End Sub),
              W("frm_Pub_LIST_SELECT_SMALL", Pick("Interface_Const", CInt(Enum_PrintInterface.DRIVER))),
              W("frm_Pub_LIST_SELECT_SMALL", Pick("Printer_name", "PDF")))
        ' Checks that selecting the model stored its drawer control string exactly as these five
        ' characters.
        Assert.Equal(ChrW(27) & "p" & ChrW(0) & ChrW(25) & ChrW(250), varConfig_PRINTER_POS.PrintSettingsObj.CONTROL_Ladica)
        ' PDFs already present are remembered so that only a file created by the drawer click
        ' counts as its job.
        Dim before = If(Directory.Exists(outDir), Directory.GetFiles(outDir, "*.pdf"), New String() {})
        Dim uc = Cashier()
        Drive(Sub() Click(uc, "btn_main_LADICA"))
        ' the job the driver got: one empty page (the driver opens the drawer; the program sends no drawer code to a driver)
        Dim until2 = Now.AddSeconds(30)
        Dim jobs As String() = {}
        Do While jobs.Length = 0 AndAlso Now < until2
            Threading.Thread.Sleep(200)
            jobs = If(Directory.Exists(outDir), Directory.GetFiles(outDir, "*.pdf").Except(before).ToArray(), jobs)
        Loop
        Assert.NotEmpty(jobs)
        ' A short pause gives the writer time to finish the file before its header is read.
        Threading.Thread.Sleep(500)
        ' A "%PDF" header shows that a complete document reached the PDF printer, not just an
        ' empty file.
        Assert.StartsWith("%PDF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(jobs(0))))
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub Each_entry_of_the_cashier_warehouse_menu_opens_its_window()
        ' One product line on the bill is what the availability report later lists.
        Dim uc = Cashier("3850001")
        Dim shown As New List(Of String)
        ' Each entry pairs the warehouse submenu button with the windows it opens, in order. The
        ' stock report first asks a two-option question answered Yes, and each list first asks for
        ' a period.
        Dim entries = {({"btn_Option_STANJE_SKLADISTA"}, {W("frm_Input_TWO_OPTIONS", Sub(f) Answer(f, DialogResult.Yes)), W("frm_Skladiste_Report_SKLADISTE_DETALJNO", Seen(shown))}),
                       ({"btn_Option_UPIS_PRIMKE"}, {W("frm_Skladiste_PRIMKA_Item", Seen(shown))}),
                       ({"btn_Option_LISTA_PRIMKI"}, {W("frm_Pub_SELECT_PERIOD", AddressOf Period), W("frm_Input_TWO_OPTIONS", Sub(f) Answer(f, DialogResult.Yes)), W("frm_Skladiste_PRIMKA_List", Seen(shown))}),
                       ({"btn_Option_UPIS_IZDATNICE"}, {W("frm_Skladiste_IZDATNICA_Item", Seen(shown))}),
                       ({"btn_Option_LISTA_IZDATNICA"}, {W("frm_Pub_SELECT_PERIOD", AddressOf Period), W("frm_Skladiste_IZDATNICA_List", Seen(shown))}),
                       ({"btn_Option_UPIS_INVENTURE"}, {W("frm_Skladiste_INVENTURA_Item", Seen(shown))}),
                       ({"btn_Option_LISTA_INVENTURA"}, {W("frm_Pub_SELECT_PERIOD", AddressOf Period), W("frm_Skladiste_INVENTURA_List", Seen(shown))}),
                       ({"btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN"}, {W("frm_Skladiste_Report_DOSTUPNOST_INFO", Seen(shown))})}
        For Each e In entries
            ' The button name is taken into a local so that the submenu handler clicks this
            ' entry's button.
            Dim b = e.Item1(0)
            ' Each entry opens the main menu, then the warehouse submenu, then the entry's button,
            ' followed by that entry's own windows.
            Drive(Sub() Click(uc, "btn_main_IZBORNIK"),
                  {W("frm_Djelatnik_OPCIJE", Sub(f) Click(f, "btn_Option_SKLADISTE")), W("frm_Djelatnik_OPCIJE_SKLADISTE", Sub(f) Click(f, b))}.Concat(e.Item2).ToArray())
        Next
        ' the stock lists the products (Sendvic), the availability the bill's line (Kava)
        Assert.Equal({"frm_Skladiste_Report_SKLADISTE_DETALJNO 1 Sendvic", "frm_Skladiste_PRIMKA_Item 0", "frm_Skladiste_PRIMKA_List 0", "frm_Skladiste_IZDATNICA_Item 0",
                      "frm_Skladiste_IZDATNICA_List 0", "frm_Skladiste_INVENTURA_Item 0", "frm_Skladiste_INVENTURA_List 0", "frm_Skladiste_Report_DOSTUPNOST_INFO 1 Kava"}, shown.ToArray())
        ' Only the stock report and the availability report have rows; every entry and list window
        ' opens empty.
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub Each_entry_of_the_extra_options_menu_opens_its_window_by_the_employees_rights()
        ' The inserted company is what makes the companies list show one row.
        Company()
        ' A second employee with password 22 and status V is added; logging in with it later opens
        ' the two entries the first cashier is refused.
        var_DatabaseObject.DBase_Insert_DJELATNIK(New cls_osn_DJELATNIK_Item With {.Naziv = "Ivo", .Lozinka = "22", .OIB = Oib, .Oznaka = "I", .Aktivan = True, .Status = "V"})
        ' The control-centre exit step runs after the insert so the login screen knows the new
        ' employee.
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
        Dim uc = Cashier()
        Dim shown As New List(Of String)
        ' An empty window name marks an entry expected to open no window but a refusal message
        ' instead: the articles and price-list entries.
        Dim entries = {("btn_Option_TVRTKE", "frm_Osnovno_TVRTKE_List"), ("btn_Option_OSOBE", "frm_Osnovno_NARUCITELJI_List"), ("btn_Option_ARTIKLI", ""),
                       ("btn_Option_CJENIK", ""), ("btn_Option_DNEVNI_POLOG", "frm_Service_Info_DNEVNI_POLOG_List"),
                       ("btn_Option_STATUS_FISKALIZACIJE", "frm_Service_Pod_Fiskal_STATUS"), ("btn_Option_NAKNADNA_FISKALIZACIJA", "frm_Manag_RACUN_Dostava_Nepotpisanih"),
                       ("btn_Option_KALENDAR", "frm_Service_Info_KALENDAR"), ("btn_Option_O_PROGRAMU", "frm_Service_Info_O_PROGRAMU")}
        Dim said As New List(Of String)
        ' Each call opens the main menu, then the extra options submenu, then button b, and then
        ' the named window when one is given. Only message-box lines from what Drive returns are
        ' kept.
        Dim run = Sub(b As String, window As String)
                      Dim steps = {W("frm_Djelatnik_OPCIJE", Sub(f) Click(f, "btn_Option_OPCIJE_DODATNE")), W("frm_Djelatnik_OPCIJE_DODATNO", Sub(f) Click(f, b))}
                      If window <> "" Then steps = steps.Concat({W(window, Seen(shown))}).ToArray()
                      said.AddRange(Drive(Sub() Click(uc, "btn_main_IZBORNIK"), steps).Where(Function(m) m.StartsWith("frm_Pub_MESSAGEBOX")))
                  End Sub
        For Each e In entries
            run(e.Item1, e.Item2)
        Next
        ' The fiscal status, calendar and about windows have no main grid, so only their type
        ' names are recorded.
        Assert.Equal({"frm_Osnovno_TVRTKE_List 1 Kupac d.o.o.", "frm_Osnovno_NARUCITELJI_List 0", "frm_Service_Info_DNEVNI_POLOG_List 0", "frm_Service_Pod_Fiskal_STATUS",
                      "frm_Manag_RACUN_Dostava_Nepotpisanih 0", "frm_Service_Info_KALENDAR", "frm_Service_Info_O_PROGRAMU"}, shown.ToArray())
        ' articles and the price list only for a manager
        Assert.Equal({"frm_Pub_MESSAGEBOX_TIMER: " & str_frmUserTools_MsgBox_OptionNotAllowed, "frm_Pub_MESSAGEBOX_TIMER: " & str_frmUserTools_MsgBox_OptionNotAllowed}, said.ToArray())
        ' Back to the main screen, and a login with password 22, switch the cashier to the
        ' inserted employee.
        memfrm_frmMain.UC_BPOS_START___M_A_I_N()
        memfrm_frmMain.UC_Login.TextBox_password.Text = "22"
        Drive(Sub() memfrm_frmMain.UC_Login.StartOption_PRIJAVA())
        shown.Clear()
        ' The same two entries are tried again; now both open their windows, each listing both
        ' products.
        run("btn_Option_ARTIKLI", "frm_Osnovno_ARTIKLI_List")
        run("btn_Option_CJENIK", "frm_Manag_CJENIK")
        Assert.Equal({"frm_Osnovno_ARTIKLI_List 2 Kava Sendvic", "frm_Manag_CJENIK 2 Kava Sendvic"}, shown.ToArray())
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub The_customer_display_on_a_virtual_serial_port_gets_the_sale()
        ' Folder for the device service's files, including display.out, which holds what the
        ' display received.
        Dim dev = Path.Combine(Dir, "dev")
        BackOffice()
        Drive(Sub() ToolClick("tool_ser_pod_ext_uredaji_display_kupac"),
              W("frm_Service_Pod_ExtUre_DISPLAY_KUPAC", Sub(f)
                                                            ' Three settings rows are edited in this order:
                                                            ' 10206, 10205, then 10200. Each edit is answered by
                                                            ' the windows listed after this handler: a yes/no
                                                            ' question answered Yes, then the numbers 5 and 20.
                                                            mod_ultra_grid_SelectRow(Grid(f), "Settings_ID", 10206)
                                                            Click(f, "UltraButton_Izmjena")
                                                            mod_ultra_grid_SelectRow(Grid(f), "Settings_ID", 10205)
                                                            Click(f, "UltraButton_Izmjena")
                                                            mod_ultra_grid_SelectRow(Grid(f), "Settings_ID", 10200)
                                                            Click(f, "UltraButton_Izmjena")
                                                            Click(f, "UltraButton_Cancel")
                                                        End Sub),
              W("frm_Input_DA_NE", Sub(f) Answer(f, DialogResult.Yes)), W("frm_Input_NUMBER_Touch", Typed("5")), W("frm_Input_NUMBER_Touch", Typed("20")))
        ' The device service is started with the display on port 5, matching the number entered
        ' above, while the scale and parallel port are left empty.
        StandIn("Devices", "start", "DEVICES_DIR=" & dev, "DEVICES_APPDIR=" & app_directory, "DEVICES_SCALE_COM=", "DEVICES_DISPLAY_COM=5", "DEVICES_LPT=")
        Try
            ' A file named COM5 in the application folder is what the display's port resolves to
            ' here.
            Assert.True(File.Exists(Path.Combine(app_directory, "COM5")))
            ' leaving the back office opens the display's port (cls_ser_COM_PORT: a virtual port Mono cannot set up is
            ' written as a file); the sale's lines and total go to the display
            Dim said = Drive(Sub() memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE))
            Assert.DoesNotContain(said, Function(m) m.Contains(msgbox_startup_OpneDisplayPortError))
            Dim uc = Cashier("3850001", "3850002")
            ' Two products make a bill of 7.00, compared to two decimal places.
            Assert.Equal(7.0, uc.v_Current_RACUN.Total_Ukupno, 2)
            Assert.True(mod_DISPLAY_KUPAC.DisplayKupacObj.COM_Port_Opened())
            Dim until = Now.AddSeconds(10)
            ' Waits up to 10 seconds, polling every 200 ms, for display.out to exist and be
            ' non-empty, then pauses briefly so the write can finish.
            Do While Now < until AndAlso Not (File.Exists(Path.Combine(dev, "display.out")) AndAlso New FileInfo(Path.Combine(dev, "display.out")).Length > 0)
                Threading.Thread.Sleep(200)
            Loop
            Threading.Thread.Sleep(500)
            ' The output is read as code page 852 and must contain the total written with a
            ' decimal comma.
            Assert.Contains("7,00", File.ReadAllText(Path.Combine(dev, "display.out"), Text.Encoding.GetEncoding(852)))
            Assert.Equal("", ErrorLog())
        Finally
            ' Runs even when an assertion fails, so the device service is stopped and the COM5
            ' file removed before the next test.
            StandIn("Devices", "stop", "DEVICES_DIR=" & dev)
            File.Delete(Path.Combine(app_directory, "COM5"))
        End Try
    End Sub

    <Fact>
    Public Sub The_fiscal_settings_stay_closed_to_a_wrong_password()
        BackOffice()
        ' Entering 1234 in the password window gives only the wrong-password timed message; no
        ' settings window opens.
        Dim said = Drive(Sub() ToolClick("tool_ser_pod_fisk_postavke"), W("frm_Input_NUMBER_Touch", Typed("1234")))
        Assert.Equal({"frm_Input_NUMBER_Touch", "frm_Pub_MESSAGEBOX_TIMER: " & frm_SistPos_MsgBox_WRONG_PASSWORD}, said.ToArray())
        ' cancelled: no question, no window
        said = Drive(Sub() ToolClick("tool_ser_pod_fisk_postavke"), W("frm_Input_NUMBER_Touch", Sub(f) Click(f, "UltraButton_Cancel")))
        Assert.Equal({"frm_Input_NUMBER_Touch"}, said.ToArray())
        ' The business premises setting is still P1, so neither attempt changed the fiscal
        ' settings.
        Assert.Equal("P1", varConfig_FISKALIZACIJA.v_PoslProstor)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub The_server_certificate_window_shows_the_file_and_installs_it()
        ' the installation's file, put there by stubs/Fiskalizacija/point-program: the stand-in's server certificate
        Dim certFile = Path.Combine(app_directory, "cert_posl", "cis.porezna-uprava.hr.cer")
        ' The same certificate from the fiscal service folder supplies the thumbprint the window
        ' should display.
        Dim cert As New X509Certificate2(Path.Combine(FiskDir(), "cis.porezna-uprava.hr.cer"))
        ' The current user's trusted root store, which is where the test checks the window's
        ' install.
        Dim store As New X509Store(StoreName.Root, StoreLocation.CurrentUser)
        ' Opens the server certificate window, reads its status and thumbprint labels as "status |
        ' thumbprint", and closes it.
        Dim read = Function() As String
                       Dim s = ""
                       Drive(Sub() ToolClick("tool_ser_pod_fisk_certifikat_prod"),
                             W("frm_Service_Pod_Fiskal_CETRIFIKAT_POSLUZITELJ", Sub(f)
                                                                                   s = Ctl(Of Control)(f, "lbl_status").Text & " | " & Ctl(Of Control)(f, "lbl_Otisak").Text
                                                                                   Click(f, "UltraButton_Cancel")
                                                                               End Sub))
                       Return s
                   End Function
        BackOffice()
        Try
            ' Before installation the window already shows the file's thumbprint, with NIJE
            ' INSTALIRAN as its status.
            Assert.Equal("NIJE INSTALIRAN | " & cert.Thumbprint, read())
            Dim said = Drive(Sub() ToolClick("tool_ser_pod_fisk_certifikat_prod"),
                             W("frm_Service_Pod_Fiskal_CETRIFIKAT_POSLUZITELJ", Sub(f)
                                                                                   Click(f, "UltraButton_Instalacija")
                                                                                   Click(f, "UltraButton_Cancel")
                                                                               End Sub))
            Assert.Contains("frm_Pub_MESSAGEBOX: " & msgbox_startup_Certifikat_Posluzitelj_UspjesnoInstaliran, said)
            Assert.Equal("INSTALIRAN | " & cert.Thumbprint, read())
            store.Open(OpenFlags.ReadOnly)
            ' Exactly one certificate with that thumbprint must be in the store after installing.
            Assert.Single(store.Certificates.Find(X509FindType.FindByThumbprint, cert.Thumbprint, False))
            store.Close()
            Assert.Equal("", ErrorLog())
        Finally
            ' Every matching certificate is removed even when an assertion failed, so the next run
            ' starts uninstalled.
            store.Open(OpenFlags.ReadWrite)
            For Each c In store.Certificates.Find(X509FindType.FindByThumbprint, cert.Thumbprint, False)
                store.Remove(c)
            Next
            store.Close()
        End Try
        ' With the certificate file gone, the status reads as the error status followed by " - "
        ' and a message.
        File.Delete(certFile)
        Assert.StartsWith(str_Podes_Certifikat_Status_GRESKA & " - ", read())
    End Sub

    <Fact>
    Public Sub The_fiscal_status_window_echoes_the_tax_authority_and_shows_a_stopped_service()
        ' The fiscal service's log, whose new lines show which requests it received.
        Dim logFile = Path.Combine(FiskDir(), "fiskalizacija.log")
        BackOffice()
        Dim status = Function() As String
                         Dim s = ""
                         Drive(Sub() ToolClick("tool_ser_pod_fisk_status"),
                               W("frm_Service_Pod_Fiskal_STATUS", Sub(f)
                                                                      ' The connection test runs before the labels are
                                                                      ' read, so lbl_Veza already holds its result.
                                                                      Click(f, "UltraButton_Test_Veze")
                                                                      s = String.Join(" | ", {"lbl_Adresa", "lbl_Posl_Prostor", "lbl_Certifikat", "lbl_Nepotpisani_Racuni", "lbl_Veza"}.Select(Function(n) Ctl(Of Control)(f, n).Text))
                                                                      Click(f, "UltraButton_Cancel")
                                                                  End Sub))
                         Return s
                     End Function
        ' The current line count is taken so that only lines logged by this status check are
        ' examined.
        Dim before = File.ReadAllLines(logFile).Length
        ' Address on localhost with any port, premises P1, a valid certificate, 0 unsigned bills,
        ' and a connection result of "U REDU" with a time in brackets.
        Assert.Matches("^http://127\.0\.0\.1:\d+/FiskalizacijaService \| P1 \| " & str_Podes_Certifikat_Status_ISPRAVAN & " \| 0 \| U REDU \(\d\d:\d\d:\d\d\)$", status())
        ' Single requires the check to have logged exactly one new line, and that line must be the
        ' echo request.
        Assert.Contains("echo BluePOS_ECHO", File.ReadAllLines(logFile).Skip(before).Single())
        ' Checked before the service is stopped, because the refused connection below writes to
        ' the error log.
        Assert.Equal("", ErrorLog())
        StandIn("Fiskalizacija", "stop")
        Try
            ' With the service stopped, the status ends with the error status and its message.
            Assert.Matches(" \| " & str_Podes_Certifikat_Status_GRESKA & " - .+$", status())
        Finally
            ' The fiscal service is restarted even when the assertion fails, so later tests can
            ' reach it.
            StandIn("Fiskalizacija", "start")
        End Try
        ' the wait window logs the refused connection
        Assert.Contains("ConnectFailure", ErrorLog())
    End Sub

    ''' <summary>The e-invoice intermediary Moj-eRačun (its stand-in), as its settings windows save it.</summary>
    Private Sub MojERacun()
        ' The port comes from MERSTANDIN_PORT when set, otherwise 18189; it must match the proxy
        ' address below.
        Dim port = If(Environment.GetEnvironmentVariable("MERSTANDIN_PORT"), "18189")
        StandIn("MojERacun", "start", "MERSTANDIN_DIR=" & Path.Combine(Dir, "mer"), "MERSTANDIN_PORT=" & port)
        ' Set right after starting, so Dispose stops the service even if a later step fails.
        Mer = True
        Environment.SetEnvironmentVariable("https_proxy", "http://127.0.0.1:" & port)
        Environment.SetEnvironmentVariable("no_proxy", "127.0.0.1,localhost")
        ' The settings are written directly as the settings windows would save them: provider MER,
        ' default business process P1, and the account name, password and e-mail.
        varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK.v_ERacun_Provider_Index = Module8_MER.Enum_ERACUN_PROVIDERI.MER
        varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE.var_CONFIG_ERacun_POSLOVNI_PROCES_DEFAULT = "P1"
        varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Korisnicko_Ime = "demo"
        varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Lozinka = "demo"
        varConfig_EXT_SUSTAVI_MOJ_E_RACUN.v_Email = "blagajna@firma.example"
    End Sub

    ''' <summary>A list of e-invoices: its receipts with their status and e-invoice id.</summary>
    Private Shared Function Listed(f As Form) As String
        Application.DoEvents()
        ' Each row becomes "number company status id". A waiting bill has an empty id, which
        ' leaves a trailing space, as in the expected "NA ČEKANJU " strings.
        Return String.Join("; ", CType(Grid(f).DataSource, DataView).Cast(Of DataRowView).Select(Function(v) v("rz_broj_full").ToString & " " & v("tv_ime").ToString & " " & v("rz_fis2_status_bpos").ToString & " " & v("rz_fis2_id").ToString))
    End Function

    <Fact>
    Public Sub The_e_invoice_lists_show_waiting_sent_and_company_receipts_and_follow_the_sending()
        MojERacun()
        Company()
        ' A company bill with two products becomes the e-invoice; the cash bill after it does not
        ' appear in any e-invoice list.
        Dim r = CompanyReceipt("3850001", "3850002")
        Close(Cashier("3850001"), "btn_Option_ZAKLJUCAK_GOTOVINA")
        BackOffice()
        Dim lists As New List(Of String)
        ' Opens the list of all e-invoices for the period and records its rows.
        Dim all = Sub() Drive(Sub() ToolClick("tool_manag_e_racuni_lista_bpos"), W("frm_Pub_SELECT_PERIOD", AddressOf Period),
                              W("frm_Fisk2_RACUN_List", Sub(f)
                                                            lists.Add(Listed(f))
                                                            Click(f, "UltraButton_Cancel")
                                                        End Sub))
        all()
        ' sent from the list of waiting e-invoices
        Dim said = Drive(Sub() ToolClick("tool_manag_e_racuni_lista_cekanje"),
                         W("frm_Fisk2_RACUN_List", Sub(f)
                                                       lists.Add(Listed(f))
                                                       ' The company bill is selected by its id and sent.
                                                       ' The list is recorded again after sending, and it
                                                       ' is now empty because the bill no longer waits.
                                                       mod_ultra_grid_SelectRow(Grid(f), "rz_id_pk", r.Racun_ID)
                                                       Click(f, "UltraButton_Slanje")
                                                       lists.Add(Listed(f))
                                                       Click(f, "UltraButton_Cancel")
                                                   End Sub))
        ' The e-invoice id is read from the database after sending; the message, the stored XML
        ' file and the later list rows must all carry it.
        Dim id = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Racun_ID).Fisk2_ID
        Assert.Contains("frm_Pub_MESSAGEBOX: eRačun " & r.Racun_Full_Nr & " je poslan. ID eRačuna: " & id, said)
        ' The service stores each received invoice as an XML file named by its id under the folder
        ' given at its start.
        Assert.True(File.Exists(Path.Combine(Dir, "mer", "invoices", id & ".xml")))
        all()
        ' the company's receipts on the transaction account; sending one again is refused
        said = Drive(Sub() ToolClick("tool_manag_e_racuni_transracuni_tvrtka"),
                     W("frm_Fisk2_RACUN_List", Sub(f)
                                                   lists.Add(Listed(f))
                                                   mod_ultra_grid_SelectRow(Grid(f), "rz_id_pk", r.Racun_ID)
                                                   Click(f, "UltraButton_Slanje")
                                                   Click(f, "UltraButton_Cancel")
                                               End Sub))
        ' A second send of the same bill is refused with the id it already has.
        Assert.Contains("frm_Pub_MESSAGEBOX: eRačun je već poslan (ID " & id & ").", said)
        Dim n = r.Racun_Full_Nr & " Kupac d.o.o. "
        ' Five recorded lists in order: all (waiting), waiting before the send, waiting after the
        ' send (empty), all (sent), and company bills (sent).
        Assert.Equal({n & "NA ČEKANJU ", n & "NA ČEKANJU ", "", n & "POSLANO " & id, n & "POSLANO " & id}, lists.ToArray())
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub The_intermediary_workspace_opens_by_the_provider_setting_and_sends_from_there()
        MojERacun()
        Company()
        Dim r = CompanyReceipt("3850002")
        BackOffice()
        ' Opens the e-invoice settings, chooses the intermediary button, and picks provider p by
        ' its numeric index in the small list.
        Dim provider = Sub(p As Module8_MER.Enum_ERACUN_PROVIDERI)
                           Drive(Sub() ToolClick("tool_ser_pod_ext_sustavi_eracun_posrednik"),
                                 W("frm_Service_Pod_ExtSus_ERACUN_POSTAVKE", Sub(f)
                                                                                 Click(f, "UltraButton_Posrednik")
                                                                                 Click(f, "UltraButton_Cancel")
                                                                             End Sub),
                                 W("frm_Pub_LIST_SELECT_SMALL", Pick("Index", CInt(p))))
                       End Sub
        provider(Module8_MER.Enum_ERACUN_PROVIDERI.BEZ_PROVIDERA)
        Dim said = Drive(Sub() ToolClick("tool_manag_e_racuni_posrednik"))
        ' With no provider set, the intermediary workspace does not open; only the refusal message
        ' appears.
        Assert.Equal({"frm_Pub_MESSAGEBOX: Opcija nije dozvoljena! Nije definiran ERačun posrednik!"}, said.ToArray())
        ' Moj-eRačun: its list, the waiting e-invoice sent from there
        Dim shown As New List(Of String)
        provider(Module8_MER.Enum_ERACUN_PROVIDERI.MER)
        ' With MER the workspace window lists the waiting bill, sends it, and lists it again as
        ' sent.
        said = Drive(Sub() ToolClick("tool_manag_e_racuni_posrednik"),
                     W("Frm_Eracun_MER_MAIN", Sub(f)
                                                  shown.Add(Listed(f))
                                                  mod_ultra_grid_SelectRow(Grid(f), "rz_id_pk", r.Racun_ID)
                                                  Click(f, "UltraButton_Slanje")
                                                  shown.Add(Listed(f))
                                                  Click(f, "UltraButton_Cancel")
                                              End Sub))
        Dim id = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Racun_ID).Fisk2_ID
        Assert.Contains("frm_Pub_MESSAGEBOX: eRačun " & r.Racun_Full_Nr & " je poslan. ID eRačuna: " & id, said)
        Assert.True(File.Exists(Path.Combine(Dir, "mer", "invoices", id & ".xml")))
        ' ePoslovanje: its list (this program sends nothing through it)
        provider(Module8_MER.Enum_ERACUN_PROVIDERI.E_POSLOVANJE)
        ' The other provider's workspace only lists the bill; it already shows as sent with the id
        ' from the MER send.
        Drive(Sub() ToolClick("tool_manag_e_racuni_posrednik"), W("Frm_Eracun_Eposlovanje_MAIN", Sub(f)
                                                                                                 shown.Add(Listed(f))
                                                                                                 Click(f, "UltraButton_Cancel")
                                                                                             End Sub))
        Dim n = r.Racun_Full_Nr & " Kupac d.o.o. "
        ' Three rows: MER before the send, MER after it, and the other provider's list.
        Assert.Equal({n & "NA ČEKANJU ", n & "POSLANO " & id, n & "POSLANO " & id}, shown.ToArray())
        Assert.Equal("", ErrorLog())
    End Sub

    ''' <summary>The unsigned e-invoices and tips counters of the login, cashier and back-office screens, once the main
    ''' window's background count has run.</summary>
    Private Shared Function Counters() As String
        ' Starts the main window's background count, which updates the labels on the login,
        ' cashier and back-office screens.
        memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()
        Dim until = Now.AddSeconds(10)
        Dim m = memfrm_frmMain
        ' Reads the three e-invoice labels, then the three tip labels, joined with " / ".
        Dim read = Function() String.Join(" / ", {m.UC_Login.lbl_nefiskal_eracuni_info, m.UC_Djelatnik_TOUCH.lbl_nefiskal_eracuni_info, m.UC_Admin.lbl_nefiskal_eracuni_info,
                                                  m.UC_Login.lbl_nefiskal_napojnice_info, m.UC_Djelatnik_TOUCH.lbl_nefiskal_napojnice_info, m.UC_Admin.lbl_nefiskal_napojnice_info}.Select(Function(l) l.Text))
        Dim last = read()
        Dim quiet = 0
        ' The text counts as settled after 10 consecutive unchanged reads, about half a second at
        ' 50 ms each. Reading stops after 10 seconds in any case.
        Do While quiet < 10 AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
            Dim s = read()
            If s = last Then quiet += 1 Else quiet = 0
            last = s
        Loop
        Return last
    End Function

    <Fact>
    Public Sub The_unsigned_e_invoice_and_tip_counters_show_on_every_screen()
        ' Before any bill exists, every screen shows the "none" text for both counters.
        Dim none = String.Join(" / ", {strMAIN_BrojNefiskERacuna_NE_POSTOJI, strMAIN_BrojNefiskERacuna_NE_POSTOJI, strMAIN_BrojNefiskERacuna_NE_POSTOJI,
                                       strMAIN_BrojNefiskNapojnica_NE_POSTOJI, strMAIN_BrojNefiskNapojnica_NE_POSTOJI, strMAIN_BrojNefiskNapojnica_NE_POSTOJI})
        Assert.Equal(none, Counters())
        Company()
        ' A company bill gives one e-invoice waiting to be sent, and the cash bill after it is the
        ' one the tip is given on.
        CompanyReceipt("3850001")
        Dim r = Close(Cashier("3850002"), "btn_Option_ZAKLJUCAK_GOTOVINA")
        BackOffice()
        ' shown while the seller is in VAT (e-invoices) and tips are used
        Assert.True(memfrm_frmMain.UC_Admin.lbl_nefiskal_eracuni_info.Visible And memfrm_frmMain.UC_Admin.lbl_nefiskal_napojnice_info.Visible)
        ' a tip given while the tax authority is stopped
        StandIn("Fiskalizacija", "stop")
        Try
            Drive(Sub() ToolClick("tool_manag_napojnice_izdavanje"),
                  W("frm_Djelatnik_NAPOJNICA_LISTA_RACUNI", Sub(f)
                                                               ' The cash bill is selected for a tip of 1, paid
                                                               ' with the payment type whose np_id_pk is 1.
                                                               mod_ultra_grid_SelectRow(Grid(f), "rz_id_pk", r.Racun_ID)
                                                               Click(f, "UltraButton_OK")
                                                               Click(f, "UltraButton_Cancel")
                                                           End Sub),
                  W("frm_Input_NUMBER_Touch", Typed("1")),
                  W("frm_Djelatnik_OPCIJE_NACINI_PLACANJA", Sub(f)
                                                                mod_ultra_grid_SelectRow(Grid(f, "UltraGrid_PaymentType"), "np_id_pk", 1)
                                                                Click(f, "UltraButton_Odaberi")
                                                            End Sub))
        Finally
            ' Restarted in Finally, so later tests have the fiscal service even if the tip steps
            ' fail.
            StandIn("Fiskalizacija", "start")
        End Try
        ' One unsigned e-invoice and one unsigned tip, each shown as "(1)" on all three screens.
        Dim e1 = strMAIN_BrojNefiskERacuna_POSTOJI & " (1)", t1 = strMAIN_BrojNefiskNapojnica_POSTOJI & " (1)"
        Assert.Equal(String.Join(" / ", {e1, e1, e1, t1, t1, t1}), Counters())
        Assert.Equal("", ErrorLog())
    End Sub

End Class
