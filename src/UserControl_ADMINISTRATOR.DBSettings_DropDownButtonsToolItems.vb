Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports BarcodeProcessing
Imports Newtonsoft.Json.Linq
Imports Infragistics.Win.UltraWinGrid
Imports System.ServiceProcess

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    'SET DATABASE CONNECTION SETTINGS
    Public Sub SetCurrentDBSettings(ByVal InDBsettings As cls_settings_dbase)
        Try
            ' The settings are stored before they are displayed, so they are kept even if the
            ' label cannot be updated.
            var_OriginalDBSettings = InDBsettings
            ' DisplayCurrentDBSettings catches every exception itself and logs it as 90104, so a
            ' failed display never reaches the 90103 handler here.
            DisplayCurrentDBSettings(InDBsettings)
        Catch ex As Exception
            ' The code 90103 marks failures in this method in the error log.
            mod_log_ErrorFileWrite("90103" & vbNewLine & ex.ToString)
        End Try
    End Sub
    'BUSSINES YEAR SETTINGS ZA PRIKAZ AKTUALNE GODINE NA FORMI GUI
    Public Sub DisplayCurrentDBSettings(ByVal InDBsettings As cls_settings_dbase)
        ' Only the business year is read from the settings object and shown through CStr. No other
        ' setting field is used by this method.
        Try
            ' Null settings raise an exception that is caught below and logged as 90104, and the
            ' label keeps its previous text.
            lbl_BUSS_year.Text = CStr(InDBsettings.CurrentBussinessYear)
        Catch ex As Exception
            ' Logging is the only reaction. No exception leaves this method, so callers such as
            ' SetCurrentDBSettings cannot tell that the label was not updated.
            mod_log_ErrorFileWrite("90104" & vbNewLine & ex.ToString)
        End Try
    End Sub
