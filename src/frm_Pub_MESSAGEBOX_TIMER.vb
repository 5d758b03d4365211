''' <summary>
''' Short notice that closes itself: the text blinks between the two timer colours of the skin and
''' the form closes with DialogResult.OK after Ticks_To_Close ticks of Timer_Close (500 ms each),
''' or earlier on OK, ENTER, ESC or a click.
''' </summary>
Public Class frm_Pub_MESSAGEBOX_TIMER

    Dim MaxFontSize As Integer = 24
    Dim MinFontSize As Integer = 8
    Dim cur_enumMsgBox As mod_CONSTANTS.Enum_MessageBox
    ''' <summary>
    ''' The notice closes on the sixth tick, about 3 s after Load when the timer runs at 500 ms.
    ''' </summary>
    Dim Ticks_To_Close As Integer = 6
    ''' <summary>
    ''' Reset on Load and raised once per tick; the blink colour is picked from its parity.
    ''' </summary>
    Dim Tick_Counter As Integer = 0

    Public Sub New(ByVal in_message As String, ByVal in_enumMsgBox As mod_CONSTANTS.Enum_MessageBox)
        Try
            InitializeComponent()

            cur_enumMsgBox = in_enumMsgBox

            Me.Text = str_frmMessageBox_Caption
            UltraButton_OK.Text = str_Btn_PRIHVATI

            lbl_message.Text = in_message
            SetLabelFontToFit()

            ' Unlike frm_Pub_MESSAGEBOX, Case Else shows the info icon, so MSG_INFO and any
            ' unknown value look the same.
            Select Case in_enumMsgBox
                Case Enum_MessageBox.MSG_ERROR
                    Me.picbox_ERROR.Visible = True
                Case Enum_MessageBox.MSG_QUESTION
                    Me.picbox_QUESTION.Visible = True
                Case Else
                    Me.picbox_INFO.Visible = True
            End Select

            Call Display_GUI()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("743001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_MESSAGEBOX_TIMER_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Odbrojavanje krece tek kad se forma prikaze.
        Tick_Counter = 0
        Timer_Close.Enabled = True
    End Sub

    ''' <summary>
    ''' Stops the timer on every way of closing, so that no tick runs after the dialog result has
    ''' been set.
    ''' </summary>
    Private Sub frm_Pub_MESSAGEBOX_TIMER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Timer_Close.Enabled = False
    End Sub

    Private Sub frm_Pub_MESSAGEBOX_TIMER_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' ESC also returns OK: this notice has no cancel outcome, and ENTER and ESC behave alike.
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' A click on the text or on any icon closes the notice just as the OK button does.
    ''' </summary>
    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click, lbl_message.Click, picbox_ERROR.Click, picbox_INFO.Click, picbox_QUESTION.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Timer_Close_Tick(sender As Object, e As EventArgs) Handles Timer_Close.Tick
        Try
            ' Trace: Display_GUI starts on colour 1. Tick 1 is odd and switches to colour 2, tick
            ' 2 goes back to colour 1, and so on through tick 5. Tick 6 reaches Ticks_To_Close and
            ' closes before any recolouring.
            Tick_Counter += 1
            If Tick_Counter >= Ticks_To_Close Then
                Timer_Close.Enabled = False
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            End If

            ' Tekst trepce izmedu dvije boje poruke.
            If cur_enumMsgBox = Enum_MessageBox.MSG_ERROR Then
                lbl_message.ForeColor = If(Tick_Counter Mod 2 = 0, ObjSkin_FORMS.MsgBox_Timer_Error_ForeColor_1, ObjSkin_FORMS.MsgBox_Timer_Error_ForeColor_2)
            Else
                lbl_message.ForeColor = If(Tick_Counter Mod 2 = 0, ObjSkin_FORMS.MsgBox_Timer_Info_ForeColor_1, ObjSkin_FORMS.MsgBox_Timer_Info_ForeColor_2)
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("743002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same fit as frm_Pub_MESSAGEBOX: it steps from 24 pt down to 8 pt and stops at the
    ''' first size whose wrapped height is below the label height, otherwise leaving 8 pt set.
    ''' </summary>
    Sub SetLabelFontToFit()
        Try
            Dim sf As New StringFormat()
            sf.Trimming = StringTrimming.Character
            Using g As Graphics = lbl_message.CreateGraphics()
                For fontSize As Integer = MaxFontSize To MinFontSize Step -1
                    lbl_message.Font = New Font(lbl_message.Font.FontFamily, fontSize, FontStyle.Bold)
                    Dim sizeNeeded As SizeF = g.MeasureString(lbl_message.Text, lbl_message.Font, New SizeF(lbl_message.Width, 1000), sf)
                    If lbl_message.Height > sizeNeeded.Height Then Exit For
                Next
            End Using
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("743003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' OK never takes focus here, so ENTER and ESC reach the form's KeyDown handler instead of a
    ''' button.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.MsgBox_Timer_BackColor
            UltraButton_OK.AcceptsFocus = False
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)

            If cur_enumMsgBox = Enum_MessageBox.MSG_ERROR Then
                ' The starting colour is colour 1 of the pair, which the tick handler then
                ' alternates.
                lbl_message.ForeColor = ObjSkin_FORMS.MsgBox_Timer_Error_ForeColor_1
            Else
                lbl_message.ForeColor = ObjSkin_FORMS.MsgBox_Timer_Info_ForeColor_1
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("743004" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
