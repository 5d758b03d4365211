' Fills an A4 LocalReport with a list of M2Pay transactions and builds the multiline text blocks
' that report headers and footers show. CreateListReport_M2PAY_TRANSAKCIJE sets the embedded .rdlc
' file, binds the list's DataView as the only data source, and passes each label, header and total
' as a string parameter. It calls Get_CompanyData_MultilineString and
' Get_ObjectAddress_MultilineString for two of those parameters. The other builders read a
' supplier or bill object together with the shared configuration globals. Every builder joins
' optional lines with vbNewLine, trims the result, and returns an empty string after logging any
' exception.
Imports Microsoft.Reporting.WinForms

Partial Module mod_REPORT_A4


#Region "A4 Ispis - LOCAL REPORT - CreateListReport"

#Region "Ispis - M2PAY_TRANSAKCIJE"

    ''' <summary>
    ''' Takes the report ByRef and configures it in place: name, definition, data, then parameters.
    ''' If any step throws, the error is logged and the report is left with whatever was set before
    ''' the failure.
    ''' </summary>
    Public Sub CreateListReport_M2PAY_TRANSAKCIJE(ByRef myReport As LocalReport, ByVal tobj_M2Pay_Transakcije As cls_M2PAY_TRANSAKCIJE_List)
        Try
            'Name
            myReport.DisplayName = "M2Pay_Transakcije_" & tobj_M2Pay_Transakcije.QueryObj.Query_m2pay_vrijeme_start.ToString("yyyyMMdd") & " - " & tobj_M2Pay_Transakcije.QueryObj.Query_m2pay_vrijeme_end.ToString("yyyyMMdd")
            'Report file
            myReport.ReportEmbeddedResource = ReportPath_ProjectName & "Rep_X_Cust_M2PAY_Transakcije.rdlc"
            'DataSource
            Dim DataSource1 As New ReportDataSource
            ' This name has to match the dataset name declared in the .rdlc, or the report cannot
            ' bind its table.
            DataSource1.Name = "ds_x_cust_M2PAY_Transakcije_dt_x_cust_M2PAY_Transakcije"
            ' The same DataView later supplies GRID_COUNT, so the printed row count always matches
            ' the rows that are bound.
            DataSource1.Value = tobj_M2Pay_Transakcije.ResList_Dview
            'Clear Old data
            myReport.DataSources.Clear()
            ' Clearing first keeps a reused LocalReport from holding on to a data source from a
            ' previous report.
            myReport.DataSources.Add(DataSource1)

            'Parametri Ispisa
            Dim reportParameters As New List(Of ReportParameter)()
            'LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' LOGO_HIDDEN is set on all three branches. LOGO_IMAGE is added only when the
                ' setting is on and a bitmap exists.
                If varConfig_COMP_LOGO_BMP IsNot Nothing Then
                    reportParameters.Add(New ReportParameter("LOGO_HIDDEN", CStr(False), True))
                    ' Report parameters are strings, so the logo is converted to JPEG bytes and
                    ' then to Base64 text.
                    reportParameters.Add(New ReportParameter("LOGO_IMAGE", Convert.ToBase64String(mod_public_Convert_Image_To_ByteArray(varConfig_COMP_LOGO_BMP, System.Drawing.Imaging.ImageFormat.Jpeg)), True))
                Else
                    reportParameters.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
                End If
            Else
                reportParameters.Add(New ReportParameter("LOGO_HIDDEN", CStr(True), True))
            End If

            reportParameters.Add(New ReportParameter("COMPANY_NAME", varConfig_LICENCE_WORK.str_CONFIG_CompanyName, True))
            reportParameters.Add(New ReportParameter("COMPANY_DATA", Get_CompanyData_MultilineString, True))

            reportParameters.Add(New ReportParameter("OBJECT_TYPE", varConfig_LICENCE_WORK.str_CONFIG_ObjectType, True))
            reportParameters.Add(New ReportParameter("OBJECT_NAME", varConfig_LICENCE_WORK.str_CONFIG_ObjectName, True))
            reportParameters.Add(New ReportParameter("OBJECT_ADDRESS", Get_ObjectAddress_MultilineString, True))

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' When the setting is off, PRINT_TIME still gets a value, an empty string, so the
                ' parameter is always supplied.
                reportParameters.Add(New ReportParameter("PRINT_TIME", str_frmPrintA4_lbl_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"), True))
            Else : reportParameters.Add(New ReportParameter("PRINT_TIME", "", True))
            End If

            reportParameters.Add(New ReportParameter("MAIN_LABEL", str_frmPrintA4_MAIN_STRING_M2PAY_TRANSAKCIJE, True))

            ' SYSTEM_NAME and KASA_NAME are not set at all when their source text is empty, unlike
            ' PRINT_TIME.
            If var_Print_SYSTEM_NAME <> "" Then reportParameters.Add(New ReportParameter("SYSTEM_NAME", str_frmPrintA4_lbl_SUSTAV & " " & var_Print_SYSTEM_NAME, True))
            If varConfig_KASA_INFO.Kasa_Name <> "" Then reportParameters.Add(New ReportParameter("KASA_NAME", str_frmPrintA4_lbl_KASA & " " & varConfig_KASA_INFO.Kasa_Name, True))
            reportParameters.Add(New ReportParameter("TIME_INTERVAL", str_frmPrintA4_lbl_ZA_PERIOD & " " & tobj_M2Pay_Transakcije.QueryObj.Query_m2pay_vrijeme_start.ToString("dd.MM.yyyy") & " - " & tobj_M2Pay_Transakcije.QueryObj.Query_m2pay_vrijeme_end.ToString("dd.MM.yyyy"), True))

            reportParameters.Add(New ReportParameter("GRID_SORT_BY", tobj_M2Pay_Transakcije.SortBy_Description, True))
            ' The count is the number of rows visible in the DataView.
            reportParameters.Add(New ReportParameter("GRID_COUNT", str_frmPrintA4_BR_REDOVA & " " & tobj_M2Pay_Transakcije.ResList_Dview.Count, True))

            reportParameters.Add(New ReportParameter("GRID_HEADER_VRIJEME", str_frmPrintA4_GRID_HEADER_VRIJEME, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_TRANSAKCIJSKI_ID", str_frmPrintA4_GRID_HEADER_TRANSAKCIJSKI_ID, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_BROJ_RACUNA", str_frmPrintA4_GRID_HEADER_BROJ_RACUNA, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_IZNOS", str_frmPrintA4_GRID_HEADER_IZNOS, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_STATUS", str_frmPrintA4_GRID_HEADER_STATUS, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_NAPOJNICA", str_frmPrintA4_GRID_HEADER_NAPOJNICA, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_UKUPNO", str_frmPrintA4_GRID_HEADER_UKUPNO, True))
            reportParameters.Add(New ReportParameter("GRID_HEADER_TIP", str_frmPrintA4_GRID_HEADER_TIP, True))
            'STAT-A
            reportParameters.Add(New ReportParameter("STAT_IZNOS", str_frmPrintA4_lbl_IZNOS, True))
            ' The "####,##0.00" format gives group separators, at least one integer digit and two
            ' decimals. For example 1234.5 becomes 1,234.50 and 0 becomes 0.00, with separators
            ' taken from the current culture.
            reportParameters.Add(New ReportParameter("IZNOS", tobj_M2Pay_Transakcije.IZNOS.ToString("####,##0.00"), True))
            reportParameters.Add(New ReportParameter("STAT_NAPOJNICE", str_frmPrintA4_lbl_NAPOJNICE, True))
            reportParameters.Add(New ReportParameter("NAPOJNICE", tobj_M2Pay_Transakcije.NAPOJNICE.ToString("####,##0.00"), True))
            reportParameters.Add(New ReportParameter("STAT_UKUPNO", str_frmPrintA4_lbl_UKUPNO, True))
            reportParameters.Add(New ReportParameter("UKUPNO", tobj_M2Pay_Transakcije.UKUPNO.ToString("####,##0.00"), True))

            reportParameters.Add(New ReportParameter("FOOTER_TEXT", str_frmPrintA4_FOOTER_TEXT, True))

            ' All parameters are passed in one call after the list is complete.
            myReport.SetParameters(reportParameters)

        Catch ex As Exception
            mod_log_ErrorFileWrite("744185566" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region

#End Region


    ''' <summary>
    ''' Builds the company block from the licence and print configuration. Each optional line is
    ''' added with a leading vbNewLine, and the final Trim removes that newline when no line
    ''' precedes it.
    ''' </summary>
    Public Function Get_CompanyData_MultilineString() As String
        Try
            Dim strTemp As String = ""
            ' With a street name, the postcode and place are joined to the same line after a
            ' comma, for example "Street 5, 10000 Place".
            If varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Name <> "" Then
                strTemp = strTemp & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Broj
                If varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name <> "" Then
                    strTemp = strTemp & ", " & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_PostanskiBroj & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name
                End If
            Else
                ' Without a street name, the place goes on a line of its own. It starts with
                ' vbNewLine, which the final Trim strips because nothing comes before it.
                If varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name <> "" Then
                    strTemp = strTemp & vbNewLine
                    strTemp = strTemp & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_PostanskiBroj & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name
                End If
            End If
            If varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB <> "" Then
                strTemp = strTemp & vbNewLine
                strTemp = strTemp & str_frmPrintA4_OIB & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB
            End If
            ' The owner and phone lines need both their display flag and a non-empty value. OIB
            ' and IBAN appear whenever they are non-empty.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_SHOW_COMPANY_VLASNIK = True Then
                If varConfig_LICENCE_WORK.str_CONFIG_CompanyDirector <> "" Then
                    strTemp = strTemp & vbNewLine
                    strTemp = strTemp & str_frmPrintA4_VLASNIK & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyDirector
                End If
            End If
            If varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN <> "" Then
                strTemp = strTemp & vbNewLine
                strTemp = strTemp & str_frmPrintA4_IBAN & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN
            End If
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_SHOW_COMPANY_TEL = True Then
                If varConfig_LICENCE_WORK.str_CONFIG_CompanyTel <> "" Then
                    strTemp = strTemp & vbNewLine
                    strTemp = strTemp & str_frmPrintA4_TEL & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyTel
                End If
            End If
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_SHOW_COMPANY_FAX = True Then
                If varConfig_LICENCE_WORK.str_CONFIG_CompanyFax <> "" Then
                    strTemp = strTemp & vbNewLine
                    strTemp = strTemp & str_frmPrintA4_FAX & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyFax
                End If
            End If
            If varConfig_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_1 <> "" Then
                strTemp = strTemp & vbNewLine
                strTemp = strTemp & varConfig_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_1
            End If
            If varConfig_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_2 <> "" Then
                strTemp = strTemp & vbNewLine
                strTemp = strTemp & varConfig_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_2
            End If
            ' Trim also removes a trailing space left by an empty street number when the address
            ' is the only content.
            Return strTemp.Trim
        Catch ex As Exception
            mod_log_ErrorFileWrite("744005" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns at most two lines: street with number, then postcode with place.
    ''' </summary>
    Public Function Get_ObjectAddress_MultilineString() As String
        Try
            Dim strTemp As String = ""
            If varConfig_LICENCE_WORK.str_CONFIG_ObjectAddress_Name <> "" Then
                strTemp = strTemp & varConfig_LICENCE_WORK.str_CONFIG_ObjectAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_ObjectAddress_Broj
            End If
            ' If the street name is empty, this line begins with vbNewLine, which Trim removes, so
            ' the place stands alone.
            If varConfig_LICENCE_WORK.str_CONFIG_ObjectPlace_Name <> "" Then
                strTemp = strTemp & vbNewLine
                strTemp = strTemp & varConfig_LICENCE_WORK.str_CONFIG_ObjectPlace_PostanskiBroj & " " & varConfig_LICENCE_WORK.str_CONFIG_ObjectPlace_Name
            End If
            Return strTemp.Trim
        Catch ex As Exception
            mod_log_ErrorFileWrite("749455" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Unlike the company builders, each line here ends with vbNewLine rather than starting with
    ''' one. The final Trim drops the last newline. For example, a supplier with only a name returns
    ''' just that name. A Nothing argument throws on the first member access, is logged, and returns
    ''' "".
    ''' </summary>
    Public Function Get_DobavljacData_MultilineString(ByVal DobavljacObj As cls_osn_DOBAVLJAC_Item) As String
        Try
            Dim strTemp As String = ""
            If DobavljacObj.Naziv <> "" Then
                strTemp = DobavljacObj.Naziv
                strTemp = strTemp & vbNewLine
            End If
            ' Address and place share one line, separated by a comma. If the address is empty, the
            ' place alone fills that line.
            If DobavljacObj.Adresa <> "" Then
                strTemp = strTemp & DobavljacObj.Adresa
                If DobavljacObj.Mjesto <> "" Then
                    strTemp = strTemp & ", " & DobavljacObj.Mjesto
                End If
                strTemp = strTemp & vbNewLine
            Else
                If DobavljacObj.Mjesto <> "" Then
                    strTemp = strTemp & DobavljacObj.Mjesto
                    strTemp = strTemp & vbNewLine
                End If
            End If

            If DobavljacObj.MB <> "" Then
                strTemp = strTemp & str_frmPrintA4_MATICNI_BROJ & " " & DobavljacObj.MB
                strTemp = strTemp & vbNewLine
            End If
            ' OIB is written last without a trailing newline, so it needs no trimming.
            If DobavljacObj.OIB <> "" Then
                strTemp = strTemp & str_frmPrintA4_OIB & " " & DobavljacObj.OIB
            End If
            Return strTemp.Trim
        Catch ex As Exception
            mod_log_ErrorFileWrite("744004" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Lists the payment types and amounts only when the bill reports 2 or 3 of them. Any other
    ''' count, including 1 or 0, returns an empty string.
    ''' </summary>
    Public Function GetPayTypesList_MultilineString(ByVal InObj As cls_main_RACUN) As String
        Try
            Dim strTemp As String = ""
            Select Case InObj.GetNumberOfpPayTypes()
                Case 2
                    ' Each line is the name, three spaces, and the amount in the "####,##0.00"
                    ' format.
                    strTemp = InObj.Racun_Placanje_1_Name & "   " & InObj.Racun_Placanje_1_IZNOS.ToString("####,##0.00")
                    strTemp = strTemp & vbNewLine
                    strTemp = strTemp & InObj.Racun_Placanje_2_Name & "   " & InObj.Racun_Placanje_2_IZNOS.ToString("####,##0.00")
                Case 3
                    strTemp = InObj.Racun_Placanje_1_Name & "   " & InObj.Racun_Placanje_1_IZNOS.ToString("####,##0.00")
                    strTemp = strTemp & vbNewLine
                    strTemp = strTemp & InObj.Racun_Placanje_2_Name & "   " & InObj.Racun_Placanje_2_IZNOS.ToString("####,##0.00")
                    strTemp = strTemp & vbNewLine
                    strTemp = strTemp & InObj.Racun_Placanje_3_Name & "   " & InObj.Racun_Placanje_3_IZNOS.ToString("####,##0.00")
            End Select
            Return strTemp.Trim
        Catch ex As Exception
            mod_log_ErrorFileWrite("747684" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Builds the text shown below the bill. It first picks a tax-status line, then appends the
    ''' optional closing, validity and transfer-order texts, each on a new line.
    ''' </summary>
    Public Function GetBillDownText_MultilineString(ByVal InObj As cls_main_RACUN) As String
        Try
            Dim strTemp As String = ""
            ' A configured tax text takes priority. Only when it is empty does the bill's VAT flag
            ' choose between the two fixed texts.
            If varConfig_FISKALIZACIJA.v_Text_Porezne_Obveze <> "" Then
                strTemp = varConfig_FISKALIZACIJA.v_Text_Porezne_Obveze
            Else
                If InObj.U_Sustavu_PDVa = True Then
                    strTemp = str_PRINT_SUBJEKT_JE_U_SUSTAVU_PDVa
                Else
                    strTemp = str_PRINT_SUBJEKT_NIJE_U_SUSTAVU_PDVa
                End If
            End If

            ' This assignment replaces, rather than appends to, whatever tax text was chosen
            ' above.
            If InObj.Text_Porezne_Obveze_NEOPOREZIVO <> "" Then
                strTemp = InObj.Text_Porezne_Obveze_NEOPOREZIVO
            End If
            If InObj.Text_Porezne_Obveze_PROLAZNA_STAVKA <> "" Then
                strTemp = strTemp & vbNewLine
                strTemp = strTemp & InObj.Text_Porezne_Obveze_PROLAZNA_STAVKA
            End If
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_1.ToString <> "" Then
                strTemp = strTemp & vbNewLine
                strTemp = strTemp & varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_1
            End If
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_2.ToString <> "" Then
                strTemp = strTemp & vbNewLine
                strTemp = strTemp & varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_2
            End If
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_3.ToString <> "" Then
                strTemp = strTemp & vbNewLine
                strTemp = strTemp & varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_3
            End If
            ' The validity text is added only for setting values 2 or 3, and only when that text
            ' is non-empty.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_VALJANOST_RACUNA = 2 Or varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_VALJANOST_RACUNA = 3 Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VALJANOST_RACUNA <> "" Then
                    strTemp = strTemp & vbNewLine
                    strTemp = strTemp & varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VALJANOST_RACUNA
                End If
            End If
            ' The transfer-order text is added when either condition holds: main category ID 3, or
            ' a company ID other than -1.
            If InObj.Racun_Placanje_MainCategory_ID = 3 Or InObj.Racun_Tvrtka_ID <> -1 Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_TEXT <> "" Then
                    strTemp = strTemp & vbNewLine
                    strTemp = strTemp & varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_TEXT
                End If
            End If
            ' Trim removes a leading newline if every earlier part came out empty.
            Return strTemp.Trim
        Catch ex As Exception
            mod_log_ErrorFileWrite("747685" & vbNewLine & ex.ToString)
            Return ""
        End Try
    End Function

End Module
