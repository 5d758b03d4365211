''' <summary>
''' Builds a stock card for a single article from a seven-table DataSet and exposes the results
''' through public fields, two tables with sorted views, and a few Get_ functions. The constructor
''' turns the opening state and each document table into rows of one FULL table. It sorts them by
''' date and type and writes running quantity and MPC balances into every row. It then copies the
''' rows dated after the start date into a PERIOD table, headed by a synthesized POCETNO_STANJE row
''' that carries the balance brought forward. Later steps derive per-type totals, current and
''' purchase prices, discount, and per-row validity from that period view, so they must run in the
''' constructor's order. Every method shares the class-level v_tmp_ scratch fields, so one method's
''' leftover values are visible to the next.
''' </summary>
Public Class cls_sklad_REPORT_Kartica_Artikla

#Region "VARIJABLE"

    ''' <summary>
    ''' Report bounds. Recalculate_RESULT uses only res_Date_Start, as a strict lower bound, while
    ''' the purchase and discount sums pass both dates to mod_public_Check_Current_Time_Between.
    ''' </summary>
    Public res_Date_Start As Date
    Public res_Date_End As Date
    ''' <summary>
    ''' Filled from the first row of table 0. If that table is empty, it stays a freshly constructed
    ''' item, and later price formulas read its unset members.
    ''' </summary>
    Public res_Artikal_Obj As New cls_osn_ARTIKAL_Item
    ''' <summary>
    ''' Current prices set by Refill_ARTIKAL_AKTUALNA_CIJENA, where VPC is derived from MPC.
    ''' Refill_REST multiplies both by the closing period quantity, so they must be set before it
    ''' runs.
    ''' </summary>
    Public res_Artikal_VPC As Double
    Public res_Artikal_MPC As Double

    ''' <summary>
    ''' Raw tables taken by position from the constructor's DataSet, in indexes 0 to 6 in the order
    ''' declared here. Only the first row of the ARTIKAL and POCETNO_STANJE tables is ever read.
    ''' </summary>
    Public res_DTable_Raw_ARTIKAL As DataTable
    Public res_DTable_Raw_POCETNO_STANJE As DataTable
    Public res_DTable_Raw_RACUNI As DataTable
    Public res_DTable_Raw_PRIMKE As DataTable
    Public res_DTable_Raw_IZDATNICE As DataTable
    Public res_DTable_Raw_INVENTURE As DataTable
    Public res_DTable_Raw_ZPC As DataTable

    ''' <summary>
    ''' Holds every movement row plus one opening row. Its DefaultView, sorted by date then type ID,
    ''' sets the order in which the running balances are accumulated.
    ''' </summary>
    Public tbl_DTable_Result_FULL As DataTable
    Public tbl_DView_Result_FULL As DataView

    ''' <summary>
    ''' Holds the rows dated after res_Date_Start plus one synthesized opening row. Its view is only
    ''' assigned at the end of Recalculate_RESULT, so nothing may read it before that method runs.
    ''' </summary>
    Public tbl_DTable_Result_PERIOD As DataTable
    Public tbl_DView_Result_PERIOD As DataView

    ''' <summary>
    ''' Values from the first POCETNO_STANJE row, or all zero when that table has no rows. The
    ''' quantity and the nabavna VPC also feed the average purchase price.
    ''' </summary>
    Public var_PocStanje_CIJENA_NABAVA_VPC As Double
    Public var_PocStanje_CIJENA_VPC As Double
    Public var_PocStanje_CIJENA_MPC As Double
    Public var_PocStanje_KOLICINA As Double
    Public var_PocStanje_ZADUZENJE_VPC As Double
    Public var_PocStanje_ZADUZENJE_PDV As Double
    Public var_PocStanje_ZADUZENJE_MPC As Double
    Public var_PocStanje_ZADUZENJE_POV_NAK As Double

    ''' <summary>
    ''' Taken from the last PRIMKE row in raw table order, not date order. Falls back to the opening
    ''' nabavna VPC when there are no PRIMKE rows.
    ''' </summary>
    Public var_Zadnja_Nabavna_VPC As Double
    ''' <summary>
    ''' Weighted average over the opening stock and every PRIMKE row, whatever its date. Replaced by
    ''' var_Zadnja_Nabavna_VPC whenever the average comes out as zero.
    ''' </summary>
    Public var_Prosjecna_Nabavna_VPC As Double
    ''' <summary>
    ''' Sums of the PRIMKE rows whose booking date passes the start/end check, each rounded to 2
    ''' decimals.
    ''' </summary>
    Public var_Period_Nabava_Ukupno_VPC As Double
    Public var_Period_Nabava_Ukupno_MPC As Double
    Public var_Period_Nabava_Ukupno_PDV As Double
    Public var_Period_Nabava_Ukupno_POV_NAK As Double

    ''' <summary>
    ''' Totals over the whole FULL view. Inflow and outflow sums leave out the first row, which is
    ''' the opening row, while STANJE and SALDO are the final running balances.
    ''' </summary>
    Public var_full_KOLICINA_ULAZ As Double
    Public var_full_KOLICINA_IZLAZ As Double
    Public var_full_KOLICINA_STANJE As Double
    Public var_full_FIN_ZADUZENJE As Double
    Public var_full_FIN_RAZDUZENJE As Double
    Public var_full_FIN_SALDO As Double


    ''' <summary>
    ''' Quantity and MPC balance carried into the period, equal to the running balances of the last
    ''' FULL row dated at or before res_Date_Start.
    ''' </summary>
    Public var_period_Start_KOLICINA As Double
    Public var_period_Start_SALDO As Double

    ''' <summary>
    ''' Period sums accumulated with += in Recalculate_RESULT without being cleared first. They rely
    ''' on starting at zero, as they do on the constructor's single call.
    ''' </summary>
    Public var_period_KOLICINA_ULAZ As Double
    Public var_period_KOLICINA_IZLAZ As Double
    Public var_period_KOLICINA_STANJE As Double

    Public var_period_FIN_ZADUZENJE As Double
    Public var_period_FIN_RAZDUZENJE As Double
    Public var_period_FIN_SALDO As Double

    ''' <summary>
    ''' Per-type sums of the ADD_doc columns over the period view, built by Refill_REST. Quantities
    ''' are rounded to 4 decimals and money to 2. The INVENTURE quantity keeps the sign of the
    ''' counted difference.
    ''' </summary>
    Public var_period_count_Primke_KOLICINA As Double
    Public var_period_count_Primke_VPC As Double
    Public var_period_count_Primke_PDV As Double
    Public var_period_count_Primke_MPC As Double
    Public var_period_count_Primke_POV_NAK As Double

    Public var_period_count_Izdatnice_KOLICINA As Double
    Public var_period_count_Izdatnice_VPC As Double
    Public var_period_count_Izdatnice_PDV As Double
    Public var_period_count_Izdatnice_MPC As Double
    Public var_period_count_Izdatnice_POV_NAK As Double

    Public var_period_count_Inventure_KOLICINA As Double
    Public var_period_count_Inventure_VPC As Double
    Public var_period_count_Inventure_PDV As Double
    Public var_period_count_Inventure_MPC As Double
    Public var_period_count_Inventure_POV_NAK As Double

    Public var_period_count_Racuni_KOLICINA As Double
    Public var_period_count_Racuni_VPC As Double
    Public var_period_count_Racuni_PDV As Double
    Public var_period_count_Racuni_MPC As Double
    ''' <summary>
    ''' Undiscounted invoice total for invoices whose rz_dan passes the start/end check. POPUST is
    ''' this total minus var_period_count_Racuni_MPC, which comes from the period view's RACUNI
    ''' rows.
    ''' </summary>
    Public var_period_count_Racuni_MPC_BEZ_POPUSTA As Double
    Public var_period_count_Racuni_MPC_POPUST As Double
    Public var_period_count_Racuni_POV_NAK As Double

    Public var_period_count_ZPC_KOLICINA As Double

    ''' <summary>
    ''' IZDATNICE plus RACUNI minus INVENTURE. Because INVENTURE sums are signed, a counted surplus
    ''' lowers this total and a shortage raises it.
    ''' </summary>
    Public var_period_count_Ukupno_RAZDUZENJE_VPC As Double
    Public var_period_count_Ukupno_RAZDUZENJE_MPC As Double

    ''' <summary>
    ''' Value of the closing period quantity at the current VPC, at the current MPC, and at the
    ''' article's povratna_naknada, each rounded to 2 decimals.
    ''' </summary>
    Public var_Stanje_UKUPNO_VPC As Double
    Public var_Stanje_UKUPNO_MPC As Double
    Public var_Stanje_UKUPNO_POV_NAK As Double


    ''' <summary>
    ''' Class-level scratch state used by every method instead of locals. A value is left behind for
    ''' the next method; Recalculate_RESULT, for instance, starts with the v_tmp_old_ balances that
    ''' Recalculate_DView_FULL finished with.
    ''' </summary>
    Private v_tmp_NewRow As DataRow
    Private v_tmp_i As Integer
    Private v_tmp_cntr As Integer
    Private v_tmp_cur_Datum As Date


    Private v_tmp_kol_razlika As Double = 0
    Private v_tmp_kol_zaduzenje As Double = 0
    Private v_tmp_kol_razduzenje As Double = 0

    Private v_tmp_zaduzenje_MPC As Double = 0
    Private v_tmp_razduzenje_MPC As Double = 0
    Private v_tmp_cur_Zaduzenje_MPC As Double = 0
    Private v_tmp_cur_Razduzenje_MPC As Double = 0
    Private v_tmp_old_Saldo_MPC As Double = 0
    Private v_tmp_cur_Saldo_MPC As Double = 0
    Private v_tmp_old_GRESKA As Double = 0
    Private v_tmp_cur_GRESKA As Double = 0

    Private v_tmp_old_Saldo_KOLICINA As Double = 0
    Private v_tmp_cur_Saldo_KOLICINA As Double = 0

    Private v_tmp_cur_MPC As Double = 0
    Private v_tmp_old_MPC As Double = 0
    Private v_tmp_cur_Kolicina_ULAZ As Double = 0
    Private v_tmp_cur_Kolicina_IZLAZ As Double = 0

    Private v_tmp_Iznos As Double

    Private v_tmp_cur_Kolicina As Double
    Private v_tmp_cur_Cijena_Bez_Popusta As Double
    Private v_tmp_cur_Cijena As Double
    Private v_tmp_cur_Total_Bez_Popusta As Double
    Private v_tmp_cur_Total As Double
    Private v_tmp_cur_PDV As Double
    Private v_tmp_cur_PovNak As Double

#End Region '"VARIJABLE"

#Region "CONTROL FUNCTIONS"
    ''' <summary>
    ''' Does all the work at construction, in a fixed order. Rows are added, then sorted and
    ''' balanced, then copied into the period. The current price is set before Refill_REST uses it,
    ''' and Refill_REST runs before the discount step that subtracts its invoice total.
    ''' </summary>
    Public Sub New(in_DateStart As Date, in_DateEnd As Date, ResultDSet As DataSet)


        res_Date_Start = in_DateStart
        res_Date_End = in_DateEnd

        ' Positional mapping: the DataSet must supply at least seven tables in exactly this order,
        ' or the later column lookups read the wrong table.
        res_DTable_Raw_ARTIKAL = ResultDSet.Tables(0)
        res_DTable_Raw_POCETNO_STANJE = ResultDSet.Tables(1)
        res_DTable_Raw_RACUNI = ResultDSet.Tables(2)
        res_DTable_Raw_PRIMKE = ResultDSet.Tables(3)
        res_DTable_Raw_IZDATNICE = ResultDSet.Tables(4)
        res_DTable_Raw_INVENTURE = ResultDSet.Tables(5)
        res_DTable_Raw_ZPC = ResultDSet.Tables(6)


        ' Both tables come from the same factory, so they share one column set. Recalculate_RESULT
        ' can therefore copy columns across by name.
        tbl_DTable_Result_FULL = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_KARTICA_ARTIKLA()
        tbl_DTable_Result_PERIOD = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_KARTICA_ARTIKLA()

        ' Rows are added unsorted and without balances. Kolicina_Stanje and Saldo stay null until
        ' Recalculate_DView_FULL fills them.
        Action_GetArticleFromDatatable()
        Action_Get_POCETNO_STANJE()
        Action_Get_RACUNI()
        Action_Get_PRIMKE()
        Action_Get_IZDATNICE()
        Action_Get_INVENTURE()
        Action_Get_ZPC()


        ' Rows are ordered by date, with Dokument_Type_ID breaking ties between documents at the
        ' same moment. The opening row has a null date, and a DataView sort places nulls before
        ' any date, so it comes first.
        tbl_DView_Result_FULL = tbl_DTable_Result_FULL.DefaultView
        tbl_DView_Result_FULL.Sort = "Dokument_Datum, Dokument_Type_ID"

        ' Must precede Recalculate_RESULT, which reads the Saldo and Kolicina_Stanje values
        ' written here.
        Recalculate_DView_FULL()
        Recalculate_RESULT()


        ' Reads the last PERIOD row, so it depends on the view created at the end of
        ' Recalculate_RESULT.
        Refill_ARTIKAL_AKTUALNA_CIJENA()
        ' Needs res_Artikal_VPC and res_Artikal_MPC from the previous call for the closing stock
        ' values.
        Refill_REST()

        Refill_ARTIKAL_NABAVNE_CIJENE()
        ' Subtracts var_period_count_Racuni_MPC, so it has to follow Refill_REST.
        Refill_RACUNI_PERIOD_MPC_POPUST()

        ' Runs last because it overwrites the IS_VALID, DIFFERENCE and ITEM_DIFFERENCE values that
        ' Recalculate_RESULT copied from the FULL rows.
        Refill_VALJANOST_STAVKI_PERIOD()

    End Sub
