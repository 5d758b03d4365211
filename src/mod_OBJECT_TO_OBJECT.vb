' Maps one business object or table onto another: invoices and offers into offers, print copies
' and payment-barcode fields, sold-article reports and orders into goods-receipt lines, and
' warehouse stock rows into opening-stock tables. Each function walks its input row by row, copies
' columns by name into a new or given target, and derives prices and totals with
' mod_public_ROUND_DOUBLE at two decimals. Receipt lines take prices, VAT and return fees from the
' article lookup helpers, not from the source rows. The module keeps no state of its own, but it
' relies on the shared var_DatabaseObject and varConfig_LICENCE_WORK objects.
Imports BluePOSM
Public Module mod_OBJECT_TO_OBJECT
    ''' <summary>
    ''' Builds a new offer from an invoice. Header and customer fields are copied, and each invoice
    ''' line becomes an offer line. The totals are then summed again from those offer lines rather
    ''' than taken over from the invoice, so they always match the copied lines.
    ''' </summary>
    Public Function mod_object_to_object_Get_PONUDA_From_RACUN(inRacun As cls_main_RACUN) As cls_man_PONUDA_Item

        Dim m_Ponuda As New cls_man_PONUDA_Item


        '################################################################
        m_Ponuda.ID = -1
        ' A new offer number is fetched from var_DatabaseObject on every call, before any line is
        ' copied.
        m_Ponuda.Broj = var_DatabaseObject.Management_Get_PONUDA_BROJ_NEXT
        m_Ponuda.Nadnevak = Now
        m_Ponuda.Status = False
        m_Ponuda.Djelatnik_ID = inRacun.Djelatnik_ID
        m_Ponuda.Djelatnik_Name = inRacun.Djelatnik_Name
        '
        m_Ponuda.Tvrtka_ID = inRacun.Racun_Tvrtka_ID
        m_Ponuda.Tvrtka_Name = inRacun.Racun_Tvrtka_Name
        m_Ponuda.Tvrtka_Address_Name = inRacun.Racun_Tvrtka_Address_Name
        m_Ponuda.Tvrtka_Address_Number = inRacun.Racun_Tvrtka_Address_Number
        m_Ponuda.Tvrtka_Mjesto_Name = inRacun.Racun_Tvrtka_Mjesto_Name
        m_Ponuda.Tvrtka_Mjesto_PostanskiBroj = inRacun.Racun_Tvrtka_Mjesto_PostanskiBroj
        m_Ponuda.Tvrtka_OIB = inRacun.Racun_Tvrtka_OIB
        m_Ponuda.Tvrtka_Porezni_broj = inRacun.Racun_Tvrtka_Porezni_Broj
        '
        '
        m_Ponuda.Napomena = inRacun.Napomena

        '################################################################
        Dim i As Integer
        '
        For i = 0 To inRacun.StavkeRacunaDView.Count - 1
            '
            Dim m_row As DataRow

            ' NewRow gives a detached row shaped like Stavke_Ponuda_DTable. Every column name
            ' written below must exist in that table, otherwise DataRow.Item throws an
            ' ArgumentException.
            m_row = m_Ponuda.Stavke_Ponuda_DTable.NewRow

            ' Both keys are DBNull because the offer itself was given ID -1 above.
            m_row.Item("pns_id_pk") = DBNull.Value
            m_row.Item("pns_ponuda_id_fk") = DBNull.Value

            ' Invoice rs_* columns map one-to-one onto offer pns_* columns. Values are copied as
            ' stored objects, DBNull included, with no conversion or rounding.
            m_row.Item("pns_artikal_id_fk") = inRacun.StavkeRacunaDView.Item(i).Item("rs_artikal_id_fk")
            m_row.Item("pns_cijena_bez_popusta") = inRacun.StavkeRacunaDView.Item(i).Item("rs_cijena_bez_popusta")
            m_row.Item("pns_cijena") = inRacun.StavkeRacunaDView.Item(i).Item("rs_cijena")
            m_row.Item("pns_kolicina") = inRacun.StavkeRacunaDView.Item(i).Item("rs_kolicina")
            m_row.Item("pns_iznos_bez_popusta") = inRacun.StavkeRacunaDView.Item(i).Item("rs_iznos_bez_popusta")
            m_row.Item("pns_iznos") = inRacun.StavkeRacunaDView.Item(i).Item("rs_iznos")
            m_row.Item("pns_pdv") = inRacun.StavkeRacunaDView.Item(i).Item("rs_pdv")
            m_row.Item("pns_gpdv_id_fk") = inRacun.StavkeRacunaDView.Item(i).Item("rs_gpdv_id_fk")
            ' The invoice line's description column fills the offer line's note column.
            m_row.Item("pns_napomena") = inRacun.StavkeRacunaDView.Item(i).Item("rs_description")
            m_row.Item("pns_popust") = inRacun.StavkeRacunaDView.Item(i).Item("rs_popust")
            m_row.Item("pns_pov_nak") = inRacun.StavkeRacunaDView.Item(i).Item("rs_pov_naknada")
            m_row.Item("pns_tot_pov_nak") = inRacun.StavkeRacunaDView.Item(i).Item("rs_tot_pov_naknada")

            ' Article code, name and unit, plus the VAT group columns, travel with each line, so
            ' the offer table holds display data alongside the foreign keys.
            m_row.Item("ar_sifra") = inRacun.StavkeRacunaDView.Item(i).Item("ar_sifra")
            m_row.Item("ar_naziv") = inRacun.StavkeRacunaDView.Item(i).Item("ar_naziv")
            m_row.Item("ar_jmj") = inRacun.StavkeRacunaDView.Item(i).Item("ar_jmj")
            m_row.Item("gpdv_name") = inRacun.StavkeRacunaDView.Item(i).Item("gpdv_name")
            m_row.Item("gpdv_postotak") = inRacun.StavkeRacunaDView.Item(i).Item("gpdv_postotak")
            m_row.Item("gpdv_type") = inRacun.StavkeRacunaDView.Item(i).Item("gpdv_type")
            m_row.Item("gpdv_text_porezne_obveze") = inRacun.StavkeRacunaDView.Item(i).Item("gpdv_text_porezne_obveze")

            ' The row only becomes part of the table, and of its DefaultView, once Rows.Add
            ' attaches it.
            m_Ponuda.Stavke_Ponuda_DTable.Rows.Add(m_row)

        Next
        ' DefaultView is the table's own view, so rows added to Stavke_Ponuda_DTable later also
        ' show through Stavke_Ponuda_DView.
        m_Ponuda.Stavke_Ponuda_DView = m_Ponuda.Stavke_Ponuda_DTable.DefaultView

        ' The header sums are reset here and rebuilt from the offer lines just copied. Each amount
        ' passes through the DB-to-app Double converter before it is added.
        m_Ponuda.Tot_Osnovica = 0.0
        m_Ponuda.Tot_PovNak = 0.0
        m_Ponuda.Tot_PDV = 0.0
        m_Ponuda.Tot_Ukupno = 0.0
        '
        If m_Ponuda.Stavke_Ponuda_DView IsNot Nothing Then
            '
            Dim i_RW As Integer
            '
            For i_RW = 0 To m_Ponuda.Stavke_Ponuda_DView.Count - 1
                '
                '
                m_Ponuda.Tot_PovNak += mod_convert_data_DB_To_APP_Get_DOUBLE(m_Ponuda.Stavke_Ponuda_DView.Item(i_RW).Item("pns_tot_pov_nak"))
                ' VAT, final amount and undiscounted amount are summed without rounding, so the
                ' header totals keep the full Double precision of the line values.
                m_Ponuda.Tot_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(m_Ponuda.Stavke_Ponuda_DView.Item(i_RW).Item("pns_pdv"))
                m_Ponuda.Tot_Ukupno += mod_convert_data_DB_To_APP_Get_DOUBLE(m_Ponuda.Stavke_Ponuda_DView.Item(i_RW).Item("pns_iznos"))
                m_Ponuda.Tot_Bez_Popusta += mod_convert_data_DB_To_APP_Get_DOUBLE(m_Ponuda.Stavke_Ponuda_DView.Item(i_RW).Item("pns_iznos_bez_popusta"))
            Next
        End If
        ' The base is what remains after VAT and the return fee are taken out of the total.
        ' Tot_Ukupno 125.00, Tot_PDV 24.00 and Tot_PovNak 1.00 give Tot_Osnovica 100.00.
        m_Ponuda.Tot_Osnovica = m_Ponuda.Tot_Ukupno - m_Ponuda.Tot_PDV - m_Ponuda.Tot_PovNak
        '
        If m_Ponuda.Tot_Bez_Popusta <> 0.0 Then m_Ponuda.Popust = 100.0 - (100.0 * m_Ponuda.Tot_Ukupno / m_Ponuda.Tot_Bez_Popusta) Else m_Ponuda.Popust = 0.0

        ' The discount set just above is the percent knocked off the undiscounted sum. Tot_Ukupno
        ' 90 against Tot_Bez_Popusta 100 gives 100 - 90 = 10 percent. A zero undiscounted sum
        ' yields 0 rather than a division by zero.
        Return m_Ponuda

    End Function

    ''' <summary>
    ''' Makes a separate copy of an offer for A4 printing. Header fields and totals are copied as
    ''' they are. Each line is rebuilt in the print table with two extra values: the unit price and
    ''' the line amount with VAT taken out. The source offer and its table are only read.
    ''' </summary>
    Public Function mod_object_to_object_Get_PONUDA_FOR_A4_PRINT_From_PONUDA(inPonuda As cls_man_PONUDA_Item) As cls_man_PONUDA_Item
        '
        Dim m_Ponuda As New cls_man_PONUDA_Item
        '
        m_Ponuda.ID = inPonuda.ID
        m_Ponuda.Broj = inPonuda.Broj
        m_Ponuda.Nadnevak = inPonuda.Nadnevak
        '
        m_Ponuda.Djelatnik_ID = inPonuda.Djelatnik_ID
        m_Ponuda.Djelatnik_Name = inPonuda.Djelatnik_Name
        '
        m_Ponuda.Tvrtka_ID = inPonuda.Tvrtka_ID
        m_Ponuda.Tvrtka_Name = inPonuda.Tvrtka_Name
        m_Ponuda.Tvrtka_Address_Name = inPonuda.Tvrtka_Address_Name
        m_Ponuda.Tvrtka_Address_Number = inPonuda.Tvrtka_Address_Number
        m_Ponuda.Tvrtka_Mjesto_Name = inPonuda.Tvrtka_Mjesto_Name
        m_Ponuda.Tvrtka_Mjesto_PostanskiBroj = inPonuda.Tvrtka_Mjesto_PostanskiBroj
        m_Ponuda.Tvrtka_Drzava = inPonuda.Tvrtka_Drzava
        m_Ponuda.Tvrtka_OIB = inPonuda.Tvrtka_OIB
        m_Ponuda.Tvrtka_Porezni_broj = inPonuda.Tvrtka_Porezni_broj
        '
        m_Ponuda.Narucitelj_ID = inPonuda.Narucitelj_ID
        m_Ponuda.Narucitelj_Name = inPonuda.Narucitelj_Name
        '
        m_Ponuda.Napomena = inPonuda.Napomena
        '
        m_Ponuda.Status = inPonuda.Status
        ' Totals and discount are copied rather than summed again from the lines, so header and
        ' line figures agree only as far as they agreed in the source offer.
        m_Ponuda.Tot_Osnovica = inPonuda.Tot_Osnovica
        m_Ponuda.Tot_PovNak = inPonuda.Tot_PovNak
        m_Ponuda.Tot_PDV = inPonuda.Tot_PDV
        m_Ponuda.Tot_Ukupno = inPonuda.Tot_Ukupno
        m_Ponuda.Tot_Bez_Popusta = inPonuda.Tot_Bez_Popusta
        '
        m_Ponuda.Popust = inPonuda.Popust
        '################################################################
        '
        m_Ponuda.Stavke_Ponuda_DTable = mod_datatables_empty_Get_PONUDA_STAVKE_FOR_A4_PRINT()
        '
        Dim i As Integer
        '
        For i = 0 To inPonuda.Stavke_Ponuda_DView.Count - 1
            Dim m_row As DataRow
            Dim Porez As Double
            Dim calc_cijena As Double
            Dim calc_iznos As Double
            Dim Unsecured_calc_cijena As Double
            Dim Unsecured_calc_iznos As Double
            '
            m_row = m_Ponuda.Stavke_Ponuda_DTable.NewRow
            '
            Porez = mod_convert_data_DB_To_APP_Get_DOUBLE(inPonuda.Stavke_Ponuda_DView.Item(i).Item("gpdv_postotak"))
            ' The gross price and amount are read as Doubles through the converter, together with
            ' the VAT percent read just above, before the net figures are derived.
            calc_cijena = mod_convert_data_DB_To_APP_Get_DOUBLE(inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_cijena"))
            calc_iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_iznos"))
            '
            Unsecured_calc_cijena = mod_public_ROUND_DOUBLE(100 * calc_cijena / (100 + Porez), 2)
            ' Both net figures divide the gross value by one plus the rate and round to two
            ' decimals. pns_cijena 12.50 at 25 percent gives 100 * 12.50 / 125 = 10.00, and a rate
            ' of 0 leaves the value unchanged. The amount is divided on its own rather than taken
            ' as net price times quantity, so after rounding the two can differ by a cent.
            Unsecured_calc_iznos = mod_public_ROUND_DOUBLE(100 * calc_iznos / (100 + Porez), 2)
            '
            '
            m_row.Item("pns_id_pk") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_id_pk")
            ' The print copy keeps the source line key and offer key, whereas the invoice
            ' conversion above leaves both DBNull.
            m_row.Item("pns_ponuda_id_fk") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_ponuda_id_fk")
            '
            m_row.Item("pns_artikal_id_fk") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_artikal_id_fk")
            ' The stored pns_* columns are copied as raw objects, so a DBNull in the source stays
            ' DBNull. Only the two derived VPC columns go through conversion and rounding.
            m_row.Item("pns_cijena_bez_popusta") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_cijena_bez_popusta")
            m_row.Item("pns_cijena") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_cijena")
            m_row.Item("pns_kolicina") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_kolicina")
            m_row.Item("pns_iznos_bez_popusta") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_iznos_bez_popusta")
            m_row.Item("pns_iznos") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_iznos")
            m_row.Item("pns_pdv") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_pdv")
            m_row.Item("pns_gpdv_id_fk") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_gpdv_id_fk")
            m_row.Item("pns_napomena") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_napomena")
            m_row.Item("pns_popust") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_popust")
            m_row.Item("pns_pov_nak") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_pov_nak")
            m_row.Item("pns_tot_pov_nak") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("pns_tot_pov_nak")

            m_row.Item("ar_sifra") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("ar_sifra")
            m_row.Item("ar_naziv") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("ar_naziv")
            m_row.Item("ar_jmj") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("ar_jmj")

            ' Only the VAT name and percent are carried over. gpdv_type and
            ' gpdv_text_porezne_obveze are not written into the print table.
            m_row.Item("gpdv_name") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("gpdv_name")
            m_row.Item("gpdv_postotak") = inPonuda.Stavke_Ponuda_DView.Item(i).Item("gpdv_postotak")

            ' The derived net price and net amount fill the two extra print columns, which must
            ' exist in the table returned by mod_datatables_empty_Get_PONUDA_STAVKE_FOR_A4_PRINT.
            m_row.Item("pns_cijena_VPC") = Unsecured_calc_cijena
            m_row.Item("pns_iznos_VPC") = Unsecured_calc_iznos

            m_Ponuda.Stavke_Ponuda_DTable.Rows.Add(m_row)
        Next
        ' The view is the new table's DefaultView, so the copy shares no rows with inPonuda's
        ' table.
        m_Ponuda.Stavke_Ponuda_DView = m_Ponuda.Stavke_Ponuda_DTable.DefaultView

        Return m_Ponuda

    End Function

    ''' <summary>
    ''' Fills the given goods receipt from a sold-articles report. The header dates and number are
    ''' set, and one receipt line is added per report row, priced from the article's current record.
    ''' The receipt totals are then summed over its whole list view, so lines already in In_Primka's
    ''' ArtikliList_DView are counted as well.
    ''' </summary>
    Public Function mod_object_to_object_Get_PRIMKA_From_PRODANI_ARTIKLI(ByRef In_ProdaniArtikli As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno, ByRef In_Primka As cls_sklad_PRIMKA_Item) As cls_sklad_PRIMKA_Item
        '
        Dim Primka As cls_sklad_PRIMKA_Item


        ' Header fields and lines are written into Primka, which starts as In_Primka, and Primka
        ' is what the function returns.
        Primka = In_Primka
        '
        Primka.Napomena = "Primka iz izvještaja prodanih artikala"

        ' All three receipt dates take the report's selected date, not the moment the receipt is
        ' built.
        Primka.Time = In_ProdaniArtikli.SelDate
        Primka.Time_Knjizenja = Primka.Time
        Primka.Time_Dospijece = Primka.Time

        ' The receipt number is the text form of RedniBrojUSistemu, so that value must already be
        ' set on the receipt passed in. Status and Proknjizeno both start False.
        Primka.Broj = CStr(Primka.RedniBrojUSistemu)
        Primka.Status = False
        Primka.Proknjizeno = False
        '
        '

        For Each rw As DataRow In In_ProdaniArtikli.ArticlesDataTable_FULL.Rows
            '
            Dim i_ARTIKAL_ID As Integer
            Dim ProdanaKolicina As Double
            Dim m_Artikal_row As DataRow
            Dim m_Artikal As cls_osn_ARTIKAL_Item


            ' The code is passed to the lookup as text, so a code such as "007" is looked up as
            ' "007".
            i_ARTIKAL_ID = mod_convert_data_DB_To_APP_Get_INTEGER(rw.Item("ar_sifra"))
            ' The converted sold quantity scales every price-based total below. The raw Kolicina
            ' object, not this converted value, is what goes into ps_ar_kolicina.
            ProdanaKolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(rw.Item("Kolicina"))

            ' Prices, VAT group and return fee come from the article record found by code at the
            ' time of the call, not from the report row.
            m_Artikal_row = modDjelatnik_Get_ARTIKAL_BySifra_Row(mod_convert_data_DB_To_APP_Get_TEXT(rw.Item("ar_sifra")))
            '
            m_Artikal = mod_objects_from_row_Get_ARTIKAL_From_DataRow(m_Artikal_row)

            Dim RowItem As DataRowView


            '
            '############################################################################################################################################
            '
            '############################################################################################################################################
            '
            RowItem = Primka.ArtikliList_DView.AddNew

            ' AddNew appends the line through the receipt's list view. Only the article foreign
            ' key is taken from the lookup; the code, name, unit and group display columns stay
            ' DBNull.
            RowItem.Item("ps_id_pk") = DBNull.Value
            RowItem.Item("ps_ar_id_fk") = m_Artikal.id
            RowItem.Item("ar_sifra") = DBNull.Value
            RowItem.Item("ar_naziv") = DBNull.Value
            RowItem.Item("ar_jmj") = DBNull.Value
            RowItem.Item("ar_grupa_fk") = DBNull.Value
            RowItem.Item("ga_name") = DBNull.Value

            ' The receipt key and both purchase-price columns get -1, and discount and dependent
            ' cost get 0. None of these values come from the article.
            RowItem.Item("ps_pr_id_fk") = -1
            RowItem.Item("ps_ar_kolicina") = rw.Item("Kolicina")
            RowItem.Item("ps_ar_cijena_vpc_osn") = -1
            RowItem.Item("ps_ar_rabat") = 0
            RowItem.Item("ps_ar_cijena_vpc") = -1
            RowItem.Item("ps_ar_zavisni_trosak_vpc") = 0
            RowItem.Item("ps_ar_pdv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(m_Artikal.pdv_id)

            RowItem.Item("gpdv_name") = mod_convert_data_APP_To_DB_Get_TEXT(m_Artikal.pdv_naziv)
            RowItem.Item("gpdv_postotak") = m_Artikal.pdv_postotak

            RowItem.Item("ps_ar_cijena_mpc") = m_Artikal.cijena_mpc_1

            ' Each line total is the article's cijena_vpc or cijena_mpc_1 times the sold quantity,
            ' rounded to two decimals. For example, vpc 8.00, mpc 10.00 and quantity 3 give
            ' osnovica 24.00, ukupno 30.00 and PDV 6.00. The PDV is the rounded difference of the
            ' two unrounded products, not a percentage of the base.
            RowItem.Item("ps_tot_osnovica") = mod_public_ROUND_DOUBLE((m_Artikal.cijena_vpc * ProdanaKolicina), 2)
            RowItem.Item("ps_tot_ukupno") = mod_public_ROUND_DOUBLE((m_Artikal.cijena_mpc_1 * ProdanaKolicina), 2)
            RowItem.Item("ps_tot_pdv") = mod_public_ROUND_DOUBLE(((m_Artikal.cijena_mpc_1 * ProdanaKolicina) - (m_Artikal.cijena_vpc * ProdanaKolicina)), 2)

            '
            RowItem.Item("ps_calc_marza") = 0
            ' The calc and old price groups both receive the article's current VPC, VAT and MPC,
            ' so on a new line they hold identical values.
            RowItem.Item("ps_calc_vpc") = m_Artikal.cijena_vpc
            RowItem.Item("ps_calc_pdv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(m_Artikal.pdv_id)
            '
            RowItem.Item("gpdv_calc_name") = mod_convert_data_APP_To_DB_Get_TEXT(m_Artikal.pdv_naziv)
            RowItem.Item("gpdv_calc_postotak") = m_Artikal.pdv_postotak
            '
            RowItem.Item("ps_calc_mpc") = m_Artikal.cijena_mpc_1

            RowItem.Item("ps_old_vpc") = m_Artikal.cijena_vpc
            RowItem.Item("ps_old_pdv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(m_Artikal.pdv_id)
            '
            RowItem.Item("gpdv_old_name") = mod_convert_data_APP_To_DB_Get_TEXT(m_Artikal.pdv_naziv)
            RowItem.Item("gpdv_old_postotak") = m_Artikal.pdv_postotak
            '
            RowItem.Item("ps_old_mpc") = m_Artikal.cijena_mpc_1

            ' The return fee is stored per unit and as a quantity total. For example, 0.07 per
            ' unit and quantity 12 give 0.84.
            RowItem.Item("ps_pov_naknada") = m_Artikal.povratna_naknada
            RowItem.Item("ps_tot_pov_naknada") = mod_public_ROUND_DOUBLE((m_Artikal.povratna_naknada * ProdanaKolicina), 2)

            ' The zaduzenje columns use the same formulas as the line totals above. On each new
            ' line, zaduzenje_vpc equals tot_osnovica, zaduzenje_pdv equals tot_pdv and
            ' zaduzenje_mpc equals tot_ukupno.
            RowItem.Item("ps_zaduzenje_vpc") = mod_public_ROUND_DOUBLE((m_Artikal.cijena_vpc * ProdanaKolicina), 2)
            RowItem.Item("ps_zaduzenje_pdv") = mod_public_ROUND_DOUBLE(((m_Artikal.cijena_mpc_1 * ProdanaKolicina) - (m_Artikal.cijena_vpc * ProdanaKolicina)), 2)
            RowItem.Item("ps_zaduzenje_mpc") = mod_public_ROUND_DOUBLE((m_Artikal.cijena_mpc_1 * ProdanaKolicina), 2)

        Next
        '
        Dim i As Integer
        '
        Primka.Iznos_Count_Netto = 0.0
        ' All seven sums are reset before the loop, so any totals already on the receipt are
        ' replaced rather than added to.
        Primka.Iznos_Count_PDV = 0.0
        Primka.Iznos_Count_Total = 0.0
        Primka.Iznos_Zaduzenje_PovNaknada = 0.0
        Primka.Iznos_Zaduzenje_Netto = 0.0
        Primka.Iznos_Zaduzenje_PDV = 0.0
        Primka.Iznos_Zaduzenje_Total = 0.0

        ' Each running sum is rounded to two decimals after every addition, so the totals stay at
        ' cent precision no matter how many lines are added.
        For i = 0 To Primka.ArtikliList_DView.Count - 1
            Primka.Iznos_Count_Netto = mod_public_ROUND_DOUBLE(Primka.Iznos_Count_Netto + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_tot_osnovica")), 2)
            Primka.Iznos_Count_PDV = mod_public_ROUND_DOUBLE(Primka.Iznos_Count_PDV + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_tot_pdv")), 2)
            Primka.Iznos_Count_Total = mod_public_ROUND_DOUBLE(Primka.Iznos_Count_Total + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_tot_ukupno")), 2)

            Primka.Iznos_Zaduzenje_PovNaknada = mod_public_ROUND_DOUBLE(Primka.Iznos_Zaduzenje_PovNaknada + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_tot_pov_naknada")), 2)
            Primka.Iznos_Zaduzenje_Netto = mod_public_ROUND_DOUBLE(Primka.Iznos_Zaduzenje_Netto + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_zaduzenje_vpc")), 2)
            Primka.Iznos_Zaduzenje_PDV = mod_public_ROUND_DOUBLE(Primka.Iznos_Zaduzenje_PDV + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_zaduzenje_pdv")), 2)
            Primka.Iznos_Zaduzenje_Total = mod_public_ROUND_DOUBLE(Primka.Iznos_Zaduzenje_Total + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_zaduzenje_mpc")), 2)
        Next

        ' The document amounts are set equal to the counted sums. Because the offsets below
        ' subtract those same values, each offset comes out as 0.
        Primka.Iznos_Netto = Primka.Iznos_Count_Netto
        Primka.Iznos_PDV = Primka.Iznos_Count_PDV
        Primka.Iznos_Total = Primka.Iznos_Count_Total


        Primka.Iznos_Offset_Netto = mod_public_ROUND_DOUBLE(Primka.Iznos_Netto - Primka.Iznos_Count_Netto, 2)
        Primka.Iznos_Offset_PDV = mod_public_ROUND_DOUBLE(Primka.Iznos_PDV - Primka.Iznos_Count_PDV, 2)
        Primka.Iznos_Offset_Total = mod_public_ROUND_DOUBLE(Primka.Iznos_Total - Primka.Iznos_Count_Total, 2)

        Return Primka

    End Function

    ''' <summary>
    ''' Turns a detailed stock report into an opening-stock table. The table schema is built here,
    ''' and one row is added for each report row with a positive stock quantity. Each row carries
    ''' the average purchase price, purchase totals, wholesale and retail stock values, and return
    ''' fees.
    ''' </summary>
    Public Function mod_object_to_object_Get_POCETNO_STANJE_From_STANJE_SKLADISTA(in_StanjeSklad_Obj As cls_sklad_REPORT_Stanje_Detaljno) As DataTable

        Dim New_POC_STANJE_Datatable As New DataTable

        ' Columns are added in the order the positional Rows.Add call below fills them. Adding,
        ' removing or reordering a column here shifts every later value into the wrong column.
        New_POC_STANJE_Datatable.Columns.Add("ps_id_pk", Type.GetType("System.Int32"))
        New_POC_STANJE_Datatable.Columns.Add("ps_ar_id_fk", Type.GetType("System.Int32"))
        New_POC_STANJE_Datatable.Columns.Add("ps_pdv_id_fk", Type.GetType("System.Int32"))
        New_POC_STANJE_Datatable.Columns.Add("ps_vpc_nabavna", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_nabava_ukupno_pdv", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_nabava_ukupno_vpc", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_vpc", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_mpc", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_kolicina", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_zaduzenje_vpc", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_zaduzenje_pdv", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_zaduzenje_mpc", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_pov_naknada", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_uk_pov_naknada", Type.GetType("System.Double"))

        New_POC_STANJE_Datatable.Columns.Add("ar_naziv", Type.GetType("System.String"))
        New_POC_STANJE_Datatable.Columns.Add("ar_sifra", Type.GetType("System.String"))
        New_POC_STANJE_Datatable.Columns.Add("ar_jmj", Type.GetType("System.String"))
        New_POC_STANJE_Datatable.Columns.Add("ar_grupa_fk", Type.GetType("System.Int32"))
        New_POC_STANJE_Datatable.Columns.Add("ga_name", Type.GetType("System.String"))
        '
        New_POC_STANJE_Datatable.Columns.Add("gpdv_name", Type.GetType("System.String"))
        New_POC_STANJE_Datatable.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))


        Dim i As Integer
        Dim Prosjecna_Nabavna_Cijena As Double
        Dim Nabava_iznos_uk_PDV As Double
        Dim Nabava_iznos_uk_VPC As Double

        Dim In_ARTIKAL_ID As Integer
        '
        Dim In_PDV_ID As Integer
        Dim in_POREZ_Name As String
        Dim in_AR_VPC As Double
        Dim in_AR_MPC As Double
        '
        Dim calc_VPC As Double
        Dim calc_MPC As Double
        Dim calc_Per_Item_PDV As Double
        Dim calc_ZaduzenjeTotal As Double
        '
        Dim In_POV_NAKNADA As Double
        '
        Dim In_PDV_Porez As Double

        ' Rows are read through DView_STANJE_SKLADISTA, so the report view's current filter and
        ' sort decide which stock rows are considered and the order they take in the result.
        For i = 0 To in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Count - 1
            '
            'SELECTED ARTIKAL ID
            In_ARTIKAL_ID = mod_convert_data_DB_To_APP_Get_INTEGER(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_id_pk"))
            '
            'SELECTED PDV
            In_PDV_ID = mod_convert_data_DB_To_APP_Get_INTEGER(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_pdv_fk"))
            ' The VAT name and percent come from the stock row itself, not from an article lookup.
            in_POREZ_Name = mod_convert_data_DB_To_APP_Get_TEXT(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("gpdv_name"))
            '
            In_PDV_Porez = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("gpdv_postotak"))
            '
            Prosjecna_Nabavna_Cijena = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("pros_nab_vpc"))
            '
            in_AR_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("stanje_VPC"))
            in_AR_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("stanje_MPC"))
            '
            calc_VPC = in_AR_VPC
            calc_MPC = in_AR_MPC
            calc_ZaduzenjeTotal = calc_MPC - calc_VPC
            ' The difference of stanje_MPC and stanje_VPC, rounded to two decimals, becomes the
            ' row's ps_zaduzenje_pdv. For example, 80.00 and 100.00 give 20.00.
            calc_Per_Item_PDV = mod_public_ROUND_DOUBLE(calc_ZaduzenjeTotal, 2)
            '
            Dim In_ARTIKAL_Kolicina As Double
            Dim In_ARTIKAL_Ukupno_pov_naknada As Double
            '
            In_ARTIKAL_Kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("kol_stanje"))
            In_POV_NAKNADA = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_povratna_naknada"))
            ' The return fee total is the per-unit fee times the stock quantity, rounded. For
            ' example, 0.10 and 25 give 2.50.
            In_ARTIKAL_Ukupno_pov_naknada = mod_public_ROUND_DOUBLE(In_POV_NAKNADA * In_ARTIKAL_Kolicina, 2)
            '
            Nabava_iznos_uk_VPC = mod_public_ROUND_DOUBLE(Prosjecna_Nabavna_Cijena * In_ARTIKAL_Kolicina, 2)
            ' The purchase value is the average purchase price times quantity, rounded to two
            ' decimals. Its VAT is that rounded value times the percent over 100, rounded again.
            ' For example, 2.50 times 4 gives 10.00, and at 25 percent the VAT is 2.50.
            Nabava_iznos_uk_PDV = mod_public_ROUND_DOUBLE((Nabava_iznos_uk_VPC * In_PDV_Porez) / 100, 2)
            '
            If In_ARTIKAL_Kolicina > 0 Then
                ' Only rows with a quantity above zero are added, so zero and negative stock are
                ' left out. The primary key and ar_grupa_fk are always DBNull. vpc, mpc,
                ' kol_stanje and both stock values are copied from the view as raw objects.
                New_POC_STANJE_Datatable.Rows.Add(DBNull.Value,
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_id_pk"),
                                                  mod_convert_data_APP_To_DB_Get_INTEGER(In_PDV_ID),
                                                  Prosjecna_Nabavna_Cijena,
                                                  Nabava_iznos_uk_PDV,
                                                  Nabava_iznos_uk_VPC,
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("vpc"),
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("mpc"),
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("kol_stanje"),
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("stanje_VPC"),
                                                  calc_Per_Item_PDV,
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("stanje_MPC"),
                                                  In_POV_NAKNADA,
                                                  In_ARTIKAL_Ukupno_pov_naknada,
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_naziv"),
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_sifra"),
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_jmj"),
                                                   DBNull.Value,
                                                   in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ga_name"),
                                                   mod_convert_data_APP_To_DB_Get_TEXT(in_POREZ_Name),
                                                   In_PDV_Porez)
            End If
        Next
        ' An empty report, or one with no positive quantity, yields a table with all 21 columns
        ' and no rows.
        Return New_POC_STANJE_Datatable
    End Function

    ''' <summary>
    ''' Fills the given goods receipt from an order. One receipt line is added per order line,
    ''' priced from the article's current record. The receipt totals are then summed over its whole
    ''' list view, including any lines it already had, and the result is returned.
    ''' </summary>
    Public Function mod_object_to_object_Get_PRIMKA_From_NARUDZBENICA(ByRef In_Narudzbenica As cls_sklad_NARUDZBENICA_Item, ByRef In_Primka As cls_sklad_PRIMKA_Item) As cls_sklad_PRIMKA_Item
        '
        Dim Primka As cls_sklad_PRIMKA_Item

        Primka = In_Primka
        '
        Primka.Napomena = In_Narudzbenica.Napomena

        Primka.Time = Now
        Primka.Time_Knjizenja = Primka.Time
        Primka.Time_Dospijece = Primka.Time

        ' As with the report-based receipt, the number comes from RedniBrojUSistemu, and both
        ' flags start False.
        Primka.Broj = CStr(Primka.RedniBrojUSistemu)
        Primka.Status = False
        Primka.Proknjizeno = False
        '
        '

        For Each rw As DataRow In In_Narudzbenica.ArtikliList_DTable.Rows
            '
            Dim n_ARTIKAL_ID As Integer
            Dim NarucenaKolicina As Double
            Dim m_Artikal_row As DataRow
            Dim m_Artikal As cls_osn_ARTIKAL_Item


            ' The article is looked up by the order line's ID, whereas the report-based version
            ' looks it up by code.
            n_ARTIKAL_ID = mod_convert_data_DB_To_APP_Get_INTEGER(rw.Item("ns_artikal_id_fk"))
            NarucenaKolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(rw.Item("ns_kolicina"))

            m_Artikal_row = modDjelatnik_Get_ARTIKAL_ByID_Row(n_ARTIKAL_ID)
            '
            m_Artikal = mod_objects_from_row_Get_ARTIKAL_From_DataRow(m_Artikal_row)

            Dim RowItem As DataRowView


            '
            '############################################################################################################################################
            '
            '############################################################################################################################################
            '
            RowItem = Primka.ArtikliList_DView.AddNew

            RowItem.Item("ps_id_pk") = DBNull.Value
            ' The article key is copied straight from the order row. The purchase prices start at
            ' 0 here, where the report-based receipt uses -1.
            RowItem.Item("ps_ar_id_fk") = rw.Item("ns_artikal_id_fk")
            RowItem.Item("ar_sifra") = DBNull.Value
            RowItem.Item("ar_naziv") = DBNull.Value
            RowItem.Item("ar_jmj") = DBNull.Value
            RowItem.Item("ar_grupa_fk") = DBNull.Value
            RowItem.Item("ga_name") = DBNull.Value

            RowItem.Item("ps_pr_id_fk") = -1
            RowItem.Item("ps_ar_kolicina") = rw.Item("ns_kolicina")
            RowItem.Item("ps_ar_cijena_vpc_osn") = 0
            RowItem.Item("ps_ar_rabat") = 0
            RowItem.Item("ps_ar_cijena_vpc") = 0
            RowItem.Item("ps_ar_zavisni_trosak_vpc") = 0
            RowItem.Item("ps_ar_pdv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(m_Artikal.pdv_id)

            RowItem.Item("gpdv_name") = mod_convert_data_APP_To_DB_Get_TEXT(m_Artikal.pdv_naziv)
            RowItem.Item("gpdv_postotak") = m_Artikal.pdv_postotak

            RowItem.Item("ps_ar_cijena_mpc") = m_Artikal.cijena_mpc_1

            ' Totals use the same formulas as the report-based receipt but scale by the ordered
            ' quantity. For example, vpc 4.00, mpc 5.00 and quantity 2.5 give 10.00, 12.50 and
            ' 2.50.
            RowItem.Item("ps_tot_osnovica") = mod_public_ROUND_DOUBLE((m_Artikal.cijena_vpc * NarucenaKolicina), 2)
            RowItem.Item("ps_tot_ukupno") = mod_public_ROUND_DOUBLE((m_Artikal.cijena_mpc_1 * NarucenaKolicina), 2)
            RowItem.Item("ps_tot_pdv") = mod_public_ROUND_DOUBLE(((m_Artikal.cijena_mpc_1 * NarucenaKolicina) - (m_Artikal.cijena_vpc * NarucenaKolicina)), 2)

            '
            RowItem.Item("ps_calc_marza") = 0
            RowItem.Item("ps_calc_vpc") = m_Artikal.cijena_vpc
            RowItem.Item("ps_calc_pdv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(m_Artikal.pdv_id)
            '
            RowItem.Item("gpdv_calc_name") = mod_convert_data_APP_To_DB_Get_TEXT(m_Artikal.pdv_naziv)
            RowItem.Item("gpdv_calc_postotak") = m_Artikal.pdv_postotak
            '
            RowItem.Item("ps_calc_mpc") = m_Artikal.cijena_mpc_1

            RowItem.Item("ps_old_vpc") = m_Artikal.cijena_vpc
            RowItem.Item("ps_old_pdv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(m_Artikal.pdv_id)
            '
            RowItem.Item("gpdv_old_name") = mod_convert_data_APP_To_DB_Get_TEXT(m_Artikal.pdv_naziv)
            RowItem.Item("gpdv_old_postotak") = m_Artikal.pdv_postotak
            '
            RowItem.Item("ps_old_mpc") = m_Artikal.cijena_mpc_1

            RowItem.Item("ps_pov_naknada") = m_Artikal.povratna_naknada
            ' The return fee total and the zaduzenje columns again mirror the per-unit fee and the
            ' line totals times the ordered quantity.
            RowItem.Item("ps_tot_pov_naknada") = mod_public_ROUND_DOUBLE((m_Artikal.povratna_naknada * NarucenaKolicina), 2)

            RowItem.Item("ps_zaduzenje_vpc") = mod_public_ROUND_DOUBLE((m_Artikal.cijena_vpc * NarucenaKolicina), 2)
            RowItem.Item("ps_zaduzenje_pdv") = mod_public_ROUND_DOUBLE(((m_Artikal.cijena_mpc_1 * NarucenaKolicina) - (m_Artikal.cijena_vpc * NarucenaKolicina)), 2)
            RowItem.Item("ps_zaduzenje_mpc") = mod_public_ROUND_DOUBLE((m_Artikal.cijena_mpc_1 * NarucenaKolicina), 2)

        Next
        '
        Dim i As Integer
        '
        Primka.Iznos_Count_Netto = 0.0
        Primka.Iznos_Count_PDV = 0.0
        Primka.Iznos_Count_Total = 0.0

        Primka.Iznos_Zaduzenje_PovNaknada = 0.0
        Primka.Iznos_Zaduzenje_Netto = 0.0
        Primka.Iznos_Zaduzenje_PDV = 0.0
        Primka.Iznos_Zaduzenje_Total = 0.0

        ' This is the same running-sum loop as in the report-based receipt: each of the seven sums
        ' is rounded to two decimals after every line.
        For i = 0 To Primka.ArtikliList_DView.Count - 1
            Primka.Iznos_Count_Netto = mod_public_ROUND_DOUBLE(Primka.Iznos_Count_Netto + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_tot_osnovica")), 2)
            Primka.Iznos_Count_PDV = mod_public_ROUND_DOUBLE(Primka.Iznos_Count_PDV + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_tot_pdv")), 2)
            Primka.Iznos_Count_Total = mod_public_ROUND_DOUBLE(Primka.Iznos_Count_Total + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_tot_ukupno")), 2)

            Primka.Iznos_Zaduzenje_PovNaknada = mod_public_ROUND_DOUBLE(Primka.Iznos_Zaduzenje_PovNaknada + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_tot_pov_naknada")), 2)
            Primka.Iznos_Zaduzenje_Netto = mod_public_ROUND_DOUBLE(Primka.Iznos_Zaduzenje_Netto + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_zaduzenje_vpc")), 2)
            Primka.Iznos_Zaduzenje_PDV = mod_public_ROUND_DOUBLE(Primka.Iznos_Zaduzenje_PDV + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_zaduzenje_pdv")), 2)
            Primka.Iznos_Zaduzenje_Total = mod_public_ROUND_DOUBLE(Primka.Iznos_Zaduzenje_Total + mod_convert_data_DB_To_APP_Get_DOUBLE(Primka.ArtikliList_DView.Item(i).Item("ps_zaduzenje_mpc")), 2)
        Next

        Primka.Iznos_Netto = Primka.Iznos_Count_Netto
        Primka.Iznos_PDV = Primka.Iznos_Count_PDV
        Primka.Iznos_Total = Primka.Iznos_Count_Total


        ' Each offset is 0 here as well, because the document amounts were just copied from the
        ' counted sums.
        Primka.Iznos_Offset_Netto = mod_public_ROUND_DOUBLE(Primka.Iznos_Netto - Primka.Iznos_Count_Netto, 2)
        Primka.Iznos_Offset_PDV = mod_public_ROUND_DOUBLE(Primka.Iznos_PDV - Primka.Iznos_Count_PDV, 2)
        Primka.Iznos_Offset_Total = mod_public_ROUND_DOUBLE(Primka.Iznos_Total - Primka.Iznos_Count_Total, 2)


        Return Primka

    End Function

    ''' <summary>
    ''' Merges invoice lines that share article ID, price and VAT ID into one line. The first
    ''' occurrence is imported as it is, and later matches add their quantity, amount, VAT,
    ''' undiscounted amount and return fee total to it. Every other column, such as discount, keeps
    ''' the first line's value. Prices are compared as exact Double values, so 2.5 and 2.5000001
    ''' stay separate lines. Example: two lines for article 5 at 2.50 with VAT ID 1 and quantities 1
    ''' and 3 become one line with quantity 4. The input table is only read. Each row scans every
    ''' row already in the result, so the work grows with the square of the line count.
    ''' </summary>
    Public Function mod_object_to_object_Get_RACUN_STAVKE_GROUPING(in_Stavke_DTable As DataTable) As DataTable
        '
        Dim ResultDTable As DataTable = mod_datatables_empty_Get_RACUN_STAVKE
        '
        Dim inAR_ID As Integer
        Dim inCIJENA As Double
        Dim inPDV_ID As Integer
        '
        Dim resAR_ID As Integer
        Dim resCIJENA As Double
        Dim resPDV_ID As Integer
        '
        Dim i As Integer
        Dim i1 As Integer
        Dim fnd_OK As Boolean
        Dim ResultRW As DataRow
        Dim RowCount As Integer
        '
        For i = 0 To in_Stavke_DTable.Rows.Count - 1
            '
            inAR_ID = mod_convert_data_DB_To_APP_Get_INTEGER(in_Stavke_DTable.Rows(i).Item("rs_artikal_id_fk"))
            inCIJENA = mod_convert_data_DB_To_APP_Get_DOUBLE(in_Stavke_DTable.Rows(i).Item("rs_cijena"))
            inPDV_ID = mod_convert_data_DB_To_APP_Get_INTEGER(in_Stavke_DTable.Rows(i).Item("rs_gpdv_id_fk"))
            '
            fnd_OK = False
            ' The result's row count is taken before the scan, so the search covers only rows
            ' merged from earlier input lines.
            RowCount = ResultDTable.Rows.Count
            '
            For i1 = 0 To RowCount - 1
                '
                resAR_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ResultDTable.Rows(i1).Item("rs_artikal_id_fk"))
                resCIJENA = mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDTable.Rows(i1).Item("rs_cijena"))
                resPDV_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ResultDTable.Rows(i1).Item("rs_gpdv_id_fk"))
                '
                If inAR_ID = resAR_ID And inCIJENA = resCIJENA And inPDV_ID = resPDV_ID Then
                    ' The first result row with the same key receives the sums, and the scan stops
                    ' there, so each input line changes at most one result row.
                    ResultRW = ResultDTable.Rows(i1)

                    ' The existing result values are used as stored, while the input values pass
                    ' through the converter before being added.
                    ResultRW.Item("rs_kolicina") += mod_convert_data_DB_To_APP_Get_DOUBLE(in_Stavke_DTable.Rows(i).Item("rs_kolicina"))
                    ResultRW.Item("rs_iznos") += mod_convert_data_DB_To_APP_Get_DOUBLE(in_Stavke_DTable.Rows(i).Item("rs_iznos"))
                    ResultRW.Item("rs_pdv") += mod_convert_data_DB_To_APP_Get_DOUBLE(in_Stavke_DTable.Rows(i).Item("rs_pdv"))
                    ResultRW.Item("rs_iznos_bez_popusta") += mod_convert_data_DB_To_APP_Get_DOUBLE(in_Stavke_DTable.Rows(i).Item("rs_iznos_bez_popusta"))
                    ' Here both sides are converted before the addition, so the existing return
                    ' fee total goes through the same converter as the input value.
                    ResultRW.Item("rs_tot_pov_naknada") = mod_convert_data_DB_To_APP_Get_DOUBLE(ResultRW.Item("rs_tot_pov_naknada")) + mod_convert_data_DB_To_APP_Get_DOUBLE(in_Stavke_DTable.Rows(i).Item("rs_tot_pov_naknada"))
                    fnd_OK = True
                    Exit For
                End If
            Next
            ' No match means this is the first line with that key. ImportRow copies it, with its
            ' values, into the result, and later matches add to that copy rather than to the input
            ' row.
            If fnd_OK = False Then
                '
                ResultDTable.ImportRow(in_Stavke_DTable.Rows(i))
            End If
        Next

        ' The result's schema comes from mod_datatables_empty_Get_RACUN_STAVKE, so ImportRow keeps
        ' only the input columns that exist in that schema.
        Return ResultDTable

    End Function

    ''' <summary>
    ''' Fills payment-barcode fields for an invoice in the HUB3 layout. The payer is the invoice's
    ''' customer, the payee is the licensed company from varConfig_LICENCE_WORK, and the amount is
    ''' the invoice total. When the fields cannot be filled, or an exception occurs, var_ERROR holds
    ''' the message instead. The object is returned on every path.
    ''' </summary>
    Public Function mod_object_to_object_Get_BARCODE417_From_RACUN(in_racun As cls_main_RACUN) As cls_rest_BARCODE_PDF417
        '
        Dim Generated_BarCode_Obj As cls_rest_BARCODE_PDF417
        '
        Generated_BarCode_Obj = New cls_rest_BARCODE_PDF417
        '
        Try
            ' No barcode data is produced when the payment main category ID is 2 or when the
            ' configured company IBAN is empty. And evaluates both conditions.
            If in_racun.Racun_Placanje_MainCategory_ID <> 2 And varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN <> "" Then
                '
                Generated_BarCode_Obj.var_01_zaglavlje = "HRVHUB30"
                Generated_BarCode_Obj.var_02_valuta_placanja = "EUR"
                Generated_BarCode_Obj.var_03_iznos_placanja = in_racun.Total_Ukupno
                Generated_BarCode_Obj.var_04_platitelj_naziv = in_racun.Racun_Tvrtka_Name
                ' Address and place lines join street with house number, and postal code with
                ' place name, using one space, so an empty part leaves a leading or trailing
                ' space.
                Generated_BarCode_Obj.var_05_platitelj_adresa = in_racun.Racun_Tvrtka_Address_Name & " " & in_racun.Racun_Tvrtka_Address_Number
                Generated_BarCode_Obj.var_06_platitelj_mjesto = in_racun.Racun_Tvrtka_Mjesto_PostanskiBroj & " " & in_racun.Racun_Tvrtka_Mjesto_Name
                Generated_BarCode_Obj.var_07_primatelj_naziv = varConfig_LICENCE_WORK.str_CONFIG_CompanyName
                Generated_BarCode_Obj.var_08_primatelj_adresa = varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Broj
                Generated_BarCode_Obj.var_09_primatelj_mjesto = varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_PostanskiBroj & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name
                Generated_BarCode_Obj.var_10_primatelj_iban = varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN
                Generated_BarCode_Obj.var_11_primatelj_model_racuna = "HR00"
                ' The invoice number is the payment reference, and the full invoice number text
                ' follows the fixed prefix in the payment description.
                Generated_BarCode_Obj.var_12_primatelj_poziv_na_broj = in_racun.Racun_Broj.ToString
                Generated_BarCode_Obj.var_13_sifra_namjene = "COST"
                Generated_BarCode_Obj.var_14_opis_placanja = "Plaćanje računa " & in_racun.Racun_Full_Nr
            Else
                '
                Generated_BarCode_Obj.var_ERROR = "BarCode PDF417 nema sve podatke za prikaz!"
            End If
            '
            Return Generated_BarCode_Obj
            '
        Catch ex As Exception
            '
            Generated_BarCode_Obj.var_ERROR = ex.Message
            '
            Return Generated_BarCode_Obj
            '
        End Try

    End Function
    '
    Public Function mod_object_to_object_Get_POCETNO_STANJE_From_STANJE_SKLADISTA_MANUAL(in_StanjeSklad_Obj As cls_man_SKLADISTE_POCETNO_STANJE_Item) As DataTable

        ' Builds the same 21-column opening-stock table as the report-based function, from a
        ' manually prepared stock item. It adds a row filter on the SOURCE_DEST_OK column.
        Dim New_POC_STANJE_Datatable As New DataTable

        ' The column order must again match the positional Rows.Add call below.
        New_POC_STANJE_Datatable.Columns.Add("ps_id_pk", Type.GetType("System.Int32"))
        New_POC_STANJE_Datatable.Columns.Add("ps_ar_id_fk", Type.GetType("System.Int32"))
        New_POC_STANJE_Datatable.Columns.Add("ps_pdv_id_fk", Type.GetType("System.Int32"))
        New_POC_STANJE_Datatable.Columns.Add("ps_vpc_nabavna", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_nabava_ukupno_pdv", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_nabava_ukupno_vpc", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_vpc", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_mpc", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_kolicina", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_zaduzenje_vpc", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_zaduzenje_pdv", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_zaduzenje_mpc", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_pov_naknada", Type.GetType("System.Double"))
        New_POC_STANJE_Datatable.Columns.Add("ps_uk_pov_naknada", Type.GetType("System.Double"))

        New_POC_STANJE_Datatable.Columns.Add("ar_naziv", Type.GetType("System.String"))
        New_POC_STANJE_Datatable.Columns.Add("ar_sifra", Type.GetType("System.String"))
        New_POC_STANJE_Datatable.Columns.Add("ar_jmj", Type.GetType("System.String"))
        New_POC_STANJE_Datatable.Columns.Add("ar_grupa_fk", Type.GetType("System.Int32"))
        New_POC_STANJE_Datatable.Columns.Add("ga_name", Type.GetType("System.String"))
        '
        New_POC_STANJE_Datatable.Columns.Add("gpdv_name", Type.GetType("System.String"))
        New_POC_STANJE_Datatable.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))

        Dim i As Integer
        Dim Prosjecna_Nabavna_Cijena As Double
        Dim Nabava_iznos_uk_PDV As Double
        Dim Nabava_iznos_uk_VPC As Double

        Dim In_ARTIKAL_ID As Integer
        '
        Dim In_PDV_ID As Integer
        Dim in_POREZ_Name As String
        Dim in_AR_VPC As Double
        Dim in_AR_MPC As Double
        '
        Dim calc_VPC As Double
        Dim calc_MPC As Double
        Dim calc_Per_Item_PDV As Double
        Dim calc_ZaduzenjeTotal As Double
        '
        Dim In_POV_NAKNADA As Double
        '
        Dim In_PDV_Porez As Double

        For i = 0 To in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Count - 1
            '
            Dim SOURCE_DEST_OK As String

            ' SOURCE_DEST_OK is read as text for each row and compared with str_OK before the row
            ' is added.
            SOURCE_DEST_OK = mod_convert_data_DB_To_APP_Get_TEXT(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("SOURCE_DEST_OK"))
            '
            'SELECTED ARTIKAL ID
            In_ARTIKAL_ID = mod_convert_data_DB_To_APP_Get_INTEGER(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_id_pk"))
            '
            'SELECTED PDV
            In_PDV_ID = mod_convert_data_DB_To_APP_Get_INTEGER(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_pdv_fk"))
            in_POREZ_Name = mod_convert_data_DB_To_APP_Get_TEXT(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("gpdv_name"))
            '
            In_PDV_Porez = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("gpdv_postotak"))
            '
            Prosjecna_Nabavna_Cijena = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("pros_nab_vpc"))
            '
            in_AR_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("stanje_VPC"))
            in_AR_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("stanje_MPC"))
            '
            calc_VPC = in_AR_VPC
            calc_MPC = in_AR_MPC
            calc_ZaduzenjeTotal = calc_MPC - calc_VPC
            calc_Per_Item_PDV = mod_public_ROUND_DOUBLE(calc_ZaduzenjeTotal, 2)
            '
            Dim In_ARTIKAL_Kolicina As Double
            Dim In_ARTIKAL_Ukupno_pov_naknada As Double
            '
            In_ARTIKAL_Kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("kol_stanje"))
            In_POV_NAKNADA = mod_convert_data_DB_To_APP_Get_DOUBLE(in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_povratna_naknada"))
            In_ARTIKAL_Ukupno_pov_naknada = mod_public_ROUND_DOUBLE(In_POV_NAKNADA * In_ARTIKAL_Kolicina, 2)
            '
            Nabava_iznos_uk_VPC = mod_public_ROUND_DOUBLE(Prosjecna_Nabavna_Cijena * In_ARTIKAL_Kolicina, 2)
            Nabava_iznos_uk_PDV = mod_public_ROUND_DOUBLE((Nabava_iznos_uk_VPC * In_PDV_Porez) / 100, 2)
            '
            If In_ARTIKAL_Kolicina > 0 And SOURCE_DEST_OK = str_OK Then
                ' A row is added only when its quantity is above zero and SOURCE_DEST_OK equals
                ' str_OK; a row failing either test is skipped. The values follow exactly the same
                ' layout as the report-based table.
                New_POC_STANJE_Datatable.Rows.Add(DBNull.Value,
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_id_pk"),
                                                  mod_convert_data_APP_To_DB_Get_INTEGER(In_PDV_ID),
                                                  Prosjecna_Nabavna_Cijena,
                                                  Nabava_iznos_uk_PDV,
                                                  Nabava_iznos_uk_VPC,
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("vpc"),
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("mpc"),
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("kol_stanje"),
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("stanje_VPC"),
                                                  calc_Per_Item_PDV,
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("stanje_MPC"),
                                                  In_POV_NAKNADA,
                                                  In_ARTIKAL_Ukupno_pov_naknada,
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_naziv"),
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_sifra"),
                                                  in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ar_jmj"),
                                                   DBNull.Value,
                                                   in_StanjeSklad_Obj.DView_STANJE_SKLADISTA.Item(i).Item("ga_name"),
                                                   mod_convert_data_APP_To_DB_Get_TEXT(in_POREZ_Name),
                                                   In_PDV_Porez)
            End If
        Next
        ' Rows that fail the filter are dropped, so the result can be smaller than the input view
        ' even when every quantity is positive.
        Return New_POC_STANJE_Datatable
    End Function
    '
    Public Function mod_object_to_object_Get_INVENTURA_From_INVENTURA(inObj As cls_sklad_INVENTURA_Item) As cls_sklad_INVENTURA_Item

        ' Copies an inventory into a new object, field by field.
        Dim New_Obj As New cls_sklad_INVENTURA_Item

        New_Obj.ID = inObj.ID
        New_Obj.Broj = inObj.Broj
        New_Obj.Nadnevak = inObj.Nadnevak
        New_Obj.Napomena = inObj.Napomena
        ' ToTable builds a new table from only the rows the source view shows, in its sort order,
        ' so edits to the copy do not reach the source table.
        New_Obj.Result_DTable = inObj.Result_DView.ToTable
        ' The copy's view is the new table's DefaultView, so the source view's filter and sort
        ' settings are not set on it, though ToTable's row order remains.
        New_Obj.Result_DView = New_Obj.Result_DTable.DefaultView

        'COUNT parameteri
        New_Obj.Count_Razlika_Count_POVRATNA_NAKNADA = inObj.Count_Razlika_Count_POVRATNA_NAKNADA

        ' The summary counts, the sort settings and the Proknjizeno flag are copied by assignment,
        ' without recomputing anything from the rows.
        New_Obj.Count_Razlika_Nabava_OSNOVICA = inObj.Count_Razlika_Nabava_OSNOVICA
        New_Obj.Count_Razlika_Zaduzenje_OSNOVICA = inObj.Count_Razlika_Zaduzenje_OSNOVICA
        New_Obj.Count_Razlika_Zaduzenje_PDV = inObj.Count_Razlika_Zaduzenje_PDV
        New_Obj.Count_Razlika_Zaduzenje_UKUPNO = inObj.Count_Razlika_Zaduzenje_UKUPNO
        '
        New_Obj.Count_Zateceno_Nabava_OSNOVICA = inObj.Count_Zateceno_Nabava_OSNOVICA
        New_Obj.Count_Zateceno_POVRATNA_NAKNADA = inObj.Count_Zateceno_POVRATNA_NAKNADA
        New_Obj.Count_Zateceno_Zaduzenje_OSNOVICA = inObj.Count_Zateceno_Zaduzenje_OSNOVICA
        New_Obj.Count_Zateceno_Zaduzenje_PDV = inObj.Count_Zateceno_Zaduzenje_PDV
        New_Obj.Count_Zateceno_Zaduzenje_UKUPNO = inObj.Count_Zateceno_Zaduzenje_UKUPNO
        New_Obj.SortBy_Index = inObj.SortBy_Index
        New_Obj.SortBy_Description = inObj.SortBy_Description
        New_Obj.Proknjizeno = inObj.Proknjizeno

        Return New_Obj

    End Function
    '
    Public Function mod_object_to_object_Get_BARCODE417_From_PONUDA(in_ponuda As cls_man_PONUDA_Item) As cls_rest_BARCODE_PDF417
        '
        Dim Generated_BarCode_Obj As cls_rest_BARCODE_PDF417
        '
        Generated_BarCode_Obj = New cls_rest_BARCODE_PDF417
        '
        Try
            ' For an offer, only the company IBAN is required; there is no payment-category check
            ' as in the invoice version.
            If varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN <> "" Then
                '
                Generated_BarCode_Obj.var_01_zaglavlje = "HRVHUB30"
                Generated_BarCode_Obj.var_02_valuta_placanja = "EUR"
                ' The amount is the offer's Tot_Ukupno, and the payer is the offer's customer.
                Generated_BarCode_Obj.var_03_iznos_placanja = in_ponuda.Tot_Ukupno
                Generated_BarCode_Obj.var_04_platitelj_naziv = in_ponuda.Tvrtka_Name
                Generated_BarCode_Obj.var_05_platitelj_adresa = in_ponuda.Tvrtka_Address_Name & " " & in_ponuda.Tvrtka_Address_Number
                Generated_BarCode_Obj.var_06_platitelj_mjesto = in_ponuda.Tvrtka_Mjesto_PostanskiBroj & " " & in_ponuda.Tvrtka_Mjesto_Name
                Generated_BarCode_Obj.var_07_primatelj_naziv = varConfig_LICENCE_WORK.str_CONFIG_CompanyName
                Generated_BarCode_Obj.var_08_primatelj_adresa = varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Broj
                Generated_BarCode_Obj.var_09_primatelj_mjesto = varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_PostanskiBroj & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name
                Generated_BarCode_Obj.var_10_primatelj_iban = varConfig_LICENCE_WORK.str_CONFIG_CompanyIBAN
                Generated_BarCode_Obj.var_11_primatelj_model_racuna = "HR00"
                ' The offer number serves as the payment reference and, after the fixed prefix, as
                ' the payment description.
                Generated_BarCode_Obj.var_12_primatelj_poziv_na_broj = in_ponuda.Broj.ToString
                Generated_BarCode_Obj.var_13_sifra_namjene = "COST"
                Generated_BarCode_Obj.var_14_opis_placanja = "Plaćanje po ponudi " & in_ponuda.Broj.ToString
            Else
                '
                Generated_BarCode_Obj.var_ERROR = "BarCode PDF417 nema sve podatke za prikaz!"
            End If
            '
            Return Generated_BarCode_Obj
            '
        Catch ex As Exception
            '
            Generated_BarCode_Obj.var_ERROR = ex.Message
            '
            Return Generated_BarCode_Obj
            '
        End Try
        '
    End Function
    '
End Module
