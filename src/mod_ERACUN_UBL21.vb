#Region "IMPORTS"
Imports Microsoft.Reporting.WinForms
#End Region
#Region "REFERENCE"
'--------------------------

'https://docs.oasis-open.org/ubl/os-UBL-2.1/UBL-2.1.html

'--------------------------

'https://docs.peppol.eu/poacc/billing/3.0/syntax/ubl-invoice/cac-LegalMonetaryTotal/
#End Region
''' <summary>
''' Turns a stored receipt into a UBL 2.1 invoice and reads such an invoice back.
''' mod_eracun_ubl_Get_ERACUN_UBL21_From_RACUN_ARCHIVE_MAL fills a cls_Eracun_UBL21 from the
''' receipt, its PDV and item tables and the global licence settings. One of the two Get_XML
''' functions then writes that object as text, using one private helper per section, and takes the
''' Base64 PDF from mod_eracun_ubl_XML_Convert_RACUN_PDF_TO_BASE64_STRING as an argument, so the PDF
''' must be made first. mod_eracun_ubl_Get_ERACUN_UBL21_From_XML walks an XmlDocument back into the
''' same object with the Depth helpers, matching prefixed names literally. Every number is written
''' with two decimals by one shared formatter.
''' </summary>
Public Module mod_ERACUN_UBL21

