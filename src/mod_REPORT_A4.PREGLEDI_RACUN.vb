Imports System.Collections.Generic

Imports Microsoft.VisualBasic
Imports Microsoft.Reporting.WinForms

Imports System.Math
Imports System.Drawing.Printing


Partial Module mod_REPORT_A4

#Region "PRIPADA LISTA A4 RACUN (PREGLEDI)"
    ''' <summary>
    ''' Fills the A4 invoice report with its two data tables and all header, total and footer
    ''' parameters, taken from InObj and the print configuration. Any exception is written to the
    ''' error log and not rethrown, so the caller cannot tell whether the report was filled.
    ''' </summary>
    Public Sub CreateListReport_PREGLEDI_RACUN(ByRef myReport As LocalReport, InObj As cls_main_RACUN)
        ' The steps run in a fixed order: layout and data sources are assigned first, then every
        ' parameter is collected in ParamList and applied in one SetParameters call at the end. An
        ' exception partway through therefore leaves the report with its layout and data but none
        ' of the parameters.
        Try

            ' LocalReport blocks external images by default. This switch lets image items in the
            ' chosen RDLC that point to external sources render.
            myReport.EnableExternalImages = True
            '
            myReport.DisplayName = "Racun_" & InObj.Racun_Broj
            '
            If InObj.U_Sustavu_PDVa = True Then
                ' Invoices in the VAT system use a different layout. Both layouts get the same
                ' parameter list.
                myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_racun_A4_PDV_DA.rdlc"
            Else
                ' Invoices outside the VAT system get this layout. The parameter list built below
                ' does not change with the layout, so both RDLC files must declare the same names.
                myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_racun_A4_PDV_NE.rdlc"
            End If
            '
            ' RDLC source dataset:
            Dim rdsMainObj As New ReportDataSource
            ' Two datasets are bound. One holds the invoice item lines, and the other holds the
            ' VAT breakdown that fills the tax recap grid.
            Dim rdsPdvObj As New ReportDataSource

            ' These names must match the dataset names declared in the RDLC files for the report
            ' to find its data.
            rdsMainObj.Name = "ds_racun_a4_dt_racun_a4_stavke"
            rdsPdvObj.Name = "ds_racun_a4_dt_racun_a4_porez"
            '
            Dim RacunTipFiskalizacije As Enum_TIP_FISKALIZACIJE = mod_fiskalizacija_IS_RACUN_FOR_FISKALIZACIJA(InObj)
            '
            'Assign Data Source objects:
            rdsMainObj.Value = InObj.StavkeRacunaDTable_Fisk2
            ' The VAT breakdown table goes to the "porez" dataset. Its columns are captioned by
            ' the GRID_HEADER_POREZ and GRID_HEADER_OSNOVICA parameters near the end.
            rdsPdvObj.Value = InObj.PDV_DTable
            '
            myReport.DataSources.Clear()
            ' Clearing first removes any data sources left from a report shown earlier on the same
            ' LocalReport. The two Adds then give the RDLC exactly its two datasets.
            myReport.DataSources.Add(rdsMainObj)
            myReport.DataSources.Add(rdsPdvObj)
            '---------------------------------------------------------------------------
            Dim ParamList As New List(Of ReportParameter)

            '---------------------------------------------------------------------------
            ' LOGO

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo needs both the configuration switch and a loaded bitmap. In either
                ' other case LOGO_HIDDEN is "True" and LOGO_IMAGE is not sent, so the RDLC falls
                ' back to its own default for it.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' The constructor takes a string value, so the report receives the text "True"
                    ' or "False". The third argument marks the parameter visible.
                    ParamList.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' Report parameters carry only text, so the image is encoded as JPEG bytes and
                    ' then as Base64 for the report to decode.
                    ParamList.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    ' A logo is requested but no bitmap is loaded, so the logo is hidden rather
                    ' than sent empty.
                    ParamList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                ParamList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If
            '---------------------------------------------------------------------------
            ' QRCODE - FISKALIZACIJA 

            If RacunTipFiskalizacije = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1 Then

                ' The QR code is printed only when the fiscalisation type worked out above is
                ' FISKALIZACIJA_1. The link text comes from the invoice, and the image is drawn
                ' from that text.
                Dim QRCODE_LINK As String = InObj.Get_Racun_QR_Code_Link()
                Dim printImg As Image = mod_qrcode_Get_IMAGE_FOR_PRINT_A4(QRCODE_LINK)
                '
                ParamList.Add(New ReportParameter("QRCODE_HIDDEN", False, True))
                ParamList.Add(New ReportParameter("QRCODE_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(printImg, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                ' The image has already been turned into Base64 text for the parameter, so the
                ' bitmap is no longer needed and is released here.
                printImg.Dispose()

            Else
                ' For every other fiscalisation type the QR area is hidden and QRCODE_IMAGE is not
                ' sent.
                ParamList.Add(New ReportParameter("QRCODE_HIDDEN", True, True))
            End If
            '---------------------------------------------------------------------------
            ' BARCODE
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_BARCODE = True Then

                ' The PDF417 barcode data is built from the invoice. Its var_ERROR field decides
                ' whether an image can be drawn.
                Dim BARCODE_PDF417_OBJ As cls_rest_BARCODE_PDF417 = mod_OBJECT_TO_OBJECT.mod_object_to_object_Get_BARCODE417_From_RACUN(InObj)

                ' An empty var_ERROR means the barcode data could be built. Otherwise the barcode
                ' is hidden and its caption blanked. When barcodes are switched off,
                ' STAT_HUB3_PLACANJE is not set at all.
                If BARCODE_PDF417_OBJ.var_ERROR = "" Then

                    ' The barcode text is built first, and the image is then drawn from that same
                    ' text.
                    Dim BARCODE_PDF417_text As String = BARCODE_PDF417_OBJ.Get_BarCode_Text()

                    Dim printImg As Image = BARCODE_PDF417_OBJ.Get_BarCode_Image(BARCODE_PDF417_text)
                    '
                    ParamList.Add(New ReportParameter("BARCODE_HIDDEN", False, True))
                    ParamList.Add(New ReportParameter("BARCODE_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(printImg, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                    ' The barcode bitmap is released once its JPEG bytes are encoded, just as the
                    ' QR image is above.
                    printImg.Dispose()

                    ' The payment caption is sent only together with a visible barcode image, so
                    ' the two appear or disappear together.
                    ParamList.Add(New ReportParameter("STAT_HUB3_PLACANJE", str_frmPrintA4_lbl_HUB3_PLACANJE, True))
                Else
                    ParamList.Add(New ReportParameter("STAT_HUB3_PLACANJE", "", True))
                    ParamList.Add(New ReportParameter("BARCODE_HIDDEN", True, True))
                End If

            Else
                ParamList.Add(New ReportParameter("BARCODE_HIDDEN", True, True))
            End If

            '---------------------------------------------------------------------------
            ' HEADER COMPANY INFO + KUPAC

            ParamList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))

            '
            Dim str_company As String = Get_CompanyData_MultilineString()
            ' The IBAN line is appended only when one is configured.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_IBAN <> "" Then
                ' The IBAN is added as the last line of the company block, written as the
                ' str_PRINT_IBAN caption, a colon, and the configured value.
                str_company &= vbNewLine & str_PRINT_IBAN & ": " & varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_IBAN
            End If
            '
            ParamList.Add(New ReportParameter("COMPANY_DATA", str_company, True))
            '
            ParamList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            ParamList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            ' The object type, name and multi-line address all come from configuration, not from
            ' the invoice, so they are the same on every invoice printed here.
            ParamList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))
            '
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ' When the till has no name, KASA_NAME is not sent at all and the RDLC default
                ' applies.
                ParamList.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If
            '
            If InObj.Racun_Tvrtka_ID <> -1 Then
                '
                Dim str_PostanskiBroj As String = InObj.Racun_Tvrtka_Mjesto_PostanskiBroj.ToString()
                '
                Dim KupacTexta As String
                '
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_KUPAC = "" Then
                    ' An empty configured buyer caption falls back to the built-in KUPAC label.
                    ' Any non-empty configured text replaces that label completely.
                    KupacTexta = str_frmPrintA4_lbl_KUPAC
                Else
                    KupacTexta = varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_KUPAC
                End If

                ' A Racun_Tvrtka_ID of -1 marks an invoice with no company buyer. Here a buyer
                ' exists, so its name follows the caption on a new line.
                KupacTexta &= vbNewLine & InObj.Racun_Tvrtka_Name
                ' The address line is always built, even when its parts are empty. For example,
                ' street "Main", number "5", postcode 10000 and place "Town" give "Main 5, 10000
                ' Town".
                KupacTexta &= vbNewLine & InObj.Racun_Tvrtka_Address_Name & " " & InObj.Racun_Tvrtka_Address_Number & ", " & str_PostanskiBroj & " " & InObj.Racun_Tvrtka_Mjesto_Name
                ' The OIB line and the tax number line are each added only when non-empty. A buyer
                ' with both gets two extra lines under the address; a buyer with neither gets
                ' none.
                If InObj.Racun_Tvrtka_OIB <> "" Then
                    KupacTexta &= vbNewLine & str_frmPrintA4_lbl_OIB & " " & InObj.Racun_Tvrtka_OIB
                End If
                If InObj.Racun_Tvrtka_Porezni_Broj <> "" Then
                    KupacTexta &= vbNewLine & str_frmPrintA4_lbl_POREZNI_BROJ & " " & InObj.Racun_Tvrtka_Porezni_Broj
                End If
                '
                ParamList.Add(New ReportParameter("KUPAC", KupacTexta, True))
            Else

                ' With no company buyer, the orderer's details stand in as KUPAC, but only when
                ' showing persons is enabled and a name is present.
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_OSOBA = True Then

                    ' Unlike the company branch, this text has no caption line. It starts directly
                    ' with the orderer's name, and each further field is added only when
                    ' non-empty.
                    If InObj.Racun_Narucitelj_Name <> "" Then
                        '
                        Dim KupacTexta As String
                        '
                        KupacTexta = InObj.Racun_Narucitelj_Name
                        If InObj.Racun_Narucitelj_Adresa <> "" Then
                            KupacTexta &= vbNewLine & InObj.Racun_Narucitelj_Adresa
                        End If
                        If InObj.Racun_Narucitelj_Mjesto <> "" Then
                            KupacTexta &= vbNewLine & InObj.Racun_Narucitelj_Mjesto
                        End If
                        If InObj.Racun_Narucitelj_OIB <> "" Then
                            ' The orderer's OIB uses the str_PRINT_OIB caption, while the company
                            ' buyer's OIB above uses str_frmPrintA4_lbl_OIB.
                            KupacTexta &= vbNewLine & str_PRINT_OIB & " " & InObj.Racun_Narucitelj_OIB
                        End If
                        If InObj.Racun_Narucitelj_Napomena <> "" Then
                            KupacTexta &= vbNewLine & InObj.Racun_Narucitelj_Napomena
                        End If
                        ' When persons are hidden or the orderer has no name, KUPAC is not sent
                        ' for an invoice without a company buyer, and the RDLC default shows.
                        ParamList.Add(New ReportParameter("KUPAC", KupacTexta, True))
                    End If

                End If
            End If
            '
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_OSOBA = True Then
                ' The orderer text is built again here with the same fields and order as the KUPAC
                ' variant above, but its destination is NARUCITELJ.
                If InObj.Racun_Narucitelj_Name <> "" Then
                    '
                    Dim KupacTexta As String
                    '
                    KupacTexta = InObj.Racun_Narucitelj_Name
                    If InObj.Racun_Narucitelj_Adresa <> "" Then
                        KupacTexta &= vbNewLine & InObj.Racun_Narucitelj_Adresa
                    End If
                    If InObj.Racun_Narucitelj_Mjesto <> "" Then
                        KupacTexta &= vbNewLine & InObj.Racun_Narucitelj_Mjesto
                    End If

                    If InObj.Racun_Narucitelj_OIB <> "" Then
                        KupacTexta &= vbNewLine & str_PRINT_OIB & " " & InObj.Racun_Narucitelj_OIB
                    End If
                    If InObj.Racun_Narucitelj_Napomena <> "" Then
                        KupacTexta &= vbNewLine & InObj.Racun_Narucitelj_Napomena
                    End If

                    ' With a company buyer, the orderer appears separately as NARUCITELJ. Without
                    ' one, the orderer was already placed in KUPAC above, so NARUCITELJ is blanked
                    ' and the same details are not printed twice.
                    If InObj.Racun_Tvrtka_ID <> -1 Then
                        ParamList.Add(New ReportParameter("NARUCITELJ", KupacTexta, True))
                    Else

                        ParamList.Add(New ReportParameter("NARUCITELJ", "", True))
                    End If
                End If
            End If
            '---------------------------------------------------------------------------
            ParamList.Add(New ReportParameter("BROJ_RACUNA", str_frmPrintA4_lbl_RACUN & " " & InObj.Racun_Full_Nr, True))
            ' The invoice time prints on a 24-hour clock with seconds. For example, 5 March 2024
            ' at 14:07:09 becomes "05.03.2024 14:07:09".
            ParamList.Add(New ReportParameter("NADNEVAK", str_frmPrintA4_lbl_NADNEVAK & " " & InObj.Nadnevak_Vrijeme.ToString("dd.MM.yyyy HH:mm:ss"), True))
            '
            If InObj.Nadnevak_Isporuka.Year <> 1 Then
                ' A DateTime that was never set holds year 1, the value of DateTime.MinValue. Year
                ' 1 is therefore read as "no delivery date" and the parameter is sent empty.
                ParamList.Add(New ReportParameter("DATUM_ISPORUKE", str_frmPrintA4_lbl_DATUM_ISPORUKE & " " & InObj.Nadnevak_Isporuka.ToString("dd.MM.yyyy"), True))
            Else
                ParamList.Add(New ReportParameter("DATUM_ISPORUKE", "", True))
            End If

            ' The same year-1 test decides whether there is a due date. With no due date, the
            ' parameter is not sent at all rather than sent empty.
            If InObj.Nadnevak_Dospijece.Year <> 1 Then
                ParamList.Add(New ReportParameter("DATUM_DOSPIJECA", str_frmPrintA4_lbl_DATUM_DOSPIJECA & " " & InObj.Nadnevak_Dospijece.ToString("dd.MM.yyyy"), True))
            End If
            '
            Dim str_Djelatnik As String = ""
            ' The employee name line depends on configuration, but the employee code line below is
            ' always printed.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_DJELATNIK_NAME = True Then str_Djelatnik = str_frmPrintA4_lbl_DJELATNIK & " " & InObj.Djelatnik_Name
            ' The separator is added only after a name line, so the code line never starts with a
            ' blank line when names are hidden.
            If str_Djelatnik <> "" Then str_Djelatnik &= vbNewLine
            ' When names are hidden, only the employee code line remains. For example, code "7"
            ' gives the OZNAKA caption, a space, then "7".
            str_Djelatnik &= str_frmPrintA4_lbl_OZNAKA_DJELATNIKA & " " & InObj.Djelatnik_Oznaka
            ParamList.Add(New ReportParameter("DJELATNIK", str_Djelatnik, True))
            ' Only the single payment method name is printed here. The breakdown over several
            ' payment types goes to VISE_PLACANJA below.
            ParamList.Add(New ReportParameter("PLACANJE", str_frmPrintA4_lbl_NACIN_PLACANJA & " " & InObj.Racun_Placanje_Name, True))
            '

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_NAPOMENA = True Then

                If InObj.Napomena <> "" Then
                    ' The note is printed only when the NAPOMENA option is on and the invoice has
                    ' a note. Otherwise the parameter is left out.
                    ParamList.Add(New ReportParameter("NAPOMENA", str_frmPrintA4_lbl_NAPOMENA & " " & InObj.Napomena, True))
                End If

            End If

            '
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_KOPIJA_RACUNA = True Then
                '
                If InObj.IsCopy = True Then
                    ' The copy caption needs both the option and a copy invoice. An original
                    ' invoice, or the option switched off, leaves STAT_KOPIJA_RACUNA unsent.
                    ParamList.Add(New ReportParameter("STAT_KOPIJA_RACUNA", str_frmPrintA4_lbl_KOPIJA_RACUNA, True))
                End If

            End If
            '
            If InObj.Popust <> 0 Then
                '
                Dim IzracunatiPopust As Double = InObj.Total_Bez_Popusta - InObj.Total_Ukupno
                '
                ParamList.Add(New ReportParameter("STAT_POPUST", str_frmPrintA4_lbl_POPUST, True))
                ' The discount block is filled for any non-zero Popust, negative values included.
                ' For example, totals of 125.00 without discount and 100.00 with it give a
                ' discount value of 25.00.
                ParamList.Add(New ReportParameter("STAT_IZNOS_BEZ_POPUSTA", str_frmPrintA4_lbl_IZNOS_BEZ_POPUSTA, True))
                ParamList.Add(New ReportParameter("STAT_VRIJEDNOST_POPUSTA", str_frmPrintA4_lbl_VRIJ_POPUSTA, True))

                ' The percentage gets the same format plus a sign, so a Popust of 20 prints as
                ' "20.00%".
                ParamList.Add(New ReportParameter("POPUST", InObj.Popust.ToString("####,##0.00") & "%", True))
                ParamList.Add(New ReportParameter("IZNOS_BEZ_POPUSTA", InObj.Total_Bez_Popusta.ToString("####,##0.00"), True))
                ' The discount value is derived from the two totals rather than from Popust
                ' itself, so it shows the actual difference that was charged.
                ParamList.Add(New ReportParameter("VRIJEDNOST_POPUSTA", IzracunatiPopust.ToString("####,##0.00"), True))
            End If


            '---------------------------------------------------------------------------
            ' PREPARE ZA 2023 BILL PRINT

            If InObj.Nadnevak_Dan.Year < 2023 Then
                '
                ParamList.Add(New ReportParameter("STAT_UKUPNO_MAIN", str_frmPrintA4_lbl_UKUPNO_KN, True))
                ' The year of Nadnevak_Dan picks the total layout. Before 2023 the main caption is
                ' UKUPNO_KN, and the sub total is Total_Ukupno passed through the kuna-to-euro
                ' conversion function.
                ParamList.Add(New ReportParameter("STAT_UKUPNO_SUB", str_frmPrintA4_lbl_UKUPNO_EUR, True))
                '
                ParamList.Add(New ReportParameter("UKUPNO_MAIN", InObj.Total_Ukupno.ToString("####,##0.00"), True))
                '
                Dim UKUPNO_MAIN_EURO_SUB As Double = mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(InObj.Total_Ukupno)
                '
                ParamList.Add(New ReportParameter("UKUPNO_SUB", UKUPNO_MAIN_EURO_SUB.ToString("####,##0.00"), True))
                '
            ElseIf InObj.Nadnevak_Dan.Year = 2023 Then
                '
                ParamList.Add(New ReportParameter("STAT_UKUPNO_MAIN", str_frmPrintA4_lbl_UKUPNO_EUR, True))
                ' In 2023 the captions swap. The main line uses UKUPNO_EUR, and the sub line shows
                ' Total_Ukupno converted by the euro-to-kuna function.
                ParamList.Add(New ReportParameter("STAT_UKUPNO_SUB", str_frmPrintA4_lbl_UKUPNO_KN, True))
                '
                ParamList.Add(New ReportParameter("UKUPNO_MAIN", InObj.Total_Ukupno.ToString("####,##0.00"), True))
                '
                Dim UKUPNO_MAIN_KUNA_SUB As Double = mod_KONVERZIJA_EURO_Convert_E_U_R_O___TO___K_U_N_A(InObj.Total_Ukupno)
                '
                ParamList.Add(New ReportParameter("UKUPNO_SUB", UKUPNO_MAIN_KUNA_SUB.ToString("####,##0.00"), True))
                '
            Else
                '
                ParamList.Add(New ReportParameter("STAT_UKUPNO_MAIN", str_frmPrintA4_lbl_UKUPNO_EUR, True))
                ' From 2024 on only the main total is printed. The sub caption and sub value are
                ' sent empty, so no second amount appears.
                ParamList.Add(New ReportParameter("STAT_UKUPNO_SUB", "", True))
                '
                ParamList.Add(New ReportParameter("UKUPNO_MAIN", InObj.Total_Ukupno.ToString("####,##0.00"), True))
                '
                ParamList.Add(New ReportParameter("UKUPNO_SUB", "", True))
                '
                '
            End If
            '---------------------------------------------------------------------------
            ' PREPARE ZA 2023 BILL PRINT
            ParamList.Add(New ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            ParamList.Add(New ReportParameter("STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))

            ' The VAT and base totals are sent for both layouts, whatever the U_Sustavu_PDVa flag
            ' is. Whether they show is left to the chosen RDLC.
            ParamList.Add(New ReportParameter("PDV", InObj.Total_PDV.ToString("####,##0.00"), True))
            ParamList.Add(New ReportParameter("OSNOVICA", InObj.Total_Osnovica.ToString("####,##0.00"), True))
            '---------------------------------------------------------------------------
            ' SHOW ONLY IN 2023 YEAR
            If InObj.Nadnevak_Dan.Year = 2023 Then
                ' The exchange-rate caption follows the same 2023-only test as the dual-currency
                ' totals above, so the two appear together.
                ParamList.Add(New ReportParameter("STAT_EURO_TECAJ", str_Print_EURO_TECAJ, True))
            Else
                ParamList.Add(New ReportParameter("STAT_EURO_TECAJ", "", True))
            End If
            '
            If mod_public_ROUND_DOUBLE(InObj.Total_Povratna_Naknada, 2) <> 0 Then
                '
                ParamList.Add(New ReportParameter("POV_NAK_HIDDEN", False, True))
                '
                ParamList.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
                ParamList.Add(New ReportParameter("STAT_POV_NAKNADA", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
                ' The return fee is shown when its amount, rounded to two decimals, is not zero.
                ' The grid column header is then sent as well, so the column and its total appear
                ' together.
                ParamList.Add(New ReportParameter("POV_NAKNADA", InObj.Total_Povratna_Naknada.ToString("####,##0.00"), True))
            Else
                '
                ParamList.Add(New ReportParameter("POV_NAK_HIDDEN", True, True))
                '
                ParamList.Add(New ReportParameter("GRID_HEADER_POV_NAK", "", True))
                ParamList.Add(New ReportParameter("STAT_POV_NAKNADA", "", True))
                ' With no return fee, the column and the total are hidden, and all three texts are
                ' sent empty.
                ParamList.Add(New ReportParameter("POV_NAKNADA", "", True))
            End If
            '
            '
            ParamList.Add(New ReportParameter("VISE_PLACANJA", GetPayTypesList_MultilineString(InObj), True))
            '
            ParamList.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            '
            If InObj.Fisk_fis_paragon_broj <> "" Then
                ParamList.Add(New ReportParameter("STAT_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))
                ' The receipt number caption and value are sent only when the invoice has one.
                ' Otherwise both are left to the RDLC defaults.
                ParamList.Add(New ReportParameter("PARAGON_BROJ", InObj.Fisk_fis_paragon_broj, True))
            End If
            '
            If RacunTipFiskalizacije = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1 Then
                ' For FISKALIZACIJA_1 the protective code line is always printed, even if
                ' Fisk_zastitni_kod is empty.
                ParamList.Add(New ReportParameter("ZKI", str_PRINT_ZASTITNI_KOD & " " & InObj.Fisk_zastitni_kod, True))
                '
                If InObj.Fisk_fis_jir <> "" Then
                    ParamList.Add(New ReportParameter("JIR", str_frmPrintA4_lbl_JIR & " " & InObj.Fisk_fis_jir, True))
                Else
                    ' When no JIR is stored, the JIR line still prints, with a fixed "not
                    ' available" text in place of the code.
                    ParamList.Add(New ReportParameter("JIR", str_frmPrintA4_lbl_JIR & " " & str_PRINT_JIR_NIJE_DOBAVLJIV, True))
                End If
            Else
                ParamList.Add(New ReportParameter("ZKI", "", True))
                ' Other fiscalisation types get empty ZKI and JIR texts, so neither line prints.
                ParamList.Add(New ReportParameter("JIR", "", True))
            End If
            '---------------------------------------------------------------------------
            ' INFO NAPOJNICI
            If InObj.Fisk_Nap_Iznos <> 0 Then

                ParamList.Add(New ReportParameter("STAT_IZNOS_NAPOJNICE", str_frmPrintA4_lbl_IZNOS_NAPOJNICE, True))
                ParamList.Add(New ReportParameter("STAT_PLACANJE_NAPOJNICE", str_frmPrintA4_lbl_PLACANJE_NAPOJNICE, True))

                ParamList.Add(New ReportParameter("IZNOS_NAPOJNICE", InObj.Fisk_Nap_Iznos.ToString("####,##0.00"), True))
                ' Tip details are sent only for a non-zero tip amount: the amount with two
                ' decimals and the name of the method used to pay it.
                ParamList.Add(New ReportParameter("PLACANJE_NAPOJNICE", InObj.Fisk_Nap_Placanje_Name, True))

            Else
                ParamList.Add(New ReportParameter("STAT_IZNOS_NAPOJNICE", "", True))
                ParamList.Add(New ReportParameter("STAT_PLACANJE_NAPOJNICE", "", True))

                ParamList.Add(New ReportParameter("IZNOS_NAPOJNICE", "", True))
                ' With no tip, all four tip texts are empty, so the tip block prints blank.
                ParamList.Add(New ReportParameter("PLACANJE_NAPOJNICE", "", True))
            End If
            '
            '---------------------------------------------------------------------------

            ParamList.Add(New ReportParameter("STAT_DOWN_TEXT_ALL", GetBillDownText_MultilineString(InObj), True))
            '
            If InObj.Fisk_zastitni_kod.StartsWith("X") Then
                '
                ParamList.Add(New ReportParameter("STAT_DEMO_RACUN_TEXT", str_PRINT_DEMO_RACUN_TEXT, True))
            Else
                ' A protective code starting with "X" marks a demo invoice and adds the demo text.
                ' Any other code sends the text empty.
                ParamList.Add(New ReportParameter("STAT_DEMO_RACUN_TEXT", "", True))
            End If
            '
            ' GRID HEADERS
            '
            ParamList.Add(New ReportParameter("GRID_HEADER_CIJENA", str_frmPrintA4_GRID_HEADER_CIJENA, True))
            ParamList.Add(New ReportParameter("GRID_HEADER_JMJ", str_frmPrintA4_GRID_HEADER_JMJ, True))
            ParamList.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA, True))
            ParamList.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))
            ParamList.Add(New ReportParameter("GRID_HEADER_CIJENA_BEZ_POPUSTA", str_frmPrintA4_GRID_HEADER_CIJENA_BEZ_POPUSTA, True))
            ParamList.Add(New ReportParameter("GRID_HEADER_CIJENA_OSNOVICA", str_frmPrintA4_GRID_HEADER_CIJENA_OSNOVICA, True))
            ParamList.Add(New ReportParameter("GRID_HEADER_PDV_GRUPA", str_frmPrintA4_GRID_HEADER_PDV_GRUPA, True))
            ParamList.Add(New ReportParameter("GRID_HEADER_UKUPNO_OSNOVICA", str_frmPrintA4_GRID_HEADER_UK_OSNOVICA, True))
            ParamList.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            ParamList.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            ' This header is the only grid caption built from a fixed literal, so it reads "Pop.
            ' (%)" whatever strings the other headers use.
            ParamList.Add(New ReportParameter("GRID_HEADER_POPUST", "Pop. (" & "%" & ")", True))
            ParamList.Add(New ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOL, True))
            ParamList.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))

            ' These two headers caption the tax recap grid that is fed from the PDV_DTable
            ' dataset, not the item grid.
            ParamList.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            ParamList.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))

            '
            If var_A4_OPIS_ARTIKLA_SHOW = True Then
                ' The item description and item note columns follow the module-level A4 flags, not
                ' the printer layout configuration used elsewhere in this method.
                ParamList.Add(New ReportParameter("OPIS_ARTIKLA_HIDDEN", False, True))
            Else
                ParamList.Add(New ReportParameter("OPIS_ARTIKLA_HIDDEN", True, True))
            End If
            '
            '
            If var_A4_NAPOMENA_ARTIKLA_SHOW = True Then
                ParamList.Add(New ReportParameter("NAPOMENA_ARTIKLA_HIDDEN", False, True))
            Else
                ParamList.Add(New ReportParameter("NAPOMENA_ARTIKLA_HIDDEN", True, True))
            End If
            '

            '
            ParamList.Add(New ReportParameter("FOOTER_INFO_TEXT", varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_FOOTER_A4, True))
            ' FOOTER_INFO_TEXT is the configured A4 footer and may be empty. FOOTER_TEXT is a
            ' fixed string sent on every invoice.
            ParamList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' Every name in ParamList must be defined in whichever RDLC file was chosen above.
            ' Otherwise SetParameters throws, the catch below logs it, and no parameters are
            ' applied. Parameters left out of the list, such as KASA_NAME or DATUM_DOSPIJECA when
            ' their values are absent, keep the report's own defaults.
            myReport.SetParameters(ParamList)


        Catch ex As Exception
            ' The number identifies this place in the error log.
            Call mod_log_ErrorFileWrite("744790" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region


End Module
