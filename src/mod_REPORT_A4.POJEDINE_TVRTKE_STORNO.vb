' Configures a Microsoft Reporting WinForms LocalReport to print an A4 list of receipts, either
' for one company or for cancelled (storno) receipts. Both methods load the same embedded RDLC
' template and bind the caller's receipt view as its only data source. They then collect named
' parameters from global configuration, localized label strings and the list object's period, sort
' text, row count and total, and pass them in one SetParameters call. The two methods differ in
' the display name, the main label, the description text and the order in which two labels are
' added. Any exception is logged under a numeric code and not rethrown, so on failure the report
' may have its data source set but no parameters.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "PREGLEDI_LISTA_RACUNA"

    ''' <summary>
    ''' Fills the report for one company's receipts. Tvrtka_Obj is read both for the display name
    ''' and for the description, so it must be set before this is called.
    ''' </summary>
    Public Sub CreateListReport_PREGLEDI_LISTA_RACUNA_ZA_POJEDINE_TVRTKE(ByRef myReport As LocalReport, tobj_Preg_ListaRacunaZaPojedinacneTvrtke As cls_preg_Racuni_TVRTKA_List)
        Try
            ' The company name is appended to the display name, so reports for different companies
            ' get different names, for example "ListaRacuna_Tvrtka_" followed by the company's
            ' Naziv.
            myReport.DisplayName = "ListaRacuna_Tvrtka_" & tobj_Preg_ListaRacunaZaPojedinacneTvrtke.Tvrtka_Obj.Naziv

            ' Embedded resource names carry the assembly's namespace prefix, which
            ' ReportPath_ProjectName supplies. The storno list below uses the same template.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_preg_Racuni_list.rdlc"

            Dim rptds As New Microsoft.Reporting.WinForms.ReportDataSource
            ' This name must match the dataset name declared inside the RDLC, or the report cannot
            ' find its data.
            rptds.Name = "ds_preg_Racuni_lista_dt_preg_Racuni_lista"
            rptds.Value = tobj_Preg_ListaRacunaZaPojedinacneTvrtke.ListaRacuna_DView


            ' The data sources are cleared before the add because the same LocalReport may be
            ' reused, and an earlier report's data source would otherwise remain.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptds)

            Dim objList As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()

            ' The logo is shown only when the configuration enables it and a bitmap is loaded.
            ' LOGO_IMAGE is added only in that branch, and the other two paths send only
            ' LOGO_HIDDEN as True.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' The Boolean is converted to the string "False", because the ReportParameter
                    ' value given here is a string.
                    objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", False, True))
                    ' The bitmap is encoded as JPEG bytes and then as Base64 text, so the image
                    ' can travel as a string parameter.
                    objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
            End If

            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' Company and object details come from configuration and helper functions that build
            ' multiline text. They are the same in both methods.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            ' PRINT_TIME is always sent, as an empty string when disabled. When enabled it is the
            ' label followed by the current time as day.month.year and 24-hour hours:minutes.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", "", True))
            End If

            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_POJEDINA_TVRTKA, True))

            ' Unlike PRINT_TIME, SYSTEM_NAME and KASA_NAME are left out of the list entirely when
            ' their source text is empty.
            If var_Print_SYSTEM_NAME <> "" Then objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            If varConfig_KASA_INFO.Kasa_Name <> "" Then objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))

            ' The description has two lines joined by vbNewLine: the company label and name, then
            ' the period label with start and end dates in dd.MM.yyyy format.
            Dim TMP_ADDITIONAL_DESCRIPTION As String = str_frmPrintA4_lbl_TVRTKA & " " & tobj_Preg_ListaRacunaZaPojedinacneTvrtke.Tvrtka_Obj.Naziv & vbNewLine
            TMP_ADDITIONAL_DESCRIPTION &= str_frmPrintA4_lbl_PERIOD & " " & tobj_Preg_ListaRacunaZaPojedinacneTvrtke.Selected_Day_START.ToString("dd.MM.yyyy") & " - " & tobj_Preg_ListaRacunaZaPojedinacneTvrtke.Selected_Day_END.ToString("dd.MM.yyyy")

            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("ADDITIONAL_DESCRIPTION", TMP_ADDITIONAL_DESCRIPTION, True))

            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_SORT_BY", tobj_Preg_ListaRacunaZaPojedinacneTvrtke.SortBy_Description, True))
            ' The count is taken from the same view that is bound as the data source, so the
            ' header figure matches the rows being printed. An empty view gives the label followed
            ' by " 0".
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA & " " & tobj_Preg_ListaRacunaZaPojedinacneTvrtke.ListaRacuna_DView.Count, True))

            'fiksna polja.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_BROJ", str_frmPrintA4_lbl_BROJ, True))
            ' These column captions come only from the localized label strings and do not depend
            ' on the data.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_PLACANJE", str_frmPrintA4_lbl_N_PLACANJA, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_OZNAKA_DJELATNIKA", str_frmPrintA4_lbl_OZNAKA_DJELATNIKA, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_POPUST", str_frmPrintA4_lbl_POPUST, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_KASA", str_frmPrintA4_lbl_KASA, True))
            ' This is added before PDV here and after it in the storno method. SetParameters
            ' matches parameters by name, so the order does not matter.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_PDV", str_frmPrintA4_lbl_PDV, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_JIR", str_frmPrintA4_lbl_JIR, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_OZN_POS_PROS", str_frmPrintA4_lbl_OZN_POS_PROS, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_OZN_NAP_UREDAJA", str_frmPrintA4_lbl_OZN_NAP_UREDAJA, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_ZASTITNI_KOD", str_frmPrintA4_lbl_ZASTITNI_KOD, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_NAKNADNA_DOSTAVA", str_frmPrintA4_lbl_NAKNADNA_DOSTAVA, True))
            ' STAT_TOTAL reuses the same UKUPNO caption as the column label.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' The pattern groups thousands and always shows at least one integer digit and two
            ' decimals, using the current culture's separators. For example, 1234.5 becomes
            ' "1,234.50" with invariant separators, and zero becomes "0.00".
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("TOTAL", tobj_Preg_ListaRacunaZaPojedinacneTvrtke.TOT_Total.ToString("####,##0.00"), True))

            ' PDV_HIDDEN is the inverse of the VAT-system flag, so VAT is visible only for
            ' businesses inside the VAT system.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("PDV_HIDDEN", False, True))
            Else
                objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("PDV_HIDDEN", True, True))
            End If

            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            ' The date-time pattern is passed to the template as text, so the template can format
            ' its own date fields the same way.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_TIME_FORMAT", "dd.MM.yyyy HH:mm", True))

            ' All parameters are handed over in one call. Any exception it raises is caught below
            ' like the earlier steps.
            myReport.SetParameters(objList)

        Catch ex As Exception
            ' The numeric prefix marks this method in the error log. The exception is swallowed,
            ' so the caller gets no sign that setup failed.
            mod_log_ErrorFileWrite("744031" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the same list template for cancelled receipts. There is no company object, so the
    ''' display name is fixed and the description holds only the period.
    ''' </summary>
    Public Sub CreateListReport_PREGLEDI_LISTA_RACUNA_STORNO(ByRef myReport As LocalReport, tobj_Preg_ListaRacunaStorno As cls_preg_Racuni_STORNO_List)
        Try
            ' This display name is fixed, unlike the company list's, so every storno report gets
            ' the same name.
            myReport.DisplayName = "ListaRacuna_Storno"

            ' This is the same template as the company list, so the parameter names and the
            ' dataset name must stay in step with it.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_preg_Racuni_list.rdlc"

            Dim rptds As New Microsoft.Reporting.WinForms.ReportDataSource
            rptds.Name = "ds_preg_Racuni_lista_dt_preg_Racuni_lista"
            ' The storno list object supplies its own view, and that view alone decides which
            ' receipts are printed.
            rptds.Value = tobj_Preg_ListaRacunaStorno.ListaRacuna_DView


            ' The data sources are cleared for the same reason as in the company method, since the
            ' report instance may be reused.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptds)

            Dim objList As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", False, True))
                    objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
            End If

            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", "", True))
            End If

            ' The main label is the storno title string, and it is the only label that differs in
            ' the heading block.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_STORNO, True))

            If var_Print_SYSTEM_NAME <> "" Then objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            If varConfig_KASA_INFO.Kasa_Name <> "" Then objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))

            ' This is a single-line description with only the period, formatted the same way as
            ' the second line of the company description.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("ADDITIONAL_DESCRIPTION", str_frmPrintA4_lbl_PERIOD & " " & tobj_Preg_ListaRacunaStorno.Selected_Day_START.ToString("dd.MM.yyyy") & " - " & tobj_Preg_ListaRacunaStorno.Selected_Day_END.ToString("dd.MM.yyyy"), True))

            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_SORT_BY", tobj_Preg_ListaRacunaStorno.SortBy_Description, True))
            ' As in the company method, the count comes from the bound view, so it matches the
            ' printed rows.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA & " " & tobj_Preg_ListaRacunaStorno.ListaRacuna_DView.Count, True))

            'fiksna polja.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_BROJ", str_frmPrintA4_lbl_BROJ, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_PLACANJE", str_frmPrintA4_lbl_N_PLACANJA, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_OZNAKA_DJELATNIKA", str_frmPrintA4_lbl_OZNAKA_DJELATNIKA, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_POPUST", str_frmPrintA4_lbl_POPUST, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_KASA", str_frmPrintA4_lbl_KASA, True))
            ' Here PDV comes before POV_NAK, the reverse of the company method, which has no
            ' effect because parameters are matched by name.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_PDV", str_frmPrintA4_lbl_PDV, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_JIR", str_frmPrintA4_lbl_JIR, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_OZN_POS_PROS", str_frmPrintA4_lbl_OZN_POS_PROS, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_OZN_NAP_UREDAJA", str_frmPrintA4_lbl_OZN_NAP_UREDAJA, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_ZASTITNI_KOD", str_frmPrintA4_lbl_ZASTITNI_KOD, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("LBL_STAT_R_NAKNADNA_DOSTAVA", str_frmPrintA4_lbl_NAKNADNA_DOSTAVA, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' The total uses the same format as the company list, so both reports show amounts
            ' identically.
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("TOTAL", tobj_Preg_ListaRacunaStorno.TOT_Total.ToString("####,##0.00"), True))

            ' The VAT column visibility follows the same configuration flag as the company report.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("PDV_HIDDEN", False, True))
            Else
                objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("PDV_HIDDEN", True, True))
            End If

            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            objList.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_TIME_FORMAT", "dd.MM.yyyy HH:mm", True))

            myReport.SetParameters(objList)

        Catch ex As Exception
            ' This method logs under its own numeric code, so the log shows which of the two
            ' reports failed.
            mod_log_ErrorFileWrite("744029" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


End Module
