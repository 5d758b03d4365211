' Two procedures prepare a Microsoft ReportViewer LocalReport for A4 printing: a daily sales
' report for one selected article, and a discount report that compares totals with discount,
' without discount and their difference. Each one sets a display name from the query date range
' and points the report at an embedded RDLC file. It then replaces the data sources with a single
' named source and collects a list of ReportParameter values: logo, optional chart, company and
' object header, localized labels, formatted totals and VAT visibility. The list is applied in one
' SetParameters call at the end. Shared global configuration objects decide which optional parts
' are supplied. Any exception is caught and written to the error log with a numeric tag, so the
' caller never sees it and may get a report whose parameters were never set.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing

Partial Module mod_REPORT_A4
#Region "StandardReports"

#Region "IZVJE—TAJ_PRODAJE_ARTIKALA_PO_DANIMA"
    ''' <summary>
    ''' Builds the article-by-day report from an object that already holds the query results, the
    ''' selected article and precomputed totals. The procedure only binds and formats; it computes
    ''' no sums itself. myReport is passed ByRef and is changed in place.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA(ByRef myReport As LocalReport, ByVal tobj_Izvj_ProdajaArtiklaPoDanima As cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA)

        Try
            ' The dates use the compact yyyyMMdd form so the display name, which can serve as a
            ' default export file name, has no dots or slashes; the two dates are joined with " -
            ' ".
            myReport.DisplayName = "ProdajaArtiklaPoDanima_" & tobj_Izvj_ProdajaArtiklaPoDanima.Selected_Day_Start.ToString("yyyyMMdd") & " - " & tobj_Izvj_ProdajaArtiklaPoDanima.Selected_Day_End.ToString("yyyyMMdd")
            ' The resource name is the project prefix plus the RDLC file name, and it has to match
            ' the embedded resource exactly or the report cannot be loaded.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_ProdajaArtiklaPoDanima.rdlc"

            Dim Report_Data As New ReportDataSource
            ' This name must equal the dataset name declared inside the RDLC, otherwise the report
            ' cannot find its rows.
            Report_Data.Name = "ds_izvj_ProdajaArtiklaPoDanima_dt_izvj_ProdajaArtiklaPoDanima"
            ' The DataView is bound rather than the table, so the view's sort and filter decide
            ' which rows are printed and in what order; GRID_COUNT below reads the same view, so
            ' the printed count matches the printed rows.
            Report_Data.Value = tobj_Izvj_ProdajaArtiklaPoDanima.ResultDView
            ' Clearing first matters because the same LocalReport instance may have been used
            ' before, and a leftover data source from another report would otherwise stay
            ' attached.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(Report_Data)

            'Report Includes Company Logo
            Dim ReportParameters_list As New List(Of ReportParameter)

            ' The logo is sent only when the option is on and a bitmap is loaded. In every other
            ' case only LOGO_HIDDEN="True" is added and LOGO_IMAGE is not supplied, so the RDLC's
            ' own default for that parameter is used.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ReportParameters_list.Add(New ReportParameter("LOGO_HIDDEN", "False", True))
                    ' Report parameters carry only strings, so the bitmap is encoded to JPEG bytes
                    ' and then passed as Base64 text.
                    ReportParameters_list.Add(New ReportParameter("LOGO_IMAGE", System.Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    'logo is OFF
                    ReportParameters_list.Add(New ReportParameter("LOGO_HIDDEN", "True", True))
                End If
            Else
                'logo is OFF
                ReportParameters_list.Add(New ReportParameter("LOGO_HIDDEN", "True", True))
            End If

            'append CHART where X-days in report, Y-turnover in chart
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 = True Then

                ' The chart is drawn only when the A4 chart option is enabled. Otherwise
                ' GRAPH_HIDDEN="True" is sent and GRAPH_IMAGE is left to its RDLC default.
                Dim obj_rr_chart_Graf As New cls_rest_REPORT_CHART_IMAGE

                ' This renders an 800 by 216 column chart from the result rows, with column rz_dan
                ' on the X axis and TOTAL on the Y axis; the last argument is the format used for
                ' value labels.
                Dim var_Chart_Graf_IMG As System.Drawing.Image = obj_rr_chart_Graf.GetReport_COLUMN(800, 216, _
                                     tobj_Izvj_ProdajaArtiklaPoDanima.ResultDTable, tobj_Izvj_ProdajaArtiklaPoDanima.ResultDView, _
                                     "rz_dan", "TOTAL", "<DATA_VALUE:###,0.00>")

                ' GRAPH_HIDDEN is sent as the text "False" because every parameter value here is a
                ' string, including visibility flags.
                ReportParameters_list.Add(New ReportParameter("GRAPH_HIDDEN", "False", True))
                ' As with the logo, the chart image goes through JPEG bytes into a Base64 string
                ' parameter.
                ReportParameters_list.Add(New ReportParameter("GRAPH_IMAGE", System.Convert.ToBase64String(mod_PUBLIC_FUNCTIONS.mod_public_Convert_Image_To_ByteArray(var_Chart_Graf_IMG, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                ' Once the Base64 string exists the bitmap is no longer needed, so its GDI
                ' resources are released right away instead of waiting for garbage collection.
                var_Chart_Graf_IMG.Dispose()
            Else
                'graph is OFF
                ReportParameters_list.Add(New ReportParameter("GRAPH_HIDDEN", "True", True))
            End If

            '### COMPANY NAME
            ReportParameters_list.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            '### COMPANY DATA
            ReportParameters_list.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))

            '### MAIN LABEL with SUBJECT TYPE
            ReportParameters_list.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            '### MAIN LABEL with SUBJECT NAME
            ReportParameters_list.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            '### COMPANY ADDRESS
            ReportParameters_list.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            'only print time if setup
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' PRINT_TIME is always supplied. It carries a label plus the current local time
                ' when the option is on, and an empty string otherwise, so the report never
                ' depends on a default for it.
                ReportParameters_list.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                ' An empty value leaves the print-time field blank without needing a separate
                ' hidden flag.
                ReportParameters_list.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            '### MAIN LABEL 
            ReportParameters_list.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_PROD_ARTIKLA_PO_DANIMA, True))
            '### SYSTEM NAME (if exists) 
            If var_Print_SYSTEM_NAME <> "" Then
                ' SYSTEM_NAME is added only when a system name is set; when it is empty the
                ' parameter is omitted and the RDLC default applies.
                ReportParameters_list.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            '### KASA NAME
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ' KASA_NAME follows the same pattern as SYSTEM_NAME: it is supplied only for a
                ' non-empty name and is otherwise left to the RDLC default.
                ReportParameters_list.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If
            '### TIME INTERVAL
            ReportParameters_list.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD & " " & tobj_Izvj_ProdajaArtiklaPoDanima.Selected_Day_Start.ToString("dd.MM.yyyy") & " - " & tobj_Izvj_ProdajaArtiklaPoDanima.Selected_Day_End.ToString("dd.MM.yyyy"), True))

            '### LABELS, MAIN PARENT
            '    lbl_STAT_PODACI_O_ARTIKLU
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_PODACI_O_ARTIKLU", str_frmPrintA4_lbl_PODACI_O_ARTIKLU, True))
            ' The LBL_STAT_* parameters are static captions taken from localized strings, while
            ' the matching LBL_* parameters further down carry the selected article's values.
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_NAZIV_ARTIKLA", str_frmPrintA4_lbl_NAZIV_ARTIKLA, True))
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_SIFRA", str_frmPrintA4_lbl_SIFRA, True))
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_JMJ", str_frmPrintA4_lbl_JMJ, True))
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_CIJENA", str_frmPrintA4_lbl_CIJENA, True))
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_GRUPA_ARTIKALA", str_frmPrintA4_lbl_GRUPA_ARTIKALA, True))
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_KATEGORIJA", str_frmPrintA4_lbl_KATEGORIJA, True))
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_GRUPA_PDV", str_frmPrintA4_lbl_GRUPA_PDV, True))


            'with Selected article data:
            '### NAME of SELECTED ARTICLE
            ReportParameters_list.Add(New ReportParameter("LBL_NAZIV_ARTIKLA", tobj_Izvj_ProdajaArtiklaPoDanima.Selected_Article.naziv, True))

            '### SIFRA SELECTED ARTICLE
            ReportParameters_list.Add(New ReportParameter("LBL_SIFRA", tobj_Izvj_ProdajaArtiklaPoDanima.Selected_Article.sifra, True))
            '### JMJ SELECTED ARTICLE
            ReportParameters_list.Add(New ReportParameter("LBL_JMJ", tobj_Izvj_ProdajaArtiklaPoDanima.Selected_Article.jmj, True))
            '### CIJENA SELECTED ARTICLE
            ReportParameters_list.Add(New ReportParameter("LBL_CIJENA", tobj_Izvj_ProdajaArtiklaPoDanima.Selected_Article.cijena_mpc_1.ToString("####,##0.00"), True))

            '### KATEGORIJA SELECTED ARTICLE
            ReportParameters_list.Add(New ReportParameter("LBL_KATEGORIJA", tobj_Izvj_ProdajaArtiklaPoDanima.Selected_Article.Kategorija_Name, True))
            '### GRUPA ARTIKALA
            ReportParameters_list.Add(New ReportParameter("LBL_GRUPA_ARTIKALA", tobj_Izvj_ProdajaArtiklaPoDanima.Selected_Article.grupa_naziv, True))
            ' All article fields come from Selected_Article, so that object has to be set before
            ' this call. If it is Nothing, the exception lands in the Catch block and no
            ' parameters are applied.
            ReportParameters_list.Add(New ReportParameter("LBL_GRUPA_PDV", tobj_Izvj_ProdajaArtiklaPoDanima.Selected_Article.pdv_naziv, True))

            'GRID
            ReportParameters_list.Add(New ReportParameter("GRID_SORT_BY", tobj_Izvj_ProdajaArtiklaPoDanima.SortBy_Description, True))
            ' The row count is appended to its label as text; for example, seven rows in the view
            ' give the label, a space, then "7".
            ReportParameters_list.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA & " " & tobj_Izvj_ProdajaArtiklaPoDanima.ResultDView.Count, True))
            ' Column headers are passed as parameters so the grid captions follow the localized
            ' strings rather than fixed RDLC text.
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_NADNEVAK", str_frmPrintA4_GRID_HEADER_NADNEVAK, True))
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOLICINA, True))
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))

            '### TOTALI (FOOTER)
            '    lbl_STAT_TOT_KOLICINA
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_TOT_KOLICINA", str_frmPrintA4_lbl_KOLICINA, True))
            '    lbl_STAT_TOT_POV_NAK
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_TOT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            '    lbl_STAT_TOT_OSNOVICA
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_TOT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            '    lbl_STAT_TOT_UKUPNO
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_TOT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))

            ' Totals use the pattern "####,##0.00", so there are always two decimals and at least
            ' one integer digit. For example, 1234.5 becomes "1,234.50" and 0 becomes "0.00"; the
            ' actual group and decimal separators follow the current culture.
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_POV_NAK", tobj_Izvj_ProdajaArtiklaPoDanima.Result_Total_POV_NAK.ToString("####,##0.00"), True))
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_OSNOVICA", tobj_Izvj_ProdajaArtiklaPoDanima.Result_Total_OSNOVICA.ToString("####,##0.00"), True))
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_KOLICINA", tobj_Izvj_ProdajaArtiklaPoDanima.Result_Total_KOLICINA.ToString("####,##0.00"), True))
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_UKUPNO", tobj_Izvj_ProdajaArtiklaPoDanima.Result_Total_UKUPNO.ToString("####,##0.00"), True))

            '    lbl_STAT_TOT_PDV
            '    lbl_TOT_PDV
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' Only a business inside the VAT system shows the VAT total caption and amount.
                ReportParameters_list.Add(New ReportParameter("LBL_STAT_TOT_PDV", str_frmPrintA4_lbl_PDV, True))
                ReportParameters_list.Add(New ReportParameter("LBL_TOT_PDV", tobj_Izvj_ProdajaArtiklaPoDanima.Result_Total_PDV.ToString("####,##0.00"), True))
            Else
                'hide fields with empty string
                ReportParameters_list.Add(New ReportParameter("LBL_STAT_TOT_PDV", "", True))
                ' Outside the VAT system both the caption and the amount are sent as empty
                ' strings, which blanks the VAT footer fields.
                ReportParameters_list.Add(New ReportParameter("LBL_TOT_PDV", "", True))
            End If

            ' PDV_HIDDEN is a separate flag driven by the same setting, used by the RDLC to hide
            ' VAT elements that the empty footer strings do not cover.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = False Then
                ReportParameters_list.Add(New ReportParameter("PDV_HIDDEN", "True", True))
            Else
                ReportParameters_list.Add(New ReportParameter("PDV_HIDDEN", "False", True))
            End If

            ' In this report the footer text is always supplied, unlike the discount report, where
            ' it depends on a printer option.
            ReportParameters_list.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' All parameters are applied in a single call after the list is complete. If any
            ' earlier step throws, none of them reach the report.
            myReport.SetParameters(ReportParameters_list)
        Catch ex As Exception
            ' The numeric tag identifies this procedure in the error log; the exception text
            ' follows on the next line.
            mod_log_ErrorFileWrite("744026" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "IZVJESTAJ_POPUSTI"
    ''' <summary>
    ''' Builds the discount report from an object that already holds the tax recapitulation table
    ''' and three groups of totals: with discount, without discount, and their difference. It has no
    ''' chart, unlike the article report.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_POPUSTI(ByRef myReport As LocalReport, ByVal tobj_Izvj_Popusti As cls_izvj_Rest_POPUSTI_IZVJESTAJ)

        Try
            ' Here the two yyyyMMdd dates are joined by "-" without spaces, unlike the article
            ' report.
            myReport.DisplayName = "IzvjestajPopusta_" & tobj_Izvj_Popusti.Query_Date_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_Popusti.Query_Date_End.ToString("yyyyMMdd")
            ' The resource name must match the embedded RDLC name exactly, as in the first report.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_popusti.rdlc"

            Dim Report_Data As New ReportDataSource
            ' The data source name must match the dataset declared in Rep_izvj_popusti.rdlc.
            Report_Data.Name = "ds_izvj_popusti_dt_rekap_poreza_full"
            ' A DataTable is bound directly, so rows print in the table's own order with no view
            ' sorting or filtering.
            Report_Data.Value = tobj_Izvj_Popusti.DTable_Rekap_Poreza_FULL
            ' Removing previous data sources keeps only this report's table bound to the reused
            ' LocalReport.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(Report_Data)

            'Report Includes Company Logo
            Dim ReportParameters_list As New List(Of ReportParameter)

            ' The logo logic is identical to the article report: the image is sent only when the
            ' option is on and a bitmap is loaded.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ReportParameters_list.Add(New ReportParameter("LOGO_HIDDEN", "False", True))
                    ' The logo is JPEG-encoded and sent as Base64 text because parameter values
                    ' are strings.
                    ReportParameters_list.Add(New ReportParameter("LOGO_IMAGE", System.Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    'logo is OFF
                    ReportParameters_list.Add(New ReportParameter("LOGO_HIDDEN", "True", True))
                End If
            Else
                'logo is OFF
                ReportParameters_list.Add(New ReportParameter("LOGO_HIDDEN", "True", True))
            End If

            '### COMPANY NAME
            ReportParameters_list.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            '### COMPANY DATA
            ReportParameters_list.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))

            '### MAIN LABEL with SUBJECT TYPE
            ReportParameters_list.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            '### MAIN LABEL with SUBJECT NAME
            ReportParameters_list.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            '### COMPANY ADDRESS
            ReportParameters_list.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            'only print time if setup
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' PRINT_TIME is always present; it is blank when the option is off.
                ReportParameters_list.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                ReportParameters_list.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            '### SYSTEM NAME (if exists) 
            If var_Print_SYSTEM_NAME <> "" Then
                ' SYSTEM_NAME is omitted entirely when no system name is configured.
                ReportParameters_list.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            '### KASA NAME
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ' KASA_NAME is omitted entirely when the cash register name is empty.
                ReportParameters_list.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            '### MAIN LABEL 
            ReportParameters_list.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_IZVJESTAJ_POPUSTA, True))

            '### TIME INTERVAL
            ReportParameters_list.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Popusti.Query_Date_Start.ToString("dd.MM.yyyy") & "-" & tobj_Izvj_Popusti.Query_Date_End.ToString("dd.MM.yyyy"), True))

            '############
            '### LABELS, MAIN PARENT
            '-- IZVJE—TAJ BEZ POPUSTA
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_IZVJESTAJ_BEZ_POPUSTA", str_frmPrintA4_lbl_IZVJESTAJ_BEZ_POPUSTA, True))
            '-- IZVJE—TAJ SA POPUSTOM
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_IZVJESTAJ_SA_POPUSTOM", str_frmPrintA4_lbl_IZVJESTAJ_SA_POPUSTOM, True))
            '-- IZVJE—TAJ RAZLIKA
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_IZVJESTAJ_RAZLIKE", str_frmPrintA4_lbl_IZVJESTAJ_RAZLIKE, True))

            ' Unlike the article report, the VAT caption here is supplied regardless of the VAT
            ' setting; only PDV_HIDDEN below controls VAT visibility.
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            ReportParameters_list.Add(New ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            '#### feed DATA ############
            'TOTAL with POPUST
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_SA_POP_POV_NAK", tobj_Izvj_Popusti.Total_SA_POPUSTOM_PovNak.ToString("####,##0.00"), True))
            ' The values are formatted here but not calculated. For example, a base amount of 100
            ' gives "100.00", and the same two-decimal pattern is used across all three total
            ' groups.
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_SA_POP_OSNOVICA", tobj_Izvj_Popusti.Total_SA_POPUSTOM_Osnovica.ToString("####,##0.00"), True))
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_SA_POP_PDV", tobj_Izvj_Popusti.Total_SA_POPUSTOM_PDV.ToString("####,##0.00"), True))
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_SA_POP_TOTAL", tobj_Izvj_Popusti.Total_SA_POPUSTOM_Ukupno.ToString("####,##0.00"), True))
            'TOTAL without POPUST
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_BEZ_POP_POV_NAK", tobj_Izvj_Popusti.Total_BEZ_POPUSTA_PovNak.ToString("####,##0.00"), True))
            ' The without-discount totals fill the same four columns as the with-discount group:
            ' return fee, base, VAT and total.
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_BEZ_POP_OSNOVICA", tobj_Izvj_Popusti.Total_BEZ_POPUSTA_Osnovica.ToString("####,##0.00"), True))
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_BEZ_POP_PDV", tobj_Izvj_Popusti.Total_BEZ_POPUSTA_PDV.ToString("####,##0.00"), True))
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_BEZ_POP_TOTAL", tobj_Izvj_Popusti.Total_BEZ_POPUSTA_Ukupno.ToString("####,##0.00"), True))

            'TOTAL RAZLIKA
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_RAZLIKA_POV_NAK", tobj_Izvj_Popusti.Total_RAZLIKA_PovNak.ToString("####,##0.00"), True))
            ' The difference values come precomputed from the report object; no subtraction
            ' happens in this procedure.
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_RAZLIKA_OSNOVICA", tobj_Izvj_Popusti.Total_RAZLIKA_Osnovica.ToString("####,##0.00"), True))
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_RAZLIKA_PDV", tobj_Izvj_Popusti.Total_RAZLIKA_PDV.ToString("####,##0.00"), True))
            ReportParameters_list.Add(New ReportParameter("LBL_TOT_RAZLIKA_TOTAL", tobj_Izvj_Popusti.Total_RAZLIKA_Ukupno.ToString("####,##0.00"), True))

            ' These headers caption the columns of the bound tax recapitulation table.
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            ReportParameters_list.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))

            ' PDV_HIDDEN is the only VAT switch in this report: "True" outside the VAT system and
            ' "False" inside it.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = False Then
                ReportParameters_list.Add(New ReportParameter("PDV_HIDDEN", "True", True))
            Else
                ReportParameters_list.Add(New ReportParameter("PDV_HIDDEN", "False", True))
            End If

            ' FOOTER_TEXT is supplied only when this printer option is on. Otherwise the parameter
            ' is omitted and the RDLC default applies.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                ReportParameters_list.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All collected parameters are applied at once; an exception before this point means
            ' none of them are set.
            myReport.SetParameters(ReportParameters_list)
        Catch ex As Exception
            ' This log tag identifies failures from the discount report, and the full exception
            ' text is written after it.
            mod_log_ErrorFileWrite("10340004" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#End Region

End Module
