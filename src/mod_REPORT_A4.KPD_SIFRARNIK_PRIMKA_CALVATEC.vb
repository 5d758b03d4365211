' Fills a caller-supplied RDLC LocalReport for A4 printing in two routines: a list of articles
' with their KPD codes, and a goods receipt (primka) document. Each routine first sets the
' report's display name and embedded RDLC resource. It then replaces the report's data sources
' with views or tables taken from the passed object. Next it builds one list of ReportParameters
' from global configuration, localized label strings and the object's own values, and applies the
' list in a single SetParameters call. Any exception is caught and logged with a numeric marker,
' so the caller gets no error and the report stays configured only up to the failing step.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "REPORTS - A4 PRINT"

#Region "LISTE (GRID)"

    ''' <summary>
    ''' Prints the KPD code list. The caller owns the LocalReport and renders it afterwards; this
    ''' routine only sets properties, data sources and parameters on it, and never replaces the
    ''' object itself.
    ''' </summary>
    Public Sub CreateListReport_REST_KPD_SIFRARNIK_ARTIKLI(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal tobj_Rest_Artikli_KPD As cls_osn_ARTIKAL_KPD_List)
        Try
            myReport.DisplayName = "KPD_Sifrarnik"
            ' The resource name is the project prefix joined to the RDLC file name, and it must
            ' match the embedded resource exactly, or the report cannot be loaded when rendered.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_Rest_KPD_Sifrarnik_Artikli.rdlc"

            'Report DataSources
            Dim reportDataSource As New Microsoft.Reporting.WinForms.ReportDataSource
            ' This name must equal the dataset name declared inside the RDLC; if they differ, the
            ' viewer finds no data source for that dataset when it renders.
            reportDataSource.Name = "ds_rest_kpd_sifrarnik_artikli_dt_rest_kpd_sifrarnik_artikli"
            ' The grid's rows come from the list object's view, so any sorting or filtering
            ' already applied to that view is what gets printed.
            reportDataSource.Value = tobj_Rest_Artikli_KPD.Artikli_KPD_Sifre_DView

            ' Clearing first matters when the same LocalReport is reused, otherwise data sources
            ' from an earlier report would stay attached.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)


            'Report Parameters
            Dim rvParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            'LOGO

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                ' The logo is shown only when the config flag is on and a bitmap exists. In every
                ' other case LOGO_HIDDEN becomes True and LOGO_IMAGE is never supplied.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' The Boolean is converted by VB into the string "False", because report
                    ' parameter values are strings.
                    rvParameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The bitmap is encoded as JPEG bytes and then as a Base64 string, since it
                    ' has to travel through a string parameter.
                    rvParameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    rvParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                rvParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            rvParameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' Company and object address blocks come from shared helpers as multiline strings, so
            ' both reports print the same header text.
            rvParameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            rvParameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            rvParameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            rvParameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            'RPT PRINT TIME
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' The localized label is followed by the current local time as day.month.year
                ' hours:minutes. The else branch passes an empty string so the parameter is always
                ' supplied.
                rvParameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                rvParameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If


            'LABELS
            'RPT MAIN LABEL
            rvParameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_REST_KPD_SIFRARNIK, True))
            ' SYSTEM_NAME is added only when a system name is set; otherwise the report keeps
            ' whatever the RDLC defines for that parameter.
            If var_Print_SYSTEM_NAME <> "" Then
                rvParameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            'RPT PRINTER NAME KASA
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ' KASA_NAME follows the same rule: it is skipped entirely when the till name is
                ' empty.
                rvParameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            'GRID
            rvParameters.Add(New ReportParameter("LBL_COUNT_SA_KPD_SIFROM", str_frmPrintA4_BR_ARTIKALA_SA_KPD_SIFROM & " " & tobj_Rest_Artikli_KPD.Var_Count_ARTIKLI_Sa_KPD_Sifrom, True))
            rvParameters.Add(New ReportParameter("LBL_COUNT_BEZ_KPD_SIFRE", str_frmPrintA4_BR_ARTIKALA_BEZ_KPD_SIFRE & " " & tobj_Rest_Artikli_KPD.Var_Count_ARTIKLI_Bez_KPD_Sifre, True))

            ' The sort description comes from the list object, so the printed heading reflects the
            ' order the rows were placed in.
            rvParameters.Add(New ReportParameter("GRID_SORT_BY", tobj_Rest_Artikli_KPD.SortBy_Description, True))

            ' The row count is read from the same object that is bound as the data source, so it
            ' matches the number of printed rows.
            rvParameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA & " " & tobj_Rest_Artikli_KPD.Artikli_KPD_Sifre_DView.Count, True))

            ' Column headers are passed as parameters, letting the RDLC show localized strings
            ' instead of fixed text.
            rvParameters.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_KPD_SIFRA", str_frmPrintA4_GRID_HEADER_KPD_SIFRA, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_KPD_OPIS", str_frmPrintA4_GRID_HEADER_KPD_OPIS, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_KPD_KATEGORIJA", str_frmPrintA4_GRID_HEADER_KPD_KATEGORIJA, True))


            ' In this report the footer is always supplied; the receipt report adds it only when a
            ' config flag allows it.
            rvParameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))


            ' All parameters are applied in one call. A name the RDLC does not declare makes this
            ' call throw, and the catch below then logs it.
            myReport.SetParameters(rvParameters)

        Catch ex As Exception
            ' The numeric prefix identifies this routine in the error log.
            mod_log_ErrorFileWrite("744105464" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Prints one goods receipt, binding three data sources: the item lines, the purchase tax recap
    ''' and the charge tax recap.
    ''' </summary>
    Public Sub CreateListReport_CUSTOM_SKLADISTE_PRIMKA_CALVATEC(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal tobj_Sklad_PrimkaObj As cls_sklad_PRIMKA_Item)
        Try
            ' The display name carries the system sequence number; for example, 57 gives
            ' "Primka_57".
            myReport.DisplayName = "Primka_" & tobj_Sklad_PrimkaObj.RedniBrojUSistemu.ToString
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_Primka_Calvatec.rdlc"

            'Report DataSources
            Dim reportDataSource As New Microsoft.Reporting.WinForms.ReportDataSource
            ' The two recap sources are separate tables on the receipt object, one for purchase
            ' values and one for the values charged to stock.
            Dim reportDataSourceRekapNabava As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim reportDataSourceRekapKojiSeZaduzuje As New Microsoft.Reporting.WinForms.ReportDataSource

            reportDataSource.Name = "ds_sklad_Primka_calvatec_dt_sklad_Primka"
            reportDataSource.Value = tobj_Sklad_PrimkaObj.ArtikliList_DView

            reportDataSourceRekapNabava.Name = "ds_sklad_Primka_calvatec_dt_sklad_Primka_RekapPoreza_NABAVA"
            reportDataSourceRekapNabava.Value = tobj_Sklad_PrimkaObj.RekapPoreza_DTable_NABAVA

            reportDataSourceRekapKojiSeZaduzuje.Name = "ds_sklad_Primka_calvatec_dt_sklad_Primka_RekapPoreza_ZADUZENJE"
            reportDataSourceRekapKojiSeZaduzuje.Value = tobj_Sklad_PrimkaObj.RekapPoreza_DTable_ZADUZENJE


            ' Clearing first ensures exactly these three sources are attached, in this order, even
            ' when the LocalReport is reused.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource)

            myReport.DataSources.Add(reportDataSourceRekapNabava)
            myReport.DataSources.Add(reportDataSourceRekapKojiSeZaduzuje)

            'Report Parameters
            Dim rvParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            'LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    rvParameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    rvParameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    rvParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                rvParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            rvParameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            rvParameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            rvParameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            rvParameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            rvParameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            'RPT PRINT TIME
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                rvParameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                rvParameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If


            'LABELS

            'MAIN LABEL
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV = nums_SKLADISTE_PREFERENCE_PRIMKA_TEXT.Primka Then
                ' The configured naming preference decides the title: the plain receipt label for
                ' the Primka setting, and the receipt-with-calculation label for any other value.
                rvParameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_PRIMKA, True))
            Else
                rvParameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_PRIMKA_KALKULACIJA, True))
            End If

            If var_Print_SYSTEM_NAME <> "" Then
                rvParameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            'RPT PRINTER NAME KASA
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                rvParameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            rvParameters.Add(New ReportParameter("STAT_BROJ_PRIMKE", str_frmPrintA4_lbl_BROJ_PRIMKE, True))

            rvParameters.Add(New ReportParameter("BROJ_PRIMKE", tobj_Sklad_PrimkaObj.Broj, True))

            ' In VB, comparing a Date with Nothing compares it with the default Date, so an unset
            ' date prints "-". The label parameter is added in both branches.
            If tobj_Sklad_PrimkaObj.Time <> Nothing Then
                rvParameters.Add(New ReportParameter("STAT_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK_PRIMKE, True))
                rvParameters.Add(New ReportParameter("NADNEVAK", tobj_Sklad_PrimkaObj.Time.ToString("dd.MM.yyyy"), True))
            Else
                rvParameters.Add(New ReportParameter("STAT_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK_PRIMKE, True))
                rvParameters.Add(New ReportParameter("NADNEVAK", "-", True))
            End If

            If tobj_Sklad_PrimkaObj.Time_Knjizenja <> Nothing Then
                rvParameters.Add(New ReportParameter("STAT_VRIJEME_KNJIZENJA", str_frmPrintA4_lbl_VRIJEME_KNJIZENJA, True))
                ' The booking time keeps hours and minutes, while the document and due dates print
                ' the day only.
                rvParameters.Add(New ReportParameter("VRIJEME_KNJIZENJA", tobj_Sklad_PrimkaObj.Time_Knjizenja.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                rvParameters.Add(New ReportParameter("STAT_VRIJEME_KNJIZENJA", str_frmPrintA4_lbl_VRIJEME_KNJIZENJA, True))
                rvParameters.Add(New ReportParameter("VRIJEME_KNJIZENJA", "-", True))
            End If

            If tobj_Sklad_PrimkaObj.Time_Dospijece <> Nothing Then
                rvParameters.Add(New ReportParameter("STAT_VRIJEME_DOSPIJECA", str_frmPrintA4_lbl_VRIJEME_DOSPIJECA, True))
                rvParameters.Add(New ReportParameter("VRIJEME_DOSPIJECA", tobj_Sklad_PrimkaObj.Time_Dospijece.ToString("dd.MM.yyyy"), True))
            Else
                rvParameters.Add(New ReportParameter("STAT_VRIJEME_DOSPIJECA", str_frmPrintA4_lbl_VRIJEME_DOSPIJECA, True))
                rvParameters.Add(New ReportParameter("VRIJEME_DOSPIJECA", "-", True))
            End If




            rvParameters.Add(New ReportParameter("STAT_SISTEMSKI_BROJ", str_frmPrintA4_lbl_SISTEMSKI_BROJ, True))
            ' The sequence number is converted to a string when it is passed as the parameter
            ' value.
            rvParameters.Add(New ReportParameter("SISTEMSKI_BROJ", tobj_Sklad_PrimkaObj.RedniBrojUSistemu, True))

            ' A ZPC_ID of -1 means no linked ZPC. In that case both the label and the value are
            ' sent as empty strings rather than left out.
            If tobj_Sklad_PrimkaObj.ZPC_ID <> -1 Then
                rvParameters.Add(New ReportParameter("STAT_ZPC", str_frmPrintA4_lbl_ZPC, True))
                rvParameters.Add(New ReportParameter("ZPC", tobj_Sklad_PrimkaObj.ZPC_Broj, True))
            Else
                rvParameters.Add(New ReportParameter("STAT_ZPC", "", True))
                rvParameters.Add(New ReportParameter("ZPC", "", True))
            End If


            rvParameters.Add(New ReportParameter("STAT_DOBAVLJAC", str_frmPrintA4_lbl_DOBAVLJAC, True))
            ' The supplier block is built from the receipt's supplier object by a shared helper,
            ' as a multiline string.
            rvParameters.Add(New ReportParameter("DOBAVLJAC", Get_DobavljacData_MultilineString(tobj_Sklad_PrimkaObj.Dobavljac), True))


            ' The note is compared through ToString. When it is empty, both the label and the
            ' value are omitted.
            If tobj_Sklad_PrimkaObj.Napomena.ToString <> "" Then
                rvParameters.Add(New ReportParameter("STAT_NAPOMENA", str_frmPrintA4_lbl_NAPOMENA, True))
                rvParameters.Add(New ReportParameter("NAPOMENA", tobj_Sklad_PrimkaObj.Napomena, True))
            End If



            rvParameters.Add(New ReportParameter("STAT_IZNOS_BEZ_PDV", str_frmPrintA4_lbl_OSNOVICA, True))
            rvParameters.Add(New ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            rvParameters.Add(New ReportParameter("STAT_IZNOS_SA_PDV", str_frmPrintA4_lbl_UKUPNO, True))

            ' The format "####,##0.00" gives group separators and exactly two decimals, using the
            ' current culture's symbols; for example, 1234.5 becomes 1,234.50 under invariant
            ' symbols.
            rvParameters.Add(New ReportParameter("IZNOS_BEZ_PDV", tobj_Sklad_PrimkaObj.Iznos_Netto.ToString("####,##0.00"), True))
            rvParameters.Add(New ReportParameter("PDV", tobj_Sklad_PrimkaObj.Iznos_PDV.ToString("####,##0.00"), True))
            rvParameters.Add(New ReportParameter("IZNOS_SA_PDV", tobj_Sklad_PrimkaObj.Iznos_Total.ToString("####,##0.00"), True))

            rvParameters.Add(New ReportParameter("STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            rvParameters.Add(New ReportParameter("STAT_ZADUZENJE_VPC", str_frmPrintA4_lbl_ZADUZENJE_VPC, True))
            rvParameters.Add(New ReportParameter("STAT_ZADUZENJE_PDV", str_frmPrintA4_lbl_ZADUZENJE_PDV, True))
            rvParameters.Add(New ReportParameter("STAT_ZADUZENJE_MPC", str_frmPrintA4_lbl_ZADUZENJE_MPC, True))

            ' The charge amounts show what is booked into stock: return fee, net price, VAT and
            ' retail total. They are separate from the supplier-side totals above.
            rvParameters.Add(New ReportParameter("POV_NAK", tobj_Sklad_PrimkaObj.Iznos_Zaduzenje_PovNaknada.ToString("####,##0.00"), True))
            rvParameters.Add(New ReportParameter("ZADUZENJE_VPC", tobj_Sklad_PrimkaObj.Iznos_Zaduzenje_Netto.ToString("####,##0.00"), True))
            rvParameters.Add(New ReportParameter("ZADUZENJE_PDV", tobj_Sklad_PrimkaObj.Iznos_Zaduzenje_PDV.ToString("####,##0.00"), True))
            rvParameters.Add(New ReportParameter("ZADUZENJE_MPC", tobj_Sklad_PrimkaObj.Iznos_Zaduzenje_Total.ToString("####,##0.00"), True))


            'GRID
            rvParameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & tobj_Sklad_PrimkaObj.ArtikliList_DView.Count, True))
            ' The sort description tells the reader which order the item lines follow.
            rvParameters.Add(New ReportParameter("SORT_BY", tobj_Sklad_PrimkaObj.SortBy_Description, True))

            ' Headings for the two tax recap tables, whose rows come from the two recap data
            ' sources.
            rvParameters.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_ZADUZENJE", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ZADUZENJE, True))
            rvParameters.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_NABAVA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_NABAVA, True))

            rvParameters.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOLICINA, True))

            ' Purchase price headers cover the base price, discount, net purchase price and return
            ' fee columns of each line.
            rvParameters.Add(New ReportParameter("GRID_HEADER_NAB_CIJ_VPC_OSN", str_frmPrintA4_GRID_HEADER_NAB_CIJ_VPC_OSN, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_RABAT", str_frmPrintA4_GRID_HEADER_RABAT, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_NAB_CIJENA_VPC", str_frmPrintA4_GRID_HEADER_NAB_CIJENA_VPC, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))

            rvParameters.Add(New ReportParameter("GRID_HEADER_TOT_OSNOVICA", str_frmPrintA4_GRID_HEADER_TOT_OSNOVICA, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_TOT_PDV", str_frmPrintA4_GRID_HEADER_TOT_PDV, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_TOT_UKUPNO", str_frmPrintA4_GRID_HEADER_TOT_UKUPNO, True))

            rvParameters.Add(New ReportParameter("GRID_HEADER_VPC", str_frmPrintA4_GRID_HEADER_VPC, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_MPC", str_frmPrintA4_GRID_HEADER_MPC, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_MARZA_PO_JMJ_PERCENT", str_frmPrintA4_GRID_HEADER_MARZA_PO_JMJ_PERCENT, True))

            ' Stock charge column headers match the charge totals passed above.
            rvParameters.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_VPC", str_frmPrintA4_GRID_HEADER_ZADUZ_VPC, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_PDV", str_frmPrintA4_GRID_HEADER_ZADUZ_PDV, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_MPC", str_frmPrintA4_GRID_HEADER_ZADUZ_MPC, True))

            ' Tax recap column headers are used by both recap tables.
            rvParameters.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            rvParameters.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))


            ' When the business is not in the VAT system, PDV_HIDDEN is True, so the report can
            ' hide its VAT elements.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                rvParameters.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                rvParameters.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            'footer data
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                ' FOOTER_TEXT is set only when the config flag is on; otherwise the RDLC's own
                ' value is used.
                rvParameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' The whole list is applied at once, so any undeclared parameter name fails the call,
            ' and the failure is logged below.
            myReport.SetParameters(rvParameters)
        Catch ex As Exception
            ' This marker differs from the KPD list's marker, so log entries show which report
            ' failed.
            mod_log_ErrorFileWrite("744041" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#End Region

End Module