#End Region '"CONTROL FUNCTIONS"

    ''' <summary>
    ''' Copies the first row of table 0 into a new article object, converting each column through
    ''' the mod_convert helpers. Any further rows are ignored.
    ''' </summary>
    Public Sub Action_GetArticleFromDatatable()

        res_Artikal_Obj = New cls_osn_ARTIKAL_Item

        ' With no article row the object is left newly constructed. Later formulas, such as the
        ' VPC derivation and the last-row price check, then read its unset members.
        If (res_DTable_Raw_ARTIKAL.Rows.Count = 0) Then
            Exit Sub
        End If

        res_Artikal_Obj.id = mod_convert_data_DB_To_APP_Get_INTEGER(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_id_pk"))
        res_Artikal_Obj.sifra = mod_convert_data_DB_To_APP_Get_TEXT(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_sifra"))
        res_Artikal_Obj.sifra_KPD = mod_convert_data_DB_To_APP_Get_TEXT(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_kpd_sifra"))
        res_Artikal_Obj.barcode = mod_convert_data_DB_To_APP_Get_TEXT(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_barcode"))
        res_Artikal_Obj.naziv = mod_convert_data_DB_To_APP_Get_TEXT(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_naziv"))
        res_Artikal_Obj.jmj = mod_convert_data_DB_To_APP_Get_TEXT(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_jmj"))

        res_Artikal_Obj.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_pdv_fk"))
        res_Artikal_Obj.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(res_DTable_Raw_ARTIKAL.Rows(0).Item("gpdv_name"))
        res_Artikal_Obj.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_ARTIKAL.Rows(0).Item("gpdv_postotak"))
        res_Artikal_Obj.pdv_type = mod_convert_data_DB_To_APP_Get_INTEGER(res_DTable_Raw_ARTIKAL.Rows(0).Item("gpdv_type"))

        res_Artikal_Obj.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_cijena_vpc"))
        res_Artikal_Obj.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_cijena_mpc_1"))
        res_Artikal_Obj.cijena_mpc_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_cijena_mpc_2"))
        res_Artikal_Obj.cijena_mpc_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_cijena_mpc_3"))
        res_Artikal_Obj.min_kol_skladiste = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_min_kol"))

        res_Artikal_Obj.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_grupa_fk"))
        res_Artikal_Obj.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(res_DTable_Raw_ARTIKAL.Rows(0).Item("ga_name"))

        res_Artikal_Obj.Kategorija_ID = mod_convert_data_DB_To_APP_Get_INTEGER(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_kat_id_fk"))
        res_Artikal_Obj.Kategorija_Name = mod_convert_data_DB_To_APP_Get_TEXT(res_DTable_Raw_ARTIKAL.Rows(0).Item("syak_name"))

        res_Artikal_Obj.povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_povratna_naknada"))

        res_Artikal_Obj.opis = mod_convert_data_DB_To_APP_Get_TEXT(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_description"))
        res_Artikal_Obj.active = mod_convert_data_DB_To_APP_Get_BOOLEAN(res_DTable_Raw_ARTIKAL.Rows(0).Item("ar_is_active"))

    End Sub
    ''' <summary>
    ''' Loads the opening state into the var_PocStanje fields, zeroing them when there is no row. It
    ''' then always appends exactly one opening row to the FULL table, whether or not data was
    ''' found.
    ''' </summary>
    Public Sub Action_Get_POCETNO_STANJE()

        ' Only the first row is read; any further POCETNO_STANJE rows are not added to the
        ' balances.
        If (res_DTable_Raw_POCETNO_STANJE.Rows.Count <> 0) Then

            var_PocStanje_CIJENA_NABAVA_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_POCETNO_STANJE.Rows(0).Item("ps_vpc_nabavna"))
            var_PocStanje_CIJENA_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_POCETNO_STANJE.Rows(0).Item("ps_vpc"))
            var_PocStanje_CIJENA_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_POCETNO_STANJE.Rows(0).Item("ps_mpc"))
            var_PocStanje_KOLICINA = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_POCETNO_STANJE.Rows(0).Item("ps_kolicina"))
            var_PocStanje_ZADUZENJE_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_POCETNO_STANJE.Rows(0).Item("ps_zaduzenje_vpc"))
            var_PocStanje_ZADUZENJE_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_POCETNO_STANJE.Rows(0).Item("ps_zaduzenje_pdv"))
            var_PocStanje_ZADUZENJE_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_POCETNO_STANJE.Rows(0).Item("ps_zaduzenje_mpc"))
            var_PocStanje_ZADUZENJE_POV_NAK = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_POCETNO_STANJE.Rows(0).Item("ps_uk_pov_naknada"))

        Else
            var_PocStanje_CIJENA_NABAVA_VPC = 0
            var_PocStanje_CIJENA_VPC = 0
            var_PocStanje_CIJENA_MPC = 0
            var_PocStanje_KOLICINA = 0
            var_PocStanje_ZADUZENJE_VPC = 0
            var_PocStanje_ZADUZENJE_PDV = 0
            var_PocStanje_ZADUZENJE_MPC = 0
            var_PocStanje_ZADUZENJE_POV_NAK = 0

        End If


        ' The opening row starts both running balances. Its quantity goes in as inflow and its MPC
        ' value as zaduzenje, so Recalculate_DView_FULL begins from them.
        v_tmp_NewRow = tbl_DTable_Result_FULL.NewRow()

        v_tmp_NewRow.Item("RedBr") = DBNull.Value
        v_tmp_NewRow.Item("Dokument_ID") = DBNull.Value
        v_tmp_NewRow.Item("Dokument_Broj_Sys") = DBNull.Value
        v_tmp_NewRow.Item("Dokument_Broj") = DBNull.Value
        ' The null date puts this row first in the sorted FULL view. Recalculate_DView_FULL relies
        ' on that when it excludes index 0 from the totals.
        v_tmp_NewRow.Item("Dokument_Datum") = DBNull.Value

        v_tmp_NewRow.Item("Dokument_Type_ID") = Enum_Info_DOCUMENT_TYPE.POCETNO_STANJE
        v_tmp_NewRow.Item("Dokument_Type") = strMAIN_POCETNO_STANJE

        v_tmp_NewRow.Item("Kolicina_Ulaz") = var_PocStanje_KOLICINA
        v_tmp_NewRow.Item("Kolicina_Izlaz") = 0
        v_tmp_NewRow.Item("Kolicina_Stanje") = var_PocStanje_KOLICINA

        ' A zero opening price is stored as null, so the column shows empty instead of 0. The
        ' later conversion back to a number decides what the validation reads.
        If (var_PocStanje_CIJENA_MPC = 0) Then
            v_tmp_NewRow.Item("Cijena_MPC") = DBNull.Value
        Else
            v_tmp_NewRow.Item("Cijena_MPC") = var_PocStanje_CIJENA_MPC
        End If

        v_tmp_NewRow.Item("Zaduzenje_MPC") = var_PocStanje_ZADUZENJE_MPC
        v_tmp_NewRow.Item("Raduzenje_MPC") = 0

        ' Stored here for display only, because Recalculate_DView_FULL overwrites Saldo with the
        ' running balance.
        v_tmp_NewRow.Item("Saldo") = var_PocStanje_ZADUZENJE_MPC

        tbl_DTable_Result_FULL.Rows.Add(v_tmp_NewRow)

    End Sub
    ''' <summary>
    ''' Adds one outflow row per raw invoice row, moving quantity out and reducing the MPC balance
    ''' by the undiscounted amount.
    ''' </summary>
    Public Sub Action_Get_RACUNI()
        v_tmp_cntr = res_DTable_Raw_RACUNI.Rows.Count


        For v_tmp_i = 0 To v_tmp_cntr - 1 Step 1

            v_tmp_cur_Kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rs_kolicina"))


            v_tmp_cur_Cijena_Bez_Popusta = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rs_cijena_bez_popusta"))
            v_tmp_cur_Cijena = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rs_cijena"))


            v_tmp_cur_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rs_pdv"))
            v_tmp_cur_PovNak = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rs_tot_pov_naknada"))


            v_tmp_cur_Total_Bez_Popusta = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rs_iznos_bez_popusta"))
            v_tmp_cur_Total = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rs_iznos"))


            v_tmp_NewRow = tbl_DTable_Result_FULL.NewRow()

            v_tmp_NewRow.Item("RedBr") = DBNull.Value
            v_tmp_NewRow.Item("Dokument_ID") = res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rz_id_pk")
            v_tmp_NewRow.Item("Dokument_Broj_Sys") = res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rz_broj_full")
            v_tmp_NewRow.Item("Dokument_Broj") = res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rz_broj_full")
            ' Uses the invoice time rz_vrijeme as the row date. The discount step uses rz_dan
            ' instead, so the two period filters can disagree for the same invoice.
            v_tmp_NewRow.Item("Dokument_Datum") = res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rz_vrijeme")

            v_tmp_NewRow.Item("Dokument_Type_ID") = Enum_Info_DOCUMENT_TYPE.RACUNI
            v_tmp_NewRow.Item("Dokument_Type") = strMAIN_IZLAZNI_RACUN

            v_tmp_NewRow.Item("Kolicina_Ulaz") = 0
            v_tmp_NewRow.Item("Kolicina_Izlaz") = res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rs_kolicina")
            v_tmp_NewRow.Item("Kolicina_Stanje") = DBNull.Value

            ' The displayed price is the undiscounted one, which keeps price times quantity in
            ' line with the undiscounted amount taken off the balance.
            v_tmp_NewRow.Item("Cijena_MPC") = res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rs_cijena_bez_popusta")

            ' Usually zero or negative. With 100.00 undiscounted and 90.00 charged, zaduzenje is
            ' -10.00 and razduzenje 90.00, so the balance falls by 100.00, the full undiscounted
            ' value.
            v_tmp_NewRow.Item("Zaduzenje_MPC") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(v_tmp_cur_Total - v_tmp_cur_Total_Bez_Popusta, 2)
            v_tmp_NewRow.Item("Raduzenje_MPC") = v_tmp_cur_Total

            v_tmp_NewRow.Item("Saldo") = DBNull.Value


            v_tmp_NewRow.Item("ADD_doc_kol") = v_tmp_cur_Kolicina
            ' The net base is derived as charged total minus PDV minus povratna naknada. For
            ' example, 90.00 - 18.00 - 0.50 gives 71.50.
            v_tmp_NewRow.Item("ADD_doc_VPC") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(v_tmp_cur_Total - v_tmp_cur_PDV - v_tmp_cur_PovNak, 2)
            v_tmp_NewRow.Item("ADD_doc_PDV") = v_tmp_cur_PDV
            v_tmp_NewRow.Item("ADD_doc_MPC") = v_tmp_cur_Total
            v_tmp_NewRow.Item("ADD_doc_POV_NAK") = v_tmp_cur_PovNak


            tbl_DTable_Result_FULL.Rows.Add(v_tmp_NewRow)
        Next


    End Sub
    ''' <summary>
    ''' Adds one inflow row per raw PRIMKE row, taking quantity and MPC zaduzenje from the raw
    ''' columns without recalculation.
    ''' </summary>
    Public Sub Action_Get_PRIMKE()
        v_tmp_cntr = res_DTable_Raw_PRIMKE.Rows.Count


        For v_tmp_i = 0 To v_tmp_cntr - 1 Step 1


            v_tmp_NewRow = tbl_DTable_Result_FULL.NewRow()

            v_tmp_NewRow.Item("RedBr") = DBNull.Value
            v_tmp_NewRow.Item("Dokument_ID") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("pr_id_pk")
            v_tmp_NewRow.Item("Dokument_Broj_Sys") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("pr_sys_broj")
            v_tmp_NewRow.Item("Dokument_Broj") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("pr_broj")
            ' Dated by booking date. Refill_ARTIKAL_NABAVNE_CIJENE filters on the same column.
            v_tmp_NewRow.Item("Dokument_Datum") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("pr_datum_knjizenja")

            v_tmp_NewRow.Item("Dokument_Type_ID") = Enum_Info_DOCUMENT_TYPE.PRIMKA
            v_tmp_NewRow.Item("Dokument_Type") = strMAIN_PRIMKA

            v_tmp_NewRow.Item("Kolicina_Ulaz") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("ps_ar_kolicina")
            v_tmp_NewRow.Item("Kolicina_Izlaz") = 0
            v_tmp_NewRow.Item("Kolicina_Stanje") = DBNull.Value

            v_tmp_NewRow.Item("Cijena_MPC") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("ps_calc_mpc")

            v_tmp_NewRow.Item("Zaduzenje_MPC") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("ps_zaduzenje_mpc")
            v_tmp_NewRow.Item("Raduzenje_MPC") = 0

            v_tmp_NewRow.Item("Saldo") = DBNull.Value


            v_tmp_NewRow.Item("ADD_doc_kol") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("ps_ar_kolicina")
            v_tmp_NewRow.Item("ADD_doc_VPC") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("ps_zaduzenje_vpc")
            v_tmp_NewRow.Item("ADD_doc_PDV") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("ps_zaduzenje_pdv")
            v_tmp_NewRow.Item("ADD_doc_MPC") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("ps_zaduzenje_mpc")
            v_tmp_NewRow.Item("ADD_doc_POV_NAK") = res_DTable_Raw_PRIMKE.Rows(v_tmp_i).Item("ps_tot_pov_naknada")


            tbl_DTable_Result_FULL.Rows.Add(v_tmp_NewRow)
        Next
    End Sub
    ''' <summary>
    ''' Adds one outflow row per raw IZDATNICE row. Its total amount both reduces the balance and
    ''' fills ADD_doc_MPC.
    ''' </summary>
    Public Sub Action_Get_IZDATNICE()
        v_tmp_cntr = res_DTable_Raw_IZDATNICE.Rows.Count


        For v_tmp_i = 0 To v_tmp_cntr - 1 Step 1

            v_tmp_NewRow = tbl_DTable_Result_FULL.NewRow()

            v_tmp_NewRow.Item("RedBr") = DBNull.Value
            v_tmp_NewRow.Item("Dokument_ID") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("iz_id_pk")
            v_tmp_NewRow.Item("Dokument_Broj_Sys") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("iz_broj")
            v_tmp_NewRow.Item("Dokument_Broj") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("iz_broj")
            v_tmp_NewRow.Item("Dokument_Datum") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("iz_datum")

            v_tmp_NewRow.Item("Dokument_Type_ID") = Enum_Info_DOCUMENT_TYPE.IZDATNICA
            v_tmp_NewRow.Item("Dokument_Type") = strMAIN_IZDATNICA

            v_tmp_NewRow.Item("Kolicina_Ulaz") = 0
            v_tmp_NewRow.Item("Kolicina_Izlaz") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("is_kolicina")
            v_tmp_NewRow.Item("Kolicina_Stanje") = DBNull.Value

            v_tmp_NewRow.Item("Cijena_MPC") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("is_mpc")

            v_tmp_NewRow.Item("Zaduzenje_MPC") = 0
            v_tmp_NewRow.Item("Raduzenje_MPC") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("is_tot_ukupno")

            v_tmp_NewRow.Item("Saldo") = DBNull.Value


            v_tmp_NewRow.Item("ADD_doc_kol") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("is_kolicina")
            v_tmp_NewRow.Item("ADD_doc_VPC") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("is_tot_osnovica")
            v_tmp_NewRow.Item("ADD_doc_PDV") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("is_tot_pdv")
            v_tmp_NewRow.Item("ADD_doc_MPC") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("is_tot_ukupno")
            v_tmp_NewRow.Item("ADD_doc_POV_NAK") = res_DTable_Raw_IZDATNICE.Rows(v_tmp_i).Item("is_tot_pov_naknada")

            tbl_DTable_Result_FULL.Rows.Add(v_tmp_NewRow)
        Next
    End Sub
    ''' <summary>
    ''' Adds one row per raw INVENTURE row, turning the signed counted difference into either inflow
    ''' or outflow. The signed amount is split the same way into zaduzenje or razduzenje.
    ''' </summary>
    Public Sub Action_Get_INVENTURE()

        v_tmp_cntr = res_DTable_Raw_INVENTURE.Rows.Count


        For v_tmp_i = 0 To v_tmp_cntr - 1 Step 1


            v_tmp_kol_razlika = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("is_kol_razlika"))
            v_tmp_Iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("is_tot_ukupno"))


            ' Only a strictly positive difference is inflow. Zero or negative goes to outflow
            ' negated, so -2.5 gives outflow 2.5, and 0 gives 0 on both sides.
            If (v_tmp_kol_razlika > 0) Then
                v_tmp_kol_zaduzenje = v_tmp_kol_razlika
                v_tmp_kol_razduzenje = 0
            Else
                v_tmp_kol_zaduzenje = 0
                v_tmp_kol_razduzenje = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((v_tmp_kol_razlika * -1), 2)
            End If


            ' The money amount is split independently of the quantity, so the two can land on
            ' different sides if their signs disagree.
            If (v_tmp_Iznos > 0) Then
                v_tmp_zaduzenje_MPC = v_tmp_Iznos
                v_tmp_razduzenje_MPC = 0
            Else
                v_tmp_zaduzenje_MPC = 0
                v_tmp_razduzenje_MPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((v_tmp_Iznos * -1), 2)
            End If


            v_tmp_NewRow = tbl_DTable_Result_FULL.NewRow()

            v_tmp_NewRow.Item("RedBr") = DBNull.Value
            v_tmp_NewRow.Item("Dokument_ID") = res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("iz_id_pk")
            v_tmp_NewRow.Item("Dokument_Broj_Sys") = res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("iz_broj")
            v_tmp_NewRow.Item("Dokument_Broj") = res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("iz_broj")
            v_tmp_NewRow.Item("Dokument_Datum") = res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("iz_datetime")

            v_tmp_NewRow.Item("Dokument_Type_ID") = Enum_Info_DOCUMENT_TYPE.INVENTURA
            v_tmp_NewRow.Item("Dokument_Type") = strMAIN_INVENTURA

            v_tmp_NewRow.Item("Kolicina_Ulaz") = v_tmp_kol_zaduzenje
            v_tmp_NewRow.Item("Kolicina_Izlaz") = v_tmp_kol_razduzenje
            v_tmp_NewRow.Item("Kolicina_Stanje") = DBNull.Value
            v_tmp_NewRow.Item("Cijena_MPC") = res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("is_mpc")

            v_tmp_NewRow.Item("Zaduzenje_MPC") = v_tmp_zaduzenje_MPC
            v_tmp_NewRow.Item("Raduzenje_MPC") = v_tmp_razduzenje_MPC

            v_tmp_NewRow.Item("Saldo") = DBNull.Value

            ' ADD_doc_kol keeps the signed difference. The INVENTURE sums in Refill_REST are
            ' therefore net, and a shortage enters them as a negative number.
            v_tmp_NewRow.Item("ADD_doc_kol") = res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("is_kol_razlika")
            v_tmp_NewRow.Item("ADD_doc_VPC") = res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("is_tot_osnovica")
            v_tmp_NewRow.Item("ADD_doc_PDV") = res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("is_tot_pdv")
            v_tmp_NewRow.Item("ADD_doc_MPC") = res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("is_tot_ukupno")
            v_tmp_NewRow.Item("ADD_doc_POV_NAK") = res_DTable_Raw_INVENTURE.Rows(v_tmp_i).Item("is_tot_pov_naknada")

            tbl_DTable_Result_FULL.Rows.Add(v_tmp_NewRow)
        Next

    End Sub
    ''' <summary>
    ''' Adds one row per ZPC row. These rows move no quantity; they shift only the MPC balance by
    ''' the signed zaduzenje, split into zaduzenje or razduzenje like INVENTURE amounts.
    ''' </summary>
    Public Sub Action_Get_ZPC()

        v_tmp_cntr = res_DTable_Raw_ZPC.Rows.Count


        For v_tmp_i = 0 To v_tmp_cntr - 1 Step 1


            v_tmp_cur_Zaduzenje_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_ZPC.Rows(v_tmp_i).Item("pcs_ar_zaduzenje_mpc"))


            ' A positive amount raises the balance. Zero or negative is negated into razduzenje,
            ' so -12.40 becomes razduzenje 12.40.
            If (v_tmp_cur_Zaduzenje_MPC > 0) Then
                v_tmp_zaduzenje_MPC = v_tmp_cur_Zaduzenje_MPC
                v_tmp_razduzenje_MPC = 0
            Else
                v_tmp_zaduzenje_MPC = 0
                v_tmp_razduzenje_MPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((v_tmp_cur_Zaduzenje_MPC * -1), 2)
            End If


            v_tmp_NewRow = tbl_DTable_Result_FULL.NewRow()

            v_tmp_NewRow.Item("RedBr") = DBNull.Value
            v_tmp_NewRow.Item("Dokument_ID") = res_DTable_Raw_ZPC.Rows(v_tmp_i).Item("pcz_id_pk")
            v_tmp_NewRow.Item("Dokument_Broj_Sys") = res_DTable_Raw_ZPC.Rows(v_tmp_i).Item("pcz_broj")
            v_tmp_NewRow.Item("Dokument_Broj") = res_DTable_Raw_ZPC.Rows(v_tmp_i).Item("pcz_broj")
            v_tmp_NewRow.Item("Dokument_Datum") = res_DTable_Raw_ZPC.Rows(v_tmp_i).Item("pcz_nadnevak")

            v_tmp_NewRow.Item("Dokument_Type_ID") = Enum_Info_DOCUMENT_TYPE.ZPC
            v_tmp_NewRow.Item("Dokument_Type") = strMAIN_ZPC

            ' No quantity moves here, so the running quantity passes through unchanged while the
            ' price column takes the new MPC.
            v_tmp_NewRow.Item("Kolicina_Ulaz") = 0
            v_tmp_NewRow.Item("Kolicina_Izlaz") = 0
            v_tmp_NewRow.Item("Kolicina_Stanje") = DBNull.Value

            v_tmp_NewRow.Item("Cijena_MPC") = res_DTable_Raw_ZPC.Rows(v_tmp_i).Item("pcs_ar_new_price_mpc")

            v_tmp_NewRow.Item("Zaduzenje_MPC") = v_tmp_zaduzenje_MPC
            v_tmp_NewRow.Item("Raduzenje_MPC") = v_tmp_razduzenje_MPC

            v_tmp_NewRow.Item("Saldo") = DBNull.Value


            ' The stock quantity at the time of the ZPC is kept only in ADD_doc_kol. Refill_REST
            ' sums it into var_period_count_ZPC_KOLICINA.
            v_tmp_NewRow.Item("ADD_doc_kol") = res_DTable_Raw_ZPC.Rows(v_tmp_i).Item("pcs_ar_kolicina_skladiste")

            v_tmp_NewRow.Item("ADD_doc_VPC") = res_DTable_Raw_ZPC.Rows(v_tmp_i).Item("pcs_ar_zaduzenje_vpc")
            v_tmp_NewRow.Item("ADD_doc_PDV") = res_DTable_Raw_ZPC.Rows(v_tmp_i).Item("pcs_ar_zaduzenje_pdv")
            v_tmp_NewRow.Item("ADD_doc_MPC") = res_DTable_Raw_ZPC.Rows(v_tmp_i).Item("pcs_ar_zaduzenje_mpc")

            ' No povratna naknada is recorded for ZPC rows.
            v_tmp_NewRow.Item("ADD_doc_POV_NAK") = DBNull.Value

            tbl_DTable_Result_FULL.Rows.Add(v_tmp_NewRow)
        Next

    End Sub

    ''' <summary>
    ''' Walks the sorted FULL view once, writing running quantity and MPC balance into each row and
    ''' collecting whole-history totals. Only Kolicina_Stanje, Saldo and RedBr are written, none of
    ''' them sort keys, so the rows keep their positions during the loop.
    ''' </summary>
    Public Sub Recalculate_DView_FULL()

        ' Balances restart from zero, so the opening row's own inflow and zaduzenje become the
        ' first running values.
        v_tmp_old_Saldo_KOLICINA = 0
        v_tmp_cur_Saldo_KOLICINA = 0

        v_tmp_old_Saldo_MPC = 0
        v_tmp_cur_Saldo_MPC = 0


        var_full_KOLICINA_ULAZ = 0
        var_full_KOLICINA_IZLAZ = 0
        var_full_KOLICINA_STANJE = 0
        var_full_FIN_ZADUZENJE = 0
        var_full_FIN_RAZDUZENJE = 0
        var_full_FIN_SALDO = 0

        ' The view's count is used rather than the table's, so rows are visited in date and type
        ' order.
        v_tmp_cntr = tbl_DView_Result_FULL.Count

        For v_tmp_i = 0 To v_tmp_cntr - 1 Step 1

            v_tmp_cur_Zaduzenje_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Zaduzenje_MPC"))
            v_tmp_cur_Razduzenje_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Raduzenje_MPC"))
            v_tmp_cur_Datum = mod_convert_data_DB_To_APP_Get_DATE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Dokument_Datum"))

            v_tmp_cur_Kolicina_ULAZ = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Kolicina_Ulaz"))
            v_tmp_cur_Kolicina_IZLAZ = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Kolicina_Izlaz"))
            ' Example: opening 10, then a PRIMKA of 5 and a RACUNI row of 3 give running
            ' quantities 10, 15 and 12.
            v_tmp_cur_Saldo_KOLICINA = v_tmp_old_Saldo_KOLICINA + v_tmp_cur_Kolicina_ULAZ - v_tmp_cur_Kolicina_IZLAZ

            ' Same running scheme for money: opening 100.00, PRIMKA +50.00, then an invoice with
            ' zaduzenje -10.00 and razduzenje 90.00 gives 100.00, 150.00 and 50.00.
            v_tmp_cur_Saldo_MPC = v_tmp_old_Saldo_MPC + v_tmp_cur_Zaduzenje_MPC - v_tmp_cur_Razduzenje_MPC


            v_tmp_cur_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Cijena_MPC"))

            ' Written through the DataRowView into the underlying FULL table row, where
            ' Recalculate_RESULT later reads it.
            tbl_DView_Result_FULL.Item(v_tmp_i).Item("Kolicina_Stanje") = v_tmp_cur_Saldo_KOLICINA
            tbl_DView_Result_FULL.Item(v_tmp_i).Item("Saldo") = v_tmp_cur_Saldo_MPC

            v_tmp_old_GRESKA = v_tmp_cur_GRESKA


            v_tmp_old_Saldo_MPC = v_tmp_cur_Saldo_MPC
            v_tmp_old_Saldo_KOLICINA = v_tmp_cur_Saldo_KOLICINA


            ' Index 0 is the opening row. It gets no sequence number and is left out of the
            ' inflow, outflow and money totals, though its values still start the running
            ' balances.
            If (v_tmp_i <> 0) Then
                tbl_DView_Result_FULL.Item(v_tmp_i).Item("RedBr") = v_tmp_i

                var_full_KOLICINA_ULAZ += v_tmp_cur_Kolicina_ULAZ
                var_full_KOLICINA_IZLAZ += v_tmp_cur_Kolicina_IZLAZ


                var_full_FIN_ZADUZENJE += v_tmp_cur_Zaduzenje_MPC
                var_full_FIN_RAZDUZENJE += v_tmp_cur_Razduzenje_MPC


            End If

        Next

        ' The leftover running values after the last row are the closing balances.
        var_full_KOLICINA_STANJE = v_tmp_old_Saldo_KOLICINA
        var_full_FIN_SALDO = v_tmp_old_Saldo_MPC

    End Sub
    ''' <summary>
    ''' Copies every FULL row dated strictly after res_Date_Start into the PERIOD table, numbering
    ''' them from 1. A synthesized POCETNO_STANJE row in front carries the balances of the last
    ''' earlier row. It also sums period inflow, outflow and money, and sets the period closing
    ''' balances.
    ''' </summary>
    Public Sub Recalculate_RESULT()

        Dim isFirstDocInPeriod As Boolean = False

        Dim count_Doc_in_Period As Integer = 0

        v_tmp_cntr = tbl_DView_Result_FULL.Count

        For v_tmp_i = 0 To v_tmp_cntr - 1 Step 1


            v_tmp_cur_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Cijena_MPC"))
            v_tmp_cur_Saldo_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Saldo"))
            v_tmp_cur_Datum = mod_convert_data_DB_To_APP_Get_DATE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Dokument_Datum"))
            v_tmp_cur_Saldo_KOLICINA = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Kolicina_Stanje"))


            ' The comparison is strict, so a document timestamped exactly at res_Date_Start counts
            ' as before the period. No end-date check is made, so every later row is included.
            If (v_tmp_cur_Datum > res_Date_Start) Then

                ' Happens once, at the first row inside the period. The v_tmp_old_ values at that
                ' moment belong to the previous FULL row.
                If (isFirstDocInPeriod = False) Then
                    isFirstDocInPeriod = True

                    v_tmp_NewRow = tbl_DTable_Result_PERIOD.NewRow()

                    v_tmp_NewRow.Item("RedBr") = DBNull.Value
                    v_tmp_NewRow.Item("Dokument_ID") = DBNull.Value
                    v_tmp_NewRow.Item("Dokument_Broj_Sys") = DBNull.Value
                    v_tmp_NewRow.Item("Dokument_Broj") = DBNull.Value
                    ' Dated five minutes before the first period document, so sorting the PERIOD
                    ' view by date keeps this opening row at the top.
                    v_tmp_NewRow.Item("Dokument_Datum") = mod_convert_data_APP_To_DB_Get_DATE(v_tmp_cur_Datum.AddMinutes(-5))

                    v_tmp_NewRow.Item("Dokument_Type_ID") = Enum_Info_DOCUMENT_TYPE.POCETNO_STANJE
                    v_tmp_NewRow.Item("Dokument_Type") = strMAIN_POCETNO_STANJE

                    v_tmp_NewRow.Item("Kolicina_Ulaz") = DBNull.Value
                    v_tmp_NewRow.Item("Kolicina_Izlaz") = DBNull.Value
                    ' Carries the running quantity and balance of the last row before the period.
                    ' For example, stock 12 and saldo 144.00 just before the start become this
                    ' row's Kolicina_Stanje and Saldo.
                    v_tmp_NewRow.Item("Kolicina_Stanje") = v_tmp_old_Saldo_KOLICINA

                    If (v_tmp_old_MPC = 0) Then
                        v_tmp_NewRow.Item("Cijena_MPC") = DBNull.Value
                    Else
                        v_tmp_NewRow.Item("Cijena_MPC") = v_tmp_old_MPC
                    End If

                    v_tmp_NewRow.Item("Zaduzenje_MPC") = DBNull.Value
                    v_tmp_NewRow.Item("Raduzenje_MPC") = DBNull.Value


                    v_tmp_NewRow.Item("Saldo") = v_tmp_old_Saldo_MPC

                    ' ADD_doc and validity values are copied from the first period row.
                    ' Refill_REST skips POCETNO_STANJE rows, so these ADD_doc values never enter
                    ' the per-type sums.
                    v_tmp_NewRow.Item("ADD_doc_kol") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ADD_doc_kol")
                    v_tmp_NewRow.Item("ADD_doc_VPC") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ADD_doc_VPC")
                    v_tmp_NewRow.Item("ADD_doc_PDV") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ADD_doc_PDV")
                    v_tmp_NewRow.Item("ADD_doc_MPC") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ADD_doc_MPC")
                    v_tmp_NewRow.Item("ADD_doc_POV_NAK") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ADD_doc_POV_NAK")

                    v_tmp_NewRow.Item("IS_VALID") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("IS_VALID")
                    v_tmp_NewRow.Item("DIFFERENCE") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("DIFFERENCE")
                    v_tmp_NewRow.Item("ITEM_DIFFERENCE") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ITEM_DIFFERENCE")

                    tbl_DTable_Result_PERIOD.Rows.Add(v_tmp_NewRow)

                    ' Kept as the period's starting quantity and balance.
                    var_period_Start_KOLICINA = v_tmp_old_Saldo_KOLICINA
                    var_period_Start_SALDO = v_tmp_old_Saldo_MPC

                End If

                ' Sequence numbers restart at 1 for the period; the opening row keeps a null
                ' RedBr.
                count_Doc_in_Period += 1

                v_tmp_NewRow = tbl_DTable_Result_PERIOD.NewRow()

                v_tmp_NewRow.Item("RedBr") = count_Doc_in_Period
                v_tmp_NewRow.Item("Dokument_ID") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Dokument_ID")
                v_tmp_NewRow.Item("Dokument_Broj_Sys") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Dokument_Broj_Sys")
                v_tmp_NewRow.Item("Dokument_Broj") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Dokument_Broj")
                v_tmp_NewRow.Item("Dokument_Datum") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Dokument_Datum")

                v_tmp_NewRow.Item("Dokument_Type_ID") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Dokument_Type_ID")
                v_tmp_NewRow.Item("Dokument_Type") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Dokument_Type")

                v_tmp_NewRow.Item("Kolicina_Ulaz") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Kolicina_Ulaz")
                v_tmp_NewRow.Item("Kolicina_Izlaz") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Kolicina_Izlaz")
                v_tmp_NewRow.Item("Kolicina_Stanje") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Kolicina_Stanje")

                v_tmp_NewRow.Item("Cijena_MPC") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Cijena_MPC")
                v_tmp_NewRow.Item("Zaduzenje_MPC") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Zaduzenje_MPC")
                v_tmp_NewRow.Item("Raduzenje_MPC") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Raduzenje_MPC")
                v_tmp_NewRow.Item("Saldo") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("Saldo")

                v_tmp_NewRow.Item("ADD_doc_kol") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ADD_doc_kol")
                v_tmp_NewRow.Item("ADD_doc_VPC") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ADD_doc_VPC")
                v_tmp_NewRow.Item("ADD_doc_PDV") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ADD_doc_PDV")
                v_tmp_NewRow.Item("ADD_doc_MPC") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ADD_doc_MPC")
                v_tmp_NewRow.Item("ADD_doc_POV_NAK") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ADD_doc_POV_NAK")

                v_tmp_NewRow.Item("IS_VALID") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("IS_VALID")
                v_tmp_NewRow.Item("DIFFERENCE") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("DIFFERENCE")
                v_tmp_NewRow.Item("ITEM_DIFFERENCE") = tbl_DView_Result_FULL.Item(v_tmp_i).Item("ITEM_DIFFERENCE")


                tbl_DTable_Result_PERIOD.Rows.Add(v_tmp_NewRow)

                ' Period sums are taken from the raw inflow, outflow and money columns. The
                ' synthesized opening row is not added here.
                var_period_KOLICINA_ULAZ += mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Kolicina_Ulaz"))
                var_period_KOLICINA_IZLAZ += mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Kolicina_Izlaz"))
                var_period_FIN_ZADUZENJE += mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Zaduzenje_MPC"))
                var_period_FIN_RAZDUZENJE += mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_FULL.Item(v_tmp_i).Item("Raduzenje_MPC"))

            End If


            ' Updated for every row, inside or outside the period, so at the first period row they
            ' hold the previous row's values.
            v_tmp_old_Saldo_KOLICINA = v_tmp_cur_Saldo_KOLICINA
            v_tmp_old_Saldo_MPC = v_tmp_cur_Saldo_MPC
            v_tmp_old_MPC = v_tmp_cur_MPC

        Next
        ' When no row falls after res_Date_Start, a single opening row still goes into PERIOD. The
        ' period view therefore always has at least one row after this method.
        If (isFirstDocInPeriod = False) Then
            isFirstDocInPeriod = True

            v_tmp_NewRow = tbl_DTable_Result_PERIOD.NewRow()

            v_tmp_NewRow.Item("RedBr") = DBNull.Value
            v_tmp_NewRow.Item("Dokument_ID") = DBNull.Value
            v_tmp_NewRow.Item("Dokument_Broj_Sys") = DBNull.Value
            v_tmp_NewRow.Item("Dokument_Broj") = DBNull.Value
            ' With no period rows, it takes the date of the last FULL row read in the loop, and
            ' its balances are that row's closing values.
            v_tmp_NewRow.Item("Dokument_Datum") = mod_convert_data_APP_To_DB_Get_DATE(v_tmp_cur_Datum)

            v_tmp_NewRow.Item("Dokument_Type_ID") = Enum_Info_DOCUMENT_TYPE.POCETNO_STANJE
            v_tmp_NewRow.Item("Dokument_Type") = strMAIN_POCETNO_STANJE

            v_tmp_NewRow.Item("Kolicina_Ulaz") = DBNull.Value
            v_tmp_NewRow.Item("Kolicina_Izlaz") = DBNull.Value
            v_tmp_NewRow.Item("Kolicina_Stanje") = v_tmp_old_Saldo_KOLICINA

            If (v_tmp_old_MPC = 0) Then
                v_tmp_NewRow.Item("Cijena_MPC") = DBNull.Value
            Else
                v_tmp_NewRow.Item("Cijena_MPC") = v_tmp_old_MPC
            End If

            v_tmp_NewRow.Item("Zaduzenje_MPC") = DBNull.Value
            v_tmp_NewRow.Item("Raduzenje_MPC") = DBNull.Value


            v_tmp_NewRow.Item("Saldo") = v_tmp_old_Saldo_MPC

            v_tmp_NewRow.Item("IS_VALID") = True
            v_tmp_NewRow.Item("DIFFERENCE") = 0

            tbl_DTable_Result_PERIOD.Rows.Add(v_tmp_NewRow)

            var_period_Start_KOLICINA = v_tmp_old_Saldo_KOLICINA
            var_period_Start_SALDO = v_tmp_old_Saldo_MPC

        End If

        ' The period closes on the last FULL row's balances, which are the same as the
        ' whole-history closing balances.
        var_period_KOLICINA_STANJE = v_tmp_old_Saldo_KOLICINA
        var_period_FIN_SALDO = v_tmp_old_Saldo_MPC


        ' Sorting matches the FULL view, so the view's last row is the latest document. Several
        ' later methods read that last row.
        tbl_DView_Result_PERIOD = tbl_DTable_Result_PERIOD.DefaultView
        tbl_DView_Result_PERIOD.Sort = "Dokument_Datum, Dokument_Type_ID"


    End Sub

    ''' <summary>
    ''' Zeroes the per-type period sums, then adds each period row's ADD_doc values under its
    ''' document type. It rounds the results and derives the total razduzenje and the closing stock
    ''' values.
    ''' </summary>
    Public Sub Refill_REST()

        var_period_count_Primke_KOLICINA = 0
        var_period_count_Primke_VPC = 0
        var_period_count_Primke_PDV = 0
        var_period_count_Primke_MPC = 0
        var_period_count_Primke_POV_NAK = 0


        var_period_count_Izdatnice_KOLICINA = 0
        var_period_count_Izdatnice_VPC = 0
        var_period_count_Izdatnice_PDV = 0
        var_period_count_Izdatnice_MPC = 0
        var_period_count_Izdatnice_POV_NAK = 0


        var_period_count_Inventure_KOLICINA = 0
        var_period_count_Inventure_VPC = 0
        var_period_count_Inventure_PDV = 0
        var_period_count_Inventure_MPC = 0
        var_period_count_Inventure_POV_NAK = 0


        var_period_count_Racuni_KOLICINA = 0
        var_period_count_Racuni_VPC = 0
        var_period_count_Racuni_PDV = 0
        var_period_count_Racuni_MPC = 0
        var_period_count_Racuni_POV_NAK = 0

        var_period_count_ZPC_KOLICINA = 0


        ' Iterates the sorted PERIOD view, so only rows after res_Date_Start, plus the opening
        ' row, contribute.
        For Each cur_row As DataRowView In tbl_DView_Result_PERIOD

            Select Case mod_convert_data_DB_To_APP_Get_INTEGER(cur_row.Item("Dokument_Type_ID"))


                ' The opening row is skipped on purpose; its copied ADD_doc values would otherwise
                ' double-count the first period document.
                Case Enum_Info_DOCUMENT_TYPE.POCETNO_STANJE


                Case Enum_Info_DOCUMENT_TYPE.PRIMKA

                    var_period_count_Primke_KOLICINA += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_kol"))
                    var_period_count_Primke_VPC += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_VPC"))
                    var_period_count_Primke_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_PDV"))
                    var_period_count_Primke_MPC += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_MPC"))
                    var_period_count_Primke_POV_NAK += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_POV_NAK"))


                Case Enum_Info_DOCUMENT_TYPE.RACUNI

                    var_period_count_Racuni_KOLICINA += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_kol"))
                    var_period_count_Racuni_VPC += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_VPC"))
                    var_period_count_Racuni_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_PDV"))
                    var_period_count_Racuni_MPC += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_MPC"))
                    var_period_count_Racuni_POV_NAK += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_POV_NAK"))


                Case Enum_Info_DOCUMENT_TYPE.IZDATNICA

                    var_period_count_Izdatnice_KOLICINA += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_kol"))
                    var_period_count_Izdatnice_VPC += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_VPC"))
                    var_period_count_Izdatnice_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_PDV"))
                    var_period_count_Izdatnice_MPC += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_MPC"))
                    var_period_count_Izdatnice_POV_NAK += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_POV_NAK"))


                Case Enum_Info_DOCUMENT_TYPE.INVENTURA

                    var_period_count_Inventure_KOLICINA += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_kol"))
                    var_period_count_Inventure_VPC += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_VPC"))
                    var_period_count_Inventure_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_PDV"))
                    var_period_count_Inventure_MPC += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_MPC"))
                    var_period_count_Inventure_POV_NAK += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_POV_NAK"))


                ' Only quantity is summed for ZPC rows; their money effect is not part of these
                ' per-type totals.
                Case Enum_Info_DOCUMENT_TYPE.ZPC
                    var_period_count_ZPC_KOLICINA += mod_convert_data_DB_To_APP_Get_DOUBLE(cur_row.Item("ADD_doc_kol"))


            End Select


        Next

        ' Quantities are rounded to 4 decimals and money to 2, except the ZPC quantity just below,
        ' which is rounded to 2.
        var_period_count_Primke_KOLICINA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Primke_KOLICINA, 4)
        var_period_count_Primke_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Primke_VPC, 2)
        var_period_count_Primke_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Primke_PDV, 2)
        var_period_count_Primke_MPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Primke_MPC, 2)
        var_period_count_Primke_POV_NAK = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Primke_POV_NAK, 2)

        var_period_count_Izdatnice_KOLICINA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Izdatnice_KOLICINA, 4)
        var_period_count_Izdatnice_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Izdatnice_VPC, 2)
        var_period_count_Izdatnice_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Izdatnice_PDV, 2)
        var_period_count_Izdatnice_MPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Izdatnice_MPC, 2)
        var_period_count_Izdatnice_POV_NAK = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Izdatnice_POV_NAK, 2)


        var_period_count_Inventure_KOLICINA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Inventure_KOLICINA, 4)
        var_period_count_Inventure_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Inventure_VPC, 2)
        var_period_count_Inventure_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Inventure_PDV, 2)
        var_period_count_Inventure_MPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Inventure_MPC, 2)
        var_period_count_Inventure_POV_NAK = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Inventure_POV_NAK, 2)


        var_period_count_Racuni_KOLICINA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Racuni_KOLICINA, 4)
        var_period_count_Racuni_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Racuni_VPC, 2)
        var_period_count_Racuni_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Racuni_PDV, 2)
        var_period_count_Racuni_MPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Racuni_MPC, 2)
        var_period_count_Racuni_POV_NAK = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Racuni_POV_NAK, 2)


        var_period_count_ZPC_KOLICINA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_ZPC_KOLICINA, 2)

        ' Example: IZDATNICE 100.00, RACUNI 300.00 and a net INVENTURE of -20.00 give 420.00.
        var_period_count_Ukupno_RAZDUZENJE_VPC = var_period_count_Izdatnice_VPC + var_period_count_Racuni_VPC - var_period_count_Inventure_VPC
        var_period_count_Ukupno_RAZDUZENJE_MPC = var_period_count_Izdatnice_MPC + var_period_count_Racuni_MPC - var_period_count_Inventure_MPC


        ' Uses the current prices from Refill_ARTIKAL_AKTUALNA_CIJENA and the period closing
        ' quantity. For example, 10.00 times 12 gives 120.00.
        var_Stanje_UKUPNO_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(res_Artikal_VPC * var_period_KOLICINA_STANJE, 2)
        var_Stanje_UKUPNO_MPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(res_Artikal_MPC * var_period_KOLICINA_STANJE, 2)
        var_Stanje_UKUPNO_POV_NAK = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(res_Artikal_Obj.povratna_naknada * var_period_KOLICINA_STANJE, 2)


    End Sub
    ''' <summary>
    ''' Takes the current MPC from the last row of the period view, which is the latest-dated one,
    ''' falling back to the article's cijena_mpc_1. VPC is then derived by removing povratna naknada
    ''' and PDV.
    ''' </summary>
    Public Sub Refill_ARTIKAL_AKTUALNA_CIJENA()

        ' The Count = 0 case takes the article price directly; when called from the constructor
        ' the period view already holds at least one row.
        If (tbl_DView_Result_PERIOD.Count = 0) Then
            res_Artikal_MPC = res_Artikal_Obj.cijena_mpc_1
        Else
            ' A null or zero price on the last row, such as an opening row created without a
            ' price, falls back to cijena_mpc_1.
            res_Artikal_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_PERIOD.Item(tbl_DView_Result_PERIOD.Count - 1).Item("Cijena_MPC"))

            If (res_Artikal_MPC = 0) Then
                res_Artikal_MPC = res_Artikal_Obj.cijena_mpc_1
            End If

        End If


        ' Example: MPC 12.60, povratna naknada 0.10 and PDV 25 give (12.50 * 100) / 125, which is
        ' 10.00.
        res_Artikal_VPC = ((res_Artikal_MPC - res_Artikal_Obj.povratna_naknada) * 100) / (100 + res_Artikal_Obj.pdv_postotak)
        res_Artikal_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(res_Artikal_VPC, 2)

    End Sub
    ''' <summary>
    ''' Sums the undiscounted invoice totals for invoices inside the period and subtracts the
    ''' discounted total already built by Refill_REST. The result is the discount given in the
    ''' period.
    ''' </summary>
    Public Sub Refill_RACUNI_PERIOD_MPC_POPUST()


        Dim res As Boolean

        var_period_count_Racuni_MPC_BEZ_POPUSTA = 0

        v_tmp_cntr = res_DTable_Raw_RACUNI.Rows.Count

        For v_tmp_i = 0 To v_tmp_cntr - 1 Step 1

            ' Filters on rz_dan, while the period view filters on rz_vrijeme against the start
            ' date only. The two sums can cover different invoices near the period edges.
            v_tmp_cur_Datum = mod_convert_data_DB_To_APP_Get_DATE(res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rz_dan"))

            ' The bounds check is done by mod_public_Check_Current_Time_Between using both the
            ' start and the end date.
            res = mod_PUBLIC_FUNCTIONS.mod_public_Check_Current_Time_Between(v_tmp_cur_Datum, res_Date_Start, res_Date_End)

            If (res = True) Then
                var_period_count_Racuni_MPC_BEZ_POPUSTA += mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_RACUNI.Rows(v_tmp_i).Item("rs_iznos_bez_popusta"))
            End If


        Next

        var_period_count_Racuni_MPC_BEZ_POPUSTA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Racuni_MPC_BEZ_POPUSTA, 2)
        ' Example: 500.00 undiscounted minus 460.00 charged gives a discount of 40.00. A zero
        ' RACUNI total from Refill_REST would leave the whole undiscounted amount here.
        var_period_count_Racuni_MPC_POPUST = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_period_count_Racuni_MPC_BEZ_POPUSTA - var_period_count_Racuni_MPC, 2)

    End Sub
    ''' <summary>
    ''' Sums PRIMKE values over the whole raw table for the average purchase price, and separately
    ''' over the rows inside the period. It also picks the latest purchase price.
    ''' </summary>
    Public Sub Refill_ARTIKAL_NABAVNE_CIJENE()

        Dim tmp_Kolicina_Nabava_BeforeUnderPeriod As Double = 0
        Dim tmp_Kolicina_Nabava_Ukupno As Double = 0
        Dim tmp_VPC_Nabava_Ukupno As Double = 0


        Dim tmp_VPC_Nabava_Ukupno_period As Double = 0
        Dim tmp_MPC_Nabava_Ukupno_period As Double = 0
        Dim tmp_PDV_Nabava_Ukupno_period As Double = 0
        Dim tmp_POV_Nabava_Ukupno_period As Double = 0
        Dim tmp_KOLICINA_Nabava_Ukupno_period As Double = 0

        Dim res As Boolean

        ' Every raw PRIMKE row feeds the all-time sums, whatever its date; only the inner block
        ' below is restricted to the period.
        For Each tmp_row As DataRow In res_DTable_Raw_PRIMKE.Rows

            v_tmp_cur_Datum = mod_convert_data_DB_To_APP_Get_DATE(tmp_row.Item("pr_datum_knjizenja"))


            tmp_VPC_Nabava_Ukupno += mod_convert_data_DB_To_APP_Get_DOUBLE(tmp_row.Item("ps_tot_osnovica"))
            tmp_Kolicina_Nabava_BeforeUnderPeriod += mod_convert_data_DB_To_APP_Get_DOUBLE(tmp_row.Item("ps_tot_ukupno"))
            tmp_Kolicina_Nabava_Ukupno += mod_convert_data_DB_To_APP_Get_DOUBLE(tmp_row.Item("ps_ar_kolicina"))


            res = mod_PUBLIC_FUNCTIONS.mod_public_Check_Current_Time_Between(v_tmp_cur_Datum, res_Date_Start, res_Date_End)

            If (res = True) Then

                tmp_VPC_Nabava_Ukupno_period += mod_convert_data_DB_To_APP_Get_DOUBLE(tmp_row.Item("ps_tot_osnovica"))
                tmp_MPC_Nabava_Ukupno_period += mod_convert_data_DB_To_APP_Get_DOUBLE(tmp_row.Item("ps_tot_ukupno"))
                tmp_PDV_Nabava_Ukupno_period += mod_convert_data_DB_To_APP_Get_DOUBLE(tmp_row.Item("ps_tot_pdv"))
                tmp_POV_Nabava_Ukupno_period += mod_convert_data_DB_To_APP_Get_DOUBLE(tmp_row.Item("ps_tot_pov_naknada"))
                tmp_KOLICINA_Nabava_Ukupno_period += mod_convert_data_DB_To_APP_Get_DOUBLE(tmp_row.Item("ps_ar_kolicina"))
            End If

        Next

        var_Period_Nabava_Ukupno_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(tmp_VPC_Nabava_Ukupno_period, 2)
        var_Period_Nabava_Ukupno_MPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(tmp_MPC_Nabava_Ukupno_period, 2)
        var_Period_Nabava_Ukupno_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(tmp_PDV_Nabava_Ukupno_period, 2)
        var_Period_Nabava_Ukupno_POV_NAK = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(tmp_POV_Nabava_Ukupno_period, 2)

        ' The opening stock enters the average as price times quantity, weighted like a purchase.
        Dim NabavaVPC_Before As Double = var_PocStanje_CIJENA_NABAVA_VPC * var_PocStanje_KOLICINA
        Dim tmp_KOLICINA_Nabava_UkupnoRound As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_PocStanje_KOLICINA + tmp_Kolicina_Nabava_Ukupno, 3)
        Dim tmp_VPC_Nabava_UkupnoRound As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(NabavaVPC_Before + tmp_VPC_Nabava_Ukupno, 2)



        ' Defaults to the opening nabavna price; any PRIMKE row replaces it with the price on the
        ' last raw row.
        var_Zadnja_Nabavna_VPC = var_PocStanje_CIJENA_NABAVA_VPC
        If (res_DTable_Raw_PRIMKE.Rows.Count <> 0) Then
            var_Zadnja_Nabavna_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(res_DTable_Raw_PRIMKE.Rows(res_DTable_Raw_PRIMKE.Rows.Count - 1).Item("ps_ar_cijena_vpc"))
        End If

        ' Worked example: an opening 10 at 4.00 (40.00) plus PRIMKE of 30 units with osnovica
        ' 150.00 gives 190.00 / 40, which is 4.75. With a zero total quantity the division is
        ' skipped and the field keeps its current value.
        If (tmp_KOLICINA_Nabava_UkupnoRound <> 0) Then
            var_Prosjecna_Nabavna_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(tmp_VPC_Nabava_UkupnoRound / tmp_KOLICINA_Nabava_UkupnoRound, 2)
        End If

        ' A zero average, whether from no quantity or from zero values, is replaced by the last
        ' purchase price.
        If (var_Prosjecna_Nabavna_VPC = 0) Then
            var_Prosjecna_Nabavna_VPC = var_Zadnja_Nabavna_VPC
        End If

    End Sub
    ''' <summary>
    ''' Checks each period row's saldo against its price times running quantity and records the
    ''' mismatch. A mismatch that only carries over unchanged from the previous row is not flagged
    ''' again. The last row also fails when its price differs from the article's cijena_mpc_1.
    ''' </summary>
    Public Sub Refill_VALJANOST_STAVKI_PERIOD()


        Dim __CIJENA As Double
        Dim __KOLICINA As Double
        Dim __SALDO_PROVIDED As Double
        Dim __SALDO_CALCUALTED As Double


        Dim itemCount As Integer = 0

        Dim Leader_Difference_Item As Double = 0
        Dim Leader_Difference_Current As Double = 0
        Dim Leader_Difference_Item_Abs As Double = 0

        Dim cur_Index As Integer

        ' Walks the sorted period view and writes back only IS_VALID, DIFFERENCE and
        ' ITEM_DIFFERENCE, none of them sort keys, so indexes stay stable.
        For cur_Index = 0 To tbl_DView_Result_PERIOD.Count - 1 Step 1

            __CIJENA = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_PERIOD.Item(cur_Index).Item("Cijena_MPC"))
            __KOLICINA = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_PERIOD.Item(cur_Index).Item("Kolicina_Stanje"))
            __SALDO_PROVIDED = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_PERIOD.Item(cur_Index).Item("Saldo"))

            __SALDO_PROVIDED = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(__SALDO_PROVIDED, 2)

            ' Null price or quantity values go through the same conversion as elsewhere. Both
            ' sides are rounded to 2 decimals before comparing, so sub-cent drift does not count.
            __SALDO_CALCUALTED = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(__CIJENA * __KOLICINA, 2)

            ' An exact match after rounding clears the carried difference, so the next mismatch is
            ' measured from zero again.
            If (__SALDO_CALCUALTED = __SALDO_PROVIDED) Then

                tbl_DView_Result_PERIOD.Item(cur_Index).Item("IS_VALID") = True
                tbl_DView_Result_PERIOD.Item(cur_Index).Item("DIFFERENCE") = 0
                tbl_DView_Result_PERIOD.Item(cur_Index).Item("ITEM_DIFFERENCE") = 0

                Leader_Difference_Item = 0

            Else

                ' Positive when price times quantity exceeds the recorded saldo. Example: 100.00
                ' computed against 99.97 recorded gives 0.03.
                Leader_Difference_Current = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(__SALDO_CALCUALTED - __SALDO_PROVIDED, 2)
                ' The change from the previous row's difference, not the difference itself.
                ' Example: 0.03 on one row followed by 0.03 on the next gives 0, so an unchanged
                ' carried error does not fail the later row.
                Leader_Difference_Item_Abs = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Leader_Difference_Item - Leader_Difference_Current, 2)
                Leader_Difference_Item_Abs = Math.Abs(Leader_Difference_Item_Abs)


                ' The change is compared with the configured threshold; a change at or under it is
                ' accepted even though DIFFERENCE is not zero.
                If (Leader_Difference_Item_Abs <= varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_KARTICA_ARTIKLA_PRAG_GRESKE) Then
                    'valid, provjereno da je ostatak lazna greska
                    tbl_DView_Result_PERIOD.Item(cur_Index).Item("IS_VALID") = True
                    tbl_DView_Result_PERIOD.Item(cur_Index).Item("DIFFERENCE") = Leader_Difference_Current
                    tbl_DView_Result_PERIOD.Item(cur_Index).Item("ITEM_DIFFERENCE") = Leader_Difference_Item_Abs
                Else
                    'not valid

                    tbl_DView_Result_PERIOD.Item(cur_Index).Item("IS_VALID") = False
                    tbl_DView_Result_PERIOD.Item(cur_Index).Item("DIFFERENCE") = Leader_Difference_Current
                    tbl_DView_Result_PERIOD.Item(cur_Index).Item("ITEM_DIFFERENCE") = Leader_Difference_Item_Abs

                End If
                ' Every mismatched row, valid or not, becomes the reference for the next row's
                ' change.
                Leader_Difference_Item = Leader_Difference_Current
            End If

            ' itemCount moves with cur_Index, so this runs only for the last, latest-dated period
            ' row.
            If (itemCount = tbl_DView_Result_PERIOD.Count - 1) Then
                If (res_Artikal_Obj.cijena_mpc_1 <> __CIJENA) Then
                    tbl_DView_Result_PERIOD.Item(cur_Index).Item("IS_VALID") = False
                    ' Overrides the saldo result: the last row fails whenever its price differs
                    ' from the article master price. DIFFERENCE becomes master price minus row
                    ' price, unrounded, while ITEM_DIFFERENCE keeps the saldo check's value.
                    tbl_DView_Result_PERIOD.Item(cur_Index).Item("DIFFERENCE") = res_Artikal_Obj.cijena_mpc_1 - __CIJENA
                End If
            End If


            itemCount += 1

        Next

    End Sub

    ''' <summary>
    ''' Closing period stock valued at the article's cijena_mpc_1, minus the closing MPC balance.
    ''' Example: 12.00 × 5 = 60.00 against a saldo of 58.50 returns 1.50.
    ''' </summary>
    Public Function Get_Neuskladeno_RAZLIKA_SALDO() As Double

        Dim calc_Saldo_FULL = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(res_Artikal_Obj.cijena_mpc_1 * var_period_KOLICINA_STANJE, 2)
        Dim result As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(calc_Saldo_FULL - var_period_FIN_SALDO, 2)

        Return result
    End Function
    ''' <summary>
    ''' Mismatch on the latest period row, computed as recorded saldo minus rounded price times
    ''' quantity. Returns 0 when the period view is empty.
    ''' </summary>
    Public Function Get_Neuskladeno_ZADNJA_STAVKA() As Double

        Dim result As Double = 0

        If (tbl_DView_Result_PERIOD.Count <> 0) Then

            Dim __cijena As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_PERIOD.Item(tbl_DView_Result_PERIOD.Count - 1).Item("Cijena_MPC"))
            Dim __kolicina As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_PERIOD.Item(tbl_DView_Result_PERIOD.Count - 1).Item("Kolicina_Stanje"))
            Dim __saldo As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_PERIOD.Item(tbl_DView_Result_PERIOD.Count - 1).Item("Saldo"))


            ' The sign is the opposite of DIFFERENCE in the validation step. A recorded 99.97
            ' against a computed 100.00 returns -0.03 here, where the validation stores 0.03.
            result = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(__saldo - mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(__cijena * __kolicina, 2), 2)

        End If

        Return result

    End Function
    ''' <summary>
    ''' Article cijena_mpc_1 minus the latest period row's price, rounded to 2 decimals. This
    ''' matches the last-row DIFFERENCE set by the validation, which is not rounded.
    ''' </summary>
    Public Function Get_Neuskladeno_CIJENA() As Double

        Dim result As Double = 0

        If (tbl_DView_Result_PERIOD.Count <> 0) Then

            Dim __cijena As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(tbl_DView_Result_PERIOD.Item(tbl_DView_Result_PERIOD.Count - 1).Item("Cijena_MPC"))

            result = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(res_Artikal_Obj.cijena_mpc_1 - __cijena, 2)

        End If

        Return result

    End Function


    ''' <summary>
    ''' Adds the row counts of the raw POCETNO_STANJE, PRIMKE, IZDATNICE, INVENTURE and ZPC tables.
    ''' Invoices are left out, and no period filter is applied.
    ''' </summary>
    Public Function Get_Skladisni_Dokumenti_COUNT() As Integer

        Dim result As Integer = 0

        result += res_DTable_Raw_POCETNO_STANJE.Rows.Count
        result += res_DTable_Raw_PRIMKE.Rows.Count
        result += res_DTable_Raw_IZDATNICE.Rows.Count
        result += res_DTable_Raw_INVENTURE.Rows.Count
        result += res_DTable_Raw_ZPC.Rows.Count


        Return result

    End Function


    ''' <summary>
    ''' Same five raw tables as Get_Skladisni_Dokumenti_COUNT, as a labelled comma-separated string
    ''' for display.
    ''' </summary>
    Public Function Get_Skladisni_Dokumenti_COUNT_With_DESCRIPTION() As String

        Dim result As String = ""

        result += "Poč.st: " & res_DTable_Raw_POCETNO_STANJE.Rows.Count & ", "
        result += "Primke: " & res_DTable_Raw_PRIMKE.Rows.Count & ", "
        result += "Izd : " & res_DTable_Raw_IZDATNICE.Rows.Count & ", "
        result += "Inv : " & res_DTable_Raw_INVENTURE.Rows.Count & ", "
        result += "ZPC : " & res_DTable_Raw_ZPC.Rows.Count

        Return result

    End Function

End Class
