' Prints two warehouse list reports on a receipt printer, one for a cls_sklad_INVENTURA_List and
' one for a cls_sklad_ZPC_List, each ending in totals and per-tax recap tables. Both methods
' follow the same order: open the print interface, reset, optional logo, shared header, optional
' print time, caption and period line, one block per row of the result view, totals, recap tables,
' optional footer, feed and cut, then close. Column layout switches between three and two columns
' on the v_U_Sustavu_PDV setting, so headers and rows must stay in step. Any exception is logged
' and the interface is closed in the catch block.
Imports System.ServiceProcess
Imports System.Drawing.Printing


Partial Public Class cls_print_PRINTER_POS

    ''' <summary>
    ''' Prints the INVENTURA list from InObj: one entry per row of Result_DView, then found totals
    ''' and difference totals, then the two tax recap tables when v_U_Sustavu_PDV is set. InObj is
    ''' only read here, so its views and total properties must already be filled before the call.
    ''' </summary>
    Sub MAIN_PRINT_SKLADISTE_LISTA_INVENTURA(ByVal InObj As cls_sklad_INVENTURA_List)

        Try

            ' A single row index is shared by the row loop and both recap loops; each For sets it
            ' back to zero before use.
            Dim v_ST As Integer = 0

            'printer init settings
            StartOption_PRINT_INTERFACE_OPEN()
            ' Reset is issued before any content, so the logo, header and every later line start
            ' from the state it sets.
            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                Call API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_INVENTURA)
            ' A period line with start and end dates is printed only when IsAll is false; when it
            ' is true the dates are not printed and str_PRINT_SVI_DOKUMENTI is printed instead.
            If InObj.IsAll = False Then
                API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.StartDate.ToString("dd.MM.yyyy") & "-" & InObj.EndDate.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_NORMAL_Centered(str_PRINT_SVI_DOKUMENTI)
            End If
            ' The count is the number of rows in Result_DView, so an empty list prints 0 here and
            ' skips the table below.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_INVENTURA_U_LISTI & " " & CStr(InObj.Result_DView.Count))

            Dim v_broj As Integer
            Dim v_datetime As Date
            Dim vpc_var As Double
            Dim pdv_var As Double
            Dim mpc_var As Double

            ' The table, with its header and rules, prints only when there are rows; the totals
            ' further down print either way.
            If InObj.Result_DView.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ, str_PRINT_GR_HEAD_NADNEVAK)
                ' The header layout must match the row layout in the loop: three columns including
                ' the tax column when v_U_Sustavu_PDV is set, otherwise two.
                If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                    API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_RAZ_VPC, str_PRINT_GR_HEAD_RAZ_PDV, str_PRINT_GR_HEAD_RAZ_MPC)
                Else
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_RAZ_VPC, str_PRINT_GR_HEAD_RAZ_MPC)
                End If
                API_PRINT_NORMAL_Line_Full()

                ' Each row prints as a number-and-date line, then an amounts line, then a blank
                ' line.
                For v_ST = 0 To InObj.Result_DView.Count - 1

                    v_broj = mod_convert_data_DB_To_APP_Get_INTEGER(InObj.Result_DView(v_ST)("iz_broj"))
                    ' The date and the three amounts are read through the text converter and then
                    ' converted implicitly by Visual Basic to Date and Double, so parsing follows
                    ' the current culture.
                    v_datetime = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView(v_ST)("iz_datetime"))
                    vpc_var = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView(v_ST)("iz_vpc"))
                    pdv_var = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView(v_ST)("iz_pdv"))
                    mpc_var = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView(v_ST)("iz_mpc"))

                    API_PRINT_NORMAL_LeftAndRight_Smart(v_broj, v_datetime.ToString("dd.MM.yyyy"))
                    If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                        ' Amounts are grouped with two decimals; for example 1234.5 prints as
                        ' 1,234.50 under a culture with comma grouping and dot decimals, and 0
                        ' prints as 0.00.
                        API_PRINT_NORMAL_3_Columns(vpc_var.ToString("####,##0.00"), pdv_var.ToString("####,##0.00"), mpc_var.ToString("####,##0.00"))
                    Else
                        API_PRINT_NORMAL_LeftAndRight_Smart(vpc_var.ToString("####,##0.00"), mpc_var.ToString("####,##0.00"))
                    End If
                    API_PRINT_NORMAL_Enter()
                Next
                API_PRINT_NORMAL_Line_Full()

            End If

            API_PRINT_NORMAL_Enter()

            'ukupne vrijednosti zaduzenje
            API_PRINT_NORMAL_Centered(str_PRINT_UKUPNE_ZATECENE_VRIJEDNOSTI)
            ' Found totals come from properties already computed on InObj, not from summing the
            ' printed rows, so they print even when the table above is empty.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_POV_NAK, InObj.Count_Zateceno_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_PO_NAB_VPC, InObj.Count_Zateceno_Nabava_OSNOVICA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Count_Zateceno_Zaduzenje_OSNOVICA.ToString("####,##0.00"))
            ' When v_U_Sustavu_PDV is off the tax line is left out and only the other lines and
            ' the bold total remain.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Count_Zateceno_Zaduzenje_PDV.ToString("####,##0.00"))
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Count_Zateceno_Zaduzenje_UKUPNO.ToString("####,##0.00"))

            API_PRINT_NORMAL_Enter()

            'ukupne vrijednosti razlike
            API_PRINT_NORMAL_Centered(str_PRINT_UKUPNE_VRIJEDNOSTI_RAZLIKE)
            ' Difference totals repeat the found-totals order and use the same rule for the tax
            ' line, so both blocks line up on paper.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_POV_NAK, InObj.Count_Razlika_Count_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_PO_NAB_VPC, InObj.Count_Razlika_Nabava_OSNOVICA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Count_Razlika_Zaduzenje_OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Count_Razlika_Zaduzenje_PDV.ToString("####,##0.00"))
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Count_Razlika_Zaduzenje_UKUPNO.ToString("####,##0.00"))

            'REKAP RAZLIKE NABAVA
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' A recap table needs v_U_Sustavu_PDV and at least one row; each row supplies a
                ' tax name, base and amount from the gpdv_name, OSNOVICA and PDV columns.
                If InObj.Rekap_Poreza_Razlika_NABAVA_DView.Count <> 0 Then

                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_REKAP_POREZA_NABAVA)
                    API_PRINT_NORMAL_Line_Full()

                    API_PRINT_NORMAL_3_Columns(str_PRINT_POREZ_NAZIV, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)
                    Dim gpdv_naziv As String = ""
                    Dim gpdv_osnovica As Double = 0
                    Dim gpdv_pdv As Double = 0
                    For v_ST = 0 To InObj.Rekap_Poreza_Razlika_NABAVA_DView.Count - 1
                        gpdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekap_Poreza_Razlika_NABAVA_DView(v_ST)("gpdv_name"))
                        ' Recap amounts are read with the Double converter directly, unlike the
                        ' list rows, which go through the text converter.
                        gpdv_osnovica = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_Razlika_NABAVA_DView(v_ST)("OSNOVICA"))
                        gpdv_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_Razlika_NABAVA_DView(v_ST)("PDV"))
                        API_PRINT_NORMAL_3_Columns(gpdv_naziv, gpdv_osnovica.ToString("####,##0.00"), gpdv_pdv.ToString("####,##0.00"))
                    Next

                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            'REKAP RAZLIKE ZADUZENJE
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' This second recap repeats the first one's layout but reads
                ' Rekap_Poreza_Razlika_ZADUZENJE_DView and prints its own caption.
                If InObj.Rekap_Poreza_Razlika_ZADUZENJE_DView.Count <> 0 Then

                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_REKAP_POREZA_ZADUZENJE)
                    API_PRINT_NORMAL_Line_Full()

                    API_PRINT_NORMAL_3_Columns(str_PRINT_POREZ_NAZIV, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)
                    Dim gpdv_naziv As String = ""
                    Dim gpdv_osnovica As Double = 0
                    Dim gpdv_pdv As Double = 0
                    For v_ST = 0 To InObj.Rekap_Poreza_Razlika_ZADUZENJE_DView.Count - 1
                        gpdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekap_Poreza_Razlika_ZADUZENJE_DView(v_ST)("gpdv_name"))
                        gpdv_osnovica = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_Razlika_ZADUZENJE_DView(v_ST)("OSNOVICA"))
                        gpdv_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_Razlika_ZADUZENJE_DView(v_ST)("PDV"))
                        API_PRINT_NORMAL_3_Columns(gpdv_naziv, gpdv_osnovica.ToString("####,##0.00"), gpdv_pdv.ToString("####,##0.00"))
                    Next

                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            ' The footer line is optional and is preceded by a blank line only when it prints.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then

                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)

            End If

            ' Feed and cut come after all content; if an exception occurs earlier, neither is
            ' reached and the receipt is not cut by this method.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()
            'end printer



            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' On failure the exception text is written to the error log and the interface is
            ' closed, mirroring the close at the end of the normal path.
            mod_log_ErrorFileWrite("4563245324555" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try


    End Sub


    ''' <summary>
    ''' Prints the ZPC list from InObj in the same order as the INVENTURA list, but with DateStart
    ''' and DateEnd for the period, pcz_ columns for rows, a single block of totals and a single
    ''' recap from Rekap_Poreza_ZADUZENJE_FULL_DView.
    ''' </summary>
    Sub MAIN_PRINT_SKLADISTE_LISTA_ZPC(ByVal InObj As cls_sklad_ZPC_List)

        Try

            Dim v_ST As Integer = 0

            'printer init settings
            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                Call API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_ZPC)
            If InObj.IsAll = False Then
                API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.DateStart.ToString("dd.MM.yyyy") & "-" & InObj.DateEnd.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_NORMAL_Centered(str_PRINT_SVI_DOKUMENTI)
            End If
            ' The count is the number of rows in Result_DView; zero rows skip the table but still
            ' print the totals.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_STAVKI_U_LISTI & " " & CStr(InObj.Result_DView.Count))

            Dim v_broj As Integer
            Dim v_datetime As Date
            Dim vpc_var As Double
            Dim pdv_var As Double
            Dim mpc_var As Double

            If InObj.Result_DView.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ, str_PRINT_GR_HEAD_NADNEVAK)
                If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                    API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_ZADUZENJE_VPC, str_PRINT_GR_HEAD_ZADUZENJE_PDV, str_PRINT_GR_HEAD_ZADUZENJE_MPC)
                Else
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_ZADUZENJE_VPC, str_PRINT_GR_HEAD_ZADUZENJE_MPC)
                End If
                API_PRINT_NORMAL_Line_Full()

                For v_ST = 0 To InObj.Result_DView.Count - 1

                    ' The same converters as the INVENTURA rows are used, so dates and amounts
                    ' from the text converter depend on implicit conversion and the current
                    ' culture.
                    v_broj = mod_convert_data_DB_To_APP_Get_INTEGER(InObj.Result_DView(v_ST)("pcz_broj"))
                    v_datetime = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView(v_ST)("pcz_nadnevak"))
                    vpc_var = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView(v_ST)("pcz_zaduzenje_vpc"))
                    pdv_var = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView(v_ST)("pcz_zaduzenje_pdv"))
                    mpc_var = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView(v_ST)("pcz_zaduzenje_mpc"))

                    API_PRINT_NORMAL_LeftAndRight_Smart(v_broj, v_datetime.ToString("dd.MM.yyyy"))
                    If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                        ' The same two-decimal grouped format is used for all three amounts, so a
                        ' row of 100, 25 and 125 prints as 100.00, 25.00 and 125.00.
                        API_PRINT_NORMAL_3_Columns(vpc_var.ToString("####,##0.00"), pdv_var.ToString("####,##0.00"), mpc_var.ToString("####,##0.00"))
                    Else
                        API_PRINT_NORMAL_LeftAndRight_Smart(vpc_var.ToString("####,##0.00"), mpc_var.ToString("####,##0.00"))
                    End If
                    API_PRINT_NORMAL_Enter()
                Next

            End If

            ' Unlike the INVENTURA list, this rule is outside the row check, so it prints even for
            ' an empty list and separates the header from the totals.
            API_PRINT_NORMAL_Line_Full()

            'Ukupne vrijednosti zaduzenja
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_VPC, InObj.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_PDV, InObj.Count_Zaduzenje_PDV.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_MPC, InObj.Count_Zaduzenje_UKUPNO.ToString("####,##0.00"))

            'REKAP ZADUZENJE
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' The recap prints only when v_U_Sustavu_PDV is set and the recap view has rows,
                ' with tax name, base and amount in three columns.
                If InObj.Rekap_Poreza_ZADUZENJE_FULL_DView.Count <> 0 Then

                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_REKAP_POREZA_ZADUZENJE)
                    API_PRINT_NORMAL_Line_Full()

                    API_PRINT_NORMAL_3_Columns(str_PRINT_POREZ_NAZIV, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)
                    Dim gpdv_naziv As String = ""
                    Dim gpdv_osnovica As Double = 0
                    Dim gpdv_pdv As Double = 0
                    For v_ST = 0 To InObj.Rekap_Poreza_ZADUZENJE_FULL_DView.Count - 1
                        gpdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekap_Poreza_ZADUZENJE_FULL_DView(v_ST)("gpdv_name"))
                        gpdv_osnovica = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_ZADUZENJE_FULL_DView(v_ST)("OSNOVICA"))
                        gpdv_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_ZADUZENJE_FULL_DView(v_ST)("PDV"))
                        API_PRINT_NORMAL_3_Columns(gpdv_naziv, gpdv_osnovica.ToString("####,##0.00"), gpdv_pdv.ToString("####,##0.00"))
                    Next

                    API_PRINT_NORMAL_Line_Full()
                End If
            End If


            ' The optional footer follows the recap, and a blank line precedes it only when it
            ' prints.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then

                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)

            End If

            ' The cut is the last printed step; the interface close after it is repeated in the
            ' catch block so it also runs on failure.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()
            'end printer

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Any exception is logged with its full text and the print interface is closed, so a
            ' failed print does not leave it open from this method.
            mod_log_ErrorFileWrite("4563245324555" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try


    End Sub


End Class
