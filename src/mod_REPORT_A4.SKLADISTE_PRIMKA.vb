' Fills a Microsoft LocalReport so it can print a warehouse receipt document on an A4 page, using
' the receipt item passed in. The single routine picks the embedded RDLC layout, then binds three
' tables as named data sources: the article lines, the tax recap for purchase and the tax recap
' for the stock charge. It then collects every label, amount and date as a text report parameter
' and hands the whole list to the report in one SetParameters call at the end. Most values come
' from module-level configuration and language strings shared with other A4 reports. Failures are
' logged rather than raised to the caller.
Imports BluePOSM.mod_REPORT_A4
Imports System.io
Imports BluePOSM.mod_CONFIGURATION
Imports Microsoft.Reporting.WinForms
Imports BluePOSM.mod_PC_AND_SERVER_CONFIGURATION
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports BluePOSM.mod_LOGIN
Imports BluePOSM.mod_GRID1_FUNCTIONS
Imports BluePOSM.mod_PARAMETRI
Imports System.Drawing.Imaging
Imports BluePOSM.mod_CUSTOM_CONTROLS
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.DocumentType.Primka

Partial Module mod_REPORT_A4

    ''' <summary>
    ''' Prepares the report object in place and returns nothing; the caller renders or previews the
    ''' same LocalReport afterwards. Any exception inside is caught and logged, so a caller cannot
    ''' tell from this call alone whether the report was fully prepared.
    ''' </summary>
    Public Sub CreateListReport_SKLADISTE_PRIMKA(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal tobj_Sklad_PrimkaObj As cls_sklad_PRIMKA_Item)
        Try

            ' The display name becomes the default title and export file name, built from the
            ' receipt's system sequence number, so receipt 57 shows as "Primka_57".
            myReport.DisplayName = "Primka_" & tobj_Sklad_PrimkaObj.RedniBrojUSistemu.ToString()

            ' The layout is loaded from an embedded resource whose full name is the project prefix
            ' plus the file name, so renaming the RDLC or moving it out of the project resources
            ' breaks loading.
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_sklad_Primka.rdlc"
            
            Dim reportDataSource1 As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim reportDataSource2 As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim reportDataSource3 As New Microsoft.Reporting.WinForms.ReportDataSource

            ' LocalReport binds data by name, so each of these three names must match a dataset
            ' name declared inside the RDLC exactly, or the matching table in the layout gets no
            ' rows.
            reportDataSource1.Name = "ds_sklad_Primka_dt_sklad_Primka"
            reportDataSource1.Value = tobj_Sklad_PrimkaObj.ArtikliList_DView

            reportDataSource2.Name = "ds_sklad_Primka_dt_sklad_Primka_RekapPoreza_NABAVA"
            reportDataSource2.Value = tobj_Sklad_PrimkaObj.RekapPoreza_DTable_NABAVA

            reportDataSource3.Name = "ds_sklad_Primka_dt_sklad_Primka_RekapPoreza_ZADUZENJE"
            reportDataSource3.Value = tobj_Sklad_PrimkaObj.RekapPoreza_DTable_ZADUZENJE

            ' Clearing first keeps a reused LocalReport from holding data sources left over from
            ' an earlier document. If a later step throws, these three sources stay attached even
            ' though no parameters get set.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource1)
            myReport.DataSources.Add(reportDataSource2)
            myReport.DataSources.Add(reportDataSource3)

            ' Every parameter is built with visible set to True and gathered here, because
            ' SetParameters at the end applies the whole list in one call.
            Dim lista_ReportParametara As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ' The logo prints only when the layout option is on and a company bitmap is loaded. In
            ' every other case LOGO_HIDDEN is True and LOGO_IMAGE is never added.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    ' The Boolean is passed where the constructor expects text, so Visual Basic
                    ' converts it and the report receives its string form, "False" or "True".
                    lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", False, True))
                    ' Report parameters carry only strings, so the bitmap is encoded as JPEG bytes
                    ' and then as a Base64 string.
                    lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, ImageFormat.Jpeg)), True))
                Else
                    lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOGO_HIDDEN", True, True))
            End If

            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString(), True))

            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' When the option is on, the print time is the current local time with the
                ' localized label in front, for example label plus "05.03.2024 14:07". When it is
                ' off, an empty string is sent so the field stays blank.
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_TIME", "", True))
            End If

            ' A configured value of 0 selects the plain receipt title. Any other value selects the
            ' receipt-with-calculation title.
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV = 0 Then
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_PRIMKA, True))
            Else
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_SKLAD_PRIMKA_KALKULACIJA, True))
            End If

            ' SYSTEM_NAME and KASA_NAME are added only when they have text. When they are empty,
            ' SetParameters does not set them at all, unlike the fields above that get an empty
            ' string.
            If var_Print_SYSTEM_NAME <> "" Then lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            If varConfig_KASA_INFO.Kasa_Name <> "" Then lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))


            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_BROJ_PRIMKE", str_frmPrintA4_lbl_BROJ_PRIMKE, True))
            ' The receipt's own number is shown here, separate from the system sequence number
            ' used in the display name.
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("BROJ_PRIMKE", tobj_Sklad_PrimkaObj.Broj, True))


            ' Comparing a date with Nothing tests it against the type's default value, so an unset
            ' date prints as "-" instead of the default year-one date. The label is sent in both
            ' branches.
            If tobj_Sklad_PrimkaObj.Time <> Nothing Then
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK_PRIMKE, True))
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("NADNEVAK", tobj_Sklad_PrimkaObj.Time.ToString("dd.MM.yyyy"), True))
            Else
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK_PRIMKE, True))
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("NADNEVAK", "-", True))
            End If

            ' The posting time keeps hours and minutes. The receipt date and the due date print
            ' the day only.
            If tobj_Sklad_PrimkaObj.Time_Knjizenja <> Nothing Then
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_VRIJEME_KNJIZENJA", str_frmPrintA4_lbl_VRIJEME_KNJIZENJA, True))
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("VRIJEME_KNJIZENJA", tobj_Sklad_PrimkaObj.Time_Knjizenja.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_VRIJEME_KNJIZENJA", str_frmPrintA4_lbl_VRIJEME_KNJIZENJA, True))
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("VRIJEME_KNJIZENJA", "-", True))
            End If


            ' The due date follows the same rule: a default value prints "-".
            If tobj_Sklad_PrimkaObj.Time_Dospijece <> Nothing Then
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_VRIJEME_DOSPIJECA", str_frmPrintA4_lbl_VRIJEME_DOSPIJECA, True))
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("VRIJEME_DOSPIJECA", tobj_Sklad_PrimkaObj.Time_Dospijece.ToString("dd.MM.yyyy"), True))
            Else
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_VRIJEME_DOSPIJECA", str_frmPrintA4_lbl_VRIJEME_DOSPIJECA, True))
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("VRIJEME_DOSPIJECA", "-", True))
            End If

          
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_SISTEMSKI_BROJ", str_frmPrintA4_lbl_SISTEMSKI_BROJ, True))
            ' The system sequence number is passed as is and converted to text by the constructor,
            ' with no number formatting.
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("SISTEMSKI_BROJ", tobj_Sklad_PrimkaObj.RedniBrojUSistemu, True))

            ' An ID of -1 is treated as no linked ZPC document, so both the caption and the number
            ' are sent as empty strings and the row prints blank.
            If tobj_Sklad_PrimkaObj.ZPC_ID <> -1 Then
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_ZPC", str_frmPrintA4_lbl_ZPC, True))
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("ZPC", tobj_Sklad_PrimkaObj.ZPC_Broj, True))
            Else
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_ZPC", "", True))
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("ZPC", "", True))
            End If

            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_DOBAVLJAC", str_frmPrintA4_lbl_DOBAVLJAC, True))
            ' The supplier block is one multiline string built from the receipt's supplier, so the
            ' layout shows it as a single text box.
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOBAVLJAC", Get_DobavljacData_MultilineString(tobj_Sklad_PrimkaObj.Dobavljac), True))


            ' The note and its caption are added only when the note has text. Otherwise
            ' SetParameters leaves both unset.
            If tobj_Sklad_PrimkaObj.Napomena.ToString() <> "" Then
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_NAPOMENA", str_frmPrintA4_lbl_NAPOMENA, True))
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("NAPOMENA", tobj_Sklad_PrimkaObj.Napomena, True))
            End If

            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_IZNOS_BEZ_PDV", str_frmPrintA4_lbl_OSNOVICA, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_PDV", str_frmPrintA4_lbl_PDV, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_IZNOS_SA_PDV", str_frmPrintA4_lbl_UKUPNO, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_IZNOS_MARZA", str_frmPrintA4_lbl_MARZA, True))

            ' Amounts are formatted here as text with thousands grouping and exactly two decimals,
            ' using the current culture. For example, 1234.5 becomes "1,234.50" where the group
            ' separator is a comma, and 0 becomes "0.00". The report therefore cannot reformat or
            ' sum these values.
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("IZNOS_BEZ_PDV", tobj_Sklad_PrimkaObj.Iznos_Netto.ToString("####,##0.00"), True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("PDV", tobj_Sklad_PrimkaObj.Iznos_PDV.ToString("####,##0.00"), True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("IZNOS_SA_PDV", tobj_Sklad_PrimkaObj.Iznos_Total.ToString("####,##0.00"), True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("IZNOS_MARZA", tobj_Sklad_PrimkaObj.Iznos_MARZA.ToString("####,##0.00"), True))

            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_POV_NAK", str_frmPrintA4_lbl_POVRATNA_NAKNADA, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_ZADUZENJE_VPC", str_frmPrintA4_lbl_ZADUZENJE_VPC, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_ZADUZENJE_PDV", str_frmPrintA4_lbl_ZADUZENJE_PDV, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_ZADUZENJE_MPC", str_frmPrintA4_lbl_ZADUZENJE_MPC, True))

            ' These four charge totals use the same two-decimal format as the purchase totals
            ' above, so both blocks line up on the page.
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("POV_NAK", tobj_Sklad_PrimkaObj.Iznos_Zaduzenje_PovNaknada.ToString("####,##0.00"), True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("ZADUZENJE_VPC", tobj_Sklad_PrimkaObj.Iznos_Zaduzenje_Netto.ToString("####,##0.00"), True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("ZADUZENJE_PDV", tobj_Sklad_PrimkaObj.Iznos_Zaduzenje_PDV.ToString("####,##0.00"), True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("ZADUZENJE_MPC", tobj_Sklad_PrimkaObj.Iznos_Zaduzenje_Total.ToString("####,##0.00"), True))

            ' The item count is the number of entries in the same view bound as the first data
            ' source, so it matches the printed lines. With 12 lines it prints the localized label
            ' followed by " 12".
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_COUNT", str_frmPrintA4_BR_ARTIKALA & " " & tobj_Sklad_PrimkaObj.ArtikliList_DView.Count, True))
            ' The sort description is passed through unchanged, so the page can state which order
            ' the lines are printed in.
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("SORT_BY", tobj_Sklad_PrimkaObj.SortBy_Description, True))

            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_REKAPITULACIJA_POREZA_ZADUZENJE", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_ZADUZENJE, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("STAT_REKAPITULACIJA_POREZA_NABAVA", str_frmPrintA4_lbl_REKAPITULACIJA_POREZA_NABAVA, True))


            ' The column headers come from the language strings, so the layout itself holds no
            ' fixed captions. Each name must match a parameter declared in the RDLC.
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_SIFRA", str_frmPrintA4_GRID_HEADER_SIFRA, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_ARTIKAL", str_frmPrintA4_GRID_HEADER_ARTIKAL, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_KOLICINA", str_frmPrintA4_GRID_HEADER_KOLICINA, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_NAB_CIJ_VPC_OSN", str_frmPrintA4_GRID_HEADER_NAB_CIJ_VPC_OSN, True))

            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_RABAT", str_frmPrintA4_GRID_HEADER_RABAT, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_NAB_CIJENA_VPC", str_frmPrintA4_GRID_HEADER_NAB_CIJENA_VPC, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_POV_NAK", str_frmPrintA4_GRID_HEADER_POV_NAK, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_TOT_OSNOVICA", str_frmPrintA4_GRID_HEADER_TOT_OSNOVICA, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_TOT_PDV", str_frmPrintA4_GRID_HEADER_TOT_PDV, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_TOT_UKUPNO", str_frmPrintA4_GRID_HEADER_TOT_UKUPNO, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_VPC", str_frmPrintA4_GRID_HEADER_VPC, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_MPC", str_frmPrintA4_GRID_HEADER_MPC, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_MARZA_PO_JMJ_PERCENT", str_frmPrintA4_GRID_HEADER_MARZA_PO_JMJ_PERCENT, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_MARZA_UKUPNO", str_frmPrintA4_GRID_HEADER_MARZA_UKUPNO, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_ZADUZENJE_VPC", str_frmPrintA4_GRID_HEADER_ZADUZ_VPC, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_ZADUZENJE_PDV", str_frmPrintA4_GRID_HEADER_ZADUZ_PDV, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_ZADUZENJE_MPC", str_frmPrintA4_GRID_HEADER_ZADUZ_MPC, True))

            ' These three headers label the columns of both tax recap tables.
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_POREZ", str_frmPrintA4_GRID_HEADER_POREZ, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_OSNOVICA", str_frmPrintA4_GRID_HEADER_OSNOVICA, True))
            lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))

            ' PDV_HIDDEN is True when the business is not in the VAT system, and the value again
            ' reaches the report as the string form of the Boolean.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("PDV_HIDDEN", False, True))
            Else
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("PDV_HIDDEN", True, True))
            End If

            ' The footer text is added only when that option is on. Otherwise SetParameters does
            ' not set it.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                lista_ReportParametara.Add(New Microsoft.Reporting.WinForms.ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))
            End If

            ' All parameters are applied in one call. If any name in the list is not declared in
            ' the RDLC, this call throws, control goes to the catch block, and none of the
            ' parameters are applied.
            myReport.SetParameters(lista_ReportParametara)

        Catch ex As Exception
            ' The log entry is the fixed code followed by a new line and the full exception text,
            ' so the source of a failure can be found in the log file. Nothing is rethrown.
            mod_log_ErrorFileWrite("744041" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Module
