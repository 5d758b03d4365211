' Fills a Microsoft ReportViewer LocalReport for two A4 warehouse printouts: a list of ZPC
' documents and an article card. Each sub sets the report's display name, points it at an embedded
' RDLC resource and binds data views under the dataset names that RDLC expects. It then builds one
' list of ReportParameters from global configuration, localized label strings and totals already
' held by the passed object, and applies them with a single SetParameters call. Both subs build
' the same header and footer parameters (logo, company, object, print time, system and cash
' register names, footer text). The caller must fill the passed object's views and totals before
' calling.
Imports System.Drawing.Printing
Imports System.IO
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4
    'ReportPath

#Region "1. Create_LISTE_REPORT"

    'OBRAZAC-ZPC
    Public Sub CreateListReport_SKLADISTE_LISTA_ZPC(ByRef myReport As LocalReport, ByVal tobj_Sklad_ZPCListObj As cls_sklad_ZPC_List)
        ' Everything runs inside one Try, so a failure at any step skips all later steps.
        ' Parameters are only applied at the very end, so an exception anywhere before that leaves
        ' the report with no new parameters.
        Try
            'naziv datoteke za ispis
            If tobj_Sklad_ZPCListObj.IsAll = False Then
                ' A dated run names the output after its period, with the dates formatted as
                ' digits only and no separators, giving the pattern Lista_ZPC_ddMMyyyy-ddMMyyyy.
                myReport.DisplayName = "Lista_ZPC_" & tobj_Sklad_ZPCListObj.DateStart.ToString("ddMMyyyy") & "-" & tobj_Sklad_ZPCListObj.DateEnd.ToString("ddMMyyyy")
            Else
                ' When IsAll is set, the Date fields are not used at all, so the name carries no
                ' period.
                myReport.DisplayName = "Lista_ZPC"
            End If

            'Load the embedded RDLC Report file
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_Lista_ZPC.rdlc"

            'define report's DataSources
            Dim rDataSource_REPORT As ReportDataSource = New ReportDataSource()
            ' The second source feeds the tax (PDV) recapitulation table that sits beside the main
            ' document grid.
            Dim rDataSource_DATA_SUMMARY As ReportDataSource = New ReportDataSource()   '**PDV

            'DataSource name to <ReportName>_<DatasetName> as in the RDLC file
            rDataSource_REPORT.Name = "ds_sklad_Lista_ZPC_dt_sklad_Lista_ZPC"
            ' Both names must match the dataset names in the RDLC exactly, or the report cannot
            ' bind its data. The second name uses a different prefix from the first, and that
            ' prefix is part of the match.
            rDataSource_DATA_SUMMARY.Name = "dt_sklad_Lista_ZPC_dt_Rekap_Poreza_ZADUZENJE" '**PDV

            'napuni objekt sa pripadajucim podacima
            rDataSource_REPORT.Value = tobj_Sklad_ZPCListObj.Result_DView
            ' The recapitulation is bound to the FULL view, while the grid below is bound to
            ' Result_DView.
            rDataSource_DATA_SUMMARY.Value = tobj_Sklad_ZPCListObj.Rekap_Poreza_ZADUZENJE_FULL_DView '**PDV

            'Clear report DataSources
            myReport.DataSources.Clear()

            'init data sources. 
            myReport.DataSources.Add(rDataSource_REPORT)
            ' DataSources is cleared just before this, so sources left from a report previously
            ' rendered with the same LocalReport do not stay attached alongside these two.
            myReport.DataSources.Add(rDataSource_DATA_SUMMARY) '**PDV


            'set parameters
            Dim varListOFParameters As New List(Of ReportParameter)()

            'cetvrti red
            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True) Then
                'logo
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' ReportParameter takes string values, so VB converts False to the text
                    ' "False". The trailing True is the parameter's visibility flag, not its
                    ' value.
                    varListOFParameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' The logo is encoded as JPEG bytes and then as Base64, so an image can travel
                    ' through a text-only report parameter. LOGO_IMAGE is added only in this
                    ' branch.
                    varListOFParameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    ' The logo is enabled in configuration but none is loaded, so it is hidden,
                    ' and LOGO_IMAGE is not sent.
                    varListOFParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                varListOFParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            'COMPANY DATA-NAZIV
            varListOFParameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' The company and object details are built as multiline text by helper functions, so
            ' the RDLC receives each block as a single string.
            varListOFParameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            'OBJECT-VRSTA I NAZIV
            varListOFParameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            ' The object type and name come from the licence configuration, the same source as the
            ' company name.
            varListOFParameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            'objekt adresa i telefon
            varListOFParameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))


            '***************************
            '*******TOP-RIGHT INFO******
            '***************************

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The print time uses a 24-hour dd.MM.yyyy HH:mm pattern after its label. When the
                ' option is off, an empty string is sent instead, so PRINT_TIME always has a
                ' value.
                varListOFParameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                varListOFParameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            'OBRAZAC-NO
            varListOFParameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_LISTA_ZPC, True))

            ' ***
            If var_Print_SYSTEM_NAME = "" Then
                'Do nohing
            Else
                ' SYSTEM_NAME is added only when a system name is set. When it is empty, no value
                ' is sent for this parameter.
                varListOFParameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True)) 'add row
            End If

            'Kasa Name
            If varConfig_KASA_INFO.Kasa_Name = "" Then
                'do nothing
            Else
                ' KASA_NAME follows the same rule: it is sent only for a non-empty cash register
                ' name.
                varListOFParameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True)) 'add row
            End If

            ' This uses the same IsAll test as the display name. A dated run shows its dd.MM.yyyy
            ' range, and an undated run shows the all-documents label.
            If tobj_Sklad_ZPCListObj.IsAll = False Then
                'DATA-PERIOD
                varListOFParameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Sklad_ZPCListObj.DateStart.ToString("dd.MM.yyyy") & " - " & tobj_Sklad_ZPCListObj.DateEnd.ToString("dd.MM.yyyy"), True))
            Else
                'sve -period
                varListOFParameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_SVI_DOKUMENTI, True))
            End If


            'GRID HEADER
            'stavke-brojc
            varListOFParameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_STAVKI & " " & tobj_Sklad_ZPCListObj.Result_DView.Count, True))

            'labele za grid
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_BROJ", str_frmPrintA4_GRID_HEADER_BROJ, True))
            ' The grid headers are localized label strings from globals, so the RDLC itself holds
            ' no header text.
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_DATUM", str_frmPrintA4_GRID_HEADER_DATUM, True))
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_BR_DOK", str_frmPrintA4_GRID_HEADER_BR_DOK, True))
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_DESCRIPTION", str_frmPrintA4_GRID_HEADER_DESCRIPTION, True))
            'OSNOVICA koja ce se mijenjati s VPC cijenom
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_VPC", str_frmPrintA4_GRID_HEADER_ZADUZ_VPC, True))
            ' The three ZADUZENJE columns pair a base amount, a tax amount and a total, matching
            ' the three totals sent below.
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_PDV", str_frmPrintA4_GRID_HEADER_ZADUZ_PDV, True))
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_MPC", str_frmPrintA4_GRID_HEADER_ZADUZ_MPC, True))
            'POREZ IZNOS
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            ' POREZ and IZNOS label the columns of the tax recapitulation table.
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            ''OSNOVICA vpc
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))

            'SUMARNI PODACI
            'ZADUZENJE
            varListOFParameters.Add(New ReportParameter("STAT_ZADUZENJE_VPC", str_frmPrintA4_lbl_ZADUZENJE_VPC, True))
            ' These STAT_ values are only captions; the numbers they describe follow as separate
            ' parameters.
            varListOFParameters.Add(New ReportParameter("STAT_ZADUZENJE_PDV", str_frmPrintA4_lbl_ZADUZENJE_PDV, True))
            varListOFParameters.Add(New ReportParameter("STAT_ZADUZENJE_MPC", str_frmPrintA4_lbl_ZADUZENJE_MPC, True))
            'STAVKE-ukupni podacii
            varListOFParameters.Add(New ReportParameter("ZADUZENJE_VPC", tobj_Sklad_ZPCListObj.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00"), True))
            ' The totals are formatted here with a grouping separator and two decimals, so
            ' 1234567.891 becomes 1,234,567.89. The separator characters follow the current
            ' culture.
            varListOFParameters.Add(New ReportParameter("ZADUZENJE_PDV", tobj_Sklad_ZPCListObj.Count_Zaduzenje_PDV.ToString("####,##0.00"), True))
            ' UKUPNO is shown as the MPC total, next to OSNOVICA as VPC and PDV as tax.
            varListOFParameters.Add(New ReportParameter("ZADUZENJE_MPC", tobj_Sklad_ZPCListObj.Count_Zaduzenje_UKUPNO.ToString("####,##0.00"), True))

            'rekapitulacija
            'rekapitulacija poreza
            varListOFParameters.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_ZADUZENJE", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ZADUZENJE, True))

            'pdv ili pausal
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                'PDV - visible
                varListOFParameters.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                'pausalist - hide
                varListOFParameters.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            '***************************
            '*******BOTTOM-srednji******
            '***************************

            '*******informacije za plavo*******
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' FOOTER_TEXT is added only when that display option is on. Otherwise no footer
                ' value is sent.
                varListOFParameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All collected parameters are applied in one call, after every branch above has
            ' decided which names to include.
            myReport.SetParameters(varListOFParameters)

        Catch ex As Exception
            ' The exception is written to the error log with a numeric tag and then swallowed, so
            ' the caller gets no signal of failure.
            Call mod_log_ErrorFileWrite("744044" & vbNewLine & ex.ToString())
        End Try
    End Sub

    'REPORT 12 - KARTICA ARTIKLA
    Public Sub CreateListReport_SKLADISTE_KARTICA_ARTIKLA(ByRef myReport As LocalReport, ByVal tobj_Sklad_KarticaArtiklaObj As cls_sklad_REPORT_Kartica_Artikla)
        ' As in the ZPC list, one Try covers the whole setup, and parameters are applied only at
        ' the end.
        Try
            'naziv datoteke za ispis
            myReport.DisplayName = "KarticaArtikla_" & tobj_Sklad_KarticaArtiklaObj.res_Artikal_Obj.naziv & "_" & tobj_Sklad_KarticaArtiklaObj.res_Date_Start.ToString("ddMMyyyy") & "-" & tobj_Sklad_KarticaArtiklaObj.res_Date_End.ToString("ddMMyyyy")

            'Load the embedded RDLC Report file
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_KarticaArtikla.rdlc"

            'define report's DataSources
            Dim rDataSource_REPORT As ReportDataSource = New ReportDataSource()

            'DataSource name to <ReportName>_<DatasetName> as in the RDLC file
            rDataSource_REPORT.Name = "ds_sklad_KarticaArtikla_dt_sklad_KarticaArtikla"

            'napuni objekt sa pripadajucim podacima
            rDataSource_REPORT.Value = tobj_Sklad_KarticaArtiklaObj.tbl_DView_Result_PERIOD

            'Clear report DataSources
            myReport.DataSources.Clear()

            'init data sources. 
            myReport.DataSources.Add(rDataSource_REPORT)


            'set parameters
            Dim varListOFParameters As New List(Of ReportParameter)()

            'cetvrti red
            If (varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True) Then
                'logo
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' The logo handling is identical to the ZPC list: it is Base64 JPEG when
                    ' shown, and LOGO_HIDDEN is always sent.
                    varListOFParameters.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    varListOFParameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    ' A missing logo bitmap hides the logo even when the option allows it.
                    varListOFParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                ' With the option off, the logo is hidden whether or not a bitmap is loaded.
                varListOFParameters.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            'KARTICA CHART
            'graf-kolicine
            If varConfig_PRINT_OPTIONS.Config_SHOW_GRAF_A4 = True Then

                ' The chart is drawn only when the A4 graph option is on. Otherwise only
                ' GRAPH_HIDDEN is sent, and no image is built.
                Dim obj_GET_REPORT_CHART_IMAGE As New cls_rest_REPORT_CHART_IMAGE
                ' This draws an 800 by 216 line chart from the period table and view.
                ' Dokument_Datum is used for the item axis and Saldo for the values, and the two
                ' tag strings pass the date and number formats for labels.
                Dim bmp_REPORT_Arua_Chart As Image = obj_GET_REPORT_CHART_IMAGE.GetReport_LINE(800, 216, tobj_Sklad_KarticaArtiklaObj.tbl_DTable_Result_PERIOD, tobj_Sklad_KarticaArtiklaObj.tbl_DView_Result_PERIOD, "Dokument_Datum", "Saldo", "<ITEM_LABEL:dd.MM.yyyy>", "<DATA_VALUE:###,0.00>")
                varListOFParameters.Add(New ReportParameter("GRAPH_HIDDEN", False, True))
                ' The chart goes through the same JPEG and Base64 path as the logo, so it can be
                ' passed as text.
                varListOFParameters.Add(New ReportParameter("GRAPH_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(bmp_REPORT_Arua_Chart, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                ' The bitmap is disposed once its bytes are in the parameter string, because
                ' nothing else here uses it. If an exception is thrown before this point, it is
                ' not disposed.
                bmp_REPORT_Arua_Chart.Dispose()
            Else
                ' With the graph hidden, GRAPH_IMAGE is not sent.
                varListOFParameters.Add(New ReportParameter("GRAPH_HIDDEN", True, True))
            End If

            'COMPANY DATA-NAZIV
            varListOFParameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ' The company and object header parameters are the same as in the ZPC list.
            varListOFParameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            'OBJECT-VRSTA I NAZIV
            varListOFParameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            ' The object name also comes from the licence configuration.
            varListOFParameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            'objekt adresa i telefon
            varListOFParameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))


            '***************************
            '*******TOP-RIGHT INFO******
            '***************************

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The print time has the same format and empty-string fallback as the ZPC list.
                varListOFParameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                ' An empty value keeps PRINT_TIME always present.
                varListOFParameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            'OBRAZAC-NO
            varListOFParameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_KARTICA_ARTIKLA, True))

            ' ***
            If var_Print_SYSTEM_NAME = "" Then
                'Do nohing
            Else
                ' SYSTEM_NAME is sent only for a non-empty name.
                varListOFParameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True)) 'add row
            End If

            'Kasa Name
            If varConfig_KASA_INFO.Kasa_Name = "" Then
                'do nothing
            Else
                ' KASA_NAME is sent only for a non-empty cash register name.
                varListOFParameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True)) 'add row
            End If

            'DATA-PERIOD
            varListOFParameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Sklad_KarticaArtiklaObj.res_Date_Start.ToString("dd.MM.yyyy") & " - " & tobj_Sklad_KarticaArtiklaObj.res_Date_End.ToString("dd.MM.yyyy"), True))

            'STAT INFO - ARTIKAL
            'ARTIKAL NAZIV I JMJ
            varListOFParameters.Add(New ReportParameter("STAT_ARTIKAL_NAZIV", str_frmPrintA4_lbl_ARTIKAL_NAZIV, True))
            ' The unit and group captions sit beside the article name caption in the info block.
            varListOFParameters.Add(New ReportParameter("STAT_ARTIKAL_JMJ", str_frmPrintA4_lbl_JMJ, True))
            ' The group caption pairs with grupa_naziv below.
            varListOFParameters.Add(New ReportParameter("STAT_ARTIKAL_GRUPA", str_frmPrintA4_lbl_GRUPA, True))

            ' The article name shown here is the same naziv that also appears in the display name.
            varListOFParameters.Add(New ReportParameter("ARTIKAL_NAZIV", tobj_Sklad_KarticaArtiklaObj.res_Artikal_Obj.naziv, True))
            ' The unit of measure comes straight from the article object.
            varListOFParameters.Add(New ReportParameter("ARTIKAL_JMJ", tobj_Sklad_KarticaArtiklaObj.res_Artikal_Obj.jmj, True))
            ' The group is shown by its name, not by an identifier.
            varListOFParameters.Add(New ReportParameter("ARTIKAL_GRUPA", tobj_Sklad_KarticaArtiklaObj.res_Artikal_Obj.grupa_naziv, True))

            'STAT INFO - pocetno stanje
            varListOFParameters.Add(New ReportParameter("STAT_POCETNA_KOLICINA", str_frmPrintA4_lbl_POCETNA_KOLICINA, True))
            ' The opening balance captions pair with the opening quantity and opening value that
            ' follow.
            varListOFParameters.Add(New ReportParameter("STAT_POCETNI_SALDO", str_frmPrintA4_lbl_POCETNI_SALDO, True))
            ' Quantities use four decimals with grouping, so 1234.5 becomes 1,234.5000. Money
            ' amounts use two decimals.
            varListOFParameters.Add(New ReportParameter("POCETNA_KOLICINA", tobj_Sklad_KarticaArtiklaObj.var_period_Start_KOLICINA.ToString("####,###0.0000"), True))
            ' The opening saldo is a money amount, so it is formatted with two decimals like the
            ' ZPC totals.
            varListOFParameters.Add(New ReportParameter("POCETNI_SALDO", tobj_Sklad_KarticaArtiklaObj.var_period_Start_SALDO.ToString("####,##0.00"), True))

            'STAT-INFO - UKUPNO ZADUZENO/ULAZ - RAZDUZENO/IZLAZ - SALDO
            varListOFParameters.Add(New ReportParameter("STAT_UK_KOLICINA_ULAZ", str_frmPrintA4_lbl_UK_KOLICINA_ULAZ, True))
            ' The outgoing quantity caption sits between the incoming and closing stock captions.
            varListOFParameters.Add(New ReportParameter("STAT_UK_KOLICINA_IZLAZ", str_frmPrintA4_lbl_UK_KOLICINA_IZLAZ, True))
            ' The closing stock quantity caption ends the quantity group.
            varListOFParameters.Add(New ReportParameter("STAT_UK_KOLICINA_STANJE", str_frmPrintA4_lbl_UK_KOLICINA_STANJE, True))
            ' DUGUJE and POTRAZUJE are the debit and credit captions for the money side of the
            ' card.
            varListOFParameters.Add(New ReportParameter("STAT_UK_DUGUJE", str_frmPrintA4_lbl_UK_DUGUJE, True))
            ' POTRAZUJE pairs with the FIN_RAZDUZENJE total below.
            varListOFParameters.Add(New ReportParameter("STAT_UK_POTRAZUJE", str_frmPrintA4_lbl_UK_POTRAZUJE, True))
            ' The closing saldo caption ends the money group.
            varListOFParameters.Add(New ReportParameter("STAT_UK_SALDO", str_frmPrintA4_lbl_UK_SALDO, True))
            'vrijednost
            varListOFParameters.Add(New ReportParameter("UK_KOLICINA_ULAZ", tobj_Sklad_KarticaArtiklaObj.var_period_KOLICINA_ULAZ.ToString("####,###0.0000"), True))
            ' The outgoing quantity total uses the same four-decimal format as the incoming one.
            varListOFParameters.Add(New ReportParameter("UK_KOLICINA_IZLAZ", tobj_Sklad_KarticaArtiklaObj.var_period_KOLICINA_IZLAZ.ToString("####,###0.0000"), True))
            ' The closing stock quantity is taken as computed by the object and is not
            ' recalculated here.
            varListOFParameters.Add(New ReportParameter("UK_KOLICINA_STANJE", tobj_Sklad_KarticaArtiklaObj.var_period_KOLICINA_STANJE.ToString("####,###0.0000"), True))
            ' DUGUJE is filled from FIN_ZADUZENJE, so the report's debit column shows the period's
            ' charge-in total.
            varListOFParameters.Add(New ReportParameter("UK_DUGUJE", tobj_Sklad_KarticaArtiklaObj.var_period_FIN_ZADUZENJE.ToString("####,##0.00"), True))
            ' POTRAZUJE is filled from FIN_RAZDUZENJE, the period's charge-out total.
            varListOFParameters.Add(New ReportParameter("UK_POTRAZUJE", tobj_Sklad_KarticaArtiklaObj.var_period_FIN_RAZDUZENJE.ToString("####,##0.00"), True))
            ' The closing saldo is passed as the object computed it and is not rebuilt from the
            ' two totals above.
            varListOFParameters.Add(New ReportParameter("UK_SALDO", tobj_Sklad_KarticaArtiklaObj.var_period_FIN_SALDO.ToString("####,##0.00"), True))


            'GRID HEADER
            'stavke-brojc
            varListOFParameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA & " " & tobj_Sklad_KarticaArtiklaObj.tbl_DView_Result_PERIOD.Count, True))

            'labele za grid
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_RED_BR", str_frmPrintA4_GRID_HEADER_RED_BR, True))
            ' These are the column captions for the rows of the period view bound as the data
            ' source.
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_DOK_DATUM", str_frmPrintA4_GRID_HEADER_DOK_DATUM, True))
            ' The document type column sits between the document date and the system document
            ' number.
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_DOK_TYPE", str_frmPrintA4_GRID_HEADER_DOK_TYPE, True))
            ' The system document number column ends the document identification columns.
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_DOK_BR_SYS", str_frmPrintA4_GRID_HEADER_DOK_BR_SYS, True))
            'KOLICINE
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_KOL_ULAZ", str_frmPrintA4_GRID_HEADER_KOL_ULAZ, True))
            ' The outgoing and stock quantity columns follow the incoming one.
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_KOL_IZLAZ", str_frmPrintA4_GRID_HEADER_KOL_IZLAZ, True))
            ' The stock column shows the running quantity per row.
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_KOL_STANJE", str_frmPrintA4_GRID_HEADER_KOL_STANJE, True))
            'MPC Iznosi
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_CIJENA_MPC", str_frmPrintA4_GRID_HEADER_CIJENA_MPC, True))
            ' This reuses the same ZADUZ_MPC label string as the ZPC list header.
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_MPC", str_frmPrintA4_GRID_HEADER_ZADUZ_MPC, True))
            ' The RAZDUZENJE column mirrors ZADUZENJE for outgoing value.
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_RAZDUZENJE_MPC", str_frmPrintA4_GRID_HEADER_RAZDUZENJE_MPC, True))
            ' The SALDO column holds the same field the chart plots.
            varListOFParameters.Add(New ReportParameter("GRID_HEADER_SALDO", str_frmPrintA4_GRID_HEADER_SALDO, True))

            '***************************
            '*******BOTTOM-srednji******
            '***************************

            '*******informacije za plavo*******
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' FOOTER_TEXT is sent only when that display option is on.
                varListOFParameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All parameters, including any chart image string, are applied in this single call.
            myReport.SetParameters(varListOFParameters)

        Catch ex As Exception
            ' The failure is logged with a tag that differs from the ZPC list's and then
            ' swallowed.
            Call mod_log_ErrorFileWrite("744047" & vbNewLine & ex.ToString())
        End Try
    End Sub


#End Region

End Module
