Option Explicit On
Imports System
Imports System.Data.Common
Imports System.Data.SqlClient

Imports ReportDesigner
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Module mod_REPORT_A4
    ' -------------------------------
    ' -------------------------------
    ' -------------------------------
    ' -------------------------------

    Public Sub CreateListReport_IZVJ_FIN_PO_VRSTAMA_PLACANJA(ByRef myReport As LocalReport, ByVal tobj_Izvj_Fin_Po_Vrstama_Placanja As cls_izvj_Fin_VRSTE_PLACANJA)
        ' Any exception is only logged, never rethrown. Data sources may already be replaced at
        ' that point. No parameters reach the report, because SetParameters is the last step.
        Try
            '----------------------------------
            If tobj_Izvj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' DisplayName becomes the default file name when the report is exported. A day
                ' gives one yyyyMMdd stamp, and a period gives start and end joined by "-".
                myReport.DisplayName = "FinancijskoIzvjesce_PoVrstamaPlacanja_" & tobj_Izvj_Fin_Po_Vrstama_Placanja.SelectedDay.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' The period name joins the start and end days, each as yyyyMMdd, with a hyphen.
                ' When the period type is neither DNEVNO nor PERIOD, neither branch runs and
                ' DisplayName keeps whatever value the LocalReport already had.
                myReport.DisplayName = "FinancijskoIzvjesce_PoVrstamaPlacanja_" & tobj_Izvj_Fin_Po_Vrstama_Placanja.SelectedDay_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_Fin_Po_Vrstama_Placanja.SelectedDay_End.ToString("yyyyMMdd")
            End If

            ' The resource name is the prefix joined directly to the file name. The prefix must
            ' carry its own trailing separator, as in "Proj.Reports." plus the file name.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_fin_PoVrstamaPlacanja.rdlc"
            '----------------------------------
            Dim ReportDataSource1 As New ReportDataSource()
            ' Five data sources are built, one for each dataset the report definition uses. Each
            ' is later matched to its dataset by its Name, not by its position in the collection.
            Dim ReportDataSource2 As New ReportDataSource()
            Dim ReportDataSource3 As New ReportDataSource()
            Dim ReportDataSource4 As New ReportDataSource()
            Dim ReportDataSource5 As New ReportDataSource()
            '------------------------------------------------------
            ReportDataSource1.Name = "ds_izvj_fin_PoVrstamaPlacanja_dt_izvj_fin_Detaljno_nacini_placanja"
            ' Each name must match a dataset name declared in Rep_izvj_fin_PoVrstamaPlacanja.rdlc
            ' exactly. A data source under any other name is not bound, and the report cannot find
            ' the rows for that dataset.
            ReportDataSource2.Name = "ds_izvj_fin_PoVrstamaPlacanja_dt_izvj_fin_rek_poreza_DETALJNO"
            ReportDataSource3.Name = "ds_izvj_fin_PoVrstamaPlacanja_dt_izvj_fin_Detaljno_rek_poreza_TOTAL"
            ReportDataSource4.Name = "ds_izvj_fin_PoVrstamaPlacanja_dt_izvj_fin_Detaljno_nacini_placanja_sys"
            ReportDataSource5.Name = "ds_izvj_fin_PoVrstamaPlacanja_dt_izvj_fin_DetaljnoDet_nacini_placanja"
            '---------------------------------------------------------------------------------
            ReportDataSource1.Value = tobj_Izvj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_MAIN_DTable
            ' The per-payment-method tax table goes to the rek_poreza_DETALJNO dataset, and the
            ' overall tax table below goes to the rek_poreza_TOTAL dataset, despite the similar
            ' property names.
            ReportDataSource2.Value = tobj_Izvj_Fin_Po_Vrstama_Placanja.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable
            ReportDataSource3.Value = tobj_Izvj_Fin_Po_Vrstama_Placanja.RekapitulacijaPoreza_DTable
            ' The SYS and DETAILS tables assigned here are the same objects the chart step reads
            ' later. The grids and the charts are therefore drawn from the same tables.
            ReportDataSource4.Value = tobj_Izvj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_SYS_DTable
            ReportDataSource5.Value = tobj_Izvj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_DETAILS_DTable
            '--------------------------------------------------------------------------
            myReport.DataSources.Clear()
            ' Clearing first drops any data sources left on this LocalReport by a previously
            ' loaded report, so only the five below are present. The order of the Add calls does
            ' not matter, because sources are matched to datasets by name.
            myReport.DataSources.Add(ReportDataSource1)
            myReport.DataSources.Add(ReportDataSource2)
            myReport.DataSources.Add(ReportDataSource3)
            myReport.DataSources.Add(ReportDataSource4)
            myReport.DataSources.Add(ReportDataSource5)
            '--------------------------------------------------------------------------
            Dim List_ReportParameter As New List(Of ReportParameter)
            ' ---------------------------------------------------
            ' ---------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo is shown only when the option is on and a bitmap is actually loaded.
                ' With the option on but no bitmap, the report gets LOGO_HIDDEN True instead.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' The Boolean is passed as the text "True" or "False" through the string
                    ' constructor. The report's hidden-flag parameters must accept those strings.
                    List_ReportParameter.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The logo is sent as Base64 JPEG text, so the report image must decode Base64
                    ' with a JPEG MIME type.
                    List_ReportParameter.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, ImageFormat.Jpeg)), True))
                Else
                    ' No LOGO_IMAGE parameter is added when the logo is hidden, so the report uses
                    ' that parameter's own default. Both hidden paths send the same value.
                    List_ReportParameter.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                ' With the logo option off, the loaded bitmap is never read, so no JPEG encoding
                ' is done.
                List_ReportParameter.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If
            ' ---------------------------------------------------
            ' Display Graf
            ' ---------------------------------------------------
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 = True Then
                    ' Two chart builders are created. The PIE branch draws both charts with this
                    ' first object, while the bar branch uses one object per chart.
                    Dim objREPORT_CHART_IMAGE_bar As New cls_rest_REPORT_CHART_IMAGE
                    Dim objREPORT_CHART_IMAGE_pie As New cls_rest_REPORT_CHART_IMAGE

                    ' Both images start as Nothing, so the Dispose checks after encoding skip any
                    ' image that was never assigned.
                    Dim imageData1 As Image = Nothing
                    Dim imageData2 As Image = Nothing

                    ' Whatever the chart type, image 1 charts the detailed payment methods by
                    ' np_name and image 2 charts the system payment types by sypl_name_long. Any
                    ' type other than PIE draws bars.
                    If tobj_Izvj_Fin_Po_Vrstama_Placanja.enumGraftype = Enum_ChartType.PIE Then
                        ' Each chart is rendered at 900 by 500 pixels. Its values are labelled
                        ' with the same grouped two-decimal pattern used for the totals.
                        imageData2 = objREPORT_CHART_IMAGE_bar.GetReport_PIE(900, 500, tobj_Izvj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_SYS_DTable, tobj_Izvj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_SYS_DTable.DefaultView, "sypl_name_long", "TOTAL", "<DATA_VALUE:###,0.00>")
                        ' The pie call takes only the value pattern as a label, while the bar
                        ' calls below also take "<SERIES_LABEL>" before it. Each call gets the
                        ' same table twice, once as the table and once as its DefaultView.
                        imageData1 = objREPORT_CHART_IMAGE_bar.GetReport_PIE(900, 500, tobj_Izvj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_DETAILS_DTable, tobj_Izvj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.DefaultView, "np_name", "TOTAL", "<DATA_VALUE:###,0.00>")
                    Else
                        ' This bar chart uses np_name as its category column and TOTAL as its
                        ' value column. The result becomes image 1, which is encoded into
                        ' GRAPH_PLACANJA_IMAGE.
                        imageData1 = objREPORT_CHART_IMAGE_bar.GetReport_BAR(900, 500, tobj_Izvj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_DETAILS_DTable, tobj_Izvj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.DefaultView, "np_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                        ' This second bar chart uses sypl_name_long as its category column. The
                        ' result becomes image 2, which is encoded into GRAPH_SYS_PLACANJA_IMAGE.
                        imageData2 = objREPORT_CHART_IMAGE_pie.GetReport_BAR(900, 500, tobj_Izvj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_SYS_DTable, tobj_Izvj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_SYS_DTable.DefaultView, "sypl_name_long", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                    End If

                    ' With charts enabled, both hidden flags are sent as False whatever the chart
                    ' calls returned.
                    List_ReportParameter.Add(New ReportParameter("GRAPH_PLACANJA_HIDDEN", False, True))
                    ' Each flag pairs with its image parameter: GRAPH_PLACANJA with image 1 and
                    ' GRAPH_SYS_PLACANJA with image 2.
                    List_ReportParameter.Add(New ReportParameter("GRAPH_SYS_PLACANJA_HIDDEN", False, True))
                    ' Chart images travel to the report as Base64 JPEG text, the same way as the
                    ' logo.
                    List_ReportParameter.Add(New ReportParameter("GRAPH_PLACANJA_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(imageData1, ImageFormat.Jpeg)), True))
                    ' Both images are encoded before either is disposed. Disposing first would
                    ' leave no image to read the JPEG bytes from.
                    List_ReportParameter.Add(New ReportParameter("GRAPH_SYS_PLACANJA_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(imageData2, ImageFormat.Jpeg)), True))
                    ' Once the Base64 text is in the parameter list, the images are no longer
                    ' needed, so they are released here rather than left for the garbage
                    ' collector.
                    If imageData1 IsNot Nothing Then imageData1.Dispose()
                    If imageData2 IsNot Nothing Then imageData2.Dispose()
            Else
                ' When charts are off, only the two hidden flags are sent and no image parameters,
                ' so the report falls back to the image parameters' defaults.
                List_ReportParameter.Add(New ReportParameter("GRAPH_PLACANJA_HIDDEN", True, True))
                List_ReportParameter.Add(New ReportParameter("GRAPH_SYS_PLACANJA_HIDDEN", True, True))
            End If
            '-------------------------------------------
            List_ReportParameter.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            List_ReportParameter.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            ' Object type and name come straight from the licence settings. Company data and
            ' object address come from the two helper calls on either side.
            List_ReportParameter.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            List_ReportParameter.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            ' OBJECT_ADDRESS, like COMPANY_DATA, is produced by a helper call each time this
            ' method runs, so changed settings show on the next print.
            List_ReportParameter.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))
            '------------------------------------------------
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' Print time uses the dd.MM.yyyy HH:mm pattern. When it is switched off, an empty
                ' string is still sent so the parameter always has a value.
                List_ReportParameter.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                List_ReportParameter.Add(New ReportParameter("PRINT_TIME", "", True))
            End If
            '------------------------------------------------
            If var_Print_SYSTEM_NAME <> "" Then List_ReportParameter.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True)) ' po defaultu nije postavljeno
            '------------------------------------------------
            If varConfig_KASA_INFO.Kasa_Name <> "" Then List_ReportParameter.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            '---------------------------------------------------------
            If tobj_Izvj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' If the period type is neither daily nor period, no main label and no time
                ' interval are sent.
                List_ReportParameter.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO, True))
            ElseIf tobj_Izvj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' MAIN_LABEL picks the daily or the periodic heading using the same period type
                ' that chose the file name above.
                List_ReportParameter.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO, True))
            End If
            ' ---------------------------------------------------
            List_ReportParameter.Add(New ReportParameter("SUBMAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PO_VRSTAMA_PLACANJA, True))
            ' TIME_INTERVAL repeats the same period test as MAIN_LABEL. Dates here use the
            ' readable dd.MM.yyyy pattern, while the file name uses yyyyMMdd.
            If tobj_Izvj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                List_ReportParameter.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " & tobj_Izvj_Fin_Po_Vrstama_Placanja.SelectedDay.ToString("dd.MM.yyyy"), True))
            ElseIf tobj_Izvj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' A period prints as its label, a space, then start and end joined by a hyphen,
                ' both in dd.MM.yyyy.
                List_ReportParameter.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Po_Vrstama_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & tobj_Izvj_Fin_Po_Vrstama_Placanja.SelectedDay_End.ToString("dd.MM.yyyy"), True))
            End If
            ' ---------------------------------------------------
            List_ReportParameter.Add(New ReportParameter("LBL_STAT_PROMET_PO_SVIM_PLACANJIMA", str_PRINT_PROMET_PO_SVIM_PLACANJIMA, True))
            ' Parameters named LBL_STAT_ carry caption texts. Where a value goes with a caption,
            ' it is sent under the name without STAT_, for example LBL_STAT_BROJ_RACUNA and
            ' LBL_BROJ_RACUNA.
            List_ReportParameter.Add(New ReportParameter("LBL_STAT_DET_PLACANJA", str_frmPrintA4_lbl_DET_NACINI_PLACANJA, True))
            List_ReportParameter.Add(New ReportParameter("LBL_STAT_SYS_PLACANJA", str_frmPrintA4_lbl_SYS_NACINI_PLACANJA, True))
            List_ReportParameter.Add(New ReportParameter("LBL_STAT_BROJ_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            List_ReportParameter.Add(New ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            List_ReportParameter.Add(New ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))
            ' The refund fee, base, VAT and total captions come in the same order as their
            ' formatted values further down.
            List_ReportParameter.Add(New ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            List_ReportParameter.Add(New ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            List_ReportParameter.Add(New ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            List_ReportParameter.Add(New ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))
            '------------------------------------------
            List_ReportParameter.Add(New ReportParameter("LBL_BROJ_RACUNA", tobj_Izvj_Fin_Po_Vrstama_Placanja.UkupanBrojRacuna, True))
            ' The invoice count above is converted implicitly to text. The first and last invoice
            ' values here are passed without any formatting in this method.
            List_ReportParameter.Add(New ReportParameter("LBL_POCETNI_RACUN", tobj_Izvj_Fin_Po_Vrstama_Placanja.PocetniRacunFull, True))
            List_ReportParameter.Add(New ReportParameter("LBL_ZAVRSNI_RACUN", tobj_Izvj_Fin_Po_Vrstama_Placanja.ZavrsniRacunFull, True))

            ' "####,##0.00" gives two decimals and group separators from the current culture. For
            ' example, 1234567.5 becomes "1,234,567.50" in an English culture and "1.234.567,50"
            ' in Croatian. Zero becomes "0.00".
            List_ReportParameter.Add(New ReportParameter("LBL_POV_NAK", tobj_Izvj_Fin_Po_Vrstama_Placanja.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            ' Base, VAT and total use the same pattern as the refund fee above, so all four
            ' amounts show exactly two decimals.
            List_ReportParameter.Add(New ReportParameter("LBL_OSNOVICA", tobj_Izvj_Fin_Po_Vrstama_Placanja.tot_OSNOVICA.ToString("####,##0.00"), True))
            List_ReportParameter.Add(New ReportParameter("LBL_PDV", tobj_Izvj_Fin_Po_Vrstama_Placanja.tot_PDV.ToString("####,##0.00"), True))
            ' A total of 0.5 prints as 0.50, because the pattern forces at least one integer
            ' digit.
            List_ReportParameter.Add(New ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Po_Vrstama_Placanja.tot_TOTAL.ToString("####,##0.00"), True))
            '------------------------------------------------------------------------------------------
            If tobj_Izvj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' Cash deposit and cash in the register are sent only for a single day. For a
                ' period these parameters are not added, so the report keeps its own defaults for
                ' them.
                List_ReportParameter.Add(New ReportParameter("LBL_STAT_STANJE_GOTOVINE_U_BLAGAJNI", str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI, True))
                ' These cash-section captions are sent only in this daily branch, together with
                ' their two formatted amounts.
                List_ReportParameter.Add(New ReportParameter("LBL_STAT_DNEVNI_POLOG", str_frmPrintA4_lbl_DNEVNI_POLOG, True))
                List_ReportParameter.Add(New ReportParameter("LBL_STAT_UKUPNO_U_KASI", str_frmPrintA4_lbl_UKUPNO_U_KASI, True))
                ' The daily deposit is formatted with the same two-decimal pattern. CStr leaves
                ' the resulting String as it is.
                List_ReportParameter.Add(New ReportParameter("LBL_DNEVNI_POLOG", CStr(tobj_Izvj_Fin_Po_Vrstama_Placanja.DnevniPolog.ToString("####,##0.00")), True))
                ' The total in the register uses the same pattern, so a daily report shows both
                ' cash amounts with two decimals.
                List_ReportParameter.Add(New ReportParameter("LBL_UKUPNO_U_KASI", tobj_Izvj_Fin_Po_Vrstama_Placanja.UkupnoUKasi.ToString("####,##0.00"), True))

            End If
            '------------------------------------------
            List_ReportParameter.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            ' The grid column headers are sent on every run, whatever the period type or the VAT
            ' setting.
            List_ReportParameter.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            List_ReportParameter.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            List_ReportParameter.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            List_ReportParameter.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            ' These two headers follow the four tax headers. All six are added unconditionally.
            List_ReportParameter.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            List_ReportParameter.Add(New ReportParameter("GRID_HEADER_NACIN_PLACANJA", str_frmPrintA4_GRID_HEADER_NACIN_PLACANJA, True))
            '------------------------------------------------
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' VAT columns show only when the business is in the VAT system.
                List_ReportParameter.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                ' PDV_HIDDEN is always sent, True outside the VAT system, so the report never
                ' relies on a default for it.
                List_ReportParameter.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If
            ' --------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then List_ReportParameter.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            '----------------------------------------------
            myReport.SetParameters(List_ReportParameter)


        Catch ex As Exception
            ' The numeric prefix identifies this routine in the error log.
            mod_log_ErrorFileWrite("10340004" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Module
