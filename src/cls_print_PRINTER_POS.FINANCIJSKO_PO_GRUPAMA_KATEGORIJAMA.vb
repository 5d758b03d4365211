' Prints two end-of-day or period financial reports on the POS printer: one broken down by article
' group, and one by article category with extra tax recaps. Each method takes a report object
' whose totals and DataTables are already filled, and writes it line by line through the class's
' API_PRINT_ helpers. The print interface is opened first and closed last, and it is also closed
' in the catch path. Layout choices come from the shared varConfig_ settings, and every label
' comes from str_PRINT_ caption strings. The daily-versus-period layout is chosen from the
' report's enum_PeriodType.
Partial Public Class cls_print_PRINTER_POS

    ''' <summary>
    ''' Prints the group report from in_OBJ, which the method only reads. Errors are logged and
    ''' swallowed, so the caller gets no signal when printing fails.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PO_GRUPAMA_ARTIKALA(in_OBJ As cls_izvj_Fin_GRUPE_ARTIKALA)

        Try


            ' The interface must be open before any API_PRINT_ call, and the reset comes before
            ' any content so each report starts from a known printer state.
            Call StartOption_PRINT_INTERFACE_OPEN()
            Call API_PRINT_RESET()

            ' The logo is optional and printed above the shop header; its size comes from the
            ' layout config.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                Call API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The time shown is the moment of printing (Now), not the report period, in
                ' 24-hour dd.MM.yyyy HH:mm form.
                Call API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If


            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANCIJSKO_IZVJESCE_MAIN)
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_PO_GRUPAMA_ARTIKALA_1)
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_PO_GRUPAMA_ARTIKALA_2)
            Call API_PRINT_NORMAL_Enter()

            ' A daily report prints one centred date line. Any other period type prints a caption,
            ' then Start and End joined by a hyphen, both as dd.MM.yyyy.
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))
            Else
                Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                Call API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))
            End If

            Call API_PRINT_NORMAL_Enter()
            ' The receipt count and the first and last receipt values are passed as they are, with
            ' no number formatting.
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPAN_BROJ_RACUNA, in_OBJ.UkupanBrojRacuna)
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_RACUN, in_OBJ.PocetniRacunFull)
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZAVRSNI_RACUN, in_OBJ.ZavrsniRacunFull)

            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_SVIM_PLACANJIMA)
            Call API_PRINT_NORMAL_Enter()

            ' Amounts use "####,##0.00", which groups thousands and always shows two decimals with
            ' the current culture's separators: 1234.5 becomes "1,234.50" under en-US or
            ' "1.234,50" under a Croatian culture, and 0 becomes "0.00".
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, in_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, in_OBJ.tot_OSNOVICA.ToString("####,##0.00"))

            ' The VAT line appears only when the business is configured as being in the VAT
            ' system. The base and the bold total always print.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, in_OBJ.tot_PDV.ToString("####,##0.00"))
            End If

            Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))

            ' The cash-in-register block (deposit and total in till) is only meaningful for a
            ' single day, so period reports skip it entirely.
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI)
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))
                Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO_U_KASI, in_OBJ.UkupnoUKasi.ToString("####,##0.00"))
            End If

            Call API_PRINT_NORMAL_Enter()
            ' This section caption prints even when the group table has no rows, leaving a heading
            ' with nothing under it.
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_GRUPAMA_ARTIKALA)
            Call API_PRINT_NORMAL_Enter()


            ' One line per row, in the table's own order: group name on the left, its TOTAL on the
            ' right. The "TOTAL" and "GRUPA_ARTIKALA" columns must exist, or Item throws and the
            ' catch block ends the print.
            If in_OBJ.Promet_Po_GRUPAMA_ARTIKALA_DTable.Rows.Count <> 0 Then
                Dim brojac As Integer
                Dim br_Elemenata As Integer
                br_Elemenata = in_OBJ.Promet_Po_GRUPAMA_ARTIKALA_DTable.Rows.Count
                For brojac = 0 To br_Elemenata - 1

                    Dim _VRIJEDNOST As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_Po_GRUPAMA_ARTIKALA_DTable.Rows(brojac).Item("TOTAL"))
                    Dim _STR As String = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_Po_GRUPAMA_ARTIKALA_DTable.Rows(brojac).Item("GRUPA_ARTIKALA"))

                    Call API_PRINT_NORMAL_LeftAndRight_Smart(_STR, _VRIJEDNOST.ToString("####,##0.00"))

                Next

            End If

            ' The tax recap, including its heading and rule lines, is printed only when the table
            ' has rows.
            If in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)

                Call API_PRINT_NORMAL_Line_Full()

                ' The column header uses the same two-line layout as each row below it: name and
                ' base on one line, VAT and total on the next.
                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                Call API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)

                Call API_PRINT_NORMAL_Line_Full()

                Dim brojac As Integer
                Dim br_Elemenata As Integer
                br_Elemenata = in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count
                For brojac = 0 To br_Elemenata - 1

                    Dim v_PDV As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(brojac).Item("PDV"))
                    Dim v_OSNOVICA As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(brojac).Item("OSNOVICA"))
                    Dim v_TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(brojac).Item("TOTAL"))
                    Dim v_NAZIV_POREZA As String = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.RekapitulacijaPoreza_DTable.Rows(brojac).Item("gpdv_name"))


                    ' Each tax row takes two lines to fit the narrow receipt width. The
                    ' "gpdv_name", "OSNOVICA", "PDV" and "TOTAL" columns are read from every row.
                    Call API_PRINT_NORMAL_LeftAndRight_Smart(v_NAZIV_POREZA, v_OSNOVICA.ToString("####,##0.00"))
                    Call API_PRINT_NORMAL_LeftAndRight_RightAlign(v_PDV.ToString("####,##0.00"), v_TOTAL.ToString("####,##0.00"))

                Next

            End If

            ' An optional configured footer line goes after all report content.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' Feed and cut come last, so the cut falls below the footer; the interface is then
            ' closed.
            Call API_PRINT_NORMAL_Enter_Feed()
            Call API_PRINT_REZAC()

            Call StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' On failure the feed and cut are skipped, so lines already sent stay on an uncut
            ' slip. The numeric prefix tells this method's log entries apart from those of the
            ' category report.
            Call mod_log_ErrorFileWrite("474200122" & vbNewLine & ex.ToString)
            Call StartOption_PRINT_INTERFACE_CLOSE()

        End Try


    End Sub

    ''' <summary>
    ''' Prints the category report. It follows the group report up to the totals and cash block,
    ''' then lists categories and prints up to three tax recaps: overall, goods (ROBA) and services
    ''' (USLUGA).
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PO_KATEGORIJAMA_ARTIKALA(in_OBJ As cls_izvj_Fin_KATEGORIJE_POREZI)

        Try


            ' Same open-then-reset order as the group report.
            Call StartOption_PRINT_INTERFACE_OPEN()
            Call API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                Call API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                Call API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If


            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANCIJSKO_IZVJESCE_MAIN)
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_PO_KATEGORIJAMA_ARTIKALA_1)
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_PO_KATEGORIJAMA_ARTIKALA_2)
            Call API_PRINT_NORMAL_Enter()

            ' The same daily-versus-period branch as the group report, applied to this report
            ' object.
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))
            Else
                Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                Call API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))
            End If

            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPAN_BROJ_RACUNA, in_OBJ.UkupanBrojRacuna)
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_RACUN, in_OBJ.PocetniRacunFull)
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZAVRSNI_RACUN, in_OBJ.ZavrsniRacunFull)

            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_SVIM_PLACANJIMA)
            Call API_PRINT_NORMAL_Enter()

            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, in_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, in_OBJ.tot_OSNOVICA.ToString("####,##0.00"))

            ' The VAT total again depends only on the VAT-system setting, not on whether any tax
            ' rows exist.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, in_OBJ.tot_PDV.ToString("####,##0.00"))
            End If

            Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))

            ' The cash block prints only for daily reports.
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI)
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))
                Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO_U_KASI, in_OBJ.UkupnoUKasi.ToString("####,##0.00"))
            End If


            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_KATEGORIJAMA_ARTIKALA)
            Call API_PRINT_NORMAL_Enter()


            ' Rows use the "KATEGORIJA_ARTIKALA" column as the label and "TOTAL" as the amount, in
            ' table order.
            If in_OBJ.Promet_PO_KATEGORIJAMA_DTable.Rows.Count <> 0 Then
                Dim brojac As Integer
                Dim br_Elemenata As Integer
                br_Elemenata = in_OBJ.Promet_PO_KATEGORIJAMA_DTable.Rows.Count
                For brojac = 0 To br_Elemenata - 1

                    Dim _VRIJEDNOST As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_KATEGORIJAMA_DTable.Rows(brojac).Item("TOTAL"))
                    Dim _STR As String = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_KATEGORIJAMA_DTable.Rows(brojac).Item("KATEGORIJA_ARTIKALA"))

                    Call API_PRINT_NORMAL_LeftAndRight_Smart(_STR, _VRIJEDNOST.ToString("####,##0.00"))

                Next

            End If

            ' These two blank lines print unconditionally, so an empty recap table still leaves a
            ' gap before the next section.
            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Enter()


            ' Unlike in the group report, this recap adds no blank line of its own, because the
            ' two lines above supply the spacing.
            If in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then

                Call API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)

                Call API_PRINT_NORMAL_Line_Full()

                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                Call API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)

                Call API_PRINT_NORMAL_Line_Full()

                Dim brojac As Integer
                Dim br_Elemenata As Integer
                br_Elemenata = in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count
                For brojac = 0 To br_Elemenata - 1

                    Dim v_PDV As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(brojac).Item("PDV"))
                    Dim v_OSNOVICA As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(brojac).Item("OSNOVICA"))
                    Dim v_TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(brojac).Item("TOTAL"))
                    Dim v_NAZIV_POREZA As String = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.RekapitulacijaPoreza_DTable.Rows(brojac).Item("gpdv_name"))


                    Call API_PRINT_NORMAL_LeftAndRight_Smart(v_NAZIV_POREZA, v_OSNOVICA.ToString("####,##0.00"))
                    Call API_PRINT_NORMAL_LeftAndRight_RightAlign(v_PDV.ToString("####,##0.00"), v_TOTAL.ToString("####,##0.00"))

                Next

            End If

            ' Unconditional spacing again, printed whether or not the goods recap follows.
            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Enter()

            ' The goods-only recap adds one more blank line first, so three blank lines separate
            ' it from the previous section. It reuses the recap heading, followed by the goods
            ' caption.
            If in_OBJ.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows.Count <> 0 Then
                Call API_PRINT_NORMAL_Enter()

                Call API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                Call API_PRINT_NORMAL_Centered(str_PRINT_CAP_ROBA)

                Call API_PRINT_NORMAL_Line_Full()

                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                Call API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)

                Call API_PRINT_NORMAL_Line_Full()

                Dim brojac As Integer
                Dim br_Elemenata As Integer
                br_Elemenata = in_OBJ.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows.Count
                For brojac = 0 To br_Elemenata - 1

                    ' The same four columns are read as in the overall recap, so all three recap
                    ' tables must share that column layout.
                    Dim v_PDV As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows(brojac).Item("PDV"))
                    Dim v_OSNOVICA As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows(brojac).Item("OSNOVICA"))
                    Dim v_TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows(brojac).Item("TOTAL"))
                    Dim v_NAZIV_POREZA As String = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows(brojac).Item("gpdv_name"))


                    Call API_PRINT_NORMAL_LeftAndRight_Smart(v_NAZIV_POREZA, v_OSNOVICA.ToString("####,##0.00"))
                    Call API_PRINT_NORMAL_LeftAndRight_RightAlign(v_PDV.ToString("####,##0.00"), v_TOTAL.ToString("####,##0.00"))

                Next

            End If

            ' Spacing before the services recap prints even when the goods table was empty.
            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Enter()

            ' The services recap mirrors the goods block, differing only in its source table and
            ' the services caption.
            If in_OBJ.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows.Count <> 0 Then
                Call API_PRINT_NORMAL_Enter()

                Call API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                Call API_PRINT_NORMAL_Centered(str_PRINT_CAP_USLUGA)

                Call API_PRINT_NORMAL_Line_Full()

                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                Call API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)

                Call API_PRINT_NORMAL_Line_Full()

                Dim brojac As Integer
                Dim br_Elemenata As Integer
                br_Elemenata = in_OBJ.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows.Count
                For brojac = 0 To br_Elemenata - 1

                    Dim v_PDV As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows(brojac).Item("PDV"))
                    Dim v_OSNOVICA As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows(brojac).Item("OSNOVICA"))
                    Dim v_TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows(brojac).Item("TOTAL"))
                    Dim v_NAZIV_POREZA As String = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable.Rows(brojac).Item("gpdv_name"))


                    Call API_PRINT_NORMAL_LeftAndRight_Smart(v_NAZIV_POREZA, v_OSNOVICA.ToString("####,##0.00"))
                    Call API_PRINT_NORMAL_LeftAndRight_RightAlign(v_PDV.ToString("####,##0.00"), v_TOTAL.ToString("####,##0.00"))

                Next

            End If

            ' The footer, feed, cut and close follow the same order as in the group report.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            Call API_PRINT_NORMAL_Enter_Feed()
            Call API_PRINT_REZAC()

            Call StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' A different prefix from the group report's so the two failures can be told apart in
            ' the error file. The interface is closed here too, so a failed print does not leave
            ' it open.
            Call mod_log_ErrorFileWrite("474288122" & vbNewLine & ex.ToString)
            Call StartOption_PRINT_INTERFACE_CLOSE()

        End Try


    End Sub


End Class
