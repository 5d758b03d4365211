' Two routines set up a caller-supplied ReportViewer LocalReport for A4 sales reports. One covers
' turnover day by day, split by payment method and tax. The other covers turnover per month of a
' selected year. Each routine picks an embedded RDLC definition and replaces the report's data
' sources with tables or a view from a prepared report object. It then builds one list of
' parameters from module-wide configuration, label strings and totals, and applies the list in a
' single SetParameters call. Logo and chart images go in as Base64 JPEG text next to a hidden
' flag, and any exception is logged and swallowed, so callers get no failure signal.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

    '***************************************************************************************************************************
    Public Sub CreateListReport_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA(ByRef myReport As LocalReport, _
                                                                                     ByVal tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi As cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi)
        ' The whole body sits inside one Try, so a failure at any step skips every later step and
        ' is only logged. If that happens after the data sources are added, the report keeps those
        ' sources but gets no parameters. The input object must already be filled in, because its
        ' tables, views and totals are only read here.
        Try

            '*****
            myReport.DisplayName = "DnevniPrometPoDanima_PoPlacanjimaPorezima_" & tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Selected_Day_Start.ToString("yyyyMMdd") & " - " & tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Selected_Day_End.ToString("yyyyMMdd")
            ' The resource name is the project prefix followed by the RDLC file name, so the
            ' definition must be embedded in the assembly under exactly that combined name.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_DnevniPrometPoDanima_PoPlacanjimaPorezima.rdlc"

            '*********************************************************************************************************
            Dim reportDataSource1 As New ReportDataSource
            Dim reportDataSource2 As New ReportDataSource
            Dim reportDataSource3 As New ReportDataSource
            Dim reportDataSource4 As New ReportDataSource
            Dim reportDataSource5 As New ReportDataSource

            ' Each Name must equal a dataset name declared in the RDLC (data set name, underscore,
            ' table name), because the viewer matches sources to datasets by this string. A
            ' dataset with no matching source gets no rows.
            reportDataSource1.Name = "ds_izvj_DnevniPrometPoDanima_PoPlacanjimaPorezima_dt_izvj_DnevniPrometPoDanima"
            reportDataSource2.Name = "ds_izvj_DnevniPrometPoDanima_PoPlacanjimaPorezima_dt_izvj_DnevniPrometPoDanima_RekPor"
            reportDataSource3.Name = "ds_izvj_DnevniPrometPoDanima_PoPlacanjimaPorezima_dt_izvj_fin_DetaljnoDet_nacini_placanja"
            reportDataSource4.Name = "ds_izvj_DnevniPrometPoDanima_PoPlacanjimaPorezima_dt_izvj_fin_Detaljno_nacini_placanja_sys"
            reportDataSource5.Name = "ds_izvj_DnevniPrometPoDanima_PoPlacanjimaPorezima_dt_izvj_fin_rek_poreza_DETALJNO"

            ' Only this first source comes straight from the top-level object. The other four are
            ' tables of the nested totals object, which must be populated before this call.
            reportDataSource1.Value = tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.resDTable_PLACANJA_POREZI

            reportDataSource2.Value = tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.RekapitulacijaPoreza_DTable
            reportDataSource3.Value = tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_MAIN_DTable
            reportDataSource4.Value = tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_SYS_DTable
            reportDataSource5.Value = tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable

            ' The collection is cleared first because the same LocalReport may already have been
            ' set up; otherwise sources from an earlier run would stay next to the new ones.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource1)
            myReport.DataSources.Add(reportDataSource2)
            myReport.DataSources.Add(reportDataSource3)
            myReport.DataSources.Add(reportDataSource4)
            myReport.DataSources.Add(reportDataSource5)

            ' All parameters are gathered here and applied together at the end. Their names must
            ' match parameters defined in the RDLC, because SetParameters rejects names the report
            ' does not define.
            Dim parameters As New List(Of ReportParameter)

            '***********************************************************************************************************
            '                                 SLIKE - LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                ' The logo is sent only when the configuration flag is on and a bitmap is loaded.
                ' Every other path sends only LOGO_HIDDEN, so LOGO_IMAGE then keeps whatever the
                ' report definition gives it.
                If Not varConfig_COMP_LOGO_BMP Is Nothing Then
                    ' The Boolean is passed to the string-valued constructor, so the report
                    ' receives the text "False" or "True". The third argument marks the parameter
                    ' as visible.
                    parameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The bitmap is re-encoded as JPEG bytes and then as Base64 text, because a
                    ' report parameter value is a string.
                    parameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            '***********************************************************************************************************
            '                                 GRAF
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 Then
                Dim oREPORT_CHART_IMAGE As New cls_rest_REPORT_CHART_IMAGE
                ' Draws an 800 by 216 pixel line chart from the daily list table and its view,
                ' with rz_dan as the item column and TOTAL as the value column. The two
                ' angle-bracket strings are the label and value format specifications given to the
                ' chart class.
                Dim myImageGRAF As System.Drawing.Image = oREPORT_CHART_IMAGE.GetReport_LINE(800, 216, tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.ListaPrometaDTable, tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.ListaPrometaDView, "rz_dan", "TOTAL", "<ITEM_LABEL:dd.MM.yyyy>", "<DATA_VALUE:###,0.00>")

                parameters.Add(New ReportParameter("GRAPH_HIDDEN", False, True))
                ' Uses the same JPEG-then-Base64 encoding as the logo, so the chart reaches the
                ' report as text.
                parameters.Add(New ReportParameter("GRAPH_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(myImageGRAF, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                ' The image is disposed only after its bytes have been encoded into the parameter.
                ' The Base64 string holds no reference to it, so releasing its GDI+ resources here
                ' loses nothing.
                If myImageGRAF IsNot Nothing Then myImageGRAF.Dispose()
            Else
                parameters.Add(New ReportParameter("GRAPH_HIDDEN", True, True))
            End If


            '***********************************************************************************************************
            parameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))

            ' The company block and the object address block come from shared helpers, so this
            ' header matches the other reports that use the same helpers.
            Dim str_CompanyData_MultilineString As String = Get_CompanyData_MultilineString()
            parameters.Add(New ReportParameter("COMPANY_DATA", str_CompanyData_MultilineString, True))

            parameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            parameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))

            Dim str_ObjectAddress_MultilineString As String = Get_ObjectAddress_MultilineString()
            parameters.Add(New ReportParameter("OBJECT_ADDRESS", str_ObjectAddress_MultilineString, True))

            ' PRINT_TIME is sent in both branches, as an empty string when disabled, so the
            ' parameter always has a value. The timestamp is the local clock at the moment the
            ' report is built.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                parameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                parameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            '***********************************************************************************************************
            '                                 MAIN LABEL
            Dim myMAIN_Label As String = str_frmPrintA4_MAIN_STRING_IZVJ_DNEV_PROMET_PO_DANIMA_PO_PLACANJIMA_I_POREZIMA
            parameters.Add(New ReportParameter("MAIN_LABEL", myMAIN_Label, True))

            '********************************************************************************************************************************************************************
            If var_Print_SYSTEM_NAME <> "" Then
                ' SYSTEM_NAME and KASA_NAME are added only when their text is non-empty. Otherwise
                ' these parameters are left to the report definition.
                parameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                parameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            ' Uses the same start and end days as the display name, but with dotted day.month.year
            ' formatting for the reader instead of the compact file-name form.
            Dim str_INFO_Time_Interval As String = str_frmPrintA4_lbl_ZA_PERIOD & " " & tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Selected_Day_Start.ToString("dd.MM.yyyy") & " - " & tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Selected_Day_End.ToString("dd.MM.yyyy")
            parameters.Add(New ReportParameter("TIME_INTERVAL", str_INFO_Time_Interval, True))

            ' The count comes from the view, not the table, so any row filter on the view changes
            ' the printed number. VB concatenation turns the integer into text: 31 visible rows
            ' give the label followed by " 31".
            parameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA & " " & tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.ListaPrometaDView.Count, True))

            '********************************************************************************************************************************************************************
            '********************************************************************************************************************************************************************
            parameters.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            ' Column headers come from the str_frmPrintA4 string variables, so changing those
            ' variables changes the printed headers without editing the RDLC.
            parameters.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            parameters.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            parameters.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            parameters.Add(New ReportParameter("GRID_HEADER_NACIN_PLACANJA", str_frmPrintA4_GRID_HEADER_NACIN_PLACANJA, True))

            parameters.Add(New ReportParameter("STAT_TOTAL_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            parameters.Add(New ReportParameter("STAT_TOTAL_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            parameters.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' Totals are sent preformatted as text. The custom format groups thousands and forces
            ' two decimals, so 1234567.5 prints as 1,234,567.50 under a culture with comma
            ' grouping and a dot decimal. The current culture decides the actual separators.
            parameters.Add(New ReportParameter("TOTAL_POV_NAK", tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            parameters.Add(New ReportParameter("TOTAL_OSNOVICA", tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_OSNOVICA.ToString("####,##0.00"), True))
            parameters.Add(New ReportParameter("TOTAL", tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_TOTAL.ToString("####,##0.00"), True))

            '********************************************************************************************************************************************************************
            parameters.Add(New ReportParameter("LBL_STAT_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            parameters.Add(New ReportParameter("LBL_STAT_BR_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            parameters.Add(New ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            parameters.Add(New ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))
            parameters.Add(New ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            parameters.Add(New ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            parameters.Add(New ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            parameters.Add(New ReportParameter("LBL_STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))

            ' Outside the VAT system, the PDV caption and value are still sent, as empty strings,
            ' so both parameters exist in either case. PDV_HIDDEN further down reads the same
            ' flag.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                parameters.Add(New ReportParameter("STAT_TOTAL_PDV", str_frmPrintA4_lbl_PDV, True))
                parameters.Add(New ReportParameter("TOTAL_PDV", tobj_Izvj_DnevniPrometPoDanima_PoPlacanjimaPorezi.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_PDV.ToString("####,##0.00"), True))
            Else
                parameters.Add(New ReportParameter("STAT_TOTAL_PDV", "", True))
                parameters.Add(New ReportParameter("TOTAL_PDV", "", True))
            End If

            parameters.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            parameters.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA_PO_PLACANJIMA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_PO_PLACANJIMA, True))

            parameters.Add(New ReportParameter("LBL_STAT_DET_PLACANJA", str_frmPrintA4_lbl_DET_NACINI_PLACANJA, True))
            parameters.Add(New ReportParameter("LBL_STAT_SYS_PLACANJA", str_frmPrintA4_lbl_SYS_NACINI_PLACANJA, True))

            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                parameters.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                parameters.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            '********************************************************************************************************************************************************************
            parameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' Applying the list is the last step. An exception here, such as one for an undefined
            ' parameter name, goes to the Catch, and the report keeps its data sources without
            ' these values.
            myReport.SetParameters(parameters)

        Catch ex As Exception
            ' The exception text is written after a fixed prefix that differs from the one in the
            ' monthly routine, which tells the two apart in the log. Execution then returns
            ' normally to the caller.
            Call mod_log_ErrorFileWrite("5675665" & vbNewLine & ex.ToString)
        End Try

    End Sub

    '******************************************************************************************************************************************************
    Public Sub CreateListReport_IZVJ_PROMET_PO_MJESECIMA(ByRef myReport As LocalReport, _
                                                     ByVal tobj_Izvj_DnevniPrometPoMjesecima As cls_izvj_Rest_PRODAJA_PO_MJESECIMA)
        ' Has the same structure as the daily routine but uses one data source and a column chart.
        ' The input must supply the selected year, a result table with its view, and the grand
        ' TOTAL.
        Try

            '*****
            myReport.DisplayName = "PrometPoMjesecima_" & tobj_Izvj_DnevniPrometPoMjesecima.SelYear.ToString
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_PrometiPoMjesecima.rdlc"

            '*********************************************************************************************************
            Dim reportDataSource1 As New ReportDataSource

            reportDataSource1.Name = "ds_izvj_PrometiPoMjesecima_dt_izvj_PrometiPoMjesecima"
            ' The view, not the table, is bound, so the view's current filter and sort decide
            ' which months appear and in what order. The chart and GRID_COUNT below read the same
            ' view, so all three stay consistent.
            reportDataSource1.Value = tobj_Izvj_DnevniPrometPoMjesecima.Result_DView

            ' Cleared for the same reason as in the daily routine, so a reused LocalReport does
            ' not keep sources from an earlier run.
            myReport.DataSources.Clear()

            myReport.DataSources.Add(reportDataSource1)
            '*********************************************************************************************************
            Dim parameters As New List(Of ReportParameter)

            '***********************************************************************************************************
            '                                 SLIKE - LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If Not varConfig_COMP_LOGO_BMP Is Nothing Then
                    parameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    parameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            '***********************************************************************************************************
            '                                 GRAF
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 Then
                Dim oREPORT_CHART_IMAGE As New cls_rest_REPORT_CHART_IMAGE
                ' Draws a column chart of the same size as the daily chart, with rz_mjesec as the
                ' category column and TOTAL as the value column. Only a value format is passed
                ' here, not an item-label format.
                Dim myImageGRAF As System.Drawing.Image = oREPORT_CHART_IMAGE.GetReport_COLUMN(800, 216, tobj_Izvj_DnevniPrometPoMjesecima.Result_DTable, tobj_Izvj_DnevniPrometPoMjesecima.Result_DView, _
                                                                                                "rz_mjesec", "TOTAL", _
                                                                                                "<DATA_VALUE:###,0.00>")

                parameters.Add(New ReportParameter("GRAPH_HIDDEN", False, True))
                parameters.Add(New ReportParameter("GRAPH_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(myImageGRAF, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                ' As in the daily routine, the chart image is released once its Base64 text has
                ' been built.
                If myImageGRAF IsNot Nothing Then myImageGRAF.Dispose()
            Else
                parameters.Add(New ReportParameter("GRAPH_HIDDEN", True, True))
            End If

            '***********************************************************************************************************
            parameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))

            Dim str_CompanyData_MultilineString As String = Get_CompanyData_MultilineString()
            parameters.Add(New ReportParameter("COMPANY_DATA", str_CompanyData_MultilineString, True))

            parameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            parameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))

            Dim str_ObjectAddress_MultilineString As String = Get_ObjectAddress_MultilineString()
            parameters.Add(New ReportParameter("OBJECT_ADDRESS", str_ObjectAddress_MultilineString, True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                parameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                parameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            '***********************************************************************************************************
            '                                 MAIN LABEL
            Dim myMAIN_Label As String = str_frmPrintA4_MAIN_STRING_IZVJ_PROMET_PO_MJESECIMA
            parameters.Add(New ReportParameter("MAIN_LABEL", myMAIN_Label, True))

            '********************************************************************************************************************************************************************
            If var_Print_SYSTEM_NAME <> "" Then
                parameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                parameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If


            ' SelYear is concatenated directly, so it appears in its default text form after the
            ' business-year label.
            parameters.Add(New ReportParameter("YEAR", str_frmPrintA4_lbl_POSLOVNA_GODINA & " " & tobj_Izvj_DnevniPrometPoMjesecima.SelYear, True))

            ' Counts the rows visible through the bound view, so it always equals the number of
            ' months the report lists.
            parameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA & " " & tobj_Izvj_DnevniPrometPoMjesecima.Result_DView.Count, True))

            '********************************************************************************************************************************************************************

            parameters.Add(New ReportParameter("GRID_HEADER_MJESEC", str_frmPrintA4_GRID_HEADER_MJESEC, True))
            parameters.Add(New ReportParameter("GRID_HEADER_BR_RACUNA", str_frmPrintA4_GRID_HEADER_BROJ_RACUNA, True))
            parameters.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            parameters.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            parameters.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))

            parameters.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))
            ' Only the grand total is sent as a figure here, formatted like the daily totals. No
            ' separate PDV total exists in this routine, and PDV_HIDDEN alone carries the VAT
            ' setting.
            parameters.Add(New ReportParameter("TOTAL", tobj_Izvj_DnevniPrometPoMjesecima.TOTAL.ToString("####,##0.00"), True))

            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                parameters.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                parameters.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            '********************************************************************************************************************************************************************
            parameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' As in the daily routine, a rejected parameter name or other failure here leaves the
            ' data source bound but no parameters applied.
            myReport.SetParameters(parameters)


        Catch ex As Exception
            ' Uses a log prefix that differs from the daily routine's. As there, the exception is
            ' swallowed after logging, and the caller cannot tell that setup failed.
            Call mod_log_ErrorFileWrite("74432325" & vbNewLine & ex.ToString)
        End Try

    End Sub

End Module
