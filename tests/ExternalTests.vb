' The external systems inside the program: settings windows of the devices and the card terminal saved and read
' back, the scale reader against the scale stand-in (stubs/Devices), and the UBL 2.1 e-invoice model read from and
' written back to XML by mod_ERACUN_UBL21.
Imports System.IO
Imports System.Runtime.CompilerServices

Public Class ExternalTests

    ''' <summary>
    ''' Points the global app_directory at a fresh temp folder while work runs, so the settings
    ''' files it writes land there; the Finally restores the old folder before deleting, even if
    ''' work throws or an assertion fails.
    ''' </summary>
    Private Shared Sub InTempAppDirectory(work As Action(Of String))
        Dim before As String = app_directory
        Dim dir As String = Path.Combine(Path.GetTempPath(), "ExternalTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        app_directory = dir
        Try
            work(dir)
        Finally
            app_directory = before
            ' A folder that cannot be removed is left behind rather than failing the test.
            Try
                Directory.Delete(dir, True)
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Gives the forms the skin at index 1 and a licence of program type PC before any window is
    ''' built.
    ''' </summary>
    Private Shared Sub PcLayout()
        ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(1)
        varConfig_LICENCE_WORK = New cls_settings_licence With {.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC}
    End Sub

    ''' <summary>
    ''' Linear search on the Settings_ID cell; an unknown id returns Nothing, so a wrong id in a
    ''' test shows up as a NullReferenceException on the following .Cells access.
    ''' </summary>
    Private Shared Function Row(grid As Infragistics.Win.UltraWinGrid.UltraGrid, id As Integer) As Infragistics.Win.UltraWinGrid.UltraGridRow
        For i As Integer = 0 To grid.Rows.Count - 1
            If CInt(grid.Rows(i).Cells("Settings_ID").Value) = id Then Return grid.Rows(i)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' CallerFilePath makes the compiler pass the path of this source file, so the repository root
    ''' is found without relying on the working directory.
    ''' </summary>
    Private Shared Function ThisFile(<CallerFilePath> Optional file As String = "") As String
        Return file
    End Function

    Private Shared Sub Devices(script As String, ParamArray env As String())
        ' Two levels up from tests/ExternalTests.vb is the repository root that holds
        ' stubs/Devices.
        Dim repo = Path.GetDirectoryName(Path.GetDirectoryName(ThisFile()))
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(repo, "stubs", "Devices", script) & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        For Each e In env
            ' Each entry is split at its first "=", so a value may itself contain "=" and "KEY="
            ' sets an empty value, as DEVICES_DISPLAY_COM and DEVICES_LPT are below.
            psi.EnvironmentVariables(e.Substring(0, e.IndexOf("="c))) = e.Substring(e.IndexOf("="c) + 1)
        Next
        Using p = Process.Start(psi)
            ' Both streams are read to the end before waiting, and their text goes into the
            ' failure message when the script exits with a non-zero code.
            Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, "stubs/Devices/" & script & " failed: " & output)
        End Using
    End Sub

    <Fact>
    Public Sub Scale_settings_changed_in_the_grid_are_saved_and_read_back()
        InTempAppDirectory(
            Sub(dir)
                PcLayout()
                varConfig_VAGA = Init_Config_Default_VAGA()
                Using frm As New frm_Service_Pod_ExtUre_VAGA
                    frm.InitCurrentConfig(varConfig_VAGA)
                    ' Row 61200 holds the on/off flag, 61202 the port number and 61205 the text
                    ' sent to the scale; 300 lies above the port limit checked below.
                    Row(frm.UltraGrid_Main, 61200).Cells("Settings_Value").Value = str_DA
                    Row(frm.UltraGrid_Main, 61202).Cells("Settings_Value").Value = 300
                    Row(frm.UltraGrid_Main, 61205).Cells("Settings_Value").Value = "P"
                    ' SaveNewConfigParams writes the grid values into the settings file under the
                    ' temp app_directory.
                    frm.SaveNewConfigParams()
                End Using
                ' Clearing the global first makes the assertions read what Init_Config_VAGA loads
                ' from the file, not the object the window edited.
                varConfig_VAGA = Nothing
                Init_Config_VAGA()
                Assert.True(varConfig_VAGA.USE_VAGA)
                Assert.Equal(255, varConfig_VAGA.com_port_NUMBER)   ' port numbers above 255 are cut
                Assert.Equal("P", varConfig_VAGA.sending_TEXT)
                Assert.Equal(9600, varConfig_VAGA.com_port_SPEED)   ' untouched values stay
            End Sub)
    End Sub

    <Fact>
    Public Sub The_terminal_settings_window_keeps_the_tip_settings_of_the_working_mode_window()
        InTempAppDirectory(
            Sub(dir)
                PcLayout()
                varConfig_M2PAY = Init_Config_Default_M2PAY()
                ' The tip mode and its first percentage are set only on the in-memory config,
                ' outside this window's grid, so finding them after the reload shows the save kept
                ' values it was not given in the grid.
                varConfig_M2PAY.M2Pay_KORISTENJE_NAPOJNICA = Enum_M2PAY_KORISTENJE_NAPOJNICA.M2PAY_NAPOJNICA_POSTOTAK
                varConfig_M2PAY.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1 = 10
                Using frm As New frm_Service_Pod_ExtSus_Kartice_M2PAY_Main
                    frm.InitCurrentConfig(varConfig_M2PAY)
                    ' Row 60200 switches the terminal on and 60202 holds the cloud API key.
                    Row(frm.UltraGrid_Main, 60200).Cells("Settings_Value").Value = str_DA
                    Row(frm.UltraGrid_Main, 60202).Cells("Settings_Value").Value = "kljuc-123"
                    frm.SaveNewConfigParams()
                End Using
                varConfig_M2PAY = Nothing
                Init_Config_M2PAY()
                Assert.True(varConfig_M2PAY.M2Pay_IsUsed)
                Assert.Equal("kljuc-123", varConfig_M2PAY.M2Pay_API_KEY_CLOUD)
                Assert.Equal(Enum_M2PAY_KORISTENJE_NAPOJNICA.M2PAY_NAPOJNICA_POSTOTAK, varConfig_M2PAY.M2Pay_KORISTENJE_NAPOJNICA)
                Assert.Equal(10, varConfig_M2PAY.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1)
                ' No terminal devices were added, so the reloaded device table has no rows.
                Assert.Equal(0, varConfig_M2PAY.M2Pay_Uredaji_DataTable.Rows.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_weight_from_the_scale_stand_in_is_read_and_no_answer_gives_minus_one()
        Dim work = Path.Combine(Path.GetTempPath(), "ExternalTests_dev_" & Guid.NewGuid().ToString("N"))
        Dim app = Path.Combine(work, "app")
        Dim env = {"DEVICES_DIR=" & work, "DEVICES_APPDIR=" & app, "DEVICES_SCALE_COM=7", "DEVICES_DISPLAY_COM=", "DEVICES_LPT="}
        Devices("start", env)
        Dim before = Directory.GetCurrentDirectory()
        Try
            PcLayout()
            ' the program resolves "COM7" in its own folder
            Directory.SetCurrentDirectory(app)
            ' Defaults with only the port changed to 7, matching DEVICES_SCALE_COM.
            Dim settings = Init_Config_Default_VAGA()
            settings.com_port_NUMBER = 7

            File.WriteAllText(Path.Combine(work, "scale_weight.txt"), "   2,350 kg")
            Using frm As New frm_Djelatnik_VAGA(settings, "Jabuke")
                frm.StartOption_VAGANJE()
                ' An empty ErrorText means the read raised no error.
                Assert.Equal("", frm.ErrorText)
                Assert.Equal(2.35, frm.read_Data_KOLICINA, 3)
            End Using

            ' With the weight file gone the scale gives no answer, and the form reports -1 as its
            ' quantity.
            File.Delete(Path.Combine(work, "scale_weight.txt"))
            Using frm As New frm_Djelatnik_VAGA(settings, "Jabuke")
                frm.StartOption_VAGANJE()
                Assert.Equal(-1.0, frm.read_Data_KOLICINA)
            End Using
        Finally
            Directory.SetCurrentDirectory(before)
            Devices("stop", env)
            Try
                Directory.Delete(work, True)
            Catch
            End Try
        End Try
    End Sub

    <Fact>
    Public Sub A_received_UBL_invoice_is_read_into_the_model_and_written_back_with_the_same_lines_and_totals()
        Dim xml As New Xml.XmlDocument
        ' A minimal UBL 2.1 invoice: Kava 2 × 6.00 = 12.00 and Čaj 1 × 8.00 = 8.00, net 20.00, VAT
        ' 25% of 20.00 = 5.00, payable 25.00; only the first line carries a tax category.
        xml.LoadXml("<?xml version=""1.0"" encoding=""UTF-8""?><Invoice xmlns:cbc=""urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"" xmlns:cac=""urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"" xmlns=""urn:oasis:names:specification:ubl:schema:xsd:Invoice-2"">" &
            "<cbc:ID>15-PP1-2</cbc:ID><cbc:IssueDate>2026-12-01</cbc:IssueDate><cbc:InvoiceTypeCode>380</cbc:InvoiceTypeCode><cbc:DocumentCurrencyCode>EUR</cbc:DocumentCurrencyCode>" &
            "<cac:AccountingSupplierParty><cac:Party><cbc:EndpointID schemeID=""9934"">11111111111</cbc:EndpointID><cac:PartyName><cbc:Name>Dobavljač d.o.o.</cbc:Name></cac:PartyName></cac:Party></cac:AccountingSupplierParty>" &
            "<cac:AccountingCustomerParty><cac:Party><cbc:EndpointID schemeID=""9934"">22222222222</cbc:EndpointID><cac:PartyName><cbc:Name>Kupac d.o.o.</cbc:Name></cac:PartyName></cac:Party></cac:AccountingCustomerParty>" &
            "<cac:PaymentMeans><cbc:PaymentMeansCode>30</cbc:PaymentMeansCode><cac:PayeeFinancialAccount><cbc:ID>HR1210010051863000160</cbc:ID></cac:PayeeFinancialAccount></cac:PaymentMeans>" &
            "<cac:TaxTotal><cbc:TaxAmount currencyID=""EUR"">5.00</cbc:TaxAmount><cac:TaxSubtotal><cbc:TaxableAmount currencyID=""EUR"">20.00</cbc:TaxableAmount><cbc:TaxAmount currencyID=""EUR"">5.00</cbc:TaxAmount><cac:TaxCategory><cbc:ID>S</cbc:ID><cbc:Percent>25.00</cbc:Percent><cac:TaxScheme><cbc:ID>VAT</cbc:ID></cac:TaxScheme></cac:TaxCategory></cac:TaxSubtotal></cac:TaxTotal>" &
            "<cac:LegalMonetaryTotal><cbc:LineExtensionAmount currencyID=""EUR"">20.00</cbc:LineExtensionAmount><cbc:TaxExclusiveAmount currencyID=""EUR"">20.00</cbc:TaxExclusiveAmount><cbc:TaxInclusiveAmount currencyID=""EUR"">25.00</cbc:TaxInclusiveAmount><cbc:PayableAmount currencyID=""EUR"">25.00</cbc:PayableAmount></cac:LegalMonetaryTotal>" &
            "<cac:InvoiceLine><cbc:ID>1</cbc:ID><cbc:InvoicedQuantity unitCode=""H87"">2.00</cbc:InvoicedQuantity><cbc:LineExtensionAmount currencyID=""EUR"">12.00</cbc:LineExtensionAmount><cac:Item><cbc:Name>Kava</cbc:Name><cac:ClassifiedTaxCategory><cbc:ID>S</cbc:ID><cbc:Percent>25.00</cbc:Percent><cac:TaxScheme><cbc:ID>VAT</cbc:ID></cac:TaxScheme></cac:ClassifiedTaxCategory></cac:Item><cac:Price><cbc:PriceAmount currencyID=""EUR"">6.00</cbc:PriceAmount></cac:Price></cac:InvoiceLine>" &
            "<cac:InvoiceLine><cbc:ID>2</cbc:ID><cbc:InvoicedQuantity unitCode=""H87"">1.00</cbc:InvoicedQuantity><cbc:LineExtensionAmount currencyID=""EUR"">8.00</cbc:LineExtensionAmount><cac:Item><cbc:Name>Čaj</cbc:Name></cac:Item><cac:Price><cbc:PriceAmount currencyID=""EUR"">8.00</cbc:PriceAmount></cac:Price></cac:InvoiceLine></Invoice>")

        Dim inv As cls_Eracun_UBL21 = mod_eracun_ubl_Get_ERACUN_UBL21_From_XML(xml)
        Assert.Equal("15-PP1-2", inv.var_ID)
        Assert.Equal("11111111111", inv.var_Obj_ACCOUNTING_SUPPLIER_PARTY.v_EndpointID)
        Assert.Equal("25.00", inv.var_Obj_LEGAL_MONETARY_TOTAL.var_PayableAmount)
        Assert.Equal({"Kava", "Čaj"}, inv.var_Obj_INVOICE_LINE_List.Select(Function(l) l.var_Item_Name).ToArray())
        Assert.Equal("25.00", inv.var_Obj_TAX_TOTAL.TaXSubTotal_List.Single().var_TaxCategory_Percent)

        Dim again As New Xml.XmlDocument
        ' The model is written back to XML text and parsed again, so each value checked below has
        ' made a full round trip.
        again.LoadXml(mod_eracun_ubl_Get_XML_From_ERACUN_UBL21(inv, ""))
        Dim back As cls_Eracun_UBL21 = mod_eracun_ubl_Get_ERACUN_UBL21_From_XML(again)
        ' The line amounts, the tax-inclusive total (20.00 net plus 5.00 VAT) and the payee
        ' account must come back unchanged.
        Assert.Equal({"12.00", "8.00"}, back.var_Obj_INVOICE_LINE_List.Select(Function(l) l.var_LineExtensionAmount).ToArray())
        Assert.Equal("25.00", back.var_Obj_LEGAL_MONETARY_TOTAL.var_TaxInclusiveAmount)
        Assert.Equal("HR1210010051863000160", back.var_Obj_PAYMENT_MEANS.var_PayeeFinancialAccount_ID)
    End Sub

    <Fact>
    Public Sub A_UBL_invoice_with_an_ampersand_in_a_name_and_a_line_discount_is_written_back_as_it_was_read()
        Dim xml As New Xml.XmlDocument
        ' Names escaped as &amp; in the source, and one line priced 10.00 with a 10% allowance of
        ' 1.00, giving 9.00; 9.00 plus 2.25 tax gives the 11.25 payable.
        xml.LoadXml("<?xml version=""1.0"" encoding=""UTF-8""?><Invoice xmlns:cbc=""urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"" xmlns:cac=""urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"" xmlns=""urn:oasis:names:specification:ubl:schema:xsd:Invoice-2"">" &
            "<cbc:ID>16-PP1-2</cbc:ID><cbc:IssueDate>2026-12-01</cbc:IssueDate><cbc:InvoiceTypeCode>380</cbc:InvoiceTypeCode>" &
            "<cac:AccountingSupplierParty><cac:Party><cbc:EndpointID schemeID=""9934"">11111111111</cbc:EndpointID><cac:PartyName><cbc:Name>Dobavljač d.o.o.</cbc:Name></cac:PartyName></cac:Party></cac:AccountingSupplierParty>" &
            "<cac:AccountingCustomerParty><cac:Party><cbc:EndpointID schemeID=""9934"">22222222222</cbc:EndpointID><cac:PartyName><cbc:Name>Kovač &amp; Sin d.o.o.</cbc:Name></cac:PartyName></cac:Party></cac:AccountingCustomerParty>" &
            "<cac:PaymentMeans><cbc:PaymentMeansCode>30</cbc:PaymentMeansCode></cac:PaymentMeans>" &
            "<cac:TaxTotal><cbc:TaxAmount currencyID=""EUR"">2.25</cbc:TaxAmount></cac:TaxTotal>" &
            "<cac:LegalMonetaryTotal><cbc:LineExtensionAmount currencyID=""EUR"">9.00</cbc:LineExtensionAmount><cbc:PayableAmount currencyID=""EUR"">11.25</cbc:PayableAmount></cac:LegalMonetaryTotal>" &
            "<cac:InvoiceLine><cbc:ID>1</cbc:ID><cbc:InvoicedQuantity unitCode=""H87"">1.00</cbc:InvoicedQuantity><cbc:LineExtensionAmount currencyID=""EUR"">9.00</cbc:LineExtensionAmount>" &
            "<cac:AllowanceCharge><cbc:ChargeIndicator>false</cbc:ChargeIndicator><cbc:MultiplierFactorNumeric>10.00</cbc:MultiplierFactorNumeric><cbc:Amount currencyID=""EUR"">1.00</cbc:Amount><cbc:BaseAmount currencyID=""EUR"">10.00</cbc:BaseAmount></cac:AllowanceCharge>" &
            "<cac:Item><cbc:Name>Kava &amp; mlijeko</cbc:Name></cac:Item><cac:Price><cbc:PriceAmount currencyID=""EUR"">10.00</cbc:PriceAmount></cac:Price></cac:InvoiceLine></Invoice>")

        Dim inv As cls_Eracun_UBL21 = mod_eracun_ubl_Get_ERACUN_UBL21_From_XML(xml)
        Dim again As New Xml.XmlDocument
        ' LoadXml throws on a bare "&", so this parse passes only if the writer escaped the names
        ' again.
        again.LoadXml(mod_eracun_ubl_Get_XML_From_ERACUN_UBL21(inv, ""))
        Dim back As cls_Eracun_UBL21 = mod_eracun_ubl_Get_ERACUN_UBL21_From_XML(again)
        ' After the round trip the names hold a plain "&", as they were read.
        Assert.Equal("Kovač & Sin d.o.o.", back.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PartyName)
        Assert.Equal("Kava & mlijeko", back.var_Obj_INVOICE_LINE_List.Single().var_Item_Name)
        ' the line's discount stays on the line and is no document-level allowance
        Assert.Empty(back.var_Obj_ALLOWANCE_CHARGE_List)
        Assert.Equal({"1.00"}, back.var_Obj_INVOICE_LINE_List.Single().InvoiceLIne_ALLOWANCE_CHARGE_List.Select(Function(a) a.var_Amount).ToArray())
    End Sub

    <Fact>
    Public Sub A_UBL_invoice_built_from_a_receipt_carries_the_business_process_as_its_profile()
        ' Only the company OIB is set on the licence before the invoice is built.
        varConfig_LICENCE_WORK = New cls_settings_licence With {.str_CONFIG_CompanyOIB = "11111111111"}
        ' A receipt with empty tax and line tables; its business process P3 must come back as the
        ' UBL ProfileID.
        Dim racun As New cls_main_RACUN With {.Racun_Full_Nr = "17-PP1-2", .Fisk2_POSLOVNI_PROCES = "P3", .PDV_DTable = New DataTable, .StavkeRacunaDTable = New DataTable}
        Dim again As New Xml.XmlDocument
        ' Built from the receipt, written to XML and parsed again, so the profile and number are
        ' checked after the whole path.
        again.LoadXml(mod_eracun_ubl_Get_XML_From_ERACUN_UBL21(mod_eracun_ubl_Get_ERACUN_UBL21_From_RACUN_ARCHIVE_MAL(racun, ""), ""))
        Dim back As cls_Eracun_UBL21 = mod_eracun_ubl_Get_ERACUN_UBL21_From_XML(again)
        Assert.Equal("P3", back.var_ProfileID)
        Assert.Equal("17-PP1-2", back.var_ID)
    End Sub

End Class
