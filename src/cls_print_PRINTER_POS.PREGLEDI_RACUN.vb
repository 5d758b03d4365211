' Prints one invoice object as a receipt on a POS printer, with the whole layout laid out top to
' bottom inside a single method of the partial class. The method first works out the fiscalization
' type and builds the QR image. It then opens the print interface and resets the printer, and
' emits the logo, header, buyer, invoice data, item table, totals, tax table, payment split,
' fiscal codes, QR code and footer texts. It finishes with feed, cut and the optional cash drawer.
' Layout choices come from the shared configuration objects (varConfig_IZGLED_RACUNA,
' varConfig_LICENCE_WORK, varConfig_KASA_INFO), and label texts come from the str_PRINT_ strings.
' Every API_PRINT call sits between StartOption_PRINT_INTERFACE_OPEN and
' StartOption_PRINT_INTERFACE_CLOSE, and the close also runs in the Catch block.
Imports System.Drawing.Printing


Partial Public Class cls_print_PRINTER_POS

    'MAIN PRINT CALL POS
    Public Sub MAIN_PRINT_PREGLEDI_RACUN(ByVal InObj As cls_main_RACUN)
        Try
            ' The fiscalization type is computed once and reused later. Only the FISKALIZACIJA_1
            ' value causes the QR image and the protective-code/JIR block to be printed.
            Dim LocalTipFiskalizacije As Enum_TIP_FISKALIZACIJE = mod_fiskalizacija_IS_RACUN_FOR_FISKALIZACIJA(InObj)

            'QR CODE
            Dim MyQRCodeStr As String = InObj.Get_Racun_QR_Code_Link()
            ' The QR image is built before the interface is opened, so its pixel size is known
            ' when the position and size settings are applied below.
            Dim MyQRCodeImg As System.Drawing.Image = mod_qrcode_Get_IMAGE_FOR_PRINT_POS(MyQRCodeStr)
            Dim MyQRCodeWidth As Integer = MyQRCodeImg.Width
            Dim MyQRCodeHeight As Integer = MyQRCodeImg.Height
            ' The position setting decides where the QR code appears. Value 1 prints it near the
            ' top after the header, 2 and 3 print it beside the invoice data block, and 0 prints
            ' it after the fiscal codes.
            Dim var_INT_FISKALIZACIJA_QR_KOD_POZICIJA As Integer = varConfig_IZGLED_RACUNA.var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_POZICIJA '0-Center, 1-Left, 2-Right, 3-Full
            ' Any value outside 0 to 3, for example 7 or -1, falls back to 0, so the QR code is
            ' still printed in its lower position instead of nowhere.
            If var_INT_FISKALIZACIJA_QR_KOD_POZICIJA <> 0 And var_INT_FISKALIZACIJA_QR_KOD_POZICIJA <> 1 And var_INT_FISKALIZACIJA_QR_KOD_POZICIJA <> 2 And var_INT_FISKALIZACIJA_QR_KOD_POZICIJA <> 3 Then
                var_INT_FISKALIZACIJA_QR_KOD_POZICIJA = 0
            End If
            ' When the size setting is 0, both print dimensions grow by 15. For example, a 100 x
            ' 100 image is sent as 115 x 115. Any other size value keeps the image's own
            ' dimensions.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_VELICINA = 0 Then
                MyQRCodeWidth += 15
                MyQRCodeHeight += 15
            End If

            ' The interface must be open before any API_PRINT call. The reset then clears earlier
            ' printer state so that formatting from a previous job does not leak into this
            ' receipt.
            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()

            'logo
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                ' The logo uses the configured width and height rather than the bitmap's own size,
                ' and it is printed only when the logo option is on.
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            MAIN_Print_HEADER()
            ' IBAN lines are printed when the payment main category is 3 or when a company buyer
            ' is attached. -1 in Racun_Tvrtka_ID means no company. The same condition controls the
            ' transfer text near the end of the receipt.
            If InObj.Racun_Placanje_MainCategory_ID = 3 Or InObj.Racun_Tvrtka_ID <> -1 Then
                If varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN <> "" Then
                    API_PRINT_NORMAL(str_PRINT_IBAN & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN)
                End If
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_IBAN <> "" Then
                    API_PRINT_NORMAL(varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_IBAN)
                End If
            End If
            API_PRINT_NORMAL_Enter()

            'QR CODE
            If LocalTipFiskalizacije = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1 Then
                ' Position 1 is the only QR placement handled this early. Positions 0, 2 and 3 are
                ' printed further down.
                If var_INT_FISKALIZACIJA_QR_KOD_POZICIJA = 1 Then
                    API_PRINT_IMAGE(MyQRCodeImg, 2, MyQRCodeWidth, MyQRCodeHeight)
                    API_PRINT_NORMAL_Enter()
                End If
            End If

            'PRESENTATION MODE
            If InObj.Fisk_zastitni_kod.StartsWith("X") Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered("****** " & str_PRINT_RACUN_NIJE_VALJAN & " ******")
                API_PRINT_NORMAL_Centered("*** " & str_PRINT_PREZENTACIJSKI_MOD_RADA & " ***")
                API_PRINT_NORMAL_Enter()
            End If

            'KASA, KASIR
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_KASA = True Then
                'KASA
                If varConfig_KASA_INFO.Kasa_Name <> "" Then
                    API_PRINT_NORMAL(varConfig_KASA_INFO.Kasa_Name & " " & varConfig_KASA_INFO.Kasa_Name)
                End If
            End If

            ' The buyer block is printed only for a company buyer, with every line right-aligned.
            ' Each optional field is skipped when empty, so there are no blank labelled lines.
            If InObj.Racun_Tvrtka_ID <> -1 Then

                ' An empty configured buyer caption falls back to the built-in str_PRINT_KUPAC
                ' label.
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_KUPAC = "" Then
                    API_PRINT_NORMAL_RightAlign(str_PRINT_KUPAC)
                Else
                    API_PRINT_NORMAL_RightAlign(varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_KUPAC)
                End If

                'NAZIV
                API_PRINT_NORMAL_RightAlign(InObj.Racun_Tvrtka_Name)

                'ADRESA
                Dim r_adresa As String = TXT_FORMAT_GetCombinedNameWithComma(InObj.Racun_Tvrtka_Address_Name, InObj.Racun_Tvrtka_Address_Number, InObj.Racun_Tvrtka_Mjesto_PostanskiBroj, InObj.Racun_Tvrtka_Mjesto_Name)
                ' The address is joined from street, house number, postal code and place by the
                ' helper. An empty result means none of the parts produced text, so no line is
                ' printed.
                If r_adresa <> "" Then
                    API_PRINT_NORMAL_RightAlign(r_adresa)
                End If

                If InObj.Racun_Tvrtka_MB <> "" Then
                    API_PRINT_NORMAL_RightAlign(str_PRINT_MB & " " & InObj.Racun_Tvrtka_MB)
                End If

                If InObj.Racun_Tvrtka_OIB <> "" Then
                    API_PRINT_NORMAL_RightAlign(str_PRINT_OIB & " " & InObj.Racun_Tvrtka_OIB)
                End If

                If InObj.Racun_Tvrtka_Porezni_Broj <> "" Then
                    API_PRINT_NORMAL_RightAlign(str_PRINT_POREZNI_BROJ & " " & InObj.Racun_Tvrtka_Porezni_Broj)
                End If
            End If

            ' Person details need both the SHOW_OSOBA option and a non-empty name. Address, place,
            ' OIB and note are only looked at when a name exists.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_OSOBA Then
                If InObj.Racun_Narucitelj_Name <> "" Then
                    API_PRINT_NORMAL_RightAlign(InObj.Racun_Narucitelj_Name)

                    If InObj.Racun_Narucitelj_Adresa <> "" Then
                        API_PRINT_NORMAL_RightAlign(InObj.Racun_Narucitelj_Adresa)
                    End If

                    If InObj.Racun_Narucitelj_Mjesto <> "" Then
                        API_PRINT_NORMAL_RightAlign(InObj.Racun_Narucitelj_Mjesto)
                    End If

                    If InObj.Racun_Narucitelj_OIB <> "" Then
                        API_PRINT_NORMAL_RightAlign(str_PRINT_OIB & " " & InObj.Racun_Narucitelj_OIB)
                    End If

                    If InObj.Racun_Narucitelj_Napomena <> "" Then
                        API_PRINT_NORMAL_RightAlign(InObj.Racun_Narucitelj_Napomena)
                    End If
                End If
            End If

            ' The blank spacer separates the company block from the invoice data and is added only
            ' when that block was printed.
            If InObj.Racun_Tvrtka_ID <> -1 Then
                API_PRINT_NORMAL_Enter()
            End If

            ' For positions 2 and 3 the invoice data is gathered into one vbCrLf-separated string
            ' so it can be printed as a single text block next to the QR image. Position 2 passes
            ' alignment 2 and position 3 passes alignment 1 to API_PRINT_IMAGE_AND_TEXT.
            If var_INT_FISKALIZACIJA_QR_KOD_POZICIJA = 2 Or var_INT_FISKALIZACIJA_QR_KOD_POZICIJA = 3 Then
                Dim TXT As String = ""
                TXT += str_PRINT_RACUN_BROJ & " " & InObj.Racun_Full_Nr & "" & vbCrLf
                TXT += str_PRINT_NADNEVAK & " " & InObj.Nadnevak_Vrijeme.ToString("dd.MM.yyyy HH:mm:ss") & "" & vbCrLf
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_DJELATNIK_NAME Then
                    TXT += str_PRINT_DJELATNIK_NAME & " " & InObj.Djelatnik_Name & "" & vbCrLf
                End If
                TXT += str_PRINT_DJELATNIK_OZNAKA & " " & InObj.Djelatnik_Oznaka & "" & vbCrLf
                TXT += str_PRINT_NACIN_PLACANJA & " " & InObj.Racun_Placanje_Name & "" & vbCrLf

                If LocalTipFiskalizacije = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1 Then
                    If var_INT_FISKALIZACIJA_QR_KOD_POZICIJA = 2 Then
                        API_PRINT_IMAGE_AND_TEXT(MyQRCodeImg, TXT, 2, MyQRCodeWidth, MyQRCodeHeight)
                    Else
                        API_PRINT_IMAGE_AND_TEXT(MyQRCodeImg, TXT, 1, MyQRCodeWidth, MyQRCodeHeight)
                    End If
                    API_PRINT_NORMAL_Enter()
                Else
                    ' Without FISKALIZACIJA_1 there is no QR code, so the same gathered text is
                    ' printed on its own.
                    API_PRINT_NORMAL_Multiline(TXT)
                    API_PRINT_NORMAL_Enter()
                End If
            Else
                ' For positions 0 and 1 each data line goes out as a separate call. The employee
                ' name line depends on the same SHOW_DJELATNIK_NAME option as in the combined
                ' branch.
                API_PRINT_NORMAL_Multiline(str_PRINT_RACUN_BROJ & " " & InObj.Racun_Full_Nr)

                API_PRINT_NORMAL_Multiline(str_PRINT_NADNEVAK & " " & InObj.Nadnevak_Vrijeme.ToString("dd.MM.yyyy HH:mm:ss"))
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_DJELATNIK_NAME Then
                    API_PRINT_NORMAL_Multiline(str_PRINT_DJELATNIK_NAME & " " & InObj.Djelatnik_Name)
                End If
                API_PRINT_NORMAL_Multiline(str_PRINT_DJELATNIK_OZNAKA & " " & InObj.Djelatnik_Oznaka)
                API_PRINT_NORMAL_Multiline(str_PRINT_NACIN_PLACANJA & " " & InObj.Racun_Placanje_Name)
            End If

            ' An unset DateTime has Year 1, so this test skips the delivery date when it was never
            ' filled. The due date below uses the same test.
            If InObj.Nadnevak_Isporuka.Year <> 1 Then
                API_PRINT_NORMAL_RightAlign(str_PRINT_NADNEVAK_ISPORUKE & " " & InObj.Nadnevak_Isporuka.ToString("dd.MM.yyyy"))
            End If
            If InObj.Nadnevak_Dospijece.Year <> 1 Then
                API_PRINT_NORMAL(str_PRINT_DATUM_DOSPIJECA & " " & InObj.Nadnevak_Dospijece.ToString("dd.MM.yyyy"))
            End If

            ' The copy caption needs both the SHOW_KOPIJA_RACUNA option and the invoice's IsCopy
            ' flag. The two blank lines before it set it apart from the dates.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_KOPIJA_RACUNA = True Then
                If InObj.IsCopy = True Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_Cap_KOPIJA)
                    API_PRINT_NORMAL_Enter()
                End If
            End If

            ' The note block is skipped for an empty note even when the option is on, so a bare
            ' caption is never printed.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_NAPOMENA = True Then
                If InObj.Napomena <> "" Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_NAPOMENA)
                    API_PRINT_NORMAL_Multiline(InObj.Napomena)
                    API_PRINT_NORMAL_Enter()
                End If
            End If


            Dim str_GR_HEAD_SIFRA_NAZIV As String
            ' The header caption follows the same three-way ADD_INFO choice used for each row
            ' further down. Value 1 gives code and name, 2 gives unit and name, and anything else
            ' gives the name only. Changing one without the other misaligns header and rows.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_ARTIKAL_ADD_INFO = 1 Then
                str_GR_HEAD_SIFRA_NAZIV = str_PRINT_GR_HEAD_SIFRA & " - " & str_PRINT_GR_HEAD_NAZIV_ARTIKLA
            ElseIf varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_ARTIKAL_ADD_INFO = 2 Then
                str_GR_HEAD_SIFRA_NAZIV = str_PRINT_GR_HEAD_JMJ & " - " & str_PRINT_GR_HEAD_NAZIV_ARTIKLA
            Else
                str_GR_HEAD_SIFRA_NAZIV = str_PRINT_GR_HEAD_NAZIV_ARTIKLA
            End If

            ' In two-line mode the name takes its own line and the four right-aligned columns are
            ' unit, price, quantity and amount. In one-line mode the name is the first of four
            ' columns and there is no unit column.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_ARTIKLI_RACUNA_2_LINIJE Then
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL(str_GR_HEAD_SIFRA_NAZIV)
                API_PRINT_NORMAL_4_Columns_RightAlign(str_PRINT_GR_HEAD_JMJ, str_PRINT_GR_HEAD_CIJENA, str_PRINT_GR_HEAD_KOL, str_PRINT_GR_HEAD_IZNOS)
                ' The discount caption line depends on the invoice-level Popust. The per-row
                ' discount line below depends on each row's own rs_popust value.
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_POPUST = True Then
                    If InObj.Popust <> 0 Then
                        API_PRINT_NORMAL("   " & str_PRINT_GR_HEAD_OSNOVNA_CIJENA & " (" & str_PRINT_GR_HEAD_POPUST & ")")
                    End If
                End If
                API_PRINT_NORMAL_Line_Full()
            Else
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_4_Columns(str_GR_HEAD_SIFRA_NAZIV, str_PRINT_GR_HEAD_CIJENA, str_PRINT_GR_HEAD_KOL, str_PRINT_GR_HEAD_IZNOS)
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_POPUST = True Then
                    If InObj.Popust <> 0 Then
                        API_PRINT_NORMAL("   " & str_PRINT_GR_HEAD_OSNOVNA_CIJENA & " (" & str_PRINT_GR_HEAD_POPUST & ")")
                    End If
                End If
                API_PRINT_NORMAL_Line_Full()
            End If

            'STAVKE
            Dim RStavke_Grouping As DataTable
            ' With grouping enabled the rows come from the grouping helper. Otherwise the view's
            ' underlying table is used directly. In both cases the loop reads rows by index from
            ' that table, not through the view.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_GRUPIRANJE_STAVKI = True Then
                RStavke_Grouping = mod_OBJECT_TO_OBJECT_Get_RACUN_STAVKE_GROUPING(InObj.StavkeRacunaDView.Table)
            Else
                RStavke_Grouping = InObj.StavkeRacunaDView.Table
            End If

            Dim i_rstavke As Integer
            ' The row count is read once. Every row must carry the columns read below, because a
            ' missing column name makes the DataRow indexer throw ArgumentException, which ends in
            ' the Catch block.
            Dim RStavke_Row_Count As Integer = RStavke_Grouping.Rows.Count
            For i_rstavke = 0 To RStavke_Row_Count - 1
                Dim local_ar_sifra As String = mod_CONVERT_DATA_DB_To_APP_Get_TEXT(RStavke_Grouping.Rows(i_rstavke)("ar_sifra"))
                Dim local_ar_naziv As String = mod_CONVERT_DATA_DB_To_APP_Get_TEXT(RStavke_Grouping.Rows(i_rstavke)("ar_naziv"))
                Dim local_ar_jmj As String = mod_CONVERT_DATA_DB_To_APP_Get_TEXT(RStavke_Grouping.Rows(i_rstavke)("ar_jmj"))
                Dim local_rs_opis As String = mod_CONVERT_DATA_DB_To_APP_Get_TEXT(RStavke_Grouping.Rows(i_rstavke)("rs_description"))
                ' Prices and amounts use the "####,##0.00" format, for example 1234.5 becomes
                ' 1,234.50 under an English culture. Quantities use "####,###0.000", for example 2
                ' becomes 2.000. Separators follow the current culture.
                Dim local_rs_cijena As Double = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(RStavke_Grouping.Rows(i_rstavke)("rs_cijena"))
                Dim local_rs_kolicina As Double = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(RStavke_Grouping.Rows(i_rstavke)("rs_kolicina"))
                Dim local_rs_iznos As Double = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(RStavke_Grouping.Rows(i_rstavke)("rs_iznos"))
                '2016
                Dim local_rs_cijena_bez_popusta As Double = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(RStavke_Grouping.Rows(i_rstavke)("rs_cijena_bez_popusta"))
                Dim local_rs_popust_postotak As Double = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(RStavke_Grouping.Rows(i_rstavke)("rs_popust"))
                Dim local_rs_product_tax As Double = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(RStavke_Grouping.Rows(i_rstavke)("rs_tot_pov_naknada"))

                'NAZIV:
                Dim str_GR_HEAD_SIFRA_NAZIV_Artikla As String
                ' This choice must stay in step with the header caption chosen before the loop.
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_ARTIKAL_ADD_INFO = 1 Then
                    str_GR_HEAD_SIFRA_NAZIV_Artikla = local_ar_sifra & " - " & local_ar_naziv
                ElseIf varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_ARTIKAL_ADD_INFO = 2 Then
                    str_GR_HEAD_SIFRA_NAZIV_Artikla = local_ar_jmj & " - " & local_ar_naziv
                Else
                    str_GR_HEAD_SIFRA_NAZIV_Artikla = local_ar_naziv
                End If

                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_ARTIKLI_RACUNA_2_LINIJE Then
                    API_PRINT_NORMAL(str_GR_HEAD_SIFRA_NAZIV_Artikla)
                    API_PRINT_NORMAL_4_Columns_RightAlign(local_ar_jmj, local_rs_cijena.ToString("####,##0.00"), local_rs_kolicina.ToString("####,###0.000"), local_rs_iznos.ToString("####,##0.00"))
                    If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_POPUST = True Then
                        ' A row discount prints the undiscounted price and the percentage. For
                        ' example, 10 with 20 percent gives "   10.00 (20.00%)".
                        If local_rs_popust_postotak <> 0 Then
                            API_PRINT_NORMAL("   " & local_rs_cijena_bez_popusta.ToString("####,##0.00") & " (" & local_rs_popust_postotak.ToString("####,##0.00") & "%)")
                        End If
                    End If
                Else
                    API_PRINT_NORMAL_4_Columns(str_GR_HEAD_SIFRA_NAZIV_Artikla, local_rs_cijena.ToString("####,##0.00"), local_rs_kolicina.ToString("####,###0.000"), local_rs_iznos.ToString("####,##0.00"))
                    If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_POPUST = True Then
                        If local_rs_popust_postotak <> 0 Then
                            API_PRINT_NORMAL("   " & local_rs_cijena_bez_popusta.ToString("####,##0.00") & " (" & local_rs_popust_postotak.ToString("####,##0.00") & "%)")
                        End If
                    End If
                End If

                ' A non-zero per-row return fee gets its own indented line under the item.
                If local_rs_product_tax <> 0 Then
                    API_PRINT_NORMAL("   " & "P.Nak:   " & local_rs_product_tax.ToString("####,##0.00"))
                End If

                ' The item description is printed only when SHOW_OPIS_STAVKE is on and the text is
                ' not empty. Multiline printing lets long descriptions wrap.
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_OPIS_STAVKE Then
                    If local_rs_opis <> "" Then
                        API_PRINT_NORMAL_Multiline(local_rs_opis)
                    End If
                End If
            Next i_rstavke
            ' This rule closes the item table. The totals follow directly below it.
            API_PRINT_NORMAL_Line_Full()

            'UKUPNO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_POPUST = True Then
                If InObj.Popust <> 0 Then
                    ' The discount value is the difference of the two totals. For example, 100.00
                    ' without discount and 80.00 total print a discount value of 20.00.
                    Dim UkupnoPopust As Double = InObj.Total_Bez_Popusta - InObj.Total_Ukupno

                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_IZNOS_BEZ_POPUSTA, InObj.Total_Bez_Popusta.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POPUST, InObj.Popust.ToString("####,##0.00") & "%")
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_VRIJEDNOST_POPUSTA, UkupnoPopust.ToString("####,##0.00"))
                End If
            End If

            ' Currency display depends on the invoice day's year. Before the cut-off year the bold
            ' total carries the str_PRINT_UKUPNO_KN label with a converted line under
            ' str_PRINT_UKUPNO_EUR. In the cut-off year the labels swap and conversion runs the
            ' other way. In later years only the EUR-labelled total is printed.
            If InObj.Nadnevak_Dan.Year < 2023 Then
                Dim KONVERZIJA_EURO_OTHER_UKUPNO As Double = mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(InObj.Total_Ukupno)
                API_PRINT_BOLD_2_LeftAndRight_Smart(str_PRINT_UKUPNO_KN, InObj.Total_Ukupno.ToString("####,##0.00"))
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNO_EUR, KONVERZIJA_EURO_OTHER_UKUPNO.ToString("####,##0.00"))

            ElseIf InObj.Nadnevak_Dan.Year = 2023 Then
                Dim KONVERZIJA_EURO_OTHER_UKUPNO As Double = mod_KONVERZIJA_EURO_Convert_E_U_R_O___TO___K_U_N_A(InObj.Total_Ukupno)
                API_PRINT_BOLD_2_LeftAndRight_Smart(str_PRINT_UKUPNO_EUR, InObj.Total_Ukupno.ToString("####,##0.00"))
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNO_KN, KONVERZIJA_EURO_OTHER_UKUPNO.ToString("####,##0.00"))

            Else
                API_PRINT_BOLD_2_LeftAndRight_Smart(str_PRINT_UKUPNO_EUR, InObj.Total_Ukupno.ToString("####,##0.00"))

            End If

            ' The return fee is rounded to two decimals before the zero test, so a leftover such
            ' as 0.001 does not produce a 0.00 line.
            If mod_public_ROUND_DOUBLE(InObj.Total_Povratna_Naknada, 2) <> 0 Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, InObj.Total_Povratna_Naknada.ToString("####,##0.00"))
            End If

            'POREZI
            If InObj.U_Sustavu_PDVa Then
                ' The tax table needs the invoice to be in the VAT system and at least one row in
                ' PDV_DTable. Each row supplies gpdv_name, OSNOVICA and PDV as name, base and
                ' amount columns.
                If InObj.PDV_DTable.Rows.Count <> 0 Then
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(str_PRINT_POREZ_NAZIV, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)

                    Dim local_PDV_DTable_Row_Count As Integer = InObj.PDV_DTable.Rows.Count
                    Dim i_local_GET_PDV_I_DTable As Integer
                    For i_local_GET_PDV_I_DTable = 0 To local_PDV_DTable_Row_Count - 1
                        Dim local_gpdv_name As String = mod_CONVERT_DATA_DB_To_APP_Get_TEXT(InObj.PDV_DTable.Rows(i_local_GET_PDV_I_DTable)("gpdv_name"))
                        Dim local_gpdv_osnovica As Double = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(InObj.PDV_DTable.Rows(i_local_GET_PDV_I_DTable)("OSNOVICA"))
                        Dim local_gpdv_iznos As Double = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(InObj.PDV_DTable.Rows(i_local_GET_PDV_I_DTable)("PDV"))

                        API_PRINT_NORMAL_3_Columns(local_gpdv_name, local_gpdv_osnovica.ToString("####,##0.00"), local_gpdv_iznos.ToString("####,##0.00"))
                    Next i_local_GET_PDV_I_DTable

                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            'NUMBER OF PAY TYPES
            Select Case InObj.GetNumberOfpPayTypes()

                Case 2
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_IZNOSI_PO_PLACANJIMA)
                    API_PRINT_NORMAL_LeftAndRight_Smart(InObj.Racun_Placanje_1_Name, InObj.Racun_Placanje_1_IZNOS.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(InObj.Racun_Placanje_2_Name, InObj.Racun_Placanje_2_IZNOS.ToString("####,##0.00"))
                    API_PRINT_NORMAL_Enter()
                Case 3
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_IZNOSI_PO_PLACANJIMA)
                    API_PRINT_NORMAL_LeftAndRight_Smart(InObj.Racun_Placanje_1_Name, InObj.Racun_Placanje_1_IZNOS.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(InObj.Racun_Placanje_2_Name, InObj.Racun_Placanje_2_IZNOS.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(InObj.Racun_Placanje_3_Name, InObj.Racun_Placanje_3_IZNOS.ToString("####,##0.00"))
                    API_PRINT_NORMAL_Enter()
            End Select

            'PRESENTATION MODE
            If InObj.Fisk_zastitni_kod.StartsWith("X") Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered("****** " & str_PRINT_RACUN_NIJE_VALJAN & " ******")
                API_PRINT_NORMAL_Centered("*** " & str_PRINT_PREZENTACIJSKI_MOD_RADA & " ***")
                API_PRINT_NORMAL_Enter()
            End If

            'FISKALIZACIJA
            If InObj.Fisk_fis_paragon_broj <> "" Then
                API_PRINT_NORMAL(str_PRINT_PARAGON_BROJ & " " & InObj.Fisk_fis_paragon_broj)
            End If

            ' The tip amount and its payment method are printed only for a non-zero tip. The empty
            ' Else branch does nothing.
            If InObj.Fisk_Nap_Iznos <> 0 Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_LeftAndRight(str_PRINT_IZNOS_NAPOJNICE, InObj.Fisk_Nap_Iznos.ToString("####,##0.00"))
                API_PRINT_NORMAL_LeftAndRight(str_PRINT_PLACANJE_NAPOJNICE, InObj.Fisk_Nap_Placanje_Name)
                API_PRINT_NORMAL_Enter()
            Else

            End If

            ' Protective code and JIR are printed only for FISKALIZACIJA_1. In two-line mode each
            ' label stands on its own line above its value. An empty JIR is replaced by the
            ' not-available text in both modes.
            If LocalTipFiskalizacije = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1 Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_FISKALIZACIJA_ZKI_JIR_2_LINIJE Then
                    API_PRINT_NORMAL(str_PRINT_ZASTITNI_KOD)
                    API_PRINT_NORMAL_Multiline(InObj.Fisk_zastitni_kod)
                    API_PRINT_NORMAL(str_PRINT_JIR)
                    If InObj.Fisk_fis_jir <> "" Then
                        API_PRINT_NORMAL_Multiline(InObj.Fisk_fis_jir)
                    Else
                        API_PRINT_NORMAL(str_PRINT_JIR_NIJE_DOBAVLJIV)
                    End If
                Else
                    ' In one-line mode the label is joined straight to the value without a space.
                    ' Only the not-available fallback inserts one.
                    API_PRINT_NORMAL_Multiline(str_PRINT_ZASTITNI_KOD & InObj.Fisk_zastitni_kod)
                    If InObj.Fisk_fis_jir <> "" Then
                        API_PRINT_NORMAL_Multiline(str_PRINT_JIR & InObj.Fisk_fis_jir)
                    Else
                        API_PRINT_NORMAL_Multiline(str_PRINT_JIR & " " & str_PRINT_JIR_NIJE_DOBAVLJIV)
                    End If
                End If
            End If

            'QR CODE
            If LocalTipFiskalizacije = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1 Then
                ' Position 0, including values that were forced to 0 above, puts the QR code here
                ' below the fiscal codes, framed by blank lines.
                If var_INT_FISKALIZACIJA_QR_KOD_POZICIJA = 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_IMAGE(MyQRCodeImg, 2, MyQRCodeWidth, MyQRCodeHeight)
                    API_PRINT_NORMAL_Enter()
                End If
            End If

            'NAPOMENE FISKALIZACIJA
            If InObj.Text_Porezne_Obveze_NEOPOREZIVO <> "" Then
                API_PRINT_NORMAL_Multiline_Centered(InObj.Text_Porezne_Obveze_NEOPOREZIVO)
            Else
                If mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_Text_Porezne_Obveze <> "" Then
                    API_PRINT_NORMAL_Multiline_Centered(mod_CONFIGURATION.varConfig_FISKALIZACIJA.v_Text_Porezne_Obveze)

                Else
                    If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_BOTTOM = True Then
                        If InObj.U_Sustavu_PDVa Then
                            API_PRINT_NORMAL_Multiline_Centered(str_PRINT_SUBJEKT_JE_U_SUSTAVU_PDVa)
                        Else
                            API_PRINT_NORMAL_Multiline_Centered(str_PRINT_SUBJEKT_NIJE_U_SUSTAVU_PDVa)
                        End If
                    Else
                        If InObj.U_Sustavu_PDVa Then
                            API_PRINT_NORMAL_Multiline(str_PRINT_SUBJEKT_JE_U_SUSTAVU_PDVa)
                        Else
                            API_PRINT_NORMAL_Multiline(str_PRINT_SUBJEKT_NIJE_U_SUSTAVU_PDVa)
                        End If
                    End If
                End If
            End If

            ' A pass-through item text on the invoice is printed with blank lines around it,
            ' independent of the tax-note choice above.
            If InObj.Text_Porezne_Obveze_PROLAZNA_STAVKA <> "" Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Multiline(InObj.Text_Porezne_Obveze_PROLAZNA_STAVKA)
                API_PRINT_NORMAL_Enter()
            End If

            'DATA
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_1.ToString <> "" Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_BOTTOM = True Then
                    API_PRINT_NORMAL_Multiline_Centered(varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_1)
                Else
                    API_PRINT_NORMAL_Multiline(varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_1)
                End If
            End If
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_2.ToString <> "" Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_BOTTOM = True Then
                    API_PRINT_NORMAL_Multiline_Centered(varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_2)
                Else
                    API_PRINT_NORMAL_Multiline(varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_2)
                End If
            End If
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_3.ToString <> "" Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_BOTTOM = True Then
                    API_PRINT_NORMAL_Multiline_Centered(varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_3)
                Else
                    API_PRINT_NORMAL_Multiline(varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_3)
                End If
            End If

            ' Setting values 1 and 2 both print the validity text, and only when that text is not
            ' empty. Every other value skips it.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_VALJANOST_RACUNA = 1 Or varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_VALJANOST_RACUNA = 2 Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VALJANOST_RACUNA <> "" Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Multiline(varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VALJANOST_RACUNA)
                    API_PRINT_NORMAL_Enter()
                End If
            End If

            ' Same buyer condition as the IBAN lines at the top, so the transfer instructions
            ' appear on the same receipts that show the IBAN.
            If InObj.Racun_Placanje_MainCategory_ID = 3 Or InObj.Racun_Tvrtka_ID <> -1 Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_TEXT <> "" Then
                    API_PRINT_NORMAL_Multiline(varConfig_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_TEXT)
                    API_PRINT_NORMAL_Enter()
                End If
            End If

            ' The exchange-rate line appears only for invoices from the cut-off year, matching the
            ' dual-currency total printed for that year.
            If InObj.Nadnevak_Dan.Year = 2023 Then
                API_PRINT_NORMAL(str_Print_EURO_TECAJ)
                API_PRINT_NORMAL_Enter()
            End If

            'PLAVO INFO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If


            ' The paper is fed before the cut so the last printed lines clear the cutter. The
            ' drawer opens only after the cut, and only when auto-drawer is enabled.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            'PRINT LADICA
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_AUTO_LADICA = True Then
                API_PRINT_LADICA()
            End If

            ' Closing here ends the normal path. The Catch block repeats the close so a failure
            ' part-way through the receipt does not leave the interface open.
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The error is written to the log file with a fixed code and the full exception text,
            ' and the exception is not rethrown, so callers get no error signal from this method.
            mod_log_ErrorFileWrite("474205434" & vbCrLf & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub


End Class
