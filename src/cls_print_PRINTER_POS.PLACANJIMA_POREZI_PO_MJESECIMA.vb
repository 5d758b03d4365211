' Prints two turnover reports on the receipt printer by reading prepared report objects and
' sending each line through the class's API_PRINT_ calls. The daily report prints one block per
' day from the per-day list in its input. Each block holds totals, payment types and system
' payments, plus a tax recap per payment when the VAT flag in mod_CONFIGURATION is set. The same
' block layout is then printed once more for the period-total object. The monthly report lists one
' row per month from a data view, then the object's own total. Both reports open the print
' interface, reset, print the optional logo, header, optional print time, body and optional
' footer, then feed, cut and close, and both log any exception and close the interface without
' rethrowing.
Partial Public Class cls_print_PRINTER_POS


    ''' <summary>
    ''' Builds the daily report by payment and tax from InObj. Every printed figure is read from
    ''' InObj and its nested objects, and nothing is summed here. The per-day section runs only when
    ''' resDTable_PLACANJA_POREZI has rows, but the grand-total section and footer always print. An
    ''' empty period therefore still yields the captions, a count line and the totals block.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZI(ByVal InObj As cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi)
        Try

            Dim calc_OSNOVICA As Double = 0
            Dim calc_PDV As Double = 0
            Dim calc_POVRATNA_NAKNADA As Double = 0

            Dim calc_BROJ_RACUNA As String = ""
            Dim calc_TOTAL As Double = 0
            ' Reused by both tax recap sections to hold each payment table's TableName for its
            ' bold heading line.
            Dim calc_NAZIV As String = ""


            ' The interface is opened before any API_PRINT_ call. Both the normal end of the Try
            ' and the Catch call the close, so each path that gets here ends with a close call.
            StartOption_PRINT_INTERFACE_OPEN()

            '
            '
            '
            API_PRINT_RESET()
            '
            '
            '
            If mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                ' The logo prints only when the layout config enables it. Its bitmap, width and
                ' height all come from mod_CONFIGURATION, and it is sent after the reset and
                ' before the shared header.
                API_PRINT_IMAGE(mod_CONFIGURATION.varConfig_COMP_LOGO_BMP, 2, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            ' The same shared header call is made by the monthly report, so both reports start
            ' identically.
            Call MAIN_Print_HEADER()
            '------------------------------------------
            If mod_CONFIGURATION.varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' Print time comes from the machine clock in dd.MM.yyyy HH:mm, e.g. 22.10.2005
                ' 14:05, and appears only when Config_SHOW_VRIJEME_ISPISA is set.
                API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            '--------
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_DNEVNI_PROMET_DANI_1)
            ' All caption lines are taken from mod_LANGUAGE, so their wording follows whatever
            ' language strings are loaded.
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_DNEVNI_PROMET_DANI_2)
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_PO_PLACANJIMA)
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_I_POREZIMA)
            '
            'ZA PERIOD:
            API_PRINT_BOLD_1_Centered(mod_LANGUAGE.str_PRINT_ZaPeriod)
            '2005.10.22 - 2005.11.10
            API_PRINT_BOLD_1_Centered(InObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_End.ToString("dd.MM.yyyy"))

            '-------
            API_PRINT_NORMAL_Enter()
            ' The period above prints as two dd.MM.yyyy dates joined by a hyphen with no spaces,
            ' e.g. 22.10.2005-10.11.2005. The count printed here is ListaPrometaDView.Count, which
            ' need not match the number of day blocks below, since those come from a separate
            ' list.
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_BR_STAVKI_U_LISTI & " " & InObj.ListaPrometaDView.Count)
            '
            '
            '-------------------------------------------------------------------
            Dim ix1 As Integer
            Dim ix2 As Integer
            ' ix1, ix2 and ix3 hold table or row counts for the loop bounds and are reused by the
            ' grand-total section after the per-day loop.
            Dim ix3 As Integer

            Dim calc_INT1 As Integer
            ' calc_DOUBLE and calc_STRING carry one amount and label pair at a time while the
            ' payment lists are printed.
            Dim calc_DOUBLE As Double
            Dim calc_STRING As String

            ' Holds the number of tables in a tax DataSet, where each table is one payment type.
            Dim ccc_aaa As Integer

            Dim calc_NAZIV_POREZA As String
            ' Holds the payment total looked up by ID for the bold heading of each tax recap
            ' group.
            Dim calc_SUM_IPAK As Double

            Dim calc_Double_OSNOVICA As Double
            Dim calc_Double_POVRATNA_NAKNADA As Double
            Dim calc_Double_PDV As Double
            ' Holds the per-row tax figures read from each tax table before they are formatted.
            Dim calc_Double_TOTAL As Double

            '------------------------------------------
            If InObj.resDTable_PLACANJA_POREZI.Rows.Count Then

                ' These are the loop indices for days, detail rows, system-payment rows or tax
                ' tables, and tax rows. loop_ccc serves both the system-payment loop and the
                ' tax-table loop, which works because those loops run one after the other, not
                ' nested.
                Dim loop_aaa As Integer
                Dim loop_bbb As Integer
                Dim loop_ccc As Integer
                Dim loop_ddd As Integer



                '##############################################################
                '###################################################
                '---------- POGLAVLJE 00 ------------------------------------------
                '###################################################
                '> UKUPNE VRIJEDNOSTI PO NACINIMA PLACANJA

                '
                '-------------------------------------------------------------------

                'U OVOM SLUCAJU IMAM VISE ZAPISA
                For loop_aaa = 0 To InObj.DnevniPrometPoDanima_Po_Placanjima_Porezima_Object_List.Count - 1


                    '################################################
                    '> UBACIM OBJEKTE U META VARIJABLE
                    Dim obj_SUM_1 As cls_izvj_Fin_VRSTE_PLACANJA_POREZI = InObj.DnevniPrometPoDanima_Po_Placanjima_Porezima_Object_List.Item(loop_aaa)

                    '###################################################
                    '---------- POGLAVLJE 1 ------------------------------------------
                    '###################################################
                    'PODATAK O DANU KADA SE NALAZE SLJEDECI PODACI
                    API_PRINT_NORMAL_Enter()
                    ' Each day block opens with two blank lines, then a three-row column legend
                    ' framed by full-width rules. The legend matches row for row the three value
                    ' rows printed after it.
                    API_PRINT_NORMAL_Enter()

                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(mod_LANGUAGE.str_PRINT_GR_HEAD_NADNEVAK, mod_LANGUAGE.str_PRINT_GR_HEAD_BR_RAC, mod_LANGUAGE.str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_LeftAndRight_Smart("   " & mod_LANGUAGE.str_PRINT_GR_HEAD_POCETNI_RACUN, mod_LANGUAGE.str_PRINT_GR_HEAD_ZAVRSNI_RACUN)
                    API_PRINT_NORMAL_3_Columns_RightAlign(mod_LANGUAGE.str_PRINT_GR_HEAD_OSNOVICA, mod_LANGUAGE.str_PRINT_GR_HEAD_POV_NAK, mod_LANGUAGE.str_PRINT_GR_HEAD_PDV)
                    API_PRINT_NORMAL_Line_Full()

                    API_PRINT_NORMAL_Enter()
                    ' The value rows mirror the legend: the day in dd.MM.yyyy, UkupanBrojRacuna
                    ' converted implicitly to text, and tot_TOTAL in ####,##0.00. That format
                    ' always keeps two decimals and uses the current culture's separators, e.g.
                    ' 1234.5 prints as 1,234.50 under en-US and 0 prints as 0.00.
                    API_PRINT_NORMAL_3_Columns(obj_SUM_1.SelectedDay.ToString("dd.MM.yyyy"), obj_SUM_1.UkupanBrojRacuna, obj_SUM_1.tot_TOTAL.ToString("####,##0.00"))
                    ' The three leading spaces indent the first-receipt value under its equally
                    ' indented legend label.
                    API_PRINT_NORMAL_LeftAndRight_Smart("   " & obj_SUM_1.PocetniRacunFull, obj_SUM_1.ZavrsniRacunFull)

                    ' Without the VAT flag, the third column gets "-" instead of tot_PDV, so the
                    ' row keeps the three-column layout of the legend.
                    If mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                        API_PRINT_NORMAL_3_Columns_RightAlign(obj_SUM_1.tot_OSNOVICA.ToString("####,##0.00"), obj_SUM_1.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), obj_SUM_1.tot_PDV.ToString("####,##0.00"))
                    Else
                        API_PRINT_NORMAL_3_Columns_RightAlign(obj_SUM_1.tot_OSNOVICA.ToString("####,##0.00"), obj_SUM_1.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), "-")
                    End If

                    API_PRINT_NORMAL_Enter()


                    '###################################################
                    '---------- POGLAVLJE 2 ------------------------------------------
                    '###################################################
                    'UBACIM VRSTE PLACANJA PO DANU
                    If obj_SUM_1.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count Then
                        ' The whole payment-detail section, heading included, is skipped when the
                        ' day's detail table has no rows. The If treats any non-zero count as
                        ' True.
                        API_PRINT_NORMAL_Enter()
                        API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_PROMET_PO_VRSTAMA_PLACANJA)
                        API_PRINT_NORMAL_Enter()

                        '
                        ix3 = obj_SUM_1.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count
                        ' Each row supplies an np_name label and a TOTAL amount. Both pass through
                        ' the mod_convert helpers before formatting, and they print as label left
                        ' and amount right.
                        For loop_bbb = 0 To ix3 - 1
                            '
                            calc_DOUBLE = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_SUM_1.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(loop_bbb).Item("TOTAL"))
                            calc_STRING = mod_convert_data_DB_To_APP_Get_TEXT(obj_SUM_1.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(loop_bbb).Item("np_name"))

                            API_PRINT_NORMAL_LeftAndRight_Smart(calc_STRING, calc_DOUBLE.ToString("####,##0.00"))
                            '
                        Next
                        '
                    End If

                    '###################################################
                    '---------- POGLAVLJE 3 ------------------------------------------
                    '###################################################
                    'UBACIM UKUPNO PO SISTEMSKIM PLACANJIMA
                    API_PRINT_NORMAL_Enter()
                    ' Unlike the detail list, this heading prints even when the system-payment
                    ' table is empty, so a day without such rows still shows the caption.
                    API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_UKUPNO_PO_SYS_PLACANJIMA)
                    API_PRINT_NORMAL_Enter()

                    '
                    If obj_SUM_1.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count Then
                        ix2 = obj_SUM_1.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count
                        ' Rows carry sypl_name_long and TOTAL, and they print the same way as the
                        ' detail list.
                        For loop_ccc = 0 To ix2 - 1
                            '
                            calc_DOUBLE = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_SUM_1.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(loop_ccc).Item("TOTAL"))
                            calc_STRING = mod_convert_data_DB_To_APP_Get_TEXT(obj_SUM_1.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(loop_ccc).Item("sypl_name_long"))

                            API_PRINT_NORMAL_LeftAndRight_Smart(calc_STRING, calc_DOUBLE.ToString("####,##0.00"))
                            '
                        Next
                        '
                    End If

                    '###################################################
                    '---------- POGLAVLJE 4 ------------------------------------------
                    '###################################################
                    '4. NAKON TOGA SLijedi pregled prometa po kategorijama poreza
                    'IPAK SAMO AKO SMO U SUSTAVU PDV-a

                    If mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then

                        ' The tax recap needs both the VAT flag and at least one table in the
                        ' day's DataSet. The two blank lines after this If still print whenever
                        ' VAT is on.
                        If obj_SUM_1.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Count Then
                            'Ako ima nesto u DATASETU
                            API_PRINT_NORMAL_Enter()
                            API_PRINT_NORMAL_Enter()
                            ' This legend has two rows because each tax row below prints on two
                            ' lines: name with base, then VAT with total.
                            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_GR_HEAD_PO_PLACANJIMA)

                            API_PRINT_NORMAL_Line_Full()
                            API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_GR_HEAD_NAZIV_POREZA, mod_LANGUAGE.str_PRINT_GR_HEAD_OSNOVICA)
                            API_PRINT_NORMAL_LeftAndRight_RightAlign(mod_LANGUAGE.str_PRINT_GR_HEAD_PDV, mod_LANGUAGE.str_PRINT_GR_HEAD_UKUPNO)
                            API_PRINT_NORMAL_Line_Full()
                            '

                            'BROJ VRSTA PLACANJA PO KOJIMA IMAM POREZE
                            ccc_aaa = obj_SUM_1.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Count
                            ' Each table is one payment type. Its TableName is the printed label,
                            ' and its Namespace string is converted implicitly to Integer to fetch
                            ' that payment's total through GetPlacanje_Total_By_ID. A non-numeric
                            ' Namespace raises an InvalidCastException, which ends the printout in
                            ' the Catch.
                            For loop_ccc = 0 To ccc_aaa - 1

                                'NAZIV_PLACANJA = EUR, KARTICA, VIRMAN ITD.
                                calc_NAZIV = obj_SUM_1.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).TableName
                                calc_INT1 = obj_SUM_1.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Namespace
                                '
                                calc_SUM_IPAK = obj_SUM_1.GetPlacanje_Total_By_ID(calc_INT1)
                                ' A table with no rows is skipped whole, so that payment gets
                                ' neither its bold heading nor its total.
                                ix1 = obj_SUM_1.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows.Count

                                'NE MORAM NIKO UKUPNO PO PLACANJIMA PRIKAZATI AKO NEMA STAVKI
                                If ix1 Then

                                    API_PRINT_NORMAL_Enter()
                                    ' The heading line is bold, with the looked-up total on the
                                    ' right, e.g. a total of 250 prints as 250.00 beside the table
                                    ' name.
                                    API_PRINT_BOLD_1_LeftAndRight_Smart(calc_NAZIV, calc_SUM_IPAK.ToString("####,##0.00"))
                                    API_PRINT_NORMAL_Line_Full()


                                    ' Each row prints gpdv_name with OSNOVICA, then PDV and TOTAL
                                    ' right-aligned, matching the two-row legend.
                                    For loop_ddd = 0 To ix1 - 1
                                        'ID_POREZA = cjelobrojni ID poreza (1,2,3,4)
                                        calc_INT1 = mod_convert_data_DB_To_APP_Get_INTEGER(obj_SUM_1.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("np_id_pk"))
                                        calc_NAZIV_POREZA = mod_convert_data_DB_To_APP_Get_TEXT(obj_SUM_1.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("gpdv_name"))
                                        calc_Double_POVRATNA_NAKNADA = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_SUM_1.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("POV_NAK"))
                                        calc_Double_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_SUM_1.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("PDV"))
                                        calc_Double_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_SUM_1.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("TOTAL"))
                                        calc_Double_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_SUM_1.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("OSNOVICA"))
                                        '
                                        API_PRINT_NORMAL_LeftAndRight_Smart(calc_NAZIV_POREZA, calc_Double_OSNOVICA.ToString("####,##0.00"))
                                        API_PRINT_NORMAL_LeftAndRight_RightAlign(calc_Double_PDV.ToString("####,##0.00"), calc_Double_TOTAL.ToString("####,##0.00"))
                                    Next
                                    '
                                    API_PRINT_NORMAL_Enter()
                                    '
                                End If
                                '
                            Next

                        End If

                        ' Two blank lines end each day's tax area before the next day block
                        ' begins.
                        API_PRINT_NORMAL_Enter()
                        API_PRINT_NORMAL_Enter()

                    End If


                Next

            End If


            '###################################################
            '---------- POGLAVLJE 5 ------------------------------------------
            '###################################################
            '> UKUPNO ZA SVE OVO SKUPA

            '1. NAKON TOGA SLijedi pregled prometa po svim placanjima u obliku kao i za dnevne zbivanjaS
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()
            ' The grand-total caption and everything below it print whatever happened above,
            ' including when the per-day section was skipped.
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_CAP_UKUPNE_VRIJEDNOSTI)
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()

            ' The totals object has the same type as the per-day objects, so the day-block layout
            ' is repeated for it.
            Dim chk_obj_SUM_Total_Days As cls_izvj_Fin_VRSTE_PLACANJA_POREZI
            '
            '

            chk_obj_SUM_Total_Days = InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj
            '---------------------------------------

            '###################################################
            '---------- POGLAVLJE 5 ------------------------------------------
            '###################################################
            '1. NAKON TOGA SLijedi pregled prometa po svim placanjima u obliku kao i za dnevne zbivanja
            '> UKUPNO POREZI I PRIKAZ POREZA ZA SVE DANE NA KOJIMA SAM RADIO
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_3_Columns(mod_LANGUAGE.str_PRINT_GR_HEAD_NADNEVAK, mod_LANGUAGE.str_PRINT_GR_HEAD_BR_RAC, mod_LANGUAGE.str_PRINT_GR_HEAD_UKUPNO)
            API_PRINT_NORMAL_LeftAndRight_Smart("   " & mod_LANGUAGE.str_PRINT_GR_HEAD_POCETNI_RACUN, mod_LANGUAGE.str_PRINT_GR_HEAD_ZAVRSNI_RACUN)
            API_PRINT_NORMAL_3_Columns_RightAlign(mod_LANGUAGE.str_PRINT_GR_HEAD_OSNOVICA, mod_LANGUAGE.str_PRINT_GR_HEAD_POV_NAK, mod_LANGUAGE.str_PRINT_GR_HEAD_PDV)
            API_PRINT_NORMAL_Line_Full()

            API_PRINT_NORMAL_Enter()
            ' If Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj is Nothing, this first member access
            ' throws a NullReferenceException. The Catch then logs it after part of the report is
            ' already printed.
            API_PRINT_NORMAL_3_Columns(chk_obj_SUM_Total_Days.SelectedDay.ToString("dd.MM.yyyy"), chk_obj_SUM_Total_Days.UkupanBrojRacuna, chk_obj_SUM_Total_Days.tot_TOTAL.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart("   " & chk_obj_SUM_Total_Days.PocetniRacunFull, chk_obj_SUM_Total_Days.ZavrsniRacunFull)

            ' The same VAT rule applies here: "-" replaces tot_PDV when the VAT flag is off.
            If mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_3_Columns_RightAlign(chk_obj_SUM_Total_Days.tot_OSNOVICA.ToString("####,##0.00"), chk_obj_SUM_Total_Days.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), chk_obj_SUM_Total_Days.tot_PDV.ToString("####,##0.00"))
            Else
                API_PRINT_NORMAL_3_Columns_RightAlign(chk_obj_SUM_Total_Days.tot_OSNOVICA.ToString("####,##0.00"), chk_obj_SUM_Total_Days.tot_POVRATNA_NAKNADA.ToString("####,##0.00"), "-")
            End If

            API_PRINT_NORMAL_Enter()


            '###################################################
            '---------- POGLAVLJE 2 ------------------------------------------
            '###################################################
            'UBACIM VRSTE PLACANJA PO DANU
            If chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count Then
                ' This is the same detail list as in the day block, except that a blank line
                ' follows the rows inside the If.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_PROMET_PO_VRSTAMA_PLACANJA)
                API_PRINT_NORMAL_Enter()

                '
                ix3 = chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count
                For loop_bbb = 0 To ix3 - 1
                    '
                    calc_DOUBLE = mod_convert_data_DB_To_APP_Get_DOUBLE(chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(loop_bbb).Item("TOTAL"))
                    calc_STRING = mod_convert_data_DB_To_APP_Get_TEXT(chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(loop_bbb).Item("np_name"))

                    API_PRINT_NORMAL_LeftAndRight_Smart(calc_STRING, calc_DOUBLE.ToString("####,##0.00"))
                    '
                Next
                '
                API_PRINT_NORMAL_Enter()
            End If

            '---
            '###################################################
            '---------- POGLAVLJE 3 ------------------------------------------
            '###################################################
            'UBACIM UKUPNO PO SISTEMSKIM PLACANJIMA
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_UKUPNO_PO_SYS_PLACANJIMA)
            ' The system-payment caption above prints even when the totals object has no such
            ' rows.
            API_PRINT_NORMAL_Enter()


            ' In this section, a blank line follows the system-payment rows only when there are
            ' rows.
            If chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count Then
                ix2 = chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count
                For loop_ccc = 0 To ix2 - 1
                    '
                    calc_DOUBLE = mod_convert_data_DB_To_APP_Get_DOUBLE(chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(loop_ccc).Item("TOTAL"))
                    calc_STRING = mod_convert_data_DB_To_APP_Get_TEXT(chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(loop_ccc).Item("sypl_name_long"))

                    API_PRINT_NORMAL_LeftAndRight_Smart(calc_STRING, calc_DOUBLE.ToString("####,##0.00"))
                    '
                Next
                '
                API_PRINT_NORMAL_Enter()
            End If

            '---
            '###################################################
            '---------- POGLAVLJE 4 ------------------------------------------
            '###################################################
            '4. NAKON TOGA SLijedi pregled prometa po kategorijama poreza
            'IPAK SAMO AKO SMO U SUSTAVU PDV-a
            If mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' The all-days tax recap mirrors the per-day one. It uses the same
                ' Namespace-to-Integer lookup, the same skip of empty tables and the same two-line
                ' rows.
                If chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Count Then
                    '
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_GR_HEAD_PO_PLACANJIMA)

                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_GR_HEAD_NAZIV_POREZA, mod_LANGUAGE.str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(mod_LANGUAGE.str_PRINT_GR_HEAD_PDV, mod_LANGUAGE.str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()
                    '

                    'BROJ VRSTA PLACANJA PO KOJIMA IMAM POREZE
                    ccc_aaa = chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Count
                    ' The loop runs once per payment table in the totals DataSet, with TableName
                    ' as the heading label.
                    For loop_ccc = 0 To ccc_aaa - 1

                        '
                        'NAZIV_PLACANJA = EUR, KARTICA, VIRMAN ITD.
                        calc_NAZIV = chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).TableName
                        calc_INT1 = chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Namespace
                        '
                        calc_SUM_IPAK = chk_obj_SUM_Total_Days.GetPlacanje_Total_By_ID(calc_INT1)
                        ' A zero row count skips the heading and the rows for that payment.
                        ix1 = chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows.Count

                        'NE MORAM NIKO UKUPNO PO PLACANJIMA PRIKAZATI AKO NEMA STAVKI
                        If ix1 Then

                            API_PRINT_NORMAL_Enter()
                            ' The bold heading shows the payment name and its total as fetched by
                            ' ID from the totals object.
                            API_PRINT_BOLD_1_LeftAndRight_Smart(calc_NAZIV, calc_SUM_IPAK.ToString("####,##0.00"))
                            API_PRINT_NORMAL_Line_Full()


                            For loop_ddd = 0 To ix1 - 1
                                'ID_POREZA = cjelobrojni ID poreza (1,2,3,4)
                                calc_INT1 = mod_convert_data_DB_To_APP_Get_INTEGER(chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("np_id_pk"))
                                calc_NAZIV_POREZA = mod_convert_data_DB_To_APP_Get_TEXT(chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("gpdv_name"))
                                calc_Double_POVRATNA_NAKNADA = mod_convert_data_DB_To_APP_Get_DOUBLE(chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("POV_NAK"))
                                calc_Double_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("PDV"))
                                calc_Double_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("TOTAL"))
                                calc_Double_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(chk_obj_SUM_Total_Days.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(loop_ccc).Rows(loop_ddd).Item("OSNOVICA"))
                                '
                                API_PRINT_NORMAL_LeftAndRight_Smart(calc_NAZIV_POREZA, calc_Double_OSNOVICA.ToString("####,##0.00"))
                                API_PRINT_NORMAL_LeftAndRight_RightAlign(calc_Double_PDV.ToString("####,##0.00"), calc_Double_TOTAL.ToString("####,##0.00"))
                            Next
                            '
                            API_PRINT_NORMAL_Enter()
                            '
                        End If
                        '
                    Next

                End If

                ' These two blank lines print whenever VAT is on, even if the DataSet has no
                ' tables.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Enter()
            End If

            '###################################################
            '---------- POGLAVLJE 6 ------------------------------------------
            '###################################################
            If mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                ' The footer line prints only when the layout config enables it.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_FOOTER_PLAVO)
            End If


            '
            '
            API_PRINT_NORMAL_Enter_Feed()
            ' The feed is sent before the cut, and the interface close is the last step of the
            ' normal path.
            API_PRINT_REZAC()
            '-------------------------------
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Any exception writes its full text, after a fixed tag line, to the error log, then
            ' closes the interface. The exception is not rethrown, so the caller returns normally
            ' even if only part of the report was printed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4789686716" & vbCrLf & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

    ''' <summary>
    ''' Prints yearly turnover by month from InObj.Result_DView, one line per view item, then the
    ''' year total from InObj.TOTAL. The listed month amounts are not added up here, so the printed
    ''' total is whatever the object holds.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_PROMET_PO_MJESECIMA(ByVal InObj As cls_izvj_Rest_PRODAJA_PO_MJESECIMA)
        Try
            '
            Dim calc_naziv As String = ""
            Dim calc_total As Double = 0
            ' loop_i walks Result_DView in view order, so the printed month order follows the
            ' view's sort.
            Dim loop_i As Integer = 0
            '
            StartOption_PRINT_INTERFACE_OPEN()

            '
            '
            '
            API_PRINT_RESET()
            '
            '
            '
            If mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                ' The logo prints only when the layout config enables it, using the bitmap and
                ' size from mod_CONFIGURATION.
                API_PRINT_IMAGE(mod_CONFIGURATION.varConfig_COMP_LOGO_BMP, 2, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            ' The shared header is printed first, the same as in the daily report.
            Call MAIN_Print_HEADER()
            '------------------------------------------
            If mod_CONFIGURATION.varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' Print time is shown only when Config_SHOW_VRIJEME_ISPISA is set.
                API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            '
            '------
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_PROMET_PO_MJESECIMA_1)
            API_PRINT_BOLD_2_Centered(mod_LANGUAGE.str_PRINT_Caption_PROMET_PO_MJESECIMA_2)
            'ZA PERIOD:
            API_PRINT_BOLD_1_Centered(mod_LANGUAGE.str_PRINT_POSLOVNA_GODINA)
            ' The business year prints as SelYear.ToString, e.g. 2005.
            API_PRINT_BOLD_1_Centered(InObj.SelYear.ToString)

            '
            API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_BR_UNOSA_U_LISTI & " " & InObj.Result_DView.Count)
            'BR_RACUNA
            If InObj.Result_DView.Count Then
                ' The table with its legend and rules prints only when the view has rows, while
                ' the count line above prints even at 0.
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_GR_HEAD_MJESEC, mod_LANGUAGE.str_PRINT_GR_HEAD_UKUPNO)
                API_PRINT_NORMAL_Line_Full()
                For loop_i = 0 To InObj.Result_DView.Count - 1
                    'NADNEVAK
                    calc_naziv = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView.Item(loop_i).Item("rz_mjesec"))
                    ' rz_mjesec is read as text and printed as is, and TOTAL prints with two
                    ' decimals, e.g. 1500 becomes 1,500.00 under en-US.
                    calc_total = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(loop_i).Item("TOTAL"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(calc_naziv, calc_total.ToString("####,##0.00"))
                Next
                ' A closing rule ends the month table before the total line.
                API_PRINT_NORMAL_Line_Full()
            End If

            '
            'UKUP_IZNOS
            API_PRINT_NORMAL_Enter()
            ' The total line always prints, even when the view is empty and no table was drawn.
            API_PRINT_NORMAL_LeftAndRight_Smart(mod_LANGUAGE.str_PRINT_UKUPNO, InObj.TOTAL.ToString("####,##0.00"))

            ' The footer line is optional, as in the daily report.
            If mod_CONFIGURATION.varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(mod_LANGUAGE.str_PRINT_FOOTER_PLAVO)
            End If


            '
            '
            API_PRINT_NORMAL_Enter_Feed()
            ' The feed precedes the cut, then the interface is closed.
            API_PRINT_REZAC()
            '-------------------------------
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' On any exception, the error is logged under a fixed tag and the interface is closed.
            ' The exception is not rethrown, as in the daily report.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3423422223" & vbCrLf & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

End Class
