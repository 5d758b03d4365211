Imports Infragistics.Win.UltraWinSchedule

''' <summary>
''' Period picker for reports: a start and an end day. OK (F9, ENTER on the end day, or the button)
''' puts both days in var_SelectedDay_Start and var_SelectedDay_End and returns DialogResult.OK;
''' ESC returns DialogResult.Cancel. The form is kept in memory (memFrm_Izvj_SelectPeriod), so the
''' last chosen period is offered again; Display_GUI is called by its owner.
''' </summary>
Public Class frm_Pub_SELECT_PERIOD

    ''' <summary>
    ''' Both are read by the owner after ShowDialog returns. Only StartOption_NASTAVAK writes them,
    ''' so after Cancel they keep the period of the last OK on this instance, or Today for both.
    ''' </summary>
    Public var_SelectedDay_Start As DateTime = Today
    Public var_SelectedDay_End As DateTime = Today

    ''' <summary>
    ''' Both combos start at today, giving a one-day period. Nothing in this class resets them
    ''' later, so a reused instance offers the period last left in them. Exceptions are logged and
    ''' swallowed.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Me.UltraCalCombo_Datum_START.Value = Today
            Me.UltraCalCombo_Datum_END.Value = Today
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800300" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' Title and captions come from shared string values; the two key-hint labels reuse the
            ' calendar hint texts of the filter form.
            Me.Text = str_PT_PERIOD
            lbl_stat_start.Text = str_PT_POCETNI_DAN
            lbl_stat_end.Text = str_PT_ZAVRSNI_DAN
            lab_F_options_1.Text = frmPregFilter_F_Option_CalendarText_1
            lab_F_options_2.Text = frmPregFilter_F_Option_CalendarText_2
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800301" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_SELECT_PERIOD_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged is raised on hiding too, so only a show moves focus. Each showing starts
        ' at the start day.
        If Not Me.Visible Then Exit Sub
        Me.UltraCalCombo_Datum_START.Select()
        Me.UltraCalCombo_Datum_START.Focus()
    End Sub

    Private Sub frm_Pub_SELECT_PERIOD_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Prvi ESC zatvara otvoreni kalendar, tek drugi formu.
                If UltraCalCombo_Datum_START.DroppedDown = False And UltraCalCombo_Datum_END.DroppedDown = False Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                ' F9 confirms from any control, unlike ENTER, which confirms only on the end day.
                StartOption_NASTAVAK()
            ElseIf e.KeyCode = Keys.F10 Then
                ' F10 and F11 open the shared calculator and calendar modally over this dialog,
                ' which stays open.
                mod_STARTUP.memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                mod_STARTUP.memFrm_Calendar.ShowDialog()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800302" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both combos. The sender tells which one was pressed, so both behave the
    ''' same except where the name is tested.
    ''' </summary>
    Private Sub UltraCalCombo_Datum_KeyDown(sender As Object, e As KeyEventArgs) Handles UltraCalCombo_Datum_START.KeyDown, UltraCalCombo_Datum_END.KeyDown
        Try
            Dim USER_DATE As UltraCalendarCombo = CType(sender, UltraCalendarCombo)
            ' While a calendar is dropped down its own keys must reach it, so ENTER there picks a
            ' day instead of moving focus.
            If USER_DATE.DroppedDown = True Then Exit Sub

            Select Case e.KeyCode
                Case Keys.F4
                    ' Handled keeps the combo from also acting on F4 after this code has dropped
                    ' it down.
                    e.Handled = True
                    USER_DATE.DroppedDown = True
                Case Keys.Enter
                    ' Handled keeps the combo from also acting on ENTER. The end combo is
                    ' recognised by its Name text, so renaming it would make ENTER there refocus
                    ' the end combo itself instead of confirming.
                    e.Handled = True
                    ' ENTER na zavrsnom danu potvrduje period.
                    If USER_DATE.Name = "UltraCalCombo_Datum_END" Then
                        StartOption_NASTAVAK()
                    Else
                        Me.UltraCalCombo_Datum_END.Select()
                        Me.UltraCalCombo_Datum_END.Focus()
                    End If
                Case Keys.Down, Keys.Up
                    ' With only two dates, Up and Down both just switch to the other combo.
                    ' Handled keeps the combo from also handling the key.
                    e.Handled = True
                    If USER_DATE.Name = "UltraCalCombo_Datum_END" Then
                        Me.UltraCalCombo_Datum_START.Select()
                        Me.UltraCalCombo_Datum_START.Focus()
                    Else
                        Me.UltraCalCombo_Datum_END.Select()
                        Me.UltraCalCombo_Datum_END.Focus()
                    End If
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800303" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_Enter(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum_START.Enter, UltraCalCombo_Datum_END.Enter
        Try
            ' Focus colours come from the shared skin; Leave restores the lost-focus pair on the
            ' same combo.
            Dim USER_DATE As UltraCalendarCombo = CType(sender, UltraCalendarCombo)
            USER_DATE.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            USER_DATE.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800304" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_Leave(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum_START.Leave, UltraCalCombo_Datum_END.Leave
        Try
            Dim USER_DATE As UltraCalendarCombo = CType(sender, UltraCalendarCombo)
            USER_DATE.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            USER_DATE.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800305" & vbNewLine & ex.ToString)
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
            ' Any sender other than the start button maps to the end combo. A second click on the
            ' same button closes its calendar.
            USER_DATE.DroppedDown = Not USER_DATE.DroppedDown
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800306" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_NASTAVAK()
        Try
            ' Each combo is read as it stands. No order is enforced, so a start after the end is
            ' returned as entered. If the second CDate throws, the start field already holds the
            ' new day while DialogResult stays unset and the dialog stays open.
            var_SelectedDay_Start = CDate(Me.UltraCalCombo_Datum_START.Value)
            var_SelectedDay_End = CDate(Me.UltraCalCombo_Datum_END.Value)
            ' Setting DialogResult on a modal form hides it and makes ShowDialog return OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800307" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        StartOption_NASTAVAK()
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Not called in the constructor; the owner calls it, and until then the designer's colours and
    ''' button visibility apply.
    ''' </summary>
    Public Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_start)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_end)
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
            ' Both date buttons, OK and Cancel hide on PC programs, where the F-key hints show
            ' instead.
            UltraButton_Date_Start.Visible = Not isPC
            UltraButton_Date_End.Visible = Not isPC
            UltraButton_OK.Visible = Not isPC
            UltraButton_Cancel.Visible = Not isPC
            lab_F_options_1.Visible = isPC
            lab_F_options_2.Visible = isPC
            ' This sets an absolute client height of 250, so repeated calls do not keep shrinking
            ' the form. Other program types keep the designer height.
            If isPC Then Me.ClientSize = New Size(Me.ClientSize.Width, 250)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800308" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
