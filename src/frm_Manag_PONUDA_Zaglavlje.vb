' Implements a modal dialog for editing the header fields of a cls_man_PONUDA_Item, which the
' caller hands in through SetData before showing the form. Text fields, a date combo and picker
' dialogs write into CurPonudaObj. Picker and clear actions change that object at once. Number,
' date, note and status are copied only when OK is chosen. The form has two layouts chosen by
' varConfig_LICENCE_WORK: on PC it works by keyboard (F4, F9, Esc, arrows) with hint labels; on
' other types it shows touch buttons and on-screen keyboards. Every handler catches its own
' exceptions and logs them with a fixed code instead of rethrowing.
Imports Infragistics.Win
Imports System.ComponentModel


''' <summary>
''' The dialog's result is reported through DialogResult, and CurPonudaObj is the same object the
''' caller passed in, so the caller reads its changes from there.
''' </summary>
Public Class frm_Manag_PONUDA_Zaglavlje
    '  Link to incomming object
    Public CurPonudaObj As cls_man_PONUDA_Item


    '  LOCAL Medium-s
    Private TVRTKElist As cls_osn_TVRTKA_List
    ''' <summary>
    ''' Each picker list is loaded from the database on first use and then kept for the life of this
    ''' form instance, so later picker openings reuse the same list object.
    ''' </summary>
    Private NARUCITELJIlist As cls_osn_OSOBA_List
    Private DJELATNICIlist As cls_osn_DJELATNIK_List

    '  FORM-s INIT/LOAD/ACTIVATE/DEACTIVATE/CLOSE
    Public Sub New()
        ' Styling runs before the static strings, and both run before SetData, so the controls are
        ' fully set up when the first data arrives.
        Try
            '  this call is required by the Windows Form Designer.
            InitializeComponent()

            Call Display_GUI()
            Call SetAllStaticStrings()


        Catch ex As Exception
            ' A failure during construction is only logged, so the form can still be shown with
            ' some controls unstyled or unlabelled.
            Call mod_log_ErrorFileWrite("42067000" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '  PREVIEW KEY PRESSED HANDLER
    Private Sub frm_Management_Ponuda_Zaglavlje_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' These shortcuts give the PC layout the same actions as the touch buttons. F9 runs
            ' the OK path directly, so the number text box may not have run its Validating handler
            ' when OK reads it.
            Select Case e.KeyCode
                Case Keys.F9
                    Call UltraButton_OK_Click(Nothing, Nothing)
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    ' While the calendar drop-down is open, Escape does not cancel the dialog, so
                    ' the dialog stays open.
                    If UltraCalCombo_Datum.DroppedDown Then Exit Select
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067001" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '  GLOBAL functions
    Public Sub SetData(ByVal inObj As cls_man_PONUDA_Item)
        Try
            '  Checking variables

            CurPonudaObj = inObj

            ' Only display fields are filled here. The linked IDs (Tvrtka_ID, Narucitelj_ID,
            ' Djelatnik_ID) stay in the object and change only through the pickers or the clear
            ' actions.
            txt_broj_ponude.Text = CurPonudaObj.Broj
            txt_kupac.Text = CurPonudaObj.Tvrtka_Name
            txt_osoba.Text = CurPonudaObj.Narucitelj_Name
            txt_kreator.Text = CurPonudaObj.Djelatnik_Name
            ' Status is a Boolean shown as one of two strings. True shows str_ZATVORENO and False
            ' shows str_OTVORENO, and OK turns it back by comparing the text with str_ZATVORENO.
            If CurPonudaObj.Status Then
                txt_status.Text = str_ZATVORENO
            Else
                txt_status.Text = str_OTVORENO
            End If
            txt_napomena.Text = CurPonudaObj.Napomena

            ' Year 1 is the year of an uninitialised Date (New Date()), so a header with no date
            ' set shows an empty combo instead of 01.01.0001. Any other date, for example
            ' 2020-03-15, is shown as it is.
            If CurPonudaObj.Nadnevak.Year = 1 Then
                UltraCalCombo_Datum.Value = DBNull.Value
            Else
                UltraCalCombo_Datum.Value = CurPonudaObj.Nadnevak
            End If


        Catch ex As Exception
            ' If inObj is Nothing, the first property read throws and is logged here, and
            ' CurPonudaObj stays Nothing, so later handlers that use it will also fail and log.
            Call mod_log_ErrorFileWrite("42067002" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' All captions come from global string variables, so this can be called again to refresh the
    ''' form's text after those strings change.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try

            '  TEXT WINDOW - STATIC
            Me.Text = frm_PonudaZag_LblMain
            ' The window title and the headline label share the same string.
            lbl_main.Text = frm_PonudaZag_LblMain
            lbl_Stat_1.Text = str_PT_BROJ_PONUDE
            lbl_Stat_2.Text = str_PT_KUPAC
            lbl_Stat_3.Text = str_PT_NADNEVAK
            lbl_Stat_4.Text = str_PT_KREATOR
            lbl_Stat_5.Text = str_PT_NAPOMENA
            lbl_Stat_6.Text = str_PT_OSOBA
            lbl_Stat_7.Text = str_PT_STATUS

            '  F-OPTIONS
            lbl_F_options_1.Text = frm_PonudaZag_Foptiopns_Rest_1
            ' These are the default hint texts; txt_ALL_GotFocus and UltraCalCombo_Datum_Enter
            ' replace them depending on which field has focus.
            lbl_F_options_2.Text = frm_PonudaZag_Foptiopns_Rest_2


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067003" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the shared skin helpers to every control and then picks the PC or touch layout once,
    ''' at construction.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            '  DEFAULT
            Me.BackColor = ObjSkin_FORMS.Form_BackColor


            '  LABELS
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            ' Each static label gets the same style, in the same order as the captions set in
            ' SetAllStaticStrings.
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_2)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_3)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_4)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_5)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_6)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_7)

            '  F-Optiopns
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)


            '  TEXTBOX-s
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_broj_ponude)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_kupac)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_osoba)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_kreator)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_status)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_napomena)


            '  ULTRA CALENDAR COMBO - DATE
            Call SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_Datum)
            '  LOOK
            Call SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(UltraCalendarLookMain)

            '  ULTRA BUTTON
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Datum)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Kupac)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Kupac_Clear)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Osoba)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Osoba_Clear)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Kreator)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Kreator_Clear)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Status)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)


            '  TYPE PROGRAM
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' On PC every touch button is hidden and the two F-option hint labels are shown
                ' instead. The two layouts are exact opposites, so a new button must be added to
                ' both branches.
                UltraButton_Select_Datum.Visible = False
                UltraButton_Select_Kupac.Visible = False
                UltraButton_Select_Kupac_Clear.Visible = False
                UltraButton_Select_Osoba.Visible = False
                UltraButton_Select_Osoba_Clear.Visible = False
                UltraButton_Select_Kreator.Visible = False
                UltraButton_Select_Kreator_Clear.Visible = False
                UltraButton_Select_Status.Visible = False
                UltraButton_Keyboard.Visible = False
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False
                lbl_F_options_1.Visible = True
                lbl_F_options_2.Visible = True

            Else
                ' Touch layout: the buttons take over the work of the function keys, so the
                ' F-option hints are hidden. UltraButton_Keyboard is shown or hidden again per
                ' field in txt_ALL_GotFocus.
                UltraButton_Select_Datum.Visible = True
                UltraButton_Select_Kupac.Visible = True
                UltraButton_Select_Kupac_Clear.Visible = True
                UltraButton_Select_Osoba.Visible = True
                UltraButton_Select_Osoba_Clear.Visible = True
                UltraButton_Select_Kreator.Visible = True
                UltraButton_Select_Kreator_Clear.Visible = True
                UltraButton_Select_Status.Visible = True
                UltraButton_Keyboard.Visible = True
                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_down.Visible = True
                UltraButton_up.Visible = True
                lbl_F_options_1.Visible = False
                lbl_F_options_2.Visible = False
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067004" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '  ALL KeyDown - ENTER + UP + DOWN control button
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_broj_ponude.KeyDown, _
                                                                                                              txt_kupac.KeyDown, _
                                                                                                              txt_status.KeyDown, _
                                                                                                              txt_kreator.KeyDown, _
                                                                                                              txt_osoba.KeyDown, _
                                                                                                              txt_napomena.KeyDown

        Try
            ' All six text boxes share this handler, so the sender is cast back to TextBox and the
            ' action is chosen by control name. Renaming a control in the designer silently breaks
            ' the matching Case.
            Dim sendTextBox As TextBox = DirectCast(sender, TextBox)

            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                ' SelectNextControl(active, forward, tabStopOnly, nested, wrap): Enter and Down
                ' move forward in tab order, and the wrap argument makes focus go from the last
                ' control back to the first.
                Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Call Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            ElseIf e.KeyCode = Keys.F4 Then
                ' F4 opens the picker only for the four fields that are filled from a list; on
                ' number or note it does nothing.
                Select Case sendTextBox.Name
                    Case "txt_osoba"
                        Call StartOption_SelectOsoba()
                    Case "txt_kupac"
                        Call StartOption_SelectKupac()
                    Case "txt_kreator"
                        Call StartOption_SelectDjelatnik()
                    Case "txt_status"
                        Call StartOption_SelectStatus()
                End Select
            ElseIf e.KeyCode = Keys.Back Then
                ' Backspace on a linked field clears the whole link, not just one character. The
                ' ID is set to -1 and the related display and address fields are emptied, so the
                ' object never keeps a name without its ID. On txt_status, number or note the key
                ' works as usual.
                Select Case sendTextBox.Name
                    Case "txt_kupac"
                        txt_kupac.Text = ""
                        ' -1 is the value this form uses for "no linked record"; the clear buttons
                        ' in UltraButton_ALL_Click write the same value.
                        CurPonudaObj.Tvrtka_ID = -1
                        CurPonudaObj.Tvrtka_Name = ""
                        CurPonudaObj.Tvrtka_OIB = ""
                        CurPonudaObj.Tvrtka_Address_Name = ""
                        CurPonudaObj.Tvrtka_Address_Number = ""
                        CurPonudaObj.Tvrtka_Mjesto_Name = ""
                        CurPonudaObj.Tvrtka_Mjesto_PostanskiBroj = ""
                        CurPonudaObj.Tvrtka_Drzava = ""
                    Case "txt_kreator"
                        txt_kreator.Text = ""
                        CurPonudaObj.Djelatnik_ID = -1
                        CurPonudaObj.Djelatnik_Name = ""
                    Case "txt_osoba"
                        txt_osoba.Text = ""
                        CurPonudaObj.Narucitelj_ID = -1
                        CurPonudaObj.Narucitelj_Name = ""
                End Select
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067005" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '  Textbox - Start Keyboard
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_broj_ponude.Click, _
                                                                                                txt_status.Click, _
                                                                                                txt_kupac.Click, _
                                                                                                txt_kreator.Click, _
                                                                                                txt_osoba.Click, _
                                                                                                txt_napomena.Click

        ' On PC a click does nothing here, since input comes from the physical keyboard and F4.
        Try
            '  Click - PC - skipp..
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Exit Sub

            '  GET Textbox
            Dim sendTextBox As TextBox = DirectCast(sender, TextBox)

            '  Start keyboard
            Select Case sendTextBox.Name
                ' Opens the numeric on-screen keyboard with the current number. Text that does not
                ' convert to Integer (empty, or "12.5") is passed as -1.
                Case "txt_broj_ponude"
                    Dim IN_Number As Integer
                    Try
                        IN_Number = CType(txt_broj_ponude.Text, Integer)
                    Catch ex As Exception
                        ' The inner Try keeps a bad number from aborting the whole click; only the
                        ' start value falls back to -1.
                        IN_Number = -1
                    End Try

                    ' The keyboard forms are shared instances, so SetData must run before each
                    ' ShowDialog to replace what the previous caller left in them.
                    Call memFrm_Touch_Keyboard_NUMBER.SetData(IN_Number, frm_PonudaZag_Keyboard_BROJ_PONUDE, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then

                        ' The keyboard value is converted to Integer before display, so a
                        ' fractional result is rounded by the conversion.
                        Dim OUT_Value As Integer = CType(memFrm_Touch_Keyboard_NUMBER.keyboard_Value, Integer)
                        txt_broj_ponude.Text = OUT_Value
                    End If

                    ' Focus is set back to the field because the modal keyboard took it.
                    txt_broj_ponude.Select()
                    txt_broj_ponude.Focus()

                Case "txt_osoba"
                    '  StartOption
                    txt_osoba.Select()
                    txt_osoba.Focus()
                    Call StartOption_SelectOsoba()

                Case "txt_kupac"
                    '  StartOption
                    txt_kupac.Select()
                    txt_kupac.Focus()
                    Call StartOption_SelectKupac()

                Case "txt_kreator"
                    '  StartOption
                    txt_kreator.Select()
                    txt_kreator.Focus()
                    Call StartOption_SelectDjelatnik()

                Case "txt_status"
                    '  StartOption
                    txt_status.Select()
                    txt_status.Focus()
                    Call StartOption_SelectStatus()

                Case "txt_napomena"
                    ' GET data
                    memFrm_Touch_Keyboard_FULL.SetData(txt_napomena.Text, txt_napomena.MaxLength, frm_PonudaZag_Keyboard_NAPOMENA)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()

                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        ' Set data
                        txt_napomena.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_napomena.Select()
                    txt_napomena.Focus()

            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067006" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_broj_ponude.GotFocus, _
                                                                                                  txt_status.GotFocus, _
                                                                                                  txt_kupac.GotFocus, _
                                                                                                  txt_kreator.GotFocus, _
                                                                                                  txt_napomena.GotFocus, _
                                                                                                  txt_osoba.GotFocus
        Try
            ' Applies the focus style and updates the context-dependent parts of the touch layout
            ' and the hint labels.
            Dim sendTextBox As TextBox = DirectCast(sender, TextBox)
            Call SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(sendTextBox)

            '  TYPE PROGRAM
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC Then

                ' The keyboard button is shown only for the two fields that open an on-screen
                ' keyboard on click (number and note). The picker fields hide it, because
                ' UltraButton_Keyboard_Click would open their picker instead.
                Select Case sendTextBox.Name
                    Case "txt_broj_ponude"
                        UltraButton_Keyboard.Visible = True

                    Case "txt_osoba"
                        UltraButton_Keyboard.Visible = False

                    Case "txt_kupac"
                        UltraButton_Keyboard.Visible = False

                    Case "txt_kreator"
                        UltraButton_Keyboard.Visible = False

                    Case "txt_status"
                        UltraButton_Keyboard.Visible = False

                    Case "txt_napomena"
                        UltraButton_Keyboard.Visible = True
                End Select
            End If

            '  SET F-OPTIONS
            If sendTextBox.Name = "txt_kupac" Or sendTextBox.Name = "txt_kreator" Or sendTextBox.Name = "txt_osoba" Or sendTextBox.Name = "txt_status" Then
                lbl_F_options_1.Text = frm_PonudaZag_Foptiopns_F4_Select_1
                lbl_F_options_2.Text = frm_PonudaZag_Foptiopns_F4_Select_2
            Else
                lbl_F_options_1.Text = frm_PonudaZag_Foptiopns_Rest_1
                lbl_F_options_2.Text = frm_PonudaZag_Foptiopns_Rest_2
            End If


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067007" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_broj_ponude.LostFocus, _
                                                                                                    txt_osoba.LostFocus, _
                                                                                                    txt_status.LostFocus, _
                                                                                                    txt_kupac.LostFocus, _
                                                                                                    txt_kreator.LostFocus, _
                                                                                                    txt_napomena.LostFocus


        Try
            Dim sendTextBox As TextBox = DirectCast(sender, TextBox)
            ' Restores the normal look; paired with SET_GUI_FORMS_TEXTBOX_GOT_FOCUS in
            ' txt_ALL_GotFocus.
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(sendTextBox)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067008" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '  Textbox - SPECIFIC Funtions
    Private Sub txt_Numbers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_broj_ponude.KeyPress
        Try
            ' Only letters are blocked. Digits, signs, separators and control keys like Backspace
            ' still pass, so text such as "-" or "1,2,3" can be typed; txt_Number_Validating
            ' cleans it up when focus leaves.
            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067009" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub txt_Number_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_broj_ponude.Validating


        Try
            Dim sendTextBox As TextBox = DirectCast(sender, TextBox)
            ' Any text that IsNumeric rejects, for example "" or "-", becomes 0. Numeric text is
            ' converted to Double and written back, so "007" is shown as "7".
            Dim Numb As Double = 0

            If Not IsNumeric(sendTextBox.Text) Then

                Numb = 0
            Else
                Try
                    ' The empty Catch leaves Numb at 0 if the conversion still fails after
                    ' IsNumeric accepted the text.
                    Numb = CType(sendTextBox.Text, Double)
                Catch

                End Try
            End If
            ' Writing the Double back uses the current culture's format, which
            ' mod_convert_data_STRING_To_INTEGER later reads in UltraButton_OK_Click.
            sendTextBox.Text = Numb

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067010" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '  UltraCalendarCombo Funtions
    Private Sub UltraCalCombo_Datum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
            UltraCalCombo_Datum.KeyDown
        Try
            Dim sendTextBox As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = DirectCast(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            ' While the drop-down is open the arrow and Enter keys go to the calendar itself, so
            ' navigation is skipped.
            If sendTextBox.DroppedDown Then Exit Sub

            Select Case e.KeyCode
                Case Keys.Enter
                    ' Handled stops the combo from also processing the key after focus has already
                    ' moved.
                    e.Handled = True
                    Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case Keys.Down
                    e.Handled = True
                    Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case Keys.Up
                    e.Handled = True
                    ' Up always jumps to the number field, the field before the date.
                    Select Case sendTextBox.Name
                        Case "UltraCalCombo_Datum"
                            txt_broj_ponude.Select()
                            txt_broj_ponude.Focus()
                    End Select
            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067011" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraCalCombo_Datum_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            UltraCalCombo_Datum.Enter
        Try
            Dim sendTextBox As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = DirectCast(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)
            ' The combo is not a TextBox, so the shared text box style helpers cannot be used and
            ' its Appearance is set directly from the same skin colours.
            sendTextBox.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            sendTextBox.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor

            '  SET F-OPTIONS
            lbl_F_options_1.Text = frm_PonudaZag_Foptiopns_Calendar_1
            lbl_F_options_2.Text = frm_PonudaZag_Foptiopns_Calendar_2

            '  TYPE PROGRAM
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC Then
                ' The date uses its own drop-down instead of an on-screen keyboard, so the
                ' keyboard button is hidden in the touch layout.
                UltraButton_Keyboard.Visible = False
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067012" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraCalCombo_Datum_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            UltraCalCombo_Datum.Leave
        Try
            Dim sendTextBox As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = DirectCast(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)
            ' Undoes the focus colours set in UltraCalCombo_Datum_Enter.
            sendTextBox.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            sendTextBox.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067013" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraCalendarInfoMain_BeforeSelectedDateRangeChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeSelectedDateRangeChangeEventArgs) Handles UltraCalendarInfoMain.BeforeSelectedDateRangeChange
        Try
            ' Turns off the calendar's built-in message shown when a selection exceeds the allowed
            ' number of days.
            e.DisplayMaxSelectedDaysErrorMsg = False
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '  Start SELECT options - OSOBA - TVRTKA - DATUM - DJELATNIK
    Public Sub StartOption_SelectOsoba()
        ' Opens the editable list picker with the cached list. On OK it writes the chosen row's ID
        ' and name into the header object and the text box together; on Cancel nothing changes.
        Try

            ' Load Medium - OSOBA
            If NARUCITELJIlist Is Nothing Then NARUCITELJIlist = var_DatabaseObject.DBase_Get_NARUCITELJI_LISTA(-1)
            '  Create instance of FORM Konfiguration
            Dim frmMedium_SELECT_EDIT As frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT = New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT()
            frmMedium_SELECT_EDIT.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.NARUCITELJI
            ' Set INIT data - DATAVIEW
            Call frmMedium_SELECT_EDIT.SetData(NARUCITELJIlist.Lista_DView)
            ' VIEW selected FORM
            frmMedium_SELECT_EDIT.ShowDialog()
            ' MAIN thread focus
            Me.Refresh()
            ' Refresh plus DoEvents repaints this form after the modal picker closes, before the
            ' result is processed.
            Application.DoEvents()

            '  GET SELECT FORM data
            If frmMedium_SELECT_EDIT.DialogResult = System.Windows.Forms.DialogResult.OK Then
                ' Column names must match the DataView returned by DBase_Get_NARUCITELJI_LISTA; a
                ' missing column throws and is logged, leaving the object partly updated.
                CurPonudaObj.Narucitelj_ID = mod_convert_data_DB_To_APP_Get_INTEGER(frmMedium_SELECT_EDIT.sel_Row.Cells("na_id_pk").Value)
                CurPonudaObj.Narucitelj_Name = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT_EDIT.sel_Row.Cells("na_ime").Value)
                txt_osoba.Text = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT_EDIT.sel_Row.Cells("na_ime").Value)
            End If

        Catch ex As Exception
            ' This log code follows a different pattern from the form's other codes, which helps
            ' when tracing this method in the log.
            Call mod_log_ErrorFileWrite("3453457016" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_SelectKupac()
        ' Works like StartOption_SelectOsoba, but copies the full address data of the chosen row,
        ' so the header keeps a copy of it and does not hold only the ID.
        Try
            ' Load Medium - KUPAC
            If TVRTKElist Is Nothing Then TVRTKElist = var_DatabaseObject.DBase_Get_TVRTKE_LISTA(-1)
            '  Create instance of FORM Konfiguration
            Dim frmMedium_SELECT_EDIT As frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT = New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT()
            frmMedium_SELECT_EDIT.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.TVRTKE
            ' Set INIT data - DATAVIEW
            Call frmMedium_SELECT_EDIT.SetData(TVRTKElist.Lista_DView)
            ' VIEW selected FORM
            frmMedium_SELECT_EDIT.ShowDialog()
            ' MAIN thread focus
            Me.Refresh()
            Application.DoEvents()

            '  GET SELECT FORM data
            If frmMedium_SELECT_EDIT.DialogResult = System.Windows.Forms.DialogResult.OK Then
                ' Eight fields are copied here; the clear actions reset the same eight, so a field
                ' added here must also be reset there.
                CurPonudaObj.Tvrtka_ID = mod_convert_data_DB_To_APP_Get_INTEGER(frmMedium_SELECT_EDIT.sel_Row.Cells("tv_id_pk").Value)
                CurPonudaObj.Tvrtka_Name = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT_EDIT.sel_Row.Cells("tv_ime").Value)
                CurPonudaObj.Tvrtka_Address_Name = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT_EDIT.sel_Row.Cells("tv_adresa").Value)
                CurPonudaObj.Tvrtka_Address_Number = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT_EDIT.sel_Row.Cells("tv_adresa_broj").Value)
                CurPonudaObj.Tvrtka_Mjesto_Name = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT_EDIT.sel_Row.Cells("tv_mjesto").Value)
                CurPonudaObj.Tvrtka_Mjesto_PostanskiBroj = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT_EDIT.sel_Row.Cells("tv_mjesto_postanski_broj").Value)
                CurPonudaObj.Tvrtka_Drzava = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT_EDIT.sel_Row.Cells("tv_state").Value)
                CurPonudaObj.Tvrtka_OIB = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT_EDIT.sel_Row.Cells("tv_oib").Value)

                ' The text box shows only the name, while the other copied fields are kept only in
                ' CurPonudaObj.
                txt_kupac.Text = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT_EDIT.sel_Row.Cells("tv_ime").Value)
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067016" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_SelectStatus()
        ' Status is picked from a small fixed table and only the chosen row's Name goes into
        ' txt_status. CurPonudaObj.Status is set later, in UltraButton_OK_Click, by comparing that
        ' text with str_ZATVORENO.
        Try

            ' Create instance of Form
            Dim frmLIST_SELECT_SMALL As frm_Pub_LIST_SELECT_SMALL = New frm_Pub_LIST_SELECT_SMALL()
            frmLIST_SELECT_SMALL.enum_CurFormSelectListSmall = Enum_SelectListSmall.OTVORENO_ZATVORENO
            ' Set data - DATAVIEW
            Call frmLIST_SELECT_SMALL.SetData(mod_datatables_get_OTVORENO_ZATVORENO)
            ' Diplay Instance of Form
            frmLIST_SELECT_SMALL.ShowDialog()

            '  if SELECT is OK than GET selected row
            If frmLIST_SELECT_SMALL.DialogResult = System.Windows.Forms.DialogResult.OK Then
                Dim select_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(frmLIST_SELECT_SMALL.sel_SortByRow.Cells("ID").Value)
                Dim select_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(frmLIST_SELECT_SMALL.sel_SortByRow.Cells("Name").Value)

                ' If the table's Name texts differ from str_ZATVORENO, no choice can set Status to
                ' True.
                txt_status.Text = select_Name
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("234234243" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_SelectDjelatnik()
        ' Uses the plain medium picker (no edit option) with the employee list, loaded once
        ' through DBase_Get_DJELATNIK_LISTA(True) and then cached.
        Try
            ' Load Medium - DJELATNIK
            If DJELATNICIlist Is Nothing Then DJELATNICIlist = var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(True)
            '  Create instance of FORM Konfiguration
            Dim frmMedium_SELECT As frm_Pub_LIST_SELECT_MEDIUM = New frm_Pub_LIST_SELECT_MEDIUM()
            frmMedium_SELECT.enum_FormSelectMedData = Enum_SelectListMedium.DJELATNICI
            ' Set INIT data - DATAVIEW
            Call frmMedium_SELECT.SetData(DJELATNICIlist.Lista_DView)
            ' VIEW selected FORM
            frmMedium_SELECT.ShowDialog()
            ' MAIN thread focus
            Me.Refresh()
            Application.DoEvents()

            '  GET SELECT FORM data
            If frmMedium_SELECT.DialogResult = System.Windows.Forms.DialogResult.OK Then
                ' ID and name are written together so the object and txt_kreator stay in step.
                CurPonudaObj.Djelatnik_ID = mod_convert_data_DB_To_APP_Get_INTEGER(frmMedium_SELECT.sel_Row.Cells("dj_id_pk").Value)
                CurPonudaObj.Djelatnik_Name = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT.sel_Row.Cells("dj_name").Value)
                txt_kreator.Text = mod_convert_data_DB_To_APP_Get_TEXT(frmMedium_SELECT.sel_Row.Cells("dj_name").Value)
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067015" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '  UltraButton - OK + CANCEL - CLICK
    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        ' Copies the four fields that the controls hold into the header object. Customer, person
        ' and creator were already written by their pickers, so Cancel does not undo those changes
        ' to the shared object.
        Try
            '  Set DATA
            CurPonudaObj.Broj = mod_convert_data_STRING_To_INTEGER(txt_broj_ponude.Text)
            ' An empty combo (DBNull) is handed to the DB-to-app date helper; SetData shows year 1
            ' as empty, so that is how a missing date is read back.
            CurPonudaObj.Nadnevak = mod_convert_data_DB_To_APP_Get_DATE(UltraCalCombo_Datum.Value)
            CurPonudaObj.Napomena = txt_napomena.Text

            ' Any status text other than str_ZATVORENO, including an empty one, saves False.
            If txt_status.Text = str_ZATVORENO Then
                CurPonudaObj.Status = True
            Else
                CurPonudaObj.Status = False
            End If
            '  EXIT form - OK
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("995500517" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Cancel only closes the dialog. It does not undo changes the pickers or clear actions have
    ''' already made to CurPonudaObj.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            '  EXIT form - CANCEL
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067017" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '  Ultra Buttons Funktions - CLICK All
    Private Sub UltraButton_Datum_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Select_Datum.Click
        Try
            ' The touch button toggles the calendar drop-down open or closed, the same as clicking
            ' the combo's own arrow.
            Dim sendButton As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            Select Case sendButton.Name
                Case "UltraButton_Select_Datum"
                    '  StartOption
                    If UltraCalCombo_Datum.DroppedDown = True Then
                        UltraCalCombo_Datum.DroppedDown = False
                    Else
                        UltraCalCombo_Datum.DroppedDown = True
                    End If
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067018" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Select_Kreator.Click, _
                                                                                                           UltraButton_Select_Kreator_Clear.Click, _
                                                                                                           UltraButton_Select_Osoba.Click, _
                                                                                                           UltraButton_Select_Osoba_Clear.Click, _
                                                                                                           UltraButton_Select_Status.Click, _
                                                                                                           UltraButton_Select_Kupac_Clear.Click, _
                                                                                                           UltraButton_Select_Kupac.Click
        Try
            ' Touch versions of F4 and Backspace: each select button focuses its field and opens
            ' the same picker as txt_All_KeyDown, and each clear button resets the same ID and
            ' fields.
            Dim sendButton As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            Select Case sendButton.Name
                Case "UltraButton_Select_Kupac"
                    '  StartOption
                    txt_kupac.Select()
                    txt_kupac.Focus()
                    Call StartOption_SelectKupac()

                Case "UltraButton_Select_Kupac_Clear"
                    '  StartOption
                    txt_kupac.Select()
                    txt_kupac.Focus()
                    txt_kupac.Text = ""
                    ' Same reset as the Backspace case in txt_All_KeyDown: the ID goes to -1 and
                    ' all eight copied customer fields are emptied.
                    CurPonudaObj.Tvrtka_ID = -1
                    CurPonudaObj.Tvrtka_Name = ""
                    CurPonudaObj.Tvrtka_OIB = ""
                    CurPonudaObj.Tvrtka_Address_Name = ""
                    CurPonudaObj.Tvrtka_Address_Number = ""
                    CurPonudaObj.Tvrtka_Mjesto_Name = ""
                    CurPonudaObj.Tvrtka_Mjesto_PostanskiBroj = ""
                    CurPonudaObj.Tvrtka_Drzava = ""

                Case "UltraButton_Select_Osoba"
                    '  StartOption
                    txt_osoba.Select()
                    txt_osoba.Focus()
                    Call StartOption_SelectOsoba()

                Case "UltraButton_Select_Osoba_Clear"
                    '  StartOption
                    txt_osoba.Select()
                    txt_osoba.Focus()
                    txt_osoba.Text = ""
                    CurPonudaObj.Narucitelj_ID = -1
                    CurPonudaObj.Narucitelj_Name = ""

                Case "UltraButton_Select_Kreator"
                    '  StartOption
                    txt_kreator.Select()
                    txt_kreator.Focus()
                    Call StartOption_SelectDjelatnik()

                Case "UltraButton_Select_Kreator_Clear"
                    '  StartOption
                    txt_kreator.Select()
                    txt_kreator.Focus()
                    txt_kreator.Text = ""
                    CurPonudaObj.Djelatnik_ID = -1
                    CurPonudaObj.Djelatnik_Name = ""

                Case "UltraButton_Select_Status"
                    '  StartOption
                    txt_status.Select()
                    txt_status.Focus()
                    Call StartOption_SelectStatus()
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067019" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '  GO keyboard last TEXTBOX activ
    Private Sub UltraButton_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' Replays a click on the focused text box so the touch keyboard opens for it through
            ' txt_ALL_Click.
            Dim con As Control
            con = Me.ActiveControl
            Dim texb As TextBox
            ' If the active control is not a TextBox, for example the date combo, DirectCast
            ' throws InvalidCastException and it is only logged. txt_ALL_GotFocus and
            ' UltraCalCombo_Datum_Enter hide this button in those cases.
            texb = DirectCast(con, TextBox)
            Call txt_ALL_Click(texb, Nothing)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067020" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '  UP/DOWN ButtonS -  HANDLER
    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click
        Try
            ' Same forward, wrapping move as Enter or Down in txt_All_KeyDown.
            Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067021" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click
        Try
            ' When the date combo has focus, ActiveControl is the Infragistics editor text box
            ' inside it, found by comparing the full type name. Moving backwards from there would
            ' stay inside the combo, so that case jumps straight to the number field.
            If Me.ActiveControl.GetType.ToString <> "Infragistics.Win.EmbeddableTextBoxWithUIPermissions" Then
                Call Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            Else
                Dim TextBox As Infragistics.Win.EmbeddableTextBoxWithUIPermissions = DirectCast(Me.ActiveControl,
                    Infragistics.Win.EmbeddableTextBoxWithUIPermissions)
                ' The embedded editor's Parent is the combo itself, so its name decides the
                ' target, just as in UltraCalCombo_Datum_KeyDown.
                Select Case TextBox.Parent.Name
                    Case "UltraCalCombo_Datum"
                        txt_broj_ponude.Select()
                        txt_broj_ponude.Focus()

                End Select
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42067022" & vbNewLine & ex.ToString)
        End Try

    End Sub
End Class
