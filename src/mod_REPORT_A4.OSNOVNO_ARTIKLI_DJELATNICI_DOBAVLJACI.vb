' Prepares a Microsoft ReportViewer LocalReport for printing A4 list reports of articles,
' employees and suppliers. Each method names the report with the current date and selects an
' embedded RDLC definition. It binds the caller's list view as the only data source, builds a
' parameter list from global settings and from the list object, and applies the parameters in a
' single SetParameters call. All three read the same shared state: print layout and print option
' flags, licence and company data, the company logo bitmap, cash register info and the localized
' label strings. The caller supplies the LocalReport and a filled list object. Any exception is
' written to the error log with a method-specific code and is not rethrown, so a failure can leave
' the report only partly configured.
Imports Microsoft.Reporting.WinForms
Partial Module mod_REPORT_A4

#Region "Public member variables"
    '
    '
#End Region
    ' osnovna lista
    Public Sub CreateListReport_OSNOVNO_ARTIKLI(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal tobj_Osn_List As cls_osn_ARTIKAL_List)
        ' The whole setup sits in one Try block, so the caller gets no exception on failure.
        ' Whatever was assigned before the failing step (display name, resource, data source)
        ' stays on the report, and the parameters may never be applied.
        Try
            ' Now formatted as yyyyMMdd gives an eight-digit year-month-day stamp, so the display
            ' name is the prefix followed directly by that stamp, with no separator after the
            ' underscore. Two lists printed on the same day get the same name.
            myReport.DisplayName = "ListaArtikala_" & Now.ToString("yyyyMMdd")
            ' The RDLC file name is appended directly to ReportPath_ProjectName, so that prefix
            ' must already end with whatever separator the embedded resource name needs. If it
            ' does not, the resource is not found when the report is rendered.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_osn_Artikli_list.rdlc"

            '--------------------------------------------------------------------------------------------------------------
            ' (01): Postavka DataSource-a --------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------------------------------------
            Dim dt_Osn_Artikli_list As New Microsoft.Reporting.WinForms.ReportDataSource
            ' The data source name must match the dataset name declared inside the RDLC exactly.
            ' With a mismatch, the report cannot bind its table to these rows.
            dt_Osn_Artikli_list.Name = "ds_osn_Artikli_list_dt_osn_Artikli_list"
            ' The rows come from the list object's Lista_DView. The same view's Count is printed
            ' later as GRID_COUNT, so the printed row total and the bound rows come from one
            ' object.
            dt_Osn_Artikli_list.Value = tobj_Osn_List.Lista_DView

            ' The LocalReport is passed in by the caller and may already hold sources from an
            ' earlier report. Clearing first leaves exactly one data source, the list view added
            ' next.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(dt_Osn_Artikli_list)

            '--------------------------------------------------------------------------------------------------------------
            ' (02): Parameteri -------------------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------------------------------------
            Dim reportParameters As New List(Of ReportParameter)

            '--------------------------------------------------------------------------------------------------------------
            ' LOGO_HIDDEN --> LOGO -> Lista, IMAGE -> Lista
            '--------------------------------------------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo is shown only when the layout flag is on and a bitmap is loaded. This
                ' gives three outcomes, and only this inner branch supplies LOGO_IMAGE; the other
                ' two just set LOGO_HIDDEN to True.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' The constructor takes a string value, so the Boolean False is converted to
                    ' its string form. The RDLC has to read LOGO_HIDDEN as text. The last argument
                    ' True marks the parameter as visible.
                    reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", False, True))
                    ' Report parameters carry text, so the bitmap is first encoded as JPEG bytes
                    ' and then turned into Base64. A large logo makes a long parameter string, and
                    ' JPEG encoding drops any transparency the bitmap had.
                    reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    ' A flag set to show the logo but with no bitmap loaded falls back to hidden,
                    ' and LOGO_IMAGE is not added at all.
                    reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                ' With the layout flag off, the logo is hidden whether or not a bitmap exists.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' OBJECT NAME, OBJECT Type, Address_
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            ' Object type and name are taken as stored in the licence configuration, with no check
            ' for empty text.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            ' The address is built by a shared helper as one multiline string, so the report shows
            ' it in a single text box.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))
            '--------------------------------------------------------------------------------------------------------------
            ' COMPANY NAME, Address, Address_City, NB, OIB
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' Company details come as one multiline string from a shared helper, which keeps the
            ' line layout outside the RDLC.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            '--------------------------------------------------------------------------------------------------------------
            ' VRIJEME_ISPISA
            '--------------------------------------------------------------------------------------------------------------
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The printed time is the localized label, a space, then the date as
                ' day.month.year and the time in 24-hour hours:minutes. The date part uses dots
                ' and zero-padded fields.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                ' PRINT_TIME is added in both branches, so the report always receives it. Here it
                ' is an empty string rather than a missing parameter.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", "", True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' MAIN_LABEL 
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_OSN_LISTA_ARTIKALA, True))
            '--------------------------------------------------------------------------------------------------------------
            ' Sustav
            '--------------------------------------------------------------------------------------------------------------
            If var_Print_SYSTEM_NAME <> "" Then
                ' SYSTEM_NAME is added only when a system name is set. Otherwise the parameter is
                ' not supplied, and the report falls back to whatever the RDLC defines for it.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' Kasa
            '--------------------------------------------------------------------------------------------------------------
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ' KASA_NAME follows the same rule as SYSTEM_NAME: it is added only when the
                ' register has a name, and the label and name are joined by one space.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' SORT BY, Filter, Count
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_SORT_BY", tobj_Osn_List.SortBy_Description, True))
            ' The count is the number of rows in the bound view, turned into text with CStr. For a
            ' view holding 37 rows, the parameter is the localized article-count label, a space,
            ' then 37.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & CStr(tobj_Osn_List.Lista_DView.Count), True))
            ' The filter line always has the label prefix, even when the list's filter description
            ' is empty.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_FILTER", str_frmPrintA4_lbl_FILTER & " " & tobj_Osn_List.Filter_Main_Description, True))
            '-----------------------------------------------------------------------------------------------------------------
            ' VAL_HEADER
            '-----------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA_ARTIKLA, True))
            ' Column headers are passed as parameters instead of being fixed in the RDLC, so they
            ' follow the current localized strings. This method sends eight header parameters.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_NAZIV", str_frmPrintA4_GRID_HEADER_NAZIV_ARTIKLA, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_KATEGORIJA", str_frmPrintA4_GRID_HEADER_KATEGORIJA, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_JMJ", str_frmPrintA4_GRID_HEADER_JMJ, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_VPC", str_frmPrintA4_GRID_HEADER_VPC, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_MPC", str_frmPrintA4_GRID_HEADER_MPC, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_GRUPA_ARTIKALA", str_frmPrintA4_GRID_HEADER_GRUPA_ARTIKALA, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_PDV_GRUPA", str_frmPrintA4_GRID_HEADER_GRUPA_PDV, True))

            '-----------------------------------------------------------------------------------------------------------------
            ' Footer text -> info o PLVO obrazac
            '-----------------------------------------------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' FOOTER_TEXT is added only when the layout flag is on. Otherwise it is left out
                ' and the report uses its own default.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' Every collected parameter is applied in one call. A name the RDLC does not declare
            ' makes the call throw, and the Catch below logs the error.
            myReport.SetParameters(reportParameters)
        Catch ex As Exception
            ' The numeric prefix identifies this method in the error log, and the full exception
            ' text follows on the next line.
            mod_log_ErrorFileWrite("744010" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    Public Sub CreateListReport_OSNOVNO_DJELATNICI(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal tobj_Osn_List As cls_osn_DJELATNIK_List)
        ' The flow mirrors the article list; only the resource, dataset name, labels and header
        ' set differ, and this method adds a search-text line and no filter line.
        Try
            ' The same yyyyMMdd stamp as the article list is appended here, so employee lists
            ' printed on one day share a display name.
            myReport.DisplayName = "ListaDjelatnika_" & Now.ToString("yyyyMMdd")
            ' The employee RDLC is resolved with the same project prefix rule as the article
            ' report.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_osn_Djelatnici_list.rdlc"

            '--------------------------------------------------------------------------------------------------------------
            ' (01): Postavka DataSource-a --------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------------------------------------
            Dim dt_Osn_Djelatnici_list As New Microsoft.Reporting.WinForms.ReportDataSource
            ' This name must equal the employee dataset name declared in its RDLC.
            dt_Osn_Djelatnici_list.Name = "ds_osn_Djelatnici_list_dt_osn_Djelatnici_list"
            ' The view supplies both the printed rows and the GRID_COUNT total below.
            dt_Osn_Djelatnici_list.Value = tobj_Osn_List.Lista_DView

            ' Clearing first means a LocalReport reused from an article or supplier report does
            ' not keep its previous source.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(dt_Osn_Djelatnici_list)

            '--------------------------------------------------------------------------------------------------------------
            ' (02): Parameteri -------------------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------------------------------------
            Dim reportParameters As New List(Of ReportParameter)

            '--------------------------------------------------------------------------------------------------------------
            ' LOGO_HIDDEN --> LOGO -> Lista, IMAGE -> Lista
            '--------------------------------------------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' This is the same three-way logo decision as in the article list: only a set flag
                ' together with a loaded bitmap shows the image.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", False, True))
                    ' The logo is converted to JPEG and Base64 again on every call, so its cost
                    ' repeats with each report built.
                    reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    ' With no bitmap loaded, the logo is hidden and no image parameter is sent.
                    reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                ' With the layout flag off, the logo is hidden.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' OBJECT NAME, OBJECT Type, Address_
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            ' Object name and address use the same licence values and helper as the other lists,
            ' so all three headers match.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            ' The multiline address comes from the shared helper.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))
            '--------------------------------------------------------------------------------------------------------------
            ' COMPANY NAME, Address, Address_City, NB, OIB
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' Company data comes from the shared helper as one multiline block.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            '--------------------------------------------------------------------------------------------------------------
            ' VRIJEME_ISPISA
            '--------------------------------------------------------------------------------------------------------------
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' This uses the same print-time format as the article list: the label, a space,
                ' then the date and 24-hour time.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                ' An empty value keeps PRINT_TIME defined when the print-time option is off.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", "", True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' MAIN_LABEL 
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_OSN_DJELATNICI, True))
            '--------------------------------------------------------------------------------------------------------------
            ' Sustav
            '--------------------------------------------------------------------------------------------------------------
            If var_Print_SYSTEM_NAME <> "" Then
                ' SYSTEM_NAME is added only when a system name is set.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' Kasa
            '--------------------------------------------------------------------------------------------------------------
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ' KASA_NAME is added only when the register has a name.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' SearchText
            '--------------------------------------------------------------------------------------------------------------
            If tobj_Osn_List.Filter_Search_Text <> "" Then
                ' Only this list and the supplier list send SEARCH_TEXT, and only when the list
                ' holds non-empty search text. For search text "ana", the line becomes the search
                ' label, a space, then ana.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SEARCH_TEXT", str_frmPrintA4_lbl_SEARCH_TEXT & " " & tobj_Osn_List.Filter_Search_Text, True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' SORT BY, Count
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_SORT_BY", tobj_Osn_List.SortBy_Description, True))
            ' The employee count label precedes the number of rows in the view.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_COUNT", str_frmPrintA4_BR_DJELATNIKA & " " & CStr(tobj_Osn_List.Lista_DView.Count), True))
            '-----------------------------------------------------------------------------------------------------------------
            ' VAL_HEADER
            '-----------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_NAZIV", str_frmPrintA4_GRID_HEADER_DJELATNIK, True))
            ' The employee header set is NAZIV, OZNAKA, OIB, ADRESA, MJESTO, TEL, MOB and STATUS.
            ' Each name must exist as a parameter in the employee RDLC.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_OZNAKA", str_frmPrintA4_GRID_HEADER_OZNAKA, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_OIB", str_frmPrintA4_GRID_HEADER_OIB, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_ADRESA", str_frmPrintA4_GRID_HEADER_ADRESA, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_MJESTO", str_frmPrintA4_GRID_HEADER_MJESTO, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_TEL", str_frmPrintA4_GRID_HEADER_TEL, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_MOB", str_frmPrintA4_GRID_HEADER_MOB, True))
            ' STATUS is the last column header; the list adds no filter description, unlike the
            ' article list.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_STATUS", str_frmPrintA4_GRID_HEADER_STATUS, True))

            '-----------------------------------------------------------------------------------------------------------------
            ' Footer text -> info o PLVO obrazac
            '-----------------------------------------------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' This is the optional footer, added under the same flag as in the other lists.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All parameters are applied in one call, and any mismatch with the RDLC is caught and
            ' logged below.
            myReport.SetParameters(reportParameters)
        Catch ex As Exception
            ' This log code differs from the article list's, which tells the two failures apart.
            mod_log_ErrorFileWrite("744012" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    Public Sub CreateListReport_OSNOVNO_DOBAVLJACI(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal tobj_Osn_List As cls_osn_DOBAVLJAC_List)
        ' The supplier list follows the employee pattern: a search line, sort and count, then its
        ' own six column headers.
        Try
            ' The display name is the prefix followed by the same eight-digit date stamp used by
            ' the other lists.
            myReport.DisplayName = "ListaDobavljaca_" & Now.ToString("yyyyMMdd")
            ' The supplier RDLC is found through the same project resource prefix.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_osn_Dobavljaci_list.rdlc"

            '--------------------------------------------------------------------------------------------------------------
            ' (01): Postavka DataSource-a --------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------------------------------------
            Dim dt_Osn_Dobavljaci_list As New Microsoft.Reporting.WinForms.ReportDataSource
            ' This must match the supplier dataset name declared in its RDLC.
            dt_Osn_Dobavljaci_list.Name = "ds_osn_Dobavljaci_list_dt_osn_Dobavljaci_list"
            ' The bound rows and the GRID_COUNT total both come from this view.
            dt_Osn_Dobavljaci_list.Value = tobj_Osn_List.Lista_DView

            ' Any data sources left from a previous use of the same LocalReport are removed first.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(dt_Osn_Dobavljaci_list)

            '--------------------------------------------------------------------------------------------------------------
            ' (02): Parameteri -------------------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------------------------------------
            Dim reportParameters As New List(Of ReportParameter)

            '--------------------------------------------------------------------------------------------------------------
            ' LOGO_HIDDEN --> LOGO -> Lista, IMAGE -> Lista
            '--------------------------------------------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo appears only when the flag is set and a bitmap exists.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", False, True))
                    ' The image travels as Base64 text of its JPEG encoding.
                    reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    ' Without a bitmap, the logo is hidden.
                    reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                ' With the flag off, the logo is hidden.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' OBJECT NAME, OBJECT Type, Address_
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            ' Object name and address match the other two lists.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            ' The address is one multiline string from the shared helper.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))
            '--------------------------------------------------------------------------------------------------------------
            ' COMPANY NAME, Address, Address_City, NB, OIB
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' Company data is one multiline block from the shared helper.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            '--------------------------------------------------------------------------------------------------------------
            ' VRIJEME_ISPISA
            '--------------------------------------------------------------------------------------------------------------
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The print time uses the same label and dd.MM.yyyy HH:mm format as the other
                ' lists.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                ' An empty string is sent when the print-time option is off.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", "", True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' MAIN_LABEL 
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_OSN_DOBAVLJACI, True))
            '--------------------------------------------------------------------------------------------------------------
            ' Sustav
            '--------------------------------------------------------------------------------------------------------------
            If var_Print_SYSTEM_NAME <> "" Then
                ' This line is added only when a system name exists.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' Kasa
            '--------------------------------------------------------------------------------------------------------------
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ' This line is added only when the register has a name.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' SearchText
            '--------------------------------------------------------------------------------------------------------------
            If tobj_Osn_List.Filter_Search_Text <> "" Then
                ' SEARCH_TEXT is added only when the supplier list holds search text; it is the
                ' label and the text joined by one space.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SEARCH_TEXT", str_frmPrintA4_lbl_SEARCH_TEXT & " " & tobj_Osn_List.Filter_Search_Text, True))
            End If
            '--------------------------------------------------------------------------------------------------------------
            ' SORT BY, Count
            '--------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_SORT_BY", tobj_Osn_List.SortBy_Description, True))
            ' The supplier count label is followed by the number of rows in the view.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_COUNT", str_frmPrintA4_BR_DOBAVLJACI & " " & CStr(tobj_Osn_List.Lista_DView.Count), True))
            '-----------------------------------------------------------------------------------------------------------------
            ' VAL_HEADER
            '-----------------------------------------------------------------------------------------------------------------
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_NAZIV", str_frmPrintA4_GRID_HEADER_NAZIV_DOBAVLJACA, True))
            ' The supplier header set is NAZIV, ADRESA, MJESTO, MB, OIB and TEL, which is fewer
            ' columns than the employee list. The address and place labels are shared with it.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_ADRESA", str_frmPrintA4_GRID_HEADER_ADRESA, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_MJESTO", str_frmPrintA4_GRID_HEADER_MJESTO, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_MB", str_frmPrintA4_GRID_HEADER_MB, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_OIB", str_frmPrintA4_GRID_HEADER_OIB, True))
            ' TEL is the last header. Adding a column means adding both a parameter here and a
            ' matching parameter in the supplier RDLC.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_TEL", str_frmPrintA4_GRID_HEADER_TEL, True))

            '-----------------------------------------------------------------------------------------------------------------
            ' Footer text -> info o PLVO obrazac
            '-----------------------------------------------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' FOOTER_TEXT is added only when the footer flag is on.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All parameters are applied at once, and failures fall to the Catch below.
            myReport.SetParameters(reportParameters)
        Catch ex As Exception
            ' This error code is distinct from the other two lists, so log entries show which list
            ' failed.
            mod_log_ErrorFileWrite("744013" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Module
