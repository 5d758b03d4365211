' Prepares a Reporting Services LocalReport so that it shows the NAPOJNICE financial report from a
' filled cls_izvj_Fin_NAPOJNICE object. The single procedure first fixes the report's display name
' and embedded RDLC definition. It then binds four DataTables of the object to the report's named
' datasets, and finally collects every report parameter in one list and applies it with one
' SetParameters call. The parameters carry header text, optional logo and chart images encoded as
' Base64 JPEG strings, localized labels, the formatted grand total and an optional footer. Global
' configuration flags decide which optional parameters are added.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging

Partial Module mod_REPORT_A4


#Region "Izvjesca - A4 - Finansijsko izvjesce NAPOJNICE"

    ''' <summary>
    ''' The caller must have filled the four DataTables, the period fields and tot_TOTAL on the
    ''' object beforehand. Any exception is written to the error log with the numeric tag and is not
    ''' rethrown. Steps done before the failure stay applied to myReport, so the data sources may
    ''' already be bound while no parameters have been set.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_FIN_NAPOJNICE(ByRef myReport As LocalReport, ByVal tobj_Izvj_Fin_Napojnice As cls_izvj_Fin_NAPOJNICE)
        Try
            ' DisplayName is the default file name when the report is exported. yyyyMMdd gives
            ' eight digits, and a PERIOD joins the start and end dates with a hyphen. For VRIJEME
            ' neither branch runs and the previous DisplayName stays.
            If tobj_Izvj_Fin_Napojnice.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                myReport.DisplayName = "FinancijskoIzvjesce_Napojnice_" & tobj_Izvj_Fin_Napojnice.SelectedDay.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_Fin_Napojnice.enum_PeriodType = Enum_Period_Type.PERIOD Then
                myReport.DisplayName = "FinancijskoIzvjesce_Napojnice_" & tobj_Izvj_Fin_Napojnice.SelectedDay_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_Fin_Napojnice.SelectedDay_End.ToString("yyyyMMdd")
            End If

            ' The RDLC is loaded from the assembly's embedded resources, so the project prefix
            ' plus this file name must match the resource name exactly.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_fin_Napojnice.rdlc"

            Dim ds1 As New ReportDataSource
            Dim ds2 As New ReportDataSource
            Dim ds3 As New ReportDataSource
            Dim ds4 As New ReportDataSource

            ' Each Name must equal a dataset name declared in the RDLC, or rendering fails for the
            ' data regions that use that dataset.
            ds1.Name = "ds_izvj_fin_Napojnice_dt_NaciniPlacanjaDjelatnici"
            ds2.Name = "ds_izvj_fin_Napojnice_dt_Djelatnici"
            ds3.Name = "ds_izvj_fin_Napojnice_dt_NaciniPlacanja_Osnovno"
            ds4.Name = "ds_izvj_fin_Napojnice_dt_NaciniPlacanja_Sys"

            ' The dataset named for payment types per worker is fed the SYS variant of the
            ' per-worker, per-payment table.
            ds1.Value = tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable
            ds2.Value = tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable
            ds3.Value = tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable
            ds4.Value = tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable

            ' Clearing first lets the same LocalReport be filled again without keeping sources
            ' from an earlier run.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(ds1)
            myReport.DataSources.Add(ds2)
            myReport.DataSources.Add(ds3)
            myReport.DataSources.Add(ds4)


            ' The three-argument ReportParameter takes name, string value and visibility. The
            ' Boolean values passed as values below become the strings "True" or "False" through
            ' VB conversion.
            Dim paramList As New List(Of ReportParameter)

            '######## PARAMETRI STATICNO 
            '========================================================================================================================
            '=== ZAGLAVLJE
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True AndAlso varConfig_COMP_LOGO_BMP IsNot Nothing Then
                ' The logo needs both the configuration switch and a loaded bitmap. Report
                ' parameters hold only strings, so the image goes in as Base64 text of its JPEG
                ' bytes. When hidden, LOGO_IMAGE is not added at all.
                paramList.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                paramList.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, ImageFormat.Jpeg)), True))
            Else
                paramList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            '========================================================================================================================
            '=== GRAF DJELATNICI
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 = True Then
                ' Both charts are drawn at 950 by 700 pixels. The same configuration flag controls
                ' both of them.
                Dim rep_image As New cls_rest_REPORT_CHART_IMAGE
                Dim img_pie As System.Drawing.Image = Nothing

                If tobj_Izvj_Fin_Napojnice.CurGrafDisplayType = Enum_ChartType.PIE Then
                    ' Only PIE gives a pie chart, and every other chart type falls to the bar
                    ' branch. The chart is labelled by the dj_name column, its values come from
                    ' TOTAL, and the data labels use the ###,0.00 mask.
                    img_pie = rep_image.GetReport_PIE(950, 700, tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable, tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.DefaultView, "dj_name", "TOTAL", "<DATA_VALUE:###,0.00>")
                Else
                    img_pie = rep_image.GetReport_BAR(950, 700, tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable, tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.DefaultView, "dj_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                End If

                paramList.Add(New ReportParameter("GRAPH_DJELATNICI_HIDDEN", False, True))
                paramList.Add(New ReportParameter("GRAPH_DJELATNICI_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(img_pie, ImageFormat.Jpeg)), True))
                ' The image can be disposed here because its JPEG bytes have already been copied
                ' into the Base64 parameter string.
                If img_pie IsNot Nothing Then img_pie.Dispose()
            Else
                paramList.Add(New ReportParameter("GRAPH_DJELATNICI_HIDDEN", True, True))
            End If
            '========================================================================================================================
            '=== GRAF NACIN PLACANJA
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 = True Then
                Dim rep_image As New cls_rest_REPORT_CHART_IMAGE
                Dim img_pie As System.Drawing.Image = Nothing

                If tobj_Izvj_Fin_Napojnice.CurGrafDisplayType = Enum_ChartType.PIE Then
                    ' Same steps as the worker chart but over the SYS payment-type table, labelled
                    ' by sypl_name_long.
                    img_pie = rep_image.GetReport_PIE(950, 700, tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable, tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.DefaultView, "sypl_name_long", "TOTAL", "<DATA_VALUE:###,0.00>")
                Else
                    img_pie = rep_image.GetReport_BAR(950, 700, tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable, tobj_Izvj_Fin_Napojnice.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.DefaultView, "sypl_name_long", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                End If

                paramList.Add(New ReportParameter("GRAPH_PLACANJA_HIDDEN", False, True))
                paramList.Add(New ReportParameter("GRAPH_PLACANJA_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(img_pie, ImageFormat.Jpeg)), True))
                If img_pie IsNot Nothing Then img_pie.Dispose()
            Else
                paramList.Add(New ReportParameter("GRAPH_PLACANJA_HIDDEN", True, True))
            End If

            '========================================================================================================================
            '=== GORNJI DIO
            paramList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            paramList.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            paramList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            paramList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            paramList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' PRINT_TIME is always set, as an empty string when the print time is switched
                ' off, so the RDLC always gets a value for it.
                paramList.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                paramList.Add(New ReportParameter("PRINT_TIME", "", True))
            End If
            '========================================================================================================================
            '=== SYSTEM_NAME
            If var_Print_SYSTEM_NAME <> "" Then
                paramList.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            '========================================================================================================================
            '=== KASA_NAME
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                paramList.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If
            '========================================================================================================================
            '=== MAIN_LABEL
            If tobj_Izvj_Fin_Napojnice.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                paramList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO, True))
            ElseIf tobj_Izvj_Fin_Napojnice.enum_PeriodType = Enum_Period_Type.PERIOD Then
                paramList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO, True))
            End If
            '========================================================================================================================
            paramList.Add(New ReportParameter("SUBMAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_NAPOJNICE, True))
            '========================================================================================================================
            Select Case tobj_Izvj_Fin_Napojnice.enum_PeriodType
                ' DNEVNO shows one date. PERIOD shows start and end dates joined by a hyphen.
                Case Enum_Period_Type.DNEVNO
                    paramList.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " & tobj_Izvj_Fin_Napojnice.SelectedDay.ToString("dd.MM.yyyy"), True))
                Case Enum_Period_Type.PERIOD
                    paramList.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Napojnice.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & tobj_Izvj_Fin_Napojnice.SelectedDay_End.ToString("dd.MM.yyyy"), True))
                Case Enum_Period_Type.VRIJEME
                    ' VRIJEME uses the same start and end fields but adds hours and minutes, so a
                    ' range within one day stays readable.
                    paramList.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Napojnice.SelectedDay_Start.ToString("dd.MM.yyyy HH:mm") & "-" & tobj_Izvj_Fin_Napojnice.SelectedDay_End.ToString("dd.MM.yyyy HH:mm"), True))
            End Select

            '========================================================================================================================
            '=== STATISTICKI DIO
            '=== 9 parametara
            paramList.Add(New ReportParameter("LBL_STAT_PROMET_NAPOJNICA_PO_DJELATNICIMA", str_PRINT_NAPOJNICE_PO_DJELATNICIMA, True))
            paramList.Add(New ReportParameter("LBL_STAT_PROMET_NAPOJNICA_PO_PLACANJIMA_OSNOVNO", str_PRINT_NAPOJNICE_PO_PLACANJIMA_OSNOVNO, True))
            paramList.Add(New ReportParameter("LBL_STAT_PROMET_NAPOJNICA_PO_PLACANJIMA_SYS", str_PRINT_NAPOJNICE_PO_PLACANJIMA_SYS, True))
            paramList.Add(New ReportParameter("LBL_STAT_PROMET_NAPOJNICA_PO_DJELATNICIMA_I_PLACANJIMA", str_PRINT_NAPOJNICE_PO_DJELATNICIMA_I_PLACANJIMA, True))

            paramList.Add(New ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))
            ' With a culture that uses a comma for grouping and a dot for decimals, a total of
            ' 1234.5 is shown as 1,234.50 and 0 as 0.00. The separators follow the current
            ' culture.
            paramList.Add(New ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Napojnice.tot_TOTAL.ToString("####,##0.00"), True))

            paramList.Add(New ReportParameter("GRID_HEADER_DJELATNIK", str_frmPrintA4_GRID_HEADER_DJELATNIK, True))
            paramList.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            paramList.Add(New ReportParameter("GRID_HEADER_VRSTA_PLACANJA", str_frmPrintA4_GRID_HEADER_NACIN_PLACANJA, True))

            '========================================================================================================================
            '=== FOOOTER
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                paramList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            '========================================================================================================================
            myReport.SetParameters(paramList)
            '========================================================================================================================
            '########

        Catch ex As Exception
            ' The numeric tag is put before the full exception text so this call site can be found
            ' in the log file. The error is swallowed, so the caller gets no signal that the
            ' report was not fully prepared.
            mod_log_ErrorFileWrite(10348235 & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


End Module
