' Styles a filter form and wires the keyboard, click and focus behaviour of its ten lookup text
' boxes, each of which is paired with an ID label. Display_GUI applies the shared skin to every
' label, text box, calendar combo and button. It then uses the program type to choose between
' on-screen buttons and F-key hint labels. The shared event handlers tell the boxes apart by
' control Name. F4 or a click opens the matching selection routine, Backspace clears a box
' together with its ID label, and Enter, Down and Up move focus. The focus handlers switch each
' box between its highlighted and normal skin styles.
Imports Infragistics.Win
Imports System.Data.SqlClient


Partial Public Class frm_Pregledi_RACUN_List_Special_Query
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The whole styling pass runs inside one Try. If any SET_GUI call throws, the remaining
    ''' controls keep their designer look, and the program-type visibility switch below is skipped,
    ''' so every button stays as the designer left it.
    ''' </summary>
    Private Sub Display_GUI()

        Try


            ' The background colour comes from the shared ObjSkin_FORMS object rather than the
            ' designer, so the form follows whatever skin is loaded.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat2_time)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat3_time)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_djelatnik)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_nacin_placanja)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_tvrtka)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_narucitelj)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_kasa)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_artikal)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_grupa_artikala)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_popust)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_napojnica)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_fiskalizacija)


            ' Every lookup box starts in the lost-focus style. Only the box that later raises
            ' GotFocus is switched to the highlighted style by txt_ALL_GotFocus, and
            ' txt_ALL_LostFocus switches it back.
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_djelatnik)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_placanje)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_tvrtka)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_osoba)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_kasa)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_artikal)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_grupa_artikala)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_popust)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_napojnica)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_fiskalizacija)


            ' The start and end date pickers and the calendar look object get the skin's calendar
            ' styling, so both dates render the same way.
            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_Datum_START)
            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_Datum_END)
            SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(UltraCalendarLookMain)

            ' The two F-option labels are styled here even though the visibility switch below may
            ' hide them. Styling them unconditionally means they look right whichever mode is
            ' active.
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)


            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Date_Start)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Date_End)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Djelatnik_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Djelatnik_CLEAR)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Placanje_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Placanje_CLEAR)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tvrtka_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tvrtka_CLEAR)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Osoba_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Osoba_CLEAR)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Kasa_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Kasa_CLEAR)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Artikli_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Artikli_CLEAR)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Grupa_Artikala_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Grupa_Artikala_CLEAR)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Popust_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Popust_CLEAR)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Napojnica_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Napojnica_CLEAR)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Fiskalizacija_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Fiskalizacija_CLEAR)



            ' PC mode hides every SELECT, CLEAR, date, OK, Cancel and up/down button and shows the
            ' F-key hint labels instead. txt_ALL_Click also exits early in PC mode, so there a
            ' lookup opens only through F4. Every other program type shows all buttons and hides
            ' the hints. Both branches list each button explicitly, so a new button must be added
            ' to both branches to keep the two modes consistent.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraButton_Date_Start.Visible = False
                Me.UltraButton_Date_End.Visible = False

                Me.UltraButton_Djelatnik_SELECT.Visible = False
                Me.UltraButton_Djelatnik_CLEAR.Visible = False
                Me.UltraButton_Placanje_SELECT.Visible = False
                Me.UltraButton_Placanje_CLEAR.Visible = False
                Me.UltraButton_Tvrtka_SELECT.Visible = False
                Me.UltraButton_Tvrtka_CLEAR.Visible = False
                Me.UltraButton_Osoba_SELECT.Visible = False
                Me.UltraButton_Osoba_CLEAR.Visible = False
                Me.UltraButton_Kasa_SELECT.Visible = False
                Me.UltraButton_Kasa_CLEAR.Visible = False
                Me.UltraButton_Artikli_SELECT.Visible = False
                Me.UltraButton_Artikli_CLEAR.Visible = False
                Me.UltraButton_Grupa_Artikala_SELECT.Visible = False
                Me.UltraButton_Grupa_Artikala_CLEAR.Visible = False
                Me.UltraButton_Popust_SELECT.Visible = False
                Me.UltraButton_Popust_CLEAR.Visible = False
                Me.UltraButton_Napojnica_SELECT.Visible = False
                Me.UltraButton_Napojnica_CLEAR.Visible = False
                Me.UltraButton_Fiskalizacija_SELECT.Visible = False
                Me.UltraButton_Fiskalizacija_CLEAR.Visible = False
                Me.UltraButton_OK.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_up.Visible = False

                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True

            Else
                Me.UltraButton_Date_Start.Visible = True
                Me.UltraButton_Date_End.Visible = True
                Me.UltraButton_Djelatnik_SELECT.Visible = True
                Me.UltraButton_Djelatnik_CLEAR.Visible = True
                Me.UltraButton_Placanje_SELECT.Visible = True
                Me.UltraButton_Placanje_CLEAR.Visible = True
                Me.UltraButton_Tvrtka_SELECT.Visible = True
                Me.UltraButton_Tvrtka_CLEAR.Visible = True
                Me.UltraButton_Osoba_SELECT.Visible = True
                Me.UltraButton_Osoba_CLEAR.Visible = True
                Me.UltraButton_Kasa_SELECT.Visible = True
                Me.UltraButton_Kasa_CLEAR.Visible = True
                Me.UltraButton_Artikli_SELECT.Visible = True
                Me.UltraButton_Artikli_CLEAR.Visible = True
                Me.UltraButton_Grupa_Artikala_SELECT.Visible = True
                Me.UltraButton_Grupa_Artikala_CLEAR.Visible = True
                Me.UltraButton_Popust_SELECT.Visible = True
                Me.UltraButton_Popust_CLEAR.Visible = True
                Me.UltraButton_Napojnica_SELECT.Visible = True
                Me.UltraButton_Napojnica_CLEAR.Visible = True
                Me.UltraButton_Fiskalizacija_SELECT.Visible = True
                Me.UltraButton_Fiskalizacija_CLEAR.Visible = True
                Me.UltraButton_OK.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_up.Visible = True

                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
            End If

        Catch ex As Exception
            ' Each handler logs with its own numeric prefix followed by the full exception text,
            ' so a log entry points back to the handler that failed.
            mod_log_ErrorFileWrite("338455006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One KeyDown handler serves all ten lookup boxes. DirectCast throws if the sender is not a
    ''' TextBox; the Catch block below logs that failure and the key is then ignored.
    ''' </summary>
    Private Sub txt_All_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_djelatnik.KeyDown, txt_placanje.KeyDown, txt_tvrtka.KeyDown, txt_osoba.KeyDown, txt_kasa.KeyDown, txt_artikal.KeyDown, txt_grupa_artikala.KeyDown _
                                                                                            , txt_popust.KeyDown, txt_napojnica.KeyDown, txt_fiskalizacija.KeyDown
        Try
            Dim txtBox As TextBox : txtBox = DirectCast(sender, TextBox)

            ' Enter and Down both act as Tab. The SelectNextControl arguments mean forward, tab
            ' stops only, nested controls included, and wrap around after the last control. Up
            ' uses the same arguments but moves backward. For example, Down in the last box in tab
            ' order wraps focus to the first tab-stop control.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            ElseIf e.KeyCode = Keys.F4 Then

                ' F4 is dispatched on the control's Name string, not on the control reference.
                ' Renaming a box in the designer therefore silently disables its F4 lookup until
                ' the matching Case string is changed too.
                Select Case txtBox.Name
                    Case "txt_VremInterval"
                    Case "txt_djelatnik" : StartOptions_SelectDjelatnik()
                    Case "txt_placanje" : StartOptions_NaciniPlacanja()
                    Case "txt_tvrtka" : StartOptions_Tvrtka()
                    Case "txt_osoba" : StartOptions_Osoba()
                    Case "txt_kasa" : StartOptions_Kasa()
                    Case "txt_artikal" : StartOptions_Artikal()
                    Case "txt_grupa_artikala" : StartOptions_Grupa_Artikala()
                    Case "txt_popust" : StartOptions_Popust()
                    Case "txt_napojnica" : StartOptions_Napojnica()
                    Case "txt_fiskalizacija" : StartOptions_Fiskalizacija()
                End Select

            ElseIf e.KeyCode = Keys.Back Then
                ' Backspace clears the whole selection, not a single character. Both the visible
                ' text and the paired ID label are emptied so the name and its ID stay in step.
                ' Focus is then put back on the same box, which re-applies its got-focus styling.
                ' Backspace in an already empty box just clears both again.
                Select Case txtBox.Name
                    Case "txt_djelatnik" : txt_djelatnik.Text = "" : lbl_djelatnik_ID.Text = "" : txt_djelatnik.Select() : txt_djelatnik.Focus()
                    Case "txt_placanje" : txt_placanje.Text = "" : lbl_nacin_placanja_ID.Text = "" : txt_placanje.Select() : txt_placanje.Focus()
                    Case "txt_tvrtka" : txt_tvrtka.Text = "" : lbl_tvrtka_ID.Text = "" : txt_tvrtka.Select() : txt_tvrtka.Focus()
                    Case "txt_osoba" : txt_osoba.Text = "" : lbl_narucitelj_ID.Text = "" : txt_osoba.Select() : txt_osoba.Focus()
                    Case "txt_kasa" : txt_kasa.Text = "" : lbl_kasa_ID.Text = "" : txt_kasa.Select() : txt_kasa.Focus()
                    Case "txt_artikal" : txt_artikal.Text = "" : lbl_artikal_ID.Text = "" : txt_artikal.Select() : txt_artikal.Focus()
                    Case "txt_grupa_artikala" : txt_grupa_artikala.Text = "" : lbl_grupa_artikala_ID.Text = "" : txt_grupa_artikala.Select() : txt_grupa_artikala.Focus()
                    Case "txt_popust" : txt_popust.Text = "" : lbl_popust_ID.Text = "" : txt_popust.Select() : txt_popust.Focus()
                    Case "txt_napojnica" : txt_napojnica.Text = "" : lbl_napojnica_ID.Text = "" : txt_napojnica.Select() : txt_napojnica.Focus()
                    Case "txt_fiskalizacija" : txt_fiskalizacija.Text = "" : lbl_fiskalizacija_ID.Text = "" : txt_fiskalizacija.Select() : txt_fiskalizacija.Focus()
                End Select
            End If

        Catch ex As Exception
            ' Failures in key handling are logged and swallowed, so a bad keystroke never closes
            ' the form.
            mod_log_ErrorFileWrite("338455008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A click opens the same selection routine that F4 does, using the same Name-based dispatch.
    ''' If a box is added or renamed, its Case lines must change here and in txt_All_KeyDown.
    ''' </summary>
    Private Sub txt_ALL_Click(sender As Object, e As EventArgs) Handles txt_djelatnik.Click, txt_placanje.Click, txt_tvrtka.Click, txt_osoba.Click, txt_kasa.Click, txt_artikal.Click, txt_grupa_artikala.Click _
                                                                                        , txt_popust.Click, txt_napojnica.Click, txt_fiskalizacija.Click
        Try

            ' In PC mode a click does nothing, matching the hidden buttons; lookups there depend
            ' on the keyboard.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Exit Sub

            Dim txtBox As TextBox : txtBox = DirectCast(sender, TextBox)

            Select Case txtBox.Name
                Case "txt_VremInterval"
                Case "txt_djelatnik" : StartOptions_SelectDjelatnik()
                Case "txt_placanje" : StartOptions_NaciniPlacanja()
                Case "txt_tvrtka" : StartOptions_Tvrtka()
                Case "txt_osoba" : StartOptions_Osoba()
                Case "txt_kasa" : StartOptions_Kasa()
                Case "txt_artikal" : StartOptions_Artikal()
                Case "txt_grupa_artikala" : StartOptions_Grupa_Artikala()
                Case "txt_popust" : StartOptions_Popust()
                Case "txt_napojnica" : StartOptions_Napojnica()
                Case "txt_fiskalizacija" : StartOptions_Fiskalizacija()
            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("338455009" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Entering any lookup box gives it the highlighted style. It also sets the two hint labels
    ''' from the shared frmPregFilter_Foptions_1 and _2 values, so the hints show the current text
    ''' even when the labels are hidden outside PC mode.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(sender As Object, e As EventArgs) Handles txt_djelatnik.GotFocus, txt_placanje.GotFocus, txt_tvrtka.GotFocus, txt_osoba.GotFocus, txt_kasa.GotFocus, txt_artikal.GotFocus, txt_grupa_artikala.GotFocus _
                                                                                        , txt_popust.GotFocus, txt_napojnica.GotFocus, txt_fiskalizacija.GotFocus

        Try
            Dim txtBox As TextBox : txtBox = DirectCast(sender, TextBox)

            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(txtBox)

            ' The hint texts are the same for every box, so rewriting them on each focus change
            ' has no visible effect when moving from one box to another.
            lab_F_options_1.Text = frmPregFilter_Foptions_1
            lab_F_options_2.Text = frmPregFilter_Foptions_2
        Catch ex As Exception
            mod_log_ErrorFileWrite("338455010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving a box restores the normal style that Display_GUI first applied. Together with the
    ''' got-focus handler, this keeps at most the focused box highlighted.
    ''' </summary>
    Private Sub txt_ALL_LostFocus(sender As Object, e As EventArgs) Handles txt_djelatnik.LostFocus, txt_placanje.LostFocus, txt_tvrtka.LostFocus, txt_osoba.LostFocus, txt_kasa.LostFocus, txt_artikal.LostFocus, txt_grupa_artikala.LostFocus _
                                                                                        , txt_popust.LostFocus, txt_napojnica.LostFocus, txt_fiskalizacija.LostFocus

        Try
            Dim txtBox As TextBox : txtBox = DirectCast(sender, TextBox)

            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txtBox)

        Catch ex As Exception
            ' Styling failures on focus loss are logged only; the box may keep its highlighted
            ' look until it next gains and loses focus.
            mod_log_ErrorFileWrite("338455011" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
