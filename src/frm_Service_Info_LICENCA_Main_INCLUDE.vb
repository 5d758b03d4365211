' Handles keyboard, mouse and button input on the licence info form: it moves focus between text
' boxes and two calendar combos, opens selectors or on-screen input helpers for fields, and keeps
' two fields to the values mod_LANGUAGE.str_D or str_N. Button clicks are routed by control name
' to StartOption_ routines that fill test data, print, or switch the form into edit view. The
' click and input helpers first check varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM and do nothing
' when it is PC. Every handler catches its own exceptions and writes them to the error log under a
' fixed numeric tag.
Imports Newtonsoft.Json
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frm_Service_Info_LICENCA_Main
    Inherits System.Windows.Forms.Form

#Region "  Textbox_ALL_ ---------------------------------------------------------------------------"
    ''' <summary>
    ''' Enter and Down move focus forward in tab order and Up moves it back. F4 opens a selector,
    ''' but only for the three type fields. Unlike the calendar handler below, e.Handled is never
    ''' set here, so the TextBox still gets the key.
    ''' </summary>
    Private Sub Textbox_ALL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_tip_objekta.KeyDown, txt_naziv_tvrtke.KeyDown, txt_adresa_tvrtke_naziv.KeyDown, txt_postanski_broj_tvrtke.KeyDown, txt_vlasnik.KeyDown, txt_oib.KeyDown, txt_tel.KeyDown, txt_fax.KeyDown, txt_postanski_broj_objekta.KeyDown, txt_adresa_objekta_naziv.KeyDown, txt_naziv_objekta.KeyDown, txt_skladiste.KeyDown, txt_IBAN.KeyDown, txt_add_demo_licenca.KeyDown, txt_napomena.KeyDown, txt_adresa_objekta_broj.KeyDown, txt_mjesto_objekta.KeyDown, txt_mjesto_tvrtke.KeyDown, txt_adresa_tvrtke_broj.KeyDown, txt_kontakt_osoba.KeyDown, txt_kontakt_email.KeyDown, txt_kontakt_mob.KeyDown, txt_korisnik_type.KeyDown, txt_program_type.KeyDown, txt_licenca_type.KeyDown
        Try

            Dim T_txt As TextBox = DirectCast(sender, Windows.Forms.TextBox)

            Select Case e.KeyCode

                Case Keys.Enter
                    ' The last True means wrap, so Enter in the last tab stop moves focus to the
                    ' first one, and Up in the first stop moves it to the last.
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case Keys.Down
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case Keys.Up
                    Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

                Case Keys.F4

                    ' The choice is made on the control's Name string, so renaming one of these
                    ' three boxes in the designer quietly removes its F4 action.
                    Select Case T_txt.Name

                        Case "txt_program_type"
                            StartOption_SELECT_PROGRAM_TYPE()

                        Case "txt_korisnik_type"
                            StartOption_SELECT_KORISNIK_PROGRAMA()

                        Case "txt_licenca_type"
                            StartOption_SELECT_TIP_LICENCE()

                    End Select

            End Select
        Catch ex As Exception
            ' Each handler logs under its own numeric tag, followed by the full exception text, so
            ' a log entry can be traced back to the handler that failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007613" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the two toggle fields to exactly str_D or str_N. Text whose upper-case form equals one
    ''' of them is replaced by that exact value. Anything else, including an empty box, becomes
    ''' str_N.
    ''' </summary>
    Private Sub Textbox_ALL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_skladiste.TextChanged, txt_add_demo_licenca.TextChanged
        Try
            Dim T_txt As TextBox = DirectCast(sender, Windows.Forms.TextBox)

            If T_txt.Text.ToUpper = mod_LANGUAGE.str_D Then
                T_txt.Text = mod_LANGUAGE.str_D

            ElseIf T_txt.Text.ToUpper = mod_LANGUAGE.str_N Then
                T_txt.Text = mod_LANGUAGE.str_N

            Else
                ' Catch-all case: for example, after Backspace empties the box, it ends up holding
                ' str_N instead of staying blank.
                T_txt.Text = mod_LANGUAGE.str_N

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007614" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' When the program type is PC, a click only moves focus. Otherwise the three type fields open
    ''' the same selectors as F4, toggle fields open a boolean input helper, and free-text fields
    ''' open a text input helper. Names matched by no case do nothing.
    ''' </summary>
    Private Sub Textbox_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tip_objekta.Click, txt_naziv_tvrtke.Click, txt_adresa_tvrtke_naziv.Click, txt_postanski_broj_tvrtke.Click, txt_vlasnik.Click, txt_oib.Click, txt_tel.Click, txt_fax.Click, txt_postanski_broj_objekta.Click, txt_adresa_objekta_naziv.Click, txt_naziv_objekta.Click, txt_skladiste.Click, txt_IBAN.Click, txt_add_demo_licenca.Click, txt_napomena.Click, txt_adresa_objekta_broj.Click, txt_mjesto_objekta.Click, txt_mjesto_tvrtke.Click, txt_adresa_tvrtke_broj.Click, txt_kontakt_osoba.Click, txt_kontakt_email.Click, txt_kontakt_mob.Click, txt_korisnik_type.Click, txt_program_type.Click, txt_licenca_type.Click

        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Exit Sub
            End If

            Dim T_txt As TextBox = DirectCast(sender, Windows.Forms.TextBox)

            Select Case T_txt.Name
                Case "txt_program_type" : StartOption_SELECT_PROGRAM_TYPE()
                Case "txt_korisnik_type" : StartOption_SELECT_KORISNIK_PROGRAMA()
                Case "txt_licenca_type" : StartOption_SELECT_TIP_LICENCE()


                ' Some names here, such as txt_stolovi, are not in this handler's Handles list.
                ' They are reached only when UltraButton_Keyboard passes the focused TextBox in
                ' directly.
                Case "txt_stolovi" : txt_sub_SELECT_DA_NE(T_txt)
                Case "txt_narudzba" : txt_sub_SELECT_DA_NE(T_txt)

                Case "txt_skladiste" : txt_sub_SELECT_DA_NE(T_txt)
                Case "txt_android" : txt_sub_SELECT_DA_NE(T_txt)

                Case "txt_add_demo_licenca" : txt_sub_SELECT_DA_NE(T_txt)
                Case "txt_add_ponovljena_licenca" : txt_sub_SELECT_DA_NE(T_txt)
                Case "txt_add_ukljuceno_odrzavanje" : txt_sub_SELECT_DA_NE(T_txt)
                Case "txt_add_sezonska_licenca" : txt_sub_SELECT_DA_NE(T_txt)
                Case "txt_add_najam_licence_period" : txt_sub_SELECT_DA_NE(T_txt)


                Case "txt_tip_objekta" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_naziv_objekta" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_adresa_objekta_naziv" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_adresa_objekta_broj" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_postanski_broj_objekta" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_mjesto_objekta" : txt_sub_SELECT_TEXT(T_txt)

                Case "txt_naziv_tvrtke" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_adresa_tvrtke_naziv" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_adresa_tvrtke_broj" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_postanski_broj_tvrtke" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_mjesto_tvrtke" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_vlasnik" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_oib" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_IBAN" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_tel" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_fax" : txt_sub_SELECT_TEXT(T_txt)

                Case "txt_kontakt_osoba" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_kontakt_mob" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_kontakt_email" : txt_sub_SELECT_TEXT(T_txt)
                Case "txt_napomena" : txt_sub_SELECT_TEXT(T_txt)

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007615" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Any printable key replaces the whole content of a toggle field, so the field never holds a
    ''' partial word. The comparison runs on Char.ToUpper of the key, so the upper- and lower-case
    ''' forms of str_D and str_N are both accepted.
    ''' </summary>
    Private Sub Textbox_DA_NE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_skladiste.KeyPress, txt_add_demo_licenca.KeyPress

        Try

            Dim T_txt As TextBox = DirectCast(sender, System.Windows.Forms.TextBox)

            Select Case Char.ToUpper(e.KeyChar)

                Case mod_LANGUAGE.str_D
                    ' Marking the key handled stops the TextBox from also inserting the typed
                    ' character after str_D.
                    e.Handled = True
                    T_txt.Text = mod_LANGUAGE.str_D

                Case mod_LANGUAGE.str_N
                    T_txt.Text = mod_LANGUAGE.str_N

                Case Else

                    ' Control characters such as Backspace are left to the TextBox. For example,
                    ' Backspace empties the box, and TextChanged then turns the empty text into
                    ' str_N.
                    If (Char.IsControl(e.KeyChar) = False) Then
                        T_txt.Text = mod_LANGUAGE.str_N
                    End If

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("626564522" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the boolean input helper. Its return value replaces the text unless it equals the
    ''' str_SYS_KEYBOARD_CANCELED sentinel. The PC check is repeated here so that direct callers are
    ''' skipped too.
    ''' </summary>
    Private Sub txt_sub_SELECT_DA_NE(ByRef in_TextBox As System.Windows.Forms.TextBox)
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Exit Sub
            End If

            Dim out_txt As String = mod_INPUT.mod_Input_INSERT_BOOLEAN(mod_LANGUAGE.frm_lic_regInfo_Keyboard_INSERT)

            If out_txt <> mod_INPUT.str_SYS_KEYBOARD_CANCELED Then

                in_TextBox.Text = out_txt

            End If

            ' Focus goes back to the box whether or not the helper was cancelled, so keyboard
            ' navigation continues from the same field.
            in_TextBox.Select()
            in_TextBox.Focus()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007616" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_sub_SELECT_TEXT(ByRef in_TextBox As System.Windows.Forms.TextBox)
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Exit Sub
            End If

            ' The current text and MaxLength are passed in, so the helper starts from the existing
            ' value and cannot return more characters than the box allows.
            Dim out_txt As String = mod_INPUT.mod_Input_INSERT_TEXT(in_TextBox.Text, in_TextBox.MaxLength, mod_LANGUAGE.frm_lic_regInfo_Keyboard_INSERT)

            If out_txt <> mod_INPUT.str_SYS_KEYBOARD_CANCELED Then

                ' Unlike the boolean helper, this one returns focus to the box only when the input
                ' was confirmed. On cancel, focus is left wherever the helper put it.
                in_TextBox.Text = out_txt

                in_TextBox.Select()
                in_TextBox.Focus()

            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007617" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "  UltraCalCombo_Datum_ -------------------------------------------------------------------"
    ''' <summary>
    ''' Navigation keys for the two date combos. While the calendar is open, the handler steps aside
    ''' so that Enter and the arrows act inside the dropdown. When it is closed, e.Handled is set
    ''' before focus moves, so the combo ignores the key.
    ''' </summary>
    Private Sub UltraCalCombo_Datum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraCalCombo_Datum_Lic_START.KeyDown, UltraCalCombo_Datum_Lic_END.KeyDown
        Try


            Dim CalCMB As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = DirectCast(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            If CalCMB.DroppedDown = True Then
                Exit Sub
            End If

            Select Case e.KeyCode

                Case Keys.Enter
                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case Keys.Down
                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case Keys.Up
                    e.Handled = True

                    ' Up goes to fixed targets rather than the previous tab stop: START goes to
                    ' txt_licenca_type and END goes to START. A third combo added to the Handles
                    ' list would get no Up behaviour until it has its own branch here.
                    If CalCMB.Name = "UltraCalCombo_Datum_Lic_START" Then
                        txt_licenca_type.Select()
                        txt_licenca_type.Focus()

                    ElseIf CalCMB.Name = "UltraCalCombo_Datum_Lic_END" Then
                        UltraCalCombo_Datum_Lic_START.Select()
                        UltraCalCombo_Datum_Lic_START.Focus()

                    End If

                ' Escape is matched but deliberately does nothing, so it is neither handled nor
                ' passed to the focus logic.
                Case Keys.Escape

            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("338455012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_Enter(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum_Lic_START.Enter, UltraCalCombo_Datum_Lic_END.Enter
        Try
            Dim CalCMB As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = DirectCast(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            ' Uses the same skin colours as focused text boxes. The Leave handler below puts back
            ' the lost-focus pair.
            CalCMB.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            CalCMB.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor

            ' The hint label shows the F4 edit hint while a date combo has focus. Leave does not
            ' clear it.
            lab_F_options.Text = mod_LANGUAGE.frm_lic_Foption_EDIT_WITH_F4

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("338455013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_Leave(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum_Lic_START.Leave, UltraCalCombo_Datum_Lic_END.Leave
        Try
            Dim CalCMB As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = DirectCast(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            CalCMB.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            CalCMB.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("338455014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalendarInfo_BeforeSelectedDateRangeChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeSelectedDateRangeChangeEventArgs) Handles UltraCalendarInfoMain_START.BeforeSelectedDateRangeChange, UltraCalendarInfoMain_END.BeforeSelectedDateRangeChange
        'This is here to prevent msg when select more days
        Try
            e.DisplayMaxSelectedDaysErrorMsg = False

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("338455015" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region
#Region "  UltraButton_All_  --------------------------------------------------------------------------------------------"

    ''' <summary>
    ''' One handler serves all the form's buttons and dispatches on the button's Name. The up and
    ''' down buttons copy the Up and Down arrow keys of the text box handler.
    ''' </summary>
    Private Sub UltraButton_All_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click, UltraButton_TestData.Click, UltraButton_OnlineReg.Click, UltraButton_Izmjena.Click, UltraButton_down.Click, UltraButton_up.Click, UltraButton_Keyboard.Click, UltraButton_Cancel.Click
        Try

            Dim ult_btn As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            Select Case ult_btn.Name
                Case "UltraButton_Tisak" : StartOption_TISAK()
                Case "UltraButton_TestData" : StartOption_TESTNI_PODACI()
                Case "UltraButton_OnlineReg" : StartOption_ONLINE_REGISTRACIJA()
                Case "UltraButton_Izmjena" : StartOption_IZMJENA()

                Case "UltraButton_Keyboard"

                    ' The focused control is cast to TextBox. If it is anything else, DirectCast
                    ' throws, and the click ends with only a log entry.
                    Dim T_ActiveControl As Control = Me.ActiveControl
                    Dim o_ActiveControl As TextBox = DirectCast(T_ActiveControl, Windows.Forms.TextBox)

                    ' This reuses the click routing with the focused box as sender. Nothing is
                    ' passed for EventArgs, which the click handler never reads.
                    Call Textbox_ALL_Click(o_ActiveControl, Nothing)

                Case "UltraButton_down"
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case "UltraButton_up"
                    Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

                Case "UltraButton_Cancel"
                    StartOption_CANCEL()

            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007618" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
#Region "  StartOption_ ------------------------------------------------------------------------------------------------------"

    ''' <summary>
    ''' Fills every field with fixed test values, but only after the user confirms with OK. Any
    ''' other dialog result leaves the form untouched.
    ''' </summary>
    Private Sub StartOption_TESTNI_PODACI()

        Try


            Dim MSG_As_Form As New frm_Pub_MESSAGEBOX(mod_LANGUAGE.frm_lic_msgbox_TESTNI_PODACI_question, Enum_MessageBox.MSG_QUESTION)
            MSG_As_Form.ShowDialog()

            If MSG_As_Form.DialogResult <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ' Each visible text box and its matching label get the same value. The _int labels
            ' hold the numeric codes 2, 1 and 1 next to the type texts.
            txt_program_type.Text = str_TOUCH
            lbl_program_type.Text = str_TOUCH
            lbl_program_type_int.Text = "2"

            txt_korisnik_type.Text = str_BLAGAJNA
            lbl_korisnik_type.Text = str_BLAGAJNA
            lbl_korisnik_type_int.Text = "1"
            txt_licenca_type.Text = str_TRAJNO
            lbl_licenca_type.Text = str_TRAJNO
            lbl_licenca_type_int.Text = "1"

            ' Assigning txt_skladiste raises its TextChanged, which leaves str_D as it is.
            ' txt_add_demo_licenca is set the same way but has no label to update.
            txt_skladiste.Text = str_D
            lbl_skladiste.Text = str_D

            txt_add_demo_licenca.Text = str_D

            txt_tip_objekta.Text = "Prodavaonica"
            lbl_tip_objekta.Text = "Prodavaonica"

            txt_naziv_objekta.Text = "DEMO DUCAN"
            lbl_naziv_objekta.Text = "DEMO DUCAN"

            txt_adresa_objekta_naziv.Text = "Testna ulica"
            lbl_adresa_objekta_naziv.Text = "Testna ulica"

            txt_adresa_objekta_broj.Text = "1"
            lbl_adresa_objekta_broj.Text = "1"

            txt_postanski_broj_objekta.Text = "10000"
            lbl_postanski_broj_objekta.Text = "10000"

            txt_mjesto_objekta.Text = "TESTGRAD"
            lbl_mjesto_objekta.Text = "TESTGRAD"

            txt_naziv_tvrtke.Text = "Demo Tvrtka d.o.o."
            lbl_naziv_tvrtke.Text = "Demo Tvrtka d.o.o."

            txt_adresa_tvrtke_naziv.Text = "Primjerna ulica"
            lbl_adresa_tvrtke_naziv.Text = "Primjerna ulica"

            txt_adresa_tvrtke_broj.Text = "2a"
            lbl_adresa_tvrtke_broj.Text = "2a"

            txt_postanski_broj_tvrtke.Text = "10010"
            lbl_postanski_broj_tvrtke.Text = "10010"

            txt_mjesto_tvrtke.Text = "PRIMJEROVO"
            lbl_mjesto_tvrtke.Text = "PRIMJEROVO"

            txt_vlasnik.Text = "Ivan Primjer"
            lbl_vlasnik.Text = "Ivan Primjer"

            txt_oib.Text = "00000000001"
            lbl_oib.Text = "00000000001"

            txt_IBAN.Text = "HR0000000000000000001"
            lbl_IBAN.Text = "HR0000000000000000001"

            txt_tel.Text = "01/000-0001"
            lbl_tel.Text = "01/000-0001"

            txt_fax.Text = "01/000-0002"
            lbl_fax.Text = "01/000-0002"

            txt_kontakt_osoba.Text = "Ana Testna"
            lbl_kontakt_osoba.Text = "Ana Testna"

            txt_kontakt_mob.Text = "091/000-0003"
            lbl_kontakt_mob.Text = "091/000-0003"

            txt_kontakt_email.Text = "info@demo-ducan.example"
            lbl_kontakt_email.Text = "info@demo-ducan.example"


            ' The note field is cleared, not filled, and has no label here.
            txt_napomena.Text = ""


            ' These helpers are called only after all fields and labels are set, so any form state
            ' they read is already the test data.
            Call Detalji_Objekta_Set_Visible_Based_Of_Program_User()
            Call TipLicence_Set_Visible_Based_Of_Params()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007619" & vbNewLine & ex.ToString)

            ' Unlike the other handlers, this one also shows the error message to the user after
            ' logging it.
            Dim MSG_As_Form As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MSG_As_Form.ShowDialog()

        End Try

    End Sub

    Private Sub StartOption_TISAK()

        Try

            ' Opens the POS print dialog with the printer config and -1. The licence work object
            ' and the PRINT_SERVIS_LICENCA index then choose what is printed before the dialog is
            ' shown modally.
            Dim ofrm_PRINT_POS As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, -1)
            ofrm_PRINT_POS.SetPrintObjectAndIndex(varConfig_LICENCE_WORK, Enum_PrintIndex.PRINT_SERVIS_LICENCA)
            ofrm_PRINT_POS.ShowDialog()


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007620" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub StartOption_IZMJENA()

        Try
            ' Refresh and DoEvents paint the disabled state before Sleep blocks the UI thread for
            ' one second. While the form is disabled, clicks and keys during the pause have no
            ' effect on it.
            Me.Enabled = False
            Me.Refresh()
            Application.DoEvents()
            Threading.Thread.Sleep(1000)

            ' If SetView_EDIT throws, the re-enable below is skipped, and the form stays disabled
            ' after the error is logged.
            Call SetView_EDIT()

            Me.Enabled = True
            Me.Refresh()
            Application.DoEvents()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56007621" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region


    End Class
