' The external systems' jobs as a user runs them: e-invoices for a company sent from the cashier and from the e-invoice list
' to the provider stand-in (stubs/MojERacun, reached through the HTTPS proxy setting as the program's own address
' https://www.moj-eracun.hr), a report e-mailed from the print window to the SMTP stand-in (stubs/SmtpServer), a
' weight from the scale stand-in (stubs/Devices) taken as a line's quantity, and the settings windows of the
' external systems and devices saved and read back at the next start. Each stand-in runs on its own port and folder.
' The program is started as in ManagementJobsTests (JobsUi).
Imports System.IO
Imports System.Xml

Public Class ExternalJobsTests
    Implements IDisposable

    Private Const MerPort As Integer = 18189
    Private Const SmtpPort As Integer = 12625
    ''' <summary>
    ''' Work folder for one instance; xUnit builds a new instance for each test, so each test gets
    ''' its own "mer", "smtp" and "dev" subfolders under a fresh eight-hex-digit suffix.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "ExternalJobs_" & Guid.NewGuid().ToString("N").Substring(0, 8))

    Public Sub New()
        Directory.CreateDirectory(Dir)
        StartProgram()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(Path.Combine(app_directory, "COM7"))
        CloseProgram()
        StandIn("MojERacun", "stop", "MERSTANDIN_DIR=" & Path.Combine(Dir, "mer"))
        StandIn("SmtpServer", "stop", "SMTPSTANDIN_DIR=" & Path.Combine(Dir, "smtp"))
        StandIn("Devices", "stop", "DEVICES_DIR=" & Path.Combine(Dir, "dev"))
        Environment.SetEnvironmentVariable("https_proxy", Nothing)
        Environment.SetEnvironmentVariable("no_proxy", Nothing)
        ' A folder that cannot be removed is left behind rather than turning the test into a
        ' failure.
        Try
            Directory.Delete(Dir, True)
        Catch
        End Try
    End Sub

    ''' <summary>A bill for the company (payment by transaction account, R1 company picked) closed at the cashier.</summary>
    Private Shared Function CompanyReceipt(ParamArray barcodes As String()) As cls_main_RACUN
        ' Closes the bill through the payment-type window: the row whose np_id_pk is 3 is chosen,
        ' then the R1 company button opens the company list, where the row with OIB 98765432106 is
        ' picked. That company must already be in the database, so callers insert it first.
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

    ''' <summary>The e-invoice settings entered in their windows: intermediary, business process, account.</summary>
    Private Shared Sub EInvoiceSettings()
        BackOffice()
        ' Each Drive call opens a window from the back-office toolbar, and its W handlers are
        ' listed in the order the windows are expected to open. Here the intermediary button opens
        ' a small list whose Index column is matched against the MER value of the provider enum.
        Drive(Sub() ToolClick("tool_ser_pod_ext_sustavi_eracun_posrednik"),
              W("frm_Service_Pod_ExtSus_ERACUN_POSTAVKE", Sub(f)
                                                              Click(f, "UltraButton_Posrednik")
                                                              Click(f, "UltraButton_Cancel")
                                                          End Sub),
              W("frm_Pub_LIST_SELECT_SMALL", Pick("Index", CInt(Module8_MER.Enum_ERACUN_PROVIDERI.MER))))
        ' Settings row 456201 is edited through a small list whose first row is taken with Enter.
        Drive(Sub() ToolClick("tool_ser_pod_ext_sustavi_eracun_podesavanje"),
              W("frm_Service_Pod_ExtSus_ERACUN_POSTAVKE_2", Sub(f)
                                                                mod_ultra_grid_SelectRow(Grid(f), "Settings_ID", 456201)
                                                                Click(f, "UltraButton_Izmjena")
                                                                Click(f, "UltraButton_Cancel")
                                                            End Sub),
              W("frm_Pub_LIST_SELECT_SMALL", Sub(f)
                                                 mod_ultra_grid_SelectRow_First(Grid(f))
                                                 Press(f, Keys.Enter)
                                             End Sub))
        ' The three buttons open three text inputs in turn, so the values go in click order:
        ' username "demo", password "demo", then the e-mail address.
        Drive(Sub() ToolClick("tool_ser_pod_ext_sustavi_eracun_mojeracun"),
              W("frm_Service_Pod_ExtSus_ERACUN_MOJ_E_RACUN", Sub(f)
                                                                 Click(f, "UltraButton_KorisnickoIme")
                                                                 Click(f, "UltraButton_Lozinka")
                                                                 Click(f, "UltraButton_Email")
                                                                 Click(f, "UltraButton_Cancel")
                                                             End Sub),
              W("frm_Input_TEXT_Touch", Typed("demo")), W("frm_Input_TEXT_Touch", Typed("demo")), W("frm_Input_TEXT_Touch", Typed("blagajna@firma.example")))
    End Sub

    Private Function Invoice(id As String) As XmlDocument
        Dim x As New XmlDocument
        x.Load(Path.Combine(Dir, "mer", "invoices", id & ".xml"))
        Return x
    End Function

    <Fact>
    Public Sub A_company_receipt_is_sent_as_an_e_invoice_from_the_cashier_and_from_the_e_invoice_list()
        StandIn("MojERacun", "start", "MERSTANDIN_DIR=" & Path.Combine(Dir, "mer"), "MERSTANDIN_PORT=" & MerPort)
        Environment.SetEnvironmentVariable("https_proxy", "http://127.0.0.1:" & MerPort)
        Environment.SetEnvironmentVariable("no_proxy", "127.0.0.1,localhost")
        ' The buyer whose OIB CompanyReceipt selects in the company list and which must come back
        ' as the customer endpoint of the e-invoice.
        var_DatabaseObject.DBase_Insert_TVRTKE(New cls_osn_TVRTKA_Item With {.Naziv = "Kupac d.o.o.", .Adresa = "Ilica", .Adresa_Broj = "1", .Mjesto = "Zagreb",
                                                                          .Mjesto_PostanskiBroj = "10000", .OIB = "98765432106", .Drzava = "HR"})
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
        ' The e-invoice settings are entered before any receipt is closed and sent.
        EInvoiceSettings()

        ' from the cashier: the receipt's editing menu sends the waiting e-invoices
        Dim r1 = CompanyReceipt("3850001", "3850002")
        ' A bill for the R1 company paid by transaction account is expected to be closed as
        ' FISKALIZACIJA_2, whose Fisk2_ID is checked after sending.
        Assert.Equal(Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_2, r1.Fisk_Type)
        ' said collects the messages shown while the windows are driven; the entry checked below
        ' must match exactly and counts one e-invoice, the single receipt waiting so far.
        Dim said = Drive(Sub() Cashier().StartSelectedOption_IZBORNIK_UREDIVANJE_RACUNA(),
                         W("frm_Djelatnik_OPCIJE_UREDIVANJE_RACUNA", Sub(f) Click(f, "btn_Option_SLANJE_ERACUN")))
        Assert.Contains("frm_Pub_MESSAGEBOX: Poslano E-računa: 1.", said)
        Dim id1 = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r1.Racun_ID).Fisk2_ID
        Assert.NotEqual("", id1)
        Dim x = Invoice(id1)
        ' UBL elements sit in the cac and cbc namespaces, so the XPath prefixes need this manager;
        ' it is reused for the second invoice file below.
        Dim ns As New XmlNamespaceManager(x.NameTable)
        ns.AddNamespace("cac", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
        ns.AddNamespace("cbc", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
        Assert.Equal(r1.Racun_Full_Nr, x.SelectSingleNode("/*/cbc:ID", ns).InnerText)
        ' Each article was scanned once; the second receipt below holds only 3850002 and pays
        ' 5.00, so the 7.00 here leaves 2.00 for 3850001.
        Assert.Equal("7.00", x.SelectSingleNode("//cac:LegalMonetaryTotal/cbc:PayableAmount", ns).InnerText)
        Assert.Equal("98765432106", x.SelectSingleNode("//cac:AccountingCustomerParty//cbc:EndpointID", ns).InnerText)
        ' Each invoice line becomes "name quantity" in document order, e.g. "Kava 1.00", so one
        ' assertion checks names, quantities and their order.
        Dim lines = x.SelectNodes("//cac:InvoiceLine", ns).Cast(Of XmlNode).Select(Function(n) n.SelectSingleNode("cac:Item/cbc:Name", ns).InnerText & " " & n.SelectSingleNode("cbc:InvoicedQuantity", ns).InnerText).ToArray()
        Assert.Equal({"Kava 1.00", "Sendvic 1.00"}, lines)

        ' from the list of e-invoices waiting to be sent
        Dim r2 = CompanyReceipt("3850002")
        BackOffice()
        Drive(Sub() ToolClick("tool_manag_e_racuni_lista_cekanje"),
              W("frm_Fisk2_RACUN_List", Sub(f)
                                            mod_ultra_grid_SelectRow(Grid(f), "rz_id_pk", r2.Racun_ID)
                                            Click(f, "UltraButton_Slanje")
                                            Click(f, "UltraButton_Cancel")
                                        End Sub))
        Dim id2 = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r2.Racun_ID).Fisk2_ID
        Assert.NotEqual("", id2)
        ' 5.00 is the single 3850002 article, matching the 7.00 - 2.00 worked out above.
        Assert.Equal("5.00", Invoice(id2).SelectSingleNode("//cac:LegalMonetaryTotal/cbc:PayableAmount", ns).InnerText)
        ' The program's error log must stay empty through all the steps.
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub An_e_invoice_the_provider_refuses_keeps_no_id_and_stays_waiting()
        StandIn("MojERacun", "start", "MERSTANDIN_DIR=" & Path.Combine(Dir, "mer"), "MERSTANDIN_PORT=" & MerPort)
        Environment.SetEnvironmentVariable("https_proxy", "http://127.0.0.1:" & MerPort)
        var_DatabaseObject.DBase_Insert_TVRTKE(New cls_osn_TVRTKA_Item With {.Naziv = "Kupac d.o.o.", .Adresa = "Ilica", .Adresa_Broj = "1", .Mjesto = "Zagreb",
                                                                          .Mjesto_PostanskiBroj = "10000", .OIB = "98765432106", .Drzava = "HR"})
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
        EInvoiceSettings()
        ' the provider already holds an invoice of this number from this company (an earlier year's database)
        File.AppendAllText(Path.Combine(Dir, "mer", "invoices.tsv"), String.Join(vbTab, {"999", "2025-01-01T00:00:00", Oib, "1-P1-1", "98765432106", "", "1.00", "demo", "x"}) & vbLf)
        Dim r = CompanyReceipt("3850001")
        Dim said = Drive(Sub() Cashier().StartSelectedOption_IZBORNIK_UREDIVANJE_RACUNA(),
                         W("frm_Djelatnik_OPCIJE_UREDIVANJE_RACUNA", Sub(f) Click(f, "btn_Option_SLANJE_ERACUN")))
        ' The predicate form of Assert.Contains passes if any collected message both counts zero
        ' sent and carries the provider's "already sent" text.
        Assert.Contains(said, Function(m) m.Contains("Poslano E-računa: 0.") AndAlso m.Contains("already sent"))
        ' The refused receipt keeps an empty Fisk2_ID, unlike the accepted ones in the test above.
        Assert.Equal("", var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Racun_ID).Fisk2_ID)
    End Sub

    <Fact>
    Public Sub An_offer_is_e_mailed_from_the_print_window_with_its_PDF()
        StandIn("SmtpServer", "start", "SMTPSTANDIN_DIR=" & Path.Combine(Dir, "smtp"), "SMTPSTANDIN_PORT=" & SmtpPort,
                "SMTPSTANDIN_USER=izvjestaji", "SMTPSTANDIN_PASSWORD=tajna")
        BackOffice()
        ' After the edit button, each button in the loop opens one input in order: address, SMTP
        ' host, username, password, a yes/no for SSL answered No, and a number input for the port.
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
        ' The custom sender is made the one used for sending by picking the list row whose Index
        ' equals the PRILAGODENI value.
        Drive(Sub() ToolClick("tool_ser_pod_email_senders_postavke_slanja"),
              W("frm_Service_Pod_Rest_EMAIL_Sender_Slanje_Postavke", Sub(f)
                                                                         Click(f, "UltraButton_Odabir")
                                                                         Click(f, "UltraButton_Cancel")
                                                                     End Sub),
              W("frm_Pub_LIST_SELECT_SMALL", Pick("Index", CInt(Enum_EMAIL_Senders_Settigns.PRILAGODENI))))
        ' One recipient is entered; the offer's mail is expected at this address.
        Drive(Sub() ToolClick("tool_ser_pod_email_recipients"),
              W("frm_Service_Pod_Rest_EMAIL_Recipients_List", Sub(f)
                                                                  Click(f, "UltraButton_UPIS_EMAIL")
                                                                  Click(f, "UltraButton_Cancel")
                                                              End Sub),
              W("frm_Input_TEXT_Touch", Typed("knjigovodja@ured.example")))

        ' A new offer is entered: the item window's entry button opens the article list, where
        ' article "2" is chosen, the offer is saved, and printing opens the print choice, whose
        ' e-mail button sends it.
        Dim said = Drive(Sub() ToolClick("tool_manag_ponude_work"),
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
                         W("frm_Pub_PRINT_SELECT", Sub(f) Click(f, "btn_email")))
        Assert.Contains("frm_Pub_MESSAGEBOX: E-mail je poslan na adresu knjigovodja@ured.example.", said)
        Dim eml = File.ReadAllText(Directory.GetFiles(Path.Combine(Dir, "smtp", "mail"), "*.eml").Single())
        Assert.Contains("X-StandIn-Rcpt-To: knjigovodja@ured.example", eml)
        ' The attachment is named after the offer's number.
        Assert.Contains("P1_1 Ponuda 1.pdf", eml)
        ' The PDF travels base64-encoded; the encoding of "%PDF-" alone is eight characters ending
        ' in padding, but its first six depend only on those five bytes, so they appear unchanged
        ' at the start of the encoded file whatever follows.
        Assert.Contains(Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("%PDF-")).Substring(0, 6), eml)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub A_weight_from_the_scale_becomes_the_quantity_of_the_line()
        BackOffice()
        Drive(Sub() ToolClick("tool_ser_pod_ext_uredaji_vaga"),
              W("frm_Service_Pod_ExtUre_VAGA", Sub(f)
                                                   mod_ultra_grid_SelectRow(Grid(f), "Settings_ID", 61200)
                                                   Click(f, "UltraButton_Izmjena")
                                                   mod_ultra_grid_SelectRow(Grid(f), "Settings_ID", 61202)
                                                   Click(f, "UltraButton_Izmjena")
                                                   Click(f, "UltraButton_Cancel")
                                               End Sub),
              W("frm_Input_DA_NE", Sub(f) f.DialogResult = DialogResult.Yes), W("frm_Input_NUMBER_Touch", Typed("7")))
        StandIn("Devices", "start", "DEVICES_DIR=" & Path.Combine(Dir, "dev"), "DEVICES_APPDIR=" & app_directory, "DEVICES_SCALE_COM=7", "DEVICES_DISPLAY_COM=", "DEVICES_LPT=")
        ' The weight as the scale sends it, with padding, a decimal comma and a unit; it must be
        ' read as 1.275.
        File.WriteAllText(Path.Combine(Dir, "dev", "scale_weight.txt"), "   1,275 kg")

        ' The cashier holds one line of 3850002, the article that paid 5.00 in the e-invoice test.
        Dim uc = Cashier("3850002")
        ' The weighing sets the quantity of the current line.
        Drive(Sub() uc.StartOption_VAGA_KOLICINA_STAVKA())
        Dim line = uc.v_Current_RACUN.StavkeRacunaDView(0)
        Assert.Equal(1.275, CDbl(line("rs_kolicina")), 3)
        ' 1.275 × 5.00 = 6.375, rounded to 6.38 for both the line amount and the receipt total.
        Assert.Equal(6.38, CDbl(line("rs_iznos")), 2)
        Assert.Equal(6.38, uc.v_Current_RACUN.Total_Ukupno, 2)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub Each_settings_window_saves_its_values_and_the_next_start_reads_them_back()
        BackOffice()
        ' grid windows: a setting changed by its edit dialog
        Dim grids = {New Object() {"tool_ser_pod_ext_uredaji_barcode", "frm_Service_Pod_ExtUre_BARKOD_SKENER", 9200, "frm_Input_NUMBER_Touch", "8"},
                     New Object() {"tool_ser_pod_ext_uredaji_display_kupac", "frm_Service_Pod_ExtUre_DISPLAY_KUPAC", 10205, "frm_Input_NUMBER_Touch", "6"},
                     New Object() {"tool_ser_pod_ext_uredaji_kartica_djelatnici", "frm_Service_Pod_ExtUre_KARTICE_DJELATNIK", 61900, "frm_Input_DA_NE", ""},
                     New Object() {"tool_ser_pod_ext_kartice_m2pay_rad", "frm_Service_Pod_ExtSus_Kartice_M2PAY_Rad", 60407, "frm_Input_TEXT_Touch", "Hvala!"},
                     New Object() {"tool_ser_pod_ext_knjigovodstvo_izvjestaji", "frm_Service_Pod_ExtKnj_KNJIG_IZVJESTAJI_MAIN", 62200, "frm_Input_DA_NE", ""},
                     New Object() {"tool_ser_pod_email_text", "frm_Service_Pod_Rest_EMAIL_Text", 62100, "frm_Input_TEXT_Touch", "Izvještaj blagajne"}}
        For Each g In grids
            ' Settings_ID and answer are copied out of the Object row as typed values before the
            ' lambdas use them.
            Dim id = CInt(g(2)), answer = CStr(g(4))
            Drive(Sub() ToolClick(CStr(g(0))),
                  W(CStr(g(1)), Sub(f)
                                    mod_ultra_grid_SelectRow(Grid(f), "Settings_ID", id)
                                    Click(f, "UltraButton_Izmjena")
                                    Click(f, "UltraButton_Cancel")
                                End Sub),
                  W(CStr(g(3)), If(answer = "", Sub(f) f.DialogResult = DialogResult.Yes, Typed(answer))))
        Next
        ' button windows: each value typed on the keyboard
        Dim buttons = {New Object() {"tool_ser_pod_ext_sustavi_eracun_eposlovanje", "frm_Service_Pod_ExtSus_ERACUN_EPOSLOVANJE", New String() {"KorisnickoIme", "Lozinka", "Email", "ApiKey"}},
                       New Object() {"tool_ser_pod_ext_sustavi_gocrypto", "frm_Service_Pod_ExtSus_GOCRYPTO", New String() {"KorisnickoIme", "Lozinka"}},
                       New Object() {"tool_ser_pod_ext_sustavi_solvevo", "frm_Service_Pod_ExtSus_SOLVEVO", New String() {"Lozinka"}},
                       New Object() {"tool_ser_pod_ext_sustavi_eracun_ieracun", "frm_Service_Pod_ExtSus_ERACUN_IE_RACUN", New String() {"Token", "Email"}},
                       New Object() {"tool_ser_pod_ext_sustavi_qrkod_cjenik", "frm_Service_Pod_ExtSus_CJENIK_QRKOD", New String() {"Lozinka"}}}
        For Each b In buttons
            Dim names = CType(b(2), String())
            ' The window's handler clicks each named button and then Cancel, and one text input
            ' per button follows in that same order.
            Dim steps As New List(Of KeyValuePair(Of String, Action(Of Form))) From {
                W(CStr(b(1)), Sub(f)
                                  For Each n In names
                                      Click(f, "UltraButton_" & n)
                                  Next
                                  Click(f, "UltraButton_Cancel")
                              End Sub)}
            ' Email buttons get an address, every other name its lower-case form plus "-1", e.g.
            ' "ApiKey" becomes "apikey-1".
            steps.AddRange(names.Select(Function(n) W("frm_Input_TEXT_Touch", Typed(If(n = "Email", "racuni@firma.example", n.ToLower & "-1")))))
            Drive(Sub() ToolClick(CStr(b(0))), steps.ToArray())
        Next

        ' the next start reads the settings files
        Using s As New frm_Pub_SPLASHSCREEN_MAIN
            ' The splash screen's resource start-up rereads the settings files into the varConfig_
            ' objects, as the next program start does.
            s.mod_startup_Init_RESURSI()
        End Using
        ' Each value traces back to the grid table: 9200 typed 8, 10205 typed 6, 61900 and 62200
        ' answered Yes, 60407 and 62100 typed their text.
        Assert.Equal(8, varConfig_BARCODE_SCANNER.BarCode_MinCodeLength)
        Assert.Equal(6, varConfig_DISPLAY_KUPAC.COM_Port)
        Assert.True(varConfig_KARTICA_DJELATNIK.Kartica_SoundSignal)
        Assert.Equal("Hvala!", varConfig_M2PAY.M2Pay_FOOTER_TEXT)
        Assert.True(varConfig_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_FIN_OSNOVNO)
        Assert.Equal("Izvještaj blagajne", varConfig_EMAIL_TEXT.Naslov)
        Assert.Equal({"korisnickoime-1", "lozinka-1", "racuni@firma.example", "apikey-1"},
                     {varConfig_EXT_SUSTAVI_E_POSLOVANJE.v_Korisnicko_Ime, varConfig_EXT_SUSTAVI_E_POSLOVANJE.v_Lozinka, varConfig_EXT_SUSTAVI_E_POSLOVANJE.v_Email, varConfig_EXT_SUSTAVI_E_POSLOVANJE.v_API_KEY})
        Assert.Equal({"korisnickoime-1", "lozinka-1"}, {varConfig_EXT_SUSTAVI_GOCRYPTO.v_Korisnicko_Ime, varConfig_EXT_SUSTAVI_GOCRYPTO.v_Lozinka})
        Assert.Equal("lozinka-1", varConfig_EXT_SUSTAVI_SOLVEVO.v_Lozinka)
        Assert.Equal({"token-1", "racuni@firma.example"}, {varConfig_EXT_SUSTAVI_IE_RACUNI.v_Token, varConfig_EXT_SUSTAVI_IE_RACUNI.v_Email})
        Assert.Equal("lozinka-1", varConfig_EXT_SUSTAVI_QR_KOD_CJENIK.v_Lozinka)
        ' and the windows show them again
        Dim shownPort As String = ""
        ' The display window reopened after the reload must show the port 6 saved earlier, read as
        ' text from its Settings_Value cell.
        Drive(Sub() ToolClick("tool_ser_pod_ext_uredaji_display_kupac"),
              W("frm_Service_Pod_ExtUre_DISPLAY_KUPAC", Sub(f)
                                                            mod_ultra_grid_SelectRow(Grid(f), "Settings_ID", 10205)
                                                            shownPort = CStr(Grid(f).ActiveRow.Cells("Settings_Value").Value)
                                                            Click(f, "UltraButton_Cancel")
                                                        End Sub))
        Assert.Equal("6", shownPort)
        Assert.Equal("", ErrorLog())
    End Sub

End Class
