' Configures a Reporting Services LocalReport for two A4 printouts: a list drawn from a
' cls_man_PONUDA_List object and an item summary drawn from a cls_man_PONUDA_Izvj_Prodani_Artikli
' object. Both methods follow the same order. They name the report from the query's date range,
' pick the embedded RDLC definition, replace the data sources with the object's view, then collect
' report parameters into a list and apply them in one call. Header values come from shared
' configuration globals (logo, company, object, cash register, print and tax options) and captions
' come from module-level strings. The query object supplies the period and the filter names. Any
' exception is caught and only logged, so callers get no error signal and the report can be left
' half configured.
Imports System.Drawing.Imaging
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "Looks like OK !"

#Region "Manag_Ponuda_LISTA"

    ''' <summary>
    ''' Changes myReport in place so it prints the list in tobj_Manag_ListaPonuda. QueryObj,
    ''' Ponude_DView, Total_PDV and Total_Ukupno are read as they stand and never filled here, so
    ''' they must already hold the values to print.
    ''' </summary>
    Public Sub CreateListReport_MANAG_PONUDA_LISTA(ByRef myReport As LocalReport, tobj_Manag_ListaPonuda As cls_man_PONUDA_List)

        'DODAJ REPORT
        'POD PROJECT->ADD

        Try

            ' Sets the name used for the report when it is exported. Each date is written as eight
            ' digits (yyyyMMdd) with no time of day, so two queries covering the same days get the
            ' same name.
            myReport.DisplayName = _
                             "ListaPonuda_" & _
                             tobj_Manag_ListaPonuda.QueryObj.var_UseTime_Start.ToString("yyyyMMdd") & _
                             "-" & _
                             tobj_Manag_ListaPonuda.QueryObj.var_UseTime_End.ToString("yyyyMMdd")


            ' The resource name is the ReportPath_ProjectName prefix plus the RDLC file name, and
            ' it must match the embedded resource exactly. It is set before SetParameters because
            ' the parameter names are checked against this definition.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_manag_Ponuda_Lista.rdlc"

            Dim ds_manag_Ponuda_Lista_dt_manag_Ponuda_Lista As New ReportDataSource()
            ' This name must equal the dataset name declared inside the RDLC, or the report finds
            ' no data for that dataset and cannot render.
            ds_manag_Ponuda_Lista_dt_manag_Ponuda_Lista.Name = "ds_manag_Ponuda_Lista_dt_manag_Ponuda_Lista"
            ' The grid takes its rows and their order from Ponude_DView, the same view whose Count
            ' feeds GRID_COUNT below.
            ds_manag_Ponuda_Lista_dt_manag_Ponuda_Lista.Value = tobj_Manag_ListaPonuda.Ponude_DView


            'Now clear all the data sources and add a new DataSource object
            myReport.DataSources.Clear()
            ' After the clear this is the only source, so a LocalReport that was used for another
            ' report keeps no stale dataset.
            myReport.DataSources.Add(ds_manag_Ponuda_Lista_dt_manag_Ponuda_Lista)

            ' Parameters are gathered here and applied together at the end. In each one the third
            ' argument True marks the parameter as visible.
            Dim ReportParameter_Collection As New List(Of ReportParameter)()

            'HEADER -----------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then

                'COMPANY LOGO
                If (varConfig_COMP_LOGO_BMP IsNot Nothing) Then

                    ' Every branch adds LOGO_HIDDEN, so the report always receives it. The Boolean
                    ' goes through the string-value constructor and arrives as the text "False" or
                    ' "True".
                    ReportParameter_Collection.Add(New ReportParameter("LOGO_HIDDEN",
                                                                       False, True))

                    ' Report parameters carry only text, so the bitmap is encoded to JPEG bytes
                    ' and then to Base64. JPEG has no alpha channel, so transparent areas of the
                    ' logo are not kept. LOGO_IMAGE exists only in this branch.
                    ReportParameter_Collection.Add(New ReportParameter("LOGO_IMAGE",
                                                                    Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, ImageFormat.Jpeg)),
                                                            True))

                Else
                    ' The logo is enabled in the configuration but no bitmap is loaded, so it is
                    ' hidden and no image parameter is sent.
                    ReportParameter_Collection.Add(New ReportParameter("LOGO_HIDDEN",
                                                                       True, True))
                End If
            Else
                ' The logo is switched off in the printer layout settings.
                ReportParameter_Collection.Add(New ReportParameter("LOGO_HIDDEN",
                                                                       True, True))
            End If


            ' Company name, object type and object name come straight from varConfig_LICENCE_WORK.
            ' COMPANY_DATA and OBJECT_ADDRESS are built as multiline strings by helper functions.
            ReportParameter_Collection.Add(New ReportParameter("COMPANY_NAME",
                                                               varConfig_LICENCE_WORK.str_CONFIG_CompanyName,
                                                               True))


            ReportParameter_Collection.Add(New ReportParameter("COMPANY_DATA",
                                                               Get_CompanyData_MultilineString(),
                                                               True))

            ReportParameter_Collection.Add(New ReportParameter("OBJECT_TYPE",
                                                               varConfig_LICENCE_WORK.str_CONFIG_ObjectType,
                                                                True))

            ReportParameter_Collection.Add(New ReportParameter("OBJECT_NAME",
                                                               varConfig_LICENCE_WORK.str_CONFIG_ObjectName,
                                                                True))


            ReportParameter_Collection.Add(New ReportParameter("OBJECT_ADDRESS",
                                                               Get_ObjectAddress_MultilineString(),
                                                               True))




            ' PRINT_TIME is always supplied, with an empty string when the option is off. When on,
            ' it holds the label, a space and the current local time as dd.MM.yyyy HH:mm on a
            ' 24-hour clock.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ReportParameter_Collection.Add(New ReportParameter("PRINT_TIME",
                                            str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"),
                                             True))

            Else
                ReportParameter_Collection.Add(New ReportParameter("PRINT_TIME",
                                            "",
                                             True))
            End If

            ReportParameter_Collection.Add(New ReportParameter("MAIN_LABEL",
                                                                str_frmPrintA4_MAIN_STRING_MANAG_LISTA_PONUDA,
                                                                True))


            ' The period uses dotted dd.MM.yyyy dates, unlike the compact yyyyMMdd used in the
            ' display name.
            ReportParameter_Collection.Add(New ReportParameter("TIME_INTERVAL",
                                                                str_frmPrintA4_lbl_ZA_PERIOD & " " &
                                                                tobj_Manag_ListaPonuda.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") &
                                                                " - " &
                                                                tobj_Manag_ListaPonuda.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy"),
                                                                True))

            ' SYSTEM_NAME is added only when a system name is set. Otherwise this call gives it no
            ' value.
            If var_Print_SYSTEM_NAME <> "" Then
                ReportParameter_Collection.Add(New ReportParameter("SYSTEM_NAME",
                                                                   str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME,
                                                                   True))

            End If

            ' KASA_NAME follows the same rule and is added only for a named cash register.
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ReportParameter_Collection.Add(New ReportParameter("KASA_NAME",
                                                                         str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name,
                                                                         True))
            End If

            ' The LBL_STAT_* parameters are captions, and the matching LBL_* parameters below hold
            ' the filter names taken from the query object.
            ReportParameter_Collection.Add(New ReportParameter("LBL_STAT_DJELATNIK",
                                                            str_frmPrintA4_lbl_DJELATNIK,
                                                            True))

            ReportParameter_Collection.Add(New ReportParameter("LBL_STAT_TVRTKA",
                                                             str_frmPrintA4_lbl_TVRTKA,
                                                             True))

            ReportParameter_Collection.Add(New ReportParameter("LBL_STAT_OSOBA",
                                                             str_frmPrintA4_lbl_OSOBA,
                                                             True))

            ' The employee, company and orderer names are passed exactly as QueryObj holds them.
            ReportParameter_Collection.Add(New ReportParameter("LBL_DJELATNIK",
                                                               tobj_Manag_ListaPonuda.QueryObj.var_UseDjelatnik_Name,
                                                              True))
            ReportParameter_Collection.Add(New ReportParameter("LBL_TVRTKA",
                                                               tobj_Manag_ListaPonuda.QueryObj.var_UseTvrtka_Name,
                                                              True))

            ReportParameter_Collection.Add(New ReportParameter("LBL_OSOBA",
                                                               tobj_Manag_ListaPonuda.QueryObj.var_UseNarucitelj_Name,
                                                              True))


            ' GRID_SORT_BY is always sent as an empty string.
            ReportParameter_Collection.Add(New ReportParameter("GRID_SORT_BY",
                                                                "",
                                                                True))

            ' The count is appended after the label and a space. For example, a view with 12 rows
            ' gives the label followed by " 12".
            ReportParameter_Collection.Add(New ReportParameter("GRID_COUNT",
                                                              str_frmPrintA4_BR_STAVKI & " " & tobj_Manag_ListaPonuda.Ponude_DView.Count,
                                                              True))

            ' These are the grid column headers. Note that GRID_HEADER_DATUM receives the NADNEVAK
            ' string.
            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_BROJ",
                                                             str_frmPrintA4_GRID_HEADER_BROJ,
                                                              True))
            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_DATUM",
                                                             str_frmPrintA4_GRID_HEADER_NADNEVAK,
                                                              True))
            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_DJELATNIK",
                                                             str_frmPrintA4_GRID_HEADER_DJELATNIK,
                                                              True))
            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_TVRTKA",
                                                             str_frmPrintA4_GRID_HEADER_TVRTKA,
                                                              True))
            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_OSOBA",
                                                             str_frmPrintA4_GRID_HEADER_OSOBA,
                                                              True))


            ' In this list the PDV column header and the PDV total are always sent, whatever the
            ' tax setting.
            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_PDV",
                                                               str_frmPrintA4_GRID_HEADER_PDV,
                                                               True))



            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_UKUPNO",
                                                             str_frmPrintA4_GRID_HEADER_UKUPNO,
                                                              True))


            ReportParameter_Collection.Add(New ReportParameter("STAT_PDV",
                                                             str_frmPrintA4_lbl_PDV,
                                                             True))

            ReportParameter_Collection.Add(New ReportParameter("STAT_UKUPNO",
                                                               str_frmPrintA4_lbl_UKUPNO,
                                                              True))

            ' "####,##0.00" groups thousands and always shows two decimals, using the current
            ' culture's separators. For example, 1234.5 becomes 1,234.50 with comma grouping, and
            ' 0 becomes 0.00 because of the 0 placeholders.
            ReportParameter_Collection.Add(New ReportParameter("PDV",
                                                               tobj_Manag_ListaPonuda.Total_PDV.ToString("####,##0.00"),
                                                              True))
            ReportParameter_Collection.Add(New ReportParameter("UKUPNO",
                                                               tobj_Manag_ListaPonuda.Total_Ukupno.ToString("####,##0.00"),
                                                              True))


            ' The footer text is the same for both reports.
            ReportParameter_Collection.Add(New ReportParameter("FOOTER_TEXT",
                                                               str_frmPrintA4_FOOTER_TEXT,
                                                               True))

            ' One call applies the whole list. Parameters are matched by name, so their order in
            ' the list does not matter. If the report rejects a name or value, the exception is
            ' caught below after DisplayName, the definition and the data source have already been
            ' changed.
            myReport.SetParameters(ReportParameter_Collection)


        Catch ex As Exception
            ' The log entry is a fixed numeric tag, a line break and the full exception text.
            ' Nothing is rethrown, so the caller carries on.
            mod_log_ErrorFileWrite("744033" & vbCrLf & ex.ToString)
        End Try

    End Sub

#End Region

#Region "Manag_Ponuda_PRODANI_ARTIKLI"

    ''' <summary>
    ''' Fills myReport with the item summary in tobj_Manag_PonudaProdArtikliObj, following the same
    ''' steps as the list method. Rows come from Result_DView, and the PDV total and its caption are
    ''' shown only when varConfig_FISKALIZACIJA.v_U_Sustavu_PDV is set.
    ''' </summary>
    Public Sub CreateListReport_MANAG_PONUDA_PRODANI_ARTIKLI(ByRef myReport As LocalReport, tobj_Manag_PonudaProdArtikliObj As cls_man_PONUDA_Izvj_Prodani_Artikli)

        'DODAJ REPORT
        'POD PROJECT->ADD

        Try

            ' This export name uses a different prefix but the same eight-digit start and end
            ' dates.
            myReport.DisplayName = _
                             "Ponude_UtrosakArtikala_" & _
                             tobj_Manag_PonudaProdArtikliObj.QueryObj.var_UseTime_Start.ToString("yyyyMMdd") & _
                             "-" & _
                             tobj_Manag_PonudaProdArtikliObj.QueryObj.var_UseTime_End.ToString("yyyyMMdd")


            ' This report uses its own RDLC definition, resolved with the same project prefix as
            ' the list report.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_manag_Ponuda_ProdaniArtikli.rdlc"


            Dim ds_manag_Ponuda_ProdaniArtikli_dt_manag_Ponuda_ProdaniArtikli As New ReportDataSource()
            Dim ds_manag_Ponuda_ProdaniArtikli_dt_manag_Ponuda_ProdaniArtikliDetails As New ReportDataSource()

            ' The name must match the dataset declared in this RDLC.
            ds_manag_Ponuda_ProdaniArtikli_dt_manag_Ponuda_ProdaniArtikli.Name = "ds_manag_Ponuda_ProdaniArtikli_dt_manag_Ponuda_ProdaniArtikli"
            ' The summary grid and GRID_COUNT both read Result_DView.
            ds_manag_Ponuda_ProdaniArtikli_dt_manag_Ponuda_ProdaniArtikli.Value = tobj_Manag_PonudaProdArtikliObj.Result_DView


            'Now clear all the data sources and add a new DataSource object
            myReport.DataSources.Clear()
            ' Added after the clear, so nothing from an earlier report remains bound.
            myReport.DataSources.Add(ds_manag_Ponuda_ProdaniArtikli_dt_manag_Ponuda_ProdaniArtikli)
            myReport.DataSources.Add(ds_manag_Ponuda_ProdaniArtikli_dt_manag_Ponuda_ProdaniArtikliDetails)

            ' Parameters are collected here and applied in one SetParameters call at the end.
            Dim ReportParameter_Collection As New List(Of ReportParameter)()

            'HEADER -----------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then

                'COMPANY LOGO
                If (varConfig_COMP_LOGO_BMP IsNot Nothing) Then

                    ' The logo handling is identical to the list report: LOGO_HIDDEN is always
                    ' sent, and the Base64 JPEG is sent only when the logo is enabled and loaded.
                    ReportParameter_Collection.Add(New ReportParameter("LOGO_HIDDEN",
                                                                       False, True))

                    ReportParameter_Collection.Add(New ReportParameter("LOGO_IMAGE",
                                                                    Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, ImageFormat.Jpeg)),
                                                            True))

                Else
                    ReportParameter_Collection.Add(New ReportParameter("LOGO_HIDDEN",
                                                                       True, True))
                End If
            Else
                ReportParameter_Collection.Add(New ReportParameter("LOGO_HIDDEN",
                                                                       True, True))
            End If


            ' The company and object header values come from the same configuration sources as in
            ' the list report.
            ReportParameter_Collection.Add(New ReportParameter("COMPANY_NAME",
                                                               varConfig_LICENCE_WORK.str_CONFIG_CompanyName,
                                                               True))


            ReportParameter_Collection.Add(New ReportParameter("COMPANY_DATA",
                                                               Get_CompanyData_MultilineString(),
                                                               True))

            ReportParameter_Collection.Add(New ReportParameter("OBJECT_TYPE",
                                                               varConfig_LICENCE_WORK.str_CONFIG_ObjectType,
                                                                True))

            ReportParameter_Collection.Add(New ReportParameter("OBJECT_NAME",
                                                               varConfig_LICENCE_WORK.str_CONFIG_ObjectName,
                                                                True))


            ReportParameter_Collection.Add(New ReportParameter("OBJECT_ADDRESS",
                                                               Get_ObjectAddress_MultilineString(),
                                                               True))


            ' MAIN_LABEL comes before PRINT_TIME here, which is harmless because parameters are
            ' matched by name.
            ReportParameter_Collection.Add(New ReportParameter("MAIN_LABEL",
                                                                str_frmPrintA4_MAIN_STRING_MANAG_PONUDA_PRODANI_ARTIKLI,
                                                                True))


            ' The print time is always supplied, and is blank when the option is off.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ReportParameter_Collection.Add(New ReportParameter("PRINT_TIME",
                                            str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"),
                                             True))

            Else
                ReportParameter_Collection.Add(New ReportParameter("PRINT_TIME",
                                            "",
                                             True))
            End If

            ' The period line uses dotted dd.MM.yyyy dates.
            ReportParameter_Collection.Add(New ReportParameter("TIME_INTERVAL",
                                                                str_frmPrintA4_lbl_ZA_PERIOD & " " &
                                                                tobj_Manag_PonudaProdArtikliObj.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") &
                                                                " - " &
                                                                tobj_Manag_PonudaProdArtikliObj.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy"),
                                                                True))

            ' SYSTEM_NAME and KASA_NAME are sent only when their configured names are non-empty.
            If var_Print_SYSTEM_NAME <> "" Then
                ReportParameter_Collection.Add(New ReportParameter("SYSTEM_NAME",
                                                                   str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME,
                                                                   True))

            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ReportParameter_Collection.Add(New ReportParameter("KASA_NAME",
                                                                         str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name,
                                                                         True))
            End If

            ' The sort caption is always sent as an empty string.
            ReportParameter_Collection.Add(New ReportParameter("GRID_SORT_BY",
                                                                "",
                                                                True))

            ' The item count is the row count of Result_DView, written after the label and a
            ' space.
            ReportParameter_Collection.Add(New ReportParameter("GRID_COUNT",
                                                              str_frmPrintA4_BR_STAVKI & " " & tobj_Manag_PonudaProdArtikliObj.Result_DView.Count,
                                                              True))

            ' Captions and filter names are sent in pairs, as in the list report.
            ReportParameter_Collection.Add(New ReportParameter("LBL_STAT_DJELATNIK",
                                                            str_frmPrintA4_lbl_DJELATNIK,
                                                            True))

            ReportParameter_Collection.Add(New ReportParameter("LBL_STAT_TVRTKA",
                                                             str_frmPrintA4_lbl_TVRTKA,
                                                             True))

            ReportParameter_Collection.Add(New ReportParameter("LBL_STAT_OSOBA",
                                                             str_frmPrintA4_lbl_OSOBA,
                                                             True))

            ReportParameter_Collection.Add(New ReportParameter("LBL_DJELATNIK",
                                                               tobj_Manag_PonudaProdArtikliObj.QueryObj.var_UseDjelatnik_Name,
                                                              True))
            ReportParameter_Collection.Add(New ReportParameter("LBL_TVRTKA",
                                                               tobj_Manag_PonudaProdArtikliObj.QueryObj.var_UseTvrtka_Name,
                                                              True))

            ReportParameter_Collection.Add(New ReportParameter("LBL_OSOBA",
                                                               tobj_Manag_PonudaProdArtikliObj.QueryObj.var_UseNarucitelj_Name,
                                                              True))

            ' These are the grid column headers for the code, name, quantity, PDV group, price,
            ' PDV and total columns.
            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_SIFRA",
                                                              str_frmPrintA4_GRID_HEADER_SIFRA_ARTIKLA,
                                                              True))
            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_ARTIKAL",
                                                             str_frmPrintA4_GRID_HEADER_NAZIV_ARTIKLA,
                                                              True))
            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_KOLICINA",
                                                             str_frmPrintA4_GRID_HEADER_KOLICINA,
                                                              True))


            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_GRUPA_PDV",
                                                               str_frmPrintA4_GRID_HEADER_GRUPA_PDV,
                                                               True))

            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_CIJENA",
                                                               str_frmPrintA4_GRID_HEADER_CIJENA,
                                                               True))

            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_PDV",
                                                               str_frmPrintA4_GRID_HEADER_PDV,
                                                               True))

            ReportParameter_Collection.Add(New ReportParameter("GRID_HEADER_UKUPNO",
                                                             str_frmPrintA4_GRID_HEADER_UKUPNO,
                                                              True))

            ' The grand total is always sent, whatever the tax setting, and is formatted with
            ' grouping and two decimals, for example 1234.5 as 1,234.50.
            ReportParameter_Collection.Add(New ReportParameter("TOT_MAIN_TOTAL",
                                                               tobj_Manag_PonudaProdArtikliObj.Total_Ukupno.ToString("####,##0.00"),
                                                              True))

            ReportParameter_Collection.Add(New ReportParameter("STAT_UKUPNO",
                                                               str_frmPrintA4_lbl_UKUPNO,
                                                              True))

            'Porez prikazi samo ako smo u sustavu
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ReportParameter_Collection.Add(New ReportParameter("TOT_MAIN_PDV",
                                                                   tobj_Manag_PonudaProdArtikliObj.Total_PDV.ToString("####,##0.00"),
                                                                  True))


                ReportParameter_Collection.Add(New ReportParameter("STAT_PDV",
                                                                 str_frmPrintA4_lbl_PDV,
                                                                 True))

            Else
                ' Outside the tax system both parameters are still sent, but as empty strings, so
                ' the report receives a defined blank instead of no value.
                ReportParameter_Collection.Add(New ReportParameter("TOT_MAIN_PDV",
                                                                   "",
                                                                  True))


                ReportParameter_Collection.Add(New ReportParameter("STAT_PDV",
                                                                 "",
                                                                 True))
            End If

            ' This tests the same flag as above, so an empty TOT_MAIN_PDV always comes with
            ' PDV_HIDDEN set to "True", and a filled one with "False".
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then

                ReportParameter_Collection.Add(New ReportParameter("PDV_HIDDEN",
                                                                   False,
                                                                  True))
            Else
                ReportParameter_Collection.Add(New ReportParameter("PDV_HIDDEN",
                                                                   True,
                                                                  True))
            End If

            ' The footer text is the same one used by the list report.
            ReportParameter_Collection.Add(New ReportParameter("FOOTER_TEXT",
                                                               str_frmPrintA4_FOOTER_TEXT,
                                                               True))

            ' All parameters are applied here. A failure jumps to the catch below with the
            ' definition and data sources already replaced.
            myReport.SetParameters(ReportParameter_Collection)


        Catch ex As Exception
            ' The exception text is logged after this method's own numeric tag and is not
            ' rethrown.
            mod_log_ErrorFileWrite("744017" & vbCrLf & ex.ToString)
        End Try

    End Sub

#End Region

#End Region

End Module
