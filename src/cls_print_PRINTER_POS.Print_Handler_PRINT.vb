' Routes each page-print event of PrintDocument1 to one drawing routine, chosen by var_PrintIndex,
' and casts the shared var_PrintObject to the class that routine takes. var_PrintIndex,
' var_PrintObject and p_print_info are class state that must hold the report kind, its data object
' and the printer interface before printing starts, because the handler only reads them. For the
' DRIVER interface, page settings are applied from the event args and Cur_Position_Y is reset
' before any routine draws. Any exception, a failed cast included, is logged and does not leave
' the handler.
Option Explicit On
Imports System.IO.Ports
Imports System.Drawing.Text

Partial Public Class cls_print_PRINTER_POS

#Region "MAIN PRINT METHODS"

    ''' <summary>
    ''' Runs on every PrintPage event raised by PrintDocument1, so a multi-page job repeats the same
    ''' dispatch for each page. Nothing here looks at the page number, and the branch taken depends
    ''' only on var_PrintIndex.
    ''' </summary>
    Private Sub Print_Handler_PRINT(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' One Try covers the setup and the whole Select. A cast mismatch or an error inside any
        ' drawing routine therefore jumps to the Catch below instead of propagating out of the
        ' PrintPage event.
        Try


            ' Setup runs only for the DRIVER interface. For any other interface value, neither the
            ' settings call nor the Y reset runs, so Cur_Position_Y keeps whatever value it had
            ' from earlier.
            If p_print_info.CurrentPRINTER_INTERFACE = mod_CONSTANTS.Enum_PrintInterface.DRIVER Then

                ' Receives this page's event args so the configuration works against the current
                ' page. It runs before the Select, so every branch below starts from the
                ' configured state.
                StartPrivate_PRINTER_DRIVER_SET_ALL_CONFIG_PARAMS(e)
                ' The reset comes after the settings call, so drawing starts at 0 whatever that
                ' call left in the field. Without it, a value left from an earlier page or job
                ' would carry over into this one.
                Cur_Position_Y = 0

            End If

            ' Exactly one branch runs per event. There is no Case Else, so an index not listed
            ' here draws nothing and raises no error; under DRIVER the page setup above has still
            ' been applied.
            Select Case var_PrintIndex

#Region "-------- P O S E B N I    P R I N T E R I "

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_OSNOVNO_LISTA_ARTIKALA
                    ' Every branch follows the same pattern: DirectCast var_PrintObject to the
                    ' class its routine takes, then call that routine. DirectCast throws
                    ' InvalidCastException when the object has another type, and the Catch logs
                    ' it. A Nothing object casts to Nothing and is passed on unchanged. A new
                    ' report kind needs its own Case here with the matching class.
                    Dim mClass As cls_osn_ARTIKAL_List = DirectCast(var_PrintObject, cls_osn_ARTIKAL_List)
                    MAIN_PRINT_OSNOVNO_LISTA_ARTIKALA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DJELATNIKA
                    Dim mClass As cls_osn_DJELATNIK_List = DirectCast(var_PrintObject, cls_osn_DJELATNIK_List)
                    MAIN_PRINT_OSNOVNO_LISTA_DJELATNIKA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_OSNOVNO_LISTA_DOBAVLJACA
                    Dim mClass As cls_osn_DOBAVLJAC_List = DirectCast(var_PrintObject, cls_osn_DOBAVLJAC_List)
                    MAIN_PRINT_OSNOVNO_LISTA_DOBAVLJACA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_OSNOVNO_LISTA_TVRTKI
                    Dim mClass As cls_osn_TVRTKA_List = DirectCast(var_PrintObject, cls_osn_TVRTKA_List)
                    MAIN_PRINT_OSNOVNO_LISTA_TVRTKI(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_OSNOVNO
                    ' The index and the object must be set as a matching pair. For example, index
                    ' PRINT_IZVJ_FIN_OSNOVNO with a cls_izvj_Fin_KASE object throws on this cast,
                    ' and nothing is drawn for that page.
                    Dim mClass As cls_izvj_Fin_OSNOVNO = DirectCast(var_PrintObject, cls_izvj_Fin_OSNOVNO)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_OSNOVNO(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA
                    Dim mClass As cls_izvj_Fin_DJELATNICI = DirectCast(var_PrintObject, cls_izvj_Fin_DJELATNICI)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PO_DJELATNICIMA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA_PLACANJA
                    Dim mClass As cls_izvj_Fin_DJELATNICI_PLACANJA = DirectCast(var_PrintObject, cls_izvj_Fin_DJELATNICI_PLACANJA)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_GRUPAMA_ARTIKALA
                    Dim mClass As cls_izvj_Fin_GRUPE_ARTIKALA = DirectCast(var_PrintObject, cls_izvj_Fin_GRUPE_ARTIKALA)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PO_GRUPAMA_ARTIKALA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KATEGORIJAMA_ARTIKALA
                    Dim mClass As cls_izvj_Fin_KATEGORIJE_POREZI = DirectCast(var_PrintObject, cls_izvj_Fin_KATEGORIJE_POREZI)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PO_KATEGORIJAMA_ARTIKALA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA
                    Dim mClass As cls_izvj_Fin_VRSTE_PLACANJA = DirectCast(var_PrintObject, cls_izvj_Fin_VRSTE_PLACANJA)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PO_VRSTAMA_PLACANJA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA_POREZI
                    Dim mClass As cls_izvj_Fin_VRSTE_PLACANJA_POREZI = DirectCast(var_PrintObject, cls_izvj_Fin_VRSTE_PLACANJA_POREZI)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PO_VRSTAMA_PLACANJA_POREZI(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA
                    ' Branches with similar indexes still need distinct classes.
                    ' PRINT_IZVJ_FIN_PO_KASAMA takes cls_izvj_Fin_KASE, while
                    ' PRINT_IZVJ_FIN_PO_KASAMA_PLACANJA takes cls_izvj_Fin_KASE_PLACANJA, so an
                    ' object built for one fails the cast in the other.
                    Dim mClass As cls_izvj_Fin_KASE = DirectCast(var_PrintObject, cls_izvj_Fin_KASE)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PO_KASAMA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA_PLACANJA
                    Dim mClass As cls_izvj_Fin_KASE_PLACANJA = DirectCast(var_PrintObject, cls_izvj_Fin_KASE_PLACANJA)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PO_KASAMA_PLACANJA(mClass)


                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_NAPOJNICE
                    Dim mClass As cls_izvj_Fin_NAPOJNICE = DirectCast(var_PrintObject, cls_izvj_Fin_NAPOJNICE)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PO_NAPOJNICAMA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_NAPOJNICE_DJELATNIK
                    Dim mClass As cls_izvj_Fin_DJELATNIK_NAPOJNICE = DirectCast(var_PrintObject, cls_izvj_Fin_DJELATNIK_NAPOJNICE)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PO_NAPOJNICAMA_DJELATNIK(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO
                    ' The totals branch and its per-employee variant just below use different
                    ' classes, cls_izvj_Fin_PROMET_I_NAPOJNICE and
                    ' cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE. Switching var_PrintIndex between
                    ' them also requires switching the object.
                    Dim mClass As cls_izvj_Fin_PROMET_I_NAPOJNICE = DirectCast(var_PrintObject, cls_izvj_Fin_PROMET_I_NAPOJNICE)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PROMET_NAPOJNICE_ZBIRNO(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO_DJELATNIK
                    Dim mClass As cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE = DirectCast(var_PrintObject, cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE)
                    MAIN_PRINT_IZVJ_FINANCIJSKO_PROMET_NAPOJNICE_ZBIRNO_ZA_DJELATNIKA(mClass)


            ' T O   M A T E R I J A L N O   I Z V J E S C E 
                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI
                    ' This class is also taken by the PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA
                    ' branch further down. One object of this type can therefore be printed by
                    ' either routine, depending only on var_PrintIndex.
                    Dim mClass As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno = DirectCast(var_PrintObject, cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno)
                    MAIN_PRINT_IZVJ_MATERIJALNO_PRODANI_ARTIKLI(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_MAT_POSEBNO_IZVJESCE
                    Dim mClass As cls_izvj_Mat_POSEBNO = DirectCast(var_PrintObject, cls_izvj_Mat_POSEBNO)
                    MAIN_PRINT_IZVJ_MATERIJALNO_POSEBNO_IZVJESCE(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA
                    Dim mClass As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama = DirectCast(var_PrintObject, cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama)
                    MAIN_PRINT_IZVJ_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPAMA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA
                    Dim mClass As cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama = DirectCast(var_PrintObject, cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama)
                    MAIN_PRINT_IZVJ_MATERIJALNO_PRODANI_ARTIKLI_PO_PDV_GRUPAMA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPI
                    Dim mClass As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi = DirectCast(var_PrintObject, cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi)
                    MAIN_PRINT_IZVJ_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPI(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA
                    ' Same data class as the PRINT_IZVJ_MAT_PRODANI_ARTIKLI branch, so the object
                    ' can stay in place and only the index decides which layout is drawn.
                    Dim mClass As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno = DirectCast(var_PrintObject, cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno)
                    MAIN_PRINT_IZVJ_POS_IZVJESCE_TOP_LISTA_ARTIKALA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA
                    Dim mClass As cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA = DirectCast(var_PrintObject, cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA)
                    MAIN_PRINT_IZVJ_PRODAJA_ARTIKLA_PO_DANIMA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_POPUSTI
                    Dim mClass As cls_izvj_Rest_POPUSTI_IZVJESTAJ = DirectCast(var_PrintObject, cls_izvj_Rest_POPUSTI_IZVJESTAJ)
                    MAIN_PRINT_IZVJ_POS_IZVJESCE_POPUSTI(mClass)


            ' D N E V N I    P R O M E T
                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO
                    ' The four daily branches each take their own cls_izvj_List_DNEVNI_PROMETI_
                    ' class: Osnovno, Porezi, Placanja or Placanja_Porezi. The suffix of the index
                    ' must match the suffix of the object's class.
                    Dim mClass As cls_izvj_List_DNEVNI_PROMETI_Osnovno = DirectCast(var_PrintObject, cls_izvj_List_DNEVNI_PROMETI_Osnovno)
                    MAIN_PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_OSNOVNO(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA
                    Dim mClass As cls_izvj_List_DNEVNI_PROMETI_Porezi = DirectCast(var_PrintObject, cls_izvj_List_DNEVNI_PROMETI_Porezi)
                    MAIN_PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA
                    Dim mClass As cls_izvj_List_DNEVNI_PROMETI_Placanja = DirectCast(var_PrintObject, cls_izvj_List_DNEVNI_PROMETI_Placanja)
                    MAIN_PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA
                    Dim mClass As cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi = DirectCast(var_PrintObject, cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi)
                    MAIN_PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZI(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_PROMET_PO_MJESECIMA
                    Dim mClass As cls_izvj_Rest_PRODAJA_PO_MJESECIMA = DirectCast(var_PrintObject, cls_izvj_Rest_PRODAJA_PO_MJESECIMA)
                    MAIN_PRINT_IZVJ_PROMET_PO_MJESECIMA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_PRODAJA_PO_SATIMA
                    Dim mClass As cls_izvj_Rest_PRODAJA_PO_SATIMA = DirectCast(var_PrintObject, cls_izvj_Rest_PRODAJA_PO_SATIMA)
                    MAIN_PRINT_IZVJ_PRODAJA_PO_SATIMA(mClass)

            ' R A C U N I
                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA
                    Dim mClass As cls_preg_Racuni_POSEBNA_List = DirectCast(var_PrintObject, cls_preg_Racuni_POSEBNA_List)
                    MAIN_PRINT_PREGLEDI_LISTA_RACUNA_POSEBNA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_TVRTKE
                    Dim mClass As cls_preg_Racuni_TVRTKE_List = DirectCast(var_PrintObject, cls_preg_Racuni_TVRTKE_List)
                    MAIN_PRINT_PREGLEDI_LISTA_RACUNA_ZA_TVRTKE(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_KREDITNE_KARTICE
                    Dim mClass As cls_preg_Racuni_KARTICE_List = DirectCast(var_PrintObject, cls_preg_Racuni_KARTICE_List)
                    MAIN_PRINT_PREGLEDI_LISTA_RACUNA_ZA_KREDITNE_KARTICE(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_NACIN_PLACANJA
                    Dim mClass As cls_preg_Racuni_VRSTA_PLACANJA_List = DirectCast(var_PrintObject, cls_preg_Racuni_VRSTA_PLACANJA_List)
                    MAIN_PRINT_PREGLEDI_LISTA_RACUNA_ZA_NACIN_PLACANJA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_ZA_POJEDINE_TVRTKE
                    Dim mClass As cls_preg_Racuni_TVRTKA_List = DirectCast(var_PrintObject, cls_preg_Racuni_TVRTKA_List)
                    MAIN_PRINT_PREGLEDI_LISTA_RACUNA_ZA_POJEDINE_TVRTKE(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_STORNO
                    Dim mClass As cls_preg_Racuni_STORNO_List = DirectCast(var_PrintObject, cls_preg_Racuni_STORNO_List)
                    MAIN_PRINT_PREGLEDI_LISTA_RACUNA_STORNO(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DNEVNA_LISTA
                    Dim mClass As cls_preg_Racuni_DNEVNA_List = DirectCast(var_PrintObject, cls_preg_Racuni_DNEVNA_List)
                    MAIN_PRINT_PREGLEDI_LISTA_RACUNA_DNEVNA_LISTA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO_BEZ_STAVKI
                    Dim mClass As cls_preg_Racuni_DETALJNA_List = DirectCast(var_PrintObject, cls_preg_Racuni_DETALJNA_List)
                    MAIN_PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO_BEZ_STAVKI(mClass)


                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI
                    ' The three fiscalisation branches each take a separate cls_preg_Racuni_FISK_
                    ' list class. An object of one of these does not satisfy the cast of the
                    ' others, even though all three end in _List.
                    Dim mClass As cls_preg_Racuni_FISK_NEPOTPISANI_List = DirectCast(var_PrintObject, cls_preg_Racuni_FISK_NEPOTPISANI_List)
                    MAIN_PRINT_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI
                    Dim mClass As cls_preg_Racuni_FISK_PARAGON_List = DirectCast(var_PrintObject, cls_preg_Racuni_FISK_PARAGON_List)
                    MAIN_PRINT_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI(mClass)


                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_FISKALIZACIJA_NAKNADNO_POTPISANI_RACUNI
                    Dim mClass As cls_preg_Racuni_FISK_NAKNADNO_POTPISANI_List = DirectCast(var_PrintObject, cls_preg_Racuni_FISK_NAKNADNO_POTPISANI_List)
                    MAIN_PRINT_PREGLEDI_FISKALIZACIJA_NAKNADNO_POTPISANI_RACUNI(mClass)

            '-----

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_PREGLEDI_RACUN
                    ' Unlike the neighbouring branches, which take _List classes, this one casts
                    ' to cls_main_RACUN, so var_PrintObject must hold that single object.
                    Dim mClass As cls_main_RACUN = DirectCast(var_PrintObject, cls_main_RACUN)
                    MAIN_PRINT_PREGLEDI_RACUN(mClass)

            ' M A N A G E M E N T 
                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_MANAG_POKRETANJE_PROGRAMA
                    Dim mClass As cls_ser_POKRETANJE_PROGRAMA = DirectCast(var_PrintObject, cls_ser_POKRETANJE_PROGRAMA)
                    MAIN_PRINT_MANAGEMENT_POKRETANJE_PROGRAMA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_MANAG_POLOG
                    Dim mClass As cls_ser_DNEVNI_POLOG_Item = DirectCast(var_PrintObject, cls_ser_DNEVNI_POLOG_Item)
                    MAIN_PRINT_MANAGEMENT_POLOG(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_MANAG_PONUDA
                    ' Item and list variants are separate types. PRINT_MANAG_PONUDA needs
                    ' cls_man_PONUDA_Item, while PRINT_MANAG_PONUDA_LIST needs
                    ' cls_man_PONUDA_List, and passing one where the other is expected throws on
                    ' the cast.
                    Dim mClass As cls_man_PONUDA_Item = DirectCast(var_PrintObject, cls_man_PONUDA_Item)
                    MAIN_PRINT_MANAGEMENT_PONUDA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_MANAG_PONUDA_LIST
                    Dim mClass As cls_man_PONUDA_List = DirectCast(var_PrintObject, cls_man_PONUDA_List)
                    MAIN_PRINT_MANAGEMENT_PONUDA_LISTA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_MANAG_PONUDA_PRODANI_ARTIKLI
                    Dim mClass As cls_man_PONUDA_Izvj_Prodani_Artikli = DirectCast(var_PrintObject, cls_man_PONUDA_Izvj_Prodani_Artikli)
                    MAIN_PRINT_MANAGEMENT_PONUDA_PRODANI_ARTIKLI(mClass)

            ' S K L A D I S T E 
                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_PRIMKA
                    ' The same item-versus-list split holds here: PRINT_SKLADISTE_PRIMKA takes
                    ' cls_sklad_PRIMKA_Item, while PRINT_SKLADISTE_LISTA_PRIMKI takes
                    ' cls_sklad_PRIMKA_List. The IZDATNICA, INVENTURA and ZPC pairs below follow
                    ' the same rule.
                    Dim mClass As cls_sklad_PRIMKA_Item = DirectCast(var_PrintObject, cls_sklad_PRIMKA_Item)
                    MAIN_PRINT_SKLADISTE_PRIMKA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_IZDATNICA
                    Dim mClass As cls_sklad_IZDATNICA_Item = DirectCast(var_PrintObject, cls_sklad_IZDATNICA_Item)
                    MAIN_PRINT_SKLADISTE_IZDATNICA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_INVENTURA
                    Dim mClass As cls_sklad_INVENTURA_Item = DirectCast(var_PrintObject, cls_sklad_INVENTURA_Item)
                    MAIN_PRINT_SKLADISTE_INVENTURA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_ZPC
                    Dim mClass As cls_sklad_ZPC_Item = DirectCast(var_PrintObject, cls_sklad_ZPC_Item)
                    MAIN_PRINT_SKLADISTE_ZPC(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_LISTA_PRIMKI
                    Dim mClass As cls_sklad_PRIMKA_List = DirectCast(var_PrintObject, cls_sklad_PRIMKA_List)
                    MAIN_PRINT_SKLADISTE_LISTA_PRIMKI(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_LISTA_IZDATNICA
                    Dim mClass As cls_sklad_IZDATNICA_List = DirectCast(var_PrintObject, cls_sklad_IZDATNICA_List)
                    MAIN_PRINT_SKLADISTE_LISTA_IZDATNICA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_LISTA_INVENTURA
                    Dim mClass As cls_sklad_INVENTURA_List = DirectCast(var_PrintObject, cls_sklad_INVENTURA_List)
                    MAIN_PRINT_SKLADISTE_LISTA_INVENTURA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_LISTA_ZPC
                    Dim mClass As cls_sklad_ZPC_List = DirectCast(var_PrintObject, cls_sklad_ZPC_List)
                    MAIN_PRINT_SKLADISTE_LISTA_ZPC(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_KARTICA_ARTIKLA
                    ' The branches from here through the RUC branch take cls_sklad_REPORT_
                    ' classes, apart from POCETNO_STANJE, which takes
                    ' cls_sklad_POCETNO_STANJE_List, and ZPC_ZA_ARTIKAL, which takes
                    ' cls_sklad_SERVIS_Zpc_Za_Artikal.
                    Dim mClass As cls_sklad_REPORT_Kartica_Artikla = DirectCast(var_PrintObject, cls_sklad_REPORT_Kartica_Artikla)
                    MAIN_PRINT_SKLADISTE_KARTICA_ARTIKLA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_MATERIJALNI_DNEVNIK
                    Dim mClass As cls_sklad_REPORT_Materijalni_Dnevnik = DirectCast(var_PrintObject, cls_sklad_REPORT_Materijalni_Dnevnik)
                    MAIN_PRINT_SKLADISTE_MATERIJALNI_DNEVNIK(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_DETALJNO
                    Dim mClass As cls_sklad_REPORT_Stanje_Detaljno = DirectCast(var_PrintObject, cls_sklad_REPORT_Stanje_Detaljno)
                    MAIN_PRINT_SKLADISTE_STANJE_NA_DAN_DETALJNO(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_STANJE_NA_DAN_OSNOVNO
                    Dim mClass As cls_sklad_REPORT_Stanje_Osnovno = DirectCast(var_PrintObject, cls_sklad_REPORT_Stanje_Osnovno)
                    MAIN_PRINT_SKLADISTE_STANJE_NA_DAN_OSNOVNO(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_KNJIGA_POPISA
                    Dim mClass As cls_sklad_REPORT_Knjiga_Popisa = DirectCast(var_PrintObject, cls_sklad_REPORT_Knjiga_Popisa)
                    MAIN_PRINT_SKLADISTE_KNJIGA_POPISA(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_POCETNO_STANJE
                    Dim mClass As cls_sklad_POCETNO_STANJE_List = DirectCast(var_PrintObject, cls_sklad_POCETNO_STANJE_List)
                    MAIN_PRINT_SKLADISTE_POCETNO_STANJE(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_ZPC_ZA_ARTIKAL
                    Dim mClass As cls_sklad_SERVIS_Zpc_Za_Artikal = DirectCast(var_PrintObject, cls_sklad_SERVIS_Zpc_Za_Artikal)
                    MAIN_PRINT_SKLADISTE_ZPC_ZA_ARTIKAL(mClass)

                Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_RUC
                    Dim mClass As cls_sklad_REPORT_Ruc = DirectCast(var_PrintObject, cls_sklad_REPORT_Ruc)
                    MAIN_PRINT_SKLADISTE_RUC(mClass)

            '---------------------------------
            ' D J E L A T N I K
            Case mod_CONSTANTS.Enum_PrintIndex.PRINT_DJELATNIK_PROMET
                ' Singular counterpart of the per-employee financial branches above. It takes
                ' cls_izvj_Fin_DJELATNIK, not cls_izvj_Fin_DJELATNICI, so the two objects cannot
                ' be swapped.
                Dim mClass As cls_izvj_Fin_DJELATNIK = DirectCast(var_PrintObject, cls_izvj_Fin_DJELATNIK)
                MAIN_PRINT_DJELATNIK_PROMET(mClass)

            '---------------------------------
            ' S E R V I S
            Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SERVIS_ACTIVITY_LOG
                Dim mClass As cls_ser_POVIJEST_AKTIVNOSTI_List = DirectCast(var_PrintObject, cls_ser_POVIJEST_AKTIVNOSTI_List)
                MAIN_PRINT_SERVIS_ACTIVITY_LOG(mClass)

            Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SERVIS_FISKALIZACIJA_INTERNI_AKT
                ' Each of the branches in this group casts to an unrelated class, including
                ' cls_settings_licence for the last one. Here var_PrintObject is not always report
                ' data: it can also be a settings object.
                Dim mClass As cls_fis_INTERNI_AKT = DirectCast(var_PrintObject, cls_fis_INTERNI_AKT)
                MAIN_PRINT_SERVIS_FISKALIZACIJA_INTERNI_AKT(mClass)

            Case mod_CONSTANTS.Enum_PrintIndex.PRINT_SERVIS_LICENCA
                Dim mClass As cls_settings_licence = DirectCast(var_PrintObject, cls_settings_licence)
                MAIN_PRINT_SERVIS_LICENCA(mClass)

#End Region


#Region "-------- C U S T O M   P R I N T E R I "


            Case mod_CONSTANTS.Enum_PrintIndex.PRINT_M2PAY_TRANSAKCIJE
                ' The two M2PAY branches differ in what they take. The first needs the
                ' cls_M2PAY_TRANSAKCIJE_List collection, while the second needs a single
                ' cls_M2PAY_TRANSACTION_RESULT object.
                Dim mClass As cls_M2PAY_TRANSAKCIJE_List = DirectCast(var_PrintObject, cls_M2PAY_TRANSAKCIJE_List)
                MAIN_PRINT_CUSTOM_2PAY_TRANSAKCIJE(mClass)

            Case mod_CONSTANTS.Enum_PrintIndex.PRINT_M2PAY_SALE_INFO
                Dim mClass As cls_M2PAY_TRANSACTION_RESULT = DirectCast(var_PrintObject, cls_M2PAY_TRANSACTION_RESULT)
                MAIN_PRINT_CUSTOM_2PAY_POTVRDA_TRANSAKCIJE(mClass)

#End Region


#Region "-------- C U S T O M     F  I   S A L    "


            Case mod_CONSTANTS.Enum_PrintIndex.PRINT_REST_KPD_SIFRARNIK_ARTIKLI
                ' This is the only branch in its region. It takes cls_osn_ARTIKAL_KPD_List, which
                ' is a different class from cls_osn_ARTIKAL_List in the first branch of the
                ' Select.
                Dim mClass As cls_osn_ARTIKAL_KPD_List = DirectCast(var_PrintObject, cls_osn_ARTIKAL_KPD_List)
                MAIN_PRINT_REST_KPD_SIFRARNIK_ARTIKLI(mClass)

#End Region


            Case mod_CONSTANTS.Enum_PrintIndex.PRINT___L_A_D_I_C_A

                ' This branch reads no print object, and its routine takes no parameter. When
                ' var_PrintIndex selects it, var_PrintObject may hold anything, including Nothing,
                ' without any effect on the result.
                MAIN_PRINT__LADICA()

            Case mod_CONSTANTS.Enum_PrintIndex.PRINT___T_E_S_T
                ' The test branch expects the cls_settings_printer_pos_racun settings class. The
                ' object set before printing must therefore be a printer settings instance, not
                ' report data.
                Dim mClass As cls_settings_printer_pos_racun = DirectCast(var_PrintObject, cls_settings_printer_pos_racun)
                MAIN_PRINT_TEST(mClass)


        End Select
        Catch ex As Exception
            ' Writes the numeric prefix, a line break and ex.ToString(), which includes the
            ' exception type, message and stack trace. The exception is not rethrown, so code that
            ' started the print job gets no failure signal from this handler.
            mod_log_ErrorFileWrite(6333255624 & vbCrLf & ex.ToString)
        End Try

    End Sub

#End Region


End Class
