' Prepares a LocalReport for the A4 financial report split by cash register, so that the caller
' can render or print it afterwards. It loads the embedded RDLC and binds three data tables from
' the report object. It then collects every report parameter into one list: logo, optional chart,
' company and object header, period labels, totals and the tax recap captions. The list is applied
' in a single SetParameters call. The period type (daily or period) decides the display name, the
' main label, the time interval text and whether the cash-drawer fields are sent at all. Any
' exception is written to the error log with a fixed code and is not rethrown.
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports BluePOSM_Pekara_Solsato.mod_CONSTANTS
Imports System.Net.Mime
Imports System.Drawing

Partial Module mod_REPORT_A4

#Region "IZVJESTAJI"

#Region "I. IZVJESTAJ IZ KATEGORIJE FINANCIJSKI IZVJEŠTAJI"

#Region "Financijski IZVJESTAJ PO KASAMA"


    ''' <summary>
    ''' Fills myReport in place: the method only sets its properties, data sources and parameters
    ''' and never replaces the object, even though it is passed ByRef. If an exception occurs after
    ''' the data sources are bound but before SetParameters, the report is left with data and no
    ''' parameters.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_FIN_PO_KASAMA(ByRef myReport As LocalReport, _
                                                      ByVal tobj_Izvj_Fin_Po_Kasama As cls_izvj_Fin_KASE)
        Try
            ''''''''''''
            'RDLC LOADING
            ''''''''''''
            If tobj_Izvj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' DisplayName is the base name used when the report is exported. The yyyyMMdd
                ' format gives eight digits, and a period gets start and end joined by a dash. If
                ' the period type is neither DNEVNO nor PERIOD, the previous DisplayName is kept.
                myReport.DisplayName = "FinancijskoIzvjesce_PoKasama_" & tobj_Izvj_Fin_Po_Kasama.SelectedDay.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.PERIOD Then
                myReport.DisplayName = "FinancijskoIzvjesce_PoKasama_" & tobj_Izvj_Fin_Po_Kasama.SelectedDay_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_Fin_Po_Kasama.SelectedDay_End.ToString("yyyyMMdd")
            End If
            ' The resource name is built from the project prefix, so it must match the RDLC's
            ' embedded resource path exactly, or the report cannot load.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_fin_PoKasama.rdlc"


            Dim ReportDataSource_PoKasama As New ReportDataSource()
            Dim ReportDataSource_Po_Stopama As New ReportDataSource()
            Dim ReportDataSource_IZVJ_FIN_REK_POREZA_TOTAL As New ReportDataSource()

            ' These names must equal the dataset names declared inside the RDLC; a mismatch leaves
            ' that dataset without data when the report renders.
            ReportDataSource_PoKasama.Name = "ds_izvj_fin_PoKasama_dt_izvj_fin_Detaljno_kase"
            ReportDataSource_Po_Stopama.Name = "ds_izvj_fin_PoKasama_dt_izvj_fin_rek_poreza_DETALJNO"
            ReportDataSource_IZVJ_FIN_REK_POREZA_TOTAL.Name = "ds_izvj_fin_PoKasama_dt_izvj_fin_Detaljno_rek_poreza_TOTAL"

            ReportDataSource_PoKasama.Value = tobj_Izvj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable
            ReportDataSource_Po_Stopama.Value = tobj_Izvj_Fin_Po_Kasama.RekapitulacijaPoreza_PoKasama_DTable
            ReportDataSource_IZVJ_FIN_REK_POREZA_TOTAL.Value = tobj_Izvj_Fin_Po_Kasama.RekapitulacijaPoreza_DTable


            ' Clearing first matters when the same LocalReport is reused for another report, so no
            ' earlier data sources remain bound.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(ReportDataSource_PoKasama)
            myReport.DataSources.Add(ReportDataSource_Po_Stopama)
            myReport.DataSources.Add(ReportDataSource_IZVJ_FIN_REK_POREZA_TOTAL)

            ' Parameters are gathered here and sent in one batch at the end, so the RDLC sees a
            ' complete set in a single call.
            Dim Report_parameters As New List(Of ReportParameter)

            ''''''''''''''''''
            'COMPONENTS
            ''''''''''''''''''
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                ' The logo travels as a Base64 string of JPEG bytes. When it is hidden, LOGO_IMAGE
                ' is not sent, so the RDLC has to supply its own default for it.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    Report_parameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    Report_parameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    Report_parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                Report_parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            ' The chart is drawn at 475 by 350 from the per-register table, with ks_name as labels
            ' and TOTAL as values. Both chart types read the table's DefaultView, so any sort or
            ' filter on that view shows up in the chart.
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 Then
                Dim OBJ_repINERFACE As New cls_rest_REPORT_CHART_IMAGE()
                Dim chartImage As Image = Nothing

                If tobj_Izvj_Fin_Po_Kasama.enumGraftype = Enum_ChartType.PIE Then
                    chartImage = OBJ_repINERFACE.GetReport_PIE(475, 350, tobj_Izvj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable, tobj_Izvj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable.DefaultView, "ks_name", "TOTAL", "<DATA_VALUE:###,0.00>")
                Else
                    chartImage = OBJ_repINERFACE.GetReport_BAR(475, 350, tobj_Izvj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable, tobj_Izvj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable.DefaultView, "ks_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                End If


                Report_parameters.Add(New ReportParameter("GRAPH_HIDDEN", False, True))
                ' The image is encoded to Base64 before it is disposed; moving the Dispose above
                ' this line would encode a released image.
                Report_parameters.Add(New ReportParameter("GRAPH_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(chartImage, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                If chartImage IsNot Nothing Then chartImage.Dispose()
            Else
                Report_parameters.Add(New ReportParameter("GRAPH_HIDDEN", True, True))
            End If

            Report_parameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            Report_parameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            Report_parameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            Report_parameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            Report_parameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' PRINT_TIME is always sent, as an empty string when the option is off, so the
                ' RDLC always receives a value for it.
                Report_parameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                Report_parameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If


            ' SYSTEM_NAME and KASA_NAME are sent only when they are non-empty; otherwise the RDLC
            ' falls back to its own defaults.
            If var_Print_SYSTEM_NAME <> "" Then
                Report_parameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                Report_parameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If


            ' Only MAIN_LABEL depends on the period type, while SUBMAIN_LABEL is the same for
            ' both. An unknown period type sends no MAIN_LABEL.
            If tobj_Izvj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Report_parameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO, True))
            ElseIf tobj_Izvj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.PERIOD Then
                Report_parameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO, True))
            End If
            Report_parameters.Add(New ReportParameter("SUBMAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PO_KASAMA, True))


            If tobj_Izvj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Report_parameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " & tobj_Izvj_Fin_Po_Kasama.SelectedDay.ToString("dd.MM.yyyy"), True))
            ElseIf tobj_Izvj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.PERIOD Then
                Report_parameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Po_Kasama.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & tobj_Izvj_Fin_Po_Kasama.SelectedDay_End.ToString("dd.MM.yyyy"), True))
            End If
            '''''''''''''''''
            'TEKST
            '''''''''''''''''
            Report_parameters.Add(New ReportParameter("LBL_STAT_PROMET_PO_SVIM_PLACANJIMA", str_PRINT_PROMET_PO_SVIM_PLACANJIMA, True))
            Report_parameters.Add(New ReportParameter("LBL_STAT_BROJ_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            Report_parameters.Add(New ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            Report_parameters.Add(New ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))
            Report_parameters.Add(New ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            Report_parameters.Add(New ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            Report_parameters.Add(New ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            Report_parameters.Add(New ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' The invoice count and the first and last invoice identifiers are passed as they come
            ' from the report object, without any formatting.
            Report_parameters.Add(New ReportParameter("LBL_BROJ_RACUNA", tobj_Izvj_Fin_Po_Kasama.UkupanBrojRacuna, True))
            Report_parameters.Add(New ReportParameter("LBL_POCETNI_RACUN", tobj_Izvj_Fin_Po_Kasama.PocetniRacunFull, True))
            Report_parameters.Add(New ReportParameter("LBL_ZAVRSNI_RACUN", tobj_Izvj_Fin_Po_Kasama.ZavrsniRacunFull, True))
            ' Money values use the pattern ####,##0.00: group separators and exactly two decimals.
            ' For example, 1234.5 becomes 1,234.50 when the culture groups with commas, and zero
            ' prints as 0.00. The separators follow the current culture.
            Report_parameters.Add(New ReportParameter("LBL_POV_NAK", tobj_Izvj_Fin_Po_Kasama.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            Report_parameters.Add(New ReportParameter("LBL_OSNOVICA", tobj_Izvj_Fin_Po_Kasama.tot_OSNOVICA.ToString("####,##0.00"), True))
            Report_parameters.Add(New ReportParameter("LBL_PDV", tobj_Izvj_Fin_Po_Kasama.tot_PDV.ToString("####,##0.00"), True))
            Report_parameters.Add(New ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Po_Kasama.tot_TOTAL.ToString("####,##0.00"), True))


            ' Cash-drawer captions and amounts (daily deposit and total in the register) are sent
            ' only for a daily report. For a period report they are absent, so the RDLC must
            ' handle them missing.
            If tobj_Izvj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Report_parameters.Add(New ReportParameter("LBL_STAT_STANJE_GOTOVINE_U_BLAGAJNI", str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI, True))
                Report_parameters.Add(New ReportParameter("LBL_STAT_DNEVNI_POLOG", str_frmPrintA4_lbl_DNEVNI_POLOG, True))
                Report_parameters.Add(New ReportParameter("LBL_STAT_UKUPNO_U_KASI", str_frmPrintA4_lbl_UKUPNO_U_KASI, True))

                Report_parameters.Add(New ReportParameter("LBL_DNEVNI_POLOG", tobj_Izvj_Fin_Po_Kasama.DnevniPolog.ToString("####,##0.00"), True))
                Report_parameters.Add(New ReportParameter("LBL_UKUPNO_U_KASI", tobj_Izvj_Fin_Po_Kasama.UkupnoUKasi.ToString("####,##0.00"), True))
            End If


            ''''''''''''''''''
            'PORESKA STOPA
            ''''''''''''''''''
            Report_parameters.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            ' These captions are localized header strings for the tax recapitulation grid and the
            ' per-register grid.
            Report_parameters.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            Report_parameters.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            Report_parameters.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            Report_parameters.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            Report_parameters.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            Report_parameters.Add(New ReportParameter("GRID_HEADER_KASA", str_frmPrintA4_GRID_HEADER_KASA, True))

            ' PDV_HIDDEN follows the fiscal setting for being inside the VAT system, so the VAT
            ' columns show only for VAT payers.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                Report_parameters.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                Report_parameters.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If


            ' The footer text is sent only when that print-layout option is on; otherwise no
            ' FOOTER_TEXT parameter is added.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                Report_parameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If


            ' Every parameter was created with its visible flag set to True, and all of them are
            ' applied in this one call.
            myReport.SetParameters(Report_parameters)

        Catch ex As Exception
            ' The numeric code and the full exception text are written to the error log. The
            ' exception is swallowed, so the caller gets no signal that the report is incomplete.
            mod_log_ErrorFileWrite("10340005" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region

#End Region


#End Region


End Module
