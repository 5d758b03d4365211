' Shows a modal message box that closes itself after a countdown. The constructor sets the texts,
' fits the message font, picks the icon and buttons from the message kind and then applies the
' skin through Display_GUI. Load starts Timer_End, and each tick lowers Counter_To_End. Once that
' value is below 1, the form closes with the stored closing action, unless the user first presses
' OK, Cancel or Escape. Closing stops the timer. Focus and button styling differ between the PC
' program type and the other types.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Public Class frm_Pub_MESSAGEBOX_TIMER_END

    ''' <summary>
    ''' These two values bound the font sizes that SetLabelFontToFit tries, from 24 down to 8.
    ''' </summary>
    Dim MaxFontSize As Integer = 24
    Dim MinFontSize As Integer = 8
    Dim cur_enumMsgBox As mod_CONSTANTS.Enum_MessageBox
    Dim cur_enum_FormClosingAction As mod_CONSTANTS.Enum_FormClosingAction
    ''' <summary>
    ''' This counts timer ticks, not seconds. With 30, ticks 1 to 30 bring it to 0, and the 31st
    ''' tick sees 0 &lt; 1 and fires the closing action.
    ''' </summary>
    Dim Counter_To_End As Int32 = 30

    Public Sub New(ByVal in_message As String, _
                   ByVal in_enumMsgBox As mod_CONSTANTS.Enum_MessageBox, _
                   ByVal in_enum_FormClosingAction As mod_CONSTANTS.Enum_FormClosingAction)
        Try
            ' Ova metoda je yapotrebna za Windows Form Designer.
            InitializeComponent()

            ' Both values are kept because Display_GUI reads the message kind and Timer_End_Tick
            ' reads the closing action after the constructor returns.
            cur_enumMsgBox = in_enumMsgBox
            cur_enum_FormClosingAction = in_enum_FormClosingAction

            Me.Text = str_frmMessageBox_Caption
            lbl_stat_1.Text = str_frmMessageBox_LblStat_1
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
            ' The counter label stays blank until the first tick, which shows 29.
            lbl_counter.Text = ""

            'insert message text in lable
            lbl_message.Text = in_message

            'FIT TEXT IN lable!!
            SetLabelFontToFit()

            ' Only the PC type sets initial focus on OK. On other types the buttons do not accept
            ' focus, as Display_GUI sets.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'set focus on OK button, defoult is OK
                UltraButton_OK.Focus()
                UltraButton_OK.Select()
            End If

            'FORMA se otvara u sljedecoj sekvenci.
            '- FORMA ce odluciti o tom koja ikonica ce se pojaviti na formi.
            '- Zatim forma odlucuje za koji gumb ima liti na formi.

            Select Case in_enumMsgBox
                ' INFO hides Cancel and moves OK to a fixed point so the single button sits
                ' centred.
                Case Enum_MessageBox.MSG_INFO
                    'setup Form for INFO mode
                    Me.picbox_INFO.Visible = True

                    'make cancel button disapear
                    UltraButton_Cancel.Visible = False

                    'make OK button center
                    UltraButton_OK.Location = New Point(169, 194)

                ' ERROR uses the same single-button layout as INFO. Only the icon differs here,
                ' and the colours are set later in Display_GUI.
                Case Enum_MessageBox.MSG_ERROR
                    'setup Form for ERROR mode
                    Me.picbox_ERROR.Visible = True

                    'make cancel button disapear
                    UltraButton_Cancel.Visible = False

                    'make OK button center
                    UltraButton_OK.Location = New Point(169, 194)

                ' QUESTION keeps both buttons, so the caller can get OK or No. Any kind not
                ' matched here shows no icon and keeps both buttons.
                Case Enum_MessageBox.MSG_QUESTION
                    'setup Form for QUESTION mode
                    Me.picbox_QUESTION.Visible = True

            End Select

            ' This runs after the Select so that skin colours apply to the final button set.
            Call Display_GUI()

        Catch ex As Exception
            ' Any failure is only logged. The form can still be shown in a partly set-up state.
            Call mod_log_ErrorFileWrite("741001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_MESSAGEBOX_TIMER_END_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The countdown starts only once the form loads, not when it is constructed.
            Timer_End.Enabled = True

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("741101" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_MESSAGEBOX_TIMER_END_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Try

            ' The timer is stopped so that no tick fires the closing action again while the form
            ' is closing.
            Timer_End.Enabled = False

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("741102" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_messagebox_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'ZATVORI FORMU
        If e.KeyCode = Keys.Escape Then
            ' Escape returns Cancel, while the Cancel button returns No, so callers can tell the
            ' two apart.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        ' This returns No, not Cancel. Callers testing for Cancel will not see this button's
        ' result.
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub UltraButton_OK_GotFocus(sender As Object, e As EventArgs) Handles UltraButton_OK.GotFocus
        'za PC napravi gotFocus
        If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

            ' These colours mark the focused button on PC. The LostFocus handlers restore the
            ' unfocused colours.
            With UltraButton_OK.Appearance
                .BackColor = ObjSkin_FORMS.Btn_BackColor_1
                .BackColor2 = ObjSkin_FORMS.Btn_BackColor_2
                .ForeColor = ObjSkin_FORMS.Btn_ForeColor
            End With

        End If

    End Sub

    Private Sub UltraButton_OK_LostFocus(sender As Object, e As EventArgs) Handles UltraButton_OK.LostFocus
        'za PC napravi lostFocus
        If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

            With UltraButton_OK.Appearance
                ' Display_GUI also calls this handler directly, with Nothing arguments, to set the
                ' first colours. That works because the handler never reads sender or e.
                .BackColor = ObjSkin_FORMS.Btn_BackColorLostFocus_1
                .BackColor2 = ObjSkin_FORMS.Btn_BackColorLostFocus_2
                .ForeColor = ObjSkin_FORMS.Btn_ForeColorLostFocus
            End With

        End If
    End Sub

    Private Sub UltraButton_Cancel_GotFocus(sender As Object, e As EventArgs) Handles UltraButton_Cancel.GotFocus
        'za PC napravi GotFocus
        If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

            With UltraButton_Cancel.Appearance
                .BackColor = ObjSkin_FORMS.Btn_BackColor_1
                .BackColor2 = ObjSkin_FORMS.Btn_BackColor_2
                .ForeColor = ObjSkin_FORMS.Btn_ForeColor
            End With

        End If
    End Sub

    Private Sub UltraButton_Cancel_LostFocus(sender As Object, e As EventArgs) Handles UltraButton_Cancel.LostFocus
        'za PC napravi LostFocus
        If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

            With UltraButton_Cancel.Appearance
                .BackColor = ObjSkin_FORMS.Btn_BackColorLostFocus_1
                .BackColor2 = ObjSkin_FORMS.Btn_BackColorLostFocus_2
                .ForeColor = ObjSkin_FORMS.Btn_ForeColorLostFocus
            End With

        End If
    End Sub

    ''' <summary>
    ''' Tries bold fonts from MaxFontSize down to MinFontSize, word-wrapping the text to the label
    ''' width. It keeps the first size whose measured height is below the label height. If none
    ''' fits, the label is left at MinFontSize.
    ''' </summary>
    Sub SetLabelFontToFit()
        Try
            Dim stringForDrawing As String
            Dim sf As New StringFormat()

            Dim linesFilled As Integer
            Dim charsFitted As Integer

            Dim g As Graphics = lbl_message.CreateGraphics()
            Dim sizeNeeded As SizeF

            Dim fontSizeStart As Integer = MaxFontSize
            Dim fontSizeEnd As Integer = MinFontSize

            For fontSize As Integer = fontSizeStart To fontSizeEnd Step -1
                Dim oldFont As Font = lbl_message.Font
                lbl_message.Font = New Font(lbl_message.Font.FontFamily, fontSize, FontStyle.Bold)
                ' On the first pass the old font is the designer's original font and is not
                ' disposed. On later passes the font created on the previous pass is disposed.
                If fontSize < fontSizeStart Then oldFont.Dispose()
                ' The height of 1000 only leaves room for wrapping, so the measured height depends
                ' on the label width alone.
                Dim reducedSize As New SizeF(lbl_message.Width, 1000)
                sf.Trimming = StringTrimming.Character
                sizeNeeded = g.MeasureString(lbl_message.Text, lbl_message.Font, reducedSize, sf, charsFitted, linesFilled)
                stringForDrawing = lbl_message.Text.Substring(0, charsFitted)

                ' A strict comparison: a label 100 high rejects a size needing exactly 100 and
                ' tries the next smaller size.
                If lbl_message.Height > sizeNeeded.Height Then
                    Exit For
                End If

            Next

            ' The Graphics object and the StringFormat are created before the loop and freed here
            ' only after every size has been tried.
            g.Dispose()
            sf.Dispose()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("42023343523" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_FORMS.MsgBox_BackColor

            ' On PC the buttons take focus and get the unfocused colours. On other types they do
            ' not take focus and are styled so a touch does not leave them looking pressed.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                'za PC napravi gotFocus, lostFocus
                UltraButton_Cancel.AcceptsFocus = True
                UltraButton_OK.AcceptsFocus = True

                'set Buttons colors
                UltraButton_Cancel_LostFocus(Nothing, Nothing)
                UltraButton_OK_LostFocus(Nothing, Nothing)

            Else

                'ne zelimo da se na PDA ISTAKNE border pri touch-u
                UltraButton_Cancel.AcceptsFocus = False
                UltraButton_OK.AcceptsFocus = False

                'za PDA osiguraj gumbe da ne izgledaju da su "pritisnuti"
                Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
                Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            End If

            ' Only ERROR gets the error colour. INFO, QUESTION and any other kind share the info
            ' colour.
            If cur_enumMsgBox = Enum_MessageBox.MSG_ERROR Then
                lbl_message.ForeColor = ObjSkin_FORMS.MsgBox_Error_ForeColor
                lbl_stat_1.ForeColor = ObjSkin_FORMS.MsgBox_Error_ForeColor
                lbl_counter.ForeColor = ObjSkin_FORMS.MsgBox_Error_ForeColor
            Else
                lbl_message.ForeColor = ObjSkin_FORMS.MsgBox_Info_ForeColor
                lbl_stat_1.ForeColor = ObjSkin_FORMS.MsgBox_Info_ForeColor
                lbl_counter.ForeColor = ObjSkin_FORMS.MsgBox_Info_ForeColor
            End If


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("56433232" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Timer_End_Tick(sender As Object, e As EventArgs) Handles Timer_End.Tick
        Try

            ' The check runs before the decrement, so the action fires on the tick after the
            ' counter shows 0.
            If Counter_To_End < 1 Then
                Select Case cur_enum_FormClosingAction
                    Case Enum_FormClosingAction.DIALOG_RESULT_OK
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Case Enum_FormClosingAction.DIALOG_RESULT_CANCEL
                        Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    ' End stops the whole program at once, without returning a result to the
                    ' caller.
                    Case Enum_FormClosingAction.END_PROGRAM
                        End
                    ' Any other closing action falls back to OK.
                    Case Else
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                End Select
            End If

            ' This still runs on the tick that sets DialogResult, so the label briefly shows -1 as
            ' the form closes.
            Counter_To_End -= 1
            lbl_counter.Text = (Counter_To_End).ToString

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("56433233" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
