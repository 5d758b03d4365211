' Prepares a caller-supplied LocalReport to render a summary financial report of turnover and tips
' for a day or a period, taking all of its data from one report object. The method first sets a
' display name from the period type and binds the embedded RDLC definition. It then attaches
' thirteen named data sources to tables held by that object. Last, it gathers company and till
' details, label strings, formatted totals and visibility flags into one list and applies them in
' a single SetParameters call. Every data source name and parameter name has to match what the
' RDLC declares.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "#### IZVJESCE_FINANCIJSKO - PROMET_I_NAPOJNICE_ZBIRNO ###"

    ''' <summary>
    ''' myReport is passed ByRef, but only its properties and collections change; the reference
    ''' itself is never reassigned. Every table on the report object, and its nested
    ''' resObj_Fin_VRSTE_PLACANJA object, is read here, so the caller must have filled them before
    ''' calling. If any step throws, the Catch block logs the error and the method returns quietly,
    ''' leaving the report half-configured.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO(ByRef myReport As LocalReport, tobj_Izvj_Fin_Promet_Napojnice_Zbirno As cls_izvj_Fin_PROMET_I_NAPOJNICE)

        ' FOLLOWING FUNCTION CAUSES ERRORS WHEN PARAMETERS ARE NOT EXPECTED
        'DEFINE PARAMETERS

        Try

            ' DisplayName is the default name LocalReport uses when the rendered report is
            ' exported. The yyyyMMdd pattern gives eight digits with no separators, so a period
            ' name reads start-end, one block per date. For a VRIJEME period neither branch runs,
            ' and the report keeps whatever DisplayName it already had.
            If tobj_Izvj_Fin_Promet_Napojnice_Zbirno.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.DNEVNO Then

                myReport.DisplayName = "FinIzvjesce_PrometNapojniceZbirno_" & tobj_Izvj_Fin_Promet_Napojnice_Zbirno.SelectedDay.ToString("yyyyMMdd")

            ElseIf tobj_Izvj_Fin_Promet_Napojnice_Zbirno.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.PERIOD Then

                myReport.DisplayName = "FinIzvjesce_PrometNapojniceZbirno_" & tobj_Izvj_Fin_Promet_Napojnice_Zbirno.SelectedDay_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_Fin_Promet_Napojnice_Zbirno.SelectedDay_End.ToString("yyyyMMdd")

            End If

            ' The report definition is loaded from the assembly's manifest resources by its full
            ' name, so the prefix joined with the file name must spell the compiled resource name
            ' exactly.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_fin_Promet_Napojnice_Zbirno.rdlc"

            ' One ReportDataSource per dataset the RDLC expects; each gets a name and a table
            ' below before all are attached.
            Dim myRDS_izvj_fin_Detaljno_Djelatnici As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_NacinPlacanja As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_RekapitulacijaPoreza_TOTAL As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_DjelatniciPlacanja As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_RekapitulacijaPoreza_UKUPNO As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_Promet_Napojnice_Djelatnici_PlacanjaDjelatnici As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_Promet_Napojnice_Djelatnici As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_Promet_Napojnice_Placanja_Osnovno As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_Promet_Napojnice_Placanja_SYS As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Djelatnici As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Placanja_Osnovno As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Placanja_SYS As New ReportDataSource
            Dim myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Djelatnici_PlacanjaSYS As New ReportDataSource

            'DEFINE DATASOURCE CONNECTIONS
            myRDS_izvj_fin_Detaljno_Djelatnici.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_izvj_fin_Detaljno_Djelatnici"
            ' Each name is the shared dataset prefix joined to a table name, and the result must
            ' equal a dataset name declared in the RDLC. A dataset that gets no matching source
            ' cannot be filled when the report is processed.
            myRDS_izvj_fin_Detaljno_NacinPlacanja.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_izvj_fin_DetaljnoDet_nacini_placanja"
            myRDS_izvj_fin_Detaljno_RekapitulacijaPoreza_TOTAL.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_izvj_fin_Detaljno_rek_poreza_TOTAL"
            myRDS_izvj_fin_Detaljno_DjelatniciPlacanja.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_izvj_fin_Detaljno_DjelatniciPlacanja"
            myRDS_izvj_fin_Detaljno_RekapitulacijaPoreza_UKUPNO.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_rekap_poreza_ukupno"
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_Djelatnici_PlacanjaDjelatnici.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_Napojnice_NaciniPlacanjaDjelatnici"
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_Djelatnici.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_Napojnice_dt_Djelatnici"
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_Placanja_Osnovno.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_Napojnice_NaciniPlacanja_Osnovno"
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_Placanja_SYS.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_Napojnice_NaciniPlacanja_Sys"
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Djelatnici.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_PrometNapojnice_Full_Djelatnici"
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Placanja_Osnovno.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_PrometNapojnice_Full_NaciniPlacanja_Osnovno"
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Placanja_SYS.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_PrometNapojnice_Full_NaciniPlacanja_Sys"
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Djelatnici_PlacanjaSYS.Name = "ds_izvj_fin_Promet_Napojnice_Zbirno_" & "dt_PrometNapojnice_Full_Djelatnici_NaciniPlacanja_Sys"

            'SET DATA TABLES
            myRDS_izvj_fin_Detaljno_Djelatnici.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.Promet_PO_DJELATNICIMA_RAW_DTable
            ' Unlike the other tables, this one is reached through the nested
            ' resObj_Fin_VRSTE_PLACANJA object. A Nothing there throws before the Clear below
            ' runs, so the report keeps its earlier data sources.
            myRDS_izvj_fin_Detaljno_NacinPlacanja.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_DETAILS_DTable
            myRDS_izvj_fin_Detaljno_RekapitulacijaPoreza_TOTAL.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.RekapitulacijaPoreza_RAW_DTable
            myRDS_izvj_fin_Detaljno_DjelatniciPlacanja.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable
            myRDS_izvj_fin_Detaljno_RekapitulacijaPoreza_UKUPNO.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.RekapitulacijaPoreza_UKUPNO_DTable
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_Djelatnici_PlacanjaDjelatnici.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DTable
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_Djelatnici.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_Placanja_Osnovno.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_Placanja_SYS.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Djelatnici.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.Promet_I_Napojnice_PO_DJELATNICIMA_DTable
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Placanja_Osnovno.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Placanja_SYS.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable
            myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Djelatnici_PlacanjaSYS.Value = tobj_Izvj_Fin_Promet_Napojnice_Zbirno.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DTable

            'CLEAR OLD CONNECTIONS
            myReport.DataSources.Clear()

            'INIT NEW DATASOURCE CONNECTIONS
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_Djelatnici)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_NacinPlacanja)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_RekapitulacijaPoreza_TOTAL)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_DjelatniciPlacanja)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_RekapitulacijaPoreza_UKUPNO)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_Promet_Napojnice_Djelatnici_PlacanjaDjelatnici)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_Promet_Napojnice_Djelatnici)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_Promet_Napojnice_Placanja_Osnovno)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_Promet_Napojnice_Placanja_SYS)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Djelatnici)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Placanja_Osnovno)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Placanja_SYS)
            myReport.DataSources.Add(myRDS_izvj_fin_Detaljno_Promet_Napojnice_promet_I_Napojnice_Djelatnici_PlacanjaSYS)

            ' Parameters are collected here and applied together at the end, so the order of the
            ' Add calls does not matter to the report.
            Dim main_report_parameter_list As New List(Of ReportParameter)

            ' The logo is shown only when the config switch is on and a logo bitmap is loaded. In
            ' both other cases LOGO_HIDDEN is True and LOGO_IMAGE is never supplied.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then

                If varConfig_COMP_LOGO_BMP IsNot Nothing Then

                    ' This constructor takes a string value, so the Boolean False reaches the
                    ' report as the text "False".
                    main_report_parameter_list.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' Report parameters carry text, so the bitmap is encoded as JPEG bytes and
                    ' then carried as a Base64 string.
                    main_report_parameter_list.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Imaging.ImageFormat.Jpeg)), True))

                Else
                    main_report_parameter_list.Add(New ReportParameter("LOGO_HIDDEN", True, True))

                End If

            Else
                main_report_parameter_list.Add(New ReportParameter("LOGO_HIDDEN", True, True))

            End If

            ' The company name and the object type and name are read straight from the licence
            ' configuration. The two address blocks come from helpers that build multi-line
            ' strings.
            main_report_parameter_list.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            main_report_parameter_list.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            main_report_parameter_list.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            main_report_parameter_list.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            main_report_parameter_list.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The print time uses the machine's local clock in the pattern day.month.year
                ' hours:minutes, each field padded to two digits except the four-digit year.
                main_report_parameter_list.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                ' When the option is off, PRINT_TIME is still supplied, as an empty string, so the
                ' parameter always exists.
                main_report_parameter_list.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' SYSTEM NAME WHEN A4 REPORT IS PRINTED FROM NON return_Prodaja_Promet_I_Napojnice_ZBIRNO
            If var_Print_SYSTEM_NAME <> "" Then
                ' SYSTEM_NAME is added only when a system name is set; otherwise it is left out of
                ' the list entirely.
                main_report_parameter_list.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            ' KASA_NAME follows the same rule: it is supplied only for a non-empty till name, with
            ' the till label in front.
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                main_report_parameter_list.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            ' MAIN_LABEL is set only for daily and period reports. A VRIJEME report gets no
            ' MAIN_LABEL, although TIME_INTERVAL below does cover that case.
            If tobj_Izvj_Fin_Promet_Napojnice_Zbirno.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.DNEVNO Then
                main_report_parameter_list.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO, True))

            ElseIf tobj_Izvj_Fin_Promet_Napojnice_Zbirno.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.PERIOD Then
                main_report_parameter_list.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO, True))
            End If

            ' The sub-heading is always the combined turnover-and-tips title, whatever the period
            ' type.
            main_report_parameter_list.Add(New ReportParameter("SUBMAIN_LABEL", str_frmPrintA4_MAIN_STRING_PROMET_I_NAPOJNICE_ZBIRNO, True))

            ' Daily reports show one date with the date label. PERIOD shows the start and end
            ' dates joined by a hyphen. VRIJEME uses the same period label but adds hours and
            ' minutes to both ends. Any other period type adds no TIME_INTERVAL.
            Select Case tobj_Izvj_Fin_Promet_Napojnice_Zbirno.enum_PeriodType
                Case mod_CONSTANTS.Enum_Period_Type.DNEVNO

                    main_report_parameter_list.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " & tobj_Izvj_Fin_Promet_Napojnice_Zbirno.SelectedDay.ToString("dd.MM.yyyy"), True))
                Case mod_CONSTANTS.Enum_Period_Type.PERIOD
                    main_report_parameter_list.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Promet_Napojnice_Zbirno.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & tobj_Izvj_Fin_Promet_Napojnice_Zbirno.SelectedDay_End.ToString("dd.MM.yyyy"), True))
                Case mod_CONSTANTS.Enum_Period_Type.VRIJEME
                    main_report_parameter_list.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Promet_Napojnice_Zbirno.SelectedDay_Start.ToString("dd.MM.yyyy HH:mm") & "-" & tobj_Izvj_Fin_Promet_Napojnice_Zbirno.SelectedDay_End.ToString("dd.MM.yyyy HH:mm"), True))

            End Select

            ' Section titles for the tip tables and the combined turnover-plus-tips tables, one
            ' for each grouping: by employee, by basic payment type, by system payment type, and
            ' by employee and payment.
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_PROMET_NAPOJNICA_PO_DJELATNICIMA", str_PRINT_NAPOJNICE_PO_DJELATNICIMA, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_PROMET_NAPOJNICA_PO_PLACANJIMA_OSNOVNO", str_PRINT_NAPOJNICE_PO_PLACANJIMA_OSNOVNO, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_PROMET_NAPOJNICA_PO_PLACANJIMA_SYS", str_PRINT_NAPOJNICE_PO_PLACANJIMA_SYS, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_PROMET_NAPOJNICA_PO_DJELATNICIMA_I_PLACANJIMA", str_PRINT_NAPOJNICE_PO_DJELATNICIMA_I_PLACANJIMA, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_PROMET_I_NAPOJNICE_PO_DJELATNICIMA", str_PRINT_PROMET_I_NAPOJNICE_PO_DJELATNICIMA, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_PROMET_I_NAPOJNICE_PO_PLACANJIMA_OSNOVNO", str_PRINT_PROMET_I_NAPOJNICE_PO_PLACANJIMA_OSNOVNO, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_PROMET_I_NAPOJNICE_PO_PLACANJIMA_SYS", str_PRINT_PROMET_I_NAPOJNICE_PO_PLACANJIMA_SYS, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_PROMET_I_NAPOJNICE_PO_DJELATNICIMA_I_PLACANJIMA", str_PRINT_PROMET_I_NAPOJNICE_PO_DJELATNICIMA_I_PLACANJIMA, True))

            '****************
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_IZVJESTAJ_PROMETA", str_PRINT_IZVJESTAJ_PROMETA, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_IZVJESTAJ_NAPOJNICA", str_PRINT_IZVJESTAJ_NAPOJNICA, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_IZVJESTAJ_PROMETA_I_NAPOJNICA", str_PRINT_IZVJESTAJ_PROMETA_I_NAPOJNICA, True))


            ' Captions for the receipt count and the first and last receipt; their values follow
            ' further down.
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_BROJ_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))

            ' Captions for the tax base, VAT, return fee and total; their values follow further
            ' down.
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))


            ' The count and the first and last receipt are passed as they come from the report
            ' object, with no formatting applied here.
            main_report_parameter_list.Add(New ReportParameter("LBL_BROJ_RACUNA", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.UkupanBrojRacuna, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_POCETNI_RACUN", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.PocetniRacunFull, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_ZAVRSNI_RACUN", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.ZavrsniRacunFull, True))


            ' The pattern "####,##0.00" always gives at least one integer digit and exactly two
            ' decimals, with group separators. For example, 1234.5 becomes "1,234.50" when the
            ' current culture uses a comma for grouping and a point for decimals, and 0 becomes
            ' "0.00". The separators follow the current culture.
            main_report_parameter_list.Add(New ReportParameter("LBL_OSNOVICA", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.tot_OSNOVICA.ToString("####,##0.00"), True))
            main_report_parameter_list.Add(New ReportParameter("LBL_PDV", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.tot_PDV.ToString("####,##0.00"), True))
            main_report_parameter_list.Add(New ReportParameter("LBL_POV_NAK", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            main_report_parameter_list.Add(New ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.tot_TOTAL.ToString("####,##0.00"), True))

            ' The tip total and the turnover-plus-tips total use the same two-decimal pattern as
            ' the turnover totals.
            main_report_parameter_list.Add(New ReportParameter("LBL_TOTAL_NAPOJNICE", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.ukupno_NAPOJNICE.ToString("####,##0.00"), True))
            main_report_parameter_list.Add(New ReportParameter("LBL_TOTAL_PROMET_NAPOJNICE", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.ukupno_PROMET_I_NAPOJNICE.ToString("####,##0.00"), True))


            ' Cash-in-till figures make sense only for a single day, so PERIOD and VRIJEME reports
            ' get none of these six parameters.
            If tobj_Izvj_Fin_Promet_Napojnice_Zbirno.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.DNEVNO Then
                main_report_parameter_list.Add(New ReportParameter("LBL_STAT_STANJE_GOTOVINE_U_BLAGAJNI", str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI, True))

                '****************

                main_report_parameter_list.Add(New ReportParameter("LBL_STAT_DNEVNI_POLOG", str_frmPrintA4_lbl_DNEVNI_POLOG, True))
                main_report_parameter_list.Add(New ReportParameter("LBL_STAT_UKUPNO_U_KASI", str_frmPrintA4_lbl_UKUPNO_U_KASI, True))
                ' The daily float and the total in the till are formatted with the same
                ' two-decimal pattern as the other amounts.
                main_report_parameter_list.Add(New ReportParameter("LBL_DNEVNI_POLOG", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.DnevniPolog.ToString("####,##0.00"), True))
                main_report_parameter_list.Add(New ReportParameter("LBL_UKUPNO_U_KASI", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.UkupnoUKasi.ToString("####,##0.00"), True))


                main_report_parameter_list.Add(New ReportParameter("LBL_STAT_UKUPNO_U_KASI_PROMET_NAPOJNICE", str_frmPrintA4_lbl_UKUPNO_U_KASI_PROMET_NAPOJNICE, True))
                ' This is the till total with tips included, shown next to the plain till total.
                main_report_parameter_list.Add(New ReportParameter("LBL_UKUPNO_U_KASI_PROMET_NAPOJNICE", tobj_Izvj_Fin_Promet_Napojnice_Zbirno.ukupno_UkupnoUKasi_PROMET_I_NAPOJNICE.ToString("####,##0.00"), True))

                '****************

            End If

            ' Headings for the tax recapitulation, the detailed payment methods, and the turnover
            ' tables by employee and by employee and payment.
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_DET_PLACANJA", str_frmPrintA4_lbl_DET_NACINI_PLACANJA, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_PROMET_PO_DJELATNICIMA", str_frmPrintA4_lbl_PROMET_PO_DJELATNICIMA, True))
            main_report_parameter_list.Add(New ReportParameter("LBL_STAT_PROMET_PO_DJELATNICIMA_PLACANJIMA", str_frmPrintA4_lbl_PROMET_PO_DJELATNICIMA_PLACANJIMA, True))

            'GRID OUTER MASTER HEADER
            main_report_parameter_list.Add(New ReportParameter("GRID_HEADER_DJELATNIK", str_frmPrintA4_GRID_HEADER_DJELATNIK, True))
            ' Column headers for the outer grids; GRID_HEADER_VRSTA_PLACANJA takes its text from
            ' the payment-method header string.
            main_report_parameter_list.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            main_report_parameter_list.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            main_report_parameter_list.Add(New ReportParameter("GRID_HEADER_VRSTA_PLACANJA", str_frmPrintA4_GRID_HEADER_NACIN_PLACANJA, True))

            'GRID OUTER CHILD HEADER
            main_report_parameter_list.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            ' Column headers for the tax recapitulation grids.
            main_report_parameter_list.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            main_report_parameter_list.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))


            ' PDV_HIDDEN is the inverse of the VAT-registration flag, so VAT columns show only for
            ' a business inside the VAT system.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                main_report_parameter_list.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                main_report_parameter_list.Add(New ReportParameter("PDV_HIDDEN", True, True)) ' HIDDEN if switch in  config is off
            End If

            'FOOTER TEXT DEFINITION
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' FOOTER_TEXT is supplied only when the footer switch is on; otherwise the
                ' parameter is absent.
                main_report_parameter_list.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All collected parameters are applied in one call. A name the RDLC does not declare
            ' makes this call throw, which lands in the Catch below.
            myReport.SetParameters(main_report_parameter_list)

        Catch ex As Exception
            ' The error is written to the log with a fixed numeric tag followed by the full
            ' exception text. The exception is not rethrown, so the caller gets no sign that
            ' configuration stopped partway.
            mod_log_ErrorFileWrite("6869768987" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

End Module
