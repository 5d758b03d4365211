' Fills a Microsoft Reporting LocalReport for A4 printing, either as a program start log list for
' a date range or as a single ponuda document. Each routine picks the embedded RDLC, binds one
' data view under the dataset name that RDLC expects, and builds a list of ReportParameter values.
' The values come from module-wide configuration, the company logo bitmap, label strings and the
' source object, and all of them go in through one SetParameters call at the end. The order is
' fixed: the report definition is chosen first, then the data source, then the parameters. Any
' exception is written to the error log with a numeric tag and is not rethrown, so the caller can
' be left with a partly configured report.
Imports Microsoft.Reporting.WinForms
Imports BarcodeControl
Imports System.Drawing.Printing
Partial Module mod_REPORT_A4

#Region "    NAME     REPORT_PATHS"

#End Region

#Region "LISTS"

    ''' <summary>
    ''' Fills myReport from a cls_ser_POKRETANJE_PROGRAMA whose ResultDView holds the rows already
    ''' selected and sorted elsewhere. Only its date range and SortBy_Description feed the header
    ''' parameters.
    ''' </summary>
    Public Sub CreateListReport_MANAG_START_LOG(ByRef myReport As LocalReport, tobj_Man_PokretanjePrograma As cls_ser_POKRETANJE_PROGRAMA)
        Try
            ' The dates become compact parts of the display name, so a range of 1 March to 31
            ' March 2024 gives "PokretanjePrograma_20240301 - 20240331".
            myReport.DisplayName = "PokretanjePrograma" & "_" & tobj_Man_PokretanjePrograma.Selected_Day_Start.ToString("yyyyMMdd") & " - " & tobj_Man_PokretanjePrograma.Selected_Day_End.ToString("yyyyMMdd")
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_manag_PokretanjePrograma.rdlc"

            Dim ReportDataSource1 As New ReportDataSource
            ' This must match the dataset name inside the RDLC character for character, or the
            ' report finds no data for its table.
            ReportDataSource1.Name = "ds_manag_PokretanjePrograma_dt_manag_PokretanjePrograma" ' Name of DataSet in RDLC
            ReportDataSource1.Value = tobj_Man_PokretanjePrograma.ResultDView
            ' Clearing first stops a LocalReport that is used more than once from keeping an
            ' earlier report's data source next to this one.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(ReportDataSource1)

            Dim paramList As New List(Of ReportParameter)

            ' LOGO_HIDDEN is False only when the logo option is on and a bitmap is loaded. The
            ' image travels as a Base64 JPEG string because a report parameter carries text, and
            ' in every other case only the hidden flag is sent.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' The third constructor argument marks each parameter as visible. It is True
                    ' everywhere in this module.
                    paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(False), True))
                    paramList.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_PUBLIC_FUNCTIONS.mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
                End If
            Else
                paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
            End If
            paramList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            paramList.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            paramList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            paramList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            paramList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))
            ' PRINT_TIME is always supplied, as an empty string when the option is off, with the
            ' timestamp taken when the report is built.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                paramList.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                paramList.Add(New ReportParameter("PRINT_TIME", "", True))
            End If
            paramList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_MANAG_POKRETANJE_PROGRAMA, True))

            ' SYSTEM_NAME and KASA_NAME are added only when their source text is not empty;
            ' otherwise the parameter is left unset.
            If var_Print_SYSTEM_NAME <> "" Then
                paramList.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                paramList.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            paramList.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD & " " & tobj_Man_PokretanjePrograma.Selected_Day_Start.ToString("dd.MM.yyyy") & " - " & tobj_Man_PokretanjePrograma.Selected_Day_End.ToString("dd.MM.yyyy"), True))
            paramList.Add(New ReportParameter("GRID_SORT_BY", tobj_Man_PokretanjePrograma.SortBy_Description, True))
            ' The count is taken from the same view that is bound as the data source, so the
            ' printed row count matches the rows in the table.
            paramList.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA & " " & tobj_Man_PokretanjePrograma.ResultDView.Count, True))

            paramList.Add(New ReportParameter("GRID_HEADER_NADNEVAK", str_frmPrintA4_GRID_HEADER_NADNEVAK, True))
            paramList.Add(New ReportParameter("GRID_HEADER_START_LOG_DATE", str_frmPrintA4_GRID_HEADER_START_LOG_DATE, True))
            paramList.Add(New ReportParameter("GRID_HEADER_START_LOG_TIME", str_frmPrintA4_GRID_HEADER_START_LOG_TIME, True))


            ' FOOTER_TEXT is sent only when this option is on, unlike the offer report, which
            ' always sends it.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                paramList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            myReport.SetParameters(paramList)
        Catch ex As Exception
            ' The numeric prefix marks this routine in the error log.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("744037" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Fills myReport for one ponuda. The printed header fields and the item rows come from a
    ''' converted copy, while the barcode and the currency totals are read from InObj itself.
    ''' </summary>
    Public Sub CreateListReport_MANAG_PONUDA(ByRef myReport As LocalReport, ByVal InObj As cls_man_PONUDA_Item)
        Try
            ' obj is the form of the ponuda prepared for A4 printing. Its Stavke_Ponuda_DView
            ' becomes the report's table rows.
            Dim obj As cls_man_PONUDA_Item = mod_object_to_object_Get_PONUDA_FOR_A4_PRINT_From_PONUDA(InObj)
            ' Lets the RDLC load images from outside the report definition.
            myReport.EnableExternalImages = True
            myReport.DisplayName = "Ponuda" & "_" & obj.Broj
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_manag_Ponuda.rdlc"

            Dim ReportDataSource1 As New ReportDataSource
            ' Must match the dataset name defined in Rep_manag_Ponuda.rdlc.
            ReportDataSource1.Name = "ds_manag_Ponuda_dt_manag_Ponuda" ' Name of DataSet in RDLC
            ReportDataSource1.Value = obj.Stavke_Ponuda_DView

            myReport.DataSources.Clear()
            myReport.DataSources.Add(ReportDataSource1)

            Dim paramList As New List(Of ReportParameter)

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(False), True))
                    paramList.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_PUBLIC_FUNCTIONS.mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
                End If
            Else
                paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
            End If
            ' When the barcode option is on, the barcode object is built from InObj. If its
            ' var_ERROR is empty, the text is encoded to an image and sent as a Base64 JPEG
            ' together with its caption; if not, the caption is blank and the barcode is hidden.
            ' With the option off, only BARCODE_HIDDEN is sent.
            If varConfig_IZGLED_PONUDE.var_CONFIG_Printer_SHOW_IMAGE_BARCODE Then
                'ponuda ima pdf417 barcode za placanje
                'GENERIRANJE BARCODE417 HUB3A CODE______START
                Dim LocObj_BarcodeHUB3A As cls_rest_BARCODE_PDF417 = mod_OBJECT_TO_OBJECT.mod_object_to_object_Get_BARCODE417_From_PONUDA(InObj)
                If LocObj_BarcodeHUB3A.var_ERROR = "" Then
                    Dim LocBarCodeText As String = LocObj_BarcodeHUB3A.Get_BarCode_Text
                    Dim LocBarCode_image As System.Drawing.Image = LocObj_BarcodeHUB3A.Get_BarCode_Image(LocBarCodeText)
                    paramList.Add(New ReportParameter("BARCODE_HIDDEN", CStr(False), True))
                    paramList.Add(New ReportParameter("BARCODE_IMAGE", Convert.ToBase64String(mod_PUBLIC_FUNCTIONS.mod_public_Convert_Image_To_ByteArray(LocBarCode_image, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                    ' The image has already been copied into the Base64 string, so it is disposed
                    ' here to release its GDI resources.
                    LocBarCode_image.Dispose()

                    paramList.Add(New ReportParameter("STAT_HUB3_PLACANJE", str_frmPrintA4_lbl_HUB3_PLACANJE, True))
                Else
                    paramList.Add(New ReportParameter("STAT_HUB3_PLACANJE", "", True))
                    paramList.Add(New ReportParameter("BARCODE_HIDDEN", CStr(True), True))
                End If
                'GENERIRANJE BARCODE417 HUB3A CODE______END
            Else
                paramList.Add(New ReportParameter("BARCODE_HIDDEN", CStr(True), True))
            End If

            paramList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))

            Dim STR_CompanyData As String = Get_CompanyData_MultilineString()
            ' An IBAN line is appended to the company block only when an IBAN is configured.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_IBAN <> "" Then
                STR_CompanyData = STR_CompanyData & vbNewLine & str_PRINT_IBAN & ": " & varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_IBAN
            End If
            paramList.Add(New ReportParameter("COMPANY_DATA", STR_CompanyData, True))

            paramList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            paramList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            paramList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))
            ' A Tvrtka_ID of -1 means no buyer company, and then KUPAC is not sent at all.
            ' Otherwise it has four lines: the label, the name, "street number, postal code place"
            ' and the OIB line.
            If obj.Tvrtka_ID <> -1 Then
                'formiranje kupac adress stringa
                Dim str_adress_mjesto_posta As String = obj.Tvrtka_Mjesto_PostanskiBroj
                Dim KupacString As String = str_frmPrintA4_lbl_KUPAC
                KupacString = KupacString & vbNewLine & obj.Tvrtka_Name
                KupacString = KupacString & vbNewLine & obj.Tvrtka_Address_Name & " " & obj.Tvrtka_Address_Number & ", " & str_adress_mjesto_posta & " " & obj.Tvrtka_Mjesto_Name
                KupacString = KupacString & vbNewLine & str_frmPrintA4_OIB & " " & obj.Tvrtka_OIB
                paramList.Add(New ReportParameter("KUPAC", KupacString, True))
            End If
            If obj.Narucitelj_Name <> "" Then
                paramList.Add(New ReportParameter("OSOBA", str_PRINT_OSOBA & " " & obj.Narucitelj_Name, True))
            End If
            ' The title before the number depends on the configured value. 0 gives
            ' str_Report_Title_PONUDA, 1 gives str_Report_Title_NALOG and 2 gives
            ' str_Report_Title_DOSTAVNICA. Any other value falls back to the PONUDA title.
            If varConfig_IZGLED_PONUDE.var_CONFIG_Printer_NAZIV_DOKUMENTA = 0 Then
                paramList.Add(New ReportParameter("BROJ_PONUDE", str_Report_Title_PONUDA & " " & obj.Broj, True))
            ElseIf varConfig_IZGLED_PONUDE.var_CONFIG_Printer_NAZIV_DOKUMENTA = 1 Then
                paramList.Add(New ReportParameter("BROJ_PONUDE", str_Report_Title_NALOG & " " & obj.Broj, True))
            ElseIf varConfig_IZGLED_PONUDE.var_CONFIG_Printer_NAZIV_DOKUMENTA = 2 Then
                paramList.Add(New ReportParameter("BROJ_PONUDE", str_Report_Title_DOSTAVNICA & " " & obj.Broj, True))
            Else
                paramList.Add(New ReportParameter("BROJ_PONUDE", str_Report_Title_PONUDA & " " & obj.Broj, True))
            End If
            ' The date is printed as day.month.year, so 5 March 2024 becomes "05.03.2024".
            paramList.Add(New ReportParameter("NADNEVAK", str_frmPrintA4_lbl_NADNEVAK & " " & obj.Nadnevak.ToString("dd.MM.yyyy"), True))


            paramList.Add(New ReportParameter("DJELATNIK", str_frmPrintA4_lbl_DJELATNIK & " " & obj.Djelatnik_Name, True))

            ' NAPOMENA is sent only when the option is on and the note is not empty.
            If varConfig_IZGLED_PONUDE.var_CONFIG_Printer_SHOW_NAPOMENA Then
                If obj.Napomena <> "" Then
                    paramList.Add(New ReportParameter("NAPOMENA", obj.Napomena, True))
                End If
            End If

            ' The discount block appears only for a non-zero Popust. Its value is derived as the
            ' total before the discount minus the final total, so 1000.00 and 900.00 give 100.00.
            ' The format groups thousands and keeps two decimals using the current culture's
            ' separators, so 1234.5 prints as 1,234.50 under an English culture.
            If obj.Popust <> 0 Then
                Dim LocPopust As Double = obj.Tot_Bez_Popusta - obj.Tot_Ukupno 'Vrijednost Popusta
                paramList.Add(New ReportParameter("STAT_POPUST", str_frmPrintA4_lbl_POPUST, True))
                paramList.Add(New ReportParameter("STAT_IZNOS_BEZ_POPUSTA", str_frmPrintA4_lbl_IZNOS_BEZ_POPUSTA, True))
                paramList.Add(New ReportParameter("STAT_VRIJEDNOST_POPUSTA", str_frmPrintA4_lbl_VRIJ_POPUSTA, True))

                paramList.Add(New ReportParameter("POPUST", obj.Popust.ToString("####,##0.00") & "%", True))
                paramList.Add(New ReportParameter("IZNOS_BEZ_POPUSTA", obj.Tot_Bez_Popusta.ToString("####,##0.00"), True))
                paramList.Add(New ReportParameter("VRIJEDNOST_POPUSTA", LocPopust.ToString("####,##0.00"), True))
            End If

            ' Outside the PDV system, the PDV caption and value are both sent as empty strings
            ' instead of being left out.
            If obj.Is_Ponuda_U_SUSTAVU_PDV Then
                paramList.Add(New ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
                paramList.Add(New ReportParameter("PDV", obj.Tot_PDV.ToString("####,##0.00"), True))
            Else
                paramList.Add(New ReportParameter("STAT_PDV", "", True))
                paramList.Add(New ReportParameter("PDV", "", True))
            End If
            ' OSNOVICA is always sent, whether or not the ponuda is in the PDV system.
            paramList.Add(New ReportParameter("STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            paramList.Add(New ReportParameter("OSNOVICA", obj.Tot_Osnovica.ToString("####,##0.00"), True))

            ' The currency block depends on the year of InObj's date, and it uses InObj's total,
            ' not obj's. Before 2023 the main line has the KN label and the sub line is converted
            ' to euro. In 2023 the main line has the EUR label and the sub line is converted to
            ' kuna. From 2024 on, only the EUR main line is filled and the sub caption and value
            ' are blank.
            If InObj.Nadnevak.Year < 2023 Then
                paramList.Add(New ReportParameter("STAT_UKUPNO_MAIN", str_frmPrintA4_lbl_UKUPNO_KN, True))
                paramList.Add(New ReportParameter("STAT_UKUPNO_SUB", str_frmPrintA4_lbl_UKUPNO_EUR, True))
                paramList.Add(New ReportParameter("UKUPNO_MAIN", InObj.Tot_Ukupno.ToString("####,##0.00"), True))
                '------------------konverzija_euro---start
                Dim local_UKUPANO_EURO As Double = mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(InObj.Tot_Ukupno)
                paramList.Add(New ReportParameter("UKUPNO_SUB", local_UKUPANO_EURO.ToString("####,##0.00"), True))

            ElseIf InObj.Nadnevak.Year = 2023 Then
                paramList.Add(New ReportParameter("STAT_UKUPNO_MAIN", str_frmPrintA4_lbl_UKUPNO_EUR, True))
                paramList.Add(New ReportParameter("STAT_UKUPNO_SUB", str_frmPrintA4_lbl_UKUPNO_KN, True))
                paramList.Add(New ReportParameter("UKUPNO_MAIN", InObj.Tot_Ukupno.ToString("####,##0.00"), True))
                '------------------konverzija_euro---start
                Dim local_UKUPANO_KUNA As Double = mod_KONVERZIJA_EURO_Convert_E_U_R_O___TO___K_U_N_A(InObj.Tot_Ukupno)
                paramList.Add(New ReportParameter("UKUPNO_SUB", local_UKUPANO_KUNA.ToString("####,##0.00"), True))
            Else
                paramList.Add(New ReportParameter("STAT_UKUPNO_MAIN", str_frmPrintA4_lbl_UKUPNO_EUR, True))
                paramList.Add(New ReportParameter("STAT_UKUPNO_SUB", "", True))
                paramList.Add(New ReportParameter("UKUPNO_MAIN", InObj.Tot_Ukupno.ToString("####,##0.00"), True))
                paramList.Add(New ReportParameter("UKUPNO_SUB", "", True))

            End If

            'grid
            paramList.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_NAZIV_ARTIKLA, True))
            paramList.Add(New ReportParameter("GRID_HEADER_POPUST", str_frmPrintA4_GRID_HEADER_POPUST, True))
            paramList.Add(New ReportParameter("GRID_HEADER_CIJENA_BEZ_POPUSTA", str_frmPrintA4_GRID_HEADER_CIJENA_BEZ_POPUSTA, True))
            paramList.Add(New ReportParameter("GRID_HEADER_CIJENA_VPC", str_frmPrintA4_GRID_HEADER_VPC_CIJENA, True))
            paramList.Add(New ReportParameter("GRID_HEADER_CIJENA_MPC", str_frmPrintA4_GRID_HEADER_CIJENA_MPC, True))
            paramList.Add(New ReportParameter("GRID_HEADER_PDV_GRUPA", str_frmPrintA4_GRID_HEADER_PDV_GRUPA, True))
            paramList.Add(New ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOLICINA, True))
            paramList.Add(New ReportParameter("GRID_HEADER_IZNOS_VPC", str_frmPrintA4_GRID_HEADER_IZNOS_VPC, True))
            paramList.Add(New ReportParameter("GRID_HEADER_IZNOS_MPC", str_frmPrintA4_GRID_HEADER_IZNOS_MPC, True))

            ' PDV_HIDDEN follows the same Is_Ponuda_U_SUSTAVU_PDV test as the PDV totals, so the
            ' PDV columns and the PDV sum are shown or hidden together.
            If obj.Is_Ponuda_U_SUSTAVU_PDV Then
                paramList.Add(New ReportParameter("PDV_HIDDEN", CStr(False), True))
            Else
                paramList.Add(New ReportParameter("PDV_HIDDEN", CStr(True), True))
            End If

            ' Up to three closing texts are joined, each followed by a line break, and empty ones
            ' are skipped. Trim then removes the trailing break, so "A", "" and "C" give "A", a
            ' line break and "C".
            Dim STR_ZAVRSNI_TEXT_1_2_3 As String = ""
            If varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_1 <> "" Then
                STR_ZAVRSNI_TEXT_1_2_3 = STR_ZAVRSNI_TEXT_1_2_3 & varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_1 & vbNewLine
            End If
            If varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_2 <> "" Then
                STR_ZAVRSNI_TEXT_1_2_3 = STR_ZAVRSNI_TEXT_1_2_3 & varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_2 & vbNewLine
            End If
            If varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_3 <> "" Then
                STR_ZAVRSNI_TEXT_1_2_3 = STR_ZAVRSNI_TEXT_1_2_3 & varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_3 & vbNewLine
            End If
            STR_ZAVRSNI_TEXT_1_2_3 = STR_ZAVRSNI_TEXT_1_2_3.Trim
            ' If all three closing texts are empty, STAT_DOWN_TEXT_ALL is left unset.
            If STR_ZAVRSNI_TEXT_1_2_3 <> "" Then
                paramList.Add(New ReportParameter("STAT_DOWN_TEXT_ALL", STR_ZAVRSNI_TEXT_1_2_3, True))
            End If
            ' The configured A4 footer is sent only when it is not empty. The fixed FOOTER_TEXT
            ' below is always sent.
            If varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_FOOTER_A4 <> "" Then
                paramList.Add(New ReportParameter("STAT_FOOTER_TEXT", varConfig_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_FOOTER_A4, True))
            End If
            ' This caption is sent on every ponuda print, whatever the configuration.
            paramList.Add(New ReportParameter("STAT_OVO_NIJE_FISK_RACUN", str_PRINT_OVO_NIJE_FISKALIZIRANI_RACUN, True))
            paramList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            myReport.SetParameters(paramList)
        Catch ex As Exception
            ' The numeric prefix marks this routine in the error log.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("74710912" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Module
