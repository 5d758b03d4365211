' Routes each click on the control's Infragistics toolbar to a StartOption_ routine chosen by the
' clicked tool's Key string, with one routine per Case. The shared field var_IsPleaseWaitActive
' gates the whole handler: while it is True, clicks are dropped before any dispatch. When the
' chosen routine returns, the control repaints itself. A key with no matching Case does nothing
' beyond that repaint. Any exception that escapes a routine lands in the single Catch. There the
' view is put back to normal, the error text is shown in a modal box and written to the error
' file, and the wait flag is cleared so later clicks are accepted again.
Imports System.Threading
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports ZXing
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Data.SqlClient

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    ' ********************************************************************************************************
    ' ********************************************************************************************************
    ' ULTRA TOOLBAR MANAGER
    ' ********************************************************************************************************
    ' ********************************************************************************************************
    ' ********************************************************************************************************
    ' ULTRA TOOLBAR MANAGER - ToolClick
    ' ********************************************************************************************************
    Private Sub UltraToolbarsManager_ToolClick(sender As Object, e As ToolClickEventArgs) Handles UltraToolbarsManager.ToolClick
        ' The Try covers the guard, the dispatch and the repaint. An exception thrown anywhere on
        ' this call path reaches the Catch below instead of the toolbar's event source. Work that
        ' a routine hands to another thread does not throw back into this handler.
        Try

            ' A click that arrives while var_IsPleaseWaitActive is True returns at once, with no
            ' dispatch and without the Me.Refresh below. This keeps a second option from starting
            ' over one still in progress. For example, a click on tool_sklad_primke_list while the
            ' flag is True does nothing, and the same click after the flag is False opens its
            ' routine. This handler never sets the flag to True; it only clears it in the Catch.
            If var_IsPleaseWaitActive = True Then Exit Sub

            ' The whole Key string is compared against each Case text, and the first equal one
            ' runs. There is no Case Else, so a tool added in the designer without an identical
            ' Case here falls through to the repaint with no message. Adding a tool therefore
            ' needs both the designer key and a Case line carrying exactly the same text.
            Select Case e.Tool.Key
                ' **********************************************************************************
                ' ADMINISTRACIJA 
                ' **********************************************************************************
                ' *****************************************************
                ' OSNOVNI PODACI 
                ' *****************************************************
                Case "tool_osn_artikli_lista"
                    ' Every routine is called with no arguments, so whatever state it needs must
                    ' come from the control's own fields rather than from the click event.
                    Call StartOption_OSN_PODACI_ARTIKLI_LISTA()
                Case "tool_osn_artikli_kpd_sifrarnik"
                    Call StartOption_OSN_PODACI_ARTIKLI_KPD_SIFRARNIK()
                    ' *****************************************************
                    ' IZVJESCE FINANCIJSKO DNEVNO :: TAB 01
                    ' *****************************************************
                Case "tool_izv_fin_dnev_Osnovno"
                    ' The tool_izv_fin_dnev_ keys and the tool_izv_fin_period_ keys below are
                    ' parallel sets of nine. They have the same suffixes in the same order, such
                    ' as _Po_Kasama, and each is routed to the DNEVNO or PERIOD routine of
                    ' matching name. When a suffix is added to one block, the other needs its own
                    ' Case to stay symmetric.
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_OSNOVNO()
                Case "tool_izv_fin_dnev_Po_Djelatnicima"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA()
                Case "tool_izv_fin_dnev_Po_Djelatnicima_Placanja"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA_PLACANJA()
                Case "tool_izv_fin_dnev_Po_Grupama_Artikala"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_GRUPAMA_ARTIKALA()
                Case "tool_izv_fin_dnev_Po_Kategorijama_Artikala"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KATEGORIJAMA_ARTIKALA()
                Case "tool_izv_fin_dnev_Po_Vrstama_Placanja"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA()
                Case "tool_izv_fin_dnev_Po_Vrstama_Placanja_Porezi"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA_POREZI()
                Case "tool_izv_fin_dnev_Po_Kasama"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA()
                Case "tool_izv_fin_dnev_Po_Kasama_Placanja"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA_PLACANJA()
                    ' *****************************************************
                    ' IZVJESCE FINANCIJSKO PERIOD :: TAB 02
                    ' *****************************************************
                Case "tool_izv_fin_period_Osnovno"
                    ' These are the period twins of the daily block above. The suffix maps to the
                    ' routine name the same way, with PERIOD in place of DNEVNO.
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_OSNOVNO()
                Case "tool_izv_fin_period_Po_Djelatnicima"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA()
                Case "tool_izv_fin_period_Po_Djelatnicima_Placanja"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA_PLACANJA()
                Case "tool_izv_fin_period_Po_Grupama_Artikala"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_GRUPAMA_ARTIKALA()
                Case "tool_izv_fin_period_Po_Kategorijama_Artikala"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KATEGORIJAMA_ARTIKALA()
                Case "tool_izv_fin_period_Po_Vrstama_Placanja"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA()
                Case "tool_izv_fin_period_Po_Vrstama_Placanja_Porezi"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA_POREZI()
                Case "tool_izv_fin_period_Po_Kasama"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA()
                Case "tool_izv_fin_period_Po_Kasama_Placanja"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA_PLACANJA()
                    ' *****************************************************
                    ' IZVJESCE MATERIJALNO DNEVNO :: TAB 03
                    ' *****************************************************
                Case "tool_izv_mat_dnev_ProdaniArtikli"
                    ' The daily materijalno block has six keys and the period block below has
                    ' five; the AutoPrint entry exists only on the daily side.
                    Call StartOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI()
                ' The key ends in _Filtrirani while the routine is named ..._POSEBNO_IZVJESCE, so
                ' a text search for one name will not find the other.
                Case "tool_izv_mat_dnev_ProdaniArtikli_Filtrirani"
                    Call StartOption_IZVJESCE_MATERIJALNO_DNEVNO_POSEBNO_IZVJESCE()
                Case "tool_izv_mat_dnev_ProdaniArtikli_PoGrupama"
                    Call StartOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPAMA()
                ' _PoGrupama and _PoGrupi differ only in their last letters yet reach separate
                ' routines. A key mistyped between the two opens the other report rather than
                ' nothing.
                Case "tool_izv_mat_dnev_ProdaniArtikli_PoGrupi"
                    Call StartOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPI()
                Case "tool_izv_mat_dnev_ProdaniArtikli_po_pdv_grupama"
                    Call StartOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()
                Case "tool_izv_mat_dnev_ProdaniArtikli_AutoPrint"
                    Call StartOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODAJA_ARTIKALA_AUTOPRINT()
                    ' *****************************************************
                    ' IZVJESCE MATERIJALNO PERIOD :: TAB 04
                    ' *****************************************************
                Case "tool_izv_mat_period_ProdaniArtikli"
                    Call StartOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI()
                ' This is the same naming mismatch as on the daily side: the _Filtrirani key calls
                ' the PERIOD_POSEBNO_IZVJESCE routine.
                Case "tool_izv_mat_period_ProdaniArtikli_Filtrirani"
                    Call StartOption_IZVJESCE_MATERIJALNO_PERIOD_POSEBNO_IZVJESCE()
                Case "tool_izv_mat_period_ProdaniArtikli_PoGrupama"
                    Call StartOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPAMA()
                Case "tool_izv_mat_period_ProdaniArtikli_PoGrupi"
                    Call StartOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPI()
                Case "tool_izv_mat_period_ProdaniArtikli_po_pdv_grupama"
                    Call StartOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()
                    ' *****************************************************
                    ' IZVJESCE DNEVNI PROMETI :: TAB 05
                    ' *****************************************************
                Case "tool_izv_dnevniPrometPoDanima_Osnovno"
                    ' These four keys share the tool_izv_dnevniPrometPoDanima_ prefix. The two
                    ' keys after them sit under the same heading but start with tool_izv_prodaja_,
                    ' so grouping these Cases by prefix alone misses them.
                    Call StartOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_OSNOVNO()
                Case "tool_izv_dnevniPrometPoDanima_PoPorezima"
                    Call StartOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA()
                Case "tool_izv_dnevniPrometPoDanima_PoPlacanjima"
                    Call StartOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA()
                Case "tool_izv_dnevniPrometPoDanima_PoPlacanjimaPorezima"
                    Call StartOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA()
                Case "tool_izv_prodaja_po_satima"
                    Call StartOption_IZVJESCE_PRODAJA_PO_SATIMA()
                Case "tool_izv_prodaja_artikla_po_danima"
                    Call StartOption_IZVJESCE_PRODAJA_ARTIKLA_PO_DANIMA()
                    ' *****************************************************
                    ' IZVJESCE POSEBNO :: TAB 09
                    ' *****************************************************
                Case "tool_izv_top_artikli"
                    ' These three keys have no common sub-prefix, and their routine names differ
                    ' from the key wording. For example, PrometPoMjesecima goes to
                    ' ..._MJESECNI_PROMETI, and top_artikli goes to ..._TOP_LISTA_ARTIKALA.
                    Call StartOption_IZVJESCE_TOP_LISTA_ARTIKALA()
                Case "tool_izv_PrometPoMjesecima"
                    Call StartOption_IZVJESCE_MJESECNI_PROMETI()
                Case "tool_izv_popust_financijsko"
                    Call StartOption_IZVJESCE_POPUSTI_FINANCIJSKO()

                ' The Napojnice keys form a two-by-two grid: Dnevni or Periodicni, each with or
                ' without a trailing _Djelatnik, and every combination has its own routine. In the
                ' routine name DNEVNO or PERIOD follows FINANCIJSKO, while in the key it follows
                ' Napojnice_.
                Case "tool_izv_Napojnice_DnevniIzvjestaj"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE()
                Case "tool_izv_Napojnice_PeriodicniIzvjestaj"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE()
                Case "tool_izv_Napojnice_DnevniIzvjestaj_Djelatnik"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE_DJELATNIK()
                Case "tool_izv_Napojnice_PeriodicniIzvjestaj_Djelatnik"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE_DJELATNIK()

                ' These keys use the same two-by-two grid as the Napojnice keys. Here Dnevno or
                ' Period is the last word of the key but comes right after FINANCIJSKO in the
                ' routine name.
                Case "tool_izv_Promet_I_Napojnice_Dnevno"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE()
                Case "tool_izv_Promet_I_Napojnice_Period"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE()
                Case "tool_izv_Promet_I_Napojnice_Djelatnik_Dnevno"
                    Call StartOption_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE_DJELATNIK()
                Case "tool_izv_Promet_I_Napojnice_Djelatnik_Period"
                    Call StartOption_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE_DJELATNIK()
                    ' *****************************************************
                    ' POREZNA FISKALIZACIJA
                    ' *****************************************************
                    ' *****************************************************
                    ' PREGLEDI RACUNA - FISKALIZACIJA  
                    ' *****************************************************
                Case "tool_racuni_fis_nepotpisani"
                    ' The tool_racuni_fis_ keys call PREGLEDI_FISKALIZACIJA_ routines. The similar
                    ' tool_manag_fisk_ keys further down call MANAGEMENT_FISKALIZACIJA_ routines,
                    ' which are a separate family.
                    Call StartOption_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI()
                Case "tool_racuni_fis_paragon"
                    Call StartOption_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI()
                Case "tool_racuni_fis_naknadno_dostavljeni"
                    Call StartOption_PREGLEDI_FISKALIZACIJA_NAKNADNO_DOSTAVLJENI_RACUNI()
                    ' *****************************************************
                    ' PREGLEDI RACUNA - DETAIL  
                    ' *****************************************************
                Case "tool_racuni_detail_period"
                    ' The key suffixes _period, _vrijeme and _brojevi map to the base
                    ' LISTA_RACUNA_DETAIL routine and its _VRIJEME and _BROJEVI variants. The word
                    ' period does not appear in the routine name.
                    Call StartOption_PREGLEDI_LISTA_RACUNA_DETAIL()
                Case "tool_racuni_detail_vrijeme"
                    Call StartOption_PREGLEDI_LISTA_RACUNA_DETAIL_VRIJEME()
                Case "tool_racuni_detail_brojevi"
                    Call StartOption_PREGLEDI_LISTA_RACUNA_DETAIL_BROJEVI()
                    ' *****************************************************
                    ' SKLADISTE 
                    ' *****************************************************
                Case "tool_sklad_primke_upis"
                    ' Primke, izdatnice, inventura and kalkulacija_cijena each have three keys,
                    ' mapped the same way: _upis goes to an ..._UPIS routine, _list to the plain
                    ' routine, and _list_all to an ..._ALL routine.
                    Call StartOption_SKLADISTE_PRIMKE_UPIS()
                Case "tool_sklad_primke_list"
                    Call StartOption_SKLADISTE_PRIMKE()
                Case "tool_sklad_primke_list_all"
                    Call StartOption_SKLADISTE_PRIMKE_ALL()
                Case "tool_sklad_izdatnice_upis"
                    Call StartOption_SKLADISTE_IZDATNICE_UPIS()
                Case "tool_sklad_izdatnice_list"
                    Call StartOption_SKLADISTE_IZDATNICE()
                Case "tool_sklad_izdatnice_list_all"
                    Call StartOption_SKLADISTE_IZDATNICE_ALL()
                ' For inventura the list key is written before upis, unlike the two blocks above.
                ' The mapping is unchanged, and Case order only matters when two Case texts are
                ' equal.
                Case "tool_sklad_inventura_list"
                    Call StartOption_SKLADISTE_INVENTURE()
                Case "tool_sklad_inventura_upis"
                    Call StartOption_SKLADISTE_INVENTURE_UPIS()
                Case "tool_sklad_inventura_list_all"
                    Call StartOption_SKLADISTE_INVENTURE_ALL()
                ' The kalkulacija_cijena keys reach routines named ZPC, ZPC_ALL and ZPC_UPIS, so
                ' their code is found under ZPC rather than under the key's wording.
                Case "tool_sklad_kalkulacija_cijena_list"
                    Call StartOption_SKLADISTE_ZPC()
                Case "tool_sklad_kalkulacija_cijena_list_all"
                    Call StartOption_SKLADISTE_ZPC_ALL()
                Case "tool_sklad_kalkulacija_cijena_upis"
                    Call StartOption_SKLADISTE_ZPC_UPIS()
                ' Each tool_sklad_izvjestaji_ key opens one report routine. The _zpc_za_artikal
                ' report belongs to this set, while the automatic ZPC key is listed among the
                ' tool_sklad_alati_ entries.
                Case "tool_sklad_izvjestaji_kartica_artikla"
                    Call StartOption_SKLADISTE_KARTICA_ARTIKLA()
                Case "tool_sklad_izvjestaji_knjiga_popisa"
                    Call StartOption_SKLADISTE_KNJIGA_POPISA()
                Case "tool_sklad_izvjestaji_RUC"
                    Call StartOption_SKLADISTE_RUC()
                Case "tool_sklad_izvjestaji_zpc_za_artikal"
                    Call StartOption_SKLADISTE_ZPC_ZA_ARTIKAL()
                Case "tool_sklad_izvjestaji_mat_dnevnik"
                    Call StartOption_SKLADISTE_MATERIJALNI_DNEVNIK()
                ' The stanje keys form a grid of osnovno or detaljno crossed with trenutno or
                ' povijest. Trenutno maps to the routine with no suffix, and povijest to the
                ' _POVIJEST routine.
                Case "tool_sklad_stanje_osnovno_trenutno"
                    Call StartOption_SKLADISTE_STANJE_SKLADISTA_OSNOVNO()
                Case "tool_sklad_stanje_osnovno_povijest"
                    Call StartOption_SKLADISTE_STANJE_SKLADISTA_OSNOVNO_POVIJEST()
                Case "tool_sklad_stanje_detaljno_trenutno"
                    Call StartOption_SKLADISTE_STANJE_SKLADISTA_DETALJNO()
                Case "tool_sklad_stanje_detaljno_povijest"
                    Call StartOption_SKLADISTE_STANJE_SKLADISTA_DETALJNO_POVIJEST()
                ' Narudzbenice have only _upis and _list keys, with no _list_all counterpart like
                ' the other document kinds above.
                Case "tool_sklad_narudzbenice_upis"
                    Call StartOption_SKLADISTE_NARUDZBENICE_UPIS()
                Case "tool_sklad_narudzbenice_list"
                    Call StartOption_SKLADISTE_NARUDZBENICE()
                ' In the alati keys, neuskladeni becomes NEUSKLADJENI in the routine name, and
                ' analiza_knjpop_sklad becomes ANALIZA_KNJIGA_POPISA_SKLADISTE.
                Case "tool_sklad_alati_neuskladeni_artikli"
                    Call StartOption_SKLADISTE_NEUSKLADJENI_ARTIKLI()
                Case "tool_sklad_alati_auto_ZPC"
                    Call StartOption_SKLADISTE_AUTO_KREIRANJE_ZPC()
                Case "tool_sklad_alati_analiza_skladista"
                    Call StartOption_SKLADISTE_ANALIZA_SKLADISTA()
                Case "tool_sklad_alati_analiza_knjpop_sklad"
                    Call StartOption_SKLADISTE_ANALIZA_KNJIGA_POPISA_SKLADISTE()
                Case "tool_sklad_alati_pocetno_stanje_arhiva"
                    Call StartOption_SKLADISTE_POCETNO_STANJE_ARHIVA()
                    ' *****************************************************
                    ' MANAGEMENT 
                    ' *****************************************************
                Case "tool_manag_rac_uredivanje_storniranje"
                    ' The MANAGEMENT block is grouped by the segment after tool_manag_:
                    ' rac_uredivanje, e_racuni, fisk, fisk_nap, ponude and napojnice.
                    Call StartOption_MANAGEMENT_RACUN_UREDIVANJE_STORNIRANJE()
                Case "tool_manag_rac_uredivanje_izmjena_placanja"
                    Call StartOption_MANAGEMENT_RACUN_UREDIVANJE_IZMJENA_PLACANJA()
                ' The e_racuni key suffixes are shorter than the routine names. lista_bpos,
                ' lista_cekanje, transracuni_tvrtka and posrednik each expand into a longer
                ' routine suffix, so trace by the Case text rather than by guessing the routine.
                Case "tool_manag_e_racuni_lista_bpos"
                    Call StartOption_MANAGEMENT_E_RACUN_LISTA_BLUEPOS()
                Case "tool_manag_e_racuni_lista_cekanje"
                    Call StartOption_MANAGEMENT_E_RACUN_LISTA_CEKANJE()
                Case "tool_manag_e_racuni_transracuni_tvrtka"
                    Call StartOption_MANAGEMENT_E_RACUN_LISTA_TRANSAKCIJSKI_RACUNI_ZA_TVRTKE()
                Case "tool_manag_e_racuni_posrednik"
                    Call StartOption_MANAGEMENT_E_RACUN_POSREDNIK()

                ' The suffix _odabranog_racuna in the key becomes the plural ODABRANIH_RACUNA in
                ' the routine name, and the nepotpisanih key and the odabranog key call separate
                ' routines.
                Case "tool_manag_fisk_dostava_nepotpisanih_racuna"
                    Call StartOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_RACUNA()
                Case "tool_manag_fisk_dostava_odabranog_racuna"
                    Call StartOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_ODABRANIH_RACUNA()
                Case "tool_manag_fisk_unos_paragon_brojeva"
                    Call StartOption_MANAGEMENT_FISKALIZACIJA_UNOS_PARAGON_BROJEVA()

                ' The fisk_nap keys follow the same split as the fisk keys above, with a
                ' nepotpisanih key and an odabranog key, each on its own routine.
                Case "tool_manag_fisk_nap_dostava_nepotpisanih"
                    Call StartOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_NAPOJNICA()
                Case "tool_manag_fisk_nap_dostava_odabranog"
                    Call StartOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_ODABRANE_NAPOJNICE()

                ' The three ponude keys, work, lista and artikli, each call a MANAGEMENT_PONUDE_
                ' routine with the same suffix.
                Case "tool_manag_ponude_work"
                    Call StartOption_MANAGEMENT_PONUDE_WORK()
                Case "tool_manag_ponude_lista"
                    Call StartOption_MANAGEMENT_PONUDE_LISTA()
                Case "tool_manag_ponude_artikli"
                    Call StartOption_MANAGEMENT_PONUDE_ARTIKLI()

                Case "tool_manag_napojnice_izdavanje"
                    Call StartOption_MANAGEMENT_NAPOJNICE_IZDAVANJE()

                    ' *****************************************************
                    ' SERVIS 
                    ' *****************************************************
                    ' *****************************************************
                    ' PODESAVANJA
                    ' *****************************************************
                Case "tool_ser_pod_fisk_postavke"
                    ' The two certificate keys differ only by the _prod ending, yet _prod reaches
                    ' a separate routine ending in POSLUZITELJSKI.
                    Call StartOption_SERVIS_PODESAVANJE_FISKALIZACIJA_POSTAVKE()
                Case "tool_ser_pod_fisk_certifikat"
                    Call StartOption_SERVIS_PODESAVANJE_FISKALIZACIJA_CERTIFIKAT()
                Case "tool_ser_pod_fisk_certifikat_prod"
                    Call StartOption_SERVIS_PODESAVANJE_FISKALIZACIJA_CERTIFIKAT_POSLUZITELJSKI()
                Case "tool_ser_pod_fisk_status"
                    Call StartOption_SERVIS_PODESAVANJE_FISKALIZACIJA_STATUS()
                ' This key sits among the tool_ser_pod_fisk_ settings but calls
                ' StartOption_INTERNI_AKT, which lacks the SERVIS_PODESAVANJE_ prefix used by its
                ' neighbours.
                Case "tool_ser_pod_fisk_interni_akt"
                    Call StartOption_INTERNI_AKT()
                ' Keys from the ispisa, ext_uredaji and dod sub-families are interleaved from here
                ' on. Because every Case text is distinct, their order has no effect on which
                ' routine runs.
                Case "tool_ser_pod_ispisa_logo_tvrtke"
                    Call StartOption_SERVIS_PODESAVANJE_COMPANY_LOGO()
                Case "tool_ser_pod_ext_uredaji_vaga"
                    Call StartOption_SERVIS_PODESAVANJE_VAGA()
                Case "tool_ser_pod_ext_uredaji_barcode"
                    Call StartOption_SERVIS_PODESAVANJE_POD_BAR_CODE_CITAC()
                Case "tool_ser_pod_dod_skins"
                    Call StartOption_SERVIS_PODESAVANJE_SKINS()
                Case "tool_ser_pod_ext_uredaji_display_kupac"
                    Call StartOption_SERVIS_PODESAVANJE_DISPLAY_KUPAC()
                ' These two ext_sustavi keys reach SERVIS_PODESAVANJE_EXTERNI_SUSTAVI_ routines
                ' named after the key's last segment.
                Case "tool_ser_pod_ext_sustavi_solsato"
                    Call StartOption_SERVIS_PODESAVANJE_EXTERNI_SUSTAVI_SOLSATO()
                Case "tool_ser_pod_ext_sustavi_calvatec"
                    Call StartOption_SERVIS_PODESAVANJE_EXTERNI_SUSTAVI_CALVATEC()

                ' The eracun keys keep the tool_ser_pod_ext_sustavi_ prefix but call
                ' SERVIS_EXTERNAL_E_RACUN_ routines rather than SERVIS_PODESAVANJE_ ones. The last
                ' segment is reshaped as well, so ieracun goes to IERACUNI and mojeracun to
                ' MOJ_E_RACUN.
                Case "tool_ser_pod_ext_sustavi_eracun_ieracun"
                    Call StartOption_SERVIS_EXTERNAL_E_RACUN_IERACUNI()
                Case "tool_ser_pod_ext_sustavi_eracun_mojeracun"
                    Call StartOption_SERVIS_EXTERNAL_E_RACUN_MOJ_E_RACUN()
                Case "tool_ser_pod_ext_sustavi_eracun_eposlovanje"
                    Call StartOption_SERVIS_EXTERNAL_E_RACUN_E_POSLOVANJE()
                Case "tool_ser_pod_ext_sustavi_eracun_posrednik"
                    Call StartOption_SERVIS_EXTERNAL_E_RACUN_POSREDNIK()
                Case "tool_ser_pod_ext_sustavi_eracun_podesavanje"
                    Call StartOption_SERVIS_EXTERNAL_E_RACUN_PODESAVANJE()


                ' These three keys also switch to SERVIS_EXTERNAL_ naming, and the routine names
                ' drop the ext_sustavi segment that the keys carry.
                Case "tool_ser_pod_ext_sustavi_gocrypto"
                    Call StartOption_SERVIS_EXTERNAL_GOCRYPTO()
                Case "tool_ser_pod_ext_sustavi_solvevo"
                    Call StartOption_SERVIS_EXTERNAL_SOLVEVO()
                Case "tool_ser_pod_ext_sustavi_qrkod_cjenik"
                    Call StartOption_SERVIS_EXTERNAL_QR_KOD_CJENIK()


                ' The first two kartice keys share the ext_kartice segment, and the third uses
                ' ext_izvjestaji_kartice. All three reach SERVIS_EXTERNAL_ routines.
                Case "tool_ser_pod_ext_kartice_m2pay"
                    Call StartOption_SERVIS_EXTERNAL_KARTICE_M2PAY()
                Case "tool_ser_pod_ext_kartice_m2pay_rad"
                    Call StartOption_SERVIS_EXTERNAL_KARTICE_M2PAY_RAD()
                Case "tool_ser_pod_ext_izvjestaji_kartice_m2pay"
                    Call StartOption_SERVIS_EXTERNAL_IZVJESTAJI_KARTICE_M2PAY()
                    ' External Sistemi Knjigovodstva
                Case "tool_ser_pod_ext_knjigovodstvo_izvjestaji"
                    Call StartOption_SERVIS_EXTERNAL_KNJIGOVODSTVO_IZVJESTAJI()
                    ' *****************************************************

                    ' dodatno podesavanje - kasa
                Case "tool_ser_pod_dod_kasa"
                    ' The key names only dod_kasa, while the routine is
                    ' SERVIS_PODESAVANJE_IDENTIFIKACIJA_KASE.
                    Call StartOption_SERVIS_PODESAVANJE_IDENTIFIKACIJA_KASE()

                    ' nivo cijena
                Case "tool_ser_pod_nivo_cijena_nazivi"
                    Call StartOption_SERVIS_PODESAVANJE_NIVO_CIJENA_NAZIVI()
                Case "tool_ser_pod_nivo_cijena_postavke"
                    Call StartOption_SERVIS_PODESAVANJE_NIVO_CIJENA_POSTAVKE()

                ' The two rada_prava keys reach routines named only DJELATNIK and VODITELJ,
                ' without the rada_prava segment.
                Case "tool_ser_pod_rada_prava_djelatnik"
                    Call StartOption_SERVIS_PODESAVANJE_DJELATNIK()
                Case "tool_ser_pod_rada_prava_voditelj"
                    Call StartOption_SERVIS_PODESAVANJE_VODITELJ()
                    ' dodatno podesavanje - radno vrijeme
                Case "tool_ser_pod_dod_radno_vrijeme"
                    Call StartOption_SERVIS_PODESAVANJE_RADNO_VRIJEME()
                ' This key sits under the radno vrijeme comment but belongs to the
                ' tool_ser_pod_rada_ family with the two keys above it.
                Case "tool_ser_pod_rada_tablica_racun"
                    Call StartOption_SERVIS_PODESAVANJE_TABLICA_ZA_RACUN()

                    ' dodatno podesavanje - naljepnice
                Case "tool_ser_pod_dod_naljepnice"
                    Call StartOption_SERVIS_PODESAVANJE_NALJEPNICE()

                    ' PREDEFINIRANE NAPOMENE
                Case "tool_ser_pod_dod_pred_nap_artikli"
                    Call StartOption_SERVIS_PODESAVANJE_PREDEFINIRANE_NAPOMENE_ARTIKAL()
                Case "tool_ser_pod_dod_pred_nap_racun"
                    Call StartOption_SERVIS_PODESAVANJE_PREDEFINIRANE_NAPOMENE_RACUN()

                    ' SERVIS TASKS
                Case "tool_ser_pod_dod_auto_tasks"
                    ' This key reaches SERVIS_PODESAVANJE_AUTO_TASKS. The tool_ser_auto_zadaci_
                    ' keys further down go to separate SERVIS_AUTO_ routines.
                    Call StartOption_SERVIS_PODESAVANJE_AUTO_TASKS()

                    ' dodatno podesavanje - prilagodeno
                Case "tool_ser_pod_dod_prilagodene_opcije"
                    ' The prilagodene_opcije key calls SERVIS_CUSTOM_OPTIONS, which has no
                    ' PODESAVANJE segment.
                    Call StartOption_SERVIS_CUSTOM_OPTIONS()

                ' The info azuriranje key and the dbase_update key further down reach two
                ' different routines, SERVIS_AZURIRANJE and SERVIS_DBASE_UPDATE.
                Case "tool_ser_info_azuriranje"
                    Call StartOption_SERVIS_AZURIRANJE()
                Case "tool_ser_pod_ispisa_izgled_racuna"
                    Call StartOption_SERVIS_PODESAVANJE_IZGLED_RACUNA()
                Case "tool_ser_pod_ispisa_izgled_ponude"
                    Call StartOption_SERVIS_PODESAVANJE_IZGLED_PONUDE()
                Case "tool_ser_pod_ispisa_printer"
                    Call StartOption_SERVIS_PODESAVANJE_TISKACI()
                Case "tool_ser_pod_ispisa_opcije_ispisa"
                    Call StartOption_SERVIS_PODESAVANJE_ISPISA()
                Case "tool_ser_pod_ext_uredaji_kartica_djelatnici"
                    Call StartOption_SERVIS_PODESAVANJE_KARTICE_DJELATNICI()
                ' The dbase keys info and service map to SERVIS_DBASE_INFO and
                ' SERVIS_DBASE_SQL_SERVIS.
                Case "tool_ser_dbase_info"
                    Call StartOption_SERVIS_DBASE_INFO()
                Case "tool_ser_dbase_service"
                    Call StartOption_SERVIS_DBASE_SQL_SERVIS()

                ' The _backup_mdf key calls SERVIS_DBASE_BACKUP_BAK, and _backup_csv calls
                ' SERVIS_CSV_BACKUP without the DBASE segment. Key and routine wording do not line
                ' up here.
                Case "tool_ser_dbase_backup_mdf"
                    Call StartOption_SERVIS_DBASE_BACKUP_BAK()
                Case "tool_ser_dbase_backup_csv"
                    Call StartOption_SERVIS_CSV_BACKUP()
                Case "tool_ser_dbase_reindex"
                    Call StartOption_SERVIS_DBASE_REINDEX()

                ' This key is separated from the other dbase keys by a blank line, but it still
                ' routes to a SERVIS_DBASE_ routine.
                Case "tool_ser_dbase_update"
                    Call StartOption_SERVIS_DBASE_UPDATE()

                Case "tool_ser_pod_dod_AutoPorez"
                    Call StartOption_SERVIS_PODESAVANJE_AUTO_POREZ()

                    ' email - recipients
                Case "tool_ser_pod_email_recipients"
                    ' The email keys are one recipients key, three keys under _email_senders_ and
                    ' one text key.
                    Call StartOption_SERVIS_EMAIL_RECIPIENTS()

                    ' sender
                Case "tool_ser_pod_email_senders_prilagodeni"
                    Call StartOption_SERVIS_EMAIL_SENDERS_PRILAGODENI()
                Case "tool_ser_pod_email_senders_predefined"
                    Call StartOption_SERVIS_EMAIL_SENDERS_PREDEFINED()
                ' The postavke_slanja key is in the senders group, but its routine is
                ' SERVIS_EMAIL_POSTAVKE_SLANJA with no SENDERS segment.
                Case "tool_ser_pod_email_senders_postavke_slanja"
                    Call StartOption_SERVIS_EMAIL_POSTAVKE_SLANJA()

                    ' mail text new lines
                Case "tool_ser_pod_email_text"
                    Call StartOption_SERVIS_EMAIL_TEXT()


                ' The auto_zadaci keys lack the _pod_ segment and map to SERVIS_AUTO_ routines.
                Case "tool_ser_auto_zadaci_sys_popust"
                    Call StartOption_SERVIS_AUTO_SISTEMSKI_POPUST()

                Case "tool_ser_auto_zadaci_zamjena_artikala"
                    Call StartOption_SERVIS_AUTO_ZAMJENA_ARTIKALA()


                ' The _sys_osnovno key calls SERVIS_PODESAVANJE_SUPERADMIN, and the key text does
                ' not contain that routine name.
                Case "tool_ser_pod_sys_osnovno"
                    Call StartOption_SERVIS_PODESAVANJE_SUPERADMIN()

                ' The tool_ser_pod_rada_ keys osnovno, racuni, ponude and napojnice each reach a
                ' SERVIS_PODESAVANJE_RADA_ routine with the same suffix.
                Case "tool_ser_pod_rada_osnovno"
                    Call StartOption_SERVIS_PODESAVANJE_RADA_OSNOVNO()

                Case "tool_ser_pod_rada_racuni"
                    Call StartOption_SERVIS_PODESAVANJE_RADA_RACUNI()

                Case "tool_ser_pod_rada_ponude"
                    Call StartOption_SERVIS_PODESAVANJE_RADA_PONUDE()

                Case "tool_ser_pod_rada_napojnice"
                    Call StartOption_SERVIS_PODESAVANJE_RADA_NAPOJNICE()

                ' Most tool_ser_info_ keys call SERVIS_ routines, but _EULA calls
                ' StartOption_UVJETI_KORISTENJA, which has no SERVIS_ prefix.
                Case "tool_ser_info_licenca_main"
                    Call StartOption_SERVIS_LICENCA_MAIN()
                Case "tool_ser_info_licenca_work"
                    Call StartOption_SERVIS_LICENCA_WORK()
                Case "tool_ser_info_O_Programu"
                    Call StartOption_SERVIS_O_PROGRAMU()
                Case "tool_ser_info_EULA"
                    Call StartOption_UVJETI_KORISTENJA()
                Case "tool_ser_info_Kalendar"
                    Call StartOption_SERVIS_KALENDAR()
                Case "tool_ser_info_Kalkulator"
                    Call StartOption_SERVIS_KALKULATOR()

                ' The four touch keys reach SERVIS_TOUCH_ARTIKLI_ routines. The key segment
                ' _touch_grupe_ does not appear in the routine names.
                Case "tool_ser_pod_touch_grupe_artikli_main"
                    Call StartOption_SERVIS_TOUCH_ARTIKLI_MAIN()


                Case "tool_ser_pod_touch_grupe_artikli_top"
                    Call StartOption_SERVIS_TOUCH_ARTIKLI_TOP()
                Case "tool_ser_pod_touch_grupe_artikli_font"
                    Call StartOption_SERVIS_TOUCH_ARTIKLI_FONT()
                Case "tool_ser_pod_touch_grupe_Filtrirana_touch_grupa"
                    Call StartOption_SERVIS_TOUCH_ARTIKLI_FILTRIRANA_TOUCH_GRUPA()

            End Select

            ' This line runs after a matched routine returns or when no Case matched. It repaints
            ' the control synchronously, so anything the routine changed on it is painted before
            ' the handler ends. The early Exit Sub skips it, and after an exception the Catch does
            ' its own repaint instead.
            Me.Refresh()
        Catch ex As Exception
            ' SetView_NORMAL and the repaint run before the message box, so the modal dialog opens
            ' over the restored view rather than whatever state the failing routine left.
            Call SetView_NORMAL()
            Me.Refresh()
            ' DoEvents lets queued window messages, such as the paint just requested, run before
            ' ShowDialog blocks. Any other queued input is handled here too, while
            ' var_IsPleaseWaitActive still holds the value it had when the exception was thrown.
            Application.DoEvents()
            ' The full ex.ToString text, stack trace included, is passed through
            ' mod_public_Get_DBase_ErrorMessage, and its result is what the user sees. The raw
            ' text goes only to the error file below.
            Dim tmpError As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            ' ShowDialog blocks until the user closes the box, so the Dispose, the log write and
            ' the flag reset all happen after that.
            Dim frm1 As New frm_Pub_MESSAGEBOX(tmpError, Enum_MessageBox.MSG_ERROR)
            frm1.ShowDialog()
            ' Dispose is called explicitly because a form shown with ShowDialog is only hidden
            ' when closed, not disposed.
            frm1.Dispose()
            ' The fixed prefix 2302 is written on its own line ahead of the exception text, so
            ' every failure caught here carries the same prefix in the error file.
            Call mod_log_ErrorFileWrite("2302" & vbNewLine & ex.ToString)
            ' The flag is cleared last so the next toolbar click passes the guard at the top,
            ' whatever a failing routine left in it. Without this line, a routine that set the
            ' flag and then threw would leave every later click ignored.
            var_IsPleaseWaitActive = False
        End Try

    End Sub

End Class
