' The warehouse procedures through the program's own data layer (cls_db_DATABASE) and report classes, under the SQL
' Server stand-in: a receipt with two lines and an issue of one of them, read back as the article card and the basic
' stock report compute them.
Imports System.Data

''' <summary>
''' Posts a two-line receipt and then an issue into a warehouse database through cls_db_DATABASE,
''' and reads the results back through the article card and the stock-on-date report. The fixture is
''' shared across the class and supplies the port, the credentials and the database from
''' Fx.NewDatabase. The assertion that the first issue number is 1 expects that database to hold no
''' earlier issues. The receipt must be posted before the issue, and both before the reads.
''' </summary>
Public Class WarehouseProceduresDalTests
    Implements IClassFixture(Of WarehouseDatabaseFixture)

    Private ReadOnly Fx As WarehouseDatabaseFixture

    Public Sub New(fixture As WarehouseDatabaseFixture)
        Fx = fixture
    End Sub

    <Fact>
    Public Sub Posted_receipt_and_issue_show_in_the_article_card_and_the_stock_report()
        Dim dbo As New cls_db_DATABASE(New cls_settings_dbase("127.0.0.1," & WarehouseDatabaseFixture.Port, Fx.NewDatabase("dal"),
                                                              WarehouseDatabaseFixture.User, WarehouseDatabaseFixture.Password, 0))
        Dim knjizenje As New Date(2026, 2, 2, 10, 0, 0)

        ' receipt: 10 Kava at 6.00 (retail 12.50), 5 Sok at 3.00 (retail 5.00), posted
        Dim primka = dbo.DBase_Skladiste_Get_PRIMKA_INIT()
        ' An ID of -1 marks a receipt that has not been saved yet.
        Assert.Equal(-1, primka.ID)
        For Each l In {(1, 10.0, 6.0, 12.5), (2, 5.0, 3.0, 5.0)}
            Dim r = primka.ArtikliList_DTable.NewRow()
            r("ps_ar_id_fk") = l.Item1 : r("ps_ar_kolicina") = l.Item2 : r("ps_ar_cijena_vpc") = l.Item3 : r("ps_ar_pdv_id_fk") = 1
            ' For Kava: base 10 × 6 = 60, VAT 15 and total 75 at the 25% rate the test applies.
            r("ps_tot_osnovica") = l.Item2 * l.Item3 : r("ps_tot_pdv") = l.Item2 * l.Item3 * 0.25 : r("ps_tot_ukupno") = l.Item2 * l.Item3 * 1.25
            r("ps_calc_pdv_id_fk") = 1 : r("ps_calc_mpc") = l.Item4 : r("ps_zaduzenje_mpc") = l.Item2 * l.Item4
            ' Kava's retail charge is 10 × 12.5 = 125, split into 125 / 1.25 = 100 net and 125 ×
            ' 0.2 = 25 VAT.
            r("ps_zaduzenje_vpc") = l.Item2 * l.Item4 / 1.25 : r("ps_zaduzenje_pdv") = l.Item2 * l.Item4 * 0.2
            primka.ArtikliList_DTable.Rows.Add(r)
        Next
        primka.ArtikliList_DView = primka.ArtikliList_DTable.DefaultView
        primka.Broj = "R-1" : primka.Time = knjizenje.Date : primka.Time_Knjizenja = knjizenje : primka.Proknjizeno = True
        primka = dbo.DBase_Skladiste_Insert_PRIMKA(primka)
        Assert.NotEqual(-1, primka.ID)

        ' issue: 3 Kava, posted the next day
        Dim izdatnica = dbo.DBase_Skladiste_Get_IZDATNICA_INIT()
        Assert.Equal(1, izdatnica.Broj)
        Dim z = izdatnica.Result_DTable.NewRow()
        z("is_ar_id_fk") = 1 : z("is_kolicina") = 3 : z("is_pros_nab_vpc") = 6 : z("is_pdv_id_fk") = 1 : z("is_mpc") = 12.5
        ' For 3 Kava: cost 3 × 6 = 18, and retail 3 × 12.5 = 37.5, split into 30 net and 7.5 VAT.
        z("is_tot_pros_nab_vpc") = 18 : z("is_tot_osnovica") = 30 : z("is_tot_pdv") = 7.5 : z("is_tot_ukupno") = 37.5
        izdatnica.Result_DTable.Rows.Add(z)
        izdatnica.Result_DView = izdatnica.Result_DTable.DefaultView
        izdatnica.Time = knjizenje.AddDays(1) : izdatnica.Proknjizeno = True
        dbo.DBase_Skladiste_Insert_IZDATNICA(izdatnica)

        ' The range covers the whole year, which holds both postings, and the card is for article
        ' 1.
        Dim card = dbo.DBase_Skladiste_Get_KARTICA_ARTIKLA(New Date(2026, 1, 1), New Date(2026, 12, 31, 23, 59, 59), 1)
        ' 10 received minus 3 issued leaves 7.
        Assert.Equal(7.0, card.var_period_KOLICINA_STANJE)
        Assert.Equal(10.0, card.var_period_count_Primke_KOLICINA)
        Assert.Equal(3.0, card.var_period_count_Izdatnice_KOLICINA)
        Assert.Equal(6.0, card.var_Prosjecna_Nabavna_VPC)
        ' The financial balance is the receipt's retail charge of 125 minus the issue's retail
        ' value of 37.5.
        Assert.Equal(125.0 - 37.5, card.var_period_FIN_SALDO)

        Dim stanje = dbo.DBase_Skladiste_Get_STANJE_SKLADISTA_NA_DAN(New Date(2026, 1, 1), New Date(2026, 12, 31, 23, 59, 59))
        ' The dictionary is keyed by article name, so the test relies on articles 1 and 2 being
        ' named Kava and Sok. ToDictionary throws if a name repeats.
        Dim kol = stanje.DTable_STANJE_SKLADISTA.Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r("ar_naziv")), Function(r) CDbl(r("kol_stanje")))
        Assert.Equal(7.0, kol("Kava"))
        Assert.Equal(5.0, kol("Sok"))
    End Sub

End Class
