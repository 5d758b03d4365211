' Prepares an A4 financial report, broken down by kasa and payment type, on a LocalReport that the
' caller passes in. The caller must first fill a cls_izvj_Fin_KASE_PLACANJA object with the result
' tables and totals. The method then sets the report's display name and RDLC resource, binds four
' tables to named datasets, and builds the parameter list from that object, the global
' configuration objects and the localized label strings. Printer and fiscal settings decide
' whether the logo, the two charts, the VAT columns, the print time and the footer appear. Nothing
' is rendered here; the method only leaves the report ready for the caller to show or print.
Partial Module mod_REPORT_A4

#Region "IZVJ FINANCIJSKI"


#Region "IZVJ FINANCIJSKI PO KASAMA_PLACANJA"

    ''' <summary>
    ''' Works only by changing the passed report and returns nothing. Any exception is caught and
    ''' written to the error log, so the caller gets no signal. In that case the report may be half
    ''' configured: it could have new data sources but no parameters. Both
    ''' tobj_Izvj_Fin_Po_Kasama_Placanja and its PoVrstamaPlacanjaObj must be non-null; otherwise
    ''' the first property access throws and is only logged.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_FIN_PO_KASAMA_PLACANJA(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport,
                                            ByVal tobj_Izvj_Fin_Po_Kasama_Placanja As cls_izvj_Fin_KASE_PLACANJA)
        Try

            ' The display name becomes the suggested file name on export. A daily report gets one
            ' eight-digit yyyyMMdd stamp, and a period report gets start and end stamps joined by
            ' a hyphen. If enum_PeriodType is neither DNEVNO nor PERIOD, the DisplayName the
            ' report already had is kept.
            If tobj_Izvj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                myReport.DisplayName = "FinancijskoIzvjesce_PoKasamaPlacanja_" & tobj_Izvj_Fin_Po_Kasama_Placanja.SelectedDay.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                myReport.DisplayName = "FinancijskoIzvjesce_PoKasamaPlacanja_Detaljno_" & tobj_Izvj_Fin_Po_Kasama_Placanja.SelectedDay_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_Fin_Po_Kasama_Placanja.SelectedDay_End.ToString("yyyyMMdd")
            End If
            ' The prefix and file name must together equal the manifest name of the embedded RDLC.
            ' If they do not, the report cannot be found when it is processed.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_fin_PoKasama_Placanja.rdlc"

            Dim rds_master As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim rds_details As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim rds_takse_totals As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim rds_details_kase As New Microsoft.Reporting.WinForms.ReportDataSource

            ' LocalReport matches data sources to the report's datasets by these exact names.
            ' Renaming a dataset in the RDLC without changing the string here leaves that region
            ' without data.
            rds_master.Name = "ds_izvj_fin_PoKasamaPlacanjima_dt_izvj_fin_Detaljno_kase"
            rds_details.Name = "ds_izvj_fin_PoKasamaPlacanjima_dt_izvj_fin_Detaljno_nacini_placanja"
            rds_takse_totals.Name = "ds_izvj_fin_PoKasamaPlacanjima_dt_izvj_fin_Detaljno_rek_poreza_TOTAL"
            rds_details_kase.Name = "ds_izvj_fin_PoKasamaPlacanjima_dt_izvj_fin_Detaljno_kasePlacanja"

            rds_master.Value = tobj_Izvj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable
            rds_details.Value = tobj_Izvj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable
            rds_takse_totals.Value = tobj_Izvj_Fin_Po_Kasama_Placanja.RekapitulacijaPoreza_RAW_DTable
            ' A print option of 0 selects the raw per-kasa payment details, and any other value
            ' selects the SYSTEM table. Both tables are bound under the same dataset name, so both
            ' must supply the columns the RDLC expects.
            If varConfig_PRINT_OPTIONS.Config_FIN_KASE_PLACANJA_INDEX = 0 Then
                rds_details_kase.Value = tobj_Izvj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable
            Else
                rds_details_kase.Value = tobj_Izvj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DTable
            End If

            ' Clearing first matters when the same report object is prepared again. Without it,
            ' the data sources from the earlier call would stay next to the new ones with the same
            ' names.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rds_master)
            myReport.DataSources.Add(rds_details)
            myReport.DataSources.Add(rds_takse_totals)
            myReport.DataSources.Add(rds_details_kase)

            Dim list_report_params As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ' LOGO_IMAGE is sent only when the logo option is on and a bitmap exists. The bitmap
            ' goes as a Base64 string of its JPEG bytes. In both other cases only LOGO_HIDDEN =
            ' True is sent, and the LOGO_IMAGE parameter is left unset. The Boolean values become
            ' the strings "True" and "False" when passed to the string-valued ReportParameter
            ' constructor.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", False, True))
                    list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_IMAGE",
                                                                                        Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)),
                                                                                            True))
                Else
                    'nema logoa
                    list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                ' The logo option is off, so the logo is hidden even if a bitmap is loaded.
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
            End If

            ' Both charts are drawn at 600×600. They take labels from ks_name (per-kasa table) or
            ' np_name (payment-type table), and values from each table's TOTAL column, with values
            ' shown in the ###,0.00 format. The two chart objects are separate instances, so it
            ' does not matter which one draws which image.
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 Then
                Dim objchart_PLACANJA As New cls_rest_REPORT_CHART_IMAGE
                Dim objchart_PO_KASAMA As New cls_rest_REPORT_CHART_IMAGE
                Dim grafik_plac As Image = Nothing
                Dim grafik_kasa As Image = Nothing
                ' Only PIE gives pie charts. Any other enumGraftype value falls through to bar
                ' charts, which also take a series-label template.
                If tobj_Izvj_Fin_Po_Kasama_Placanja.enumGraftype = Enum_ChartType.PIE Then
                    grafik_plac = objchart_PLACANJA.GetReport_PIE(600, 600, tobj_Izvj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable,
                                                                      tobj_Izvj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.DefaultView,
                                                                      "np_name", "TOTAL", "<DATA_VALUE:###,0.00>")
                    grafik_kasa = objchart_PO_KASAMA.GetReport_PIE(600, 600, tobj_Izvj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable,
                                                                      tobj_Izvj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable.DefaultView,
                                                                      "ks_name", "TOTAL", "<DATA_VALUE:###,0.00>")
                Else
                    grafik_kasa = objchart_PLACANJA.GetReport_BAR(600, 600, tobj_Izvj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable,
                                                                      tobj_Izvj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable.DefaultView,
                                                                      "ks_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                    grafik_plac = objchart_PO_KASAMA.GetReport_BAR(600, 600, tobj_Izvj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable,
                                                                      tobj_Izvj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.DefaultView,
                                                                      "np_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                End If

                ' Both charts are always made visible together. The GRAPH_DJELATNICI_* pair
                ' carries the chart built from the ks_name column of Promet_PO_KASAMA_RAW_DTable,
                ' not a chart from a separate table.
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRAPH_DJELATNICI_HIDDEN", False, True))
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRAPH_PLACANJA_HIDDEN", False, True))

                ' Images cannot go into a report parameter directly. Each chart is turned into
                ' JPEG bytes and then into a Base64 string, which the RDLC image must decode.
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRAPH_DJELATNICI_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(grafik_kasa, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRAPH_PLACANJA_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(grafik_plac, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                ' After Base64 encoding the parameters hold only strings, so the chart bitmaps can
                ' be disposed at once. This frees their GDI resources without waiting for the
                ' report to render.
                If grafik_kasa IsNot Nothing Then grafik_kasa.Dispose()
                If grafik_plac IsNot Nothing Then grafik_plac.Dispose()

            Else
                ' With charts turned off, only the two HIDDEN flags are set, and the image
                ' parameters stay unset.
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRAPH_DJELATNICI_HIDDEN", True, True))
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRAPH_PLACANJA_HIDDEN", True, True))
            End If

            ' The company and object header values come from the licence configuration and the
            ' multiline helper strings, and are set the same way for every report variant.
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))

            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            ' PRINT_TIME is always sent, so the RDLC never lacks a value. When the option is off
            ' it is an empty string; otherwise it is the label followed by the current local time
            ' in dd.MM.yyyy HH:mm form.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", "", True))
            End If

            ' SYSTEM_NAME and KASA_NAME are added only when the underlying name is non-empty.
            ' Otherwise this method gives them no value at all, not even an empty one.
            If var_Print_SYSTEM_NAME <> "" Then
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            ' MAIN_LABEL, like TIME_INTERVAL below, is set only for DNEVNO or PERIOD. Any other
            ' period type leaves it unset.
            If tobj_Izvj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO, True))
            ElseIf tobj_Izvj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO, True))
            End If

            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("SUBMAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PO_KASAMA_PLACANJA, True))

            ' A daily report shows one dd.MM.yyyy date after the date label. A period report shows
            ' the start and end dates joined by "-", with no spaces.
            If tobj_Izvj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " &
                                                                               tobj_Izvj_Fin_Po_Kasama_Placanja.SelectedDay.ToString("dd.MM.yyyy"), True))
            ElseIf tobj_Izvj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " &
                                                   tobj_Izvj_Fin_Po_Kasama_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" &
                                                   tobj_Izvj_Fin_Po_Kasama_Placanja.SelectedDay_End.ToString("dd.MM.yyyy"), True))
            End If

            ' LBL_STAT_* parameters carry caption text only. The matching LBL_* parameters below
            ' carry the values, so each caption and value pair must stay in step with the layout.
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_PROMET_PO_SVIM_PLACANJIMA", str_PRINT_PROMET_PO_SVIM_PLACANJIMA, True))

            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_BROJ_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' The bill count and the first and last bill strings are passed as they are. The
            ' amounts below are formatted here, so the RDLC receives ready-made text rather than
            ' numbers.
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_BROJ_RACUNA", tobj_Izvj_Fin_Po_Kasama_Placanja.UkupanBrojRacuna, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_POCETNI_RACUN", tobj_Izvj_Fin_Po_Kasama_Placanja.PocetniRacunFull, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_ZAVRSNI_RACUN", tobj_Izvj_Fin_Po_Kasama_Placanja.ZavrsniRacunFull, True))
            ' The format "####,##0.00" adds group separators and forces at least one integer digit
            ' and two decimals, using the current culture. For example, 1234.5 becomes "1,234.50"
            ' with a comma group separator, or "1.234,50" in a culture that groups with dots, and
            ' 0 becomes "0.00".
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_POV_NAK", tobj_Izvj_Fin_Po_Kasama_Placanja.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_OSNOVICA", tobj_Izvj_Fin_Po_Kasama_Placanja.tot_OSNOVICA.ToString("####,##0.00"), True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_PDV", tobj_Izvj_Fin_Po_Kasama_Placanja.tot_PDV.ToString("####,##0.00"), True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Po_Kasama_Placanja.tot_TOTAL.ToString("####,##0.00"), True))

            ' The cash-drawer block (daily deposit and total in the kasa) is filled only for a
            ' daily report. For a period report these parameters stay unset, so the RDLC must cope
            ' with them being absent.
            If tobj_Izvj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_STANJE_GOTOVINE_U_BLAGAJNI", str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI, True))
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_DNEVNI_POLOG", str_frmPrintA4_lbl_DNEVNI_POLOG, True))
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_UKUPNO_U_KASI", str_frmPrintA4_lbl_UKUPNO_U_KASI, True))

                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_DNEVNI_POLOG", tobj_Izvj_Fin_Po_Kasama_Placanja.DnevniPolog.ToString("####,##0.00"), True))
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_UKUPNO_U_KASI", tobj_Izvj_Fin_Po_Kasama_Placanja.UkupnoUKasi.ToString("####,##0.00"), True))
            End If
            ' Section titles for the tax recap, the per-kasa turnover, the payment-type breakdown
            ' and the per-kasa payment grid follow. The datasets bound above fill the sections
            ' under these titles.
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_PROMET_PO_KASAMA", str_frmPrintA4_lbl_PROMET_PO_KASAMA, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_DET_PLACANJA", str_frmPrintA4_lbl_PROMET_PO_VRSTAMA_PLACANJA, True))

            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_PROMET_PO_KASAMA_PLACANJA", str_frmPrintA4_lbl_PROMET_PO_KASAMA_PLACANJA, True))

            ' The grid column headers come from the localized strings, so the table columns carry
            ' no fixed text in the layout.
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_KASA", str_frmPrintA4_GRID_HEADER_KASA, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_VRSTA_PLACANJA", str_frmPrintA4_GRID_HEADER_NACIN_PLACANJA, True))

            ' The VAT columns show only when the business is inside the VAT system, as given by
            ' the fiscal configuration. Otherwise PDV_HIDDEN hides them.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("PDV_HIDDEN", False, True))
            Else
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("PDV_HIDDEN", True, True))
            End If

            ' FOOTER_TEXT is added only when the option is on. Otherwise it is left unset.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                list_report_params.Add(New Microsoft.Reporting.WinForms.ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All parameters are applied in one call. If a name here does not exist in the RDLC,
            ' or a required parameter is missing, the call throws, and the exception ends up in
            ' the log through the handler below.
            myReport.SetParameters(list_report_params)

        Catch ex As Exception
            ' The numeric prefix marks this method in the error log, and the full exception text
            ' follows it on a new line.
            mod_log_ErrorFileWrite("10340001" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#End Region

End Module
