' Prints two sales reports to a POS receipt printer: articles sold per article group, and articles
' sold per VAT group. Both methods follow the same order: open the print interface, reset,
' optional logo, header, optional print time, captions, the period, the report body, grand totals
' from the input object, a whole-report VAT recap, an optional footer, feed, API_PRINT_REZAC, then
' close the interface. The first method walks several datasets in parallel by table index. The
' second matches one table of article rows against a table of VAT groups by id. On an exception,
' each logs the error and closes the interface.
Partial Public Class cls_print_PRINTER_POS


    ''' <summary>
    ''' Each table in Artikli_DSet is one group, and the same table index picks that group's
    ''' subtotals in Total_Values_DSet and its tax recap in Rekapitulacija_DSet. The three datasets
    ''' must therefore list groups in the same order, and the other two need at least as many tables
    ''' as Artikli_DSet.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPAMA(ByVal In_Obj As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama)
        Try

            'temp
            Dim i_RedniBr_Grupe As Integer
            Dim i_RedniBr_Artikla As Integer
            Dim i_RedniBr_PDV As Integer
            Dim str__G_R_O_U_P__NAME As String
            Dim tmpDTable1 As DataTable
            Dim tmpDView1 As DataView
            ' The group count is the number of tables, not rows; with zero tables the loop never
            ' runs and only the header, grand totals and recap print.
            Dim i_Br_GRUPA As Integer = In_Obj.Artikli_DSet.Tables.Count
            Dim i_Br_ARTIKALA_U_GRUPI As Integer
            Dim str__NAZIV_ARTIKLA As String = ""
            Dim d__CIJENA_ARTIKLA As Double = 0
            Dim d__KOLICINA_ARTIKLA As Double = 0
            Dim d__TOTAL_ARTIKLA As Double = 0
            Dim d__TOTAL_OSNOVICA As Double = 0
            Dim d__TOTAL_POVRATNA_NAKNADA As Double = 0
            Dim d__TOTAL_PDV As Double = 0
            Dim d__TOTAL_UKUPNO As Double = 0
            Dim d__REKAPITULACIJA_Osnovica As Double = 0
            Dim d__REKAPITULACIJA_Porez As Double = 0
            Dim d__REKAPITULACIJA_Total As Double = 0
            Dim str__REKAPITULACIJA_PDV_Naziv As String = ""
            Dim str__Naziv_Grupe As String = ""

            'please note, never use any enter which is goes then on first row. Enter should be done before print and not after, the last no.

            'PRINTER INIT
            StartOption_PRINT_INTERFACE_OPEN()
            ' The interface was opened on the previous line; every API_PRINT call up to the close
            ' in the Try block assumes it stays open, and the reset runs before any content is
            ' sent.
            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                'DEFAULT FONT A = 12 x 24
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            ' Uses the local clock in day.month.year hour:minute format, so the stamp shows the
            ' moment of printing, not the report period.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PRODAJA_ARTIKALA_PO_GRUPAMA_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PRODAJA_ARTIKALA_PO_GRUPAMA_2)
            ' A daily report prints the single SelDate. Any other period type prints a caption and
            ' then start and end dates joined by a hyphen on a second line.
            If In_Obj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & In_Obj.SelDate.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                API_PRINT_BOLD_1_Centered(In_Obj.SelDate_Start.ToString("dd.MM.yyyy") & "-" & In_Obj.SelDate_End.ToString("dd.MM.yyyy"))
            End If

            ' The overall article count is read from Orig_Artikli_DView, not summed from the
            ' per-group tables printed below.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & CStr(In_Obj.Orig_Artikli_DView.Count))
            ' Describes the sort in words; the matching column name is applied to each group's
            ' view in the loop.
            API_PRINT_NORMAL_Centered(In_Obj.SortBy_Description)

            'GRUPE
            For i_RedniBr_Grupe = 0 To i_Br_GRUPA - 1
                'data for grupe
                tmpDView1 = In_Obj.Artikli_DSet.Tables(i_RedniBr_Grupe).DefaultView
                ' Sort is set on the table's DefaultView, which is shared per table, so the table
                ' stays sorted this way after the report. A column name missing from a group table
                ' raises an exception and ends the report in the Catch block.
                tmpDView1.Sort = In_Obj.SortBy_ColumnName
                ' Sorting does not filter, so the count is every row visible through the default
                ' view, including the effect of any RowFilter already set on it.
                i_Br_ARTIKALA_U_GRUPI = tmpDView1.Count    'INIT BR ARTIKALA U TOj GRUPI

                ' Empty groups jump to the label at the end of the loop body. They print no title,
                ' no subtotal and no recap, and their totals and recap tables are never read.
                If i_Br_ARTIKALA_U_GRUPI = 0 Then
                    GoTo SKIP_TO_NEXT_ITEM_BECAUSE_NO_DATA
                End If


                ' The printed group title is the DataTable's TableName, so whoever builds
                ' Artikli_DSet decides the heading text.
                str__G_R_O_U_P__NAME = In_Obj.Artikli_DSet.Tables(i_RedniBr_Grupe).TableName

                ' A blank line goes before each group block, separating it from the previous group
                ' or the report header.
                API_PRINT_NORMAL_Enter()
                API_PRINT_BOLD_1_Centered(str__G_R_O_U_P__NAME)
                API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & CStr(i_Br_ARTIKALA_U_GRUPI))
                API_PRINT_NORMAL_Line_Full()
                ' The column header uses the same four-column call as the article rows, so header
                ' and values line up: name, price, quantity, amount.
                API_PRINT_NORMAL_4_Columns(str_PRINT_GR_HEAD_NAZIV_ARTIKLA, str_PRINT_GR_HEAD_CIJENA, str_PRINT_GR_HEAD_KOL, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_Line_Full()

                'ARTIKLI
                For i_RedniBr_Artikla = 0 To i_Br_ARTIKALA_U_GRUPI - 1

                    'data for artikle
                    str__NAZIV_ARTIKLA = mod_CONVERT_DATA_DB_To_APP_Get_TEXT(tmpDView1.Item(i_RedniBr_Artikla).Item("ar_naziv"))
                    ' Every group table must carry the columns ar_naziv, rs_cijena, Kolicina and
                    ' TOTAL; the mod_CONVERT helpers turn the database values into application
                    ' types before formatting.
                    d__CIJENA_ARTIKLA = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(tmpDView1.Item(i_RedniBr_Artikla).Item("rs_cijena"))
                    d__KOLICINA_ARTIKLA = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(tmpDView1.Item(i_RedniBr_Artikla).Item("Kolicina"))
                    d__TOTAL_ARTIKLA = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(tmpDView1.Item(i_RedniBr_Artikla).Item("TOTAL"))

                    ' Price and amount get two decimals and grouping, so 1234.5 prints as
                    ' 1,234.50. Quantity gets three decimals, so 2 prints as 2.000 and 0.5 as
                    ' 0.500. Separator characters follow the current culture.
                    API_PRINT_NORMAL_4_Columns(str__NAZIV_ARTIKLA, d__CIJENA_ARTIKLA.ToString("####,##0.00"), d__KOLICINA_ARTIKLA.ToString("####,###0.000"), d__TOTAL_ARTIKLA.ToString("####,##0.00"))

                Next

                API_PRINT_NORMAL_Line_Full()

                '1.1) subtotal for group (artikleir Pov Nak, Osnovica, PDV, Total)
                If Not In_Obj.Total_Values_DSet.Tables(i_RedniBr_Grupe) Is Nothing Then
                    If Not In_Obj.Total_Values_DSet.Tables(i_RedniBr_Grupe).Rows.Count = 0 Then
                        ' Only the first row of the group's totals table is read. Any further rows
                        ' are ignored, and the trailing numbers match the order in which the
                        ' values are printed.
                        d__TOTAL_POVRATNA_NAKNADA = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(In_Obj.Total_Values_DSet.Tables(i_RedniBr_Grupe).Rows(0).Item("TOT_POV_NAK"))  '0)
                        d__TOTAL_OSNOVICA = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(In_Obj.Total_Values_DSet.Tables(i_RedniBr_Grupe).Rows(0).Item("TOT_OSNOVICA"))   '1)
                        d__TOTAL_PDV = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(In_Obj.Total_Values_DSet.Tables(i_RedniBr_Grupe).Rows(0).Item("TOT_PDV"))       '2)
                        d__TOTAL_UKUPNO = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(In_Obj.Total_Values_DSet.Tables(i_RedniBr_Grupe).Rows(0).Item("TOT_UKUPNO"))     '3)

                        API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, d__TOTAL_POVRATNA_NAKNADA.ToString("####,##0.00"))
                        API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, d__TOTAL_OSNOVICA.ToString("####,##0.00"))
                        ' The VAT subtotal prints only when
                        ' varConfig_FISKALIZACIJA.v_U_Sustavu_PDV is set. The same flag gates the
                        ' per-group recap below and the VAT line and recap in the grand totals.
                        If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, d__TOTAL_PDV.ToString("####,##0.00"))
                        End If
                        API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, d__TOTAL_UKUPNO.ToString("####,##0.00"))
                    End If

                End If

                '1.2) za svaki porez uzme njegove vrijednosti, to sve ispise kao vrijednosti jednog poreza

                If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then


                    ' Picks the recap table for the same group index as the article and totals
                    ' tables.
                    tmpDTable1 = In_Obj.Rekapitulacija_DSet.Tables(i_RedniBr_Grupe)
                    If Not tmpDTable1 Is Nothing Then
                        If Not tmpDTable1.Rows.Count = 0 Then

                            API_PRINT_NORMAL_Enter()
                            API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)                 'Caption for Rekapitulacija porez
                            API_PRINT_NORMAL_Line_Full()
                            ' The recap header spans two lines, name and base left and right, then
                            ' VAT and total right-aligned. Each tax row below uses the same
                            ' two-line layout so values sit under their captions.
                            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                            API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                            API_PRINT_NORMAL_Line_Full()

                            'REKAPITULACIJA POREZA
                            'Pdv, Osnovica, Total, PDV-NAME
                            For i_RedniBr_PDV = 0 To tmpDTable1.Rows.Count - 1          'INIT BROJ PDV-a

                                'Get data for porez
                                d__REKAPITULACIJA_Porez = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(tmpDTable1.Rows(i_RedniBr_PDV).Item("PDV"))
                                d__REKAPITULACIJA_Osnovica = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(tmpDTable1.Rows(i_RedniBr_PDV).Item("OSNOVICA"))
                                d__REKAPITULACIJA_Total = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(tmpDTable1.Rows(i_RedniBr_PDV).Item("TOTAL"))
                                str__REKAPITULACIJA_PDV_Naziv = mod_CONVERT_DATA_DB_To_APP_Get_TEXT(tmpDTable1.Rows(i_RedniBr_PDV).Item("gpdv_name"))

                                API_PRINT_NORMAL_LeftAndRight_Smart(str__REKAPITULACIJA_PDV_Naziv, d__REKAPITULACIJA_Osnovica.ToString("####,##0.00"))
                                API_PRINT_NORMAL_LeftAndRight_RightAlign(d__REKAPITULACIJA_Porez.ToString("####,##0.00"), d__REKAPITULACIJA_Total.ToString("####,##0.00"))


                            Next
                            API_PRINT_NORMAL_Line_Full()
                        End If
                    End If
                End If


' Jump target for empty groups; control falls straight to Next and the following group.
SKIP_TO_NEXT_ITEM_BECAUSE_NO_DATA:


            Next

            '2.0) +ukupno +porez rekap
            API_PRINT_NORMAL_Enter()
            ' Grand totals come from precomputed fields on In_Obj, not from adding up the group
            ' subtotals printed above.
            API_PRINT_BOLD_2_Centered(str_PRINT_UKUPNE_VRIJEDNOSTI)
            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, In_Obj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, In_Obj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, In_Obj.v__T_O_T_A_L__PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, In_Obj.v__T_O_T_A_L.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()

            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' Unlike the per-group recap, there is no Nothing check here, so
                ' Orig_Rekapitulacija_TOTAL_DTable1 must exist whenever the VAT flag is set.
                If Not In_Obj.Orig_Rekapitulacija_TOTAL_DTable1.Rows.Count = 0 Then

                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)                 'Caption for Rekapitulacija porez
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()

                    'REKAPITULACIJA POREZA
                    'Pdv, Osnovica, Total, PDV-NAME
                    For i_RedniBr_PDV = 0 To In_Obj.Orig_Rekapitulacija_TOTAL_DTable1.Rows.Count - 1          'INIT BROJ PDV-a

                        'Get data for porez
                        d__REKAPITULACIJA_Porez = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(In_Obj.Orig_Rekapitulacija_TOTAL_DTable1.Rows(i_RedniBr_PDV).Item("PDV"))
                        d__REKAPITULACIJA_Osnovica = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(In_Obj.Orig_Rekapitulacija_TOTAL_DTable1.Rows(i_RedniBr_PDV).Item("OSNOVICA"))
                        d__REKAPITULACIJA_Total = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(In_Obj.Orig_Rekapitulacija_TOTAL_DTable1.Rows(i_RedniBr_PDV).Item("TOTAL"))
                        str__REKAPITULACIJA_PDV_Naziv = mod_CONVERT_DATA_DB_To_APP_Get_TEXT(In_Obj.Orig_Rekapitulacija_TOTAL_DTable1.Rows(i_RedniBr_PDV).Item("gpdv_name"))

                        ' Same two-line layout as the per-group recap, with the tax name and base
                        ' first, then VAT and total.
                        API_PRINT_NORMAL_LeftAndRight_Smart(str__REKAPITULACIJA_PDV_Naziv, d__REKAPITULACIJA_Osnovica.ToString("####,##0.00"))
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(d__REKAPITULACIJA_Porez.ToString("####,##0.00"), d__REKAPITULACIJA_Total.ToString("####,##0.00"))

                    Next
                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            ' The footer is optional and is preceded by a blank line so it stands apart from the
            ' recap.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            ' Paper is fed before API_PRINT_REZAC is called, and the interface is closed only
            ' after both.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            'PRINTER CLOSE
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The fixed code plus the full exception text goes to the error file. The interface is
            ' closed here as well, because an exception skips the close at the end of the Try
            ' block.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4742006124" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

    ''' <summary>
    ''' Tables(0) of Artikli_PoPoreznimGrupama_DSet holds VAT groups with gpdv_name and gpdv_id_pk,
    ''' and Tables(1) holds sold articles with rs_gpdv_id_fk. For each group, every article row is
    ''' scanned and only matching rows are printed, so 3 groups and 50 rows make 150 comparisons.
    ''' There is no empty-group skip, so a group with no matching rows still prints its title and
    ''' column header.
    ''' </summary>
    Public Sub MAIN_PRINT_IZVJ_MATERIJALNO_PRODANI_ARTIKLI_PO_PDV_GRUPAMA(ByVal InObj As cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama)
        Try
            'temp
            Dim i As Integer
            Dim i_PDV_Id As Integer
            Dim i_RedniBr_PDV As Integer
            Dim str__G_R_O_U_P__NAME As String
            ' The group count is the row count of Tables(0), so the dataset needs at least two
            ' tables for the count printed before the group loop.
            Dim i_Br_PDV As Integer = InObj.Artikli_PoPoreznimGrupama_DSet.Tables(0).Rows.Count
            Dim str__NAZIV_ARTIKLA As String = ""
            Dim d__CIJENA_ARTIKLA As Double = 0
            Dim d__KOLICINA_ARTIKLA As Double = 0
            Dim d__TOTAL_ARTIKLA As Double = 0
            Dim d__REKAPITULACIJA_Porez As Double = 0
            Dim d__REKAPITULACIJA_Osnovica As Double = 0
            Dim d__REKAPITULACIJA_Total As Double = 0
            Dim str__REKAPITULACIJA_PDV_Naziv As String = ""
            Dim i_Pdv_FK As Integer = 0


            'PRINTER INIT
            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                'DEFAULT FONT A = 12 x 24
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PRODAJA_ARTIKALA_PO_PDV_GRUPAMA_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PRODAJA_ARTIKALA_PO_PDV_GRUPAMA_2)
            If InObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & InObj.SelDate.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                API_PRINT_BOLD_1_Centered(InObj.SelDate_Start.ToString("dd.MM.yyyy") & "-" & InObj.SelDate_End.ToString("dd.MM.yyyy"))
            End If
            ' The count covers every row of Tables(1). This includes rows whose rs_gpdv_id_fk
            ' matches no group, which are counted but never printed.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & CStr(InObj.Artikli_PoPoreznimGrupama_DSet.Tables(1).Rows.Count))

            'PDV GRUPE
            For i = 0 To i_Br_PDV - 1
                'data for PDV grupe
                str__G_R_O_U_P__NAME = mod_CONVERT_DATA_DB_To_APP_Get_TEXT(InObj.Artikli_PoPoreznimGrupama_DSet.Tables(0).Rows(i).Item("gpdv_name"))
                ' The id is converted to Integer so it can be compared with each article's
                ' converted foreign key.
                i_PDV_Id = mod_CONVERT_DATA_DB_To_APP_Get_INTEGER(InObj.Artikli_PoPoreznimGrupama_DSet.Tables(0).Rows(i).Item("gpdv_id_pk"))

                API_PRINT_NORMAL_Enter()
                API_PRINT_BOLD_1_Centered(str__G_R_O_U_P__NAME)
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_4_Columns(str_PRINT_GR_HEAD_NAZIV_ARTIKLA, str_PRINT_GR_HEAD_CIJENA, str_PRINT_GR_HEAD_KOL, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_Line_Full()

                '1) Sumiranje svih artikala po pojedinoj PDV grupi
                For Each drow As DataRow In InObj.Artikli_PoPoreznimGrupama_DSet.Tables(1).Rows
                    ' Rows are printed in the table's own order; no sort is applied here, unlike
                    ' the per-group report.
                    i_Pdv_FK = mod_CONVERT_DATA_DB_To_APP_Get_INTEGER(drow.Item("rs_gpdv_id_fk"))
                    If i_Pdv_FK = i_PDV_Id Then
                        'prodan artikl u PDV grupi

                        str__NAZIV_ARTIKLA = mod_CONVERT_DATA_DB_To_APP_Get_TEXT(drow.Item("ar_naziv"))
                        d__CIJENA_ARTIKLA = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(drow.Item("rs_cijena"))
                        d__KOLICINA_ARTIKLA = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(drow.Item("Kolicina"))
                        d__TOTAL_ARTIKLA = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(drow.Item("TOTAL"))

                        'Print me prodan artikl
                        API_PRINT_NORMAL_4_Columns(str__NAZIV_ARTIKLA, d__CIJENA_ARTIKLA.ToString("####,##0.00"), d__KOLICINA_ARTIKLA.ToString("####,###0.000"), d__TOTAL_ARTIKLA.ToString("####,##0.00"))

                    Else
                        '"artitkal nije u PDV grupi"
                        Continue For
                    End If
                Next

            Next

            '2. Print de total values
            API_PRINT_NORMAL_Enter()
            API_PRINT_BOLD_2_Centered(str_PRINT_UKUPNE_VRIJEDNOSTI)
            API_PRINT_NORMAL_Enter()

            ' Grand totals are taken from InObj fields and are not recomputed from the rows
            ' printed above.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, InObj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.v__T_O_T_A_L__PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.v__T_O_T_A_L.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()

            '3. Rekapitulacija PDV
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' Prints the whole-report recap from RekapitulacijaPoreza_DTable_FULL; this method
                ' has no per-group recap.
                If Not InObj.RekapitulacijaPoreza_DTable_FULL.Rows.Count = 0 Then

                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)                 'Caption for Rekapitulacija porez
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()

                    'REKAPITULACIJA POREZA
                    'Pdv, Osnovica, Total, PDV-NAME
                    For i_RedniBr_PDV = 0 To InObj.RekapitulacijaPoreza_DTable_FULL.Rows.Count - 1          'INIT BROJ PDV-a

                        'Get data for porez
                        d__REKAPITULACIJA_Porez = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(InObj.RekapitulacijaPoreza_DTable_FULL.Rows(i_RedniBr_PDV).Item("PDV"))
                        d__REKAPITULACIJA_Osnovica = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(InObj.RekapitulacijaPoreza_DTable_FULL.Rows(i_RedniBr_PDV).Item("OSNOVICA"))
                        d__REKAPITULACIJA_Total = mod_CONVERT_DATA_DB_To_APP_Get_DOUBLE(InObj.RekapitulacijaPoreza_DTable_FULL.Rows(i_RedniBr_PDV).Item("TOTAL"))
                        str__REKAPITULACIJA_PDV_Naziv = mod_CONVERT_DATA_DB_To_APP_Get_TEXT(InObj.RekapitulacijaPoreza_DTable_FULL.Rows(i_RedniBr_PDV).Item("gpdv_name"))

                        ' Each tax entry takes two lines, matching the header printed just above
                        ' it.
                        API_PRINT_NORMAL_LeftAndRight_Smart(str__REKAPITULACIJA_PDV_Naziv, d__REKAPITULACIJA_Osnovica.ToString("####,##0.00"))
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(d__REKAPITULACIJA_Porez.ToString("####,##0.00"), d__REKAPITULACIJA_Total.ToString("####,##0.00"))

                    Next
                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            'Plavo info
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            API_PRINT_NORMAL_Enter_Feed()
            ' The feed comes first, then API_PRINT_REZAC, and the interface is closed afterwards.
            API_PRINT_REZAC()

            'PRINTER CLOSE
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' Uses the same log code as the per-group report, so the log text alone does not show
            ' which of the two reports failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4742006124" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

End Class
