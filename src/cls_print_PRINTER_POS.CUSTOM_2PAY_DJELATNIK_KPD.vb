' Prints four kinds of receipt-printer slips: a list of card-payment transactions over a date
' range, a confirmation slip for a single card transaction, one employee's turnover for a day, and
' a list of articles with their KPD codes. Each method follows the same sequence: open the print
' interface, reset, print the optional logo and shop header, then the body, the optional footer, a
' feed and a cut, and finally close the interface. The close call runs both at the end of the Try
' block and in the Catch block, which first writes the exception to the error log with a numeric
' tag. The methods read shared configuration objects and caption strings of the class but keep no
' state of their own between calls.
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Microsoft.Win32

Partial Public Class cls_print_PRINTER_POS

#Region "2Pay"


    ''' <summary>
    ''' Prints the rows of inObj.ResList_Dview in view order, so the sort described by
    ''' SortBy_Description is the printed order. Each row takes two lines: date and time with the
    ''' receipt number, then amount, tip and total in three columns.
    ''' </summary>
    Public Sub MAIN_PRINT_CUSTOM_2PAY_TRANSAKCIJE(inObj As cls_M2PAY_TRANSAKCIJE_List)
        Try
            ' Must come before any API_PRINT call; every exit path below reaches
            ' StartOption_PRINT_INTERFACE_CLOSE.
            StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            ' The logo is printed only when the layout config enables it, and its size comes from
            ' the same config.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_M2PAY)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_TRANSAKCIJE)

            API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
            ' Both period bounds come from the query object that produced the list and are printed
            ' as one line in dd.MM.yyyy-dd.MM.yyyy form.
            API_PRINT_BOLD_1_Centered(inObj.QueryObj.Query_m2pay_vrijeme_start.ToString("dd.MM.yyyy") & "-" & inObj.QueryObj.Query_m2pay_vrijeme_end.ToString("dd.MM.yyyy"))

            API_PRINT_NORMAL_Centered(inObj.SortBy_Description)
            ' The count line prints even for an empty list, so a zero-row slip still shows "0".
            API_PRINT_NORMAL_Centered(str_PRINT_BR_UNOSA_U_LISTI & " " & inObj.ResList_Dview.Count)

            ' With no rows, the column headers, the rows and the separators are all skipped, but
            ' the totals below still print.
            If inObj.ResList_Dview.Count = 0 Then
            Else
                API_PRINT_NORMAL_Line_Full()

                ' These two header lines follow the same two-line layout as each row, so the
                ' columns line up under them.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_VRIJEME, str_PRINT_GR_HEAD_BR_RACUNA)
                API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_IZNOS, str_PRINT_GR_HEAD_NAPOJNICA, str_PRINT_GR_HEAD_UKUPNO)

                API_PRINT_NORMAL_Line_Full()

                Dim Indx As Integer = 0
                ' Walks indices 0 to Count-1. Each cell goes through the
                ' mod_convert_data_DB_To_APP_Get_* helpers instead of being cast directly.
                Do Until Indx >= inObj.ResList_Dview.Count

                    Dim vrijeme As DateTime = mod_convert_data_DB_To_APP_Get_DATE(inObj.ResList_Dview(Indx)("m2pay_vrijeme"))
                    Dim rz_broj_full As String = mod_convert_data_DB_To_APP_Get_TEXT(inObj.ResList_Dview(Indx)("rz_broj_full"))

                    Dim m2pay_Var_PRINT_Iznos As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.ResList_Dview(Indx)("m2pay_Var_PRINT_Iznos"))
                    Dim m2pay_Var_PRINT_Tip As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.ResList_Dview(Indx)("m2pay_Var_PRINT_Tip"))
                    Dim m2pay_Var_PRINT_Ukupno As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(inObj.ResList_Dview(Indx)("m2pay_Var_PRINT_Ukupno"))

                    API_PRINT_NORMAL_LeftAndRight_Smart(vrijeme.ToString("dd.MM.yyyy HH:mm"), rz_broj_full)
                    ' "####,##0.00" always shows two decimals and at least one integer digit, with
                    ' digit grouping. For example, 1234.5 gives 1,234.50 in an invariant-style
                    ' culture. The separators follow the current culture.
                    API_PRINT_NORMAL_3_Columns(m2pay_Var_PRINT_Iznos.ToString("####,##0.00"), m2pay_Var_PRINT_Tip.ToString("####,##0.00"), m2pay_Var_PRINT_Ukupno.ToString("####,##0.00"))

                    Indx = Indx + 1
                Loop

                API_PRINT_NORMAL_Line_Full()
            End If

            ' The totals come from fields already computed on inObj, not from the rows printed
            ' above, which is why they can print even when the list is empty.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_IZNOS, inObj.IZNOS.ToString("####,##0.00"))
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_NAPOJNICE, inObj.NAPOJNICE.ToString("####,##0.00"))
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, inObj.UKUPNO.ToString("####,##0.00"))

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' Feeds the paper first and then cuts, so the footer comes before the cut.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' Logs the full exception under a fixed tag. The interface is still closed so that
            ' later print jobs can open it again.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474224764" & vbNewLine & ex.ToString)

            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the slip for one card transaction. Unlike the other slips, it uses a fixed embedded
    ''' logo at 120x40, skips the shop header and print time, and uses hardcoded Croatian labels
    ''' with amounts suffixed " EUR".
    ''' </summary>
    Public Sub MAIN_PRINT_CUSTOM_2PAY_POTVRDA_TRANSAKCIJE(inObj As cls_M2PAY_TRANSACTION_RESULT)
        Try
            StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            API_PRINT_IMAGE(My.Resources.img_custom_m2pay_print, 2, 120, 40)

            API_PRINT_BOLD_1_Centered(inObj.Var_PRINT_merchantName)
            API_PRINT_NORMAL_Centered(inObj.Var_PRINT_merchantAddress)

            API_PRINT_NORMAL_Line_Full()

            API_PRINT_NORMAL(inObj.Var_PRINT_Time.ToString("dd.MM.yyyy HH:mm"))
            API_PRINT_NORMAL_Line_Full()

            API_PRINT_BOLD_1_Centered(inObj.Var_PRINT_STATUS)

            ' The status message is added only for results that are not "AUTHORISED". ToUpper
            ' makes the check case-insensitive, and an empty parsed message prints nothing.
            If inObj.Var_RESULT_FinStatus.ToUpper <> "AUTHORISED" Then
                If inObj.Var_RESULT_StatusMessage_PARSED <> "" Then API_PRINT_BOLD_1_Centered(inObj.Var_RESULT_StatusMessage_PARSED)
            End If

            API_PRINT_BOLD_1_Centered(inObj.Var_PRINT_Transaction_Type)

            API_PRINT_NORMAL_Line_Full()

            ' Amount and tip lines are omitted when zero, so a transaction without a tip shows no
            ' Napojnica line.
            If inObj.Var_PRINT_Iznos <> 0 Then
                API_PRINT_BOLD_1_LeftAndRight("Iznos:", inObj.Var_PRINT_Iznos.ToString("####,##0.00") & " EUR")
            End If

            If inObj.Var_PRINT_Tip <> 0 Then
                API_PRINT_BOLD_1_LeftAndRight("Napojnica:", inObj.Var_PRINT_Tip.ToString("####,##0.00") & " EUR")
            End If

            ' The total is printed, in the larger bold style, only when it differs from the amount
            ' and is non-zero. For example, amount 10.00, tip 0 and total 10.00 prints no Ukupno
            ' line, while amount 10.00, tip 2.00 and total 12.00 prints Ukupno 12.00 EUR.
            If inObj.Var_PRINT_Ukupno <> inObj.Var_PRINT_Iznos Then
                If inObj.Var_PRINT_Ukupno <> 0 Then
                    API_PRINT_BOLD_2_LeftAndRight("Ukupno:", inObj.Var_PRINT_Ukupno.ToString("####,##0.00") & " EUR")
                End If
            End If

            API_PRINT_NORMAL_Line_Full()

            ' Merchant and terminal IDs always print, even when empty. The card name and number
            ' below print only when non-empty.
            API_PRINT_NORMAL_LeftAndRight_Smart("ID trgovca:", inObj.Var_PRINT_ID_Trgovca)
            API_PRINT_NORMAL_LeftAndRight_Smart("ID terminala:", inObj.Var_PRINT_ID_Terminala)

            If inObj.Var_PRINT_ID_KARTICA_Name <> "" Then API_PRINT_NORMAL_LeftAndRight_Smart("Kartica:", inObj.Var_PRINT_ID_KARTICA_Name)
            If inObj.Var_PRINT_ID_KARTICA_ID <> "" Then API_PRINT_NORMAL_LeftAndRight_Smart("Broj kartice:", inObj.Var_PRINT_ID_KARTICA_ID)

            API_PRINT_NORMAL_LeftAndRight_Smart("Način unosa:", inObj.Var_PRINT_Nacin_Unosa)
            API_PRINT_NORMAL_LeftAndRight_Smart("Način provjere:", inObj.Var_PRINT_Provjere)

            If inObj.Var_PRINT_Broj_Odobrenja <> "" Then API_PRINT_NORMAL_LeftAndRight_Smart("Broj odobrenja:", inObj.Var_PRINT_Broj_Odobrenja)

            API_PRINT_NORMAL_LeftAndRight_Smart("Vrsta Kartice:", inObj.Var_PRINT_Vrsta_Kartice)

            API_PRINT_NORMAL_Line_Full()

            ' Each long identifier gets its own caption line, then its value through the multiline
            ' helper so that it can span several lines. Empty values skip both lines.
            If inObj.Var_PRINT_GUID <> "" Then
                API_PRINT_NORMAL("GUID")
                API_PRINT_NORMAL_Multiline(inObj.Var_PRINT_GUID)
            End If

            If inObj.Var_PRINT_GUID_STORNO_PRODAJE <> "" Then
                API_PRINT_NORMAL("STORNO PRODAJE GUID")
                API_PRINT_NORMAL_Multiline(inObj.Var_PRINT_GUID_STORNO_PRODAJE)
            End If

            If inObj.Var_PRINT_RRN <> "" Then
                API_PRINT_NORMAL("RRN")
                API_PRINT_NORMAL_Multiline(inObj.Var_PRINT_RRN)
            End If

            API_PRINT_NORMAL_Line_Full()

            ' Either copy label, both or neither may print, depending on which strings the
            ' transaction result filled in.
            If inObj.Var_PRINT_KOPIJA_ZA_KUPCA <> "" Then API_PRINT_NORMAL_Centered(inObj.Var_PRINT_KOPIJA_ZA_KUPCA)
            If inObj.Var_PRINT_KOPIJA_ZA_TRGOVCA <> "" Then API_PRINT_NORMAL_Centered(inObj.Var_PRINT_KOPIJA_ZA_TRGOVCA)

            API_PRINT_NORMAL_Line_Full()

            ' The EMV heading always prints, even when all five tag values below are empty.
            API_PRINT_BOLD_1_Centered("EMV OZNAKA")

            If inObj.Var_PRINT_AID <> "" Then API_PRINT_NORMAL("AID: " & inObj.Var_PRINT_AID)
            If inObj.Var_PRINT_TVR <> "" Then API_PRINT_NORMAL("TVR: " & inObj.Var_PRINT_TVR)
            If inObj.Var_PRINT_IAD <> "" Then API_PRINT_NORMAL("IAD: " & inObj.Var_PRINT_IAD)
            If inObj.Var_PRINT_TSI <> "" Then API_PRINT_NORMAL("TSI: " & inObj.Var_PRINT_TSI)
            If inObj.Var_PRINT_ARC <> "" Then API_PRINT_NORMAL("ARC: " & inObj.Var_PRINT_ARC)

            API_PRINT_NORMAL_Enter()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474224764" & vbNewLine & ex.ToString)

            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

