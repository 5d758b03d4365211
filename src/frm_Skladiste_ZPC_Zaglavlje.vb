''' <summary>
''' A dialog for editing one stock header record (cls_sklad_ZPC_Item) with four fields: a number, a
''' date, an hour and minute, and a remark. The caller passes the record to SetData and shows the
''' form. OK calls Update_Zaglavlje, which writes the edited values back into that same CurObj, and
''' then closes with DialogResult.OK; Cancel and Escape close without writing anything. Display_GUI
''' decides the layout from the program type: PC mode shows F-key hint labels and hides the
''' on-screen buttons, and other modes do the reverse. In TOUCH mode, tapping the number or remark
''' box opens a touch keyboard. The numeric boxes block letters as they are typed and are clamped to
''' valid values when they are validated.
''' </summary>
Public Class frm_Skladiste_ZPC_Zaglavlje

    ''' <summary>
    ''' Holds the record being edited. SetData stores it and Update_Zaglavlje overwrites its Broj,
    ''' NadnevakVrijeme and Opis, so SetData must run before OK is pressed.
    ''' </summary>
    Public CurObj As cls_sklad_ZPC_Item

    ''' <summary>
    ''' InitializeComponent has to come first, because Display_GUI and SetAllStaticStrings style and
    ''' label controls that it creates; any failure is written to the error log instead of being
    ''' thrown to the caller.
    ''' </summary>
    Public Sub New()
        Try

            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182000" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Form-level shortcuts: F9 acts as the OK button, F10 and F11 open the shared calculator and
    ''' calendar dialogs, and Escape cancels.
    ''' </summary>
    Private Sub frm_Skladiste_ZPC_Zaglavlje_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try

            Select Case e.KeyCode

                Case Windows.Forms.Keys.F9
                    ' The OK handler ignores sender and e, so passing Nothing for both gives
                    ' exactly the same result as a real click.
                    UltraButton_OK_Click(Nothing, Nothing)
                Case Windows.Forms.Keys.F10
                    memFrm_Calculator.ShowDialog()

                Case Windows.Forms.Keys.F11
                    memFrm_Calendar.ShowDialog()

                Case Windows.Forms.Keys.Escape
                    ' While the date drop-down is open, Escape is left to close only the calendar;
                    ' without this check one key press would also discard the whole dialog.
                    If Not UltraCalCombo_Datum.DroppedDown Then DialogResult = Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182001" & Chr(13) & Chr(10) & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the record into the controls. The date combo gets the full DateTime, and the hour and
    ''' minute go into separate boxes as plain integers, so a time of 14:05 shows as "14" and "5"
    ''' without zero padding.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_sklad_ZPC_Item)
        Try

            CurObj = inObj

            txt_sys_broj.Text = CurObj.Broj
            UltraCalCombo_Datum.Value = CurObj.NadnevakVrijeme

            txt_hour.Text = CurObj.NadnevakVrijeme.Hour
            txt_minute.Text = CurObj.NadnevakVrijeme.Minute

            txt_napomena.Text = CurObj.Opis
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182002" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Takes all captions from mod_LANGUAGE. The two F-option labels set here are later replaced by
    ''' the focus handlers with text-box or calendar hints.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.frm_ZPC_Zaglavlje_Main

            lbl_main.Text = mod_LANGUAGE.frm_ZPC_Zaglavlje_Main

            lbl_Stat_1.Text = mod_LANGUAGE.str_PT_SISTEMSKI_BROJ
            lbl_Stat_2.Text = mod_LANGUAGE.str_PT_NADNEVAK
            lbl_Stat_4.Text = mod_LANGUAGE.str_PT_NAPOMENA

            lbl_Stat_3.Text = mod_LANGUAGE.str_PT_VRIJEME_KNJIZENJA

            lbl_F_options_1.Text = mod_LANGUAGE.frm_ZPC_Zaglavlje_Foptiopns_Rest_1
            lbl_F_options_2.Text = mod_LANGUAGE.frm_ZPC_Zaglavlje_Foptiopns_Rest_2

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182003" & Chr(13) & Chr(10) & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the control values back into CurObj. The date comes from the combo, and its time of
    ''' day is then rebuilt from the hour and minute boxes. For example, a combo date D with boxes
    ''' "9" and "30" gives D at 09:30:00.
    ''' </summary>
    Public Sub Update_Zaglavlje()
        Try

            Dim CurHOUR As Integer
            Dim CurMINUTE As Integer

            CurObj.Broj = mod_CONVERT_DATA.mod_convert_data_STRING_To_INTEGER(txt_sys_broj.Text.Trim)

            ' The value taken here may carry whatever time the combo holds; the New DateTime below
            ' keeps only its year, month and day.
            CurObj.NadnevakVrijeme = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(UltraCalCombo_Datum.Value)

            CurObj.Opis = txt_napomena.Text.Trim

            CurHOUR = mod_CONVERT_DATA.mod_convert_data_STRING_To_INTEGER(txt_hour.Text.Trim)
            CurMINUTE = mod_CONVERT_DATA.mod_convert_data_STRING_To_INTEGER(txt_minute.Text.Trim)

            ' Seconds are always set to 0. DateTime rejects an hour above 23 or a minute above 59,
            ' which is why the Validating handler clamps those boxes into range.
            CurObj.NadnevakVrijeme = New DateTime(CurObj.NadnevakVrijeme.Year, CurObj.NadnevakVrijeme.Month, CurObj.NadnevakVrijeme.Day, CurHOUR, CurMINUTE, 0)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182004" & Chr(13) & Chr(10) & ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Applies the skin colours and styles to every label, text box, calendar and button, then
    ''' shows or hides the on-screen controls according to the licensed program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_main)

            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_4)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_3)


            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_separator_start)

            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_sys_broj)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_napomena)


            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_hour)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_minute)


            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(Me.UltraCalCombo_Datum)
            SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(Me.UltraCalendarLookMain)

            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_options_2)


            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Select_Datum)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Hour_PLUS)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Hour_MINUS)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Minute_PLUS)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Minute_MINUS)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Keyboard)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)


            ' PC mode relies on the keyboard, so the touch buttons (date picker, hour and minute
            ' plus/minus, keyboard, up/down, OK/Cancel) are hidden and the F-key hint labels are
            ' shown; every other program type gets the opposite.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraButton_Select_Datum.Visible = False
                Me.UltraButton_Hour_PLUS.Visible = False
                Me.UltraButton_Hour_MINUS.Visible = False
                Me.UltraButton_Minute_PLUS.Visible = False
                Me.UltraButton_Minute_MINUS.Visible = False

                Me.UltraButton_Keyboard.Visible = False

                Me.UltraButton_OK.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.UltraButton_down.Visible = False
                Me.UltraButton_up.Visible = False

                Me.lbl_F_options_1.Visible = True
                Me.lbl_F_options_2.Visible = True

            Else
                Me.UltraButton_Select_Datum.Visible = True
                Me.UltraButton_Hour_PLUS.Visible = True
                Me.UltraButton_Hour_MINUS.Visible = True
                Me.UltraButton_Minute_PLUS.Visible = True
                Me.UltraButton_Minute_MINUS.Visible = True

                Me.UltraButton_Keyboard.Visible = True


                Me.UltraButton_OK.Visible = True
                Me.UltraButton_Cancel.Visible = True

                Me.UltraButton_down.Visible = True
                Me.UltraButton_up.Visible = True

                Me.lbl_F_options_1.Visible = False
                Me.lbl_F_options_2.Visible = False


            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182005" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Enter or Down moves forward through the tab order and Up moves backward. With wrap set to
    ''' True, Down on the last control jumps to the first.
    ''' </summary>
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_napomena.KeyDown, txt_sys_broj.KeyDown, txt_hour.KeyDown, txt_minute.KeyDown

        Try

            Dim CurTextBox As TextBox = CType(sender, TextBox)


            If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then

                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ElseIf e.KeyCode = Windows.Forms.Keys.Up Then

                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182006" & Chr(13) & Chr(10) & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs only when the program type is not PC. It opens a touch keyboard for the box that was
    ''' tapped, chosen by the control's name; the hour and minute boxes have no case and rely on the
    ''' plus/minus buttons instead. UltraButton_Keyboard_Click calls it too, with the focused box as
    ''' sender.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_napomena.Click, txt_sys_broj.Click, txt_hour.Click, txt_minute.Click
        Try

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Exit Sub

            Dim CurTextBox As TextBox = CType(sender, TextBox)

            Select Case CurTextBox.Name

                Case "txt_sys_broj"
                    ' The value -1 means "empty". If the text cannot be converted to Double, the
                    ' exception is swallowed and -1 is sent to the number keyboard.
                    Dim varCurPOS As Double = -1
                    Try
                        If txt_sys_broj.Text <> "" Then varCurPOS = txt_sys_broj.Text
                    Catch ex As Exception

                    End Try
                    memFrm_Touch_Keyboard_NUMBER.SetData(varCurPOS, frm_admin_TSGrupe_Keyboard_REDOSLIJED, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim varNewPos As Integer
                        varNewPos = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                        ' A keyboard result of -1 maps back to an empty box, which keeps the
                        ' convention used above when the keyboard was opened.
                        If varNewPos = -1 Then
                            txt_sys_broj.Text = ""
                        Else
                            txt_sys_broj.Text = varNewPos
                        End If
                    End If
                    ' Focus is returned to the box after the modal keyboard closes, so its focus
                    ' styling and arrow-key navigation continue from there.
                    txt_sys_broj.Select()
                    txt_sys_broj.Focus()


                Case "txt_napomena"
                    ' Passes the current text and the box's MaxLength; the returned string
                    ' replaces the text only when the keyboard closes with OK.
                    memFrm_Touch_Keyboard_FULL.SetData(txt_napomena.Text, txt_napomena.MaxLength, frm_Primka_Zaglavlje_Keyboard_NAPOMENA)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_napomena.Text = memFrm_Touch_Keyboard_FULL.keyboard_string

                    End If
                    txt_napomena.Select()
                    txt_napomena.Focus()



            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182007" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the focused-text-box colours. In TOUCH mode the keyboard button is shown only for
    ''' the two boxes that txt_ALL_Click can serve, so it cannot be pressed for hour or minute.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_hour.GotFocus, txt_minute.GotFocus, txt_napomena.GotFocus, txt_sys_broj.GotFocus
        Try

            Dim CurTextBox As TextBox = CType(sender, TextBox)

            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(CurTextBox)

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                If (CurTextBox.Name = "txt_napomena") Or (CurTextBox.Name = "txt_sys_broj") Then
                    Me.UltraButton_Keyboard.Visible = True
                Else
                    Me.UltraButton_Keyboard.Visible = False
                End If

            End If

            ' Restores the text-box hints, because UltraCalCombo_Datum_Enter swaps in
            ' calendar-specific hints.
            lbl_F_options_1.Text = frm_Primka_Zaglavlje_Foptiopns_Rest_1
            lbl_F_options_2.Text = frm_Primka_Zaglavlje_Foptiopns_Rest_2


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182008" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_hour.LostFocus, txt_minute.LostFocus, txt_napomena.LostFocus, txt_sys_broj.LostFocus
        Try

            Dim CurTextBox As TextBox = CType(sender, TextBox)

            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(CurTextBox)


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182009" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Blocks letters only. Digits, signs, separators and other characters still get through, and
    ''' txt_Number_Validating cleans them up afterwards.
    ''' </summary>
    Private Sub txt_Numbers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hour.KeyPress, txt_minute.KeyPress, txt_sys_broj.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182010" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Normalises a numeric box when it loses focus. Non-numeric or negative input becomes 0, an
    ''' hour above 23 becomes 0 and a minute above 59 becomes 0, while the number box accepts any
    ''' non-negative value. For example, "75" in minutes becomes "0", "-3" becomes "0" and "abc"
    ''' becomes "0".
    ''' </summary>
    Private Sub txt_Number_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_hour.Validating, txt_minute.Validating, txt_sys_broj.Validating
        Try

            Dim CurTextBox As TextBox = CType(sender, TextBox)

            Dim CurVal As Double = 0

            If Not IsNumeric(CurTextBox.Text) Then
                CurVal = 0
            Else
                Try
                    CurVal = CurTextBox.Text
                Catch ex As Exception
                End Try

                If CurVal < 0 Then CurVal = 0
            End If

            Select Case CurTextBox.Name

                Case "txt_hour"
                    If CurVal > 23 Or CurVal < 0 Then CurVal = 0

                Case "txt_minute"
                    If CurVal > 59 Or CurVal < 0 Then CurVal = 0

            End Select

            ' The cleaned value is written back so that Update_Zaglavlje and the plus/minus
            ' buttons always read numeric text.
            CurTextBox.Text = CurVal

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182011" & Chr(13) & Chr(10) & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Navigation keys are ignored while the calendar is dropped down, so Enter and the arrow keys
    ''' can be used inside it. Setting e.Handled stops the combo from acting on the key itself.
    ''' </summary>
    Private Sub UltraCalCombo_Datum_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraCalCombo_Datum.KeyDown
        Try

            Dim CurCAL_COMBO As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)
            If CurCAL_COMBO.DroppedDown Then Exit Sub

            Select Case e.KeyCode

                Case Windows.Forms.Keys.Enter
                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case Windows.Forms.Keys.Down
                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case Windows.Forms.Keys.Up
                    e.Handled = True
                    ' Up goes straight to txt_sys_broj instead of moving backward through the tab
                    ' order; UltraButton_up_Click does the same when focus is in this combo.
                    txt_sys_broj.Select()
                    txt_sys_broj.Focus()

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182012" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The date combo is not a TextBox, so it is given the same skin focus colours by hand. In
    ''' TOUCH mode the keyboard button is hidden, because no keyboard exists for dates.
    ''' </summary>
    Private Sub UltraCalCombo_Datum_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalCombo_Datum.Enter
        Try

            Dim CurCAL_COMBO As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)
            CurCAL_COMBO.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            CurCAL_COMBO.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor
            lbl_F_options_1.Text = frm_Primka_Zaglavlje_Foptiopns_Calendar_1
            lbl_F_options_2.Text = frm_Primka_Zaglavlje_Foptiopns_Calendar_2

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then Me.UltraButton_Keyboard.Visible = False

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182013" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the skin's unfocused text-box colours, which mirrors the Enter handler.
    ''' </summary>
    Private Sub UltraCalCombo_Datum_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalCombo_Datum.Leave
        Try

            Dim CurCAL_COMBO As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)
            CurCAL_COMBO.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            CurCAL_COMBO.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182014" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Suppresses the calendar component's built-in error message when a selection goes over its
    ''' maximum number of selectable days.
    ''' </summary>
    Private Sub UltraCalendarInfoMain_BeforeSelectedDateRangeChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeSelectedDateRangeChangeEventArgs) Handles UltraCalendarInfo_Datum.BeforeSelectedDateRangeChange
        Try
            e.DisplayMaxSelectedDaysErrorMsg = False
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182015" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Moving focus off the current box first makes its Validating handler clamp the text, and
    ''' DoEvents lets the messages from that focus change be processed before Update_Zaglavlje reads
    ''' the boxes. Unlike the other handlers, errors here are also shown to the user in a message
    ''' box.
    ''' </summary>
    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Application.DoEvents()
            Update_Zaglavlje()
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim fMsg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            fMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182016" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182017" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the date drop-down open or closed; the Select Case only has a branch for
    ''' UltraButton_Select_Datum.
    ''' </summary>
    Private Sub UltraButton_Datum_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Select_Datum.Click
        Try

            Dim CurUltraButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Select Case CurUltraButton.Name

                Case "UltraButton_Select_Datum"

                    If UltraCalCombo_Datum.DroppedDown Then 'ako je kalendarćić aktivan
                        UltraCalCombo_Datum.DroppedDown = False
                    Else
                        UltraCalCombo_Datum.DroppedDown = True
                    End If

            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182018" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reuses txt_ALL_Click with the focused control as sender. If that control is not a TextBox
    ''' the cast throws, and the error is logged.
    ''' </summary>
    Private Sub UltraButton_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try
            Dim CurCONTROL As Control = Me.ActiveControl
            Dim CurTEXT_BOX As TextBox = CType(CurCONTROL, TextBox)
            txt_ALL_Click(CurTEXT_BOX, Nothing)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182019" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click
        Try
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182020" & Chr(13) & Chr(10) & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' When the calendar combo has focus, ActiveControl is its embedded editor, so the editor's
    ''' Parent name decides where focus goes. From UltraCalCombo_Datum it goes to txt_sys_broj, the
    ''' same as the Up key; any other control moves backward through the tab order.
    ''' </summary>
    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click
        Try

            If Me.ActiveControl.GetType.ToString = "Infragistics.Win.EmbeddableTextBoxWithUIPermissions" Then
                Dim txt_CUR As Infragistics.Win.EmbeddableTextBoxWithUIPermissions = CType(Me.ActiveControl, Infragistics.Win.EmbeddableTextBoxWithUIPermissions)
                Select Case txt_CUR.Parent.Name
                    Case "UltraCalCombo_DatumPrimke"
                        UltraCalCombo_Datum.Select()
                        UltraCalCombo_Datum.Focus()
                    Case "UltraCalCombo_Datum"
                        txt_sys_broj.Select()
                        txt_sys_broj.Focus()
                End Select
            Else

                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182021" & Chr(13) & Chr(10) & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Inside this handler, the local CurObj is the button that was clicked and hides the record
    ''' field of the same name.
    ''' </summary>
    Private Sub UltraButton_PLUS_MINUS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Hour_PLUS.Click, UltraButton_Hour_MINUS.Click, UltraButton_Minute_PLUS.Click, UltraButton_Minute_MINUS.Click
        Try

            Dim CurObj As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Dim varCurVal As Integer = 0

            Select Case CurObj.Name

                ' Values wrap within their range: hour 23 plus 1 gives 0, hour 0 minus 1 gives 23,
                ' and minute 59 plus 1 gives 0. The box text is converted to Integer, so it must
                ' already be numeric.
                Case "UltraButton_Hour_PLUS"
                    varCurVal = txt_hour.Text
                    varCurVal += 1
                    If varCurVal > 23 Then varCurVal = 0
                    txt_hour.Text = varCurVal
                    ' Focus goes back to the changed box so that validation and keyboard
                    ' navigation continue from there.
                    txt_hour.Select()
                    txt_hour.Focus()

                Case "UltraButton_Hour_MINUS"
                    varCurVal = txt_hour.Text
                    varCurVal -= 1
                    If varCurVal < 0 Then varCurVal = 23
                    txt_hour.Text = varCurVal
                    txt_hour.Select()
                    txt_hour.Focus()

                Case "UltraButton_Minute_PLUS"
                    varCurVal = txt_minute.Text
                    varCurVal += 1
                    If varCurVal > 59 Then varCurVal = 0
                    txt_minute.Text = varCurVal
                    txt_minute.Select()
                    txt_minute.Focus()

                Case "UltraButton_Minute_MINUS"
                    varCurVal = txt_minute.Text
                    varCurVal -= 1
                    If varCurVal < 0 Then varCurVal = 59
                    txt_minute.Text = varCurVal
                    txt_minute.Select()
                    txt_minute.Focus()


            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50182022" & Chr(13) & Chr(10) & ex.ToString)
        End Try
    End Sub
End Class
