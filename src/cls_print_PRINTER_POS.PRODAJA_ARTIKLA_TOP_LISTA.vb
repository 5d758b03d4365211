' Prints three sales reports to a receipt printer: articles sold within one article group, a top
' list of sold articles, and day-by-day sales of a single article. Each method follows the same
' sequence. It opens the print interface and resets the printer, then prints an optional logo, the
' shared header, an optional print timestamp, captions and the period. After that come a table
' built from the report object's DataView, the precomputed totals, an optional footer, and a feed
' and REZAC call, before the interface is closed. Layout switches come from shared configuration
' objects. Any exception is logged with a fixed numeric code and the interface is closed again, so
' no error reaches the caller.
Imports System.Drawing.Printing



Partial Public Class cls_print_PRINTER_POS


#Region "MAIN PRINT FUNCTIONS"


    ''' <summary>
    ''' Prints the article-group report: group name, period, article count and sort description, a
    ''' four-column article table, totals including total quantity, and a tax recapitulation when
    ''' the business is in the VAT system. Rows print in the DataView's current order, so any
    ''' sorting must be applied to ArticlesDView_FULL before this call.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPI(ByVal In_Obj As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi)

        ' The Try covers everything from opening the interface onward. A failure halfway through
        ' leaves a partly printed receipt, but the Catch still logs the error and calls
        ' StartOption_PRINT_INTERFACE_CLOSE.
        Try


            '----- variables -----
            Dim vArtikl_Naziv As String = ""
            Dim vCijena As Double = 0
            Dim vKolicina As Double = 0
            Dim vUkupno As Double = 0
            ' The vGroup_ variables hold one tax-group row at a time while the recapitulation loop
            ' runs.
            Dim vGroup_PDV As Double = 0
            Dim vGroup_OSNOVICA As Double = 0
            Dim vGroup_UKUPNO As Double = 0
            Dim vGroup_NAZIV As String = ""
            Dim iCount As Integer = 0
            '----- variables -----

            '=== this open the libraries ===
            StartOption_PRINT_INTERFACE_OPEN()


            'API PRINT
            API_PRINT_RESET()

            ' The logo is printed only when the layout config enables it, using the bitmap and the
            ' width and height taken from that config.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)      'logo slika
            End If

            '---------- header ----------
            MAIN_Print_HEADER()


            'datum i vrijeme ispisa
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))


            'ispis vrste izvjesca
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_MATERIJALO_IZVJESCE_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_MATERIJALO_IZVJESCE_2)

            API_PRINT_NORMAL_Centered(str_PRINT_GRUPA_ARTIKALA)
            ' The group name is taken directly from the report object; an empty name prints an
            ' empty centered line under the caption.
            API_PRINT_NORMAL_Centered(In_Obj.GrupaArtikala_Naziv)

            'add enter
            API_PRINT_NORMAL_Enter()

            'period zapisivamo u info kada biramo od do period
            If In_Obj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                ' A daily report prints a single date. Any other period type prints the caption
                ' and then the start and end dates joined by a hyphen, as "dd.MM.yyyy-dd.MM.yyyy".
                ' CDate throws on a value that cannot convert to a date, which sends control to
                ' the Catch.
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & CDate(In_Obj.SelDate).ToString("dd.MM.yyyy"))
            Else
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                API_PRINT_BOLD_1_Centered(CDate(In_Obj.SelDate_Start).ToString("dd.MM.yyyy") & "-" & CDate(In_Obj.SelDate_End).ToString("dd.MM.yyyy"))
            End If

            ' The count is printed even when it is zero. The column header and the table are
            ' printed only when the view has rows.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & In_Obj.ArticlesDView_FULL.Count)
            API_PRINT_NORMAL_Centered(In_Obj.SortBy_Description)


            '----------- glave -----------
            If In_Obj.ArticlesDView_FULL.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_4_Columns(str_PRINT_GR_HEAD_NAZIV_ARTIKLA, str_PRINT_GR_HEAD_CIJENA, str_PRINT_GR_HEAD_KOL, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_Line_Full()

                For iCount = 0 To In_Obj.ArticlesDView_FULL.Count - 1
                    Dim Row As DataRowView = In_Obj.ArticlesDView_FULL.Item(iCount)
                    ' Each column name must exist in the view, because the DataRowView indexer
                    ' throws on an unknown column. Values pass through the mod_convert_data
                    ' helpers rather than being cast directly.
                    vArtikl_Naziv = mod_convert_data_DB_To_APP_Get_TEXT(Row("ar_naziv"))
                    vCijena = mod_convert_data_DB_To_APP_Get_DOUBLE(Row("rs_cijena"))
                    vKolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(Row("Kolicina"))
                    vUkupno = mod_convert_data_DB_To_APP_Get_DOUBLE(Row("Total"))

                    ' "####,##0.00" gives group separators and two decimals; for example, 1234.5
                    ' becomes "1,234.50" under a culture that uses a comma separator. The quantity
                    ' format gives three decimals, so 2.5 becomes "2.500". The current culture
                    ' decides which separator characters appear.
                    API_PRINT_NORMAL_4_Columns(vArtikl_Naziv, vCijena.ToString("####,##0.00"), vKolicina.ToString("####,###0.000"), vUkupno.ToString("####,##0.00"))
                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            API_PRINT_NORMAL_Enter()
            API_PRINT_BOLD_2_Centered(str_PRINT_UKUPNE_VRIJEDNOSTI)

            API_PRINT_NORMAL_Enter()
            ' The totals are read from the report object as precomputed values and are not summed
            ' from the printed rows, so they can differ from the table if the view is filtered.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNA_KOLICINA, In_Obj.v__T_O_T_A_L__KOLICINA.ToString("####,###0.000"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, In_Obj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, In_Obj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00"))

            ' The VAT line appears only in the VAT system. The grand total below it is printed in
            ' every case.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, In_Obj.v__T_O_T_A_L__PDV.ToString("####,##0.00"))
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, In_Obj.v__T_O_T_A_L.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()

            'Rekapitulacija poreze
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' Each tax group takes two lines that mirror the two header lines: the group name
                ' with its base, then the VAT amount and the total aligned right.
                If In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows.Count <> 0 Then
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Line_Full()

                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()

                    For iCount = 0 To In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows.Count - 1
                        vGroup_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows(iCount).Item("PDV"))
                        vGroup_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows(iCount).Item("OSNOVICA"))
                        vGroup_UKUPNO = mod_convert_data_DB_To_APP_Get_DOUBLE(In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows(iCount).Item("TOTAL"))
                        vGroup_NAZIV = mod_convert_data_DB_To_APP_Get_TEXT(In_Obj.RekapitulacijaPoreza_DTable_FULL.Rows(iCount).Item("gpdv_name"))

                        API_PRINT_NORMAL_LeftAndRight_Smart(vGroup_NAZIV, vGroup_OSNOVICA.ToString("####,##0.00"))
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(vGroup_PDV.ToString("####,##0.00"), vGroup_UKUPNO.ToString("####,##0.00"))
                    Next
                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            'plavo
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' The feed and the REZAC call close the printed document before the interface is
            ' released.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The fixed number at the start of the log entry identifies which report method
            ' failed; each of the three methods uses its own code.
            mod_log_ErrorFileWrite("474277811" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the top list of sold articles. It follows the same steps as the group report, without
    ''' the group name, the sort description, the total-quantity line and the tax recapitulation.
    ''' The article table reads the same four columns and uses the same number formats.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA(ByVal In_Obj As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno)

        Try


            '----- variables -----
            Dim vArtikl_Naziv As String = ""
            Dim vCijena As Double = 0
            Dim vKolicina As Double = 0
            Dim vUkupno As Double = 0
            Dim vGroup_PDV As Double = 0
            Dim vGroup_OSNOVICA As Double = 0
            Dim vGroup_UKUPNO As Double = 0
            Dim vGroup_NAZIV As String = ""
            Dim iCount As Integer = 0
            '----- variables -----

            '=== this open the libraries ===
            StartOption_PRINT_INTERFACE_OPEN()


            'API PRINT
            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)      'logo slika
            End If

            '---------- header ----------
            MAIN_Print_HEADER()


            'datum i vrijeme ispisa
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))


            'ispis vrste izvjesca
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_TOP_LISTA_PROD_ARTIKALA_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_TOP_LISTA_PROD_ARTIKALA_2)

            'period zapisivamo u info kada biramo od do period
            If In_Obj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & CDate(In_Obj.SelDate).ToString("dd.MM.yyyy"))
            Else
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                API_PRINT_BOLD_1_Centered(CDate(In_Obj.SelDate_Start).ToString("dd.MM.yyyy") & "-" & CDate(In_Obj.SelDate_End).ToString("dd.MM.yyyy"))
            End If


            ' The article count is printed even when it is zero; the table block below is skipped
            ' when the view is empty.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & In_Obj.ArticlesDView_FULL.Count)
            If In_Obj.ArticlesDView_FULL.Count <> 0 Then

                '----------- glave -----------
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_4_Columns(str_PRINT_GR_HEAD_NAZIV_ARTIKLA, str_PRINT_GR_HEAD_CIJENA, str_PRINT_GR_HEAD_KOL, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_Line_Full()

                ' Rows print in the view's order, so the ranking of the top list depends on how
                ' ArticlesDView_FULL was sorted by its producer.
                For iCount = 0 To In_Obj.ArticlesDView_FULL.Count - 1
                    Dim Row As DataRowView = In_Obj.ArticlesDView_FULL.Item(iCount)
                    vArtikl_Naziv = mod_convert_data_DB_To_APP_Get_TEXT(Row("ar_naziv"))
                    vCijena = mod_convert_data_DB_To_APP_Get_DOUBLE(Row("rs_cijena"))
                    vKolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(Row("Kolicina"))
                    vUkupno = mod_convert_data_DB_To_APP_Get_DOUBLE(Row("Total"))

                    API_PRINT_NORMAL_4_Columns(vArtikl_Naziv, vCijena.ToString("####,##0.00"), vKolicina.ToString("####,###0.000"), vUkupno.ToString("####,##0.00"))
                Next
                API_PRINT_NORMAL_Line_Full()
            End If


            API_PRINT_NORMAL_Enter()
            ' The money totals come straight from the report object; the VAT line depends on the
            ' VAT-system flag, exactly as in the group report.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, In_Obj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, In_Obj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00"))

            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, In_Obj.v__T_O_T_A_L__PDV.ToString("####,##0.00"))
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, In_Obj.v__T_O_T_A_L.ToString("####,##0.00"))

            'plavo
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Log code specific to the top-list report.
            mod_log_ErrorFileWrite("474200014" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints sales of one article per day over a date range. There is no single-day branch, so the
    ''' start and end dates are always printed. The article's name, code and price are printed
    ''' first, then a three-column table of date, quantity and amount, followed by the totals.
    ''' </summary>
    Sub MAIN_PRINT_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA(ByVal InObj As cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA)

        Try

            '----- variables -----
            Dim xDatum As DateTime = Nothing
            Dim vKolicina As Double = 0
            Dim vUkupno As Double = 0
            Dim iCount As Integer = 0
            '----- variables -----

            '=== this open the libraries ===
            StartOption_PRINT_INTERFACE_OPEN()


            'API PRINT
            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)      'logo slika
            End If

            '---------- header ----------
            MAIN_Print_HEADER()


            'datum i vrijeme ispisa
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))

            'ispis vrste izvjesca
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PRODAJA_ARTIKLA_PO_DANIMA_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PRODAJA_ARTIKLA_PO_DANIMA_2)

            API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
            API_PRINT_BOLD_1_Centered(CDate(InObj.Selected_Day_Start).ToString("dd.MM.yyyy") & "-" & CDate(InObj.Selected_Day_End).ToString("dd.MM.yyyy"))

            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(str_PRINT_Cap_PODACI_O_ARTIKLU)
            ' An empty name prints "-". Under VB string comparison a Nothing name also equals "",
            ' so it prints "-" as well. The same rule applies to the code below.
            If InObj.Selected_Article.naziv <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_NAZIV_ARTIKLA, InObj.Selected_Article.naziv)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_NAZIV_ARTIKLA, "-")
            End If

            If InObj.Selected_Article.sifra <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_SIFRA, InObj.Selected_Article.sifra)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_SIFRA, "-")
            End If

            ' A price of -1 prints "-" instead of a number. Any other value is formatted,
            ' including 0, which prints "0.00".
            If InObj.Selected_Article.cijena_mpc_1 <> -1 Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_CIJENA, InObj.Selected_Article.cijena_mpc_1.ToString("####,##0.00"))
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_CIJENA, "-")
            End If

            API_PRINT_NORMAL_Enter()


            API_PRINT_NORMAL_Centered(str_PRINT_BR_UNOSA_U_LISTI & " " & InObj.ResultDView.Count)
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            If InObj.ResultDView.Count <> 0 Then
                '----------- glave -----------
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_NADNEVAK, str_PRINT_GR_HEAD_KOL, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_Line_Full()

                For iCount = 0 To InObj.ResultDView.Count - 1
                    Dim Row As DataRowView = InObj.ResultDView.Item(iCount)
                    ' Each row's date is converted from the rz_dan column and printed as
                    ' "dd.MM.yyyy". The quantity and amount use the same formats as the other
                    ' reports.
                    xDatum = mod_convert_data_DB_To_APP_Get_DATE(Row("rz_dan"))
                    vKolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(Row("KOLICINA"))
                    vUkupno = mod_convert_data_DB_To_APP_Get_DOUBLE(Row("TOTAL"))
                    API_PRINT_NORMAL_3_Columns(xDatum.ToString("dd.MM.yyyy"), vKolicina.ToString("####,###0.000"), vUkupno.ToString("####,##0.00"))
                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            ' The total quantity is printed in bold before the money totals, unlike the group
            ' report, where it is a normal line.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_KOLICINA, InObj.Result_Total_KOLICINA.ToString("####,###0.000"))
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, InObj.Result_Total_POV_NAK.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Result_Total_OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Result_Total_PDV.ToString("####,##0.00"))
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Result_Total_UKUPNO.ToString("####,##0.00"))

            'plavo
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Log code specific to the per-day article report.
            mod_log_ErrorFileWrite("474200015" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

#End Region       'MAIN PRINT FUNCTIONS


End Class
