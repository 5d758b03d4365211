' Fills a ReportViewer LocalReport with everything the embedded inventory report needs, using the
' single item object passed in. The method points the report at its rdlc layout and binds seven
' DataViews from the item as named data sources. It then builds one parameter list from global
' configuration, localized label strings and the item's own totals, and applies the list in a
' single call. Any exception is written to the error log and not rethrown, so the caller gets no
' signal that setup failed.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "Skladiste"
    ''' <summary>
    ''' The report object is changed in place, so ByRef is not needed for the caller to see the
    ''' changes. The item must not be Nothing. If it is, the first property access throws, the catch
    ''' block logs the error and the report is left only partly set up.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_INVENTURA(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, tobj_Sklad_InventuraObj As cls_sklad_INVENTURA_Item)
        Try
            myReport.DisplayName = "Inventura_" & tobj_Sklad_InventuraObj.Broj
            ' The resource name is a project prefix plus the rdlc file name, and it must match a
            ' resource embedded in the assembly. A wrong name is not detected here; it only fails
            ' when the report is processed.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_Inventura.rdlc"

            Dim rds1 As New ReportDataSource
            Dim rds2 As New ReportDataSource
            Dim rds3 As New ReportDataSource
            Dim rds4 As New ReportDataSource
            Dim rds5 As New ReportDataSource
            Dim rds6 As New ReportDataSource
            Dim rds7 As New ReportDataSource


            ' These names must equal the dataset names declared inside the rdlc. A report dataset
            ' with no source of the same name cannot be filled when it renders.
            rds1.Name = "ds_sklad_Inventura_dt_sklad_Inventura"
            rds2.Name = "ds_sklad_Inventura_dt_Rekap_Poreza_NABAVA"
            rds3.Name = "ds_sklad_Inventura_dt_Rekap_Poreza_ZADUZENJE"
            rds4.Name = "ds_sklad_Inventura_dt_Rekap_Poreza_NABAVA_Visak"
            rds5.Name = "ds_sklad_Inventura_dt_Rekap_Poreza_NABAVA_Manjak"
            rds6.Name = "ds_sklad_Inventura_dt_Rekap_Poreza_ZADUZENJE_Visak"
            rds7.Name = "ds_sklad_Inventura_dt_Rekap_Poreza_ZADUZENJE_Manjak"

            ' Each source is a DataView, so the report receives only the rows that pass the view's
            ' current filter, in the view's current sort order.
            rds1.Value = tobj_Sklad_InventuraObj.Result_DView
            rds2.Value = tobj_Sklad_InventuraObj.Rekap_Poreza_Razlika_NABAVA_FULL_DView
            rds3.Value = tobj_Sklad_InventuraObj.Rekap_Poreza_Razlika_ZADUZENJE_FULL_DView
            rds4.Value = tobj_Sklad_InventuraObj.Rekap_Poreza_Razlika_NABAVA_VISAK_DView
            rds5.Value = tobj_Sklad_InventuraObj.Rekap_Poreza_Razlika_NABAVA_MANJAK_DView
            rds6.Value = tobj_Sklad_InventuraObj.Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DView
            rds7.Value = tobj_Sklad_InventuraObj.Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DView

            ' Clearing first means that calling this method again on the same report replaces the
            ' earlier sources rather than adding a second set with the same names.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rds1)
            myReport.DataSources.Add(rds2)
            myReport.DataSources.Add(rds3)
            myReport.DataSources.Add(rds4)
            myReport.DataSources.Add(rds5)
            myReport.DataSources.Add(rds6)
            myReport.DataSources.Add(rds7)

            ' Every parameter is created with its third argument True, which makes it visible.
            ' Booleans passed as values are converted implicitly to the strings "True" and
            ' "False", because ReportParameter values are strings.
            Dim params As New System.Collections.Generic.List(Of ReportParameter)

            '-------------------------------- HEADER DATA
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' LOGO_HIDDEN becomes True when the logo option is off or no bitmap is loaded. In
                ' those cases LOGO_IMAGE is never added, so the report keeps whatever value it
                ' defines for that parameter.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    params.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The bitmap is encoded as JPEG bytes and then as Base64, because an image can
                    ' only be passed through a string parameter.
                    params.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            params.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            params.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            params.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            params.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            params.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The format gives a two-digit day, month and four-digit year, then the time on a
                ' 24-hour clock. When the option is off, an empty string is sent so the parameter
                ' still gets a value.
                params.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                params.Add(New ReportParameter("PRINT_TIME", "", True))
            End If


            params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_INVENTURA, True))

            ' SYSTEM_NAME and KASA_NAME are added only when their values are non-empty. Otherwise
            ' they are left unset, unlike PRINT_TIME, which falls back to an empty string.
            If var_Print_SYSTEM_NAME <> "" Then params.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            If varConfig_KASA_INFO.Kasa_Name <> "" Then params.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))

            params.Add(New ReportParameter("SORT_BY", tobj_Sklad_InventuraObj.SortBy_Description, True))

            ' Count is the number of rows visible through Result_DView after its filter, which is
            ' the same number of rows the main data source shows.
            params.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & tobj_Sklad_InventuraObj.Result_DView.Count, True))

            params.Add(New ReportParameter("STAT_VISAK", str_frmPrintA4_lbl_VISAK, True))
            params.Add(New ReportParameter("STAT_MANJAK", str_frmPrintA4_lbl_MANJAK, True))
            params.Add(New ReportParameter("STAT_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            params.Add(New ReportParameter("STAT_NAPOMENA", str_frmPrintA4_lbl_NAPOMENA, True))
            params.Add(New ReportParameter("STAT_BROJ", str_frmPrintA4_lbl_BROJ, True))

            params.Add(New ReportParameter("STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            params.Add(New ReportParameter("STAT_UK_PO_NAB", str_frmPrintA4_lbl_UK_PO_NAB, True))
            params.Add(New ReportParameter("STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            params.Add(New ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            params.Add(New ReportParameter("STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))

            params.Add(New ReportParameter("LBL_STAT_UKUPNO_ZATECENO", str_frmPrintA4_lbl_UKUPNE_ZATECENE_VRIJEDNOSTI, True))
            params.Add(New ReportParameter("LBL_STAT_UKUPNO_RAZLIKA", str_frmPrintA4_lbl_UKUPNE_VRIJEDNOSTI_RAZLIKE, True))

            ' The date is fixed to day.month.year format. Broj and Napomena are passed exactly as
            ' stored.
            params.Add(New ReportParameter("NADNEVAK", tobj_Sklad_InventuraObj.Nadnevak.ToString("dd.MM.yyyy"), True))
            params.Add(New ReportParameter("NAPOMENA", tobj_Sklad_InventuraObj.Napomena, True))
            params.Add(New ReportParameter("BROJ", tobj_Sklad_InventuraObj.Broj, True))

            ' "####,##0.00" groups thousands and always shows two decimals, using the current
            ' culture's separators. For example, 1234.5 becomes "1,234.50" with comma grouping and
            ' a dot decimal, and 0 becomes "0.00". This block carries the difference totals.
            params.Add(New ReportParameter("UK_PO_NAB", tobj_Sklad_InventuraObj.Count_Razlika_Nabava_OSNOVICA.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("POV_NAK", tobj_Sklad_InventuraObj.Count_Razlika_Count_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("OSNOVICA", tobj_Sklad_InventuraObj.Count_Razlika_Zaduzenje_OSNOVICA.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("PDV", tobj_Sklad_InventuraObj.Count_Razlika_Zaduzenje_PDV.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("UKUPNO", tobj_Sklad_InventuraObj.Count_Razlika_Zaduzenje_UKUPNO.ToString("####,##0.00"), True))

            ' These are the totals for the counted (Zateceno) side, in the same format. The report
            ' can then show them beside the difference totals from the block above.
            params.Add(New ReportParameter("ZAT_UK_PO_NAB", tobj_Sklad_InventuraObj.Count_Zateceno_Nabava_OSNOVICA.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("ZAT_POV_NAK", tobj_Sklad_InventuraObj.Count_Zateceno_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("ZAT_OSNOVICA", tobj_Sklad_InventuraObj.Count_Zateceno_Zaduzenje_OSNOVICA.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("ZAT_PDV", tobj_Sklad_InventuraObj.Count_Zateceno_Zaduzenje_PDV.ToString("####,##0.00"), True))
            params.Add(New ReportParameter("ZAT_UKUPNO", tobj_Sklad_InventuraObj.Count_Zateceno_Zaduzenje_UKUPNO.ToString("####,##0.00"), True))

            ''------------------------------ GRID CONFIGURATION
            params.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA, True))
            params.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))

            params.Add(New ReportParameter("GRID_HEADER_KOL_BLAGAJNA", str_frmPrintA4_GRID_HEADER_KOL_BLAGAJNA, True))
            params.Add(New ReportParameter("GRID_HEADER_KOL_ZATECENA", str_frmPrintA4_GRID_HEADER_KOL_ZATECENA, True))
            params.Add(New ReportParameter("GRID_HEADER_KOL_RAZLIKA", str_frmPrintA4_GRID_HEADER_KOL_RAZLIKA, True))

            params.Add(New ReportParameter("GRID_HEADER_PROS_NAB_VPC", str_frmPrintA4_GRID_HEADER_PROS_NAB_VPC, True))
            params.Add(New ReportParameter("GRID_HEADER_MPC", str_frmPrintA4_GRID_HEADER_MPC, True))

            params.Add(New ReportParameter("GRID_HEADER_RAZ_PROS_NAB_VPC", str_frmPrintA4_GRID_HEADER_RAZ_PO_PROS_NAB_VPC, True))
            params.Add(New ReportParameter("GRID_HEADER_RAZ_POV_NAK", str_frmPrintA4_GRID_HEADER_RAZ_POV_NAK, True))
            params.Add(New ReportParameter("GRID_HEADER_RAZ_VPC", str_frmPrintA4_GRID_HEADER_RAZ_PO_VPC, True))
            params.Add(New ReportParameter("GRID_HEADER_RAZ_PDV", str_frmPrintA4_GRID_HEADER_RAZ_PO_PDV, True))
            params.Add(New ReportParameter("GRID_HEADER_RAZ_MPC", str_frmPrintA4_GRID_HEADER_RAZ_PO_MPC, True))

            params.Add(New ReportParameter("GRID_HEADER_ZAT_PROS_NAB_VPC", str_frmPrintA4_GRID_HEADER_ZAT_PO_PROS_NAB_VPC, True))
            params.Add(New ReportParameter("GRID_HEADER_ZAT_POV_NAK", str_frmPrintA4_GRID_HEADER_ZAT_POV_NAK, True))
            params.Add(New ReportParameter("GRID_HEADER_ZAT_VPC", str_frmPrintA4_GRID_HEADER_ZAT_PO_VPC, True))
            params.Add(New ReportParameter("GRID_HEADER_ZAT_PDV", str_frmPrintA4_GRID_HEADER_ZAT_PO_PDV, True))
            params.Add(New ReportParameter("GRID_HEADER_ZAT_MPC", str_frmPrintA4_GRID_HEADER_ZAT_PO_MPC, True))

            params.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            params.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            params.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))

            params.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_ZADUZENJE", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ZADUZENJE, True))
            params.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_NABAVA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_NABAVA, True))


            ' The PDV columns are hidden whenever the fiscal configuration says the business is
            ' outside the VAT system.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                params.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                params.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If


            ' FOOTER_TEXT is added only when this option is on. When it is off, the parameter is
            ' not set at all.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                params.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All parameters are applied in one call. A name that the rdlc does not declare makes
            ' this call throw, and the catch below then logs it.
            myReport.SetParameters(params)

        Catch ex As Exception
            ' A fixed numeric tag is placed in front of the full exception text so this failure
            ' can be found in the log. The error is swallowed, so the caller goes on with a report
            ' that may be incomplete.
            mod_log_ErrorFileWrite("744543352" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

End Module
