''' <summary>
''' Choice between two options given by the caller: the first option returns DialogResult.Yes, the
''' second DialogResult.No, ODUSTANI and Escape return DialogResult.Cancel.
''' </summary>
Public Class frm_Input_TWO_OPTIONS

    ''' <summary>
    ''' The caller's texts go on the headline and the two option buttons. Only the Cancel caption
    ''' comes from the shared strings.
    ''' </summary>
    Public Sub New(ByVal in_Headline As String, ByVal in_Option_1 As String, ByVal in_Option_2 As String)
        Try
            InitializeComponent()

            Me.Text = in_Headline
            lbl_headline.Text = in_Headline
            UltraButton_OPCIJA_1.Text = in_Option_1
            UltraButton_OPCIJA_2.Text = in_Option_2
            UltraButton_Cancel.Text = str_Btn_ODUSTANI

            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332331800" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Input_TWO_OPTIONS_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Only PC gives the first option focus, because Display_GUI lets buttons accept focus only
        ' on PC.
        If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then UltraButton_OPCIJA_1.Focus()
    End Sub

    Private Sub frm_Input_TWO_OPTIONS_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape is the only key this form handles itself.
        If e.KeyCode = Keys.Escape Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraButton_OPCIJA_1_Click(sender As Object, e As EventArgs) Handles UltraButton_OPCIJA_1.Click
        ' Setting DialogResult closes the modal form. The caller reads Yes as the first option, No
        ' as the second and Cancel as neither.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub UltraButton_OPCIJA_2_Click(sender As Object, e As EventArgs) Handles UltraButton_OPCIJA_2.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' One handler serves all three buttons. The focused button gets the skin's button colours, so
    ''' a PC keyboard user can see which button is selected, and LostFocus below restores the
    ''' unfocused look.
    ''' </summary>
    Private Sub UltraButton_ALL_GotFocus(sender As Object, e As EventArgs) Handles UltraButton_OPCIJA_1.GotFocus, UltraButton_OPCIJA_2.GotFocus, UltraButton_Cancel.GotFocus
        Try
            ' The focus look is applied only on PC, matching the fact that only PC buttons can
            ' take focus.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                With CType(sender, Infragistics.Win.Misc.UltraButton).Appearance
                    .BackColor = ObjSkin_FORMS.Btn_BackColor_1
                    .BackColor2 = ObjSkin_FORMS.Btn_BackColor_2
                    .ForeColor = ObjSkin_FORMS.Btn_ForeColor
                End With
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332331801" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_LostFocus(sender As Object, e As EventArgs) Handles UltraButton_OPCIJA_1.LostFocus, UltraButton_OPCIJA_2.LostFocus, UltraButton_Cancel.LostFocus
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' The shared helper gives the button its unfocused look, undoing the colours set
                ' in GotFocus.
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(CType(sender, Infragistics.Win.Misc.UltraButton))
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332331802" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.MsgBox_BackColor
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_headline)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OPCIJA_1)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OPCIJA_2)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' Na PC-u se gumbi biraju tipkovnicom, pa moraju primati fokus.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            ' Touch programs keep focus off the buttons, while PC needs it for keyboard choice.
            UltraButton_OPCIJA_1.AcceptsFocus = isPC
            UltraButton_OPCIJA_2.AcceptsFocus = isPC
            UltraButton_Cancel.AcceptsFocus = isPC
            ' On PC every button starts in the unfocused look, so after Shown focuses the first
            ' option it is the only highlighted button.
            If isPC Then
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(UltraButton_OPCIJA_1)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(UltraButton_OPCIJA_2)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(UltraButton_Cancel)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332331803" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
