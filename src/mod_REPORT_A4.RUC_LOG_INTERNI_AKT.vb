' Fills an RDLC LocalReport for three A4 printouts: a price-margin (RUC) list, an activity history
' and a fiscalisation internal act. Each method follows the same sequence: it names the report,
' points it at an embedded .rdlc resource, replaces all data sources with the caller's tables or
' views, then gathers every ReportParameter into one list and applies it in a single SetParameters
' call. Header values, the logo, captions and switches come from module-level configuration
' variables that all three methods read. Row data and totals come from the object passed in. Any
' exception is caught and logged with a different numeric prefix per method, so a failure leaves
' the report partly configured instead of reaching the caller.
Imports Microsoft.Reporting.WinForms

Partial Friend Module mod_REPORT_A4



    ''' <summary>
    ''' Prepares the margin report from a query result object; the caller renders or prints myReport
    ''' afterwards. Totals go in as preformatted strings, so the report shows them exactly as
    ''' formatted here.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_RUC(ByRef myReport As LocalReport, ByVal tobj_Sklad_RUC_Obj As cls_sklad_REPORT_Ruc)
        Try


            ' DisplayName is what the viewer offers as the default export file name; the query
            ' range appears as two compact yyyyMMdd dates joined by " - ", after the "RUC_"
            ' prefix.
            myReport.DisplayName = "RUC_" & tobj_Sklad_RUC_Obj.Query_Obj.var_Time_Start.ToString("yyyyMMdd") & " - " & tobj_Sklad_RUC_Obj.Query_Obj.var_Time_End.ToString("yyyyMMdd")

            'ova report se nalazi u projektu
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_RUC.rdlc"

            'Add a datasource
            Dim reportDatasource As New ReportDataSource
            ' This name has to equal the dataset name declared in the .rdlc, or rendering fails
            ' for lack of a data source instance. The existing sources are cleared before the add
            ' so none left over from an earlier use of the same LocalReport stay attached.
            reportDatasource.Name = "ds_sklad_RUC_dt_sklad_RUC"
            ' Result_DView is both the bound rows and the source of GRID_COUNT below, so the
            ' printed count matches the rows the report receives.
            reportDatasource.Value = tobj_Sklad_RUC_Obj.Result_DView
            'prvo ocisti datasource
            myReport.DataSources.Clear()
            'onda taj datasource dodajes
            myReport.DataSources.Add(reportDatasource)

            ' Parameters are collected first and applied together at the end; if any earlier step
            ' throws, none of them reach the report.
            Dim paramList As New List(Of ReportParameter)
            'add header on print
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo has three outcomes: if it is enabled and an image exists, LOGO_HIDDEN
                ' is "False" and LOGO_IMAGE is added. If it is enabled without an image, or it is
                ' disabled, LOGO_HIDDEN is "True" and LOGO_IMAGE is not added. CStr turns the
                ' Boolean into the text "True" or "False".
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    'LOGO_HIDDEN: True => sakri, False => prikazi
                    paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(False), True))
                    ' The bitmap is encoded to JPEG bytes and then to Base64 text because
                    ' ReportParameter values are strings.
                    paramList.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Drawing.Imaging.ImageFormat.Jpeg)), True))

                Else
                    'varijanta2 Ako nema podesene LOGO slike onda ju sakri
                    paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
                End If
            Else
                'varijanta3 Ako je prikaz LOGO slike iskljucen onda ju sakri
                paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
            End If
            ' The company and location block is identical in the activity log method; the
            ' multiline texts come from the two helper functions.
            paramList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            paramList.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            paramList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            paramList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            paramList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            ' PRINT_TIME is always supplied, as an empty string when disabled. When enabled, it is
            ' the local time at the moment the report is built, in dd.MM.yyyy HH:mm.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                paramList.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                paramList.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            paramList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_RUC, True))
            ' SYSTEM_NAME and KASA_NAME are added only when their text is non-empty; otherwise the
            ' report definition's own default for that parameter applies. VB's string = treats
            ' Nothing as equal to "", so a null name is skipped as well.
            If Not var_Print_SYSTEM_NAME = "" Then
                paramList.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            If Not varConfig_KASA_INFO.Kasa_Name = "" Then
                paramList.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            'end header
            paramList.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & CStr(tobj_Sklad_RUC_Obj.Result_DView.Count), True))
            ' Only the description text is passed here; the ordering of the rows is whatever the
            ' bound view already has.
            paramList.Add(New ReportParameter("GRID_SORT_BY", tobj_Sklad_RUC_Obj.SortBy_Description, True))

            ' STAT_ parameters are fixed caption labels; the matching values follow in the UKUPNO_
            ' parameters.
            paramList.Add(New ReportParameter("STAT_NAZIV_ARTIKLA", str_frmPrintA4_lbl_NAZIV_ARTIKLA, True))
            paramList.Add(New ReportParameter("STAT_GRUPA_ARTIKLA", str_frmPrintA4_lbl_GRUPA_ARTIKLA, True))
            paramList.Add(New ReportParameter("STAT_UKUPNO_POPUST_MPC", str_frmPrintA4_lbl_UKUPNO_POPUST_MPC, True))
            paramList.Add(New ReportParameter("STAT_UKUPNO_NABAVA_VPC", str_frmPrintA4_lbl_UKUPNO_NABAVA_VPC, True))
            paramList.Add(New ReportParameter("STAT_UKUPNO_PRODAJA_VPC", str_frmPrintA4_lbl_UKUPNO_PRODAJA_VPC, True))
            paramList.Add(New ReportParameter("STAT_UKUPNO_PRODAJA_MPC", str_frmPrintA4_lbl_UKUPNO_PRODAJA_MPC, True))
            paramList.Add(New ReportParameter("STAT_UKUPNO_RUC", str_frmPrintA4_lbl_UKUPNO_RUC, True))

            ' PERIOD shows the same range as the display name, but in dd.MM.yyyy form for reading.
            paramList.Add(New ReportParameter("PERIOD", tobj_Sklad_RUC_Obj.Query_Obj.var_Time_Start.ToString("dd.MM.yyyy") & " - " & tobj_Sklad_RUC_Obj.Query_Obj.var_Time_End.ToString("dd.MM.yyyy"), True))
            paramList.Add(New ReportParameter("NAZIV_ARTIKLA", tobj_Sklad_RUC_Obj.Query_Obj.var_Artikal_Name, True))
            paramList.Add(New ReportParameter("GRUPA_ARTIKLA", tobj_Sklad_RUC_Obj.Query_Obj.var_GrupaArtikala_Name, True))

            ' "####,##0.00" groups thousands and keeps two decimals. For example, 1234567.5
            ' becomes 1,234,567.50 with comma grouping, and 0 becomes 0.00. The actual separators
            ' follow the current culture, e.g. 1.234.567,50 where a dot groups and a comma marks
            ' decimals.
            paramList.Add(New ReportParameter("UKUPNO_POPUST_MPC", tobj_Sklad_RUC_Obj.UKUPNO_popust_mpc.ToString("####,##0.00"), True))
            paramList.Add(New ReportParameter("UKUPNO_NABAVA_VPC", tobj_Sklad_RUC_Obj.UKUPNO_nabava_vpc.ToString("####,##0.00"), True))
            paramList.Add(New ReportParameter("UKUPNO_PRODAJA_VPC", tobj_Sklad_RUC_Obj.UKUPNO_prodaja_vpc.ToString("####,##0.00"), True))
            paramList.Add(New ReportParameter("UKUPNO_PRODAJA_MPC", tobj_Sklad_RUC_Obj.UKUPNO_prodaja_mpc.ToString("####,##0.00"), True))
            paramList.Add(New ReportParameter("UKUPNO_RUC", tobj_Sklad_RUC_Obj.UKUPNO_ruc.ToString("####,##0.00"), True))

            ' These are column header captions. Several of the later names (GRID_MPC_CIJENA,
            ' GRID_RUC and others) have no HEADER part, so they must be matched against the .rdlc
            ' exactly as written.
            paramList.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA, True))
            paramList.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))
            paramList.Add(New ReportParameter("GRID_HEADER_KATEGORIJA", str_frmPrintA4_GRID_HEADER_KATEGORIJA, True))
            paramList.Add(New ReportParameter("GRID_HEADER_GRUPA", str_frmPrintA4_GRID_HEADER_GRUPA, True))
            paramList.Add(New ReportParameter("GRID_MPC_CIJENA", str_frmPrintA4_GRID_HEADER_MPC_CIJENA, True))
            paramList.Add(New ReportParameter("GRID_VPC_CIJENA", str_frmPrintA4_GRID_HEADER_VPC_CIJENA, True))
            paramList.Add(New ReportParameter("GRID_PRODANA_KOLICINA", str_frmPrintA4_GRID_HEADER_PRODANA_KOLICINA, True))
            paramList.Add(New ReportParameter("GRID_PROS_NAB_VPC", str_frmPrintA4_GRID_HEADER_PR_NAB_VPC, True))
            paramList.Add(New ReportParameter("GRID_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            paramList.Add(New ReportParameter("GRID_POPUST_MPC", str_frmPrintA4_GRID_HEADER_POP_MPC, True))
            paramList.Add(New ReportParameter("GRID_NABAVA_VPC", str_frmPrintA4_GRID_HEADER_NABAVA_VPC, True))
            paramList.Add(New ReportParameter("GRID_PRODAJA_VPC", str_frmPrintA4_GRID_HEADER_PRODAJA_VPC, True))
            paramList.Add(New ReportParameter("GRID_PRODAJA_MPC", str_frmPrintA4_GRID_HEADER_PRODAJA_MPC, True))
            paramList.Add(New ReportParameter("GRID_RUC", str_frmPrintA4_GRID_HEADER_RUC, True))

            ' FOOTER_TEXT depends on this switch here, whereas the activity log method always adds
            ' it.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                paramList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If


            ' SetParameters applies the whole list at once; an exception here goes to the catch
            ' below like any earlier one.
            myReport.SetParameters(paramList)

        Catch ex As Exception
            ' The numeric prefix separates this method's log entries from the other two, with the
            ' exception text on the next line. Nothing is rethrown, so the caller cannot tell that
            ' the report is incomplete.
            mod_log_ErrorFileWrite("744543352" & vbCrLf & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Prepares the activity history report for the selected day range from the list object's view.
    ''' The header part, from the logo through KASA_NAME, matches the margin report step for step
    ''' except for the main title.
    ''' </summary>
    Public Sub CreateListReport_SERVICE_ACTIVITY_LOG(ByRef myReport As LocalReport, ByVal tobj_Ser_ActivityLog As cls_ser_POVIJEST_AKTIVNOSTI_List)
        Try


            ' Same compact yyyyMMdd range format as the margin report, taken from
            ' Selected_Day_Start and Selected_Day_End.
            myReport.DisplayName = "PovijestAktivnosti_" & tobj_Ser_ActivityLog.Selected_Day_Start.ToString("yyyyMMdd") & " - " & tobj_Ser_ActivityLog.Selected_Day_End.ToString("yyyyMMdd")

            'ova report se nalazi u projektu
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_ser_ActivityLog.rdlc"

            'Add a datasource
            Dim reportDatasource As New ReportDataSource
            ' Must equal the dataset name in Rep_ser_ActivityLog.rdlc; the clear-then-add order
            ' below drops any earlier sources from the same LocalReport.
            reportDatasource.Name = "ds_ser_ActivityLog_dt_ser_ActivityLog"
            ' ResList_Dview is also counted for GRID_COUNT, so the printed row count equals the
            ' bound rows.
            reportDatasource.Value = tobj_Ser_ActivityLog.ResList_Dview
            'prvo ocisti datasource
            myReport.DataSources.Clear()
            'onda taj datasource dodajes
            myReport.DataSources.Add(reportDatasource)

            Dim paramList As New List(Of ReportParameter)
            'add header on print
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' Same three-way logo logic as the margin report: the image is added only when it
                ' is both enabled and present.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    'LOGO_HIDDEN: True => sakri, False => prikazi
                    paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(False), True))
                    paramList.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Drawing.Imaging.ImageFormat.Jpeg)), True))

                Else
                    'varijanta2 Ako nema podesene LOGO slike onda ju sakri
                    paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
                End If
            Else
                'varijanta3 Ako je prikaz LOGO slike iskljucen onda ju sakri
                paramList.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
            End If
            paramList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            paramList.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            paramList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            paramList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            paramList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                paramList.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                paramList.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' The main title is the only header value that differs from the margin report.
            paramList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SER_ACTIVITY_LOG, True))
            If Not var_Print_SYSTEM_NAME = "" Then
                paramList.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            If Not varConfig_KASA_INFO.Kasa_Name = "" Then
                paramList.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            'end header

            paramList.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD & " " & tobj_Ser_ActivityLog.Selected_Day_Start.ToString("dd.MM.yyyy") & " - " & tobj_Ser_ActivityLog.Selected_Day_End.ToString("dd.MM.yyyy"), True))
            ' Here the range is printed once, as TIME_INTERVAL with a translated prefix, instead
            ' of a separate PERIOD value.
            paramList.Add(New ReportParameter("GRID_SORT_BY", tobj_Ser_ActivityLog.SortBy_Description, True))
            ' The count label uses the rows caption rather than the articles caption used by the
            ' margin report.
            paramList.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA & " " & CStr(tobj_Ser_ActivityLog.ResList_Dview.Count), True))

            ' Four column captions, one for each column of the activity grid.
            paramList.Add(New ReportParameter("GRID_HEADER_VRIJEME", str_frmPrintA4_GRID_HEADER_VRIJEME, True))
            paramList.Add(New ReportParameter("GRID_HEADER_DJELATNIK", str_frmPrintA4_GRID_HEADER_DJELATNIK, True))
            paramList.Add(New ReportParameter("GRID_HEADER_ACTION_NAME", str_frmPrintA4_GRID_HEADER_ACTION_NAME, True))
            paramList.Add(New ReportParameter("GRID_HEADER_ACTION_DESCRIPTION", str_frmPrintA4_GRID_HEADER_ACTION_OPIS, True))

            ' The footer is added unconditionally here, regardless of the footer switch that the
            ' margin report checks.
            paramList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' One batch call; a failure here is logged by the catch below.
            myReport.SetParameters(paramList)

        Catch ex As Exception
            ' A different prefix from the other two methods, so log entries can be traced to this
            ' report.
            mod_log_ErrorFileWrite("74410912" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Prepares the fiscalisation internal act from three tables and several prose blocks held by
    ''' the act object. No company header, logo, print time or footer parameters are set here.
    ''' </summary>
    Public Sub CreateListReport_SERVICE_FISKALIZACIJA_INTERNI_AKT(ByRef myReport As LocalReport, ByVal tobj_InterniAkt As cls_fis_INTERNI_AKT)
        Try
            ' A fixed display name without dates, so every export of this act gets the same
            ' default file name.
            myReport.DisplayName = "Fiskalizacija_InterniAkt"

            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_interni_akt_fiskalizacija.rdlc"

            'Add a datasource
            Dim rds_Poslovni_Prostori As New ReportDataSource
            ' One ReportDataSource per table, since the report binds three separate grids.
            Dim rds_Naplatni_Uredaji As New ReportDataSource
            Dim rds_Operateri As New ReportDataSource

            'ova report se nalazi u projektu
            rds_Poslovni_Prostori.Name = "ds_interni_akt_fiskalizacija_dt_poslovni_prostori"
            ' Each name has to match a dataset in Rep_interni_akt_fiskalizacija.rdlc; the report
            ' looks the sources up by name, so the order in which they are added does not matter.
            rds_Naplatni_Uredaji.Name = "ds_interni_akt_fiskalizacija_dt_naplatni_uredaji"
            rds_Operateri.Name = "ds_interni_akt_fiskalizacija_dt_operateri"

            ' The three tables are bound directly from the act object's properties.
            rds_Poslovni_Prostori.Value = tobj_InterniAkt.DTable_PoslovniProstori
            rds_Naplatni_Uredaji.Value = tobj_InterniAkt.DTable_NaplatniUredaji
            rds_Operateri.Value = tobj_InterniAkt.DTable_Operateri

            'prvo ocisti datasource
            myReport.DataSources.Clear()
            'onda taj datasource dodajes
            myReport.DataSources.Add(rds_Poslovni_Prostori)
            myReport.DataSources.Add(rds_Naplatni_Uredaji)
            myReport.DataSources.Add(rds_Operateri)

            ' All parameters for this report are collected here and applied together at the end.
            Dim paramList As New List(Of ReportParameter)

            ' The two heading texts are built by the act object and passed as plain strings.
            Dim strResult As String = tobj_InterniAkt.GetReportText_FIRST()
            Dim strResult_2 As String = tobj_InterniAkt.GetReportText_SECOND()
            paramList.Add(New ReportParameter("LBL_FIRST", strResult, True))
            paramList.Add(New ReportParameter("LBL_SECOND", strResult_2, True))
            ' The five body texts are fetched one after another before any of them is added; each
            ' becomes its own LBL_TEXT_ parameter.
            Dim strResult_Text_1 As String = tobj_InterniAkt.GetReportText_1()
            Dim strResult_Text_2 As String = tobj_InterniAkt.GetReportText_2()
            Dim strResult_Text_3 As String = tobj_InterniAkt.GetReportText_3()
            Dim strResult_Text_4 As String = tobj_InterniAkt.GetReportText_4()
            Dim strResult_Text_5 As String = tobj_InterniAkt.GetReportText_5()

            paramList.Add(New ReportParameter("LBL_TEXT_1", strResult_Text_1, True))
            paramList.Add(New ReportParameter("LBL_TEXT_2", strResult_Text_2, True))
            paramList.Add(New ReportParameter("LBL_TEXT_3", strResult_Text_3, True))
            paramList.Add(New ReportParameter("LBL_TEXT_4", strResult_Text_4, True))
            paramList.Add(New ReportParameter("LBL_TEXT_5", strResult_Text_5, True))

            ' Captions for the signature and stamp area come from the shared label strings.
            paramList.Add(New ReportParameter("LBL_STAT_POTPIS_OVLASTENE_OSOBE", str_frmPrintA4_LBL_POTPIS_OVLASTENE_OSOBE, True))
            ' LBL_IME_VLASNIKA is always an empty string here, so the report shows no text for
            ' that line.
            paramList.Add(New ReportParameter("LBL_IME_VLASNIKA", "", True))
            paramList.Add(New ReportParameter("LBL_STAT_MP", str_frmPrintA4_lbl_MJESTO_PECATA, True))

            ' Header captions for the three grids: business premises, payment devices and
            ' operators.
            paramList.Add(New ReportParameter("GRID_HEADER_OZNAKA_PP", str_frmPrintA4_GRID_HEADER_OZNAKA_PP, True))
            paramList.Add(New ReportParameter("GRID_HEADER_ADRESA_PP", str_frmPrintA4_GRID_HEADER_ADRESA_PP, True))
            paramList.Add(New ReportParameter("GRID_HEADER_RADNO_VRIJEME", str_frmPrintA4_GRID_HEADER_RADNO_VRIJEME, True))
            paramList.Add(New ReportParameter("GRID_HEADER_OZNAKA_SLIJEDNOSTI", str_frmPrintA4_GRID_HEADER_OZNAKA_SLIJEDNOSTI, True))
            paramList.Add(New ReportParameter("GRID_HEADER_OZNAKA_NAP_UREDAJA", str_frmPrintA4_GRID_HEADER_OZNAKA_NAP_UREDAJA, True))
            paramList.Add(New ReportParameter("GRID_HEADER_OZNAKA_OPERATERA", str_frmPrintA4_GRID_HEADER_OZNAKA_OPERATERA, True))
            paramList.Add(New ReportParameter("GRID_HEADER_IME_OPERATERA", str_frmPrintA4_GRID_HEADER_IME_OPERATERA, True))
            paramList.Add(New ReportParameter("GRID_HEADER_OIB_OPERATERA", str_frmPrintA4_GRID_HEADER_OIB_OPERATERA, True))

            ' Applies all label and header parameters in one call.
            myReport.SetParameters(paramList)

        Catch ex As Exception
            ' A different prefix from the other two methods; the failure is only logged, and the
            ' report keeps whatever was set before the exception.
            mod_log_ErrorFileWrite("744789" & vbCrLf & ex.ToString)
        End Try

    End Sub
End Module
