Imports Microsoft.Reporting
Imports Microsoft.Reporting.WinForms

Imports BluePOSM.BLL
Imports BluePOSM.BLL.MODEL
Imports BluePOSM.mod_CONSTANTS

Partial Module mod_REPORT_A4

    ''' <summary>
    ''' The value ends with a dot so a report name can be appended directly after it.
    ''' </summary>
    Private ReportPath_ProjectName As String = "BluePOSM."

    ''' <summary>
    ''' Public and module-level, so one value is shared by everything in the process that prints. It
    ''' is empty until something assigns it.
    ''' </summary>
    Public var_Print_SYSTEM_NAME As String = ""

#Region "BASE"

    ''' <summary>
    ''' Fills the given LocalReport with the data and layout for one print index. PrintObj must be
    ''' the exact type that index expects. The caller learns of no failure: every error is caught
    ''' and only logged below.
    ''' </summary>
    Public Sub CreateLocalReport(ByRef myReport As LocalReport, ByVal PrintObj As Object, ByVal Var_PrintIndex As mod_CONSTANTS.Enum_PrintIndex)

        ' The Try opens before the Select, so two kinds of error reach the one Catch below: a
        ' failed conversion in any Case, and any exception thrown inside a fill routine. The Sub
        ' returns normally in both cases. The caller cannot tell a filled report from an untouched
        ' or half-filled one.
        Try
            ' An index with no Case here does nothing. The report is left as the caller passed it,
            ' and nothing is logged.
            Select Case Var_PrintIndex

                ' Each Case compares Var_PrintIndex by equality, and no index value is listed in
                ' more than one Case. Reordering the Cases therefore never changes which routine
                ' runs; only adding or removing a Case does.
                Case Enum_PrintIndex.PRINT_OSNOVNO_LISTA_ARTIKALA
                    ' Each Case converts PrintObj from Object to the index's own type. A
                    ' mismatched object throws InvalidCastException, which ends in the log below.
                    ' If PrintObj is Nothing, the conversion succeeds and the fill routine
                    ' receives Nothing.
                    Dim _art_List As cls_osn_ARTIKAL_List = PrintObj
                    ' myReport is handed on as received. This Sub takes it ByRef, so if a fill
                    ' routine also takes it ByRef and assigns a new LocalReport, the caller's own
                    ' variable is replaced as well.
                    CreateListReport_OSNOVNO_ARTIKLI(myReport, _art_List)
                ' Each Case assigns the Object parameter to a typed local with no CType or
                ' DirectCast. This compiles only while Option Strict is Off. Switching it on means
                ' writing an explicit conversion in every Case.
                Case Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DJELATNIKA
                    Dim _djel_List As cls_osn_DJELATNIK_List = PrintObj
                    CreateListReport_OSNOVNO_DJELATNICI(myReport, _djel_List)
                ' Like the other OSNOVNO indices above and below, this one wants a _List class,
                ' not a single item. An instance of a class derived from the declared type also
                ' passes the conversion.
                Case Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DOBAVLJACA
                    Dim _dob_List As cls_osn_DOBAVLJAC_List = PrintObj
                    CreateListReport_OSNOVNO_DOBAVLJACI(myReport, _dob_List)
                Case Enum_PrintIndex.PRINT_OSNOVNO_LISTA_TVRTKI
                    Dim _tvrtka_List As cls_osn_TVRTKA_List = PrintObj
                    CreateListReport_OSNOVNO_TVRTKE(myReport, _tvrtka_List)

                ' From here through the NAPOJNICE reports, each financial index declares its own
                ' class, and no two of these Cases share a class. An object built for one of them
                ' fails the conversion in another, unless its runtime type derives from that other
                ' class.
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_OSNOVNO
                    Dim _Izvj_Osn As cls_izvj_Fin_OSNOVNO = PrintObj
                    CreateListReport_IZVJ_FIN_OSNOVNO(myReport, _Izvj_Osn)
                ' The PLACANJA variants of DJELATNICI, VRSTE and KASE each have a class separate
                ' from their plain variant. Sharing the base name does not let one object serve
                ' both indices.
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA
                    Dim _Izvj_Djel As cls_izvj_Fin_DJELATNICI = PrintObj
                    CreateListReport_IZVJ_FIN_PO_DJELATNICIMA(myReport, _Izvj_Djel)
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA_PLACANJA
                    Dim _Izvj_Djel_Plac As cls_izvj_Fin_DJELATNICI_PLACANJA = PrintObj
                    CreateListReport_IZVJ_FIN_PO_DJELATNICIMA_PLACANJA(myReport, _Izvj_Djel_Plac)
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_PO_GRUPAMA_ARTIKALA
                    Dim _Izvj_Grp_Art As cls_izvj_Fin_GRUPE_ARTIKALA = PrintObj
                    CreateListReport_IZVJ_FIN_PO_GRUPAMA_ARTIKALA(myReport, _Izvj_Grp_Art)
                ' The class for this index is the KATEGORIJE_POREZI one, and its name does not
                ' follow the index name. Take the type from this line, not from the wording of the
                ' index.
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA
                    Dim _Izvj_Kat_Art As cls_izvj_Fin_KATEGORIJE_POREZI = PrintObj
                    CreateListReport_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA(myReport, _Izvj_Kat_Art)
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA
                    Dim _Izvj_Vrs_Plac As cls_izvj_Fin_VRSTE_PLACANJA = PrintObj
                    CreateListReport_IZVJ_FIN_PO_VRSTAMA_PLACANJA(myReport, _Izvj_Vrs_Plac)
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA_POREZI
                    Dim _Izvj_Vrs_Plac_Por As cls_izvj_Fin_VRSTE_PLACANJA_POREZI = PrintObj
                    CreateListReport_IZVJ_FIN_PO_VRSTAMA_PLACANJA_POREZI(myReport, _Izvj_Vrs_Plac_Por)
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA
                    Dim _Izvj_Kase As cls_izvj_Fin_KASE = PrintObj
                    CreateListReport_IZVJ_FIN_PO_KASAMA(myReport, _Izvj_Kase)
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA_PLACANJA
                    Dim _Izvj_Kase_plac As cls_izvj_Fin_KASE_PLACANJA = PrintObj
                    CreateListReport_IZVJ_FIN_PO_KASAMA_PLACANJA(myReport, _Izvj_Kase_plac)

                ' The three NAPOJNICE reports follow the same pattern as the financial indices
                ' above: one index, one class, one fill routine. The blank line before them has no
                ' effect on the Select.
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_NAPOJNICE
                    Dim _Izvj_Napojnice As cls_izvj_Fin_NAPOJNICE = PrintObj
                    CreateListReport_IZVJ_FIN_NAPOJNICE(myReport, _Izvj_Napojnice)
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_NAPOJNICE_DJELATNIK
                    Dim _Izvj_Napojnice_Djel As cls_izvj_Fin_DJELATNIK_NAPOJNICE = PrintObj
                    CreateListReport_IZVJ_FIN_NAPOJNICE_DJELATNIK(myReport, _Izvj_Napojnice_Djel)
                Case Enum_PrintIndex.PRINT_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO
                    Dim _Izvj_Promet_Napojnice As cls_izvj_Fin_PROMET_I_NAPOJNICE = PrintObj
                    CreateListReport_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO(myReport, _Izvj_Promet_Napojnice)

                ' The sold-items indices take four separate classes: Osnovno, Po_Grupama,
                ' Po_PDV_Grupama and Po_Grupi. POSEBNO takes a fifth. Only Osnovno is shared with
                ' another index, the top-list Case further down.
                Case Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI
                    Dim _Izvj_Mat_Prod_Art As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno = PrintObj
                    CreateListReport_IZVJ_MAT_PRODANI_ARTIKLI(myReport, _Izvj_Mat_Prod_Art)
                Case Enum_PrintIndex.PRINT_IZVJ_MAT_POSEBNO_IZVJESCE
                    Dim _Izvj_Mat_POS As cls_izvj_Mat_POSEBNO = PrintObj
                    CreateListReport_IZVJ_MAT_POSEBNO_IZVJESCE(myReport, _Izvj_Mat_POS)
                Case Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA
                    Dim _Izvj_Mat_Prod_Art_Grp As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama = PrintObj
                    CreateListReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA(myReport, _Izvj_Mat_Prod_Art_Grp)
                Case Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA
                    Dim _Izvj_Mat_Prod_Art_PDV_Grp As cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama = PrintObj
                    CreateListReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA(myReport, _Izvj_Mat_Prod_Art_PDV_Grp)
                ' PO_GRUPI and PO_GRUPAMA differ by one word and use different classes. Handing
                ' the object meant for one to the other is a conversion error that ends only in
                ' the log.
                Case Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPI
                    Dim _Izvj_Mat_Prod_Art_GRp As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi = PrintObj
                    CreateListReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPI(myReport, _Izvj_Mat_Prod_Art_GRp)

                Case Enum_PrintIndex.PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA
                    ' Uses the same data class as PRINT_IZVJ_MAT_PRODANI_ARTIKLI but a different
                    ' fill routine. The same object can therefore be printed either way, and
                    ' swapping these two indices gives no cast error.
                    Dim _Izvj_Pos_Top_Art As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno = PrintObj
                    CreateListReport_IZVJ_POS_TOP_LISTA_ARTIKALA(myReport, _Izvj_Pos_Top_Art)

                ' This index and POPUSTI take cls_izvj_Rest_ classes. The DNEVNI_PROMET indices
                ' after them take cls_izvj_List_ classes. The prefix must match the declaration on
                ' each line exactly.
                Case Enum_PrintIndex.PRINT_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA
                    Dim _Izvj_Prodaja_art As cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA = PrintObj
                    CreateListReport_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA(myReport, _Izvj_Prodaja_art)
                Case Enum_PrintIndex.PRINT_IZVJ_POPUSTI
                    Dim _Izvj_POPUSTI As cls_izvj_Rest_POPUSTI_IZVJESTAJ = PrintObj
                    CreateListReport_IZVJ_POPUSTI(myReport, _Izvj_POPUSTI)
                ' The four DNEVNI_PROMET indices carry the suffixes Osnovno, Porezi, Placanja and
                ' Placanja_Porezi. Each has its own class and its own fill routine, and none
                ' shares its class with any other Case.
                Case Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO
                    Dim _Izvj_Dnevni_Promet_Po_Danima_Osn As cls_izvj_List_DNEVNI_PROMETI_Osnovno = PrintObj
                    CreateListReport_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO(myReport, _Izvj_Dnevni_Promet_Po_Danima_Osn)
                Case Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA
                    Dim _Izvj_Dnevni_Promet_Po_Danima_Porezi As cls_izvj_List_DNEVNI_PROMETI_Porezi = PrintObj
                    CreateListReport_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA(myReport, _Izvj_Dnevni_Promet_Po_Danima_Porezi)
                Case Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA
                    Dim _Izvj_Dnevni_Promet_Po_Danima_Placanja As cls_izvj_List_DNEVNI_PROMETI_Placanja = PrintObj
                    CreateListReport_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA(myReport, _Izvj_Dnevni_Promet_Po_Danima_Placanja)
                Case Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA
                    Dim _Izvj_Dnevni_Promet_Po_Danima_Placanja_Porezi As cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi = PrintObj
                    CreateListReport_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA(myReport, _Izvj_Dnevni_Promet_Po_Danima_Placanja_Porezi)
                ' The index name says PROMET, but the class it needs says PRODAJA
                ' (cls_izvj_Rest_PRODAJA_PO_MJESECIMA). The class here is the one to build.
                Case Enum_PrintIndex.PRINT_IZVJ_PROMET_PO_MJESECIMA
                    Dim _Izvj_Promet_Mjesec As cls_izvj_Rest_PRODAJA_PO_MJESECIMA = PrintObj
                    CreateListReport_IZVJ_PROMET_PO_MJESECIMA(myReport, _Izvj_Promet_Mjesec)

                ' This Case also takes a cls_izvj_Rest_ class. It stands alone: no other index
                ' accepts cls_izvj_Rest_PRODAJA_PO_SATIMA.
                Case Enum_PrintIndex.PRINT_IZVJ_PRODAJA_PO_SATIMA
                    Dim _Izvj_Prodaja_Sati As cls_izvj_Rest_PRODAJA_PO_SATIMA = PrintObj
                    CreateListReport_IZVJ_PRODAJA_PO_SATIMA(myReport, _Izvj_Prodaja_Sati)

                ' The two KNJIGA indices pair ULAZNIH with RACUNI_ULAZNI and IZLAZNIH with
                ' RACUNI_IZLAZNI. Their classes are distinct, so swapping the two objects fails
                ' the conversion.
                Case Enum_PrintIndex.PRINT_IZVJ_KNJIGA_ULAZNIH_RACUNA
                    Dim _Izvj_Knj_ul As cls_izvj_Knjiga_RACUNI_ULAZNI = PrintObj
                    CreateListReport_IZVJ_KNJIGA_ULAZNIH_RACUNA(myReport, _Izvj_Knj_ul)
                Case Enum_PrintIndex.PRINT_IZVJ_KNJIGA_IZLAZNIH_RACUNA
                    Dim _Izvj_Knj_izl As cls_izvj_Knjiga_RACUNI_IZLAZNI = PrintObj
                    CreateListReport_IZVJ_KNJIGA_IZLAZNIH_RACUNA(myReport, _Izvj_Knj_izl)

                ' Every PREGLEDI list index from here through the fiscal ones takes its own
                ' cls_preg_Racuni_..._List class. In the class names, the fiscal ones use FISK
                ' where the index says FISKALIZACIJA.
                Case Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA
                    Dim _Preg_Lista_Posebna As cls_preg_Racuni_POSEBNA_List = PrintObj
                    CreateListReport_PREGLEDI_LISTA_RACUNA_POSEBNA(myReport, _Preg_Lista_Posebna)
                ' ZA_TVRTKE wants cls_preg_Racuni_TVRTKE_List, while ZA_POJEDINE_TVRTKE below
                ' wants cls_preg_Racuni_TVRTKA_List. The class names differ only in their last
                ' letter.
                Case Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_TVRTKE
                    Dim _Preg_Lista_Tvrtke As cls_preg_Racuni_TVRTKE_List = PrintObj
                    CreateListReport_PREGLEDI_LISTA_RACUNA_ZA_TVRTKE(myReport, _Preg_Lista_Tvrtke)
                Case Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_KREDITNE_KARTICE
                    Dim _Preg_Lista_Kartice As cls_preg_Racuni_KARTICE_List = PrintObj
                    CreateListReport_PREGLEDI_LISTA_RACUNA_ZA_KREDITNE_KARTICE(myReport, _Preg_Lista_Kartice)
                Case Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_NACIN_PLACANJA
                    Dim _Preg_Lista_Vrsta_placanja As cls_preg_Racuni_VRSTA_PLACANJA_List = PrintObj
                    CreateListReport_PREGLEDI_LISTA_RACUNA_ZA_NACIN_PLACANJA(myReport, _Preg_Lista_Vrsta_placanja)
                Case Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_POJEDINE_TVRTKE
                    Dim _Preg_Lista_Tvrtka As cls_preg_Racuni_TVRTKA_List = PrintObj
                    CreateListReport_PREGLEDI_LISTA_RACUNA_ZA_POJEDINE_TVRTKE(myReport, _Preg_Lista_Tvrtka)
                Case Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_STORNO
                    Dim _Preg_Lista_STORNO As cls_preg_Racuni_STORNO_List = PrintObj
                    CreateListReport_PREGLEDI_LISTA_RACUNA_STORNO(myReport, _Preg_Lista_STORNO)
                Case Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DNEVNA_LISTA
                    Dim _Preg_Lista_DNEVNA As cls_preg_Racuni_DNEVNA_List = PrintObj
                    CreateListReport_PREGLEDI_LISTA_RACUNA_DNEVNA_LISTA(myReport, _Preg_Lista_DNEVNA)
                Case Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO
                    Dim _Preg_Lista_DETALJNA As cls_preg_Racuni_DETALJNA_List = PrintObj
                    CreateListReport_PREGLEDI_LISTA_RACUNA_DETALJNO(myReport, _Preg_Lista_DETALJNA)
                Case Enum_PrintIndex.PRINT_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI
                    Dim _Preg_Fisk_Nepotpisani As cls_preg_Racuni_FISK_NEPOTPISANI_List = PrintObj
                    CreateListReport_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI(myReport, _Preg_Fisk_Nepotpisani)
                Case Enum_PrintIndex.PRINT_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI
                    Dim _Preg_Fisk_Paragon As cls_preg_Racuni_FISK_PARAGON_List = PrintObj
                    CreateListReport_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI(myReport, _Preg_Fisk_Paragon)
                Case Enum_PrintIndex.PRINT_PREGLEDI_FISKALIZACIJA_NAKNADNO_POTPISANI_RACUNI
                    Dim _Preg_Fisk_Naknadno_Potpisani As cls_preg_Racuni_FISK_NAKNADNO_POTPISANI_List = PrintObj
                    CreateListReport_PREGLEDI_FISKALIZACIJA_NAKNADNO_POTPISANI_RACUNI(myReport, _Preg_Fisk_Naknadno_Potpisani)

                ' Both indices take this same path. The index itself is not passed on, so the
                ' routine cannot tell the two apart, and both print alike from here.
                Case Enum_PrintIndex.PRINT_PREGLEDI_RACUN, Enum_PrintIndex.PRINT_PREGLEDI_RACUN_FOR_ERACUN
                    ' Unlike the PREGLEDI list indices above, this Case wants a single
                    ' cls_main_RACUN, not a list class.
                    Dim _Racun As cls_main_RACUN = PrintObj
                    CreateListReport_PREGLEDI_RACUN(myReport, _Racun)

                ' The routine called here is named START_LOG, while the index and its class use
                ' POKRETANJE_PROGRAMA. A search by one name will not find the other.
                Case Enum_PrintIndex.PRINT_MANAG_POKRETANJE_PROGRAMA
                    Dim _Log As cls_ser_POKRETANJE_PROGRAMA = PrintObj
                    CreateListReport_MANAG_START_LOG(myReport, _Log)

                ' A single offer item, unlike PRINT_MANAG_PONUDA_LIST, which needs the list type.
                ' Passing the wrong one of the two fails the cast and is only logged.
                Case Enum_PrintIndex.PRINT_MANAG_PONUDA
                    Dim _Ponuda As cls_man_PONUDA_Item = PrintObj
                    CreateListReport_MANAG_PONUDA(myReport, _Ponuda)

                ' This Case is the list counterpart of the single-item Case above. It routes to a
                ' routine ending in PONUDA_LISTA rather than PONUDA_LIST.
                Case Enum_PrintIndex.PRINT_MANAG_PONUDA_LIST
                    Dim _Ponuda_List As cls_man_PONUDA_List = PrintObj
                    CreateListReport_MANAG_PONUDA_LISTA(myReport, _Ponuda_List)

                ' This index takes cls_man_PONUDA_Izvj_Prodani_Artikli. That is neither the item
                ' class nor the list class used by the two PONUDA Cases above.
                Case Enum_PrintIndex.PRINT_MANAG_PONUDA_PRODANI_ARTIKLI
                    Dim _Ponuda_Izvje As cls_man_PONUDA_Izvj_Prodani_Artikli = PrintObj
                    CreateListReport_MANAG_PONUDA_PRODANI_ARTIKLI(myReport, _Ponuda_Izvje)

                ' The four warehouse documents each need their single-item class. The matching
                ' LISTA_ indices further down need the list classes instead.
                Case Enum_PrintIndex.PRINT_SKLADISTE_PRIMKA
                    Dim _Primka As cls_sklad_PRIMKA_Item = PrintObj
                    CreateListReport_SKLADISTE_PRIMKA(myReport, _Primka)

                Case Enum_PrintIndex.PRINT_SKLADISTE_IZDATNICA
                    Dim _Izdatnica As cls_sklad_IZDATNICA_Item = PrintObj
                    CreateListReport_SKLADISTE_IZDATNICA(myReport, _Izdatnica)

                Case Enum_PrintIndex.PRINT_SKLADISTE_INVENTURA
                    Dim _Inventura As cls_sklad_INVENTURA_Item = PrintObj
                    CreateListReport_SKLADISTE_INVENTURA(myReport, _Inventura)

                Case Enum_PrintIndex.PRINT_SKLADISTE_ZPC
                    ' The local is named _Release but holds cls_sklad_ZPC_Item. The name has no
                    ' effect outside this Case.
                    Dim _Release As cls_sklad_ZPC_Item = PrintObj
                    CreateListReport_SKLADISTE_ZPC(myReport, _Release)

                Case Enum_PrintIndex.PRINT_SKLADISTE_LISTA_PRIMKI
                    Dim _Primka_List As cls_sklad_PRIMKA_List = PrintObj
                    CreateListReport_SKLADISTE_LISTA_PRIMKI(myReport, _Primka_List)

                Case Enum_PrintIndex.PRINT_SKLADISTE_LISTA_IZDATNICA
                    Dim _Izdatnica_List As cls_sklad_IZDATNICA_List = PrintObj
                    CreateListReport_SKLADISTE_LISTA_IZDATNICA(myReport, _Izdatnica_List)

                Case Enum_PrintIndex.PRINT_SKLADISTE_LISTA_INVENTURA
                    Dim _Inventura_List As cls_sklad_INVENTURA_List = PrintObj
                    CreateListReport_SKLADISTE_LISTA_INVENTURA(myReport, _Inventura_List)

                Case Enum_PrintIndex.PRINT_SKLADISTE_LISTA_ZPC
                    ' Here too, _Release_List holds the ZPC list class. Only the declared type
                    ' matters for the conversion.
                    Dim _Release_List As cls_sklad_ZPC_List = PrintObj
                    CreateListReport_SKLADISTE_LISTA_ZPC(myReport, _Release_List)

                ' Kartica_Artikla, Materijalni_Dnevnik, Stanje_Detaljno, Stanje_Osnovno,
                ' Knjiga_Popisa and Ruc are REPORT_ classes, and each serves exactly one index in
                ' this Select.
                Case Enum_PrintIndex.PRINT_SKLADISTE_KARTICA_ARTIKLA
                    Dim _Report_Kartica As cls_sklad_REPORT_Kartica_Artikla = PrintObj
                    CreateListReport_SKLADISTE_KARTICA_ARTIKLA(myReport, _Report_Kartica)

                Case Enum_PrintIndex.PRINT_SKLADISTE_MATERIJALNI_DNEVNIK
                    Dim _Report_Materijalni_Dnevnik As cls_sklad_REPORT_Materijalni_Dnevnik = PrintObj
                    CreateListReport_SKLADISTE_MATERIJALNI_DNEVNIK(myReport, _Report_Materijalni_Dnevnik)

                Case Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_DETALJNO
                    Dim _Report_Stanje_Detaljno As cls_sklad_REPORT_Stanje_Detaljno = PrintObj
                    CreateListReport_SKLADISTE_STANJE_NA_DAN_DETALJNO(myReport, _Report_Stanje_Detaljno)

                ' STANJE_NA_DAN OSNOVNO and DETALJNO take different REPORT_ classes. An object
                ' prepared for the detailed report cannot print the basic one.
                Case Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_OSNOVNO
                    Dim _Report_Stanje_Osnovno As cls_sklad_REPORT_Stanje_Osnovno = PrintObj
                    CreateListReport_SKLADISTE_STANJE_NA_DAN_OSNOVNO(myReport, _Report_Stanje_Osnovno)

                Case Enum_PrintIndex.PRINT_SKLADISTE_KNJIGA_POPISA
                    Dim _Report_Knjiga_Popisa As cls_sklad_REPORT_Knjiga_Popisa = PrintObj
                    CreateListReport_SKLADISTE_KNJIGA_POPISA(myReport, _Report_Knjiga_Popisa)

                ' POCETNO_STANJE sits among the REPORT_ classes, but it takes
                ' cls_sklad_POCETNO_STANJE_List, a list class.
                Case Enum_PrintIndex.PRINT_SKLADISTE_POCETNO_STANJE
                    Dim _Report_Pocetno_Stanje As cls_sklad_POCETNO_STANJE_List = PrintObj
                    CreateListReport_SKLADISTE_POCETNO_STANJE(myReport, _Report_Pocetno_Stanje)

                ' This index takes a cls_sklad_SERVIS_ class rather than a REPORT_ or list one,
                ' even though it sits among the warehouse reports.
                Case Enum_PrintIndex.PRINT_SKLADISTE_ZPC_ZA_ARTIKAL
                    Dim _ZPC_Za_Artikal As cls_sklad_SERVIS_Zpc_Za_Artikal = PrintObj
                    CreateListReport_SKLADISTE_ZPC_ZA_ARTIKAL(myReport, _ZPC_Za_Artikal)

                Case Enum_PrintIndex.PRINT_SKLADISTE_RUC
                    Dim _Report_Ruc As cls_sklad_REPORT_Ruc = PrintObj
                    CreateListReport_SKLADISTE_RUC(myReport, _Report_Ruc)

                ' The SERVIS indices call routines spelled SERVICE_. Searching for the routine by
                ' the index name will not find it.
                Case Enum_PrintIndex.PRINT_SERVIS_ACTIVITY_LOG
                    Dim _ACTIVITY_LOG As cls_ser_POVIJEST_AKTIVNOSTI_List = PrintObj
                    CreateListReport_SERVICE_ACTIVITY_LOG(myReport, _ACTIVITY_LOG)

                Case Enum_PrintIndex.PRINT_SERVIS_FISKALIZACIJA_INTERNI_AKT
                    Dim _Interni_Akt As cls_fis_INTERNI_AKT = PrintObj
                    CreateListReport_SERVICE_FISKALIZACIJA_INTERNI_AKT(myReport, _Interni_Akt)

                ' This REST index takes an osn_ list class, cls_osn_ARTIKAL_KPD_List, not a
                ' cls_izvj_Rest_ class.
                Case Enum_PrintIndex.PRINT_REST_KPD_SIFRARNIK_ARTIKLI
                    Dim _KPD_sifrarnik As cls_osn_ARTIKAL_KPD_List = PrintObj
                    CreateListReport_REST_KPD_SIFRARNIK_ARTIKLI(myReport, _KPD_sifrarnik)

                ' Takes the same cls_sklad_PRIMKA_Item as PRINT_SKLADISTE_PRIMKA. Only the fill
                ' routine differs, so either index accepts the same object.
                Case Enum_PrintIndex.PRINT_CUSTOM_SKLADISTE_PRIMKA_CALVATEC
                    Dim _Primka_Calvatec As cls_sklad_PRIMKA_Item = PrintObj
                    CreateListReport_CUSTOM_SKLADISTE_PRIMKA_CALVATEC(myReport, _Primka_Calvatec)

                ' A new index needs three things added together: its enumeration value, its Case
                ' here, and its fill routine. A Case that names a missing routine does not
                ' compile, but an index left out of the Select compiles and prints nothing.
                Case Enum_PrintIndex.PRINT_M2PAY_TRANSAKCIJE
                    Dim _M2PAY_TRANSAKCIJE As cls_M2PAY_TRANSAKCIJE_List = PrintObj
                    CreateListReport_M2PAY_TRANSAKCIJE(myReport, _M2PAY_TRANSAKCIJE)

            End Select

        Catch ex As Exception
            ' Catches failures from both the type conversion and the fill routine. The fixed code
            ' string goes in front of the full exception text so the entry can be found in the
            ' log. A fill routine that failed partway may leave myReport partly set up.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("45007607700" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

End Module
