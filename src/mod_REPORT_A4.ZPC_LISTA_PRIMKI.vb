' Builds two LocalReport definitions for A4 printing: one for a single ZPC item and one for a list
' of PRIMKA documents. Each takes its data from an object the caller has already filled. Both
' methods follow the same sequence: set the display name and embedded RDLC resource, bind the
' object's views or tables to named report datasets, then collect every text the report shows into
' one ReportParameter list and apply it in a single SetParameters call. Module-level configuration
' decides which parameters are added and with what value: logo, company and object data, print
' options, the PDV flag and the footer flag. Any exception is logged with a fixed code and
' swallowed, so the caller gets no error signal.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing
Imports System.Drawing.Imaging
Imports Infragistics.Win.UltraWinGrid
Imports System.IO
Partial Module mod_REPORT_A4


    '----------------
    'SYSTEM NAME()
    '----------------

#Region "SKLADISTE"

#Region "SKLADISTE - ZPC"
    ''' <summary>
    ''' Fills the caller's LocalReport in place for one ZPC item; the report object is changed, not
    ''' replaced. The item must already hold its result view, tax recap view, totals and header
    ''' fields, since each is read here without checks. A Nothing item or view raises inside the Try
    ''' and ends up only in the error log.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_ZPC(ByRef myReport As LocalReport, _
                                                          ByVal tobj_Sklad_ZPCObj As cls_sklad_ZPC_Item)

        ' Everything runs inside one Try, so a failure part-way leaves the report with whatever
        ' was set before it, for example data sources bound but no parameters applied.
        Try

            ' Display name is "ZPC_" plus the item's Broj, so a Broj of 15 gives "ZPC_15".
            myReport.DisplayName = "ZPC_" & tobj_Sklad_ZPCObj.Broj
            ' The resource name is the project prefix plus the RDLC file name; a wrong prefix only
            ' shows up when the report is loaded for rendering, not here.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_ZPC.rdlc"
            Dim myDataSource_DB_01 As New ReportDataSource()
            Dim myDataSource_DB_02 As New ReportDataSource()

            '1) DATA SETUP
            '---------------
            myDataSource_DB_01.Name = "ds_sklad_ZPC_dt_sklad_ZPC"
            ' Data source names must match the dataset names defined inside the RDLC exactly,
            ' otherwise the report cannot find its rows.
            myDataSource_DB_02.Name = "ds_sklad_ZPC_dt_Rekap_Poreza_ZADUZENJE"


            '2) QUERY DATA
            '--------------
            myDataSource_DB_01.Value = tobj_Sklad_ZPCObj.Result_DView
            ' Both values are read straight off the item, so the report shows the rows as they
            ' currently stand in those views.
            myDataSource_DB_02.Value = tobj_Sklad_ZPCObj.Rekap_Poreza_ZADUZENJE_DView

            '3) SET DATA
            '------------
            myReport.DataSources.Clear()
            ' Clear runs first so that repeated calls on the same LocalReport do not keep sources
            ' from an earlier report with duplicate or stale names.
            myReport.DataSources.Add(myDataSource_DB_01)
            myReport.DataSources.Add(myDataSource_DB_02)


            '4) Setup the report parameters
            '-------------------------------

            Dim tmpParam As New List(Of ReportParameter)

            '--------------------
            'IMAGE BINARY()
            '--------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo is shown only when the config flag is on and a logo bitmap is loaded.
                ' Both other cases set LOGO_HIDDEN to True and add no LOGO_IMAGE parameter.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    tmpParam.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' Report parameters carry text, so the bitmap is turned into JPEG bytes by the
                    ' helper and then Base64-encoded into a string.
                    tmpParam.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Imaging.ImageFormat.Jpeg)), True))
                Else
                    tmpParam.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                tmpParam.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            '----------------------

            '--------------------
            'COMPANY NAME( *WORK )
            '--------------------
            tmpParam.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))

            '--------------------
            'COMPANY DATA
            '--------------------
            tmpParam.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            '--------------------
            'OBJECT_TYPE( *WORK )
            '--------------------
            tmpParam.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))

            '--------------------
            'OBJECT_NAME( *WORK )
            '--------------------
            tmpParam.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))

            '--------------------
            'OBJECT_ADDRESS( *WORK )
            '--------------------
            tmpParam.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            '--------------------
            'PRINT TIME()
            '--------------------
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The printed time is the current local time in day.month.year hour:minute form,
                ' prefixed by the label and a space. When the option is off, an empty string is
                ' sent so the parameter still gets a value.
                tmpParam.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                tmpParam.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            '--------------------
            'MAIN LABEL()
            '--------------------
            tmpParam.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_ZPC, True))

            '--------------------
            'SYSTEM NAME()
            '--------------------
            If var_Print_SYSTEM_NAME <> "" Then tmpParam.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))

            '--------------------
            'KASA NAME()
            '--------------------
            If varConfig_KASA_INFO.Kasa_Name <> "" Then tmpParam.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))


            '--------------------
            'GRID INFO()
            '--------------------
            tmpParam.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & tobj_Sklad_ZPCObj.Result_DView.Count, True))
            ' SORT_BY is the item's own description text. GRID_COUNT above counts rows in the same
            ' view bound as the first data source, so with 12 rows its text ends in " 12" and
            ' matches the printed grid.
            tmpParam.Add(New ReportParameter("SORT_BY", tobj_Sklad_ZPCObj.SortBy_Description, True))

            '--------------------
            'STATISTIC TEXT()
            '--------------------
            tmpParam.Add(New ReportParameter("STAT_BROJ", str_frmPrintA4_lbl_BROJ, True))
            tmpParam.Add(New ReportParameter("STAT_VRIJEME", str_frmPrintA4_lbl_NADNEVAK, True))
            tmpParam.Add(New ReportParameter("STAT_BR_DOKUMENTA", str_frmPrintA4_lbl_BR_DOKUMENTA, True))
            tmpParam.Add(New ReportParameter("STAT_OPIS", str_frmPrintA4_lbl_OPIS, True))
            tmpParam.Add(New ReportParameter("STAT_ZADUZENJE_VPC", str_frmPrintA4_lbl_ZADUZENJE_VPC, True))
            tmpParam.Add(New ReportParameter("STAT_ZADUZENJE_MPC", str_frmPrintA4_lbl_ZADUZENJE_MPC, True))

            '--------------------
            'STATISTIC VALUE()
            '--------------------
            tmpParam.Add(New ReportParameter("BROJ", tobj_Sklad_ZPCObj.Broj, True))
            ' The item's date and time is formatted here, so the report receives plain text rather
            ' than a date value.
            tmpParam.Add(New ReportParameter("VRIJEME", tobj_Sklad_ZPCObj.NadnevakVrijeme.ToString("dd.MM.yyyy HH:mm"), True))
            tmpParam.Add(New ReportParameter("BR_DOKUMENTA", tobj_Sklad_ZPCObj.Dokument_Broj, True))
            tmpParam.Add(New ReportParameter("OPIS", tobj_Sklad_ZPCObj.Opis, True))
            ' "####,##0.00" groups thousands and always prints two decimals. Under a culture with
            ' comma groups and dot decimals, 1234567.5 becomes "1,234,567.50" and 0 becomes
            ' "0.00"; the separators follow the current culture.
            tmpParam.Add(New ReportParameter("ZADUZENJE_VPC", tobj_Sklad_ZPCObj.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00"), True))
            tmpParam.Add(New ReportParameter("ZADUZENJE_MPC", tobj_Sklad_ZPCObj.Count_Zaduzenje_UKUPNO.ToString("####,##0.00"), True))

            '-------------------------
            'PDV ZADUZENJE SYSTEM NAME
            '-------------------------
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' With the PDV flag on, the PDV caption and the formatted PDV total are sent. With
                ' it off, both are empty strings, so the names still receive values, and
                ' PDV_HIDDEN below becomes True.
                tmpParam.Add(New ReportParameter("STAT_ZADUZENJE_PDV", str_frmPrintA4_lbl_ZADUZENJE_PDV, True))
                tmpParam.Add(New ReportParameter("ZADUZENJE_PDV", tobj_Sklad_ZPCObj.Count_Zaduzenje_PDV.ToString("####,##0.00"), True))
            Else
                tmpParam.Add(New ReportParameter("STAT_ZADUZENJE_PDV", "", True))
                tmpParam.Add(New ReportParameter("ZADUZENJE_PDV", "", True))
            End If


            '--------------------
            'GRID HEADER()
            '--------------------
            tmpParam.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_OLD_CIJENA_VPC", str_frmPrintA4_GRID_HEADER_OLD_CIJENA_VPC, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_OLD_PDV", str_frmPrintA4_GRID_HEADER_OLD_PDV, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_OLD_CIJENA_MPC", str_frmPrintA4_GRID_HEADER_OLD_CIJENA_MPC, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_NEW_CIJENA_VPC", str_frmPrintA4_GRID_HEADER_NEW_CIJENA_VPC, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_NEW_PDV", str_frmPrintA4_GRID_HEADER_STANJE_NEW_PDV, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_NEW_CIJENA_MPC", str_frmPrintA4_GRID_HEADER_NEW_CIJENA_MPC, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_KOLICINA_SKLADISTE", str_frmPrintA4_GRID_HEADER_KOLICINA_SKLADISTE, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_VPC", str_frmPrintA4_GRID_HEADER_ZADUZ_VPC, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_PDV", str_frmPrintA4_GRID_HEADER_ZADUZ_PDV, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_MPC", str_frmPrintA4_GRID_HEADER_ZADUZ_MPC, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))

            '--------------------
            'REPORT TITLE LABEL()
            '--------------------
            tmpParam.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_ZADUZENJE", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ZADUZENJE, True))


            '------------
            'PDV HIDDEN
            '------------
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' The Boolean is passed as the parameter value, so the report receives it as text.
                ' The same PDV flag drives this and the PDV caption above, keeping the two
                ' consistent.
                tmpParam.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                tmpParam.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            '----------------------------------------------------------------------------
            'PLAVO( *FOOTER )()
            '0) PLAVO INFO()
            '1) *WORK TEXT()
            '----------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' FOOTER_TEXT is added only when the footer flag is on. When the flag is off, this
                ' code sets no value for it at all, unlike PRINT_TIME, which gets an empty string.
                tmpParam.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            '--------------------
            'RESULT
            '--------------------
            myReport.SetParameters(tmpParam)

        Catch ex As Exception
            ' Exceptions are written to the error log with a fixed code in front and the full
            ' exception text after a new line. Nothing is rethrown, so the caller is not told of
            ' the failure.
            mod_log_ErrorFileWrite("744543352" & vbNewLine & ex.ToString)
        End Try


    End Sub
#End Region

#Region "SKLADISTE - LISTA PRIMKI"
    ''' <summary>
    ''' Fills the caller's LocalReport for a list of PRIMKA documents, following the same sequence
    ''' as the ZPC method. It differs in using three datasets, a period and supplier filter taken
    ''' from the list's QueryObj, and grand totals. The list must already hold its view, both recap
    ''' tables, its totals and its QueryObj.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_LISTA_PRIMKI(ByRef myReport As LocalReport, _
                                                      ByVal tobj_Sklad_ListaPrimka As cls_sklad_PRIMKA_List)

        ' As in the ZPC method, one Try covers all steps, so an error skips the remaining steps
        ' and is only logged.
        Try

            '1) GET REPORT TITLE
            '--------------------
            If tobj_Sklad_ListaPrimka.QueryObj.Is_All = False Then
                ' For a bounded query, the display name carries the start and end dates as
                ' ddMMyyyy without separators. The result is "ListaPrimki_" followed by two
                ' eight-digit dates joined by "-".
                myReport.DisplayName = "ListaPrimki_" & tobj_Sklad_ListaPrimka.QueryObj.DateStart.ToString("ddMMyyyy") & "-" & tobj_Sklad_ListaPrimka.QueryObj.DateEnd.ToString("ddMMyyyy")
            Else
                ' When Is_All is set, no dates are used and the name is fixed.
                myReport.DisplayName = "ListaSvihPrimki"
            End If


            '2) GET REPORT PATH + NAME FROM RDLC FILE
            '-----------------------------------------
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_Lista_Primke.rdlc"
            ' Three sources are created: the document rows and two separate tax recap tables.
            Dim myDataSource_DB_01 As New ReportDataSource()
            Dim myDataSource_DB_02 As New ReportDataSource()
            Dim myDataSource_DB_03 As New ReportDataSource()

            '3) DATA SETUP
            '---------------
            myDataSource_DB_01.Name = "ds_sklad_Lista_Primke_dt_sklad_Lista_Primke"
            myDataSource_DB_02.Name = "ds_sklad_Lista_Primke_dt_sklad_Lista_Primke_RekapPoreza_NABAVA"
            ' The NABAVA and ZADUZENJE recap tables feed separate datasets whose names must match
            ' the RDLC's. Swapping the values would place each table in the other's section.
            myDataSource_DB_03.Name = "ds_sklad_Lista_Primke_dt_sklad_Lista_Primke_RekapPoreza_ZADUZENJE"

            '4) QUERY DATA
            '--------------
            myDataSource_DB_01.Value = tobj_Sklad_ListaPrimka.PrimkeDView
            myDataSource_DB_02.Value = tobj_Sklad_ListaPrimka.RekapPoreza_DTable_NABAVA
            myDataSource_DB_03.Value = tobj_Sklad_ListaPrimka.RekapPoreza_DTable_ZADUZENJE

            '5) SET DATA
            '------------
            myReport.DataSources.Clear()
            myReport.DataSources.Add(myDataSource_DB_01)
            myReport.DataSources.Add(myDataSource_DB_02)
            ' All three sources are added after Clear, so a LocalReport reused from the ZPC report
            ' loses its two earlier sources.
            myReport.DataSources.Add(myDataSource_DB_03)


            '6) Setup the report parameters
            '-------------------------------

            Dim tmpParam As New List(Of ReportParameter)

            '--------------------
            'IMAGE BINARY()
            '--------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The same logo rule as the ZPC report applies: LOGO_IMAGE is added only when the
                ' flag is on and a bitmap is loaded.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    tmpParam.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    tmpParam.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Imaging.ImageFormat.Jpeg)), True))
                Else
                    tmpParam.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                tmpParam.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            '----------------------

            '--------------------
            'COMPANY NAME( *WORK )
            '--------------------
            tmpParam.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))

            '--------------------
            'COMPANY DATA
            '--------------------
            tmpParam.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            '--------------------
            'OBJECT_TYPE( *WORK )
            '--------------------
            tmpParam.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))

            '--------------------
            'OBJECT_NAME( *WORK )
            '--------------------
            tmpParam.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))

            '--------------------
            'OBJECT_ADDRESS( *WORK )
            '--------------------
            tmpParam.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))

            '--------------------
            'PRINT TIME()
            '--------------------
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                tmpParam.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                tmpParam.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            '--------------------
            'MAIN LABEL()
            '--------------------
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV = mod_CONFIGURATION.Enum_SKLADISTE_PRIMKA_NAZIV.PRIMKA Then
                ' MAIN_LABEL picks one of two captions based on the configured naming enum. Only
                ' the PRIMKA value gets the first caption; every other value falls to the
                ' KALKULACIJA caption.
                tmpParam.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_LISTA_PRIMKI, True))
            Else
                ' - MODIFIKACIJA KALKULACIJA -
                tmpParam.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_LISTA_PRIMKI_KALKULACIJA, True))
            End If


            '--------------------
            'SYSTEM NAME()
            '--------------------
            If var_Print_SYSTEM_NAME <> "" Then tmpParam.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))

            '--------------------
            'KASA NAME()
            '--------------------
            If varConfig_KASA_INFO.Kasa_Name <> "" Then tmpParam.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))


            '--------------------
            'TIME INTERVAL()
            '--------------------
            If tobj_Sklad_ListaPrimka.QueryObj.Is_All = False Then
                ' Unlike the display name, the printed period uses dd.MM.yyyy with dots, joins the
                ' two dates with " - " and is prefixed by the period label. A query with Is_All
                ' set uses the fixed all-documents label instead.
                tmpParam.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_PERIOD & " " & tobj_Sklad_ListaPrimka.QueryObj.DateStart.ToString("dd.MM.yyyy") & " - " & tobj_Sklad_ListaPrimka.QueryObj.DateEnd.ToString("dd.MM.yyyy"), True))
            Else
                tmpParam.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_SVI_DOKUMENTI, True))
            End If

            '--------------------
            'DOBAVLJAC()
            '--------------------
            If tobj_Sklad_ListaPrimka.QueryObj.Dobavljac_ID <> -1 Then
                ' A Dobavljac_ID of -1 gives an empty DOBAVLJAC text. Any other id prints the
                ' label, a space and the stored name.
                tmpParam.Add(New ReportParameter("DOBAVLJAC", str_frmPrintA4_lbl_DOBAVLJAC & " " & tobj_Sklad_ListaPrimka.QueryObj.Dobavljac_Name, True))
            Else
                tmpParam.Add(New ReportParameter("DOBAVLJAC", "", True))
            End If

            '--------------------
            'GRID INFO()
            '--------------------
            tmpParam.Add(New ReportParameter("GRID_SORT_BY", tobj_Sklad_ListaPrimka.SortBy_Description, True))
            ' The count comes from the same view bound as the first dataset, so it equals the
            ' number of document rows printed.
            tmpParam.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_PRIMKE & " " & tobj_Sklad_ListaPrimka.PrimkeDView.Count, True))

            '--------------------
            'STATISTIC TEXT()
            '--------------------
            tmpParam.Add(New ReportParameter("STAT_MARZA", str_frmPrintA4_lbl_MARZA, True))
            tmpParam.Add(New ReportParameter("STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            tmpParam.Add(New ReportParameter("STAT_ZADUZENJE_VPC", str_frmPrintA4_lbl_ZADUZENJE_VPC, True))
            tmpParam.Add(New ReportParameter("STAT_ZADUZENJE_PDV", str_frmPrintA4_lbl_ZADUZENJE_PDV, True))
            tmpParam.Add(New ReportParameter("STAT_ZADUZENJE_MPC", str_frmPrintA4_lbl_ZADUZENJE_MPC, True))

            '--------------------
            'STATISTIC VALUE()
            '--------------------
            tmpParam.Add(New ReportParameter("MARZA", tobj_Sklad_ListaPrimka.Iznos_Marza.ToString("####,##0.00"), True))
            ' All money totals use the same "####,##0.00" pattern as the ZPC report, so a value of
            ' 0 prints as "0.00" rather than blank.
            tmpParam.Add(New ReportParameter("POV_NAK", tobj_Sklad_ListaPrimka.Iznos_Zaduzenje_PovNaknada.ToString("####,##0.00"), True))
            tmpParam.Add(New ReportParameter("ZADUZENJE_VPC", tobj_Sklad_ListaPrimka.Iznos_Zaduzenje_Netto.ToString("####,##0.00"), True))
            tmpParam.Add(New ReportParameter("ZADUZENJE_PDV", tobj_Sklad_ListaPrimka.Iznos_Zaduzenje_PDV.ToString("####,##0.00"), True))
            tmpParam.Add(New ReportParameter("ZADUZENJE_MPC", tobj_Sklad_ListaPrimka.Iznos_Zaduzenje_Total.ToString("####,##0.00"), True))

            '--------------------
            'REPORT TITLE LABEL()
            '--------------------
            tmpParam.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_ZADUZENJE", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ZADUZENJE, True))
            tmpParam.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_NABAVA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_NABAVA, True))


            '--------------------
            'GRID HEADER()
            '--------------------
            tmpParam.Add(New ReportParameter("GRID_HEADER_BROJ", str_frmPrintA4_GRID_HEADER_BROJ, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_BROJ_SYSTEM", str_frmPrintA4_GRID_HEADER_BROJ_SYSTEM, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_DATUM", str_frmPrintA4_GRID_HEADER_NADNEVAK, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_DATUM_KNJIZENJA", str_frmPrintA4_GRID_HEADER_DATUM_KNJIZENJA, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_DOBAVLJAC", str_frmPrintA4_GRID_HEADER_DOBAVLJAC, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_VPC", str_frmPrintA4_GRID_HEADER_ZADUZ_VPC, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_PDV", str_frmPrintA4_GRID_HEADER_ZADUZ_PDV, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_MPC", str_frmPrintA4_GRID_HEADER_ZADUZ_MPC, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))

            ' The POREZ and IZNOS headers use the same caption variables as the ZPC report's recap
            ' section.
            tmpParam.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            tmpParam.Add(New ReportParameter("GRID_HEADER_MARZA", str_frmPrintA4_GRID_HEADER_MARZA, True))

            '--------------------
            'GRID TOTAL()
            '--------------------
            tmpParam.Add(New ReportParameter("STAT_OSNOVICA", str_frmPrintA4_lbl_OSNOVICA, True))
            tmpParam.Add(New ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            tmpParam.Add(New ReportParameter("STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))

            ' Grand totals for the grid footer come from the list's count_ fields, which are
            ' separate from the Iznos_ statistics above. The two sets are read independently and
            ' are not compared here.
            tmpParam.Add(New ReportParameter("OSNOVICA", tobj_Sklad_ListaPrimka.count_OSNOVICA.ToString("####,##0.00"), True))
            tmpParam.Add(New ReportParameter("PDV", tobj_Sklad_ListaPrimka.count_PDV.ToString("####,##0.00"), True))
            tmpParam.Add(New ReportParameter("UKUPNO", tobj_Sklad_ListaPrimka.count_UKUPNO.ToString("####,##0.00"), True))
            ' The item count uses plain ToString, so it has no grouping or decimals; 1500 prints
            ' as "1500".
            tmpParam.Add(New ReportParameter("TOT_UKUPNO_STAVKE_COUNT", tobj_Sklad_ListaPrimka.count_STAVKE.ToString(), True))

            '------------
            'PDV HIDDEN
            '------------
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' Unlike the ZPC report, the PDV caption and value above are always sent. With the
                ' flag off, those texts still carry values and only PDV_HIDDEN changes.
                tmpParam.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                tmpParam.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

            '----------------------------------------------------------------------------
            'PLAVO( *FOOTER )()
            '0) PLAVO INFO()
            '1) *WORK TEXT()
            '----------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' The same footer rule as the ZPC report applies: no FOOTER_TEXT value is set when
                ' the flag is off.
                tmpParam.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            '--------------------
            'RESULT
            '--------------------
            myReport.SetParameters(tmpParam)

        Catch ex As Exception

            ' Logged with this method's own fixed code, which differs from the ZPC method's code
            ' so entries from the two methods can be told apart. The exception is not rethrown.
            mod_log_ErrorFileWrite("744044" & vbNewLine & ex.ToString)

        End Try


    End Sub
#End Region

#End Region

End Module
