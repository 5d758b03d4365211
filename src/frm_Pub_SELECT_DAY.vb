Imports Infragistics.Win.UltraWinSchedule

''' <summary>
''' Day picker for reports. OK (F9, ENTER or the button) puts the chosen day in var_SelectedDay and
''' returns DialogResult.OK; ESC returns DialogResult.Cancel. The form is kept in memory
''' (memFrm_Izvj_SelectDay), so the last chosen day is offered again; Display_GUI is called by its
''' owner.
''' </summary>
Public Class frm_Pub_SELECT_DAY

    ''' <summary>
    ''' Read by the owner after ShowDialog returns. Only StartOption_NASTAVAK writes it, so after a
    ''' Cancel it still holds the day of the last OK on this instance, or Today if there was none.
    ''' </summary>
    Public var_SelectedDay As DateTime = Today

    ''' <summary>
    ''' Seeds the combo with today once. Nothing in this class resets it later, so a reused instance
    ''' shows the day last left in the combo. Any exception here is logged and swallowed, so the
    ''' form can still be created only partly set up.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Me.UltraCalCombo_Datum_DAN.Value = Today
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800400" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The title bar and the headline label take the same text, and the two key-hint labels get the
    ''' shared calendar hint texts.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_frmQueryTime_F_options_LblMain
            lbl_main.Text = str_frmQueryTime_F_options_LblMain
            lab_F_options_1.Text = frmPregFilter_F_Option_CalendarText_1
            lab_F_options_2.Text = frmPregFilter_F_Option_CalendarText_2
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800401" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_SELECT_DAY_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged is raised on hiding as well, so only a show moves focus. Each ShowDialog
        ' of the kept instance puts the cursor back in the day combo.
        If Not Me.Visible Then Exit Sub
        Me.UltraCalCombo_Datum_DAN.Select()
        Me.UltraCalCombo_Datum_DAN.Focus()
    End Sub

    Private Sub frm_Pub_SELECT_DAY_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Prvi ESC zatvara otvoreni kalendar, tek drugi formu.
                If UltraCalCombo_Datum_DAN.DroppedDown = False Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.F9 Then
                ' F9 takes the same path as the OK button and ENTER.
                StartOption_NASTAVAK()
            ElseIf e.KeyCode = Keys.F10 Then
                ' F10 and F11 open the shared calculator and calendar modally over this dialog,
                ' which stays open with its value untouched.
                mod_STARTUP.memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                mod_STARTUP.memFrm_Calendar.ShowDialog()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800402" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_DAN_KeyDown(sender As Object, e As KeyEventArgs) Handles UltraCalCombo_Datum_DAN.KeyDown
        Try
            ' While the calendar is dropped down, its own keys (such as ENTER picking a day) must
            ' reach it, so nothing here acts on them.
            If UltraCalCombo_Datum_DAN.DroppedDown = True Then Exit Sub
            If e.KeyCode = Keys.F4 Then
                ' Handled stops the combo from also acting on F4 once this code has dropped it
                ' down.
                e.Handled = True
                UltraCalCombo_Datum_DAN.DroppedDown = True
            ElseIf e.KeyCode = Keys.Enter Then
                ' ENTER confirms straight from the combo, so a keyboard user never needs the OK
                ' button.
                e.Handled = True
                StartOption_NASTAVAK()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800403" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_DAN_Enter(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum_DAN.Enter
        Try
            ' Focus colours come from the shared skin; Leave puts the lost-focus pair back.
            UltraCalCombo_Datum_DAN.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            UltraCalCombo_Datum_DAN.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800404" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_DAN_Leave(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum_DAN.Leave
        Try
            UltraCalCombo_Datum_DAN.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            UltraCalCombo_Datum_DAN.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800405" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalendarInfoMain_DAN_BeforeSelectedDateRangeChange(sender As Object, e As BeforeSelectedDateRangeChangeEventArgs) Handles UltraCalendarInfoMain_DAN.BeforeSelectedDateRangeChange
        ' Suppresses the calendar's message box when a selection would exceed its maximum number
        ' of selected days; this is set on every attempted change.
        e.DisplayMaxSelectedDaysErrorMsg = False
    End Sub

    Private Sub UltraButton_Date_Dan_Click(sender As Object, e As EventArgs) Handles UltraButton_Date_Dan.Click
        ' The button toggles, so a second click closes an open calendar.
        UltraCalCombo_Datum_DAN.DroppedDown = Not UltraCalCombo_Datum_DAN.DroppedDown
    End Sub

    Public Sub StartOption_NASTAVAK()
        Try
            ' The field is written before DialogResult. If CDate throws, the error is logged,
            ' DialogResult stays unset and the dialog stays open with the old var_SelectedDay.
            var_SelectedDay = CDate(Me.UltraCalCombo_Datum_DAN.Value)
            ' Setting DialogResult on a modal form hides it and makes ShowDialog return OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800406" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        StartOption_NASTAVAK()
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Not called in the constructor, so until the owner calls it the designer's colours and button
    ''' visibility apply.
    ''' </summary>
    Public Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_dan)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_Datum_DAN)
            SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(UltraCalendarLookMain)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Date_Dan)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' PC programs are driven by keys: the date, OK and Cancel buttons hide and the F-key
            ' hints show. Any other program type keeps the buttons.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_Date_Dan.Visible = Not isPC
            UltraButton_OK.Visible = Not isPC
            UltraButton_Cancel.Visible = Not isPC
            lab_F_options_1.Visible = isPC
            lab_F_options_2.Visible = isPC
            ' This sets an absolute client height of 205, so repeated calls do not keep shrinking
            ' the form. Non-PC programs keep the designer height.
            If isPC Then Me.ClientSize = New Size(Me.ClientSize.Width, 205)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800407" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
