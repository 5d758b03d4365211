''' <summary>
''' Yes/no question for one setting: DA returns DialogResult.Yes, NE DialogResult.No, ODUSTANI and
''' Escape DialogResult.Cancel. The current value decides which button has the focus at start.
''' </summary>
Public Class frm_Input_DA_NE

    ''' <summary>
    ''' The value passed in by the caller. It is used only to choose which button has the focus when
    ''' the dialog opens.
    ''' </summary>
    Dim cur_Value As Boolean

    ''' <summary>
    ''' The description serves as both the window title and the question label. Any exception is
    ''' logged and swallowed.
    ''' </summary>
    Public Sub New(ByVal in_Description As String, ByVal in_Value As Boolean)
        Try
            InitializeComponent()

            cur_Value = in_Value
            Me.Text = in_Description
            lbl_description.Text = in_Description
            UltraButton_DA.Text = str_DA
            UltraButton_NE.Text = str_NE
            UltraButton_Cancel.Text = str_Btn_ODUSTANI

            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332331900" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Input_DA_NE_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' On PC, focus starts on the answer that matches the current value. Other installs skip
        ' this because their buttons do not accept focus (see Display_GUI).
        If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
            If cur_Value Then UltraButton_DA.Focus() Else UltraButton_NE.Focus()
        End If
    End Sub

    Private Sub frm_Input_DA_NE_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' ESC returns Cancel, the same result as ODUSTANI.
        If e.KeyCode = Keys.Escape Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraButton_DA_Click(sender As Object, e As EventArgs) Handles UltraButton_DA.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub UltraButton_NE_Click(sender As Object, e As EventArgs) Handles UltraButton_NE.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' On PC, the focused button takes the skin's highlight colours. The LostFocus handler below
    ''' restores the normal look, so the highlight follows keyboard movement.
    ''' </summary>
    Private Sub UltraButton_ALL_GotFocus(sender As Object, e As EventArgs) Handles UltraButton_DA.GotFocus, UltraButton_NE.GotFocus, UltraButton_Cancel.GotFocus
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                With CType(sender, Infragistics.Win.Misc.UltraButton).Appearance
                    .BackColor = ObjSkin_FORMS.Btn_BackColor_1
                    .BackColor2 = ObjSkin_FORMS.Btn_BackColor_2
                    .ForeColor = ObjSkin_FORMS.Btn_ForeColor
                End With
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332331901" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_LostFocus(sender As Object, e As EventArgs) Handles UltraButton_DA.LostFocus, UltraButton_NE.LostFocus, UltraButton_Cancel.LostFocus
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(CType(sender, Infragistics.Win.Misc.UltraButton))
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332331902" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.MsgBox_BackColor
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_description)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_DA)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_NE)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' Na PC-u se gumbi biraju tipkovnicom, pa moraju primati fokus.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            ' Buttons accept focus only on PC. On other installs a tap does not move focus, so the
            ' GotFocus highlight does not apply.
            UltraButton_DA.AcceptsFocus = isPC
            UltraButton_NE.AcceptsFocus = isPC
            UltraButton_Cancel.AcceptsFocus = isPC
            If isPC Then
                ' All three buttons start in the unfocused look. When the Shown handler focuses
                ' one of them, only that button is highlighted.
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(UltraButton_DA)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(UltraButton_NE)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(UltraButton_Cancel)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332331903" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
