' Configures the touch employee screen from loaded configuration and fills in its fixed captions.
' INIT_BaseOnUserSettings does three things: it attaches or detaches a barcode listener, labels
' the four custom buttons from configured option enums, and chooses which of two grids the shared
' UltraGrid_Main reference points to. SetAllStaticStrings fills the fixed captions from string
' fields, and ResetAllLabels blanks the value labels. All three methods catch any exception and
' log it with their own numeric code in front of the exception text. A failure skips the rest of
' that method but never propagates to the caller.
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_DATA
Imports BluePOSM.mod_TISKALO
Imports BluePOSM.mod_CONFIGURATION

Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits UserControl

    ''' <summary>
    ''' Applies the current scanner, custom-button and grid-layout settings from the varConfig_
    ''' globals to this control. Each section overwrites what was there before, so the visible
    ''' result depends only on the configuration at the time of the call.
    ''' </summary>
    Public Sub INIT_BaseOnUserSettings()
        Try

            ' When the scanner is disabled, the handler is removed before the reference is
            ' dropped. In .NET an event subscription keeps the subscriber reachable from the
            ' publisher, so skipping RemoveHandler would leave the old listener still able to call
            ' EVENT_HANDLER_BarCodeRecieved.
            If varConfig_BARCODE_SCANNER.BarCode_IsUsed = False Then
                If PS2_barcode_lisener IsNot Nothing Then
                    RemoveHandler PS2_barcode_lisener.CodeRecieved, AddressOf EVENT_HANDLER_BarCodeRecieved
                    PS2_barcode_lisener = Nothing
                End If
            Else
                ' The listener is built with the configured read timeout in milliseconds and the
                ' minimum code length. Every CodeRecieved it raises is then routed to
                ' EVENT_HANDLER_BarCodeRecieved in this class.
                PS2_barcode_lisener = New cls_rest_BARCODE_PS2(varConfig_BARCODE_SCANNER.BarCode_ReadCodeTimeout_MiliSec, varConfig_BARCODE_SCANNER.BarCode_MinCodeLength)
                AddHandler PS2_barcode_lisener.CodeRecieved, AddressOf EVENT_HANDLER_BarCodeRecieved
            End If

            ' Maps the configured option enum to a caption for the first custom button. For
            ' example, CustomOption_1_Enum = LADICA gives str_Btn_LADICA. Any value not listed
            ' falls to Case Else, which leaves this button with an empty caption.
            Select Case varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    btn_main_CUSTOM_1.Text = str_Btn_KALKULATOR
                Case Enum_CUSTOM_OPTIONS.LADICA
                    btn_main_CUSTOM_1.Text = str_Btn_LADICA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    btn_main_CUSTOM_1.Text = str_Btn_ZAKLJ_PLAC

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA
                    btn_main_CUSTOM_1.Text = str_Btn_ZAKLJUCAK_GOTOVINA

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE
                    btn_main_CUSTOM_1.Text = str_Btn_ZAKLJUCAK_KARTICA
                Case Enum_CUSTOM_OPTIONS.POPUST_RACUN
                    btn_main_CUSTOM_1.Text = str_Btn_POPUST_NA_RACUN
                Case Enum_CUSTOM_OPTIONS.POPUST_STAVKA
                    btn_main_CUSTOM_1.Text = str_Btn_POPUST_NA_STAVKU
                Case Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA
                    btn_main_CUSTOM_1.Text = str_Btn_NAP_STAVKE
                Case Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA
                    btn_main_CUSTOM_1.Text = str_CAP_RACUN_NAPOMENA
                Case Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA
                    btn_main_CUSTOM_1.Text = str_CAP_CIJENA_ARTIKLA
                Case Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA
                    btn_main_CUSTOM_1.Text = str_CAP_POPUSTNE_CIJENE
                Case Enum_CUSTOM_OPTIONS.IZVJESTAJI
                    btn_main_CUSTOM_1.Text = str_CAP_IZVJESTAJI
                Case Enum_CUSTOM_OPTIONS.PONUDE
                    btn_main_CUSTOM_1.Text = str_CAP_PONUDE
                Case Enum_CUSTOM_OPTIONS.TVRTKE
                    btn_main_CUSTOM_1.Text = str_CAP_TVRTKE
                Case Enum_CUSTOM_OPTIONS.FISKALIZACIJA
                    btn_main_CUSTOM_1.Text = str_CAP_FISKALIZACIJA
                Case Enum_CUSTOM_OPTIONS.VAGA_KOLICINA
                    btn_main_CUSTOM_1.Text = str_Btn_VAGA
                Case Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE
                    btn_main_CUSTOM_1.Text = str_Btn_OSTATAK
                Case Enum_CUSTOM_OPTIONS.NAPOJNICE
                    btn_main_CUSTOM_1.Text = str_CAP_NAPOJNICE
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    btn_main_CUSTOM_1.Text = str_CAP_TIP_RACUNA
                Case Else
                    btn_main_CUSTOM_1.Text = ""
            End Select
            ' Same mapping as button 1, applied to the second custom button. Here too, a value not
            ' listed leaves an empty caption.
            Select Case varConfig_CUSTOM_OPTIONS.CustomOption_2_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    btn_main_CUSTOM_2.Text = str_Btn_KALKULATOR
                Case Enum_CUSTOM_OPTIONS.LADICA
                    btn_main_CUSTOM_2.Text = str_Btn_LADICA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    btn_main_CUSTOM_2.Text = str_Btn_ZAKLJ_PLAC

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA
                    btn_main_CUSTOM_2.Text = str_Btn_ZAKLJUCAK_GOTOVINA

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE
                    btn_main_CUSTOM_2.Text = str_Btn_ZAKLJUCAK_KARTICA
                Case Enum_CUSTOM_OPTIONS.POPUST_RACUN
                    btn_main_CUSTOM_2.Text = str_Btn_POPUST_NA_RACUN
                Case Enum_CUSTOM_OPTIONS.POPUST_STAVKA
                    btn_main_CUSTOM_2.Text = str_Btn_POPUST_NA_STAVKU
                Case Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA
                    btn_main_CUSTOM_2.Text = str_Btn_NAP_STAVKE
                Case Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA
                    btn_main_CUSTOM_2.Text = str_CAP_RACUN_NAPOMENA
                Case Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA
                    btn_main_CUSTOM_2.Text = str_CAP_CIJENA_ARTIKLA
                Case Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA
                    btn_main_CUSTOM_2.Text = str_CAP_POPUSTNE_CIJENE
                Case Enum_CUSTOM_OPTIONS.IZVJESTAJI
                    btn_main_CUSTOM_2.Text = str_CAP_IZVJESTAJI
                Case Enum_CUSTOM_OPTIONS.PONUDE
                    btn_main_CUSTOM_2.Text = str_CAP_PONUDE
                Case Enum_CUSTOM_OPTIONS.TVRTKE
                    btn_main_CUSTOM_2.Text = str_CAP_TVRTKE
                Case Enum_CUSTOM_OPTIONS.FISKALIZACIJA
                    btn_main_CUSTOM_2.Text = str_CAP_FISKALIZACIJA
                Case Enum_CUSTOM_OPTIONS.VAGA_KOLICINA
                    btn_main_CUSTOM_2.Text = str_Btn_VAGA
                Case Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE
                    btn_main_CUSTOM_2.Text = str_Btn_OSTATAK
                Case Enum_CUSTOM_OPTIONS.NAPOJNICE
                    btn_main_CUSTOM_2.Text = str_CAP_NAPOJNICE
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    btn_main_CUSTOM_2.Text = str_CAP_TIP_RACUNA
                Case Else
                    btn_main_CUSTOM_2.Text = ""
            End Select

            ' Same mapping for the third button, but Case Else falls back to the reports caption
            ' str_CAP_IZVJESTAJI instead of a blank. Any unlisted value therefore still shows text
            ' on this button.
            Select Case varConfig_CUSTOM_OPTIONS.CustomOption_3_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    btn_main_CUSTOM_3.Text = str_Btn_KALKULATOR
                Case Enum_CUSTOM_OPTIONS.LADICA
                    btn_main_CUSTOM_3.Text = str_Btn_LADICA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    btn_main_CUSTOM_3.Text = str_Btn_ZAKLJ_PLAC

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA
                    btn_main_CUSTOM_3.Text = str_Btn_ZAKLJUCAK_GOTOVINA

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE
                    btn_main_CUSTOM_3.Text = str_Btn_ZAKLJUCAK_KARTICA
                Case Enum_CUSTOM_OPTIONS.POPUST_RACUN
                    btn_main_CUSTOM_3.Text = str_Btn_POPUST_NA_RACUN
                Case Enum_CUSTOM_OPTIONS.POPUST_STAVKA
                    btn_main_CUSTOM_3.Text = str_Btn_POPUST_NA_STAVKU
                Case Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA
                    btn_main_CUSTOM_3.Text = str_Btn_NAP_STAVKE
                Case Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA
                    btn_main_CUSTOM_3.Text = str_CAP_RACUN_NAPOMENA
                Case Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA
                    btn_main_CUSTOM_3.Text = str_CAP_CIJENA_ARTIKLA
                Case Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA
                    btn_main_CUSTOM_3.Text = str_CAP_POPUSTNE_CIJENE
                Case Enum_CUSTOM_OPTIONS.IZVJESTAJI
                    btn_main_CUSTOM_3.Text = str_CAP_IZVJESTAJI
                Case Enum_CUSTOM_OPTIONS.PONUDE
                    btn_main_CUSTOM_3.Text = str_CAP_PONUDE
                Case Enum_CUSTOM_OPTIONS.TVRTKE
                    btn_main_CUSTOM_3.Text = str_CAP_TVRTKE
                Case Enum_CUSTOM_OPTIONS.FISKALIZACIJA
                    btn_main_CUSTOM_3.Text = str_CAP_FISKALIZACIJA
                Case Enum_CUSTOM_OPTIONS.VAGA_KOLICINA
                    btn_main_CUSTOM_3.Text = str_Btn_VAGA
                Case Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE
                    btn_main_CUSTOM_3.Text = str_Btn_OSTATAK
                Case Enum_CUSTOM_OPTIONS.NAPOJNICE
                    btn_main_CUSTOM_3.Text = str_CAP_NAPOJNICE
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    btn_main_CUSTOM_3.Text = str_CAP_TIP_RACUNA
                Case Else
                    btn_main_CUSTOM_3.Text = str_CAP_IZVJESTAJI
            End Select
            ' Fourth button, same mapping. An unlisted value falls back to str_Btn_OSTATAK rather
            ' than to a blank or to the reports caption.
            Select Case varConfig_CUSTOM_OPTIONS.CustomOption_4_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    btn_main_CUSTOM_4.Text = str_Btn_KALKULATOR
                Case Enum_CUSTOM_OPTIONS.LADICA
                    btn_main_CUSTOM_4.Text = str_Btn_LADICA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    btn_main_CUSTOM_4.Text = str_Btn_ZAKLJ_PLAC

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA
                    btn_main_CUSTOM_4.Text = str_Btn_ZAKLJUCAK_GOTOVINA

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE
                    btn_main_CUSTOM_4.Text = str_Btn_ZAKLJUCAK_KARTICA
                Case Enum_CUSTOM_OPTIONS.POPUST_RACUN
                    btn_main_CUSTOM_4.Text = str_Btn_POPUST_NA_RACUN
                Case Enum_CUSTOM_OPTIONS.POPUST_STAVKA
                    btn_main_CUSTOM_4.Text = str_Btn_POPUST_NA_STAVKU
                Case Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA
                    btn_main_CUSTOM_4.Text = str_Btn_NAP_STAVKE
                Case Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA
                    btn_main_CUSTOM_4.Text = str_CAP_RACUN_NAPOMENA
                Case Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA
                    btn_main_CUSTOM_4.Text = str_CAP_CIJENA_ARTIKLA
                Case Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA
                    btn_main_CUSTOM_4.Text = str_CAP_POPUSTNE_CIJENE
                Case Enum_CUSTOM_OPTIONS.IZVJESTAJI
                    btn_main_CUSTOM_4.Text = str_CAP_IZVJESTAJI
                Case Enum_CUSTOM_OPTIONS.PONUDE
                    btn_main_CUSTOM_4.Text = str_CAP_PONUDE
                Case Enum_CUSTOM_OPTIONS.TVRTKE
                    btn_main_CUSTOM_4.Text = str_CAP_TVRTKE
                Case Enum_CUSTOM_OPTIONS.FISKALIZACIJA
                    btn_main_CUSTOM_4.Text = str_CAP_FISKALIZACIJA
                Case Enum_CUSTOM_OPTIONS.VAGA_KOLICINA
                    btn_main_CUSTOM_4.Text = str_Btn_VAGA
                Case Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE
                    btn_main_CUSTOM_4.Text = str_Btn_OSTATAK
                Case Enum_CUSTOM_OPTIONS.NAPOJNICE
                    btn_main_CUSTOM_4.Text = str_CAP_NAPOJNICE
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    btn_main_CUSTOM_4.Text = str_CAP_TIP_RACUNA
                Case Else
                    btn_main_CUSTOM_4.Text = str_Btn_OSTATAK
            End Select

            ' Points UltraGrid_Main at the detailed grid (UltraGrid_Main_2) when detailed receipt
            ' layout is configured, otherwise at UltraGrid_Main_1. Only that grid is made visible,
            ' so exactly one grid shows and the alias always refers to it after this block runs.
            If varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_DETALJNO Then
                UltraGrid_Main = UltraGrid_Main_2
                UltraGrid_Main_1.Visible = False
                UltraGrid_Main_2.Visible = True
            Else
                UltraGrid_Main = UltraGrid_Main_1
                UltraGrid_Main_1.Visible = True
                UltraGrid_Main_2.Visible = False
            End If

        Catch ex As Exception
            ' Logs with this method's own code plus the full exception text. Because one Try wraps
            ' every step, a throw part way leaves earlier steps applied and later ones skipped.
            ' For example, if building the barcode listener fails, none of the custom button
            ' captions or the grid choice are updated.
            mod_log_ErrorFileWrite("2501119770001" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the captions that stay the same from one receipt to the next: object type and name, the
    ''' static label titles, the info lines and the fixed button texts. Value labels are handled
    ''' separately by ResetAllLabels and are not touched here.
    ''' </summary>
    Sub SetAllStaticStrings()
        Try
            ' Each "&" is doubled because Windows Forms labels treat a single ampersand as a
            ' mnemonic marker and hide it. A configured object type of "A & B" is stored as "A &&
            ' B" and displays as "A & B".
            lbl_ObjektType.Text = varConfig_LICENCE_WORK.str_CONFIG_ObjectType.Replace("&", "&&")
            lbl_ObjektName.Text = varConfig_LICENCE_WORK.str_CONFIG_ObjectName.Replace("&", "&&")

            lbl_Djel_Static.Text = str_PT_DJELATNIK
            lbl_pov_nak_static.Text = str_PT_POVRATNA_NAKNADA
            lbl_pov_nak_static.Text = str_PT_P_NAK
            lbl_discount_stat.Text = str_PT_POPUST
            lbl_iznos_bez_popusta_static.Text = str_PT_IZNOS_BEZ_POPUSTA
            lbl_pdv_static.Text = str_PT_PDV
            lbl_vpc_static.Text = str_PT_VPC

            ' The licence expiry label starts blank here; nothing in this method fills it.
            lbl_licence_expire.Text = ""

            ' The two bottom-right info lines come straight from their string fields without any
            ' escaping, unlike the object type and name above.
            lbl_bottom_right_1.Text = str_UC_Djelatnik_PlavoInfo_1
            lbl_bottom_right_2.Text = str_UC_Djelatnik_PlavoInfo_2

            ' Main-area and menu button captions come from the str_UC_Djelatnik_ string fields.
            ' Buttons btn_main_CUSTOM_1 to _4 are not set here; their captions depend on
            ' configuration and are assigned in INIT_BaseOnUserSettings.
            btn_main_POVRATAK.Text = str_UC_Djelatnik_Btn_POVRATAK
            btn_main_ZAKLJUCAK.Text = str_UC_Djelatnik_Btn_ZAKLJUCAK
            btn_main_ZAKLJUCAK_OPCIJE.Text = str_UC_Djelatnik_Btn_ZAKLJUCAK_OPCIJE
            btn_main_AKCIJE.Text = str_UC_Djelatnik_Btn_AKCIJE

            btn_main_KALKULATOR.Text = str_UC_Djelatnik_Btn_KALKULATOR
            btn_main_IZBORNIK.Text = str_UC_Djelatnik_Btn_IZBORNIK
            btn_main_LADICA.Text = str_UC_Djelatnik_Btn_LADICA
            btn_menu_SIFRA.Text = str_UC_Djelatnik_Btn_UNOS_SIFRE
            btn_menu_KOL.Text = str_UC_Djelatnik_Btn_KOL
            btn_menu_DODAJ_ARTIKAL.Text = str_UC_Djelatnik_Btn_DODAJ_ARTIKAL
            btn_menu_BRISI_STAVKU.Text = str_UC_Djelatnik_Btn_BRISI_STAVKU
            btn_menu_BRISI_SVE_STAVKE.Text = str_UC_Djelatnik_Btn_BRISI_SVE_STAVKE
            btn_menu_AKCIJE_STAVKE.Text = str_UC_Djelatnik_Btn_AKCIJE_STAVKE

        Catch ex As Exception
            ' Logged with this method's own code. A failure on one assignment leaves every caption
            ' after it at its previous text.
            mod_log_ErrorFileWrite("2501119770003" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks every value label: employee, date, time, refund fee, discount, amount before
    ''' discount, note, VAT, wholesale total and grand total. The static titles set by
    ''' SetAllStaticStrings stay in place, so the screen shows captions with empty values until
    ''' something fills them in again.
    ''' </summary>
    Public Sub ResetAllLabels()
        Try
            lbl_djelatnik.Text = ""
            lbl_date.Text = ""
            lbl_Time.Text = ""
            lbl_pov_nak.Text = ""
            lbl_discount.Text = ""
            lbl_Price_BezPopusta.Text = ""
            lbl_napomena.Text = ""
            lbl_PDV_total.Text = ""
            lbl_VPC_total.Text = ""
            lbl_TotalPrice.Text = ""
        Catch ex As Exception
            ' Logged with this method's own code. If one assignment throws, the labels after it
            ' keep their old text.
            mod_log_ErrorFileWrite("2501119770004" + vbNewLine + ex.ToString)
        End Try
    End Sub


End Class
