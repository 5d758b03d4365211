''' <summary>
''' Dialog that lets the user pick an hour and a minute for a date given by the caller, and returns
''' the choice through var_Selected_HOUR and var_Selected_MINUTE when DialogResult is OK. The
''' constructor styles the controls and then blanks all their texts, so a caller fills the labels
''' and boxes with SetData before showing it. The boxes are edited by typing or by plus and minus
''' buttons that wrap around, and each box is brought into range on Validating.
''' StartOption_NASTAVAK, reached through F9 or the OK button, parses and range-checks both boxes
''' again before closing with OK, while Escape and Cancel close without touching the two fields.
''' Each handler catches its own exceptions and logs them with a distinct numeric code.
''' </summary>
Public Class frm_Pub_SELECT_DAY_WITH_TIME

    '///////////////////////////////////////////////////// VARIABLES ////////////////////////////////////////////////////
    Public var_Selected_HOUR As Integer = 0
    ''' <summary>
    ''' Result minute from 0 to 59, kept under the same rules as the hour.
    ''' </summary>
    Public var_Selected_MINUTE As Integer = 0


    '///////////////////////////////////////////////////// FUNCTIONS ////////////////////////////////////////////////////

    'This is init function
    Public Sub New()
        ' Display_GUI runs before SetAllStaticStrings, so the styles are applied first and then
        ' every text is filled or blanked; if one step throws, the later ones are skipped and only
        ' the log entry remains.
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800200" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '-----------------------------------Form KeyDown Event
    Private Sub frm_PUBLIC_Select_Day_WithTime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape, F9, F10 and F11 are the keyboard route to the actions that Display_GUI hides
            ' as buttons on the PC program type; F10 and F11 open shared dialogs held in
            ' mod_STARTUP, modally above this one.
            If e.KeyCode = Keys.Escape Then
                ' Setting DialogResult on a form shown with ShowDialog closes it and hands Cancel
                ' back to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.F10 Then
                mod_STARTUP.memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                mod_STARTUP.memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.F9 Then
                ' F9 confirms the entry by the same path as the OK button.
                StartOption_NASTAVAK()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800202" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '-----------------------------------Set Static Strings SET FUNCTION
    Public Sub SetAllStaticStrings()
        Try
            'FORM
            Me.Text = str_frmQueryTime_F_options_Caption

            'LABELS
            lbl_main.Text = str_frmQueryTime_F_options_LblMain

            ' The description, stat and date labels and both time boxes are emptied here, so
            ' SetData must be called after construction, or the plus and minus buttons meet empty
            ' text.
            lbl_queryDescription.Text = ""
            lbl_stat1.Text = ""
            lbl_date.Text = ""

            'TEXTBOXES
            txt_hour.Text = ""
            txt_minute.Text = ""

            ' These two hint labels are visible only on the PC program type, as set in
            ' Display_GUI.
            lab_F_options_1.Text = str_frmQueryTime_F_options_1
            lab_F_options_2.Text = str_frmQueryTime_F_options_2
        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800203" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the labels and time boxes before the dialog is shown; the integer hour and minute
    ''' become text by assignment, so 7 shows as "7", and no range check happens here, leaving that
    ''' to Validating and StartOption_NASTAVAK.
    ''' </summary>
    Public Sub SetData(ByVal DescriptionText As String, ByVal StatText As String, ByVal curDate As String, ByVal cur_hour As Integer, ByVal cur_min As Integer)
        Try

            lbl_queryDescription.Text = DescriptionText
            lbl_stat1.Text = StatText

            lbl_date.Text = curDate
            txt_hour.Text = cur_hour
            txt_minute.Text = cur_min

        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800204" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '-----------------------------------Display GUI SET FUNCTION
    Public Sub Display_GUI()

        Try

            'SET FORM BACKCOLOR
            Me.BackColor = ObjSkin_FORMS.Form_BackColor


            ' Each control takes its look from the shared SET_GUI_FORMS helpers; both time boxes
            ' start in the lost-focus style until txt_ALL_GotFocus switches the box that is
            ' entered.
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_queryDescription)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            SET_GUI_FORMS_LABEL_MAIN(lbl_date)

            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_hour)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_minute)

            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            'BUTTONS
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Hour_PLUS)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Hour_MINUS)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Minute_PLUS)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Minute_MINUS)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)


            'DISPLAY GUI ONLY FOR WINDOWS VERSION
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_Hour_PLUS.Visible = False
                UltraButton_Hour_MINUS.Visible = False
                UltraButton_Minute_PLUS.Visible = False
                UltraButton_Minute_MINUS.Visible = False

                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True

            Else
                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_Hour_PLUS.Visible = True
                UltraButton_Hour_MINUS.Visible = True
                UltraButton_Minute_PLUS.Visible = True
                UltraButton_Minute_MINUS.Visible = True

                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False

            End If

        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800205" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '-------------------------------------OK OPTION "NASTAVAK"
    Public Sub StartOption_NASTAVAK()

        Try
            'OBTAIN TIME INFO
            Try
                ' Empty or non-numeric text makes CInt throw, and the inner Catch turns that into
                ' 0 instead of ending the confirmation.
                var_Selected_HOUR = CInt(txt_hour.Text)
            Catch ex As Exception
                var_Selected_HOUR = 0
            End Try

            Try
                var_Selected_MINUTE = CInt(txt_minute.Text)
            Catch ex As Exception
                var_Selected_MINUTE = 0
            End Try


            ' Out-of-range values fall back to 0, not to the nearest limit, so hour 24 gives 0 and
            ' minute 75 gives 0. If CInt failed above, the field is set to 0, as in Validating.
            If var_Selected_HOUR > 23 Or var_Selected_HOUR < 0 Then var_Selected_HOUR = 0
            If var_Selected_MINUTE > 59 Or var_Selected_MINUTE < 0 Then var_Selected_MINUTE = 0

            ' Only the two fields receive the corrected values; the boxes keep their text as
            ' typed.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800207" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '-----------------------------------UltraButton PLUS MINUS
    Private Sub UltraButton_PLUS_MINUS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Hour_MINUS.Click, UltraButton_Hour_PLUS.Click, UltraButton_Minute_MINUS.Click, UltraButton_Minute_PLUS.Click
        Try
            ' The one handler serves all four buttons and tells them apart by control Name, so a
            ' renamed button would match no case and do nothing.
            Dim ButtonSender As Infragistics.Win.Misc.UltraButton = sender
            Dim whichControl As Integer = 0

            ' Values wrap at the ends: hour 23 plus gives 0, hour 0 minus gives 23, minute 59 plus
            ' gives 0. The text is rewritten from the integer, so "07" plus becomes "8". If a box
            ' is empty or not numeric, CInt throws, the outer Catch logs it and the text stays as
            ' it was.
            Select Case ButtonSender.Name
                Case Is = "UltraButton_Hour_PLUS"
                    whichControl = CInt(txt_hour.Text)
                    whichControl += 1
                    If whichControl > 23 Then whichControl = 0
                    txt_hour.Text = whichControl
                    ' Focus goes back to the edited box so typing can continue there and its
                    ' got-focus style is applied.
                    txt_hour.Select()
                    txt_hour.Focus()

                Case Is = "UltraButton_Hour_MINUS"
                    whichControl = CInt(txt_hour.Text)
                    whichControl -= 1
                    If whichControl < 0 Then whichControl = 23
                    txt_hour.Text = whichControl
                    txt_hour.Select()
                    txt_hour.Focus()

                Case Is = "UltraButton_Minute_PLUS"
                    whichControl = CInt(txt_minute.Text)
                    whichControl += 1
                    If whichControl > 59 Then whichControl = 0
                    txt_minute.Text = whichControl
                    txt_minute.Select()
                    txt_minute.Focus()

                Case Is = "UltraButton_Minute_MINUS"
                    whichControl = CInt(txt_minute.Text)
                    whichControl -= 1
                    If whichControl < 0 Then whichControl = 59
                    txt_minute.Text = whichControl
                    txt_minute.Select()
                    txt_minute.Focus()

            End Select

        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800208" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------------- BUTTON PRESS EVENTS
    'OK
    Private Sub UltraButton_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            ' Shares the confirmation path with the F9 key.
            StartOption_NASTAVAK()
        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800209" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'CANCEL
    Private Sub UltraButton_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800210" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '-------------------------------------------------------------------------------------------------------TEXTBOX EVENTS
    'All FORM KeyDown Handlers for changing focus
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_hour.KeyDown, txt_minute.KeyDown
        Try
            Dim TB_sender As TextBox = sender

            ' Enter and Down move forward through the tab order and Up moves back; the wrap
            ' argument lets focus cycle from the last control to the first and the other way.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If


        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800211" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_minute.GotFocus, txt_hour.GotFocus
        Try
            Dim TB_sender As TextBox = sender
            ' Switches the box to the focused style; txt_ALL_LostFocus restores the normal style
            ' when the box is left.
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(TB_sender)
        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800212" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_minute.LostFocus, txt_hour.LostFocus
        Try

            Dim TB_sender As TextBox = sender
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(TB_sender)

        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800213" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_minute.KeyPress, txt_hour.KeyPress
        Try
            Dim TB_sender As TextBox = sender

            ' Only letters are blocked; digits, spaces, signs and punctuation still get through,
            ' so a value such as "-5" can be typed and is left to Validating.
            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True
            End If

        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800214" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_minute.Validating, txt_hour.Validating
        Try
            Dim TB_sender As TextBox = sender
            Dim whichControl As Integer = 0

            ' A failed conversion leaves whichControl at 0, so empty or unparsable text is
            ' replaced with "0".
            Try
                whichControl = CInt(TB_sender.Text)
            Catch ex As Exception
            End Try

            ' The range depends on the box's Name, hour 0 to 23 and minute 0 to 59; for example
            ' hour "25" becomes "0" and minute "-5" becomes "0".
            Select Case TB_sender.Name

                Case Is = "txt_hour"
                    If whichControl > 23 Or whichControl < 0 Then whichControl = 0
                Case Is = "txt_minute"
                    If whichControl > 59 Or whichControl < 0 Then whichControl = 0

            End Select

            ' The text is rewritten even when it was in range, so it leaves the box as a plain
            ' integer, for example "007" as "7"; e.Cancel is never set, so focus is never held in
            ' the box.
            TB_sender.Text = whichControl

        Catch ex As Exception

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800215" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
