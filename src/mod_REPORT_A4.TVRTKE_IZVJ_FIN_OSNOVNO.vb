' Configures a Microsoft Reporting WinForms LocalReport for A4 printing, either as a list of
' companies or as a basic financial report for one day or a date range. Each sub sets the report's
' display name and embedded report definition. It then replaces the data sources with a single
' named source bound to the caller's object and builds one parameter list from global
' configuration, label strings and that object. Both subs send the same header parameters (logo,
' company, object, print time, system and till name) and the optional footer. Any exception inside
' either sub is logged with a numeric tag and is not rethrown, so the caller may get a partly
' configured report.
Imports Microsoft

Partial Module mod_REPORT_A4

#Region "A4 SVI IZVJESTAJI"

    ''' <summary>
    ''' Mutates the passed LocalReport in place and must run before the report is rendered; the list
    ''' object supplies the rows, the active search text, the sort description and the row count.
    ''' </summary>
    Public Sub CreateListReport_OSNOVNO_TVRTKE(ByRef myReport As Reporting.WinForms.LocalReport, _
                            ByVal tobj_Osn_List As cls_osn_TVRTKA_List)
        Try
            ' The date is appended as eight digits (year, month, day) with no separators, so the
            ' name changes daily but not within a day.
            myReport.DisplayName = "ListaTvrtki_" & Now.ToString("yyyyMMdd")
            ' The project prefix is concatenated directly with the resource file name, with no
            ' separator added here.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_osn_Tvrtke_list.rdlc"

            'DATASOURCES
            Dim datasource As New Reporting.WinForms.ReportDataSource
            ' This name has to match the dataset name inside the report definition, or the table
            ' is not bound to this data.
            datasource.Name = "ds_osn_Tvrtke_list_dt_osn_Tvrtke_list"
            ' The source is the DataView, not its underlying table, so the printout shows only the
            ' rows the view currently exposes, in its order.
            datasource.Value = tobj_Osn_List.Lista_DView
            ' Clearing first keeps a reused LocalReport from holding a data source left by an
            ' earlier call.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasource)


            'PARAMS
            Dim _ReportParams As New List(Of Reporting.WinForms.ReportParameter)
            ' LOGO_IMAGE is sent only when the logo option is on and a bitmap exists; every other
            ' case sends just LOGO_HIDDEN set to True. The Boolean values are converted to their
            ' string form, and the image is passed as Base64 text of JPEG bytes because parameter
            ' values are strings.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    _ReportParams.Add(New Reporting.WinForms.ReportParameter("LOGO_HIDDEN", False, True))
                    _ReportParams.Add(New Reporting.WinForms.ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Imaging.ImageFormat.Jpeg)), True))
                Else
                    _ReportParams.Add(New Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
            End If
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            _ReportParams.Add(New Reporting.WinForms.ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            ' PRINT_TIME is always sent, as an empty string when disabled, whereas SYSTEM_NAME,
            ' KASA_NAME and SEARCH_TEXT are omitted entirely when empty and then fall back to what
            ' the report definition provides.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("PRINT_TIME", "", True))
            End If

            _ReportParams.Add(New Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_OSN_TVRTKE, True))

            ' In VB a Nothing string compares equal to "", so an unset name is skipped the same as
            ' an empty one.
            If var_Print_SYSTEM_NAME <> "" Then
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then _ReportParams.Add(New Reporting.WinForms.ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))

            ' The search line appears only while a filter text is set, so the printout states
            ' which subset of companies it shows.
            If tobj_Osn_List.Filter_Search_Text <> "" Then _ReportParams.Add(New Reporting.WinForms.ReportParameter("SEARCH_TEXT", str_frmPrintA4_lbl_SEARCH_TEXT & " " & tobj_Osn_List.Filter_Search_Text, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_SORT_BY", tobj_Osn_List.SortBy_Description, True))

            ' The count comes from the DataView, so it matches the printed rows; a list of 40
            ' companies narrowed by a search to 3 rows prints the label followed by " 3".
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_COUNT", str_frmPrintA4_BR_TVRTKE & " " & tobj_Osn_List.Lista_DView.Count, True))

            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_NAZIV", str_frmPrintA4_GRID_HEADER_NAZIV_TVRTKE, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_BROJ", str_frmPrintA4_GRID_HEADER_BROJ, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_ADRESA", str_frmPrintA4_GRID_HEADER_ADRESA, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_MJESTO", str_frmPrintA4_GRID_HEADER_MJESTO, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_POSTA", str_frmPrintA4_GRID_HEADER_POSTA, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_MB", str_frmPrintA4_GRID_HEADER_MB, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_OIB", str_frmPrintA4_GRID_HEADER_OIB, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_TEL", str_frmPrintA4_GRID_HEADER_TEL, True))


            ' FOOTER_TEXT is added only when the option is on; otherwise the report uses its own
            ' default.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then _ReportParams.Add(New Reporting.WinForms.ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            ' All parameters are applied in one call after the list is complete; an exception
            ' before this point leaves the report with no parameters from this run.
            myReport.SetParameters(_ReportParams)

        Catch ex As Exception
            ' The tag 744014 separates errors from this sub from those of the financial report,
            ' which logs 744015.
            mod_log_ErrorFileWrite("744014" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The period type drives the display name, MAIN_LABEL, TIME_INTERVAL and the cash block. A
    ''' type other than DNEVNO or PERIOD sets none of them, leaving the display name from any
    ''' earlier use of the report object.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_FIN_OSNOVNO(ByRef myReport As Reporting.WinForms.LocalReport, _
                            ByVal tobj_Izvj_Fin_Osnovno As cls_izvj_Fin_OSNOVNO)
        Try
            If tobj_Izvj_Fin_Osnovno.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                myReport.DisplayName = "FinancijskoIzvjesce_Osnovno_" & tobj_Izvj_Fin_Osnovno.SelectedDay.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_Fin_Osnovno.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' For a range the name holds both dates, start then end, each as eight digits
                ' joined by a hyphen.
                myReport.DisplayName = "FinancijskoIzvjesce_Osnovno_" & tobj_Izvj_Fin_Osnovno.SelectedDay_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_Fin_Osnovno.SelectedDay_End.ToString("yyyyMMdd")
            End If
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_fin_Osnovno.rdlc"

            'DATASOURCES
            Dim datasource As New Reporting.WinForms.ReportDataSource
            datasource.Name = "ds_izvj_fin_Osnovno_dt_izvj_fin_Osnovno"
            ' The bound table holds only the tax recapitulation rows; the totals printed beside it
            ' come from separate object properties passed as parameters below, not from this
            ' table.
            datasource.Value = tobj_Izvj_Fin_Osnovno.RekapitulacijaPoreza_DTable
            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasource)

            'PARAMS
            Dim _ReportParams As New List(Of Reporting.WinForms.ReportParameter)


            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    _ReportParams.Add(New Reporting.WinForms.ReportParameter("LOGO_HIDDEN", False, True))
                    _ReportParams.Add(New Reporting.WinForms.ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Imaging.ImageFormat.Jpeg)), True))
                Else
                    _ReportParams.Add(New Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
            End If
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            _ReportParams.Add(New Reporting.WinForms.ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("PRINT_TIME", "", True))
            End If

            If var_Print_SYSTEM_NAME <> "" Then
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then _ReportParams.Add(New Reporting.WinForms.ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))


            ' The main heading distinguishes a daily from a periodic report, while SUBMAIN_LABEL
            ' below names the report kind the same way for both.
            If tobj_Izvj_Fin_Osnovno.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO, True))
            ElseIf tobj_Izvj_Fin_Osnovno.enum_PeriodType = Enum_Period_Type.PERIOD Then
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO, True))
            End If
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("SUBMAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_OSNOVNO, True))

            If tobj_Izvj_Fin_Osnovno.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " & tobj_Izvj_Fin_Osnovno.SelectedDay.ToString("dd.MM.yyyy"), True))
            ElseIf tobj_Izvj_Fin_Osnovno.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' A range prints as the period label followed by both dates in day.month.year
                ' form, separated by a hyphen.
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Osnovno.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & tobj_Izvj_Fin_Osnovno.SelectedDay_End.ToString("dd.MM.yyyy"), True))
            End If

            'STATISTICS
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_PROMET_PO_SVIM_PLACANJIMA", str_PRINT_PROMET_PO_SVIM_PLACANJIMA, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))

            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_BROJ_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' The format "####,##0.00" gives group separators and exactly two decimals, using the
            ' separators of the current culture; 1234567.5 becomes "1,234,567.50" under a
            ' comma-grouping culture, and zero prints as "0.00".
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_POV_NAK", tobj_Izvj_Fin_Osnovno.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            ' The first and last receipt numbers are passed as ready-made strings from the object,
            ' unformatted here.
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_POCETNI_RACUN", tobj_Izvj_Fin_Osnovno.PocetniRacunFull, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_ZAVRSNI_RACUN", tobj_Izvj_Fin_Osnovno.ZavrsniRacunFull, True))
            ' CStr converts the receipt count using the current culture, with no grouping applied.
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_BROJ_RACUNA", CStr(tobj_Izvj_Fin_Osnovno.UkupanBrojRacuna), True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_OSNOVICA", tobj_Izvj_Fin_Osnovno.tot_OSNOVICA.ToString("####,##0.00"), True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_PDV", tobj_Izvj_Fin_Osnovno.tot_PDV.ToString("####,##0.00"), True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Osnovno.tot_TOTAL.ToString("####,##0.00"), True))

            'stanje gotovine u blagajni
            If tobj_Izvj_Fin_Osnovno.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' Cash-in-till labels and values are sent only for a daily report; for a period
                ' these five parameters are omitted, and the report definition decides how the
                ' missing values appear.
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_STANJE_GOTOVINE_U_BLAGAJNI", str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI, True))
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_DNEVNI_POLOG", str_frmPrintA4_lbl_DNEVNI_POLOG, True))
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_STAT_UKUPNO_U_KASI", str_frmPrintA4_lbl_UKUPNO_U_KASI, True))

                _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_DNEVNI_POLOG", tobj_Izvj_Fin_Osnovno.DnevniPolog.ToString("####,##0.00"), True))
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("LBL_UKUPNO_U_KASI", tobj_Izvj_Fin_Osnovno.UkupnoUKasi.ToString("####,##0.00"), True))
            End If


            ' Column headings for the tax recapitulation grid are fixed labels.
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            _ReportParams.Add(New Reporting.WinForms.ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))

            ' PDV_HIDDEN is the inverse of the VAT-system flag, so VAT columns show only for a
            ' business registered in the VAT system.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("PDV_HIDDEN", False, True))
            Else
                _ReportParams.Add(New Reporting.WinForms.ReportParameter("PDV_HIDDEN", True, True))
            End If

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then _ReportParams.Add(New Reporting.WinForms.ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            ' As in the list report, parameters are applied in a single call once every
            ' conditional branch has been decided.
            myReport.SetParameters(_ReportParams)

        Catch ex As Exception
            ' Logged under 744015 and swallowed, so a failed financial report does not interrupt
            ' the caller.
            mod_log_ErrorFileWrite("744015" & vbCrLf & ex.ToString)
        End Try
    End Sub


#End Region

End Module
