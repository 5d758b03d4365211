' Two public subs in this partial module configure a LocalReport for the daily turnover report
' over a selected date range. One builds the basic per-day listing and the other a per-day listing
' broken down by tax. Each sets the display name and the embedded RDLC resource, then replaces the
' data sources with two named sources: the row data and a tax recapitulation table. Each then
' collects ReportParameter values from global configuration, label strings and precomputed totals,
' and applies them in one SetParameters call. Logo and chart images reach the report as Base64
' JPEG text, and any exception is only written to the error log.
#Region "Imports"

Imports System
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Collections.Generic
Imports System.Drawing

#End Region 'Imports

Partial Module mod_REPORT_A4

#Region "IZVJ_DNEVNI_PROMETI"

#Region "IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO"

    ''' <summary>
    ''' Fills the basic per-day report from a prepared report object, whose date range, row view and
    ''' totals object must already be populated. On failure the report can be left half configured,
    ''' since the resource and data sources are set before the parameters.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO(ByRef myReport As LocalReport, _
                                                                    ByVal tobj_Izvj_DnevniPrometPoDanima As cls_izvj_List_DNEVNI_PROMETI_Osnovno)
        Try
            ' Both range ends are formatted as yyyyMMdd, eight digits each, so the name holds no
            ' separators that vary with culture, unlike the dd.MM.yyyy text shown inside the
            ' report.
            myReport.DisplayName = "DnevniPrometPoDanima_" & tobj_Izvj_DnevniPrometPoDanima.Selected_Day_Start.ToString("yyyyMMdd") & " - " & tobj_Izvj_DnevniPrometPoDanima.Selected_Day_End.ToString("yyyyMMdd")
            ' The prefix plus the file name forms the manifest resource name under which the RDLC
            ' is embedded in the assembly.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_DnevniPrometPoDanima.rdlc"

            Dim rds_izvj_DnevniPrometPoDanima As New ReportDataSource
            Dim rds_izvj_DnevniPrometPoDanima_RekPor As New ReportDataSource

            ' These names must match the dataset names declared in the RDLC, or LocalReport cannot
            ' bind the tables at render time.
            rds_izvj_DnevniPrometPoDanima.Name = "ds_izvj_DnevniPrometPoDanima_dt_izvj_DnevniPrometPoDanima"
            rds_izvj_DnevniPrometPoDanima_RekPor.Name = "ds_izvj_DnevniPrometPoDanima_dt_izvj_DnevniPrometPoDanima_RekPor"

            ' The grid binds the filtered view, so the printed rows follow whatever filter or sort
            ' that view currently applies.
            rds_izvj_DnevniPrometPoDanima.Value = tobj_Izvj_DnevniPrometPoDanima.ListaPrometaDView
            rds_izvj_DnevniPrometPoDanima_RekPor.Value = tobj_Izvj_DnevniPrometPoDanima.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable

            ' Clearing first ensures that sources left from a report previously loaded into the
            ' same LocalReport are not carried over.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rds_izvj_DnevniPrometPoDanima)
            myReport.DataSources.Add(rds_izvj_DnevniPrometPoDanima_RekPor)

            Dim Params As New List(Of ReportParameter)

            ' The logo is shown only when the print option is on and a logo bitmap is loaded;
            ' either missing leaves LOGO_HIDDEN as True and sends no LOGO_IMAGE. The Boolean is
            ' converted to the text "False" or "True", because this ReportParameter constructor
            ' takes a string value, and the trailing True is the visible flag.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    Params.Add(New ReportParameter("LOGO_HIDDEN", False, True))

                    Params.Add(New ReportParameter("LOGO_IMAGE", _
                                                   Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, _
                                                                          System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    Params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                Params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            ' The chart is drawn only when the A4 graph option is set. The image passes through
            ' JPEG bytes into a Base64 string, and the report receives only that string.
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 Then

                Dim tobj_IMG_CHART As New cls_rest_REPORT_CHART_IMAGE
                Dim tImage_LINE As Image
                ' The chart is given the raw list and the filtered view, plotting the column
                ' rz_dan against TOTAL with day labels in dd.MM.yyyy and values in ###,0.00.
                tImage_LINE = tobj_IMG_CHART.GetReport_LINE(800, 216, tobj_Izvj_DnevniPrometPoDanima.ListaPrometa, tobj_Izvj_DnevniPrometPoDanima.ListaPrometaDView, "rz_dan", "TOTAL", "<ITEM_LABEL:dd.MM.yyyy>", "<DATA_VALUE:###,0.00>")

                Params.Add(New ReportParameter("GRAPH_HIDDEN", False, True))
                Params.Add(New ReportParameter("GRAPH_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(tImage_LINE, _
                                                       System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                ' Disposal comes after the Base64 string is built. Disposing earlier would hand a
                ' released image to the conversion.
                If tImage_LINE IsNot Nothing Then tImage_LINE.Dispose()
            Else
                Params.Add(New ReportParameter("GRAPH_HIDDEN", True, True))
            End If

            Params.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))

            Params.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))

            Params.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            Params.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))

            Params.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            ' The print time is captured when this method runs, not when the report is rendered.
            ' With the option off, an empty string is sent so the parameter still has a value.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                Params.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                Params.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            Params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_DNEV_PROMET_PO_DANIMA_OSNOVNO, True))

            ' SYSTEM_NAME and KASA_NAME are added only for non-empty names; otherwise this call
            ' leaves them unset.
            If var_Print_SYSTEM_NAME <> "" Then
                Params.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                Params.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            ' Example: a range covering a whole month prints the label, a space, then both days as
            ' dd.MM.yyyy joined by " - ".
            Params.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD & " " & _
                                                            tobj_Izvj_DnevniPrometPoDanima.Selected_Day_Start.ToString("dd.MM.yyyy") & " - " & _
                                                            tobj_Izvj_DnevniPrometPoDanima.Selected_Day_End.ToString("dd.MM.yyyy"), True))

            ' The count is taken from the bound view, so it matches the printed rows. With 31 rows
            ' the parameter reads as the label, a space and 31.
            Params.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA & " " & tobj_Izvj_DnevniPrometPoDanima.ListaPrometaDView.Count, True))

            Params.Add(New ReportParameter("GRID_HEADER_DAN", str_frmPrintA4_GRID_HEADER_NADNEVAK, True))
            Params.Add(New ReportParameter("GRID_HEADER_BR_RACUNA", str_frmPrintA4_GRID_HEADER_BROJ_RACUNA, True))
            Params.Add(New ReportParameter("GRID_HEADER_POCETNI_RACUN", str_frmPrintA4_GRID_HEADER_POCETNI_RACUN, True))
            Params.Add(New ReportParameter("GRID_HEADER_ZAVRSNI_RACUN", str_frmPrintA4_GRID_HEADER_ZAVRSNI_RACUN, True))
            Params.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            Params.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            Params.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            Params.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            Params.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))

            Params.Add(New ReportParameter("STAT_TOTAL_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            Params.Add(New ReportParameter("STAT_TOTAL_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            Params.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' The format "####,##0.00" always gives two decimals, at least one integer digit and
            ' group separators in the current culture. 1234.5 prints as 1,234.50 under comma
            ' grouping, or as 1.234,50 under a culture that groups with dots.
            Params.Add(New ReportParameter("TOTAL_POV_NAK", tobj_Izvj_DnevniPrometPoDanima.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            Params.Add(New ReportParameter("TOTAL_OSNOVICA", tobj_Izvj_DnevniPrometPoDanima.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_OSNOVICA.ToString("####,##0.00"), True))
            Params.Add(New ReportParameter("TOTAL", tobj_Izvj_DnevniPrometPoDanima.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_TOTAL.ToString("####,##0.00"), True))

            ' Outside the VAT system the VAT caption and total are sent as empty strings, so the
            ' slots render blank rather than showing zero.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                Params.Add(New ReportParameter("STAT_TOTAL_PDV", str_frmPrintA4_lbl_PDV, True))
                Params.Add(New ReportParameter("TOTAL_PDV", tobj_Izvj_DnevniPrometPoDanima.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_PDV.ToString("####,##0.00"), True))
            Else
                Params.Add(New ReportParameter("STAT_TOTAL_PDV", "", True))
                Params.Add(New ReportParameter("TOTAL_PDV", "", True))
            End If

            Params.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))

            ' PDV_HIDDEN follows the same flag as the VAT totals above, so the VAT column and the
            ' VAT total are shown or hidden together.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                Params.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                Params.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            Params.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' All parameters are applied in one call at the end. An exception while building the
            ' list therefore applies none of them.
            myReport.SetParameters(Params)

        Catch ex As Exception
            ' Both methods log the same code, so only the stack trace from ex.ToString tells them
            ' apart.
            mod_log_ErrorFileWrite("744025" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region 'IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO

#Region "IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA"

    ''' <summary>
    ''' Fills the per-tax variant. Its row source is a table built with a breakdown by tax, and its
    ''' totals and tax recapitulation come from the same kind of totals object as the basic report.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA(ByRef myReport As LocalReport, _
                                                                         ByVal tobj_Izvj_DnevniPrometPoDanima_PoPorezima As cls_izvj_List_DNEVNI_PROMETI_Porezi)
        Try
            ' Same naming scheme as the basic report, with a suffix marking the tax breakdown.
            myReport.DisplayName = "DnevniPrometPoDanima_PoPorezima_" & tobj_Izvj_DnevniPrometPoDanima_PoPorezima.Selected_Day_Start.ToString("yyyyMMdd") & " - " & _
                                   tobj_Izvj_DnevniPrometPoDanima_PoPorezima.Selected_Day_End.ToString("yyyyMMdd")
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_DnevniPrometPoDanima_PoPorezima.rdlc"

            Dim rds_izvj_DnevniPrometPoDanima_PoPorezima As New ReportDataSource
            Dim rds_izvj_DnevniPrometPoDanima_PoPorezima_RekPor As New ReportDataSource

            rds_izvj_DnevniPrometPoDanima_PoPorezima.Name = "ds_izvj_DnevniPrometPoDanima_PoPorezima_dt_izvj_DnevniPrometPoDanima"
            rds_izvj_DnevniPrometPoDanima_PoPorezima_RekPor.Name = "ds_izvj_DnevniPrometPoDanima_PoPorezima_dt_izvj_DnevniPrometPoDanima_RekPor"

            ' Unlike the basic report, the grid binds a DataTable instead of the filtered view,
            ' while GRID_COUNT below still counts the view.
            rds_izvj_DnevniPrometPoDanima_PoPorezima.Value = tobj_Izvj_DnevniPrometPoDanima_PoPorezima.DnevniPrometPoDanima_Po_Porezima_DTable
            rds_izvj_DnevniPrometPoDanima_PoPorezima_RekPor.Value = tobj_Izvj_DnevniPrometPoDanima_PoPorezima.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable

            ' The same clear-then-add order applies here, so stale sources from a previous report
            ' cannot remain bound.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rds_izvj_DnevniPrometPoDanima_PoPorezima)
            myReport.DataSources.Add(rds_izvj_DnevniPrometPoDanima_PoPorezima_RekPor)

            Dim Params As New List(Of ReportParameter)

            ' Logo handling is identical to the basic report: LOGO_IMAGE is only sent when the
            ' logo is actually shown.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    Params.Add(New ReportParameter("LOGO_HIDDEN", False, True))

                    Params.Add(New ReportParameter("LOGO_IMAGE", _
                                                   Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, _
                                                                          System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    Params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                Params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 Then

                Dim tobj_IMG_CHART As New cls_rest_REPORT_CHART_IMAGE
                Dim tImage_LINE As Image
                ' Here the chart gets the row table instead of the raw list, together with the
                ' same view, columns and label formats as the basic report.
                tImage_LINE = tobj_IMG_CHART.GetReport_LINE(800, 216, tobj_Izvj_DnevniPrometPoDanima_PoPorezima.ListaPrometaDTable, tobj_Izvj_DnevniPrometPoDanima_PoPorezima.ListaPrometaDView, "rz_dan", "TOTAL", "<ITEM_LABEL:dd.MM.yyyy>", "<DATA_VALUE:###,0.00>")

                Params.Add(New ReportParameter("GRAPH_HIDDEN", False, True))
                Params.Add(New ReportParameter("GRAPH_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(tImage_LINE, _
                                                       System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                ' As above, the image is disposed only after its Base64 text has been produced.
                If tImage_LINE IsNot Nothing Then tImage_LINE.Dispose()
            Else
                Params.Add(New ReportParameter("GRAPH_HIDDEN", True, True))
            End If

            Params.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))

            Params.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))

            Params.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            Params.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))

            Params.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            ' The print time again reflects when this method runs, and an empty string is sent
            ' when the option is off.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                Params.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                Params.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            Params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_DNEV_PROMET_PO_DANIMA_PO_POREZIMA, True))

            ' Both names are again added only when non-empty.
            If var_Print_SYSTEM_NAME <> "" Then
                Params.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                Params.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            Params.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD & " " & _
                                                            tobj_Izvj_DnevniPrometPoDanima_PoPorezima.Selected_Day_Start.ToString("dd.MM.yyyy") & " - " & _
                                                            tobj_Izvj_DnevniPrometPoDanima_PoPorezima.Selected_Day_End.ToString("dd.MM.yyyy"), True))

            ' The count comes from ListaPrometaDView, not from the bound tax table, so it counts
            ' rows in the view rather than lines in the printed grid.
            Params.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA & " " & tobj_Izvj_DnevniPrometPoDanima_PoPorezima.ListaPrometaDView.Count, True))

            ' Only four grid headers are sent here. Day, receipt count and receipt range captions
            ' come through the LBL_STAT parameters below.
            Params.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            Params.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            Params.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            Params.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))

            Params.Add(New ReportParameter("STAT_TOTAL_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            Params.Add(New ReportParameter("STAT_TOTAL_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            ' VAT captions and totals are sent unconditionally in this variant. There is no
            ' PDV_HIDDEN switch on v_U_Sustavu_PDV as in the basic report.
            Params.Add(New ReportParameter("STAT_TOTAL_PDV", str_frmPrintA4_lbl_PDV, True))
            Params.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' Totals use the same "####,##0.00" culture-dependent format as the basic report, so
            ' both variants print matching figures.
            Params.Add(New ReportParameter("TOTAL_POV_NAK", tobj_Izvj_DnevniPrometPoDanima_PoPorezima.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            Params.Add(New ReportParameter("TOTAL_OSNOVICA", tobj_Izvj_DnevniPrometPoDanima_PoPorezima.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_OSNOVICA.ToString("####,##0.00"), True))
            Params.Add(New ReportParameter("TOTAL_PDV", tobj_Izvj_DnevniPrometPoDanima_PoPorezima.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_PDV.ToString("####,##0.00"), True))
            Params.Add(New ReportParameter("TOTAL", tobj_Izvj_DnevniPrometPoDanima_PoPorezima.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_TOTAL.ToString("####,##0.00"), True))

            ' These captions carry the per-day labels that the basic report supplies as
            ' GRID_HEADER parameters.
            Params.Add(New ReportParameter("LBL_STAT_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            Params.Add(New ReportParameter("LBL_STAT_BR_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            Params.Add(New ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            Params.Add(New ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))
            Params.Add(New ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            Params.Add(New ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            Params.Add(New ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            Params.Add(New ReportParameter("LBL_STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))

            Params.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))

            Params.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' Parameters are applied once, after the whole list is built.
            myReport.SetParameters(Params)

        Catch ex As Exception
            ' The error is logged and swallowed, so the caller gets no signal that configuration
            ' failed.
            mod_log_ErrorFileWrite("744025" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region 'IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA

#End Region 'IZVJ_DNEVNI_PROMETI

End Module
