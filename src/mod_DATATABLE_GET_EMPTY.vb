''' <summary>
''' Every function here builds a new DataTable with columns but no rows. Each caller gets its own
''' instance, so filling or clearing one never touches another. No primary key is set, so duplicate
''' ids are accepted, and Rows.Find throws MissingPrimaryKeyException unless the caller sets
''' PrimaryKey first.
''' </summary>
Module mod_DATATABLE_GET_EMPTY


    ''' <summary>
    ''' Column names are the keys callers use with row("name"). Renaming or dropping one makes that
    ''' lookup throw ArgumentException at run time, not at compile time. ItemArray and integer
    ''' indexes follow the order of the Add calls, so reordering lines here moves every positional
    ''' index.
    ''' </summary>
    Public Function mod_datatables_empty_Get_ZPC() As DataTable
        ' Each call builds a standalone DataTable that belongs to no DataSet, so it has no
        ' relations and no constraints beyond its own columns. CaseSensitive stays False, so
        ' Select filters and DataView sorts on a text column such as ar_naziv treat "abc" and
        ' "ABC" as equal.
        Dim dt As New DataTable

        ' Type.GetType returns Nothing for a misspelled type name. Each string here must stay an
        ' exact, namespace-qualified name such as "System.Int32".
        dt.Columns.Add("pcs_ar_id_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("ar_naziv", Type.GetType("System.String"))
        ' ar_cijena_mpc_2 and ar_cijena_mpc_3 also appear, with the same names and types, in
        ' mod_datatables_empty_Get_RUC, so values can move between those two layouts by name.
        dt.Columns.Add("ar_cijena_mpc_2", Type.GetType("System.Double"))
        dt.Columns.Add("ar_cijena_mpc_3", Type.GetType("System.Double"))
        ' Nothing in the table links a PDV id to its name or percentage. A caller that changes
        ' pcs_ar_old_pdv_id or pcs_ar_new_pdv_id must also update the matching gpdv_old_ or
        ' gpdv_new_ columns.
        dt.Columns.Add("pcs_ar_old_pdv_id", Type.GetType("System.Int32"))
        dt.Columns.Add("pcs_ar_old_price_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_old_price_mpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_new_pdv_id", Type.GetType("System.Int32"))
        dt.Columns.Add("pcs_ar_new_price_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_new_price_mpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_kolicina_skladiste", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_zaduzenje_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_zaduzenje_pdv", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_zaduzenje_mpc", Type.GetType("System.Double"))
        dt.Columns.Add("gpdv_old_name", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_old_postotak", Type.GetType("System.Double"))
        dt.Columns.Add("gpdv_new_name", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_new_postotak", Type.GetType("System.Double"))
        ' pcs_info is the nineteenth column, so a row's ItemArray has 19 elements, from index 0
        ' (pcs_ar_id_fk) to index 18 (pcs_info). Rows.Add with more than 19 values throws
        ' ArgumentException, and with fewer values the remaining columns stay DBNull.
        dt.Columns.Add("pcs_info", Type.GetType("System.String"))

        ' No reference to the table is kept here, so the caller owns it. A DataRow created by one
        ' table's NewRow cannot be passed to another table's Rows.Add, even one with the same
        ' schema, because that throws ArgumentException. Copy the values into a new row instead.
        Return dt
    End Function


    ''' <summary>
    ''' These ten columns repeat the first ten of mod_datatables_empty_Get_ZPC with the same names,
    ''' types and order. Keep both in step so values line up whether copied by name or by ItemArray
    ''' position.
    ''' </summary>
    Public Function mod_datatables_empty_Get_ZPC_WITH_WRONG_MPC23() As DataTable
        ' With ten columns the ItemArray indexes run from 0 to 9. A row taken from the ZPC layout
        ' carries 19 values, so only its first ten can be passed to Rows.Add here; passing all 19
        ' throws ArgumentException.
        Dim dt As New DataTable

        dt.Columns.Add("pcs_ar_id_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("ar_naziv", Type.GetType("System.String"))
        dt.Columns.Add("ar_cijena_mpc_2", Type.GetType("System.Double"))
        dt.Columns.Add("ar_cijena_mpc_3", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_old_pdv_id", Type.GetType("System.Int32"))
        dt.Columns.Add("pcs_ar_old_price_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_old_price_mpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_new_pdv_id", Type.GetType("System.Int32"))
        dt.Columns.Add("pcs_ar_new_price_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_new_price_mpc", Type.GetType("System.Double"))

        Return dt
    End Function

    ''' <summary>
    ''' ar_cijena_vpc and ar_cijena_mpc_1 share their names and types with columns in
    ''' mod_datatables_empty_Get_RUC and mod_datatables_empty_Get_STANJE_SKLADISTA_OSNOVNO. Their
    ''' positions differ between these layouts, so values move between them only by name.
    ''' </summary>
    Public Function mod_datatables_empty_Get_NEUSKLADENI_ARTIKLI() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("ar_id_pk", Type.GetType("System.Int32"))
        dt.Columns.Add("ar_naziv", Type.GetType("System.String"))
        dt.Columns.Add("ar_cijena_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("ar_cijena_mpc_1", Type.GetType("System.Double"))
        ' ar_pdv_fk is an Int32 id, and gpdv_postotak and gpdv_name beside it are separate stored
        ' values. No expression ties them together, so all three must be filled consistently by
        ' the caller.
        dt.Columns.Add("ar_pdv_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
        dt.Columns.Add("gpdv_name", Type.GetType("System.String"))
        dt.Columns.Add("ga_name", Type.GetType("System.String"))
        dt.Columns.Add("sklad_kol", Type.GetType("System.Double"))
        dt.Columns.Add("sklad_MPC_total", Type.GetType("System.Double"))
        dt.Columns.Add("kartica_saldo", Type.GetType("System.Double"))
        ' razlika has no Expression, so it holds whatever is written and is not recomputed when
        ' sklad_MPC_total or kartica_saldo change. Because these are Double values, 0.1 + 0.2 -
        ' 0.3 gives about 5.55E-17 rather than 0. Testing razlika = 0 can therefore fail for
        ' amounts that match on paper.
        dt.Columns.Add("razlika", Type.GetType("System.Double"))

        Return dt
    End Function

    ''' <summary>
    ''' The old price columns come in a different order than in mod_datatables_empty_Get_ZPC: old
    ''' VPC, then old PDV id, then old MPC, and the table starts with pcz_nadnevak. Copy rows
    ''' between the two by column name. An ItemArray copy would put a price into a PDV id column.
    ''' </summary>
    Public Function mod_datatables_empty_Get_ZPC_AUTO() As DataTable
        Dim dt As New DataTable

        ' AllowDBNull defaults to True, so new rows hold DBNull in every column until set. Reading
        ' this date or any amount with CDate or CDbl before it is filled throws
        ' InvalidCastException.
        dt.Columns.Add("pcz_nadnevak", Type.GetType("System.DateTime"))
        ' pcs_id_pk and pcs_pcz_id_fk come before pcs_ar_id_fk, so pcs_ar_id_fk sits at index 3
        ' here but at index 0 in mod_datatables_empty_Get_ZPC.
        dt.Columns.Add("pcs_id_pk", Type.GetType("System.Int32"))
        dt.Columns.Add("pcs_pcz_id_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("pcs_ar_id_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("pcs_ar_old_price_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_old_pdv_id", Type.GetType("System.Int32"))
        dt.Columns.Add("pcs_ar_old_price_mpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_new_price_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_new_pdv_id", Type.GetType("System.Int32"))
        ' The new price block keeps the same order as the old one in this table: VPC, then PDV id,
        ' then MPC.
        dt.Columns.Add("pcs_ar_new_price_mpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_kolicina_skladiste", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_zaduzenje_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_zaduzenje_pdv", Type.GetType("System.Double"))
        dt.Columns.Add("pcs_ar_zaduzenje_mpc", Type.GetType("System.Double"))
        dt.Columns.Add("gpdv_old_name", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_old_postotak", Type.GetType("System.Double"))
        dt.Columns.Add("gpdv_new_name", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_new_postotak", Type.GetType("System.Double"))
        ' ar_naziv is at index 18 here and at index 1 in the ZPC layout. This table has 20
        ' columns, ending with add_DESCRIPTION at index 19.
        dt.Columns.Add("ar_naziv", Type.GetType("System.String"))
        ' Column lookups by name ignore case, so row("ADD_DESCRIPTION") reaches this column.
        dt.Columns.Add("add_DESCRIPTION", Type.GetType("System.String"))

        Return dt
    End Function

    Public Function mod_datatables_empty_Get_KARTICA_ARTIKLA() As DataTable
        Dim dt As New DataTable

        ' A value assigned to a typed column is converted to that type. "12" stored in RedBr
        ' becomes 12, while "abc" or a number above 2,147,483,647 cannot become an Int32 and the
        ' assignment throws ArgumentException.
        dt.Columns.Add("RedBr", Type.GetType("System.Int32"))
        ' Dokument_ID and both Dokument_Broj columns are String, so a DataView sort on them
        ' follows text order and puts "10" before "9". RedBr is Int32 and sorts numerically.
        dt.Columns.Add("Dokument_ID", Type.GetType("System.String"))
        dt.Columns.Add("Dokument_Broj_Sys", Type.GetType("System.String"))
        dt.Columns.Add("Dokument_Broj", Type.GetType("System.String"))
        dt.Columns.Add("Dokument_Datum", Type.GetType("System.DateTime"))
        ' Dokument_Type_ID and Dokument_Type are stored side by side, and nothing here keeps the
        ' id and the text consistent.
        dt.Columns.Add("Dokument_Type_ID", Type.GetType("System.Int32"))
        dt.Columns.Add("Dokument_Type", Type.GetType("System.String"))

        dt.Columns.Add("Kolicina_Ulaz", Type.GetType("System.Double"))
        dt.Columns.Add("Kolicina_Izlaz", Type.GetType("System.Double"))
        ' Kolicina_Stanje and Saldo have no Expression, so nothing derives them from the
        ' Ulaz/Izlaz quantities or the Zaduzenje/Raduzenje amounts. Whoever fills the rows writes
        ' them, and editing an earlier row leaves the later running values unchanged.
        dt.Columns.Add("Kolicina_Stanje", Type.GetType("System.Double"))
        dt.Columns.Add("Cijena_MPC", Type.GetType("System.Double"))
        dt.Columns.Add("Zaduzenje_MPC", Type.GetType("System.Double"))
        dt.Columns.Add("Raduzenje_MPC", Type.GetType("System.Double"))
        dt.Columns.Add("Saldo", Type.GetType("System.Double"))

        ' Like every Double column here, the ADD_doc_ columns start as DBNull. Test them with
        ' row.IsNull("ADD_doc_kol") before converting.
        dt.Columns.Add("ADD_doc_kol", Type.GetType("System.Double"))
        dt.Columns.Add("ADD_doc_VPC", Type.GetType("System.Double"))
        dt.Columns.Add("ADD_doc_PDV", Type.GetType("System.Double"))
        dt.Columns.Add("ADD_doc_MPC", Type.GetType("System.Double"))
        dt.Columns.Add("ADD_doc_POV_NAK", Type.GetType("System.Double"))

        ' IS_VALID is DBNull until set, so a test such as If row("IS_VALID") Then throws rather
        ' than reading False.
        dt.Columns.Add("IS_VALID", Type.GetType("System.Boolean"))
        dt.Columns.Add("DIFFERENCE", Type.GetType("System.Double"))
        dt.Columns.Add("ITEM_DIFFERENCE", Type.GetType("System.Double"))

        ' The table has 22 columns, so ItemArray indexes run from 0 (RedBr) to 21
        ' (ITEM_DIFFERENCE).
        Return dt
    End Function

    Public Function mod_datatables_empty_Get_MATERIJALNI_DNEVNIK() As DataTable
        Dim dt As New DataTable

        ' The first four columns match the first four of mod_datatables_empty_Get_STANJE_SKLADISTA
        ' in name, type and order, so indexes 0 to 3 line up. After that they diverge: ga_name is
        ' at index 4 here but at index 9 there.
        dt.Columns.Add("ar_id_pk", Type.GetType("System.Int32"))
        dt.Columns.Add("ar_sifra", Type.GetType("System.String"))
        dt.Columns.Add("ar_naziv", Type.GetType("System.String"))
        dt.Columns.Add("ar_jmj", Type.GetType("System.String"))
        dt.Columns.Add("ga_name", Type.GetType("System.String"))
        ' kol_ulaz and kol_izlaz carry the same names and types as in both STANJE_SKLADISTA
        ' layouts, but this table has no kol_stanje column.
        dt.Columns.Add("kol_ulaz", Type.GetType("System.Double"))
        dt.Columns.Add("kol_izlaz", Type.GetType("System.Double"))
        dt.Columns.Add("Izlaz_VPC", Type.GetType("System.Double"))
        dt.Columns.Add("Izlaz_MPC", Type.GetType("System.Double"))

        Return dt
    End Function

    Public Function mod_datatables_empty_Get_STANJE_SKLADISTA() As DataTable
        ' The table has 19 columns, ending with stanje_MPC at index 18.
        Dim dt As New DataTable

        dt.Columns.Add("ar_id_pk", Type.GetType("System.Int32"))
        ' ar_sifra is String, so a code such as "007" keeps its leading zeros, whereas an Int32
        ' column would store 7.
        dt.Columns.Add("ar_sifra", Type.GetType("System.String"))
        dt.Columns.Add("ar_naziv", Type.GetType("System.String"))
        dt.Columns.Add("ar_jmj", Type.GetType("System.String"))

        dt.Columns.Add("ar_povratna_naknada", Type.GetType("System.Double"))
        dt.Columns.Add("ar_min_kol", Type.GetType("System.Double"))
        dt.Columns.Add("ar_pdv_fk", Type.GetType("System.Int32"))

        dt.Columns.Add("gpdv_name", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
        dt.Columns.Add("ga_name", Type.GetType("System.String"))

        ' pros_nab_vpc exists only in this layout and not in
        ' mod_datatables_empty_Get_STANJE_SKLADISTA_OSNOVNO.
        dt.Columns.Add("pros_nab_vpc", Type.GetType("System.Double"))

        dt.Columns.Add("kol_ulaz", Type.GetType("System.Double"))
        dt.Columns.Add("kol_izlaz", Type.GetType("System.Double"))
        ' kol_stanje has no Expression, and nothing here derives it from kol_ulaz and kol_izlaz.
        ' The code that fills the row must write it.
        dt.Columns.Add("kol_stanje", Type.GetType("System.Double"))

        dt.Columns.Add("vpc", Type.GetType("System.Double"))
        dt.Columns.Add("mpc", Type.GetType("System.Double"))

        ' The three stanje_ totals are also plain stored Double values. Changing kol_stanje, vpc
        ' or mpc afterwards does not update them.
        dt.Columns.Add("stanje_nabava", Type.GetType("System.Double"))
        dt.Columns.Add("stanje_VPC", Type.GetType("System.Double"))
        dt.Columns.Add("stanje_MPC", Type.GetType("System.Double"))

        Return dt
    End Function


    Public Function mod_datatables_empty_Get_PONUDA_STAVKE() As DataTable
        ' The table has 22 columns: fourteen pns_ columns, then four ar_ columns, then four gpdv_
        ' columns.
        Dim st_dt As New DataTable

        st_dt.Columns.Add("pns_id_pk", Type.GetType("System.Int32"))
        st_dt.Columns.Add("pns_ponuda_id_fk", Type.GetType("System.Int32"))
        st_dt.Columns.Add("pns_artikal_id_fk", Type.GetType("System.Int32"))
        ' pns_cijena_bez_popusta, pns_cijena and pns_popust are independent stored values. No
        ' Expression computes a price from the discount, so editing one leaves the others as they
        ' were.
        st_dt.Columns.Add("pns_cijena_bez_popusta", Type.GetType("System.Double"))
        st_dt.Columns.Add("pns_cijena", Type.GetType("System.Double"))
        st_dt.Columns.Add("pns_kolicina", Type.GetType("System.Double"))
        st_dt.Columns.Add("pns_iznos_bez_popusta", Type.GetType("System.Double"))
        st_dt.Columns.Add("pns_iznos", Type.GetType("System.Double"))
        st_dt.Columns.Add("pns_pdv", Type.GetType("System.Double"))
        st_dt.Columns.Add("pns_gpdv_id_fk", Type.GetType("System.Int32"))
        st_dt.Columns.Add("pns_napomena", Type.GetType("System.String"))
        st_dt.Columns.Add("pns_popust", Type.GetType("System.Double"))
        st_dt.Columns.Add("pns_pov_nak", Type.GetType("System.Double"))
        st_dt.Columns.Add("pns_tot_pov_nak", Type.GetType("System.Double"))

        st_dt.Columns.Add("ar_sifra", Type.GetType("System.String"))
        ' ar_kpd_sifra, gpdv_type and gpdv_text_porezne_obveze exist here and in
        ' mod_datatables_empty_Get_RACUN_STAVKE, but not in the A4 print layout.
        st_dt.Columns.Add("ar_kpd_sifra", Type.GetType("System.String"))
        st_dt.Columns.Add("ar_naziv", Type.GetType("System.String"))
        st_dt.Columns.Add("ar_jmj", Type.GetType("System.String"))

        st_dt.Columns.Add("gpdv_name", Type.GetType("System.String"))
        st_dt.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
        st_dt.Columns.Add("gpdv_type", Type.GetType("System.Int32"))
        st_dt.Columns.Add("gpdv_text_porezne_obveze", Type.GetType("System.String"))

        Return st_dt
    End Function


    ''' <summary>
    ''' This layout differs from mod_datatables_empty_Get_PONUDA_STAVKE. It lacks ar_kpd_sifra,
    ''' gpdv_type and gpdv_text_porezne_obveze and adds pns_cijena_VPC and pns_iznos_VPC at the end.
    ''' Code that fills both layouts must not write the missing columns into this one.
    ''' </summary>
    Public Function mod_datatables_empty_Get_PONUDA_STAVKE_FOR_A4_PRINT() As DataTable
        ' The first fourteen pns_ columns match mod_datatables_empty_Get_PONUDA_STAVKE in name,
        ' type and order, so indexes 0 to 13 line up. The table has 21 columns in all.
        Dim dt As New DataTable

        dt.Columns.Add("pns_id_pk", Type.GetType("System.Int32"))
        dt.Columns.Add("pns_ponuda_id_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("pns_artikal_id_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("pns_cijena_bez_popusta", Type.GetType("System.Double"))
        dt.Columns.Add("pns_cijena", Type.GetType("System.Double"))
        dt.Columns.Add("pns_kolicina", Type.GetType("System.Double"))
        dt.Columns.Add("pns_iznos_bez_popusta", Type.GetType("System.Double"))
        dt.Columns.Add("pns_iznos", Type.GetType("System.Double"))
        dt.Columns.Add("pns_pdv", Type.GetType("System.Double"))
        dt.Columns.Add("pns_gpdv_id_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("pns_napomena", Type.GetType("System.String"))
        dt.Columns.Add("pns_popust", Type.GetType("System.Double"))
        dt.Columns.Add("pns_pov_nak", Type.GetType("System.Double"))
        dt.Columns.Add("pns_tot_pov_nak", Type.GetType("System.Double"))

        dt.Columns.Add("ar_sifra", Type.GetType("System.String"))
        ' ar_naziv is at index 15 here but at index 16 in mod_datatables_empty_Get_PONUDA_STAVKE,
        ' because ar_kpd_sifra comes before it there.
        dt.Columns.Add("ar_naziv", Type.GetType("System.String"))
        dt.Columns.Add("ar_jmj", Type.GetType("System.String"))

        dt.Columns.Add("gpdv_name", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))

        ' pns_cijena_VPC and pns_iznos_VPC appear only in this layout.
        dt.Columns.Add("pns_cijena_VPC", Type.GetType("System.Double"))
        dt.Columns.Add("pns_iznos_VPC", Type.GetType("System.Double"))

        Return dt
    End Function

    ''' <summary>
    ''' With no As clause the declared return type is Object. A caller reaches DataTable members
    ''' only through late binding or a cast such as DirectCast(result, DataTable).
    ''' </summary>
    Public Function mod_datatables_empty_Get_RACUN_STAVKE()
        Dim dt As New DataTable

        dt.Columns.Add("rs_id_pk", Type.GetType("System.Int32"))
        dt.Columns.Add("rs_racun_id_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("rs_artikal_id_fk", Type.GetType("System.Int32"))

        ' ar_sifra_barcode and ar_barcode are String, so barcodes keep their leading zeros and
        ' their full length, which an Int32 column could not hold beyond 2,147,483,647.
        dt.Columns.Add("ar_sifra_barcode", Type.GetType("System.String"))
        dt.Columns.Add("ar_sifra", Type.GetType("System.String"))
        dt.Columns.Add("ar_kpd_sifra", Type.GetType("System.String"))
        dt.Columns.Add("ar_barcode", Type.GetType("System.String"))
        dt.Columns.Add("ar_naziv", Type.GetType("System.String"))
        dt.Columns.Add("ar_description", Type.GetType("System.String"))
        dt.Columns.Add("rs_description", Type.GetType("System.String"))
        dt.Columns.Add("ar_jmj", Type.GetType("System.String"))

        dt.Columns.Add("rs_kolicina", Type.GetType("System.Double"))
        ' rs_gpdv_id_fk and the four gpdv_ columns also exist in
        ' mod_datatables_empty_Get_RACUN_STAVKE_POREZI with the same types but in a different
        ' order. Copy between the two tables by name.
        dt.Columns.Add("rs_gpdv_id_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
        dt.Columns.Add("gpdv_name", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_type", Type.GetType("System.Int32"))
        dt.Columns.Add("gpdv_text_porezne_obveze", Type.GetType("System.String"))

        dt.Columns.Add("rs_cijena_bez_popusta", Type.GetType("System.Double"))
        dt.Columns.Add("rs_popust", Type.GetType("System.Double"))
        dt.Columns.Add("rs_cijena", Type.GetType("System.Double"))
        dt.Columns.Add("rs_pov_naknada", Type.GetType("System.Double"))
        dt.Columns.Add("rs_tot_pov_naknada", Type.GetType("System.Double"))
        dt.Columns.Add("rs_iznos_bez_popusta", Type.GetType("System.Double"))
        dt.Columns.Add("rs_pdv", Type.GetType("System.Double"))
        ' The table has 25 columns, ending with rs_iznos at index 24.
        dt.Columns.Add("rs_iznos", Type.GetType("System.Double"))

        Return dt
    End Function

    Public Function mod_datatables_empty_Get_RACUN_STAVKE_POREZI() As DataTable
        Dim dt As New DataTable

        ' These first five columns share their names and types with
        ' mod_datatables_empty_Get_RACUN_STAVKE, where gpdv_postotak sits right after
        ' rs_gpdv_id_fk instead of last.
        dt.Columns.Add("rs_gpdv_id_fk", Type.GetType("System.Int32"))

        dt.Columns.Add("gpdv_type", Type.GetType("System.Int32"))
        dt.Columns.Add("gpdv_name", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_text_porezne_obveze", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))

        ' OSNOVICA, PDV and TOTAL have no Expression, so nothing keeps TOTAL in step with the
        ' other two. dt.Compute("SUM(TOTAL)", "") on a table with no rows returns DBNull, not 0.
        dt.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        dt.Columns.Add("PDV", Type.GetType("System.Double"))
        dt.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Return dt
    End Function

    ''' <summary>
    ''' This also has no As clause, so it returns Object and callers must cast to DataTable.
    ''' </summary>
    Public Function mod_datatables_empty_Get_KASE_LIST()
        Dim dt As New DataTable

        ' The table has three columns: the Int32 id at index 0, then the name and description as
        ' text.
        dt.Columns.Add("ks_id_pk", Type.GetType("System.Int32"))
        dt.Columns.Add("ks_name", Type.GetType("System.String"))
        dt.Columns.Add("ks_description", Type.GetType("System.String"))

        Return dt
    End Function

    Public Function mod_datatables_empty_Get_RUC() As DataTable
        ' The table has 29 columns: seventeen article and lookup columns at indexes 0 to 16, then
        ' twelve rest_ columns at 17 to 28.
        Dim dt As New DataTable

        dt.Columns.Add("ar_id_pk", Type.GetType("System.Int32"))
        dt.Columns.Add("ar_sifra", Type.GetType("System.String"))
        dt.Columns.Add("ar_barcode", Type.GetType("System.String"))
        dt.Columns.Add("ar_naziv", Type.GetType("System.String"))
        dt.Columns.Add("ar_jmj", Type.GetType("System.String"))
        dt.Columns.Add("ar_kat_id_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("ar_grupa_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("ar_pdv_fk", Type.GetType("System.Int32"))
        dt.Columns.Add("ar_cijena_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("ar_cijena_mpc_1", Type.GetType("System.Double"))
        dt.Columns.Add("ar_cijena_mpc_2", Type.GetType("System.Double"))
        dt.Columns.Add("ar_cijena_mpc_3", Type.GetType("System.Double"))
        dt.Columns.Add("ar_povratna_naknada", Type.GetType("System.Double"))
        ' syak_name appears in no other layout in this module.
        dt.Columns.Add("syak_name", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_name", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
        dt.Columns.Add("ga_name", Type.GetType("System.String"))

        'pravi rest
        dt.Columns.Add("rest_prodana_kolicina", Type.GetType("System.Double"))
        ' None of the rest_ totals is computed here. They hold whatever the caller writes, and
        ' changing rest_prodana_kolicina does not update any ukupno value.
        dt.Columns.Add("rest_pros_nabavna_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("rest_ukupno_pov_nak", Type.GetType("System.Double"))
        dt.Columns.Add("rest_prod_cijena_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("rest_prod_cijena_mpc", Type.GetType("System.Double"))
        dt.Columns.Add("rest_ukupno_nabava_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("rest_ukupno_prodaja_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("rest_ukupno_prodaja_pdv", Type.GetType("System.Double"))
        dt.Columns.Add("rest_ukupno_prodaja_mpc", Type.GetType("System.Double"))
        dt.Columns.Add("rest_ukupno_ruc", Type.GetType("System.Double"))
        ' A Double column accepts Infinity and NaN. A percentage computed by dividing by a zero
        ' total is stored without error and is later read back as Infinity or NaN.
        dt.Columns.Add("rest_ukupno_ruc_percent", Type.GetType("System.Double"))
        dt.Columns.Add("rest_ukupno_popust_mpc", Type.GetType("System.Double"))

        Return dt
    End Function


    Public Function mod_datatables_empty_Get_TOUCH_SCREEN_GRUPE() As DataTable
        ' The table has two columns: gt_id_pk at index 0 and gt_name at index 1.
        Dim dt As New DataTable

        dt.Columns.Add("gt_id_pk", Type.GetType("System.Int32"))
        dt.Columns.Add("gt_name", Type.GetType("System.String"))

        Return dt
    End Function

    ''' <summary>
    ''' This layout shares its first ten columns and the three kol_ quantity columns, with the same
    ''' names and types, with mod_datatables_empty_Get_STANJE_SKLADISTA. It has no pros_nab_vpc,
    ''' vpc, mpc or stanje_ columns and ends with the two ar_cijena_ columns instead.
    ''' </summary>
    Public Function mod_datatables_empty_Get_STANJE_SKLADISTA_OSNOVNO() As DataTable
        ' The table has 15 columns, ending with ar_cijena_mpc_1 at index 14.
        Dim dt As New DataTable

        dt.Columns.Add("ar_id_pk", Type.GetType("System.Int32"))
        dt.Columns.Add("ar_sifra", Type.GetType("System.String"))
        dt.Columns.Add("ar_naziv", Type.GetType("System.String"))
        dt.Columns.Add("ar_jmj", Type.GetType("System.String"))

        dt.Columns.Add("ar_povratna_naknada", Type.GetType("System.Double"))
        dt.Columns.Add("ar_min_kol", Type.GetType("System.Double"))
        dt.Columns.Add("ar_pdv_fk", Type.GetType("System.Int32"))

        dt.Columns.Add("gpdv_name", Type.GetType("System.String"))
        dt.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
        dt.Columns.Add("ga_name", Type.GetType("System.String"))

        dt.Columns.Add("kol_ulaz", Type.GetType("System.Double"))
        dt.Columns.Add("kol_izlaz", Type.GetType("System.Double"))
        dt.Columns.Add("kol_stanje", Type.GetType("System.Double"))

        ' ar_cijena_vpc and ar_cijena_mpc_1 are at indexes 13 and 14 here but at 2 and 3 in
        ' mod_datatables_empty_Get_NEUSKLADENI_ARTIKLI, so copying by position would mix them with
        ' other columns.
        dt.Columns.Add("ar_cijena_vpc", Type.GetType("System.Double"))
        dt.Columns.Add("ar_cijena_mpc_1", Type.GetType("System.Double"))

        Return dt
    End Function

    Public Function mod_datatables_empty_Get_M2PAY_UREDAJI() As DataTable
        Dim dt As New DataTable

        ' All three columns are String with MaxLength left at its default of -1, so there is no
        ' length limit. A serial number such as "00123" keeps its leading zeros.
        dt.Columns.Add("TIP_UREDAJA", Type.GetType("System.String"))
        dt.Columns.Add("SERIJSKI_BROJ", Type.GetType("System.String"))
        dt.Columns.Add("OPIS", Type.GetType("System.String"))

        Return dt
    End Function

    Public Function mod_datatables_empty_Get_ANALIZA_SKLADISTA() As DataTable
        Dim dt As New DataTable

        ' Name lookups ignore case, so row("name") and row("id") reach Name and ID.
        dt.Columns.Add("ID", Type.GetType("System.Int32"))
        dt.Columns.Add("Objekt", Type.GetType("System.String"))
        dt.Columns.Add("Name", Type.GetType("System.String"))
        dt.Columns.Add("Description", Type.GetType("System.String"))
        dt.Columns.Add("Note", Type.GetType("System.String"))


        Return dt
    End Function

    ''' <summary>
    ''' Nadnevak is a DateTime, so a value also carries a time of day. Comparing two entries for the
    ''' same day with = only matches when both times are equal.
    ''' </summary>
    Public Function mod_datatables_empty_Get_RAZLIKA_SKLADISTE_KNJIGA_POPISA() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("Nadnevak", Type.GetType("System.DateTime"))
        ' Saldo_Razlika has no Expression, so it is not derived from Saldo_Skladiste and
        ' Saldo_KnjigaPopisa. An unfilled saldo stays DBNull, and CDbl on it throws.
        dt.Columns.Add("Saldo_Skladiste", Type.GetType("System.Double"))
        dt.Columns.Add("Saldo_KnjigaPopisa", Type.GetType("System.Double"))
        dt.Columns.Add("Saldo_Razlika", Type.GetType("System.Double"))
        ' Saldo_Opis is free text with no length limit, and it starts as DBNull like the other
        ' columns.
        dt.Columns.Add("Saldo_Opis", Type.GetType("System.String"))

        Return dt
    End Function

End Module
