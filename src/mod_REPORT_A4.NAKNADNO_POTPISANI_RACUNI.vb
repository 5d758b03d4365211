' Binds an embedded RDLC list report to a view of receipts and fills its parameters for an A4
' printout. The receipt list object supplies the rows, the period, the sort description and the
' total. Global configuration and label strings supply the logo, company and object data, the
' system and cash register names and the column captions. The data source is set first, and then
' every parameter is collected into one list and applied in a single SetParameters call. Any
' failure is written to the error log and not passed back to the caller.
Option Strict Off
Option Explicit On


Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4

    ''' <summary>
    ''' Changes the LocalReport passed in by the caller, and the caller still has to render or show
    ''' it afterwards.
    ''' </summary>
    Public Sub CreateListReport_PREGLEDI_FISKALIZACIJA_NAKNADNO_POTPISANI_RACUNI(ByRef myReport As LocalReport, ByVal tobj_Preg_ListaRacuna_NaknadnoPotpisani As cls_preg_Racuni_FISK_NAKNADNO_POTPISANI_List)
        ''''''REPORT''''''''
        ''ovo mora biti naziv embadedanog ili vanjskog REPORT-a (Treba biti isti i kod QR report embaded ili external)
        Try
            With myReport
                .DisplayName = "ListaRacuna_NaknadnoPotpisani"      ''Ovo je naziv u PRINT Dialogu
                ' The concatenated name must match an embedded resource name exactly, or the
                ' report definition cannot be loaded.
                .ReportEmbeddedResource = ReportPath_ProjectName & "Rep_preg_Racuni_list.rdlc"   ' ovaj report rdlc bi trebao biti samo jedan tj. samo naziv + ostali parametri se mjenjaju

                Dim view1 As New ReportDataSource
                ' This name has to match the dataset name declared inside the RDLC, or the
                ' report's table gets no rows.
                view1.Name = "ds_preg_Racuni_lista_dt_preg_Racuni_lista"  'MUSI BIT ISTI KAO I KOD REPORTA
                view1.Value = tobj_Preg_ListaRacuna_NaknadnoPotpisani.ListaRacuna_DView

                ' Clearing first stops a reused LocalReport from keeping a data source left over
                ' from an earlier call.
                .DataSources.Clear()
                .DataSources.Add(view1)  ' bez ovog REPORT se nebi prikazivao
            End With

            ''''''REPORT PARAMETERS''''
            Dim params As New List(Of ReportParameter)

#Region "LOGO,TEXT HEADER"

            ' LOGO_HIDDEN gets a value in each of the three branches, but LOGO_IMAGE is added only
            ' when a logo bitmap exists.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    params.Add(New ReportParameter("LOGO_HIDDEN", False, True))

                    Dim bmp_byteArray As Byte()
                    ' The bitmap is encoded as JPEG bytes and then as Base64 text, because report
                    ' parameters carry strings.
                    bmp_byteArray = mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, Imaging.ImageFormat.Jpeg)
                    params.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(bmp_byteArray), True))
                Else
                    params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
                End If
            Else
                params.Add(New ReportParameter("LOGO_HIDDEN", True, True))
            End If

            ' ime tvrtke
            params.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))

            ' Kreiraj company data KOJI CE ISPISAT
            params.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))

            '''poslovni prostor ako je ukljucen
            params.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))

            params.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))

            'kreiraj ADDRESS KOJI CE KORISTIT U OBJECT ili VELEPRODAJI
            params.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            ''PRINT TIME
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The time uses day.month.year and 24-hour hours:minutes. When the option is off,
                ' an empty string is still passed so the parameter always has a value.
                params.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else
                params.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

#End Region

#Region "GLAVNI NASLOV "
            params.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_PREG_LISTA_RACUNA_NAKNADNO_POTPISANI, True))

#End Region

#Region "SUSTAV, KASA"
            ''''sustav
            If var_Print_SYSTEM_NAME <> "" Then
                ' SYSTEM_NAME is added only when a name is configured, and otherwise it is not
                ' passed at all. KASA_NAME below follows the same rule.
                params.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            End If
            ''''kasa
            If varConfig_KASA_INFO.Kasa_Name <> "" Then
                params.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            End If
#End Region

