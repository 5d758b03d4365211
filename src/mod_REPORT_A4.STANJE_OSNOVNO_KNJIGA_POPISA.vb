' Prepares a Microsoft ReportViewer LocalReport for two A4 warehouse prints: a stock list as of a
' given date and an inventory book for a date range. Both methods follow the same steps. Each
' points the report at an embedded RDLC file and binds a single data view under the dataset name
' that RDLC expects. It then builds one list of parameters from global configuration, label
' strings and values read from the passed report object, and applies them in one SetParameters
' call. Any exception is written to the error log with a numeric code and not rethrown, so a
' failure can leave the report with its data source bound but no parameters set.
Option Strict Off
Option Explicit On
Imports BluePOSM
Imports Microsoft.VisualBasic
Imports Microsoft.Reporting.WinForms
Imports System.Collections.Generic
Imports System.Drawing.Printing

Partial Module mod_REPORT_A4

    ''' <summary>
    ''' Fills myReport for the stock-on-date list, taking the rows from DView_STANJE_SKLADISTA and
    ''' the date, sort and filter texts from the passed object.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_STANJE_NA_DAN_OSNOVNO(ByRef myReport As LocalReport, ByVal tobj_Sklad_StanjeSkladistaNaDanObj As cls_sklad_REPORT_Stanje_Osnovno)
        Try
            ' DisplayName is what ReportViewer offers as the default export file name; the
            ' ddMMyyyyHHmm pattern gives day, month, year, hour and minute as twelve digits with
            ' no separators.
            myReport.DisplayName = "StanjeSkladista_Osnovno_" & tobj_Sklad_StanjeSkladistaNaDanObj.DateEnd.ToString("ddMMyyyyHHmm")
            ' The prefix plus the file name must match the embedded resource name exactly, or the
            ' report definition cannot be loaded.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_StanjeNaDan_Osnovno.rdlc"

            Dim MainReport_DataSource As New ReportDataSource
            ' This name must match the dataset name declared in the RDLC, otherwise rendering
            ' fails with a missing data source.
            MainReport_DataSource.Name = "ds_sklad_StanjeNaDan_Osnovno_dt_sklad_StanjeNaDan_Osnovno"
            MainReport_DataSource.Value = tobj_Sklad_StanjeSkladistaNaDanObj.DView_STANJE_SKLADISTA
            ' Clearing first keeps a LocalReport that is reused from carrying a data source from
            ' an earlier report.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(MainReport_DataSource)

            Dim rptParams As New List(Of ReportParameter)

            ''za slucaj kada zelimo logo u ispisu
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' LOGO_HIDDEN is True unless the logo option is on and a bitmap is loaded; only
                ' then is the image sent, as a Base64 JPEG string, because report parameters carry
                ' text.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' With Option Strict Off, the Boolean False is converted implicitly to the
                    ' string "False" for the parameter value.
                    rptParams.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    rptParams.Add(New ReportParameter("LOGO_IMAGE", System.Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    rptParams.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                rptParams.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            rptParams.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))

            rptParams.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            rptParams.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            rptParams.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            rptParams.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            rptParams.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_STANJE_SKLADISTA_OSNOVNO, True))
            ' SYSTEM_NAME and KASA_NAME are added only when their text is non-empty; otherwise
            ' their value is left to whatever the report definition supplies.
            If var_Print_SYSTEM_NAME <> "" Then rptParams.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            If varConfig_KASA_INFO.Kasa_Name <> "" Then rptParams.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))

            ' Unlike SYSTEM_NAME, PRINT_TIME is always sent, as an empty string when showing the
            ' print time is switched off.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                rptParams.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                rptParams.Add(New ReportParameter("PRINT_TIME", "", True))
            End If


            ' The as-of moment is printed with hours and minutes, so two prints on the same day
            ' can be told apart.
            rptParams.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NA_DAN & " " & tobj_Sklad_StanjeSkladistaNaDanObj.DateEnd.ToString("dd.MM.yyyy HH:mm"), True))

            rptParams.Add(New ReportParameter("GRID_SORT_BY", tobj_Sklad_StanjeSkladistaNaDanObj.SortBy_Description, True))
            ' The count is taken from the same view that is bound as the data source, so it
            ' matches the rows actually printed, after any filtering on that view.
            rptParams.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & tobj_Sklad_StanjeSkladistaNaDanObj.DView_STANJE_SKLADISTA.Count, True))

            ' SEARCH_TEXT is omitted when there is no search text, while GRID_FILTER below is
            ' always sent and is empty when there is no filter description.
            If tobj_Sklad_StanjeSkladistaNaDanObj.Filter_Search_Text <> "" Then rptParams.Add(New ReportParameter("SEARCH_TEXT", str_frmPrintA4_lbl_SEARCH_TEXT & " " & tobj_Sklad_StanjeSkladistaNaDanObj.Filter_Search_Text, True))

            If tobj_Sklad_StanjeSkladistaNaDanObj.Filter_Main_Description <> "" Then
                rptParams.Add(New ReportParameter("GRID_FILTER", str_frmPrintA4_lbl_FILTER & " " & tobj_Sklad_StanjeSkladistaNaDanObj.Filter_Main_Description, True))
            Else
                rptParams.Add(New ReportParameter("GRID_FILTER", "", True))
            End If


            ' Column titles are passed in from the str_frmPrintA4 strings rather than fixed in the
            ' RDLC, so every header the report uses must be supplied here.
            rptParams.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_JMJ", str_frmPrintA4_GRID_HEADER_JMJ, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_GRUPA", str_frmPrintA4_GRID_HEADER_GRUPA_ARTIKALA, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_PDV_GRUPA", str_frmPrintA4_GRID_HEADER_PDV_GRUPA, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_VPC", str_frmPrintA4_GRID_HEADER_VPC, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_MPC", str_frmPrintA4_GRID_HEADER_MPC, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_KOL_ULAZ", str_frmPrintA4_GRID_HEADER_KOL_ULAZ, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_KOL_IZLAZ", str_frmPrintA4_GRID_HEADER_KOL_IZLAZ, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_KOL_STANJE", str_frmPrintA4_GRID_HEADER_KOL_STANJE, True))

            ' FOOTER_TEXT is added only when that display flag is set.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then rptParams.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' All parameters are applied in one call; a name the RDLC does not declare makes this
            ' throw, which lands in the Catch below.
            myReport.SetParameters(rptParams)

        Catch ex As Exception
            ' The numeric prefix distinguishes this method's failures from those of the inventory
            ' book method in the error log.
            mod_log_ErrorFileWrite("744049" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills myReport for the inventory book over Date_START to Date_END, binding the row view and
    ''' passing the period totals as preformatted strings.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_KNJIGA_POPISA(ByRef myReport As LocalReport, ByVal tobj_Sklad_KnjigaPopisaObj As cls_sklad_REPORT_Knjiga_Popisa)
        Try
            ' The file name carries both ends of the period as yyyyMMdd, joined by a hyphen.
            myReport.DisplayName = "KnjigaPopisa_" & tobj_Sklad_KnjigaPopisaObj.Date_START.ToString("yyyyMMdd") & "-" & tobj_Sklad_KnjigaPopisaObj.Date_END.ToString("yyyyMMdd")
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_KnjigaPopisa.rdlc"

            Dim MainReport_DataSource As New ReportDataSource
            MainReport_DataSource.Name = "ds_sklad_KnjigaPopisa_dt_sklad_KnjigaPopisa"
            ' Rows come from ResultListDView, while GRID_COUNT below counts ResultListDView_FULL,
            ' so the printed count can differ from the number of bound rows.
            MainReport_DataSource.Value = tobj_Sklad_KnjigaPopisaObj.ResultListDView
            myReport.DataSources.Clear()
            myReport.DataSources.Add(MainReport_DataSource)

            Dim rptParams As New List(Of ReportParameter)

            ''za slucaj kada zelimo logo u ispisu
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    rptParams.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    rptParams.Add(New ReportParameter("LOGO_IMAGE", System.Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    rptParams.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                rptParams.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            rptParams.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))

            rptParams.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            rptParams.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            rptParams.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            rptParams.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            rptParams.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_KNJIGA_POPISA, True))
            If var_Print_SYSTEM_NAME <> "" Then rptParams.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            If varConfig_KASA_INFO.Kasa_Name <> "" Then rptParams.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                rptParams.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                rptParams.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' Visual Basic names are case-insensitive, so Date_End here is the same member as
            ' Date_END above; only the date part is printed.
            rptParams.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Sklad_KnjigaPopisaObj.Date_START.ToString("dd.MM.yyyy") & " - " & tobj_Sklad_KnjigaPopisaObj.Date_End.ToString("dd.MM.yyyy"), True))
            rptParams.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA & " " & tobj_Sklad_KnjigaPopisaObj.ResultListDView_FULL.Count, True))
            '3 prva
            rptParams.Add(New ReportParameter("TOT_STAT_ZADUZENJE_PDV", str_frmPrintA4_lbl_ZADUZENJE_PDV, True))
            rptParams.Add(New ReportParameter("TOT_STAT_RAZDUZENJE_PDV", str_frmPrintA4_lbl_RAZDUZENJE_PDV, True))
            rptParams.Add(New ReportParameter("STAT_POCETNI_SALDO", str_frmPrintA4_lbl_POCETNI_SALDO, True))
            'III red vrijednosti
            rptParams.Add(New ReportParameter("TOT_STAT_ZADUZENJE", str_frmPrintA4_lbl_ZADUZENJE, True))
            rptParams.Add(New ReportParameter("TOT_STAT_RAZDUZENJE", str_frmPrintA4_lbl_RAZDUZENJE, True))
            rptParams.Add(New ReportParameter("TOT_STAT_ODOBRENI_POPUST", str_frmPrintA4_lbl_ODOBRENI_POPUST, True))
            rptParams.Add(New ReportParameter("TOT_STAT_SALDO", str_frmPrintA4_lbl_SALDO, True))

            '3 prva vrijednosti
            rptParams.Add(New ReportParameter("TOT_ZADUZENJE_PDV", tobj_Sklad_KnjigaPopisaObj.Ukupno_ZADUZENJE_PDV.ToString("####,##0.00"), True))
            rptParams.Add(New ReportParameter("TOT_RAZDUZENJE_PDV", tobj_Sklad_KnjigaPopisaObj.Ukupno_RAZDUZENJE_PDV.ToString("####,##0.00"), True))
            rptParams.Add(New ReportParameter("POCETNI_SALDO", tobj_Sklad_KnjigaPopisaObj.Start_SALDO.ToString("####,##0.00"), True))
            'III red vrijednosti
            rptParams.Add(New ReportParameter("TOT_ZADUZENJE", tobj_Sklad_KnjigaPopisaObj.Ukupno_ZADUZENJE.ToString("####,##0.00"), True))
            rptParams.Add(New ReportParameter("TOT_RAZDUZENJE", tobj_Sklad_KnjigaPopisaObj.Ukupno_RAZDUZENJE.ToString("####,##0.00"), True))
            rptParams.Add(New ReportParameter("TOT_ODOBRENI_POPUST", tobj_Sklad_KnjigaPopisaObj.Ukupno_ODOBREN_POPUST.ToString("####,##0.00"), True))
            rptParams.Add(New ReportParameter("TOT_SALDO", tobj_Sklad_KnjigaPopisaObj.Ukupno_SALDO.ToString("####,##0.00"), True))

            ' The headers come from the same str_frmPrintA4 strings as the stock list, so both
            ' reports follow one set of labels.
            rptParams.Add(New ReportParameter("GRID_HEADER_RED_BR", str_frmPrintA4_GRID_HEADER_RED_BR, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_DOK_DATUM", str_frmPrintA4_GRID_HEADER_DOK_DATUM, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_OPIS_KNJIZENJA", str_frmPrintA4_GRID_HEADER_OPIS_KNJIZENJA, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_DOK_BR_SYS", str_frmPrintA4_GRID_HEADER_DOK_BR_SYS, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_PARTNER", str_frmPrintA4_GRID_HEADER_PARTNER, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_ZADUZENJE", str_frmPrintA4_GRID_HEADER_ZADUZENJE, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_RAZDUZENJE", str_frmPrintA4_GRID_HEADER_RAZDUZENJE, True))
            rptParams.Add(New ReportParameter("GRID_HEADER_SALDO", str_frmPrintA4_GRID_HEADER_SALDO, True))

            ' FOOTER_TEXT is again added only when that display flag is set.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then rptParams.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' If this throws, the data source set above stays bound, but the report has none of
            ' these parameters applied.
            myReport.SetParameters(rptParams)

        Catch ex As Exception
            ' This code marks inventory book failures in the error log, separately from the stock
            ' list code.
            mod_log_ErrorFileWrite("744047" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Module
