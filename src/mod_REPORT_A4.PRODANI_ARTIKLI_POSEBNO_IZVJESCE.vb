' Two procedures fill a Microsoft ReportViewer LocalReport for A4 printing. One fills a
' sold-articles report with a tax recap. The other fills a special report that also echoes its
' employee, payment, company, customer and register filters. Each procedure runs the same steps:
' it names the report from the period type, points it at an embedded RDLC, replaces its data
' sources with views from the passed object, builds a parameter list from module-level
' configuration and label strings, and applies the parameters in one final SetParameters call. Any
' exception is logged with a numeric tag and swallowed, so the caller gets the report in whatever
' state it had reached.
Option Strict Off
Option Explicit On
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "REPORTS - Izvjesce materijala - PRODANI ARTIKLI"
    ''' <summary>
    ''' Fills the caller's LocalReport in place and returns nothing. The argument object must
    ''' already hold the article view, the tax recap table and the computed totals, because this
    ''' code only reads them.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_MAT_PRODANI_ARTIKLI(ByRef myReport As LocalReport, ByVal tobj_Izvj_MatProdArtikliObj As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno)
        Try

            ' When the period type is neither DNEVNO nor PERIOD, DisplayName keeps its earlier
            ' value. The "yyyyMMdd" pattern gives eight digits with no separators, and the PERIOD
            ' form joins the start and end dates with a bare hyphen.
            If tobj_Izvj_MatProdArtikliObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                myReport.DisplayName = "MatIzvj_ProdaniArtikli_" & tobj_Izvj_MatProdArtikliObj.SelDate.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_MatProdArtikliObj.enum_PeriodType = Enum_Period_Type.PERIOD Then
                myReport.DisplayName = "MatIzvj_ProdaniArtikli_" & tobj_Izvj_MatProdArtikliObj.SelDate_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_MatProdArtikliObj.SelDate_End.ToString("yyyyMMdd")
            End If

            ' The resource name is the project prefix plus the RDLC file name, and it must match
            ' the embedded resource exactly for the report definition to load.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_mat_ProdaniArtikli.rdlc"

            Dim datasource_1 As New ReportDataSource()
            Dim datasource_2 As New ReportDataSource()

            ' These names must equal the dataset names declared inside the RDLC. A source with a
            ' different name is not bound to any dataset in the report.
            datasource_1.Name = "ds_izvj_mat_ProdaniArtikli_dt_izvj_mat_ProdaniArtikli"
            datasource_2.Name = "ds_izvj_mat_ProdaniArtikli_dt_izvj_mat_RekPoreza_UKUPNO"

            datasource_1.Value = tobj_Izvj_MatProdArtikliObj.ArticlesDView_FULL
            datasource_2.Value = tobj_Izvj_MatProdArtikliObj.RekapitulacijaPoreza_DTable_FULL

            ' Clearing first keeps a LocalReport that is reused for several reports from carrying
            ' sources left over from an earlier run.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasource_1)
            myReport.DataSources.Add(datasource_2)

            Dim parameters_rep As New List(Of ReportParameter)()

            ' LOGO_IMAGE is supplied only when the logo is both enabled and loaded. In the other
            ' two branches only LOGO_HIDDEN is set, so the image parameter keeps whatever the RDLC
            ' defines.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' With Option Strict Off, the Boolean passes to the String value argument as
                    ' "False". The third argument, True, marks the parameter visible.
                    parameters_rep.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The logo bitmap is re-encoded as JPEG bytes and then Base64 text, because
                    ' report parameters carry strings only.
                    parameters_rep.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    parameters_rep.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                parameters_rep.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            parameters_rep.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            parameters_rep.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            parameters_rep.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            parameters_rep.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            parameters_rep.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            parameters_rep.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_MAT_PRODANI_ARTIKLI, True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' PRINT_TIME is always supplied, either as the label plus the current time in
                ' "dd.MM.yyyy HH:mm" form or as an empty string, so the report never lacks a value
                ' for it.
                parameters_rep.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now().ToString("dd.MM.yyyy HH:mm"), True))
            Else
                parameters_rep.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' TIME_INTERVAL is added only for the two known period types. The dates use day-first
            ' dotted form, which differs from the compact form used in the display name.
            If tobj_Izvj_MatProdArtikliObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                parameters_rep.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_DAN & " " & tobj_Izvj_MatProdArtikliObj.SelDate.ToString("dd.MM.yyyy"), True))
            ElseIf tobj_Izvj_MatProdArtikliObj.enum_PeriodType = Enum_Period_Type.PERIOD Then
                parameters_rep.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD & " " & tobj_Izvj_MatProdArtikliObj.SelDate_Start.ToString("dd.MM.yyyy") & " - " & tobj_Izvj_MatProdArtikliObj.SelDate_End.ToString("dd.MM.yyyy"), True))
            End If

            ' SYSTEM_NAME is added only when a system name is set. Otherwise the parameter is left
            ' to the report's own definition.
            If var_Print_SYSTEM_NAME <> "" Then
                parameters_rep.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            ' KASA_NAME follows the same rule as SYSTEM_NAME: it is set only when the register
            ' name is non-empty.
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                parameters_rep.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If


            'Grid Info
            parameters_rep.Add(New ReportParameter("GRID_SORT_BY", tobj_Izvj_MatProdArtikliObj.SortBy_Description, True))
            ' The count comes from the same object bound as datasource_1, so the printed total
            ' matches the rows in the article grid.
            parameters_rep.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & CStr(tobj_Izvj_MatProdArtikliObj.ArticlesDView_FULL.Count), True))


            'Grid-headers
            parameters_rep.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA_ARTIKLA, True))
            parameters_rep.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_NAZIV_ARTIKLA, True))
            parameters_rep.Add(New ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOLICINA, True))
            parameters_rep.Add(New ReportParameter("GRID_HEADER_CIJENA", str_frmPrintA4_GRID_HEADER_CIJENA, True))
            parameters_rep.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            parameters_rep.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            parameters_rep.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))

            parameters_rep.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            parameters_rep.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))

            'Statistika
            parameters_rep.Add(New ReportParameter("STAT_DATA_UKUPNO", str_frmPrintA4_lbl_STAT_DATA_UKUPNO, True))

            ' The "####,##0.00" pattern groups thousands and always shows two decimals. For
            ' example, 1234.5 prints as "1,234.50" in a culture that uses a comma for grouping and
            ' a period for decimals. The current culture decides the actual separators.
            parameters_rep.Add(New ReportParameter("TOT_MAIN_KOLICINA", tobj_Izvj_MatProdArtikliObj.v__T_O_T_A_L__KOLICINA.ToString("####,##0.00"), True))

            parameters_rep.Add(New ReportParameter("TOT_MAIN_POV_NAK", tobj_Izvj_MatProdArtikliObj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00"), True))
            parameters_rep.Add(New ReportParameter("TOT_MAIN_OSNOVICA", tobj_Izvj_MatProdArtikliObj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00"), True))
            parameters_rep.Add(New ReportParameter("TOT_MAIN_TOTAL", tobj_Izvj_MatProdArtikliObj.v__T_O_T_A_L.ToString("####,##0.00"), True))

            parameters_rep.Add(New ReportParameter("STAT_UKUPNA_KOLICINA", str_frmPrintA4_lbl_UKUPNA_KOLICINA, True))
            parameters_rep.Add(New ReportParameter("STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            parameters_rep.Add(New ReportParameter("STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            parameters_rep.Add(New ReportParameter("STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))

            parameters_rep.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))

            ' The VAT total and its label are filled only when the business is in the VAT system.
            ' Otherwise both are blank strings, so the report always has values for them.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                parameters_rep.Add(New ReportParameter("TOT_MAIN_PDV", tobj_Izvj_MatProdArtikliObj.v__T_O_T_A_L__PDV.ToString("####,##0.00"), True))
                parameters_rep.Add(New ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            Else
                parameters_rep.Add(New ReportParameter("TOT_MAIN_PDV", "", True))
                parameters_rep.Add(New ReportParameter("STAT_PDV", "", True))
            End If

            ' PDV_HIDDEN is the inverse of the same flag tested above, which keeps the VAT values
            ' and the visibility of VAT columns in step.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                parameters_rep.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                parameters_rep.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            'BOTTOM of Page
            parameters_rep.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))


            ' All parameters are applied in one call after the list is complete. If this call or
            ' any earlier step throws, the catch below logs the error and no parameters reach the
            ' report.
            myReport.SetParameters(parameters_rep)

        Catch ex As Exception
            ' The tag "744017" identifies this procedure in the error log. The exception is not
            ' rethrown, so the caller cannot tell that the setup failed.
            mod_log_ErrorFileWrite("744017" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

#Region "REPORTS - Izvjesce materijala - POSEBNO IZVJESCE"
    ''' <summary>
    ''' Follows the same steps as the sold-articles procedure, but binds a single result view, shows
    ''' one grand total and adds the search filters that produced the result.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_MAT_POSEBNO_IZVJESCE(ByRef myReport As LocalReport, ByVal tobj_Izvj_MatPosIzvjesceObj As cls_izvj_Mat_POSEBNO)
        Try

            If tobj_Izvj_MatPosIzvjesceObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                myReport.DisplayName = "PosebnoIzvjesce_" & tobj_Izvj_MatPosIzvjesceObj.Selected_Day.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_MatPosIzvjesceObj.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' The display name has spaces around the hyphen between the two dates. An unknown
                ' period type leaves DisplayName unchanged.
                myReport.DisplayName = "PosebnoIzvjesce_" & tobj_Izvj_MatPosIzvjesceObj.Selected_Day_Start.ToString("yyyyMMdd") & " - " & tobj_Izvj_MatPosIzvjesceObj.Selected_Day_End.ToString("yyyyMMdd")
            End If

            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_mat_PosebnoIzvjesce.rdlc"

            Dim datasource_1 As New ReportDataSource()
            ' This name must match the dataset declared in Rep_izvj_mat_PosebnoIzvjesce.rdlc.
            datasource_1.Name = "ds_izvj_mat_PosebnoIzvjesce_dt_izvj_mat_PosebnoIzvjesce"
            datasource_1.Value = tobj_Izvj_MatPosIzvjesceObj.ResultDView

            ' The earlier sources are cleared so that only the result view is bound.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(datasource_1)

            Dim parameters_rep As New List(Of ReportParameter)()

            ' The logo handling is the same as in the sold-articles report: the image is Base64
            ' JPEG text, and it is sent only when the logo is enabled and loaded.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    parameters_rep.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    parameters_rep.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    parameters_rep.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                parameters_rep.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            parameters_rep.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            parameters_rep.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            parameters_rep.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            parameters_rep.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            parameters_rep.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                parameters_rep.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now().ToString("dd.MM.yyyy HH:mm"), True))
            Else
                parameters_rep.Add(New ReportParameter("PRINT_TIME", "", True))
            End If
            ' MAIN_LABEL is added after PRINT_TIME here, unlike the first procedure. Parameters
            ' are matched by name, so their order in the list does not matter.
            parameters_rep.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_MAT_POS_IZVJESCE, True))

            If var_Print_SYSTEM_NAME <> "" Then
                parameters_rep.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                parameters_rep.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If


            ' TIME_INTERVAL reads this object's Selected_Day fields and uses the same day-first
            ' format as the sold-articles report.
            If tobj_Izvj_MatPosIzvjesceObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                parameters_rep.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_DAN & " " & tobj_Izvj_MatPosIzvjesceObj.Selected_Day.ToString("dd.MM.yyyy"), True))
            ElseIf tobj_Izvj_MatPosIzvjesceObj.enum_PeriodType = Enum_Period_Type.PERIOD Then
                parameters_rep.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD & " " & tobj_Izvj_MatPosIzvjesceObj.Selected_Day_Start.ToString("dd.MM.yyyy") & " - " & tobj_Izvj_MatPosIzvjesceObj.Selected_Day_End.ToString("dd.MM.yyyy"), True))
            End If

            'Grid Info
            parameters_rep.Add(New ReportParameter("GRID_SORT_BY", tobj_Izvj_MatPosIzvjesceObj.SortBy_Description, True))
            ' GRID_COUNT is read from ResultDView, the same object bound as the data source.
            parameters_rep.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & CStr(tobj_Izvj_MatPosIzvjesceObj.ResultDView.Count), True))

            'Dodatna pojasnjenja STATISTIKE
            parameters_rep.Add(New ReportParameter("STAT_SEARCH_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            ' These parameters supply only the captions for the filter block. The matching values
            ' follow below.
            parameters_rep.Add(New ReportParameter("STAT_SEARCH_NACIN_PLACANJA", str_frmPrintA4_lbl_N_PLACANJA, True))
            parameters_rep.Add(New ReportParameter("STAT_SEARCH_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            parameters_rep.Add(New ReportParameter("STAT_SEARCH_NARUCITELJ", str_frmPrintA4_lbl_NARUCITELJ, True))
            parameters_rep.Add(New ReportParameter("STAT_SEARCH_KASA", str_frmPrintA4_lbl_KASA, True))

            ' An ID of -1 means no employee filter was chosen, and the report shows "-" instead of
            ' a name. The next four filters use the same -1 rule, each with its own ID and name
            ' fields.
            If tobj_Izvj_MatPosIzvjesceObj.Djelatnik_ID = -1 Then
                parameters_rep.Add(New ReportParameter("SEARCH_DJELATNIK", "-", True))
            Else
                parameters_rep.Add(New ReportParameter("SEARCH_DJELATNIK", tobj_Izvj_MatPosIzvjesceObj.Djelatnik_Name, True))
            End If

            ' A payment-type ID of -1 prints "-". Any other value prints PayType_Name, so the name
            ' must be filled whenever the ID is set.
            If tobj_Izvj_MatPosIzvjesceObj.PayType_ID = -1 Then
                parameters_rep.Add(New ReportParameter("SEARCH_NACIN_PLACANJA", "-", True))
            Else
                parameters_rep.Add(New ReportParameter("SEARCH_NACIN_PLACANJA", tobj_Izvj_MatPosIzvjesceObj.PayType_Name, True))
            End If

            ' A company ID of -1 prints "-". Any other value prints Tvrtka_Name.
            If tobj_Izvj_MatPosIzvjesceObj.Tvrtka_ID = -1 Then
                parameters_rep.Add(New ReportParameter("SEARCH_TVRTKA", "-", True))
            Else
                parameters_rep.Add(New ReportParameter("SEARCH_TVRTKA", tobj_Izvj_MatPosIzvjesceObj.Tvrtka_Name, True))
            End If

            ' A customer ID of -1 prints "-". Any other value prints Narucitelj_Name.
            If tobj_Izvj_MatPosIzvjesceObj.Narucitelj_ID = -1 Then
                parameters_rep.Add(New ReportParameter("SEARCH_NARUCITELJ", "-", True))
            Else
                parameters_rep.Add(New ReportParameter("SEARCH_NARUCITELJ", tobj_Izvj_MatPosIzvjesceObj.Narucitelj_Name, True))
            End If

            ' A register ID of -1 prints "-". This register filter is separate from the KASA_NAME
            ' header, which comes from configuration.
            If tobj_Izvj_MatPosIzvjesceObj.Kasa_ID = -1 Then
                parameters_rep.Add(New ReportParameter("SEARCH_KASA", "-", True))
            Else
                parameters_rep.Add(New ReportParameter("SEARCH_KASA", tobj_Izvj_MatPosIzvjesceObj.Kasa_Name, True))
            End If

            'Grid-headers
            parameters_rep.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA_ARTIKLA, True))
            ' Header captions are passed as parameters, so the column titles follow the program's
            ' label strings rather than text fixed in the RDLC.
            parameters_rep.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_NAZIV_ARTIKLA, True))
            parameters_rep.Add(New ReportParameter("GRID_HEADER_GRUPA", str_frmPrintA4_GRID_HEADER_GRUPA_ARTIKALA, True))

            parameters_rep.Add(New ReportParameter("GRID_HEADER_JMJ", str_frmPrintA4_GRID_HEADER_JMJ, True))
            parameters_rep.Add(New ReportParameter("GRID_HEADER_CIJENA", str_frmPrintA4_GRID_HEADER_CIJENA, True))
            parameters_rep.Add(New ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOLICINA, True))
            parameters_rep.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))

            'Ukupno 
            parameters_rep.Add(New ReportParameter("STAT_TOT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            ' The grand total uses the same "####,##0.00" pattern as the first report, so a value
            ' of 0 prints as "0.00".
            parameters_rep.Add(New ReportParameter("TOT_UKUPNO", tobj_Izvj_MatPosIzvjesceObj.Total.ToString("####,##0.00"), True))

            'BOTTOM of Page
            parameters_rep.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))


            ' Parameters are applied once at the end. Any failure in this call falls to the catch
            ' below.
            myReport.SetParameters(parameters_rep)

        Catch ex As Exception
            ' The tag "744019" distinguishes this procedure's errors from the sold-articles
            ' procedure's tag. The exception is logged and swallowed in the same way.
            mod_log_ErrorFileWrite("744019" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

End Module
