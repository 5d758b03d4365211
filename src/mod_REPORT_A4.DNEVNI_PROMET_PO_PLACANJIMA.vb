' Prepares a LocalReport for the turnover-by-day, by-payment-type A4 report. It names the report
' after the selected date range and points it at an embedded RDLC definition. It then binds four
' tables taken from the passed object, and gathers parameters from configuration flags, localized
' label strings and formatted totals. All parameters are applied in one SetParameters call at the
' end. Any exception along the way is logged and swallowed, so the caller receives whatever state
' the report reached without an error signal.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

    ''' <summary>
    ''' Mutates the passed LocalReport in place. The input object supplies the date range, the
    ''' per-day table, a list table and view used for the chart and row count, and a totals object
    ''' holding three further tables and the summed amounts.
    ''' </summary>
    Sub CreateListReport_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA(ByRef myReport As LocalReport, tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima As cls_izvj_List_DNEVNI_PROMETI_Placanja)
        Try
            ' Both dates use yyyyMMdd, so the display name ends in two eight-digit stamps joined
            ' by " - ". This name typically becomes the default file name on export.
            myReport.DisplayName = "DnevniPrometPoDanima_PoPlacanjima_" + tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.Selected_Day_Start.ToString("yyyyMMdd") + " - " + tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.Selected_Day_End.ToString("yyyyMMdd")
            ' The prefix plus file name must form the manifest resource name of the RDLC embedded
            ' in the assembly, or the report cannot load its definition.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName + "Rep_izvj_DnevniPrometPoDanima_PoPlacanjima.rdlc"

            Dim myReport_Datasource1 As New ReportDataSource
            Dim myReport_Datasource2 As New ReportDataSource
            Dim myReport_Datasource3 As New ReportDataSource
            Dim myReport_Datasource4 As New ReportDataSource

            ' Each Name must equal a dataset name declared in the RDLC for the table to bind. The
            ' first source holds the per-day rows; the other three come from the totals object:
            ' tax recapitulation, main payment methods and system payment methods.
            myReport_Datasource1.Name = "ds_izvj_DnevniPrometPoDanima_PoPlacanjima_dt_izvj_DnevniPrometPoDanima" : myReport_Datasource1.Value = tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.DnevniPrometPoDanima_Po_Placanjima_DTable
            myReport_Datasource2.Name = "ds_izvj_DnevniPrometPoDanima_PoPlacanjima_dt_izvj_DnevniPrometPoDanima_RekPor" : myReport_Datasource2.Value = tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.RekapitulacijaPoreza_DTable
            myReport_Datasource3.Name = "ds_izvj_DnevniPrometPoDanima_PoPlacanjima_dt_izvj_fin_DetaljnoDet_nacini_placanja" : myReport_Datasource3.Value = tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_MAIN_DTable
            myReport_Datasource4.Name = "ds_izvj_DnevniPrometPoDanima_PoPlacanjima_dt_izvj_fin_Detaljno_nacini_placanja_sys" : myReport_Datasource4.Value = tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_SYS_DTable

            ' Clearing first stops a reused LocalReport from keeping sources from an earlier
            ' render, which would otherwise sit beside these under the same names.
            myReport.DataSources.Clear()

            myReport.DataSources.Add(myReport_Datasource1)
            myReport.DataSources.Add(myReport_Datasource2)
            myReport.DataSources.Add(myReport_Datasource3)
            myReport.DataSources.Add(myReport_Datasource4)

            ' Parameters are collected here and applied together at the end. The third constructor
            ' argument marks each one as visible.
            Dim myReport_Parameters As New List(Of ReportParameter)

            ' LOGO_HIDDEN is supplied on every path, but LOGO_IMAGE only when the logo is enabled
            ' and a bitmap is loaded.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then

                    myReport_Parameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The logo is re-encoded as JPEG bytes and then Base64 text, because report
                    ' parameters carry strings and the RDLC turns this one back into an image.
                    myReport_Parameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    myReport_Parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                myReport_Parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 = True Then
                Dim temp_REPORT_CHART_IMAGE As New cls_rest_REPORT_CHART_IMAGE
                ' Renders an 800 by 216 line chart, with rz_dan on the x axis and TOTAL on the y
                ' axis. The bracketed tokens set the label date format and the value number
                ' format.
                Dim var_Rep_EJ_GrafImage As Image = temp_REPORT_CHART_IMAGE.GetReport_LINE(800, 216, tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.ListaPrometaDTable, tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.ListaPrometaDView, "rz_dan", "TOTAL", "<ITEM_LABEL:dd.MM.yyyy>", "<DATA_VALUE:###,0.00>")
                myReport_Parameters.Add(New ReportParameter("GRAPH_HIDDEN", False, True))
                myReport_Parameters.Add(New ReportParameter("GRAPH_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(var_Rep_EJ_GrafImage, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                ' The bitmap can be disposed here because its bytes have already been copied into
                ' the Base64 parameter.
                var_Rep_EJ_GrafImage.Dispose()
            Else
                myReport_Parameters.Add(New ReportParameter("GRAPH_HIDDEN", True, True))
            End If

            myReport_Parameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            myReport_Parameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            myReport_Parameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            myReport_Parameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            myReport_Parameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            ' PRINT_TIME is always set, to an empty string when disabled, so the report never
            ' lacks a value for it.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                myReport_Parameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA + " " + Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                myReport_Parameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            myReport_Parameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_DNEV_PROMET_PO_DANIMA_PO_PLACANJIMA, True))

            ' Unlike PRINT_TIME, SYSTEM_NAME and KASA_NAME are left out entirely rather than sent
            ' empty when there is nothing to show.
            If var_Print_SYSTEM_NAME <> "" Then
                myReport_Parameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV + " " + var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                myReport_Parameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA + " " + varConfig_KASA_INFO.Kasa_Name, True))
            End If

            myReport_Parameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD + " " + tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.Selected_Day_Start.ToString("dd.MM.yyyy") + " - " + tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.Selected_Day_End.ToString("dd.MM.yyyy"), True))

            ' Counts the rows visible through the view, so any filter on the view affects the
            ' number. The & operator turns the count into text.
            myReport_Parameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA + " " & tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.ListaPrometaDView.Count, True))

            myReport_Parameters.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            myReport_Parameters.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            myReport_Parameters.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            myReport_Parameters.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            myReport_Parameters.Add(New ReportParameter("GRID_HEADER_NACIN_PLACANJA", str_frmPrintA4_GRID_HEADER_NACIN_PLACANJA, True))

            myReport_Parameters.Add(New ReportParameter("STAT_TOTAL_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            myReport_Parameters.Add(New ReportParameter("STAT_TOTAL_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            myReport_Parameters.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' "####,##0.00" groups thousands and keeps two decimals using the current culture. For
            ' example, 1234.5 gives "1,234.50" with comma grouping, or "1.234,50" with dot
            ' grouping.
            myReport_Parameters.Add(New ReportParameter("TOTAL_POV_NAK", tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            myReport_Parameters.Add(New ReportParameter("TOTAL_OSNOVICA", tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_OSNOVICA.ToString("####,##0.00"), True))
            myReport_Parameters.Add(New ReportParameter("TOTAL", tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_TOTAL.ToString("####,##0.00"), True))

            myReport_Parameters.Add(New ReportParameter("LBL_STAT_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            myReport_Parameters.Add(New ReportParameter("LBL_STAT_BR_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            myReport_Parameters.Add(New ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            myReport_Parameters.Add(New ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))

            myReport_Parameters.Add(New ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            myReport_Parameters.Add(New ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            myReport_Parameters.Add(New ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            myReport_Parameters.Add(New ReportParameter("LBL_STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))

            ' VAT labels and amounts are filled only for a business inside the VAT system.
            ' Otherwise both are sent as empty strings so the parameters still have values.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                myReport_Parameters.Add(New ReportParameter("STAT_TOTAL_PDV", str_frmPrintA4_lbl_PDV, True))
                myReport_Parameters.Add(New ReportParameter("TOTAL_PDV", tobj_Izvj_DnevniPrometPoDanima_PoPlacanjima.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_PDV.ToString("####,##0.00"), True))
            Else
                myReport_Parameters.Add(New ReportParameter("STAT_TOTAL_PDV", "", True))
                myReport_Parameters.Add(New ReportParameter("TOTAL_PDV", "", True))
            End If

            myReport_Parameters.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))

            myReport_Parameters.Add(New ReportParameter("LBL_STAT_DET_PLACANJA", str_frmPrintA4_lbl_DET_NACINI_PLACANJA, True))
            myReport_Parameters.Add(New ReportParameter("LBL_STAT_SYS_PLACANJA", str_frmPrintA4_lbl_SYS_NACINI_PLACANJA, True))

            ' PDV_HIDDEN follows the same flag as the VAT totals above, so the RDLC can hide VAT
            ' columns exactly when their amounts are blank.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then myReport_Parameters.Add(New ReportParameter("PDV_HIDDEN", False, True)) Else myReport_Parameters.Add(New ReportParameter("PDV_HIDDEN", True, True))

            myReport_Parameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' SetParameters fails if any name here is not declared in the RDLC, and that exception
            ' goes to the handler below.
            myReport.SetParameters(myReport_Parameters)
        Catch ex As Exception
            ' The numeric prefix marks this routine in the error log. The exception is not
            ' rethrown, so the report is left partly configured.
            mod_log_ErrorFileWrite("744025" + vbCrLf + ex.ToString)
        End Try
    End Sub
End Module
