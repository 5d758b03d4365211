' The receipt review window (frm_Pregledi_RACUN_Item): what it shows for the receipt its callers load by id.

Public Class ReceiptItemTests

    ''' <summary>
    ''' Adds one receipt line whose amount and undiscounted amount are quantity times price, with no
    ''' discount and VAT always 20 % of the amount whatever the group name says. For Kava 2 x 1.5
    ''' that gives 3.0 and VAT 0.6. The article code is the name's first letter, so the name needs
    ''' at least one character.
    ''' </summary>
    Private Shared Sub AddLine(ByVal rac As cls_main_RACUN, ByVal naziv As String, ByVal kolicina As Double, ByVal cijena As Double)
        Dim r As DataRow = rac.StavkeRacunaDTable.NewRow()
        r("ar_sifra") = naziv.Substring(0, 1) : r("ar_naziv") = naziv : r("ar_jmj") = "kom" : r("gpdv_name") = "PDV 25%"
        r("rs_kolicina") = kolicina : r("rs_cijena") = cijena : r("rs_cijena_bez_popusta") = cijena : r("rs_popust") = 0.0
        r("rs_iznos") = kolicina * cijena : r("rs_iznos_bez_popusta") = kolicina * cijena : r("rs_pdv") = kolicina * cijena * 0.2
        r("rs_pov_naknada") = 0.0 : r("rs_tot_pov_naknada") = 0.0
        rac.StavkeRacunaDTable.Rows.Add(r)
    End Sub

    <Fact>
    Public Sub Receipt_review_shows_the_lines_payments_and_codes_of_the_receipt()
        ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(1)
        varConfig_LICENCE_WORK = New cls_settings_licence With {.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC}
        varConfig_TABLICA_RACUN = New cls_settings_rad_tablica_racun With {.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH = 12}
        ' The total 35.0 equals the two lines added below (2 x 1.5 + 1 x 32.0). The first payment
        ' covers all of it and the second payment is left unset.
        Dim rac As New cls_main_RACUN With {.Racun_Full_Nr = "7/P1/1", .Nadnevak_Vrijeme = New Date(2024, 3, 5, 10, 20, 30), .Total_Ukupno = 35.0,
                                            .Racun_Placanje_1_ID = 1, .Racun_Placanje_1_Name = "Novcanice", .Racun_Placanje_1_IZNOS = 35.0,
                                            .Fisk_fis_jir = "f81d4fae-7dec-11d0-a765-00a0c91e6bf6"}
        AddLine(rac, "Kava", 2, 1.5)
        AddLine(rac, "Sendvic", 1, 32.0)

        Using frm As New frm_Pregledi_RACUN_Item
            frm.SetData(rac)
            ' SetData keeps the very object it is given as the current bill.
            Assert.Same(rac, frm.CurrentBill)
            Assert.Equal(2, frm.UltraGrid_Main.Rows.Count)
            Assert.Equal("7/P1/1", frm.lbl_broj.Text)
            Assert.Equal("7/P1/1", frm.Barcode_RacunNr.BarcodeData)
            ' The expected text is built with the same format string, so the check holds in any
            ' culture.
            Assert.Equal("Novcanice : " & 35.0.ToString("####,##0.00"), frm.lbl_placanje_1.Text)
            ' an unused payment (id -1) and an unset date show nothing
            Assert.Equal("", frm.lbl_placanje_2.Text)
            Assert.Equal("", frm.lbl_nadnevak_isporuke.Text)
            Assert.NotNull(frm.picbox_qr_code.Image)
        End Using
    End Sub

End Class
