' The back office's service and settings jobs and the main window's timers and the exit as a user runs them: the
' program started behind the licence check as in ManagementJobsTests (JobsUi), the
' tools of UserControl_ADMINISTRATOR clicked, every window answered as the user answers it. The e-mail goes to the
' SMTP stand-in (stubs/SmtpServer), the customer display is the device stand-in (stubs/Devices), the licence and QR
' price-list server is stubs/MasterServer (it always refuses a registration), the tax authority stubs/Fiskalizacija.
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Text.RegularExpressions

<Collection("MasterServer")>
Public Class ServicesJobsTests
    Implements IDisposable

    ''' <summary>
    ''' F is the master-server fixture of the MasterServer collection, whose folder and proxy the QR
    ''' price list and licence tests use. xUnit does not run tests of one collection in parallel.
    ''' </summary>
    Private ReadOnly F As MasterServerFixture
    ''' <summary>
    ''' Dir is a temp folder for each test, holding the mail and device directories and the logo
    ''' picture; Dispose removes it.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "ServicesJobs_" & Guid.NewGuid().ToString("N").Substring(0, 8))
    ''' <summary>
    ''' The port is chosen once for each test; both the SMTP server and the custom sender settings
    ''' use it.
    ''' </summary>
    Private ReadOnly SmtpPort As Integer = FreePort()
    ''' <summary>The settings files these jobs change beyond JobsUi's, as they were before the test.</summary>
    Private ReadOnly Kept As New Dictionary(Of String, Byte())

    Public Sub New(fixture As MasterServerFixture)
        F = fixture
        Directory.CreateDirectory(Dir)
        ' The snapshot is taken before StartProgram, so Dispose restores the files as they were
        ' before the program touched them.
        For Each name In {str_CONFIG_FILE_NAME_Discount, str_CONFIG_FILE_NAME_Email_Sender_Predefined, str_CONFIG_FILE_NAME_company_logo,
                          str_CONFIG_FILE_NAME_IzgledRacuna, str_CONFIG_FILE_NAME_IzgledPonude, str_CONFIG_FILE_NAME_CSV_Backup, str_CONFIG_FILE_NAME_WorkVariables}
            ' Config names contain backslashes, which are replaced so that the name forms a path
            ' under the program's directory on this platform.
            Dim p = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name.Replace("\", "/"))
            ' Nothing marks a file that did not exist, and Dispose deletes such a file instead of
            ' writing it back.
            Kept(p) = If(File.Exists(p), File.ReadAllBytes(p), Nothing)
        Next
        StartProgram()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The program is closed before the files are restored, so nothing it saves on closing can
        ' overwrite them.
        CloseProgram()
        For Each k In Kept
            If k.Value Is Nothing Then File.Delete(k.Key) Else File.WriteAllBytes(k.Key, k.Value)
        Next
        ' File.Delete does nothing for a missing file, so this line can run after every test.
        File.Delete(Path.Combine(app_directory, "COM4"))
        ' Both servers are stopped whether the test started them or not, using the same directory
        ' variables they were started with.
        StandIn("SmtpServer", "stop", "SMTPSTANDIN_DIR=" & Path.Combine(Dir, "smtp"))
        StandIn("Devices", "stop", "DEVICES_DIR=" & Path.Combine(Dir, "dev"))
        ' A failure to remove the folder is ignored, so it cannot hide the test's own result.
        Try
            Directory.Delete(Dir, True)
        Catch
        End Try
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the system pick a free loopback port. The listener stops at once, so the
        ' SMTP server can bind that port afterwards.
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim p = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return p
    End Function

    Private Shared Function Texts(c As Control) As String
        ' The tree is walked depth first: each child's own text, if it is visible and not empty,
        ' then its descendants' texts, all joined with " | ". A control under a hidden parent
        ' reports Visible False, so hidden panels contribute nothing.
        Return String.Join(" | ", c.Controls.Cast(Of Control).SelectMany(Function(x) {If(x.Visible AndAlso x.Text <> "", x.Text, Nothing), Texts(x)}).Where(Function(s) s <> ""))
    End Function

    ''' <summary>A grid settings row edited: the row picked, Izmjena clicked (its dialog answered by the steps).</summary>
    Private Shared Sub Edit(f As Form, id As Integer)
        ' The selected row decides which setting Izmjena opens its dialog for.
        mod_ultra_grid_SelectRow(Grid(f), "Settings_ID", id)
        Click(f, "UltraButton_Izmjena")
    End Sub

    Private Shared Function PdfText(pdf As Byte()) As String
        ' pdftotext reads a file. -layout keeps table columns on one line, which the row regex and
        ' AssertOnOneLine depend on, and "-" sends the text to standard output.
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllBytes(file, pdf)
        Using p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim t = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ' The temporary file is deleted only after the tool has exited.
            IO.File.Delete(file)
            Return t
        End Using
    End Function

    ''' <summary>The report of an A4 report window rendered as its print does it (PDF).</summary>
    Private Shared Function A4Pdf(f As Form) As Byte()
        ' The report is rendered straight from its LocalReport, without showing or printing
        ' anything; PdfText and PdfImages read the result.
        Return Ctl(Of Microsoft.Reporting.WinForms.ReportViewer)(f, "ReportViewer_Main").LocalReport.Render("PDF")
    End Function

    ''' <summary>The parts of a MIME mail: each part's headers (encoded words decoded) and its body (base64 decoded).</summary>
    Private Shared Function MailParts(eml As String) As List(Of KeyValuePair(Of String, Byte()))
        Dim res As New List(Of KeyValuePair(Of String, Byte()))
        ' The boundary is taken from the first boundary= parameter, quoted or not; multiparts
        ' nested inside a part are not split further.
        Dim boundary = Regex.Match(eml, "boundary=""?([^""\r\n]+)").Groups(1).Value
        ' Skip(1) drops the preamble before the first boundary. The closing --boundary-- leaves a
        ' piece with no blank line, which the check below skips.
        For Each part In eml.Split({"--" & boundary}, StringSplitOptions.None).Skip(1)
            Dim split = Regex.Match(part, "\r?\n\r?\n")
            If Not split.Success Then Continue For
            ' Only UTF-8 B encoded words are decoded, in any letter case, together with the
            ' whitespace after each one, so a header split into several encoded words is joined up
            ' again.
            Dim head = Regex.Replace(part.Substring(0, split.Index), "=\?utf-8\?B\?([^?]*)\?=\s*", Function(w) Text.Encoding.UTF8.GetString(Convert.FromBase64String(w.Groups(1).Value)), RegexOptions.IgnoreCase)
            Dim body = part.Substring(split.Index + split.Length)
            ' A part whose headers mention base64 is decoded after all whitespace, including the
            ' encoding's line breaks, is removed; other parts keep their text as UTF-8 bytes.
            res.Add(New KeyValuePair(Of String, Byte())(head, If(head.ToLower.Contains("base64"), Convert.FromBase64String(Regex.Replace(body, "\s", "")), Text.Encoding.UTF8.GetBytes(body))))
        Next
        Return res
    End Function

    Private Shared Function MailText(eml As String) As String
        ' First throws if the mail has no text/plain part.
        Return Text.Encoding.UTF8.GetString(MailParts(eml).First(Function(p) p.Key.ToLower.Contains("text/plain")).Value)
    End Function

    ''' <summary>The PDF files attached to a mail, by file name, as text.</summary>
    Private Shared Function MailPdfs(eml As String) As Dictionary(Of String, String)
        ' Only parts whose headers carry filename= count as attachments, and ToDictionary throws
        ' if two of them share a name.
        Return MailParts(eml).Where(Function(p) p.Key.Contains("filename=")).ToDictionary(Function(p) Regex.Match(p.Key, "filename=""([^""]*)""").Groups(1).Value, Function(p) PdfText(p.Value))
    End Function

    ''' <summary>The SMTP stand-in started; the custom sender pointed at it, chosen in the sending settings; recipients entered.</summary>
    Private Sub MailSettings(ParamArray recipients As String())
        ' The SMTP server starts with the port, user name and password that the custom sender is
        ' then set to.
        StandIn("SmtpServer", "start", "SMTPSTANDIN_DIR=" & Path.Combine(Dir, "smtp"), "SMTPSTANDIN_PORT=" & SmtpPort,
                "SMTPSTANDIN_USER=izvjestaji", "SMTPSTANDIN_PASSWORD=tajna")
        BackOffice()
        ' Izmjena is followed by one click for each field, and each click opens one input window.
        ' The W entries answer these in order: address, server host, user name, password, the
        ' yes/no window answered No, and the port.
        Drive(Sub() ToolClick("tool_ser_pod_email_senders_prilagodeni"),
              W("frm_Service_Pod_Rest_EMAIL_Sender_Prilagodeni", Sub(f)
                                                                     Click(f, "UltraButton_Izmjena")
                                                                     For Each b In {"Email", "SMTP", "KorisnickoIme", "Lozinka", "SSL", "Port", "Cancel"}
                                                                         Click(f, "UltraButton_" & b)
                                                                     Next
                                                                 End Sub),
              W("frm_Input_TEXT_Touch", Typed("blagajna@firma.example")), W("frm_Input_TEXT_Touch", Typed("127.0.0.1")),
              W("frm_Input_TEXT_Touch", Typed("izvjestaji")), W("frm_Input_TEXT_Touch", Typed("tajna")),
              W("frm_Input_DA_NE", Sub(f) f.DialogResult = DialogResult.No), W("frm_Input_NUMBER_Touch", Typed(SmtpPort.ToString)))
        ' The sending settings choose the custom sender from the list by its enum index.
        Drive(Sub() ToolClick("tool_ser_pod_email_senders_postavke_slanja"),
              W("frm_Service_Pod_Rest_EMAIL_Sender_Slanje_Postavke", Sub(f)
                                                                         Click(f, "UltraButton_Odabir")
                                                                         Click(f, "UltraButton_Cancel")
                                                                     End Sub),
              W("frm_Pub_LIST_SELECT_SMALL", Pick("Index", CInt(Enum_EMAIL_Senders_Settigns.PRILAGODENI))))
        ' The recipients window gets one UPIS_EMAIL click per address. The text inputs added after
        ' it follow recipient order, so the nth click is answered with the nth address.
        Dim steps As New List(Of KeyValuePair(Of String, Action(Of Form))) From {
            W("frm_Service_Pod_Rest_EMAIL_Recipients_List", Sub(f)
                                                                For Each r In recipients
                                                                    Click(f, "UltraButton_UPIS_EMAIL")
                                                                Next
                                                                Click(f, "UltraButton_Cancel")
                                                            End Sub)}
        steps.AddRange(recipients.Select(Function(r) W("frm_Input_TEXT_Touch", Typed(r))))
        Drive(Sub() ToolClick("tool_ser_pod_email_recipients"), steps.ToArray())
    End Sub

    Private Function Mails() As String()
        Dim d = Path.Combine(Dir, "smtp", "mail")
        ' Mails are read in file-name order. A missing mail folder means nothing has arrived yet,
        ' which gives an empty array.
        Return If(Directory.Exists(d), Directory.GetFiles(d, "*.eml").OrderBy(Function(x) x).Select(Function(x) File.ReadAllText(x)).ToArray(), New String() {})
    End Function

    ' ---- the jobs ----

    <Fact>
    Public Sub A_system_discount_by_percentage_and_by_price_level_changes_the_cashiers_prices_until_stopped()
        ' A second article with 4 at price level 1 and 3 at price level 2, used in all three
        ' stages of the test.
        var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "3", .sifra_KPD = "56.30.10", .barcode = "3850003", .naziv = "Sok", .jmj = "kom", .pdv_id = 1,
                                                                            .cijena_mpc_1 = 4, .cijena_mpc_2 = 3, .active = True, .Kategorija_ID = 2})
        Dim shown = ""
        BackOffice()
        Drive(Sub() ToolClick("tool_ser_auto_zadaci_sys_popust"),
              W("frm_Service_Info_SISTEMSKI_POPUST", Sub(f)
                                                         Click(f, "UltraButton_Popust_CijeliRacun")
                                                         shown = Texts(f)
                                                         Click(f, "UltraButton_Cancel")
                                                     End Sub),
              W("frm_Input_NUMBER_Touch", Typed("25")))
        ' The window shows the active percentage with two decimals.
        Assert.Contains("25,00 (%)", shown)
        ' The back office is exited before each cashier session.
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
        ' The 25 % applies to both lines: 2 x 0.75 = 1.5 for the first barcode and 4 x 0.75 = 3.0
        ' for the new article.
        Dim uc = Cashier("3850001", "3850003")
        Assert.Equal({1.5, 3.0}, uc.v_Current_RACUN.StavkeRacunaDView.Cast(Of DataRowView).Select(Function(r) Math.Round(CDbl(r("rs_cijena")), 2)).ToArray())
        Assert.Contains("25,00%", uc.lbl_popust.Text)

        BackOffice()
        Drive(Sub() ToolClick("tool_ser_auto_zadaci_sys_popust"),
              W("frm_Service_Info_SISTEMSKI_POPUST", Sub(f)
                                                         ' Switching to the price-level mode asks for no
                                                         ' number.
                                                         Click(f, "UltraButton_Popust_CijenePopust")
                                                         Click(f, "UltraButton_Cancel")
                                                     End Sub))
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
        uc = Cashier("3850003")
        ' 3.0 here is the article's second price level, not 25 % off, and the label names that
        ' level.
        Assert.Equal(3.0, CDbl(uc.v_Current_RACUN.StavkeRacunaDView(0)("rs_cijena")), 2)
        Assert.Equal(str_UC_Djelatnik_Discount_Stat_NIVO_2, uc.lbl_popust.Text)

        BackOffice()
        Drive(Sub() ToolClick("tool_ser_auto_zadaci_sys_popust"),
              W("frm_Service_Info_SISTEMSKI_POPUST", Sub(f)
                                                         Click(f, "UltraButton_Popust_Ponisti")
                                                         shown = Texts(f)
                                                         Click(f, "UltraButton_Cancel")
                                                     End Sub))
        Assert.Contains(frm_popusti_POPUST_NEAKTIVAN, shown)
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
        uc = Cashier("3850003")
        ' The article is back at its first price level of 4, and the discount label is hidden.
        Assert.Equal(4.0, CDbl(uc.v_Current_RACUN.StavkeRacunaDView(0)("rs_cijena")), 2)
        Assert.False(uc.lbl_popust.Visible)
        ' An empty error log at the end shows that nothing in the run was written there.
        Assert.Equal("", ErrorLog())
    End Sub

    ''' <summary>A new offer for the sandwich entered in the back office and printed on A4; the preview handed to a4.</summary>
    Private Shared Sub PrintOffer(a4 As Action(Of Form))
        BackOffice()
        ' The W entries follow the windows in the order they open. The offer list's Unos opens the
        ' offer item window. There, Unos opens the article list, where the sandwich is picked,
        ' before the offer is saved and printed. The print choice then goes to A4.
        Drive(Sub() ToolClick("tool_manag_ponude_work"),
              W("frm_Manag_PONUDA_List", Sub(f)
                                             Click(f, "UltraButton_Unos")
                                             Click(f, "UltraButton_Cancel")
                                         End Sub),
              W("frm_Manag_PONUDA_Item", Sub(f)
                                             Click(f, "UltraButton_Unos")
                                             Click(f, "UltraButton_SaveAndExit")
                                             Click(f, "UltraButton_Tisak")
                                         End Sub),
              W("frm_Djelatnik_LISTA_ARTIKLI", Article("2")),
              W("frm_Pub_PRINT_SELECT", Sub(f) Click(f, "btn_print_a4")),
              W("frm_Pub_PRINT_A4", Sub(f)
                                        ' a4 reads the preview while the window is open; btn_exit
                                        ' closes it afterwards.
                                        a4(f)
                                        Click(f, "btn_exit")
                                    End Sub))
    End Sub

    Private Shared Function PosPrint() As String
        ' POS printouts accumulate in this file in the program directory, and "" is returned when
        ' the file is absent. Tests take its length before an action and the substring after it,
        ' to see only that action's output.
        Dim p = Path.Combine(app_directory, str_CONFIG_FILE_NAME_Print.Replace("\", "/"))
        Return If(File.Exists(p), File.ReadAllText(p), "")
    End Function

    <Fact>
    Public Sub The_receipt_and_offer_layouts_put_their_texts_and_document_name_on_the_printouts()
        BackOffice()
        ' Two receipt layout settings are edited, each answered by one text input in the order of
        ' the W entries.
        Drive(Sub() ToolClick("tool_ser_pod_ispisa_izgled_racuna"),
              W("frm_Service_Pod_Izgled_RACUN", Sub(f)
                                                    Edit(f, 3601)
                                                    Edit(f, 3602)
                                                    Click(f, "UltraButton_Cancel")
                                                End Sub),
              W("frm_Input_TEXT_Touch", Typed("Hvala na posjeti!")), W("frm_Input_TEXT_Touch", Typed("Radimo svaki dan 7-23")))
        ' Three offer layout settings are edited, answered in order by a number and two texts.
        Drive(Sub() ToolClick("tool_ser_pod_ispisa_izgled_ponude"),
              W("frm_Service_Pod_Izgled_PONUDA", Sub(f)
                                                     Edit(f, 45200)
                                                     Edit(f, 45601)
                                                     Edit(f, 45604)
                                                     Click(f, "UltraButton_Cancel")
                                                 End Sub),
              W("frm_Input_NUMBER_Touch", Typed("1")), W("frm_Input_TEXT_Touch", Typed("Ponuda vrijedi 15 dana.")),
              W("frm_Input_TEXT_Touch", Typed("Firma d.o.o., Ilica 1, Zagreb")))

        ' the receipt's printout ends with the two texts
        Dim before = PosPrint().Length
        ' Closing the cashier's sale with cash prints the receipt; only the text added after the
        ' length taken above is checked.
        Close(Cashier("3850001"), "btn_Option_ZAKLJUCAK_GOTOVINA")
        Dim receipt = PosPrint().Substring(before)
        ' \s+ allows the line break between the two texts.
        Assert.Matches("Hvala na posjeti!\s+Radimo svaki dan 7-23", receipt)
        ' the offer is titled as an order and carries its closing and footer texts
        Dim offer = ""
        PrintOffer(Sub(f) offer = PdfText(A4Pdf(f)))
        ' With the changed layout, the title printed is the order title with the offer number, and
        ' the offer title is absent.
        Assert.Contains(str_Report_Title_NALOG & " 1", offer)
        Assert.Contains("Ponuda vrijedi 15 dana.", offer)
        Assert.Contains("Firma d.o.o., Ilica 1, Zagreb", offer)
        Assert.DoesNotContain(str_Report_Title_PONUDA & " 1", offer)
        ' The total label and 5,00 must be on the same line of the -layout text.
        AssertOnOneLine(offer, str_frmPrintA4_lbl_UKUPNO_EUR, "5,00")
        Assert.Equal("", ErrorLog())
    End Sub

    ''' <summary>The pictures of a PDF as "width x height" (pdfimages).</summary>
    Private Shared Function PdfImages(pdf As Byte()) As String()
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllBytes(file, pdf)
        Using p = Process.Start(New ProcessStartInfo("pdfimages", "-list """ & file & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' pdfimages -list prints two header lines, then one row per image whose fourth and
            ' fifth columns are width and height.
            Dim lines = p.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(2)
            p.WaitForExit()
            IO.File.Delete(file)
            Return lines.Select(Function(l) l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)).Select(Function(c) c(3) & "x" & c(4)).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub A_company_logo_chosen_for_printouts_appears_on_the_A4_offer_and_deleting_it_brings_back_the_default()
        ' Mono's file dialog opens on the desktop folder and stops with a message where the user has none
        Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Desktop"))
        ' A solid 240 x 80 picture saved as JPEG serves as the logo, so its size identifies it in
        ' the dialog and in the PDF.
        Dim jpg = Path.Combine(Dir, "logo.jpg")
        Using b As New Bitmap(240, 80)
            Using g = Graphics.FromImage(b)
                g.Clear(Color.DarkRed)
            End Using
            b.Save(jpg, Imaging.ImageFormat.Jpeg)
        End Using
        ' The chosen logo is copied to this file: it must exist after the choice and be gone after
        ' the delete.
        Dim logoFile = Path.Combine(app_directory, str_CONFIG_FILE_NAME_company_logo.Replace("\", "/"))
        BackOffice()
        ' the logo is printed once the receipt layout shows it
        Drive(Sub() ToolClick("tool_ser_pod_ispisa_izgled_racuna"),
              W("frm_Service_Pod_Izgled_RACUN", Sub(f)
                                                    ' One receipt layout setting is answered Yes before
                                                    ' the logo is chosen.
                                                    Edit(f, 3034)
                                                    Click(f, "UltraButton_Cancel")
                                                End Sub),
              W("frm_Input_DA_NE", Sub(f) f.DialogResult = DialogResult.Yes))
        Dim shown As Size
        Drive(Sub() ToolClick("tool_ser_pod_ispisa_logo_tvrtke"),
              W("frm_Service_Pod_Ispis_LOGO", Sub(f)
                                                  ' Browse opens the file dialog, which the DialogForm
                                                  ' entry answers; the picture box is read after it
                                                  ' closes.
                                                  Click(f, "UltraButton_Browse")
                                                  shown = Ctl(Of PictureBox)(f, "picbox_logo").Image.Size
                                                  Click(f, "UltraButton_Cancel")
                                              End Sub),
              W("DialogForm", Sub(d)
                                  FolderViewFilled(d)
                                  ' The file-name box is the plain ComboBox with DropDown style
                                  ' among the dialog's controls and their direct children. The
                                  ' path is typed there and Open pressed; the & of its accelerator
                                  ' is removed before the text is compared.
                                  Dim all = d.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(c.Controls.Cast(Of Control))).ToList()
                                  all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox)).Text = jpg
                                  all.OfType(Of Button).First(Function(x) x.Text.Replace("&", "") = "Open").PerformClick()
                              End Sub))
        Assert.Equal(New Size(240, 80), shown)
        ' False means the chosen file, not the built-in logo, is in use.
        Assert.False(varConfig_COMP_LOGO_DEFAULT)
        Assert.True(File.Exists(logoFile))
        Dim images As String() = Nothing
        PrintOffer(Sub(f) images = PdfImages(A4Pdf(f)))
        ' The offer PDF holds exactly one picture, with the logo's size.
        Assert.Equal({"240x80"}, images)

        ' deleted after the question: the program's default logo again, the file gone
        Dim said = Drive(Sub() ToolClick("tool_ser_pod_ispisa_logo_tvrtke"),
                         W("frm_Service_Pod_Ispis_LOGO", Sub(f)
                                                             ' Delete asks its question, which Drive reports
                                                             ' among the windows it saw; the settings window is
                                                             ' then left.
                                                             Click(f, "UltraButton_Delete")
                                                             Click(f, "UltraButton_Cancel")
                                                         End Sub))
        Assert.Contains("frm_Pub_MESSAGEBOX: " & str_Podes_FrmLogo_MsgBox_AskDelete, said)
        Assert.True(varConfig_COMP_LOGO_DEFAULT)
        Assert.False(File.Exists(logoFile))
        PrintOffer(Sub(f) images = PdfImages(A4Pdf(f)))
        ' The PDF's picture then has the size of the program's built-in logo resource.
        Assert.Equal({BluePOSM.My.Resources.img_bluepos_logo_300_x_100.Width & "x" & BluePOSM.My.Resources.img_bluepos_logo_300_x_100.Height}, images)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub The_customer_display_is_switched_on_its_model_chosen_and_its_test_reaches_the_display()
        ' The device server starts with only the display port set to 4; the scale port and the LPT
        ' port are left empty.
        StandIn("Devices", "start", "DEVICES_DIR=" & Path.Combine(Dir, "dev"), "DEVICES_APPDIR=" & app_directory, "DEVICES_SCALE_COM=", "DEVICES_DISPLAY_COM=4", "DEVICES_LPT=")
        BackOffice()
        Dim said = Drive(Sub() ToolClick("tool_ser_pod_ext_uredaji_display_kupac"),
                         W("frm_Service_Pod_ExtUre_DISPLAY_KUPAC", Sub(f)
                                                                       ' Three display settings are edited and answered
                                                                       ' Yes, a model picked with DeviceID 3, and 20 typed.
                                                                       ' Test then sends the test lines.
                                                                       Edit(f, 10206)
                                                                       Edit(f, 10207)
                                                                       Edit(f, 10200)
                                                                       Click(f, "UltraButton_Test")
                                                                       Click(f, "UltraButton_Cancel")
                                                                   End Sub),
                         W("frm_Input_DA_NE", Sub(f) f.DialogResult = DialogResult.Yes),
                         W("frm_Pub_LIST_SELECT_SMALL", Pick("DeviceID", 3)), W("frm_Input_NUMBER_Touch", Typed("20")))
        ' The test runs behind the wait window, and a run with no message box shown is one without
        ' an error.
        Assert.Contains("frm_Pub_WAIT_BW_MAIN", said)
        Assert.DoesNotContain(said, Function(m) m.StartsWith("frm_Pub_MESSAGEBOX"))
        ' the display (2 x 20 characters) got the test lines, the model's home, clear-screen and blink codes
        Dim shown = File.ReadAllText(Path.Combine(Dir, "dev", "display.out"), Text.Encoding.GetEncoding(852))
        ' Code 11 comes before the two test lines, each padded to 20 characters, so the two rows
        ' arrive as one 40-character block.
        Assert.Contains(ChrW(11) & (str_TestDisplay_LINE_1_FULL.PadRight(20) & str_TestDisplay_LINE_2_FULL.PadRight(20)), shown)
        Assert.Contains("LIJEVO 1      DESNO LIJEVO 2     DESNO 2", shown)
        Assert.Contains(ChrW(12).ToString, shown)
        Assert.Contains(Chr(31) & Chr(69) & Chr(6), shown)
        ' The display is marked as in use, and the chosen model's name is stored.
        Assert.True(varConfig_DISPLAY_KUPAC.Display_IsUsed)
        Assert.Equal(str_DISPLAY_KUPAC_BIXOLON_BCD_2000_2L, varConfig_DISPLAY_KUPAC.Display_DeviceTypeName)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub With_the_scanner_on_and_the_weight_parser_chosen_a_scale_label_rings_up_its_weight()
        ' Sold by the kilogram at 10 with barcode 281234. The bread's 8-digit code also begins
        ' with 28 but is matched as an ordinary barcode.
        var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "5", .sifra_KPD = "10.51.40", .barcode = "281234", .naziv = "Sir", .jmj = "kg", .pdv_id = 1,
                                                                            .cijena_mpc_1 = 10, .active = True, .Kategorija_ID = 1})
        var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "6", .sifra_KPD = "10.71.11", .barcode = "28000015", .naziv = "Kruh", .jmj = "kom", .pdv_id = 1,
                                                                            .cijena_mpc_1 = 2, .active = True, .Kategorija_ID = 1})
        BackOffice()
        Drive(Sub() ToolClick("tool_ser_pod_ext_uredaji_barcode"),
              W("frm_Service_Pod_ExtUre_BARKOD_SKENER", Sub(f)
                                                            ' Two scanner settings are edited: one answered Yes,
                                                            ' and the parser picked by its enum index.
                                                            Edit(f, 9202)
                                                            Edit(f, 9203)
                                                            Click(f, "UltraButton_Cancel")
                                                        End Sub),
              W("frm_Input_DA_NE", Sub(f) f.DialogResult = DialogResult.Yes),
              W("frm_Pub_LIST_SELECT_SMALL", Pick("Index", CInt(Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_1))))
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
        ' the label of 1,250 kg of article 281234, then a shop's own 8-digit code (too short to hold a weight)
        Dim uc = Cashier("2812345012504", "28000015")
        Dim line = uc.v_Current_RACUN.StavkeRacunaDView(0)
        Assert.Equal("Sir", CStr(line("ar_naziv")))
        Assert.Equal(1.25, CDbl(line("rs_kolicina")), 3)
        Assert.Equal("Kruh", CStr(uc.v_Current_RACUN.StavkeRacunaDView(1)("ar_naziv")))
        ' 1.25 kg x 10 = 12.5, plus the bread's 2, makes 14.5.
        Assert.Equal(14.5, uc.v_Current_RACUN.Total_Ukupno, 2)
        Assert.Equal(Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_1, varConfig_BARCODE_SCANNER.BarCode_Type_Enum)
        Assert.Equal("", ErrorLog())
    End Sub

    ''' <summary>The main window's 120-second timer ticks; waits until its query has been shown.</summary>
    Private Shared Sub UnsignedTimerTick()
        ' The Tick handler is private, so it is invoked by reflection with no sender; bw_main is
        ' looked up as either public or non-public.
        GetType(frm_MAIN).GetMethod("TimerNefiskalRacuni_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(memfrm_frmMain, {Nothing, EventArgs.Empty})
        Dim bw = CType(GetType(frm_MAIN).GetProperty("bw_main", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(memfrm_frmMain), ComponentModel.BackgroundWorker)
        Dim until = Now.AddSeconds(20)
        ' Messages are pumped while the worker is busy so that its completion event can run on the
        ' UI thread; the wait gives up after 20 seconds.
        Do While bw.IsBusy AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' One last pump delivers whatever the completion queued.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub The_unsigned_receipt_counter_is_refreshed_by_the_timer_and_warns_once_after_the_hour_limit_and_the_receipt_is_delivered_at_exit()
        ' With the fiscal service stopped, the cash sale closes without a JIR. Restarting it in
        ' Finally keeps the later steps and tests working even if the sale throws.
        StandIn("Fiskalizacija", "stop")
        Dim r As cls_main_RACUN
        Try
            r = Close(Cashier("3850001"), "btn_Option_ZAKLJUCAK_GOTOVINA")
        Finally
            StandIn("Fiskalizacija", "start")
        End Try
        ' An empty JIR is what makes the receipt count as unsigned.
        Assert.Equal("", r.Fisk_fis_jir)
        Dim label = Function() Ctl(Of Control)(memfrm_frmMain.UC_Admin, "lbl_nefiskal_racuni_info").Text
        Dim said = Drive(AddressOf UnsignedTimerTick)
        ' One tick refreshed both the back office label and the login label with a count of 1.
        Assert.Equal(strMAIN_BrojNefiskRacuna_POSTOJI & " (1)", label())
        Assert.Equal(strMAIN_BrojNefiskRacuna_POSTOJI & " (1)", Ctl(Of Control)(memfrm_frmMain.UC_Login, "lbl_nefiskal_racuni_info").Text)
        Assert.DoesNotContain(said, Function(m) m.Contains("UPOZORENJE"))

        ' the popup limit (36 hours here) lowered to the receipt's age: the next tick warns once, the one after does not
        Dim limit = PubVar_NEFISK_RACUNI_COUNT_SATI_POPUP
        ' The limit is saved and restored in Finally, so other tests keep the program's own value.
        Try
            ' A limit of 0 makes any unsigned receipt old enough for the warning.
            PubVar_NEFISK_RACUNI_COUNT_SATI_POPUP = 0
            said = Drive(AddressOf UnsignedTimerTick)
            Assert.Single(said, Function(m) m.StartsWith("frm_Pub_MESSAGEBOX: UPOZORENJE!!! Postoje izlazni računi koji nisu fiskalizirani više od 40 sati."))
            ' A second tick with the same receipt stays silent, so the warning is shown only once.
            said = Drive(AddressOf UnsignedTimerTick)
            Assert.DoesNotContain(said, Function(m) m.Contains("UPOZORENJE"))
        Finally
            PubVar_NEFISK_RACUNI_COUNT_SATI_POPUP = limit
        End Try

        ' The exit command at the login delivers it (Fiskalizacija kod pokretanja i izlaza) before the program ends
        memfrm_frmMain.UC_BPOS_START___M_A_I_N()
        memfrm_frmMain.UC_Login.TextBox_password.Text = varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_NAREDBA_IZLAZ
        Try
            Drive(Sub() memfrm_frmMain.UC_Login.StartOption_PRIJAVA())
            Assert.True(memfrm_frmMain.IsDisposed)
        Finally
            ' var_ExitOK is put back to False whatever the login did, so later tests do not start
            ' from an exiting state.
            var_ExitOK = False
        End Try
        ' The JIR is read back from the database after the exit and must be 36 characters long.
        Dim jir = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Racun_ID).Fisk_fis_jir
        Assert.Equal(36, jir.Length)
        ' The fiscal service's log records the delivery with the same JIR. Its folder comes from
        ' FISKSTANDIN_DIR or, when that variable is unset, from a default under HOME.
        Assert.Contains("OK " & jir, File.ReadAllText(Path.Combine(If(Environment.GetEnvironmentVariable("FISKSTANDIN_DIR"), Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".local/share/bposm-fiskalizacija")), "fiskalizacija.log")))
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub With_the_automatic_CSV_archive_switched_on_the_main_windows_timer_writes_an_archive_after_the_interval()
        ' This is the backup folder's XML list of archives; backslashes are replaced for this
        ' platform.
        Dim list = Path.Combine(mod_backup_restore_csv_Get_BACKUP_FOLDER(), str_BACKREST_CSV_XML_FILE_NAME).Replace("\", "/")
        Dim archives = Function() As DataRow()
                           ' A missing list means no archive has been made yet.
                           If Not File.Exists(list) Then Return New DataRow() {}
                           Dim ds As New DataSet
                           Try
                               ds.ReadXml(list)
                           Catch ex As Xml.XmlException
                               ' Nothing tells the polling loop to read again instead of comparing
                               ' a count.
                               Return Nothing ' being written right now
                           End Try
                           Return ds.Tables("ARHIVA").Rows.Cast(Of DataRow).ToArray()
                       End Function
        Dim before = archives().Length
        ' the last archive was made two hours ago
        varConfig_WORK_VARIABLES.var_Work_LAST_CSV_ARCHIVE = Now.AddHours(-2)
        BackOffice()
        ' The last archive is set two hours back, so the interval has passed by the timer's next
        ' tick. Two archive settings are edited: one answered Yes, the other with the 1 typed.
        Drive(Sub() ToolClick("tool_ser_dbase_backup_csv"),
              W("frm_Dbase_BACKUP_CSV_SETTINGS", Sub(f)
                                                     Edit(f, 52000)
                                                     Edit(f, 52200)
                                                     Click(f, "UltraButton_Cancel")
                                                 End Sub),
              W("frm_Input_DA_NE", Sub(f) f.DialogResult = DialogResult.Yes), W("frm_Input_NUMBER_Touch", Typed("1")))
        ' Saving the settings left the main window's archive timer running.
        Assert.True(memfrm_frmMain.TimerBackup_CSV.Enabled)
        Dim until = Now.AddSeconds(60)
        Dim made = archives()
        ' The loop polls for up to 60 seconds, pumping messages so that the timer ticks, until the
        ' list reads cleanly and has grown by one.
        Do While (made Is Nothing OrElse made.Length = before) AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            made = archives()
        Loop
        Assert.Equal(before + 1, made.Length)
        ' The Datoteka column of the newest list row names the zip in the backup folder.
        Dim zip = Path.Combine(mod_backup_restore_csv_Get_BACKUP_FOLDER().Replace("\", "/"), CStr(made.Last()("Datoteka")))
        Using z = Ionic.Zip.ZipFile.Read(zip)
            ' Single throws unless the zip holds exactly one ARTIKLI.csv, in whatever folder
            ' inside the zip.
            Dim articles = z.Entries.Single(Function(e) Path.GetFileName(e.FileName) = "ARTIKLI.csv")
            Using rd As New StreamReader(articles.OpenReader())
                Dim text = rd.ReadToEnd()
                Assert.Contains("Kava", text)
                Assert.Contains("Sendvic", text)
            End Using
        End Using
        ' the next archive waits for the interval
        Assert.True((Now - varConfig_WORK_VARIABLES.var_Work_LAST_CSV_ARCHIVE).TotalMinutes < 2)
        ' After 1.5 more seconds and a pump, no second archive has appeared, because the interval
        ' restarted with the archive just made.
        Threading.Thread.Sleep(1500)
        Application.DoEvents()
        Assert.Equal(before + 1, archives().Length)
        Assert.Equal("", ErrorLog())
    End Sub

    ''' <summary>The day's financial report e-mailed from its print choice; the windows the steps answer.</summary>
    Private Shared Function MailDailyReport(ParamArray steps As KeyValuePair(Of String, Action(Of Form))()) As List(Of String)
        BackOffice()
        ' The given steps are appended after the three fixed windows: the day accepted with OK,
        ' the report printed, and e-mail chosen in the print choice.
        Return Drive(Sub() ToolClick("tool_izv_fin_dnev_Osnovno"),
                     {W("frm_Pub_SELECT_DAY", Sub(f) Click(f, "UltraButton_OK")),
                      W("frm_Izvj_Fin_OSNOVNO", Sub(f)
                                                    Click(f, "UltraButton_Tisak")
                                                    Click(f, "UltraButton_Cancel")
                                                End Sub),
                      W("frm_Pub_PRINT_SELECT", Sub(f) Click(f, "btn_email"))}.Concat(steps).ToArray())
    End Function

    <Fact>
    Public Sub The_mail_text_recipients_and_sender_settings_shape_the_mail_the_SMTP_server_receives()
        ' A cash sale of two articles is made, and its 7,00 later appears in the mailed PDF.
        Close(Cashier("3850001", "3850002"), "btn_Option_ZAKLJUCAK_GOTOVINA")
        BackOffice()
        Drive(Sub() ToolClick("tool_ser_pod_email_text"),
              W("frm_Service_Pod_Rest_EMAIL_Text", Sub(f)
                                                       ' Three mail text settings are answered in order:
                                                       ' subject, body text and signature.
                                                       Edit(f, 62100)
                                                       Edit(f, 62101)
                                                       Edit(f, 62102)
                                                       Click(f, "UltraButton_Cancel")
                                                   End Sub),
              W("frm_Input_TEXT_Touch", Typed("Dnevni promet")), W("frm_Input_TEXT_Touch", Typed("U prilogu je izvještaj blagajne.")),
              W("frm_Input_TEXT_Touch", Typed("Caffe Test, Ilica 1")))
        ' the predefined sender chosen: this installation has no server for it, and the user is told so
        Dim predefined = ""
        Drive(Sub() ToolClick("tool_ser_pod_email_senders_predefined"),
              W("frm_Service_Pod_Rest_EMAIL_Sender_Predefined", Sub(f)
                                                                    ' The predefined sender is picked from the list, and
                                                                    ' the label's text is kept to compare with the saved
                                                                    ' description.
                                                                    Click(f, "UltraButton_Odabir")
                                                                    predefined = Ctl(Of Control)(f, "lbl_posiljatelj").Text
                                                                    Click(f, "UltraButton_Cancel")
                                                                End Sub),
              W("frm_Pub_LIST_SELECT_SMALL", Pick("Index", CInt(Enum_EMAIL_PREDEFINED_SENDER.BLUEPOS_REPORTS_HR))))
        ' The sending settings are switched to the predefined sender.
        Drive(Sub() ToolClick("tool_ser_pod_email_senders_postavke_slanja"),
              W("frm_Service_Pod_Rest_EMAIL_Sender_Slanje_Postavke", Sub(f)
                                                                         Click(f, "UltraButton_Odabir")
                                                                         Click(f, "UltraButton_Cancel")
                                                                     End Sub),
              W("frm_Pub_LIST_SELECT_SMALL", Pick("Index", CInt(Enum_EMAIL_Senders_Settigns.BLUEPOS_REPORTS))))
        Assert.NotEqual("", predefined)
        Assert.Equal(predefined, varConfig_EMAIL_SENDER_PREDEFINED.Email_Predefined_Opis)
        Dim said = MailDailyReport()
        ' Sending fails with a message, and nothing reaches the SMTP server.
        Assert.Contains(said, Function(m) m.Contains("Predefinirani pošiljatelj nije dostupan"))
        Assert.Empty(Mails())

        ' the custom sender on the SMTP stand-in, two recipients: the user picks the second
        MailSettings("vlasnik@firma.example", "knjigovodja@ured.example")
        ' The custom sender is set with two recipients; the extra step answers the recipient list
        ' by picking the second address.
        said = MailDailyReport(W("frm_Pub_LIST_SELECT_SMALL", Pick("Email_Address", "knjigovodja@ured.example")))
        Assert.Contains("frm_Pub_MESSAGEBOX: E-mail je poslan na adresu knjigovodja@ured.example.", said)
        Dim eml = Mails().Single()
        ' The receiving server adds the recipient header; the other address appears nowhere in the
        ' mail.
        Assert.Contains("X-StandIn-Rcpt-To: knjigovodja@ured.example", eml)
        Assert.DoesNotContain("vlasnik@firma.example", eml)
        Assert.Contains("Subject: Dnevni promet", eml)
        ' The body is the text, a blank line, then the signature, each followed by CRLF.
        Assert.StartsWith("U prilogu je izvještaj blagajne." & vbCrLf & vbCrLf & "Caffe Test, Ilica 1" & vbCrLf, MailText(eml))
        Dim pdf = MailPdfs(eml).Single()
        ' The attachment name ends with the report title and today in dd.MM.yyyy form.
        Assert.EndsWith("Financijsko izvješće osnovno " & Today.ToString("dd.MM.yyyy") & ".pdf", pdf.Key)
        Assert.Contains("7,00", pdf.Value)
        ' the refusal of the predefined sender is the one entry of the program's error log
        Dim log = ErrorLog()
        ' Lines made only of digits start the error log's entries, and exactly one appears here.
        Assert.Single(Regex.Matches(log, "^\d+\r?$", RegexOptions.Multiline))
        Assert.Contains("86291013" & vbCrLf & "System.Exception: Predefinirani pošiljatelj nije dostupan", log)
    End Sub

    <Fact>
    Public Sub The_chosen_accounting_reports_are_mailed_to_the_bookkeeper_as_PDF_files()
        Close(Cashier("3850001", "3850002"), "btn_Option_ZAKLJUCAK_GOTOVINA")
        ' With a single recipient there is no recipient choice to answer.
        MailSettings("knjigovodja@ured.example")
        BackOffice()
        Dim said = Drive(Sub() ToolClick("tool_ser_pod_ext_knjigovodstvo_izvjestaji"),
                         W("frm_Service_Pod_ExtKnj_KNJIG_IZVJESTAJI_MAIN", Sub(f)
                                                                              ' Three report settings are toggled and answered
                                                                              ' Yes, No and Yes in order. Slanje then asks for the
                                                                              ' period.
                                                                              For Each id In {62200, 62213, 62220}
                                                                                  Edit(f, id)
                                                                              Next
                                                                              Click(f, "UltraButton_Slanje")
                                                                              Click(f, "UltraButton_Cancel")
                                                                          End Sub),
                         W("frm_Input_DA_NE", Sub(f) f.DialogResult = DialogResult.Yes), W("frm_Input_DA_NE", Sub(f) f.DialogResult = DialogResult.No),
                         W("frm_Input_DA_NE", Sub(f) f.DialogResult = DialogResult.Yes),
                         W("frm_Pub_SELECT_PERIOD", AddressOf Period))
        Assert.Contains("frm_Pub_MESSAGEBOX: Izvještaji su poslani na adresu knjigovodja@ured.example.", said)
        Dim eml = Mails().Single()
        Assert.Contains("X-StandIn-Rcpt-To: knjigovodja@ured.example", eml)
        ' one PDF per report chosen (the basic financial report and the receipt list added, the daily turnover by taxes
        ' taken off the program's defaults), each with the period's receipt
        Dim span = "_" & Today.AddDays(-1).ToString("ddMMyyyy") & "-" & Today.AddDays(1).ToString("ddMMyyyy") & ".pdf"
        ' The file names end with the period from yesterday to tomorrow picked by the Period step,
        ' in ddMMyyyy form.
        Dim pdfs = MailPdfs(eml)
        ' These four attachments must appear exactly, in this order.
        Assert.Equal({"Financijsko izvješće osnovno", "Financijsko izvješće po vrstama plaćanja", "Materijalno izvješće prodanih artikala", "Lista računa detaljno"}.Select(Function(n) n & span), pdfs.Keys)
        Assert.Contains("7,00", pdfs("Financijsko izvješće osnovno" & span))
        Assert.Contains("Sendvic", pdfs("Materijalno izvješće prodanih artikala" & span))
        Assert.Contains("1-P1-1", pdfs("Lista računa detaljno" & span))
        ' The No answer switched off the report of daily turnover by taxes.
        Assert.False(varConfig_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub The_card_terminal_settings_are_saved_and_the_QR_price_list_is_tested_and_uploaded()
        ' the card terminal: in use, paid as Kartica, its cloud key and one device
        BackOffice()
        ' Three terminal settings are edited: Yes for in use, payment id 2 and the key. Uredaj
        ' then picks a model at index 2 and takes a serial number and a location.
        Drive(Sub() ToolClick("tool_ser_pod_ext_kartice_m2pay"),
              W("frm_Service_Pod_ExtSus_Kartice_M2PAY_Main", Sub(f)
                                                                 Edit(f, 60200)
                                                                 Edit(f, 60201)
                                                                 Edit(f, 60202)
                                                                 Click(f, "UltraButton_Uredaj")
                                                                 Click(f, "UltraButton_Cancel")
                                                             End Sub),
              W("frm_Input_DA_NE", Sub(f) f.DialogResult = DialogResult.Yes),
              W("frm_Pub_LIST_SELECT_SMALL", Pick("np_id_pk", 2)),
              W("frm_Input_TEXT_Touch", Typed("kljuc-m2pay")),
              W("frm_Pub_LIST_SELECT_SMALL", Pick("Index", 2)),
              W("frm_Input_TEXT_Touch", Typed("SN-0042")), W("frm_Input_TEXT_Touch", Typed("Šank")))
        ' The resources are loaded again before the checks, which therefore see the settings as
        ' loaded back.
        Using s As New frm_Pub_SPLASHSCREEN_MAIN
            s.mod_startup_Init_RESURSI()
        End Using
        Assert.True(varConfig_M2PAY.M2Pay_IsUsed)
        Assert.Equal({"2", "Kartica", "kljuc-m2pay"}, {CStr(varConfig_M2PAY.M2Pay_Placanje_ID), varConfig_M2PAY.M2Pay_Placanje_NAME, varConfig_M2PAY.M2Pay_API_KEY_CLOUD})
        ' The device row holds the model, the serial number and the location, in that order.
        Assert.Equal({"PAXA50", "SN-0042", "Šank"}, varConfig_M2PAY.M2Pay_Uredaji_DataTable.Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())

        ' the QR price list: a wrong password is refused by the web service, the right one passes and the list is uploaded
        File.WriteAllText(Path.Combine(F.Dir, "qrcjenik.txt"), varConfig_LICENCE_WORK.v_ID & ":tajna-qr" & vbLf)
        ' The password file is written to the master server's folder for this licence id before
        ' the calls. Web requests go through the fixture's proxy, and the previous proxy is
        ' restored in Finally.
        Dim proxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = F.Proxy
        Dim said As List(Of String)
        Try
            said = Drive(Sub() ToolClick("tool_ser_pod_ext_sustavi_qrkod_cjenik"),
                         W("frm_Service_Pod_ExtSus_CJENIK_QRKOD", Sub(f)
                                                                      ' The clicks are wrong password, Test, right
                                                                      ' password, Test, then Upload, so three message
                                                                      ' boxes are expected in that order.
                                                                      Click(f, "UltraButton_Lozinka")
                                                                      Click(f, "UltraButton_Test")
                                                                      Click(f, "UltraButton_Lozinka")
                                                                      Click(f, "UltraButton_Test")
                                                                      Click(f, "UltraButton_Upload")
                                                                      Click(f, "UltraButton_Cancel")
                                                                  End Sub),
                         W("frm_Input_TEXT_Touch", Typed("pogresna")), W("frm_Input_TEXT_Touch", Typed("tajna-qr")))
        Finally
            WebRequest.DefaultWebProxy = proxy
        End Try
        Dim answers = said.Where(Function(m) m.StartsWith("frm_Pub_MESSAGEBOX")).ToArray()
        Assert.Equal(3, answers.Length)
        Assert.Contains("""ok"":false", answers(0))
        Assert.Contains("""ok"":true", answers(1))
        Assert.Contains("""Artikala"":2", answers(2))
        ' The master server stores the uploaded list under the licence id.
        Dim list = File.ReadAllText(Path.Combine(F.Dir, "cjenik", varConfig_LICENCE_WORK.v_ID & ".json"))
        Assert.Contains("Kava", list)
        Assert.Contains("Sendvic", list)
        ' The last password typed is the one kept.
        Assert.Equal("tajna-qr", varConfig_EXT_SUSTAVI_QR_KOD_CJENIK.v_Lozinka)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub The_card_terminals_transactions_are_listed_for_a_period_and_printed_on_A4()
        ' A sale is closed by card, and its receipt id links the transaction inserted next.
        Dim r = Close(Cashier("3850002"), "btn_Option_ZAKLJUCAK_KARTICA")
        ' what the terminal reported for the card payment, stored with the receipt as the program stores it
        var_DatabaseObject.DBase_Custom_M2PAY_Insert_Transakcija(New cls_M2PAY_TRANSACTION_RESULT With {
            .m2pay_rz_id_fk = r.Racun_ID, .Var_transactionResultId = "T-77", .Var_RESULT_transactionID = "TX-77", .Var_RESULT_FinStatus = "APPROVED",
            .Var_PRINT_STATUS = "ODOBRENO", .Var_PRINT_Transaction_Type = "PRODAJA", .Var_PRINT_Iznos = 5, .Var_PRINT_Tip = 0.5, .Var_PRINT_Ukupno = 5.5,
            .Var_PRINT_ID_Terminala = "TID01", .Var_PRINT_ID_Trgovca = "MID01", .Var_PRINT_ID_KARTICA_Name = "VISA", .Var_PRINT_Time = Now})
        ' rows starts at -1, so a list window that never opened fails the count check.
        Dim rows = -1
        Dim a4 = ""
        BackOffice()
        Drive(Sub() ToolClick("tool_ser_pod_ext_izvjestaji_kartice_m2pay"),
              W("frm_Pub_SELECT_PERIOD", AddressOf Period),
              W("Frm_Custom_M2PAY_Transakcije_List", Sub(f)
                                                         rows = Grid(f).Rows.Count
                                                         Click(f, "UltraButton_Ispis")
                                                         Click(f, "UltraButton_Cancel")
                                                     End Sub),
              W("frm_Pub_PRINT_SELECT", Sub(f) Click(f, "btn_print_a4")),
              W("frm_Pub_PRINT_A4", Sub(f)
                                        a4 = PdfText(A4Pdf(f))
                                        ' The A4 window is closed directly, without its exit
                                        ' button.
                                        f.Close()
                                    End Sub))
        Assert.Equal(1, rows)
        ' One row per transaction: time, transaction id, receipt number, amount 5,00, status, tip
        ' 0,50, total 5,50 and type.
        Assert.Matches("[0-9.]+ [0-9:]+ +TX-77 +1-P1-1 +5,00 +ODOBRENO +0,50 +5,50 +PRODAJA", a4)
        ' The total 5,50 is the amount 5 plus the tip of 0.5.
        AssertOnOneLine(a4, str_frmPrintA4_lbl_UKUPNO, "5,50")
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub The_licence_is_shown_edited_and_its_online_registration_is_refused_and_nothing_is_saved()
        ' The licence file's bytes are kept and compared at the end; Nothing stands for an absent
        ' file.
        Dim licFile = Path.Combine(app_directory, str_CONFIG_FILE_NAME_Licence.Replace("\", "/"))
        Dim licBefore = If(File.Exists(licFile), File.ReadAllBytes(licFile), Nothing)
        Dim requests = Path.Combine(F.Dir, "requests.log")
        ' Only request log lines written during this test are examined, counted from here.
        Dim before = If(File.Exists(requests), File.ReadAllLines(requests).Length, 0)
        Dim shown = "", edited = ""
        Dim printedFrom = PosPrint().Length
        Dim proxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = F.Proxy
        Dim said As List(Of String)
        Try
            BackOffice()
            said = Drive(Sub() ToolClick("tool_ser_info_licenca_main"),
                         W("frm_Service_Info_LICENCA_Main", Sub(f)
                                                                shown = Texts(f)
                                                                ' Tisak prints the licence to the POS printout file;
                                                                ' Izmjena enters editing, and TestData fills in demo
                                                                ' data.
                                                                Click(f, "UltraButton_Tisak")
                                                                Click(f, "UltraButton_Izmjena")
                                                                Click(f, "UltraButton_TestData")
                                                                ' Control.OnClick is protected, so the OIB box's
                                                                ' click is raised by reflection. It opens the first
                                                                ' text input, answered with Oib; the second input is
                                                                ' the password asked by OnlineReg.
                                                                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl(Of Control)(f, "txt_oib"), {EventArgs.Empty})
                                                                edited = Texts(f)
                                                                Click(f, "UltraButton_OnlineReg")
                                                                Click(f, "UltraButton_Cancel")
                                                            End Sub),
                         W("frm_Input_TEXT_Touch", Typed(Oib)), W("frm_Input_TEXT_Touch", Typed("lozinka")))
        Finally
            WebRequest.DefaultWebProxy = proxy
        End Try
        Assert.Contains("Firma d.o.o.", shown)
        Assert.Contains(Oib, shown)
        Dim printed = PosPrint().Substring(printedFrom)
        Assert.Contains(str_PRINT_Caption_BLUE_POS_LICENCE, printed)
        Assert.Contains("Firma d.o.o.", printed)
        Assert.Contains("DEMO DUCAN", edited)
        Assert.Contains("frm_Pub_MESSAGEBOX: " & frm_lic_msgbox_LicError_WRONG_USER, said)
        ' The master server logged a registration with this OIB that ended refused.
        Assert.Contains(File.ReadAllLines(requests).Skip(before), Function(l) l.Contains("RegistracijaLicence OIB=" & Oib) AndAlso l.EndsWith("refused"))
        ' the licence stays as it was: not registered, no activation code, the file untouched
        Assert.Equal("", varConfig_LICENCE_MAIN.var_MAIN_ACTIVATION_CODE)
        ' Nothing was saved: there is no activation code, the licence check fails, and the file is
        ' unchanged.
        Assert.False(mod_lic_Is_licence_OK(varConfig_LICENCE_MAIN))
        Assert.Equal(licBefore, If(File.Exists(licFile), File.ReadAllBytes(licFile), Nothing))
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub The_working_licence_is_offered_to_bookkeeping_users_only_and_shows_the_clients_licence()
        BackOffice()
        ' The tool's visibility is read afresh each time from the toolbar that the current main
        ' window has.
        Dim tool = Function() memfrm_frmMain.UC_Admin.UltraToolbarsManager.Tools("tool_ser_info_licenca_work").SharedProps.Visible
        Assert.NotEqual(Enum_KORISNIK_INDEX.KNJIGOVODSTVO, varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM)
        ' The program is not a bookkeeping one, so the tool is hidden.
        Assert.False(tool())
        ' a bookkeeper's program: its main window built for the working licence of a client
        Dim user = varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM
        Try
            ' The user type is changed for this block and put back in Finally.
            varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO
            ' The working licence becomes a clone of the main one, with its two names changed.
            varConfig_LICENCE_WORK = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)
            varConfig_LICENCE_WORK.str_CONFIG_CompanyName = "Klijent d.o.o."
            varConfig_LICENCE_WORK.str_CONFIG_ObjectName = "Caffe Klijent"
            ' The main window is disposed and built again; the tool is hidden before the rebuild
            ' and visible after it, so its visibility follows the user type at build time.
            memfrm_frmMain.Dispose()
            Using s As New frm_Pub_SPLASHSCREEN_MAIN
                s.mod_startup_Init_MAIN_FORM()
            End Using
            memfrm_frmMain.Show()
            BackOffice()
            Assert.True(tool())
            Dim shown = ""
            Drive(Sub() ToolClick("tool_ser_info_licenca_work"),
                  W("frm_Service_Info_LICENCA_Work", Sub(f)
                                                         shown = Texts(f)
                                                         Press(f, Keys.Escape)
                                                     End Sub))
            Assert.Contains("Klijent d.o.o.", shown)
            Assert.Contains("Caffe Klijent", shown)
        Finally
            varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = user
        End Try
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub About_and_the_terms_of_use_are_shown_from_the_back_office_and_the_cashier()
        Dim about = "", terms = "", cashierAbout = ""
        BackOffice()
        Drive(Sub() ToolClick("tool_ser_info_O_Programu"),
              W("frm_Service_Info_O_PROGRAMU", Sub(f)
                                                   about = Texts(f)
                                                   Press(f, Keys.Escape)
                                               End Sub))
        Drive(Sub() ToolClick("tool_ser_info_EULA"),
              W("frm_Service_Info_UVJETI_KORISTENJA", Sub(f)
                                                          terms = Texts(f)
                                                          ' read only: F5 accepts nothing, Escape leaves
                                                          Press(f, Keys.F5)
                                                          Assert.True(f.Visible)
                                                          Press(f, Keys.Escape)
                                                      End Sub))
        Dim uc = Cashier()
        ' The cashier's extra menu opens the same About window, whose texts must equal those seen
        ' from the back office.
        Drive(Sub() uc.StartSelectedOption_DODATNO_IZBORNIK(),
              W("frm_Djelatnik_OPCIJE_DODATNO", Sub(f) Click(f, "btn_Option_O_PROGRAMU")),
              W("frm_Service_Info_O_PROGRAMU", Sub(f)
                                                   cashierAbout = Texts(f)
                                                   Press(f, Keys.Escape)
                                               End Sub))
        Assert.Contains(varConfig_Version_PROGRAM.Get_Version_String, about)
        Assert.Contains(var_frm_about_string_prog_name, about)
        Assert.Equal(about, cashierAbout)
        Assert.Contains("svakih 30 dana", terms)
        Assert.Contains("ESC - IZLAZ", terms)
        Assert.Equal("", ErrorLog())
    End Sub

End Class