#Region "DODATNI OPIS"

            ' Only the dates of the period start and end are printed, joined by " - ", so any time
            ' part is dropped.
            params.Add(New ReportParameter("ADDITIONAL_DESCRIPTION", str_frmPrintA4_lbl_PERIOD & " " & tobj_Preg_ListaRacuna_NaknadnoPotpisani.Selected_Day_START.ToString("dd.MM.yyyy") & " - " & tobj_Preg_ListaRacuna_NaknadnoPotpisani.Selected_Day_END.ToString("dd.MM.yyyy"), True))


            params.Add(New ReportParameter("GRID_SORT_BY", tobj_Preg_ListaRacuna_NaknadnoPotpisani.SortBy_Description, True))

            ' The count comes from the same view that is bound as data, so the printed number
            ' matches the rows listed.
            params.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_RACUNA & " " & tobj_Preg_ListaRacuna_NaknadnoPotpisani.ListaRacuna_DView.Count, True))
#End Region

#Region "STATIC TEXT"

            ''brend statickih podataka
            params.Add(New ReportParameter("LBL_STAT_R_BROJ", str_frmPrintA4_lbl_BROJ, True))
            params.Add(New ReportParameter("LBL_STAT_R_NADNEVAK", str_frmPrintA4_lbl_NADNEVAK, True))
            params.Add(New ReportParameter("LBL_STAT_R_PLACANJE", str_frmPrintA4_lbl_N_PLACANJA, True))
            params.Add(New ReportParameter("LBL_STAT_R_DJELATNIK", str_frmPrintA4_lbl_DJELATNIK, True))
            params.Add(New ReportParameter("LBL_STAT_R_OZNAKA_DJELATNIKA", str_frmPrintA4_lbl_OZNAKA_DJELATNIKA, True))
            params.Add(New ReportParameter("LBL_STAT_R_POPUST", str_frmPrintA4_lbl_POPUST, True))
            params.Add(New ReportParameter("LBL_STAT_R_TVRTKA", str_frmPrintA4_lbl_TVRTKA, True))
            params.Add(New ReportParameter("LBL_STAT_R_KASA", str_frmPrintA4_lbl_KASA, True))
            params.Add(New ReportParameter("LBL_STAT_R_PDV", str_frmPrintA4_lbl_PDV, True))
            params.Add(New ReportParameter("LBL_STAT_R_POV_NAK", str_frmPrintA4_lbl_POV_NAK, True))
            params.Add(New ReportParameter("LBL_STAT_R_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            params.Add(New ReportParameter("LBL_STAT_R_JIR", str_frmPrintA4_lbl_JIR, True))
            params.Add(New ReportParameter("LBL_STAT_R_PARAGON_BROJ", str_frmPrintA4_lbl_PARAGON_BROJ, True))
            params.Add(New ReportParameter("LBL_STAT_R_OZN_POS_PROS", str_frmPrintA4_lbl_OZN_POS_PROS, True))
            params.Add(New ReportParameter("LBL_STAT_R_OZN_NAP_UREDAJA", str_frmPrintA4_lbl_OZN_NAP_UREDAJA, True))
            params.Add(New ReportParameter("LBL_STAT_R_ZASTITNI_KOD", str_frmPrintA4_lbl_ZASTITNI_KOD, True))
            params.Add(New ReportParameter("LBL_STAT_R_NAKNADNA_DOSTAVA", str_frmPrintA4_lbl_NAKNADNA_DOSTAVA, True))


            ''TOTAL
            params.Add(New ReportParameter("STAT_TOTAL", str_frmPrintA4_lbl_UKUPNO, True))
            ' The custom format groups thousands and keeps two decimals, using the current
            ' culture's separators. For example, 1234567.5 becomes "1,234,567.50" under the
            ' invariant culture and "1.234.567,50" under Croatian.
            params.Add(New ReportParameter("TOTAL", tobj_Preg_ListaRacuna_NaknadnoPotpisani.TOT_Total.ToString("####,##0.00"), True))
#End Region

#Region "PDV na dokumentu"

            'Ako se radi o sustavu bez PDV-a i ako je tvrtka sa sjedištem u Hrv --> PDV se ne smije posebno  ispisivati na računu.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' VAT columns are shown only when the fiscalization config marks the business as
                ' being in the VAT system.
                params.Add(New ReportParameter("PDV_HIDDEN", False, True))
            Else
                params.Add(New ReportParameter("PDV_HIDDEN", True, True))
            End If

#End Region

#Region "Footer"

            ''FOOTER
            params.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' The report receives this format string as text and uses it to format time values
            ' itself.
            params.Add(New ReportParameter("SHOW_TIME_FORMAT", "dd.MM.yyyy HH:mm", True))
#End Region

            ''mora biti JEDNODIMENZIONALNI STRING
            myReport.SetParameters(params)


        Catch ex As Exception
            ' The exception is logged with a fixed code prefix and swallowed. The report may then
            ' be left with its data source set but its parameters not applied.
            mod_log_ErrorFileWrite("743427" & vbNewLine & ex.ToString)
        End Try

    End Sub

End Module
