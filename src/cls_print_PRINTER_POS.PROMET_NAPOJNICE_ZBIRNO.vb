' Prints a combined report to the POS printer from a prefilled cls_izvj_Fin_PROMET_I_NAPOJNICE
' object in three blocks: first the PROMET totals and breakdowns, then the NAPOJNICE tables, then
' the Promet_I_Napojnice tables. The single method only formats and sends; every amount is already
' computed in the object it receives. The order is fixed: open the print interface and reset,
' print the optional logo, header, print time and period, then walk each DataTable row by row,
' sending name and amount pairs through API_PRINT_NORMAL_LeftAndRight_Smart. It ends with a feed
' and a cut. DataSet sections print one framed block per table, using TableName as the caption and
' Namespace as the block amount. The interface is closed on both the success path and the error
' path.
Partial Public Class cls_print_PRINTER_POS

#Region "PRINT_IZVJESTAJ_FINANCIJSKO_PROMET_NAPOJNICE_ZBIRNO"
    ''' <summary>
    ''' in_OBJ is only read here. A Nothing argument first fails at the Select Case after the logo
    ''' and header have already printed, and then goes to the Catch.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PROMET_NAPOJNICE_ZBIRNO(in_OBJ As cls_izvj_Fin_PROMET_I_NAPOJNICE)
        Try

            ''MAIN OPTIONS
            StartOption_PRINT_INTERFACE_OPEN()
            ' Clears any formatting left from an earlier job before the logo and header are sent.
            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                ' DirectCast throws if varConfig_COMP_LOGO_BMP is not an Image, which sends the
                ' whole report to the Catch before any text is printed. Width and height come from
                ' configuration.
                API_PRINT_IMAGE(DirectCast(varConfig_COMP_LOGO_BMP, Image), 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            MAIN_Print_HEADER()


            ' Uses the local clock, formatted as day.month.year with 24-hour hours and minutes.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANCIJSKO_IZVJESCE_MAIN)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_I_NAPOJNICA_ZBIRNO)

            ' Only three period types are handled, and there is no Case Else, so any other value
            ' prints no period line. DNEVNO prints one bold day, PERIOD prints a bold date range
            ' on two lines, and VRIJEME prints a normal-size range that includes times.
            Select Case in_OBJ.enum_PeriodType
                Case Enum_Period_Type.DNEVNO
                    API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))
                Case Enum_Period_Type.PERIOD
                    API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                    API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))
                Case Enum_Period_Type.VRIJEME
                    API_PRINT_NORMAL_Centered(str_PRINT_ZaPeriod)
                    API_PRINT_NORMAL_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy HH:mm") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy HH:mm"))
            End Select

            API_PRINT_NORMAL_Enter()
            ' UkupanBrojRacuna and the two Full values are passed as they are, without the amount
            ' format used below.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPAN_BROJ_RACUNA, in_OBJ.UkupanBrojRacuna)
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_RACUN, in_OBJ.PocetniRacunFull)
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZAVRSNI_RACUN, in_OBJ.ZavrsniRacunFull)


            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_BOLD_1_Centered(str_PRINT_IZVJESTAJ_PROMETA)
            API_PRINT_NORMAL_Line_Full()

            ' "####,##0.00" always gives two decimals and group separators from the current
            ' culture; in an invariant culture, 1234.5 prints as "1,234.50" and 0 prints as
            ' "0.00".
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, in_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, in_OBJ.tot_OSNOVICA.ToString("####,##0.00"))


            ' The PDV line appears only when the business is configured under v_U_Sustavu_PDV.
            ' tot_TOTAL is printed either way.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, in_OBJ.tot_PDV.ToString("####,##0.00"))
            End If

            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))

            ' The cash-in-drawer lines print only for DNEVNO reports; PERIOD and VRIJEME skip
            ' straight to the next section.
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then

                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI)
                API_PRINT_NORMAL_Enter()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))
                API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO_U_KASI, in_OBJ.UkupnoUKasi.ToString("####,##0.00"))

            End If
            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_PROMET_PO_DJELATNICIMA)
            API_PRINT_NORMAL_Enter()

            ' Scratch variables shared by all the sections below. Each loop assigns them before
            ' use, so a value never carries over from one section to the next.
            Dim total As Double
            Dim tot As Double
            Dim naziv_pl As String
            Dim pdv As Double
            Dim osnovica As Double
            Dim gr_naziv As String

            ' With an empty table only the caption prints. The section caption above is printed
            ' regardless.
            If in_OBJ.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count <> 0 Then
                For D = 0 To in_OBJ.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count - 1
                    ' Item("TOTAL") is turned into a Double by an implicit conversion here rather
                    ' than through mod_convert_data_DB_To_APP_Get_DOUBLE, so a DBNull or
                    ' non-numeric value throws and ends the printout in the Catch.
                    total = in_OBJ.Promet_PO_DJELATNICIMA_RAW_DTable.Rows(D).Item("TOTAL")

                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_DJELATNICIMA_RAW_DTable.Rows(D).Item("dj_name")), total.ToString("####,##0.00"))
                Next
            End If

            API_PRINT_NORMAL_Enter()


            ''PORMET PO SYS+MAIN PLACANJIMA DETAILS DTABLE
            If in_OBJ.resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count <> 0 Then
                API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_PROMET_PO_VRSTAMA_PLACANJA)
                API_PRINT_NORMAL_Enter()

                For R = 0 To in_OBJ.resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count - 1
                    tot = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(R).Item("TOTAL"))
                    naziv_pl = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(R).Item("np_name"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(naziv_pl, tot.ToString("####,##0.00"))
                Next
            End If
            API_PRINT_NORMAL_Enter()


            ''PORMET PO SYS PLACANJIMA MAIN
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_UKUPNO_PO_SYS_PLACANJIMA)
            API_PRINT_NORMAL_Enter()

            If in_OBJ.resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count <> 0 Then


                For R = 0 To in_OBJ.resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count - 1
                    tot = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(R).Item("TOTAL"))
                    naziv_pl = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(R).Item("sypl_name_long"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(naziv_pl, tot.ToString("####,##0.00"))
                Next
            End If

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_PROMET_PO_DJELATNICIMA_I_PLACANJIMA)
            API_PRINT_NORMAL_Enter()

            ' The dataset blocks are gated on the row count of Promet_PO_DJELATNICIMA_RAW_DTable,
            ' not on the dataset itself. When that table is empty, no per-table blocks print even
            ' if the dataset holds tables.
            If in_OBJ.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count <> 0 Then
                Dim NEW_DSet As DataSet = in_OBJ.Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet
                For i = 0 To NEW_DSet.Tables.Count - 1
                    Dim NEW_DTable As DataTable = NEW_DSet.Tables(i)
                    Dim tableName As String = NEW_DSet.Tables(i).TableName
                    ' The table's Namespace string is converted implicitly to Double, so it must
                    ' contain a number readable in the current culture. For example, "125.5" under
                    ' a culture that uses a point prints as 125.50, while a non-numeric string
                    ' throws and goes to the Catch.
                    Dim tot_now As Double = NEW_DSet.Tables(i).Namespace

                    ' Each table becomes its own framed block: a full line, then TableName with
                    ' its amount, then a full line, followed by its np_name rows.
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_LeftAndRight_Smart(tableName, tot_now.ToString("####,##0.00"))
                    API_PRINT_NORMAL_Line_Full()

                    For D = 0 To NEW_DTable.Rows.Count - 1
                        naziv_pl = mod_convert_data_DB_To_APP_Get_TEXT(NEW_DTable.Rows(D).Item("np_name"))
                        total = mod_convert_data_DB_To_APP_Get_DOUBLE(NEW_DTable.Rows(D).Item("TOTAL"))
                        API_PRINT_NORMAL_LeftAndRight_Smart(naziv_pl, total.ToString("####,##0.00"))
                    Next

                Next
            End If

            ' The tax recap needs both the VAT configuration and at least one recap row; otherwise
            ' the whole subsection, caption included, is skipped.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ''REKAPITULACIJA POREZA
                If in_OBJ.resObj_Fin_VRSTE_PLACANJA.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then

                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Line_Full()

                    ' The header spans two printed lines to match the two lines printed per row
                    ' below: name and OSNOVICA first, then PDV and UKUPNO right-aligned.
                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_GR_HEAD_NAZIV_POREZA, mod_LANGUAGE.str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(mod_LANGUAGE.str_PRINT_GR_HEAD_PDV, mod_LANGUAGE.str_PRINT_GR_HEAD_UKUPNO)

                    API_PRINT_NORMAL_Line_Full()

                    For R = 0 To in_OBJ.resObj_Fin_VRSTE_PLACANJA.RekapitulacijaPoreza_DTable.Rows.Count - 1
                        pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.resObj_Fin_VRSTE_PLACANJA.RekapitulacijaPoreza_DTable.Rows(R).Item("PDV"))
                        osnovica = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.resObj_Fin_VRSTE_PLACANJA.RekapitulacijaPoreza_DTable.Rows(R).Item("OSNOVICA"))
                        total = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.resObj_Fin_VRSTE_PLACANJA.RekapitulacijaPoreza_DTable.Rows(R).Item("TOTAL"))

                        gr_naziv = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.resObj_Fin_VRSTE_PLACANJA.RekapitulacijaPoreza_DTable.Rows(R).Item("gpdv_name"))


                        API_PRINT_NORMAL_LeftAndRight_Smart(gr_naziv, osnovica.ToString("####,##0.00"))
                        ' For a row with OSNOVICA 100, PDV 25 and TOTAL 125, the first line shows
                        ' gpdv_name with 100.00 and this second line shows 25.00 and 125.00
                        ' right-aligned under the header.
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(pdv.ToString("####,##0.00"), total.ToString("####,##0.00"))
                    Next

                End If
            End If

            '' napojnice
            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Line_Full()
            ' The second block starts here. Its sections use the same caption, then rows pattern
            ' as the first block.
            API_PRINT_BOLD_1_Centered(str_PRINT_IZVJESTAJ_NAPOJNICA)
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_Enter()


            'NAPOJNICE PO DJELATNICIMA SORTIRANO
            API_PRINT_NORMAL_Centered(str_PRINT_NAPOJNICE_PO_DJELATNICIMA)
            API_PRINT_NORMAL_Enter()

            If in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows.Count <> 0 Then
                For D = 0 To in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows.Count - 1
                    ' TOTAL is converted implicitly here as well, so a DBNull stops the printout.
                    total = in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows(D).Item("TOTAL")

                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_DTable.Rows(D).Item("dj_name")), total.ToString("####,##0.00"))
                Next
            End If


            'NAPOJNICE PO MAIN PLACANJIMA SORTIRANO
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_NAPOJNICE_PO_PLACANJIMA_OSNOVNO)
            API_PRINT_NORMAL_Enter()

            ' Rows are printed by np_name; the next section prints the same kind of totals keyed
            ' by sypl_name_long.
            If in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows.Count <> 0 Then
                For D = 0 To in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows.Count - 1
                    total = in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows(D).Item("TOTAL")

                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable.Rows(D).Item("np_name")), total.ToString("####,##0.00"))
                Next
            End If

            'NAPOJNICE PO SYS PLACANJIMA SORTIRANO
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_NAPOJNICE_PO_PLACANJIMA_SYS)
            API_PRINT_NORMAL_Enter()

            If in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows.Count <> 0 Then
                For D = 0 To in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows.Count - 1
                    total = in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows(D).Item("TOTAL")

                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable.Rows(D).Item("sypl_name_long")), total.ToString("####,##0.00"))
                Next
            End If


            ''NAPOJNICE PO DJELATNICIMA I PALCANJIMA
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_NAPOJNICE_PO_DJELATNICIMA_I_PLACANJIMA)
            API_PRINT_NORMAL_Enter()


            ' Unlike the first and third blocks, this loop has no row-count gate; it runs once per
            ' table, and an empty dataset leaves only the caption.
            For i = 0 To in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables.Count - 1


                Dim tableName As String = in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(i).TableName
                ' Namespace again carries the block amount as a numeric string, with the same
                ' conversion rule as in the first block.
                Dim tot_now As Double = in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(i).Namespace

                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_LeftAndRight_Smart(tableName, tot_now.ToString("####,##0.00"))
                API_PRINT_NORMAL_Line_Full()

                For D = 0 To in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(i).Rows.Count - 1
                    total = in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(i).Rows(D).Item("TOTAL")

                    ' Each table in this dataset must have both sypl_name_long and TOTAL columns;
                    ' a missing column throws and ends the printout in the Catch.
                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_NAPOJNICE_PO_DJELATNICIMA_PLACANJIMA_SYS_DSet.Tables(i).Rows(D).Item("sypl_name_long")), total.ToString("####,##0.00"))
                Next
            Next

            ''prometa + napojnice
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Line_Full()
            ' The third block starts here and mirrors the first block's layout, using the
            ' Promet_I_Napojnice tables.
            API_PRINT_BOLD_1_Centered(str_PRINT_IZVJESTAJ_PROMETA_I_NAPOJNICA)
            API_PRINT_NORMAL_Line_Full()

            ' Again printed only for DNEVNO. The UKUPNO_U_KASI label stands alone on its own line,
            ' and the amount follows on the next line under str_PT_PROMET_I_NAPOJNICE_ZBIRNO.
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then

                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI)
                API_PRINT_NORMAL_Enter()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))
                API_PRINT_NORMAL(str_PRINT_UKUPNO_U_KASI)
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PT_PROMET_I_NAPOJNICE_ZBIRNO, in_OBJ.ukupno_UkupnoUKasi_PROMET_I_NAPOJNICE.ToString("####,##0.00"))

            End If
            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_PROMET_I_NAPOJNICE_PO_DJELATNICIMA)
            API_PRINT_NORMAL_Enter()

            If in_OBJ.Promet_I_Napojnice_PO_DJELATNICIMA_DTable.Rows.Count <> 0 Then
                For D = 0 To in_OBJ.Promet_I_Napojnice_PO_DJELATNICIMA_DTable.Rows.Count - 1
                    ' Implicit conversion of TOTAL, with the same DBNull behaviour as the earlier
                    ' direct reads.
                    total = in_OBJ.Promet_I_Napojnice_PO_DJELATNICIMA_DTable.Rows(D).Item("TOTAL")

                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_I_Napojnice_PO_DJELATNICIMA_DTable.Rows(D).Item("dj_name")), total.ToString("####,##0.00"))
                Next
            End If

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_PROMET_I_NAPOJNICE_PO_PLACANJIMA_OSNOVNO)
            API_PRINT_NORMAL_Enter()

            If in_OBJ.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable.Rows.Count <> 0 Then
                For D = 0 To in_OBJ.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable.Rows.Count - 1
                    total = in_OBJ.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable.Rows(D).Item("TOTAL")

                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable.Rows(D).Item("np_name")), total.ToString("####,##0.00"))
                Next
            End If

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_PROMET_I_NAPOJNICE_PO_PLACANJIMA_SYS)
            API_PRINT_NORMAL_Enter()

            If in_OBJ.Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Rows.Count <> 0 Then
                For D = 0 To in_OBJ.Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Rows.Count - 1
                    total = in_OBJ.Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Rows(D).Item("TOTAL")

                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable.Rows(D).Item("sypl_name_long")), total.ToString("####,##0.00"))
                Next
            End If

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_PROMET_I_NAPOJNICE_PO_DJELATNICIMA_I_PLACANJIMA)
            API_PRINT_NORMAL_Enter()


            ' This is gated on Promet_PO_DJELATNICIMA_RAW_DTable, as in the first block, while the
            ' loop walks the DETAILS dataset. An empty RAW table suppresses these blocks.
            If in_OBJ.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count <> 0 Then

                For i = 0 To in_OBJ.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables.Count - 1
                    Dim NEW_DTable As DataTable = in_OBJ.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables(i)
                    Dim tableName As String = in_OBJ.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables(i).TableName
                    ' The per-table amount is taken from Namespace with the same numeric-string
                    ' requirement as above.
                    Dim tot_now As Double = in_OBJ.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet.Tables(i).Namespace

                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_LeftAndRight_Smart(tableName, tot_now.ToString("####,##0.00"))
                    API_PRINT_NORMAL_Line_Full()

                    For D = 0 To NEW_DTable.Rows.Count - 1
                        naziv_pl = mod_convert_data_DB_To_APP_Get_TEXT(NEW_DTable.Rows(D).Item("np_name"))
                        total = mod_convert_data_DB_To_APP_Get_DOUBLE(NEW_DTable.Rows(D).Item("TOTAL"))
                        API_PRINT_NORMAL_LeftAndRight_Smart(naziv_pl, total.ToString("####,##0.00"))
                    Next

                Next
            End If

            ''PLAVO info RACUN
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then

                ' The footer is optional and is printed after all three blocks, just before the
                ' cut.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)

            End If


            ' The feed, cut and close run only when every section printed without error. The Catch
            ' path closes the interface without them.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The log entry is a fixed code string followed by the full exception text. Anything
            ' already sent to the printer stays printed and is not cut.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4098789443" & vbNewLine & ex.ToString)
            ' Closing here as well releases the interface after a failure, so the next print job
            ' can open it again.
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub
#End Region

End Class
