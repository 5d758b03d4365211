' Prints two financial reports on the POS receipt printer, each covering either one day or a date
' range: turnover per cash register, and a variant that also breaks turnover down by payment
' method and by register plus payment method. Both methods follow the same fixed sequence. They
' open the print interface and reset the printer, print the optional logo, header and print time,
' then the period, receipt counts and overall totals. For daily reports they print the cash drawer
' state, then the table-driven sections, an optional VAT recap and an optional footer, and finally
' feed, cut and close. All figures come ready-made from the report object and global
' configuration; the code only converts and formats them. Any exception is written to the error
' log with a numeric code, and the interface is closed on that path as well.
Option Strict Off
Option Explicit On

Imports BluePOSM.mod_CONVERT_DATA

Partial Public Class cls_print_PRINTER_POS

#Region "IZVJESTAJI"



    'IZVJ_3_FINANCIJSKO_IZVJESCE_PO_KASAMA
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PO_KASAMA(ByVal in_OBJ As cls_izvj_Fin_KASE)
        ' The whole print sits inside one Try, so any exception aborts the remaining lines, is
        ' logged and still reaches the close call. A column name missing from a DataTable row
        ' makes DataRow.Item throw, so it counts as such an exception.
        Try
            ' Every later API_PRINT call runs between this open and a matching
            ' StartOption_PRINT_INTERFACE_CLOSE. There is no Finally block, so the close is called
            ' explicitly on both the success path and the Catch path.
            Call StartOption_PRINT_INTERFACE_OPEN()
            ' The reset is sent before any content, so the logo and header are the first output
            ' after it.
            Call API_PRINT_RESET()
            'PRINT LOGO ---------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then Call API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            'PRINT HEADER ------------------------------------------------------------------------
            Call MAIN_Print_HEADER()
            ' The timestamp is the local clock at print time, not a date from the report period.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then Call API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANCIJSKO_IZVJESCE_MAIN)

            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_KASA)

            'IZVJESCE PERIOD
            Call API_PRINT_NORMAL_Enter()
            ' A daily report prints one date line. Every other period type prints a caption plus a
            ' start-end range, both formatted dd.MM.yyyy.
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))
            Else
                Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                Call API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))

            End If
            Call API_PRINT_NORMAL_Enter()
            ' The receipt count is printed as a plain number, while the first and last receipt
            ' fields are printed exactly as the report object supplies them.
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPAN_BROJ_RACUNA, CStr(in_OBJ.UkupanBrojRacuna))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_RACUN, in_OBJ.PocetniRacunFull)
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZAVRSNI_RACUN, in_OBJ.ZavrsniRacunFull)
            Call API_PRINT_NORMAL_Enter()

            'stampamo UKUPNI PROMET
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_SVIM_PLACANJIMA)
            Call API_PRINT_NORMAL_Enter()
            ' The "####,##0.00" pattern gives group separators and exactly two decimals, so 1234.5
            ' prints as 1,234.50 under a culture using comma grouping and a dot decimal. The
            ' separators follow the current culture.
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, in_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, in_OBJ.tot_OSNOVICA.ToString("####,##0.00"))
            ' The VAT line appears only when the business is registered in the VAT system. The
            ' bold total on the next line is printed in both cases.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, in_OBJ.tot_PDV.ToString("####,##0.00"))
            Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))

            ' The cash deposit and the cash-in-drawer amounts are printed only for daily reports.
            ' Period reports skip this block.
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI)
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))
                Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO_U_KASI, in_OBJ.UkupnoUKasi.ToString("####,##0.00"))
            End If

#Region "PROMET PO KASAMA"


            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_KASAMA)
            Call API_PRINT_NORMAL_Enter()
            ' These loop variables are shared with the tax recap loop below, so row_count is
            ' reassigned before each loop starts.
            Dim row_index As Integer
            Dim row_count As Integer
            Dim _TOTAL As Double
            Dim _NAZIV As String

            ' With an empty table, the section heading above is still printed but no rows follow
            ' it.
            If in_OBJ.Promet_PO_KASAMA_DTable.Rows.Count <> 0 Then

                row_count = in_OBJ.Promet_PO_KASAMA_DTable.Rows.Count()

                For row_index = 0 To (row_count - 1) Step 1
                    ' Each row must carry TOTAL and ks_name columns, read through the
                    ' DB-to-application conversion helpers.
                    _TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_KASAMA_DTable.Rows(row_index).Item("TOTAL"))
                    _NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_KASAMA_DTable.Rows(row_index).Item("ks_name"))

                    Call API_PRINT_NORMAL_LeftAndRight_Smart(_NAZIV, _TOTAL.ToString("####,##0.00"))
                Next

            End If

#End Region