#Region "DECLARATION TAG"
    'NE RADI GENERALNU PROVJERU USPJEH! PROVJERE ZA OGRANCICENU UPOTREBU SU IZVEDENE
    Function mod_e_racun_Default_RACUN_MAL_VALID_FOR_ERACUN(ByVal in_racun As cls_main_RACUN) As String
        ' Returns "" when all checks pass, otherwise the message of the first check that fails;
        ' later fields are not checked once one fails. Address, number, postcode and OIB come from
        ' the receipt's company, and the IBAN comes from the licence.
        mod_e_racun_Default_RACUN_MAL_VALID_FOR_ERACUN = ""
        ' In VB a Nothing string also equals "", so an unset field fails the same way as an empty
        ' one. A value made only of spaces is not "" and passes.
        If in_racun.Racun_Tvrtka_Address_Name = "" Then
            mod_e_racun_Default_RACUN_MAL_VALID_FOR_ERACUN = "Nije definirana adresa tvrtke!"
            Exit Function
        End If

        ' The street number is checked here, but the builder writes the customer's street from
        ' Racun_Tvrtka_Address_Name alone. Only the supplier's street joins name and number.
        If in_racun.Racun_Tvrtka_Address_Number = "" Then
            mod_e_racun_Default_RACUN_MAL_VALID_FOR_ERACUN = "Nije definiran broj adrese tvrtke!"
            Exit Function
        End If

        If in_racun.Racun_Tvrtka_Mjesto_PostanskiBroj = "" Then
            mod_e_racun_Default_RACUN_MAL_VALID_FOR_ERACUN = "Nije definiran poštanski broj tvrtke!"
            Exit Function
        End If

        ' The customer's OIB feeds several fields in the builder: EndpointID, PartyIdentification,
        ' the "HR"-prefixed tax CompanyID and the legal CompanyID. An empty OIB would leave all of
        ' them without an identifier, which is why it is refused here.
        If in_racun.Racun_Tvrtka_OIB = "" Then
            mod_e_racun_Default_RACUN_MAL_VALID_FOR_ERACUN = "Nije definiran OIB tvrtke!"
            Exit Function
        End If

        ' Unlike the checks above, this one reads the global licence settings rather than the
        ' receipt. The same IBAN becomes PayeeFinancialAccount in the builder.
        If varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN = "" Then
            mod_e_racun_Default_RACUN_MAL_VALID_FOR_ERACUN = "Nije definiran IBAN broj u licenci korisnika!"
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Builds the invoice object from a receipt. Seller data comes from the licence settings, buyer
    ''' data from the receipt's company fields, and amounts from its totals and item table. Nothing
    ''' is written as XML here.
    ''' </summary>
    Function mod_eracun_ubl_Get_ERACUN_UBL21_From_RACUN_ARCHIVE_MAL(ByVal inObj As cls_main_RACUN, ByVal in_Email_Supplier As String) As cls_Eracun_UBL21
        ' The party, payment, tax-total and legal-total sub-objects, and the charge and line
        ' lists, are filled or appended to below without being created here. The cls_Eracun_UBL21
        ' constructor must therefore create them.
        Dim _e As New cls_Eracun_UBL21
        'OPCENITO ZA DOKUMENT
        _e.var_Email_SUPPLIER = in_Email_Supplier
        ' The customer email comes from the receipt and the supplier email from the caller. The
        ' writers put both only into the AccountingContact blocks.
        _e.var_Email_CUSTOMER = inObj.Racun_Tvrtka_Email

        ' Written unchanged into cbc:CustomizationID by the header writer.
        _e.var_CustomizationID = "urn:cen.eu:en16931:2017"
        ' The receipt's own business process takes precedence. An empty Fisk2_POSLOVNI_PROCES
        ' falls back to the default in the e-invoice settings, so ProfileID is empty only when
        ' both are empty.
        _e.var_ProfileID = If(inObj.Fisk2_POSLOVNI_PROCES <> "", inObj.Fisk2_POSLOVNI_PROCES, varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE.var_CONFIG_ERacun_POSLOVNI_PROCES_DEFAULT)
        _e.var_ID = inObj.Racun_Full_Nr 'je EN16931-1: "<Invoice number>" 
        ' IssueDate and IssueTime come from the same Nadnevak_Vrijeme, so they always describe one
        ' moment. An unset Nadnevak_Vrijeme (year 1) gives an empty IssueDate, while IssueTime
        ' still formats as 00:00:00.
        _e.var_IssueDate = mod_eracun_ubl_XML_Convert_DATE_TO_STRING(inObj.Nadnevak_Vrijeme)
        _e.var_IssueTime = mod_eracun_ubl_XML_Convert_TIME_TO_STRING(inObj.Nadnevak_Vrijeme)
        ' An unset due date (year 1) falls back to Nadnevak_Dan.
        If inObj.Nadnevak_Dospijece.Year <> 1 Then
            _e.var_DueDate = mod_eracun_ubl_XML_Convert_DATE_TO_STRING(inObj.Nadnevak_Dospijece)
        Else
            ' If Nadnevak_Dan is also unset, the converter returns "" here and the header writer
            ' leaves DueDate out.
            _e.var_DueDate = mod_eracun_ubl_XML_Convert_DATE_TO_STRING(inObj.Nadnevak_Dan)
        End If
        _e.var_InvoiceTypeCode = "380" 'Ostali racuni
        ' Note_1 and Note_2 become two cbc:Note elements. The header writer passes both through
        ' SecurityElement.Escape, so free text containing < or & is written as entities.
        _e.var_Note_1 = inObj.Napomena
        _e.var_Note_2 = inObj.Djelatnik_Name
        ' TaxPointDate repeats the issue date. The header writer emits it only when
        ' var_U_SUSTAVU_PDV is True.
        _e.var_TaxPointDate = mod_eracun_ubl_XML_Convert_DATE_TO_STRING(inObj.Nadnevak_Vrijeme)
        ' The writers hard-code currencyID "EUR" on every amount, so this code and those
        ' attributes must stay in step.
        _e.var_DocumentCurrencyCode = "EUR"
        _e.var_TaxCurrencyCode = "EUR"

        'OBJEKT ZA PARTY SUPPLIER (ADRESA IZ FIRME)
        _e.var_Obj_ACCOUNTING_SUPPLIER_PARTY.v_EndpointID = varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB
        ' PartyIdentification is "9934:" followed by the OIB, the same scheme as the EndpointID
        ' schemeID written at 419.
        _e.var_Obj_ACCOUNTING_SUPPLIER_PARTY.v_PartyIdentification = "9934:" & varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB
        ' The licence company name is used twice: as PartyName and, below, as the legal
        ' RegistrationName.
        _e.var_Obj_ACCOUNTING_SUPPLIER_PARTY.v_PartyName = varConfig_LICENCE_WORK.str_CONFIG_CompanyName
        ' Trim drops the joining space when the house number is empty, so a name of "Main" with an
        ' empty number gives "Main", not "Main ".
        _e.var_Obj_ACCOUNTING_SUPPLIER_PARTY.v_PostalAddress_StreetName = (varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Broj).Trim
        _e.var_Obj_ACCOUNTING_SUPPLIER_PARTY.v_PostalAddress_CityName = varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name
        _e.var_Obj_ACCOUNTING_SUPPLIER_PARTY.v_PostalAddress_PostalZone = varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_PostanskiBroj
        ' Country is fixed to "HR" for both parties, whatever the stored address holds.
        _e.var_Obj_ACCOUNTING_SUPPLIER_PARTY.v_PostalAddress_Country_IdentificationCode = "HR"
        ' The tax CompanyID is the OIB with an "HR" prefix, while EndpointID is the bare OIB. For
        ' example, OIB 12345678901 gives "HR12345678901".
        _e.var_Obj_ACCOUNTING_SUPPLIER_PARTY.v_PartyTaxScheme_CompanyID = "HR" & varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB
        _e.var_Obj_ACCOUNTING_SUPPLIER_PARTY.v_PartyTaxScheme_TaxScheme_ID = "VAT"
        _e.var_Obj_ACCOUNTING_SUPPLIER_PARTY.v_PartyLegalEntity_RegistrationName = varConfig_LICENCE_WORK.str_CONFIG_CompanyName

        'OBJEKT ZA PARTY CUSTOMER  (ADRESA IZ RACUNA)
        _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_EndpointID = inObj.Racun_Tvrtka_OIB
        ' An empty customer code gives the plain "9934:" form. In VB a Nothing Racun_Tvrtka_Sifra
        ' also compares equal to "" and takes this branch.
        If inObj.Racun_Tvrtka_Sifra = "" Then
            _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PartyIdentification = "9934:" & inObj.Racun_Tvrtka_OIB
        Else
            ' With a customer code, the ID gains "::HR99:" and the code after the OIB.
            _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PartyIdentification = "9934:" & inObj.Racun_Tvrtka_OIB & "::HR99:" & inObj.Racun_Tvrtka_Sifra
        End If
        ' The customer name feeds both PartyName and the legal RegistrationName. Both are escaped
        ' by the customer writer.
        _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PartyName = inObj.Racun_Tvrtka_Name
        ' Only the street name is used here. The house number, though checked by the validator, is
        ' not appended for the customer.
        _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PostalAddress_StreetName = inObj.Racun_Tvrtka_Address_Name
        _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PostalAddress_CityName = inObj.Racun_Tvrtka_Mjesto_Name
        _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PostalAddress_PostalZone = inObj.Racun_Tvrtka_Mjesto_PostanskiBroj
        _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PostalAddress_Country_IdentificationCode = "HR"
        _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PartyTaxScheme_CompanyID = "HR" & inObj.Racun_Tvrtka_OIB
        _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PartyTaxScheme_TaxScheme_ID = "VAT"
        _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PartyLegalEntity_RegistrationName = inObj.Racun_Tvrtka_Name
        ' The legal CompanyID is the bare OIB, without the "HR" prefix used in PartyTaxScheme.
        _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY.v_PartyLegalEntity_CompanyID = inObj.Racun_Tvrtka_OIB



        'OBJEKT ZA PAYMENT MEANS
        _e.var_Obj_PAYMENT_MEANS.var_PaymentMeansCode = CStr(30) '"credit transfer"
        ' InstructionNote carries the receipt's payment-method name as free text.
        _e.var_Obj_PAYMENT_MEANS.var_InstructionNote = inObj.Racun_Placanje_Name
        ' The builder does not check this value itself. An empty licence IBAN yields an empty
        ' cbc:ID, which is the case mod_e_racun_Default_RACUN_MAL_VALID_FOR_ERACUN reports.
        _e.var_Obj_PAYMENT_MEANS.var_PayeeFinancialAccount_ID = varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN

        'OBJEKT ZA ALL/CHARGE
        If inObj.Total_Povratna_Naknada <> 0 Then
            ' The deposit is counted in units of a fixed 0.5. A total that is not a multiple of
            ' 0.5 gives a fractional factor, e.g. 1.20 / 0.5 = 2.4, written as 2.40.
            Dim v_povratna_naknada As Double = 0.5
            ' Number of deposit units at the fixed 0.5 base, e.g. Total_Povratna_Naknada 1.50 /
            ' 0.5 = 3, written as 3.00.
            Dim v_povratna_naknada_MultiplierFactorNumeric As Double = inObj.Total_Povratna_Naknada / v_povratna_naknada
            ' A negative Total_Povratna_Naknada also passes the <> 0 test and produces a charge
            ' with a negative Amount and a negative factor.
            Dim _c_povratna_naknada As New cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE
            _c_povratna_naknada.var_ChargeIndicator = "true" '"true" – indicates that the amount is a charge ; "false" – indicates that the amount is a discount 
            _c_povratna_naknada.var_AllowanceChargeReason = "POVRATNA NAKNADA"
            _c_povratna_naknada.var_MultiplierFactorNumeric = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(v_povratna_naknada_MultiplierFactorNumeric) '1.776 or 8%
            ' Amount is the deposit total itself, so Amount = factor × BaseAmount holds, e.g. 3 ×
            ' 0.50 = 1.50.
            _c_povratna_naknada.var_Amount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Povratna_Naknada)
            _c_povratna_naknada.var_BaseAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(v_povratna_naknada)
            ' The deposit charge is exempt at 0 %, matching the separate E tax group added for the
            ' deposit further down in the VAT case.
            _c_povratna_naknada.var_TaxCategory_ID = "E" 'Osloboðen od plaæanja PDV-a 
            _c_povratna_naknada.var_TaxCategory_Percent = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0)
            _c_povratna_naknada.var_TaxCategory_TaxExemptionReason = "" '-->OSLOBODENO obavezno popunjeno
            _c_povratna_naknada.var_TaxCategory_TaxScheme_ID = "VAT"
            ' This deposit charge is the only document-level charge the builder adds, so the list
            ' holds zero or one item.
            _e.var_Obj_ALLOWANCE_CHARGE_List.Add(_c_povratna_naknada)
        End If


        'OBJEKT ZA TAX TOTAL I TAX SUBTOTAL -----------------------------------------------------
        _e.var_Obj_TAX_TOTAL.var_TaxAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_PDV)

        'ITERACIJA ZA PDV GRUPE ----------------------------------
        If _e.var_U_SUSTAVU_PDV = True Then
            ' An empty PDV table adds no rate groups, leaving only the deposit group below, if
            ' there is one.
            If inObj.PDV_DTable.Rows.Count <> 0 Then
                ' One TaxSubtotal is added per PDV row, in row order. Rows are not merged, so two
                ' rows with the same rate give two groups with the same category and percent.
                For Each _row_VAT As DataRow In inObj.PDV_DTable.Rows
                    ' Each VAT row must have the gpdv_postotak, OSNOVICA and PDV columns. DataRow
                    ' throws ArgumentException for a column name it lacks.
                    Dim row_gpdv_postotak_double As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row_VAT("gpdv_postotak"))
                    ' OSNOVICA is taken as the taxable base of the rate group and PDV as its tax.
                    ' They are written as TaxableAmount and TaxAmount.
                    Dim row_osnovica_double As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row_VAT("OSNOVICA"))
                    Dim row_pdv_double As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row_VAT("PDV"))

                    Dim _t As New cls_Eracun_UBL21_Sub_TAX_TOTAL_SUB
                    _t.var_TaxableAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_osnovica_double)
                    _t.var_TaxAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_pdv_double)
                    ' A 0 % rate is written as exempt (E) with a reason. Any other rate is written
                    ' as standard (S), for which the writer at 545 leaves out the reason element.
                    If Not row_gpdv_postotak_double = 0 Then
                        ' Any non-zero rate counts as standard here, including a negative one.
                        ' Only a rate that converts to exactly 0 becomes E.
                        _t.var_TaxCategory_ID = "S"
                    Else
                        _t.var_TaxCategory_ID = "E"
                    End If
                    ' Percent is formatted with two decimals, so 25 becomes "25.00" and 13 becomes
                    ' "13.00".
                    _t.var_TaxCategory_Percent = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_gpdv_postotak_double)
                    If Not row_gpdv_postotak_double = 0 Then
                        _t.var_TaxCategory_TaxExemptionReason = ""
                    Else
                        ' The exemption text for a 0 % rate group is the same text the deposit
                        ' group below uses.
                        _t.var_TaxCategory_TaxExemptionReason = "Izuzeto od poreza po čl.33 st.3 Zakona o PDV-u"
                    End If
                    _t.var_TaxCategory_TaxScheme_ID = "VAT"
                    _e.var_Obj_TAX_TOTAL.TaXSubTotal_List.Add(_t)
                Next
            End If
        Else

            ' In the non-VAT case PDV_DTable is ignored entirely, and exactly one group is written
            ' before the deposit step.
            Dim _t As New cls_Eracun_UBL21_Sub_TAX_TOTAL_SUB
            ' Without VAT, one exempt group covers the net total plus the deposit, e.g. 100.00 +
            ' 1.50 = 101.50. This matches TaxExclusiveAmount at 187.
            _t.var_TaxableAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Osnovica + inObj.Total_Povratna_Naknada)
            ' This group's TaxAmount is fixed at 0.00, while the TaxTotal's own TaxAmount above
            ' still comes from Total_PDV.
            _t.var_TaxAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0)
            _t.var_TaxCategory_ID = "E" 'Osloboðen od plaæanja PDV-a
            _t.var_TaxCategory_Percent = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0)
            ' This reason text differs from the one used for 0 % rows in the VAT case. The
            ' tax-total writer prints it because the category is E.
            _t.var_TaxCategory_TaxExemptionReason = "Ne podliježe oporezivanju po odredbi članka 90. stavka 2. aktualnog Zakona o porezu na dodanu vrijednost" '-->OSLOBODENO obavezno popunjeno
            _t.var_TaxCategory_TaxScheme_ID = "VAT"
            _e.var_Obj_TAX_TOTAL.TaXSubTotal_List.Add(_t)
        End If

        'DODATNA TAXSUBTOTAL GRUPA U SLUČAJU POREZNOG PREFIKSA
        If _e.var_U_SUSTAVU_PDV = True Then
            ' In the VAT case the rate groups come from PDV_DTable. The deposit gets its own
            ' zero-rate E group so it is counted among the taxable amounts, as it is in
            ' TaxExclusiveAmount at 187. In the non-VAT case it is already inside the single group
            ' at 161.
            If inObj.Total_Povratna_Naknada <> 0 Then
                Dim _t As New cls_Eracun_UBL21_Sub_TAX_TOTAL_SUB
                ' The deposit group's taxable amount is the whole deposit total, e.g. 1.50 with
                ' 0.00 tax.
                _t.var_TaxableAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Povratna_Naknada)
                _t.var_TaxAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0)
                _t.var_TaxCategory_ID = "E" 'Osloboðen od plaæanja PDV-a
                _t.var_TaxCategory_Percent = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0)
                _t.var_TaxCategory_TaxExemptionReason = "Izuzeto od poreza po čl.33 st.3 Zakona o PDV-u" '-->OSLOBODENO obavezno popunjeno
                _t.var_TaxCategory_TaxScheme_ID = "VAT"
                _e.var_Obj_TAX_TOTAL.TaXSubTotal_List.Add(_t)
            End If
        End If

        'OBJEKT ZA LEGAL MONETARY GROUP

        _e.var_Obj_LEGAL_MONETARY_TOTAL.var_LineExtensionAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Osnovica)
        ' TaxExclusiveAmount = LineExtensionAmount + ChargeTotalAmount − AllowanceTotalAmount,
        ' here 100.00 + 1.50 − 0 = 101.50. Changing one of these three fields means changing this
        ' sum too.
        _e.var_Obj_LEGAL_MONETARY_TOTAL.var_TaxExclusiveAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Osnovica + inObj.Total_Povratna_Naknada)
        ' TaxInclusiveAmount is the receipt's grand total. It agrees with the other totals only
        ' when it equals TaxExclusiveAmount plus Total_PDV, e.g. 101.50 + 25.00 = 126.50.
        _e.var_Obj_LEGAL_MONETARY_TOTAL.var_TaxInclusiveAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Ukupno)
        ' Document-level allowances are always 0. Line discounts stay inside each line and are
        ' already netted out of the line amounts.
        _e.var_Obj_LEGAL_MONETARY_TOTAL.var_AllowanceTotalAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0)
        ' ChargeTotalAmount equals the single deposit charge's Amount, or 0.00 when there is no
        ' deposit.
        _e.var_Obj_LEGAL_MONETARY_TOTAL.var_ChargeTotalAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Povratna_Naknada)
        _e.var_Obj_LEGAL_MONETARY_TOTAL.var_PrepaidAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0)
        _e.var_Obj_LEGAL_MONETARY_TOTAL.var_PayableRoundingAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0)
        ' Payable equals TaxInclusiveAmount because the prepaid and rounding amounts are both 0.
        _e.var_Obj_LEGAL_MONETARY_TOTAL.var_PayableAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Ukupno)


        'ITERACIJA ZA PO STAVKE RACUNA
        Dim _table As DataTable = inObj.StavkeRacunaDTable
        ' Line IDs run 1, 2, 3… in table row order.
        Dim cnt_r As Integer = 0
        ' Each row must have the columns ar_jmj, rs_kolicina, rs_cijena, rs_popust, rs_iznos,
        ' rs_iznos_bez_popusta, gpdv_postotak, rs_pdv, ar_barcode, ar_naziv, rs_pov_naknada and
        ' rs_tot_pov_naknada. A missing column throws ArgumentException from the DataRow indexer.
        ' An empty table gives an invoice with no lines.
        For Each _row As DataRow In _table.Rows

            cnt_r = cnt_r + 1

            'read data from DTabel row
            Dim row_ar_jmj As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(_row("ar_jmj"))
            ' Quantity goes only into InvoicedQuantity. None of the amounts below are derived from
            ' it; they come from the stored row totals and the unit price.
            Dim row_rs_kolicina As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row("rs_kolicina"))
            ' rs_cijena is treated as the gross unit price including VAT and deposit, e.g. 12.55
            ' for a 10.00 net price at 25 % plus a 0.05 deposit.
            Dim row_rs_cijena As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row("rs_cijena"))
            ' rs_popust is written only as the discount's factor. The discount Amount itself is
            ' derived from the row totals, not from this percent.
            Dim row_popust_double As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row("rs_popust"))
            ' rs_iznos is treated as the line's final gross total after discount, e.g. 113.00 =
            ' 90.00 net + 22.50 VAT + 0.50 deposit.
            Dim row_iznos_double As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row("rs_iznos"))
            ' rs_iznos_bez_popusta is the gross total before discount, e.g. 125.50 = 100.00 net +
            ' 25.00 VAT + 0.50 deposit.
            Dim row_iznos_bez_popusta_double As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row("rs_iznos_bez_popusta"))
            Dim row_gpdv_postotak_double As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row("gpdv_postotak"))

            '    POPUST
            '    IZNOS BEZ POPUSTA
            '    OSNOVICA
            '    PDV
            '    IZNOS S PDV-om

            Dim row_povratnanaknada_double_NOT_ADDED As Double = 0

            ' rs_pdv is the VAT after discount, e.g. 22.50. It is taken from the row, not
            ' recomputed from the rate.
            Dim row_pdv_double_NOT_ADDED As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row("rs_pdv"))
            Dim row_barcode As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(_row("ar_barcode"))
            Dim row_naziv As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(_row("ar_naziv"))

            ' rs_pov_naknada is the per-unit deposit and rs_tot_pov_naknada the line's deposit
            ' total, e.g. 0.05 and 0.50 for ten units.
            Dim row_povratna_naknada As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row("rs_pov_naknada"))
            Dim row_tot_povratna_naknada As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_row("rs_tot_pov_naknada"))

            'END READ DATA FROM DTABEL

            Dim InvoiceLine_LineExtensionAmount As Double = row_iznos_double - row_povratnanaknada_double_NOT_ADDED - row_pdv_double_NOT_ADDED - row_tot_povratna_naknada

            'OSNOVICA UKUPNO ZA STAVKU
            Dim row_osnovica_double As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((row_iznos_bez_popusta_double - row_tot_povratna_naknada) * row_gpdv_postotak_double / (100 + row_gpdv_postotak_double + row_povratnanaknada_double_NOT_ADDED), 2)
            ' With row_povratnanaknada_double_NOT_ADDED fixed at 0, this product is 0 and the
            ' divisors above reduce to 100 + rate.
            Dim row_povratnanaknada_double_Added As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((row_iznos_bez_popusta_double - row_tot_povratna_naknada) * row_povratnanaknada_double_NOT_ADDED / (100 + row_gpdv_postotak_double + row_povratnanaknada_double_NOT_ADDED), 2) '-> 0
            ' What is left is the net amount before discount: 125.50 − 25.00 − 0 − 0.50 = 100.00.
            ' This value, not row_osnovica_double, is the base of the line discount at 253 and
            ' 254.
            Dim row_pdv_double_Added As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(row_iznos_bez_popusta_double - row_osnovica_double - row_povratnanaknada_double_Added - row_tot_povratna_naknada, 2)

            'CIJENA UKUPNO ZA STAVKU
            Dim row_BaseQuantity_double As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((row_rs_cijena - row_povratna_naknada) * row_gpdv_postotak_double / (100 + row_gpdv_postotak_double + row_povratnanaknada_double_NOT_ADDED), 2)
            Dim row_povratnanaknada_double_InPRICE As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((row_rs_cijena - row_povratna_naknada) * row_povratnanaknada_double_NOT_ADDED / (100 + row_gpdv_postotak_double + row_povratnanaknada_double_NOT_ADDED), 2) '-> 0
            ' Net unit price: 12.55 − 2.50 − 0 − 0.05 = 10.00. It is used both as PriceAmount and
            ' as the BaseAmount of the price charge at 294.
            Dim row_PriceAmount_double As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(row_rs_cijena - row_BaseQuantity_double - row_povratnanaknada_double_InPRICE - row_povratna_naknada, 2)

            Dim _e_s As New cls_Eracun_UBL21_Sub_INVOICE_LINE

            ' The line ID is the 1-based row position as text, e.g. "3" for the third row.
            _e_s.var_ID = CStr(cnt_r)
            ' Note is set empty on every built line.
            _e_s.var_Note = ""

            ' Quantity is formatted like money, with two decimals, so 1.236 is written as "1.24".
            _e_s.var_InvoicedQuantity = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_rs_kolicina)
            ' Written with two decimals, e.g. 90.00. A line whose stored totals leave nothing
            ' after VAT and deposit gives 0.00.
            _e_s.var_LineExtensionAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(InvoiceLine_LineExtensionAmount)
            ' Only a non-zero rs_popust adds the allowance. A discount present only in the totals,
            ' with a percent of 0, produces no AllowanceCharge but is still netted out of the line
            ' amount.
            If Not row_popust_double = 0 Then 'NA STAVI JE POPUST
                Dim _a As New cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE
                _a.var_ChargeIndicator = "false" '"true" – indicates that the amount is a charge ; "false" – indicates that the amount is a discount 
                _a.var_AllowanceChargeReason = "POPUST NA STAVKU"
                ' A 10 % discount is written as the factor 10.00, not 0.10.
                _a.var_MultiplierFactorNumeric = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_popust_double) '1.776 or 8%
                ' The discount is the net before discount less the discounted net, e.g. 100.00 −
                ' 90.00 = 10.00 on a base of 100.00, with rs_popust (10) written as the factor.
                _a.var_Amount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_pdv_double_Added - InvoiceLine_LineExtensionAmount)
                ' BaseAmount is the net before discount, so Amount + LineExtensionAmount =
                ' BaseAmount: 10.00 + 90.00 = 100.00.
                _a.var_BaseAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_pdv_double_Added)
                _e_s.InvoiceLIne_ALLOWANCE_CHARGE_List.Add(_a)
            End If

            ' A deposit line charge is added only when the line's deposit total is non-zero. The
            ' per-unit deposit is its BaseAmount.
            If Not row_tot_povratna_naknada = 0 Then 'NA STAVI JE POVRATNA NAKNADA
                Dim _a As New cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE
                _a.var_ChargeIndicator = "true" '"true" – indicates that the amount is a charge ; "false" – indicates that the amount is a discount 
                _a.var_AllowanceChargeReason = "POVRATNA NAKNADA"
                ' Number of deposit units, e.g. 1.50 / 0.50 = 3.00. If rs_pov_naknada is 0 while
                ' the total is not, the Double division gives Infinity instead of throwing.
                _a.var_MultiplierFactorNumeric = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_tot_povratna_naknada / row_povratna_naknada) '1.776 or 8%
                ' The deposit total was subtracted from LineExtensionAmount above and reappears
                ' here as a separate charge, so it is counted once.
                _a.var_Amount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_tot_povratna_naknada)
                _a.var_BaseAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_povratna_naknada)
                _e_s.InvoiceLIne_ALLOWANCE_CHARGE_List.Add(_a)
            End If

            ' The article name fills both Description and Name. The line writer escapes both.
            _e_s.var_Item_Description = row_naziv
            _e_s.var_Item_Name = row_naziv
            ' The barcode fills the buyer's, the seller's and the standard item ID alike. An empty
            ' barcode gives empty IDs, not absent elements.
            _e_s.var_Item_BuyersItemIdentification_ID = row_barcode
            _e_s.var_Item_SellersItemIdentification_ID = row_barcode
            _e_s.var_Item_StandardItemIdentification = row_barcode
            ' The per-line category follows the same rule as the tax subtotals: 0 % → E, otherwise
            ' S. Without VAT it is always E at 0.
            If _e.var_U_SUSTAVU_PDV = True Then
                If Not row_gpdv_postotak_double = 0 Then
                    _e_s.var_Item_ClassifiedTaxCategory_ID = "S"
                Else
                    _e_s.var_Item_ClassifiedTaxCategory_ID = "E"
                End If
                ' In the VAT case the percent is the row's own rate, e.g. "25.00".
                _e_s.var_Item_ClassifiedTaxCategory_Percent = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_gpdv_postotak_double)
                _e_s.var_Item_ClassifiedTaxCategory_TaxScheme_ID = "VAT"
            Else
                _e_s.var_Item_ClassifiedTaxCategory_ID = "E" 'Osloboðen od plaæanja PDV-a
                _e_s.var_Item_ClassifiedTaxCategory_Percent = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0)
                _e_s.var_Item_ClassifiedTaxCategory_TaxScheme_ID = "VAT"
            End If
            ' PriceAmount is the net unit price before discount. When a discount applies, quantity
            ' × price gives the pre-discount base, not LineExtensionAmount: 10 × 10.00 = 100.00
            ' against 90.00.
            _e_s.var_Price_PriceAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_PriceAmount_double)
            ' The price always refers to one unit, written as "1.00".
            _e_s.var_Price_BaseQuantity = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(1)


            ' In the VAT case each price carries a zero-amount charge whose BaseAmount is the net
            ' unit price. The writer at 618 emits it inside cac:Price.
            If _e.var_U_SUSTAVU_PDV = True Then
                ' This charge gets no reason, factor or tax category. The price part of the line
                ' writer prints only the indicator, Amount and BaseAmount.
                Dim _px As New cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE
                _px.var_ChargeIndicator = "True"
                _px.var_Amount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0)
                _px.var_BaseAmount = mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(row_PriceAmount_double)
                _e_s.var_Price_ALLOWANCE_CHARGE_List.Add(_px)
            End If

            ' Lines are appended in table order, which is also the order the line writer emits
            ' them.
            _e.var_Obj_INVOICE_LINE_List.Add(_e_s)

        Next

        Return _e
    End Function

#Region "slad Prilog A: uprošteni XML primjer računa; Pravna osoba bez PDV obveznika - Taxnet"
    ''' <summary>
    ''' Same output as mod_eracun_ubl_Get_XML_From_ERACUN_UBL21, except that the document-level
    ''' AllowanceCharge list is not written. ChargeTotalAmount and the tax subtotals are written
    ''' unchanged.
    ''' </summary>
    Function mod_eracun_ubl_Get_XML_From_ERACUN_UBL21_FISK_20(ByVal inObj As cls_Eracun_UBL21, ByVal in_Base64_String As String) As String

        Dim sbuilder As New System.Text.StringBuilder
        sbuilder.AppendLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
        ' The root start tag opens Invoice here, and the literal closing tag at the end must stay
        ' the last append.
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_INVOICE_TAG())
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_MAIN(inObj, inObj.var_U_SUSTAVU_PDV))
        ' The invoice number doubles as the attachment's ID.
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_ADDITIONAL_DOCUMENT_REFERENCE(inObj.var_ID, in_Base64_String))
        ' The contact name is passed as "", so each AccountingContact carries an empty cbc:Name.
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_ACCOUNTING_SUPLIER_PARTY(inObj.var_Obj_ACCOUNTING_SUPPLIER_PARTY, inObj.var_U_SUSTAVU_PDV, "", inObj.var_Email_SUPPLIER))
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_ACCOUNTING_CUSTOMER_PARTY(inObj.var_Obj_ACCOUNTING_CUSTOMER_PARTY, inObj.var_U_SUSTAVU_PDV, "", inObj.var_Email_CUSTOMER))
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_PAYMENT_MEANS(inObj.var_Obj_PAYMENT_MEANS))

        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_TAX_TOTAL(inObj.var_Obj_TAX_TOTAL))
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_LEGAL_MONETARY_TOTAL(inObj.var_Obj_LEGAL_MONETARY_TOTAL))
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_INVOICE_LINES(inObj.var_Obj_INVOICE_LINE_List, inObj.var_U_SUSTAVU_PDV))
        sbuilder.AppendLine("</Invoice>")

        Return sbuilder.ToString

    End Function
