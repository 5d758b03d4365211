' Fills a ReportViewer LocalReport for two sales reports of sold articles, one grouped by article
' group and one by tax (PDV) group. Each method follows the same order: it names the report from
' the period, points it at an embedded RDLC, binds the prepared tables under the dataset names the
' RDLC expects, and then builds one list of header, label and total parameters that is sent with a
' single SetParameters call. The caller must fill the report object's tables, totals and period
' fields beforehand, because nothing here queries data. Both methods share module-wide
' configuration globals and localized label strings. Any exception is written to the error log and
' not rethrown, so the report can be left partly configured.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Drawing.Imaging

Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Microsoft.Reporting
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4


#Region "Sifrarnici"
#End Region


#Region "Izvjestaji"

#Region "A4 Izvjestaji"
#End Region

#Region "MATERIJALNI Izvjestaji"

    ''' <summary>
    ''' Prepares myReport for the article-group report from a filled
    ''' cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama. It binds three data sources (articles, tax
    ''' recapitulation, recapitulation total) and then sets every text parameter the layout reads.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA(ByRef myReport As LocalReport, _
                                                    ByVal tobj_Izvj_MatProdArtikliPoGrupamaObj As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama)


        Try
            ' DisplayName is the default file name when the viewer exports the report. DNEVNO
            ' appends one yyyyMMdd date and PERIOD appends start-end. For any other period type
            ' DisplayName keeps its previous value.
            If tobj_Izvj_MatProdArtikliPoGrupamaObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                myReport.DisplayName = "MatIzvj_ProdaniArtikli_PoGrupama_" & tobj_Izvj_MatProdArtikliPoGrupamaObj.SelDate.ToString("yyyyMMdd")
            Else
                If tobj_Izvj_MatProdArtikliPoGrupamaObj.enum_PeriodType = Enum_Period_Type.PERIOD Then
                    myReport.DisplayName = "MatIzvj_ProdaniArtikli_PoGrupama_" & tobj_Izvj_MatProdArtikliPoGrupamaObj.SelDate_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_MatProdArtikliPoGrupamaObj.SelDate_End.ToString("yyyyMMdd")
                End If
            End If

            ' The concatenated string must equal the full manifest resource name of the RDLC
            ' embedded in the assembly, or the report cannot load its definition.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_mat_ProdaniArtikli_PoGrupama.rdlc"
            Dim reportDataSource1 As New ReportDataSource()
            Dim reportDataSource2 As New ReportDataSource()
            Dim reportDataSource3 As New ReportDataSource()

            ' Each Name must match a dataset name declared inside the RDLC. An unmatched name
            ' leaves that dataset without data at render time.
            reportDataSource1.Name = "ds_izvj_mat_ProdaniArtikli_PoGrupama_dt_izvj_mat_ProdaniArtikli" ' naziv Data Source-a
            reportDataSource2.Name = "ds_izvj_mat_ProdaniArtikli_PoGrupama_dt_izvj_mat_RekapitulacijaPoreza" ' naziv Data Source-a
            reportDataSource3.Name = "ds_izvj_mat_ProdaniArtikli_PoGrupama_dt_izvj_mat_RekapitulacijaPorezaTOTAL" ' naziv Data Source-a

            ' The articles source is bound as a DataView. GRID_COUNT further down counts the rows
            ' of Orig_Artikli_DTable rather than the rows of this view.
            reportDataSource1.Value = tobj_Izvj_MatProdArtikliPoGrupamaObj.Orig_Artikli_DView
            reportDataSource2.Value = tobj_Izvj_MatProdArtikliPoGrupamaObj.Orig_Rekapitulacija_DTable
            reportDataSource3.Value = tobj_Izvj_MatProdArtikliPoGrupamaObj.Orig_Rekapitulacija_TOTAL_DTable1
            ' Clearing first means reusing the same LocalReport for another report does not keep
            ' that report's data sources alongside these.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource1)
            myReport.DataSources.Add(reportDataSource2)
            myReport.DataSources.Add(reportDataSource3)

            ' All parameters are gathered here and sent together at the end. Any parameter the
            ' RDLC defines without a default must be added somewhere below.
            Dim params As New List(Of ReportParameter)

            ' The logo is shown only when the config flag is on and a bitmap is loaded. In both
            ' other branches LOGO_HIDDEN is True and LOGO_IMAGE is never added. Under Option
            ' Strict Off, the Boolean values convert to the strings "False" and "True" for the
            ' string-valued constructor.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' --- LOGO --- 
                    params.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' Report parameters carry only strings, so the bitmap is encoded as JPEG bytes
                    ' and then turned into Base64 text.
                    params.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            ' Company and business-unit lines come from the licence configuration. The multiline
            ' helpers assemble the address blocks.
            params.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            params.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            params.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            params.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            params.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            ' The main title is the localized label for the article-group variant. The PDV variant
            ' passes its own label here.
            params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA, True))


            ' When print time is disabled, PRINT_TIME is sent as an empty string rather than left
            ' out, so the parameter always has a value.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                params.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                params.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' Prikaz perioda nad kojim se vrti izvjestaj 
            If tobj_Izvj_MatProdArtikliPoGrupamaObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then

                ' Daily runs produce the day label followed by one dd.MM.yyyy date. The PERIOD
                ' branch below produces the period label, the start date, " - " and the end date.
                ' Any other period type adds no TIME_INTERVAL at all.
                params.Add(New ReportParameter("TIME_INTERVAL", String.Format("{0} {1}", _
                                                                               str_frmPrintA4_lbl_ZA_DAN, _
                                                                               tobj_Izvj_MatProdArtikliPoGrupamaObj.SelDate.ToString("dd.MM.yyyy")), True))
            Else
                ' Prikaz Datuma Od-Do
                If tobj_Izvj_MatProdArtikliPoGrupamaObj.enum_PeriodType = Enum_Period_Type.PERIOD Then

                    params.Add(New ReportParameter("TIME_INTERVAL", String.Format("{0} {1} - {2}", _
                                                                                        str_frmPrintA4_lbl_ZA_PERIOD, _
                                                                                        tobj_Izvj_MatProdArtikliPoGrupamaObj.SelDate_Start.ToString("dd.MM.yyyy"), _
                                                                                        tobj_Izvj_MatProdArtikliPoGrupamaObj.SelDate_End.ToString("dd.MM.yyyy")), True))
                End If
            End If


            ' SYSTEM_NAME is added only when a system name is set. In VB a Nothing string also
            ' compares equal to "", so a missing name is skipped as well.
            If var_Print_SYSTEM_NAME <> "" Then
                Dim str_Row_SYSTEM_NAME = mod_REPORT_A4.var_Print_SYSTEM_NAME
                params.Add(New ReportParameter("SYSTEM_NAME", String.Format("{0} {1}", str_frmPrintA4_lbl_SUSTAV, str_Row_SYSTEM_NAME), True))
            End If


            ' The register name follows the same rule: the label and name are joined with a space,
            ' and nothing is added when the name is empty.
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                params.Add(New ReportParameter("KASA_NAME", String.Format("{0} {1}", str_frmPrintA4_lbl_KASA, varConfig_KASA_INFO.Kasa_Name), True))
            End If

            ' The sort description is passed as plain text from the report object. This method
            ' performs no sorting itself.
            params.Add(New ReportParameter("GRID_SORT_BY", tobj_Izvj_MatProdArtikliPoGrupamaObj.SortBy_Description, True))
            ' The count is the row count of the article table, formatted after the localized
            ' "number of articles" label.
            params.Add(New ReportParameter("GRID_COUNT", String.Format("{0} {1}", str_frmPrintA4_BR_ARTIKALA, CStr(tobj_Izvj_MatProdArtikliPoGrupamaObj.Orig_Artikli_DTable.Rows.Count)), True))

            ' GRID HEADER
            params.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA_ARTIKLA, True))
            ' Column headers are localized strings passed in as parameters, so the RDLC holds no
            ' fixed header text.
            params.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_NAZIV_ARTIKLA, True))
            params.Add(New ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOLICINA, True))
            params.Add(New ReportParameter("GRID_HEADER_CIJENA", str_frmPrintA4_GRID_HEADER_CIJENA, True))

            params.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            params.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            params.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))

            params.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            params.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))

            ' STATISTIKA
            params.Add(New ReportParameter("STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            ' Labels for the summary block under the grid.
            params.Add(New ReportParameter("STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            params.Add(New ReportParameter("STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))

            ' TOTAL ALL
            params.Add(New ReportParameter("LIST_STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            ' Titles for the tax recapitulation table and the overall totals block.
            params.Add(New ReportParameter("STAT_UKUPNE_VRIJEDNOSTI", str_frmPrintA4_lbl_UKUPNE_VRIJEDNOSTI, True))


            ' Totals are preformatted as text. The pattern "####,##0.00" turns 1234567.5 into
            ' 1,234,567.50 under en-US, with separators taken from the current culture, and turns
            ' 0 into 0.00.
            params.Add(New ReportParameter("TOT_MAIN_POV_NAK", tobj_Izvj_MatProdArtikliPoGrupamaObj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("TOT_MAIN_OSNOVICA", tobj_Izvj_MatProdArtikliPoGrupamaObj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("TOT_MAIN_TOTAL", tobj_Izvj_MatProdArtikliPoGrupamaObj.v__T_O_T_A_L.ToString("####,##0.00"), True))


            ' The VAT label and total are filled only for businesses inside the VAT system.
            ' Otherwise both are empty strings.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                params.Add(New ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
                params.Add(New ReportParameter("TOT_MAIN_PDV", tobj_Izvj_MatProdArtikliPoGrupamaObj.v__T_O_T_A_L__PDV.ToString("####,##0.00"), True))
            Else
                params.Add(New ReportParameter("STAT_PDV", "", True))
                params.Add(New ReportParameter("TOT_MAIN_PDV", "", True))
            End If





            ' PDV_HIDDEN is the inverse of the same VAT flag, so VAT columns are hidden exactly
            ' when the VAT texts above are blank.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                params.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                params.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If


            ' Footer text is the last parameter added before the list is applied.
            params.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))


            ' SetParameters applies the whole list at once. A name the RDLC does not define raises
            ' an exception, which the handler below catches.
            myReport.SetParameters(params)

        Catch ex As Exception
            ' The error is logged with a fixed marker and the full exception text, then swallowed.
            ' The caller gets no signal that report setup failed.
            mod_log_ErrorFileWrite("7442412" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares myReport for the tax-group report. It follows the same steps as the article-group
    ''' method, with a different RDLC, two data sources taken from a DataSet and a PDV-group title.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA(ByRef myReport As LocalReport, _
                                                    ByVal tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj As cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama)


        Try
            ' The display name uses the PoPDVGrupama prefix so its exported files differ from the
            ' article-group report. Unknown period types leave the name unchanged.
            If tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                myReport.DisplayName = "MatIzvj_ProdaniArtikli_PoPDVGrupama_" & tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.SelDate.ToString("yyyyMMdd")
            Else
                If tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.enum_PeriodType = Enum_Period_Type.PERIOD Then
                    myReport.DisplayName = "MatIzvj_ProdaniArtikli_PoPDVGrupama_" & tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.SelDate_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.SelDate_End.ToString("yyyyMMdd")
                End If
            End If

            ' The RDLC resource name is built from the same project prefix, so it must match the
            ' embedded name of the PDV-group layout.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_mat_ProdaniArtikli_PoPDV_Grupama.rdlc"
            Dim reportDataSource1 As New ReportDataSource()
            Dim reportDataSource2 As New ReportDataSource()

            ' There are only two sources: the per-tax-group article rows and the full tax
            ' recapitulation total. These names must match the datasets in this RDLC.
            reportDataSource1.Name = "ds_izvj_mat_ProdaniArtikli_PDV_Grupe_dt_izvj_mat_ProdaniArtikli_po_pdv" ' naziv Data Source-a
            reportDataSource2.Name = "ds_izvj_mat_ProdaniArtikli_PDV_Grupe_dt_izvj_mat_RekapitulacijaPorezaTOTAL_po_pdv" ' naziv Data Source-a

            ' Tables(1) is the DataSet's second table, so the DataSet must hold at least two
            ' tables. With fewer, the lookup throws and the handler below logs it.
            reportDataSource1.Value = tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.Artikli_PoPoreznimGrupama_DSet.Tables(1)
            ' Only the full recapitulation table is bound here, with no separate per-group
            ' recapitulation source.
            reportDataSource2.Value = tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.RekapitulacijaPoreza_DTable_FULL
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource1)
            myReport.DataSources.Add(reportDataSource2)

            Dim params As New List(Of ReportParameter)

            ' Logo handling is the same as in the article-group method: an image is sent only when
            ' the flag is on and a bitmap exists.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' --- LOGO --- 
                    params.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    params.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            ' Header parameters come from the same licence configuration and helpers as the
            ' article-group report.
            params.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            params.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            params.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            params.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            params.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            ' The title is the localized tax-group label, which is the only header text that
            ' differs from the article-group report.
            params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_MAT_PRODANI_ARTIKLI_PO_POREZNIM_GRUPAMA, True))


            ' An empty PRINT_TIME still gets added when print time is turned off.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                params.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                params.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' Prikaz perioda nad kojim se vrti izvjestaj 
            If tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then

                ' The period text is built as in the article-group report: one date for DNEVNO,
                ' start - end for PERIOD, and nothing for any other type.
                params.Add(New ReportParameter("TIME_INTERVAL", String.Format("{0} {1}", _
                                                                               str_frmPrintA4_lbl_ZA_DAN, _
                                                                               tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.SelDate.ToString("dd.MM.yyyy")), True))
            Else
                ' Prikaz Datuma Od-Do
                If tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.enum_PeriodType = Enum_Period_Type.PERIOD Then

                    params.Add(New ReportParameter("TIME_INTERVAL", String.Format("{0} {1} - {2}", _
                                                                                        str_frmPrintA4_lbl_ZA_PERIOD, _
                                                                                        tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.SelDate_Start.ToString("dd.MM.yyyy"), _
                                                                                        tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.SelDate_End.ToString("dd.MM.yyyy")), True))
                End If
            End If


            ' SYSTEM_NAME is skipped for empty or Nothing names.
            If var_Print_SYSTEM_NAME <> "" Then
                Dim str_Row_SYSTEM_NAME = mod_REPORT_A4.var_Print_SYSTEM_NAME
                params.Add(New ReportParameter("SYSTEM_NAME", String.Format("{0} {1}", str_frmPrintA4_lbl_SUSTAV, str_Row_SYSTEM_NAME), True))
            End If


            ' KASA_NAME is added only when the register has a name.
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                params.Add(New ReportParameter("KASA_NAME", String.Format("{0} {1}", str_frmPrintA4_lbl_KASA, varConfig_KASA_INFO.Kasa_Name), True))
            End If

            ' The sort description is passed through from the report object.
            params.Add(New ReportParameter("GRID_SORT_BY", tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.SortBy_Description, True))
            ' Unlike the article-group report, the count here comes from the same table that is
            ' bound as the first data source.
            params.Add(New ReportParameter("GRID_COUNT", String.Format("{0} {1}", str_frmPrintA4_BR_ARTIKALA, CStr(tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.Artikli_PoPoreznimGrupama_DSet.Tables(1).Rows.Count)), True))

            ' GRID HEADER
            params.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA_ARTIKLA, True))
            ' The grid headers are the same localized strings as in the article-group report.
            params.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_NAZIV_ARTIKLA, True))
            params.Add(New ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOLICINA, True))
            params.Add(New ReportParameter("GRID_HEADER_CIJENA", str_frmPrintA4_GRID_HEADER_CIJENA, True))

            params.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            params.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            params.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))

            params.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            params.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))

            ' STATISTIKA
            params.Add(New ReportParameter("STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            ' Summary labels, sent as parameters for the RDLC to display.
            params.Add(New ReportParameter("STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            params.Add(New ReportParameter("STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))

            ' TOTAL ALL
            params.Add(New ReportParameter("LIST_STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            ' Titles for the recapitulation and overall totals sections.
            params.Add(New ReportParameter("STAT_UKUPNE_VRIJEDNOSTI", str_frmPrintA4_lbl_UKUPNE_VRIJEDNOSTI, True))


            ' Totals use the same culture-dependent pattern, so 0 prints as 0.00.
            params.Add(New ReportParameter("TOT_MAIN_POV_NAK", tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("TOT_MAIN_OSNOVICA", tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("TOT_MAIN_TOTAL", tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.v__T_O_T_A_L.ToString("####,##0.00"), True))


            ' The VAT label and total are blank for businesses outside the VAT system.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                params.Add(New ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
                params.Add(New ReportParameter("TOT_MAIN_PDV", tobj_Izvj_MatProdArtikliPoPoreznimGrupamaObj.v__T_O_T_A_L__PDV.ToString("####,##0.00"), True))
            Else
                params.Add(New ReportParameter("STAT_PDV", "", True))
                params.Add(New ReportParameter("TOT_MAIN_PDV", "", True))
            End If





            ' The column visibility flag mirrors the VAT check above.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                params.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                params.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If


            ' Footer text is added last.
            params.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))


            ' All parameters are applied in one call. A parameter name unknown to this RDLC throws
            ' here.
            myReport.SetParameters(params)

        Catch ex As Exception
            ' Logged with the same marker as the article-group method, so the stack trace in
            ' ex.ToString is what tells the two apart.
            mod_log_ErrorFileWrite("7442412" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#End Region

End Module
