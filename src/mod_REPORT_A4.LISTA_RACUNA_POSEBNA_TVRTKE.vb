' Two routines fill a caller-supplied Microsoft LocalReport so that a list of invoices can be
' shown or printed on A4. Each routine sets the report's display name and its embedded RDLC
' resource, then binds the list object's ListaRacuna_DView as the only data source. It then builds
' a list of ReportParameter values from global configuration (logo, company, site, till, print
' time, PDV visibility), from localized label strings and from the list object's own figures, and
' applies them in one SetParameters call at the end. Neither routine throws to its caller: any
' exception is written to the error log with a numeric tag and the report is left partly prepared.
Imports Microsoft.Reporting.WinForms
Partial Module mod_REPORT_A4



#Region "REPORTI - PREGLEDI - NOVA VERZIJA"

    ''' <summary>
    ''' Prepares myReport for the special invoice list. The display name joins the query's start and
    ''' end times, each formatted as yyyyMMdd with a hyphen between them, so a one-day query repeats
    ''' the same eight-digit stamp on both sides. Search-filter details come from var_QueryDetails,
    ''' and each filter gets its own label and value parameter.
    ''' </summary>
    Public Sub CreateListReport_PREGLEDI_LISTA_RACUNA_POSEBNA(ByRef myReport As LocalReport, ByVal tobj_Preg_ListaRacunaPosebna As cls_preg_Racuni_POSEBNA_List)
        Try
            myReport.DisplayName = "ListaRacuna_Posebna_" & tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseTime_Start.ToString("yyyyMMdd") & "-" & tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseTime_End.ToString("yyyyMMdd")
            ' The resource name is ReportPath_ProjectName plus the RDLC file name. The combined
            ' string has to match the name of a resource embedded in the assembly, or the report
            ' definition cannot be loaded.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_preg_Racuni_list_Posebna.rdlc"
            Dim reportDataSource As New Microsoft.Reporting.WinForms.ReportDataSource
            ' The name has to equal the dataset name inside the RDLC. Both routines use the same
            ' name even though they load different RDLC files, so both files declare this dataset.
            reportDataSource.Name = "ds_preg_Racuni_lista_dt_preg_Racuni_lista"
            ' The view itself is bound, so the grid shows the rows in the view's current filter
            ' and sort order. GRID_COUNT further down reads Count from this same view, so the
            ' printed count matches the printed rows.
            reportDataSource.Value = tobj_Preg_ListaRacunaPosebna.ListaRacuna_DView
            ' Clearing first means a LocalReport reused across calls ends up with exactly one data
            ' source, not a growing list of them.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)

            'parametri
            Dim _reportParameters As New List(Of ReportParameter)

            ' The logo is shown only when the config flag is on and a logo bitmap is loaded. In
            ' the other two cases only LOGO_HIDDEN = True is sent, and LOGO_IMAGE is never set, so
            ' it keeps whatever default the RDLC defines.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' ReportParameter takes its value as a string, so the Boolean False is
                    ' converted implicitly to the text "False". The RDLC reads that text as its
                    ' hidden flag.
                    _reportParameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' Report parameters carry text, so the bitmap is encoded to JPEG bytes through
                    ' mod_public_Convert_Image_To_ByteArray and then passed as a Base64 string.
                    _reportParameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    _reportParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                _reportParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            'TVRTKA
            _reportParameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' The company block is built by Get_CompanyData_MultilineString as one multi-line
            ' string. The report receives it as a single parameter rather than as separate fields.
            _reportParameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))

            'MJESTO
            _reportParameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            _reportParameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            ' The site address is also passed as one multi-line string, built by
            ' Get_ObjectAddress_MultilineString. Just above, PRINT_TIME is set to an empty string
            ' when printing the time is turned off, so the parameter is always supplied.
            _reportParameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            'VRIJEME
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then _reportParameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True)) Else _reportParameters.Add(New ReportParameter("PRINT_TIME", "", True))

            ' This title string is the main visible difference from the company-list routine,
            ' apart from the RDLC file. SYSTEM_NAME and KASA_NAME, which follow, are added only
            ' when their source text is non-empty; otherwise they are not set at all.
            _reportParameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_POSEBNA, True))

            'SUSTAV
            'SUSTAV INFO
            If var_Print_SYSTEM_NAME <> "" Then _reportParameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))

            'KASA INFO
            If varConfig_KASA_INFO.Kasa_Name <> "" Then _reportParameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))

            ' These section labels come from localized strings, so the report layout itself holds
            ' no fixed text for them.
            _reportParameters.Add(New ReportParameter("PRET_STAT_HEADLINE", str_frmPrintA4_lbl_DETALJI_PRETRAGE, True))

            'PRETRAGA
            _reportParameters.Add(New ReportParameter("PRET_STAT_VREMENSKI_INTERVAL", str_frmPrintA4_lbl_PERIOD, True))
            ' Every parameter name is added exactly once per routine. LBL_STAT_R_OZNAKA_DJELATNIKA
            ' sits here among the search labels, while the company-list routine adds it among the
            ' grid headers.
            _reportParameters.Add(New ReportParameter("PRET_STAT_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_OZNAKA_DJELATNIKA", str_frmPrintA4_lbl_OZNAKA_DJELATNIKA, True))
            _reportParameters.Add(New ReportParameter("PRET_STAT_NACIN_PLACANJA", str_frmPrintA4_lbl_N_PLACANJA, True))
            _reportParameters.Add(New ReportParameter("PRET_STAT_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            _reportParameters.Add(New ReportParameter("PRET_STAT_NARUCITELJ", str_frmPrintA4_lbl_NARUCITELJ, True))
            _reportParameters.Add(New ReportParameter("PRET_STAT_KASA", str_frmPrintA4_lbl_KASA, True))
            _reportParameters.Add(New ReportParameter("PRET_STAT_ARTIKAL", str_frmPrintA4_lbl_ARTIKAL, True))
            _reportParameters.Add(New ReportParameter("PRET_STAT_POPUST", str_frmPrintA4_lbl_POPUST, True))
            _reportParameters.Add(New ReportParameter("PRET_STAT_NAPOJNICA", str_frmPrintA4_lbl_NAPOJNICA, True))
            _reportParameters.Add(New ReportParameter("PRET_STAT_FISKALIZACIJA", str_frmPrintA4_lbl_FISKALIZACIJA, True))

            ' The period is printed as dd.MM.yyyy on both sides, joined by a hyphen with no
            ' spaces. The company-list routine instead uses " - " and puts a period label in
            ' front.
            _reportParameters.Add(New ReportParameter("PRET_VREMENSKI_INTERVAL", tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseTime_Start.ToString("dd.MM.yyyy") & "-" & tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseTime_End.ToString("dd.MM.yyyy"), True))
            ' The filter names are passed exactly as var_QueryDetails holds them, with no check
            ' for empty values, so a blank filter prints as a blank value next to its label.
            _reportParameters.Add(New ReportParameter("PRET_DJELATNIK", tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseDjelatnik_Name, True))
            _reportParameters.Add(New ReportParameter("PRET_NACIN_PLACANJA", tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseNacinPlacanja_Name, True))
            _reportParameters.Add(New ReportParameter("PRET_TVRTKA", tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseTvrtka_Name, True))
            _reportParameters.Add(New ReportParameter("PRET_NARUCITELJ", tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseNarucitelj_Name, True))
            _reportParameters.Add(New ReportParameter("PRET_KASA", tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseKasa_Name, True))
            _reportParameters.Add(New ReportParameter("PRET_ARTIKAL", tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseArtikal_Name, True))
            _reportParameters.Add(New ReportParameter("PRET_POPUST", tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UsePopust_Name, True))
            _reportParameters.Add(New ReportParameter("PRET_NAPOJNICA", tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseNapojnica_Name, True))
            _reportParameters.Add(New ReportParameter("PRET_FISKALIZACIJA", tobj_Preg_ListaRacunaPosebna.var_QueryDetails.var_UseFiskalizacija_Name, True))
            'SORTIRANJE - GRID INFO
            _reportParameters.Add(New ReportParameter("GRID_SORT_BY", tobj_Preg_ListaRacunaPosebna.SortBy_Description, True))
            ' The & operator turns the integer Count into text. For example, a view with 12 rows
            ' gives the invoice-count label, a space, and then "12".
            _reportParameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA & " " & tobj_Preg_ListaRacunaPosebna.ListaRacuna_DView.Count, True))
            'GRID HEADER
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_BROJ", str_frmPrintA4_lbl_BROJ, True))
            ' These grid header texts come from the same localized strings as the search labels.
            ' For instance, LBL_STAT_R_PLACANJE reuses str_frmPrintA4_lbl_N_PLACANJA.
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_PLACANJE", str_frmPrintA4_lbl_N_PLACANJA, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_POPUST", str_frmPrintA4_lbl_POPUST, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_KASA", str_frmPrintA4_lbl_KASA, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_PDV", str_frmPrintA4_lbl_PDV, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_JIR", str_frmPrintA4_lbl_JIR, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_OZN_POS_PROS", str_frmPrintA4_lbl_OZN_POS_PROS, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_OZN_NAP_UREDAJA", str_frmPrintA4_lbl_OZN_NAP_UREDAJA, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_ZASTITNI_KOD", str_frmPrintA4_lbl_ZASTITNI_KOD, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_NAKNADNA_DOSTAVA", str_frmPrintA4_lbl_NAKNADNA_DOSTAVA, True))

            'GRID FOOTER
            _reportParameters.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))
            ' The format "####,##0.00" groups thousands and always shows two decimals. The
            ' separators follow the current culture: 1234.5 becomes "1,234.50" under an invariant
            ' culture and "1.234,50" under a comma-decimal culture.
            _reportParameters.Add(New ReportParameter("TOTAL", tobj_Preg_ListaRacunaPosebna.TOT_Total.ToString("####,##0.00"), True))

            ' PDV_HIDDEN is the inverse of v_U_Sustavu_PDV. When that flag is off, the RDLC
            ' receives True and hides the PDV content tied to this parameter.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                _reportParameters.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                _reportParameters.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            'FOOTER
            _reportParameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))


            'Naziv prikaza Vremena
            _reportParameters.Add(New ReportParameter("SHOW_TIME_FORMAT", "dd.MM.yyyy HH:mm", True))


            ' All parameters are applied in this single call. Because it comes last, an exception
            ' in any earlier step skips it entirely, leaving the new data source bound but without
            ' this call's parameters.
            myReport.SetParameters(_reportParameters)

        Catch ex As Exception
            ' The exception is swallowed after it is logged with tag 744033 and its full text. The
            ' caller gets no signal, so it cannot tell a failed preparation from a successful one.
            mod_log_ErrorFileWrite("744033" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Prepares myReport for the company invoice list. It follows the same sequence as the
    ''' special-list routine, but uses a different RDLC file and title. The period comes from
    ''' Selected_Day_START and Selected_Day_END, and this routine has no per-filter search
    ''' parameters.
    ''' </summary>
    Public Sub CreateListReport_PREGLEDI_LISTA_RACUNA_ZA_TVRTKE(ByRef myReport As LocalReport, ByVal tobj_Preg_ListaRacunaZaTvrtke As cls_preg_Racuni_TVRTKE_List)
        Try
            ' The display name here is fixed and carries no period. Exports of different periods
            ' therefore get the same default name.
            myReport.DisplayName = "ListaRacuna_Tvrtke"
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_preg_Racuni_list.rdlc"
            Dim reportDataSource As New Microsoft.Reporting.WinForms.ReportDataSource
            ' The dataset name is the same as in the special-list routine, so
            ' Rep_preg_Racuni_list.rdlc has to declare this dataset name too.
            reportDataSource.Name = "ds_preg_Racuni_lista_dt_preg_Racuni_lista"
            reportDataSource.Value = tobj_Preg_ListaRacunaZaTvrtke.ListaRacuna_DView
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)

            'parametri
            Dim _reportParameters As New List(Of ReportParameter)

            ' The logo rule is the same as above: an image is sent only when the flag is on and a
            ' bitmap exists, and in every other case LOGO_HIDDEN is True.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    _reportParameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    _reportParameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    _reportParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                _reportParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            'TVRTKA
            _reportParameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            _reportParameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))

            'MJESTO
            _reportParameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            _reportParameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            _reportParameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            'VRIJEME
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then _reportParameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True)) Else _reportParameters.Add(New ReportParameter("PRINT_TIME", "", True))

            ' The title uses this routine's own string. SYSTEM_NAME and KASA_NAME below are again
            ' sent only when their text is non-empty.
            _reportParameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_ZA_TVRTKE, True))

            'SUSTAV
            'SUSTAV INFO
            If var_Print_SYSTEM_NAME <> "" Then _reportParameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))

            'KASA INFO
            If varConfig_KASA_INFO.Kasa_Name <> "" Then _reportParameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))

            ' The period label and both dates are packed into one ADDITIONAL_DESCRIPTION string,
            ' with the dates formatted dd.MM.yyyy and joined by " - ". This one string replaces
            ' the separate search-detail parameters of the special list.
            _reportParameters.Add(New ReportParameter("ADDITIONAL_DESCRIPTION", str_frmPrintA4_lbl_PERIOD & " " & tobj_Preg_ListaRacunaZaTvrtke.Selected_Day_START.ToString("dd.MM.yyyy") & " - " & tobj_Preg_ListaRacunaZaTvrtke.Selected_Day_END.ToString("dd.MM.yyyy"), True))

            'SORTIRANJE - GRID INFO
            _reportParameters.Add(New ReportParameter("GRID_SORT_BY", tobj_Preg_ListaRacunaZaTvrtke.SortBy_Description, True))
            ' The count again comes from the bound view, so it agrees with the rows the grid
            ' shows.
            _reportParameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA & " " & tobj_Preg_ListaRacunaZaTvrtke.ListaRacuna_DView.Count, True))
            'GRID HEADER
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_BROJ", str_frmPrintA4_lbl_BROJ, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_PLACANJE", str_frmPrintA4_lbl_N_PLACANJA, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            ' The employee-mark header sits among the grid headers here, matching the column
            ' layout of this RDLC.
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_OZNAKA_DJELATNIKA", str_frmPrintA4_lbl_OZNAKA_DJELATNIKA, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_POPUST", str_frmPrintA4_lbl_POPUST, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_KASA", str_frmPrintA4_lbl_KASA, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_PDV", str_frmPrintA4_lbl_PDV, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_JIR", str_frmPrintA4_lbl_JIR, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_OZN_POS_PROS", str_frmPrintA4_lbl_OZN_POS_PROS, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_OZN_NAP_UREDAJA", str_frmPrintA4_lbl_OZN_NAP_UREDAJA, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_ZASTITNI_KOD", str_frmPrintA4_lbl_ZASTITNI_KOD, True))
            _reportParameters.Add(New ReportParameter("LBL_STAT_R_NAKNADNA_DOSTAVA", str_frmPrintA4_lbl_NAKNADNA_DOSTAVA, True))


            'GRID FOOTER
            _reportParameters.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))
            ' The same "####,##0.00" format and the same culture-dependent separators apply here
            ' as in the special list.
            _reportParameters.Add(New ReportParameter("TOTAL", tobj_Preg_ListaRacunaZaTvrtke.TOT_Total.ToString("####,##0.00"), True))

            ' The same rule as above: PDV content shows only when v_U_Sustavu_PDV is True.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                _reportParameters.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                _reportParameters.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            'FOOTER
            _reportParameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))


            'Naziv prikaza Vremena
            _reportParameters.Add(New ReportParameter("SHOW_TIME_FORMAT", "dd.MM.yyyy HH:mm", True))


            ' As in the other routine, the parameters are applied only when every step before this
            ' line succeeded.
            myReport.SetParameters(_reportParameters)

        Catch ex As Exception
            ' Failures are logged with tag 744027, which tells them apart from the special-list
            ' routine's tag in the same error file, and are then swallowed.
            mod_log_ErrorFileWrite("744027" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region


End Module
