' Sets the display text of the administrator user control: its own caption, its labels, group
' boxes and buttons, and the captions of many tools held by UltraToolbarsManager. Most values are
' read from string fields kept outside this class, at the moment of the call; two labels take
' configuration values from varConfig_LICENCE_WORK instead. Every assignment runs inside one Try
' block in a fixed order. The first assignment that throws stops all later ones, and those
' controls and tools keep whatever text they had before. The failure is written through
' mod_log_ErrorFileWrite under code 90102 and is not passed on to the caller.
Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Takes no arguments and returns nothing; its only effect is overwriting Text and Caption
    ''' properties. Each value is copied from its field when its line runs, so a later change to a
    ''' field does not reach the control until this method is called again. Calling it again simply
    ''' reapplies the current values. Every control and toolbar tool named here must already exist,
    ''' so this has to run after the designer code has built them.
    ''' </summary>
    Public Sub SetAllStaticStrings()

        ' One handler covers every assignment, so where a line sits in this list decides what
        ' still gets its text when an earlier line fails. For example, if a toolbar key lookup
        ' near the top of the toolbar section throws, every label and button above it is already
        ' set, but no toolbar caption after it is.
        Try

            ' The control's own Text is set first. The object type and name labels that follow
            ' read varConfig_LICENCE_WORK and double every ampersand. With its default UseMnemonic
            ' setting, a WinForms Label treats a single & as a mnemonic marker and hides it; a
            ' configured value "A & B" becomes "A && B" and displays as "A & B". If either
            ' configuration string were Nothing, Replace would throw and end the method at that
            ' label.
            Me.Text = str_UC_Admin_Caption

            'OBJEKT
            Me.lbl_ObjektType.Text = varConfig_LICENCE_WORK.str_CONFIG_ObjectType.Replace("&", "&&")

            'SIDEBAR
            Me.lbl_stat_3.Text = str_UC_Admin_LblStat3
            ' The sidebar labels take their fields as they are, with no ampersand doubling, so an
            ' & inside these values is treated as a mnemonic marker unless the label's UseMnemonic
            ' is turned off.
            Me.lbl_stat_4.Text = str_UC_Admin_LblStat4
            Me.lbl_stat_kontrolni_centar.Text = str_UC_Admin_LblStat_KonCentar
            ' lbl_plavo1 and lbl_plavo2 each read their own field; neither shares a value with any
            ' other control in this method.
            Me.lbl_plavo1.Text = str_UC_Admin_Lbl_Plavo1
            Me.lbl_plavo2.Text = str_UC_Admin_Lbl_Plavo2

            'OBJEKT NAZIV
            Me.lbl_ObjektName.Text = varConfig_LICENCE_WORK.str_CONFIG_ObjectName.Replace("&", "&&")

            'PLEASE WAIT
            Me.lbl_pleaseWait.Text = str_UC_Admin_PleaseWait

            'GROUPBOX main
            Me.GroupBox_Main.Text = str_UC_Admin_GroupBox_Main
            ' Seven group box captions, each from a separate field. They are set before the
            ' buttons inside the boxes, so if one of these lines throws, every button and toolbar
            ' caption after it is left unset.
            Me.GroupBox_OsnovniPodaci.Text = str_UC_Admin_GroupBox_OsnovniPodaci
            Me.GroupBox_Pregledi.Text = str_UC_Admin_GroupBox_Pregledi
            Me.GroupBox_Izvjestaji.Text = str_UC_Admin_GroupBox_Izvjestaji
            Me.GroupBox_Skladiste.Text = str_UC_Admin_GroupBox_Skladiste
            Me.GroupBox_Management.Text = str_UC_Admin_GroupBox_Management
            Me.GroupBox_Servis.Text = str_UC_Admin_GroupBox_Servis

            'SERVIS
            Me.btn_exit.Text = str_UC_Admin_tool_ser_EXIT

            'OSNOVNO
            Me.udd_artikli.Text = str_UC_Admin_tool_osn_ARTIKLI
            ' In this block and the ones below, controls named udd_ and btn_ both get their text
            ' through the Text property in the same way. A control can therefore change kind
            ' without touching this method, as long as it keeps the same field name and a settable
            ' Text.
            Me.btn_osn_grupe_artikala.Text = str_UC_Admin_tool_osn_GRUPE_ARTIKALA
            Me.btn_osn_grupe_touch_screen.Text = str_UC_Admin_tool_osn_GRUPE_TOUCH_SCREEN
            Me.btn_osn_grupe_pdv.Text = str_UC_Admin_tool_osn_GRUPE_PDV
            Me.btn_osn_djelatnici.Text = str_UC_Admin_tool_osn_DJELATNICI
            ' Each button in this block reads a field of its own; no field here is reused by
            ' another control or toolbar tool in this method.
            Me.btn_osn_dobavljaci.Text = str_UC_Admin_tool_osn_DOBAVLJACI
            Me.btn_osn_tvrtke.Text = str_UC_Admin_tool_osn_TVRTKE
            Me.btn_osn_narucitelji.Text = str_UC_Admin_tool_osn_NARUCITELJI
            Me.btn_osn_mjesta_otpreme.Text = str_UC_Admin_tool_osn_MJESTA_OTPREME
            Me.btn_osn_nacini_placanja.Text = str_UC_Admin_tool_osn_NACINI_PLACANJA

            'PREGLEDI
            Me.btn_preg_svi_racuni.Text = str_UC_Admin_tool_racuni_SVI
            Me.btn_preg_dnevna_lista.Text = str_UC_Admin_tool_racuni_DNEVNI
            ' This control's field is separate from the three DETALJNA_* fields applied later to
            ' the tool_racuni_detail_* tools, so changing this text does not change those tool
            ' captions.
            Me.udd_preg_detaljna_lista.Text = str_UC_Admin_tool_racuni_DETALJNA
            ' str_UC_Admin_tool_racuni_RADNI is read twice: here, and again in the toolbar section
            ' for the tool_racuni_fis tool. Editing that one field therefore changes both captions
            ' together.
            Me.udd_preg_racuni_radni.Text = str_UC_Admin_tool_racuni_RADNI
            Me.btn_preg_posebna_lista.Text = str_UC_Admin_tool_racuni_POSEBNI
            ' The four btn_preg_racuni_za_* buttons each have a separate field, so their texts can
            ' differ even though their names follow one pattern.
            Me.btn_preg_racuni_za_tvrtke.Text = str_UC_Admin_tool_racuni_TVRTKE
            Me.btn_preg_racuni_za_kred_kartice.Text = str_UC_Admin_tool_racuni_KRED_KARTICE
            Me.btn_preg_racuni_za_nacin_placanja.Text = str_UC_Admin_tool_racuni_NACIN_PLACANJA
            Me.btn_preg_racuni_za_pojed_tvrtke.Text = str_UC_Admin_tool_racuni_POJED_TVRTKE
            Me.btn_preg_stornirani_racuni.Text = str_UC_Admin_tool_racuni_STORNIRANI

            'IZVJESTAJI
            Me.udd_izvj_fin_dnevno.Text = str_UC_Admin_tool_izv_FIN_DNEV
            ' The daily and period controls here each get their own field. The toolbar tools
            ' listed later under them share fields between their daily and period variants; see
            ' the tool_izv_fin_dnev_* and tool_izv_fin_period_* lines.
            Me.udd_izvj_fin_period.Text = str_UC_Admin_tool_izv_FIN_PER
            Me.udd_izvj_mat_dnevno.Text = str_UC_Admin_tool_izv_MAT_DNEV
            Me.udd_izvj_mat_period.Text = str_UC_Admin_tool_izv_MAT_PER
            ' Two btn_ controls sit among udd_ controls in this block; the mix has no effect on
            ' how text is assigned.
            Me.btn_izvj_ulazni_racuni.Text = str_UC_Admin_tool_izv_KNJIGA_ULAZNIH_RACUNA
            Me.btn_izvj_izlazni_racuni.Text = str_UC_Admin_tool_izv_KNJIGA_IZLAZNIH_RACUNA
            Me.udd_izvj_specific.Text = str_UC_Admin_tool_izv_SPECIFICNA
            Me.udd_izvj_dnevni_prometi.Text = str_UC_Admin_tool_izv_KNJIGA_DNEVNIH_PROMETA
            Me.udd_izvj_napojnica.Text = str_UC_Admin_tool_izv_IZVJESTAJ_NAPOJNICA
            Me.udd_izvj_prometa_i_napojnica.Text = str_UC_Admin_tool_izv_IZVJESTAJ_PROMETA_I_NAPOJNICA

            'SKLADISTE
            Me.udd_sklad_primke.Text = str_UC_Admin_tool_sklad_PRIMKE
            Me.udd_sklad_izdatnice.Text = str_UC_Admin_tool_sklad_IZDATNICE
            ' btn_sklad_pocetno_stanje reads POCETNO_STANJE, while the
            ' tool_sklad_alati_pocetno_stanje_arhiva tool later reads the separate
            ' POCETNO_STANJE_ARHIVA field.
            Me.btn_sklad_pocetno_stanje.Text = str_UC_Admin_tool_sklad_POCETNO_STANJE
            Me.udd_sklad_inventura.Text = str_UC_Admin_tool_sklad_INVENTURA
            Me.udd_sklad_kalkulacija_cijena.Text = str_UC_Admin_tool_sklad_KALKULACIJA_CIJENA
            Me.udd_sklad_narudzbenice.Text = str_UC_Admin_tool_sklad_NARUDZBENICE
            Me.udd_sklad_stanje_osnovno.Text = str_UC_Admin_tool_sklad_SKLADISTE_OSNOVNO
            Me.udd_sklad_stanje_detaljno.Text = str_UC_Admin_tool_sklad_SKLADISTE_DETALJNO
            Me.udd_sklad_alati.Text = str_UC_Admin_tool_sklad_SKLADISTE_ALATI
            Me.udd_sklad_izvjestaji.Text = str_UC_Admin_tool_sklad_IZVJESTAJI

            'MANAGMENT
            Me.udd_manag_ured_racuni.Text = str_UC_Admin_tool_man_UREDIVANJE_RACUNI
            Me.udd_manag_fisk_racuni.Text = str_UC_Admin_tool_man_FISKALIZACIJA_RACUNI
            ' Qualified with its module name, unlike its neighbours. Both forms read a
            ' module-level field. The qualification pins which module holds it, so if the field
            ' moves to another module this line stops compiling until the qualifier is updated.
            Me.udd_manag_e_racuni.Text = Module2.str_UC_Admin_tool_man_E_RACUNI
            Me.udd_manag_fisk_napojnice.Text = str_UC_Admin_tool_man_FISK_NAPOJNICE
            ' The udd_manag_ponude and udd_manag_napojnice texts come from their own fields. The
            ' tool_manag_ponude_* tools and tool_manag_napojnice_izdavanje get separate fields in
            ' the toolbar section.
            Me.udd_manag_ponude.Text = str_UC_Admin_tool_man_PONUDE
            Me.udd_manag_napojnice.Text = str_UC_Admin_tool_man_NAPOJNICE
            Me.btn_manag_CJENIK.Text = str_UC_Admin_tool_man_CJENIK
            Me.btn_manag_NALJEPNICE_ISPIS.Text = str_UC_Admin_tool_man_ISPIS_NALJEPNICA
            ' These two captions are string literals, not fields, so they stay the same whatever
            ' the string fields hold. In particular, changing
            ' str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI changes udd_ser_ext_sustavi and the
            ' tool_ser_pod_ext_sustavi tool, but not this button.
            Me.btn_manag_TEMP4.Text = "Eksterni sustavi"
            Me.btn_manag_TEMP5.Text = "Servis administratora"

            'SERVIS
            Me.udd_ser_podesavanje.Text = str_UC_Admin_tool_ser_POSTAVKE_PROGRAMA
            ' A second block under the same heading. btn_exit was given its text earlier, between
            ' the group boxes and the first button block. A control added to this group only gets
            ' text if it is listed somewhere in this method.
            Me.btn_ser_administrators.Text = str_UC_Admin_tool_ser_ADMINISTRATORS
            Me.udd_ser_baza_podataka.Text = str_UC_Admin_tool_ser_DBASE
            Me.btn_ser_poslovna_godina.Text = str_UC_Admin_tool_ser_POSLOVNA_GODINA
            Me.udd_ser_info.Text = str_UC_Admin_tool_ser_INFO
            Me.udd_ser_auto_zadaci.Text = str_UC_Admin_tool_ser_AUTO_ZADACI
            ' The same field sets the tool_ser_pod_ext_sustavi caption in the toolbar section, so
            ' this control and that tool show identical text once the method completes.
            Me.udd_ser_ext_sustavi.Text = str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI
            Me.btn_ser_log.Text = str_UC_Admin_tool_ser_LOG
            Me.btn_ser_pokretanje_programa.Text = str_UC_Admin_tool_ser_POKRETANJE_PROGRAMA
            Me.btn_ser_dnevni_polog.Text = str_UC_Admin_tool_ser_DNEVNI_POLOG

            'ULTRA TOOLBAR MANAGER
            UltraToolbarsManager.Tools("tool_osn_artikli_lista").SharedProps.Caption = Module1.str_UC_Admin_tool_osn_ARTIKLI_LISTA
            ' Each toolbar line looks up a tool by string key in UltraToolbarsManager.Tools and
            ' sets Caption on SharedProps. Infragistics shares SharedProps across every instance
            ' of the tool, so one assignment relabels it wherever it appears. A key the manager
            ' does not hold makes the line throw, either in the lookup or when SharedProps is read
            ' on a missing tool. The Catch below then skips every later caption.
            UltraToolbarsManager.Tools("tool_osn_artikli_kpd_sifrarnik").SharedProps.Caption = Module1.str_UC_Admin_tool_osn_ARTIKLI_KPD_SIFRARNIK
            ' Four tools keyed tool_racuni_fis*. The first shares its field with
            ' udd_preg_racuni_radni above; the other three each have their own field.
            UltraToolbarsManager.Tools("tool_racuni_fis").SharedProps.Caption = str_UC_Admin_tool_racuni_RADNI
            UltraToolbarsManager.Tools("tool_racuni_fis_nepotpisani").SharedProps.Caption = str_UC_Admin_tool_racuni_RADNI_NEPOTPISANI
            UltraToolbarsManager.Tools("tool_racuni_fis_paragon").SharedProps.Caption = str_UC_Admin_tool_racuni_RADNI_PARAGON
            UltraToolbarsManager.Tools("tool_racuni_fis_naknadno_dostavljeni").SharedProps.Caption = str_UC_Admin_tool_racuni_RADNI_NAKNADNO
            UltraToolbarsManager.Tools("tool_racuni_detail_period").SharedProps.Caption = str_UC_Admin_tool_racuni_DETALJNA_PERIOD
            UltraToolbarsManager.Tools("tool_racuni_detail_vrijeme").SharedProps.Caption = str_UC_Admin_tool_racuni_DETALJNA_VRIJEME
            UltraToolbarsManager.Tools("tool_racuni_detail_brojevi").SharedProps.Caption = str_UC_Admin_tool_racuni_DETALJNA_BROJEVI
            ' The nine daily financial tools and the nine period tools below read the same nine
            ' fields, pairwise and in the same order. For example, tool_izv_fin_dnev_Po_Kasama and
            ' tool_izv_fin_period_Po_Kasama both read str_UC_Admin_tool_izv_FIN_PO_KASAMA, so
            ' editing that field renames both tools.
            UltraToolbarsManager.Tools("tool_izv_fin_dnev_Osnovno").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_OSNOVNO
            UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Djelatnicima").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_DJELATNICIMA
            UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Djelatnicima_Placanja").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_DJELATNICIMA_PLACANJA
            UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Grupama_Artikala").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_GRUPAMA_ARTIKALA
            UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Kategorijama_Artikala").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_KATEGORIJAMA_ARTIKALA
            UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Vrstama_Placanja").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_VRSTAMA_PLACANJA
            UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Vrstama_Placanja_Porezi").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_VRSTAMA_PLACANJA_POREZI
            UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Kasama").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_KASAMA
            UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Kasama_Placanja").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_KASAMA_PLACANJA
            ' Period counterparts of the daily tools above, listed in the same order and reading
            ' the same fields.
            UltraToolbarsManager.Tools("tool_izv_fin_period_Osnovno").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_OSNOVNO
            UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Djelatnicima").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_DJELATNICIMA
            UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Djelatnicima_Placanja").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_DJELATNICIMA_PLACANJA
            UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Grupama_Artikala").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_GRUPAMA_ARTIKALA
            UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Kategorijama_Artikala").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_KATEGORIJAMA_ARTIKALA
            UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Vrstama_Placanja").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_VRSTAMA_PLACANJA
            UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Vrstama_Placanja_Porezi").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_VRSTAMA_PLACANJA_POREZI
            UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Kasama").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_KASAMA
            UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Kasama_Placanja").SharedProps.Caption = str_UC_Admin_tool_izv_FIN_PO_KASAMA_PLACANJA
            ' The first five daily material tools and the five period ones share fields in the
            ' same order. The daily list has one extra tool,
            ' tool_izv_mat_dnev_ProdaniArtikli_AutoPrint, with no period counterpart here.
            UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli").SharedProps.Caption = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI
            UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_Filtrirani").SharedProps.Caption = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI_FILTRIRANI
            UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_PoGrupama").SharedProps.Caption = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI_PO_GRUPAMA
            UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_PoGrupi").SharedProps.Caption = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI_PO_GRUPI
            UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_po_pdv_grupama").SharedProps.Caption = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA
            UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_AutoPrint").SharedProps.Caption = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI_AUTOPRINT
            UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli").SharedProps.Caption = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI
            UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_Filtrirani").SharedProps.Caption = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI_FILTRIRANI
            UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_PoGrupama").SharedProps.Caption = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI_PO_GRUPAMA
            UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_PoGrupi").SharedProps.Caption = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI_PO_GRUPI
            UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_po_pdv_grupama").SharedProps.Caption = str_UC_Admin_tool_izv_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA
            ' Four tools keyed tool_izv_dnevniPrometPoDanima_*, each with its own field. None of
            ' them reuses the field read by udd_izvj_dnevni_prometi above.
            UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_Osnovno").SharedProps.Caption = str_UC_Admin_tool_izv_KNJIGA_DNEVNIH_PROMETA_OSNOVNO
            UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_PoPorezima").SharedProps.Caption = str_UC_Admin_tool_izv_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA
            UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_PoPlacanjima").SharedProps.Caption = str_UC_Admin_tool_izv_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA
            UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_PoPlacanjimaPorezima").SharedProps.Caption = str_UC_Admin_tool_izv_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_POREZIMA
            UltraToolbarsManager.Tools("tool_izv_prodaja_po_satima").SharedProps.Caption = str_UC_Admin_tool_izv_SPECIFICNA_PRODAJA_PO_SATIMA
            UltraToolbarsManager.Tools("tool_izv_prodaja_artikla_po_danima").SharedProps.Caption = str_UC_Admin_tool_izv_PRODAJA_ARTIKLA_PO_DANIMA
            UltraToolbarsManager.Tools("tool_izv_top_artikli").SharedProps.Caption = str_UC_Admin_tool_izv_TOP_LISTA_ARTIKALA
            UltraToolbarsManager.Tools("tool_izv_PrometPoMjesecima").SharedProps.Caption = str_UC_Admin_tool_izv_SPECIFICNA_PROMET_PO_MJESECIMA
            UltraToolbarsManager.Tools("tool_izv_popust_financijsko").SharedProps.Caption = str_UC_Admin_tool_izv_SPECIFICNA_FIN_IZVJ_POPUSTA
            ' Each of the eight tools from here to the
            ' tool_izv_Promet_I_Napojnice_Djelatnik_Period line has a field of its own. None
            ' shares with udd_izvj_napojnica or udd_izvj_prometa_i_napojnica above.
            UltraToolbarsManager.Tools("tool_izv_Napojnice_DnevniIzvjestaj").SharedProps.Caption = str_UC_Admin_tool_izv_NAPOJNICE_DNEVNI_IZVJESTAJ
            UltraToolbarsManager.Tools("tool_izv_Napojnice_PeriodicniIzvjestaj").SharedProps.Caption = str_UC_Admin_tool_izv_NAPOJNICE_PERIODICNI_IZVJESTAJ
            UltraToolbarsManager.Tools("tool_izv_Napojnice_DnevniIzvjestaj_Djelatnik").SharedProps.Caption = str_UC_Admin_tool_izv_NAPOJNICE_DNEVNI_IZVJESTAJ_DJELATNIK
            UltraToolbarsManager.Tools("tool_izv_Napojnice_PeriodicniIzvjestaj_Djelatnik").SharedProps.Caption = str_UC_Admin_tool_izv_NAPOJNICE_PERIODICNI_IZVJESTAJ_DJELATNIK
            UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Dnevno").SharedProps.Caption = str_UC_Admin_tool_izv_PROMET_I_NAPOJNICE_DNEVNI_IZVJESTAJ
            UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Period").SharedProps.Caption = str_UC_Admin_tool_izv_PROMET_I_NAPOJNICE_PERIODICNI_IZVJESTAJ
            UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Djelatnik_Dnevno").SharedProps.Caption = str_UC_Admin_tool_izv_PROMET_I_NAPOJNICE_DNEVNI_IZVJESTAJ_DJELATNIK
            UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Djelatnik_Period").SharedProps.Caption = str_UC_Admin_tool_izv_PROMET_I_NAPOJNICE_PERIODICNI_IZVJESTAJ_DJELATNIK
            ' The primke, izdatnice, inventura and kalkulacija_cijena tools each come as upis,
            ' list and list_all keys with separate fields. Inventura and kalkulacija_cijena list
            ' their upis tool last rather than first; this changes nothing, since each line is
            ' independent.
            UltraToolbarsManager.Tools("tool_sklad_primke_upis").SharedProps.Caption = str_UC_Admin_tool_sklad_PRIMKE_UPIS
            UltraToolbarsManager.Tools("tool_sklad_primke_list").SharedProps.Caption = str_UC_Admin_tool_sklad_PRIMKE_LISTA
            UltraToolbarsManager.Tools("tool_sklad_primke_list_all").SharedProps.Caption = str_UC_Admin_tool_sklad_PRIMKE_LISTA_ALL
            UltraToolbarsManager.Tools("tool_sklad_izdatnice_upis").SharedProps.Caption = str_UC_Admin_tool_sklad_IZDATNICE_UPIS
            UltraToolbarsManager.Tools("tool_sklad_izdatnice_list").SharedProps.Caption = str_UC_Admin_tool_sklad_IZDATNICE_LISTA
            UltraToolbarsManager.Tools("tool_sklad_izdatnice_list_all").SharedProps.Caption = str_UC_Admin_tool_sklad_IZDATNICE_LISTA_ALL
            UltraToolbarsManager.Tools("tool_sklad_inventura_list").SharedProps.Caption = str_UC_Admin_tool_sklad_INVENTURA_LISTA
            UltraToolbarsManager.Tools("tool_sklad_inventura_list_all").SharedProps.Caption = str_UC_Admin_tool_sklad_INVENTURA_LISTA_ALL
            UltraToolbarsManager.Tools("tool_sklad_inventura_upis").SharedProps.Caption = str_UC_Admin_tool_sklad_INVENTURA_UPIS
            UltraToolbarsManager.Tools("tool_sklad_kalkulacija_cijena_list").SharedProps.Caption = str_UC_Admin_tool_sklad_KALKULACIJA_CIJENA_LISTA
            UltraToolbarsManager.Tools("tool_sklad_kalkulacija_cijena_list_all").SharedProps.Caption = str_UC_Admin_tool_sklad_KALKULACIJA_CIJENA_LISTA_ALL
            UltraToolbarsManager.Tools("tool_sklad_kalkulacija_cijena_upis").SharedProps.Caption = str_UC_Admin_tool_sklad_KALKULACIJA_CIJENA_UPIS
            ' The trenutno and povijest tools under both stanje_osnovno and stanje_detaljno read
            ' the same two fields, SKLADISTE_STANJE and SKLADISTE_POVIJEST. The osnovno and
            ' detaljno tools therefore show identical captions and differ only by key.
            UltraToolbarsManager.Tools("tool_sklad_stanje_osnovno_trenutno").SharedProps.Caption = str_UC_Admin_tool_sklad_SKLADISTE_STANJE
            UltraToolbarsManager.Tools("tool_sklad_stanje_osnovno_povijest").SharedProps.Caption = str_UC_Admin_tool_sklad_SKLADISTE_POVIJEST
            UltraToolbarsManager.Tools("tool_sklad_stanje_detaljno_trenutno").SharedProps.Caption = str_UC_Admin_tool_sklad_SKLADISTE_STANJE
            UltraToolbarsManager.Tools("tool_sklad_stanje_detaljno_povijest").SharedProps.Caption = str_UC_Admin_tool_sklad_SKLADISTE_POVIJEST
            UltraToolbarsManager.Tools("tool_sklad_izvjestaji_kartica_artikla").SharedProps.Caption = str_UC_Admin_tool_sklad_IZVJESTAJI_KARTICA_ARTIKLA
            UltraToolbarsManager.Tools("tool_sklad_izvjestaji_knjiga_popisa").SharedProps.Caption = str_UC_Admin_tool_sklad_KNJIGA_POPISA
            UltraToolbarsManager.Tools("tool_sklad_izvjestaji_RUC").SharedProps.Caption = str_UC_Admin_tool_sklad_RUC
            UltraToolbarsManager.Tools("tool_sklad_izvjestaji_zpc_za_artikal").SharedProps.Caption = str_UC_Admin_tool_sklad_ZPC_ZA_ARTIKAL
            UltraToolbarsManager.Tools("tool_sklad_izvjestaji_mat_dnevnik").SharedProps.Caption = str_UC_Admin_tool_sklad_IZVJESTAJI_MATERIJALNI_DNEVNIK
            UltraToolbarsManager.Tools("tool_sklad_narudzbenice_upis").SharedProps.Caption = str_UC_Admin_tool_sklad_NARUDZBENICE_UPIS
            UltraToolbarsManager.Tools("tool_sklad_narudzbenice_list").SharedProps.Caption = str_UC_Admin_tool_sklad_NARUDZBENICE_LISTA
            UltraToolbarsManager.Tools("tool_sklad_alati_neuskladeni_artikli").SharedProps.Caption = str_UC_Admin_tool_sklad_ALATI_NEUSKLADJENI_ARTIKLI
            UltraToolbarsManager.Tools("tool_sklad_alati_auto_ZPC").SharedProps.Caption = str_UC_Admin_tool_sklad_ALATI_ZPC_AUTO
            UltraToolbarsManager.Tools("tool_sklad_alati_analiza_skladista").SharedProps.Caption = str_UC_Admin_tool_sklad_ALATI_ANALIZA_SKLADISTA
            UltraToolbarsManager.Tools("tool_sklad_alati_analiza_knjpop_sklad").SharedProps.Caption = str_UC_Admin_tool_sklad_ALATI_ANALIZA_KNJIGA_POPISA_SKLADISTE
            UltraToolbarsManager.Tools("tool_sklad_alati_pocetno_stanje_arhiva").SharedProps.Caption = str_UC_Admin_tool_sklad_POCETNO_STANJE_ARHIVA
            UltraToolbarsManager.Tools("tool_manag_rac_uredivanje_storniranje").SharedProps.Caption = str_UC_Admin_tool_man_RACUN_STORNIRANJE
            UltraToolbarsManager.Tools("tool_manag_rac_uredivanje_izmjena_placanja").SharedProps.Caption = str_UC_Admin_tool_man_RACUN_IZMJENA_PLACANJA
            ' These tools mix fields from Module2 and Module7 through explicit qualification. Each
            ' qualifier must name the module where the field lives, or the project does not
            ' compile.
            UltraToolbarsManager.Tools("tool_manag_e_racuni_lista_bpos").SharedProps.Caption = Module2.str_UC_Admin_tool_man_E_RACUNI_PERIOD
            UltraToolbarsManager.Tools("tool_manag_e_racuni_lista_cekanje").SharedProps.Caption = Module2.str_UC_Admin_tool_man_E_RACUNI_CEKANJE
            UltraToolbarsManager.Tools("tool_manag_e_racuni_transracuni_tvrtka").SharedProps.Caption = Module7.str_UC_Admin_tool_man_E_RACUNI_TRANS_RACUNI_ZA_TVRTKE
            UltraToolbarsManager.Tools("tool_manag_e_racuni_posrednik").SharedProps.Caption = Module7.str_UC_Admin_tool_man_E_RACUNI_POSREDNIK
            UltraToolbarsManager.Tools("tool_manag_fisk_dostava_nepotpisanih_racuna").SharedProps.Caption = str_UC_Admin_tool_man_FISK_DOSTAVA_NEPOTPISANIH_RACUNA
            UltraToolbarsManager.Tools("tool_manag_fisk_dostava_odabranog_racuna").SharedProps.Caption = str_UC_Admin_tool_man_FISK_DOSTAVA_ODABRANOG_RACUNA
            UltraToolbarsManager.Tools("tool_manag_fisk_unos_paragon_brojeva").SharedProps.Caption = str_UC_Admin_tool_man_FISK_UNOS_PARAGON_BROJEVA
            UltraToolbarsManager.Tools("tool_manag_fisk_nap_dostava_nepotpisanih").SharedProps.Caption = str_UC_Admin_tool_man_FISK_DOSTAVA_NEPOTPISANIH_NAPOJNICA
            UltraToolbarsManager.Tools("tool_manag_fisk_nap_dostava_odabranog").SharedProps.Caption = str_UC_Admin_tool_man_FISK_DOSTAVA_ODABRANE_NAPOJNICE
            UltraToolbarsManager.Tools("tool_manag_ponude_work").SharedProps.Caption = str_UC_Admin_tool_man_PONUDE_WORK
            UltraToolbarsManager.Tools("tool_manag_ponude_artikli").SharedProps.Caption = str_UC_Admin_tool_man_PONUDE_ARTIKLI
            UltraToolbarsManager.Tools("tool_manag_ponude_lista").SharedProps.Caption = str_UC_Admin_tool_man_PONUDE_LISTA
            UltraToolbarsManager.Tools("tool_manag_napojnice_izdavanje").SharedProps.Caption = str_UC_Admin_tool_man_NAPOJNICE_IZDAVANJE
            ' From here on, service tools are grouped by key prefix (tool_ser_pod_ext_uredaji,
            ' tool_ser_pod_fisk, tool_ser_pod_email and so on), with the parent key listed before
            ' its children. Because every line is independent, this order only matters in that a
            ' throwing line cuts off everything after it.
            UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EXT_EXTERNAL_DEVICES
            UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_barcode").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EXT_BAR_CODE_CITAC
            UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_kartica_djelatnici").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EXT_KARTICE_DJELATNICI
            UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_display_kupac").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EXT_DISPLAY_KUPAC
            UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_vaga").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EXT_VAGA
            UltraToolbarsManager.Tools("tool_ser_pod_fisk").SharedProps.Caption = str_UC_Admin_tool_ser_POD_FIS
            UltraToolbarsManager.Tools("tool_ser_pod_fisk_postavke").SharedProps.Caption = str_UC_Admin_tool_ser_POD_FIS_PODESAVANJE
            UltraToolbarsManager.Tools("tool_ser_pod_fisk_certifikat").SharedProps.Caption = str_UC_Admin_tool_ser_POD_FIS_CERTIFIKAT
            UltraToolbarsManager.Tools("tool_ser_pod_fisk_certifikat_prod").SharedProps.Caption = str_UC_Admin_tool_ser_POD_FIS_POSLUZITELJSKI_CERTIFIKAT
            UltraToolbarsManager.Tools("tool_ser_pod_fisk_status").SharedProps.Caption = str_UC_Admin_tool_ser_POD_FIS_STATUS
            UltraToolbarsManager.Tools("tool_ser_pod_fisk_interni_akt").SharedProps.Caption = str_UC_Admin_tool_ser_POD_FIS_ISPIS_INTERNOG_AKTA
            UltraToolbarsManager.Tools("tool_ser_pod_email").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EMAIL
            UltraToolbarsManager.Tools("tool_ser_pod_email_recipients").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EMAIL_RECIPIENTS
            UltraToolbarsManager.Tools("tool_ser_pod_email_senders_prilagodeni").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EMAIL_SENDER_PRILAGODENI
            UltraToolbarsManager.Tools("tool_ser_pod_email_senders_predefined").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EMAIL_SENDER_PREDEFINED
            ' The three tool_ser_pod_email_senders_* tools each read a separate field, so their
            ' captions can be changed one at a time.
            UltraToolbarsManager.Tools("tool_ser_pod_email_senders_postavke_slanja").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EMAIL_SENDER_POSTAVKE_SLANJA
            UltraToolbarsManager.Tools("tool_ser_pod_email_text").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EMAIL_TEXT
            UltraToolbarsManager.Tools("tool_ser_auto_zadaci_sys_popust").SharedProps.Caption = str_UC_Admin_tool_ser_AUTO_SISTEMSKI_POPUST
            UltraToolbarsManager.Tools("tool_ser_auto_zadaci_zamjena_artikala").SharedProps.Caption = str_UC_Admin_tool_ser_AUTO_ZAMJENA_ARTIKALA
            UltraToolbarsManager.Tools("tool_ser_pod_ispisa").SharedProps.Caption = str_UC_Admin_tool_ser_POD_ISPIS
            UltraToolbarsManager.Tools("tool_ser_pod_ispisa_izgled_racuna").SharedProps.Caption = str_UC_Admin_tool_ser_POD_ISPIS_IZGLED_RACUNA
            UltraToolbarsManager.Tools("tool_ser_pod_ispisa_izgled_ponude").SharedProps.Caption = str_UC_Admin_tool_ser_POD_ISPIS_IZGLED_PONUDE
            UltraToolbarsManager.Tools("tool_ser_pod_ispisa_opcije_ispisa").SharedProps.Caption = str_UC_Admin_tool_ser_POD_ISPIS_OPCIJE
            UltraToolbarsManager.Tools("tool_ser_pod_ispisa_printer").SharedProps.Caption = str_UC_Admin_tool_ser_POD_ISPIS_PRINTER
            UltraToolbarsManager.Tools("tool_ser_pod_ispisa_logo_tvrtke").SharedProps.Caption = str_UC_Admin_tool_ser_POD_ISPIS_LOGO
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_gocrypto").SharedProps.Caption = str_UC_Admin_tool_ser_EXTERNI_SUSTAVI_GOCRYPTO
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_solvevo").SharedProps.Caption = str_UC_Admin_tool_ser_EXTERNI_SUSTAVI_SOLVEVO
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_qrkod_cjenik").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI_QR_KOD_CJENIK
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun").SharedProps.Caption = str_UC_Admin_tool_ser_EXTERNI_SUSTAVI_E_RACUN
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_mojeracun").SharedProps.Caption = str_UC_Admin_tool_ser_EXTERNI_SUSTAVI_MOJ_E_RACUN
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_eposlovanje").SharedProps.Caption = str_UC_Admin_tool_ser_EXTERNI_SUSTAVI_EPOSLOVANJE
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_ieracun").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI_IE_RACUNI
            ' In the tool_ser_pod_ext_sustavi_eracun group, only this line is qualified with
            ' Module7; its neighbours are unqualified. Moving fields between modules therefore
            ' means checking each line of this kind on its own.
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_posrednik").SharedProps.Caption = Module7.str_UC_Admin_tool_ser_EXTERNI_SUSTAVI_E_RACUN_POSREDNIK
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_podesavanje").SharedProps.Caption = str_UC_Admin_tool_ser_EXTERNI_SUSTAVI_E_RACUN_POSTAVKE
            UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice").SharedProps.Caption = str_UC_Admin_tool_ser_EXT_KARTICE
            UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice_m2pay").SharedProps.Caption = str_UC_Admin_tool_ser_EXT_KARTICE_M2PAY
            UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice_m2pay_rad").SharedProps.Caption = str_UC_Admin_tool_ser_EXT_KARTICE_M2PAY_RAD
            UltraToolbarsManager.Tools("tool_ser_pod_ext_izvjestaji").SharedProps.Caption = str_UC_Admin_tool_ser_EXT_IZVJESTAJI
            UltraToolbarsManager.Tools("tool_ser_pod_ext_izvjestaji_kartice_m2pay").SharedProps.Caption = str_UC_Admin_tool_ser_EXT_IZVJESTAJI_KARTICE_M2PAY
            UltraToolbarsManager.Tools("tool_ser_pod_ext_knjigovodstvo").SharedProps.Caption = str_UC_Admin_tool_ser_KNJIGOVODSTVO
            UltraToolbarsManager.Tools("tool_ser_pod_ext_knjigovodstvo_izvjestaji").SharedProps.Caption = str_UC_Admin_tool_ser_KNJIGOVODSTVO_IZVJESTAJI
            UltraToolbarsManager.Tools("tool_ser_pod_ext_funkcije").SharedProps.Caption = str_UC_Admin_tool_ser_EXTERNE_FUNKCIJE
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_solsato").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI_SOLSATO
            UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_calvatec").SharedProps.Caption = str_UC_Admin_tool_ser_POD_EXT_EXTERNI_SUSTAVI_CALVATEC
            UltraToolbarsManager.Tools("tool_ser_pod_dod").SharedProps.Caption = str_UC_Admin_tool_ser_POD_DOD
            UltraToolbarsManager.Tools("tool_ser_pod_dod_radno_vrijeme").SharedProps.Caption = str_UC_Admin_tool_ser_POD_DOD_RADNO_VRIJEME
            ' Each tool_ser_pod_dod_* tool reads its own field; none reuses a field from an
            ' earlier block.
            UltraToolbarsManager.Tools("tool_ser_pod_dod_skins").SharedProps.Caption = str_UC_Admin_tool_ser_POD_DOD_SKINS
            UltraToolbarsManager.Tools("tool_ser_pod_dod_prilagodene_opcije").SharedProps.Caption = str_UC_Admin_tool_ser_POD_DOD_CUSTOM_OPTIONS
            UltraToolbarsManager.Tools("tool_ser_pod_dod_AutoPorez").SharedProps.Caption = str_UC_Admin_tool_ser_POD_DOD_AUTO_POREZ
            UltraToolbarsManager.Tools("tool_ser_pod_dod_auto_tasks").SharedProps.Caption = str_UC_Admin_tool_ser_POD_DOD_AUTO_TASKS
            UltraToolbarsManager.Tools("tool_ser_pod_dod_naljepnice").SharedProps.Caption = str_UC_Admin_tool_ser_POD_DOD_NALJEPNICE
            UltraToolbarsManager.Tools("tool_ser_pod_dod_kasa").SharedProps.Caption = str_UC_Admin_tool_ser_POD_DOD_KASA
            ' Qualified with Module1, like the two tool_osn_artikli_* lines at the top of the
            ' toolbar section. All other fields in this group are unqualified.
            UltraToolbarsManager.Tools("tool_ser_pod_dod_pred_nap_artikli").SharedProps.Caption = Module1.str_UC_Admin_tool_ser_POD_DOD_PREDEF_NAPOMENE_ARTIKLI
            UltraToolbarsManager.Tools("tool_ser_pod_dod_pred_nap_racun").SharedProps.Caption = Module1.str_UC_Admin_tool_ser_POD_DOD_PREDEF_NAPOMENE_RACUN
            UltraToolbarsManager.Tools("tool_ser_pod_rada").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA
            UltraToolbarsManager.Tools("tool_ser_pod_rada_prava_djelatnik").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_DJELATNIK
            UltraToolbarsManager.Tools("tool_ser_pod_rada_prava_voditelj").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_VODITELJ
            UltraToolbarsManager.Tools("tool_ser_pod_rada_osnovno").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_PRAVA_OSNOVNO
            UltraToolbarsManager.Tools("tool_ser_pod_rada_racuni").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_RACUNI
            UltraToolbarsManager.Tools("tool_ser_pod_rada_ponude").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_PONUDE
            UltraToolbarsManager.Tools("tool_ser_pod_rada_napojnice").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_NAPOJNICE
            UltraToolbarsManager.Tools("tool_ser_pod_rada_tablica_racun").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_TABLICA_ZA_RACUN
            UltraToolbarsManager.Tools("tool_ser_pod_sys").SharedProps.Caption = str_UC_Admin_tool_ser_POD_SYS
            UltraToolbarsManager.Tools("tool_ser_pod_sys_osnovno").SharedProps.Caption = str_UC_Admin_tool_ser_POD_SYS_OSNOVNO
            ' The tool_ser_dbase_* tools are separate from udd_ser_baza_podataka above, which
            ' reads str_UC_Admin_tool_ser_DBASE; none of these six lines reuses that field.
            UltraToolbarsManager.Tools("tool_ser_dbase_info").SharedProps.Caption = str_UC_Admin_tool_ser_DBASE_INFO
            UltraToolbarsManager.Tools("tool_ser_dbase_backup_mdf").SharedProps.Caption = str_UC_Admin_tool_ser_DBASE_MDF_BACKUP
            UltraToolbarsManager.Tools("tool_ser_dbase_backup_csv").SharedProps.Caption = str_UC_Admin_tool_ser_DBASE_CSV_BACKUP
            UltraToolbarsManager.Tools("tool_ser_dbase_reindex").SharedProps.Caption = str_UC_Admin_tool_ser_DBASE_REINDEX
            UltraToolbarsManager.Tools("tool_ser_dbase_update").SharedProps.Caption = str_UC_Admin_tool_ser_DBASE_UPDATE
            UltraToolbarsManager.Tools("tool_ser_dbase_service").SharedProps.Caption = str_UC_Admin_tool_ser_DBASE_SERVICE
            UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_TOUCH_GRUPE
            UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_main").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_TOUCH_GRUPE_ARTIKLI_MAIN
            UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_top").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_TOUCH_GRUPE_ARTIKLI_TOP
            UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_font").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_TOUCH_GRUPE_ARTIKLI_FONT
            UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_Filtrirana_touch_grupa").SharedProps.Caption = str_UC_Admin_tool_ser_POD_RADA_TOUCH_GRUPE_FILTRIRANA_TOUCH_GRUPA
            UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena").SharedProps.Caption = str_UC_Admin_tool_ser_POD_NIVO_CIJENA
            UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena_nazivi").SharedProps.Caption = str_UC_Admin_tool_ser_POD_NIVO_CIJENA_NAZIVI
            UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena_postavke").SharedProps.Caption = str_UC_Admin_tool_ser_POD_NIVO_CIJENA_POSTAVKE
            ' The tool_ser_info_* group ends the list. A caption added after these lines for a new
            ' tool would be the last one set, and it is skipped whenever any earlier line throws.
            UltraToolbarsManager.Tools("tool_ser_info_licenca_main").SharedProps.Caption = str_UC_Admin_tool_ser_SER_LICENCA_MAIN
            UltraToolbarsManager.Tools("tool_ser_info_licenca_work").SharedProps.Caption = str_UC_Admin_tool_ser_SER_LICENCA_WORK
            UltraToolbarsManager.Tools("tool_ser_info_O_Programu").SharedProps.Caption = str_UC_Admin_tool_ser_O_PROGRAMU
            UltraToolbarsManager.Tools("tool_ser_info_EULA").SharedProps.Caption = str_UC_Admin_tool_ser_UVJETI_KORISTENJA
            ' This key sits in the info group but reads a field carrying the POD_DOD prefix, so
            ' search by the field name rather than by the group when tracing this caption.
            UltraToolbarsManager.Tools("tool_ser_info_azuriranje").SharedProps.Caption = str_UC_Admin_tool_ser_POD_DOD_AZURIRANJE
            UltraToolbarsManager.Tools("tool_ser_info_Kalendar").SharedProps.Caption = str_UC_Admin_tool_ser_KALENDAR
            UltraToolbarsManager.Tools("tool_ser_info_Kalkulator").SharedProps.Caption = str_UC_Admin_tool_ser_KALKULATOR


        Catch ex As Exception
            ' Control reaches here on the first exception from any line above. The log entry is
            ' code 90102, a line break and ex.ToString, which includes the exception type, message
            ' and stack trace, so the failing line can be located. The exception is not rethrown:
            ' the method returns normally, the caller cannot tell that captions are missing, and
            ' controls not yet reached keep their previous text.
            mod_log_ErrorFileWrite("90102" & vbNewLine & ex.ToString)
        End Try


    End Sub


End Class
