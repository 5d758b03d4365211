Imports System.Data
''' <summary>
''' Each function builds a new detail table with a fixed column order and copies matching columns
''' from the grid source. The caller's table or view is only read.
''' </summary>
Public Module mod_DATATABLE_GET_TO_DB


    ''' <summary>
    ''' Copies every row of Rows in index order. Each source row must have all twelve named columns,
    ''' or Item throws and no table is returned.
    ''' </summary>
    Public Function mod_get_datatable_DB_RACUN(ByVal in_DTable As Data.DataTable) As System.Data.DataTable

        ' A new table is built on each call with no table name, primary key or constraints set.
        ' The caller owns the result, and adding or removing its rows leaves in_DTable untouched.
        ' New columns allow DBNull by default, which is what lets the two id columns hold
        ' DBNull.Value.
        Dim tmp_datatable As New DataTable
        ' Rows.Add below fills columns by position, so this order and the value order there must
        ' stay in step. Adding, removing or moving a column here means changing both.
        tmp_datatable.Columns.Add("rs_id_pk", Type.GetType("System.Int32"))
        ' There are fourteen columns in all. Twelve are filled from the source and two are DBNull,
        ' so Rows.Add below must receive exactly fourteen values.
        tmp_datatable.Columns.Add("rs_racun_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("rs_artikal_id_fk", Type.GetType("System.Int32"))
        ' Prices, quantities and amounts are Double. A DBNull in a source cell stays DBNull here,
        ' because no default is substituted for it.
        tmp_datatable.Columns.Add("rs_cijena_bez_popusta", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("rs_cijena", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("rs_kolicina", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("rs_iznos_bez_popusta", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("rs_iznos", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("rs_pdv", Type.GetType("System.Double"))
        ' Like the three columns above, rs_gpdv_id_fk is Int32, so a source value that cannot
        ' convert to a number throws when the row is added.
        tmp_datatable.Columns.Add("rs_gpdv_id_fk", Type.GetType("System.Int32"))
        ' rs_description is the only String column. In the offer copy, the same position is named
        ' pns_napomena, and the two layouts line up column for column apart from their names.
        tmp_datatable.Columns.Add("rs_description", Type.GetType("System.String"))
        tmp_datatable.Columns.Add("rs_popust", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("rs_pov_naknada", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("rs_tot_pov_naknada", Type.GetType("System.Double"))

        Dim i As Integer
        ' The With block only shortens .Rows.Count, and each read names in_DTable in full. Passing
        ' Nothing throws NullReferenceException at .Rows before any row is built.
        With in_DTable
            ' An empty table gives Count - 1 = -1, so the loop runs zero times and the result has
            ' all fourteen columns and no rows. Rows is read by index, so it also includes rows
            ' marked Deleted, and reading Item from such a row throws.
            For i = 0 To .Rows.Count - 1
                ' The line id and the parent receipt id are left DBNull, so no ids are carried
                ' over from the source. Values are converted to the column types, and a value that
                ' does not convert throws.
                tmp_datatable.Rows.Add(DBNull.Value, _
                                   DBNull.Value, _
                                   in_DTable.Rows(i).Item("rs_artikal_id_fk"), _
                                   in_DTable.Rows(i).Item("rs_cijena_bez_popusta"), _
                                   in_DTable.Rows(i).Item("rs_cijena"), _
                                   in_DTable.Rows(i).Item("rs_kolicina"), _
                                   in_DTable.Rows(i).Item("rs_iznos_bez_popusta"), _
                                   in_DTable.Rows(i).Item("rs_iznos"), _
                                   in_DTable.Rows(i).Item("rs_pdv"), _
                                   in_DTable.Rows(i).Item("rs_gpdv_id_fk"), _
                                   in_DTable.Rows(i).Item("rs_description"), _
                                   in_DTable.Rows(i).Item("rs_popust"), _
                                   in_DTable.Rows(i).Item("rs_pov_naknada"), _
                                   in_DTable.Rows(i).Item("rs_tot_pov_naknada"))
            Next
        End With

        ' Every returned row is in the Added state, because nothing here calls AcceptChanges.
        Return tmp_datatable

    End Function

    ''' <summary>
    ''' Reads through the view, so it copies only the rows the view currently shows, in its sort
    ''' order.
    ''' </summary>
    Public Function mod_get_datatable_DB_PROMJENA_CIJENE(ByVal in_DView As Data.DataView) As System.Data.DataTable

        ' This layout has thirteen columns: two DBNull ids plus eleven values read from each
        ' visible row of the view.
        Dim tmp_datatable As New DataTable
        ' pcs_id_pk and pcs_pcz_id_fk are never read from the view, so the view does not need
        ' those columns at all.
        tmp_datatable.Columns.Add("pcs_id_pk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("pcs_pcz_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("pcs_ar_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("pcs_ar_old_price_vpc", Type.GetType("System.Double"))
        ' The old and new tax ids are Int32 columns between Double price columns. Rows.Add matches
        ' values by position only, so the source column names in the list below are all that keeps
        ' each value in its place.
        tmp_datatable.Columns.Add("pcs_ar_old_pdv_id", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("pcs_ar_old_price_mpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pcs_ar_new_price_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pcs_ar_new_pdv_id", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("pcs_ar_new_price_mpc", Type.GetType("System.Double"))
        ' The stock quantity and the three zaduzenje amounts are copied as the view holds them.
        ' Nothing is recalculated from the old and new prices.
        tmp_datatable.Columns.Add("pcs_ar_kolicina_skladiste", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pcs_ar_zaduzenje_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pcs_ar_zaduzenje_pdv", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pcs_ar_zaduzenje_mpc", Type.GetType("System.Double"))

        Dim i As Integer
        ' Count is the number of rows the view shows after its RowFilter and RowStateFilter. Rows
        ' the view hides, including deleted rows under the default state filter, are never read.
        With in_DView
            ' With zero visible rows the loop body never runs, and an empty table with the
            ' thirteen columns is returned.
            For i = 0 To .Count - 1
                ' The first two values fill pcs_id_pk and pcs_pcz_id_fk and stay DBNull. The
                ' remaining eleven must follow the column order above.
                tmp_datatable.Rows.Add(DBNull.Value, _
                                   DBNull.Value, _
                                   in_DView.Item(i).Item("pcs_ar_id_fk"), _
                                   in_DView.Item(i).Item("pcs_ar_old_price_vpc"), _
                                   in_DView.Item(i).Item("pcs_ar_old_pdv_id"), _
                                   in_DView.Item(i).Item("pcs_ar_old_price_mpc"), _
                                   in_DView.Item(i).Item("pcs_ar_new_price_vpc"), _
                                   in_DView.Item(i).Item("pcs_ar_new_pdv_id"), _
                                   in_DView.Item(i).Item("pcs_ar_new_price_mpc"), _
                                   in_DView.Item(i).Item("pcs_ar_kolicina_skladiste"), _
                                   in_DView.Item(i).Item("pcs_ar_zaduzenje_vpc"), _
                                   in_DView.Item(i).Item("pcs_ar_zaduzenje_pdv"), _
                                   in_DView.Item(i).Item("pcs_ar_zaduzenje_mpc"))
            Next
        End With

        ' The view and its underlying table are left unchanged. Only the new table holds the
        ' copied rows.
        Return tmp_datatable
    End Function

    ''' <summary>
    ''' Only article and quantity are copied. Line id and parent order id stay DBNull.
    ''' </summary>
    Public Function mod_get_datatable_DB_NARUDZBENICA(ByVal in_DView As Data.DataView) As System.Data.DataTable
        ' This is the smallest layout: four columns, so each Rows.Add takes four values, two of
        ' them DBNull.
        Dim tmp_datatable As New DataTable
        tmp_datatable.Columns.Add("ns_id_pk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("ns_nz_id_fk", Type.GetType("System.Int32"))
        ' The article id is Int32 and the quantity is Double. A quantity of 2.5 in the grid
        ' arrives as 2.5, while a non-numeric quantity throws when the row is added.
        tmp_datatable.Columns.Add("ns_artikal_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("ns_kolicina", Type.GetType("System.Double"))

        Dim i As Integer
        With in_DView
            ' Each visible row yields exactly one line. Two grid rows with the same article are
            ' copied as two separate lines, and their quantities are not merged.
            For i = 0 To .Count - 1
                tmp_datatable.Rows.Add(DBNull.Value, _
                                   DBNull.Value, _
                                   in_DView.Item(i).Item("ns_artikal_id_fk"), _
                                   in_DView.Item(i).Item("ns_kolicina"))
            Next
        End With

        ' The result has no primary key, so duplicate article ids are allowed in it.
        Return tmp_datatable
    End Function

    ''' <summary>
    ''' Unlike the other copies, the line id and the parent offer id come from the source row.
    ''' Existing offer lines keep their keys, and new lines keep whatever the grid holds there,
    ''' which may be DBNull.
    ''' </summary>
    Public Function mod_get_datatable_DB_PONUDA(ByVal in_DView As Data.DataView) As System.Data.DataTable
        ' These fourteen columns are laid out like the receipt copy, but every value, ids
        ' included, is read from the view. The view must therefore expose pns_id_pk and
        ' pns_ponuda_id_fk as well.
        Dim tmp_datatable As New DataTable
        ' Because pns_id_pk is filled from the grid, a view holding the same line id twice
        ' produces two rows with that id here. The table has no primary key to reject the
        ' duplicate.
        tmp_datatable.Columns.Add("pns_id_pk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("pns_ponuda_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("pns_artikal_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("pns_cijena_bez_popusta", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pns_cijena", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pns_kolicina", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pns_iznos_bez_popusta", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pns_iznos", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pns_pdv", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pns_gpdv_id_fk", Type.GetType("System.Int32"))
        ' pns_napomena is the only String column, so free text passes through it unchanged while
        ' every other column must hold a number or DBNull.
        tmp_datatable.Columns.Add("pns_napomena", Type.GetType("System.String"))
        tmp_datatable.Columns.Add("pns_popust", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pns_pov_nak", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("pns_tot_pov_nak", Type.GetType("System.Double"))

        Dim i As Integer
        With in_DView
            ' A visible row whose pns_id_pk is DBNull gives a copy with DBNull, and one holding 7
            ' gives a copy holding 7. The key state of each line is carried through as it is.
            For i = 0 To .Count - 1
                ' All fourteen values come from the same DataRowView, so they reflect the row
                ' version that the view currently exposes.
                tmp_datatable.Rows.Add(in_DView.Item(i).Item("pns_id_pk"), _
                                   in_DView.Item(i).Item("pns_ponuda_id_fk"), _
                                   in_DView.Item(i).Item("pns_artikal_id_fk"), _
                                   in_DView.Item(i).Item("pns_cijena_bez_popusta"), _
                                   in_DView.Item(i).Item("pns_cijena"), _
                                   in_DView.Item(i).Item("pns_kolicina"), _
                                   in_DView.Item(i).Item("pns_iznos_bez_popusta"), _
                                   in_DView.Item(i).Item("pns_iznos"), _
                                   in_DView.Item(i).Item("pns_pdv"), _
                                   in_DView.Item(i).Item("pns_gpdv_id_fk"), _
                                   in_DView.Item(i).Item("pns_napomena"), _
                                   in_DView.Item(i).Item("pns_popust"), _
                                   in_DView.Item(i).Item("pns_pov_nak"), _
                                   in_DView.Item(i).Item("pns_tot_pov_nak"))
            Next
        End With

        ' Rows with a key and rows with DBNull in pns_id_pk come back mixed together, in the
        ' view's order.
        Return tmp_datatable
    End Function

    ''' <summary>
    ''' Twenty-seven columns, the widest copy. Purchase prices, old prices, calculated margin and
    ''' new prices, stock charge and deposit fee are all copied as the grid holds them. Nothing is
    ''' recalculated here.
    ''' </summary>
    Public Function mod_get_datatable_DB_PRIMKA(ByVal in_DView As Data.DataView) As System.Data.DataTable

        ' This layout has twenty-seven columns, and twenty-five of them are read from the view.
        ' Rows.Add must therefore receive twenty-seven values, the first two DBNull.
        Dim tmp_datatable As New DataTable
        tmp_datatable.Columns.Add("ps_id_pk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("ps_pr_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("ps_ar_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("ps_ar_kolicina", Type.GetType("System.Double"))
        ' ps_ar_cijena_vpc_osn, ps_ar_rabat and ps_ar_cijena_vpc sit side by side but are not
        ' checked against one another. A row whose values do not agree is copied as it is.
        tmp_datatable.Columns.Add("ps_ar_cijena_vpc_osn", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_ar_rabat", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_ar_cijena_vpc", Type.GetType("System.Double"))
        ' Six columns in this layout are Int32: the two ids, the article id and three tax ids. The
        ' other twenty-one are Double.
        tmp_datatable.Columns.Add("ps_ar_pdv_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("ps_ar_cijena_mpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_ar_zavisni_trosak_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_tot_osnovica", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_tot_pdv", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_tot_ukupno", Type.GetType("System.Double"))
        ' The ps_old_ triple is ordered price, tax id, price, the same pattern as the ps_calc_
        ' triple further down. Keep both triples in step with the value list if either changes.
        tmp_datatable.Columns.Add("ps_old_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_old_pdv_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("ps_old_mpc", Type.GetType("System.Double"))
        ' The three margin columns are plain Double copies. No margin is worked out from the old
        ' and new prices here.
        tmp_datatable.Columns.Add("ps_calc_marza_JMJ", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_calc_marza_percent", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_calc_marza_ukupno", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_calc_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_calc_pdv_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("ps_calc_mpc", Type.GetType("System.Double"))
        ' The zaduzenje triple has the same vpc, pdv, mpc order as in the price change and opening
        ' stock layouts.
        tmp_datatable.Columns.Add("ps_zaduzenje_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_zaduzenje_pdv", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_zaduzenje_mpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_pov_naknada", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_tot_pov_naknada", Type.GetType("System.Double"))

        'ps_pr_id_fk = PK na Dtable glavnog prozora za upis u bazu, zato se stavlja DBNull.Value
        'ps_id_pk = PK na zasebnom temp Dtableu za upis u bazu, zato se stavlja DBNull.Value

        Dim i As Integer
        ' The index i runs over positions in the view, not in the underlying table. Once the view
        ' is sorted or filtered the two differ, and the result follows the view.
        With in_DView
            ' An empty view leaves the loop body unrun, and the returned table has twenty-seven
            ' columns and no rows.
            For i = 0 To .Count - 1
                ' The first two values fill ps_id_pk and ps_pr_id_fk as the comment above says.
                ' The other twenty-five must match the column order one for one.
                tmp_datatable.Rows.Add(DBNull.Value, _
                                   DBNull.Value, _
                                   in_DView.Item(i).Item("ps_ar_id_fk"), _
                                   in_DView.Item(i).Item("ps_ar_kolicina"), _
                                   in_DView.Item(i).Item("ps_ar_cijena_vpc_osn"), _
                                   in_DView.Item(i).Item("ps_ar_rabat"), _
                                   in_DView.Item(i).Item("ps_ar_cijena_vpc"), _
                                   in_DView.Item(i).Item("ps_ar_pdv_id_fk"), _
                                   in_DView.Item(i).Item("ps_ar_cijena_mpc"), _
                                   in_DView.Item(i).Item("ps_ar_zavisni_trosak_vpc"), _
                                   in_DView.Item(i).Item("ps_tot_osnovica"), _
                                   in_DView.Item(i).Item("ps_tot_pdv"), _
                                   in_DView.Item(i).Item("ps_tot_ukupno"), _
                                   in_DView.Item(i).Item("ps_old_vpc"), _
                                   in_DView.Item(i).Item("ps_old_pdv_id_fk"), _
                                   in_DView.Item(i).Item("ps_old_mpc"), _
                                   in_DView.Item(i).Item("ps_calc_marza_JMJ"), _
                                   in_DView.Item(i).Item("ps_calc_marza_percent"), _
                                   in_DView.Item(i).Item("ps_calc_marza_ukupno"), _
                                   in_DView.Item(i).Item("ps_calc_vpc"), _
                                   in_DView.Item(i).Item("ps_calc_pdv_id_fk"), _
                                   in_DView.Item(i).Item("ps_calc_mpc"), _
                                   in_DView.Item(i).Item("ps_zaduzenje_vpc"), _
                                   in_DView.Item(i).Item("ps_zaduzenje_pdv"), _
                                   in_DView.Item(i).Item("ps_zaduzenje_mpc"), _
                                   in_DView.Item(i).Item("ps_pov_naknada"), _
                                   in_DView.Item(i).Item("ps_tot_pov_naknada"))
            Next
        End With

        ' The returned table is independent of the grid's table. Editing it does not change what
        ' the grid shows.
        Return tmp_datatable
    End Function

    ''' <summary>
    ''' The source view must expose the is_ column names used here. Line id and parent id stay
    ''' DBNull.
    ''' </summary>
    Public Function mod_get_datatable_DB_IZDATNICA(ByVal in_DView As Data.DataView) As System.Data.DataTable

        ' This layout has fourteen columns: two DBNull ids and twelve values read from the view.
        Dim tmp_datatable As New DataTable
        tmp_datatable.Columns.Add("is_id_pk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("is_iz_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("is_ar_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("is_kolicina", Type.GetType("System.Double"))
        ' The per-unit and total purchase values are both copied, not derived from the quantity.
        ' With a quantity of 3 and a unit value of 10, the stored total is whatever the grid
        ' holds, not necessarily 30.
        tmp_datatable.Columns.Add("is_pros_nab_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_vpc", Type.GetType("System.Double"))
        ' Apart from the article id, is_pdv_id_fk is the only Int32 value read from the view, so a
        ' non-numeric tax id throws here.
        tmp_datatable.Columns.Add("is_pdv_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("is_mpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_tot_pros_nab_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_tot_osnovica", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_tot_pdv", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_tot_ukupno", Type.GetType("System.Double"))
        ' The deposit fee pair closes the layout, and the last two values in Rows.Add must stay in
        ' this order.
        tmp_datatable.Columns.Add("is_pov_naknada", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_tot_pov_naknada", Type.GetType("System.Double"))

        Dim i As Integer
        With in_DView
            ' Each visible row gives one line, and the result keeps the view's order.
            For i = 0 To .Count - 1
                tmp_datatable.Rows.Add(DBNull.Value, _
                                   DBNull.Value, _
                                   in_DView.Item(i).Item("is_ar_id_fk"), _
                                   in_DView.Item(i).Item("is_kolicina"), _
                                   in_DView.Item(i).Item("is_pros_nab_vpc"), _
                                   in_DView.Item(i).Item("is_vpc"), _
                                   in_DView.Item(i).Item("is_pdv_id_fk"), _
                                   in_DView.Item(i).Item("is_mpc"), _
                                   in_DView.Item(i).Item("is_tot_pros_nab_vpc"), _
                                   in_DView.Item(i).Item("is_tot_osnovica"), _
                                   in_DView.Item(i).Item("is_tot_pdv"), _
                                   in_DView.Item(i).Item("is_tot_ukupno"), _
                                   in_DView.Item(i).Item("is_pov_naknada"), _
                                   in_DView.Item(i).Item("is_tot_pov_naknada"))
            Next
        End With

        ' Rows come back in the Added state with DBNull ids.
        Return tmp_datatable

    End Function


    ''' <summary>
    ''' Uses the same is_ prefix and the same first columns as the issue table. It adds counted,
    ''' recorded and difference quantities plus the values at the counted quantity.
    ''' </summary>
    Public Function mod_get_datatable_DB_INVENTURA(ByVal in_DView As Data.DataView) As System.Data.DataTable

        ' The first sixteen columns match the issue layout, except that three quantity columns
        ' take the place of is_kolicina. Five further columns follow after them.
        Dim tmp_datatable As New DataTable
        tmp_datatable.Columns.Add("is_id_pk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("is_iz_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("is_ar_id_fk", Type.GetType("System.Int32"))
        ' is_kol_razlika is read from the view, not computed from the two quantities before it. If
        ' the grid holds 10 and 8 in those, the stored difference is whatever the grid has in
        ' is_kol_razlika.
        tmp_datatable.Columns.Add("is_kol_blagajna", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_kol_zatecena", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_kol_razlika", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_pros_nab_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_pdv_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("is_mpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_tot_pros_nab_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_tot_osnovica", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_tot_pdv", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_tot_ukupno", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_pov_naknada", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_tot_pov_naknada", Type.GetType("System.Double"))

        ' These five columns come after the deposit fee columns, so their values are the last five
        ' passed to Rows.Add.
        tmp_datatable.Columns.Add("is_zat_tot_pros_nab_vpc", Type.GetType("System.Double"))
        ' The is_zat_ columns parallel is_tot_pros_nab_vpc, is_tot_osnovica, is_tot_pdv,
        ' is_tot_ukupno and is_pov_naknada, and they are likewise copied without any
        ' recalculation.
        tmp_datatable.Columns.Add("is_zat_osnovica", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_zat_pdv", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_zat_ukupno", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("is_zat_pov_naknada", Type.GetType("System.Double"))

        Dim i As Integer
        With in_DView
            ' Passing an issue view here throws at is_kol_blagajna, which the issue layout lacks.
            ' The shared is_ prefix does not make the two views interchangeable.
            For i = 0 To .Count - 1
                ' Twenty-one values for twenty-one columns. A miscount throws or shifts every
                ' following value into the wrong column.
                tmp_datatable.Rows.Add(DBNull.Value, _
                                   DBNull.Value, _
                                   in_DView.Item(i).Item("is_ar_id_fk"), _
                                   in_DView.Item(i).Item("is_kol_blagajna"), _
                                   in_DView.Item(i).Item("is_kol_zatecena"), _
                                   in_DView.Item(i).Item("is_kol_razlika"), _
                                   in_DView.Item(i).Item("is_pros_nab_vpc"), _
                                   in_DView.Item(i).Item("is_vpc"), _
                                   in_DView.Item(i).Item("is_pdv_id_fk"), _
                                   in_DView.Item(i).Item("is_mpc"), _
                                   in_DView.Item(i).Item("is_tot_pros_nab_vpc"), _
                                   in_DView.Item(i).Item("is_tot_osnovica"), _
                                   in_DView.Item(i).Item("is_tot_pdv"), _
                                   in_DView.Item(i).Item("is_tot_ukupno"), _
                                   in_DView.Item(i).Item("is_pov_naknada"), _
                                   in_DView.Item(i).Item("is_tot_pov_naknada"), _
                                   in_DView.Item(i).Item("is_zat_tot_pros_nab_vpc"), _
                                   in_DView.Item(i).Item("is_zat_osnovica"), _
                                   in_DView.Item(i).Item("is_zat_pdv"), _
                                   in_DView.Item(i).Item("is_zat_ukupno"), _
                                   in_DView.Item(i).Item("is_zat_pov_naknada"))

            Next
        End With

        ' The returned table has twenty-one columns, and its rows keep the view's order.
        Return tmp_datatable

    End Function


    ''' <summary>
    ''' There is no parent id column here, so only the first value is DBNull and the article id goes
    ''' straight into the second column.
    ''' </summary>
    Public Function mod_get_datatable_DB_POCETNO_STANJE(ByVal in_DView As Data.DataView) As System.Data.DataTable

        ' This layout has fourteen columns but only one key column, so Rows.Add gets one DBNull
        ' followed by thirteen source values.
        Dim tmp_datatable As New DataTable
        ' It shares ps_id_pk and the ps_ prefix with the receipt layout, but the columns after it
        ' differ. A receipt view passed in here throws at ps_pdv_id_fk, which that layout does not
        ' have.
        tmp_datatable.Columns.Add("ps_id_pk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("ps_ar_id_fk", Type.GetType("System.Int32"))
        tmp_datatable.Columns.Add("ps_pdv_id_fk", Type.GetType("System.Int32"))
        ' ps_pov_naknada comes fourth, right after the tax id, while the other layouts put the
        ' deposit fee near the end. The value list below follows this position.
        tmp_datatable.Columns.Add("ps_pov_naknada", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_vpc_nabavna", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_nabava_ukupno_pdv", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_nabava_ukupno_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_mpc", Type.GetType("System.Double"))
        ' ps_kolicina sits after the prices here, not after the article id as in the receipt
        ' layout.
        tmp_datatable.Columns.Add("ps_kolicina", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_zaduzenje_vpc", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_zaduzenje_pdv", Type.GetType("System.Double"))
        tmp_datatable.Columns.Add("ps_zaduzenje_mpc", Type.GetType("System.Double"))
        ' ps_uk_pov_naknada is the last column, so its value must be the last argument to
        ' Rows.Add.
        tmp_datatable.Columns.Add("ps_uk_pov_naknada", Type.GetType("System.Double"))

        Dim i As Integer
        With in_DView
            ' Zero visible rows return an empty table with all fourteen columns, and passing
            ' Nothing throws at .Count.
            For i = 0 To .Count - 1
                ' Fourteen values for fourteen columns, starting with ps_id_pk as DBNull.
                tmp_datatable.Rows.Add(DBNull.Value, _
                                   in_DView.Item(i).Item("ps_ar_id_fk"), _
                                    in_DView.Item(i).Item("ps_pdv_id_fk"), _
                                    in_DView.Item(i).Item("ps_pov_naknada"), _
                                    in_DView.Item(i).Item("ps_vpc_nabavna"), _
                                    in_DView.Item(i).Item("ps_nabava_ukupno_pdv"), _
                                    in_DView.Item(i).Item("ps_nabava_ukupno_vpc"), _
                                    in_DView.Item(i).Item("ps_vpc"), _
                                    in_DView.Item(i).Item("ps_mpc"), _
                                    in_DView.Item(i).Item("ps_kolicina"), _
                                    in_DView.Item(i).Item("ps_zaduzenje_vpc"), _
                                    in_DView.Item(i).Item("ps_zaduzenje_pdv"), _
                                    in_DView.Item(i).Item("ps_zaduzenje_mpc"), _
                                    in_DView.Item(i).Item("ps_uk_pov_naknada"))
            Next
        End With

        ' The single id column is left DBNull on every returned row.
        Return tmp_datatable
    End Function

End Module
