' Styles the form's labels, text boxes, calendar combos and buttons, and switches the form between
' a read-only view and an edit view. Each view sets enum_FormMode, then shows either a label or
' its paired text box for every field. It then chooses which buttons are visible and what hint
' lab_F_options shows, based on varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM. The GotFocus and
' LostFocus handlers restyle a text box as focus enters and leaves it, and rewrite the same hint
' label. Every method catches its own exceptions and writes a distinct numeric code plus the
' exception text to mod_log_ErrorFileWrite, so no error reaches the caller.
Imports Gma.QrCodeNet.Encoding
Imports Gma.QrCodeNet.Encoding.Windows.Forms
Imports BluePOSM_Pekara_Solsato.Public_Declarations_for_BluePOS

Partial Public Class frm_Service_Info_LICENCA_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes each control to the SET_GUI_FORMS_* helper for its kind. Everything runs inside one
    ''' Try, so an exception on one control skips all the controls after it. Those controls stay in
    ''' their designer look, and the only sign is the logged entry.
    ''' </summary>
    Public Sub Display_GUI()
        Try
            ' The back colour comes from the shared ObjSkin_FORMS object, so it must already be
            ' set up before this runs.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'STATIC LABELS SET GUI
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_2)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_3)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_4)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_5)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_6)

            ' The main group runs from lbl_stat_main_1 to lbl_stat_main_10, and every one goes
            ' through SET_GUI_FORMS_LABEL_STATIC. The numbered groups below go through
            ' SET_GUI_FORMS_LABEL_STATIC2 instead.
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_7)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_8)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_9)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_10)

            '1
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_1)
            ' Row 2 below skips lbl_stat_2_5 and lbl_stat_2_7, and rows 3 to 11 list only some of
            ' their labels. Any label left out of these calls keeps its designer styling.
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_2)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_3)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_4)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_5)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_6)

            '2
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_1)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_2)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_3)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_4)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_6)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_8)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_9)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_10)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_11)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_12)

            '3-4
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_3_7)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_4_3)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_4_9)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_4_10)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_4_11)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_7_1)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_8_5)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_9_1)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_9_2)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_9_3)

            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_10_1)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_10_2)

            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_11_1)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_11_2)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_11_3)

            ' These are the read-only value labels that SetView_READONLY shows in place of the
            ' matching txt_ boxes. Each one shares its field suffix with its text box.
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_tip_objekta)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_naziv_objekta)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_adresa_objekta_naziv)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_adresa_objekta_broj)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_postanski_broj_objekta)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_mjesto_objekta)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_naziv_tvrtke)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_adresa_tvrtke_naziv)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_adresa_tvrtke_broj)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_postanski_broj_tvrtke)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_mjesto_tvrtke)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_vlasnik)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_oib)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_IBAN)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_tel)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_fax)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_kontakt_osoba)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_kontakt_mob)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_kontakt_email)

            'LICENCE ADMIN
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_admin_name)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_admin_oib)

            ' The licence detail labels get the same main-label styling as the company and site
            ' fields.
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_lic_ID)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_main_hardware_ID)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_calc_hardware_ID)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_datum_registracije)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_program_type)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_korisnik_type)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_program_status)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_activation_code)

            ' lab_F_options is styled once here. Its text and visibility are then rewritten by
            ' both SetView methods and by the GotFocus handler.
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)

            'TEXTBOX
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_skladiste)
            ' Every text box starts in the lost-focus style. The GotFocus handler switches a box
            ' to the focused style, and the LostFocus handler switches it back. A box therefore
            ' looks focused only while it holds focus. This list names the same 25 boxes as both
            ' handlers' Handles clauses, so a new box must be added in all three places.
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_korisnik_type)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_licenca_type)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_program_type)

            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_tip_objekta)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_naziv_objekta)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_adresa_objekta_naziv)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_adresa_objekta_broj)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_postanski_broj_objekta)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_mjesto_objekta)

            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_naziv_tvrtke)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_adresa_tvrtke_naziv)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_adresa_tvrtke_broj)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_postanski_broj_tvrtke)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_mjesto_tvrtke)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_vlasnik)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_oib)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_IBAN)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_tel)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_fax)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_kontakt_osoba)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_kontakt_mob)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_kontakt_email)

            'SET LICENCE ADMIN
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_add_demo_licenca)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_napomena)

            'SET ULTRA CALENDAR
            Call SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_Datum_Lic_START)
            ' The start and end date combos get the same styling. They share the calendar look
            ' styled on the next call.
            Call SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_Datum_Lic_END)
            'SET ULTRA LOOK
            Call SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(UltraCalendarLookMain)


            ' All eight buttons are styled here whether or not they are shown. Which ones are
            ' visible is decided later in SetView_READONLY and SetView_EDIT.
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_TestData)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OnlineReg)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)

        Catch ex As Exception
            ' 56007605 identifies this method in the error log. Each method in this file logs its
            ' own code.
            Call mod_log_ErrorFileWrite(56007605 & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the form into read-only mode: each value is shown as a label and its text box is
    ''' hidden. The last step calls Detalji_Objekta_Set_Visible_Based_Of_Program_User. Because it
    ''' runs after every assignment here, any visibility it sets wins over the values set in this
    ''' method.
    ''' </summary>
    Private Sub SetView_READONLY()
        Try

            ' The mode is recorded before any control changes, so it is already set even if a
            ' later line throws and the rest is skipped.
            enum_FormMode = Enum_DialogMode.VIEW_READONLY


            ' Each field follows the pattern "text box hidden, label shown". SetView_EDIT applies
            ' the exact mirror image, so a field added to one method needs the opposite pair in
            ' the other.
            txt_program_type.Visible = False
            lbl_program_type.Visible = True

            txt_korisnik_type.Visible = False
            lbl_korisnik_type.Visible = True

            txt_licenca_type.Visible = False
            lbl_licenca_type.Visible = True

            ' The demo-licence field follows the same swap, but here the label line comes before
            ' the text box line.
            lbl_add_demo_licenca.Visible = True
            txt_add_demo_licenca.Visible = False

            ' lbl_admin_oib is made visible without a text box being hidden. In edit mode it is
            ' simply hidden.
            lbl_admin_oib.Visible = True
            'skladiste
            txt_skladiste.Visible = False

            lbl_skladiste.Visible = True

            txt_tip_objekta.Visible = False
            lbl_tip_objekta.Visible = True


            txt_naziv_objekta.Visible = False
            lbl_naziv_objekta.Visible = True


            txt_adresa_objekta_naziv.Visible = False
            lbl_adresa_objekta_naziv.Visible = True

            txt_adresa_objekta_broj.Visible = False
            lbl_adresa_objekta_broj.Visible = True


            txt_postanski_broj_objekta.Visible = False
            lbl_postanski_broj_objekta.Visible = True


            txt_mjesto_objekta.Visible = False
            lbl_mjesto_objekta.Visible = True

            txt_naziv_tvrtke.Visible = False
            lbl_naziv_tvrtke.Visible = True


            txt_adresa_tvrtke_naziv.Visible = False
            lbl_adresa_tvrtke_naziv.Visible = True
            txt_adresa_tvrtke_broj.Visible = False
            lbl_adresa_tvrtke_broj.Visible = True


            txt_postanski_broj_tvrtke.Visible = False
            lbl_postanski_broj_tvrtke.Visible = True


            txt_mjesto_tvrtke.Visible = False
            lbl_mjesto_tvrtke.Visible = True


            txt_vlasnik.Visible = False
            lbl_vlasnik.Visible = True


            txt_oib.Visible = False
            lbl_oib.Visible = True


            txt_IBAN.Visible = False
            lbl_IBAN.Visible = True


            txt_tel.Visible = False
            lbl_tel.Visible = True


            txt_fax.Visible = False
            lbl_fax.Visible = True


            txt_kontakt_osoba.Visible = False
            lbl_kontakt_osoba.Visible = True


            txt_kontakt_mob.Visible = False
            lbl_kontakt_mob.Visible = True


            txt_kontakt_email.Visible = False
            lbl_kontakt_email.Visible = True

            ' The notes box and its caption lbl_stat_8_5 are hidden outright in read-only mode
            ' rather than swapped for a label. SetView_EDIT shows both again.
            lbl_stat_8_5.Visible = False
            txt_napomena.Visible = False

            ' With the PC program type, all eight buttons are hidden and the hint label carries
            ' the read-only text. For example, PC shows lab_F_options with
            ' frm_lic_Foption_READONLY. Any other type shows Tisak, Izmjena and Cancel, and hides
            ' and empties the hint.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Tisak.Visible = False
                UltraButton_Izmjena.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_OnlineReg.Visible = False
                UltraButton_TestData.Visible = False
                UltraButton_Keyboard.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False

                ' On PC the hint label is the only on-screen guide to the available actions,
                ' because no button is left visible.
                lab_F_options.Visible = True
                lab_F_options.Text = frm_lic_Foption_READONLY
            Else
                ' Outside PC, read-only mode offers exactly three buttons. OnlineReg, TestData,
                ' Keyboard and the up/down buttons appear only in edit mode.
                UltraButton_Tisak.Visible = True
                UltraButton_Izmjena.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_OnlineReg.Visible = False
                UltraButton_TestData.Visible = False
                UltraButton_Keyboard.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False

                lab_F_options.Visible = False
                lab_F_options.Text = ""

            End If

            'do
            Call Detalji_Objekta_Set_Visible_Based_Of_Program_User()

        Catch ex As Exception
            ' Logged with code 56007609 if any step above fails. Controls already changed keep
            ' their new state, so the form can be left half switched.
            Call mod_log_ErrorFileWrite(56007609 & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the form into edit mode, mirroring SetView_READONLY. Each text box is shown and its
    ''' label hidden, the buttons are picked by program type, and three helper calls adjust
    ''' visibility. Focus is then moved to txt_program_type.
    ''' </summary>
    Private Sub SetView_EDIT()
        Try
            ' As in read-only mode, the mode is stored before any control changes.
            enum_FormMode = Enum_DialogMode.VIEW_EDIT

            txt_program_type.Visible = True
            lbl_program_type.Visible = False

            txt_korisnik_type.Visible = True
            lbl_korisnik_type.Visible = False
            txt_licenca_type.Visible = True
            lbl_licenca_type.Visible = False

            lbl_add_demo_licenca.Visible = False
            txt_add_demo_licenca.Visible = True

            lbl_admin_oib.Visible = False
            'skladiste
            txt_skladiste.Visible = True

            lbl_skladiste.Visible = False

            txt_tip_objekta.Visible = True
            lbl_tip_objekta.Visible = False


            txt_naziv_objekta.Visible = True
            lbl_naziv_objekta.Visible = False


            txt_adresa_objekta_naziv.Visible = True
            lbl_adresa_objekta_naziv.Visible = False

            txt_adresa_objekta_broj.Visible = True
            lbl_adresa_objekta_broj.Visible = False


            txt_postanski_broj_objekta.Visible = True
            lbl_postanski_broj_objekta.Visible = False


            txt_mjesto_objekta.Visible = True
            lbl_mjesto_objekta.Visible = False

            txt_naziv_tvrtke.Visible = True
            lbl_naziv_tvrtke.Visible = False


            txt_adresa_tvrtke_naziv.Visible = True
            lbl_adresa_tvrtke_naziv.Visible = False
            txt_adresa_tvrtke_broj.Visible = True
            lbl_adresa_tvrtke_broj.Visible = False


            txt_postanski_broj_tvrtke.Visible = True
            lbl_postanski_broj_tvrtke.Visible = False


            txt_mjesto_tvrtke.Visible = True
            lbl_mjesto_tvrtke.Visible = False


            txt_vlasnik.Visible = True
            lbl_vlasnik.Visible = False


            txt_oib.Visible = True
            lbl_oib.Visible = False


            txt_IBAN.Visible = True
            lbl_IBAN.Visible = False


            txt_tel.Visible = True
            lbl_tel.Visible = False


            txt_fax.Visible = True
            lbl_fax.Visible = False


            txt_kontakt_osoba.Visible = True
            lbl_kontakt_osoba.Visible = False


            txt_kontakt_mob.Visible = True
            lbl_kontakt_mob.Visible = False


            txt_kontakt_email.Visible = True
            lbl_kontakt_email.Visible = False

            ' Notes and their caption are visible only in edit mode.
            lbl_stat_8_5.Visible = True
            txt_napomena.Visible = True

            ' On PC the buttons are hidden again and the hint starts as frm_lic_Foption_EDIT.
            ' Outside PC, Tisak and Izmjena are hidden while Cancel, OnlineReg, TestData, Keyboard
            ' and up/down are shown.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Tisak.Visible = False
                UltraButton_Izmjena.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_OnlineReg.Visible = False
                UltraButton_TestData.Visible = False
                UltraButton_Keyboard.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False

                lab_F_options.Visible = True
                lab_F_options.Text = frm_lic_Foption_EDIT
            Else
                '1.1.3
                UltraButton_Tisak.Visible = False
                UltraButton_Izmjena.Visible = False

                UltraButton_Cancel.Visible = True
                UltraButton_OnlineReg.Visible = True

                UltraButton_TestData.Visible = True
                UltraButton_Keyboard.Visible = True
                UltraButton_down.Visible = True
                UltraButton_up.Visible = True

                lab_F_options.Visible = False
                lab_F_options.Text = ""

            End If

            'do
            Call Detalji_Licence_Set_Unvisible()
            ' These helpers run in this order after all the swaps above. Whatever visibility they
            ' set overrides this method's own assignments, and a later helper overrides an earlier
            ' one.
            Call Detalji_Objekta_Set_Visible_Based_Of_Program_User()
            Call TipLicence_Set_Visible_Based_Of_Params()


            ' Focus goes last, after the helpers have run. When txt_program_type takes focus,
            ' Textbox_ALL_GotFocus replaces the frm_lic_Foption_EDIT hint set above with
            ' frm_lic_Foption_EDIT_WITH_F4, so the F4 hint is what shows on entering edit mode.
            txt_program_type.Select()
            txt_program_type.Focus()


        Catch ex As Exception
            Call mod_log_ErrorFileWrite(56007610 & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shared GotFocus handler for all 25 data-entry boxes. It applies the focused style and picks
    ''' the hint for lab_F_options. The hint text is rewritten even when the label is hidden, which
    ''' happens in non-PC mode.
    ''' </summary>
    Private Sub Textbox_ALL_GotFocus(sender As System.Object, e As System.EventArgs) Handles txt_program_type.GotFocus, _
                                                                                             txt_korisnik_type.GotFocus, _
                                                                                             txt_licenca_type.GotFocus, _
                                                                                             txt_tip_objekta.GotFocus, _
                                                                                             txt_naziv_objekta.GotFocus, _
                                                                                             txt_adresa_objekta_naziv.GotFocus, _
                                                                                             txt_adresa_objekta_broj.GotFocus, _
                                                                                             txt_postanski_broj_objekta.GotFocus, _
                                                                                             txt_mjesto_objekta.GotFocus, _
                                                                                             txt_naziv_tvrtke.GotFocus, _
                                                                                             txt_adresa_tvrtke_naziv.GotFocus, _
                                                                                             txt_adresa_tvrtke_broj.GotFocus, _
                                                                                             txt_postanski_broj_tvrtke.GotFocus, _
                                                                                             txt_mjesto_tvrtke.GotFocus, _
                                                                                             txt_vlasnik.GotFocus, _
                                                                                             txt_oib.GotFocus, _
                                                                                             txt_IBAN.GotFocus, _
                                                                                             txt_tel.GotFocus, _
                                                                                             txt_fax.GotFocus, _
                                                                                             txt_kontakt_osoba.GotFocus, _
                                                                                             txt_kontakt_mob.GotFocus, _
                                                                                             txt_kontakt_email.GotFocus, _
                                                                                             txt_skladiste.GotFocus, _
                                                                                             txt_add_demo_licenca.GotFocus, _
                                                                                             txt_napomena.GotFocus
        Try

            ' sender must be a TextBox. Any other control wired to this handler would throw in
            ' CType, and that exception is only logged.
            Dim tb As TextBox = CType(sender, TextBox)
            Call SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(tb)

            ' The choice is made by control Name, not by reference. If a box is renamed in the
            ' designer, it silently falls through to Case Else.
            Dim tbName As String = tb.Name

            ' Only the three type boxes give the F4 hint. Focusing txt_licenca_type shows
            ' frm_lic_Foption_EDIT_WITH_F4.
            Select Case tbName
                Case "txt_program_type"
                    lab_F_options.Text = frm_lic_Foption_EDIT_WITH_F4

                Case "txt_korisnik_type"
                    lab_F_options.Text = frm_lic_Foption_EDIT_WITH_F4

                Case "txt_licenca_type"
                    lab_F_options.Text = frm_lic_Foption_EDIT_WITH_F4
                ' Every other box resets the hint to the plain edit text. Moving from
                ' txt_program_type to txt_oib therefore changes the hint from the F4 text back to
                ' frm_lic_Foption_EDIT.
                Case Else
                    lab_F_options.Text = frm_lic_Foption_EDIT
            End Select

        Catch ex As Exception
            ' Logged with code 56007611. If the cast fails, neither the style nor the hint
            ' changes.
            Call mod_log_ErrorFileWrite(56007611 & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shared LostFocus handler for the same 25 boxes. It only restores the style Display_GUI gave
    ''' them at start, and it leaves lab_F_options unchanged. The hint therefore keeps the text from
    ''' the last GotFocus until another box takes focus.
    ''' </summary>
    Private Sub Textbox_ALL_LostFocus(sender As System.Object, e As System.EventArgs) Handles txt_program_type.LostFocus, _
                                                                                              txt_korisnik_type.LostFocus, _
                                                                                              txt_licenca_type.LostFocus, _
                                                                                              txt_tip_objekta.LostFocus, _
                                                                                              txt_naziv_objekta.LostFocus, _
                                                                                              txt_adresa_objekta_naziv.LostFocus, _
                                                                                              txt_adresa_objekta_broj.LostFocus, _
                                                                                              txt_postanski_broj_objekta.LostFocus, _
                                                                                              txt_mjesto_objekta.LostFocus, _
                                                                                              txt_naziv_tvrtke.LostFocus, _
                                                                                              txt_adresa_tvrtke_naziv.LostFocus, _
                                                                                              txt_adresa_tvrtke_broj.LostFocus, _
                                                                                              txt_postanski_broj_tvrtke.LostFocus, _
                                                                                              txt_mjesto_tvrtke.LostFocus, _
                                                                                              txt_vlasnik.LostFocus, _
                                                                                              txt_oib.LostFocus, _
                                                                                              txt_IBAN.LostFocus, _
                                                                                              txt_tel.LostFocus, _
                                                                                              txt_fax.LostFocus, _
                                                                                              txt_kontakt_osoba.LostFocus, _
                                                                                              txt_kontakt_mob.LostFocus, _
                                                                                              txt_kontakt_email.LostFocus, _
                                                                                              txt_skladiste.LostFocus, _
                                                                                              txt_add_demo_licenca.LostFocus, _
                                                                                              txt_napomena.LostFocus
        Try

            ' The same cast rule applies as on GotFocus: only TextBox senders can be handled.
            Dim tb As TextBox = CType(sender, TextBox)
            ' This is the same call Display_GUI makes for every box, so a box that loses focus
            ' looks exactly as it did when the form was first styled.
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(tb)

        Catch ex As Exception
            ' 56007612 marks failures in the lost-focus path. A failure here can leave a box in
            ' its focused style after focus has moved on.
            Call mod_log_ErrorFileWrite(56007612 & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
