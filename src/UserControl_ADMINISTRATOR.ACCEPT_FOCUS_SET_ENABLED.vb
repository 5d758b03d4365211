' Sets how the administrator panel's buttons and drop-down buttons take focus and become enabled,
' based on the licensed program type. The public routine switches AcceptsFocus for a fixed set of
' controls all at once: true in PC mode, false in every other mode. The two private helpers apply
' a requested enabled state to one control. They record a disabled request in AccessibleName as
' "NO", keep the control enabled in PC mode whatever was asked, and then pass it to a mod_GUI_MAIN
' routine. All three read the same licence setting, so varConfig_LICENCE_WORK must be filled
' before any of them runs, and each one logs its exceptions instead of raising them.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Newtonsoft.Json

Imports BluePOSM.mod_GUI_MAIN
Imports BluePOSM.frm_Main_MDI_Form

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    'SET PROPERTIES FOR GUI ==================================================================================================================
    Public Sub SetAllButtons_ACCEPT_FOCUS()
        ' An exception on any assignment stops the rest of the list, so controls after the failing
        ' one keep their previous AcceptsFocus value.
        Try

            ' Only the PC program type gets focusable controls; every other enum value takes the
            ' Else branch. When adding a control to the panel, add it to both branches so it
            ' switches with the rest.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.btn_exit.AcceptsFocus = True

                Me.udd_artikli.AcceptsFocus = True
                Me.btn_osn_grupe_artikala.AcceptsFocus = True
                Me.btn_osn_grupe_touch_screen.AcceptsFocus = True
                Me.btn_osn_grupe_pdv.AcceptsFocus = True
                Me.btn_osn_djelatnici.AcceptsFocus = True
                Me.btn_osn_dobavljaci.AcceptsFocus = True
                Me.btn_osn_tvrtke.AcceptsFocus = True
                Me.btn_osn_narucitelji.AcceptsFocus = True
                Me.btn_osn_mjesta_otpreme.AcceptsFocus = True
                Me.btn_osn_nacini_placanja.AcceptsFocus = True
                Me.btn_preg_svi_racuni.AcceptsFocus = True
                Me.btn_preg_dnevna_lista.AcceptsFocus = True
                Me.udd_preg_detaljna_lista.AcceptsFocus = True
                Me.udd_preg_racuni_radni.AcceptsFocus = True
                Me.btn_preg_posebna_lista.AcceptsFocus = True
                Me.btn_preg_racuni_za_tvrtke.AcceptsFocus = True
                Me.btn_preg_racuni_za_kred_kartice.AcceptsFocus = True
                Me.btn_preg_racuni_za_nacin_placanja.AcceptsFocus = True
                Me.btn_preg_racuni_za_pojed_tvrtke.AcceptsFocus = True
                Me.btn_preg_stornirani_racuni.AcceptsFocus = True

                Me.udd_izvj_fin_dnevno.AcceptsFocus = True
                Me.udd_izvj_fin_period.AcceptsFocus = True
                Me.udd_izvj_mat_dnevno.AcceptsFocus = True
                Me.udd_izvj_mat_period.AcceptsFocus = True
                Me.btn_izvj_ulazni_racuni.AcceptsFocus = True
                Me.btn_izvj_izlazni_racuni.AcceptsFocus = True
                Me.udd_izvj_dnevni_prometi.AcceptsFocus = True
                Me.udd_izvj_specific.AcceptsFocus = True
                Me.udd_izvj_napojnica.AcceptsFocus = True
                Me.udd_izvj_prometa_i_napojnica.AcceptsFocus = True

                Me.udd_manag_ured_racuni.AcceptsFocus = True
                Me.udd_manag_fisk_racuni.AcceptsFocus = True
                Me.udd_manag_fisk_napojnice.AcceptsFocus = True
                Me.udd_manag_napojnice.AcceptsFocus = True
                Me.udd_manag_ponude.AcceptsFocus = True
                Me.btn_manag_CJENIK.AcceptsFocus = True
                Me.btn_manag_NALJEPNICE_ISPIS.AcceptsFocus = True
                Me.udd_manag_e_racuni.AcceptsFocus = True
                Me.btn_manag_TEMP4.AcceptsFocus = True
                Me.btn_manag_TEMP5.AcceptsFocus = True

                Me.udd_sklad_primke.AcceptsFocus = True
                Me.udd_sklad_izdatnice.AcceptsFocus = True
                Me.btn_sklad_pocetno_stanje.AcceptsFocus = True
                Me.udd_sklad_stanje_osnovno.AcceptsFocus = True
                Me.udd_sklad_stanje_detaljno.AcceptsFocus = True
                Me.udd_sklad_alati.AcceptsFocus = True
                Me.udd_sklad_izvjestaji.AcceptsFocus = True
                Me.udd_sklad_inventura.AcceptsFocus = True
                Me.udd_sklad_narudzbenice.AcceptsFocus = True
                Me.udd_sklad_kalkulacija_cijena.AcceptsFocus = True

                Me.udd_ser_podesavanje.AcceptsFocus = True
                Me.btn_ser_administrators.AcceptsFocus = True
                Me.udd_ser_baza_podataka.AcceptsFocus = True
                Me.btn_ser_poslovna_godina.AcceptsFocus = True
                Me.udd_ser_info.AcceptsFocus = True
                Me.udd_ser_auto_zadaci.AcceptsFocus = True
                Me.udd_ser_ext_sustavi.AcceptsFocus = True
                Me.btn_ser_log.AcceptsFocus = True
                Me.btn_ser_pokretanje_programa.AcceptsFocus = True
                Me.btn_ser_dnevni_polog.AcceptsFocus = True
            Else
                ' This branch mirrors the PC list above control for control, with False instead of
                ' True, so both lists must name the same controls.
                Me.btn_exit.AcceptsFocus = False

                Me.udd_artikli.AcceptsFocus = False
                Me.btn_osn_grupe_artikala.AcceptsFocus = False
                Me.btn_osn_grupe_touch_screen.AcceptsFocus = False
                Me.btn_osn_grupe_pdv.AcceptsFocus = False
                Me.btn_osn_djelatnici.AcceptsFocus = False
                Me.btn_osn_dobavljaci.AcceptsFocus = False
                Me.btn_osn_tvrtke.AcceptsFocus = False
                Me.btn_osn_narucitelji.AcceptsFocus = False
                Me.btn_osn_mjesta_otpreme.AcceptsFocus = False
                Me.btn_osn_nacini_placanja.AcceptsFocus = False
                Me.btn_preg_svi_racuni.AcceptsFocus = False
                Me.btn_preg_dnevna_lista.AcceptsFocus = False
                Me.udd_preg_detaljna_lista.AcceptsFocus = False
                Me.udd_preg_racuni_radni.AcceptsFocus = False
                Me.btn_preg_posebna_lista.AcceptsFocus = False
                Me.btn_preg_racuni_za_tvrtke.AcceptsFocus = False
                Me.btn_preg_racuni_za_kred_kartice.AcceptsFocus = False
                Me.btn_preg_racuni_za_nacin_placanja.AcceptsFocus = False
                Me.btn_preg_racuni_za_pojed_tvrtke.AcceptsFocus = False
                Me.btn_preg_stornirani_racuni.AcceptsFocus = False

                Me.udd_izvj_fin_dnevno.AcceptsFocus = False
                Me.udd_izvj_fin_period.AcceptsFocus = False
                Me.udd_izvj_mat_dnevno.AcceptsFocus = False
                Me.udd_izvj_mat_period.AcceptsFocus = False
                Me.btn_izvj_ulazni_racuni.AcceptsFocus = False
                Me.btn_izvj_izlazni_racuni.AcceptsFocus = False
                Me.udd_izvj_dnevni_prometi.AcceptsFocus = False
                Me.udd_izvj_specific.AcceptsFocus = False
                Me.udd_izvj_napojnica.AcceptsFocus = False
                Me.udd_izvj_prometa_i_napojnica.AcceptsFocus = False

                Me.udd_manag_ured_racuni.AcceptsFocus = False
                Me.udd_manag_fisk_racuni.AcceptsFocus = False
                Me.udd_manag_fisk_napojnice.AcceptsFocus = False
                Me.udd_manag_napojnice.AcceptsFocus = False
                Me.udd_manag_ponude.AcceptsFocus = False
                Me.btn_manag_CJENIK.AcceptsFocus = False
                Me.btn_manag_NALJEPNICE_ISPIS.AcceptsFocus = False
                Me.udd_manag_e_racuni.AcceptsFocus = False
                Me.btn_manag_TEMP4.AcceptsFocus = False
                Me.btn_manag_TEMP5.AcceptsFocus = False

                Me.udd_sklad_primke.AcceptsFocus = False
                Me.udd_sklad_izdatnice.AcceptsFocus = False
                Me.btn_sklad_pocetno_stanje.AcceptsFocus = False
                Me.udd_sklad_stanje_osnovno.AcceptsFocus = False
                Me.udd_sklad_stanje_detaljno.AcceptsFocus = False
                Me.udd_sklad_alati.AcceptsFocus = False
                Me.udd_sklad_izvjestaji.AcceptsFocus = False
                Me.udd_sklad_inventura.AcceptsFocus = False
                Me.udd_sklad_narudzbenice.AcceptsFocus = False
                Me.udd_sklad_kalkulacija_cijena.AcceptsFocus = False

                Me.udd_ser_podesavanje.AcceptsFocus = False
                Me.btn_ser_administrators.AcceptsFocus = False
                Me.udd_ser_baza_podataka.AcceptsFocus = False
                Me.btn_ser_poslovna_godina.AcceptsFocus = False
                Me.udd_ser_info.AcceptsFocus = False
                Me.udd_ser_auto_zadaci.AcceptsFocus = False
                Me.udd_ser_ext_sustavi.AcceptsFocus = False
                Me.btn_ser_log.AcceptsFocus = False
                Me.btn_ser_pokretanje_programa.AcceptsFocus = False
                Me.btn_ser_dnevni_polog.AcceptsFocus = False
            End If

        Catch ex As Exception
            ' The numeric prefix sets this catch's log entries apart from the two helpers below,
            ' which use their own codes.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90445" & vbNewLine & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Applies a requested enabled state to one UltraButton. The request is always stored in
    ''' AccessibleName, even in PC mode where it does not affect Enabled, so later code can still
    ''' read whether the button was meant to be off.
    ''' </summary>
    Private Sub UltraButton_SET_ENABLED(ByVal inButton As Infragistics.Win.Misc.UltraButton, ByVal IsEnabled As Boolean)
        Try
            ' False stores the literal "NO"; True clears the property to Nothing. These are the
            ' only two values this helper ever writes.
            If IsEnabled = False Then
                inButton.AccessibleName = "NO"
            Else
                inButton.AccessibleName = Nothing
            End If

            ' In PC mode the button is enabled whatever IsEnabled says. For example, a call with
            ' IsEnabled = False leaves Enabled = True and AccessibleName = "NO".
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                inButton.Enabled = True
            Else
                ' In other modes Enabled simply follows IsEnabled, so False gives Enabled = False
                ' and AccessibleName = "NO".
                If IsEnabled = False Then
                    inButton.Enabled = False
                Else
                    inButton.Enabled = True
                End If
            End If

            ' This call comes after AccessibleName and Enabled are both set, so the mod_GUI_MAIN
            ' routine sees the final state of the button.
            mod_GUI_MAIN.SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(inButton)
        Catch ex As Exception
            ' The button can be left partly updated here. For example, AccessibleName may already
            ' be changed while Enabled is not.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9434016" & vbNewLine & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Same logic as the UltraButton helper, for UltraDropDownButton controls, which it takes as a
    ''' separate parameter type.
    ''' </summary>
    Private Sub UltraDropButton_SET_ENABLED(ByVal inDropButton As Infragistics.Win.Misc.UltraDropDownButton, ByVal IsEnabled As Boolean)
        Try
            If IsEnabled = False Then
                inDropButton.AccessibleName = "NO"
            Else
                inDropButton.AccessibleName = Nothing
            End If

            ' In PC mode the drop-down stays enabled and only AccessibleName carries the request;
            ' in other modes Enabled follows IsEnabled.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                inDropButton.Enabled = True
            Else
                If IsEnabled = False Then
                    inDropButton.Enabled = False
                Else
                    inDropButton.Enabled = True
                End If
            End If

            ' This uses the drop-down counterpart of the mod_GUI_MAIN routine and runs after both
            ' properties are final, matching the button helper.
            mod_GUI_MAIN.SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(inDropButton)
        Catch ex As Exception
            ' This code is separate from the button helper's, so log entries show which of the two
            ' helpers failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9821016" & vbNewLine & ex.ToString())
        End Try
    End Sub

End Class
