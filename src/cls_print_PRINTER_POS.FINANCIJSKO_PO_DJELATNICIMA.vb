' Prints two summary reports as line-by-line printer output, built from a report object's totals
' and DataTables. Both methods follow the same fixed sequence: open the print interface, reset,
' optional logo, shared header, optional print time, titles, period, invoice info, totals, the
' optional cash block, the per-dj_name list, the optional tax recap and optional footer, then
' feed, cut and close. The second method also prints a section per np_name and a grouped breakdown
' taken from a DataSet chosen by configuration. Several blocks depend on the shared configuration
' objects varConfig_IZGLED_RACUNA, varConfig_PRINT_OPTIONS and varConfig_FISKALIZACIJA, read at
' print time.
Option Explicit On
Option Strict On

Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Strings


Partial Public Class cls_print_PRINTER_POS


    ''' <summary>
    ''' Prints the report for a cls_izvj_Fin_DJELATNICI object. Every amount is formatted with
    ''' "####,##0.00", which keeps at least one integer digit, groups thousands and rounds to two
    ''' decimals. For example 1234.5 prints as 1,234.50 and 0.456 as 0.46, with separators taken
    ''' from the current culture.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PO_DJELATNICIMA(ByVal in_OBJ As cls_izvj_Fin_DJELATNICI)

        ' Any exception from a print call, a missing column or a failed conversion ends the whole
        ' printout at that point. Lines already sent stay printed, and the catch block only logs
        ' and closes, so no feed or cut follows a failure.
        Try

            ' The interface must be opened before the first API_PRINT call. Both the success path
            ' and the catch block close it again.
            StartOption_PRINT_INTERFACE_OPEN()

            '----------------------------------------------------------------------
            'resetiaj printer da radi kako treba


            API_PRINT_RESET()


            '----------------------------------------------------------------------
            'ispisi sliku naseg loga
            '	( koji smo imali i u masterima )
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then

                'ispisi logo
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, _
                        2, _
                        varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, _
                        varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)

            End If

            '----------------------------------------------------------------------
            MAIN_Print_HEADER()

            '----------------------------------------------------------------------
            'info vrijeme
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' The print time uses day.month.year with 24-hour hours and minutes, taken from
                ' the local clock at the moment of printing.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If


            '----------------------------------------------------------------------
            'Glavni TITLE
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANCIJSKO_IZVJESCE_MAIN)
            ' Two bold centered title lines are printed here. The second method adds a third title
            ' line at this point.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_DJELATNIK)

            API_PRINT_NORMAL_Enter()

            '----------------------------------------------------------------------
            'ZA PERIOD OD/DO

            'NOVI RACUNI PERIOD
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' In daily mode a single date is printed. Any other period type prints a label
                ' line and then a start-end range from SelectedDay_Start and SelectedDay_End.
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))
            End If


            ' The blank line separates the period block from the invoice count and the first and
            ' last invoice lines below.
            API_PRINT_NORMAL_Enter()

            '----------------------------------------------------------------------
            'INFO RACUNI
            ' --- INFO RACUNI o ukupan
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPAN_BROJ_RACUNA, CStr(in_OBJ.UkupanBrojRacuna))

            ' --- INFO RACUNI o prvi
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_RACUN, in_OBJ.PocetniRacunFull)

            ' --- INFO RACUNI o zadnji
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZAVRSNI_RACUN, in_OBJ.ZavrsniRacunFull)

            API_PRINT_NORMAL_Enter()
            '----------------------------------------------------------------------
            'Glavni iznosi

            API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_SVIM_PLACANJIMA)

            API_PRINT_NORMAL_Enter()

            ' Both lines are always printed, whatever the fiscal configuration, and each uses the
            ' left/right layout with the amount on the right.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, in_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, in_OBJ.tot_OSNOVICA.ToString("####,##0.00"))

            ' The PDV total line appears only when v_U_Sustavu_PDV is set. The bold total on the
            ' next line is printed in both cases, so it is not recomputed from the lines shown
            ' above it.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, in_OBJ.tot_PDV.ToString("####,##0.00"))
            End If

            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))

            '----------------------------------------------------------------------
            'DNEVNI IZVJESTAJ i GOTOVINA
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' The cash section (deposit and total in the till) exists only for daily reports,
                ' matching the single-date branch chosen earlier for the period line.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI)
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))
                API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO_U_KASI, in_OBJ.UkupnoUKasi.ToString("####,##0.00"))
            End If

            '----------------------------------------------------------------------
            'PO DJELATNICIMA HEADER
            API_PRINT_NORMAL_Enter()
            ' The section heading is printed even when the table below is empty, so an empty
            ' report still shows the heading with no lines under it.
            API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_DJELATNICIMA)
            API_PRINT_NORMAL_Enter()

            '----------------------------------------------------------------------
            'PO DJELATNICIMA
            Dim i As Integer
            Dim T_BROJ_RECORDA As Integer

            Dim T_TOTAL As Double
            Dim T_dj_name As String


            ' An empty table prints nothing after the heading. With rows present, each row
            ' produces exactly one name/amount line, in the table's own row order.
            If in_OBJ.Promet_PO_DJELATNICIMA_DTable.Rows.Count <> 0 Then
                T_BROJ_RECORDA = in_OBJ.Promet_PO_DJELATNICIMA_DTable.Rows.Count


                For i = 0 To T_BROJ_RECORDA - 1
                    ' The row must have columns named "TOTAL" and "dj_name". A missing column
                    ' raises an exception and ends the printout through the catch block. Values
                    ' pass through the mod_convert_data_DB_To_APP_Get_* helpers before formatting.
                    T_TOTAL = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_DJELATNICIMA_DTable.Rows(i)("TOTAL")))
                    T_dj_name = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_DJELATNICIMA_DTable.Rows(i)("dj_name"))

                    API_PRINT_NORMAL_LeftAndRight_Smart(T_dj_name, T_TOTAL.ToString("####,##0.00"))
                Next

            End If


            'REKAPITULACIJA PDV

            If mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then

                ' The tax recap needs both the PDV flag and at least one row. Otherwise the whole
                ' block, including its header lines, is skipped.
                If in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then

                    '----------------------------------------------------------------------
                    ' ispis header

                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Line_Full()
                    ' The header spans two lines to match the body. The first line holds the name
                    ' and base, the second holds PDV and total, both aligned right.
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()

                    Dim T_PDV As Double
                    Dim T_OSNOVICA As Double
                    Dim T_TOTAL_2 As Double
                    Dim T_gpdv_name As String


                    Dim idx_gr_PDV As Integer
                    ' Each tax row prints as two lines in the same order as the header: gpdv_name
                    ' with OSNOVICA, then PDV with TOTAL. Rows with 0, 1 or 3 entries give 0, 2 or
                    ' 6 lines.
                    For idx_gr_PDV = 0 To in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count - 1

                        T_PDV = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(idx_gr_PDV)("PDV")))
                        T_OSNOVICA = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(idx_gr_PDV)("OSNOVICA")))
                        T_TOTAL_2 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(idx_gr_PDV)("TOTAL")))
                        T_gpdv_name = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.RekapitulacijaPoreza_DTable.Rows(idx_gr_PDV)("gpdv_name"))

                        API_PRINT_NORMAL_LeftAndRight_Smart(T_gpdv_name, T_OSNOVICA.ToString("####,##0.00"))
                        ' The right-aligned variant is used because this line has no name on the
                        ' left, only two amounts under the PDV and total headings.
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(T_PDV.ToString("####,##0.00"), T_TOTAL_2.ToString("####,##0.00"))

                    Next

                End If
            End If

            ' The footer is optional and is printed before the feed, so it comes out above the
            ' cut.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' The feed comes before the cut, so the last printed lines clear the cutter.
            API_PRINT_NORMAL_Enter_Feed()


            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The fixed code string in front of the exception text sets this method's log entries
            ' apart from the second method, which uses a different code.
            mod_log_ErrorFileWrite("474200121" & vbNewLine & ex.ToString)
            ' Closing here as well keeps the interface from staying open after a failure.
            StartOption_PRINT_INTERFACE_CLOSE()

        End Try


    End Sub

    ''' <summary>
    ''' Prints the report for a cls_izvj_Fin_DJELATNICI_PLACANJA object. It repeats the first
    ''' method's layout but reads the *_RAW_DTable tables, and it adds a section per np_name plus a
    ''' grouped breakdown per DataTable. Unlike the first method, it prints a blank line between the
    ''' base and the PDV lines.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(ByVal in_OBJ As cls_izvj_Fin_DJELATNICI_PLACANJA)

        Try

            StartOption_PRINT_INTERFACE_OPEN()

            '----------------------------------------------------------------------
            'resetiaj printer da radi kako treba


            API_PRINT_RESET()


            '----------------------------------------------------------------------
            'ispisi sliku naseg loga
            '	( koji smo imali i u masterima )
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then

                'ispisi logo
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, _
                        2, _
                        varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, _
                        varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)

            End If

            '----------------------------------------------------------------------
            MAIN_Print_HEADER()

            '----------------------------------------------------------------------
            'info vrijeme
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If


            '----------------------------------------------------------------------
            'Glavni TITLE
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANCIJSKO_IZVJESCE_MAIN)
            ' There are three title lines here, where the first method prints two.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_DJELATNIK)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_PLACANJE)

            API_PRINT_NORMAL_Enter()

            '----------------------------------------------------------------------
            'ZA PERIOD OD/DO

            'NOVI RACUNI PERIOD
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))
            End If


            API_PRINT_NORMAL_Enter()

            '----------------------------------------------------------------------
            'INFO RACUNI
            ' --- INFO RACUNI o ukupan
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPAN_BROJ_RACUNA, CStr(in_OBJ.UkupanBrojRacuna))

            ' --- INFO RACUNI o prvi
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_RACUN, in_OBJ.PocetniRacunFull)

            ' --- INFO RACUNI o zadnji
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZAVRSNI_RACUN, in_OBJ.ZavrsniRacunFull)

            API_PRINT_NORMAL_Enter()
            '----------------------------------------------------------------------
            'Glavni iznosi

            API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_SVIM_PLACANJIMA)

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, in_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, in_OBJ.tot_OSNOVICA.ToString("####,##0.00"))

            ' This blank line separates the base from the PDV and total lines. It has no
            ' counterpart in the first method.
            API_PRINT_NORMAL_Enter()

            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, in_OBJ.tot_PDV.ToString("####,##0.00"))
            End If

            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))

            '----------------------------------------------------------------------
            'DNEVNI IZVJESTAJ i GOTOVINA
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI)
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))
                API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO_U_KASI, in_OBJ.UkupnoUKasi.ToString("####,##0.00"))
            End If

            '----------------------------------------------------------------------
            'PO DJELATNICIMA HEADER

            API_PRINT_NORMAL_Enter()
            ' The heading is always printed, but the blank line after it is printed only when rows
            ' exist.
            API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_DJELATNICIMA)

            '----------------------------------------------------------------------
            'PO DJELATNICIMA
            Dim i_CJENA As Integer
            Dim T_BROJ_RECORDA As Integer

            Dim T_TOTAL As Double
            Dim T_dj_name As String


            If in_OBJ.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count <> 0 Then

                API_PRINT_NORMAL_Enter()


                ' The row count is held in a Double and converted back with CInt for the loop
                ' bound. For 3 rows this gives 0 To 2, the same range as an Integer bound.
                Dim TTT1_v2 As Double = in_OBJ.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count

                For i_CJENA = 0 To CInt(TTT1_v2 - 1)

                    T_TOTAL = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_DJELATNICIMA_RAW_DTable.Rows(i_CJENA)("TOTAL")))
                    ' Rows need the "TOTAL" and "dj_name" columns, as in the first method, but
                    ' here they are read from Promet_PO_DJELATNICIMA_RAW_DTable.
                    T_dj_name = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_DJELATNICIMA_RAW_DTable.Rows(i_CJENA)("dj_name"))

                    API_PRINT_NORMAL_LeftAndRight_Smart(T_dj_name, T_TOTAL.ToString("####,##0.00"))
                Next


            End If


            ' 
            ' --------------------------------------------------------------------------------
            '
            '			PRIKAZ BY VRSTE PLACANJA
            '
            ' --------------------------------------------------------------------------------
            '

            If in_OBJ.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count <> 0 Then



                ' This section and its heading appear only when the details table on
                ' PoVrstamaPlacanjaObj has rows. Its label column is "np_name", not "dj_name".
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_VRSTAMA_PLACANJA)
                API_PRINT_NORMAL_Enter()

                Dim i3 As Integer
                Dim TTT2 As Integer

                Dim REC_TOTAL3 As Double

                Dim REC_dj_name3 As String


                TTT2 = in_OBJ.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count
                For i3 = 0 To TTT2 - 1

                    REC_TOTAL3 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i3)("TOTAL")))
                    REC_dj_name3 = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i3)("np_name"))

                    API_PRINT_NORMAL_LeftAndRight_Smart(REC_dj_name3, REC_TOTAL3.ToString("####,##0.00"))

                Next

            End If


            ' 
            ' --------------------------------------------------------------------------------
            '
            '			PRIKAZ BY DJELATNIKA PO VRSTAMA PLACANJA
            '
            ' --------------------------------------------------------------------------------
            '

            API_PRINT_NORMAL_Enter()
            ' The heading for the grouped breakdown is printed unconditionally. Whether groups
            ' follow depends on the RAW per-dj_name table having rows, not on the DataSet chosen
            ' below.
            API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_DJELATNICIMA_I_PLACANJIMA)

            If in_OBJ.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count <> 0 Then

                Dim CURRENT_DataSet As DataSet

                ' --------------------------------------------------------------------------------
                '		OVISNO O PRIKAZU KAKO SE RACUNA ODNOSNO KOJI DSET UZIMAM U OBZIR
                If varConfig_PRINT_OPTIONS.Config_FIN_DJELATNICI_PLACANJA_INDEX = 0 Then

                    ' A Config_FIN_DJELATNICI_PLACANJA_INDEX of 0 selects the DETAILS DataSet, and
                    ' any other value selects the SYSTEM DataSet. Both are expected to have the
                    ' same table layout, because the loop below reads the same columns from
                    ' either.
                    CURRENT_DataSet = in_OBJ.Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet

                Else
                    CURRENT_DataSet = in_OBJ.Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet
                End If
                ' --------------------------------------------------------------------------------


                Dim n1 As Integer
                Dim N1_BROJ_RECORDA As Integer

                ' za namespace
                Dim T_DS_naziv As String
                Dim T_DS_total As Double
                ' ---

                Dim T_DT_KUPAC As String
                Dim T_DT_TOTAL As Double
                Dim k1 As Integer
                Dim K1_BROJ_RECORDA As Integer

                Dim DT_TEMP As DataTable

                ' loop DATASET
                N1_BROJ_RECORDA = CURRENT_DataSet.Tables.Count

                ' Each DataTable in the DataSet is one group. A DataSet with no tables prints only
                ' the heading above.
                For n1 = 0 To N1_BROJ_RECORDA - 1

                    DT_TEMP = CURRENT_DataSet.Tables(n1)


                    ' The group's label is the table's TableName. The group total is stored as
                    ' text in the table's Namespace property.
                    T_DS_naziv = CURRENT_DataSet.Tables(n1).TableName
                    ' Namespace must hold text that CDbl can parse under the current culture. For
                    ' example, "150.5" becomes 150.50 where "." is the decimal separator. Empty or
                    ' non-numeric text throws, and the catch block ends the printout.
                    T_DS_total = CDbl(CURRENT_DataSet.Tables(n1).Namespace)

                    API_PRINT_NORMAL_Enter()
                    ' The group line is bold with its total on the right. The rows printed under
                    ' it are not summed here, so this total is shown exactly as stored.
                    API_PRINT_BOLD_1_LeftAndRight_Smart(T_DS_naziv, T_DS_total.ToString("####,##0.00"))

                    'broj redova je broj vrsta placanja po kojima treba ispisati iznos
                    K1_BROJ_RECORDA = DT_TEMP.Rows.Count

                    ' One line is printed per row of the group table, each with np_name on the
                    ' left and its TOTAL on the right.
                    For k1 = 0 To K1_BROJ_RECORDA - 1

                        T_DT_KUPAC = mod_convert_data_DB_To_APP_Get_TEXT(DT_TEMP.Rows(k1)("np_name"))
                        T_DT_TOTAL = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(DT_TEMP.Rows(k1)("TOTAL")))

                        API_PRINT_NORMAL_LeftAndRight_Smart(T_DT_KUPAC, T_DT_TOTAL.ToString("####,##0.00"))

                    Next

                Next


            End If


            'REKAPITULACIJA PDV

            If mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then

                ' Same recap as in the first method, but it reads RekapitulacijaPoreza_RAW_DTable
                ' and keeps the same two-line row layout and the same gating on the PDV flag and
                ' row count.
                If in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows.Count <> 0 Then

                    '----------------------------------------------------------------------
                    ' ispis header

                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()

                    Dim T_PDV As Double
                    Dim T_OSNOVICA As Double
                    Dim T_TOTAL_2 As Double
                    Dim T_gpdv_name As String


                    Dim idx_gr_PDV As Integer
                    For idx_gr_PDV = 0 To in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows.Count - 1

                        T_PDV = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows(idx_gr_PDV)("PDV")))
                        T_OSNOVICA = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows(idx_gr_PDV)("OSNOVICA")))
                        T_TOTAL_2 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows(idx_gr_PDV)("TOTAL")))
                        T_gpdv_name = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows(idx_gr_PDV)("gpdv_name"))

                        API_PRINT_NORMAL_LeftAndRight_Smart(T_gpdv_name, T_OSNOVICA.ToString("####,##0.00"))
                        ' The second line of each tax row carries PDV and TOTAL, matching the
                        ' second header line.
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(T_PDV.ToString("####,##0.00"), T_TOTAL_2.ToString("####,##0.00"))

                    Next

                End If
            End If


            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' The feed must come before the cut, as in the first method.
            API_PRINT_NORMAL_Enter_Feed()

            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' This method's fixed log code differs from the first method's, so log entries show
            ' which report failed.
            mod_log_ErrorFileWrite("47446456456" & vbNewLine & ex.ToString)
            ' The interface is closed after a failure too. No feed or cut is sent, so partial
            ' output stays uncut.
            StartOption_PRINT_INTERFACE_CLOSE()

        End Try


    End Sub

End Class
