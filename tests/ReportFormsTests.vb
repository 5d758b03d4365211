' The report and receipt-review windows: what each shows for the report object its caller hands it
' (financial basic, tips, turnover and tips, sold articles, top list, by hour, by month, daily turnover
' book, receipt lists, automatic print) and the goods/services split of the tax report by category.

Public Class ReportFormsTests

    ''' <summary>
    ''' Shared settings that every window test sets before creating a window: the first skin, the PC
    ''' program type, and fresh basic-work and report-print settings. The tests that only build
    ''' report objects skip it.
    ''' </summary>
    Private Shared Sub PcLayout()
        ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(1)
        varConfig_LICENCE_WORK = New cls_settings_licence With {.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC}
        varConfig_RAD_OSNOVNO = New cls_settings_rad_osnovno
        varConfig_PRINT_OPTIONS = New cls_settings_print_izvjestaji
    End Sub

    ''' <summary>
    ''' Builds an empty table from column specs. A ':d' suffix gives a Double column, ':i' an
    ''' Integer one, and no suffix or any other suffix a String one. For example "TOTAL:d" adds a
    ''' Double column TOTAL and "ar_naziv" a String column ar_naziv.
    ''' </summary>
    Private Shared Function Table(ParamArray cols() As String) As DataTable
        Dim t As New DataTable
        For Each c As String In cols
            Dim parts() As String = c.Split(":"c)
            t.Columns.Add(parts(0), If(parts.Length > 1 AndAlso parts(1) = "d", GetType(Double), If(parts.Length > 1 AndAlso parts(1) = "i", GetType(Integer), GetType(String))))
        Next
        Return t
    End Function

    ''' <summary>
    ''' Three articles whose quantities add to 60 and whose totals add to 95, the TOTAL of the
    ''' single recap row. The caller's period type is set after construction.
    ''' </summary>
    Private Shared Function SoldArticles(ByVal period As Enum_Period_Type) As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno
        Dim art = Table("ar_id_pk:i", "ar_sifra", "ar_naziv", "ga_name", "rs_cijena:d", "Kolicina:d", "POV_NAK:d", "PDV:d", "Total:d")
        art.Rows.Add(1, "1", "Kava", "Topli", 1.5, 10.0, 0.0, 3.0, 15.0)
        art.Rows.Add(2, "2", "Sok", "Hladni", 2.0, 30.0, 1.5, 11.7, 60.0)
        art.Rows.Add(3, "3", "Voda", "Hladni", 1.0, 20.0, 1.0, 3.8, 20.0)
        Dim rek = Table("gpdv_name", "TOTAL:d", "PDV:d", "POV_NAK:d", "OSNOVICA:d")
        rek.Rows.Add("PDV 25%", 95.0, 18.5, 2.5, 74.0)
        Dim obj As New cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno(art, rek, New Date(2024, 3, 1), New Date(2024, 3, 31))
        obj.enum_PeriodType = period
        Return obj
    End Function

    <Fact>
    Public Sub Category_tax_recap_is_split_into_goods_and_services_summed_by_rate()
        Dim obj As New cls_izvj_Fin_KATEGORIJE_POREZI
        obj.RekapitulacijaPoreza_PoKategorijama_FULL_DTable = Table("ar_kat_id_fk:i", "KATEGORIJA_ARTIKALA", "gpdv_name", "TOTAL:d", "PDV:d", "POV_NAK:d", "OSNOVICA:d")
        With obj.RekapitulacijaPoreza_PoKategorijama_FULL_DTable.Rows
            .Add(1, "Roba", "PDV 25%", 100.0, 20.0, 0.0, 80.0)
            .Add(2, "Usluga", "PDV 25%", 50.0, 10.0, 0.0, 40.0)
            .Add(3, "Najam", "PDV 25%", 25.0, 5.0, 0.0, 20.0)
            .Add(2, "Usluga", "PDV 13%", 11.3, 1.3, 0.0, 10.0)
        End With
        ' Fill splits the full table into a goods table and a services table. The asserts show
        ' that only category 1 lands in goods, while categories 2 and 3 both land in services and
        ' are summed per rate name.
        obj.Fill_RekapitulacijaPoreza_ROBA_USLUGA()

        Assert.Equal(1, obj.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows.Count)
        Assert.Equal(100.0, CDbl(obj.RekapitulacijaPoreza_PoKategorijama_ROBA_DTable.Rows(0)("TOTAL")))
        Dim usluge = obj.RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable
        Assert.Equal(2, usluge.Rows.Count)
        ' 75 = 50 (Usluga) + 25 (Najam) and the base 60 = 40 + 20. Rows of the same rate from
        ' different categories become one row, and the 13 % row stays on its own, giving two
        ' service rows.
        Assert.Equal(75.0, CDbl(usluge.Select("gpdv_name = 'PDV 25%'")(0)("TOTAL")))
        Assert.Equal(60.0, CDbl(usluge.Select("gpdv_name = 'PDV 25%'")(0)("OSNOVICA")))
    End Sub

    <Fact>
    Public Sub Basic_financial_report_shows_the_totals_and_the_tax_recap_of_the_period()
        PcLayout()
        Dim rek = Table("gpdv_name", "TOTAL:d", "PDV:d", "POV_NAK:d", "OSNOVICA:d")
        rek.Rows.Add("PDV 25%", 125.0, 25.0, 0.0, 100.0)
        Dim os As New cls_izvj_Fin_OSNOVNO With {.enum_PeriodType = Enum_Period_Type.PERIOD, .SelectedDay_Start = New Date(2024, 3, 1),
                                                 .SelectedDay_End = New Date(2024, 3, 31), .RekapitulacijaPoreza_DTable = rek, .tot_TOTAL = 125.0,
                                                 .tot_PDV = 25.0, .tot_OSNOVICA = 100.0, .UkupanBrojRacuna = 4, .PocetniRacunFull = "1/P1/1", .ZavrsniRacunFull = "4/P1/1"}
        Using frm As New frm_Izvj_Fin_OSNOVNO
            ' The calls run in this order: the report object first, then the static captions, then
            ' the result that fills the labels and the rich text.
            frm.SetData_FINANC_OSNOVNO(os)
            frm.SetAllStaticStrings()
            frm.DisplayResult_OSNOVNO()
            Assert.Equal("4", frm.lbl_uk_broj_racuna.Text)
            Assert.Equal(125.0.ToString("####,##0.00"), frm.lbl_ukupno.Text)
            ' The PERIOD period type selects the period caption for the main label.
            Assert.Equal(str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N, frm.lbl_main.Text)
            Assert.Contains("PDV 25%", frm.rtxt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Tips_report_lists_each_employee_with_his_tips_by_payment()
        PcLayout()
        Dim nap As New cls_izvj_Fin_NAPOJNICE With {.enum_PeriodType = Enum_Period_Type.DNEVNO, .SelectedDay = New Date(2024, 3, 5)}
        nap.Promet_PO_DJELATNICIMA_NAPOJNICE_RAW_DTable = Table("rz_djelatnik_id_fk:i", "dj_name", "np_id_pk:i", "np_name", "np_sort:i", "sypl_id_pk:i", "sypl_name_short", "sypl_name_long", "sypl_sort:i", "TOTAL:d")
        nap.Promet_PO_DJELATNICIMA_NAPOJNICE_RAW_DTable.Rows.Add(1, "Ana", 1, "Gotovina", 1, 1, "G", "Gotovinsko plaćanje", 1, 5.0)
        nap.Promet_PO_DJELATNICIMA_NAPOJNICE_RAW_DTable.Rows.Add(2, "Ivo", 2, "Kartica", 2, 2, "K", "Kartično plaćanje", 2, 3.0)
        ' Fill_ALL runs on the raw per-employee, per-payment rows before the object reaches the
        ' window. The window's two display calls then fill the summary text and the detailed text.
        nap.Fill_ALL()
        Using frm As New frm_Izvj_Fin_NAPOJNICE
            frm.SetData(nap)
            frm.DisplayResult_OSNOVNO()
            frm.DisplayResult_DETALJNO()
            ' The total is the sum of both employees' tips, 5.0 + 3.0.
            Assert.Equal(8.0.ToString("####,##0.00"), frm.lbl_ukupno.Text)
            Assert.Contains("Ana", frm.rtxt_detaljno.Text)
            Assert.Contains("Ivo", frm.rtxt_detaljno.Text)
            Assert.Contains("Kartica", frm.rtxt_osnovno.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Only_the_daily_sold_articles_report_can_book_a_goods_receipt()
        PcLayout()
        Using frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Osnovno
            frm.SetData(SoldArticles(Enum_Period_Type.PERIOD))
            ' A PERIOD report keeps the goods-receipt button disabled.
            Assert.False(frm.UltraButton_KreirajPrimku.Enabled)
            ' Calling the option directly still leaves the dialog result at None, so outside a
            ' daily report the window does not close with a result.
            frm.StartOption_KREIRAJ_PRIMKU()
            Assert.Equal(DialogResult.None, frm.DialogResult)
            Assert.Equal(3, frm.UltraGrid_Main.Rows.Count)
            ' The total quantity over the three grid rows is 10 + 30 + 20 = 60.
            Assert.Equal(60.0.ToString("####,##0.00"), frm.lbl_TOTAL_KOLICINA.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Top_list_puts_the_best_selling_article_first()
        PcLayout()
        Dim obj = SoldArticles(Enum_Period_Type.PERIOD)
        Using frm As New frm_Izvj_Rest_PRODAJA_TOP_LISTA_ARTIKALA
            frm.SetData(obj)
            ' SetData orders the object's own view, not a copy. Sok (quantity 30, total 60) comes
            ' first and Kava (10, 15) last, whether ordered by quantity or by total.
            Assert.Equal("Sok", obj.ArticlesDView_FULL(0)("ar_naziv"))
            Assert.Equal("Kava", obj.ArticlesDView_FULL(2)("ar_naziv"))
            ' Sort index 3 orders by article name, putting Kava before Sok and Voda, and the sort
            ' label names that order.
            obj.SortBy_Index = 3
            frm.Apply_SortByCurrentIndex()
            Assert.Equal("Kava", obj.ArticlesDView_FULL(0)("ar_naziv"))
            Assert.Equal(str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA, frm.lbl_SortBy.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Sales_by_hour_and_by_month_show_their_totals()
        PcLayout()
        Dim hours = Table("Hour:i", "Total:d")
        ' The hours are added out of order (9, then 8). The result view starts with the 8 o'clock
        ' row, labelled from that hour to the next, and the total label sums both rows: 30 + 10 =
        ' 40.
        hours.Rows.Add(9, 30.0) : hours.Rows.Add(8, 10.0)
        Using frm As New frm_Izvj_Rest_PRODAJA_PO_SATIMA
            frm.SetData(New cls_izvj_Rest_PRODAJA_PO_SATIMA(New Date(2024, 3, 1), New Date(2024, 3, 2), hours))
            Assert.Equal(40.0.ToString("####,##0.00"), frm.lbl_TOTAL.Text)
            Assert.Equal("08 - 09 h", frm.var_CurrentObj.ResList_Dview(0)("Hour_Period"))
        End Using
        Dim months = Table("MJESEC:i", "BR_RACUNA:i", "TOTAL:d", "PDV:d")
        months.Rows.Add(3, 4, 125.0, 25.0)
        Using frm As New frm_Izvj_Rest_PRODAJA_PO_MJESECIMA
            frm.SetData(New cls_izvj_Rest_PRODAJA_PO_MJESECIMA(months, 2024))
            ' One month of data still gives twelve grid rows, one for each month of the year. The
            ' total label shows that one month's 125.
            Assert.Equal(12, frm.UltraGrid_Main.Rows.Count)
            Assert.Equal(125.0.ToString("####,##0.00"), frm.lbl_TOTAL.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Daily_turnover_book_lists_the_days_in_date_order_with_the_period_totals()
        PcLayout()
        Dim book As New cls_izvj_List_DNEVNI_PROMETI_Osnovno With {.Selected_Day_Start = New Date(2024, 3, 1), .Selected_Day_End = New Date(2024, 3, 31)}
        book.ListaPrometa.Rows.Add(New Date(2024, 3, 2), 40.0, 0.0, 10.0, 50.0, 2, "3/P1/1", "4/P1/1")
        ' The days are added in reverse order, and SetData sorts the assigned view so that 1 March
        ' comes first.
        book.ListaPrometa.Rows.Add(New Date(2024, 3, 1), 80.0, 0.0, 20.0, 100.0, 2, "1/P1/1", "2/P1/1")
        book.ListaPrometaDView = book.ListaPrometa.DefaultView
        ' The total label shows this object's tot_TOTAL, here 150, which is the sum of the two
        ' days' 100 and 50.
        book.Tot_DnevniPromet_Fin_OSNOVNO_Obj = New cls_izvj_Fin_OSNOVNO With {.tot_TOTAL = 150.0, .tot_PDV = 30.0, .tot_OSNOVICA = 120.0}
        Using frm As New frm_Izvj_List_DNEVNI_PROMETI_Osnovno
            frm.SetData(book)
            Assert.Equal(2, frm.UltraGrid_Main.Rows.Count)
            Assert.Equal(New Date(2024, 3, 1), book.ListaPrometaDView(0)("rz_dan"))
            Assert.Equal(150.0.ToString("####,##0.00"), frm.lbl_total.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Receipt_lists_print_every_list_except_all_receipts()
        PcLayout()
        Dim rows = Table("rz_id_pk:i", "rz_broj:i", "rz_broj_full", "np_name", "dj_name", "rz_iznos:d", "rz_popust:d", "tv_ime", "na_ime")
        rows.Rows.Add(1, 1, "1/P1/1", "Gotovina", "Ana", 20.0, 0.0, "", "")
        rows.Rows.Add(2, 2, "2/P1/1", "Kartica", "Ivo", 5.0, 0.0, "", "")
        Dim svi As New cls_preg_Racuni_MAIN With {.ListaRacuna_DTable = rows, .TOT_Total = 25.0}
        Using frm As New frm_Pregledi_RACUN_List_Main
            frm.SetData(Enum_Racuni_MailList_Data.SVI, svi)
            ' The all-receipts list keeps its print button disabled. Its total label shows the
            ' object's TOT_Total, 25 = 20 + 5.
            Assert.False(frm.UltraButton_TisakRacuna.Enabled)
            Assert.Equal(25.0.ToString("####,##0.00"), frm.lbl_TOTAL.Text)
        End Using
        ' The storno list gets its own copy of the rows, and its period label shows the period's
        ' end date as dd.MM.yyyy.
        Dim storno As New cls_preg_Racuni_STORNO_List With {.ListaRacuna_DTable = rows.Copy, .Selected_Day_START = New Date(2024, 3, 1), .Selected_Day_END = New Date(2024, 3, 31)}
        Using frm As New frm_Pregledi_RACUN_List_Main
            frm.SetData(Enum_Racuni_MailList_Data.STORNO, storno)
            Assert.True(frm.UltraButton_TisakRacuna.Enabled)
            Assert.Contains("31.03.2024", frm.lbl_period.Text)
            ' Sort index 3 puts receipt 2/P1/1 (amount 5.0) ahead of 1/P1/1 (amount 20.0).
            storno.SortBy_Index = 3
            frm.Apply_SortByCurrentIndex()
            Assert.Equal("2/P1/1", storno.ListaRacuna_DView(0)("rz_broj_full"))
        End Using
    End Sub

    <Fact>
    Public Sub Automatic_print_of_a_period_whose_start_is_after_its_end_has_no_days()
        PcLayout()
        Using frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Auto_Print
            ' From 10 March 00:00 to 12 March 23:59:59 the count is three days: the 10th, 11th and
            ' 12th.
            frm.SetData(New Date(2024, 3, 10, 0, 0, 0), New Date(2024, 3, 12, 23, 59, 59))
            Assert.Equal("3", frm.lbl_count_TOTAL.Text)
            ' Calling SetData again on the same window recounts the days. A start two days after
            ' the end gives zero days, not a negative count.
            frm.SetData(New Date(2024, 3, 12), New Date(2024, 3, 10))
            Assert.Equal("0", frm.lbl_count_TOTAL.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Every_article_of_a_VAT_group_carries_the_group_totals()
        Dim grupe = Table("gpdv_id_pk:i", "gpdv_name")
        grupe.Rows.Add(1, "PDV 25%")
        Dim art = Table("ar_naziv", "rs_gpdv_id_fk:i", "Kolicina:d", "PDV:d", "POV_NAK:d", "TOTAL:d",
                        "TOT_OSNOVICA:d", "TOT_PDV:d", "TOT_UKUPNO:d", "TOT_POV_NAK:d")
        ' Each article row gets only its first six values, so its four TOT_ columns start empty
        ' and the constructor fills them.
        art.Rows.Add("Kava", 1, 10.0, 3.0, 0.0, 15.0)
        art.Rows.Add("Sok", 1, 30.0, 12.0, 0.0, 60.0)
        Dim rek = Table("gpdv_name", "TOTAL:d", "PDV:d", "POV_NAK:d", "OSNOVICA:d")
        rek.Rows.Add("PDV 25%", 75.0, 15.0, 0.0, 60.0)
        ' The same recap table is passed twice. After construction, every article row in the set's
        ' second table carries its group's totals, 75 and base 60, taken from the PDV 25% recap
        ' row.
        Dim obj As New cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama(grupe, art, rek, rek, New Date(2024, 3, 1), New Date(2024, 3, 31))
        For Each r As DataRow In obj.Artikli_PoPoreznimGrupama_DSet.Tables(1).Rows
            Assert.Equal(75.0, CDbl(r("TOT_UKUPNO")))
            Assert.Equal(60.0, CDbl(r("TOT_OSNOVICA")))
        Next
    End Sub

End Class
