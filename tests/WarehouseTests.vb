' The warehouse part: the price-change (ZPC) document, the basic stock report, the availability of a bill's
' articles, the stock vs. inventory-book comparison, the warehouse analysis and the grid column helper.
Imports Infragistics.Win.UltraWinGrid

Public Class WarehouseTests

    Private Shared Sub PcLayout()
        ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(1)
        varConfig_LICENCE_WORK = New cls_settings_licence With {.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC}
    End Sub

    ''' <summary>A ZPC line as Skladiste_Get_PROMJENA_CIJENE_BY_ID returns it (second table).</summary>
    Private Shared Function ZpcLines() As DataTable
        ' Builds an empty table with the same columns as the ZPC lines, typed as integer ids,
        ' double prices and quantities, and string names. AddLine fills in only some of these
        ' columns, so the others stay DBNull.
        Dim t As New DataTable
        For Each col In {"pcs_id_pk", "pcs_pcz_id_fk", "pcs_ar_id_fk", "pcs_ar_old_pdv_id", "pcs_ar_new_pdv_id", "ar_grupa_fk"}
            t.Columns.Add(col, GetType(Integer))
        Next
        For Each col In {"pcs_ar_old_price_vpc", "pcs_ar_old_price_mpc", "pcs_ar_new_price_vpc", "pcs_ar_new_price_mpc", "pcs_ar_kolicina_skladiste",
                         "pcs_ar_zaduzenje_vpc", "pcs_ar_zaduzenje_pdv", "pcs_ar_zaduzenje_mpc", "gpdv_old_postotak", "gpdv_new_postotak"}
            t.Columns.Add(col, GetType(Double))
        Next
        For Each col In {"ar_naziv", "ar_jmj", "ga_name", "gpdv_old_name", "gpdv_new_name"}
            t.Columns.Add(col, GetType(String))
        Next
        Return t
    End Function

    ''' <summary>
    ''' Every line gets 25 % VAT both before and after the change. VPC is derived as MPC / 1.25, and
    ''' the charge is (newMpc - oldMpc) * kol. For Sok that is (15 - 12.5) * 10 = 25, and for Voda
    ''' it is (1.5 - 2) * 4 = -2.
    ''' </summary>
    Private Shared Sub AddLine(t As DataTable, id As Integer, naziv As String, kol As Double, oldMpc As Double, newMpc As Double)
        Dim r As DataRow = t.NewRow
        r("pcs_id_pk") = id : r("pcs_ar_id_fk") = id : r("ar_naziv") = naziv : r("ga_name") = "Pića"
        r("pcs_ar_old_pdv_id") = 1 : r("pcs_ar_new_pdv_id") = 1 : r("gpdv_old_name") = "PDV 25" : r("gpdv_new_name") = "PDV 25"
        r("gpdv_old_postotak") = 25.0 : r("gpdv_new_postotak") = 25.0
        r("pcs_ar_old_price_mpc") = oldMpc : r("pcs_ar_new_price_mpc") = newMpc
        r("pcs_ar_old_price_vpc") = oldMpc / 1.25 : r("pcs_ar_new_price_vpc") = newMpc / 1.25
        r("pcs_ar_kolicina_skladiste") = kol
        r("pcs_ar_zaduzenje_mpc") = (newMpc - oldMpc) * kol
        t.Rows.Add(r)
    End Sub

    <Fact>
    Public Sub Price_change_document_shows_its_lines_and_the_net_charge_and_sorts_by_charge()
        PcLayout()
        ' A Dokument_ID of -1 is expected to leave lbl_dokument empty. The date is expected in the
        ' form dd.MM.yyyy HH:mm.
        Dim zpc As New cls_sklad_ZPC_Item With {.ID = 7, .Broj = 3, .NadnevakVrijeme = New Date(2024, 3, 1, 8, 5, 0), .Dokument_ID = -1, .Opis = "Akcija"}
        zpc.Result_DTable = ZpcLines()
        AddLine(zpc.Result_DTable, 1, "Sok", 10, 12.5, 15.0)   ' +25,00
        AddLine(zpc.Result_DTable, 2, "Voda", 4, 2.0, 1.5)     ' -2,00
        ' The view is assigned before Recalculate_ALL, and the sort further down is read back
        ' through this same view.
        zpc.Result_DView = zpc.Result_DTable.DefaultView
        zpc.Recalculate_ALL()

        Dim frm As New frm_Skladiste_ZPC_Item
        frm.SetData(zpc, Enum_DialogMode.VIEW_READONLY)

        Assert.Equal(Enum_DialogMode.VIEW_READONLY, frm.enum_FormMode)
        Assert.Equal("3", frm.lbl_broj.Text)
        Assert.Equal("01.03.2024 08:05", frm.lbl_datum.Text)
        Assert.Equal("", frm.lbl_dokument.Text)
        Assert.Equal(2, frm.UltraGrid_Main.Rows.Count)
        ' The net charge is the sum of the line charges: 25 + (-2) = 23.
        Assert.Equal(23.0, zpc.Count_Zaduzenje_UKUPNO)
        ' The expected text is formatted with the same "####,##0.00" pattern, so the assertion
        ' follows the current culture's separators.
        Assert.Equal((23.0).ToString("####,##0.00"), frm.lbl_Count_Zaduzenje_UKUPNO.Text)

        ' Sort index 3 puts Voda first because its charge of -2 is lower than Sok's 25.
        ' GetNextFree_ID is expected to return 3 when ids 1 and 2 are in use.
        zpc.SortBy_Index = 3
        frm.Apply_GridListSort()
        Assert.Equal("Voda", zpc.Result_DView(0)("ar_naziv"))
        Assert.Equal(3, frm.GetNextFree_ID())
    End Sub

    <Fact>
    Public Sub Basic_stock_report_filters_by_stock_condition_and_name_together()
        PcLayout()
        Dim ds As New DataSet
        Dim art As DataTable = ds.Tables.Add()
        For Each col In {"ar_sifra", "ar_naziv", "ar_jmj", "gpdv_name", "ga_name"}
            art.Columns.Add(col, GetType(String))
        Next
        For Each col In {"ar_povratna_naknada", "ar_min_kol", "gpdv_postotak", "ar_cijena_vpc", "ar_cijena_mpc_1"}
            art.Columns.Add(col, GetType(Double))
        Next
        art.Columns.Add("ar_id_pk", GetType(Integer)) : art.Columns.Add("ar_pdv_fk", GetType(Integer))
        ' The values follow the order the columns were added: five strings, five doubles, then
        ' ar_id_pk and ar_pdv_fk. The apostrophe in the name is there to be matched by the search
        ' below.
        art.Rows.Add("1", "Ca'ffe", "kom", "PDV 25", "Pića", 0, 0, 25, 8, 10, 1, 1)
        art.Rows.Add("2", "Caj", "kom", "PDV 25", "Pića", 0, 0, 25, 8, 10, 2, 1)
        art.Rows.Add("3", "Sok", "kom", "PDV 25", "Pića", 0, 5, 25, 8, 10, 3, 1)
        ' Receipts and issues are keyed by article id. Article 3 receives 2, while articles 1 and
        ' 2 only have issues of 3 and 1. That gives stock of -3, -1 and +2.
        Dim primke As DataTable = ds.Tables.Add() : primke.Columns.Add("ps_ar_id_fk", GetType(Integer)) : primke.Columns.Add("PrimkeKolicina", GetType(Double))
        primke.Rows.Add(3, 2.0)
        Dim izdatnice As DataTable = ds.Tables.Add() : izdatnice.Columns.Add("is_ar_id_fk", GetType(Integer)) : izdatnice.Columns.Add("IzdatniceKolicina", GetType(Double))
        izdatnice.Rows.Add(1, 3.0) : izdatnice.Rows.Add(2, 1.0)
        ' Three more empty tables are added, so the set holds six tables in all, and the last
        ' three have no rows.
        ds.Tables.Add() : ds.Tables.Add() : ds.Tables.Add()
        Dim stanje As New cls_sklad_REPORT_Stanje_Osnovno(ds, New Date(2000, 1, 1), New Date(2024, 5, 2, 14, 30, 0))

        Dim frm As New frm_Skladiste_Report_SKLADISTE_OSNOVNO
        frm.SetData(stanje)
        Assert.Equal(3, frm.UltraGrid_Main.Rows.Count)
        Assert.Equal(str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA, stanje.SortBy_Description)

        ' The below-zero filter keeps Ca'ffe (-3) and Caj (-1) and drops Sok (+2).
        stanje.Filter_Main_Index = 2
        stanje.Filter_Main_Description = frm_StanjeSklad_FilterOption_ISPOD_NULTE_VRIJEDNOSTI
        frm.ApplyFilter()
        Assert.Equal(2, frm.UltraGrid_Main.Rows.Count)

        ' The search is applied on top of the stock filter, so of the two remaining rows only
        ' Ca'ffe contains "a'f". The quote in the search text is matched literally.
        frm.Grid_START_SEARCH_ADVANCED_MAIN("a'f")
        Assert.Equal(1, frm.UltraGrid_Main.Rows.Count)
        Assert.Equal("Ca'ffe", stanje.DView_STANJE_SKLADISTA(0)("ar_naziv"))
        Assert.Equal(frm_StanjeSklad_CountLabel & " 1", frm.lbl_ListCount.Text)

        ' positive stock: only Sok (receipt 2); clearing the search keeps the stock filter
        stanje.Filter_Main_Index = 3
        ' An empty search clears the name condition, but the stock filter still applies. Index 3
        ' keeps only positive stock, which is Sok at +2.
        frm.Grid_START_SEARCH_ADVANCED_MAIN("")
        Assert.Equal(1, stanje.DView_STANJE_SKLADISTA.Count)
        Assert.Equal("Sok", stanje.DView_STANJE_SKLADISTA(0)("ar_naziv"))
    End Sub

    <Fact>
    Public Sub Availability_marks_only_articles_asked_above_a_positive_need_and_the_stock()
        PcLayout()
        Dim info As New cls_sklad_REPORT_Dostupnost_Info
        ' Only Sok is asked for above a positive need, 5 against 3. Voda has a need of 0, and
        ' Kava's 2 equals its 2, so neither is marked. The row order here is the order of the
        ' colours read below.
        info.Artikli_DTable_NEW.Rows.Add("Sok", 5.0, 3.0)
        info.Artikli_DTable_NEW.Rows.Add("Voda", 0.0, -2.0)
        info.Artikli_DTable_NEW.Rows.Add("Kava", 2.0, 2.0)
        ' The counts are set by hand; the labels are only expected to show them.
        info.Broj_Artikala = 3 : info.Broj_NedostupniArtikli = 1 : info.Broj_DostupniArtikli = 2

        ' With the argument 2, the quantity column is expected to get the format N2.
        Dim frm As New frm_Skladiste_Report_DOSTUPNOST_INFO(2)
        frm.SetData(info)
        Assert.Equal("1", frm.lbl_nedostupni.Text)
        Assert.Equal("2", frm.lbl_dostupni.Text)
        Dim colors = frm.UltraGrid_Main.Rows.Cast(Of UltraGridRow).Select(Function(r) r.Appearance.ForeColor).ToArray()
        Assert.Equal(ObjSkin_FORMS.Form_ForeColor_Error, colors(0))
        Assert.NotEqual(ObjSkin_FORMS.Form_ForeColor_Error, colors(1))
        Assert.NotEqual(ObjSkin_FORMS.Form_ForeColor_Error, colors(2))
        Assert.Equal("N2", frm.UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Format)
    End Sub

    <Fact>
    Public Sub Stock_vs_inventory_book_counts_the_days_that_differ()
        PcLayout()
        Dim obj As New cls_sklad_SERVIS_Razlika_Skladiste_KnjPopisa With {.SelectedDay_Start = New Date(2024, 3, 1), .SelectedDay_End = New Date(2024, 3, 3)}
        ' Each day is stamped at 23:59:59. The fourth value equals the second minus the third, for
        ' example 90 - 95.5 = -5.5. The two str_GRESKA rows give the error count of 2.
        obj.ResultList_Dtable.Rows.Add(New Date(2024, 3, 1, 23, 59, 59), 100.0, 100.0, 0.0, str_ISPRAVNO)
        obj.ResultList_Dtable.Rows.Add(New Date(2024, 3, 2, 23, 59, 59), 90.0, 95.5, -5.5, str_GRESKA)
        obj.ResultList_Dtable.Rows.Add(New Date(2024, 3, 3, 23, 59, 59), 80.0, 79.0, 1.0, str_GRESKA)

        Dim frm As New frm_Skladiste_Servis_RAZLIKA_SKLADISTE_KNJIG_POPISA
        frm.SetData(obj)
        Assert.Equal("2", frm.lbl_broj_gresaka.Text)
        ' The period label shows only the dates of SelectedDay_Start and SelectedDay_End.
        Assert.Equal(str_RAZDOBLJE & " 01.03.2024 - 03.03.2024", frm.lbl_description.Text)
        Assert.Equal(3, frm.UltraGrid_Main.Rows.Count)
    End Sub

    <Fact>
    Public Sub Analysis_lists_the_problems_grouped_by_object()
        PcLayout()
        Dim obj As New cls_sklad_SERVIS_Analiza_Skladista
        obj.ResultList_Dtable.Rows.Add(4, "PRIMKA", "Primka: 4/2023", "PRIMKA NIJE U POSL. GODINI", "")
        obj.ResultList_Dtable.Rows.Add(9, "ARTIKAL", "(9) Sok", "NEAKTIVAN ARTIKAL U SKLAD. DOK.", "")
        ' Sorting by Objekt first puts ARTIKAL ahead of PRIMKA. The grid is expected to show the
        ' rows in this view order.
        obj.ResultList_DView.Sort = "Objekt, Name"

        Dim frm As New frm_Skladiste_Servis_ANALIZA_SKLADISTA
        frm.SetData(obj)
        Assert.Equal(2, frm.UltraGrid_Main.Rows.Count)
        Assert.Equal("ARTIKAL", frm.UltraGrid_Main.Rows(0).Cells("Objekt").Value)
        Assert.True(frm.UltraGrid_Main.DisplayLayout.Bands(0).Columns("ID").Hidden)
    End Sub

    <Fact>
    Public Sub Grid_column_helper_takes_calls_that_leave_out_the_alignments()
        ' The Using block disposes the form and the grid together at the end of the test.
        Using f As New Form, grid As New UltraGrid
            f.Controls.Add(grid)
            Dim t As New DataTable : t.Columns.Add("rs_cijena", GetType(Double)) : t.Rows.Add(1.5)
            grid.DataSource = t.DefaultView
            ' The empty arguments leave out the alignment parameters, so TextHAlign is expected to
            ' stay at HAlign.Default.
            mod_ultra_grid_SetAppereanceOfColumn(grid, "rs_cijena", "Cijena", "N2", 110, , , 2)
            Dim col As UltraGridColumn = grid.DisplayLayout.Bands(0).Columns("rs_cijena")
            Assert.False(col.Hidden)
            Assert.Equal("Cijena", col.Header.Caption)
            Assert.Equal("N2", col.Format)
            Assert.Equal(Infragistics.Win.HAlign.Default, col.CellAppearance.TextHAlign)
        End Using
    End Sub

End Class
