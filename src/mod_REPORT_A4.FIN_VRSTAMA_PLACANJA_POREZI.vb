' Fills a Report Viewer LocalReport with the financial report by payment type and tax, using one
' report object and program-wide settings. The method names the output file from the period type
' and points the report at its embedded RDLC definition. It then binds five data tables of the
' report object as named data sources. Last, it builds one parameter list for the logo, the
' charts, the headings, the labels and the totals. That list is applied in a single SetParameters
' call, only after the definition and data sources are in place, and any exception is logged
' rather than passed to the caller.
Imports System.Text
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Management 'ovo nam je potrebno za dohvatiti fizicke adrese kartice i win registracijski kod
Imports System.Security.Cryptography
Imports Microsoft.Reporting.WinForms

Imports Utilities
Imports BluePOSM.mod_REPORT_A4_CHART_IMAGES

Partial Module mod_REPORT_A4


#Region "ORIGINAL - public DESCRIBE REPORT A4 VARIABLE"


#Region "CORE PATH TO FOLDER REPORTS IN MAIN PROJECT"

#End Region

#End Region

#Region "ORIGINAL - public DESCRIBE REPORT A4 PROCEDURES"



#Region "IZVJ_FIN_PO_STOLOVIMA"


#Region "IZVJ_FIN_PO_VRSTAMA_PLACANJA_POREZI"

    ''' <summary>
    ''' The LocalReport is changed in place. The report object is only read, so its tables and
    ''' totals must be filled before the call.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_FIN_PO_VRSTAMA_PLACANJA_POREZI(ByRef myReport As LocalReport, _
                                                            ByVal tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi As cls_izvj_Fin_VRSTE_PLACANJA_POREZI)



        ' Every step runs inside this one Try, so a failure at any point skips everything after
        ' it. For example, if chart drawing throws, no parameter is set at all, because
        ' SetParameters is the last statement.
        Try
            'Here we can change Report.DisplayName - file name if we send print to file
            '--------------------------------------------------------------------------------------------------------------
            If tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.DNEVNO Then
                ' A daily report gets a file name ending in the single day as yyyyMMdd. For any
                ' period type other than the two tested here, DisplayName keeps whatever value the
                ' LocalReport already had.
                myReport.DisplayName = "FinancijskoIzvjesce_PoVrstamaPlacanja_Porezi_" + tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.PERIOD Then
                ' A period report joins start and end as yyyyMMdd-yyyyMMdd. Unlike the daily name,
                ' this name has no "_Porezi" part.
                myReport.DisplayName = "FinancijskoIzvjesce_PoVrstamaPlacanja_" + tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay_Start.ToString("yyyyMMdd") + _
                "-" + tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay_End.ToString("yyyyMMdd")
            End If
            '--------------------------------------------------------------------------------------------------------------

            '1. Assign the report definitions for the LocalReport
            myReport.ReportEmbeddedResource = ReportPath_ProjectName + "Rep_izvj_fin_PoVrstamaPlacanja_Porezi.rdlc"

            '2. Creating Data Source instances 
            Dim MAIN_RDS As New ReportDataSource
            ' There are five data sources in total, one per table of the report object. Each is
            ' named, given its table and added to the report below.
            Dim REKAPITULACIJA_POREZA As New ReportDataSource()
            Dim REKAPITULACIJA_POREZA_TOTAL As New ReportDataSource()
            Dim PROMET_PO_SVIM_PLACANJIMA As New ReportDataSource()
            Dim PROMET_DETALJNO_PO_SVIM_PLACANJIMA As New ReportDataSource()

            '3. Set the name of the data source which MUST be same as specified at data set declaration
            MAIN_RDS.Name = "ds_izvj_fin_PoVrstamaPlacanja_Porezi_dt_izvj_fin_Detaljno_nacini_placanja"
            REKAPITULACIJA_POREZA.Name = "ds_izvj_fin_PoVrstamaPlacanja_Porezi_dt_izvj_fin_rek_poreza_DETALJNO"
            REKAPITULACIJA_POREZA_TOTAL.Name = "ds_izvj_fin_PoVrstamaPlacanja_Porezi_dt_izvj_fin_Detaljno_rek_poreza_TOTAL"
            PROMET_PO_SVIM_PLACANJIMA.Name = "ds_izvj_fin_PoVrstamaPlacanja_Porezi_dt_izvj_fin_Detaljno_nacini_placanja_sys"
            PROMET_DETALJNO_PO_SVIM_PLACANJIMA.Name = "ds_izvj_fin_PoVrstamaPlacanja_Porezi_dt_izvj_fin_DetaljnoDet_nacini_placanja"

            '4. Assign the data source to the datasource in the dataset
            MAIN_RDS.Value = tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_MAIN_DTable
            ' The tax recap split by payment type goes to the dataset named
            ' ..._rek_poreza_DETALJNO, and the overall recap goes to ..._rek_poreza_TOTAL.
            ' Swapping these two assignments would show each table in the other's place.
            REKAPITULACIJA_POREZA.Value = tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable
            REKAPITULACIJA_POREZA_TOTAL.Value = tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.RekapitulacijaPoreza_DTable

            ' These two tables are also drawn as charts below through their DefaultView. Any sort
            ' or row filter set on those views before the call shapes the charts as well.
            PROMET_PO_SVIM_PLACANJIMA.Value = tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_SYS_DTable
            PROMET_DETALJNO_PO_SVIM_PLACANJIMA.Value = tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_DETAILS_DTable

            '5. Remove all existing datasources for the report
            myReport.DataSources.Clear()

            '6. Add the datasource to the report
            myReport.DataSources.Add(MAIN_RDS)
            ' The Clear() call above runs before these adds, so sources left from an earlier
            ' report on the same LocalReport are not kept alongside these.
            myReport.DataSources.Add(REKAPITULACIJA_POREZA)
            myReport.DataSources.Add(REKAPITULACIJA_POREZA_TOTAL)
            myReport.DataSources.Add(PROMET_PO_SVIM_PLACANJIMA)
            myReport.DataSources.Add(PROMET_DETALJNO_PO_SVIM_PLACANJIMA)

            'construct report params
            Dim paramList As New List(Of ReportParameter)()


            '-------------------------------------------
            'LOGO IMAGE
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' LOGO_HIDDEN is sent as True when the logo option is off or no logo bitmap is
                ' loaded, and LOGO_IMAGE is added only when a bitmap exists. Booleans are passed
                ' where the constructor takes a string, so VB converts them to the text "True" or
                ' "False".
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    paramList.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The bitmap is encoded to JPEG bytes and then to Base64 text, because a
                    ' report parameter carries strings.
                    paramList.Add(New ReportParameter("LOGO_IMAGE", System.Convert.ToBase64String(mod_PUBLIC_FUNCTIONS.mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    paramList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                paramList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If
            '-------------------------------------------

            '-------------------------------------------
            'GRAPH IMAGE
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 Then

                    ' Two chart objects are created. The BAR branch uses one per chart, while the
                    ' PIE branch draws both images with the first object.
                    Dim mod_REPORT_CHART_IMAGE As New cls_rest_REPORT_CHART_IMAGE
                    Dim mod_REPORT_CHART_IMAGE_2 As New cls_rest_REPORT_CHART_IMAGE
                    Dim img_placanja_Image As Image = Nothing '<-dodano 03.03.2017 (Image radi cross thread execution)
                    Dim img_sus_Placanja_Image As Image = Nothing '<-dodano 03.03.2017 (Image radi cross thread execution)

                    ' Any chart type other than PIE falls to the BAR branch. Both charts take
                    ' their values from the TOTAL column. The label column is sypl_name_long for
                    ' the SYS table and np_name for the DETAILS table.
                    If tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.enumGraftype = mod_CONSTANTS.Enum_ChartType.PIE Then

                        img_sus_Placanja_Image = mod_REPORT_CHART_IMAGE.GetReport_PIE(900, 500, tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_SYS_DTable, tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_SYS_DTable.DefaultView, "sypl_name_long", "TOTAL", "<DATA_VALUE:###,0.00>")
                        img_placanja_Image = mod_REPORT_CHART_IMAGE.GetReport_PIE(900, 500, tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_DETAILS_DTable, tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.DefaultView, "np_name", "TOTAL", "<DATA_VALUE:###,0.00>")

                    Else ' prikazujemo BAR
                        ' BAR charts take one more format argument than PIE: the series-label
                        ' text, placed before the value format.
                        img_placanja_Image = mod_REPORT_CHART_IMAGE.GetReport_BAR(900, 500, tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_DETAILS_DTable, tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.DefaultView, "np_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                        img_sus_Placanja_Image = mod_REPORT_CHART_IMAGE_2.GetReport_BAR(900, 500, tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_SYS_DTable, tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_SYS_DTable.DefaultView, "sypl_name_long", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")

                    End If

                    paramList.Add(New ReportParameter("GRAPH_PLACANJA_HIDDEN", False, True))
                    paramList.Add(New ReportParameter("GRAPH_SYS_PLACANJA_HIDDEN", False, True))
                    ' With the chart option on, both images are sent and both hidden flags are
                    ' False. Each image goes through the same JPEG-then-Base64 path as the logo.
                    paramList.Add(New ReportParameter("GRAPH_PLACANJA_IMAGE", System.Convert.ToBase64String(mod_PUBLIC_FUNCTIONS.mod_public_Convert_Image_To_ByteArray(img_placanja_Image, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                    paramList.Add(New ReportParameter("GRAPH_SYS_PLACANJA_IMAGE", System.Convert.ToBase64String(mod_PUBLIC_FUNCTIONS.mod_public_Convert_Image_To_ByteArray(img_sus_Placanja_Image, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                    ' The images are disposed only after their bytes are in the parameter list.
                    ' The list holds the Base64 strings, so it no longer needs the Image objects.
                    If img_placanja_Image IsNot Nothing Then img_placanja_Image.Dispose()
                    If img_sus_Placanja_Image IsNot Nothing Then img_sus_Placanja_Image.Dispose()

            Else
                ' With the chart option off, no image is drawn and no image parameter is sent,
                ' only the two hidden flags.
                paramList.Add(New ReportParameter("GRAPH_PLACANJA_HIDDEN", True, True))
                paramList.Add(New ReportParameter("GRAPH_SYS_PLACANJA_HIDDEN", True, True))
            End If

            '-------------------------------------------


            'REPORT PARAMETERS:

            'COMPANY NAME
            'COMPANY DATA
            paramList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' Company data and object address each come from a helper function as a multi-line
            ' string and go in as a single parameter.
            paramList.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))


            'OBJECT NAME
            'OBJECT TYPE PODJETJE ili KNJIZARA
            paramList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            paramList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            paramList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            'VRIJEME ISPISA
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' The print time is the local clock when the parameters are built, formatted as
                ' day.month.year and 24-hour hour:minute. When the option is off, an empty string
                ' is still sent, so PRINT_TIME gets a value in both branches.
                paramList.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                paramList.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            ' SYSTEM_NAME and KASA_NAME are added only for non-empty names. When a name is empty,
            ' this call passes no value for that parameter.
            If var_Print_SYSTEM_NAME <> "" Then
                paramList.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If

            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                paramList.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If

            ' MAIN_LABEL uses the same two-way period test as DisplayName. Any other period type
            ' sends no MAIN_LABEL.
            If tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.DNEVNO Then
                paramList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO, True))
            ElseIf tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.PERIOD Then
                paramList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO, True))
            End If

            paramList.Add(New ReportParameter("SUBMAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PO_VRSTAMA_PLACANJA_I_POREZIMA, True))

            ' Dates here use dd.MM.yyyy, with a plain hyphen between the start and end of a
            ' period. As with MAIN_LABEL, any other period type sends no TIME_INTERVAL.
            If tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.DNEVNO Then
                paramList.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " & tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay.ToString("dd.MM.yyyy"), True))
            ElseIf tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.PERIOD Then
                paramList.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay_End.ToString("dd.MM.yyyy"), True))
            End If

            'GRID HEADER  
            paramList.Add(New ReportParameter("LBL_STAT_PROMET_PO_SVIM_PLACANJIMA", str_PRINT_PROMET_PO_SVIM_PLACANJIMA, True))
            paramList.Add(New ReportParameter("LBL_STAT_DET_PLACANJA", str_frmPrintA4_lbl_DET_NACINI_PLACANJA, True))
            paramList.Add(New ReportParameter("LBL_STAT_SYS_PLACANJA", str_frmPrintA4_lbl_SYS_NACINI_PLACANJA, True))


            paramList.Add(New ReportParameter("LBL_STAT_BROJ_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            paramList.Add(New ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            paramList.Add(New ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))
            paramList.Add(New ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            paramList.Add(New ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            paramList.Add(New ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            paramList.Add(New ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            ' The invoice count and the first and last invoice are passed without a format string,
            ' unlike the money amounts below.
            paramList.Add(New ReportParameter("LBL_BROJ_RACUNA", tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.UkupanBrojRacuna, True))
            paramList.Add(New ReportParameter("LBL_POCETNI_RACUN", tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.PocetniRacunFull, True))
            paramList.Add(New ReportParameter("LBL_ZAVRSNI_RACUN", tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.ZavrsniRacunFull, True))


            ' The format "####,##0.00" groups thousands and keeps two decimals, using the current
            ' culture's separators. For example, 1234.5 becomes 1,234.50 with a comma group
            ' separator and a dot decimal, and 0 becomes 0.00 because of the 0 placeholders.
            paramList.Add(New ReportParameter("LBL_POV_NAK", tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            paramList.Add(New ReportParameter("LBL_OSNOVICA", tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.tot_OSNOVICA.ToString("####,##0.00"), True))
            paramList.Add(New ReportParameter("LBL_PDV", tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.tot_PDV.ToString("####,##0.00"), True))
            paramList.Add(New ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.tot_TOTAL.ToString("####,##0.00"), True))

            ' The cash-in-drawer labels and values (daily deposit and total in the till) are added
            ' only for daily reports. Period reports send none of these five parameters.
            If tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = mod_CONSTANTS.Enum_Period_Type.DNEVNO Then
                paramList.Add(New ReportParameter("LBL_STAT_STANJE_GOTOVINE_U_BLAGAJNI", str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI, True))
                paramList.Add(New ReportParameter("LBL_STAT_DNEVNI_POLOG", str_frmPrintA4_lbl_DNEVNI_POLOG, True))
                paramList.Add(New ReportParameter("LBL_STAT_UKUPNO_U_KASI", str_frmPrintA4_lbl_UKUPNO_U_KASI, True))
                paramList.Add(New ReportParameter("LBL_DNEVNI_POLOG", tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.DnevniPolog.ToString("####,##0.00"), True))
                paramList.Add(New ReportParameter("LBL_UKUPNO_U_KASI", tobj_Izvj_Fin_Po_Vrstama_Placanja_Porezi.UkupnoUKasi.ToString("####,##0.00"), True))
            End If

            paramList.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            paramList.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA_PO_PLACANJIMA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_PO_PLACANJIMA, True))

            paramList.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            paramList.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            paramList.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            paramList.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))

            paramList.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            paramList.Add(New ReportParameter("GRID_HEADER_NACIN_PLACANJA", str_frmPrintA4_GRID_HEADER_NACIN_PLACANJA, True))

            ' PDV_HIDDEN is False only when the fiscal setting v_U_Sustavu_PDV is True, so the VAT
            ' flag follows that one setting.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                paramList.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                paramList.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            '-----------------------------------------------------------------------------------------------
            'PLAVO INFO PORUKA NA KRAJU DETALJNOG RACUNA
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                ' FOOTER_TEXT is added only when the option is on. Otherwise this call passes no
                ' value for it.
                paramList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If
            '-----------------------------------------------------------------------------------------------

            'END OF REPORT PARAMETERS
            myReport.SetParameters(paramList)

        Catch ex As Exception
            ' The log entry is a fixed numeric tag followed by the full exception text. The
            ' exception is not rethrown, so the caller continues with whatever state the
            ' LocalReport had reached.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("10346674" & vbNewLine & ex.ToString)
        End Try



    End Sub

#End Region

#End Region

#End Region


End Module
