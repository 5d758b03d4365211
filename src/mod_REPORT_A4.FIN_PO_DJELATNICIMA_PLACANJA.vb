' Builds an A4 financial report, broken down by employee and by payment method, by filling a
' LocalReport passed in by the caller. It points the report at an embedded RDLC layout and binds
' four DataTables from the report object as named data sources. It then collects every report
' parameter in one list: logo and chart images as Base64 JPEG strings, company and site texts,
' localized captions and formatted totals. It applies that list with a single SetParameters call
' at the end. The period type, DNEVNO (one day) or PERIOD (a date range), decides the file name,
' headings and whether the cash-drawer figures appear.
Imports BluePOSM.mod_CONSTANTS
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging
Imports BluePOSM.cls_rest_REPORT_CHART_IMAGE

Partial Module mod_REPORT_A4


    '############################################################################
    '#----- IZVJ_FIN_PO_DJELATNICIMA_PLACANJA
    '############################################################################

    Public Sub CreateListReport_IZVJ_FIN_PO_DJELATNICIMA_PLACANJA(ByRef myReport As LocalReport, tobj_Izvj_Fin_Po_Djelatnicima_Placanja As cls_izvj_Fin_DJELATNICI_PLACANJA)
        ' Any exception is caught and logged, so the caller gets no error back. Because
        ' SetParameters runs last, a failure partway through leaves the report with its layout and
        ' data sources set but none of these parameters applied.
        Try

            ' Only DNEVNO and PERIOD are handled. For any other period type, DisplayName keeps its
            ' previous value. The MAIN_LABEL and TIME_INTERVAL parameters further down are also
            ' skipped in that case.
            If tobj_Izvj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                myReport.DisplayName = "FinancijskoIzvjesce_PoDjelatnicimaPlacanja_" & tobj_Izvj_Fin_Po_Djelatnicima_Placanja.SelectedDay.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                myReport.DisplayName = "FinancijskoIzvjesce_PoDjelatnicimaPlacanja_Detaljno_" & tobj_Izvj_Fin_Po_Djelatnicima_Placanja.SelectedDay_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_Fin_Po_Djelatnicima_Placanja.SelectedDay_End.ToString("yyyyMMdd")
            End If

            ' The layout is read as an embedded resource, so the path is the project name prefix
            ' joined to the RDLC file name rather than a disk path.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_fin_PoDjelatnicima_Placanja.rdlc"

            Dim RDS_FIN_DJELATNICI As New ReportDataSource()
            Dim RDS_FIN_NACINI_PLACANJA As New ReportDataSource()
            Dim RDS_FIN_REKAP_POREZA As New ReportDataSource()
            Dim RDS_FIN_DJEL_PLACANJA As New ReportDataSource()

            ' These names must match the dataset names declared inside the RDLC exactly. A
            ' mismatch leaves the matching report table with no data.
            RDS_FIN_DJELATNICI.Name = "ds_izvj_fin_PoDjelatnicimaPlacanjima_dt_izvj_fin_Detaljno_djelatnici"
            RDS_FIN_NACINI_PLACANJA.Name = "ds_izvj_fin_PoDjelatnicimaPlacanjima_dt_izvj_fin_Detaljno_nacini_placanja"
            RDS_FIN_REKAP_POREZA.Name = "ds_izvj_fin_PoDjelatnicimaPlacanjima_dt_izvj_fin_Detaljno_rek_poreza_TOTAL"
            RDS_FIN_DJEL_PLACANJA.Name = "ds_izvj_fin_PoDjelatnicimaPlacanjima_dt_izvj_fin_Detaljno_djelatniciPlacanja"

            RDS_FIN_DJELATNICI.Value = tobj_Izvj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable
            RDS_FIN_NACINI_PLACANJA.Value = tobj_Izvj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable
            RDS_FIN_REKAP_POREZA.Value = tobj_Izvj_Fin_Po_Djelatnicima_Placanja.RekapitulacijaPoreza_RAW_DTable
            ' A setting of index 0 binds the detailed raw employee-by-payment table. Any other
            ' value binds the system table under the same dataset name, so the layout works with
            ' either.
            If varConfig_PRINT_OPTIONS.Config_FIN_DJELATNICI_PLACANJA_INDEX = 0 Then
                RDS_FIN_DJEL_PLACANJA.Value = tobj_Izvj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable
            Else
                RDS_FIN_DJEL_PLACANJA.Value = tobj_Izvj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable
            End If

            ' The LocalReport may have been used for an earlier report, so its old data sources
            ' are removed before these four are added.
            myReport.DataSources.Clear()

            myReport.DataSources.Add(RDS_FIN_DJELATNICI)
            myReport.DataSources.Add(RDS_FIN_NACINI_PLACANJA)
            myReport.DataSources.Add(RDS_FIN_REKAP_POREZA)
            myReport.DataSources.Add(RDS_FIN_DJEL_PLACANJA)

            Dim reportParameters As New List(Of ReportParameter)

            ' The logo is shown only when the setting is on and a logo bitmap is loaded. Every
            ' other case sets LOGO_HIDDEN to True. The Boolean argument becomes the text True or
            ' False, because report parameter values are strings.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    reportParameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The RDLC takes images as parameters, so the bitmap is turned into JPEG bytes
                    ' and then into a Base64 string.
                    reportParameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, ImageFormat.Jpeg)), True))
                Else
                    reportParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                reportParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If


            ' When charts are off, no images are built and only the two hidden flags are sent.
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 Then


                Dim obj_rep_Chart_Image_DJELATNICI As New cls_rest_REPORT_CHART_IMAGE
                Dim obj_rep_Chart_Image_VRSTE_PLACANJA As New cls_rest_REPORT_CHART_IMAGE
                Dim bmp_stacked_DJELATNIK As System.Drawing.Image = Nothing
                Dim bmp_stacked_VRSTE_PLACANJA As System.Drawing.Image = Nothing

                ' Both chart styles draw a 600 by 600 image. The PIE branch uses the slice value
                ' from the TOTAL column and labels it with the value shown to two decimals. The
                ' BAR branch also passes a series label format.
                If tobj_Izvj_Fin_Po_Djelatnicima_Placanja.enumGraftype = Enum_ChartType.PIE Then
                    ' Despite its name, bmp_stacked_DJELATNIK holds the chart of payment methods
                    ' (np_name), and bmp_stacked_VRSTE_PLACANJA holds the chart of employees
                    ' (dj_name). The BAR branch keeps the same pairing.
                    bmp_stacked_DJELATNIK = obj_rep_Chart_Image_DJELATNICI.GetReport_PIE(600, 600, tobj_Izvj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable, tobj_Izvj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.DefaultView, "np_name", "TOTAL", "<DATA_VALUE:###,0.00>")
                    bmp_stacked_VRSTE_PLACANJA = obj_rep_Chart_Image_VRSTE_PLACANJA.GetReport_PIE(600, 600, tobj_Izvj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable, tobj_Izvj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable.DefaultView, "dj_name", "TOTAL", "<DATA_VALUE:###,0.00>")
                Else
                    bmp_stacked_VRSTE_PLACANJA = obj_rep_Chart_Image_DJELATNICI.GetReport_BAR(600, 600, tobj_Izvj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable, tobj_Izvj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable.DefaultView, "dj_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                    bmp_stacked_DJELATNIK = obj_rep_Chart_Image_VRSTE_PLACANJA.GetReport_BAR(600, 600, tobj_Izvj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable, tobj_Izvj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.DefaultView, "np_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                End If

                reportParameters.Add(New ReportParameter("GRAPH_DJELATNICI_HIDDEN", False, True))
                reportParameters.Add(New ReportParameter("GRAPH_PLACANJA_HIDDEN", False, True))
                ' The employees image goes to GRAPH_DJELATNICI_IMAGE and the payment-method image
                ' goes to GRAPH_PLACANJA_IMAGE, so each graph shows the data that matches its
                ' parameter name.
                reportParameters.Add(New ReportParameter("GRAPH_DJELATNICI_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(bmp_stacked_VRSTE_PLACANJA, ImageFormat.Jpeg)), True))
                reportParameters.Add(New ReportParameter("GRAPH_PLACANJA_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(bmp_stacked_DJELATNIK, ImageFormat.Jpeg)), True))
                ' The bitmaps are disposed only after both have been encoded to Base64 strings.
                ' Disposing them earlier would break the conversion.
                bmp_stacked_VRSTE_PLACANJA.Dispose()
                bmp_stacked_DJELATNIK.Dispose()
            Else
                reportParameters.Add(New ReportParameter("GRAPH_DJELATNICI_HIDDEN", True, True))
                reportParameters.Add(New ReportParameter("GRAPH_PLACANJA_HIDDEN", True, True))
            End If

            reportParameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            reportParameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            reportParameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            reportParameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            ' With the print-time option off, PRINT_TIME is still sent as an empty string. The
            ' parameter is always present; only its text changes.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                reportParameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                reportParameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' SYSTEM_NAME and KASA_NAME are added only when their source text is not empty.
            ' Otherwise the parameter is left unset here.
            If var_Print_SYSTEM_NAME <> "" Then
                reportParameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                reportParameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If


            ' MAIN_LABEL holds the daily or the periodic heading. TIME_INTERVAL, further down,
            ' shows a single date for DNEVNO or a start-to-end range for PERIOD, both in
            ' day.month.year form.
            If tobj_Izvj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                reportParameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO, True))
            ElseIf tobj_Izvj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                reportParameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO, True))
            End If

            reportParameters.Add(New ReportParameter("SUBMAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PO_DJELATNICIMA_PLACANJA, True))

            If tobj_Izvj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                reportParameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " & tobj_Izvj_Fin_Po_Djelatnicima_Placanja.SelectedDay.ToString("dd.MM.yyyy"), True))
            ElseIf tobj_Izvj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                reportParameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Po_Djelatnicima_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & tobj_Izvj_Fin_Po_Djelatnicima_Placanja.SelectedDay_End.ToString("dd.MM.yyyy"), True))
            End If

            reportParameters.Add(New ReportParameter("LBL_STAT_PROMET_PO_SVIM_PLACANJIMA", str_PRINT_PROMET_PO_SVIM_PLACANJIMA, True))
            reportParameters.Add(New ReportParameter("LBL_STAT_BROJ_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            reportParameters.Add(New ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            reportParameters.Add(New ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))
            reportParameters.Add(New ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            reportParameters.Add(New ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            reportParameters.Add(New ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            reportParameters.Add(New ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' The receipt count and the first and last receipt numbers are passed on as the report
            ' object holds them. Only the money totals below get explicit formatting.
            reportParameters.Add(New ReportParameter("LBL_BROJ_RACUNA", tobj_Izvj_Fin_Po_Djelatnicima_Placanja.UkupanBrojRacuna, True))
            reportParameters.Add(New ReportParameter("LBL_POCETNI_RACUN", tobj_Izvj_Fin_Po_Djelatnicima_Placanja.PocetniRacunFull, True))
            reportParameters.Add(New ReportParameter("LBL_ZAVRSNI_RACUN", tobj_Izvj_Fin_Po_Djelatnicima_Placanja.ZavrsniRacunFull, True))

            ' The pattern "####,##0.00" groups thousands and always shows two decimals, using the
            ' current culture's separators. For example, 1234.5 becomes 1,234.50 under an English
            ' culture, and 0 becomes 0.00.
            reportParameters.Add(New ReportParameter("LBL_POV_NAK", tobj_Izvj_Fin_Po_Djelatnicima_Placanja.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            reportParameters.Add(New ReportParameter("LBL_OSNOVICA", tobj_Izvj_Fin_Po_Djelatnicima_Placanja.tot_OSNOVICA.ToString("####,##0.00"), True))
            reportParameters.Add(New ReportParameter("LBL_PDV", tobj_Izvj_Fin_Po_Djelatnicima_Placanja.tot_PDV.ToString("####,##0.00"), True))
            reportParameters.Add(New ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Po_Djelatnicima_Placanja.tot_TOTAL.ToString("####,##0.00"), True))


            ' The cash-drawer captions and the daily deposit and total-in-till values are only
            ' meaningful for a single day. For PERIOD reports these parameters are never added.
            If tobj_Izvj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                reportParameters.Add(New ReportParameter("LBL_STAT_STANJE_GOTOVINE_U_BLAGAJNI", str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI, True))
                reportParameters.Add(New ReportParameter("LBL_STAT_DNEVNI_POLOG", str_frmPrintA4_lbl_DNEVNI_POLOG, True))
                reportParameters.Add(New ReportParameter("LBL_STAT_UKUPNO_U_KASI", str_frmPrintA4_lbl_UKUPNO_U_KASI, True))
                reportParameters.Add(New ReportParameter("LBL_DNEVNI_POLOG", tobj_Izvj_Fin_Po_Djelatnicima_Placanja.DnevniPolog.ToString("####,##0.00"), True))
                reportParameters.Add(New ReportParameter("LBL_UKUPNO_U_KASI", tobj_Izvj_Fin_Po_Djelatnicima_Placanja.UkupnoUKasi.ToString("####,##0.00"), True))
            End If

            reportParameters.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            reportParameters.Add(New ReportParameter("LBL_STAT_PROMET_PO_DJELATNICIMA", str_frmPrintA4_lbl_PROMET_PO_DJELATNICIMA, True))
            reportParameters.Add(New ReportParameter("LBL_STAT_DET_PLACANJA", str_frmPrintA4_lbl_PROMET_PO_VRSTAMA_PLACANJA, True))
            reportParameters.Add(New ReportParameter("LBL_STAT_PROMET_PO_DJELATNICIMA_PLACANJA", str_frmPrintA4_lbl_PROMET_PO_DJELATNICIMA_PLACANJA, True))

            reportParameters.Add(New ReportParameter("GRID_HEADER_DJELATNIK", str_frmPrintA4_GRID_HEADER_DJELATNIK, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_VRSTA_PLACANJA", str_frmPrintA4_GRID_HEADER_NACIN_PLACANJA, True))

            ' PDV_HIDDEN follows the VAT-registration flag from the fiscalisation settings. VAT
            ' columns are shown only when the business is in the VAT system.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                reportParameters.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                reportParameters.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            ' FOOTER_TEXT is sent only when its display option is enabled. Otherwise it is left
            ' unset.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                reportParameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If


            ' All parameters go to the report in one call, after the data sources are set.
            myReport.SetParameters(reportParameters)
        Catch ex As Exception
            ' The numeric prefix identifies this method's failure in the error log. The full
            ' exception text follows it on a new line.
            mod_log_ErrorFileWrite("10340001" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Module
