' Configures a Report Viewer LocalReport for two A4 warehouse printouts: an opening stock list
' with purchase and sales tax recapitulations, and a price-change history for one article over a
' date range. Each method takes the report by reference and a prepared data object. It points the
' report at an embedded RDLC definition and replaces the report's data sources with the object's
' collections. It then builds one list of company, object, cash register, caption and total
' parameters and applies that list with a single SetParameters call at the end. Both methods read
' shared configuration and language-string globals, and they rely on the caller having already
' computed the rows and totals.
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_PUBLIC_FUNCTIONS
Imports BluePOSM.mod_REPORT_A4_LIST
Imports BluePOSM.mod_REPORT_A4_RACUN
Imports BluePOSM.ireport_vars
Imports BluePOSM.mod_PUBLIC_FUNCTIONS_SQL_SELECT
Imports BluePOSM.mod_PUBLIC_FUNCTIONS_SQL_INSERT
Partial Module mod_REPORT_A4

#Region "SKLADISTE"
    ''' <summary>
    ''' Fills myReport for the opening stock printout from an already loaded
    ''' cls_sklad_POCETNO_STANJE_List; nothing here renders or shows the report, so that is left to
    ''' the caller.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_POCETNO_STANJE(ByRef myReport As LocalReport, ByVal tobj_Sklad_PocetnoStanjeObj As cls_sklad_POCETNO_STANJE_List)
        Try
            ' Parameters are collected here and applied together at the end, so a failure before
            ' SetParameters leaves the report with its definition and data sources but none of
            ' these values.
            Dim tp_ParameterList As New List(Of ReportParameter)
            ''----PRINT SETTINGS
            myReport.DisplayName = "PocetnoStanje"
            ' The embedded resource name joins the project prefix with the RDLC file name, so both
            ' parts must match a resource compiled into the assembly.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_PocetnoStanje.rdlc"
            Dim DataSource1 As New ReportDataSource
            Dim DataSource_RekapPoreza_NABAVA As New ReportDataSource
            Dim DataSource_RekapPoreza_PRODAJA As New ReportDataSource
            'dataviews with data to bind to the dataset
            ''sklad_PocetnoStanje
            DataSource1.Name = "ds_sklad_PocetnoStanje_dt_sklad_PocetnoStanje"
            ' Data source names must equal the dataset names declared in the RDLC, otherwise the
            ' report cannot find data for its tables.
            DataSource_RekapPoreza_NABAVA.Name = "ds_sklad_PocetnoStanje_dt_RekapPoreza_NABAVA"
            DataSource_RekapPoreza_PRODAJA.Name = "ds_sklad_PocetnoStanje_dt_RekapPoreza_PRODAJA"
            ''BIND SOURCES WITH OBJECTS
            ''sklad_PocetnoStanje
            DataSource1.Value = tobj_Sklad_PocetnoStanjeObj.ArtikliDView
            ' The two tax recapitulation collections feed separate purchase and sales tables,
            ' alongside the article rows bound to DataSource1.
            DataSource_RekapPoreza_NABAVA.Value = tobj_Sklad_PocetnoStanjeObj.Rekapitulacija_Poreza_NABAVA
            DataSource_RekapPoreza_PRODAJA.Value = tobj_Sklad_PocetnoStanjeObj.Rekapitulacija_Poreza_PRODAJA
            ''clear all datasoures
            myReport.DataSources.Clear()
            ''setting datasource
            ''sklad_PocetnoStanje
            myReport.DataSources.Add(DataSource1)
            ' The old sources were cleared just above, so a LocalReport previously used for
            ' another report ends up with exactly these three sources and no leftovers.
            myReport.DataSources.Add(DataSource_RekapPoreza_NABAVA)
            myReport.DataSources.Add(DataSource_RekapPoreza_PRODAJA)
            ''---LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo is shown only when the config flag is on and a bitmap is loaded; in
                ' both other cases LOGO_HIDDEN is sent as true and LOGO_IMAGE is not sent at all.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' The Boolean is given where the parameter value is text, so the report
                    ' receives it converted to the string "False" or "True".
                    tp_ParameterList.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    ' Report parameters carry only strings, so the bitmap is encoded as JPEG bytes
                    ' and then as Base64 text, which the report definition must turn back into an
                    ' image.
                    tp_ParameterList.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    tp_ParameterList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                tp_ParameterList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If
            ''---Company NAZIV
            tp_ParameterList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ''---Company DATA
            tp_ParameterList.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            '' OBJEKT
            tp_ParameterList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            tp_ParameterList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            ' Object type and name come straight from licence configuration, while the address is
            ' built into one multi-line string by a helper.
            tp_ParameterList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))
            ''PRINT INFO
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then tp_ParameterList.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True)) Else tp_ParameterList.Add(New ReportParameter("PRINT_TIME", "", True))
            ' PRINT_TIME above is always added, holding either the label plus the current time as
            ' day.month.year hours:minutes or an empty string, so the report never lacks that
            ' parameter.
            tp_ParameterList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_POCETNO_STANJE, True))
            ''SYSTEM
            If Not var_Print_SYSTEM_NAME = "" Then tp_ParameterList.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            ''KASA
            If Not varConfig_KASA_INFO.Kasa_Name = "" Then tp_ParameterList.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            ''GRID HEADAER_INFO
            tp_ParameterList.Add(New ReportParameter("GRID_SORT_BY", tobj_Sklad_PocetnoStanjeObj.SortBy_Description, True))
            ' The count is read from the same collection bound to DataSource1, so the printed
            ' number matches the grid rows; an empty list prints 0.
            tp_ParameterList.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & tobj_Sklad_PocetnoStanjeObj.ArtikliDView.Count, True))
            ''GRID HEADER Columns
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))
            ' Column captions come from language strings rather than from the RDLC itself, so the
            ' headers follow the selected language.
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_NAB_VPC", str_frmPrintA4_GRID_HEADER_NAB_VPC, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_UK_NAB_VPC", str_frmPrintA4_GRID_HEADER_UK_NAB_VPC, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_UK_NAB_PDV", str_frmPrintA4_GRID_HEADER_UK_NAB_PDV, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_VPC", str_frmPrintA4_GRID_HEADER_VPC, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_PDV", str_frmPrintA4_GRID_HEADER_PDV, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_MPC", str_frmPrintA4_GRID_HEADER_MPC, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOLICINA, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_UK_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_VPC", str_frmPrintA4_GRID_HEADER_ZADUZ_VPC, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_PDV", str_frmPrintA4_GRID_HEADER_ZADUZ_PDV, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_MPC", str_frmPrintA4_GRID_HEADER_ZADUZ_MPC, True))
            ''''Rekapitulacija NABAVA POREZ
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            ''STATISTIKE
            tp_ParameterList.Add(New ReportParameter("STAT_UK_NABAVA_PDV", str_frmPrintA4_lbl_UK_NABAVA_PDV, True))
            tp_ParameterList.Add(New ReportParameter("STAT_UK_NABAVA_VPC", str_frmPrintA4_lbl_UK_NABAVA_VPC, True))
            tp_ParameterList.Add(New ReportParameter("STAT_UK_POV_NAK", str_frmPrintA4_lbl_UK_POV_NAK, True))
            ' The charge statistics reuse the generic base, tax and total labels rather than
            ' separate charge captions.
            tp_ParameterList.Add(New ReportParameter("STAT_ZADUZENJE_VPC", str_frmPrintA4_lbl_OSNOVICA, True))
            tp_ParameterList.Add(New ReportParameter("STAT_ZADUZENJE_PDV", str_frmPrintA4_lbl_PDV, True))
            tp_ParameterList.Add(New ReportParameter("STAT_ZADUZENJE_MPC", str_frmPrintA4_lbl_UKUPNO, True))
            ' Totals are formatted with "####,##0.00": digit grouping, at least one integer digit
            ' and two decimals. For example, 1234.5 becomes 1,234.50 and 0 becomes 0.00, with
            ' separators taken from the current culture.
            tp_ParameterList.Add(New ReportParameter("UK_NABAVA_PDV", tobj_Sklad_PocetnoStanjeObj.count_nabava_PDV.ToString("####,##0.00"), True))
            tp_ParameterList.Add(New ReportParameter("UK_NABAVA_VPC", tobj_Sklad_PocetnoStanjeObj.count_nabava_VPC.ToString("####,##0.00"), True))
            tp_ParameterList.Add(New ReportParameter("UK_POV_NAK", tobj_Sklad_PocetnoStanjeObj.count_zad_POV_NAK.ToString("####,##0.00"), True))
            tp_ParameterList.Add(New ReportParameter("ZADUZENJE_VPC", tobj_Sklad_PocetnoStanjeObj.count_zad_VPC.ToString("####,##0.00"), True))
            tp_ParameterList.Add(New ReportParameter("ZADUZENJE_PDV", tobj_Sklad_PocetnoStanjeObj.count_zad_PDV.ToString("####,##0.00"), True))
            tp_ParameterList.Add(New ReportParameter("ZADUZENJE_MPC", tobj_Sklad_PocetnoStanjeObj.count_zad_MPC.ToString("####,##0.00"), True))
            ''REkapitulacija poreza NABAVA
            tp_ParameterList.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_ZADUZENJE", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ZADUZENJE, True))
            tp_ParameterList.Add(New ReportParameter("STAT_REKAPITULACIJA_POREZA_NABAVA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_NABAVA, True))

            ' PDV_HIDDEN is the inverse of the VAT flag; the tax totals above are sent either way,
            ' and hiding them is left to the report definition.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                tp_ParameterList.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                tp_ParameterList.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If
            ' FOOTER_TEXT is added only when this flag is on; otherwise it is absent from the
            ' list.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then tp_ParameterList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            ' One call applies every collected parameter; a name not declared in the RDLC makes
            ' the call throw, which lands in the catch below.
            myReport.SetParameters(tp_ParameterList)
        Catch ex As Exception
            ' The exception is logged with a numeric code and its full text and is not rethrown,
            ' so the caller continues with whatever part of the report was already configured.
            mod_log_ErrorFileWrite("744047" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "REPORT SERVIS"
    ''' <summary>
    ''' Fills myReport with the price-change history of one article between the object's start and
    ''' end days, using rows and totals the caller has already computed.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_ZPC_ZA_ARTIKAL(ByRef myReport As LocalReport, ByVal tobj_Sklad_ZPC_Za_Artikal_Obj As cls_sklad_SERVIS_Zpc_Za_Artikal)
        Try
            Dim tp_ParameterList As New List(Of ReportParameter)
            ''----PRINT SETTINGS
            myReport.DisplayName = "ZPC_Lista_" & tobj_Sklad_ZPC_Za_Artikal_Obj.var_ArticleObj.naziv & "_" & tobj_Sklad_ZPC_Za_Artikal_Obj.var_selDay_START.ToString("yyyyMMdd") & "_" & tobj_Sklad_ZPC_Za_Artikal_Obj.var_selDay_END.ToString("yyyyMMdd")
            ' The display name set just above joins the article name with the start and end days
            ' written as yyyyMMdd, and the report viewer uses it as the default name when
            ' exporting.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_ZPC_Za_Artikal.rdlc"
            ' Only one data source is needed here: the change rows from result_DView, under the
            ' dataset name the RDLC expects.
            Dim DataSource1 As New ReportDataSource
            'dataviews with data to bind to the dataset
            DataSource1.Name = "ds_sklad_ZPC_Za_Artikal_dt_sklad_ZPC_Za_Artikal"
            'BIND SOURCES WITH OBJECTS
            DataSource1.Value = tobj_Sklad_ZPC_Za_Artikal_Obj.result_DView
            ''clear all datasoures
            myReport.DataSources.Clear()
            ''setting datasource
            myReport.DataSources.Add(DataSource1)
            ''---LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' Same logo rule as the opening stock report: the image is sent only when the flag
                ' is on and the bitmap exists.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    tp_ParameterList.Add(New ReportParameter("LOGO_HIDDEN", False, True))
                    tp_ParameterList.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    tp_ParameterList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                tp_ParameterList.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If
            ''---Company NAZIV
            tp_ParameterList.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            ''---Company DATA
            tp_ParameterList.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))
            '' OBJEKT
            tp_ParameterList.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            tp_ParameterList.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            tp_ParameterList.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString(), True))
            ''PRINT INFO
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then tp_ParameterList.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True)) Else tp_ParameterList.Add(New ReportParameter("PRINT_TIME", "", True))
            ' MAIN_LABEL selects this report's title; the company, object and print-time
            ' parameters before it match the opening stock report.
            tp_ParameterList.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_ZPC_ZA_ARTIKAL, True))
            ''SYSTEM
            If Not var_Print_SYSTEM_NAME = "" Then tp_ParameterList.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            ''KASA
            If Not varConfig_KASA_INFO.Kasa_Name = "" Then tp_ParameterList.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            ''GRID HEADAER_INFO
            tp_ParameterList.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_STAVKI & " " & tobj_Sklad_ZPC_Za_Artikal_Obj.result_DView.Count, True))
            ''STATISTIKE
            tp_ParameterList.Add(New ReportParameter("STAT_NAZIV_ARTIKLA", str_frmPrintA4_lbl_NAZIV_ARTIKLA, True))
            ' Article name, code and group are read from var_ArticleObj, which must be set, since
            ' its fields are also used in the display name.
            tp_ParameterList.Add(New ReportParameter("STAT_SIFRA_ARTIKLA", str_frmPrintA4_lbl_SIFRA_ARTIKLA, True))
            tp_ParameterList.Add(New ReportParameter("STAT_GRUPA_ARTIKLA", str_frmPrintA4_lbl_GRUPA_ARTIKLA, True))
            tp_ParameterList.Add(New ReportParameter("STAT_ZADUZENJE_VPC", str_frmPrintA4_lbl_ZADUZENJE_VPC, True))
            tp_ParameterList.Add(New ReportParameter("STAT_ZADUZENJE_MPC", str_frmPrintA4_lbl_ZADUZENJE_MPC, True))
            tp_ParameterList.Add(New ReportParameter("NAZIV_ARTIKLA", tobj_Sklad_ZPC_Za_Artikal_Obj.var_ArticleObj.naziv, True))
            tp_ParameterList.Add(New ReportParameter("SIFRA_ARTIKLA", tobj_Sklad_ZPC_Za_Artikal_Obj.var_ArticleObj.sifra, True))
            tp_ParameterList.Add(New ReportParameter("GRUPA_ARTIKLA", tobj_Sklad_ZPC_Za_Artikal_Obj.var_ArticleObj.grupa_naziv, True))
            ' Charge totals use the same two-decimal grouped format, so 0.5 prints as 0.50.
            tp_ParameterList.Add(New ReportParameter("ZADUZENJE_VPC", tobj_Sklad_ZPC_Za_Artikal_Obj.Zaduzenje_VPC.ToString("####,##0.00"), True))
            tp_ParameterList.Add(New ReportParameter("ZADUZENJE_MPC", tobj_Sklad_ZPC_Za_Artikal_Obj.Zaduzenje_MPC.ToString("####,##0.00"), True))
            ' Unlike the opening stock report, the tax label and value are sent as empty strings
            ' when v_U_Sustavu_PDV is false, so both parameters always exist but print nothing.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                tp_ParameterList.Add(New ReportParameter("STAT_ZADUZENJE_PDV", str_frmPrintA4_lbl_ZADUZENJE_PDV, True))
                tp_ParameterList.Add(New ReportParameter("ZADUZENJE_PDV", tobj_Sklad_ZPC_Za_Artikal_Obj.Zaduzenje_PDV.ToString("####,##0.00"), True))
            Else
                tp_ParameterList.Add(New ReportParameter("STAT_ZADUZENJE_PDV", "", True))
                tp_ParameterList.Add(New ReportParameter("ZADUZENJE_PDV", "", True))
            End If
            ''GRID HEADER Columns
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_ZPC_BROJ", str_frmPrintA4_GRID_HEADER_ZPC_BROJ, True))
            ' Grid captions are again taken from language strings, covering old and new prices,
            ' stock quantity and the resulting charge columns.
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_ZPC_VRIJEME", str_frmPrintA4_GRID_HEADER_ZPC_VRIJEME, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_OLD_CIJENA_VPC", str_frmPrintA4_GRID_HEADER_OLD_CIJENA_VPC, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_OLD_PDV", str_frmPrintA4_GRID_HEADER_OLD_PDV, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_OLD_CIJENA_MPC", str_frmPrintA4_GRID_HEADER_OLD_CIJENA_MPC, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_NEW_CIJENA_VPC", str_frmPrintA4_GRID_HEADER_NEW_CIJENA_VPC, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_NEW_PDV", str_frmPrintA4_GRID_HEADER_STANJE_NEW_PDV, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_NEW_CIJENA_MPC", str_frmPrintA4_GRID_HEADER_NEW_CIJENA_MPC, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_KOLICINA_SKLADISTE", str_frmPrintA4_GRID_HEADER_KOLICINA_SKLADISTE, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_VPC", str_frmPrintA4_GRID_HEADER_ZADUZENJE_VPC, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_PDV", str_frmPrintA4_GRID_HEADER_ZADUZENJE_PDV, True))
            tp_ParameterList.Add(New ReportParameter("GRID_HEADER_ZADUZENJE_MPC", str_frmPrintA4_GRID_HEADER_ZADUZENJE_MPC, True))

            ' PDV_HIDDEN is computed from the same flag as the tax values above, so the tax
            ' columns and tax totals react to one setting.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                tp_ParameterList.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                tp_ParameterList.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If
            'Footer TEXT
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then tp_ParameterList.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            ' Parameters are applied once; SYSTEM_NAME, KASA_NAME and FOOTER_TEXT are simply
            ' missing from this list when their conditions were not met.
            myReport.SetParameters(tp_ParameterList)
        Catch ex As Exception
            ' The log code differs from the opening stock method's code, so the log shows which
            ' report failed to configure.
            mod_log_ErrorFileWrite("744543352" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region


End Module
