' Builds the financial report by article group on an A4 LocalReport from one prepared
' cls_izvj_Fin_GRUPE_ARTIKALA object. The single procedure names the report after the chosen day
' or period, loads the embedded RDLC layout and binds three data tables to it. It then collects
' ReportParameter values in a list and sends them with one SetParameters call at the end. Those
' values are company and object details, optional logo and chart images, translated labels and
' formatted totals. Global configuration decides which parts are shown, and any exception is
' logged rather than passed back to the caller.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

    ''' <summary>
    ''' The caller passes a LocalReport, typically from a viewer, and this procedure fills its name,
    ''' layout, data sources and parameters in place. The period type decides the file name, the
    ''' main label, the time interval text and whether the daily cash lines appear.
    ''' </summary>
    Public Sub CreateListReport_IZVJ_FIN_PO_GRUPAMA_ARTIKALA(ByRef myReport As LocalReport, ByVal tobj_Izvj_Fin_Po_Grupama_Artikala As cls_izvj_Fin_GRUPE_ARTIKALA)
        ' Any exception inside this block is written to the error log and swallowed, so the caller
        ' may be left with a report that is only partly set up.
        Try
            'report name
            If tobj_Izvj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' The yyyyMMdd format gives an eight-digit date with the year first, so saved
                ' reports sort by date. A period type other than DNEVNO or PERIOD leaves
                ' DisplayName unchanged.
                myReport.DisplayName = "FinancijskoIzvjesce_PoGrupamaArtikala_" & tobj_Izvj_Fin_Po_Grupama_Artikala.SelectedDay.ToString("yyyyMMdd")
            ElseIf tobj_Izvj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' For a period, both bounds go into the name, joined by a hyphen.
                myReport.DisplayName = "FinancijskoIzvjesce_PoGrupamaArtikala_" & tobj_Izvj_Fin_Po_Grupama_Artikala.SelectedDay_Start.ToString("yyyyMMdd") & "-" & tobj_Izvj_Fin_Po_Grupama_Artikala.SelectedDay_End.ToString("yyyyMMdd")
            End If

            ' The layout is read from an embedded resource, so the RDLC name must match the
            ' resource built into the assembly under the ReportPath_ProjectName prefix.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_izvj_fin_PoGrupamaArtikala.rdlc"

            'DATA REPORTA================================================================================================================================
            Dim ReportDataSource_1 As New ReportDataSource
            ' The three sources feed the group turnover table, the detailed tax recapitulation per
            ' group and the tax recapitulation totals.
            Dim ReportDataSource_2 As New ReportDataSource
            Dim ReportDataSource_3 As New ReportDataSource

            ' These names must match the dataset names declared in the RDLC, or the report cannot
            ' find its data.
            ReportDataSource_1.Name = "ds_izvj_fin_PoGrupamaArtikala_dt_izvj_fin_GrupeArtikala"
            ReportDataSource_2.Name = "ds_izvj_fin_PoGrupamaArtikala_dt_izvj_fin_rek_poreza_DETALJNO"
            ReportDataSource_3.Name = "ds_izvj_fin_PoGrupamaArtikala_dt_izvj_fin_Detaljno_rek_poreza_TOTAL"

            ' The same turnover table also feeds the chart below, so the chart and the grid show
            ' the same rows.
            ReportDataSource_1.Value = tobj_Izvj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable
            ReportDataSource_2.Value = tobj_Izvj_Fin_Po_Grupama_Artikala.RekapitulacijaPoreza_PoGrupamaArtikala_DTable
            ReportDataSource_3.Value = tobj_Izvj_Fin_Po_Grupama_Artikala.RekapitulacijaPoreza_DTable

            ' Clearing first keeps sources from a report built earlier on the same LocalReport out
            ' of this one.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(ReportDataSource_1)
            myReport.DataSources.Add(ReportDataSource_2)
            myReport.DataSources.Add(ReportDataSource_3)

            ' Parameters are collected here and applied together at the end. Every name must exist
            ' in the RDLC.
            Dim List_ReportPARAMETRI As New List(Of ReportParameter)

            'vidi jel se prikazuje logo firme------------------------------------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                'prikazuj logo
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' CType(False, String) yields the text "False", which the layout reads to
                    ' decide visibility. The third argument marks the parameter as visible.
                    List_ReportPARAMETRI.Add(New ReportParameter("LOGO_HIDDEN", CType(False, String), True))
                    ' The logo travels as text: the bitmap is converted to JPEG bytes and then to
                    ' Base64, which the layout can decode into an image.
                    List_ReportPARAMETRI.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Imaging.ImageFormat.Jpeg)), True))
                Else
                    ' Logo display is switched on but no logo is loaded, so the image is hidden
                    ' and LOGO_IMAGE is never sent.
                    List_ReportPARAMETRI.Add(New ReportParameter("LOGO_HIDDEN", CType(True, String), True))
                End If
            Else
                'ne prikazuj logo
                List_ReportPARAMETRI.Add(New ReportParameter("LOGO_HIDDEN", CType(True, String), True))
            End If

            'define GRAF-------------------------------------------------------------------------------------------------------------------------------------------------------------
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 = True Then
                ' A chart is drawn only when the A4 chart option is on. Otherwise only
                ' GRAPH_HIDDEN = "True" is sent.
                Dim CHART_IMAGE As New cls_rest_REPORT_CHART_IMAGE

                ' Starts as Nothing so the Dispose check below has a defined value whichever chart
                ' branch runs.
                Dim Graf_Image As Image = Nothing

                'ili PIE ili BAR
                If tobj_Izvj_Fin_Po_Grupama_Artikala.enumGraftype = Enum_ChartType.PIE Then
                    ' The pie is drawn from the turnover table and its DefaultView, with
                    ' GRUPA_ARTIKALA for labels and TOTAL for values. The value pattern ###,0.00
                    ' shows two decimals.
                    Graf_Image = CHART_IMAGE.GetReport_PIE(475, 350, tobj_Izvj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable, tobj_Izvj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable.DefaultView, "GRUPA_ARTIKALA", "TOTAL", "<DATA_VALUE:###,0.00>")
                Else
                    ' Every chart type other than PIE falls to a bar chart, with the same numbers,
                    ' columns and value pattern plus a series label.
                    Graf_Image = CHART_IMAGE.GetReport_BAR(475, 350, tobj_Izvj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable, tobj_Izvj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable.DefaultView, "GRUPA_ARTIKALA", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                End If

                'prikazuj graf
                List_ReportPARAMETRI.Add(New ReportParameter("GRAPH_HIDDEN", CType(False, String), True))
                ' The image is encoded to Base64 JPEG before disposal, because the parameter keeps
                ' only the string and not the image.
                List_ReportPARAMETRI.Add(New ReportParameter("GRAPH_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(Graf_Image, Imaging.ImageFormat.Jpeg)), True))
                ' The chart bitmap is created here, so it is released here once its bytes are
                ' taken.
                If Graf_Image IsNot Nothing Then Graf_Image.Dispose()
            Else
                'ne prikazuj graf
                List_ReportPARAMETRI.Add(New ReportParameter("GRAPH_HIDDEN", CType(True, String), True))
            End If

            'ime firme ili veceg sustava----------------------------------------------------------------------------------------------------------
            List_ReportPARAMETRI.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            'podaci firme
            List_ReportPARAMETRI.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            'tip objekta ili cijelog sustava na kojem radimo-------------------------------------------------------------------------------------
            List_ReportPARAMETRI.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            'ime objekta na kojem radimo------------------------------------------------------------------------------------------------------
            List_ReportPARAMETRI.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            'adresa objekta
            List_ReportPARAMETRI.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            'vidi jel se ispisuje vrijeme na ispis-------------------------------------------------------------------------------------------------------
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The print time has minute precision, using the same dd.MM.yyyy day order as the
                ' interval text, behind its translated label.
                List_ReportPARAMETRI.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                ' An empty string is still sent so the layout always has a value for PRINT_TIME.
                List_ReportPARAMETRI.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            'ime SUSTAVA----------------------------------------------------------------------------------------------------------
            If var_Print_SYSTEM_NAME <> "" Then List_ReportPARAMETRI.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))

            'ime nase kase-------------------------------------------------------------------------------------------------------------------------
            If varConfig_KASA_INFO.Kasa_Name <> "" Then List_ReportPARAMETRI.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))

            'MAIN_LABEL na vrhu-------------------------------------------------------------------------------------------------------------------------
            If tobj_Izvj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' The main label depends on the period type. An unknown type adds no MAIN_LABEL,
                ' which leaves it to whatever the RDLC supplies.
                List_ReportPARAMETRI.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_DNEVNO, True))
            ElseIf tobj_Izvj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.PERIOD Then
                List_ReportPARAMETRI.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PERIODICNO, True))
            End If

            'SUBMAIN_LABEL na vrhu-----------------------------------------------------------------------------------------------------------------------
            List_ReportPARAMETRI.Add(New ReportParameter("SUBMAIN_LABEL", str_frmPrintA4_MAIN_STRING_IZVJ_FIN_PO_GRUPAMA_ARTIKLA, True))

            'vidi jel se ispisuje NADNEVAK ili PERIOD--------------------------------------------------------------------------------------------------
            If tobj_Izvj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                'dnevno - stavi datum
                List_ReportPARAMETRI.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_NADNEVAK & " " & tobj_Izvj_Fin_Po_Grupama_Artikala.SelectedDay.ToString("dd.MM.yyyy"), True))
            ElseIf tobj_Izvj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.PERIOD Then
                'period - stavi granice perioda
                List_ReportPARAMETRI.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Izvj_Fin_Po_Grupama_Artikala.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & tobj_Izvj_Fin_Po_Grupama_Artikala.SelectedDay_End.ToString("dd.MM.yyyy"), True))
            End If


            'natpis --------------------------------------------------------------------------------------------------------------------------------------------
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_PROMET_PO_SVIM_PLACANJIMA", str_PRINT_PROMET_PO_SVIM_PLACANJIMA, True))
            ' The LBL_STAT_ parameters carry translated captions. Their matching LBL_ parameters
            ' below carry the values.
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_BROJ_RACUNA", str_frmPrintA4_lbl_BROJ_RACUNA, True))
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_POCETNI_RACUN", str_frmPrintA4_lbl_POCETNI_RACUN, True))
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_ZAVRSNI_RACUN", str_frmPrintA4_lbl_ZAVRSNI_RACUN, True))
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))

            'vrijednosti ---------------------------------------------------------------------------------------------------------------------------------------
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_BROJ_RACUNA", CStr(tobj_Izvj_Fin_Po_Grupama_Artikala.UkupanBrojRacuna), True))
            ' The first and last receipt texts are passed as the object provides them, without
            ' formatting here.
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_POCETNI_RACUN", tobj_Izvj_Fin_Po_Grupama_Artikala.PocetniRacunFull, True))
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_ZAVRSNI_RACUN", tobj_Izvj_Fin_Po_Grupama_Artikala.ZavrsniRacunFull, True))
            ' "####,##0.00" always shows two decimals and groups thousands, so 1234.5 prints as
            ' 1,234.50, with separators taken from the current culture.
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_POV_NAK", tobj_Izvj_Fin_Po_Grupama_Artikala.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_OSNOVICA", tobj_Izvj_Fin_Po_Grupama_Artikala.tot_OSNOVICA.ToString("####,##0.00"), True))
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_PDV", tobj_Izvj_Fin_Po_Grupama_Artikala.tot_PDV.ToString("####,##0.00"), True))
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_TOTAL", tobj_Izvj_Fin_Po_Grupama_Artikala.tot_TOTAL.ToString("####,##0.00"), True))

            ' The cash-in-till block is sent only for daily reports. For a period these parameters
            ' are not set at all.
            If tobj_Izvj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_STANJE_GOTOVINE_U_BLAGAJNI", str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI, True))
                List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_DNEVNI_POLOG", str_frmPrintA4_lbl_DNEVNI_POLOG, True))
                List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_UKUPNO_U_KASI", str_frmPrintA4_lbl_UKUPNO_U_KASI, True))
                ' The daily deposit and the total in the till use the same two-decimal format as
                ' the totals above.
                List_ReportPARAMETRI.Add(New ReportParameter("LBL_DNEVNI_POLOG", tobj_Izvj_Fin_Po_Grupama_Artikala.DnevniPolog.ToString("####,##0.00"), True))
                List_ReportPARAMETRI.Add(New ReportParameter("LBL_UKUPNO_U_KASI", tobj_Izvj_Fin_Po_Grupama_Artikala.UkupnoUKasi.ToString("####,##0.00"), True))
            End If

            'define REPORT PARAMETRI SKROZ DOLJE-----------------------------------------------------------------------------------------------------------
            List_ReportPARAMETRI.Add(New ReportParameter("LBL_STAT_REKAPITULACIJA_POREZA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA, True))
            ' These are column headers for the tax recapitulation and article group grids.
            List_ReportPARAMETRI.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            List_ReportPARAMETRI.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            List_ReportPARAMETRI.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            List_ReportPARAMETRI.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            List_ReportPARAMETRI.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            List_ReportPARAMETRI.Add(New ReportParameter("GRID_HEADER_GRUPA_ARTIKALA", str_frmPrintA4_GRID_HEADER_GRUPE_ARTIKALA, True))
            'vidi jel sustav u PDV-----------------------------------------------------------------------------------------------------------------------
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' The PDV columns are shown only when the fiscal configuration marks the business
                ' as in the VAT system.
                List_ReportPARAMETRI.Add(New ReportParameter("PDV_HIDDEN", CType(False, String), True))
            Else
                List_ReportPARAMETRI.Add(New ReportParameter("PDV_HIDDEN", CType(True, String), True))
            End If

            'footer ---------------------------------------------------------------------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' The footer text is sent only when its display option is on. Otherwise
                ' FOOTER_TEXT is left out, like SYSTEM_NAME and KASA_NAME when their names are
                ' empty.
                List_ReportPARAMETRI.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All parameters are applied in one call. A name the RDLC does not declare raises an
            ' exception here, which the Catch below logs.
            myReport.SetParameters(List_ReportPARAMETRI)


        Catch ex As Exception
            ' The fixed code 10340003 identifies this procedure in the error file, followed by the
            ' full exception text and stack trace.
            mod_log_ErrorFileWrite("10340003" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Module
