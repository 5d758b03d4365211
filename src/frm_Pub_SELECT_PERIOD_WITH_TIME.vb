Imports Infragistics.Win.UltraWinSchedule

''' <summary>
''' Period picker with times: a start day and time (00:00 at first) and an end day and time (23:59
''' at first). OK (F9 or the button) puts both moments in var_SelectedDay_Start and
''' var_SelectedDay_End and returns DialogResult.OK; ESC returns DialogResult.Cancel. Hours outside
''' 0-23 and minutes outside 0-59 are set back to 0.
''' </summary>
Public Class frm_Pub_SELECT_PERIOD_WITH_TIME

    ''' <summary>
    ''' Unlike the day-only pickers, these carry a time of day. Only StartOption_NASTAVAK writes
    ''' them, so after Cancel they keep the last confirmed moments, or midnight of today.
    ''' </summary>
    Public var_SelectedDay_Start As DateTime = Today
    Public var_SelectedDay_End As DateTime = Today

    ''' <summary>
    ''' in_Description fills the description label. The form styles itself here, so the program type
    ''' is read once per instance.
    ''' </summary>
    Public Sub New(ByVal in_Description As String)
        Try
            InitializeComponent()
            Me.UltraCalCombo_Datum_START.Value = Today
            Me.UltraCalCombo_Datum_END.Value = Today
            ' With these defaults an untouched dialog covers whole days: StartOption_NASTAVAK adds
            ' seconds 0 and 59, giving 00:00:00 on the start day to 23:59:59 on the end day.
            txt_hour_start.Text = "0"
            txt_minute_start.Text = "0"
            txt_hour_end.Text = "23"
            txt_minute_end.Text = "59"
            SetAllStaticStrings()
            lbl_description.Text = in_Description
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800500" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_PT_PERIOD
            lbl_stat_start.Text = str_PT_POCETNI_DAN
            lbl_stat_end.Text = str_PT_ZAVRSNI_DAN
            lbl_stat_time_start.Text = str_PT_VRIJEME
            lbl_stat_time_end.Text = str_PT_VRIJEME
            lab_F_options_1.Text = frmPregFilter_F_Option_CalendarText_1
            lab_F_options_2.Text = frmPregFilter_F_Option_CalendarText_2
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800501" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_SELECT_PERIOD_WITH_TIME_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged is raised on hiding too, so only a show moves focus to the start day.
        If Not Me.Visible Then Exit Sub
        Me.UltraCalCombo_Datum_START.Select()
        Me.UltraCalCombo_Datum_START.Focus()
    End Sub

    Private Sub frm_Pub_SELECT_PERIOD_WITH_TIME_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Prvi ESC zatvara otvoreni kalendar, tek drugi formu.
                If UltraCalCombo_Datum_START.DroppedDown = False And UltraCalCombo_Datum_END.DroppedDown = False Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                ' F9 confirms from any control, while ENTER confirms only from the end-minute box.
                StartOption_NASTAVAK()
            ElseIf e.KeyCode = Keys.F10 Then
                ' F10 and F11 open the shared calculator and calendar modally over this dialog,
                ' which stays open.
                mod_STARTUP.memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                mod_STARTUP.memFrm_Calendar.ShowDialog()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800502" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_KeyDown(sender As Object, e As KeyEventArgs) Handles UltraCalCombo_Datum_START.KeyDown, UltraCalCombo_Datum_END.KeyDown
        Try
            Dim USER_DATE As UltraCalendarCombo = CType(sender, UltraCalendarCombo)
            ' While a calendar is dropped down its own keys must reach it, so ENTER there picks a
            ' day instead of moving on.
            If USER_DATE.DroppedDown = True Then Exit Sub

            Select Case e.KeyCode
                Case Keys.F4
                    e.Handled = True
                    USER_DATE.DroppedDown = True
                Case Keys.Enter
                    e.Handled = True
                    ' ENTER on a date moves forward in tab order (tab stops only, into nested
                    ' controls, wrapping at the end), so where it lands depends on the designer's
                    ' tab order. ENTER on a date never confirms.
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800503" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_Enter(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum_START.Enter, UltraCalCombo_Datum_END.Enter
        Try
            Dim USER_DATE As UltraCalendarCombo = CType(sender, UltraCalendarCombo)
            ' Focus colours come from the shared skin; Leave restores the lost-focus pair.
            USER_DATE.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            USER_DATE.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800504" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_Leave(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum_START.Leave, UltraCalCombo_Datum_END.Leave
        Try
            Dim USER_DATE As UltraCalendarCombo = CType(sender, UltraCalendarCombo)
            USER_DATE.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            USER_DATE.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800505" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalendarInfo_BeforeSelectedDateRangeChange(sender As Object, e As BeforeSelectedDateRangeChangeEventArgs) Handles UltraCalendarInfoMain_START.BeforeSelectedDateRangeChange, UltraCalendarInfoMain_END.BeforeSelectedDateRangeChange
        ' Suppresses the calendar's message box when a selection would exceed its maximum number
        ' of selected days.
        e.DisplayMaxSelectedDaysErrorMsg = False
    End Sub

    Private Sub UltraButton_Date_Click(sender As Object, e As EventArgs) Handles UltraButton_Date_Start.Click, UltraButton_Date_End.Click
        Try
            ' Gumb otvara ili zatvara kalendar svog datuma.
            Dim USER_DATE As UltraCalendarCombo = If(sender Is UltraButton_Date_Start, UltraCalCombo_Datum_START, UltraCalCombo_Datum_END)
            ' Any sender other than the start button maps to the end combo. A second click closes
            ' the calendar.
            USER_DATE.DroppedDown = Not USER_DATE.DroppedDown
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800506" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_hour_start.KeyDown, txt_minute_start.KeyDown, txt_hour_end.KeyDown, txt_minute_end.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' SuppressKeyPress keeps ENTER from reaching the text box as a key press.
                e.SuppressKeyPress = True
                ' ENTER na zadnjem polju (minute zavrsnog vremena) potvrduje period.
                If sender Is txt_minute_end Then
                    StartOption_NASTAVAK()
                Else
                    ' The other three boxes pass focus on in tab order, wrapping at the end.
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800510" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_hour_start.KeyPress, txt_minute_start.KeyPress, txt_hour_end.KeyPress, txt_minute_end.KeyPress
        ' Only digits and control characters such as Backspace pass, so no minus sign can be
        ' typed. Text that arrives without KeyPress is bounded later by Get_Time.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then e.Handled = True
    End Sub

    Private Sub txt_ALL_GotFocus(sender As Object, e As EventArgs) Handles txt_hour_start.GotFocus, txt_minute_start.GotFocus, txt_hour_end.GotFocus, txt_minute_end.GotFocus
        SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(CType(sender, TextBox))
    End Sub

    Private Sub txt_ALL_LostFocus(sender As Object, e As EventArgs) Handles txt_hour_start.LostFocus, txt_minute_start.LostFocus, txt_hour_end.LostFocus, txt_minute_end.LostFocus
        SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(CType(sender, TextBox))
        ' Normalising on leave shows the value that will be used: "75" in a minute box becomes
        ' "0", and "07" becomes "7".
        Check_Time(CType(sender, TextBox))
    End Sub

    ''' <summary>
    ''' On touch programs a tap on a time box opens the number pad.
    ''' </summary>
    Private Sub txt_ALL_Click(sender As Object, e As EventArgs) Handles txt_hour_start.Click, txt_minute_start.Click, txt_hour_end.Click, txt_minute_end.Click
        Try
            ' PC programs type the times; other program types get the number pad.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Exit Sub
            Dim txt_PRO As TextBox = CType(sender, TextBox)
            ' The pad starts from the box's bounded value, so a box holding "99" opens at 0. The
            ' prompt is the shared time caption for all four boxes.
            memFrm_Touch_Keyboard_NUMBER.SetData(Get_Time(txt_PRO), str_PT_VRIJEME, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()
            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The pad's text result is bounded at once, so 30 entered in an hour box becomes
                ' "0".
                txt_PRO.Text = memFrm_Touch_Keyboard_NUMBER.keyboard_Value_Str
                Check_Time(txt_PRO)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800511" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The number in a time box; text that is no whole number, hours above 23 and minutes above 59
    ''' give 0.
    ''' </summary>
    Private Function Get_Time(ByVal txt_PRO As TextBox) As Integer
        Dim readValue As Integer = 0
        ' A TryParse failure, including empty text or overflow, gives 0.
        If Not Integer.TryParse(txt_PRO.Text, readValue) Then readValue = 0
        ' Hour boxes are recognised by reference; any other box is treated as minutes, with limit
        ' 59.
        Dim maxValue As Integer = If(txt_PRO Is txt_hour_start Or txt_PRO Is txt_hour_end, 23, 59)
        ' Out-of-range values become 0, not the limit: hour "24" gives 0 and minute "60" gives 0.
        ' The negative test covers text like "-5" that reached the box without KeyPress.
        If readValue < 0 Or readValue > maxValue Then readValue = 0
        Return readValue
    End Function

    Private Sub Check_Time(ByVal txt_PRO As TextBox)
        ' Rewriting the text drops leading zeros and replaces bad input, so the box shows exactly
        ' what Get_Time will return.
        txt_PRO.Text = Get_Time(txt_PRO).ToString
    End Sub

    Public Sub StartOption_NASTAVAK()
        Try
            ' If either CDate throws, the error is logged before any field is written,
            ' DialogResult stays unset and the dialog stays open.
            Dim dayStart As Date = CDate(Me.UltraCalCombo_Datum_START.Value)
            Dim dayEnd As Date = CDate(Me.UltraCalCombo_Datum_END.Value)
            ' Only the date part of each combo is kept. Get_Time reads the boxes directly, so a
            ' value still being typed when F9 is pressed is bounded here too. The start gets
            ' second 0 and the end second 59: day 3 at 8:05 gives 08:05:00, and day 3 at 17:30
            ' gives 17:30:59.
            var_SelectedDay_Start = New DateTime(dayStart.Year, dayStart.Month, dayStart.Day, Get_Time(txt_hour_start), Get_Time(txt_minute_start), 0)
            ' No order is enforced, so a start after the end is returned as entered.
            var_SelectedDay_End = New DateTime(dayEnd.Year, dayEnd.Month, dayEnd.Day, Get_Time(txt_hour_end), Get_Time(txt_minute_end), 59)
            ' Setting DialogResult on a modal form hides it and makes ShowDialog return OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800507" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        StartOption_NASTAVAK()
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_start)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_end)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_time_start)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_time_end)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_hour_start)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_minute_start)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_hour_end)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_minute_end)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_Datum_START)
            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_Datum_END)
            SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(UltraCalendarLookMain)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Date_Start)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Date_End)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' Na PC-u vrijede tipke (opis u lab_F_options), inace gumbi.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            ' Both date buttons, OK and Cancel hide on PC programs, where the key hints show
            ' instead.
            UltraButton_Date_Start.Visible = Not isPC
            UltraButton_Date_End.Visible = Not isPC
            UltraButton_OK.Visible = Not isPC
            UltraButton_Cancel.Visible = Not isPC
            lab_F_options_1.Visible = isPC
            lab_F_options_2.Visible = isPC
            ' This sets an absolute client height of 350 on PC programs; other program types keep
            ' the designer height.
            If isPC Then Me.ClientSize = New Size(Me.ClientSize.Width, 350)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800508" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
