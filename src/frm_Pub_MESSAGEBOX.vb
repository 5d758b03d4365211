''' <summary>
''' The program's message box. MSG_INFO and MSG_ERROR show one button (OK); MSG_QUESTION shows OK
''' and Cancel. OK returns DialogResult.OK, Cancel and Escape return DialogResult.Cancel. The look
''' is set in the constructor, so a caller may still change BackColor or lbl_message before
''' ShowDialog.
''' </summary>
Public Class frm_Pub_MESSAGEBOX

    ''' <summary>
    ''' These bound the point sizes that SetLabelFontToFit tries, stepping down one point at a time
    ''' from 24 to 8.
    ''' </summary>
    Dim MaxFontSize As Integer = 24
    Dim MinFontSize As Integer = 8
    ''' <summary>
    ''' Kept so that Display_GUI, which runs after the Select below, can choose the label colour.
    ''' </summary>
    Dim cur_enumMsgBox As mod_CONSTANTS.Enum_MessageBox

    ''' <summary>
    ''' Any error during setup is logged as 742001, and the partly built form is still returned to
    ''' the caller.
    ''' </summary>
    Public Sub New(ByVal in_message As String, ByVal in_enumMsgBox As mod_CONSTANTS.Enum_MessageBox)
        Try
            InitializeComponent()

            cur_enumMsgBox = in_enumMsgBox

            Me.Text = str_frmMessageBox_Caption
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI

            lbl_message.Text = in_message
            ' The fit is measured on lbl_message.Text, so it must run after the text is assigned.
            SetLabelFontToFit()

            ' Ikona i gumbi ovise o vrsti poruke; samo pitanje ima gumb ODUSTANI.
            Select Case in_enumMsgBox
                Case Enum_MessageBox.MSG_INFO
                    Me.picbox_INFO.Visible = True
                    UltraButton_Cancel.Visible = False
                    ' With Cancel hidden, OK is moved to a fixed place. MSG_QUESTION keeps the
                    ' designer positions of both buttons.
                    UltraButton_OK.Location = New Point(169, 130)
                Case Enum_MessageBox.MSG_ERROR
                    Me.picbox_ERROR.Visible = True
                    UltraButton_Cancel.Visible = False
                    UltraButton_OK.Location = New Point(169, 130)
                ' Any other enum value shows no icon and leaves the buttons as the designer placed
                ' them.
                Case Enum_MessageBox.MSG_QUESTION
                    Me.picbox_QUESTION.Visible = True
            End Select

            Call Display_GUI()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("742001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_MESSAGEBOX_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Zadani gumb je OK, pa ENTER potvrduje poruku.
        UltraButton_OK.Select()
        ' Select and Focus run on Shown, once the form is visible; focus given before then would
        ' not yet reach the button.
        UltraButton_OK.Focus()
    End Sub

    ''' <summary>
    ''' ESC always gives Cancel. ENTER follows ActiveControl: it gives Cancel when the Cancel button
    ''' is focused and OK in every other case, including on touch builds, where neither button takes
    ''' focus.
    ''' </summary>
    Private Sub frm_messagebox_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                e.Handled = True
                If Me.ActiveControl Is UltraButton_Cancel Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Else
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("742002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Only the PC build recolours a button on focus. On other builds Display_GUI turns
    ''' AcceptsFocus off, so these handlers are not expected to fire there.
    ''' </summary>
    Private Sub UltraButton_GotFocus(sender As Object, e As EventArgs) Handles UltraButton_OK.GotFocus, UltraButton_Cancel.GotFocus
        Try
            'za PC napravi gotFocus
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                With CType(sender, Infragistics.Win.Misc.UltraButton).Appearance
                    .BackColor = ObjSkin_FORMS.Btn_BackColor_1
                    .BackColor2 = ObjSkin_FORMS.Btn_BackColor_2
                    .ForeColor = ObjSkin_FORMS.Btn_ForeColor
                End With
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("742003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Display_GUI also calls this directly, with Nothing as the event arguments, to paint both
    ''' buttons in the unfocused colours at start. Only sender is used, so Nothing is harmless.
    ''' </summary>
    Private Sub UltraButton_LostFocus(sender As Object, e As EventArgs) Handles UltraButton_OK.LostFocus, UltraButton_Cancel.LostFocus
        Try
            'za PC napravi lostFocus
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                With CType(sender, Infragistics.Win.Misc.UltraButton).Appearance
                    .BackColor = ObjSkin_FORMS.Btn_BackColorLostFocus_1
                    .BackColor2 = ObjSkin_FORMS.Btn_BackColorLostFocus_2
                    .ForeColor = ObjSkin_FORMS.Btn_ForeColorLostFocus
                End With
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("742004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tries sizes from MaxFontSize down to MinFontSize and keeps the first one whose wrapped text
    ''' fits the label height; AutoEllipsis cuts what still does not fit.
    ''' </summary>
    Sub SetLabelFontToFit()
        Try
            ' Giving a width limit makes MeasureString wrap the text at the label width and report
            ' the wrapped height; 1000 px is the height room allowed for the measurement.
            Dim sf As New StringFormat()
            sf.Trimming = StringTrimming.Character
            Using g As Graphics = lbl_message.CreateGraphics()
                ' Worked example: with a label 120 px high, 24 pt needing 150 px and 22 pt needing
                ' 118 px, the loop stops at 22 pt. If no size fits, it ends with 8 pt still set.
                For fontSize As Integer = MaxFontSize To MinFontSize Step -1
                    lbl_message.Font = New Font(lbl_message.Font.FontFamily, fontSize, FontStyle.Bold)
                    Dim sizeNeeded As SizeF = g.MeasureString(lbl_message.Text, lbl_message.Font, New SizeF(lbl_message.Width, 1000), sf)
                    ' The comparison is strict, so text exactly as tall as the label moves on to
                    ' the next smaller size.
                    If lbl_message.Height > sizeNeeded.Height Then Exit For
                Next
            End Using
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("742005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.MsgBox_BackColor

            ' On PC the buttons take focus and start in the unfocused colours; on other builds
            ' they cannot take focus and get the shared skin button look.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Cancel.AcceptsFocus = True
                UltraButton_OK.AcceptsFocus = True
                UltraButton_LostFocus(UltraButton_Cancel, Nothing)
                UltraButton_LostFocus(UltraButton_OK, Nothing)
            Else
                UltraButton_Cancel.AcceptsFocus = False
                UltraButton_OK.AcceptsFocus = False
                Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
                Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            End If

            ' Only MSG_ERROR gets the error colour; info, question and any other value share the
            ' info colour.
            If cur_enumMsgBox = Enum_MessageBox.MSG_ERROR Then
                lbl_message.ForeColor = ObjSkin_FORMS.MsgBox_Error_ForeColor
            Else
                lbl_message.ForeColor = ObjSkin_FORMS.MsgBox_Info_ForeColor
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("742006" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
