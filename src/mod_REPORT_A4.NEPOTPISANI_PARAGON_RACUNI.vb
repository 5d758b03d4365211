' Both public subs prepare a caller-supplied LocalReport to print an invoice list on A4, and both
' use the same embedded RDLC layout. CreateListReport_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI
' takes a cls_preg_Racuni_FISK_NEPOTPISANI_List, and
' CreateListReport_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI takes a
' cls_preg_Racuni_FISK_PARAGON_List. Each sets the layout, binds the list's DataView as the only
' data source, then builds every parameter from global configuration and the list object. All
' parameters are applied in a single SetParameters call at the end. Any exception is written to
' the error log under a numeric code and swallowed, so the report keeps whatever settings were
' applied before the failure.
Imports Microsoft.Reporting.WinForms
Imports System.Text

Partial Module mod_REPORT_A4


#Region " ReportViewer functions ---------------------------------------------------------------"

#Region "Pregledi >> Racuni >> Evidencija neposlatih računa fiskalizacija"
    ''' <summary>
    ''' Works only through members of myReport, so the caller's LocalReport is changed in place and
    ''' is ready to render afterwards.
    ''' </summary>
    Public Sub CreateListReport_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI(ByRef myReport As LocalReport, ByVal tobj_Preg_ListaRacuna_Nepotpisani As cls_preg_Racuni_FISK_NEPOTPISANI_List)
        Try
            myReport.DisplayName = "ListaRacuna_Nepotpisani"
            ' The layout path is the project prefix plus the file name. Both subs load this same
            ' RDLC, so every parameter name added below must be declared in that file.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_preg_Racuni_list.rdlc"

            Dim ds As New Microsoft.Reporting.WinForms.ReportDataSource
            ' This name must match the dataset name inside the RDLC, otherwise the report finds no
            ' data for its table.
            ds.Name = "ds_preg_Racuni_lista_dt_preg_Racuni_lista"
            ds.Value = tobj_Preg_ListaRacuna_Nepotpisani.ListaRacuna_DView

            ' Clearing first stops a source left over from an earlier report on the same
            ' LocalReport object from staying bound next to this one.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(ds)

            Dim obj_Params As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            ' LOGO_HIDDEN is False only when the logo option is on and a bitmap is loaded. Only in
            ' that case is LOGO_IMAGE added, as Base64 text of the JPEG bytes. VB turns the
            ' Boolean arguments into the strings "True" and "False" for the string-valued
            ' constructor, and the third argument marks each parameter visible.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    obj_Params.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    obj_Params.Add(New ReportParameter("LOGO_IMAGE", System.Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Imaging.ImageFormat.Jpeg)), True))
                Else
                    obj_Params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                obj_Params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            obj_Params.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            obj_Params.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            obj_Params.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            obj_Params.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            obj_Params.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))


            ' PRINT_TIME is always supplied. It is the label plus the current local time in
            ' day.month.year 24-hour form, or an empty string when the option is off.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                obj_Params.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                obj_Params.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            obj_Params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_NEPOTPISANI, True))

            ' SYSTEM_NAME and KASA_NAME are added only when their source text is non-empty. When
            ' they are skipped, their value is left to the report's own definition.
            If var_Print_SYSTEM_NAME <> "" Then
                obj_Params.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                obj_Params.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            'sort by
            obj_Params.Add(New ReportParameter("ADDITIONAL_DESCRIPTION", str_frmPrintA4_lbl_PERIOD & " " & tobj_Preg_ListaRacuna_Nepotpisani.Selected_Day_START.ToString("dd.MM.yyyy") & " - " & tobj_Preg_ListaRacuna_Nepotpisani.Selected_Day_END.ToString("dd.MM.yyyy"), True))
            ' The sort description is taken as the list object already holds it, so the printout
            ' shows the grid's current ordering text.
            obj_Params.Add(New ReportParameter("GRID_SORT_BY", tobj_Preg_ListaRacuna_Nepotpisani.SortBy_Description, True))
            ' DataView.Count counts the rows visible through the view's filter, the same rows
            ' bound above. With 12 visible rows the value is the label, a space and "12".
            obj_Params.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA & " " & tobj_Preg_ListaRacuna_Nepotpisani.ListaRacuna_DView.Count, True))


            ' Column headers come from localized string variables rather than text fixed in the
            ' RDLC. This block is identical in both subs.
            obj_Params.Add(New ReportParameter("LBL_STAT_R_BROJ", str_frmPrintA4_lbl_BROJ, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_PLACANJE", str_frmPrintA4_lbl_N_PLACANJA, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_OZNAKA_DJELATNIKA", str_frmPrintA4_lbl_OZNAKA_DJELATNIKA, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_POPUST", str_frmPrintA4_lbl_POPUST, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_KASA", str_frmPrintA4_lbl_KASA, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_PDV", str_frmPrintA4_lbl_PDV, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_JIR", str_frmPrintA4_lbl_JIR, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_OZN_POS_PROS", str_frmPrintA4_lbl_OZN_POS_PROS, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_OZN_NAP_UREDAJA", str_frmPrintA4_lbl_OZN_NAP_UREDAJA, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_ZASTITNI_KOD", str_frmPrintA4_lbl_ZASTITNI_KOD, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_NAKNADNA_DOSTAVA", str_frmPrintA4_lbl_NAKNADNA_DOSTAVA, True))
            ' STAT_TOTAL reuses the same label text as the LBL_STAT_R_UKUPNO column header.
            obj_Params.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))
            ' The format gives group separators and always two decimals in the current culture.
            ' For example, 1234.5 becomes "1,234.50" under an English culture and "1.234,50" under
            ' a Croatian one.
            obj_Params.Add(New ReportParameter("TOTAL", tobj_Preg_ListaRacuna_Nepotpisani.TOT_Total.ToString("####,##0.00"), True))

            ' PDV_HIDDEN is the inverse of v_U_Sustavu_PDV, so the PDV column is hidden when that
            ' flag is False.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                obj_Params.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                obj_Params.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            obj_Params.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            ' Passes the same date-time pattern used for PRINT_TIME, so date fields formatted
            ' inside the report match the header time.
            obj_Params.Add(New ReportParameter("SHOW_TIME_FORMAT", "dd.MM.yyyy HH:mm", True))

            ' All parameters go in one call. A name the RDLC does not declare raises an exception
            ' here, which lands in the Catch below.
            myReport.SetParameters(obj_Params)

        Catch ex As Exception
            ' Failures are logged with code 745227 and the full exception text and are not
            ' rethrown, so the caller gets no signal that the report is incomplete.
            mod_log_ErrorFileWrite("745227" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region


#Region "Pregledi >> Racuni >> Evidencija paragon računa koji čekaju ispis fiskalizacija"
    ''' <summary>
    ''' Mirrors the sub above step for step. Only the list type, DisplayName, MAIN_LABEL text and
    ''' log code differ, so layout or parameter changes must be made in both.
    ''' </summary>
    Public Sub CreateListReport_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI(ByRef myReport As LocalReport, ByVal tobj_Preg_ListaRacuna_ParagonRacuni As cls_preg_Racuni_FISK_PARAGON_List)
        Try
            ' DisplayName is the name the viewer shows and offers for exports, and it keeps this
            ' listing apart from the other one.
            myReport.DisplayName = "ListaRacuna_Paragon"
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_preg_Racuni_list.rdlc"

            Dim ds As New Microsoft.Reporting.WinForms.ReportDataSource
            ds.Name = "ds_preg_Racuni_lista_dt_preg_Racuni_lista"
            ' The paragon list's DataView is bound under the same dataset name, since it feeds the
            ' same RDLC table.
            ds.Value = tobj_Preg_ListaRacuna_ParagonRacuni.ListaRacuna_DView

            myReport.DataSources.Clear()
            myReport.DataSources.Add(ds)

            Dim obj_Params As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            ' Same logo rule as above: the image is sent as Base64 JPEG only when enabled and
            ' present, otherwise only LOGO_HIDDEN=True is sent.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    obj_Params.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    obj_Params.Add(New ReportParameter("LOGO_IMAGE", System.Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Imaging.ImageFormat.Jpeg)), True))
                Else
                    obj_Params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                obj_Params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            obj_Params.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            obj_Params.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            obj_Params.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            obj_Params.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            obj_Params.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                obj_Params.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                obj_Params.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' This title string is the only label that differs from the other sub.
            obj_Params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_PARAGON, True))

            If var_Print_SYSTEM_NAME <> "" Then
                obj_Params.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                obj_Params.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            'sort by
            obj_Params.Add(New ReportParameter("ADDITIONAL_DESCRIPTION", str_frmPrintA4_lbl_PERIOD & " " & tobj_Preg_ListaRacuna_ParagonRacuni.Selected_Day_START.ToString("dd.MM.yyyy") & " - " & tobj_Preg_ListaRacuna_ParagonRacuni.Selected_Day_END.ToString("dd.MM.yyyy"), True))
            obj_Params.Add(New ReportParameter("GRID_SORT_BY", tobj_Preg_ListaRacuna_ParagonRacuni.SortBy_Description, True))
            ' The count follows the view's filtered rows, matching what the report table prints.
            obj_Params.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA & " " & tobj_Preg_ListaRacuna_ParagonRacuni.ListaRacuna_DView.Count, True))


            obj_Params.Add(New ReportParameter("LBL_STAT_R_BROJ", str_frmPrintA4_lbl_BROJ, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_PLACANJE", str_frmPrintA4_lbl_N_PLACANJA, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_OZNAKA_DJELATNIKA", str_frmPrintA4_lbl_OZNAKA_DJELATNIKA, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_POPUST", str_frmPrintA4_lbl_POPUST, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_KASA", str_frmPrintA4_lbl_KASA, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_PDV", str_frmPrintA4_lbl_PDV, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_JIR", str_frmPrintA4_lbl_JIR, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_OZN_POS_PROS", str_frmPrintA4_lbl_OZN_POS_PROS, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_OZN_NAP_UREDAJA", str_frmPrintA4_lbl_OZN_NAP_UREDAJA, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_ZASTITNI_KOD", str_frmPrintA4_lbl_ZASTITNI_KOD, True))
            obj_Params.Add(New ReportParameter("LBL_STAT_R_NAKNADNA_DOSTAVA", str_frmPrintA4_lbl_NAKNADNA_DOSTAVA, True))
            obj_Params.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))
            ' The total is formatted the same way as in the other sub, with culture-dependent
            ' separators and two decimals.
            obj_Params.Add(New ReportParameter("TOTAL", tobj_Preg_ListaRacuna_ParagonRacuni.TOT_Total.ToString("####,##0.00"), True))

            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                obj_Params.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                obj_Params.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            obj_Params.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            obj_Params.Add(New ReportParameter("SHOW_TIME_FORMAT", "dd.MM.yyyy HH:mm", True))

            ' Parameters are applied after the data source so the report is fully bound before any
            ' render the caller starts.
            myReport.SetParameters(obj_Params)

        Catch ex As Exception
            ' Logged under its own code, 743727, so log entries show which of the two listings
            ' failed.
            mod_log_ErrorFileWrite("743727" & vbNewLine & ex.ToString)
        End Try


    End Sub
#End Region

#End Region


End Module
