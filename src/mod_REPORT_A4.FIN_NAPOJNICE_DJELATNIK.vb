' Prepares a local RDLC report of tip totals for one employee, split into two payment-type tables.
' It fills the report from the passed report object and from global configuration. The report's
' display name, embedded layout and two data sources are set first. After that, the parameter
' values are collected in a list: an optional logo, two optional chart images, company and site
' text, period labels and totals. The whole list is applied in a single SetParameters call at the
' end. Any exception is written to the error log and not rethrown, so the caller gets back the
' report in whatever state it reached.
Imports BluePOSM
Imports Microsoft.Reporting.WinForms
Imports System.Reflection
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Gma.QrCodeNet.Encoding.Windows.Forms
Imports Gma.QrCodeNet.Encoding
Imports System.Drawing
Partial Module mod_REPORT_A4


#Region "REPORT_CREATE - Izvjestaji"

#Region "REPORT_CREATE - Stat_A"

#Region "REPORT_CREATE - Izvj_Fin_Napojnice_Djelatnik"
    ''' <summary>
    ''' Fills the report passed in, which the caller renders afterwards. Both data tables on the
    ''' passed object must already be loaded, because the charts and the report grid read them
    ''' directly. The period type controls the display name, the main label and the interval text.
    ''' For VRIJEME, only TIME_INTERVAL reflects the chosen period.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_FIN_NAPOJNICE_DJELATNIK(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal tobj_Izvj_Fin_Napojnice_Djelatnik As cls_izvj_Fin_DJELATNIK_NAPOJNICE)
        Try

            ' The display name is built from the selected date as eight digits (yyyyMMdd). A
            ' PERIOD joins its start and end dates with a hyphen. LocalReport uses DisplayName as
            ' the default name when the report is exported.
            If tobj_Izvj_Fin_Napojnice_Djelatnik.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                myReport.DisplayName = "FinancijskoIzvjesce_Napojnice_Djelatnik_" & tobj_Izvj_Fin_Napojnice_Djelatnik.SelectedDay.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_Fin_Napojnice_Djelatnik.enum_PeriodType = Enum_Period_Type.PERIOD Then
                myReport.DisplayName = "FinancijskoIzvjesce_Napojnice_Djelatnik_" & tobj_Izvj_Fin_Napojnice_Djelatnik.SelectedDay_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_Fin_Napojnice_Djelatnik.SelectedDay_End.ToString("yyyyMMdd")
            End If

            ' The layout is loaded as an embedded resource, so the prefix plus the file name must
            ' exactly match the resource name compiled into the assembly.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_fin_NapojniceDjelatnik.rdlc"

            Dim ReportDataSource_IZVJ_FIN_NAPOJNICE_DJELATNIK_PO_NACINU_PLACANJA_Osnovno As New ReportDataSource
            Dim ReportDataSource_IZVJ_FIN_NAPOJNICE_DJELATNIK_PO_NACINU_PLACANJA_SYS As New ReportDataSource
            ' These names must match the dataset names defined in the RDLC layout, otherwise the
            ' report cannot bind its tables.
            ReportDataSource_IZVJ_FIN_NAPOJNICE_DJELATNIK_PO_NACINU_PLACANJA_Osnovno.Name = "ds_izvj_fin_NapojniceDjelatnik_dt_NaciniPlacanja_Osnovno"
            ReportDataSource_IZVJ_FIN_NAPOJNICE_DJELATNIK_PO_NACINU_PLACANJA_SYS.Name = "ds_izvj_fin_NapojniceDjelatnik_dt_NaciniPlacanja_Sys"

            ReportDataSource_IZVJ_FIN_NAPOJNICE_DJELATNIK_PO_NACINU_PLACANJA_Osnovno.Value = tobj_Izvj_Fin_Napojnice_Djelatnik.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable
            ReportDataSource_IZVJ_FIN_NAPOJNICE_DJELATNIK_PO_NACINU_PLACANJA_SYS.Value = tobj_Izvj_Fin_Napojnice_Djelatnik.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable

            ' Clearing first stops data sources left over from an earlier use of the same
            ' LocalReport from remaining attached, and stops duplicates when this method is called
            ' again.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(ReportDataSource_IZVJ_FIN_NAPOJNICE_DJELATNIK_PO_NACINU_PLACANJA_Osnovno)
            myReport.DataSources.Add(ReportDataSource_IZVJ_FIN_NAPOJNICE_DJELATNIK_PO_NACINU_PLACANJA_SYS)

            ' Every ReportParameter here uses the (name, value, visible) form. Boolean values such
            ' as False are converted by VB to the strings "False" and "True".
            Dim params As New List(Of ReportParameter)

            'Logo Tvrtke'
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo is shown only when the config flag is on and a bitmap exists. In every
                ' other case LOGO_HIDDEN is set to True instead.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    'LOGO OBJEKT'
                    params.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The image is passed to the report as text: the bitmap is encoded as JPEG
                    ' bytes and then as a Base64 string.
                    params.Add(New ReportParameter("LOGO_IMAGE", System.Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, ImageFormat.Jpeg)), True))
                Else
                    params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            'GRAPH_DJELATNICI'
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 = True Then
                ' Both chart blocks depend on the same A4 chart flag, and each block builds its
                ' own chart helper. Every chart is rendered at 950 by 700 pixels.
                Dim objRestChartImage_GRAPH_DJELATNICI As New cls_rest_REPORT_CHART_IMAGE
                Dim imgGraphImage_GRAPH_DJELATNICI As Image = Nothing

                If tobj_Izvj_Fin_Napojnice_Djelatnik.CurGrafDisplayType = Enum_ChartType.PIE Then
                    ' The pie chart takes its slice labels from the np_name column and its values
                    ' from the TOTAL column. The format string shows each value with group
                    ' separators and two decimals.
                    imgGraphImage_GRAPH_DJELATNICI = objRestChartImage_GRAPH_DJELATNICI.GetReport_PIE(950, 700, tobj_Izvj_Fin_Napojnice_Djelatnik.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable,
                                                                                          tobj_Izvj_Fin_Napojnice_Djelatnik.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.DefaultView, "np_name", "TOTAL",
                                                                                          "<DATA_VALUE:###,0.00>")
                Else
                    ' Any display type other than PIE falls through to a bar chart of the same
                    ' columns, with series labels added.
                    imgGraphImage_GRAPH_DJELATNICI = objRestChartImage_GRAPH_DJELATNICI.GetReport_BAR(950, 700, tobj_Izvj_Fin_Napojnice_Djelatnik.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable,
                                                        tobj_Izvj_Fin_Napojnice_Djelatnik.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.DefaultView, "np_name", "TOTAL",
                                                        "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")

                End If

                params.Add(New ReportParameter("GRAPH_DJELATNICI_HIDDEN", False, True))
                ' The image is encoded before it is disposed, so the Base64 text already holds the
                ' bytes when the bitmap is released on the next line.
                params.Add(New ReportParameter("GRAPH_DJELATNICI_IMAGE", System.Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(imgGraphImage_GRAPH_DJELATNICI, ImageFormat.Jpeg)), True))
                If imgGraphImage_GRAPH_DJELATNICI IsNot Nothing Then imgGraphImage_GRAPH_DJELATNICI.Dispose()
            Else
                params.Add(New ReportParameter("GRAPH_DJELATNICI_HIDDEN", True, True))
            End If

            'GRAPH_PLACANJA'
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 = True Then
                Dim objRestChartImage_GRAPH_PLACANJA As New cls_rest_REPORT_CHART_IMAGE
                Dim imgGraphImage_GRAPH_PLACANJA As Image = Nothing

                If tobj_Izvj_Fin_Napojnice_Djelatnik.CurGrafDisplayType = Enum_ChartType.PIE Then
                    ' This chart draws from the second table and takes its category labels from
                    ' sypl_name_long, so the two charts can differ in both their rows and their
                    ' label source.
                    imgGraphImage_GRAPH_PLACANJA = objRestChartImage_GRAPH_PLACANJA.GetReport_PIE(950, 700, tobj_Izvj_Fin_Napojnice_Djelatnik.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable,
                                                                                          tobj_Izvj_Fin_Napojnice_Djelatnik.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.DefaultView, "sypl_name_long", "TOTAL",
                                                                                          "<DATA_VALUE:###,0.00>")
                Else
                    imgGraphImage_GRAPH_PLACANJA = objRestChartImage_GRAPH_PLACANJA.GetReport_BAR(950, 700, tobj_Izvj_Fin_Napojnice_Djelatnik.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable,
                                                        tobj_Izvj_Fin_Napojnice_Djelatnik.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.DefaultView, "sypl_name_long", "TOTAL",
                                                        "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")

                End If

                params.Add(New ReportParameter("GRAPH_PLACANJA_HIDDEN", False, True))
                params.Add(New ReportParameter("GRAPH_PLACANJA_IMAGE", System.Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(imgGraphImage_GRAPH_PLACANJA, ImageFormat.Jpeg)), True))
                If imgGraphImage_GRAPH_PLACANJA IsNot Nothing Then imgGraphImage_GRAPH_PLACANJA.Dispose()
            Else
                params.Add(New ReportParameter("GRAPH_PLACANJA_HIDDEN", True, True))
            End If

            'Podaci Tvrtke'
            params.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' Company and site details come from helper functions that return multi-line strings,
            ' so the layout receives each block as a single parameter.
            params.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))

            'Podaci Objekta'
            params.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            params.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            params.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The print time is formatted as dd.MM.yyyy HH:mm after its label. When the option
                ' is off, the parameter is still set, but to an empty string.
                params.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                params.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            'System Info'
            If var_Print_SYSTEM_NAME <> "" Then
                ' SYSTEM_NAME and KASA_NAME are added only when the name is non-empty. Otherwise
                ' the parameter is not set at all, which leaves whatever value the layout itself
                ' provides.
                params.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            'Kasa Info'
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                params.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            'Naslovi ispisa'
            If tobj_Izvj_Fin_Napojnice_Djelatnik.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' MAIN_LABEL is chosen only for DNEVNO and PERIOD. Any other period type adds no
                ' main label.
                params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO, True))
            ElseIf tobj_Izvj_Fin_Napojnice_Djelatnik.enum_PeriodType = Enum_Period_Type.PERIOD Then
                params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO, True))
            End If
            params.Add(New ReportParameter("SUBMAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_NAPOJNICE_ZA_DJELATNIKA, True))
            ' The interval text depends on the period type. DNEVNO shows a single date. PERIOD
            ' shows two dates joined by a hyphen. VRIJEME adds hours and minutes to both ends.
            Select Case tobj_Izvj_Fin_Napojnice_Djelatnik.enum_PeriodType
                Case Enum_Period_Type.DNEVNO
                    params.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " & tobj_Izvj_Fin_Napojnice_Djelatnik.SelectedDay.ToString("dd.MM.yyyy"), True))
                Case Enum_Period_Type.PERIOD
                    params.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Napojnice_Djelatnik.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & tobj_Izvj_Fin_Napojnice_Djelatnik.SelectedDay_End.ToString("dd.MM.yyyy"), True))
                Case Enum_Period_Type.VRIJEME
                    params.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Napojnice_Djelatnik.SelectedDay_Start.ToString("dd.MM.yyyy HH:mm") & "-" & tobj_Izvj_Fin_Napojnice_Djelatnik.SelectedDay_End.ToString("dd.MM.yyyy HH:mm"), True))
            End Select

            'Napojnice Po Placanjima - Osnovno
            params.Add(New ReportParameter("LBL_STAT_PROMET_NAPOJNICA_PO_PLACANJIMA_OSNOVNO", str_PRINT_NAPOJNICE_PO_PLACANJIMA_OSNOVNO, True))
            'Napojnice Po Placanjima - SYS
            params.Add(New ReportParameter("LBL_STAT_PROMET_NAPOJNICA_PO_PLACANJIMA_SYS", str_PRINT_NAPOJNICE_PO_PLACANJIMA_SYS, True))

            'Totali Izvjestaja'
            params.Add(New ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            'Labele za Djelatnike - Izvjestaj'
            params.Add(New ReportParameter("LBL_STAT_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            ' Employee name and total come straight from the passed object and are shown as
            ' report-wide labels, not taken from the data tables.
            params.Add(New ReportParameter("LBL_DJELATNIK", tobj_Izvj_Fin_Napojnice_Djelatnik.DJELATNIK_NAME, True))
            ' The format pattern groups thousands and keeps two decimals, so 1234.5 becomes
            ' "1,234.50" when the current culture uses a comma for grouping and a dot for
            ' decimals.
            params.Add(New ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Napojnice_Djelatnik.tot_TOTAL.ToString("####,##0.00"), True))

            'Grid'
            params.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            params.Add(New ReportParameter("GRID_HEADER_VRSTA_PLACANJA", str_frmPrintA4_GRID_HEADER_NACIN_PLACANJA, True))

            'Legal info'
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' The footer text is set only when the matching receipt-layout flag is on.
                params.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All parameters are applied in one call. LocalReport throws if any name here is not
            ' defined in the layout, and the Catch below handles that error.
            myReport.SetParameters(params)
        Catch ex As Exception
            ' The fixed numeric prefix identifies this method in the error log. Because the error
            ' is swallowed, a failure part-way leaves the data sources set but no parameters
            ' applied.
            mod_log_ErrorFileWrite("10348235" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#End Region

#End Region

End Module
