' Configures a Microsoft Reporting LocalReport for two A4 warehouse list printouts: the list of
' issue documents (izdatnice) and the list of inventories (inventure). Both methods follow the
' same sequence. They name the print job from the object's date range and select the embedded
' .rdlc file. Next they replace the report's data sources with three views taken from the list
' object: the main grid plus two tax recapitulation tables. Finally they gather all captions,
' header data and formatted totals into one parameter list, taken from global configuration and
' the list object, and apply it with a single SetParameters call. Data source and parameter names
' must match those defined in the .rdlc. Any exception is logged with a numeric code and
' swallowed, so the caller can be left with a report that is only partly configured.
Imports BluePOSM
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

#Region "SKLADISTE"

    ''' <summary>
    ''' Fills the caller's LocalReport in place from an issue document list object; the object must
    ''' already hold its result view, both tax recap views and its Count_ totals.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_LISTA_IZDATNICA(ByRef myReport As LocalReport, ByVal tobj_Sklad_ListaIzdatnica As cls_sklad_IZDATNICA_List)

        ' Nothing is rethrown: a failure at any step is only written to the error log, and later
        ' steps, including SetParameters, are then skipped.
        Try
            'POSTAVLJANJE NAZIVA PRINT JOBA
            If tobj_Sklad_ListaIzdatnica.IsAll = False Then
                ' Dates are formatted as ddMMyyyy without separators, so the job name carries the
                ' start and end of the selected period.
                myReport.DisplayName = "ListaIzdatnica_" & tobj_Sklad_ListaIzdatnica.DateStart.ToString("ddMMyyyy") & "-" & tobj_Sklad_ListaIzdatnica.DateEnd.ToString("ddMMyyyy")
            Else
                ' When the list covers all documents there is no range, so the job name is fixed.
                myReport.DisplayName = "ListaIzdatnica"
            End If

            'SOURCEOFREPORT
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_Lista_Izdatnice.rdlc"
            'IZVORI PODATAKA
            Dim reportDataSource_dt_sklad_Lista_Izdatnice As New ReportDataSource
            ' Besides the main grid there are two tax recapitulation tables, one for purchase
            ' (NABAVA) values and one for charged (ZADUZENJE) values.
            Dim reportDataSource_dt_Rekap_Poreza_NABAVA As New ReportDataSource
            Dim reportDataSource_dt_Rekap_Poreza_ZADUZENJE As New ReportDataSource
            ' Each name follows the pattern dataset_table and must equal a dataset name inside
            ' Rep_sklad_Lista_Izdatnice.rdlc, or that table receives no rows.
            reportDataSource_dt_sklad_Lista_Izdatnice.Name = "ds_sklad_Lista_Izdatnice_dt_sklad_Lista_Izdatnice"
            reportDataSource_dt_Rekap_Poreza_NABAVA.Name = "ds_sklad_Lista_Izdatnice_dt_Rekap_Poreza_NABAVA"
            reportDataSource_dt_Rekap_Poreza_ZADUZENJE.Name = "ds_sklad_Lista_Izdatnice_dt_Rekap_Poreza_ZADUZENJE"

            ' This same view is counted later for GRID_COUNT, so the printed count always matches
            ' the rows bound to the grid.
            reportDataSource_dt_sklad_Lista_Izdatnice.Value = tobj_Sklad_ListaIzdatnica.Result_DView
            reportDataSource_dt_Rekap_Poreza_NABAVA.Value = tobj_Sklad_ListaIzdatnica.Rekap_Poreza_NABAVA_DView
            reportDataSource_dt_Rekap_Poreza_ZADUZENJE.Value = tobj_Sklad_ListaIzdatnica.Rekap_Poreza_ZADUZENJE_DView

            ' Clearing first stops data sources from an earlier call on the same LocalReport from
            ' staying alongside the new ones under the same names.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource_dt_sklad_Lista_Izdatnice)
            myReport.DataSources.Add(reportDataSource_dt_Rekap_Poreza_NABAVA)
            myReport.DataSources.Add(reportDataSource_dt_Rekap_Poreza_ZADUZENJE)


            '------------------------------------------------------------------------------------------'
            ' POČETAK HEADER-A DOKUMENTA
            '------------------------------------------------------------------------------------------'
            Dim reportParameterList As New List(Of ReportParameter)

            'LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo is shown only when the config flag is on and a bitmap is loaded; in
                ' every other case only LOGO_HIDDEN = True is passed and LOGO_IMAGE is left out.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' The ReportParameter constructor takes a string value, so VB converts the
                    ' Boolean False to the text "False", which the report reads as its hide flag.
                    reportParameterList.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' Parameters carry only strings, so the bitmap is encoded as JPEG bytes and
                    ' then as a Base64 string for the report to display.
                    reportParameterList.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    reportParameterList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                reportParameterList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If
            'PODACI O FIRMI GLAVA DOKUMENTA
            reportParameterList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' Company details come from a helper that returns one multiline string, not one
            ' parameter per field.
            reportParameterList.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            'PODACI O OBJEKTU GLAVA DOKUMENTA
            reportParameterList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            reportParameterList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            ' The object address is likewise passed as a single multiline string from a helper.
            reportParameterList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            'VRIJEME ISPISIVANJA
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The current local time is added after the caption, e.g. "dd.MM.yyyy HH:mm" on a
                ' 24-hour clock; when the option is off, an empty string is passed so the
                ' parameter still has a value.
                reportParameterList.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                reportParameterList.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            'GLAVNA LABELA IZVJESTAJA
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_IZDATNICA_NAZIV = "" Then
                ' An empty configured document name falls back to the default list label.
                reportParameterList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_LISTA_IZDATNICA, True))
            Else
                ' Otherwise the caption for "list" is followed by the configured name, so the
                ' heading follows the user's own name for issue documents.
                reportParameterList.Add(New ReportParameter("MAIN_LABEL", str_PRINT_CAP_LISTA & " " & varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_IZDATNICA_NAZIV, True))
            End If
            'var_Print_SYSTEM_NAME
            If var_Print_SYSTEM_NAME <> "" Then
                ' SYSTEM_NAME is added only when a system name is set; unlike PRINT_TIME, it is
                ' not passed at all when empty.
                reportParameterList.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            'KASA OPTION
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                ' KASA_NAME follows the same rule: it is added only when the register has a name.
                reportParameterList.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If
            'PERIOD
            If tobj_Sklad_ListaIzdatnica.IsAll = False Then
                ' Here the dates use dots (dd.MM.yyyy), unlike the job name, giving a readable
                ' "start - end" period line.
                reportParameterList.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Sklad_ListaIzdatnica.DateStart.ToString("dd.MM.yyyy") & " - " & tobj_Sklad_ListaIzdatnica.DateEnd.ToString("dd.MM.yyyy"), True))
            Else
                ' For an unbounded list, the period line is replaced by the caption for all
                ' documents.
                reportParameterList.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_SVI_DOKUMENTI, True))
            End If
            'GRID HEADER
            'SORTIRANJE
            reportParameterList.Add(New ReportParameter("GRID_SORT_BY", tobj_Sklad_ListaIzdatnica.SortBy_Description, True))
            'BROJ IZDATNICA
            reportParameterList.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_IZDATNICE & " " & tobj_Sklad_ListaIzdatnica.Result_DView.Count, True))
            'BROJ
            reportParameterList.Add(New ReportParameter("GRID_HEADER_BROJ", str_frmPrintA4_GRID_HEADER_BROJ, True))
            'NADNEVAK
            reportParameterList.Add(New ReportParameter("GRID_HEADER_DATUM", str_frmPrintA4_GRID_HEADER_NADNEVAK, True))
            'MJESTO OTPREME
            reportParameterList.Add(New ReportParameter("GRID_HEADER_MJESTO_OTPREME", str_frmPrintA4_GRID_HEADER_MJESTO_OTPREME, True))
            'OPIS
            reportParameterList.Add(New ReportParameter("GRID_HEADER_OPIS", str_frmPrintA4_GRID_HEADER_OPIS, True))
            'TOT_P_NAB_PORCJENA
            reportParameterList.Add(New ReportParameter("GRID_HEADER_TOT_PROS_NAB_VPC", str_frmPrintA4_GRID_HEADER_TOT_PO_PROS_NAB_VPC, True))
            'POVRATNA NAKNADA
            reportParameterList.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            'OSNOVICA
            reportParameterList.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_TOT_OSNOVICA, True))
            'PDV
            reportParameterList.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_TOT_PDV, True))
            'UKUPNO
            reportParameterList.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_TOT_UKUPNO, True))
            'GRID 2
            reportParameterList.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            ' These two captions head the columns of both tax recapitulation tables.
            reportParameterList.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))

            'STATISTIKE (POV_NAK, OSNOVICA, UKUPNO)
            reportParameterList.Add(New ReportParameter("STAT_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            ' STAT_ parameters are only labels; the matching values are passed separately below as
            ' preformatted strings.
            reportParameterList.Add(New ReportParameter("STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            ' This label heads the total column of the statistics block.
            reportParameterList.Add(New ReportParameter("STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            'POV_NAK
            reportParameterList.Add(New ReportParameter("POV_NAK", tobj_Sklad_ListaIzdatnica.Count_POVRATNA_NAKNADA.ToString("####,##0.00"), True))
            'NAB_OSNOVICA
            reportParameterList.Add(New ReportParameter("NAB_OSNOVICA", tobj_Sklad_ListaIzdatnica.Count_Nabava_OSNOVICA.ToString("####,##0.00"), True))
            'NAB_UKUPNO
            reportParameterList.Add(New ReportParameter("NAB_UKUPNO", tobj_Sklad_ListaIzdatnica.Count_Nabava_UKUPNO.ToString("####,##0.00"), True))
            'ZAD_OSNOVICA
            reportParameterList.Add(New ReportParameter("ZAD_OSNOVICA", tobj_Sklad_ListaIzdatnica.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00"), True))
            'ZAD_UKUPNO
            reportParameterList.Add(New ReportParameter("ZAD_UKUPNO", tobj_Sklad_ListaIzdatnica.Count_Zaduzenje_UKUPNO.ToString("####,##0.00"), True))


            ' These labels head the purchase total and charged total rows of the statistics block.
            reportParameterList.Add(New ReportParameter("STAT_UKUPNO_NABAVA", str_frmPrintA4_lbl_UKUPNO_NABAVA, True))
            reportParameterList.Add(New ReportParameter("STAT_UKUPNO_ZADUZENJE", str_frmPrintA4_lbl_UKUPNO_ZADUZENJE, True))


            ' These labels title the two recap tables bound above as data sources.
            reportParameterList.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_ZADUZENJE", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ZADUZENJE, True))
            reportParameterList.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_NABAVA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_NABAVA, True))


            ' U_sustavu pdv odradjuje se HIDDEN-om parametar
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                'PDV_NABAVA
                reportParameterList.Add(New ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
                ' VAT totals are filled only when the business is in the VAT system; otherwise all
                ' three parameters are passed as empty strings, so they still exist in the report.
                reportParameterList.Add(New ReportParameter("NAB_PDV", tobj_Sklad_ListaIzdatnica.Count_Nabava_PDV.ToString("####,##0.00"), True))
                reportParameterList.Add(New ReportParameter("ZAD_PDV", tobj_Sklad_ListaIzdatnica.Count_Zaduzenje_PDV.ToString("####,##0.00"), True))
            Else
                reportParameterList.Add(New ReportParameter("STAT_PDV", "", True))
                reportParameterList.Add(New ReportParameter("NAB_PDV", "", True))
                reportParameterList.Add(New ReportParameter("ZAD_PDV", "", True))
            End If

            'SAKRIJ PDV RED I PORESKU REKAPITULACIJU AKO NIJE U SUSTAVU PDV
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' The same VAT flag is checked again to set PDV_HIDDEN, which the report uses to
                ' hide the VAT row and the tax recap; the Boolean reaches it as the text "True" or
                ' "False".
                reportParameterList.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                reportParameterList.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            'FOOTER INFO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                ' FOOTER_TEXT is added only when the footer option is on; there is no else branch
                ' that passes an empty value.
                reportParameterList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All parameters are applied in one call, after every branch above has added its
            ' entries.
            myReport.SetParameters(reportParameterList)
        Catch ex As Exception
            ' The code 744046 identifies the issue list builder in the log; the inventory builder
            ' uses 744044.
            mod_log_ErrorFileWrite("744046" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the inventory list printout in the same way, but its totals come in two groups:
    ''' differences (Razlika) and found stock (Zateceno). It has no sort description, uses a fixed
    ''' main label, and always passes VAT values, leaving their visibility to PDV_HIDDEN alone.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_LISTA_INVENTURA(ByRef myReport As LocalReport, ByVal tobj_Sklad_InventuraListObj As cls_sklad_INVENTURA_List)

        Try
            'POSTAVLJANJE NAZIVA PRINT JOBA
            If tobj_Sklad_InventuraListObj.IsAll = False Then
                ' This list class exposes its period as StartDate/EndDate rather than
                ' DateStart/DateEnd; the format is the same as for the issue list.
                myReport.DisplayName = "ListaInventura_" & tobj_Sklad_InventuraListObj.StartDate.ToString("ddMMyyyy") & "-" & tobj_Sklad_InventuraListObj.EndDate.ToString("ddMMyyyy")
            Else
                ' An unbounded inventory list gets a fixed job name without a date range.
                myReport.DisplayName = "ListaInventura"
            End If

            'SOURCEOFREPORT
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_Lista_Inventura.rdlc"
            'IZVORI PODATAKA
            Dim reportDataSource_dt_sklad_Lista_Inventura As New ReportDataSource
            Dim reportDataSource_dt_Rekap_Poreza_NABAVA As New ReportDataSource
            Dim reportDataSource_dt_Rekap_Poreza_ZADUZENJE As New ReportDataSource
            ' These names must match the datasets in Rep_sklad_Lista_Inventura.rdlc; they differ
            ' from the issue list only in the dataset prefix.
            reportDataSource_dt_sklad_Lista_Inventura.Name = "ds_sklad_Lista_Inventura_dt_sklad_Lista_Inventura"
            reportDataSource_dt_Rekap_Poreza_NABAVA.Name = "ds_sklad_Lista_Inventura_dt_Rekap_Poreza_NABAVA"
            reportDataSource_dt_Rekap_Poreza_ZADUZENJE.Name = "ds_sklad_Lista_Inventura_dt_Rekap_Poreza_ZADUZENJE"
            reportDataSource_dt_sklad_Lista_Inventura.Value = tobj_Sklad_InventuraListObj.Result_DView
            ' The recap tables for inventory are bound to the difference (Razlika) views, not to
            ' found totals.
            reportDataSource_dt_Rekap_Poreza_NABAVA.Value = tobj_Sklad_InventuraListObj.Rekap_Poreza_Razlika_NABAVA_DView
            reportDataSource_dt_Rekap_Poreza_ZADUZENJE.Value = tobj_Sklad_InventuraListObj.Rekap_Poreza_Razlika_ZADUZENJE_DView

            ' Existing data sources are cleared before the three new ones are added, as in the
            ' issue list.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource_dt_sklad_Lista_Inventura)
            myReport.DataSources.Add(reportDataSource_dt_Rekap_Poreza_NABAVA)
            myReport.DataSources.Add(reportDataSource_dt_Rekap_Poreza_ZADUZENJE)

            '------------------------------------------------------------------------------------------'
            ' POČETAK HEADER-A DOKUMENTA
            '------------------------------------------------------------------------------------------'
            Dim reportParameterList As New List(Of ReportParameter)

            'LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo follows the same rules as the issue list: the flag and a loaded bitmap
                ' are both required.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    reportParameterList.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    reportParameterList.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    reportParameterList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                reportParameterList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If
            'PODACI O FIRMI GLAVA DOKUMENTA
            reportParameterList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' Header company and object data come from the same helpers as in the issue list.
            reportParameterList.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))
            'PODACI O OBJEKTU GLAVA DOKUMENTA
            reportParameterList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            reportParameterList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            reportParameterList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            'VRIJEME ISPISIVANJA
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' When the option is off, PRINT_TIME is passed as an empty string.
                reportParameterList.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                reportParameterList.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            'GLAVNA LABELA IZVJESTAJA
            reportParameterList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_LISTA_INVENTURA, True))

            'var_Print_SYSTEM_NAME
            If var_Print_SYSTEM_NAME <> "" Then
                ' SYSTEM_NAME and KASA_NAME are passed only when they are non-empty.
                reportParameterList.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            'KASA OPTION
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                reportParameterList.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If
            'PERIOD
            If tobj_Sklad_InventuraListObj.IsAll = False Then
                ' The period line uses dotted dates; when IsAll is set, the caption for all
                ' documents is used instead.
                reportParameterList.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Sklad_InventuraListObj.StartDate.ToString("dd.MM.yyyy") & " - " & tobj_Sklad_InventuraListObj.EndDate.ToString("dd.MM.yyyy"), True))
            Else
                reportParameterList.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_SVI_DOKUMENTI, True))
            End If


            'BROJ INVENTURA
            reportParameterList.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_INVENTURA & " " & tobj_Sklad_InventuraListObj.Result_DView.Count, True))
            'NADNEVAK
            reportParameterList.Add(New ReportParameter("GRID_HEADER_NADNEVAK", str_frmPrintA4_GRID_HEADER_NADNEVAK, True))
            'NAPOMENA
            reportParameterList.Add(New ReportParameter("GRID_HEADER_NAPOMENA", str_frmPrintA4_GRID_HEADER_NAPOMENA, True))
            'BROJ
            reportParameterList.Add(New ReportParameter("GRID_HEADER_BROJ", str_frmPrintA4_GRID_HEADER_BROJ, True))
            'RAZ_P_NAB_PORCJENA
            reportParameterList.Add(New ReportParameter("GRID_HEADER_RAZ_PROS_NAB_VPC", str_frmPrintA4_GRID_HEADER_RAZ_PO_PROS_NAB_VPC, True))
            'RAZ_POV_NAK
            reportParameterList.Add(New ReportParameter("GRID_HEADER_RAZ_POV_NAK", str_frmPrintA4_GRID_HEADER_RAZ_POV_NAK, True))
            'RAZ_VPC
            reportParameterList.Add(New ReportParameter("GRID_HEADER_RAZ_VPC", str_frmPrintA4_GRID_HEADER_RAZ_PO_VPC, True))
            'RAZ_PDV
            reportParameterList.Add(New ReportParameter("GRID_HEADER_RAZ_PDV", str_frmPrintA4_GRID_HEADER_RAZ_PO_PDV, True))
            'RAZ_MPC
            reportParameterList.Add(New ReportParameter("GRID_HEADER_RAZ_MPC", str_frmPrintA4_GRID_HEADER_RAZ_PO_MPC, True))
            'ZAT_P_NAB_PORCJENA
            reportParameterList.Add(New ReportParameter("GRID_HEADER_ZAT_PROS_NAB_VPC", str_frmPrintA4_GRID_HEADER_ZAT_PO_PROS_NAB_VPC, True))
            'ZAT_POV_NAK
            reportParameterList.Add(New ReportParameter("GRID_HEADER_ZAT_POV_NAK", str_frmPrintA4_GRID_HEADER_ZAT_POV_NAK, True))
            'ZAT_VPC
            reportParameterList.Add(New ReportParameter("GRID_HEADER_ZAT_VPC", str_frmPrintA4_GRID_HEADER_ZAT_PO_VPC, True))
            'ZAT_PDV
            reportParameterList.Add(New ReportParameter("GRID_HEADER_ZAT_PDV", str_frmPrintA4_GRID_HEADER_ZAT_PO_PDV, True))
            'ZAT_MPC
            reportParameterList.Add(New ReportParameter("GRID_HEADER_ZAT_MPC", str_frmPrintA4_GRID_HEADER_ZAT_PO_MPC, True))
            'REKAPITULACIJA TABLE
            reportParameterList.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            ' Unlike the issue list, the inventory recap tables also get an OSNOVICA column
            ' header.
            reportParameterList.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            ' GRID_HEADER_OSNOVICA here uses the plain base caption; the issue list used the total
            ' base caption under the same parameter name.
            reportParameterList.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))


            'STATISTIKE (POV_NAK, OSNOVICA, UKUPNO)
            reportParameterList.Add(New ReportParameter("STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            ' STAT_UK_PO_NAB and STAT_PDV are always passed here, with no VAT condition.
            reportParameterList.Add(New ReportParameter("STAT_UK_PO_NAB", str_frmPrintA4_lbl_UK_PO_NAB, True))
            reportParameterList.Add(New ReportParameter("STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            reportParameterList.Add(New ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            reportParameterList.Add(New ReportParameter("STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            'LBL UKUPNE ZATECENE
            reportParameterList.Add(New ReportParameter("LBL_STAT_UKUPNO_ZATECENO", str_frmPrintA4_lbl_UKUPNE_ZATECENE_VRIJEDNOSTI, True))
            ' These two labels title the found-values block and the differences block of the
            ' statistics.
            reportParameterList.Add(New ReportParameter("LBL_STAT_UKUPNO_RAZLIKA", str_frmPrintA4_lbl_UKUPNE_VRIJEDNOSTI_RAZLIKE, True))

            'PARAMETRI ZA RAZLIKE
            reportParameterList.Add(New ReportParameter("UK_PO_NAB", tobj_Sklad_InventuraListObj.Count_Razlika_Nabava_OSNOVICA.ToString("####,##0.00"), True))
            reportParameterList.Add(New ReportParameter("POV_NAK", tobj_Sklad_InventuraListObj.Count_Razlika_Count_POVRATNA_NAKNADA.ToString("####,##0.00"), True))

            reportParameterList.Add(New ReportParameter("OSNOVICA", tobj_Sklad_InventuraListObj.Count_Razlika_Zaduzenje_OSNOVICA.ToString("####,##0.00"), True))
            ' The VAT difference is always filled, even outside the VAT system; only PDV_HIDDEN
            ' decides whether it is shown.
            reportParameterList.Add(New ReportParameter("PDV", tobj_Sklad_InventuraListObj.Count_Razlika_Zaduzenje_PDV.ToString("####,##0.00"), True))
            reportParameterList.Add(New ReportParameter("UKUPNO", tobj_Sklad_InventuraListObj.Count_Razlika_Zaduzenje_UKUPNO.ToString("####,##0.00"), True))

            'PARAMETRI ZA ZATEČENE
            reportParameterList.Add(New ReportParameter("ZAT_UK_PO_NAB", tobj_Sklad_InventuraListObj.Count_Zateceno_Nabava_OSNOVICA.ToString("####,##0.00"), True))
            reportParameterList.Add(New ReportParameter("ZAT_POV_NAK", tobj_Sklad_InventuraListObj.Count_Zateceno_POVRATNA_NAKNADA.ToString("####,##0.00"), True))

            reportParameterList.Add(New ReportParameter("ZAT_OSNOVICA", tobj_Sklad_InventuraListObj.Count_Zateceno_Zaduzenje_OSNOVICA.ToString("####,##0.00"), True))
            ' As with the differences, the found VAT total is passed unconditionally.
            reportParameterList.Add(New ReportParameter("ZAT_PDV", tobj_Sklad_InventuraListObj.Count_Zateceno_Zaduzenje_PDV.ToString("####,##0.00"), True))
            reportParameterList.Add(New ReportParameter("ZAT_UKUPNO", tobj_Sklad_InventuraListObj.Count_Zateceno_Zaduzenje_UKUPNO.ToString("####,##0.00"), True))


            ' These labels title the two recap tables, which here are bound to the difference
            ' views.
            reportParameterList.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_ZADUZENJE", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ZADUZENJE, True))
            reportParameterList.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_NABAVA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_NABAVA, True))

            'SAKRIJ PDV RED I PORESKU REKAPITULACIJU AKO NIJE U SUSTAVU PDV
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' PDV_HIDDEN is the only VAT switch for the inventory report; it hides the VAT row
                ' and the tax recap when the business is outside the VAT system.
                reportParameterList.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                reportParameterList.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            'FOOTER INFO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                ' The footer text is added only when the option is on.
                reportParameterList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All collected parameters are applied in a single call at the end.
            myReport.SetParameters(reportParameterList)
        Catch ex As Exception
            ' The code 744044 identifies this inventory builder in the error log.
            mod_log_ErrorFileWrite("744044" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Module
