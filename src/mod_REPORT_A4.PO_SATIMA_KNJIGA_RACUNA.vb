' Configures a caller-supplied LocalReport for three A4 reports: sales by hour, the incoming
' invoice book and the outgoing invoice book. Each procedure works in the same order. It names the
' report, points it at an embedded RDLC file and replaces its data sources with one source bound
' to the report object's DataView. It then builds a parameter list from global configuration,
' localized label strings and the report object's totals, and passes the list in a single
' SetParameters call. Any exception is caught and written to the error log, so the caller gets no
' exception and may be left with a partly configured report.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4


    ''' <summary>
    ''' Fills the LocalReport passed by the caller for the sales-by-hour report. The grid rows come
    ''' from ResList_Dview, while the optional chart is drawn from ResList_Dtable and its
    ''' DefaultView, so a filter or sort applied only to ResList_Dview shows in the grid but not in
    ''' the chart.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_PRODAJA_PO_SATIMA(ByRef myReport As LocalReport, ByVal tobj_Izvj_ProdajaPoSatima As cls_izvj_Rest_PRODAJA_PO_SATIMA)
        '14.05.2017

        Try

            ' LocalReport uses DisplayName as the default file name when the report is exported.
            ' Both dates are formatted as yyyyMMdd, so a one-day range repeats the same
            ' eight-digit stamp on both sides of " - ".
            myReport.DisplayName = "ProdajaPoSatima_" +
                                   tobj_Izvj_ProdajaPoSatima.Selected_Day_Start.ToString("yyyyMMdd") + " - " +
                                   tobj_Izvj_ProdajaPoSatima.Selected_Day_End.ToString("yyyyMMdd")
            ' The resource name is the project prefix joined to the RDLC file name, and it must
            ' match the embedded resource exactly, or rendering cannot load the report definition.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_ProdajaPoSatima.rdlc"

            Dim reportDataSource1 As New ReportDataSource
            ' This name must equal the dataset name declared inside the RDLC file; otherwise the
            ' report finds no data for its grid.
            reportDataSource1.Name = "ds_izvj_ProdajaPoSatima_dt_izvj_ProdajaPoSatima"
            reportDataSource1.Value = tobj_Izvj_ProdajaPoSatima.ResList_Dview
            ' Clearing first means a LocalReport reused from an earlier report cannot keep a stale
            ' data source next to the new one.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource1)

            ' Every parameter below is passed with True as its third argument, which marks it
            ' visible. The Boolean values given for the *_HIDDEN flags are converted by VB to the
            ' strings "True" and "False" for the string value overload.
            Dim Param_List As New List(Of ReportParameter)

            '**************************************************************************************
            '**************************************************************************************
            ' PODESAVANJA ZA HEADER I SL
            '**************************************************************************************
            '**************************************************************************************
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo is shown only when the config flag is set and a bitmap is loaded.
                ' LOGO_IMAGE is added only in that branch, so in both hidden cases the list
                ' carries just LOGO_HIDDEN = True.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    Param_List.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The bitmap is converted to JPEG bytes and then to Base64 text, because a
                    ' report parameter carries its value as a string.
                    Param_List.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_PUBLIC_FUNCTIONS.mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    Param_List.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                Param_List.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            ' GRAPH_IMAGE is added only when the chart option is on. Otherwise only GRAPH_HIDDEN =
            ' True is sent, the same pattern as the logo.
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 Then

                Dim objGraph_Report As New cls_rest_REPORT_CHART_IMAGE
                Dim tmp_Image_Graf As Image
                ' Draws an 800 by 216 column chart with Hour_Period on the category axis and Total
                ' as the value, with value labels shown using the ###,0.00 pattern.
                tmp_Image_Graf = objGraph_Report.GetReport_COLUMN(800, 216, tobj_Izvj_ProdajaPoSatima.ResList_Dtable, tobj_Izvj_ProdajaPoSatima.ResList_Dtable.DefaultView, "Hour_Period", "Total", "<DATA_VALUE:###,0.00>")
                Param_List.Add(New ReportParameter("GRAPH_HIDDEN", False, True))
                Param_List.Add(New ReportParameter("GRAPH_IMAGE", Convert.ToBase64String(mod_PUBLIC_FUNCTIONS.mod_public_Convert_Image_To_ByteArray(tmp_Image_Graf, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                If tmp_Image_Graf IsNot Nothing Then tmp_Image_Graf.Dispose()
            Else
                Param_List.Add(New ReportParameter("GRAPH_HIDDEN", True, True))
            End If
            Param_List.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            Param_List.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            Param_List.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            Param_List.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            Param_List.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            ' PRINT_TIME is always sent, as an empty string when disabled. SYSTEM_NAME and
            ' KASA_NAME below are left out entirely when their source text is empty.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' Current local time in dd.MM.yyyy HH:mm, placed after the localized print-time
                ' label.
                Param_List.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA + " " + Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                Param_List.Add(New ReportParameter("PRINT_TIME", "", True))
            End If
            Param_List.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_PRODAJA_PO_SATIMA, True))
            ' Added only when a system name is set. When the name is empty the report gets no
            ' SYSTEM_NAME value from this code.
            If var_Print_SYSTEM_NAME <> "" Then
                Param_List.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV + " " + var_Print_SYSTEM_NAME, True))
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                Param_List.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA + " " + varConfig_KASA_INFO.Kasa_Name, True))
            End If

            ' The displayed period uses dd.MM.yyyy for both ends of the selected range.
            Param_List.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD + " " + tobj_Izvj_ProdajaPoSatima.Selected_Day_Start.ToString("dd.MM.yyyy") + " - " + tobj_Izvj_ProdajaPoSatima.Selected_Day_End.ToString("dd.MM.yyyy"), True))

            ' Passes the report object's text description of the current sort order, so the
            ' printout states how the rows are ordered.
            Param_List.Add(New ReportParameter("GRID_SORT_BY", tobj_Izvj_ProdajaPoSatima.SortBy_Description, True))

            ' The row count comes from the DataView, so it counts only the rows that pass the
            ' view's filter. The & operator turns the integer into text, so 24 rows give the label
            ' followed by " 24".
            Param_List.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA + " " & tobj_Izvj_ProdajaPoSatima.ResList_Dview.Count, True))

            Param_List.Add(New ReportParameter("GRID_HEADER_BR_RACUNA", str_frmPrintA4_GRID_HEADER_BROJ_RACUNA, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_HOUR_PERIOD", str_frmPrintA4_GRID_HEADER_DNEVNI_PERIOD, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_PROMET", str_frmPrintA4_GRID_HEADER_OSTVARENI_PROMET, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_POSTOTAK", str_frmPrintA4_GRID_HEADER_UDIO_U_PROMETU, True))

            Param_List.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' All parameters are sent in one call after the data source is set. If an exception is
            ' thrown earlier, this line is never reached and none of the parameters are applied.
            myReport.SetParameters(Param_List)

        Catch ex As Exception
            ' The exception is only logged, prefixed with a code that differs in each procedure of
            ' this module, and it is not rethrown to the caller.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744912" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Fills the LocalReport for the incoming invoice book. When the period type is PERIOD, the
    ''' display name and the printed interval use the day range; any other period type uses
    ''' Selected_Year instead.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_KNJIGA_ULAZNIH_RACUNA(ByRef myReport As LocalReport, ByVal tobj_Izvj_KnjigaUlRacunaObj As cls_izvj_Knjiga_RACUNI_ULAZNI)
        '15.04.2014

        Try
            If tobj_Izvj_KnjigaUlRacunaObj.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.PERIOD Then
                myReport.DisplayName = "ListaUlaznihRacuna_" +
                                       tobj_Izvj_KnjigaUlRacunaObj.Selected_Day_Start.ToString("yyyyMMdd") + " - " +
                                       tobj_Izvj_KnjigaUlRacunaObj.Selected_Day_End.ToString("yyyyMMdd")
            Else
                ' Here & is used rather than +, so Selected_Year is converted to text and
                ' appended, for example giving "ListaUlaznihRacuna_" followed by the year.
                myReport.DisplayName = "ListaUlaznihRacuna_" &
                                      tobj_Izvj_KnjigaUlRacunaObj.Selected_Year
            End If
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_KnjigaUlaznihRacuna.rdlc"

            Dim reportDataSource1 As New ReportDataSource
            reportDataSource1.Name = "ds_izvj_KnjigaUlaznihRacuna_dt_izvj_KnjigaUlaznihRacuna"
            ' Grid rows come from ResultDView, and GRID_COUNT below counts the same view, so the
            ' count matches the printed rows.
            reportDataSource1.Value = tobj_Izvj_KnjigaUlRacunaObj.ResultDView
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource1)

            Dim Param_List As New List(Of ReportParameter)

            '**************************************************************************************
            '**************************************************************************************
            ' PODESAVANJA ZA HEADER I SL
            '**************************************************************************************
            '**************************************************************************************
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' Same logo rule as the sales-by-hour report: the image is sent only when enabled
                ' and a bitmap exists.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    Param_List.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    Param_List.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_PUBLIC_FUNCTIONS.mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    Param_List.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                Param_List.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            Param_List.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            Param_List.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            Param_List.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            Param_List.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            Param_List.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))


            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                Param_List.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA + " " + Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                Param_List.Add(New ReportParameter("PRINT_TIME", "", True))
            End If
            Param_List.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_KNJIGA_UL_RACUNA, True))
            If var_Print_SYSTEM_NAME <> "" Then
                Param_List.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV + " " + var_Print_SYSTEM_NAME, True))
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                Param_List.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA + " " + varConfig_KASA_INFO.Kasa_Name, True))
            End If

            ' Must use the same period-type test as the display name, so the printed interval
            ' agrees with the file name: a date range for PERIOD, the business year otherwise.
            If tobj_Izvj_KnjigaUlRacunaObj.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.PERIOD Then
                Param_List.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD + " " + tobj_Izvj_KnjigaUlRacunaObj.Selected_Day_Start.ToString("dd.MM.yyyy") + " - " + tobj_Izvj_KnjigaUlRacunaObj.Selected_Day_End.ToString("dd.MM.yyyy"), True))
            Else
                Param_List.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_POSLOVNU_GODINU + " " & tobj_Izvj_KnjigaUlRacunaObj.Selected_Year, True))
            End If

            ' Uses the invoice-count label rather than the row-count label used by the sales
            ' report. The number is the count of rows in the filtered view.
            Param_List.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA + " " & tobj_Izvj_KnjigaUlRacunaObj.ResultDView.Count, True))

            Param_List.Add(New ReportParameter("GRID_HEADER_BROJ", str_frmPrintA4_GRID_HEADER_BROJ_RACUNA, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_DATUM", str_frmPrintA4_GRID_HEADER_NADNEVAK_RACUNA, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_DOBAVLJAC", str_frmPrintA4_GRID_HEADER_NAZIV_DOBAVLJACA, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_DATUM_KNJIZENJA", str_frmPrintA4_GRID_HEADER_DATUM_KNJIZENJA, True))

            Param_List.Add(New ReportParameter("GRID_HEADER_IZNOS_BEZ_PDV", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_UKUPNO, True))

            ' The TOT_STAT_* parameters carry only the localized captions of the totals row. The
            ' matching amounts follow as TOT_* parameters.
            Param_List.Add(New ReportParameter("TOT_STAT_IZNOS_BEZ_PDV", str_frmPrintA4_lbl_OSNOVICA, True))
            Param_List.Add(New ReportParameter("TOT_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            Param_List.Add(New ReportParameter("TOT_STAT_IZNOS", str_frmPrintA4_lbl_UKUPNO, True))

            ' Totals are sent as preformatted text, not as numbers. The pattern "####,##0.00"
            ' groups thousands and always prints two decimals, so 1234.5 becomes 1,234.50 with the
            ' current culture's separators.
            Param_List.Add(New ReportParameter("TOT_IZNOS_BEZ_PDV", tobj_Izvj_KnjigaUlRacunaObj.count_OSNOVICA.ToString("####,##0.00"), True))
            Param_List.Add(New ReportParameter("TOT_PDV", tobj_Izvj_KnjigaUlRacunaObj.count_PDV.ToString("####,##0.00"), True))
            Param_List.Add(New ReportParameter("TOT_IZNOS", tobj_Izvj_KnjigaUlRacunaObj.count_UKUPNO.ToString("####,##0.00"), True))

            Param_List.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            myReport.SetParameters(Param_List)

        Catch ex As Exception
            ' The exception is logged with this procedure's own code, and the report is left in
            ' whatever state it reached.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744020" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Fills the LocalReport for the outgoing invoice book. Unlike the incoming book, it always
    ''' uses the day range for both the display name and the printed interval. It adds a buyer OIB
    ''' column and a return-fee (POV_NAK) column and total, and sets a flag that hides the VAT
    ''' columns.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_KNJIGA_IZLAZNIH_RACUNA(ByRef myReport As LocalReport, ByVal tobj_Izvj_KnjigaIzRacunaObj As cls_izvj_Knjiga_RACUNI_IZLAZNI)
        '15.04.2014

        Try
            myReport.DisplayName = "ListaIzlaznihRacuna_" +
                                   tobj_Izvj_KnjigaIzRacunaObj.Selected_Day_Start.ToString("yyyyMMdd") + " - " +
                                   tobj_Izvj_KnjigaIzRacunaObj.Selected_Day_End.ToString("yyyyMMdd")
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_KnjigaIzlaznihRacuna.rdlc"

            Dim reportDataSource1 As New ReportDataSource
            reportDataSource1.Name = "ds_izvj_KnjigaIzlaznihRacuna_dt_izvj_KnjigaIzlaznihRacuna"
            ' The grid rows and the GRID_COUNT value both come from ResultDView.
            reportDataSource1.Value = tobj_Izvj_KnjigaIzRacunaObj.ResultDView
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource1)

            Dim Param_List As New List(Of ReportParameter)

            '**************************************************************************************
            '**************************************************************************************
            ' PODESAVANJA ZA HEADER I SL
            '**************************************************************************************
            '**************************************************************************************
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' Same logo rule as the other two reports.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    Param_List.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    Param_List.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_PUBLIC_FUNCTIONS.mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    Param_List.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                Param_List.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            Param_List.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            Param_List.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            Param_List.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            Param_List.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            Param_List.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))


            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                Param_List.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA + " " + Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                Param_List.Add(New ReportParameter("PRINT_TIME", "", True))
            End If
            Param_List.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_KNJIGA_IZ_RACUNA, True))
            If var_Print_SYSTEM_NAME <> "" Then
                Param_List.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV + " " + var_Print_SYSTEM_NAME, True))
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                Param_List.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA + " " + varConfig_KASA_INFO.Kasa_Name, True))
            End If

            Param_List.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD + " " + tobj_Izvj_KnjigaIzRacunaObj.Selected_Day_Start.ToString("dd.MM.yyyy") + " - " + tobj_Izvj_KnjigaIzRacunaObj.Selected_Day_End.ToString("dd.MM.yyyy"), True))

            Param_List.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA + " " & tobj_Izvj_KnjigaIzRacunaObj.ResultDView.Count, True))

            Param_List.Add(New ReportParameter("GRID_HEADER_BROJ", str_frmPrintA4_GRID_HEADER_BROJ_RACUNA, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_DAN", str_frmPrintA4_GRID_HEADER_NADNEVAK_RACUNA, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_KUPAC", str_frmPrintA4_GRID_HEADER_KUPAC, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_OIB", str_frmPrintA4_GRID_HEADER_OIB, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            Param_List.Add(New ReportParameter("GRID_HEADER_TOTAL", str_frmPrintA4_GRID_HEADER_UKUPNO, True))

            Param_List.Add(New ReportParameter("TOT_STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            Param_List.Add(New ReportParameter("TOT_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            Param_List.Add(New ReportParameter("TOT_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            Param_List.Add(New ReportParameter("TOT_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' All four totals use the "####,##0.00" pattern, so a zero total prints as 0.00 rather
            ' than an empty cell.
            Param_List.Add(New ReportParameter("TOT_POV_NAK", tobj_Izvj_KnjigaIzRacunaObj.count_POV_NAK.ToString("####,##0.00"), True))
            Param_List.Add(New ReportParameter("TOT_OSNOVICA", tobj_Izvj_KnjigaIzRacunaObj.count_OSNOVICA.ToString("####,##0.00"), True))
            Param_List.Add(New ReportParameter("TOT_PDV", tobj_Izvj_KnjigaIzRacunaObj.count_PDV.ToString("####,##0.00"), True))
            Param_List.Add(New ReportParameter("TOT_TOTAL", tobj_Izvj_KnjigaIzRacunaObj.count_UKUPNO.ToString("####,##0.00"), True))

            ' PDV_HIDDEN is False only when the fiscal configuration marks the business as being
            ' in the VAT system. Otherwise the report is told to hide its VAT content.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                Param_List.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                Param_List.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            Param_List.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            myReport.SetParameters(Param_List)

        Catch ex As Exception
            ' The exception is logged and swallowed, so the caller cannot tell from this call
            ' whether the setup finished.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744021" & vbNewLine & ex.ToString)
        End Try


    End Sub

End Module