#End Region


#Region "MAIN_PRINT_DJELATNIK_PROMET"
    ''' <summary>
    ''' Prints one employee's turnover for in_OBJ.SelectedDay: the grand total and cash deposit,
    ''' then up to three payment-type sections taken from three DataTables. Each section is skipped
    ''' entirely when its table has no rows.
    ''' </summary>
    Public Sub MAIN_PRINT_DJELATNIK_PROMET(in_OBJ As cls_izvj_Fin_DJELATNIK)
        Try
            StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))


            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PROMET_DJELATNIK)
            API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & in_OBJ.SelectedDay.ToString("dd.MM.yyyy"))

            API_PRINT_NORMAL_Enter()


            API_PRINT_NORMAL_Centered(str_PRINT_DJELATNIK_NAME)
            API_PRINT_BOLD_1_Centered(in_OBJ.Djelatnik_Name)


            ' tot_TOTAL and DnevniPolog are taken as computed on in_OBJ. No total is rebuilt from
            ' the table rows.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, in_OBJ.tot_TOTAL.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_POLOG_GOTOVINE, in_OBJ.DnevniPolog.ToString("####,##0.00"))


            ' The main payment-method table prints without a caption, separated from the totals
            ' only by two blank lines.
            If in_OBJ.Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows.Count = 0 Then
            Else
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Enter()

                Dim indx As Integer
                For indx = 0 To in_OBJ.Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows.Count - 1
                    Dim ukupno As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows(indx)("TOTAL"))
                    Dim np_name As String = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows(indx)("np_name"))
                    ' Only this section drops rows whose TOTAL is zero. The detail and system
                    ' sections below print every row, zeros included.
                    If ukupno <> 0 Then API_PRINT_NORMAL_LeftAndRight_Smart(np_name, ukupno.ToString("####,##0.00"))
                Next
            End If

            If in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count = 0 Then
            Else
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Enter()

                API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_VRSTAMA_PLACANJA)
                API_PRINT_NORMAL_Enter()

                Dim indx As Integer
                For indx = 0 To in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count - 1
                    Dim ukupno As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(indx)("TOTAL"))
                    Dim np_name As String = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(indx)("np_name"))

                    ' Rows print in table order, under the caption line printed above.
                    API_PRINT_NORMAL_LeftAndRight_Smart(np_name, ukupno.ToString("####,##0.00"))
                Next
            End If


            If in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count = 0 Then
            Else
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Enter()

                API_PRINT_NORMAL_Centered(str_PRINT_UKUPNO_PO_SYS_PLACANJIMA)
                API_PRINT_NORMAL_Enter()
                Dim indx As Integer
                For indx = 0 To in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count - 1
                    Dim ukupno As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(indx)("TOTAL"))
                    ' This table supplies its label from sypl_name_long rather than np_name, but
                    ' it still goes into the same left column.
                    Dim np_name As String = mod_convert_data_DB_To_APP_Get_TEXT(in_OBJ.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(indx)("sypl_name_long"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(np_name, ukupno.ToString("####,##0.00"))
                Next
            End If


            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' This method uses its own log tag, distinct from the 2Pay methods, and still closes
            ' the interface.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4742447626" & vbNewLine & ex.ToString)

            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub
#End Region

#Region "KPD_SIFRARNIK_ARTIKLI"
    ''' <summary>
    ''' Prints the article list from InObj.Artikli_KPD_Sifre_DView, one line per article with its
    ''' name on the left and its KPD code on the right, preceded by counts of articles with and
    ''' without a code.
    ''' </summary>
    Public Sub MAIN_PRINT_REST_KPD_SIFRARNIK_ARTIKLI(InObj As cls_osn_ARTIKAL_KPD_List)
        Try
            StartOption_PRINT_INTERFACE_OPEN()

            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_KPD_SIFRARNIK)

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_ARTIKLI)

            ' Both counts are precomputed fields on InObj. The multiline centered helper is used
            ' because the caption plus the number may be wider than one line.
            API_PRINT_NORMAL_Multiline_Centered(str_PRINT_BR_ARTIKALA_SA_KPD_SIFROM & " " & InObj.Var_Count_ARTIKLI_Sa_KPD_Sifrom)
            API_PRINT_NORMAL_Multiline_Centered(str_PRINT_BR_ARTIKALA_BEZ_KPD_SIFRE & " " & InObj.Var_Count_ARTIKLI_Bez_KPD_Sifre)


            ' This count is the number of rows in the view being printed.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_STAVKI_U_LISTI & " " & InObj.Artikli_KPD_Sifre_DView.Count)
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            If InObj.Artikli_KPD_Sifre_DView.Count = 0 Then
            Else
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_ARTIKAL, str_PRINT_GR_HEAD_KPD_SIFRA)
                API_PRINT_NORMAL_Line_Full()

                Dim indx As Integer = 0
                Do Until indx >= InObj.Artikli_KPD_Sifre_DView.Count
                    Dim ar_naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Artikli_KPD_Sifre_DView(indx)("ar_naziv"))
                    Dim ar_kpd_sifra As String = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Artikli_KPD_Sifre_DView(indx)("ar_kpd_sifra"))
                    ' An empty or missing code prints as "-" so that the right column is never
                    ' blank and articles without a code stand out.
                    If ar_kpd_sifra = "" Then ar_kpd_sifra = "-"
                    API_PRINT_NORMAL_LeftAndRight_Smart(ar_naziv, ar_kpd_sifra)
                    indx = indx + 1
                Loop
            End If

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' Logs under this method's own tag, then closes the interface just like the success
            ' path.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("475674743" & vbNewLine & ex.ToString)

            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub
#End Region


End Class
