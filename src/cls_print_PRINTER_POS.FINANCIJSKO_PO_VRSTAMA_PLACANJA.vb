' Prints two financial reports on the POS receipt printer, both grouped by payment type. Each
' method follows one fixed sequence: it opens the print interface and resets the printer, then
' prints the optional logo, the shared header, the optional print time, the captions, the period
' and the receipt range. Next come the grand totals, cash-drawer figures for daily reports, totals
' per payment type and per system payment, and the tax recap. It ends with the optional footer,
' the feed and cutter calls, and closes the interface. The second method adds a tax breakdown for
' each payment method, read from a DataSet. Any exception is logged with a code unique to the
' method, and the interface is closed on that path too.
Imports System.Drawing.Printing
Partial Public Class cls_print_PRINTER_POS


    'FUNKCIJA GLAVNI ISPIS  
    'FUNKCIJA GLAVNI ISPIS  
    ''' <summary>FUNKCIJA GLAVNI ISPIS  </summary>
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PO_VRSTAMA_PLACANJA(ByVal in_OBJ As cls_izvj_Fin_VRSTE_PLACANJA)
        ' The whole print job is inside one Try, so a failure at any point skips the rest of the
        ' output but still reaches the log write and the interface close in the Catch block.
        Try
            '----------------------------------            'STANDARDNI DIO
            StartOption_PRINT_INTERFACE_OPEN()
            ' The reset comes right after the interface is opened and before any content, so every
            ' later style call starts from the same point on every report.
            API_PRINT_RESET()
            '----------------------------------            'VAZAN IP PART
            'LOGO IMAGE
            If mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo is sent only when the layout config enables it. Width and height come
                ' from the same config object, and the literal 2 is passed through unchanged.
                API_PRINT_IMAGE(mod_CONFIGURATION.varConfig_COMP_LOGO_BMP, 2, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            '---------------------------------- 'RACUN
            'HEADER
            MAIN_Print_HEADER()
            'VRIJEME
            If mod_CONFIGURATION.varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The time is taken from the local clock when printing starts, not from the report
                ' period, in day.month.year and 24-hour hour:minute form.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA + " " & DateAndTime.Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            '----------------------------------            'CAPTON 
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANCIJSKO_IZVJESCE_MAIN)
            ' This second caption is the only line in the heading that tells this report apart
            ' from the tax variant below, which otherwise prints the same heading.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_PLACANJE)
            API_PRINT_NORMAL_Enter()
            ' A daily report prints a single date after its label. Any other period type prints a
            ' label line and then a start-end range joined by a hyphen with no spaces.
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan + " " + in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") + "-" + in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))
            End If
            API_PRINT_NORMAL_Enter()
            ' CStr turns the integer receipt count into text so it can share the two-column layout
            ' used for the first and last receipt numbers.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPAN_BROJ_RACUNA, CStr(in_OBJ.UkupanBrojRacuna))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_RACUN, in_OBJ.PocetniRacunFull)
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZAVRSNI_RACUN, in_OBJ.ZavrsniRacunFull)
            '----------------------------------

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_SVIM_PLACANJIMA)
            API_PRINT_NORMAL_Enter()
            ' Every amount uses the "####,##0.00" pattern: group separators, at least one integer
            ' digit and exactly two decimals, in the current culture. For example, 1234.5 prints
            ' as 1,234.50 with comma groups, and 0 prints as 0.00.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, in_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, in_OBJ.tot_OSNOVICA.ToString("####,##0.00"))
            ' The VAT line appears only when the VAT-system flag is set. The base and the total
            ' print in both cases, so without VAT the total follows the base directly.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, in_OBJ.tot_PDV.ToString("####,##0.00"))
            End If
            ' The grand total is the only bold line in this block, which sets it apart from the
            ' component lines above it.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))

            '----------------------------------
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI)
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))
                API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO_U_KASI, in_OBJ.UkupnoUKasi.ToString("####,##0.00"))
            End If
            '----------------------------------
            'ispis po vrstama placanja

            If in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count <> 0 Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_VRSTAMA_PLACANJA)
                API_PRINT_NORMAL_Enter()
                Dim pi As Integer
                Dim pCount As Integer
                Dim varVAL As Double
                Dim varTEXT As String
                pCount = in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count
                For pi = 0 To pCount - 1
                    ' Each row must have TOTAL and np_name columns. A missing column makes the row
                    ' indexer throw, which jumps to the Catch after some lines have already been
                    ' sent to the printer.
                    varVAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(pi).Item("TOTAL"))
                    varTEXT = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(pi).Item("np_name"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(varTEXT, varVAL.ToString("####,##0.00"))
                Next
            End If

            '----------------------------------
            '--------------------------------------
            'ispis po nacinima placanja

            API_PRINT_NORMAL_Enter()
            ' Unlike the details section above, this heading and its blank lines print even when
            ' the system payment table is empty.
            API_PRINT_NORMAL_Centered(str_PRINT_UKUPNO_PO_SYS_PLACANJIMA)
            API_PRINT_NORMAL_Enter()
            If in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count <> 0 Then
                Dim pi As Integer
                Dim pCount As Integer
                Dim varVAL As Double
                Dim varTEXT As String
                pCount = in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count
                For pi = 0 To pCount - 1
                    varVAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(pi).Item("TOTAL"))
                    ' The label comes from sypl_name_long, and the amount uses the same TOTAL
                    ' column name and number pattern as the details rows.
                    varTEXT = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(pi).Item("sypl_name_long"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(varTEXT, varVAL.ToString("####,##0.00"))
                Next
            End If
            '--------------------------------------
            'ispis rekap poreza
            If mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' The tax recap needs two things: the VAT flag must be set, and the recap table
                ' must have at least one row. Otherwise the whole block, heading included, is
                ' skipped.
                If in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Line_Full()
                    ' The header spans two lines to match each data row: the tax name and base on
                    ' the first line, then VAT and total on the second.
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()

                    Dim tmp_PDV As Double
                    Dim tmp_OSNOVICA As Double
                    Dim tmp_TOTAL As Double
                    Dim tmp_NAZIV As String
                    Dim xi As Integer
                    Dim xCount As Integer


                    xCount = in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count
                    For xi = 0 To xCount - 1
                        tmp_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(xi).Item("PDV"))
                        tmp_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(xi).Item("OSNOVICA"))
                        tmp_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(xi).Item("TOTAL"))
                        ' The tax name is read from gpdv_name, and the three amounts from PDV,
                        ' OSNOVICA and TOTAL. All of them pass through the shared converters
                        ' before formatting.
                        tmp_NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.RekapitulacijaPoreza_DTable.Rows(xi).Item("gpdv_name"))

                        API_PRINT_NORMAL_LeftAndRight_Smart(tmp_NAZIV, tmp_OSNOVICA.ToString("####,##0.00"))
                        ' This second line uses the right-aligned variant, so the VAT and total
                        ' values sit under the second header line rather than under the name and
                        ' base.
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(tmp_PDV.ToString("####,##0.00"), tmp_TOTAL.ToString("####,##0.00"))
                    Next
                End If
            End If
            '--------------------------------------
            If mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                ' The footer line is optional and controlled by its own layout flag, separate from
                ' the logo flag.
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            ' The feed and cutter calls come last, after all content, and the interface is closed
            ' only after them.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' The numeric prefix identifies this method in the error log. The full exception text
            ' follows on a new line.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200126" & vbCrLf & ex.ToString)
            ' Closing here as well means a failed print still releases the interface opened at the
            ' start.
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub


    'FUNKCIJA GLAVNI ISPIS  
    ''' <summary>FUNKCIJA GLAVNI ISPIS  </summary>
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PO_VRSTAMA_PLACANJA_POREZI(ByVal in_OBJ As cls_izvj_Fin_VRSTE_PLACANJA_POREZI)
        ' Up to the system payment totals, this follows the same steps as the method above. It
        ' differs in its caption, its error code and the tax section added for each payment
        ' method.
        Try
            '----------------------------------            'STANDARDNI DIO
            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()
            '----------------------------------            'VAZAN IP PART
            'LOGO IMAGE
            If mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(mod_CONFIGURATION.varConfig_COMP_LOGO_BMP, 2, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            '---------------------------------- 'RACUN
            'HEADER
            MAIN_Print_HEADER()
            'VRIJEME
            If mod_CONFIGURATION.varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA + " " & DateAndTime.Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            '----------------------------------            'CAPTON 
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANCIJSKO_IZVJESCE_MAIN)
            ' This caption is what marks the receipt as the variant with a tax breakdown per
            ' payment.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_PLACANJE_POREZI)
            API_PRINT_NORMAL_Enter()
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan + " " + in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") + "-" + in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))
            End If
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPAN_BROJ_RACUNA, CStr(in_OBJ.UkupanBrojRacuna))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_RACUN, in_OBJ.PocetniRacunFull)
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZAVRSNI_RACUN, in_OBJ.ZavrsniRacunFull)
            '----------------------------------

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_SVIM_PLACANJIMA)
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, in_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, in_OBJ.tot_OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, in_OBJ.tot_PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))

            '----------------------------------
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI)
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))
                API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO_U_KASI, in_OBJ.UkupnoUKasi.ToString("####,##0.00"))
            End If
            '----------------------------------
            'ispis po vrstama placanja

            If in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count <> 0 Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_VRSTAMA_PLACANJA)
                API_PRINT_NORMAL_Enter()
                Dim pi As Integer
                Dim pCount As Integer
                Dim varVAL As Double
                Dim varTEXT As String
                pCount = in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count
                For pi = 0 To pCount - 1
                    varVAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(pi).Item("TOTAL"))
                    varTEXT = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(pi).Item("np_name"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(varTEXT, varVAL.ToString("####,##0.00"))
                Next
            End If
            '--------------------------------------
            'ispis po nacinima placanja

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_UKUPNO_PO_SYS_PLACANJIMA)
            API_PRINT_NORMAL_Enter()
            If in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count <> 0 Then
                Dim pi As Integer
                Dim pCount As Integer
                Dim varVAL As Double
                Dim varTEXT As String
                pCount = in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count
                For pi = 0 To pCount - 1
                    varVAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(pi).Item("TOTAL"))
                    varTEXT = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(pi).Item("sypl_name_long"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(varTEXT, varVAL.ToString("####,##0.00"))
                Next
            End If
            '--------------------------------------

            'ispis bazno A
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' Each table in this DataSet stands for one payment method. The section runs only
                ' if there is at least one table. With no tables, only the two blank lines after
                ' the block are printed.
                If in_OBJ.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_PO_PLACANJIMA)
                    API_PRINT_NORMAL_Enter()
                    Dim ti As Integer
                    Dim tCount As Integer
                    Dim itmSET As Integer
                    Dim xi As Integer
                    Dim tmp_PDV As Double
                    Dim tmp_POV_NAK As Double
                    Dim tmp_OSNOVICA As Double
                    Dim tmp_TOTAL As Double
                    Dim tmp_NAZIV As String
                    Dim tmp_naziv_ITEMA As String
                    Dim tmp_ITEM_Total As Double
                    Dim tmp_np_id_pk As Integer



                    tCount = in_OBJ.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Count

                    For ti = 0 To tCount - 1
                        ' The table name is printed as the payment heading, so whoever builds the
                        ' DataSet must set it to the display label.
                        tmp_NAZIV = in_OBJ.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ti).TableName
                        ' The table's Namespace holds the payment id as text. For example, a
                        ' Namespace of "3" gives itmSET 3. Non-numeric text makes CInt throw,
                        ' which ends the print in the Catch.
                        itmSET = CInt(in_OBJ.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ti).Namespace)
                        ' The amount next to each payment heading comes from in_OBJ by that id. It
                        ' is not summed from the table's own rows.
                        tmp_ITEM_Total = in_OBJ.GetPlacanje_Total_By_ID(itmSET)

                        Dim iCount As Integer
                        iCount = in_OBJ.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ti).Rows.Count
                        ' A payment table with no rows prints nothing, not even its heading or
                        ' separator lines.
                        If iCount <> 0 Then
                            API_PRINT_NORMAL_Enter()
                            API_PRINT_BOLD_1_LeftAndRight_Smart(tmp_NAZIV, tmp_ITEM_Total.ToString("####,##0.00"))
                            API_PRINT_NORMAL_Line_Full()
                            ' Each payment block repeats the same two-line column header as the
                            ' overall tax recap, so both sections read the same way.
                            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                            API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                            API_PRINT_NORMAL_Line_Full()
                            For xi = 0 To iCount - 1
                                tmp_np_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(in_OBJ.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ti).Rows(xi).Item("np_id_pk"))
                                tmp_naziv_ITEMA = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ti).Rows(xi).Item("gpdv_name"))
                                tmp_POV_NAK = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ti).Rows(xi).Item("POV_NAK"))
                                tmp_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ti).Rows(xi).Item("PDV"))
                                tmp_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ti).Rows(xi).Item("TOTAL"))
                                ' Each row needs the np_id_pk, gpdv_name, POV_NAK, PDV, TOTAL and
                                ' OSNOVICA columns. A missing one throws and aborts the print.
                                tmp_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ti).Rows(xi).Item("OSNOVICA"))

                            ' The row layout matches the recap: the name with the base, then VAT
                            ' and total right-aligned on the next line.
                            API_PRINT_NORMAL_LeftAndRight_Smart(tmp_naziv_ITEMA, tmp_OSNOVICA.ToString("####,##0.00"))
                            API_PRINT_NORMAL_LeftAndRight_RightAlign(tmp_PDV.ToString("####,##0.00"), tmp_TOTAL.ToString("####,##0.00"))
                            Next
                            ' A blank line closes each payment block, which separates it from the
                            ' next payment's heading.
                            API_PRINT_NORMAL_Enter()
                        End If

                    Next

                End If
                ' These two blank lines print whenever VAT is on, whether or not the DataSet had
                ' any tables.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Enter()
            End If





            'ispis rekap poreza
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' The overall tax recap comes after the blocks for each payment and follows the
                ' same rules as in the first method: VAT flag set and at least one row.
                If in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()

                    Dim tmp_PDV As Double
                    Dim tmp_OSNOVICA As Double
                    Dim tmp_TOTAL As Double
                    Dim tmp_NAZIV As String
                    Dim xi As Integer
                    Dim xCount As Integer


                    xCount = in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count
                    For xi = 0 To xCount - 1
                        tmp_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(xi).Item("PDV"))
                        tmp_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(xi).Item("OSNOVICA"))
                        tmp_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(xi).Item("TOTAL"))
                        tmp_NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.RekapitulacijaPoreza_DTable.Rows(xi).Item("gpdv_name"))

                        API_PRINT_NORMAL_LeftAndRight_Smart(tmp_NAZIV, tmp_OSNOVICA.ToString("####,##0.00"))
                        ' This is the second line of each recap row, the same as in the first
                        ' method.
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(tmp_PDV.ToString("####,##0.00"), tmp_TOTAL.ToString("####,##0.00"))
                    Next
                End If
            End If
            '--------------------------------------
            If mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            ' The feed comes after the optional footer and before the cutter, so the footer is
            ' printed before the paper is cut.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' This method has its own log code, so errors from the two reports can be told apart
            ' in the log.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("48976456126" & vbCrLf & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub


End Class