#End Region

    ''' <summary>
    ''' Writes the elements in UBL Invoice order. Each helper returns a fragment that ends in a
    ''' newline.
    ''' </summary>
    Function mod_eracun_ubl_Get_XML_From_ERACUN_UBL21(ByVal inObj As cls_Eracun_UBL21, ByVal in_Base64_String As String) As String

        Dim sbuilder As New System.Text.StringBuilder
        sbuilder.AppendLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
        ' The declaration must come first. AppendLine after a fragment that already ends in a
        ' newline only leaves a blank line, which XML ignores between elements.
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_INVOICE_TAG())
        ' var_U_SUSTAVU_PDV decides whether the header writes TaxPointDate and TaxCurrencyCode.
        ' The same flag also sets how the line writer prints each item's percent.
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_MAIN(inObj, inObj.var_U_SUSTAVU_PDV))
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_ADDITIONAL_DOCUMENT_REFERENCE(inObj.var_ID, in_Base64_String))
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_ACCOUNTING_SUPLIER_PARTY(inObj.var_Obj_ACCOUNTING_SUPPLIER_PARTY, inObj.var_U_SUSTAVU_PDV, "", inObj.var_Email_SUPPLIER))
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_ACCOUNTING_CUSTOMER_PARTY(inObj.var_Obj_ACCOUNTING_CUSTOMER_PARTY, inObj.var_U_SUSTAVU_PDV, "", inObj.var_Email_CUSTOMER))
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_PAYMENT_MEANS(inObj.var_Obj_PAYMENT_MEANS))
        ' Kept between PaymentMeans and TaxTotal because the UBL Invoice schema fixes the order of
        ' these elements. Moving any call in this sequence breaks schema validation.
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_ALOWANCE_CHARGE(inObj.var_Obj_ALLOWANCE_CHARGE_List))

        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_TAX_TOTAL(inObj.var_Obj_TAX_TOTAL))
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_LEGAL_MONETARY_TOTAL(inObj.var_Obj_LEGAL_MONETARY_TOTAL))
        ' Lines come last, after the totals, in the order the Invoice schema fixes.
        sbuilder.AppendLine(mod_eracun_ubl_XML_Create_INVOICE_LINES(inObj.var_Obj_INVOICE_LINE_List, inObj.var_U_SUSTAVU_PDV))
        sbuilder.AppendLine("</Invoice>")

        Return sbuilder.ToString

    End Function

    ''' <summary>
    ''' Invoice gets the default namespace, and child elements use the cbc and cac prefixes. The
    ''' parser matches these prefixed names literally, so any document it reads must use the same
    ''' prefixes.
    ''' </summary>
    Private Function mod_eracun_ubl_XML_Create_INVOICE_TAG() As String
        ' No XML declaration is written here because the callers write it first. The Invoice
        ' element is not closed here either; the callers append </Invoice> after every section.
        Dim sbuilder As New System.Text.StringBuilder
        sbuilder.Append("<Invoice ")
        sbuilder.Append("xmlns:sig=""urn:oasis:names:specification:ubl:schema:xsd:CommonSignatureComponents-2"" ")
        sbuilder.Append("xmlns:sbc=""urn:oasis:names:specification:ubl:schema:xsd:SignatureBasicComponents-2"" ")
        sbuilder.Append("xmlns:sac=""urn:oasis:names:specification:ubl:schema:xsd:SignatureAggregateComponents-2"" ")
        sbuilder.Append("xmlns:ext=""urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2"" ")
        sbuilder.Append("xmlns:cbc=""urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"" ")
        sbuilder.Append("xmlns:cac=""urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"" ")
        ' The parser finds the root with GetElementsByTagName("Invoice"), which needs the root to
        ' have no prefix. This default namespace is what lets the root be written as plain
        ' Invoice.
        sbuilder.Append("xmlns=""urn:oasis:names:specification:ubl:schema:xsd:Invoice-2"">")
        sbuilder.Append(vbNewLine)
        Return sbuilder.ToString
    End Function

    Private Function mod_eracun_ubl_XML_Create_MAIN(ByVal inObj As cls_Eracun_UBL21, ByVal in_U_Sustavu_PDV As Boolean) As String
        Dim sbuilder As New System.Text.StringBuilder
        ' Only the notes are escaped in this header. CustomizationID, ProfileID, ID and the dates
        ' go in as they are, so they must hold no <, > or & characters.
        sbuilder.AppendLine("<cbc:CustomizationID>" & inObj.var_CustomizationID & "</cbc:CustomizationID>")
        sbuilder.AppendLine("<cbc:ProfileID>" & inObj.var_ProfileID & "</cbc:ProfileID>")
        sbuilder.AppendLine("<cbc:ID>" & inObj.var_ID & "</cbc:ID>")
        sbuilder.AppendLine("<cbc:IssueDate>" & inObj.var_IssueDate & "</cbc:IssueDate>")
        sbuilder.AppendLine("<cbc:IssueTime>" & inObj.var_IssueTime & "</cbc:IssueTime>")
        ' DueDate is written only when it is non-empty.
        If Not inObj.var_DueDate = "" Then
            sbuilder.AppendLine("<cbc:DueDate>" & inObj.var_DueDate & "</cbc:DueDate>")
        End If

        sbuilder.AppendLine("<cbc:InvoiceTypeCode>" & inObj.var_InvoiceTypeCode & "</cbc:InvoiceTypeCode>")
        ' Both notes are always written, even when empty, which gives <cbc:Note></cbc:Note>.
        sbuilder.AppendLine("<cbc:Note>" & System.Security.SecurityElement.Escape(inObj.var_Note_1) & "</cbc:Note>")
        sbuilder.AppendLine("<cbc:Note>" & System.Security.SecurityElement.Escape(inObj.var_Note_2) & "</cbc:Note>") 'CIJENA PO JEDINICI: Djelatnik: Ime Prezime

        ' TaxPointDate and TaxCurrencyCode appear only for a seller in the VAT system.
        If in_U_Sustavu_PDV = True Then
            sbuilder.AppendLine("<cbc:TaxPointDate>" & inObj.var_TaxPointDate & "</cbc:TaxPointDate>")
        End If
        sbuilder.AppendLine("<cbc:DocumentCurrencyCode>" & inObj.var_DocumentCurrencyCode & "</cbc:DocumentCurrencyCode>")
        If in_U_Sustavu_PDV = True Then
            sbuilder.AppendLine("<cbc:TaxCurrencyCode>" & inObj.var_TaxCurrencyCode & "</cbc:TaxCurrencyCode>")

        End If
        ' These empty placeholders are written for every invoice, and the parser reads none of
        ' them back.
        sbuilder.AppendLine("<cbc:AccountingCost/>")
        sbuilder.AppendLine("<cbc:BuyerReference/>")
        sbuilder.AppendLine("<cac:OrderReference>") '-OPCENITO
        sbuilder.AppendLine("    <cbc:ID/>")
        sbuilder.AppendLine("</cac:OrderReference>")
        sbuilder.AppendLine("<cac:DespatchDocumentReference>") '-OPCENITO
        sbuilder.AppendLine("    <cbc:ID/>")
        sbuilder.AppendLine("</cac:DespatchDocumentReference>")
        sbuilder.AppendLine("<cac:ContractDocumentReference>") '-OPCENITO
        sbuilder.AppendLine("    <cbc:ID/>")
        sbuilder.AppendLine("</cac:ContractDocumentReference>")

        Return sbuilder.ToString
    End Function

    Private Function mod_eracun_ubl_XML_Create_ADDITIONAL_DOCUMENT_REFERENCE(ByVal in_BrojRacuna_String As String, ByVal in_Base64_String As String) As String
        Dim sbuilder As New System.Text.StringBuilder

        sbuilder.AppendLine("<cac:AdditionalDocumentReference>")
        ' The attachment ID is the invoice number the caller passes in, which is var_ID in both
        ' writers.
        sbuilder.AppendLine("    <cbc:ID>" & in_BrojRacuna_String & "</cbc:ID>")
        ' Type and mimeCode are fixed to PDF, so in_Base64_String must hold a PDF. An empty string
        ' gives an empty EmbeddedDocumentBinaryObject.
        sbuilder.AppendLine("    <cbc:DocumentType>application/pdf</cbc:DocumentType>")
        sbuilder.AppendLine("    <cac:Attachment>")
        ' The whole PDF goes in as one Base64 text node, about 4/3 of the file size.
        sbuilder.AppendLine("<cbc:EmbeddedDocumentBinaryObject filename=""attachment.pdf"" mimeCode=""application/pdf"">" & in_Base64_String & "</cbc:EmbeddedDocumentBinaryObject>")
        sbuilder.AppendLine("    </cac:Attachment>")
        sbuilder.AppendLine("</cac:AdditionalDocumentReference>")

        Return sbuilder.ToString
    End Function

    Private Function mod_eracun_ubl_XML_Create_ACCOUNTING_SUPLIER_PARTY(ByVal inObj As cls_Eracun_UBL21_Sub_ACCOUNTING_SUPPLIER_PARTY, ByVal in_U_Sustavu_PDV1 As Boolean, ByVal in_Contact_Name As String, ByVal in_Contact_Email As String) As String
        Dim sbuilder As New System.Text.StringBuilder

        sbuilder.AppendLine("<cac:AccountingSupplierParty>")
        sbuilder.AppendLine("    <cac:Party>")
        ' The schemeID is fixed here, so v_EndpointID must hold the bare OIB, without the "9934:"
        ' prefix that PartyIdentification carries.
        sbuilder.AppendLine("        <cbc:EndpointID schemeID=""9934"">" & inObj.v_EndpointID & "</cbc:EndpointID>")
        sbuilder.AppendLine("        <cac:PartyIdentification>")
        sbuilder.AppendLine("            <cbc:ID>" & inObj.v_PartyIdentification & "</cbc:ID>")
        sbuilder.AppendLine("        </cac:PartyIdentification>")
        sbuilder.AppendLine("        <cac:PartyName>")
        sbuilder.AppendLine("            <cbc:Name>" & System.Security.SecurityElement.Escape(inObj.v_PartyName) & "</cbc:Name>")
        sbuilder.AppendLine("        </cac:PartyName>")
        sbuilder.AppendLine("        <cac:PostalAddress>")
        sbuilder.AppendLine("            <cbc:StreetName>" & inObj.v_PostalAddress_StreetName & "</cbc:StreetName>")
        sbuilder.AppendLine("            <cbc:CityName>" & inObj.v_PostalAddress_CityName & "</cbc:CityName>")
        sbuilder.AppendLine("            <cbc:PostalZone>" & inObj.v_PostalAddress_PostalZone & "</cbc:PostalZone>")
        sbuilder.AppendLine("            <cac:Country>")
        sbuilder.AppendLine("                <cbc:IdentificationCode>" & inObj.v_PostalAddress_Country_IdentificationCode & "</cbc:IdentificationCode>")
        sbuilder.AppendLine("            </cac:Country>")
        sbuilder.AppendLine("        </cac:PostalAddress>")
        ' The tax CompanyID here is the "HR"-prefixed OIB, unlike the bare OIB used in EndpointID
        ' and the legal CompanyID.
        sbuilder.AppendLine("        <cac:PartyTaxScheme>")
        sbuilder.AppendLine("            <cbc:CompanyID>" & inObj.v_PartyTaxScheme_CompanyID & "</cbc:CompanyID>")
        sbuilder.AppendLine("            <cac:TaxScheme>")
        sbuilder.AppendLine("                <cbc:ID>" & inObj.v_PartyTaxScheme_TaxScheme_ID & "</cbc:ID>")
        sbuilder.AppendLine("            </cac:TaxScheme>")
        sbuilder.AppendLine("        </cac:PartyTaxScheme>")
        sbuilder.AppendLine("        <cac:PartyLegalEntity>")
        sbuilder.AppendLine("            <cbc:RegistrationName>" & System.Security.SecurityElement.Escape(inObj.v_PartyLegalEntity_RegistrationName) & "</cbc:RegistrationName>")
        ' The supplier's legal CompanyID reuses the EndpointID, which is the licence OIB. The
        ' customer writer uses its own field.
        sbuilder.AppendLine("            <cbc:CompanyID>" & inObj.v_EndpointID & "</cbc:CompanyID>")
        sbuilder.AppendLine("        </cac:PartyLegalEntity>")
        sbuilder.AppendLine("    </cac:Party>")
        ' Both callers pass an empty contact name, and the contact Note is always empty.
        sbuilder.AppendLine("   <cac:AccountingContact>")
        sbuilder.AppendLine("       <cbc:Name>" & in_Contact_Name & "</cbc:Name>")
        sbuilder.AppendLine("       <cbc:ElectronicMail>" & in_Contact_Email & "</cbc:ElectronicMail>")
        sbuilder.AppendLine("       <cbc:Note></cbc:Note>")
        sbuilder.AppendLine("   </cac:AccountingContact>")
        sbuilder.AppendLine("</cac:AccountingSupplierParty>")

        Return sbuilder.ToString
    End Function

    Private Function mod_eracun_ubl_XML_Create_ACCOUNTING_CUSTOMER_PARTY(ByVal inObj As cls_Eracun_UBL21_Sub_ACCOUNTING_CUSTOMER_PARTY, ByVal in_U_Sustavu_PDV1 As Boolean, ByVal in_Contact_Name As String, ByVal in_Contact_Email As String) As String
        Dim sbuilder As New System.Text.StringBuilder

        sbuilder.AppendLine("<cac:AccountingCustomerParty>")
        sbuilder.AppendLine("    <cac:Party>")
        ' This block has the same layout as the supplier block, so the parser reads both with the
        ' same Depth calls relative to cac:Party.
        sbuilder.AppendLine("        <cbc:EndpointID schemeID = ""9934"">" & inObj.v_EndpointID & "</cbc:EndpointID>")
        sbuilder.AppendLine("        <cac:PartyIdentification>")
        sbuilder.AppendLine("            <cbc:ID>" & inObj.v_PartyIdentification & "</cbc:ID>")
        sbuilder.AppendLine("        </cac:PartyIdentification>")
        sbuilder.AppendLine("        <cac:PartyName>")
        sbuilder.AppendLine("            <cbc:Name>" & System.Security.SecurityElement.Escape(inObj.v_PartyName) & "</cbc:Name>")
        sbuilder.AppendLine("        </cac:PartyName>")
        sbuilder.AppendLine("        <cac:PostalAddress>")
        sbuilder.AppendLine("            <cbc:StreetName>" & inObj.v_PostalAddress_StreetName & "</cbc:StreetName>")
        sbuilder.AppendLine("            <cbc:CityName>" & inObj.v_PostalAddress_CityName & "</cbc:CityName>")
        sbuilder.AppendLine("            <cbc:PostalZone>" & inObj.v_PostalAddress_PostalZone & "</cbc:PostalZone>")
        sbuilder.AppendLine("            <cac:Country>")
        sbuilder.AppendLine("                <cbc:IdentificationCode>" & inObj.v_PostalAddress_Country_IdentificationCode & "</cbc:IdentificationCode>")
        sbuilder.AppendLine("            </cac:Country>")
        sbuilder.AppendLine("        </cac:PostalAddress>")
        sbuilder.AppendLine("        <cac:PartyTaxScheme>")
        sbuilder.AppendLine("            <cbc:CompanyID>" & inObj.v_PartyTaxScheme_CompanyID & "</cbc:CompanyID>")
        sbuilder.AppendLine("            <cac:TaxScheme>")
        sbuilder.AppendLine("                <cbc:ID>" & inObj.v_PartyTaxScheme_TaxScheme_ID & "</cbc:ID>")
        sbuilder.AppendLine("            </cac:TaxScheme>")
        sbuilder.AppendLine("        </cac:PartyTaxScheme>")
        sbuilder.AppendLine("        <cac:PartyLegalEntity>")
        sbuilder.AppendLine("            <cbc:RegistrationName>" & System.Security.SecurityElement.Escape(inObj.v_PartyLegalEntity_RegistrationName) & "</cbc:RegistrationName>")
        sbuilder.AppendLine("            <cbc:CompanyID>" & inObj.v_PartyLegalEntity_CompanyID & "</cbc:CompanyID>")
        sbuilder.AppendLine("        </cac:PartyLegalEntity>")
        sbuilder.AppendLine("    </cac:Party>")
        sbuilder.AppendLine("    <cac:AccountingContact>")
        sbuilder.AppendLine("       <cbc:Name>" & in_Contact_Name & "</cbc:Name>")
        sbuilder.AppendLine("       <cbc:ElectronicMail>" & in_Contact_Email & "</cbc:ElectronicMail>")
        sbuilder.AppendLine("       <cbc:Note></cbc:Note>")
        sbuilder.AppendLine("    </cac:AccountingContact>")
        sbuilder.AppendLine("</cac:AccountingCustomerParty>")

        Return sbuilder.ToString
    End Function

    Private Function mod_eracun_ubl_XML_Create_PAYMENT_MEANS(ByVal inObj As cls_Eracun_UBL21_Sub_PAYMENT_MEANS) As String
        Dim sbuilder As New System.Text.StringBuilder
        sbuilder.AppendLine("<cac:PaymentMeans>")
        ' Code and IBAN are written as the builder set them. PaymentID is always an empty element.
        sbuilder.AppendLine("    <cbc:PaymentMeansCode>" & inObj.var_PaymentMeansCode & "</cbc:PaymentMeansCode>")
        sbuilder.AppendLine("    <cbc:InstructionNote>" & inObj.var_InstructionNote & "</cbc:InstructionNote>")
        sbuilder.AppendLine("    <cbc:PaymentID/>")
        sbuilder.AppendLine("    <cac:PayeeFinancialAccount>")
        sbuilder.AppendLine("        <cbc:ID>" & inObj.var_PayeeFinancialAccount_ID & "</cbc:ID>")
        sbuilder.AppendLine("    </cac:PayeeFinancialAccount>")
        sbuilder.AppendLine("</cac:PaymentMeans>")
        Return sbuilder.ToString
    End Function

    ''' <summary>
    ''' Emits one cac:AllowanceCharge per list item, in list order, and returns "" for an empty
    ''' list. Only document-level charges come here; line and price charges have their own loops in
    ''' the line writer.
    ''' </summary>
    Private Function mod_eracun_ubl_XML_Create_ALOWANCE_CHARGE(ByVal inObj_LIST As List(Of cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE)) As String
        Dim sbuilder As New System.Text.StringBuilder

        For Each _obj As cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE In inObj_LIST
            sbuilder.AppendLine("<cac:AllowanceCharge>")
            ' xs:boolean accepts only lower-case true/false (or 1/0). The "True" set at 292 has to
            ' be lowered here and at 590 and 620.
            sbuilder.AppendLine("    <cbc:ChargeIndicator>" & _obj.var_ChargeIndicator.ToLower & "</cbc:ChargeIndicator>")
            sbuilder.AppendLine("    <cbc:AllowanceChargeReason>" & _obj.var_AllowanceChargeReason & "</cbc:AllowanceChargeReason>")
            ' Factor, Amount and BaseAmount already arrive as two-decimal strings from the
            ' builder, and this writer does no formatting of its own.
            sbuilder.AppendLine("    <cbc:MultiplierFactorNumeric>" & _obj.var_MultiplierFactorNumeric & "</cbc:MultiplierFactorNumeric>")
            sbuilder.AppendLine("    <cbc:Amount currencyID = ""EUR"">" & _obj.var_Amount & "</cbc:Amount>")
            sbuilder.AppendLine("    <cbc:BaseAmount currencyID = ""EUR"">" & _obj.var_BaseAmount & "</cbc:BaseAmount>")
            sbuilder.AppendLine("    <cac:TaxCategory>")
            ' Document-level charges carry a TaxCategory with the UN/ECE 5305 scheme. The charges
            ' the line writer prints carry none.
            sbuilder.AppendLine("        <cbc:ID schemeID = ""UN/ECE 5305"">" & _obj.var_TaxCategory_ID & "</cbc:ID>")
            sbuilder.AppendLine("        <cbc:Percent>" & _obj.var_TaxCategory_Percent & "</cbc:Percent>")
            sbuilder.AppendLine("        <cac:TaxScheme>")
            sbuilder.AppendLine("            <cbc:ID>" & _obj.var_TaxCategory_TaxScheme_ID & "</cbc:ID>")
            sbuilder.AppendLine("        </cac:TaxScheme>")
            sbuilder.AppendLine("    </cac:TaxCategory>")
            sbuilder.AppendLine("</cac:AllowanceCharge>")
        Next

        Return sbuilder.ToString
    End Function

    ''' <summary>
    ''' Writes one TaxTotal with the overall TaxAmount first and then the subtotals in list order.
    ''' An empty subtotal list still gives a TaxTotal that holds only TaxAmount.
    ''' </summary>
    Private Function mod_eracun_ubl_XML_Create_TAX_TOTAL(ByVal inObj As cls_Eracun_UBL21_Sub_TAX_TOTAL) As String
        Dim sbuilder As New System.Text.StringBuilder

        sbuilder.AppendLine("<cac:TaxTotal>")
        sbuilder.AppendLine("    <cbc:TaxAmount currencyID = ""EUR"">" & inObj.var_TaxAmount & "</cbc:TaxAmount>")
        For Each _obj As cls_Eracun_UBL21_Sub_TAX_TOTAL_SUB In inObj.TaXSubTotal_List
            sbuilder.AppendLine("    <cac:TaxSubtotal>")
            sbuilder.AppendLine("        <cbc:TaxableAmount currencyID = ""EUR"">" & _obj.var_TaxableAmount & "</cbc:TaxableAmount>")
            sbuilder.AppendLine("        <cbc:TaxAmount currencyID = ""EUR"">" & _obj.var_TaxAmount & "</cbc:TaxAmount>")
            sbuilder.AppendLine("        <cac:TaxCategory>")
            ' The category ID is written here without a schemeID, unlike the charge and item
            ' categories.
            sbuilder.AppendLine("            <cbc:ID>" & _obj.var_TaxCategory_ID & "</cbc:ID>")
            ' Percent is left out only for category O, and the exemption reason only for S; E
            ' groups get both.
            If Not _obj.var_TaxCategory_ID.ToUpper = "O" Then
                sbuilder.AppendLine("            <cbc:Percent>" & _obj.var_TaxCategory_Percent & "</cbc:Percent>")
            End If
            If Not _obj.var_TaxCategory_ID.ToUpper = "S" Then
                ' For an E group the builder's reason text is written. An E group with an empty
                ' reason gives an empty element.
                sbuilder.AppendLine("            <cbc:TaxExemptionReason>" & _obj.var_TaxCategory_TaxExemptionReason & "</cbc:TaxExemptionReason>")
            End If
            sbuilder.AppendLine("            <cac:TaxScheme>")
            sbuilder.AppendLine("                <cbc:ID>" & _obj.var_TaxCategory_TaxScheme_ID & "</cbc:ID>")
            sbuilder.AppendLine("            </cac:TaxScheme>")
            sbuilder.AppendLine("        </cac:TaxCategory>")
            sbuilder.AppendLine("    </cac:TaxSubtotal>")
        Next

        sbuilder.AppendLine("</cac:TaxTotal>")

        Return sbuilder.ToString
    End Function

    ''' <summary>
    ''' All eight totals are written in this fixed order, each with currency EUR, even when a value
    ''' is 0.00.
    ''' </summary>
    Private Function mod_eracun_ubl_XML_Create_LEGAL_MONETARY_TOTAL(ByVal inObj As cls_Eracun_UBL21_Sub_LEGAL_MONETARY_TOTAL) As String
        Dim sbuilder As New System.Text.StringBuilder

        sbuilder.AppendLine("<cac:LegalMonetaryTotal>")
        sbuilder.AppendLine("    <cbc:LineExtensionAmount currencyID = ""EUR"">" & inObj.var_LineExtensionAmount & "</cbc:LineExtensionAmount>")
        sbuilder.AppendLine("    <cbc:TaxExclusiveAmount currencyID = ""EUR"">" & inObj.var_TaxExclusiveAmount & "</cbc:TaxExclusiveAmount>")
        sbuilder.AppendLine("    <cbc:TaxInclusiveAmount currencyID = ""EUR"">" & inObj.var_TaxInclusiveAmount & "</cbc:TaxInclusiveAmount>")
        sbuilder.AppendLine("    <cbc:AllowanceTotalAmount currencyID = ""EUR"">" & inObj.var_AllowanceTotalAmount & "</cbc:AllowanceTotalAmount>")
        sbuilder.AppendLine("    <cbc:ChargeTotalAmount currencyID = ""EUR"">" & inObj.var_ChargeTotalAmount & "</cbc:ChargeTotalAmount>")
        sbuilder.AppendLine("    <cbc:PrepaidAmount currencyID = ""EUR"">" & inObj.var_PrepaidAmount & "</cbc:PrepaidAmount>")
        sbuilder.AppendLine("    <cbc:PayableRoundingAmount currencyID = ""EUR"">" & inObj.var_PayableRoundingAmount & "</cbc:PayableRoundingAmount>")
        sbuilder.AppendLine("    <cbc:PayableAmount currencyID = ""EUR"">" & inObj.var_PayableAmount & "</cbc:PayableAmount>")
        sbuilder.AppendLine("</cac:LegalMonetaryTotal>")

        Return sbuilder.ToString
    End Function

    ''' <summary>
    ''' The VAT flag is used only to choose the item percent. Everything else in a line is written
    ''' the same way either way.
    ''' </summary>
    Private Function mod_eracun_ubl_XML_Create_INVOICE_LINES(ByVal inObj As List(Of cls_Eracun_UBL21_Sub_INVOICE_LINE), ByVal in_U_Sustavu_PDV As Boolean) As String
        Dim sbuilder As New System.Text.StringBuilder

        For Each _obj As cls_Eracun_UBL21_Sub_INVOICE_LINE In inObj

            sbuilder.AppendLine("<cac:InvoiceLine>")
            ' The Note element is always written empty, whatever var_Note holds.
            sbuilder.AppendLine("    <cbc:ID>" & _obj.var_ID & "</cbc:ID>")
            sbuilder.AppendLine("    <cbc:Note/>") 'OPCENITO
            '<cbc:InvoicedQuantity unitCode = "PCE">18.00</cbc:InvoicedQuantity> PCE = Piece   H87   
            sbuilder.AppendLine("    <cbc:InvoicedQuantity unitCode = ""H87"">" & _obj.var_InvoicedQuantity & "</cbc:InvoicedQuantity>") 'Nazive jedinice preuzeti su iz preporuke za mjerne jedinice UN/ECE upotrebljavane u međunarodnoj trgovini versija 6, simbol 20
            sbuilder.AppendLine("    <cbc:LineExtensionAmount currencyID = ""EUR"">" & _obj.var_LineExtensionAmount & "</cbc:LineExtensionAmount>")
            ' Line charges are written in list order and without a TaxCategory. For lines from the
            ' builder this puts the discount before the deposit.
            For Each _obj_all As cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE In _obj.InvoiceLIne_ALLOWANCE_CHARGE_List
                sbuilder.AppendLine("    <cac:AllowanceCharge>")
                sbuilder.AppendLine("        <cbc:ChargeIndicator>" & _obj_all.var_ChargeIndicator.ToLower & "</cbc:ChargeIndicator>")
                sbuilder.AppendLine("        <cbc:AllowanceChargeReason>" & _obj_all.var_AllowanceChargeReason & "</cbc:AllowanceChargeReason>")
                sbuilder.AppendLine("        <cbc:MultiplierFactorNumeric>" & _obj_all.var_MultiplierFactorNumeric & "</cbc:MultiplierFactorNumeric>")
                sbuilder.AppendLine("        <cbc:Amount currencyID = ""EUR"">" & _obj_all.var_Amount & "</cbc:Amount>")
                sbuilder.AppendLine("        <cbc:BaseAmount currencyID = ""EUR"">" & _obj_all.var_BaseAmount & "</cbc:BaseAmount>")
                sbuilder.AppendLine("    </cac:AllowanceCharge>")
            Next
            sbuilder.AppendLine("    <cac:Item>")
            ' Only Description and Name are escaped inside Item. The identifier and category text
            ' go in as they are.
            sbuilder.AppendLine("        <cbc:Description>" & System.Security.SecurityElement.Escape(_obj.var_Item_Description) & "</cbc:Description>")
            sbuilder.AppendLine("        <cbc:Name>" & System.Security.SecurityElement.Escape(_obj.var_Item_Name) & "</cbc:Name>")
            sbuilder.AppendLine("        <cac:StandardItemIdentification>")
            sbuilder.AppendLine("            <cbc:ID schemeID = ""0141"">" & _obj.var_Item_StandardItemIdentification & "</cbc:ID>") 'GTIN
            sbuilder.AppendLine("        </cac:StandardItemIdentification>")
            sbuilder.AppendLine("        <cac:ClassifiedTaxCategory>")
            ' The category comes from the line object in both cases; only the percent is replaced
            ' when the seller is outside VAT.
            sbuilder.AppendLine("            <cbc:ID schemeID = ""UN/ECE 5305"">" & _obj.var_Item_ClassifiedTaxCategory_ID & "</cbc:ID>")
            ' Without VAT the percent is always written as 0.00, whatever the line object holds.
            If in_U_Sustavu_PDV = True Then
                sbuilder.AppendLine("            <cbc:Percent>" & _obj.var_Item_ClassifiedTaxCategory_Percent & "</cbc:Percent>")
            Else
                sbuilder.AppendLine("            <cbc:Percent>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0) & "</cbc:Percent>")
            End If
            sbuilder.AppendLine("            <cac:TaxScheme>")
            sbuilder.AppendLine("                <cbc:ID>" & _obj.var_Item_ClassifiedTaxCategory_TaxScheme_ID & "</cbc:ID>")
            sbuilder.AppendLine("            </cac:TaxScheme>")
            sbuilder.AppendLine("        </cac:ClassifiedTaxCategory>")
            sbuilder.AppendLine("    </cac:Item>")
            sbuilder.AppendLine("    <cac:Price>")
            sbuilder.AppendLine("        <cbc:PriceAmount currencyID = ""EUR"">" & _obj.var_Price_PriceAmount & "</cbc:PriceAmount>")
            sbuilder.AppendLine("        <cbc:BaseQuantity>" & _obj.var_Price_BaseQuantity & "</cbc:BaseQuantity>")
            ' Price charges print only the indicator, Amount and BaseAmount; reason and factor are
            ' left out even when set. The indicator is lowered as in the other charge loops.
            For Each _obj_all As cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE In _obj.var_Price_ALLOWANCE_CHARGE_List
                sbuilder.AppendLine("        <cac:AllowanceCharge>")
                sbuilder.AppendLine("            <cbc:ChargeIndicator>" & _obj_all.var_ChargeIndicator.ToLower & "</cbc:ChargeIndicator>")
                sbuilder.AppendLine("            <cbc:Amount currencyID = ""EUR"">" & _obj_all.var_Amount & "</cbc:Amount>")
                sbuilder.AppendLine("            <cbc:BaseAmount currencyID = ""EUR"">" & _obj_all.var_BaseAmount & "</cbc:BaseAmount>")
                sbuilder.AppendLine("        </cac:AllowanceCharge>")
            Next
            sbuilder.AppendLine("    </cac:Price>")
            sbuilder.AppendLine("</cac:InvoiceLine>")
        Next

        Return sbuilder.ToString
    End Function
#End Region
#Region "PARSE FROM XML ELEMENT"
    ''' <summary>
    ''' Reads an XmlDocument that uses the cbc/cac prefixes into a new cls_Eracun_UBL21. Every value
    ''' stays the string found in the XML. A field that is missing comes back "", while a missing
    ''' section makes the lookups on it throw.
    ''' </summary>
    Function mod_eracun_ubl_Get_ERACUN_UBL21_From_XML(ByVal in_XmlDocument As Xml.XmlDocument) As cls_Eracun_UBL21
        Dim _e As New cls_Eracun_UBL21

        '<name>Invoice</name> 
        Dim r_Nodes_Invoice As Xml.XmlNodeList = in_XmlDocument.GetElementsByTagName("Invoice")
        ' XmlNodeList returns Nothing for index 0 when no element is named exactly "Invoice", e.g.
        ' a root written as ubl:Invoice. The first Depth call below then throws
        ' NullReferenceException.
        Dim _node As Xml.XmlNode = r_Nodes_Invoice(0)

        ' Depth_1 looks only at the root's direct children, so cbc:ID here is the invoice number
        ' and not one of the nested IDs.
        _e.var_CustomizationID = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:CustomizationID")
        _e.var_ProfileID = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:ProfileID")
        _e.var_ID = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:ID")
        _e.var_IssueDate = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:IssueDate")
        _e.var_IssueTime = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:IssueTime")
        ' DueDate, and the VAT-only TaxPointDate and TaxCurrencyCode, come back "" when absent,
        ' matching how the writer leaves them out.
        _e.var_DueDate = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:DueDate")
        _e.var_InvoiceTypeCode = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:InvoiceTypeCode")
        _e.var_TaxPointDate = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:TaxPointDate")
        _e.var_DocumentCurrencyCode = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:DocumentCurrencyCode")
        _e.var_TaxCurrencyCode = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:TaxCurrencyCode")

        'SUPPLIER
        Dim r_Nodes_ACCOUNTING_SUPPLIER_PARTY As Xml.XmlNodeList = in_XmlDocument.GetElementsByTagName("cac:AccountingSupplierParty")
        ' Takes the first child as cac:Party. If whitespace is preserved, or a comment comes
        ' first, that node is read instead and every field below comes back "".
        _node = r_Nodes_ACCOUNTING_SUPPLIER_PARTY(0).ChildNodes.Item(0)

        Dim _obj_SUPPLIER As New cls_Eracun_UBL21_Sub_ACCOUNTING_SUPPLIER_PARTY
        _obj_SUPPLIER.v_EndpointID = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:EndpointID")
        ' The party fields are read with Depth_2 and Depth_3 relative to cac:Party, the same
        ' nesting the writer emits.
        _obj_SUPPLIER.v_PartyIdentification = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PartyIdentification", "cbc:ID")
        _obj_SUPPLIER.v_PartyName = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PartyName", "cbc:Name")
        _obj_SUPPLIER.v_PostalAddress_StreetName = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PostalAddress", "cbc:StreetName")
        _obj_SUPPLIER.v_PostalAddress_CityName = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PostalAddress", "cbc:CityName")
        _obj_SUPPLIER.v_PostalAddress_PostalZone = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PostalAddress", "cbc:PostalZone")
        _obj_SUPPLIER.v_PostalAddress_Country_IdentificationCode = mod_eracun_ubl_XML_GetElementValue_Depth_3(_node, "cac:PostalAddress", "cac:Country", "cbc:IdentificationCode")
        _obj_SUPPLIER.v_PartyLegalEntity_RegistrationName = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PartyLegalEntity", "cbc:RegistrationName")
        _obj_SUPPLIER.v_PartyTaxScheme_CompanyID = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PartyTaxScheme", "cbc:CompanyID")
        _obj_SUPPLIER.v_PartyTaxScheme_TaxScheme_ID = mod_eracun_ubl_XML_GetElementValue_Depth_3(_node, "cac:PartyTaxScheme", "cac:TaxScheme", "cbc:ID")

        'CUSTOMER
        Dim r_Nodes_ACCOUNTING_CUSTOMER_PARTY As Xml.XmlNodeList = in_XmlDocument.GetElementsByTagName("cac:AccountingCustomerParty")
        ' Same first-child rule as for the supplier.
        _node = r_Nodes_ACCOUNTING_CUSTOMER_PARTY(0).ChildNodes.Item(0)

        Dim _obj_CUSTOMER As New cls_Eracun_UBL21_Sub_ACCOUNTING_CUSTOMER_PARTY
        _obj_CUSTOMER.v_EndpointID = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:EndpointID")
        _obj_CUSTOMER.v_PartyName = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PartyName", "cbc:Name")
        _obj_CUSTOMER.v_PostalAddress_StreetName = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PostalAddress", "cbc:StreetName")
        _obj_CUSTOMER.v_PostalAddress_CityName = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PostalAddress", "cbc:CityName")
        _obj_CUSTOMER.v_PostalAddress_PostalZone = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PostalAddress", "cbc:PostalZone")
        _obj_CUSTOMER.v_PostalAddress_Country_IdentificationCode = mod_eracun_ubl_XML_GetElementValue_Depth_3(_node, "cac:PostalAddress", "cac:Country", "cbc:IdentificationCode")
        _obj_CUSTOMER.v_PartyTaxScheme_CompanyID = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PartyTaxScheme", "cbc:CompanyID")
        _obj_CUSTOMER.v_PartyTaxScheme_TaxScheme_ID = mod_eracun_ubl_XML_GetElementValue_Depth_3(_node, "cac:PartyTaxScheme", "cac:TaxScheme", "cbc:ID")
        _obj_CUSTOMER.v_PartyLegalEntity_CompanyID = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PartyLegalEntity", "cbc:CompanyID")

        'PAYMENT MEANS
        Dim r_Nodes_PAYMENT_MEANS As Xml.XmlNodeList = in_XmlDocument.GetElementsByTagName("cac:PaymentMeans")
        ' Only the first PaymentMeans is read, and any further ones are ignored.
        _node = r_Nodes_PAYMENT_MEANS(0)

        Dim _obj_PAYMENT_MEANS As New cls_Eracun_UBL21_Sub_PAYMENT_MEANS
        _obj_PAYMENT_MEANS.var_PaymentMeansCode = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:PaymentMeansCode")
        _obj_PAYMENT_MEANS.var_InstructionNote = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:InstructionNote")
        _obj_PAYMENT_MEANS.var_PayeeFinancialAccount_ID = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:PayeeFinancialAccount", "cbc:ID")

        'ALLOWANCR/CHARGE GROUP
        Dim r_Nodes_AllowanceCharge As Xml.XmlNodeList = in_XmlDocument.GetElementsByTagName("cac:AllowanceCharge")
        Dim _obj_AllowanceCharge_List As New List(Of cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE)

        ' GetElementsByTagName returns charges at every depth in document order, including those
        ' inside lines and prices.
        For Each _node In r_Nodes_AllowanceCharge
            ' Only charges whose parent is the root itself count as document-level. The rest are
            ' skipped here and picked up by the line loop.
            If Not _node.ParentNode Is r_Nodes_Invoice(0) Then Continue For
            Dim _obj As New cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE
            _obj.var_ChargeIndicator = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:ChargeIndicator")
            _obj.var_AllowanceChargeReason = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:AllowanceChargeReason")
            _obj.var_MultiplierFactorNumeric = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:MultiplierFactorNumeric")
            _obj.var_Amount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:Amount")
            _obj.var_BaseAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:BaseAmount")
            _obj.var_TaxCategory_ID = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:TaxCategory", "cbc:ID")
            _obj.var_TaxCategory_Percent = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:TaxCategory", "cbc:Percent")
            _obj.var_TaxCategory_TaxExemptionReason = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:TaxCategory", "cbc:TaxExemptionReason")
            _obj.var_TaxCategory_TaxScheme_ID = mod_eracun_ubl_XML_GetElementValue_Depth_3(_node, "cac:TaxCategory", "cac:TaxScheme", "cbc:ID")
            _obj_AllowanceCharge_List.Add(_obj)
        Next

        'TAX TOTAL GROUP
        'GROUP BY ATTRUBTE VAT TAX CATEGORY CODE AND RATE
        Dim r_Nodes_TAX_TOTAL As Xml.XmlNodeList = in_XmlDocument.GetElementsByTagName("cac:TaxTotal")
        ' Only the first TaxTotal is read, and any second TaxTotal is ignored.
        _node = r_Nodes_TAX_TOTAL(0)

        Dim _obj_TAX_TOTAL As New cls_Eracun_UBL21_Sub_TAX_TOTAL
        _obj_TAX_TOTAL.var_TaxAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:TaxAmount")
        ' Children with other names, such as the TaxAmount read above, are skipped.
        For Each _node_SUB As Xml.XmlNode In _node.ChildNodes
            If _node_SUB.Name = "cac:TaxSubtotal" Then
                Dim _obj_SUB As New cls_Eracun_UBL21_Sub_TAX_TOTAL_SUB
                _obj_SUB.var_TaxableAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node_SUB, "cbc:TaxableAmount")
                _obj_SUB.var_TaxAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node_SUB, "cbc:TaxAmount")
                _obj_SUB.var_TaxCategory_ID = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node_SUB, "cac:TaxCategory", "cbc:ID")
                _obj_SUB.var_TaxCategory_Percent = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node_SUB, "cac:TaxCategory", "cbc:Percent")
                _obj_SUB.var_TaxCategory_TaxExemptionReason = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node_SUB, "cac:TaxCategory", "cbc:TaxExemptionReason")
                _obj_SUB.var_TaxCategory_TaxScheme_ID = mod_eracun_ubl_XML_GetElementValue_Depth_3(_node_SUB, "cac:TaxCategory", "cac:TaxScheme", "cbc:ID")
                _obj_TAX_TOTAL.TaXSubTotal_List.Add(_obj_SUB)
            End If
        Next

        'LEGAL MONETARY TOTAL
        Dim r_Nodes_LEGAL_MONETARY_TOTAL As Xml.XmlNodeList = in_XmlDocument.GetElementsByTagName("cac:LegalMonetaryTotal")
        ' Only the first LegalMonetaryTotal is read. If none exists, _node is Nothing and the next
        ' call throws.
        _node = r_Nodes_LEGAL_MONETARY_TOTAL(0)

        Dim _obj_LEGAL_MONETARY_TOTAL As New cls_Eracun_UBL21_Sub_LEGAL_MONETARY_TOTAL
        _obj_LEGAL_MONETARY_TOTAL.var_LineExtensionAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:LineExtensionAmount")
        _obj_LEGAL_MONETARY_TOTAL.var_TaxExclusiveAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:TaxExclusiveAmount")
        _obj_LEGAL_MONETARY_TOTAL.var_TaxInclusiveAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:TaxInclusiveAmount")
        _obj_LEGAL_MONETARY_TOTAL.var_AllowanceTotalAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:AllowanceTotalAmount")
        _obj_LEGAL_MONETARY_TOTAL.var_ChargeTotalAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:ChargeTotalAmount")
        _obj_LEGAL_MONETARY_TOTAL.var_PrepaidAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:PrepaidAmount")
        _obj_LEGAL_MONETARY_TOTAL.var_PayableRoundingAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:PayableRoundingAmount")
        _obj_LEGAL_MONETARY_TOTAL.var_PayableAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:PayableAmount")

        'INVOICE LINE GROUP
        Dim _obj_INVOICE_LINE_List As New List(Of cls_Eracun_UBL21_Sub_INVOICE_LINE)
        ' Lines are read in document order, and var_ID keeps each line's cbc:ID text as it is.
        Dim r_Nodes_INVOICE_LINE As Xml.XmlNodeList = in_XmlDocument.GetElementsByTagName("cac:InvoiceLine")
        Dim _obj_INVOICE_LINE As cls_Eracun_UBL21_Sub_INVOICE_LINE

        ' GetElementsByTagName finds cac:InvoiceLine elements at any depth, in document order.
        For Each _node In r_Nodes_INVOICE_LINE
            _obj_INVOICE_LINE = New cls_Eracun_UBL21_Sub_INVOICE_LINE
            _obj_INVOICE_LINE.var_ID = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:ID")
            _obj_INVOICE_LINE.var_Note = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:Note")
            _obj_INVOICE_LINE.var_InvoicedQuantity = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:InvoicedQuantity")
            _obj_INVOICE_LINE.var_LineExtensionAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node, "cbc:LineExtensionAmount")
            _obj_INVOICE_LINE.var_Item_Description = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:Item", "cbc:Description")
            _obj_INVOICE_LINE.var_Item_Name = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:Item", "cbc:Name")
            _obj_INVOICE_LINE.var_Item_BuyersItemIdentification_ID = mod_eracun_ubl_XML_GetElementValue_Depth_3(_node, "cac:Item", "cac:BuyersItemIdentification", "cbc:ID")
            _obj_INVOICE_LINE.var_Item_SellersItemIdentification_ID = mod_eracun_ubl_XML_GetElementValue_Depth_3(_node, "cac:Item", "cac:SellersItemIdentification", "cbc:ID")
            _obj_INVOICE_LINE.var_Item_StandardItemIdentification = mod_eracun_ubl_XML_GetElementValue_Depth_3(_node, "cac:Item", "cac:StandardItemIdentification", "cbc:ID")
            _obj_INVOICE_LINE.var_Item_ClassifiedTaxCategory_ID = mod_eracun_ubl_XML_GetElementValue_Depth_3(_node, "cac:Item", "cac:ClassifiedTaxCategory", "cbc:ID")
            _obj_INVOICE_LINE.var_Item_ClassifiedTaxCategory_Percent = mod_eracun_ubl_XML_GetElementValue_Depth_3(_node, "cac:Item", "cac:ClassifiedTaxCategory", "cbc:Percent")
            ' The line's tax scheme ID sits four levels down, under Item, ClassifiedTaxCategory
            ' and TaxScheme.
            _obj_INVOICE_LINE.var_Item_ClassifiedTaxCategory_TaxScheme_ID = mod_eracun_ubl_XML_GetElementValue_Depth_4(_node, "cac:Item", "cac:ClassifiedTaxCategory", "cac:TaxScheme", "cbc:ID")
            ' Only direct children are taken here. This keeps line-level charges apart from those
            ' nested in cac:Price, which the loop at 775 collects.
            For Each _node_SUB As Xml.XmlNode In _node.ChildNodes
                If _node_SUB.Name = "cac:AllowanceCharge" Then
                    Dim _obj_alch As New cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE
                    _obj_alch.var_ChargeIndicator = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node_SUB, "cbc:ChargeIndicator")
                    _obj_alch.var_AllowanceChargeReason = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node_SUB, "cbc:AllowanceChargeReason")
                    _obj_alch.var_MultiplierFactorNumeric = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node_SUB, "cbc:MultiplierFactorNumeric")
                    _obj_alch.var_Amount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node_SUB, "cbc:Amount")
                    _obj_alch.var_BaseAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node_SUB, "cbc:BaseAmount")
                    _obj_INVOICE_LINE.InvoiceLIne_ALLOWANCE_CHARGE_List.Add(_obj_alch)
                End If
            Next
            ' Depth_2 takes the first matching child among the line's cac:Price children. The loop
            ' below then walks those children again for their charges.
            _obj_INVOICE_LINE.var_Price_PriceAmount = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:Price", "cbc:PriceAmount")
            _obj_INVOICE_LINE.var_Price_BaseQuantity = mod_eracun_ubl_XML_GetElementValue_Depth_2(_node, "cac:Price", "cbc:BaseQuantity")
            For Each _node_SUB As Xml.XmlNode In _node.ChildNodes
                ' Every cac:Price child is walked. Each AllowanceCharge directly inside it becomes
                ' a price charge holding only the indicator, Amount and BaseAmount.
                If _node_SUB.Name = "cac:Price" Then
                    For Each _node_SUB_2 As Xml.XmlNode In _node_SUB.ChildNodes
                        If _node_SUB_2.Name = "cac:AllowanceCharge" Then
                            Dim _obj_alch_2 As New cls_Eracun_UBL21_Sub_ALLOWANCE_CHARGE
                            _obj_alch_2.var_ChargeIndicator = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node_SUB_2, "cbc:ChargeIndicator")
                            _obj_alch_2.var_Amount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node_SUB_2, "cbc:Amount")
                            _obj_alch_2.var_BaseAmount = mod_eracun_ubl_XML_GetElementValue_Depth_1(_node_SUB_2, "cbc:BaseAmount")
                            _obj_INVOICE_LINE.var_Price_ALLOWANCE_CHARGE_List.Add(_obj_alch_2)
                        End If
                    Next
                End If
            Next
            _obj_INVOICE_LINE_List.Add(_obj_INVOICE_LINE)
        Next

        ' The sub-objects are attached only at the end, replacing whatever the new
        ' cls_Eracun_UBL21 held for them.
        _e.var_Obj_ACCOUNTING_SUPPLIER_PARTY = _obj_SUPPLIER
        _e.var_Obj_ACCOUNTING_CUSTOMER_PARTY = _obj_CUSTOMER
        _e.var_Obj_PAYMENT_MEANS = _obj_PAYMENT_MEANS
        _e.var_Obj_ALLOWANCE_CHARGE_List = _obj_AllowanceCharge_List
        _e.var_Obj_TAX_TOTAL = _obj_TAX_TOTAL
        _e.var_Obj_LEGAL_MONETARY_TOTAL = _obj_LEGAL_MONETARY_TOTAL
        _e.var_Obj_INVOICE_LINE_List = _obj_INVOICE_LINE_List

        Return _e
    End Function
    ''' <summary>
    ''' Returns the InnerText of the first direct child whose qualified name equals ElementName, or
    ''' "" when none matches. InnerText joins the text of all descendants.
    ''' </summary>
    Function mod_eracun_ubl_XML_GetElementValue_Depth_1(ByRef in_NodeList As Xml.XmlNode, ByVal ElementName As String) As String
        ' Starting as "" is what callers get when no child matches or the node has no children.
        mod_eracun_ubl_XML_GetElementValue_Depth_1 = ""
        For Each _node As Xml.XmlNode In in_NodeList.ChildNodes
            ' Name is the qualified name. Under the default Option Compare Binary the match is
            ' exact and case-sensitive, so "cbc:ID" matches neither "ID" in a default-namespace
            ' document nor "CBC:ID".
            If _node.Name = ElementName Then
                mod_eracun_ubl_XML_GetElementValue_Depth_1 = _node.InnerText
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Searches every child named ElementName_1, not just the first, and returns the first
    ''' ElementName_2 found under any of them. Returns "" when nothing matches.
    ''' </summary>
    Function mod_eracun_ubl_XML_GetElementValue_Depth_2(ByRef in_NodeList As Xml.XmlNode, ByVal ElementName_1 As String, ByVal ElementName_2 As String) As String
        mod_eracun_ubl_XML_GetElementValue_Depth_2 = ""
        For Each _node As Xml.XmlNode In in_NodeList.ChildNodes
            If _node.Name = ElementName_1 Then
                ' For Each over an XmlNode enumerates its child nodes, the same nodes as its
                ' ChildNodes.
                For Each _node_SUB As Xml.XmlNode In _node
                    If _node_SUB.Name = ElementName_2 Then
                        mod_eracun_ubl_XML_GetElementValue_Depth_2 = _node_SUB.InnerText
                        ' Exit Function returns at the first hit, so document order decides the
                        ' result when several elements match.
                        Exit Function
                    End If
                Next
            End If
        Next
    End Function
    ''' <summary>
    ''' Same search one level deeper. Returns "" when any level is missing.
    ''' </summary>
    Function mod_eracun_ubl_XML_GetElementValue_Depth_3(ByRef in_NodeList As Xml.XmlNode, ByVal ElementName_1 As String, ByVal ElementName_2 As String, ByVal ElementName_3 As String) As String
        mod_eracun_ubl_XML_GetElementValue_Depth_3 = ""
        For Each _node As Xml.XmlNode In in_NodeList.ChildNodes
            If _node.Name = ElementName_1 Then
                For Each _node_SUB As Xml.XmlNode In _node
                    If _node_SUB.Name = ElementName_2 Then
                        For Each _node_SUB_2 As Xml.XmlNode In _node_SUB
                            If _node_SUB_2.Name = ElementName_3 Then
                                mod_eracun_ubl_XML_GetElementValue_Depth_3 = _node_SUB_2.InnerText
                                Exit Function
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Function
    ''' <summary>
    ''' Same search four levels deep. Returns "" when any level is missing.
    ''' </summary>
    Function mod_eracun_ubl_XML_GetElementValue_Depth_4(ByRef in_NodeList As Xml.XmlNode, ByVal ElementName_1 As String, ByVal ElementName_2 As String, ByVal ElementName_3 As String, ByVal ElementName_4 As String) As String
        mod_eracun_ubl_XML_GetElementValue_Depth_4 = ""
        For Each _node As Xml.XmlNode In in_NodeList.ChildNodes
            If _node.Name = ElementName_1 Then
                For Each _node_SUB As Xml.XmlNode In _node
                    If _node_SUB.Name = ElementName_2 Then
                        For Each _node_SUB_2 As Xml.XmlNode In _node_SUB
                            If _node_SUB_2.Name = ElementName_3 Then
                                For Each _node_SUB_3 As Xml.XmlNode In _node_SUB_2
                                    If _node_SUB_3.Name = ElementName_4 Then
                                        mod_eracun_ubl_XML_GetElementValue_Depth_4 = _node_SUB_3.InnerText
                                        Exit Function
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Function
#End Region
#Region "CONVERT DATA"
    ''' <summary>
    ''' Year 1 is the value of an unset Date, so it yields "" and the optional DueDate at 369 is
    ''' left out.
    ''' </summary>
    Function mod_eracun_ubl_XML_Convert_DATE_TO_STRING(ByVal data As Date) As String
        ' Format with "yyyy-MM-dd" writes a four-digit year and a zero-padded month and day.
        mod_eracun_ubl_XML_Convert_DATE_TO_STRING = Format(data, "yyyy-MM-dd")

        If Not data.Year = 1 Then
            mod_eracun_ubl_XML_Convert_DATE_TO_STRING = Format(data, "yyyy-MM-dd")
        Else
            mod_eracun_ubl_XML_Convert_DATE_TO_STRING = ""
        End If
    End Function
    Function mod_eracun_ubl_XML_Convert_TIME_TO_STRING(ByVal data As Date) As String
        ' HH is the 24-hour clock, and the date part of data is ignored.
        mod_eracun_ubl_XML_Convert_TIME_TO_STRING = Format(data, "HH:mm:ss")
    End Function
    ''' <summary>
    ''' Always two decimals, with '.' and no group separator, e.g. 1234.567 → "1234.57". Every
    ''' amount, percent, factor and quantity in the XML goes through here.
    ''' </summary>
    Function mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(ByVal inVal As Double) As String
        Try
            ' Negative values keep their sign, e.g. -3 gives "-3.00", and no thousands separator
            ' is ever written.
            Dim myNumString As String = inVal.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture)
            myNumString = myNumString.Replace(",", ".")
            Return myNumString
        Catch ex As Exception
            ' On failure the user sees a message box and the value becomes "". The writers then
            ' put that empty value into the XML.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Expects year-month-day separated by '-'. The parts are converted to Integer implicitly, and
    ''' a malformed string throws here, unlike 890, which catches.
    ''' </summary>
    Function mod_eracun_ubl_XML_Convert_STRING_TO_DATE(ByVal in_String_DATE As String) As Date
        ' A string with fewer than three parts throws IndexOutOfRangeException, and any parts
        ' after the day are ignored.
        Dim r_list_1 As String() = in_String_DATE.Split("-"c)
        Return New DateTime(r_list_1(0), r_list_1(1), r_list_1(2))
    End Function

    ''' <summary>
    ''' Seconds are ignored even when present. On any failure it returns Nothing, which for a Date
    ''' is year 1, the same value 863 turns into "".
    ''' </summary>
    Function mod_eracun_ubl_XML_Convert_STRING_TO_DATETIME(ByVal in_String_DATE As String, ByVal in_String_TIME As String) As Date
        Try
            Dim r_list_1 As String() = in_String_DATE.Split("-"c)
            Dim r_list_2 As String() = in_String_TIME.Split(":"c)
            ' Missing minutes, a non-numeric part or an out-of-range value such as hour 25 all
            ' fall into the catch.
            Return New DateTime(r_list_1(0), r_list_1(1), r_list_1(2), r_list_2(0), r_list_2(1), 0)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Expects the current culture to use ',' as the decimal separator. "12.50" becomes "12,50",
    ''' which CDbl reads as 12.5 only under such a culture.
    ''' </summary>
    Function mod_eracun_ubl_XML_Convert_STRING_TO_DOUBLE(ByVal in_String As String) As Double
        Return CDbl(in_String.Replace(".", ","))
    End Function

    Function mod_eracun_ubl_XML_Convert_STRING_TO_INTEGER(ByVal in_String As String) As Integer
        ' CInt rounds halves to even: "2.50" gives 2 and "3.50" gives 4.
        Return CInt(CDbl(in_String.Replace(".", ",")))
    End Function


#End Region

    ''' <summary>
    ''' There is no Try here, so a rendering or file error reaches the caller as an exception.
    ''' </summary>
    Function mod_eracun_ubl_XML_Convert_RACUN_PDF_TO_BASE64_STRING(ByVal inObj As cls_main_RACUN) As String
        mod_eracun_ubl_XML_Convert_RACUN_PDF_TO_BASE64_STRING = ""
        ' The file name carries the invoice number and a timestamp to the second. Two calls for
        ' the same invoice within one second write to the same file.
        Dim filename As String = app_directory & "\" & str_CONFIG_FILE_NAME_TempFolder & "Racun_" & inObj.Racun_Full_Nr & Now.ToString("_yyyy_MM_dd__HH_mm_ss") & ".pdf"
        ' LocalReport is the ReportViewer class from the Microsoft.Reporting.WinForms import at
        ' the top of the file.
        Dim pkRep As New LocalReport
        ' The report is rendered to the file before it is read back. The Base64 string is the
        ' whole PDF and is embedded at 407.
        CreateLocalReport(pkRep, inObj, Enum_PrintIndex.PRINT_PREGLEDI_RACUN_FOR_ERACUN)
        Dim r As New cls_rest_REPORT_TO_PDF
        r.PrintReport(pkRep, filename)
        ' ReadAllBytes throws FileNotFoundException if no file was written. The file stays in the
        ' temp folder after it has been read.
        mod_eracun_ubl_XML_Convert_RACUN_PDF_TO_BASE64_STRING = Convert.ToBase64String(IO.File.ReadAllBytes(filename))

    End Function


End Module
