''' <summary>
''' Serves as a modal dialog for entering the date, time and note of an inventory header. The caller
''' loads values with SetData, shows the form and, on an OK result, reads Cur_Nadnevak and
''' Cur_Napomena. The OK handler runs from the OK button or F9 and builds Cur_Nadnevak from the
''' calendar day plus the hour and minute boxes; Escape or Cancel closes the form without touching
''' the fields. Construction applies skin styling and captions, and the program type decides whether
''' on-screen touch buttons or F-option hint labels are shown. Focus handlers then swap hint text
''' and keyboard-button visibility as the user moves between controls, while the hour and minute
''' boxes are kept in range by validation and by wrapping plus/minus buttons.
''' </summary>
Public Class frm_Skladiste_INVENTURA_Zaglavlje

#Region " Variables, Declarations "

    ''' <summary>
    ''' Date and time passed in through SetData and replaced by the OK handler; a year of 1, which
    ''' is the default Date value, is treated as no date given.
    ''' </summary>
    Public Cur_Nadnevak As Date
    ''' <summary>
    ''' Note text set by SetData and overwritten from txt_napomena when OK is confirmed.
    ''' </summary>
    Public Cur_Napomena As String

#End Region

#Region " Form Functions, Events "

    ''' <summary>
    ''' Styling is applied first and the captions second; an exception is logged and construction
    ''' still completes, leaving whatever part was already set.
    ''' </summary>
    Public Sub New()
        Try

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()
            SetAllStaticStrings()

        Catch ex As Exception
            ' Each handler on this form logs exceptions with its own numeric prefix and swallows
            ' them, so a failure never reaches the caller.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976800" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Form-level shortcuts: F9 runs the same code as the OK button, so the dialog can be confirmed
    ''' in PC mode where the OK button is hidden.
    ''' </summary>
    Private Sub frm_skladiste_inventura_zaglavlje_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            'COMMON PART START
            Select Case e.KeyCode
                Case Windows.Forms.Keys.F9
                    ' Passing Nothing is fine because the OK handler reads neither sender nor e.
                    Call UltraButton_OK_Click(Nothing, Nothing)
                Case Windows.Forms.Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Windows.Forms.Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Windows.Forms.Keys.Escape
                    ' Escape cancels only when the calendar drop-down is closed; while it is open
                    ' the key is left to the calendar.
                    If Not UltraCalCombo_DatumInventure.DroppedDown Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976802" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before ShowDialog. It stores both inputs and fills the controls. For example,
    ''' New Date() has year 1, so the boxes show the current date and time; a real date fills the
    ''' calendar, and its hour and minute fill the time boxes.
    ''' </summary>
    Public Sub SetData(ByVal inNadnevak As Date, ByVal inNapomena As String)
        Try

            Cur_Nadnevak = inNadnevak
            Cur_Napomena = inNapomena

            If Cur_Nadnevak.Year = 1 Then
                UltraCalCombo_DatumInventure.Value = Now
                ' The integers are converted to strings without padding, so a time of 9:05 shows
                ' "9" and "5".
                txt_hour.Text = Now.Hour
                txt_minute.Text = Now.Minute
            Else
                UltraCalCombo_DatumInventure.Value = Cur_Nadnevak
                txt_hour.Text = inNadnevak.Hour
                txt_minute.Text = inNadnevak.Minute
            End If

            txt_napomena.Text = Cur_Napomena

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976803" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the captions from shared string values; the F-option labels get their default text
    ''' here, and the focus handlers later swap it.
    ''' </summary>
    Sub SetAllStaticStrings()
        Try

            Me.Text = frm_inventura_Zagl_LblMain
            lbl_main.Text = frm_inventura_Zagl_LblMain

            lbl_Stat_1.Text = str_PT_DATUM_INVENTURE
            lbl_Stat_3.Text = str_PT_NAPOMENA
            lbl_Stat_4.Text = str_PT_VRIJEME_INVENTURE

            Me.lbl_F_options_1.Text = frm_inventura_Zagl_Fopt_1
            Me.lbl_F_options_2.Text = frm_inventura_Zagl_Fopt_2

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976804" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies skin styling to every control, then shows either touch buttons or F-option labels
    ''' depending on the program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try

            '################
            '## MAIN PART  ##
            '################

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            '###############
            '## WHITE PART #
            '###############

            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_1)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_3)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_4)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_separator)

            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_napomena)

            '################
            '##  F options ##
            '################

            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)

            '###############
            '## ULTRA GRID #
            '###############

            Call SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_DatumInventure)
            Call SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(UltraCalendarLookMain)

            '###################
            '## ULTRA BUTTONS ##
            '###################

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_DatumInv)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Hour_PLUS)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Hour_MINUS)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Minute_PLUS)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Minute_MINUS)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            'MENU PART START
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' PC mode hides every on-screen button, including OK and Cancel, so confirming and
                ' cancelling rely on F9 and Escape in the form KeyDown handler; the F-option
                ' labels are shown instead.
                UltraButton_Select_DatumInv.Visible = False

                UltraButton_Hour_PLUS.Visible = False
                UltraButton_Hour_MINUS.Visible = False

                UltraButton_Minute_PLUS.Visible = False
                UltraButton_Minute_MINUS.Visible = False

                UltraButton_Keyboard.Visible = False

                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_down.Visible = False
                UltraButton_up.Visible = False

                lbl_F_options_1.Visible = True
                lbl_F_options_2.Visible = True
            Else
                ' Any other program type shows the full set of touch buttons and hides the
                ' F-option labels.
                UltraButton_Select_DatumInv.Visible = True

                UltraButton_Hour_PLUS.Visible = True
                UltraButton_Hour_MINUS.Visible = True

                UltraButton_Minute_PLUS.Visible = True
                UltraButton_Minute_MINUS.Visible = True

                UltraButton_Keyboard.Visible = True

                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_down.Visible = True
                UltraButton_up.Visible = True

                lbl_F_options_1.Visible = False
                lbl_F_options_2.Visible = False
            End If
            'MENU PART STOP

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976805" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region " Controls Function, Events"

    '############################
    '## TEXTBOX Artikl events  ##
    '############################
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_napomena.KeyDown, txt_hour.KeyDown, txt_minute.KeyDown
        ' Enter or Down moves focus forward in tab order, and Up moves backward; the last two True
        ' arguments make the search include nested controls and wrap past the last or first
        ' control.
        Try

            Dim EditedText As Windows.Forms.TextBox
            EditedText = CType(sender, TextBox)

            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976806" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the full touch keyboard for the note. It is also reached from the keyboard button, and
    ''' does nothing in PC mode, where the note is typed directly.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_napomena.Click
        Try

            'MENU PART START
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Exit Sub
            End If

            Dim EditedText As System.Windows.Forms.TextBox = CType(sender, TextBox)
            Dim TextBoxName As String = EditedText.Name

            Select Case TextBoxName

                Case "txt_napomena"

                    ' The keyboard is seeded with the current text and the box's MaxLength so the
                    ' same length limit applies. The result is copied back only on OK, so
                    ' cancelling the keyboard keeps the old note.
                    memFrm_Touch_Keyboard_FULL.SetData(txt_napomena.Text, txt_napomena.MaxLength, frm_inventura_Keyboard_NAPOMENA)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()

                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_napomena.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If

                    ' Returns focus to the note after the keyboard dialog closes.
                    Call txt_napomena.Select()
                    Call txt_napomena.Focus()

            End Select

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976807" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies focused styling, then sets the touch keyboard button: it is shown for the note and
    ''' hidden for hour and minute, which use the plus/minus buttons. It also restores the default
    ''' hint text that the calendar Enter handler replaces.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt_napomena.GotFocus, txt_hour.GotFocus, txt_minute.GotFocus
        Try

            Dim EditedText As System.Windows.Forms.TextBox = CType(sender, TextBox)

            Call SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(EditedText)

            Dim TextBoxName As String = EditedText.Name

            Select Case TextBoxName

                Case "txt_napomena"

                    'MENU PART START
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then UltraButton_Keyboard.Visible = True

                    lbl_F_options_1.Text = frm_inventura_Zagl_Fopt_1
                    Me.lbl_F_options_2.Text = frm_inventura_Zagl_Fopt_2

                Case "txt_hour"

                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then UltraButton_Keyboard.Visible = False

                    lbl_F_options_1.Text = frm_inventura_Zagl_Fopt_1
                    Me.lbl_F_options_2.Text = frm_inventura_Zagl_Fopt_2

                Case "txt_minute"

                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then UltraButton_Keyboard.Visible = False

                    lbl_F_options_1.Text = frm_inventura_Zagl_Fopt_1
                    Me.lbl_F_options_2.Text = frm_inventura_Zagl_Fopt_2

                Case Else

                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then UltraButton_Keyboard.Visible = True
            End Select

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976808" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the unfocused styling to whichever of the three text boxes lost focus.
    ''' </summary>
    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt_napomena.LostFocus, txt_hour.LostFocus, txt_minute.LostFocus
        Try

            Dim EditedText As System.Windows.Forms.TextBox = CType(sender, TextBox)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(EditedText)

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976809" & vbCrLf & ex.ToString)
        End Try
    End Sub
    '#####################################
    '## NUMBER TEXTBOXES Event          ##
    '#####################################
    Private Sub txt_Numbers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_hour.KeyPress, txt_minute.KeyPress
        Try

            ' Only letters are blocked; digits, punctuation and control keys such as Backspace
            ' pass through, so the Validating handler does the final cleanup.
            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976810" & vbCrLf & ex.ToString)
        End Try
    End Sub
    '#####################################################################################################################
    '#####################################################################################################################
    Private Sub txt_Number_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_minute.Validating, txt_hour.Validating
        ' Normalises the hour or minute box when focus leaves. Text that is not numeric, is
        ' negative, or is above the limit becomes 0; for example, hour "25" becomes 0, "-3"
        ' becomes 0, "abc" becomes 0 and "7" stays 7. e.Cancel is never set, so focus always moves
        ' on.
        Try

            Dim EditedText As System.Windows.Forms.TextBox = CType(sender, TextBox)

            Dim number As Double = 0

            'provjera je li broj ili nije
            If Not IsNumeric(EditedText.Text) Then
                number = 0
            Else
                Try
                    ' If the conversion throws, number keeps its value of 0.
                    number = CDbl(EditedText.Text)
                Catch ex As Exception
                End Try

                If number < 0 Then
                    number = 0
                End If
            End If

            Dim TextBoxName As String = EditedText.Name

            Select Case TextBoxName
                Case "txt_hour"

                    If number > 23 Or number < 0 Then
                        number = 0
                    End If

                    ' The normalised number is written back as text, so the box shows the value
                    ' the OK handler will read.
                    EditedText.Text = number

                Case "txt_minute"

                    If number > 59 Or number < 0 Then
                        number = 0
                    End If

                    EditedText.Text = number

            End Select

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976811" & vbCrLf & ex.ToString)
        End Try
    End Sub
    '#####################################################################################################################
    '#####################################################################################################################
    '############################
    '## ULTRA COMBO events  ##
    '############################
    Private Sub UltraCalCombo_Datum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraCalCombo_DatumInventure.KeyDown
        Try

            ' While the calendar drop-down is open, every key is left to the calendar. Otherwise,
            ' Enter and Down move forward, and Up jumps straight to the note instead of the
            ' previous control in tab order; e.Handled stops the combo from also acting on the
            ' key.
            Dim UltraCalCombo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            'TOUCH PART START
            If UltraCalCombo.DroppedDown Then Exit Sub

            'MENU PART START
            Select Case e.KeyCode
                Case Windows.Forms.Keys.Enter
                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case Windows.Forms.Keys.Down
                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case Windows.Forms.Keys.Up
                    e.Handled = True
                    Me.txt_napomena.Select()
                    Me.txt_napomena.Focus()
                Case Else
            End Select

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976812" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraCalCombo_Datum_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalCombo_DatumInventure.Enter
        Try

            ' Gives the combo the same focused colours the text boxes use, shows calendar-specific
            ' hint text and hides the touch keyboard button; a text box's GotFocus later restores
            ' the default hints.
            Dim UltraCalCombo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            UltraCalCombo.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            UltraCalCombo.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor

            lbl_F_options_1.Text = frm_inventura_Zagl_Fopt_CalendarFocus_1
            lbl_F_options_2.Text = frm_inventura_Zagl_Fopt_CalendarFocus_2
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then UltraButton_Keyboard.Visible = False

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976813" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraCalCombo_Datum_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalCombo_DatumInventure.Leave
        Try

            ' Restores the unfocused colours only; the hint text stays until a text box gets
            ' focus.
            Dim UltraCalCombo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            UltraCalCombo.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            UltraCalCombo.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976814" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraCalendarInfoMain_BeforeSelectedDateRangeChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeSelectedDateRangeChangeEventArgs) Handles UltraCalendarInfo_MAIN.BeforeSelectedDateRangeChange
        Try

            ' Suppresses the calendar's built-in error message when a selection exceeds the
            ' maximum number of selectable days.
            e.DisplayMaxSelectedDaysErrorMsg = False

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976815" & vbCrLf & ex.ToString)
        End Try
    End Sub
    '############################
    '## ULTRA Button events    ##
    '############################
    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        ' Reads the calendar day and the note. When a real date is present, it replaces the time
        ' part with the hour and minute boxes and seconds set to zero; for example, hour "8" and
        ' minute "30" give the chosen day at 08:30:00. A year of 1 is kept as it is, without a
        ' time.
        Try

            Cur_Nadnevak = CDate(UltraCalCombo_DatumInventure.Value)
            Cur_Napomena = txt_napomena.Text

            If Not Cur_Nadnevak.Year = 1 Then

                Dim Cur_hour As Integer = mod_convert_data_STRING_To_INTEGER(txt_hour.Text.Trim)
                Dim Cur_minute As Integer = mod_convert_data_STRING_To_INTEGER(txt_minute.Text.Trim)

                ' New Date throws for an hour above 23 or a minute above 59; the exception is then
                ' logged, DialogResult is not set, and the dialog stays open.
                Cur_Nadnevak = New Date(Cur_Nadnevak.Year, Cur_Nadnevak.Month, Cur_Nadnevak.Day, Cur_hour, Cur_minute, 0)

            End If

            ' Setting DialogResult closes the modal dialog, and the caller reads the public
            ' fields.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976816" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try

            ' Cancel leaves Cur_Nadnevak and Cur_Napomena as SetData set them.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976817" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Opens or closes the calendar drop-down, whichever state it is not in, for touch use.
    ''' </summary>
    Private Sub UltraButton_Datum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Select_DatumInv.Click
        Try

            Dim EditedText As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Dim textboxName As String = EditedText.Name

            Select Case textboxName
                Case "UltraButton_Select_DatumInv"

                    If UltraCalCombo_DatumInventure.DroppedDown Then
                        UltraCalCombo_DatumInventure.DroppedDown = False
                    Else
                        UltraCalCombo_DatumInventure.DroppedDown = True
                    End If

            End Select

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976818" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Forwards the focused control to txt_ALL_Click, which opens the keyboard only when that
    ''' control is txt_napomena. The button is visible in touch mode only after a focus change has
    ''' shown it.
    ''' </summary>
    Private Sub UltraButton_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try

            Dim curActiveControl As Windows.Forms.Control = Me.ActiveControl

            Dim EditedTextBox As TextBox = CType(curActiveControl, TextBox)

            Call txt_ALL_Click(EditedTextBox, Nothing)

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976819" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click
        Try

            ' Moves focus forward with wrapping, the same as Enter or Down in a text box.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976820" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click
        Try

            ' When the calendar combo has focus, ActiveControl is its embedded text editor,
            ' detected here by type name; its parent's name identifies the combo, so Up jumps to
            ' the note, matching the combo's own Up key. For any other control, focus moves
            ' backward in tab order.
            If Me.ActiveControl.[GetType]().ToString() = "Infragistics.Win.EmbeddableTextBoxWithUIPermissions" Then

                Dim EditedText As Infragistics.Win.EmbeddableTextBoxWithUIPermissions = CType(Me.ActiveControl, Infragistics.Win.EmbeddableTextBoxWithUIPermissions)

                Dim ParentName As String = EditedText.Parent.Name

                Select Case ParentName

                    '#######################
                    '## UltraCalCombo Start #
                    '#######################
                    Case "UltraCalCombo_DatumInventure"
                        Me.txt_napomena.Select()
                        Me.txt_napomena.Focus()

                    Case Else
                End Select
            Else
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976821" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Steps the hour or minute by one and wraps around: hour 23 + 1 gives 0 and 0 − 1 gives 23;
    ''' minute 59 + 1 gives 0 and 0 − 1 gives 59. CInt expects the box to hold a whole number, which
    ''' SetData and the Validating handler write. Focus is then returned to the changed box.
    ''' </summary>
    Private Sub UltraButton_PLUS_MINUS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Hour_PLUS.Click, UltraButton_Hour_MINUS.Click, UltraButton_Minute_PLUS.Click, UltraButton_Minute_MINUS.Click
        Try

            Dim EditedButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Dim currentNumber As Integer = 0
            Dim ActiveControlName As String = EditedButton.Name

            Select Case ActiveControlName
                Case "UltraButton_Hour_PLUS"

                    currentNumber = CInt(txt_hour.Text)
                    currentNumber = currentNumber + 1
                    If currentNumber > 23 Then
                        currentNumber = 0
                    End If
                    txt_hour.Text = currentNumber

                    txt_hour.Select()
                    txt_hour.Focus()

                Case "UltraButton_Hour_MINUS"
                    currentNumber = CInt(txt_hour.Text)
                    currentNumber = currentNumber - 1
                    If currentNumber < 0 Then
                        currentNumber = 23
                    End If
                    txt_hour.Text = currentNumber

                    txt_hour.Select()
                    txt_hour.Focus()

                Case "UltraButton_Minute_PLUS"
                    currentNumber = CInt(txt_minute.Text)
                    currentNumber = currentNumber + 1
                    If currentNumber > 59 Then
                        currentNumber = 0
                    End If
                    txt_minute.Text = currentNumber

                    txt_minute.Select()
                    txt_minute.Focus()

                Case "UltraButton_Minute_MINUS"
                    currentNumber = CInt(txt_minute.Text)
                    currentNumber = currentNumber - 1
                    If currentNumber < 0 Then
                        currentNumber = 59
                    End If
                    txt_minute.Text = currentNumber

                    txt_minute.Select()
                    txt_minute.Focus()
            End Select

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("9976822" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

End Class
