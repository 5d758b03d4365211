' Configures a Microsoft Reporting LocalReport for the financial report broken down by article
' category, with the daily or period variant chosen from the report object's period type. The
' single routine first sets the display name and the embedded RDLC definition, then binds four
' DataTables from the report object as named data sources. It then collects every report parameter
' (logo, optional chart image, company and till details, localized labels, formatted totals,
' visibility flags) into one list and applies it with a single SetParameters call. Configuration
' globals and mod_LANGUAGE strings are only read here; the caller's LocalReport is the only object
' changed.
Imports System.Drawing.Imaging
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "FINANCIJSKO IZVJESCE"

#Region "IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA"

    ''' <summary>
    ''' The report is passed ByRef and changed in place, so the caller should display or print it
    ''' only after this returns; the report object must already hold its DataTables, totals and
    ''' dates.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA(ByRef myReport As LocalReport, _
                                                                  ByVal tobj_Izvj_Fin_Po_Kateg_Artikala As cls_izvj_Fin_KATEGORIJE_POREZI)

        ' Any exception is written to the error log and not rethrown, so a failure after the data
        ' sources are bound leaves the report with data but without the parameters from this call.
        Try
            ' For DNEVNO the name ends in one eight-digit yyyyMMdd day, and for PERIOD it ends in
            ' start and end days joined by a hyphen; any other period type leaves DisplayName as
            ' it was.
            If tobj_Izvj_Fin_Po_Kateg_Artikala.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                myReport.DisplayName = "FinancijskoIzvjesce_PoKategorijamaArtikala_" + tobj_Izvj_Fin_Po_Kateg_Artikala.SelectedDay.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_Fin_Po_Kateg_Artikala.enum_PeriodType = Enum_Period_Type.PERIOD Then
                myReport.DisplayName = "FinancijskoIzvjesce_PoKategorijamaArtikala_" + tobj_Izvj_Fin_Po_Kateg_Artikala.SelectedDay_Start.ToString("yyyyMMdd") + "-" + tobj_Izvj_Fin_Po_Kateg_Artikala.SelectedDay_End.ToString("yyyyMMdd")
            End If

            ' The RDLC is loaded as an embedded resource, so the project-name prefix plus the file
            ' name must match the resource's manifest name exactly.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName + "Rep_izvj_fin_PoKategorijamaArtikla.rdlc"
            '------------------------------------------------------------------------------------------------------------


            Dim ReportDS1 As New ReportDataSource
            Dim ReportDS2 As New ReportDataSource
            Dim ReportDS3 As New ReportDataSource
            Dim ReportDS4 As New ReportDataSource
            ' Each Name must match a dataset name declared in the RDLC, or the report cannot find
            ' that data when it is rendered.
            ReportDS1.Name = "ds_izvj_fin_PoKategorijamaArtikala_dt_izvj_fin_KategorijeArtikala"
            ReportDS2.Name = "ds_izvj_fin_PoKategorijamaArtikala_dt_izvj_fin_rek_poreza_TOTAL"
            ReportDS3.Name = "ds_izvj_fin_PoKategorijamaArtikala_dt_izvj_fin_rek_poreza_ROBA"
            ReportDS4.Name = "ds_izvj_fin_PoKategorijamaArtikala_dt_izvj_fin_rek_poreza_USLUGA"

            'detail_items
            ReportDS1.Value = tobj_Izvj_Fin_Po_Kateg_Artikala.Promet_PO_KATEGORIJAMA_DTable
            ReportDS2.Value = tobj_Izvj_Fin_Po_Kateg_Artikala.RekapitulacijaPoreza_DTable
            ReportDS3.Value = tobj_Izvj_Fin_Po_Kateg_Artikala.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable
            ReportDS4.Value = tobj_Izvj_Fin_Po_Kateg_Artikala.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable

            ' Clearing first lets the same LocalReport be reused without earlier bindings
            ' lingering beside the four added here.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(ReportDS1)
            myReport.DataSources.Add(ReportDS2)
            myReport.DataSources.Add(ReportDS3)
            myReport.DataSources.Add(ReportDS4)

            '------------------------------------------------------------------------------------------------------------

            Dim repParams As New List(Of ReportParameter)

            ' LOGO_HIDDEN is True unless the logo option is on and a logo bitmap exists, and
            ' LOGO_IMAGE is supplied only in that visible case.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then 'ako postoji Logo
                    repParams.Add(New ReportParameter("LOGO_HIDDEN", False))

                    ' Report parameters carry strings, so the bitmap is encoded as JPEG bytes and
                    ' then Base64 text for the RDLC image to decode.
                    repParams.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg))))

                Else
                    repParams.Add(New ReportParameter("LOGO_HIDDEN", True))
                End If
            Else
                repParams.Add(New ReportParameter("LOGO_HIDDEN", True))
            End If

            'OPCIJA PRIKAZA GRAFA ILI NE
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 = True Then
                'GRAF
                Dim objReportImages As New cls_rest_REPORT_CHART_IMAGE

                ' Both chart kinds draw a 475 by 350 image from the same category table, taking
                ' labels from KATEGORIJA_ARTIKALA and values from TOTAL. Only PIE gives a pie
                ' chart; every other chart type gives a bar chart.
                Dim GrafImage As System.Drawing.Image = Nothing
                If tobj_Izvj_Fin_Po_Kateg_Artikala.enumGraftype = Enum_ChartType.PIE Then
                    GrafImage = objReportImages.GetReport_PIE(475, 350, _
                                                                                   tobj_Izvj_Fin_Po_Kateg_Artikala.Promet_PO_KATEGORIJAMA_DTable, _
                                                                                   tobj_Izvj_Fin_Po_Kateg_Artikala.Promet_PO_KATEGORIJAMA_DTable.DefaultView, _
                                                                                   "KATEGORIJA_ARTIKALA", _
                                                                                   "TOTAL", _
                                                                                   "<DATA_VALUE:###,0.00>")
                Else
                    GrafImage = objReportImages.GetReport_BAR(475, 350, _
                                                                                   tobj_Izvj_Fin_Po_Kateg_Artikala.Promet_PO_KATEGORIJAMA_DTable, _
                                                                                   tobj_Izvj_Fin_Po_Kateg_Artikala.Promet_PO_KATEGORIJAMA_DTable.DefaultView, _
                                                                                   "KATEGORIJA_ARTIKALA", _
                                                                                   "TOTAL", _
                                                                                   "<SERIES_LABEL>", _
                                                                                   "<DATA_VALUE:###,0.00>")
                End If


                repParams.Add(New ReportParameter("GRAPH_HIDDEN", False))
                ' The image is encoded before Dispose runs, so the Base64 text stays valid after
                ' the bitmap is released.
                repParams.Add(New ReportParameter("GRAPH_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(GrafImage, ImageFormat.Jpeg))))
                If GrafImage IsNot Nothing Then GrafImage.Dispose()

            Else
                repParams.Add(New ReportParameter("GRAPH_HIDDEN", True))
            End If

            'REPORT INFOS
            repParams.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName))
            repParams.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString))
            repParams.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType))
            repParams.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName))
            repParams.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString))
            ' PRINT_TIME is always supplied, as an empty string when the option is off, so the
            ' report always receives a value for it.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                repParams.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA + " " + Now.ToString("dd.MM.yyyy HH:mm")))
            Else
                repParams.Add(New ReportParameter("PRINT_TIME", ""))
            End If

            'PRINT SYSTEM info
            If var_Print_SYSTEM_NAME <> "" Then
                ' Unlike PRINT_TIME, SYSTEM_NAME is added only when a system name is set, so an
                ' empty name leaves that parameter unset by this call.
                repParams.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV + " " + var_Print_SYSTEM_NAME))
            End If

            'KASA info ili nema info
            'prazna varijabla-----Ne prikazuj info o kasi
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ' KASA_NAME follows the same rule: an empty till name means no parameter and no
                ' till line from this code.
                repParams.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA + " " + varConfig_KASA_INFO.Kasa_Name))
            End If
            'REPORT MAIN INFO

            If tobj_Izvj_Fin_Po_Kateg_Artikala.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' MAIN_LABEL is set only for the two known period types, matching the DisplayName
                ' branches above.
                repParams.Add(New ReportParameter("MAIN_LABEL", mod_LANGUAGE.str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO))
            ElseIf tobj_Izvj_Fin_Po_Kateg_Artikala.enum_PeriodType = Enum_Period_Type.PERIOD Then
                repParams.Add(New ReportParameter("MAIN_LABEL", mod_LANGUAGE.str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO))
            End If

            repParams.Add(New ReportParameter("SUBMAIN_LABEL", mod_LANGUAGE.str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKLA))

            If tobj_Izvj_Fin_Po_Kateg_Artikala.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' The on-page dates use dd.MM.yyyy, while the DisplayName uses yyyyMMdd; the
                ' PERIOD case joins start and end with a hyphen.
                repParams.Add(New ReportParameter("TIME_INTERVAL", mod_LANGUAGE.str_frmPrintA4_lbl_NADNEVAK + " " + tobj_Izvj_Fin_Po_Kateg_Artikala.SelectedDay.ToString("dd.MM.yyyy")))
            ElseIf tobj_Izvj_Fin_Po_Kateg_Artikala.enum_PeriodType = Enum_Period_Type.PERIOD Then
                repParams.Add(New ReportParameter("TIME_INTERVAL", mod_LANGUAGE.str_frmPrintA4_lbl_PERIOD + " " + tobj_Izvj_Fin_Po_Kateg_Artikala.SelectedDay_Start.ToString("dd.MM.yyyy") + "-" + tobj_Izvj_Fin_Po_Kateg_Artikala.SelectedDay_End.ToString("dd.MM.yyyy")))
            End If



            'LABELS STATISTIKA PLACANJA
            repParams.Add(New ReportParameter("LBL_STAT_PROMET_PO_SVIM_PLACANJIMA", mod_LANGUAGE.str_PRINT_PROMET_PO_SVIM_PLACANJIMA))
            repParams.Add(New ReportParameter("LBL_STAT_BROJ_RACUNA", mod_LANGUAGE.str_frmPrintA4_lbl_BROJ_RACUNA))
            repParams.Add(New ReportParameter("LBL_STAT_POCETNI_RACUN", mod_LANGUAGE.str_frmPrintA4_lbl_POCETNI_RACUN))
            repParams.Add(New ReportParameter("LBL_STAT_ZAVRSNI_RACUN", mod_LANGUAGE.str_frmPrintA4_lbl_ZAVRSNI_RACUN))

            repParams.Add(New ReportParameter("LBL_STAT_POV_NAK", mod_LANGUAGE.str_frmPrintA4_lbl_POVRATNA_NAKNADA))
            repParams.Add(New ReportParameter("LBL_STAT_OSNOVICA", mod_LANGUAGE.str_frmPrintA4_lbl_OSNOVICA))
            repParams.Add(New ReportParameter("LBL_STAT_PDV", mod_LANGUAGE.str_frmPrintA4_lbl_PDV))
            repParams.Add(New ReportParameter("LBL_STAT_TOTAL", mod_LANGUAGE.str_frmPrintA4_lbl_UKUPNO))

            'LBLs podaci
            repParams.Add(New ReportParameter("LBL_BROJ_RACUNA", tobj_Izvj_Fin_Po_Kateg_Artikala.UkupanBrojRacuna))
            repParams.Add(New ReportParameter("LBL_POCETNI_RACUN", tobj_Izvj_Fin_Po_Kateg_Artikala.PocetniRacunFull))
            repParams.Add(New ReportParameter("LBL_ZAVRSNI_RACUN", tobj_Izvj_Fin_Po_Kateg_Artikala.ZavrsniRacunFull))

            ' The pattern "####,##0.00" groups thousands and always shows at least one integer
            ' digit and two decimals. For example, 1234.5 becomes "1,234.50" and 0 becomes "0.00",
            ' with separators from the current culture.
            repParams.Add(New ReportParameter("LBL_POV_NAK", tobj_Izvj_Fin_Po_Kateg_Artikala.tot_POVRATNA_NAKNADA.ToString("####,##0.00")))
            repParams.Add(New ReportParameter("LBL_OSNOVICA", tobj_Izvj_Fin_Po_Kateg_Artikala.tot_OSNOVICA.ToString("####,##0.00")))
            repParams.Add(New ReportParameter("LBL_PDV", tobj_Izvj_Fin_Po_Kateg_Artikala.tot_PDV.ToString("####,##0.00")))
            repParams.Add(New ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Po_Kateg_Artikala.tot_TOTAL.ToString("####,##0.00")))

            ' Cash-drawer labels and the daily deposit and till totals are added only for a
            ' single-day report. Period reports omit these parameters entirely.
            If tobj_Izvj_Fin_Po_Kateg_Artikala.enum_PeriodType = Enum_Period_Type.DNEVNO Then

                '---------------STANJE GOTOVINE
                repParams.Add(New ReportParameter("LBL_STAT_STANJE_GOTOVINE_U_BLAGAJNI", mod_LANGUAGE.str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI))
                repParams.Add(New ReportParameter("LBL_STAT_DNEVNI_POLOG", mod_LANGUAGE.str_frmPrintA4_lbl_DNEVNI_POLOG))
                repParams.Add(New ReportParameter("LBL_STAT_UKUPNO_U_KASI", mod_LANGUAGE.str_frmPrintA4_lbl_UKUPNO_U_KASI))

                repParams.Add(New ReportParameter("LBL_DNEVNI_POLOG", tobj_Izvj_Fin_Po_Kateg_Artikala.DnevniPolog.ToString("####,##0.00")))
                repParams.Add(New ReportParameter("LBL_UKUPNO_U_KASI", tobj_Izvj_Fin_Po_Kateg_Artikala.UkupnoUKasi.ToString("####,##0.00")))

            End If
            'REKAPITULACIJA POREZA
            repParams.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA", mod_LANGUAGE.str_frmPrintA4_lbl_REKAPITULACIJA_POREZA))
            ' The goods and services recapitulation labels head the tables bound to ReportDS3 and
            ' ReportDS4; the general one heads ReportDS2.
            repParams.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA_ROBA", mod_LANGUAGE.str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ROBA))
            repParams.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA_USLUGA", mod_LANGUAGE.str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_USLUGA))

            'GRID HEADERS/TEXTBOXES
            '1. GRID REKAPITULACIJA POREZA
            repParams.Add(New ReportParameter("GRID_HEADER_POREZ", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_POREZ))
            repParams.Add(New ReportParameter("GRID_HEADER_OSNOVICA", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_OSNOVICA))
            repParams.Add(New ReportParameter("GRID_HEADER_PDV", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_PDV))
            repParams.Add(New ReportParameter("GRID_HEADER_UKUPNO", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_UKUPNO))

            '2. Grid
            repParams.Add(New ReportParameter("GRID_HEADER_IZNOS", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_IZNOS))
            repParams.Add(New ReportParameter("GRID_HEADER_KATEGORIJA_ARTIKALA", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_KATEGORIJA_ARTIKALA))

            ' PDV_HIDDEN is the inverse of the VAT-system flag, so VAT columns show only when the
            ' business is in the VAT system.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                repParams.Add(New ReportParameter("PDV_HIDDEN", False))
            Else
                repParams.Add(New ReportParameter("PDV_HIDDEN", True))
            End If

            ' FOOTER_TEXT is added only when the flag is on; otherwise this call leaves it unset.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                repParams.Add(New ReportParameter("FOOTER_TEXT", mod_LANGUAGE.str_frmPrintA4_FOOTER_TEXT))
            End If

            ' All parameters go in one call after the list is complete, so a failure while
            ' building the list means none of them are applied.
            myReport.SetParameters(repParams)

        Catch ex As Exception
            ' The numeric prefix comes before the full exception text, so this call site can be
            ' found in the error log.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("103434503" + vbNewLine + ex.ToString)
        End Try

    End Sub

#End Region

#End Region

End Module
