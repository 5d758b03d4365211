' Prints the RUC report for the warehouse inside the usual print frame of open, reset, optional
' logo, header and print time. It then prints any active filters, the sort description, the count,
' and one line per article with its RUC value, followed by the totals. The input object carries
' the query filters, the already sorted result view and the precomputed totals; this method only
' formats them and sums nothing itself. Any exception is logged and the print interface closed.
Partial Public Class cls_print_PRINTER_POS


    Public Sub MAIN_PRINT_SKLADISTE_RUC(ByVal InObj As cls_sklad_REPORT_Ruc)
        Try

            Dim str_naziv As String
            Dim db_ruc As Double
            Dim int_counter As Integer = 0

            StartOption_PRINT_INTERFACE_OPEN()

            '=== RESET 
            API_PRINT_RESET()

            '=== IMAGE: LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            '=== HEADER
            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_RUC_IZVJESTAJ)

            '=== FILTER: GRUPA ARTIKALA
            If InObj.Query_Obj.var_GrupaArtikala_ID <> -1 Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GRUPA_ARTIKALA, InObj.Query_Obj.var_GrupaArtikala_Name)
            End If

            '=== FILTER: ARTIKAL
            If InObj.Query_Obj.var_Artikal_ID <> -1 Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ARTIKAL, InObj.Query_Obj.var_Artikal_Name)
            End If

            '=== NAZIV SORT BY
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & CStr(InObj.Result_DView.Count))

            ' Unlike in the activity log, the column header and frame lines print even when the
            ' view is empty.
            API_PRINT_NORMAL_Line_Full()

            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_ARTIKAL, str_PRINT_GR_HEAD_RUC)

            API_PRINT_NORMAL_Line_Full()

            '=== PRINT: ARTIKLI
            For int_counter = 0 To InObj.Result_DView.Count - 1

                ' Each row must contain ar_naziv and rest_ukupno_ruc; rows print in view order.
                str_naziv = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView(int_counter)("ar_naziv"))
                db_ruc = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView(int_counter)("rest_ukupno_ruc"))

                ' The pattern groups thousands and always shows two decimals, using the current
                ' culture's separators; for example 1234.5 prints as 1,234.50 under an English
                ' culture and 0.004 as 0.00.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_naziv, db_ruc.ToString("####,##0.00"))
            Next

            API_PRINT_NORMAL_Line_Full()

            '=== FOOTER
            API_PRINT_NORMAL_Enter()
            ' The totals are taken as stored in InObj, not summed from the rows above, so they
            ' depend on how the report object computed them.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_POPUST_MPC, InObj.UKUPNO_popust_mpc.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_NABAVA_VPC, InObj.UKUPNO_nabava_vpc.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_PRODAJA_VPC, InObj.UKUPNO_prodaja_vpc.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_PRODAJA_MPC, InObj.UKUPNO_prodaja_mpc.ToString("####,##0.00"))
            ' The RUC total is the only bold line, which sets it apart from the other totals.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UK_RUC, InObj.UKUPNO_ruc.ToString("####,##0.00"))

            '=== FOOTER: DORLAVIO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_DORLAVIO)
            End If

            '=== ENTER i FEED
            API_PRINT_NORMAL_Enter_Feed()

            '=== REZAC
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            mod_log_ErrorFileWrite("476550011" & ControlChars.NewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

End Class
