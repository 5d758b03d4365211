''' <summary>
''' Text entry for the PC program: the box starts with the caller's text and takes at most the
''' caller's length. OK/ENTER puts the text in newValue and returns DialogResult.OK, ESC returns
''' DialogResult.Cancel.
''' </summary>
Public Class frm_Input_TEXT

    ''' <summary>
    ''' Set only on confirm, and unlike the bill-number form the text is not trimmed.
    ''' </summary>
    Public newValue As String = ""

    Public Sub New(ByVal in_Description As String, ByVal in_MaxLength As Integer, ByVal in_Text As String)
        Try
            InitializeComponent()

            Me.Text = in_Description
            lbl_description.Text = in_Description
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI

            ' A length of zero or less keeps the box's own MaxLength, so the caller sets no limit.
            If in_MaxLength > 0 Then txt_value.MaxLength = in_MaxLength
            txt_value.Text = in_Text

            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332100" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Input_TEXT_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txt_value.Select()
        ' The whole text is selected, so the first typed key replaces the starting value, while
        ' the arrow keys keep it for editing.
        txt_value.SelectAll()
    End Sub

    Private Sub frm_Input_TEXT_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F9 Then
                ' Marking the key as handled and suppressed stops Enter from being passed on as
                ' well.
                e.Handled = True
                e.SuppressKeyPress = True
                StartOption_NASTAVAK()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332101" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_NASTAVAK()
        ' Takes the text exactly as typed, including leading and trailing spaces.
        newValue = txt_value.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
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
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(txt_value)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' On PC the OK and Cancel buttons are hidden, the F-key hint is shown, and the height
            ' drops to 180 pixels with the width kept.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_OK.Visible = Not isPC
            UltraButton_Cancel.Visible = Not isPC
            lab_F_options.Visible = isPC
            If isPC Then Me.ClientSize = New Size(Me.ClientSize.Width, 180)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332102" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