#Region "REKAPITULACIJA  POREZA ukupne stavke"


            ' The tax recap needs both the VAT flag and at least one row. Otherwise neither its
            ' heading nor its rows are printed.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                If in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then

                    Call API_PRINT_NORMAL_Enter()
                    Call API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    Call API_PRINT_NORMAL_Line_Full()
                    Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    ' The two heading lines mirror the two lines printed per row: name and base
                    ' first, then VAT and total right-aligned.
                    Call API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    Call API_PRINT_NORMAL_Line_Full()
                    Dim _PDV As Double
                    Dim _OSNOVICA As Double
                    row_count = in_OBJ.RekapitulacijaPoreza_DTable.Rows.Count
                    For row_index = 0 To (row_count - 1) Step 1
                        _PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(row_index).Item("PDV"))
                        _OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(row_index).Item("OSNOVICA"))
                        _TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_DTable.Rows(row_index).Item("TOTAL"))
                        _NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.RekapitulacijaPoreza_DTable.Rows(row_index).Item("gpdv_name"))

                        Call API_PRINT_NORMAL_LeftAndRight_Smart(_NAZIV, _OSNOVICA.ToString("####,##0.00"))
                        Call API_PRINT_NORMAL_LeftAndRight_RightAlign(_PDV.ToString("####,##0.00"), _TOTAL.ToString("####,##0.00"))

                    Next
                End If
            End If
#End Region


            ' The footer text is printed only when the configuration enables it.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' The feed is issued before the cut, and the interface is closed only after both.
            Call API_PRINT_NORMAL_Enter_Feed()
            Call API_PRINT_REZAC()

            Call StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' The numeric prefix in the log entry tells this method's failures apart from those of
            ' the payment-method variant.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200123" & vbNewLine & ex.ToString)
            Call StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    'IZVJ_4_FINANCIJSKO_IZVJESCE_PO_NACINIMA_PLACANJA
    Public Sub MAIN_PRINT_IZVJ_FINANCIJSKO_PO_KASAMA_PLACANJA(ByVal in_OBJ As cls_izvj_Fin_KASE_PLACANJA)
        ' This method follows the same open, print and close pattern as the register report, with
        ' extra sections in between.
        Try
            Call StartOption_PRINT_INTERFACE_OPEN()
            Call API_PRINT_RESET()
            'PRINT LOGO ---------------------------------------------------------------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then Call API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            'PRINT HEADER ------------------------------------------------------------------------
            Call MAIN_Print_HEADER()
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then Call API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))

            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANCIJSKO_IZVJESCE_MAIN)
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_KASA)
            ' A third caption line marks this as the payment-method variant.
            Call API_PRINT_BOLD_2_Centered(str_PRINT_Caption_FINANC_PLACANJE)
            'IZVJESCE PERIOD
            Call API_PRINT_NORMAL_Enter()
            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))
            Else
                Call API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                Call API_PRINT_BOLD_1_Centered(in_OBJ.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & in_OBJ.SelectedDay_End.ToString("dd.MM.yyyy"))

            End If
            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPAN_BROJ_RACUNA, CStr(in_OBJ.UkupanBrojRacuna))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_RACUN, in_OBJ.PocetniRacunFull)
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZAVRSNI_RACUN, in_OBJ.ZavrsniRacunFull)
            Call API_PRINT_NORMAL_Enter()

            'stampamo UKUPNI PROMET
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_SVIM_PLACANJIMA)
            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, in_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, in_OBJ.tot_OSNOVICA.ToString("####,##0.00"))
            ' Unlike the register-only report, a blank line separates the base from the VAT and
            ' total lines here.
            Call API_PRINT_NORMAL_Enter()
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, in_OBJ.tot_PDV.ToString("####,##0.00"))
            Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))

            If in_OBJ.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_STANJE_GOTOVINE_U_BLAGAJNI)
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))
                Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO_U_KASI, in_OBJ.UkupnoUKasi.ToString("####,##0.00"))
            End If

#Region "PROMET PO KASAMA"


            ' The heading is printed unconditionally. The blank line after it and the rows appear
            ' only when the RAW register table has rows.
            Call API_PRINT_NORMAL_Enter()
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_KASAMA)
            Dim _TOTAL As Double
            Dim _NAZIV As String
            Dim row_index As Integer
            Dim row_count As Integer

            ' This report reads the RAW tables of its report object, not the tables used by the
            ' register-only report.
            If in_OBJ.Promet_PO_KASAMA_RAW_DTable.Rows.Count <> 0 Then
                Call API_PRINT_NORMAL_Enter()

                row_count = in_OBJ.Promet_PO_KASAMA_RAW_DTable.Rows.Count()

                For row_index = 0 To (row_count - 1) Step 1
                    _TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_KASAMA_RAW_DTable.Rows(row_index).Item("TOTAL"))
                    _NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_KASAMA_RAW_DTable.Rows(row_index).Item("ks_name"))

                    Call API_PRINT_NORMAL_LeftAndRight_Smart(_NAZIV, _TOTAL.ToString("####,##0.00"))
                Next

            End If

#End Region