#Region "UltraToolbarsManager"
    'GENERAL SECTION
    Public Sub MainToolBar_Set_DropDownButtonsToolItems_BasedOnConfig()
        ' The whole method runs inside one Try, so an exception at any step skips every step after
        ' it. Some buttons are then left without popups and some items keep their earlier
        ' visibility. It reads varConfig_LICENCE_WORK, varConfig_LICENCE_MAIN and the mod_CUSTOM
        ' flags, so those must already hold the current licence and module settings when it is
        ' called.
        Try
            'MATERIJALNO POSLOVANJE
            udd_artikli.PopupItem = UltraToolbarsManager.Tools("tool_osn_artikli")
            ' The report drop-downs get their popups for every licence and user type. Assigning
            ' PopupItem makes the named toolbar tool open when the button is dropped down.
            udd_izvj_fin_dnevno.PopupItem = UltraToolbarsManager.Tools("tool_izv_fin_dnev")
            udd_izvj_fin_period.PopupItem = UltraToolbarsManager.Tools("tool_izv_fin_period")
            udd_izvj_mat_dnevno.PopupItem = UltraToolbarsManager.Tools("tool_izv_mat_dnev")
            udd_izvj_mat_period.PopupItem = UltraToolbarsManager.Tools("tool_izv_mat_period")

            udd_izvj_dnevni_prometi.PopupItem = UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima")
            udd_izvj_specific.PopupItem = UltraToolbarsManager.Tools("tool_izv_Specific")
            udd_izvj_napojnica.PopupItem = UltraToolbarsManager.Tools("tool_izv_Napojnice")
            udd_izvj_prometa_i_napojnica.PopupItem = UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice")
            'PREGLED 
            udd_preg_racuni_radni.PopupItem = UltraToolbarsManager.Tools("tool_racuni_fis")
            ' This is the only drop-down enabled explicitly here, so it stays usable whatever
            ' state it had before.
            UltraDropButton_SET_ENABLED(udd_preg_racuni_radni, True)
            ' This popup is attached without enabling the button, so udd_preg_detaljna_lista keeps
            ' whatever enabled state it had.
            udd_preg_detaljna_lista.PopupItem = UltraToolbarsManager.Tools("tool_racuni_detail")

            'SKLADISTE
            If varConfig_LICENCE_WORK.var_PROGRAM_USE_SKLADISTE = False Then
                ' With the warehouse module off, these buttons are disabled and get no popups, so
                ' they keep any popup assigned earlier.
                UltraButton_SET_ENABLED(btn_osn_dobavljaci, False)
                UltraButton_SET_ENABLED(btn_izvj_ulazni_racuni, False)
                UltraButton_SET_ENABLED(btn_sklad_pocetno_stanje, False)
                UltraDropButton_SET_ENABLED(udd_sklad_primke, False)
                UltraDropButton_SET_ENABLED(udd_sklad_izdatnice, False)
                UltraDropButton_SET_ENABLED(udd_sklad_stanje_osnovno, False)
                UltraDropButton_SET_ENABLED(udd_sklad_stanje_detaljno, False)
                UltraDropButton_SET_ENABLED(udd_sklad_alati, False)
                UltraDropButton_SET_ENABLED(udd_sklad_inventura, False)
                UltraDropButton_SET_ENABLED(udd_sklad_narudzbenice, False)
                UltraDropButton_SET_ENABLED(udd_sklad_kalkulacija_cijena, False)
                UltraDropButton_SET_ENABLED(udd_sklad_izvjestaji, False)
            Else
                ' This branch only attaches popups and never enables anything. A warehouse button
                ' disabled by an earlier call made with the module off stays disabled after a
                ' later call with it on.
                udd_sklad_primke.PopupItem = UltraToolbarsManager.Tools("tool_sklad_primke")
                udd_sklad_izdatnice.PopupItem = UltraToolbarsManager.Tools("tool_sklad_izdatnice")
                udd_sklad_inventura.PopupItem = UltraToolbarsManager.Tools("tool_sklad_inventura")
                udd_sklad_kalkulacija_cijena.PopupItem = UltraToolbarsManager.Tools("tool_sklad_kalkulacija_cijena")
                udd_sklad_narudzbenice.PopupItem = UltraToolbarsManager.Tools("tool_sklad_narudzbenice")

                udd_sklad_stanje_osnovno.PopupItem = UltraToolbarsManager.Tools("tool_sklad_stanje_osnovno")
                udd_sklad_stanje_detaljno.PopupItem = UltraToolbarsManager.Tools("tool_sklad_stanje_detaljno")
                udd_sklad_alati.PopupItem = UltraToolbarsManager.Tools("tool_sklad_alati")
                udd_sklad_izvjestaji.PopupItem = UltraToolbarsManager.Tools("tool_sklad_izvjestaji")
            End If

            'MANAG
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM <> Enum_KORISNIK_INDEX.BLAGAJNA Then
                ' For every type except BLAGAJNA, only the fiscal-bill drop-down is disabled.
                ' udd_manag_fisk_napojnice and udd_manag_napojnice are neither disabled nor given
                ' popups in this branch.
                UltraDropButton_SET_ENABLED(udd_manag_fisk_racuni, False)
                ' Storno and payment-change entries belong to the bill-editing menu, which is
                ' still attached below for every user type, so they are hidden there instead.
                UltraToolbarsManager.Tools("tool_manag_rac_uredivanje_storniranje").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_manag_rac_uredivanje_izmjena_placanja").SharedProps.Visible = False
                UltraButton_SET_ENABLED(btn_manag_TEMP4, False)
                UltraButton_SET_ENABLED(btn_manag_TEMP5, False)
            Else
                ' Only BLAGAJNA users get popups on these three fiscal and tip drop-downs. Nothing
                ' here enables them, so they keep whatever enabled state they had.
                udd_manag_fisk_racuni.PopupItem = UltraToolbarsManager.Tools("tool_manag_fisk")
                udd_manag_fisk_napojnice.PopupItem = UltraToolbarsManager.Tools("tool_manag_fisk_nap")
                udd_manag_napojnice.PopupItem = UltraToolbarsManager.Tools("tool_manag_napojnice")
            End If
            ' E-invoice, bill editing and offers menus are attached for every licence type.
            udd_manag_e_racuni.PopupItem = UltraToolbarsManager.Tools("tool_manag_e_racuni")
            udd_manag_ured_racuni.PopupItem = UltraToolbarsManager.Tools("tool_manag_rac_uredivanje")
            udd_manag_ponude.PopupItem = UltraToolbarsManager.Tools("tool_manag_ponude")

            'SERVICE
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM <> Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
                ' The item is hidden here and never shown by this method, so for KNJIGOVODSTVO
                ' users it keeps the visibility set up in the toolbars manager.
                UltraToolbarsManager.Tools("tool_ser_info_licenca_work").SharedProps.Visible = False
            End If
            ' This method only ever hides touch items and never shows them. Their visible state
            ' otherwise comes from how the toolbars manager was set up.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' Four of the five touch items are hidden for PC programs. The filtered touch
                ' group item is hidden only in the non-BLAGAJNA branch further down, so a BLAGAJNA
                ' user on a PC program keeps it.
                UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_main").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_font").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_top").SharedProps.Visible = False
            End If
            ' Visibility is set through SharedProps, which holds the values shared by every
            ' instance of a tool. An item hidden anywhere in this method is therefore hidden in
            ' whichever attached menu shows it.
            udd_ser_podesavanje.PopupItem = UltraToolbarsManager.Tools("tool_ser_pod")
            udd_ser_baza_podataka.PopupItem = UltraToolbarsManager.Tools("tool_ser_dbase")
            udd_ser_info.PopupItem = UltraToolbarsManager.Tools("tool_ser_info")
            udd_ser_auto_zadaci.PopupItem = UltraToolbarsManager.Tools("tool_ser_auto_zadaci")
            udd_ser_ext_sustavi.PopupItem = UltraToolbarsManager.Tools("tool_ser_pod_ext")
            ' External e-invoice, QR price list and report entries are hidden for bookkeeping
            ' users only.
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
                ' Worked case for a KNJIGOVODSTVO user: these nine entries are hidden. The
                ' non-BLAGAJNA branch below then disables the administrators button and hides the
                ' staff, device and touch items and the whole fiscal menu. The database update
                ' item is hidden at the end. The work-licence info item is never hidden for this
                ' type.
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_podesavanje").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_posrednik").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_mojeracun").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_eposlovanje").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_ieracun").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_qrkod_cjenik").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_izvjestaji").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_izvjestaji_kartice_m2pay").SharedProps.Visible = False
            End If

            ' BLAGAJNA is the only type that keeps the administrators button, staff and manager
            ' rights, and the till, print and device settings.
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM <> Enum_KORISNIK_INDEX.BLAGAJNA Then
                ' Worked case for a type that is neither BLAGAJNA nor KNJIGOVODSTVO: it loses the
                ' administrators button and these settings items. It keeps the external e-invoice
                ' entries, and its fiscal menu is set as in the Else branch below.
                UltraButton_SET_ENABLED(btn_ser_administrators, False)
                UltraToolbarsManager.Tools("tool_ser_pod_rada_prava_djelatnik").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_rada_prava_voditelj").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_rada_tablica_racun").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ispisa_logo_tvrtke").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_dod_radno_vrijeme").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_dod_pred_nap_artikli").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_dod_pred_nap_racun").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_dod_auto_tasks").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_dod_prilagodene_opcije").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_dod_kasa").SharedProps.Visible = False

                'TOUCH 
                UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_main").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_font").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_top").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_Filtrirana_touch_grupa").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena_nazivi").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena_postavke").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_kartica_djelatnici").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_vaga").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_barcode").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_display_kupac").SharedProps.Visible = False

                ' These external-system items are hidden only in this branch. The solsato and
                ' calvatec entries are left out because the custom-module checks after this block
                ' set them for every user type.
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_gocrypto").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_solvevo").SharedProps.Visible = False

                UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice_m2pay").SharedProps.Visible = False
                UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice_m2pay_rad").SharedProps.Visible = False

                'FISK
                If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
                    ' KNJIGOVODSTVO is tested inside the non-BLAGAJNA branch, so it ends here and
                    ' loses the whole fiscal menu. BLAGAJNA never reaches this test, and this
                    ' method does not touch its fiscal items.
                    UltraToolbarsManager.Tools("tool_ser_pod_fisk").SharedProps.Visible = False
                Else
                    ' For those other types the fiscal menu and its settings stay visible, while
                    ' certificate, status and internal-act entries are hidden.
                    UltraToolbarsManager.Tools("tool_ser_pod_fisk").SharedProps.Visible = True
                    UltraToolbarsManager.Tools("tool_ser_pod_fisk_postavke").SharedProps.Visible = True
                    UltraToolbarsManager.Tools("tool_ser_pod_fisk_certifikat").SharedProps.Visible = False
                    UltraToolbarsManager.Tools("tool_ser_pod_fisk_certifikat_prod").SharedProps.Visible = False
                    UltraToolbarsManager.Tools("tool_ser_pod_fisk_status").SharedProps.Visible = False
                    UltraToolbarsManager.Tools("tool_ser_pod_fisk_interni_akt").SharedProps.Visible = False
                End If
            Else
                ' BLAGAJNA is not KNJIGOVODSTVO, so this item is already hidden by the earlier
                ' check. As set here, only KNJIGOVODSTVO users see the work-licence info.
                UltraToolbarsManager.Tools("tool_ser_info_licenca_work").SharedProps.Visible = False
            End If
            ' Both branches set the flag, so a repeated call follows the current custom-module
            ' setting, unlike the items that are only hidden.
            If mod_CUSTOM.mod_custom_SOLSATO_IS_USED = True Then
                ' Example: with mod_custom_SOLSATO_IS_USED True and mod_custom_CALVATEC_IS_USED
                ' False, the solsato entry is shown and the calvatec entry hidden for any user
                ' type, because these checks sit outside the user-type branches.
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_solsato").SharedProps.Visible = True
            Else
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_solsato").SharedProps.Visible = False
            End If
            If mod_CUSTOM.mod_custom_CALVATEC_IS_USED = True Then
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_calvatec").SharedProps.Visible = True
            Else
                UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_calvatec").SharedProps.Visible = False
            End If

            'AKO NIJE VL POSEBNA GRUPA BLAGAJNA, ONDA NE MOZE VIDJETI AZURIRANJE APLIKACIJE
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM <> Enum_KORISNIK_INDEX.BLAGAJNA Then
                ' A non-BLAGAJNA user ends with the update entry hidden in the database menu
                ' attached earlier. For BLAGAJNA this method does not set it, so there it keeps
                ' its configured visibility.
                UltraToolbarsManager.Tools("tool_ser_dbase_update").SharedProps.Visible = False
            End If

        Catch ex As Exception
            ' The code 90105 marks failures in this method. The exception is only logged, so the
            ' caller gets no signal and the toolbar stays as far as the steps before the failure
            ' set it.
            mod_log_ErrorFileWrite("90105" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region


End Class
