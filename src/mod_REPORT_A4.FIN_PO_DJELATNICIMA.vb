' Builds the A4 financial report that breaks turnover down by staff member, filling a
' caller-supplied LocalReport from one cls_izvj_Fin_DJELATNICI object. The single procedure sets
' the display name and the embedded .rdlc, binds two DataTables as report data sources, and then
' builds one parameter list that it hands to SetParameters in a single call at the end. Which
' parameters get added depends on the period type (daily or period), the global print and layout
' configuration, and the tax-system flag. Any exception is written to the error log and is not
' rethrown, so the caller gets back a report that may be only partly configured.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "LISTING REPORTI"

    ' ####################################################################################################################################################
    Public Sub CreateListReport_IZVJ_FIN_PO_DJELATNICIMA(ByRef myReport As LocalReport, _
                                              ByVal tobj_Izvj_Fin_Po_Djelatnicima As cls_izvj_Fin_DJELATNICI)

        ' Everything sits in one Try, so a failure at any step leaves the report with the settings
        ' made before it, and no parameters at all if the failure comes before SetParameters.
        Try
            ''///////// SET DEFAULT REPORT NAME (FILE NAME) /////////////////////////////////////////////
            If tobj_Izvj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' The daily name ends with the selected day as yyyyMMdd (four-digit year, then
                ' two-digit month and day). If the period type is neither DNEVNO nor PERIOD,
                ' DisplayName keeps its previous value.
                myReport.DisplayName = "FinancijskoIzvjesce_PoDjelatnicima_" & tobj_Izvj_Fin_Po_Djelatnicima.SelectedDay.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' The period name joins the start and end days, both as yyyyMMdd, with a hyphen
                ' between them.
                myReport.DisplayName = "FinancijskoIzvjesce_PoDjelatnicima_Detaljno_" & tobj_Izvj_Fin_Po_Djelatnicima.SelectedDay_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_Fin_Po_Djelatnicima.SelectedDay_End.ToString("yyyyMMdd")
            End If


            ''///////// SET PATH TO REPORT ///////////////////////////////////////////////////////
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_fin_PoDjelatnicima.rdlc"


            ''///////// SET DATA TO MAIN REPORT DATASOURCE(s) ///////////////////////////////////////////
            Dim myReportDataSource1 As New ReportDataSource
            ' The report takes two datasets: the per-staff turnover rows and the tax
            ' recapitulation totals.
            Dim myReportDataSource2 As New ReportDataSource

            ' These names must match the dataset names defined inside the .rdlc, or the report
            ' cannot bind the tables.
            myReportDataSource1.Name = "ds_izvj_fin_PoDjelatnicima_dt_izvj_fin_Detaljno_djelatnici"
            myReportDataSource2.Name = "ds_izvj_fin_PoDjelatnicima_dt_izvj_fin_Detaljno_rek_poreza_TOTAL"

            ' The same Promet_PO_DJELATNICIMA_DTable is also the chart's source further down, so
            ' chart and table show the same rows.
            myReportDataSource1.Value = tobj_Izvj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable
            myReportDataSource2.Value = tobj_Izvj_Fin_Po_Djelatnicima.RekapitulacijaPoreza_DTable

            ' myReport is passed ByRef and may be reused between renders, so clearing first stops
            ' data sources from an earlier report from staying bound.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myReportDataSource1)
            myReport.DataSources.Add(myReportDataSource2)


            ''///////// SET PARAMETRES - MAIN REPORT and SUBREPORTS ///////////////////////////////////////
            Dim myParams As New List(Of ReportParameter)

            ''/////////////////////////// LOGO IMAGE  ////////////////////////////////////////////////////////////////////////////////
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo is sent only when the config switch is on and a bitmap exists.
                ' Otherwise LOGO_HIDDEN is True and LOGO_IMAGE is never added.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ''/// ImageLogo je V A L I D N  A ///
                    myParams.Add(New ReportParameter("LOGO_HIDDEN", False, True))

                    '' ********* SET ********************************************************************************* 
                    myParams.Add(New ReportParameter("LOGO_IMAGE", _
                                                                    Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, _
                                                                    System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    ''/// ImageLogo je N U L L ///
                    myParams.Add(New ReportParameter("LOGO_HIDDEN", True, True))

                End If
            Else
                ' Logo display is turned off in config, so the report hides the logo no matter
                ' whether a bitmap is loaded.
                myParams.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If
            ''////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////


            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 Then
                ''#############################################################################
                ''*****************************************************************************
                ''/// GET CHART IMAGE ///
                Dim tobj_CHART As New cls_rest_REPORT_CHART_IMAGE
                ' The chart is rendered here as an image and passed to the report as a Base64 JPEG
                ' string parameter, the same way the logo is.
                Dim imgBmp_CHART As System.Drawing.Image = Nothing

                ' Only PIE selects a pie chart; every other enumGraftype value falls through to
                ' the bar chart.
                If tobj_Izvj_Fin_Po_Djelatnicima.enumGraftype = Enum_ChartType.PIE Then
                    ' Both branches pass the same 475 and 350 values. The label column is dj_name
                    ' and the value column is TOTAL, formatted with two decimals.
                    imgBmp_CHART = tobj_CHART.GetReport_PIE(475, 350, _
                                                            tobj_Izvj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable, tobj_Izvj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable.DefaultView, _
                                                            "dj_name", "TOTAL", "<DATA_VALUE:###,0.00>")
                Else
                    ' The bar variant also takes a series-label template that the pie call does
                    ' not use.
                    imgBmp_CHART = tobj_CHART.GetReport_BAR(475, 350, _
                                                            tobj_Izvj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable, tobj_Izvj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable.DefaultView, _
                                                            "dj_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")

                End If

                ' GRAPH_HIDDEN is False in every case where the chart option is on, even if the
                ' chart call returned Nothing.
                myParams.Add(New ReportParameter("GRAPH_HIDDEN", False, True))

                '' ********* SET ********************************************************************************* 
                myParams.Add(New ReportParameter("GRAPH_IMAGE", _
                                                                Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(imgBmp_CHART, _
                                                                System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                ' Disposal comes after the Base64 conversion, because the bitmap has to stay alive
                ' until its bytes are read.
                If imgBmp_CHART IsNot Nothing Then imgBmp_CHART.Dispose()
            Else
                ''/// ImageGraph je N U L L ///
                myParams.Add(New ReportParameter("GRAPH_HIDDEN", True, True))
            End If

            '' COMPANY DATA
            myParams.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' Company data and object address come from helper functions as multi-line strings,
            ' while the name and type fields are read straight from the licence config.
            myParams.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            myParams.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            myParams.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            myParams.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            '' TIME PRINTING
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The print time is built when this method runs, as a localized label plus the
                ' time in dd.MM.yyyy HH:mm form.
                myParams.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                ' An empty string is still added, so the PRINT_TIME parameter always receives a
                ' value.
                myParams.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            '' SYSTEM_NAME
            If var_Print_SYSTEM_NAME <> "" Then
                ' SYSTEM_NAME is added only when a system name is set; otherwise the parameter is
                ' left out of the list.
                myParams.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            '' KASA_NAME
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ' KASA_NAME follows the same rule: it is added only for a non-empty register name.
                myParams.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If


            '' MAIN LABEL
            If tobj_Izvj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' MAIN_LABEL, like TIME_INTERVAL below, is set only for the two known period
                ' types.
                myParams.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO, True))

            ElseIf tobj_Izvj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.PERIOD Then
                myParams.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO, True))

            End If

            '' SUBMAIN LABEL
            myParams.Add(New ReportParameter("SUBMAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PO_DJELATNICIMA, True))

            '' TIME INTERVAL
            If tobj_Izvj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' A daily report shows one date in dd.MM.yyyy form after the localized date label.
                myParams.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " & tobj_Izvj_Fin_Po_Djelatnicima.SelectedDay.ToString("dd.MM.yyyy"), True))

            ElseIf tobj_Izvj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' A period report shows start-end in dd.MM.yyyy form after the localized period
                ' label.
                myParams.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Po_Djelatnicima.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & tobj_Izvj_Fin_Po_Djelatnicima.SelectedDay_End.ToString("dd.MM.yyyy"), True))

            End If

            '' SETUP STATICKIH VARIJABLI PREVEDENIH IZ RESOURCE MODULA
            myParams.Add(New ReportParameter("LBL_STAT_PROMET_PO_SVIM_PLACANJIMA", str_PRINT_PROMET_PO_SVIM_PLACANJIMA, True))
            ' The LBL_STAT_* parameters carry localized caption text; the matching LBL_*
            ' parameters below carry the values.
            myParams.Add(New ReportParameter("LBL_STAT_BROJ_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            myParams.Add(New ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            myParams.Add(New ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))
            myParams.Add(New ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            myParams.Add(New ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            myParams.Add(New ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            myParams.Add(New ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' Invoice count and first/last invoice identifiers are passed to the report as they
            ' come from the report object.
            myParams.Add(New ReportParameter("LBL_BROJ_RACUNA", tobj_Izvj_Fin_Po_Djelatnicima.UkupanBrojRacuna, True))
            myParams.Add(New ReportParameter("LBL_POCETNI_RACUN", tobj_Izvj_Fin_Po_Djelatnicima.PocetniRacunFull, True))
            myParams.Add(New ReportParameter("LBL_ZAVRSNI_RACUN", tobj_Izvj_Fin_Po_Djelatnicima.ZavrsniRacunFull, True))
            ' Amounts use ####,##0.00: group separators, at least one integer digit and exactly
            ' two decimals, so 1234.5 becomes 1,234.50 and 0 becomes 0.00, with separators taken
            ' from the current culture.
            myParams.Add(New ReportParameter("LBL_POV_NAK", tobj_Izvj_Fin_Po_Djelatnicima.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            myParams.Add(New ReportParameter("LBL_OSNOVICA", tobj_Izvj_Fin_Po_Djelatnicima.tot_OSNOVICA.ToString("####,##0.00"), True))
            myParams.Add(New ReportParameter("LBL_PDV", tobj_Izvj_Fin_Po_Djelatnicima.tot_PDV.ToString("####,##0.00"), True))
            myParams.Add(New ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Po_Djelatnicima.tot_TOTAL.ToString("####,##0.00"), True))

            ' Cash-in-register captions and values are added only for daily reports; period
            ' reports never receive these parameters.
            If tobj_Izvj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                myParams.Add(New ReportParameter("LBL_STAT_STANJE_GOTOVINE_U_BLAGAJNI", str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI, True))
                myParams.Add(New ReportParameter("LBL_STAT_DNEVNI_POLOG", str_frmPrintA4_lbl_DNEVNI_POLOG, True))
                myParams.Add(New ReportParameter("LBL_STAT_UKUPNO_U_KASI", str_frmPrintA4_lbl_UKUPNO_U_KASI, True))

                ' The daily deposit and total-in-register amounts use the same two-decimal format
                ' as the totals above.
                myParams.Add(New ReportParameter("LBL_DNEVNI_POLOG", tobj_Izvj_Fin_Po_Djelatnicima.DnevniPolog.ToString("####,##0.00"), True))
                myParams.Add(New ReportParameter("LBL_UKUPNO_U_KASI", tobj_Izvj_Fin_Po_Djelatnicima.UkupnoUKasi.ToString("####,##0.00"), True))

            End If
            ' These captions label the tax recapitulation grid and the staff turnover grid.
            myParams.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            myParams.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            myParams.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            myParams.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            myParams.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            myParams.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            myParams.Add(New ReportParameter("GRID_HEADER_DJELATNIK", str_frmPrintA4_GRID_HEADER_DJELATNIK, True))

            ' PDV_HIDDEN depends on whether the business is inside the VAT system: True hides the
            ' VAT column, False shows it.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                '' PDV SUSTAV - kolona se prikazuje
                myParams.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                '' NEPDV SUSTAV - kolona se ne prikazuje
                myParams.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            ''/////////////////////////////////////// UVJET ZA PRIKAZ PLAVO INFO PROMJENA //////////////////////////////////////////////////
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                ''/////// PRIKAZ PLAVE PROMJENE INFORMACIJA  /////////////////////////////////////////////////////////
                myParams.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            End If
            ''///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            myReport.SetParameters(myParams)


        Catch ex As Exception
            ' The exception is logged under a fixed numeric code together with its full text and
            ' is then swallowed, so the caller gets no failure signal.
            mod_log_ErrorFileWrite("10340001" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

End Module
