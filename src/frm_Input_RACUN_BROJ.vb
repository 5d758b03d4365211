''' <summary>
''' Asks for the bill number to look for in a bill list. OK/ENTER puts the typed number (without
''' leading and trailing spaces) in SelBillNumberText and returns DialogResult.OK, ESC returns
''' DialogResult.Cancel. On touch programs a tap on the box opens the touch keyboard.
''' </summary>
Public Class frm_Input_RACUN_BROJ

    ''' <summary>
    ''' Only StartOption_NASTAVAK sets this field. After Cancel it keeps its earlier value, which on
    ''' a new form is the initial value.
    ''' </summary>
    Public SelBillNumberText As String = ""

    Public Sub New()
        Try
            InitializeComponent()
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
            ' Display_GUI runs after the button captions are set. Any exception in the constructor
            ' is only logged, so the form can still be shown partly set up.
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332400" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Input_RACUN_BROJ_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Once the form is visible, focus goes to the number box so typing starts there without a
        ' click.
        txt_broj.Select()
    End Sub

    Private Sub frm_Input_RACUN_BROJ_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F9 Then
                ' Handled and SuppressKeyPress stop the Enter key from also reaching the focused
                ' control, so the number is confirmed once.
                e.Handled = True
                e.SuppressKeyPress = True
                StartOption_NASTAVAK()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332401" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_broj_Click(sender As Object, e As EventArgs) Handles txt_broj.Click
        Try
            ' On PC programs a click only places the cursor, and the touch keyboard is not opened.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Exit Sub

            ' The shared keyboard form gets the current text, the box's maximum length and the
            ' label text, so the text it returns fits this box.
            memFrm_Touch_Keyboard_FULL.SetData(txt_broj.Text, txt_broj.MaxLength, lbl_description.Text)
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            ' Only OK copies the keyboard text back. Cancel leaves the box as it was.
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                txt_broj.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332402" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_NASTAVAK()
        ' Trim drops only the outer spaces, e.g. "  1234 " becomes "1234", while inner spaces
        ' stay.
        SelBillNumberText = txt_broj.Text.Trim
        ' Setting DialogResult closes the modal form and hands OK to the caller's ShowDialog.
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
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(txt_broj)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' PC programs hide the OK and Cancel buttons, show the F-key hint instead, and shrink
            ' the client height to 180 pixels while keeping the width.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_OK.Visible = Not isPC
            UltraButton_Cancel.Visible = Not isPC
            lab_F_options.Visible = isPC
            If isPC Then Me.ClientSize = New Size(Me.ClientSize.Width, 180)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332403" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
