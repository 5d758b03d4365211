Imports System.Xml

Public Module mod_eracun_XML
    ''' <summary>
    ''' When True, the invoice's own PDF is not attached (see 289).
    ''' </summary>
    Public var_IS_DEVELOPMENT_MODE As Boolean = False 'NIKAD ne smije biti čekiran!
    ''' <summary>
    ''' Controls whether ar_sifra is sent as BuyersItemIdentification on each line.
    ''' </summary>
    Public Var_Config_ERACUN_STAVKA_SHOW_SIFRA As Boolean = False
    ''' <summary>
    ''' Used as DocumentCurrencyCode and as currencyID on the amount elements.
    ''' </summary>
    Public Var_Config_ERACUN_VALUTA_ISO As String = "EUR"
    ''' <summary>
    ''' Exemption reason used when the seller is outside the VAT system, both per line and in the HR
    ''' subtotal.
    ''' </summary>
    Public Var_Config_NIJE_U_PDVU_TEXT As String = "SUBJEKT NIJE U SUSTAVU PDVa TEMELJEM ČL.90 ST.1 ZAKONA O PDVu"
    ''' <summary>
    ''' Unlike the three fields reassigned at the start of each build, this value is never changed
    ''' by the function. Whatever a caller sets stays in effect for every later invoice, as the
    ''' seller's postal country and, inside the VAT system, as the prefix of the seller's tax id.
    ''' </summary>
    Public Var_Config_COMPANY_COUNTRY_CODE As String = "HR"
    ''' <summary>
    ''' Reassigned to the invoice's full number on each build before it is read, so the initial ""
    ''' is only what other code sees before the first build. The payment reference is then "HR00 "
    ''' followed by that number.
    ''' </summary>
    Public Var_Config_POZIV_NA_BROJ As String = "" 'DODAT SIJECANJ 2025. - U zadnji javni testni verziji sustava zadan je prazni poziv na brj racuna i ide se na prvotni
    ''' <summary>
    ''' Reassigned from Fisk2_SIFRA_POSLOVNE_JEDINICE on each build. An empty value selects the
    ''' plain buyer party id, and a non-empty one adds the business-unit suffix.
    ''' </summary>
    Public Var_Config_KUPAC_SIFRA_POSLOVNE_JEDINICE As String = ""
    ''' <summary>
    ''' Reassigned from Fisk2_BROJ_NARUDZBENICE on each build. When it is empty, no OrderReference
    ''' element is written.
    ''' </summary>
    Public Var_Config_BROJ_NARUDZBENICE As String = ""
    ''' <summary>
    ''' Buyer country code, used both as the buyer's postal country and as the prefix of the buyer's
    ''' tax id. The build never reassigns it, so it applies to every buyer until a caller changes
    ''' it.
    ''' </summary>
    Public Var_Config_KUPAC_COUNTRY_CODE As String = "HR"
    ''' <summary>
    ''' When non-empty, it is written as CompanyLegalForm in the seller's legal entity, after
    ''' illegal characters are replaced. It is never reassigned by the build.
    ''' </summary>
    Public Var_Config_STATIC_TEXT_FOOTER As String = ""

    ''' <summary>
    ''' Builds the whole UBL invoice as one string and parses it at the end, so an XmlDocument is
    ''' returned only when all the text is well-formed. As a side effect it overwrites three module
    ''' fields: the payment reference, the buyer business unit and the order number. Document-level
    ''' amounts come from the invoice's stored totals and its PDV tables. Line amounts come from
    ''' each row of StavkeRacunaDTable_Fisk2, and the two are never cross-checked, so they must
    ''' agree before the call. Any failure reaches the caller as one generic Exception.
    ''' </summary>
    Public Function mod_eracun_Get_XML_FISKALIZACIJA_2(ByVal inObj As cls_main_RACUN) As XmlDocument
        Dim out_xml_doc As XmlDocument

        ' Every row of this table must have all columns read in the line loop, from ar_sifra
        ' through rs_iznos_VPC_bez_popusta. A missing column throws from Item, and the whole build
        ' fails with the generic exception.
        Dim ArtikliDTableStavke As DataTable = inObj.StavkeRacunaDTable_Fisk2

        Dim sTotalOsnovica As Double
        Dim sTotalPDV As Double

        Dim Total_BezPDV As Double
        Dim Total_SaPDV As Double

        Dim Racun_StavkaNazivArtikla_RAW As String
        Dim Racun_StavkaOpisArtikla_RAW As String
        Dim Racun_StavkaSifra As String
        Dim Racun_StavkaBARCODE_RAW As String

        Dim StopaPDV As Double


        Dim ValutaISO As String
        Dim OZNAKA_PDVA As String
        Dim PDV_TEXT_PRIMJENJEN As String

        Dim Racun_Is_U_Sustavu_PDVa As Boolean

        Try

            ' Read once and then used to choose the HR extension content, the seller's tax id and
            ' scheme, the standard TaxTotal subtotals and every line's tax category, so all of
            ' these agree for one invoice.
            Racun_Is_U_Sustavu_PDVa = inObj.U_Sustavu_PDVa

            Dim ukupan_broj_stavki As Integer
            Dim ukupan_broj_EURA As Integer
            Dim ukupan_broj_CENTI As Integer

            ' These module fields are overwritten on every call and read further down (order
            ' reference, buyer business unit, payment reference), so they must be set here before
            ' the header is built.
            Var_Config_POZIV_NA_BROJ = inObj.Racun_Full_Nr
            Var_Config_KUPAC_SIFRA_POSLOVNE_JEDINICE = inObj.Fisk2_SIFRA_POSLOVNE_JEDINICE
            Var_Config_BROJ_NARUDZBENICE = inObj.Fisk2_BROJ_NARUDZBENICE
            '************************************************************************************************************************
            '************************************************************************************************************************
            '***************************************************HEADER***************************************************************
            '************************************************************************************************************************
            '************************************************************************************************************************
            ValutaISO = "EUR"
            '*******************************************************************************************************************************
            ukupan_broj_stavki = 0
            ukupan_broj_EURA = 0
            ukupan_broj_CENTI = 0
            Total_BezPDV = 0
            Total_SaPDV = 0

            Dim stringBuilder As New System.Text.StringBuilder

            stringBuilder.Append("<?xml version=""1.0"" encoding=""UTF-8""?>")
            ' The cac, cbc, ext, sig, sac and hrextac prefixes used in the appended elements are
            ' declared only on this root tag. An element with a new prefix needs its namespace
            ' added here, or LoadXml rejects the text.
            stringBuilder.Append("<Invoice xmlns=""urn:oasis:names:specification:ubl:schema:xsd:Invoice-2"" xmlns:cac=""urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"" xmlns:cbc=""urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2""")
            stringBuilder.Append(" xmlns:cct=""urn:un:unece:uncefact:data:specification:CoreComponentTypeSchemaModule:2"" xmlns:ext=""urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2"" xmlns:hrextac=""urn:hzn.hr:schema:xsd:HRExtensionAggregateComponents-1""")
            stringBuilder.Append(" xmlns:p3=""urn:oasis:names:specification:ubl:schema:xsd:UnqualifiedDataTypes-2"" xmlns:sac=""urn:oasis:names:specification:ubl:schema:xsd:SignatureAggregateComponents-2"" xmlns:sig=""urn:oasis:names:specification:ubl:schema:xsd:CommonSignatureComponents-2""")
            stringBuilder.Append(" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xsi:schemaLocation=""urn:oasis:names:specification:ubl:schema:xsd:Invoice-2 ../xsd/ubl/maindoc/UBL-CreditNote-2.1.xsd"">")


            Dim Ima_Povratna_Naknada As Boolean
            ' Any non-zero deposit total counts, negative totals included.
            If inObj.Total_Povratna_Naknada <> 0 Then
                Ima_Povratna_Naknada = True
            Else
                Ima_Povratna_Naknada = False
            End If

            stringBuilder.Append("<ext:UBLExtensions>")
            ' The HR extension block is written only when payment-on-collection is set, a deposit
            ' exists, the seller is outside VAT, or there are untaxed or pass-through amounts.
            ' Otherwise only the signature extension follows.
            If (varConfig_FISKALIZACIJA.v_Placanje_Po_Naknadi Or Ima_Povratna_Naknada Or Racun_Is_U_Sustavu_PDVa = False Or inObj.Total_Osnovica_NEOPOREZIVO <> 0 Or inObj.Total_Osnovica_PROLAZNA_STAVKA <> 0) Then
                stringBuilder.Append("    <ext:UBLExtension>")
                stringBuilder.Append("        <ext:ExtensionContent>")
                ' The hrextac prefix is declared again on this element with a different URI.
                ' hrextac elements inside HRFISK20Data therefore belong to this namespace, not to
                ' the one declared on the root.
                stringBuilder.Append("            <hrextac:HRFISK20Data xmlns:hrextac=""urn:mfin.gov.hr:schema:xsd:HRExtensionAggregateComponents-1"">")

                ' The flag comes from the global varConfig_FISKALIZACIJA setting, not from the
                ' invoice. While it is set, every invoice gets the HR extension and this element,
                ' even with no deposit, no untaxed items and a seller in the VAT system.
                If varConfig_FISKALIZACIJA.v_Placanje_Po_Naknadi Then
                    stringBuilder.Append("            <hrextac:HRObracunPDVPoNaplati>Obračun po naplaćenoj naknadi</hrextac:HRObracunPDVPoNaplati>")
                End If

                ' The HR tax totals are nested only for the amount-related conditions.
                ' Payment-on-collection on its own writes just the HRObracunPDVPoNaplati element.
                If (Ima_Povratna_Naknada Or Racun_Is_U_Sustavu_PDVa = False Or inObj.Total_Osnovica_NEOPOREZIVO <> 0 Or inObj.Total_Osnovica_PROLAZNA_STAVKA <> 0) Then


                    stringBuilder.Append("                <hrextac:HRTaxTotal>")
                    ' This is the same stored Total_PDV as the standard TaxTotal amount written
                    ' later. It is written even when the seller is outside the VAT system, where
                    ' every subtotal below carries zero tax.
                    stringBuilder.Append("                    <cbc:TaxAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_PDV) & "</cbc:TaxAmount>")


                    Dim PDVCategoryCount As Integer
                    Dim sTaxBase As Double
                    Dim NaknadaCount As Integer
                    Dim NaknadaOsnovica As Double
                    Dim NaknadaIznos As Double

                    Dim TaxCategoryRate As Integer
                    Dim sTaxAmount As Double

                    If Racun_Is_U_Sustavu_PDVa Then 'ima PDV

                        Dim i As Integer
                        Dim PDV_DTABLE_Loc As DataTable = inObj.PDV_DTable_POREZNA_STOPA
                        ' With no rows in PDV_DTable_POREZNA_STOPA the loop runs zero times and
                        ' the extension gets no S subtotal. Only the zero-tax subtotals that
                        ' follow can then appear.
                        Dim RowNumberBROJ_PDV_STAVAKA As Integer = PDV_DTABLE_Loc.Rows.Count
                        ' One S subtotal per VAT rate row. The same table drives the standard
                        ' TaxTotal at 583, so both blocks list the same rates and amounts.
                        For i = 0 To RowNumberBROJ_PDV_STAVAKA - 1
                            ' Each rate row must provide gpdv_postotak, OSNOVICA and PDV. The
                            ' values are written as read and not recomputed, so the row's PDV is
                            ' never checked against OSNOVICA times the rate.
                            StopaPDV = mod_convert_data_DB_To_APP_Get_DOUBLE(PDV_DTABLE_Loc.Rows(i).Item("gpdv_postotak"))
                            sTotalOsnovica = mod_convert_data_DB_To_APP_Get_DOUBLE(PDV_DTABLE_Loc.Rows(i).Item("OSNOVICA"))
                            sTotalPDV = mod_convert_data_DB_To_APP_Get_DOUBLE(PDV_DTABLE_Loc.Rows(i).Item("PDV"))
                            ' CInt rounds half to even, so the name carries a whole number while
                            ' Percent keeps the exact rate. For example, 25 gives "HR:PDV25" and
                            ' 5.5 gives "HR:PDV6", with Percent 5.5.
                            TaxCategoryRate = CInt(StopaPDV)

                            stringBuilder.Append("                    <hrextac:HRTaxSubtotal>")
                            stringBuilder.Append("                        <cbc:TaxableAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(sTotalOsnovica) & "</cbc:TaxableAmount> ")
                            stringBuilder.Append("                        <cbc:TaxAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(sTotalPDV) & "</cbc:TaxAmount>")
                            stringBuilder.Append("                        <hrextac:HRTaxCategory> ")
                            stringBuilder.Append("                            <cbc:ID>S</cbc:ID>")
                            stringBuilder.Append("                            <cbc:Name>HR:PDV" & TaxCategoryRate.ToString & "</cbc:Name>")
                            stringBuilder.Append("                            <cbc:Percent>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(StopaPDV) & "</cbc:Percent>")
                            stringBuilder.Append("                            <hrextac:HRTaxScheme> ")
                            stringBuilder.Append("                                <cbc:ID>VAT</cbc:ID> ")
                            stringBuilder.Append("                            </hrextac:HRTaxScheme>")
                            stringBuilder.Append("                        </hrextac:HRTaxCategory>")
                            stringBuilder.Append("                    </hrextac:HRTaxSubtotal>")


                        Next i
                    Else


                        ' Outside the VAT system the whole base goes into one E subtotal with zero
                        ' tax and the configured exemption text.
                        stringBuilder.Append("                    <hrextac:HRTaxSubtotal>")
                        ' Only Total_Osnovica goes into this E subtotal. Total_Povratna_Naknada
                        ' and the untaxed and pass-through rows still get their own subtotals
                        ' below, so the extension may hold several zero-tax subtotals.
                        stringBuilder.Append("                        <cbc:TaxableAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """ >" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Osnovica) & "</cbc:TaxableAmount> ")
                        stringBuilder.Append("                        <cbc:TaxAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                        stringBuilder.Append("                        <hrextac:HRTaxCategory> ")
                        stringBuilder.Append("                            <cbc:ID>E</cbc:ID> ")
                        stringBuilder.Append("                            <cbc:Name>HR:E</cbc:Name> ")
                        stringBuilder.Append("                            <cbc:Percent>0</cbc:Percent> ")
                        stringBuilder.Append("                            <cbc:TaxExemptionReason>" & Var_Config_NIJE_U_PDVU_TEXT & "</cbc:TaxExemptionReason> ")
                        stringBuilder.Append("                            <hrextac:HRTaxScheme> ")
                        stringBuilder.Append("                                <cbc:ID>VAT</cbc:ID> ")
                        stringBuilder.Append("                            </hrextac:HRTaxScheme>")
                        stringBuilder.Append("                        </hrextac:HRTaxCategory>")
                        stringBuilder.Append("                    </hrextac:HRTaxSubtotal>")
                    End If

                    ' Deposit subtotal is reported with category O and tax scheme OTH in the
                    ' extension. In the standard part (513) it is reported as E under the VAT
                    ' scheme.
                    If inObj.Total_Povratna_Naknada <> 0 Then
                        Dim Total_Osnovica_Neoporezivo As Double
                        Total_Osnovica_Neoporezivo = inObj.Total_Povratna_Naknada
                        Dim PDV_TEXT As String = "Povratna naknada ne podliježe oporezivanju po čl. 33. stavak 3 Zakona o PDV-u"

                        stringBuilder.Append("                    <hrextac:HRTaxSubtotal>")
                        ' Total_Povratna_Naknada is used directly as the taxable amount. The
                        ' standard part later writes the same figure as the Amount of its document
                        ' charge.
                        stringBuilder.Append("                        <cbc:TaxableAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Povratna_Naknada) & "</cbc:TaxableAmount> ")
                        stringBuilder.Append("                    <cbc:TaxAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0) & "</cbc:TaxAmount>")
                        stringBuilder.Append("                    <hrextac:HRTaxCategory> ")
                        stringBuilder.Append("                    <cbc:ID>O</cbc:ID>")
                        stringBuilder.Append("                    <cbc:Name>HR:POVNAK</cbc:Name>")
                        stringBuilder.Append("                        <cbc:Percent>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0) & "</cbc:Percent>")
                        stringBuilder.Append("                    <cbc:TaxExemptionReason>" & PDV_TEXT & "</cbc:TaxExemptionReason>")

                        stringBuilder.Append("                            <hrextac:HRTaxScheme> ")
                        stringBuilder.Append("                                <cbc:ID>OTH</cbc:ID> ")
                        stringBuilder.Append("                            </hrextac:HRTaxScheme>")
                        stringBuilder.Append("                        </hrextac:HRTaxCategory>")
                        stringBuilder.Append("                    </hrextac:HRTaxSubtotal>")
                    End If

                    'STAVKA NEOPOREZIVO
                    If inObj.PDV_DTable_NEOPOREZIVO.Rows.Count <> 0 Then
                        For Each PDVDataRowLoc As DataRow In inObj.PDV_DTable_NEOPOREZIVO.Rows
                            Dim Total_Osnovica_Neoporezivo As Double
                            Dim PDV_TEXT As String

                            Total_Osnovica_Neoporezivo = mod_convert_data_DB_To_APP_Get_DOUBLE(PDVDataRowLoc("OSNOVICA"))
                            PDV_TEXT = mod_convert_data_DB_To_APP_Get_TEXT(PDVDataRowLoc("gpdv_text_porezne_obveze"))

                            stringBuilder.Append("                    <hrextac:HRTaxSubtotal>")
                            stringBuilder.Append("                        <cbc:TaxableAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Total_Osnovica_Neoporezivo) & "</cbc:TaxableAmount> ")
                            stringBuilder.Append("                    <cbc:TaxAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0) & "</cbc:TaxAmount>")
                            stringBuilder.Append("                    <hrextac:HRTaxCategory> ")
                            stringBuilder.Append("                    <cbc:ID>E</cbc:ID>")
                            stringBuilder.Append("                    <cbc:Name>HR:E</cbc:Name>")
                            stringBuilder.Append("                        <cbc:Percent>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0) & "</cbc:Percent>")
                            stringBuilder.Append("                    <cbc:TaxExemptionReason>" & PDV_TEXT & "</cbc:TaxExemptionReason>")
                            stringBuilder.Append("                            <hrextac:HRTaxScheme> ")
                            stringBuilder.Append("                                <cbc:ID>VAT</cbc:ID> ")
                            stringBuilder.Append("                            </hrextac:HRTaxScheme>")
                            stringBuilder.Append("                        </hrextac:HRTaxCategory>")
                            stringBuilder.Append("                    </hrextac:HRTaxSubtotal>")
                        Next
                    End If

                    ' Here pass-through rows are category O under scheme OTH. As document charges
                    ' in the standard part they are tagged E under VAT with the name HR:O, so the
                    ' two views of the same row use different codes.
                    If inObj.PDV_DTable_PROLAZNA_STAVKA.Rows.Count <> 0 Then
                        For Each PDVDataRowLoc As DataRow In inObj.PDV_DTable_PROLAZNA_STAVKA.Rows
                            Dim Total_Osnovica_Tranzitna As Double
                            Dim PDV_TEXT As String

                            Total_Osnovica_Tranzitna = mod_convert_data_DB_To_APP_Get_DOUBLE(PDVDataRowLoc("OSNOVICA"))
                            PDV_TEXT = mod_convert_data_DB_To_APP_Get_TEXT(PDVDataRowLoc("gpdv_text_porezne_obveze"))

                            stringBuilder.Append("                    <hrextac:HRTaxSubtotal>")
                            stringBuilder.Append("                        <cbc:TaxableAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Total_Osnovica_Tranzitna) & "</cbc:TaxableAmount> ")
                            stringBuilder.Append("                    <cbc:TaxAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0) & "</cbc:TaxAmount>")
                            stringBuilder.Append("                    <hrextac:HRTaxCategory> ")
                            stringBuilder.Append("                    <cbc:ID>O</cbc:ID>")
                            stringBuilder.Append("                    <cbc:Name>HR:O</cbc:Name>")
                            stringBuilder.Append("                        <cbc:Percent>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0) & "</cbc:Percent>")
                            stringBuilder.Append("                    <cbc:TaxExemptionReason>" & PDV_TEXT & "</cbc:TaxExemptionReason>")
                            stringBuilder.Append("                            <hrextac:HRTaxScheme> ")
                            stringBuilder.Append("                                <cbc:ID>OTH</cbc:ID> ")
                            stringBuilder.Append("                            </hrextac:HRTaxScheme>")
                            stringBuilder.Append("                        </hrextac:HRTaxCategory>")
                            stringBuilder.Append("                    </hrextac:HRTaxSubtotal>")
                        Next
                    End If

                    ' The extension's subtotals always come in the same order: rate rows or the
                    ' single outside-VAT subtotal, then Total_Povratna_Naknada, then untaxed rows,
                    ' then pass-through rows.
                    stringBuilder.Append("                </hrextac:HRTaxTotal>")

                    stringBuilder.Append("                <hrextac:HRLegalMonetaryTotal>")
                    ' With base 100, untaxed 10, Total_Povratna_Naknada 0.50 and pass-through 5,
                    ' this gives 110 and the out-of-scope amount below gives 5.50. Together they
                    ' equal the standard TaxExclusiveAmount of 115.50.
                    stringBuilder.Append("                    <cbc:TaxExclusiveAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Osnovica + inObj.Total_Osnovica_NEOPOREZIVO) & "</cbc:TaxExclusiveAmount>")
                    ' Deposit and pass-through amounts count as out of scope of VAT here. The
                    ' tax-exclusive amount in this block covers only the taxable base plus untaxed
                    ' items.
                    stringBuilder.Append("                    <hrextac:OutOfScopeOfVATAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Povratna_Naknada + inObj.Total_Osnovica_PROLAZNA_STAVKA) & "</hrextac:OutOfScopeOfVATAmount>")
                    stringBuilder.Append("                </hrextac:HRLegalMonetaryTotal>")


                End If

                ' These three closing tags belong to the optional HR block, so they are written
                ' only when the block was opened.
                stringBuilder.Append("            </hrextac:HRFISK20Data>")
                stringBuilder.Append("        </ext:ExtensionContent>")
                stringBuilder.Append("    </ext:UBLExtension>")

            End If
            ' The signature extension is always written, after the optional HR block, as an empty
            ' placeholder.
            stringBuilder.Append("    <ext:UBLExtension>")
            stringBuilder.Append("        <ext:ExtensionContent>")
            stringBuilder.Append("        <sig:UBLDocumentSignatures>")
            stringBuilder.Append("            <sac:SignatureInformation/>")
            stringBuilder.Append("        </sig:UBLDocumentSignatures>")
            stringBuilder.Append("        </ext:ExtensionContent>")
            stringBuilder.Append("    </ext:UBLExtension>")

            stringBuilder.Append("</ext:UBLExtensions>")
            ' A fixed customization identifier, written for every invoice whatever its VAT status
            ' and whether or not it is a storno.
            stringBuilder.Append("<cbc:CustomizationID>urn:cen.eu:en16931:2017#compliant#urn:mfin.gov.hr:cius-2025:1.0#conformant#urn:mfin.gov.hr:ext-2025:1.0</cbc:CustomizationID>")


            ' ProfileID is the business process code stored on the invoice.
            stringBuilder.Append("<cbc:ProfileID>" & inObj.Fisk2_POSLOVNI_PROCES & "</cbc:ProfileID>")

            ' Racun_Full_Nr is reused as the invoice PDF's ID and file name, in the payment
            ' instruction note and, through Var_Config_POZIV_NA_BROJ, in the payment reference.
            ' All of them therefore show the same number.
            stringBuilder.Append("<cbc:ID>" & inObj.Racun_Full_Nr & "</cbc:ID>")
            ' Issue date and time both come from Nadnevak_Vrijeme. The due-date fallback and a
            ' storno's referenced issue date use Nadnevak_Dan instead.
            stringBuilder.Append("<cbc:IssueDate>" & mod_eracun_ubl_XML_Convert_DATE_TO_STRING(inObj.Nadnevak_Vrijeme) & "</cbc:IssueDate>")
            stringBuilder.Append("<cbc:IssueTime>" & mod_eracun_ubl_XML_Convert_TIME_TO_STRING(inObj.Nadnevak_Vrijeme) & "</cbc:IssueTime>")

            ' A DateTime left at its default has year 1 and is treated as "not set". In that case
            ' the invoice day is used as the due date.
            If inObj.Nadnevak_Dospijece.Year <> 1 Then
                stringBuilder.Append("<cbc:DueDate>" & mod_eracun_ubl_XML_Convert_DATE_TO_STRING(inObj.Nadnevak_Dospijece) & "</cbc:DueDate>")
            Else
                stringBuilder.Append("<cbc:DueDate>" & mod_eracun_ubl_XML_Convert_DATE_TO_STRING(inObj.Nadnevak_Dan) & "</cbc:DueDate>")
            End If

            ' The type code is the same fixed value for every invoice, including a storno with
            ' Fisk_storno_sign "S". A storno differs in the output only by the BillingReference
            ' written below.
            stringBuilder.Append("<cbc:InvoiceTypeCode>380</cbc:InvoiceTypeCode>")
            ' VB's <> "" is also False for Nothing, so a missing note is skipped as well.
            If inObj.Napomena <> "" Then
                stringBuilder.Append("<cbc:Note>" & mod_eracun_Remove_Illegal_XML_Characters(inObj.Napomena) & "</cbc:Note>")
            End If
            stringBuilder.Append("<cbc:DocumentCurrencyCode>" & Var_Config_ERACUN_VALUTA_ISO & "</cbc:DocumentCurrencyCode>")

            ' The field was just reassigned from Fisk2_BROJ_NARUDZBENICE, so an empty or Nothing
            ' order number on the invoice leaves OrderReference out.
            If Var_Config_BROJ_NARUDZBENICE <> "" Then
                stringBuilder.Append("<cac:OrderReference>")
                stringBuilder.Append("   <cbc:ID>" & mod_eracun_Remove_Illegal_XML_Characters(Var_Config_BROJ_NARUDZBENICE) & "</cbc:ID>")
                stringBuilder.Append("</cac:OrderReference>  ")
            End If
            'GENERIRANJE BILLING REFERENCE ZA STORNO RACUN
            If inObj.Fisk_storno_sign = "S" Then
                ' A source id of -1 means there is no referenced invoice, and then a storno
                ' carries no BillingReference at all.
                If inObj.Fisk_racun_source_id <> -1 Then
                    ' The reference's ID is the stored Fisk_racun_source_full_nr, but its
                    ' IssueDate needs the source invoice itself, loaded here by id. Any exception
                    ' during that load fails the whole build through the outer handler.
                    Dim RacunSTORNOSourceObj As cls_main_RACUN = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(inObj.Fisk_racun_source_id)
                    stringBuilder.Append("<cac:BillingReference>")
                    stringBuilder.Append("    <cac:InvoiceDocumentReference>")
                    stringBuilder.Append("        <cbc:ID>" & inObj.Fisk_racun_source_full_nr & "</cbc:ID>")
                    stringBuilder.Append("        <cbc:IssueDate>" & mod_eracun_ubl_XML_Convert_DATE_TO_STRING(RacunSTORNOSourceObj.Nadnevak_Dan) & "</cbc:IssueDate>")
                    stringBuilder.Append("    </cac:InvoiceDocumentReference>")
                    stringBuilder.Append("</cac:BillingReference>")
                End If
            End If

            'PDF RACUNA KAO PRILOG DOKUMENTU
            If var_IS_DEVELOPMENT_MODE = False Then
                stringBuilder.Append("<cac:AdditionalDocumentReference>")
                stringBuilder.Append("    <cbc:ID>" & inObj.Racun_Full_Nr & "</cbc:ID>")
                stringBuilder.Append("    <cbc:DocumentDescription>Račun</cbc:DocumentDescription>")
                stringBuilder.Append("    <cac:Attachment> ")
                stringBuilder.Append("        <cbc:EmbeddedDocumentBinaryObject mimeCode=""application/pdf"" filename=""" & inObj.Racun_Full_Nr & ".pdf"">" & mod_eracun_ubl_XML_Convert_RACUN_PDF_TO_BASE64_STRING(inObj))
                stringBuilder.Append("        </cbc:EmbeddedDocumentBinaryObject>")
                stringBuilder.Append("    </cac:Attachment> ")
                stringBuilder.Append("</cac:AdditionalDocumentReference>")
            End If

            ' An empty path, or Nothing (VB treats it as equal to ""), skips the attachment. A
            ' non-empty path must point to a readable file; otherwise ReadAllBytes throws and the
            ' whole XML build fails.
            If inObj.Fisk2_Add_Doc_PDF_Link_1 <> "" Then
                Dim Add_Doc_PDF_Link_1_Base64_String As String
                Dim Add_PDF_Name As String

                ' The whole file is read into memory, and its Base64 text is about 4/3 of the file
                ' size, all inside one string builder.
                Add_Doc_PDF_Link_1_Base64_String = Convert.ToBase64String(System.IO.File.ReadAllBytes(inObj.Fisk2_Add_Doc_PDF_Link_1))
                ' The file name taken from the path serves three times: as the reference ID, as
                ' its description and as the base of the filename attribute.
                Add_PDF_Name = modFile_GetFileNameFromFullPath(inObj.Fisk2_Add_Doc_PDF_Link_1)

                stringBuilder.Append("<cac:AdditionalDocumentReference>")
                stringBuilder.Append(" <cbc:ID>" & Add_PDF_Name & "</cbc:ID>")
                stringBuilder.Append("<cbc:DocumentDescription>" & Add_PDF_Name & "</cbc:DocumentDescription>")
                stringBuilder.Append(" <cac:Attachment> ")
                stringBuilder.Append(" <cbc:EmbeddedDocumentBinaryObject mimeCode=""application/pdf"" filename=""" & Add_PDF_Name & ".pdf"">" & Add_Doc_PDF_Link_1_Base64_String)
                stringBuilder.Append("</cbc:EmbeddedDocumentBinaryObject>")
                stringBuilder.Append("</cac:Attachment> ")
                stringBuilder.Append("</cac:AdditionalDocumentReference>")

            End If

            ' The second extra attachment follows the same rules as the first: it is skipped for
            ' an empty path, and an unreadable file fails the build. Attachments appear in the
            ' order invoice PDF, link 1, link 2, link 3.
            If inObj.Fisk2_Add_Doc_PDF_Link_2 <> "" Then

                Dim Add_Doc_PDF_Link_2_Base64_String As String
                Dim Add_PDF_Name As String

                Add_Doc_PDF_Link_2_Base64_String = Convert.ToBase64String(System.IO.File.ReadAllBytes(inObj.Fisk2_Add_Doc_PDF_Link_2))
                Add_PDF_Name = modFile_GetFileNameFromFullPath(inObj.Fisk2_Add_Doc_PDF_Link_2)

                stringBuilder.Append("<cac:AdditionalDocumentReference>")
                stringBuilder.Append(" <cbc:ID>" & Add_PDF_Name & "</cbc:ID>")
                stringBuilder.Append("<cbc:DocumentDescription>" & Add_PDF_Name & "</cbc:DocumentDescription>")
                stringBuilder.Append(" <cac:Attachment> ")
                stringBuilder.Append(" <cbc:EmbeddedDocumentBinaryObject mimeCode=""application/pdf"" filename=""" & Add_PDF_Name & ".pdf"">" & Add_Doc_PDF_Link_2_Base64_String)
                stringBuilder.Append("</cbc:EmbeddedDocumentBinaryObject>")
                stringBuilder.Append("</cac:Attachment> ")
                stringBuilder.Append("</cac:AdditionalDocumentReference>")

            End If

            ' The third link follows the same rules. The links are independent, so link 3 may be
            ' attached while links 1 and 2 are empty.
            If inObj.Fisk2_Add_Doc_PDF_Link_3 <> "" Then

                Dim Add_Doc_PDF_Link_3_Base64_String As String
                Dim Add_PDF_Name As String

                Add_Doc_PDF_Link_3_Base64_String = Convert.ToBase64String(System.IO.File.ReadAllBytes(inObj.Fisk2_Add_Doc_PDF_Link_3))
                Add_PDF_Name = modFile_GetFileNameFromFullPath(inObj.Fisk2_Add_Doc_PDF_Link_3)

                stringBuilder.Append("<cac:AdditionalDocumentReference>")
                stringBuilder.Append(" <cbc:ID>" & Add_PDF_Name & "</cbc:ID>")
                stringBuilder.Append("<cbc:DocumentDescription>" & Add_PDF_Name & "</cbc:DocumentDescription>")
                stringBuilder.Append(" <cac:Attachment> ")
                stringBuilder.Append(" <cbc:EmbeddedDocumentBinaryObject mimeCode=""application/pdf"" filename=""" & Add_PDF_Name & ".pdf"">" & Add_Doc_PDF_Link_3_Base64_String)
                stringBuilder.Append("</cbc:EmbeddedDocumentBinaryObject>")
                stringBuilder.Append("</cac:Attachment> ")
                stringBuilder.Append("</cac:AdditionalDocumentReference>")

            End If


            '***************************************************************************************************************************************************************************
            '***************************************************************************************************************************************************************************
            'OBRUB ZAGLAVLJA
            '***************************************************************************************************************************************************************************
            '***************************************************************************************************************************************************************************
            stringBuilder.Append("<cac:AccountingSupplierParty>")
            stringBuilder.Append("    <cac:Party>")
            ' The configured OIB is used as the endpoint, as the "9934:"-prefixed party id, in the
            ' tax id and as the legal-entity CompanyID, so one configuration value drives all
            ' four.
            stringBuilder.Append("        <cbc:EndpointID schemeID = ""9934"" >" & varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB & "</cbc:EndpointID>")
            stringBuilder.Append("        <cac:PartyIdentification>")
            stringBuilder.Append("            <cbc:ID>9934:" & varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB & "</cbc:ID>")
            stringBuilder.Append("        </cac:PartyIdentification>")
            stringBuilder.Append("        <cac:PartyName>")
            stringBuilder.Append("            <cbc:Name>" & mod_eracun_Remove_Illegal_XML_Characters(varConfig_LICENCE_WORK.str_CONFIG_CompanyName) & "</cbc:Name>")
            stringBuilder.Append("        </cac:PartyName>")
            stringBuilder.Append("        <cac:PostalAddress>")
            ' StreetName joins street and house number with one space. The AddressLine below
            ' repeats them as "<street> <number>, <postal code> <city>" from the same
            ' configuration values.
            stringBuilder.Append("            <cbc:StreetName>" & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Broj & "</cbc:StreetName>")
            stringBuilder.Append("            <cbc:CityName>" & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name & "</cbc:CityName>")
            stringBuilder.Append("            <cbc:PostalZone>" & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_PostanskiBroj.ToString & "</cbc:PostalZone>")
            stringBuilder.Append("            <cac:AddressLine>")
            stringBuilder.Append("                <cbc:Line>" & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Broj & ", " & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_PostanskiBroj.ToString & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name & "</cbc:Line>")
            stringBuilder.Append("            </cac:AddressLine>")
            stringBuilder.Append("            <cac:Country>")
            stringBuilder.Append("                <cbc:IdentificationCode>" & Var_Config_COMPANY_COUNTRY_CODE & "</cbc:IdentificationCode>")
            stringBuilder.Append("            </cac:Country>")
            stringBuilder.Append("        </cac:PostalAddress>")

            stringBuilder.Append("        <cac:PartyTaxScheme>")
            ' Inside the VAT system the seller's tax id is the country code followed by the OIB,
            ' under scheme VAT. Outside it the OIB stands alone, under scheme FRE.
            If Racun_Is_U_Sustavu_PDVa Then
                stringBuilder.Append("            <cbc:CompanyID>" & Var_Config_COMPANY_COUNTRY_CODE & varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB & "</cbc:CompanyID> ")
            Else
                stringBuilder.Append("            <cbc:CompanyID>" & varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB & "</cbc:CompanyID> ")
            End If

            stringBuilder.Append("            <cac:TaxScheme> ")
            If Racun_Is_U_Sustavu_PDVa Then
                stringBuilder.Append("                <cbc:ID>VAT</cbc:ID> ")
            Else
                stringBuilder.Append("                <cbc:ID>FRE</cbc:ID> ")
            End If

            stringBuilder.Append("            </cac:TaxScheme>")
            stringBuilder.Append("        </cac:PartyTaxScheme>")


            stringBuilder.Append("            <cac:PartyLegalEntity>")
            stringBuilder.Append("            <cbc:RegistrationName>" & mod_eracun_Remove_Illegal_XML_Characters(varConfig_LICENCE_WORK.str_CONFIG_CompanyName) & "</cbc:RegistrationName>")
            ' The legal-entity CompanyID is the bare OIB whether or not the seller is in the VAT
            ' system. Only the PartyTaxScheme id and scheme change with that status.
            stringBuilder.Append("            <cbc:CompanyID>" & varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB & "</cbc:CompanyID>")


            ' The footer text is sent as the seller's legal form only when configured.
            If Var_Config_STATIC_TEXT_FOOTER <> "" Then
                stringBuilder.Append("    <cbc:CompanyLegalForm>" & mod_eracun_Remove_Illegal_XML_Characters(Var_Config_STATIC_TEXT_FOOTER) & "</cbc:CompanyLegalForm>")
            End If

            stringBuilder.Append("        </cac:PartyLegalEntity>")


            stringBuilder.Append("        <cac:Contact>")
            ' The contact name is the invoice's Djelatnik_Name, cleaned of illegal characters.
            ' SellerContact below writes Djelatnik_OIB and Djelatnik_Oznaka as they are.
            stringBuilder.Append("            <cbc:Name>" & mod_eracun_Remove_Illegal_XML_Characters(inObj.Djelatnik_Name) & "</cbc:Name>")
            stringBuilder.Append("        </cac:Contact>")
            stringBuilder.Append("    </cac:Party>")

            stringBuilder.Append("    <cac:SellerContact>")
            stringBuilder.Append("        <cbc:ID>" & inObj.Djelatnik_OIB & "</cbc:ID>")
            stringBuilder.Append("        <cbc:Name>" & inObj.Djelatnik_Oznaka & "</cbc:Name>")
            stringBuilder.Append("    </cac:SellerContact>")




            stringBuilder.Append("</cac:AccountingSupplierParty>")

            '********************************************************************************************************************************************************
            '********************************************************************************************************************************************************
            'POCETAK PODACI O KUPCU
            '********************************************************************************************************************************************************
            '********************************************************************************************************************************************************
            stringBuilder.Append("<cac:AccountingCustomerParty>")

            ' All buyer data comes from the invoice's Racun_Tvrtka fields. The buyer OIB is used
            ' as endpoint, party id, tax id and legal-entity CompanyID.
            stringBuilder.Append("    <cac:Party>")
            stringBuilder.Append("        <cbc:EndpointID schemeID = ""9934"" >" & inObj.Racun_Tvrtka_OIB & "</cbc:EndpointID>")
            ' With a business-unit code the buyer id takes the form "9934:<OIB>::HR99:<code>", for
            ' example "9934:12345678901::HR99:PJ1". Without it, only "9934:<OIB>" is written.
            If Var_Config_KUPAC_SIFRA_POSLOVNE_JEDINICE = "" Then
                stringBuilder.Append("        <cac:PartyIdentification>")
                stringBuilder.Append("            <cbc:ID>9934:" & inObj.Racun_Tvrtka_OIB & "</cbc:ID>")
                stringBuilder.Append("        </cac:PartyIdentification>")
            Else
                stringBuilder.Append("        <cac:PartyIdentification>")
                stringBuilder.Append("            <cbc:ID>9934:" & inObj.Racun_Tvrtka_OIB & "::HR99:" & mod_eracun_Remove_Illegal_XML_Characters(Var_Config_KUPAC_SIFRA_POSLOVNE_JEDINICE) & "</cbc:ID>")
                stringBuilder.Append("        </cac:PartyIdentification>")
            End If

            stringBuilder.Append("        <cac:PartyName>")
            stringBuilder.Append("            <cbc:Name>" & mod_eracun_Remove_Illegal_XML_Characters(inObj.Racun_Tvrtka_Name) & "</cbc:Name>")
            stringBuilder.Append("        </cac:PartyName>")
            stringBuilder.Append("        <cac:PostalAddress>")
            ' Street name and number are joined before cleaning, so characters such as "/" inside
            ' them become "-". For example, a house number "12/A" is written as "12-A".
            stringBuilder.Append("            <cbc:StreetName>" & mod_eracun_Remove_Illegal_XML_Characters(inObj.Racun_Tvrtka_Address_Name & " " & inObj.Racun_Tvrtka_Address_Number) & "</cbc:StreetName>")
            stringBuilder.Append("            <cbc:CityName>" & mod_eracun_Remove_Illegal_XML_Characters(inObj.Racun_Tvrtka_Mjesto_Name) & "</cbc:CityName>")
            stringBuilder.Append("            <cbc:PostalZone>" & mod_eracun_Remove_Illegal_XML_Characters(inObj.Racun_Tvrtka_Mjesto_PostanskiBroj) & "</cbc:PostalZone>")
            stringBuilder.Append("            <cac:AddressLine>")
            stringBuilder.Append("                <cbc:Line>" & mod_eracun_Remove_Illegal_XML_Characters(inObj.Racun_Tvrtka_Address_Name & " " & inObj.Racun_Tvrtka_Address_Number & ", " & inObj.Racun_Tvrtka_Mjesto_PostanskiBroj & " " & inObj.Racun_Tvrtka_Mjesto_Name) & "</cbc:Line>")
            stringBuilder.Append("            </cac:AddressLine>")
            stringBuilder.Append("            <cac:Country>")
            stringBuilder.Append("                <cbc:IdentificationCode>" & Var_Config_KUPAC_COUNTRY_CODE & "</cbc:IdentificationCode>")
            stringBuilder.Append("            </cac:Country>")
            stringBuilder.Append("        </cac:PostalAddress>")
            stringBuilder.Append("        <cac:PartyTaxScheme>")
            ' The buyer's tax id is always prefixed with the buyer country code and sent under
            ' VAT, whatever the seller's VAT status.
            stringBuilder.Append("            <cbc:CompanyID>" & mod_eracun_Remove_Illegal_XML_Characters(Var_Config_KUPAC_COUNTRY_CODE & inObj.Racun_Tvrtka_OIB) & "</cbc:CompanyID> ")
            stringBuilder.Append("            <cac:TaxScheme> ")
            stringBuilder.Append("                <cbc:ID>VAT</cbc:ID> ")
            stringBuilder.Append("            </cac:TaxScheme>")
            stringBuilder.Append("        </cac:PartyTaxScheme>")
            stringBuilder.Append("        <cac:PartyLegalEntity>")
            stringBuilder.Append("            <cbc:RegistrationName>" & mod_eracun_Remove_Illegal_XML_Characters(inObj.Racun_Tvrtka_Name) & "</cbc:RegistrationName>")
            stringBuilder.Append("            <cbc:CompanyID>" & mod_eracun_Remove_Illegal_XML_Characters(inObj.Racun_Tvrtka_OIB) & "</cbc:CompanyID>")
            stringBuilder.Append("        </cac:PartyLegalEntity>")

            ' Contact is written only when a contact person or an email is set; each child element
            ' is optional on its own.
            If inObj.Racun_Tvrtka_Kontakt_Osoba <> "" Or inObj.Racun_Tvrtka_Email <> "" Then
                stringBuilder.Append("        <cac:Contact>")

                If inObj.Racun_Tvrtka_Kontakt_Osoba <> "" Then
                    stringBuilder.Append("            <cbc:Name>" & mod_eracun_Remove_Illegal_XML_Characters(inObj.Racun_Tvrtka_Kontakt_Osoba) & "</cbc:Name>")
                End If

                If inObj.Racun_Tvrtka_Email <> "" Then
                    stringBuilder.Append("            <cbc:ElectronicMail>" & mod_eracun_Remove_Illegal_XML_Characters(inObj.Racun_Tvrtka_Email) & "</cbc:ElectronicMail>")
                End If

                stringBuilder.Append("        </cac:Contact>")
            End If

            stringBuilder.Append("    </cac:Party>")
            stringBuilder.Append("</cac:AccountingCustomerParty>")
            '**************************************************************************************************************************
            If inObj.Nadnevak_Isporuka.Year <> 1 Then
                stringBuilder.Append("<cac:Delivery>")
                stringBuilder.Append("    <cbc:ActualDeliveryDate>" & mod_eracun_ubl_XML_Convert_DATE_TO_STRING(inObj.Nadnevak_Isporuka) & "</cbc:ActualDeliveryDate>")
                stringBuilder.Append("</cac:Delivery>")
            End If
            '**************************************************************************************************************************

            stringBuilder.Append("<cac:PaymentMeans>")
            ' The payment means code and the note text are fixed, with the invoice number appended
            ' to the note. The payee account is the configured IBAN, the same on every invoice.
            stringBuilder.Append("    <cbc:PaymentMeansCode>30</cbc:PaymentMeansCode>")
            stringBuilder.Append("    <cbc:InstructionNote>Plaćanje po računu " & inObj.Racun_Full_Nr & "</cbc:InstructionNote>")
            ' Var_Config_POZIV_NA_BROJ was set to Racun_Full_Nr at the start of this call, so an
            ' invoice numbered 15-1-1 gives the reference "HR00 15-1-1".
            stringBuilder.Append("    <cbc:PaymentID>HR00 " & Var_Config_POZIV_NA_BROJ & "</cbc:PaymentID>")
            stringBuilder.Append("    <cac:PayeeFinancialAccount>")
            stringBuilder.Append("        <cbc:ID>" & varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN & "</cbc:ID>")
            stringBuilder.Append("    </cac:PayeeFinancialAccount>")
            stringBuilder.Append("</cac:PaymentMeans>")

            ' This charge uses the same non-zero Total_Povratna_Naknada test as the extension's
            ' subtotal for it. The amount is also part of ChargeTotalAmount and TaxExclusiveAmount
            ' below.
            If inObj.Total_Povratna_Naknada <> 0 Then
                Dim Total_Osnovica_Neoporezivo As Double
                Dim StopaPostotak As Double

                ' BaseAmount is worked back from the amount with the fixed 0.1 factor, so Amount
                ' equals BaseAmount times MultiplierFactorNumeric. A Total_Povratna_Naknada of
                ' 0.50 gives BaseAmount 5 and multiplier 0.1.
                Total_Osnovica_Neoporezivo = inObj.Total_Povratna_Naknada / 0.1
                StopaPostotak = 0.1

                'ova je za PO NAKNADI, ako treba staviti promijeniti code u 66
                stringBuilder.Append("<cac:AllowanceCharge>")
                stringBuilder.Append("    <cbc:ChargeIndicator>true</cbc:ChargeIndicator>")
                stringBuilder.Append("    <cbc:AllowanceChargeReason>Povratna naknada</cbc:AllowanceChargeReason>")
                stringBuilder.Append("    <cbc:MultiplierFactorNumeric>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(StopaPostotak) & "</cbc:MultiplierFactorNumeric> ")
                stringBuilder.Append("    <cbc:Amount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Povratna_Naknada) & "</cbc:Amount>")
                stringBuilder.Append("    <cbc:BaseAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Total_Osnovica_Neoporezivo) & "</cbc:BaseAmount>")
                stringBuilder.Append("    <cac:TaxCategory> ")
                stringBuilder.Append("        <cbc:ID>E</cbc:ID> ")
                stringBuilder.Append("        <cbc:Name>HR:POVNAK</cbc:Name>")
                stringBuilder.Append("        <cbc:Percent>0</cbc:Percent> ")
                stringBuilder.Append("        <cbc:TaxExemptionReason>Povratna naknada ne podliježe oporezivanju po čl. 33. stavak 3 Zakona o PDV-u</cbc:TaxExemptionReason> ")
                stringBuilder.Append("        <cac:TaxScheme> ")
                stringBuilder.Append("             <cbc:ID>VAT</cbc:ID> ")
                stringBuilder.Append("        </cac:TaxScheme> ")
                stringBuilder.Append("    </cac:TaxCategory> ")
                stringBuilder.Append("</cac:AllowanceCharge> ")

            End If


            '*********************************************************************************************************************************************************
            '*********************************************************************************************************************************************************
            'TRANZITNA STAVKA
            '*********************************************************************************************************************************************************
            '*********************************************************************************************************************************************************

            If inObj.PDV_DTable_PROLAZNA_STAVKA.Rows.Count <> 0 Then
                ' Each pass-through row becomes a document-level charge. ChargeTotalAmount (666)
                ' uses Total_Osnovica_PROLAZNA_STAVKA instead of summing these rows, so the
                ' OSNOVICA values here must add up to that total.
                For Each PDVDataRowLoc As DataRow In inObj.PDV_DTable_PROLAZNA_STAVKA.Rows
                    Dim Total_Osnovica_Tranzitna As Double
                    Dim PDV_TEXT As String

                    Total_Osnovica_Tranzitna = mod_convert_data_DB_To_APP_Get_DOUBLE(PDVDataRowLoc("OSNOVICA"))
                    PDV_TEXT = mod_convert_data_DB_To_APP_Get_TEXT(PDVDataRowLoc("gpdv_text_porezne_obveze"))


                    stringBuilder.Append("<cac:AllowanceCharge>")
                    stringBuilder.Append("    <cbc:ChargeIndicator>true</cbc:ChargeIndicator>")
                    ' The row's gpdv_text_porezne_obveze text is both the charge reason and its
                    ' exemption reason. Amount is the row's OSNOVICA, with no BaseAmount or
                    ' multiplier.
                    stringBuilder.Append("    <cbc:AllowanceChargeReason>" & PDV_TEXT & "</cbc:AllowanceChargeReason>")
                    stringBuilder.Append("    <cbc:Amount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Total_Osnovica_Tranzitna) & "</cbc:Amount>")
                    stringBuilder.Append("    <cac:TaxCategory> ")
                    stringBuilder.Append("        <cbc:ID>E</cbc:ID> ")
                    stringBuilder.Append("        <cbc:Name>HR:O</cbc:Name>")
                    stringBuilder.Append("        <cbc:Percent>0</cbc:Percent> ")
                    stringBuilder.Append("        <cbc:TaxExemptionReason>" & PDV_TEXT & "</cbc:TaxExemptionReason> ")
                    stringBuilder.Append("        <cac:TaxScheme> ")
                    stringBuilder.Append("             <cbc:ID>VAT</cbc:ID> ")
                    stringBuilder.Append("        </cac:TaxScheme> ")
                    stringBuilder.Append("    </cac:TaxCategory> ")
                    stringBuilder.Append("</cac:AllowanceCharge> ")
                Next
            End If

            '*********************************************************************************************************************************************************
            '*********************************************************************************************************************************************************
            'TOTAL 
            '*********************************************************************************************************************************************************
            '*********************************************************************************************************************************************************

            stringBuilder.Append("<cac:TaxTotal>")
            ' The total tax is the stored Total_PDV, not a sum of the subtotals written next. It
            ' matches them only when the invoice totals agree with the PDV column of
            ' PDV_DTable_POREZNA_STOPA.
            stringBuilder.Append("<cbc:TaxAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_PDV) & "</cbc:TaxAmount>")
            '*********************************************************************************************************************************************************
            '*********************************************************************************************************************************************************

            If Racun_Is_U_Sustavu_PDVa Then 'ima PDV

                Dim i As Integer
                Dim PDV_DTABLE_Loc As DataTable = inObj.PDV_DTable_POREZNA_STOPA
                Dim RowNumberBROJ_PDV_STAVAKA As Integer = PDV_DTABLE_Loc.Rows.Count
                ' With no rate rows no S subtotal is written, so TaxTotal may hold only the exempt
                ' subtotal or just the total amount.
                If RowNumberBROJ_PDV_STAVAKA <> 0 Then

                    For i = 0 To RowNumberBROJ_PDV_STAVAKA - 1

                        ' These values come from the same table and columns as the extension's S
                        ' subtotals, so both blocks match row for row. Unlike there, no Name
                        ' element is written here.
                        StopaPDV = mod_convert_data_DB_To_APP_Get_DOUBLE(PDV_DTABLE_Loc.Rows(i).Item("gpdv_postotak"))
                        sTotalOsnovica = mod_convert_data_DB_To_APP_Get_DOUBLE(PDV_DTABLE_Loc.Rows(i).Item("OSNOVICA"))
                        sTotalPDV = mod_convert_data_DB_To_APP_Get_DOUBLE(PDV_DTABLE_Loc.Rows(i).Item("PDV"))

                        stringBuilder.Append("    <cac:TaxSubtotal>")
                        stringBuilder.Append("        <cbc:TaxableAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(sTotalOsnovica) & "</cbc:TaxableAmount> ")
                        stringBuilder.Append("        <cbc:TaxAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(sTotalPDV) & "</cbc:TaxAmount>")
                        stringBuilder.Append("        <cac:TaxCategory> ")
                        stringBuilder.Append("            <cbc:ID>S</cbc:ID>")
                        stringBuilder.Append("            <cbc:Percent>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(StopaPDV) & "</cbc:Percent>")
                        stringBuilder.Append("            <cac:TaxScheme> ")
                        stringBuilder.Append("                <cbc:ID>VAT</cbc:ID> ")
                        stringBuilder.Append("            </cac:TaxScheme>")
                        stringBuilder.Append("        </cac:TaxCategory> ")
                        stringBuilder.Append("    </cac:TaxSubtotal>")

                    Next i
                End If
            Else
            End If

            '*******************************************************************************************************************************************************************************
            '*******************************************************************************************************************************************************************************
            '*******************************************************************************************************************************************************************************
            Dim Total_Osnovica_Neoporezivo_SUM As Double
            ' All zero-rated amounts are merged into the single E subtotal written below. When the
            ' seller is outside the VAT system no S subtotals are written (the block at 576 is
            ' skipped), so the whole taxable base is added here too. Example: deposit 0.50 +
            ' untaxed 10 + pass-through 5 + base 100 outside VAT = 115.50.
            Total_Osnovica_Neoporezivo_SUM = inObj.Total_Povratna_Naknada + inObj.Total_Osnovica_NEOPOREZIVO + inObj.Total_Osnovica_PROLAZNA_STAVKA

            ' Each zero-rated contributor that is present adds its own reason, so the single E
            ' subtotal explains every amount it contains. The outside-VAT reason here is a fixed
            ' text, not the Var_Config_NIJE_U_PDVU_TEXT used on the lines and in the extension.
            Dim Razlog_IzuzecaOpis As String = ""
            If Racun_Is_U_Sustavu_PDVa = False Then
                Razlog_IzuzecaOpis = Razlog_IzuzecaOpis & "    Obveznik nije u sustavu PDV-a, PDV nije obračunat na temelju članka 90. stavka 1. Zakona o PDV-u"
                Total_Osnovica_Neoporezivo_SUM = Total_Osnovica_Neoporezivo_SUM + inObj.Total_Osnovica
            End If

            If inObj.Total_Povratna_Naknada <> 0 Then
                Razlog_IzuzecaOpis = Razlog_IzuzecaOpis & "    Povratna naknada ne podliježe oporezivanju po čl. 33. stavak 3 Zakona o PDV-u"
            End If

            If inObj.PDV_DTable_PROLAZNA_STAVKA.Rows.Count <> 0 Then
                For Each PDVDataRowLoc As DataRow In inObj.PDV_DTable_PROLAZNA_STAVKA.Rows


                    ' Each pass-through row adds one reason from its gpdv_text_porezne_obveze. Two
                    ' rows with the same text add it twice to the joined list.
                    PDV_TEXT_PRIMJENJEN = mod_convert_data_DB_To_APP_Get_TEXT(PDVDataRowLoc("gpdv_text_porezne_obveze"))

                    ' Reasons are appended in a fixed order: outside VAT, deposit, pass-through
                    ' rows, then untaxed rows.
                    Razlog_IzuzecaOpis = Razlog_IzuzecaOpis & "    " & PDV_TEXT_PRIMJENJEN
                Next
            End If

            If inObj.PDV_DTable_NEOPOREZIVO.Rows.Count <> 0 Then
                For Each PDVDataRowLoc As DataRow In inObj.PDV_DTable_NEOPOREZIVO.Rows

                    ' Untaxed rows add their texts last. Their amount reaches the sum through
                    ' Total_Osnovica_NEOPOREZIVO, not through these rows, so the rows supply only
                    ' the wording.
                    PDV_TEXT_PRIMJENJEN = mod_convert_data_DB_To_APP_Get_TEXT(PDVDataRowLoc("gpdv_text_porezne_obveze"))

                    Razlog_IzuzecaOpis = Razlog_IzuzecaOpis & "    " & PDV_TEXT_PRIMJENJEN
                Next
            End If

            ' Reasons are collected with four spaces before each one; Trim drops the leading
            ' separator and Replace turns the rest into ", ". Example: "    A    B" becomes "A
            ' B" and then "A, B". A run of four spaces inside a reason text is also turned into ",
            ' ".
            Razlog_IzuzecaOpis = Razlog_IzuzecaOpis.Trim
            Razlog_IzuzecaOpis = Razlog_IzuzecaOpis.Replace("    ", ", ")

            ' The exempt subtotal is written only for a non-zero sum. Its reason text is the
            ' joined list built above.
            If Total_Osnovica_Neoporezivo_SUM <> 0 Then
                stringBuilder.Append("    <cac:TaxSubtotal>")
                stringBuilder.Append("        <cbc:TaxableAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """ >" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Total_Osnovica_Neoporezivo_SUM) & "</cbc:TaxableAmount>")
                stringBuilder.Append("        <cbc:TaxAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """ >0</cbc:TaxAmount>")
                stringBuilder.Append("        <cac:TaxCategory>")
                stringBuilder.Append("            <cbc:ID>E</cbc:ID>")
                stringBuilder.Append("            <cbc:Percent>0</cbc:Percent>")
                stringBuilder.Append("            <cbc:TaxExemptionReason>" & Razlog_IzuzecaOpis & "</cbc:TaxExemptionReason>")

                stringBuilder.Append("            <cac:TaxScheme>")
                stringBuilder.Append("                <cbc:ID>VAT</cbc:ID> ")
                stringBuilder.Append("            </cac:TaxScheme>")
                stringBuilder.Append("        </cac:TaxCategory>")
                stringBuilder.Append("    </cac:TaxSubtotal>")
            End If

            stringBuilder.Append("</cac:TaxTotal> ")
            stringBuilder.Append("<cac:LegalMonetaryTotal>")
            ' Worked totals, with base 100, untaxed 10, deposit 0.50 and pass-through 5:
            ' LineExtensionAmount 110, TaxExclusiveAmount 115.50, ChargeTotalAmount 5.50.
            ' TaxExclusive therefore equals LineExtension plus charges, as long as these totals
            ' match the charges written at 513 and 548.
            stringBuilder.Append(" <cbc:LineExtensionAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """ >" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Osnovica + inObj.Total_Osnovica_NEOPOREZIVO) & "</cbc:LineExtensionAmount> ")
            stringBuilder.Append(" <cbc:TaxExclusiveAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Osnovica + inObj.Total_Povratna_Naknada + inObj.Total_Osnovica_PROLAZNA_STAVKA + inObj.Total_Osnovica_NEOPOREZIVO) & "</cbc:TaxExclusiveAmount>")
            ' TaxInclusiveAmount comes from the stored Total_Ukupno and is not computed as
            ' TaxExclusiveAmount plus Total_PDV, so these stored totals must already agree. For
            ' example, 115.50 with tax 25 needs Total_Ukupno 140.50.
            stringBuilder.Append(" <cbc:TaxInclusiveAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """ >" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Ukupno) & "</cbc:TaxInclusiveAmount> ")
            ' Only charges are written at document level, so the allowance total is fixed at 0.
            ' Line discounts are already inside each line's amount.
            stringBuilder.Append(" <cbc:AllowanceTotalAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0) & "</cbc:AllowanceTotalAmount>")
            stringBuilder.Append(" <cbc:ChargeTotalAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Povratna_Naknada + inObj.Total_Osnovica_PROLAZNA_STAVKA) & "</cbc:ChargeTotalAmount>")
            stringBuilder.Append(" <cbc:PrepaidAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """ >" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(0) & "</cbc:PrepaidAmount>")
            ' PrepaidAmount is always 0, so the payable amount is the full tax-inclusive total.
            stringBuilder.Append(" <cbc:PayableAmount currencyID = """ & Var_Config_ERACUN_VALUTA_ISO & """ >" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(inObj.Total_Ukupno) & "</cbc:PayableAmount> ")
            stringBuilder.Append("</cac:LegalMonetaryTotal>")


            '*********************************************************************************************************************************************************
            '*********************************************************************************************************************************************************
            'STAVKE
            '*********************************************************************************************************************************************************
            '*********************************************************************************************************************************************************

            ukupan_broj_stavki = ArtikliDTableStavke.Rows.Count - 1

            Dim Racun_StavkaNaziv As String
            Dim Racun_StavkaOpis As String

            Dim Racun_StavkaKPD_code As String
            Dim Racun_StavkaJMJ As String
            Dim Racun_StavkaQuantity As String

            Dim n As Integer

            Dim Racun_StavkaBARCODE As String
            Dim Racun_StavkaSellerSIFRA As String

            Dim Racun_StavkaKolicina As Double
            Dim Racun_StavkaPopust As Double

            Dim Racun_StavkaPostotakPDV As Double

            Dim Racun_StavkaTaxType As Integer
            Dim Racun_StavkaTaxText As String

            Dim Racun_StavkaOSNOVICAPovratnaNaknada As Double
            Dim Racun_StavkaTotalPovratnaNaknada As Double

            Dim Racun_Stavka_PRODUCT_VPC_JedinicnaCijena As Double 'STAVKE'
            Dim Racun_Stavka_PRODUCT_VPC_STAVKA_MPC_TOTAL_VALUE As Double
            Dim Racun_Stavka_PRODUCT_VPC_STAVKA_MPC_TOTAL_VALUE_BEZ_POPUSTA As Double

            ' The KPD code, barcode and quantity code are reassigned on every row, so none of them
            ' carries over from the previous line.
            Racun_StavkaSellerSIFRA = ""
            Racun_StavkaKPD_code = ""
            Racun_StavkaBARCODE = ""
            Racun_StavkaQuantity = ""


            For n = 0 To ukupan_broj_stavki

                ' ar_sifra is read for every line but written only when
                ' Var_Config_ERACUN_STAVKA_SHOW_SIFRA is on and the code is not empty.
                Racun_StavkaSifra = mod_convert_data_DB_To_APP_Get_TEXT(ArtikliDTableStavke.Rows(n).Item("ar_sifra"))
                Racun_StavkaKPD_code = mod_convert_data_DB_To_APP_Get_TEXT(ArtikliDTableStavke.Rows(n).Item("ar_kpd_sifra"))
                Racun_StavkaBARCODE = mod_convert_data_DB_To_APP_Get_TEXT(ArtikliDTableStavke.Rows(n).Item("ar_barcode"))


                Racun_StavkaJMJ = mod_convert_data_DB_To_APP_Get_TEXT(ArtikliDTableStavke.Rows(n).Item("ar_jmj"))
                ' The same unit code goes on InvoicedQuantity and on the price's BaseQuantity, so
                ' both always agree.
                Racun_StavkaQuantity = mod_eracun_XML_Get_QUANITY_CODE(Racun_StavkaJMJ)

                ' rs_popust is a percentage; it is divided by 100 for the allowance multiplier
                ' below. rs_kolicina is written unchanged as the invoiced quantity.
                Racun_StavkaKolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(ArtikliDTableStavke.Rows(n).Item("rs_kolicina"))
                Racun_StavkaPopust = mod_convert_data_DB_To_APP_Get_DOUBLE(ArtikliDTableStavke.Rows(n).Item("rs_popust"))

                Racun_StavkaPostotakPDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ArtikliDTableStavke.Rows(n).Item("gpdv_postotak"))
                Racun_StavkaTaxType = mod_convert_data_DB_To_APP_Get_INTEGER(ArtikliDTableStavke.Rows(n).Item("gpdv_type"))
                Racun_StavkaTaxText = mod_convert_data_DB_To_APP_Get_TEXT(ArtikliDTableStavke.Rows(n).Item("gpdv_text_porezne_obveze"))


                Racun_StavkaBARCODE = mod_convert_data_DB_To_APP_Get_TEXT(ArtikliDTableStavke.Rows(n).Item("ar_barcode"))
                Racun_StavkaNaziv = mod_convert_data_DB_To_APP_Get_TEXT(ArtikliDTableStavke.Rows(n).Item("ar_naziv"))
                Racun_StavkaOpis = mod_convert_data_DB_To_APP_Get_TEXT(ArtikliDTableStavke.Rows(n).Item("rs_description"))

                Racun_StavkaTotalPovratnaNaknada = mod_convert_data_DB_To_APP_Get_DOUBLE(ArtikliDTableStavke.Rows(n).Item("rs_pov_naknada")) '20, 0.5 kolicina = 10
                Racun_StavkaOSNOVICAPovratnaNaknada = mod_convert_data_DB_To_APP_Get_DOUBLE(ArtikliDTableStavke.Rows(n).Item("rs_tot_pov_naknada")) 'stavka od 100 komada
                ' Three amounts are read: unit price, line amount after discount and line amount
                ' before discount. They are written as read, so the line amount is never
                ' recomputed from quantity and price.
                Racun_Stavka_PRODUCT_VPC_JedinicnaCijena = mod_convert_data_DB_To_APP_Get_DOUBLE(ArtikliDTableStavke.Rows(n).Item("rs_cijena_VPC"))
                Racun_Stavka_PRODUCT_VPC_STAVKA_MPC_TOTAL_VALUE = mod_convert_data_DB_To_APP_Get_DOUBLE(ArtikliDTableStavke.Rows(n).Item("rs_iznos_VPC"))
                Racun_Stavka_PRODUCT_VPC_STAVKA_MPC_TOTAL_VALUE_BEZ_POPUSTA = mod_convert_data_DB_To_APP_Get_DOUBLE(ArtikliDTableStavke.Rows(n).Item("rs_iznos_VPC_bez_popusta"))

                ' Only the name and the description are cleaned. The item code, barcode, KPD code
                ' and unit text are appended as read.
                Racun_StavkaNaziv = mod_eracun_Remove_Illegal_XML_Characters(Racun_StavkaNaziv)
                Racun_StavkaOpis = mod_eracun_Remove_Illegal_XML_Characters(Racun_StavkaOpis)

                ' Type 4 lines keep their quantity but get zero line amount and zero unit price.
                ' In the VAT system they are tagged E with name HR:O at 824.
                If Racun_StavkaTaxType = 4 Then '4 = Neoporez, nije u sustavu, član 90 stst 1
                    Racun_Stavka_PRODUCT_VPC_STAVKA_MPC_TOTAL_VALUE = 0
                    Racun_Stavka_PRODUCT_VPC_STAVKA_MPC_TOTAL_VALUE_BEZ_POPUSTA = 0
                    Racun_Stavka_PRODUCT_VPC_JedinicnaCijena = 0
                End If

                stringBuilder.Append("<cac:InvoiceLine>")
                ' Line ids are 1-based, in the row order of the line table.
                stringBuilder.Append(" <cbc:ID>" & (n + 1).ToString & "</cbc:ID>")
                ' The quantity is written as read, zero or negative included, with the unit code
                ' from the mapping.
                stringBuilder.Append(" <cbc:InvoicedQuantity unitCode = """ & Racun_StavkaQuantity & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Racun_StavkaKolicina) & "</cbc:InvoicedQuantity> ")
                ' The line amount is rs_iznos_VPC, the value after discount. Line amounts are not
                ' summed anywhere; the document's LineExtensionAmount comes from the invoice
                ' totals instead.
                stringBuilder.Append(" <cbc:LineExtensionAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Racun_Stavka_PRODUCT_VPC_STAVKA_MPC_TOTAL_VALUE) & "</cbc:LineExtensionAmount>")

                ' Discount is reported as a line allowance. For example, a discount of 15 gives
                ' multiplier 0.15; with 200 before and 170 after the discount, Amount is 30 and
                ' BaseAmount is 200.
                If Racun_StavkaPopust <> 0 Then
                    stringBuilder.Append("<cac:AllowanceCharge>")
                    stringBuilder.Append("<cbc:ChargeIndicator>false</cbc:ChargeIndicator>")
                    stringBuilder.Append("<cbc:AllowanceChargeReason>POPUST</cbc:AllowanceChargeReason> ")
                    ' Any non-zero rs_popust writes the allowance, a negative one too, which then
                    ' gives a negative multiplier. The amount is the difference of the two line
                    ' totals, not the base times the multiplier.
                    stringBuilder.Append("<cbc:MultiplierFactorNumeric>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Racun_StavkaPopust / 100) & "</cbc:MultiplierFactorNumeric>")
                    stringBuilder.Append("<cbc:Amount currencyID =""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Racun_Stavka_PRODUCT_VPC_STAVKA_MPC_TOTAL_VALUE_BEZ_POPUSTA - Racun_Stavka_PRODUCT_VPC_STAVKA_MPC_TOTAL_VALUE) & "</cbc:Amount>")
                    stringBuilder.Append("<cbc:BaseAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Racun_Stavka_PRODUCT_VPC_STAVKA_MPC_TOTAL_VALUE_BEZ_POPUSTA) & "</cbc:BaseAmount>")
                    stringBuilder.Append("</cac:AllowanceCharge>")
                End If

                ' UBL defines the Item children as a sequence. They are appended as description,
                ' name, buyer id, seller id, standard id, classification, tax category, and a new
                ' child must take its place in this order.
                stringBuilder.Append("<cac:Item> ")

                ' Item description is written only when the setting is on and the line has a
                ' description.
                If varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE.var_CONFIG_ERacun_OPIS_STAVKE_U_XML Then
                    If Racun_StavkaOpis <> "" Then
                        stringBuilder.Append("<cbc:Description>" & Racun_StavkaOpis & "</cbc:Description>")
                    End If
                End If

                ' The name has no condition, so an empty ar_naziv still produces an empty Name
                ' element.
                stringBuilder.Append("<cbc:Name>" & Racun_StavkaNaziv & "</cbc:Name>")


                ' The item code goes out as the buyer's item id only when
                ' Var_Config_ERACUN_STAVKA_SHOW_SIFRA is set.
                If Var_Config_ERACUN_STAVKA_SHOW_SIFRA Then
                    If Racun_StavkaSifra <> "" Then
                        stringBuilder.Append("<cac:BuyersItemIdentification>")
                        stringBuilder.Append("<cbc:ID schemeID =""0141"">" & Racun_StavkaSifra & "</cbc:ID>")
                        stringBuilder.Append("</cac:BuyersItemIdentification>")
                    End If
                End If

                If Racun_StavkaSellerSIFRA <> "" Then
                    stringBuilder.Append("<cac:SellersItemIdentification>")
                    stringBuilder.Append("<cbc:ID schemeID =""0141"">" & Racun_StavkaSellerSIFRA & "</cbc:ID>")
                    stringBuilder.Append("</cac:SellersItemIdentification>")
                End If

                ' The barcode goes out as StandardItemIdentification whenever present, independent
                ' of the item-code setting.
                If Racun_StavkaBARCODE <> "" Then
                    stringBuilder.Append("<cac:StandardItemIdentification>")
                    stringBuilder.Append("<cbc:ID schemeID =""0141"">" & Racun_StavkaBARCODE & "</cbc:ID>")
                    stringBuilder.Append("</cac:StandardItemIdentification>")

                End If

                ' Classification code is written only for lines that have one.
                If Racun_StavkaKPD_code <> "" Then
                    stringBuilder.Append("<cac:CommodityClassification>")
                    stringBuilder.Append("<cbc:ItemClassificationCode listID=""CG"" >" & Racun_StavkaKPD_code & "</cbc:ItemClassificationCode>")
                    stringBuilder.Append("</cac:CommodityClassification>")
                End If


                ' Line tax category: in the VAT system type 1 gives S with the row's rate, type 4
                ' gives E/HR:O, and every other type gives E/HR:E with the row's exemption text.
                ' Outside the VAT system every line gets E with the configured text.
                If Racun_Is_U_Sustavu_PDVa Then 'PDV
                    ' Type 1 lines carry the row's own gpdv_postotak. The line shows no tax
                    ' amount; tax appears only in the document subtotals built from the rate
                    ' table.
                    If Racun_StavkaTaxType = 1 Then 'normalno
                        stringBuilder.Append("<cac:ClassifiedTaxCategory>")
                        stringBuilder.Append("    <cbc:ID>S</cbc:ID> ")
                        stringBuilder.Append("    <cbc:Percent>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Racun_StavkaPostotakPDV) & "</cbc:Percent> ")
                        stringBuilder.Append("    <cac:TaxScheme> ")
                        stringBuilder.Append("        <cbc:ID>VAT</cbc:ID> ")
                        stringBuilder.Append("    </cac:TaxScheme>")
                        stringBuilder.Append("</cac:ClassifiedTaxCategory>")
                    Else
                        If Racun_StavkaTaxType <> 4 Then
                            stringBuilder.Append("<cac:ClassifiedTaxCategory>")
                            stringBuilder.Append("    <cbc:ID>E</cbc:ID> ")
                            stringBuilder.Append("    <cbc:Name>HR:E</cbc:Name> ")
                            stringBuilder.Append("    <cbc:Percent>0.00</cbc:Percent> ")
                            stringBuilder.Append("    <cbc:TaxExemptionReason>" & Racun_StavkaTaxText & "</cbc:TaxExemptionReason> ")
                            stringBuilder.Append("    <cac:TaxScheme> ")
                            stringBuilder.Append("      <cbc:ID>VAT</cbc:ID> ")
                            stringBuilder.Append("    </cac:TaxScheme>")
                            stringBuilder.Append("</cac:ClassifiedTaxCategory>")
                        Else
                            stringBuilder.Append("<cac:ClassifiedTaxCategory>")
                            stringBuilder.Append("    <cbc:ID>E</cbc:ID> ")
                            stringBuilder.Append("    <cbc:Name>HR:O</cbc:Name> ")
                            stringBuilder.Append("    <cbc:Percent>0.00</cbc:Percent> ")
                            stringBuilder.Append("    <cbc:TaxExemptionReason>" & Racun_StavkaTaxText & "</cbc:TaxExemptionReason> ")
                            stringBuilder.Append("    <cac:TaxScheme> ")
                            stringBuilder.Append("      <cbc:ID>VAT</cbc:ID> ")
                            stringBuilder.Append("    </cac:TaxScheme>")
                            stringBuilder.Append("</cac:ClassifiedTaxCategory>")
                        End If
                    End If
                Else 'NEMA PDV
                    ' Outside the VAT system the line's gpdv_type and text are not used for the
                    ' category. Every line gets the configured text, type 4 lines included, whose
                    ' amounts were still zeroed above.
                    stringBuilder.Append("<cac:ClassifiedTaxCategory>")
                    stringBuilder.Append("    <cbc:ID>E</cbc:ID> ")
                    stringBuilder.Append("    <cbc:Name>HR:E</cbc:Name> ")
                    stringBuilder.Append("    <cbc:Percent>0.00</cbc:Percent> ")
                    stringBuilder.Append("    <cbc:TaxExemptionReason>" & Var_Config_NIJE_U_PDVU_TEXT & "</cbc:TaxExemptionReason> ")
                    stringBuilder.Append("    <cac:TaxScheme> ")
                    stringBuilder.Append("      <cbc:ID>VAT</cbc:ID> ")
                    stringBuilder.Append("    </cac:TaxScheme>")
                    stringBuilder.Append("</cac:ClassifiedTaxCategory>")
                End If

                stringBuilder.Append("  </cac:Item>")

                '********************************************************************************************************************************************************
                'CIJENA
                '********************************************************************************************************************************************************

                stringBuilder.Append("    <cac:Price>")

                ' The unit price is written as read, or 0 for type 4 lines. BaseQuantity 1 with
                ' the line's unit code makes it a price per single unit.
                stringBuilder.Append("        <cbc:PriceAmount currencyID=""" & Var_Config_ERACUN_VALUTA_ISO & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(Racun_Stavka_PRODUCT_VPC_JedinicnaCijena) & "</cbc:PriceAmount>")
                stringBuilder.Append("        <cbc:BaseQuantity unitCode=""" & Racun_StavkaQuantity & """>" & mod_eracun_ubl_XML_Convert_DOUBLE_TO_STRING(1) & "</cbc:BaseQuantity>") 'KOLICINA JE STAVLJENA NA 1 JER SE CIJENA ODNOSI NA JEDNU JEDINICU MJERE

                stringBuilder.Append("    </cac:Price>")
                stringBuilder.Append("</cac:InvoiceLine>")
            Next

            ' This closes the root opened at the start. Every element appended in between must
            ' already be closed, or LoadXml rejects the text.
            stringBuilder.Append("   </Invoice>")

            Dim xmlDocument As New XmlDocument

            ' LoadXml is the only well-formedness check. Values appended without
            ' mod_eracun_Remove_Illegal_XML_Characters (OIBs, seller address, IBAN, exemption
            ' texts from the tax rows, attachment names) must not contain markup characters, or
            ' the whole build fails here.
            xmlDocument.LoadXml(stringBuilder.ToString)
            ' The caller gets only the parsed document; the built string is not kept.
            Return xmlDocument

        Catch ex As Exception
            ' The new exception carries only the message text, with no inner exception, so the
            ' original exception type and stack trace are not passed on to the caller.
            Throw New Exception("Greška GetXML!  Greška: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Replaces backslash, slash, &lt;, &gt;, #, apostrophe and &amp; with "-", so free text cannot
    ''' break the markup. For example, "A&amp;B d.o.o." becomes "A-B d.o.o.". Nothing as input
    ''' throws inside Replace, which is logged here, and "" is returned.
    ''' </summary>
    Public Function mod_eracun_Remove_Illegal_XML_Characters(ByVal in_string As String) As String
        ' The replacements run one after another, but each target becomes "-" and "-" is never
        ' replaced, so their order does not change the result. Double quotes and every other
        ' character pass unchanged.
        Try
            Dim out_string As String = in_string
            out_string = out_string.Replace("\", "-")
            out_string = out_string.Replace("/", "-")
            out_string = out_string.Replace("<", "-")
            out_string = out_string.Replace(">", "-")
            out_string = out_string.Replace("#", "-")
            out_string = out_string.Replace("'", "-")
            out_string = out_string.Replace("&", "-")

            Return out_string

        Catch ex As Exception
            ' The log entry holds a fixed code and the full exception text. The caller gets "" and
            ' cannot tell a failed clean from empty input.
            mod_log_ErrorFileWrite("55019034" & vbCrLf & ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Maps a unit label to a UBL unit code. Dots and commas are removed, the text is trimmed and
    ''' upper-cased first, so "kom." and " Kom" both give "H87". Unknown or empty labels also fall
    ''' back to "H87".
    ''' </summary>
    Public Function mod_eracun_XML_Get_QUANITY_CODE(ByVal sJedMjere As String) As String

        ' Nothing as input throws here. This function has no handler, so the exception goes to the
        ' caller's catch.
        sJedMjere = sJedMjere.Replace(".", "")
        ' Removing dots and commas first lets "Kg." and "kg" reach the same case. Inner spaces
        ' remain after Trim, so "M 2" matches no case and falls back to "H87".
        sJedMjere = sJedMjere.Replace(",", "")
        sJedMjere = sJedMjere.Trim
        Dim Racun_StavkaQuantity As String = ""
        Dim sJedMjereCaptionReady As String
        sJedMjereCaptionReady = sJedMjere.ToUpper

        '"H87" na bazi Pisma
        ''KOM, komad 
        ''KG, kilogram
        ''KM, kilometar
        ''M, metar
        ''L, litra
        ''LIT, litra
        ''TONA

        ''M2, Kvadratni metar, četvorni m
        ''M3, Kubni metar
        ''SAT, Sat
        ''DAN

        Select Case sJedMjereCaptionReady
            ' Matching runs on the upper-cased text, so each case label must be written in upper
            ' case to ever match.
            Case "KOM" : Racun_StavkaQuantity = "H87"
            Case "KG" : Racun_StavkaQuantity = "KGM"
            Case "KM" : Racun_StavkaQuantity = "KMT"
            Case "M" : Racun_StavkaQuantity = "MTR"
            Case "L" : Racun_StavkaQuantity = "LTR"
            ' "L" and "LIT" both map to litres.
            Case "LIT" : Racun_StavkaQuantity = "LTR"
            Case "TONA" : Racun_StavkaQuantity = "TNE"
            Case "M2" : Racun_StavkaQuantity = "MTK"
            Case "M3" : Racun_StavkaQuantity = "MTQ"
            Case "SAT" : Racun_StavkaQuantity = "HUR"
            Case "DAN" : Racun_StavkaQuantity = "DAY"
            Case "MJESEC" : Racun_StavkaQuantity = "MON"
            Case "GODINA" : Racun_StavkaQuantity = "ANN"
            ' An unknown label is not reported. Such lines go out with "H87" on both
            ' InvoicedQuantity and BaseQuantity.
            Case Else
                Racun_StavkaQuantity = "H87"
        End Select

        ' The result is never empty, since every branch, the fallback included, assigns a code.
        Return Racun_StavkaQuantity

    End Function
End Module
