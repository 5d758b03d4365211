' Prints a daily turnover report for a date range, split by tax, to the POS receipt printer. The
' single method opens the print interface, resets the printer, and prints an optional logo, the
' shared header, an optional print time, captions and the period. It then prints one block per day
' from the per-day/per-tax table, followed by precomputed period totals and, for VAT-registered
' setups, a tax recapitulation. It ends with an optional footer, a feed and a paper cut. The
' interface is closed on both the normal and the error path.
Imports System.Drawing.Printing
Imports System.Windows.Forms
Partial Public Class cls_print_PRINTER_POS
#Region "   DNEVNI PROMETI"


    ''' <summary>
    ''' InObj must already hold the filled tables and the totals object. Nothing is summed here:
    ''' every figure printed is read straight from InObj.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA(ByVal InObj As cls_izvj_List_DNEVNI_PROMETI_Porezi)
        Try
            Dim v_DISPLAY_caption As Boolean = False
            ' Assigning Nothing to a Date gives Date.MinValue. That value is only a placeholder,
            ' because each row overwrites it before printing.
            Dim v_DISPLAY_datum As Date = Nothing
            Dim v_DISPLAY_BR_RAC As Integer = 0
            Dim v_DISPLAY_osnovica As Double = 0
            Dim v_DISPLAY_pov_nak As Double = 0
            Dim v_DISPLAY_pdv As Double = 0
            Dim v_DISPLAY_total As Double = 0
            Dim v_DISPLAY_POREZ_NAME As String = ""
            Dim v_PocetniRacunFull As String = ""
            Dim v_ZavrsniRacunFull As String = ""
            Dim v_data_POREZ_NAME As String = ""
            Dim v_POREZ_OSNOVICA As Double = 0
            Dim v_POREZ_PDV As Double = 0
            Dim v_POREZ_TOTAL As Double = 0
            Dim i_ROW_INDEX As Integer = 0
            ' The interface opened here must be closed on every exit path. That is why both the
            ' end of Try and the Catch call StartOption_PRINT_INTERFACE_CLOSE.
            Call StartOption_PRINT_INTERFACE_OPEN()

            ' The reset comes before any output so that formatting left over from an earlier job
            ' does not carry into this report.
            Call API_PRINT_RESET()
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            Call MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' Now is local machine time, formatted day-first with a 24-hour clock, e.g.
                ' 05.03.2024 14:07.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_DNEVNI_PROMET_DANI_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_DNEVNI_PROMET_DANI_2)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PO_POREZIMA)

            API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
            ' The period is printed as start-end with both dates formatted as dd.MM.yyyy.
            API_PRINT_BOLD_1_Centered(InObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_End.ToString("dd.MM.yyyy"))
            API_PRINT_NORMAL_Enter()


            ' The item count comes from the first table of the DataSet, while the loop below walks
            ' DnevniPrometPoDanima_Po_Porezima_DTable.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_STAVKI_U_LISTI & " " & InObj.DnevniPrometPoDanima_Po_Porezima_DSet.Tables(0).Rows.Count)
            '*****************************************************************************
            '******************       GRID  DATA      ************************************
            '*****************************************************************************
            'ISPIS PODATAKA
            If InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows.Count <> Nothing Then
                API_PRINT_NORMAL_Line_Full()
                ' The column header layout mirrors the per-day block below: first date, receipt
                ' count and total; then first and last receipt; then base, return fee and VAT.
                API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_NADNEVAK, str_PRINT_GR_HEAD_BR_RAC, str_PRINT_GR_HEAD_UKUPNO)

                API_PRINT_NORMAL_LeftAndRight_Smart("   " & str_PRINT_GR_HEAD_POCETNI_RACUN, str_PRINT_GR_HEAD_ZAVRSNI_RACUN)
                API_PRINT_NORMAL_3_Columns_RightAlign(str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_POV_NAK, str_PRINT_GR_HEAD_PDV)
                API_PRINT_NORMAL_Line_Full()
                ' Each row is one tax line of one day. Day-level fields repeat on every row, but
                ' they are printed only when StartIndex is true. Rows must therefore arrive
                ' ordered so that each day's start row comes before that day's other tax rows.
                For i_ROW_INDEX = 0 To InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows.Count - 1
                    '**********************************
                    '****** GET RECORDS DATA
                    '**********************************
                    v_DISPLAY_caption = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("StartIndex"))
                    v_DISPLAY_datum = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("rz_dan"))

                    v_DISPLAY_pov_nak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("POV_NAK"))
                    ' The receipt count is read through the Double helper and then stored in an
                    ' Integer variable.
                    v_DISPLAY_BR_RAC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("BR_RACUNA"))
                    v_DISPLAY_osnovica = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("OSNOVICA"))
                    v_DISPLAY_pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("PDV"))
                    v_DISPLAY_total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("TOTAL"))
                    v_PocetniRacunFull = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("PocetniRacunFull"))
                    v_ZavrsniRacunFull = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("ZavrsniRacunFull"))

                    v_data_POREZ_NAME = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("POREZ_NAME"))
                    v_POREZ_OSNOVICA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("POREZ_OSNOVICA"))
                    v_POREZ_PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("POREZ_PDV"))
                    v_POREZ_TOTAL = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Porezima_DTable.Rows(i_ROW_INDEX)("POREZ_TOTAL"))


                    ' This branch runs once per day and prints the day's summary plus a small
                    ' sub-header for the tax lines that follow. Example: a day with rows for two
                    ' tax rates, the first flagged StartIndex, prints the day block once and then
                    ' two tax lines.
                    If v_DISPLAY_caption = True Then
                        API_PRINT_NORMAL_Line_Full()
                        ' The format ####,##0.00 always shows two decimals with grouping from the
                        ' current culture. For example, 1234.5 prints as 1,234.50 under en-US.
                        API_PRINT_NORMAL_3_Columns(v_DISPLAY_datum.ToString("dd.MM.yyyy"), v_DISPLAY_BR_RAC, v_DISPLAY_total.ToString("####,##0.00"))

                        API_PRINT_NORMAL_LeftAndRight_Smart("   " & v_PocetniRacunFull, v_ZavrsniRacunFull)
                        ' Outside the VAT system the VAT column prints "-" instead of a number, so
                        ' the three-column layout stays aligned.
                        If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                            API_PRINT_NORMAL_3_Columns_RightAlign(v_DISPLAY_osnovica.ToString("####,##0.00"), v_DISPLAY_pov_nak.ToString("####,##0.00"), v_DISPLAY_pdv.ToString("####,##0.00"))
                        Else
                            API_PRINT_NORMAL_3_Columns_RightAlign(v_DISPLAY_osnovica.ToString("####,##0.00"), v_DISPLAY_pov_nak.ToString("####,##0.00"), "-")
                        End If
                        API_PRINT_NORMAL_Enter()

                        API_PRINT_NORMAL_LeftAndRight_Smart("   " & str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                        API_PRINT_NORMAL_LeftAndRight_RightAlign("   " & str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    End If
                    ' These two lines print for every row, including start rows. The leading three
                    ' spaces indent the tax lines under their day.
                    API_PRINT_NORMAL_LeftAndRight_Smart("   " & v_data_POREZ_NAME, v_POREZ_OSNOVICA.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_RightAlign("   " & v_POREZ_PDV.ToString("####,##0.00"), v_POREZ_TOTAL.ToString("####,##0.00"))

                Next
            End If
            '*****************************************************************************
            '******************       GRID  Footer    ************************************
            '*****************************************************************************
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Line_Full()
            ' The footer totals come from Tot_DnevniPromet_Fin_OSNOVNO_Obj, not from the loop
            ' above. They therefore print even when the grid was empty.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' The VAT total is shown only for VAT-registered configurations, matching the "-"
                ' used in the grid.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_TOTAL.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()

            '*****************************************************************************
            '******************       GRID  SUMARNO PO POREZIMA    ************************************
            '*****************************************************************************
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                If InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows.Count <> Nothing Then
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()
                    For i_ROW_INDEX = 0 To InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows.Count - 1

                        '**********************************
                        '****** GET RECORDS DATA
                        '**********************************

                        v_DISPLAY_pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(i_ROW_INDEX)("PDV"))
                        v_DISPLAY_osnovica = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(i_ROW_INDEX)("OSNOVICA"))
                        v_DISPLAY_total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(i_ROW_INDEX)("TOTAL"))
                        ' In this table the tax name column is gpdv_name, not the POREZ_NAME
                        ' column used in the grid table.
                        v_DISPLAY_POREZ_NAME = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(InObj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.RekapitulacijaPoreza_DTable.Rows(i_ROW_INDEX)("gpdv_name"))


                        API_PRINT_NORMAL_LeftAndRight_Smart(v_DISPLAY_POREZ_NAME, v_DISPLAY_osnovica.ToString("####,##0.00"))
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(v_DISPLAY_pdv.ToString("####,##0.00"), v_DISPLAY_total.ToString("####,##0.00"))

                    Next



                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            ' The footer is an optional configured text line, preceded by a blank line.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                '*****************************************************************************
                '******************       FOOTER    ************************************
                '*****************************************************************************
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If


            ' The paper is fed before the cut.
            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()
            Call StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' The numeric prefix tags this log entry as coming from this report. Any failure
            ' partway through leaves the receipt only partly printed and still closes the
            ' interface.
            Call mod_log_ErrorFileWrite("474221116" & vbNewLine & ex.ToString)
            Call StartOption_PRINT_INTERFACE_CLOSE()

        End Try
    End Sub

#End Region


End Class
