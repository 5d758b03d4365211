' Both subs set up a LocalReport to print, on A4, the rows of a list object's DataView with one
' shared embedded RDLC layout. The first sub takes a cls_preg_Racuni_KARTICE_List and the second a
' cls_preg_Racuni_VRSTA_PLACANJA_List. Each sets the display name and layout, replaces the
' report's data sources with the object's DataView, then builds one list of parameters and applies
' it with a single SetParameters call. The parameters come from global configuration, label
' strings and the object's period, sort text, row count and total. Any exception is written to the
' error log and not rethrown, so the caller may get a partly configured report.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

    Public Sub CreateListReport_PREGLEDI_LISTA_RACUNA_ZA_KREDITNE_KARTICE(ByRef myReport As LocalReport, _
                                                                         ByVal tobj_Preg_ListaRacunaZaKredKartice As cls_preg_Racuni_KARTICE_List)

        Try
            ' The display name is fixed here, while the payment-method variant appends the payment
            ' name.
            myReport.DisplayName = "ListaRacuna_KreditneKartice"
            ' Both subs load this same layout, so every parameter name added below must match one
            ' the layout declares.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName + "Rep_preg_Racuni_list.rdlc"

            'REPORT SOURCE
            Dim ReportSource As New ReportDataSource
            ' This name has to equal the dataset name inside the RDLC, or the layout's tables
            ' receive no rows.
            ReportSource.Name = "ds_preg_Racuni_lista_dt_preg_Racuni_lista"
            ' Passing the DataView rather than its table hands the report the rows in the view's
            ' current order and filter, matching the count sent as GRID_COUNT.
            ReportSource.Value = tobj_Preg_ListaRacunaZaKredKartice.ListaRacuna_DView

            ''report local data
            myReport.DataSources.Clear()
            ' Clearing first means repeated calls on the same LocalReport leave exactly one data
            ' source instead of piling them up.
            myReport.DataSources.Add(ReportSource)

            ' Each ReportParameter is built as (name, value, visible), and every one here is
            ' marked visible. The Boolean values given to the *_HIDDEN parameters are converted to
            ' the strings "True" or "False".
            Dim ReportParam As New List(Of ReportParameter)

            'LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo is shown only when the configuration flag is True and a bitmap is
                ' loaded. In every other case only LOGO_HIDDEN is sent, and LOGO_IMAGE is never
                ' added.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ReportParam.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' Parameters carry text only, so the bitmap is encoded as JPEG bytes and then
                    ' turned into a Base64 string.
                    ReportParam.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Imaging.ImageFormat.Jpeg)), True))
                Else
                    ReportParam.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                ReportParam.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            ReportParam.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ReportParam.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            ReportParam.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            ReportParam.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            ReportParam.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The time is written as day.month.year and hours:minutes on a 24-hour clock,
                ' after the label and one space.
                ReportParam.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA + " " + Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                ' An empty string is still added, so PRINT_TIME has a value whether or not the
                ' timestamp is enabled.
                ReportParam.Add(New ReportParameter("PRINT_TIME", "", True))
            End If
            ReportParam.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_ZA_KRED_KARTICE, True))

            ' SYSTEM_NAME and KASA_NAME are added only when their source text is non-empty.
            ' Otherwise they are left out of the list entirely.
            If var_Print_SYSTEM_NAME <> "" Then
                ReportParam.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV + " " + var_Print_SYSTEM_NAME, True))
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ReportParam.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA + " " + varConfig_KASA_INFO.Kasa_Name, True))
            End If

            ' This produces the label, then "start - end", with both days in dd.MM.yyyy form.
            ReportParam.Add(New ReportParameter("ADDITIONAL_DESCRIPTION", _
                                                str_frmPrintA4_lbl_PERIOD + " " + tobj_Preg_ListaRacunaZaKredKartice.Selected_Day_START.ToString("dd.MM.yyyy") + _
                                                " - " + tobj_Preg_ListaRacunaZaKredKartice.Selected_Day_END.ToString("dd.MM.yyyy"), True))

            ReportParam.Add(New ReportParameter("GRID_SORT_BY", tobj_Preg_ListaRacunaZaKredKartice.SortBy_Description, True))
            ' The & operator appends the view's row count as text, so the count reflects the rows
            ' the report will print.
            ReportParam.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA + " " & tobj_Preg_ListaRacunaZaKredKartice.ListaRacuna_DView.Count, True))
            ' Column headers are passed as parameters, so the layout shows the program's label
            ' strings rather than fixed text.
            ReportParam.Add(New ReportParameter("LBL_STAT_R_BROJ", str_frmPrintA4_lbl_BROJ, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_PLACANJE", str_frmPrintA4_lbl_N_PLACANJA, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_OZNAKA_DJELATNIKA", str_frmPrintA4_lbl_OZNAKA_DJELATNIKA, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_POPUST", str_frmPrintA4_lbl_POPUST, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_KASA", str_frmPrintA4_lbl_KASA, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_PDV", str_frmPrintA4_lbl_PDV, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_JIR", str_frmPrintA4_lbl_JIR, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_OZN_POS_PROS", str_frmPrintA4_lbl_OZN_POS_PROS, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_OZN_NAP_UREDAJA", str_frmPrintA4_lbl_OZN_NAP_UREDAJA, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_ZASTITNI_KOD", str_frmPrintA4_lbl_ZASTITNI_KOD, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_NAKNADNA_DOSTAVA", str_frmPrintA4_lbl_NAKNADNA_DOSTAVA, True))

            'VALUE (total)
            ReportParam.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))
            ' With "####,##0.00", 1234567.5 becomes 1,234,567.50 and zero becomes 0.00. The group
            ' and decimal separators follow the current culture.
            ReportParam.Add(New ReportParameter("TOTAL", tobj_Preg_ListaRacunaZaKredKartice.TOT_Total.ToString("####,##0.00"), True))

            'PDV
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' PDV_HIDDEN is the inverse of the fiscal VAT flag, so the PDV column appears only
                ' when that flag is True.
                ReportParam.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                ReportParam.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            'FOOTER
            ReportParam.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            ' This is the same pattern used for PRINT_TIME, handed to the layout for its own time
            ' formatting.
            ReportParam.Add(New ReportParameter("SHOW_TIME_FORMAT", "dd.MM.yyyy HH:mm", True))

            'REPORT PARAM
            myReport.SetParameters(ReportParam)
        Catch ex As Exception
            ' The numeric prefix tells this sub's log entries apart from the sibling's. Because
            ' the exception is swallowed, parameters added before a failure are never applied.
            mod_log_ErrorFileWrite("744028" + vbNewLine + ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' This sub matches the one above except for the display name, the main label, a two-line
    ''' additional description that names the payment method, and the log code.
    ''' </summary>
    Public Sub CreateListReport_PREGLEDI_LISTA_RACUNA_ZA_NACIN_PLACANJA(ByRef myReport As LocalReport, _
                                                                        ByVal tobj_Preg_ListaRacunaZaNacinPlacanja As cls_preg_Racuni_VRSTA_PLACANJA_List)

        Try
            ' The payment name is appended directly to the prefix. If the name is empty, the
            ' display name is just the prefix.
            myReport.DisplayName = "ListaRacuna_NP_" + tobj_Preg_ListaRacunaZaNacinPlacanja.NacinPlacanja_Name
            myReport.ReportEmbeddedResource = ReportPath_ProjectName + "Rep_preg_Racuni_list.rdlc"

            'REPORT SOURCE
            Dim ReportSource As New ReportDataSource
            ReportSource.Name = "ds_preg_Racuni_lista_dt_preg_Racuni_lista"
            ' The data source name and value follow the same rules as in the credit-card sub. The
            ' layout is shared, so this name must not diverge.
            ReportSource.Value = tobj_Preg_ListaRacunaZaNacinPlacanja.ListaRacuna_DView

            ''report local data
            myReport.DataSources.Clear()
            ' Clearing before adding keeps a reused LocalReport at a single data source.
            myReport.DataSources.Add(ReportSource)

            Dim ReportParam As New List(Of ReportParameter)

            'LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo rules are the same as above: LOGO_IMAGE is sent only when the flag is
                ' True and the bitmap exists.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ReportParam.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ReportParam.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Imaging.ImageFormat.Jpeg)), True))
                Else
                    ReportParam.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                ReportParam.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            ReportParam.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ReportParam.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            ReportParam.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            ReportParam.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            ReportParam.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' PRINT_TIME is always added, either with the label and current time or as an
                ' empty string.
                ReportParam.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA + " " + Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                ReportParam.Add(New ReportParameter("PRINT_TIME", "", True))
            End If
            ReportParam.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_ZA_NACIN_PLACANJA, True))

            ' These parameters are optional and are left out when their text is empty.
            If var_Print_SYSTEM_NAME <> "" Then
                ReportParam.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV + " " + var_Print_SYSTEM_NAME, True))
            End If
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ReportParam.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA + " " + varConfig_KASA_INFO.Kasa_Name, True))
            End If

            ' vbNewLine splits ADDITIONAL_DESCRIPTION into two lines: the payment method first,
            ' then the period.
            Dim tstr_paym As String = str_frmPrintA4_lbl_NACIN_PLACANJA + " " + tobj_Preg_ListaRacunaZaNacinPlacanja.NacinPlacanja_Name + vbNewLine
            tstr_paym = tstr_paym + str_frmPrintA4_lbl_PERIOD + " " + tobj_Preg_ListaRacunaZaNacinPlacanja.Selected_Day_START.ToString("dd.MM.yyyy") + _
                                                " - " + tobj_Preg_ListaRacunaZaNacinPlacanja.Selected_Day_END.ToString("dd.MM.yyyy")
            ReportParam.Add(New ReportParameter("ADDITIONAL_DESCRIPTION", tstr_paym, True))
            ReportParam.Add(New ReportParameter("GRID_SORT_BY", tobj_Preg_ListaRacunaZaNacinPlacanja.SortBy_Description, True))
            ' The count is the DataView's row count appended as text after the label.
            ReportParam.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA + " " & tobj_Preg_ListaRacunaZaNacinPlacanja.ListaRacuna_DView.Count, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_BROJ", str_frmPrintA4_lbl_BROJ, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_PLACANJE", str_frmPrintA4_lbl_N_PLACANJA, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_OZNAKA_DJELATNIKA", str_frmPrintA4_lbl_OZNAKA_DJELATNIKA, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_POPUST", str_frmPrintA4_lbl_POPUST, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_KASA", str_frmPrintA4_lbl_KASA, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_PDV", str_frmPrintA4_lbl_PDV, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_JIR", str_frmPrintA4_lbl_JIR, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_OZN_POS_PROS", str_frmPrintA4_lbl_OZN_POS_PROS, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_OZN_NAP_UREDAJA", str_frmPrintA4_lbl_OZN_NAP_UREDAJA, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_ZASTITNI_KOD", str_frmPrintA4_lbl_ZASTITNI_KOD, True))
            ReportParam.Add(New ReportParameter("LBL_STAT_R_NAKNADNA_DOSTAVA", str_frmPrintA4_lbl_NAKNADNA_DOSTAVA, True))

            'VALUE (total)
            ReportParam.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))
            ' The total is formatted the same way as in the credit-card report, so both printouts
            ' show identical number styles.
            ReportParam.Add(New ReportParameter("TOTAL", tobj_Preg_ListaRacunaZaNacinPlacanja.TOT_Total.ToString("####,##0.00"), True))

            'PDV
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' Column visibility follows the fiscal VAT flag, just as it does in the sibling
                ' sub.
                ReportParam.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                ReportParam.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            'FOOTER
            ReportParam.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            ' This format string must stay in step with the one used for PRINT_TIME.
            ReportParam.Add(New ReportParameter("SHOW_TIME_FORMAT", "dd.MM.yyyy HH:mm", True))

            'REPORT PARAM
            myReport.SetParameters(ReportParam)
        Catch ex As Exception
            ' The error is logged under its own prefix and swallowed, so the caller cannot tell
            ' that setup failed.
            mod_log_ErrorFileWrite("744030" + vbNewLine + ex.ToString())
        End Try

    End Sub

End Module
