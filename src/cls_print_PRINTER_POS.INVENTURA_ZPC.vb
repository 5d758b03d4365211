' Prints two kinds of warehouse document on a receipt printer: an inventory record with per-item
' quantity differences, and a record of item price changes with old and new retail prices. Both
' methods run the same sequence of printer calls: open the interface, reset, optional logo, shared
' header, optional print time, title and document fields, the item list read row by row from the
' item's data view, totals, and, when the VAT flag is set, tax recap tables. They end with a
' footer, paper feed and cut, then close the interface. Layout choices come from global
' configuration objects, and any exception is logged under a fixed code before the interface is
' closed.
Partial Public Class cls_print_PRINTER_POS

    ''' <summary>
    ''' Prints one inventory record from InObj. It reads InObj's result view and both recap views,
    ''' plus its precomputed found and difference totals, so InObj must already have these filled
    ''' before the call.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_INVENTURA(ByVal InObj As cls_sklad_INVENTURA_Item)
        Try

            Dim var_i_artikl_name As String
            Dim var_i_artikl_kolicina As Double
            Dim var_i_artikl_tot_osnovica As Double
            Dim var_i_artikl_tot_pdv As Double
            Dim var_i_artikl_tot_ukupno As Double

            ' A single counter is shared by the item loop and both recap loops; each loop resets
            ' it in its For header.
            Dim i As Integer = 0

            ' Opening comes before every API_PRINT call. The Catch block closes again, so the
            ' interface is released even when a later call throws.
            Call StartOption_PRINT_INTERFACE_OPEN()

            Call API_PRINT_RESET()

            'SHOW LOGO IMAGE
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            'PRINT HEADER
            Call MAIN_Print_HEADER()
            '-------

            'print bill time
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' Uses the current clock at printing time, not the document date, which is printed
                ' separately below.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            '-----------------------
            'PRINT TITLE

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_INVENTURA)
            API_PRINT_NORMAL_Enter()

            'inventura broj
            API_PRINT_NORMAL(str_PRINT_BROJ_INVENTURE & " " & InObj.Broj)
            API_PRINT_NORMAL(str_PRINT_NADNEVAK & " " & InObj.Nadnevak.ToString("dd.MM.yyyy HH:mm"))
            ' The remark line is left out entirely when the remark text is empty.
            If InObj.Napomena.ToString <> "" Then
                API_PRINT_NORMAL(str_PRINT_NAPOMENA & " " & InObj.Napomena)
            End If

            'print SORT BY
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            'print header BR ARTIKALA
            API_PRINT_NORMAL_Enter()
            ' The count is printed even when it is zero; in that case the column headers and item
            ' rows below are skipped.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & InObj.Result_DView.Count)

            'PRINT ARTIKLI from grid
            If InObj.Result_DView.Count <> 0 Then
                'artikli caption------
                API_PRINT_NORMAL_Line_Full()
                ' Each item takes two printed rows. The first holds the name and quantity
                ' difference, and the second holds the value columns.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_ARTIKAL, str_PRINT_GR_HEAD_KOL_RAZLIKA)
                ' The same VAT flag decides both the header and each item row, so the column count
                ' matches. Three columns are base, VAT and total; without VAT only base and total
                ' are shown.
                If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                    API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_TOT_VPC, str_PRINT_GR_HEAD_TOT_PDV, str_PRINT_GR_HEAD_TOT_MPC)
                Else
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_TOT_VPC, str_PRINT_GR_HEAD_TOT_MPC)
                End If
                API_PRINT_NORMAL_Line_Full()

                ' Rows are read by index in the view's current order, so the view's sort decides
                ' the print order. The sort description above documents that order.
                For i = 0 To InObj.Result_DView.Count - 1
                    var_i_artikl_name = (mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView.Item(i)("ar_naziv")))
                    ' Quantities are formatted with three decimals, e.g. 1234.5 gives "1,234.500"
                    ' and 0.25 gives "0.250". Group and decimal separators follow the current
                    ' culture.
                    var_i_artikl_kolicina = ((mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(i)("is_kol_razlika"))))
                    var_i_artikl_tot_osnovica = ((mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(i)("is_tot_osnovica"))))
                    var_i_artikl_tot_pdv = ((mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(i)("is_tot_pdv"))))
                    var_i_artikl_tot_ukupno = ((mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(i)("is_tot_ukupno"))))

                    API_PRINT_NORMAL_LeftAndRight_Smart(var_i_artikl_name, var_i_artikl_kolicina.ToString("####,##0.000"))
                    If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                        ' Amounts use two decimals with grouping, e.g. 1234.5 gives "1,234.50".
                        API_PRINT_NORMAL_3_Columns(var_i_artikl_tot_osnovica.ToString("####,##0.00"), var_i_artikl_tot_pdv.ToString("####,##0.00"), var_i_artikl_tot_ukupno.ToString("####,##0.00"))
                    Else
                        API_PRINT_NORMAL_LeftAndRight_Smart(var_i_artikl_tot_osnovica.ToString("####,##0.00"), var_i_artikl_tot_ukupno.ToString("####,##0.00"))
                    End If

                    ' A blank line after each item keeps one item's two rows apart from the next.
                    API_PRINT_NORMAL_Enter()
                Next
                API_PRINT_NORMAL_Line_Full()
            End If
            API_PRINT_NORMAL_Enter()

            'print UKUPNE VRIJEDNOSTI ZATECENO
            API_PRINT_NORMAL_Centered(str_PRINT_UKUPNE_ZATECENE_VRIJEDNOSTI)
            ' In the found-value block, only the VAT line depends on the flag. The refund,
            ' purchase base, base and bold total lines are always printed.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_POV_NAK, InObj.Count_Zateceno_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_PO_NAB_VPC, InObj.Count_Zateceno_Nabava_OSNOVICA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Count_Zateceno_Zaduzenje_OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Count_Zateceno_Zaduzenje_PDV.ToString("####,##0.00"))
            End If

            ' The total is printed in bold, which sets it apart from the lines above.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Count_Zateceno_Zaduzenje_UKUPNO.ToString("####,##0.00"))
            '-------------------
            API_PRINT_NORMAL_Enter()

            'print UKUPNE VRIJEDNOSTI RAZLIKE
            API_PRINT_NORMAL_Centered(str_PRINT_UKUPNE_VRIJEDNOSTI_RAZLIKE)
            ' The difference block uses the same labels and order as the found block but reads the
            ' difference totals.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_POV_NAK, InObj.Count_Razlika_Count_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_PO_NAB_VPC, InObj.Count_Razlika_Nabava_OSNOVICA.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Count_Razlika_Zaduzenje_OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Count_Razlika_Zaduzenje_PDV.ToString("####,##0.00"))
            End If
            Call API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Count_Razlika_Zaduzenje_UKUPNO.ToString("####,##0.00"))
            '-------------------

            'ISPIS POREZA NA NABAVI
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' The purchase tax recap is printed only when the VAT flag is set and the view has
                ' rows. Otherwise no heading or separator lines appear for it.
                If InObj.Rekap_Poreza_Razlika_NABAVA_FULL_DView.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_REKAP_POREZA_NABAVA)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(str_PRINT_POREZ_NAZIV, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)
                    ' Declared inside the If block, so they are scoped to it; the next recap block
                    ' can declare the same names.
                    Dim var_i_BILL_NADBART_NAZIV As String
                    Dim var_i_BILL_NADBART_OSNOVICA As Double
                    Dim var_i_BILL_NADBART_IZNOS As Double

                    For i = 0 To InObj.Rekap_Poreza_Razlika_NABAVA_FULL_DView.Count - 1
                        var_i_BILL_NADBART_NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekap_Poreza_Razlika_NABAVA_FULL_DView.Item(i)("gpdv_name"))
                        ' Each recap row must have the columns gpdv_name, OSNOVICA and PDV. Values
                        ' pass through the shared converters, like the item columns do.
                        var_i_BILL_NADBART_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_Razlika_NABAVA_FULL_DView.Item(i)("OSNOVICA"))
                        var_i_BILL_NADBART_IZNOS = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_Razlika_NABAVA_FULL_DView.Item(i)("PDV"))

                        API_PRINT_NORMAL_3_Columns(var_i_BILL_NADBART_NAZIV, var_i_BILL_NADBART_OSNOVICA.ToString("####,##0.00"), var_i_BILL_NADBART_IZNOS.ToString("####,##0.00"))
                    Next

                    API_PRINT_NORMAL_Line_Full()
                End If
            End If
            '-------------------
            'ISPIS POREZA NA ZADUZENJE
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' The second recap has the same layout but reads the ZADUZENJE recap view, and it
                ' is checked separately, so either table can appear without the other.
                If InObj.Rekap_Poreza_Razlika_ZADUZENJE_FULL_DView.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_REKAP_POREZA_ZADUZENJE)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(str_PRINT_POREZ_NAZIV, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)
                    Dim var_i_BILL_NADBART_NAZIV As String
                    Dim var_i_BILL_NADBART_OSNOVICA As Double
                    Dim var_i_BILL_NADBART_IZNOS As Double

                    For i = 0 To InObj.Rekap_Poreza_Razlika_ZADUZENJE_FULL_DView.Count - 1
                        var_i_BILL_NADBART_NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekap_Poreza_Razlika_ZADUZENJE_FULL_DView.Item(i)("gpdv_name"))
                        var_i_BILL_NADBART_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_Razlika_ZADUZENJE_FULL_DView.Item(i)("OSNOVICA"))
                        var_i_BILL_NADBART_IZNOS = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_Razlika_ZADUZENJE_FULL_DView.Item(i)("PDV"))

                        API_PRINT_NORMAL_3_Columns(var_i_BILL_NADBART_NAZIV, var_i_BILL_NADBART_OSNOVICA.ToString("####,##0.00"), var_i_BILL_NADBART_IZNOS.ToString("####,##0.00"))
                    Next

                    API_PRINT_NORMAL_Line_Full()
                End If
            End If
            '-------------------
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                ' The footer line is optional. It is printed only when its layout flag is set,
                ' after all recaps.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            'PRINT SOME MORE ENTER for the clean print
            Call API_PRINT_NORMAL_Enter_Feed()

            '-rez
            Call API_PRINT_REZAC()

            ' The interface closes only after feed and cut, so the whole document is sent before
            ' release.
            Call StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' The log entry holds a fixed code and the full exception text. Anything already sent
            ' to the printer stays printed, and no feed or cut follows.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("565652425644" & vbNewLine & ex.ToString)
            Call StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints one price-change record from InObj: per-item old and new retail price, stock quantity
    ''' and charge amount, then charge totals and an optional tax recap. The call order matches the
    ''' inventory method.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_ZPC(ByVal InObj As cls_sklad_ZPC_Item)
        Try
            Dim var_i_artikl_name As String
            Dim var_i_artikl_OldPrice As Double
            Dim var_i_artikl_NewPrice As Double
            Dim var_i_artikl_kolicina As Double
            Dim var_i_artikl_zaduzenje As Double

            Dim i As Integer = 0

            Call StartOption_PRINT_INTERFACE_OPEN()

            Call API_PRINT_RESET()

            'SHOW LOGO IMAGE
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            'PRINT HEADER
            Call MAIN_Print_HEADER()
            '-------

            'print bill time
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' Current time at printing, apart from the document's own date and time printed
                ' below.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            '-----------------------
            'PRINT TITLE

            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_ZPC)
            API_PRINT_NORMAL_Enter()

            'ZPC broj
            API_PRINT_NORMAL(str_PRINT_BROJ_ZPC & " " & InObj.Broj)
            API_PRINT_NORMAL(str_PRINT_NADNEVAK & " " & InObj.NadnevakVrijeme.ToString("dd.MM.yyyy HH:mm"))
            API_PRINT_NORMAL(str_PRINT_OPIS & " " & InObj.Opis)

            ' A Dokument_ID of -1 marks a record without a linked document, and then the document
            ' number line is left out.
            If Not InObj.Dokument_ID = -1 Then
                API_PRINT_NORMAL(str_PRINT_BROJ_DOKUMENTA & " " & InObj.Dokument_Broj)
            End If

            'print SORT BY
            API_PRINT_NORMAL_Enter()
            ' The sort description tells the reader which order the rows below follow.
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            'print header BR ARTIKALA
            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & InObj.Result_DView.Count)

            'PRINT ARTIKLI from grid
            If InObj.Result_DView.Count <> 0 Then

                'artikli caption------
                API_PRINT_NORMAL_Line_Full()
                ' Each item takes two rows: name with old and new price, then quantity and charge
                ' amount right-aligned beneath.
                API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_ARTIKAL, str_PRINT_GR_HEAD_OLD_MPC, str_PRINT_GR_HEAD_NEW_MPC)
                API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_KOLICINA, str_PRINT_GR_HEAD_ZADUZENJE_MPC)
                API_PRINT_NORMAL_Line_Full()

                For i = 0 To InObj.Result_DView.Count - 1
                    var_i_artikl_name = (mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView.Item(i)("ar_naziv")))
                    var_i_artikl_OldPrice = (mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(i)("pcs_ar_old_price_mpc")))
                    var_i_artikl_NewPrice = (mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(i)("pcs_ar_new_price_mpc")))
                    ' Stock quantity uses three decimals, e.g. 12 gives "12.000". The prices and
                    ' charge amount use two.
                    var_i_artikl_kolicina = (mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(i)("pcs_ar_kolicina_skladiste")))
                    var_i_artikl_zaduzenje = (mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(i)("pcs_ar_zaduzenje_mpc")))

                    API_PRINT_NORMAL_3_Columns(var_i_artikl_name, var_i_artikl_OldPrice.ToString("####,##0.00"), var_i_artikl_NewPrice.ToString("####,##0.00"))
                    ' Right-aligned, so the quantity and charge amount line up under the price
                    ' columns above.
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(var_i_artikl_kolicina.ToString("####,##0.000"), var_i_artikl_zaduzenje.ToString("####,##0.00"))
                    ' Blank line between items.
                    API_PRINT_NORMAL_Enter()
                Next

                API_PRINT_NORMAL_Line_Full()
            End If
            API_PRINT_NORMAL_Enter()

            'print UKUPNE VRIJEDNOSTI ZADUZENJE
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_VPC, InObj.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00"))
            ' The base and retail totals are always printed; only the VAT total depends on the
            ' flag.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_PDV, InObj.Count_Zaduzenje_PDV.ToString("####,##0.00"))
            End If
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_MPC, InObj.Count_Zaduzenje_UKUPNO.ToString("####,##0.00"))

            'ISPIS POREZA NA ZADUZENJE
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' Only one recap table exists here, and it is printed only under the VAT flag with
                ' a non-empty view.
                If InObj.Rekap_Poreza_ZADUZENJE_DView.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_REKAP_POREZA_ZADUZENJE)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(str_PRINT_POREZ_NAZIV, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)
                    Dim var_i_BILL_NADBART_NAZIV As String
                    Dim var_i_BILL_NADBART_OSNOVICA As Double
                    Dim var_i_BILL_NADBART_IZNOS As Double

                    For i = 0 To InObj.Rekap_Poreza_ZADUZENJE_DView.Count - 1
                        ' Reads the same column names as the inventory recaps, so all recap views
                        ' must expose gpdv_name, OSNOVICA and PDV.
                        var_i_BILL_NADBART_NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekap_Poreza_ZADUZENJE_DView.Item(i)("gpdv_name"))
                        var_i_BILL_NADBART_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_ZADUZENJE_DView.Item(i)("OSNOVICA"))
                        var_i_BILL_NADBART_IZNOS = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_ZADUZENJE_DView.Item(i)("PDV"))

                        API_PRINT_NORMAL_3_Columns(var_i_BILL_NADBART_NAZIV, var_i_BILL_NADBART_OSNOVICA.ToString("####,##0.00"), var_i_BILL_NADBART_IZNOS.ToString("####,##0.00"))
                    Next

                    API_PRINT_NORMAL_Line_Full()
                End If
            End If
            '-------------------

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                ' Same optional footer as the inventory record, printed before the feed and cut.
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            'PRINT SOME MORE ENTER for the clean print
            Call API_PRINT_NORMAL_Enter_Feed()

            '-rez
            Call API_PRINT_REZAC()

            ' Closing only after the cut mirrors the inventory method.
            Call StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' Logs under the same fixed code as the inventory method, so a log entry alone does
            ' not show which document failed; the exception's stack trace does.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("565652425644" & vbNewLine & ex.ToString)
            Call StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

End Class
