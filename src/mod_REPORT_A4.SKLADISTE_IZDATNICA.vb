' Prepares a WinForms LocalReport to print one warehouse issue document on A4. It points the
' report at an embedded RDLC definition and binds three data views from the item object as named
' data sources: the item lines and two tax recapitulations. It then builds one parameter list from
' shared configuration, label strings and the item's totals, and applies it in a single call. Any
' exception is only written to the error log, so the caller still holds the report as far as it
' was configured.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "A4 - PREGLED - Skladište"

    ''' <summary>
    ''' The item object must not be Nothing: reading Broj on the next line would throw, and the
    ''' catch block would only log it. Every ReportParameter below passes True as its third
    ''' argument, the visible flag.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_IZDATNICA(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal tobj_Sklad_IzdatnicaObj As cls_sklad_IZDATNICA_Item)
        Try
            ' The report name is built from the document number; for example, Broj 15 gives
            ' "Izdatnica_15".
            myReport.DisplayName = "Izdatnica_" & tobj_Sklad_IzdatnicaObj.Broj.ToString
            ' The resource name is the project prefix plus the file name, and it must match an
            ' RDLC embedded in the assembly. Parameters set later are checked against this
            ' definition.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName + "Rep_sklad_Izdatnica.rdlc"


            Dim ReportDataSource_Result As New ReportDataSource
            Dim ReportDataSource_Rekap_Poreza_NABAVA As New ReportDataSource
            Dim ReportDataSource_Rekap_Poreza_ZADUZENJE As New ReportDataSource

            ' These names must match the dataset names declared in the RDLC exactly, or the report
            ' cannot find its tables.
            ReportDataSource_Result.Name = "ds_sklad_Izdatnica_dt_sklad_Izdatnica"
            ReportDataSource_Rekap_Poreza_NABAVA.Name = "ds_sklad_Izdatnica_dt_Rekap_Poreza_NABAVA"
            ReportDataSource_Rekap_Poreza_ZADUZENJE.Name = "ds_sklad_Izdatnica_dt_Rekap_Poreza_ZADUZENJE"

            ReportDataSource_Result.Value = tobj_Sklad_IzdatnicaObj.Result_DView
            ReportDataSource_Rekap_Poreza_NABAVA.Value = tobj_Sklad_IzdatnicaObj.Rekap_Poreza_NABAVA_DView
            ReportDataSource_Rekap_Poreza_ZADUZENJE.Value = tobj_Sklad_IzdatnicaObj.Rekap_Poreza_ZADUZENJE_DView

            ' Clearing first stops a reused LocalReport from keeping data sources left by an
            ' earlier call.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(ReportDataSource_Result)
            myReport.DataSources.Add(ReportDataSource_Rekap_Poreza_NABAVA)
            myReport.DataSources.Add(ReportDataSource_Rekap_Poreza_ZADUZENJE)

            Dim reportParameterList As New List(Of ReportParameter)

            ' The logo is shown only when the config flag is on and a bitmap is loaded. It is
            ' passed as a Base64 JPEG string because parameter values are strings. LOGO_IMAGE is
            ' added only in that branch; the other two paths add just LOGO_HIDDEN = True.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    reportParameterList.Add(New ReportParameter("LOGO_HIDDEN", CStr(False), True))
                    reportParameterList.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    reportParameterList.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
                End If
            Else
                reportParameterList.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
            End If

            reportParameterList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            reportParameterList.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))

            reportParameterList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            reportParameterList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            reportParameterList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            ' When print time is off, an empty string is still sent, so PRINT_TIME always gets a
            ' value from here.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                reportParameterList.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                reportParameterList.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' A configured document title overrides the default label. An empty setting falls back
            ' to the built-in string.
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_IZDATNICA_NAZIV = "" Then
                reportParameterList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_IZDATNICA, True))
            Else
                reportParameterList.Add(New ReportParameter("MAIN_LABEL", varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_IZDATNICA_NAZIV, True))
            End If

            ' SYSTEM_NAME and KASA_NAME are added only when non-empty. Otherwise the report
            ' receives no value for them from this method.
            If var_Print_SYSTEM_NAME <> "" Then
                reportParameterList.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                reportParameterList.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            reportParameterList.Add(New ReportParameter("STAT_BROJ_IZDATNICE", str_frmPrintA4_lbl_BROJ, True))
            reportParameterList.Add(New ReportParameter("BROJ_IZDATNICE", CStr(tobj_Sklad_IzdatnicaObj.Broj), True))

            ' For a Date, Nothing is the type's default value, so an unset Time prints "-" instead
            ' of a date. Both branches set the same STAT_NADNEVAK label.
            If tobj_Sklad_IzdatnicaObj.Time <> Nothing Then
                reportParameterList.Add(New ReportParameter("STAT_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
                reportParameterList.Add(New ReportParameter("NADNEVAK", tobj_Sklad_IzdatnicaObj.Time.ToString("dd.MM.yyyy"), True))
            Else
                reportParameterList.Add(New ReportParameter("STAT_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
                reportParameterList.Add(New ReportParameter("NADNEVAK", "-", True))
            End If

            reportParameterList.Add(New ReportParameter("STAT_MJESTO_OTPREME", str_frmPrintA4_lbl_UDALJENA_LOKACIJA, True))
            reportParameterList.Add(New ReportParameter("MJESTO_OTPREME", tobj_Sklad_IzdatnicaObj.MjestoOtpremeName, True))

            ' The description and note, together with their labels, are sent only when the text is
            ' non-empty. Each label and its value are added as a pair.
            If tobj_Sklad_IzdatnicaObj.Opis.ToString <> "" Then
                reportParameterList.Add(New ReportParameter("STAT_OPIS", str_frmPrintA4_lbl_OPIS, True))
                reportParameterList.Add(New ReportParameter("OPIS", tobj_Sklad_IzdatnicaObj.Opis, True))
            End If

            If tobj_Sklad_IzdatnicaObj.Napomena.ToString <> "" Then
                reportParameterList.Add(New ReportParameter("STAT_NAPOMENA", str_frmPrintA4_lbl_NAPOMENA, True))
                reportParameterList.Add(New ReportParameter("NAPOMENA", tobj_Sklad_IzdatnicaObj.Napomena, True))
            End If

            reportParameterList.Add(New ReportParameter("STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))

            reportParameterList.Add(New ReportParameter("STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            reportParameterList.Add(New ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            reportParameterList.Add(New ReportParameter("STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))

            ' The format "####,##0.00" groups thousands, keeps at least one integer digit and
            ' always shows two decimals. For example, 1234.5 becomes "1,234.50" under invariant
            ' separators, and the current culture decides the actual separator characters.
            reportParameterList.Add(New ReportParameter("POV_NAK", tobj_Sklad_IzdatnicaObj.Count_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            reportParameterList.Add(New ReportParameter("NAB_OSNOVICA", tobj_Sklad_IzdatnicaObj.Count_Nabava_OSNOVICA.ToString("####,##0.00"), True))
            reportParameterList.Add(New ReportParameter("NAB_PDV", tobj_Sklad_IzdatnicaObj.Count_Nabava_PDV.ToString("####,##0.00"), True))
            reportParameterList.Add(New ReportParameter("NAB_UKUPNO", tobj_Sklad_IzdatnicaObj.Count_Nabava_UKUPNO.ToString("####,##0.00"), True))

            reportParameterList.Add(New ReportParameter("ZAD_OSNOVICA", tobj_Sklad_IzdatnicaObj.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00"), True))
            reportParameterList.Add(New ReportParameter("ZAD_PDV", tobj_Sklad_IzdatnicaObj.Count_Zaduzenje_PDV.ToString("####,##0.00"), True))
            reportParameterList.Add(New ReportParameter("ZAD_UKUPNO", tobj_Sklad_IzdatnicaObj.Count_Zaduzenje_UKUPNO.ToString("####,##0.00"), True))

            ' The count is the number of rows in the item data view bound above. For example, 12
            ' rows give the label followed by " 12".
            reportParameterList.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & CStr(tobj_Sklad_IzdatnicaObj.Result_DView.Count), True))
            reportParameterList.Add(New ReportParameter("SORT_BY", tobj_Sklad_IzdatnicaObj.SortBy_Description, True))

            ' Column headers come from label strings rather than being fixed in the RDLC, so the
            ' same layout prints whatever text those strings hold.
            reportParameterList.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA, True))
            reportParameterList.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))
            reportParameterList.Add(New ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOLICINA, True))
            reportParameterList.Add(New ReportParameter("GRID_HEADER_PROS_NAB_VPC", str_frmPrintA4_GRID_HEADER_PROS_NAB_VPC, True))
            reportParameterList.Add(New ReportParameter("GRID_HEADER_MPC", str_frmPrintA4_GRID_HEADER_MPC, True))
            reportParameterList.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            reportParameterList.Add(New ReportParameter("GRID_HEADER_TOT_PROS_NAB_VPC", str_frmPrintA4_GRID_HEADER_TOT_PO_PROS_NAB_VPC, True))
            reportParameterList.Add(New ReportParameter("GRID_HEADER_TOT_OSNOVICA", str_frmPrintA4_GRID_HEADER_TOT_OSNOVICA, True))
            reportParameterList.Add(New ReportParameter("GRID_HEADER_TOT_PDV", str_frmPrintA4_GRID_HEADER_TOT_PDV, True))
            reportParameterList.Add(New ReportParameter("GRID_HEADER_TOT_UKUPNO", str_frmPrintA4_GRID_HEADER_TOT_UKUPNO, True))

            reportParameterList.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            reportParameterList.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            reportParameterList.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))

            reportParameterList.Add(New ReportParameter("STAT_UKUPNO_NABAVA", str_frmPrintA4_lbl_UKUPNO_NABAVA, True))
            reportParameterList.Add(New ReportParameter("STAT_UKUPNO_ZADUZENJE", str_frmPrintA4_lbl_UKUPNO_ZADUZENJE, True))
            reportParameterList.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_ZADUZENJE", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ZADUZENJE, True))
            reportParameterList.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_NABAVA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_NABAVA, True))

            'PDV uključen?
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' The VAT columns are shown only when the fiscal setting says the business is in
                ' the VAT system; otherwise PDV_HIDDEN is True.
                reportParameterList.Add(New ReportParameter("PDV_HIDDEN", CStr(False), True))
            Else
                reportParameterList.Add(New ReportParameter("PDV_HIDDEN", CStr(True), True))
            End If

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' The footer text is added only when its display flag is on; otherwise the report
                ' receives no FOOTER_TEXT value from here.
                reportParameterList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All parameters are applied in one call after the definition is set. A name the RDLC
            ' does not declare makes this call throw, and the catch below then logs it.
            myReport.SetParameters(reportParameterList)


        Catch ex As Exception
            ' The full exception text is logged after a fixed numeric prefix. The caller is not
            ' told that setup failed.
            mod_log_ErrorFileWrite("744043" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


End Module