#Region "PROMET PO VRSTAMA PLACANJA"

            ' When there are no payment-method rows, this whole section is skipped, heading
            ' included.
            If in_OBJ.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count <> 0 Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_VRSTAMA_PLACANJA)
                Call API_PRINT_NORMAL_Enter()
                row_count = in_OBJ.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count

                For row_index = 0 To (row_count - 1) Step 1
                    _TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(row_index).Item("TOTAL"))
                    _NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(row_index).Item("np_name"))

                    Call API_PRINT_NORMAL_LeftAndRight_Smart(_NAZIV, _TOTAL.ToString("####,##0.00"))

                Next
            End If

#End Region


#Region "PROMET PO KASAMA I PLACANJIMA"

            Call API_PRINT_NORMAL_Enter()
            ' This heading is printed even when nothing follows it, because the check below tests
            ' the register table rather than the chosen DataSet.
            Call API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_KASAMA_I_PLACANJIMA)
            If in_OBJ.Promet_PO_KASAMA_RAW_DTable.Rows.Count <> 0 Then

                Dim row_index2 As Integer
                Dim row_count2 As Integer
                Dim _TOTAL2 As Double
                Dim _NAZIV2 As String
                Dim DSet As System.Data.DataSet
                ' A configuration index of 0 selects the DETAILS DataSet. Any other value selects
                ' the SYSTEM DataSet.
                If varConfig_PRINT_OPTIONS.Config_FIN_KASE_PLACANJA_INDEX = 0 Then
                    DSet = in_OBJ.Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet
                Else
                    DSet = in_OBJ.Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DSet
                End If

                ' Here row_count counts tables, not rows. Each table in the DataSet is one group
                ' with its own list of payment-method lines.
                row_count = DSet.Tables.Count

                For row_index = 0 To (row_count - 1) Step 1
                    Dim DTable As System.Data.DataTable
                    DTable = DSet.Tables.Item(row_index)
                    Dim LegendaGrupe As String
                    ' Each table's TableName is printed as the group label.
                    LegendaGrupe = DSet.Tables.Item(row_index).TableName
                    Dim LegendaTotals As Double
                    ' Each table's Namespace holds the group total as text, converted with CDbl
                    ' using the current culture. A value that cannot be read as a number throws
                    ' and aborts the print through the Catch.
                    LegendaTotals = CDbl(DSet.Tables.Item(row_index).Namespace)
                    Call API_PRINT_NORMAL_Enter()
                    Call API_PRINT_BOLD_1_LeftAndRight_Smart(LegendaGrupe, LegendaTotals.ToString("####,##0.00"))
                    ' An inner counter is used so the outer table loop keeps its own index.
                    row_count2 = DTable.Rows.Count()

                    For row_index2 = 0 To (row_count2 - 1) Step 1

                        ' Rows in each group table must provide np_name and TOTAL columns.
                        _NAZIV2 = mod_convert_data_DB_To_APP_Get_TEXT(DTable.Rows(row_index2).Item("np_name"))
                        _TOTAL2 = mod_convert_data_DB_To_APP_Get_DOUBLE(DTable.Rows(row_index2).Item("TOTAL"))

                        Call API_PRINT_NORMAL_LeftAndRight_Smart(_NAZIV2, _TOTAL2.ToString("####,##0.00"))

                    Next

                Next

            End If

#End Region


#Region "REKAPITULACIJA  POREZA ukupne stavke"


            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' The recap reads the RAW tax table but prints the same two-line layout as the
                ' register-only report.
                If in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows.Count <> 0 Then

                    Call API_PRINT_NORMAL_Enter()
                    Call API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    Call API_PRINT_NORMAL_Line_Full()
                    Call API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    Call API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    Call API_PRINT_NORMAL_Line_Full()
                    Dim _PDV As Double
                    Dim _OSNOVICA As Double
                    row_count = in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows.Count
                    For row_index = 0 To (row_count - 1) Step 1

                        _PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows(row_index).Item("PDV"))
                        _OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows(row_index).Item("OSNOVICA"))
                        _TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows(row_index).Item("TOTAL"))
                        _NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.RekapitulacijaPoreza_RAW_DTable.Rows(row_index).Item("gpdv_name"))

                        Call API_PRINT_NORMAL_LeftAndRight_Smart(_NAZIV, _OSNOVICA.ToString("####,##0.00"))
                        Call API_PRINT_NORMAL_LeftAndRight_RightAlign(_PDV.ToString("####,##0.00"), _TOTAL.ToString("####,##0.00"))

                    Next
                End If
            End If
#End Region


            ' The footer is printed here only when enabled, as in the register report.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                Call API_PRINT_NORMAL_Enter()
                Call API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            Call API_PRINT_NORMAL_Enter_Feed()
            Call API_PRINT_REZAC()

            Call StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' The failure is logged under a code distinct from the register-only report's code,
            ' and the interface is closed as on the success path.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("435345456" & vbNewLine & ex.ToString)
            Call StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub


#End Region

End Class
