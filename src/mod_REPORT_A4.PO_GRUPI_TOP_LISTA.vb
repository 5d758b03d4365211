' Builds two A4 RDLC reports on a LocalReport that the caller supplies: sold articles for one
' article group, and a top list of articles over a date range. Each procedure follows the same
' order. It names the report, points it at an embedded RDLC definition, and replaces the data
' sources with tables from the report object. It then collects every ReportParameter into one list
' from global configuration, localized label strings and the object's totals, and applies them in
' a single SetParameters call. Exceptions are logged and not rethrown, so on failure the caller
' keeps a report configured only up to the failing step.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "Izvještaji"

    'Izvještaji MATERIJALNO - PRODANI ARTIKLI
    ''' <summary>
    ''' IZVJEŠTAJ MATERIJALNO - PRODANI artikli po grupama artikala
    ''' </summary>
    Public Sub CreateListReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPI(ByRef myReport As LocalReport, _
                                                                  ByVal tobj_Izvj_MatProdArtikliPoGrupiObj As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi)

        ' Everything up to SetParameters sits inside this block, so an exception at any step
        ' leaves the earlier changes to myReport in place.
        Try
            'Report Name
            If tobj_Izvj_MatProdArtikliPoGrupiObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' A daily report is named after the group plus one eight-digit yyyyMMdd stamp. If
                ' enum_PeriodType is neither DNEVNO nor PERIOD, DisplayName keeps whatever value
                ' the LocalReport already had.
                myReport.DisplayName = "MatIzvj_ProdaniArtikli_" & tobj_Izvj_MatProdArtikliPoGrupiObj.GrupaArtikala_Naziv & "_" & tobj_Izvj_MatProdArtikliPoGrupiObj.SelDate.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_MatProdArtikliPoGrupiObj.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' For a period the two yyyyMMdd stamps are joined by a bare hyphen, giving the
                ' group name, an underscore, then sixteen digits split by "-".
                myReport.DisplayName = "MatIzvj_ProdaniArtikli_" & tobj_Izvj_MatProdArtikliPoGrupiObj.GrupaArtikala_Naziv & "_" & tobj_Izvj_MatProdArtikliPoGrupiObj.SelDate_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_MatProdArtikliPoGrupiObj.SelDate_End.ToString("yyyyMMdd")
            End If


            ' The RDLC file name is appended directly to ReportPath_ProjectName with nothing
            ' inserted, so that prefix must already end with the separator of the embedded
            ' resource name.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_mat_ProdaniArtikli_PoGrupi.rdlc"

            Dim reportDS As New ReportDataSource()
            Dim reportDS_POREZI As New ReportDataSource()

            ' Data source names must equal the dataset names declared in the RDLC, because the
            ' report binds its tables by name. The second source feeds the tax recapitulation
            ' table.
            reportDS.Name = "ds_izvj_mat_ProdaniArtikli_dt_izvj_mat_ProdaniArtikli"
            reportDS_POREZI.Name = "ds_izvj_mat_ProdaniArtikli_dt_izvj_mat_RekPoreza_UKUPNO"
            reportDS.Value = tobj_Izvj_MatProdArtikliPoGrupiObj.ArticlesDView_FULL
            reportDS_POREZI.Value = tobj_Izvj_MatProdArtikliPoGrupiObj.RekapitulacijaPoreza_DTable_FULL

            ' Clearing first stops data sources from an earlier use of the same LocalReport from
            ' staying attached next to the new ones.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDS)
            myReport.DataSources.Add(reportDS_POREZI)

            '----- R E P O R T   P A R A M E T E R S
            Dim reportParameters As New List(Of ReportParameter)  'parametri
            'Company info
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                ' The logo is sent only when the config flag is on and a bitmap is loaded. In
                ' every other case only LOGO_HIDDEN is sent, as the string "True", and LOGO_IMAGE
                ' is left to the report's default.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    reportParameters.Add(New ReportParameter("LOGO_HIDDEN", CStr(False), True))
                    ' The bitmap is re-encoded as JPEG bytes and passed as Base64 text, because
                    ' report parameters carry strings.
                    reportParameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    reportParameters.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
                End If
            Else
                reportParameters.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
            End If
            ' In each ReportParameter the third argument True marks the parameter as visible. The
            ' company and object texts come straight from licence configuration or from the
            ' multiline helper functions.
            reportParameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))            ' Company
            reportParameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))                        ' Company data
            reportParameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))              ' Object type
            reportParameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))              ' Object name
            reportParameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))                    ' Object address

            reportParameters.Add(New ReportParameter("MAIN_LABEL", mod_LANGUAGE.str_frmPrintA4_MAIN_STRING_IZVJ_MAT_PRODANI_ARTIKLI, True)) 'Naslov
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' The print time uses the current local clock as dd.MM.yyyy HH:mm. When the option
                ' is off, an empty string is sent so the parameter still has a value.
                reportParameters.Add(New ReportParameter("PRINT_TIME", mod_LANGUAGE.str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                reportParameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' TIME_INTERVAL uses dd.MM.yyyy with dots, unlike the compact yyyyMMdd in DisplayName.
            ' If the period type matches neither branch, this parameter is not added.
            If tobj_Izvj_MatProdArtikliPoGrupiObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                reportParameters.Add(New ReportParameter("TIME_INTERVAL", mod_LANGUAGE.str_frmPrintA4_lbl_ZA_DAN & " " & tobj_Izvj_MatProdArtikliPoGrupiObj.SelDate.ToString("dd.MM.yyyy"), True)) 'Vremenski interval datum
            ElseIf tobj_Izvj_MatProdArtikliPoGrupiObj.enum_PeriodType = Enum_Period_Type.PERIOD Then
                reportParameters.Add(New ReportParameter("TIME_INTERVAL", mod_LANGUAGE.str_frmPrintA4_lbl_ZA_PERIOD & " " & tobj_Izvj_MatProdArtikliPoGrupiObj.SelDate_Start.ToString("dd.MM.yyyy") & " - " & tobj_Izvj_MatProdArtikliPoGrupiObj.SelDate_End.ToString("dd.MM.yyyy"), True)) 'Vremenski interval datum
            End If
            reportParameters.Add(New ReportParameter("ARTICLE_GROUP", mod_LANGUAGE.str_frmPrintA4_lbl_GRUPA_ARTIKALA & " " & tobj_Izvj_MatProdArtikliPoGrupiObj.GrupaArtikala_Naziv, True)) 'Vrsta artikala

            ' SYSTEM_NAME and KASA_NAME are added only when their source text is non-empty.
            ' Otherwise the RDLC's own default for each applies.
            If var_Print_SYSTEM_NAME <> "" Then
                reportParameters.Add(New ReportParameter("SYSTEM_NAME", mod_LANGUAGE.str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True)) 'Sustav
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                reportParameters.Add(New ReportParameter("KASA_NAME", mod_LANGUAGE.str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))     'Prodajno mjesto
            End If

            reportParameters.Add(New ReportParameter("GRID_SORT_BY", tobj_Izvj_MatProdArtikliPoGrupiObj.SortBy_Description, True))            'Opis sortiranja
            ' The article count is the Count of ArticlesDView_FULL, the same object bound as the
            ' main data source, appended after the localized label.
            reportParameters.Add(New ReportParameter("GRID_COUNT", mod_LANGUAGE.str_frmPrintA4_BR_ARTIKALA & " " & tobj_Izvj_MatProdArtikliPoGrupiObj.ArticlesDView_FULL.Count, True))           'Broj artikala
            reportParameters.Add(New ReportParameter("GRID_HEADER_SIFRA", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_SIFRA_ARTIKLA, True))        'Grid - Šifra
            reportParameters.Add(New ReportParameter("GRID_HEADER_ARTIKAL", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_NAZIV_ARTIKLA, True))      'Grid - Artikli
            reportParameters.Add(New ReportParameter("GRID_HEADER_KOLICINA", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_KOLICINA, True))         'Grid - Količina
            reportParameters.Add(New ReportParameter("GRID_HEADER_CIJENA", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_CIJENA, True))             'Grid - CIJENA
            reportParameters.Add(New ReportParameter("GRID_HEADER_PDV", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_PDV, True))                   'Grid - PDV
            reportParameters.Add(New ReportParameter("GRID_HEADER_POV_NAK", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_POV_NAK, True))           'Grid - POV NAK
            reportParameters.Add(New ReportParameter("GRID_HEADER_UKUPNO", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_UKUPNO, True))             'Grid - Ukupno
            reportParameters.Add(New ReportParameter("GRID_HEADER_POREZ", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_POREZ, True))               'Grid - Porez
            reportParameters.Add(New ReportParameter("GRID_HEADER_OSNOVICA", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_OSNOVICA, True))         'Grid - Osnovica

            'FOOTER TOTAL
            reportParameters.Add(New ReportParameter("STAT_DATA_UKUPNO", mod_LANGUAGE.str_frmPrintA4_lbl_STAT_DATA_UKUPNO, True))                                                  'STATISTIČKI PODACI - UKUPNO
            ' The format "####,##0.00" always shows two decimals and a group separator taken from
            ' the current culture. For example, 1234.5 prints as "1,234.50" under an English
            ' culture and as "1.234,50" under a Croatian one.
            reportParameters.Add(New ReportParameter("TOT_MAIN_KOLICINA", tobj_Izvj_MatProdArtikliPoGrupiObj.v__T_O_T_A_L__KOLICINA.ToString("####,##0.00"), True))        'TOTAL Količina
            reportParameters.Add(New ReportParameter("TOT_MAIN_POV_NAK", tobj_Izvj_MatProdArtikliPoGrupiObj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00"), True))           'TOTAL Povratna naknada
            reportParameters.Add(New ReportParameter("TOT_MAIN_OSNOVICA", tobj_Izvj_MatProdArtikliPoGrupiObj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00"), True))         'TOTAL Osnovica
            reportParameters.Add(New ReportParameter("TOT_MAIN_TOTAL", tobj_Izvj_MatProdArtikliPoGrupiObj.v__T_O_T_A_L.ToString("####,##0.00"), True))                        'TOTAL

            '----- LABELS -----
            'footer Lables
            reportParameters.Add(New ReportParameter("STAT_UKUPNA_KOLICINA", mod_LANGUAGE.str_frmPrintA4_lbl_UKUPNA_KOLICINA, True))
            reportParameters.Add(New ReportParameter("STAT_POV_NAK", mod_LANGUAGE.str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            reportParameters.Add(New ReportParameter("STAT_OSNOVICA", mod_LANGUAGE.str_frmPrintA4_lbl_OSNOVICA, True))
            reportParameters.Add(New ReportParameter("STAT_UKUPNO", mod_LANGUAGE.str_frmPrintA4_lbl_UKUPNO, True))

            reportParameters.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA", mod_LANGUAGE.str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            ' PDV label and total are filled only when the business is in the VAT system.
            ' Otherwise both are sent as empty strings rather than left out.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                reportParameters.Add(New ReportParameter("STAT_PDV", mod_LANGUAGE.str_frmPrintA4_lbl_PDV, True))
                reportParameters.Add(New ReportParameter("TOT_MAIN_PDV", tobj_Izvj_MatProdArtikliPoGrupiObj.v__T_O_T_A_L__PDV.ToString("####,##0.00"), True))
            Else
                reportParameters.Add(New ReportParameter("STAT_PDV", "", True))
                reportParameters.Add(New ReportParameter("TOT_MAIN_PDV", "", True))
            End If

            ' PDV_HIDDEN follows the same VAT flag as the block above, so the hidden state and the
            ' blank PDV texts always agree.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                reportParameters.Add(New ReportParameter("PDV_HIDDEN", CStr(False), True))
            Else
                reportParameters.Add(New ReportParameter("PDV_HIDDEN", CStr(True), True))
            End If

            reportParameters.Add(New ReportParameter("FOOTER_TEXT", mod_LANGUAGE.str_frmPrintA4_FOOTER_TEXT, True))              'Tekst

            ' All parameters are applied in one call. Every name in the list must be declared in
            ' the RDLC, or LocalReport raises an error here and the catch below logs it.
            myReport.SetParameters(reportParameters)

        Catch ex As Exception
            ' The numeric prefix only marks which procedure wrote the log entry; this one differs
            ' from the top-list procedure's code.
            mod_log_ErrorFileWrite("759817" & vbNewLine & ex.ToString)
        End Try


    End Sub

    'Izvještaji MATERIJALNO - PRODANI ARTIKLI
    ''' <summary>
    ''' IZVJEŠTAJ POS - Top lista artikala
    ''' </summary>
    Public Sub CreateListReport_IZVJ_POS_TOP_LISTA_ARTIKALA(ByRef myReport As LocalReport, _
                                                            ByVal tobj_Izvj_PosIzvj_TopListaArtikala As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno)

        Try
            'Report Name
            myReport.DisplayName = "TopListaArtikala_" & tobj_Izvj_PosIzvj_TopListaArtikala.SelDate_Start.ToString("yyyyMMdd") & " - " & tobj_Izvj_PosIzvj_TopListaArtikala.SelDate_End.ToString("yyyyMMdd")

            ' This uses the same prefix rule as the group report, with a different RDLC
            ' definition.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_Pos_TopListaArtikala.rdlc"

            Dim reportDS As New ReportDataSource()

            ' Only one data source is bound here; the top-list RDLC receives no tax recapitulation
            ' table.
            reportDS.Name = "ds_izvj_pos_TopListaArtikala_dt_izvj_pos_TopListaArtikala"
            reportDS.Value = tobj_Izvj_PosIzvj_TopListaArtikala.ArticlesDView_FULL

            ' Clearing keeps a reused LocalReport from carrying over the group report's two
            ' sources.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDS)

            '----- R E P O R T   P A R A M E T E R S
            Dim reportParameters As New List(Of ReportParameter)  'parametri
            'Company info
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                ' The logo logic matches the group report: LOGO_IMAGE is supplied only when the
                ' flag is on and a bitmap exists.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    reportParameters.Add(New ReportParameter("LOGO_HIDDEN", CStr(False), True))
                    reportParameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    reportParameters.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
                End If
            Else
                reportParameters.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
            End If
            reportParameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))            ' Company
            reportParameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))                        ' Company data
            reportParameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))              ' Object type
            reportParameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))              ' Object name
            reportParameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))                    ' Object address

            ' PRINT_TIME is added before MAIN_LABEL here, but the order does not matter because
            ' parameters are matched by name.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                reportParameters.Add(New ReportParameter("PRINT_TIME", mod_LANGUAGE.str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                reportParameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            reportParameters.Add(New ReportParameter("MAIN_LABEL", mod_LANGUAGE.str_frmPrintA4_MAIN_STRING_IZVJ_POS_TOP_LISTA_ARTIKALA, True)) 'Naslov

            If var_Print_SYSTEM_NAME <> "" Then
                reportParameters.Add(New ReportParameter("SYSTEM_NAME", mod_LANGUAGE.str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True)) 'Sustav
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                reportParameters.Add(New ReportParameter("KASA_NAME", mod_LANGUAGE.str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))     'Prodajno mjesto
            End If

            ' The interval is always written as a period, since this report has no daily branch.
            reportParameters.Add(New ReportParameter("TIME_INTERVAL", mod_LANGUAGE.str_frmPrintA4_lbl_ZA_PERIOD & " " & tobj_Izvj_PosIzvj_TopListaArtikala.SelDate_Start.ToString("dd.MM.yyyy") & " - " & tobj_Izvj_PosIzvj_TopListaArtikala.SelDate_End.ToString("dd.MM.yyyy"), True)) 'Vremenski interval datum
            ' The count is taken from the same view that is bound as the report's data.
            reportParameters.Add(New ReportParameter("GRID_COUNT", mod_LANGUAGE.str_frmPrintA4_BR_ARTIKALA & " " & tobj_Izvj_PosIzvj_TopListaArtikala.ArticlesDView_FULL.Count, True))           'Broj artikala
            reportParameters.Add(New ReportParameter("GRID_HEADER_SIFRA", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_SIFRA_ARTIKLA, True))        'Grid - Šifra
            reportParameters.Add(New ReportParameter("GRID_HEADER_ARTIKAL", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_NAZIV_ARTIKLA, True))      'Grid - Artikli
            reportParameters.Add(New ReportParameter("GRID_HEADER_GRUPA", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_GRUPA_ARTIKALA, True))       'Grid - Grupa artikala
            ' The last-price column header is specific to the top list; the group report uses a
            ' plain price header instead.
            reportParameters.Add(New ReportParameter("GRID_HEADER_ZADNJA_CIJENA", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_ZADNJA_CIJENA, True))        'Grid - Zadnja cijena
            reportParameters.Add(New ReportParameter("GRID_HEADER_POV_NAK", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_POV_NAK, True))           'Grid - POV NAK
            reportParameters.Add(New ReportParameter("GRID_HEADER_KOLICINA", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_KOLICINA, True))         'Grid - Količina
            reportParameters.Add(New ReportParameter("GRID_HEADER_PDV", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_PDV, True))          'Grid - PDV
            ' The amount column parameter is named GRID_HEADER_IZNOS but reuses the UKUPNO label
            ' string.
            reportParameters.Add(New ReportParameter("GRID_HEADER_IZNOS", mod_LANGUAGE.str_frmPrintA4_GRID_HEADER_UKUPNO, True))          'Grid - Iznos

            'FOOTER TOTAL
            reportParameters.Add(New ReportParameter("STAT_TOTAL_POV_NAK", mod_LANGUAGE.str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))             'TOTAL Povratna naknada
            reportParameters.Add(New ReportParameter("STAT_TOTAL_OSNOVICA", mod_LANGUAGE.str_frmPrintA4_lbl_OSNOVICA, True))                    'TOTAL Osnovica
            reportParameters.Add(New ReportParameter("STAT_TOTAL", mod_LANGUAGE.str_frmPrintA4_lbl_UKUPNO, True))                              'TOTAL

            '----- V A L U E S -----
            reportParameters.Add(New ReportParameter("TOTAL_POV_NAK", tobj_Izvj_PosIzvj_TopListaArtikala.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00"), True))           'TOTAL Povratna naknada
            reportParameters.Add(New ReportParameter("TOTAL_OSNOVICA", tobj_Izvj_PosIzvj_TopListaArtikala.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00"), True))         'TOTAL Osnovica
            reportParameters.Add(New ReportParameter("TOTAL", tobj_Izvj_PosIzvj_TopListaArtikala.v__T_O_T_A_L.ToString("####,##0.00"), True))         'TOTAL


            'TOTAL PDV
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                reportParameters.Add(New ReportParameter("STAT_TOTAL_PDV", mod_LANGUAGE.str_frmPrintA4_lbl_PDV, True))             'TOTAL PDV
                reportParameters.Add(New ReportParameter("TOTAL_PDV", tobj_Izvj_PosIzvj_TopListaArtikala.v__T_O_T_A_L__PDV.ToString("####,##0.00"), True))     'TOTAL PDV
            Else
                reportParameters.Add(New ReportParameter("STAT_TOTAL_PDV", "", True))             'TOTAL PDV
                reportParameters.Add(New ReportParameter("TOTAL_PDV", "", True))                  'TOTAL PDV
            End If

            ' The PDV_HIDDEN decision is repeated with the same flag, keeping visibility in step
            ' with the blanked texts.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                reportParameters.Add(New ReportParameter("PDV_HIDDEN", CStr(False), True))
            Else
                reportParameters.Add(New ReportParameter("PDV_HIDDEN", CStr(True), True))
            End If

            reportParameters.Add(New ReportParameter("FOOTER_TEXT", mod_LANGUAGE.str_frmPrintA4_FOOTER_TEXT, True))              'Tekst

            ' This single call applies the whole list, with the same rule that each name must
            ' exist in the top-list RDLC.
            myReport.SetParameters(reportParameters)

        Catch ex As Exception
            ' A separate numeric marker distinguishes this procedure's logged failures from the
            ' group report's.
            mod_log_ErrorFileWrite("744022" & vbNewLine & ex.ToString)
        End Try


    End Sub

#End Region


End Module
