' Both procedures prepare a LocalReport for an A4 warehouse printout: a material journal over a
' date range, and a detailed stock state at a given moment. Each one sets the display name and the
' embedded .rdlc resource. It then replaces the report's data sources with views taken from the
' passed report object. After that it collects every ReportParameter into one list, drawn from
' global configuration, label strings and the object's totals, and applies the list with a single
' SetParameters call. Any exception is written to the error log with a numeric code and is not
' rethrown, so the caller may get a report that is only partly configured.
Option Strict Off
Option Explicit On

Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4


    ''' <summary>
    ''' Configures the passed LocalReport in place for the material journal and does not render it;
    ''' the caller renders or shows it afterwards.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_MATERIJALNI_DNEVNIK(ByRef myReport As LocalReport, tobj_Sklad_materijalni_dnevnik As cls_sklad_REPORT_Materijalni_Dnevnik)
        Try

            ' Both dates are formatted as yyyyMMdd, so the name is the prefix, eight digits, a
            ' dash and eight more digits; the viewer shows this name and uses it when exporting.
            myReport.DisplayName = "MaterijalniDnevnik_" & tobj_Sklad_materijalni_dnevnik.DateStart.ToString("yyyyMMdd") & "-" & tobj_Sklad_materijalni_dnevnik.DateEnd.ToString("yyyyMMdd")
            ' The embedded resource name is the project prefix plus the file name, and it must
            ' match the resource name compiled into the assembly or the layout cannot be loaded.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_MaterijalniDnevnik.rdlc"

            Dim ds_sklad_MaterijalniDnevnik_dt_sklad_MaterijalniDnevnik As New ReportDataSource

            ' This name has to equal the dataset name declared inside the .rdlc, because the
            ' report binds tables by name, not by position.
            ds_sklad_MaterijalniDnevnik_dt_sklad_MaterijalniDnevnik.Name = "ds_sklad_MaterijalniDnevnik_dt_sklad_MaterijalniDnevnik"
            ds_sklad_MaterijalniDnevnik_dt_sklad_MaterijalniDnevnik.Value = tobj_Sklad_materijalni_dnevnik.ResultList_DView

            ' Clearing first means a LocalReport reused for a different report does not keep its
            ' old data sources beside the new one.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(ds_sklad_MaterijalniDnevnik_dt_sklad_MaterijalniDnevnik)



            '*************REPORT PARAMETRI  ******************************
            Dim params As New List(Of ReportParameter)

            ' LOGO_HIDDEN is added on every path. LOGO_IMAGE is added only when the logo option is
            ' on and a bitmap is loaded, so the report never gets an image without also being told
            ' to show it.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then 'Ako je ukljucen prikaz logoa na A4 ispisu
                If Not (varConfig_COMP_LOGO_BMP Is Nothing) Then
                    ' With Option Strict Off the Boolean is converted to the text "False", which
                    ' fits the string-valued ReportParameter constructor; the last argument is the
                    ' visibility flag.
                    params.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The bitmap is encoded as JPEG bytes and then as Base64 text, because report
                    ' parameters carry strings.
                    params.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            params.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            params.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            params.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            params.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            params.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            ' PRINT_TIME is always supplied, as an empty string when the option is off, so the
            ' report has a value in both cases.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                params.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                params.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_MATERIJALNI_DNEVNIK, True))

            ' SYSTEM_NAME is added only for a non-empty name; when the name is empty this call
            ' does not set the parameter at all.
            If Not var_Print_SYSTEM_NAME = "" Then
                params.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If Not varConfig_KASA_INFO.Kasa_Name = "" Then
                params.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If


            ' The result reads as the period label, a space, then start and end as dd.MM.yyyy
            ' joined by " - "; only the day is shown, not the time.
            params.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Sklad_materijalni_dnevnik.DateStart.ToString("dd.MM.yyyy") & " - " & tobj_Sklad_materijalni_dnevnik.DateEnd.ToString("dd.MM.yyyy"), True))

            ' The count is taken from the same view that is bound as the data source, so it
            ' matches the rows the grid will print.
            params.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & tobj_Sklad_materijalni_dnevnik.ResultList_DView.Count, True))
            params.Add(New ReportParameter("SORT_BY", tobj_Sklad_materijalni_dnevnik.SortBy_Description, True))

            params.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA, True))
            params.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))
            params.Add(New ReportParameter("GRID_HEADER_JMJ", str_frmPrintA4_GRID_HEADER_JMJ, True))
            params.Add(New ReportParameter("GRID_HEADER_GRUPA", str_frmPrintA4_GRID_HEADER_GRUPA_ARTIKALA, True))
            params.Add(New ReportParameter("GRID_HEADER_KOL_ULAZ", str_frmPrintA4_GRID_HEADER_KOL_ULAZ, True))
            params.Add(New ReportParameter("GRID_HEADER_KOL_IZLAZ", str_frmPrintA4_GRID_HEADER_KOL_IZLAZ, True))
            params.Add(New ReportParameter("GRID_HEADER_IZLAZ_VPC", str_frmPrintA4_GRID_HEADER_IZLAZ_VPC, True))
            params.Add(New ReportParameter("GRID_HEADER_IZLAZ_MPC", str_frmPrintA4_GRID_HEADER_IZLAZ_MPC, True))

            params.Add(New ReportParameter("STAT_UKUPNO_PO_VPC", str_frmPrintA4_lbl_UKUPNA_PRODAJA_PO_VPC, True))
            params.Add(New ReportParameter("STAT_UKUPNO_PO_MPC", str_frmPrintA4_lbl_UKUPNA_PRODAJA_PO_MPC, True))
            ' The format gives group separators and two decimals: 1234567.5 becomes
            ' "1,234,567.50", and the separator characters follow the current culture.
            params.Add(New ReportParameter("UKUPNO_PO_VPC", tobj_Sklad_materijalni_dnevnik.Total_Izlaz_VPC.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("UKUPNO_PO_MPC", tobj_Sklad_materijalni_dnevnik.Total_Izlaz_MPC.ToString("####,##0.00"), True))

            ' FOOTER_TEXT is passed only when the footer option is enabled; otherwise this call
            ' leaves it unset.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                params.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' Every parameter is applied in one call, so a name the .rdlc does not declare makes
            ' the whole call fail and lands in the catch below.
            myReport.SetParameters(params)
            '*************REPORT PARAMETRI  ******************************


        Catch ex As Exception
            ' The code 744048 identifies this procedure in the log; the exception is swallowed, so
            ' the caller sees no failure.
            mod_log_ErrorFileWrite("744048" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the detailed stock-state report. It is fed by three tables: the stock grid and two
    ''' tax recapitulations, one for purchase and one for sale.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_STANJE_NA_DAN_DETALJNO(ByRef myReport As LocalReport, tobj_Sklad_StanjeSkladistaNaDanObj As cls_sklad_REPORT_Stanje_Detaljno)

        Try

            ' Only the end moment is used, formatted ddMMyyyyHHmm, so the display name carries
            ' both the day and the time of the stock snapshot.
            myReport.DisplayName = "StanjeSkladista_" & tobj_Sklad_StanjeSkladistaNaDanObj.DateEnd.ToString("ddMMyyyyHHmm")
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_StanjeNaDan_Detaljno.rdlc"

            ' Define report data source.
            Dim ds_sklad_StanjeNaDan_Detaljno_dt_sklad_StanjeNaDan_Detaljno As New ReportDataSource
            ' The two recapitulation sources are separate tables in the report, each bound by its
            ' own name below.
            Dim ds_sklad_StanjeNaDan_Detaljno_dt_RekapPoreza_NABAVA As New ReportDataSource
            Dim ds_sklad_StanjeNaDan_Detaljno_dt_RekapPoreza_PRODAJA As New ReportDataSource


            ds_sklad_StanjeNaDan_Detaljno_dt_sklad_StanjeNaDan_Detaljno.Name = "ds_sklad_StanjeNaDan_Detaljno_dt_sklad_StanjeNaDan_Detaljno"
            ds_sklad_StanjeNaDan_Detaljno_dt_RekapPoreza_NABAVA.Name = "ds_sklad_StanjeNaDan_Detaljno_dt_RekapPoreza_NABAVA"
            ds_sklad_StanjeNaDan_Detaljno_dt_RekapPoreza_PRODAJA.Name = "ds_sklad_StanjeNaDan_Detaljno_dt_RekapPoreza_PRODAJA"


            ds_sklad_StanjeNaDan_Detaljno_dt_sklad_StanjeNaDan_Detaljno.Value = tobj_Sklad_StanjeSkladistaNaDanObj.DView_STANJE_SKLADISTA
            ds_sklad_StanjeNaDan_Detaljno_dt_RekapPoreza_NABAVA.Value = tobj_Sklad_StanjeSkladistaNaDanObj.Rekapitulacija_Poreza_NABAVA
            ds_sklad_StanjeNaDan_Detaljno_dt_RekapPoreza_PRODAJA.Value = tobj_Sklad_StanjeSkladistaNaDanObj.Rekapitulacija_Poreza_PRODAJA

            ' Sources are matched to report datasets by name, so the order of these Add calls does
            ' not matter, but all three names must exist in the .rdlc.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(ds_sklad_StanjeNaDan_Detaljno_dt_sklad_StanjeNaDan_Detaljno)
            myReport.DataSources.Add(ds_sklad_StanjeNaDan_Detaljno_dt_RekapPoreza_NABAVA)
            myReport.DataSources.Add(ds_sklad_StanjeNaDan_Detaljno_dt_RekapPoreza_PRODAJA)

            '*************REPORT PARAMETRI  ******************************
            Dim params As New List(Of ReportParameter)

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then 'Ako je ukljucen prikaz logoa na A4 ispisu
                If Not (varConfig_COMP_LOGO_BMP Is Nothing) Then
                    params.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    params.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            params.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            params.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            params.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            params.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            params.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_STANJE_SKLADISTA, True))

            If Not var_Print_SYSTEM_NAME = "" Then
                params.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If Not varConfig_KASA_INFO.Kasa_Name = "" Then
                params.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                params.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                params.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' Unlike the journal, the interval here is a single moment, formatted dd.MM.yyyy HH:mm
            ' after the "on day" label.
            params.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NA_DAN & " " & tobj_Sklad_StanjeSkladistaNaDanObj.DateEnd.ToString("dd.MM.yyyy HH:mm"), True))

            params.Add(New ReportParameter("GRID_SORT_BY", tobj_Sklad_StanjeSkladistaNaDanObj.SortBy_Description, True))
            ' The count comes from the bound stock view, so it agrees with the printed grid rows.
            params.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & CStr(tobj_Sklad_StanjeSkladistaNaDanObj.DView_STANJE_SKLADISTA.Count), True))

            ' SEARCH_TEXT is added only when a search was used, while GRID_FILTER below is always
            ' supplied, empty when no filter description exists.
            If Not tobj_Sklad_StanjeSkladistaNaDanObj.Filter_Search_Text = "" Then
                params.Add(New ReportParameter("SEARCH_TEXT", str_frmPrintA4_lbl_SEARCH_TEXT & " " & tobj_Sklad_StanjeSkladistaNaDanObj.Filter_Search_Text, True))
            End If

            If Not tobj_Sklad_StanjeSkladistaNaDanObj.Filter_Main_Description = "" Then
                params.Add(New ReportParameter("GRID_FILTER", str_frmPrintA4_lbl_FILTER & " " & tobj_Sklad_StanjeSkladistaNaDanObj.Filter_Main_Description, True))
            Else
                params.Add(New ReportParameter("GRID_FILTER", "", True))
            End If

            ' Captions for the two tax recapitulation sections, kept apart from the recap data
            ' tables bound above.
            params.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_ZADUZENJE", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ZADUZENJE, True))
            params.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_NABAVA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_NABAVA, True))

            params.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA, True))
            params.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))
            params.Add(New ReportParameter("GRID_HEADER_JMJ", str_frmPrintA4_GRID_HEADER_JMJ, True))
            params.Add(New ReportParameter("GRID_HEADER_GRUPA", str_frmPrintA4_GRID_HEADER_GRUPA_ARTIKALA, True))

            params.Add(New ReportParameter("GRID_HEADER_PROS_NAB_VPC", str_frmPrintA4_GRID_HEADER_PROS_NAB_VPC, True))
            params.Add(New ReportParameter("GRID_HEADER_VPC", str_frmPrintA4_GRID_HEADER_VPC, True))
            params.Add(New ReportParameter("GRID_HEADER_MPC", str_frmPrintA4_GRID_HEADER_MPC, True))

            params.Add(New ReportParameter("GRID_HEADER_KOL_ULAZ", str_frmPrintA4_GRID_HEADER_KOL_ULAZ, True))
            params.Add(New ReportParameter("GRID_HEADER_KOL_IZLAZ", str_frmPrintA4_GRID_HEADER_KOL_IZLAZ, True))
            params.Add(New ReportParameter("GRID_HEADER_KOL_STANJE", str_frmPrintA4_GRID_HEADER_KOL_STANJE, True))
            params.Add(New ReportParameter("GRID_HEADER_STANJE_VPC", str_frmPrintA4_GRID_HEADER_STANJE_VPC, True))
            params.Add(New ReportParameter("GRID_HEADER_STANJE_MPC", str_frmPrintA4_GRID_HEADER_STANJE_MPC, True))

            params.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            params.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            params.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))


            params.Add(New ReportParameter("STAT_UKUPNO_NAB_VPC", str_frmPrintA4_lbl_UKUPNO_NAB_VPC, True))
            params.Add(New ReportParameter("STAT_UKUPNO_PO_VPC", str_frmPrintA4_lbl_UKUPNO_PO_VPC, True))
            params.Add(New ReportParameter("STAT_UKUPNO_PO_MPC", str_frmPrintA4_lbl_UKUPNO_PO_MPC, True))
            ' The three stock totals use the same "####,##0.00" format as the journal, for example
            ' 0 becomes "0.00".
            params.Add(New ReportParameter("UKUPNO_NAB_VPC", tobj_Sklad_StanjeSkladistaNaDanObj.Total_Stanje_Nabava_VPC.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("UKUPNO_PO_VPC", tobj_Sklad_StanjeSkladistaNaDanObj.Total_Stanje_VPC.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("UKUPNO_PO_MPC", tobj_Sklad_StanjeSkladistaNaDanObj.Total_Stanje_MPC.ToString("####,##0.00"), True))

            ' PDV_HIDDEN follows the VAT-system setting and is always added, as the text False or
            ' True.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                params.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                params.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            ' As in the journal, the footer text is sent only when the footer option is on.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                params.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If
            ' All parameters are applied at once; a failure here is caught and logged like any
            ' other step.
            myReport.SetParameters(params)
            '*************REPORT PARAMETRI  ******************************

        Catch ex As Exception
            ' The code 744049 separates this procedure's failures from the journal's in the log
            ' file.
            mod_log_ErrorFileWrite("744049" & vbNewLine & ex.ToString)
        End Try

    End Sub




End Module
