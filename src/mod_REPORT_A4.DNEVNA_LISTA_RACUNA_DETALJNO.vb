' Two builders fill a caller-supplied LocalReport for A4 printing of bill lists. Each one picks an
' embedded RDLC layout, sets the display name, binds DataViews from the list object as report data
' sources, then builds a long list of string parameters. Both methods build the header parameters
' (logo, company and object data, print time, system and cash register names) the same way, from
' module-level configuration globals, and take captions from str_frmPrintA4_* text globals. Data
' sources are replaced first, and SetParameters is called once at the end with everything
' collected. Any exception is only written to the error log with a numeric tag, so the caller gets
' no signal and the report may be left partly configured.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "VARIABLES REPORTS"

    'VARIABLES FOR PRINTOUT

#End Region

#Region "GLOBAL SUBS"

    ''' <summary>
    ''' Prepares myReport for the single-day bill list in tobj_Preg_DnevnaListaRacuna: one grid data
    ''' source, header parameters, column captions and the formatted total. Only members of myReport
    ''' are changed, so the caller's object is updated in place.
    ''' </summary>
    Public Sub CreateListReport_PREGLEDI_LISTA_RACUNA_DNEVNA_LISTA(ByRef myReport As LocalReport, _
                                                  ByVal tobj_Preg_DnevnaListaRacuna As cls_preg_Racuni_DNEVNA_List)

        Try
            ' The display name serves as the default file name on export; yyyyMMdd gives eight
            ' digits without separators after the ListaRacuna_Dnevna_ prefix.
            myReport.DisplayName = "ListaRacuna_Dnevna_" & tobj_Preg_DnevnaListaRacuna.Selected_Day.ToString("yyyyMMdd")
            ' The resource name is the project prefix plus the RDLC file name, so it must match
            ' the embedded resource name exactly or the report definition cannot be found.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_preg_Racuni_list.rdlc"

            'FILL THE GRID
            '------------------------------------------------------------------------------------------------------------------------
            Dim MystaticList As New ReportDataSource
            'GRID DATASET
            MystaticList.Name = "ds_preg_Racuni_lista_dt_preg_Racuni_lista"

            '---------------------------------------------------------------------------
            'OPTIONAL
            'FILTER DATA IF ROWFILTER IS USED IN DATAVIEW
            MystaticList.Value = tobj_Preg_DnevnaListaRacuna.ListaRacuna_DView

            ' Clearing first matters when the same LocalReport is reused, since a source from an
            ' earlier run would otherwise remain beside the new one; the source Name must equal
            ' the dataset name inside the RDLC for the grid to bind.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(MystaticList)

            'PREPARE LIST OF PARAMETERS TO SEND TO REPORT
            Dim parameters As New List(Of ReportParameter)()

            'ADD LOGO IF EXITS Logo
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then

                ' The logo is shown only when the setting allows it and an image is loaded; in
                ' both other branches LOGO_HIDDEN is True and LOGO_IMAGE is not added.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    parameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' Report parameters carry strings, so the bitmap is encoded to JPEG bytes and
                    ' then to Base64 text; the Boolean passed for LOGO_HIDDEN is likewise
                    ' converted by VB to the text False or True.
                    parameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    'LOGO NOT SET IN PROGRAM SETTINGS
                    parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                'NOT ALLOWED
                parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            parameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' Company and object address blocks come from helper functions as ready multiline
            ' strings, so the report only prints them.
            parameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            parameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            parameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))

            parameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            ' PRINT_TIME is always added, as an empty string when the option is off, so the report
            ' receives a value in both cases; the stamp uses the current local time.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                parameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                parameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            parameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_DNEVNA_LISTA, True))

            ' SYSTEM_NAME and KASA_NAME are added only when their text is non-empty; when they are
            ' skipped, their value is left to the report definition.
            If var_Print_SYSTEM_NAME <> "" Then
                parameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                parameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            ' The subtitle shows the chosen day as dd.MM.yyyy, not in the eight-digit form used in
            ' the display name.
            parameters.Add(New ReportParameter("ADDITIONAL_DESCRIPTION", str_frmPrintA4_lbl_ZA_DAN & " " & tobj_Preg_DnevnaListaRacuna.Selected_Day.ToString("dd.MM.yyyy"), True))

            parameters.Add(New ReportParameter("GRID_SORT_BY", tobj_Preg_DnevnaListaRacuna.SortBy_Description, True))

            ' The count is read from the DataView, so it matches the rows the grid receives after
            ' any RowFilter set on that view.
            parameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA & " " & tobj_Preg_DnevnaListaRacuna.ListaRacuna_DView.Count, True))


            ' Captions come from text globals; SetParameters rejects any name the RDLC does not
            ' declare, so these names must stay in step with the layout file.
            parameters.Add(New ReportParameter("LBL_STAT_R_BROJ", str_frmPrintA4_lbl_BROJ, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_PLACANJE", str_frmPrintA4_lbl_N_PLACANJA, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_OZNAKA_DJELATNIKA", str_frmPrintA4_lbl_OZNAKA_DJELATNIKA, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_POPUST", str_frmPrintA4_lbl_POPUST, True))

            parameters.Add(New ReportParameter("LBL_STAT_R_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_KASA", str_frmPrintA4_lbl_KASA, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_PDV", str_frmPrintA4_lbl_PDV, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_JIR", str_frmPrintA4_lbl_JIR, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_OZN_POS_PROS", str_frmPrintA4_lbl_OZN_POS_PROS, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_OZN_NAP_UREDAJA", str_frmPrintA4_lbl_OZN_NAP_UREDAJA, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_ZASTITNI_KOD", str_frmPrintA4_lbl_ZASTITNI_KOD, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_NAKNADNA_DOSTAVA", str_frmPrintA4_lbl_NAKNADNA_DOSTAVA, True))

            parameters.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))
            ' The total is formatted here rather than in the report: with ####,##0.00 a value of
            ' 1234.5 becomes 1,234.50 and zero becomes 0.00, using the current culture's group and
            ' decimal separators.
            parameters.Add(New ReportParameter("TOTAL", tobj_Preg_DnevnaListaRacuna.TOT_Total.ToString("####,##0.00"), True))

            ' PDV_HIDDEN is the inverse of v_U_Sustavu_PDV: False (column shown) when the flag is
            ' set, True otherwise.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' STAVKA SAMO AKO JE U PDV-u, ODNOSNO AKO RACUN ZADOVOLJAVA USLOVE ZA FISKALIZACIJU
                parameters.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                'NOT ALLOWED
                parameters.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            ' This builder always sends the footer, while the detailed builder below adds it only
            ' when a layout setting allows it.
            parameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            ' SHOW_TIME_FORMAT passes the date-time pattern to the report, so the report's own
            ' date fields can use the same pattern as the header text built here.
            parameters.Add(New ReportParameter("SHOW_TIME_FORMAT", "dd.MM.yyyy HH:mm", True))

            ' Set the report parameters for the report
            myReport.SetParameters(parameters)


        Catch ex As Exception

            ' The exception is logged with a fixed tag and its full text, then swallowed; if it
            ' happens before SetParameters, the report keeps the new data source but not the new
            ' parameters.
            mod_log_ErrorFileWrite("744032" & vbNewLine & ex.ToString())

        End Try

    End Sub

    ''' <summary>
    ''' Builds the detailed bill list for one of four range kinds in enum_PeriodType, in one of two
    ''' layouts chosen by PrintOption: header rows only, or header rows plus item rows from a second
    ''' data source.
    ''' </summary>
    Public Sub CreateListReport_PREGLEDI_LISTA_RACUNA_DETALJNO(ByRef myReport As LocalReport, _
                                                  ByVal tobj_Preg_ListaRacunaDetails As cls_preg_Racuni_DETALJNA_List)

        Try
            ' Only these four enum values are handled; any other value leaves DisplayName
            ' unchanged, and the later Select then adds no MAIN_LABEL or TIME_INTERVAL.
            Select Case tobj_Preg_ListaRacunaDetails.enum_PeriodType
                Case mod_CONSTANTS.Enum_Period_Type.DNEVNO
                    myReport.DisplayName = "ListaRacuna_Detaljna_" & tobj_Preg_ListaRacunaDetails.Selected_Day.ToString("yyyyMMdd")
                Case mod_CONSTANTS.Enum_Period_Type.PERIOD
                    myReport.DisplayName = "ListaRacuna_Periodicna_" & tobj_Preg_ListaRacunaDetails.Selected_Day_START.ToString("yyyyMMdd") & "-" & tobj_Preg_ListaRacunaDetails.Selected_Day_END.ToString("yyyyMMdd")
                Case mod_CONSTANTS.Enum_Period_Type.VRIJEME
                    ' VRIJEME puts hours and minutes into both ends of the name, so two ranges
                    ' that cover the same days still get different names.
                    myReport.DisplayName = "ListaRacuna_Periodicna_" & tobj_Preg_ListaRacunaDetails.Selected_Day_START.ToString("yyyyMMddHHmm") & "-" & tobj_Preg_ListaRacunaDetails.Selected_Day_END.ToString("yyyyMMddHHmm")
                Case mod_CONSTANTS.Enum_Period_Type.BROJEVI
                    ' For a number range the bill numbers are used directly, so START 10 and END
                    ' 25 give ListaRacuna_Brojevi_10-25.
                    myReport.DisplayName = "ListaRacuna_Brojevi_" & tobj_Preg_ListaRacunaDetails.BrRacuna_START.ToString() & "-" & tobj_Preg_ListaRacunaDetails.BrRacuna_END.ToString()
            End Select

            ' Only BEZ_STAVKI selects the layout without items, and every other PrintOption value
            ' selects the layout with items; the item-specific parameters further down are added
            ' only for SA_STAVKAMA.
            If tobj_Preg_ListaRacunaDetails.PrintOption = enum_PrintOptions.BEZ_STAVKI Then
                myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_preg_Racuni_list_Details_BezStavki.rdlc"
            Else
                myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_preg_Racuni_list_Details_SaStavkama.rdlc"
            End If

            'HEADER RACUNA
            Dim tmp_ZaglavljeRacuna As New ReportDataSource

            'STAVKE RACUNA
            Dim tmp_StavkeRacuna As New ReportDataSource

            'GRID HEADER DATA SOURCES
            tmp_ZaglavljeRacuna.Name = "ds_preg_Racuni_lista_details_dt_preg_Racuni_lista"
            ' Both sources are always bound, even for the layout without items, and their names
            ' must match the dataset names declared in the RDLC files.
            tmp_StavkeRacuna.Name = "ds_preg_Racuni_lista_details_dt_preg_Racuni_lista_details"

            'FILL THE DATASETS

            'ZAGLAVLJE RACUNA
            tmp_ZaglavljeRacuna.Value = tobj_Preg_ListaRacunaDetails.ListaRacuna_Zaglavlje_DView

            'STAVKE RACUNA
            tmp_StavkeRacuna.Value = tobj_Preg_ListaRacunaDetails.ListaRacuna_StavkeDetails_Dview

            ' Existing sources are removed first, so a reused report holds exactly these two.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(tmp_ZaglavljeRacuna)
            myReport.DataSources.Add(tmp_StavkeRacuna)


            'PREPARE LIST OF PARAMETERS TO SEND TO REPORT
            Dim parameters As New List(Of ReportParameter)()

            'ADD LOGO IF EXITS Logo
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then

                ' The logo rule is the same as in the daily builder: the image is sent only when
                ' enabled and loaded, otherwise LOGO_HIDDEN is True.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    parameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    parameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    'LOGO NOT SET IN PROGRAM SETTINGS
                    parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                'NOT ALLOWED
                parameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            parameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            parameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            parameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            parameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))

            parameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            ' PRINT_TIME, SYSTEM_NAME and KASA_NAME follow the same rules as in the daily builder:
            ' the print time is always sent, possibly empty, and the names are sent only when
            ' non-empty.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                parameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                parameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            If var_Print_SYSTEM_NAME <> "" Then
                parameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                parameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            ' MAIN_LABEL and TIME_INTERVAL depend on the range kind; the dates use dd.MM.yyyy, and
            ' VRIJEME adds HH:mm to both ends.
            Select Case tobj_Preg_ListaRacunaDetails.enum_PeriodType
                Case mod_CONSTANTS.Enum_Period_Type.DNEVNO
                    parameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_DETAILS_DNEVNO, True))
                    parameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " & tobj_Preg_ListaRacunaDetails.Selected_Day.ToString("dd.MM.yyyy"), True))
                Case mod_CONSTANTS.Enum_Period_Type.PERIOD
                    parameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_DETAILS_PERIOD, True))
                    parameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Preg_ListaRacunaDetails.Selected_Day_START.ToString("dd.MM.yyyy") & "-" & tobj_Preg_ListaRacunaDetails.Selected_Day_END.ToString("dd.MM.yyyy"), True))
                Case mod_CONSTANTS.Enum_Period_Type.VRIJEME
                    parameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_DETAILS_PERIOD_VRIJEME, True))
                    parameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Preg_ListaRacunaDetails.Selected_Day_START.ToString("dd.MM.yyyy HH:mm") & "-" & tobj_Preg_ListaRacunaDetails.Selected_Day_END.ToString("dd.MM.yyyy HH:mm"), True))
                Case mod_CONSTANTS.Enum_Period_Type.BROJEVI
                    parameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_DETAILS_PERIOD_BROJEVI, True))
                    ' Bill numbers are joined with a plain hyphen, as in 10-25.
                    parameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_INTERVAL_BROJEVA_RACUNA & " " & tobj_Preg_ListaRacunaDetails.BrRacuna_START.ToString() & "-" & tobj_Preg_ListaRacunaDetails.BrRacuna_END.ToString(), True))
            End Select

            parameters.Add(New ReportParameter("GRID_SORT_BY", tobj_Preg_ListaRacunaDetails.SortBy_Description, True))

            ' Here the count comes from the first table of the DataSet, not from the header
            ' DataView, so a filter on that view does not change it.
            parameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA & " " & tobj_Preg_ListaRacunaDetails.ListaRacuna_DSet.Tables(0).Rows.Count, True))


            parameters.Add(New ReportParameter("LBL_STAT_R_BROJ", str_frmPrintA4_lbl_BROJ, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_PLACANJE", str_frmPrintA4_lbl_N_PLACANJA, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_OZNAKA_DJELATNIKA", str_frmPrintA4_lbl_OZNAKA_DJELATNIKA, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_POPUST", str_frmPrintA4_lbl_POPUST, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_KASA", str_frmPrintA4_lbl_KASA, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_PDV", str_frmPrintA4_lbl_PDV, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_JIR", str_frmPrintA4_lbl_JIR, True))

            ' These three captions are sent only for SA_STAVKAMA, because the layout without items
            ' may not declare them and SetParameters rejects undeclared names.
            If tobj_Preg_ListaRacunaDetails.PrintOption = enum_PrintOptions.SA_STAVKAMA Then
                parameters.Add(New ReportParameter("LBL_STAT_R_PLACANJE_1", str_frmPrintA4_lbl_PLACANJE_1, True))
                parameters.Add(New ReportParameter("LBL_STAT_R_PLACANJE_2", str_frmPrintA4_lbl_PLACANJE_2, True))
                parameters.Add(New ReportParameter("LBL_STAT_R_PLACANJE_3", str_frmPrintA4_lbl_PLACANJE_3, True))
            End If

            parameters.Add(New ReportParameter("LBL_STAT_R_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))

            parameters.Add(New ReportParameter("LBL_STAT_R_OZN_POS_PROS", str_frmPrintA4_lbl_OZN_POS_PROS, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_OZN_NAP_UREDAJA", str_frmPrintA4_lbl_OZN_NAP_UREDAJA, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_ZASTITNI_KOD", str_frmPrintA4_lbl_ZASTITNI_KOD, True))
            parameters.Add(New ReportParameter("LBL_STAT_R_NAKNADNA_DOSTAVA", str_frmPrintA4_lbl_NAKNADNA_DOSTAVA, True))


            '------------------------------------------------------------------------------------------------------------------
            'LABEL IZNOS BEZ POPUSTA PO STAVKAMA
            If tobj_Preg_ListaRacunaDetails.PrintOption = enum_PrintOptions.SA_STAVKAMA Then
                ' The caption for amounts without discount per item is also sent only to the
                ' layout with items.
                parameters.Add(New ReportParameter("LBL_STAT_IZNOS_BEZ_POPUSTA", str_frmPrintA4_lbl_IZNOS_BEZ_POPUSTA, True))
            End If
            'OSTALO

            parameters.Add(New ReportParameter("LBL_STAT_TOT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            parameters.Add(New ReportParameter("LBL_STAT_TOT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' Totals are preformatted with the same ####,##0.00 pattern as the daily list.
            parameters.Add(New ReportParameter("LBL_TOT_OSNOVICA", tobj_Preg_ListaRacunaDetails.TOT_Osnovica.ToString("####,##0.00"), True))
            parameters.Add(New ReportParameter("LBL_TOT_TOTAL", tobj_Preg_ListaRacunaDetails.TOT_Total.ToString("####,##0.00"), True))

            ' When v_U_Sustavu_PDV is off, the PDV caption and value are still sent, as empty
            ' strings, so both layouts always receive these two parameters.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                parameters.Add(New ReportParameter("LBL_STAT_TOT_PDV", str_frmPrintA4_lbl_PDV, True))
                parameters.Add(New ReportParameter("LBL_TOT_PDV", tobj_Preg_ListaRacunaDetails.TOT_Total_PDV.ToString("####,##0.00"), True))
            Else
                parameters.Add(New ReportParameter("LBL_STAT_TOT_PDV", "", True))
                parameters.Add(New ReportParameter("LBL_TOT_PDV", "", True))
            End If

            ' The POV_NAK column header, caption and total are sent only for SA_STAVKAMA.
            If tobj_Preg_ListaRacunaDetails.PrintOption = enum_PrintOptions.SA_STAVKAMA Then
                parameters.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
                parameters.Add(New ReportParameter("LBL_STAT_TOT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
                parameters.Add(New ReportParameter("LBL_TOT_POV_NAK", tobj_Preg_ListaRacunaDetails.TOT_Povratna_Naknada.ToString("####,##0.00"), True))

            End If

            ' SHOW_TIME_FORMAT is sent for both layouts with the same pattern as in the daily
            ' builder.
            parameters.Add(New ReportParameter("SHOW_TIME_FORMAT", "dd.MM.yyyy HH:mm", True))

            ' PDV_HIDDEN follows the same inverse rule as in the daily builder.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' STAVKA SAMO AKO JE U PDV-u, ODNOSNO AKO RACUN ZADOVOLJAVA USLOVE ZA FISKALIZACIJU
                parameters.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                'NOT ALLOWED
                parameters.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            ' FOOTER_TEXT is sent only when var_CONFIG_Printer_SHOW_PLAVO_INFO is set; otherwise
            ' its value is left to the report definition.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                parameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' Column headers for the item grid are sent only for SA_STAVKAMA, matching the layout
            ' that contains that grid.
            If tobj_Preg_ListaRacunaDetails.PrintOption = enum_PrintOptions.SA_STAVKAMA Then
                parameters.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_NAZIV_ARTIKLA, True))
                parameters.Add(New ReportParameter("GRID_HEADER_CIJENA_BEZ_POPUSTA", str_frmPrintA4_GRID_HEADER_CIJENA_BEZ_POPUSTA, True))
                parameters.Add(New ReportParameter("GRID_HEADER_POPUST", str_frmPrintA4_GRID_HEADER_POPUST, True))
                parameters.Add(New ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOL, True))
                parameters.Add(New ReportParameter("GRID_HEADER_CIJENA", str_frmPrintA4_GRID_HEADER_CIJENA, True))
                parameters.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            End If

            ' Set the report parameters for the report
            myReport.SetParameters(parameters)

        Catch ex As Exception

            ' Same catch-and-log behaviour as the daily builder, with its own tag so the log shows
            ' which builder failed.
            mod_log_ErrorFileWrite("744034" & vbNewLine & ex.ToString())

        End Try

    End Sub
  
#End Region

End Module
