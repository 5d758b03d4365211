''' <summary>
''' Asks for a range of bill numbers (whole numbers, first and last). OK with both numbers given
''' puts them in var_SelNr_Start and var_SelNr_End (the smaller first) and returns
''' DialogResult.OK; an empty box keeps the dialog open. ESC returns DialogResult.Cancel. On touch
''' programs a tap on a box opens the number pad.
''' </summary>
Public Class frm_Pub_SELECT_PERIOD_BROJEVI_RACUNA

    ''' <summary>
    ''' Both stay 0 until the first OK. After that they hold the last confirmed range, with
    ''' var_SelNr_Start never above var_SelNr_End.
    ''' </summary>
    Public var_SelNr_Start As Integer = 0
    Public var_SelNr_End As Integer = 0

    ''' <summary>
    ''' Unlike the date pickers, this form styles itself here, so the program type is read once,
    ''' when the instance is built. Exceptions are logged and swallowed.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Me.Text = str_PT_BROJ
            lbl_stat_start.Text = str_PT_POCETNI_RACUN
            lbl_stat_end.Text = str_PT_ZAVRSNI_RACUN
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800600" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_SELECT_PERIOD_BROJEVI_RACUNA_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown is raised only the first time an instance is displayed, so a reused instance does
        ' not move focus back to the first box.
        txt_nr_start.Select()
    End Sub

    Private Sub frm_Pub_SELECT_PERIOD_BROJEVI_RACUNA_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' ESC closes at once, since there is no calendar here to close first.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.F9 Then
                StartOption_NASTAVAK()
            ElseIf e.KeyCode = Keys.Enter Then
                ' SuppressKeyPress keeps ENTER from reaching the text box as a key press.
                e.SuppressKeyPress = True
                ' ENTER na prvom broju prelazi na drugi, na drugom potvrduje.
                If Me.ActiveControl Is txt_nr_start Then
                    txt_nr_end.Select()
                Else
                    StartOption_NASTAVAK()
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800601" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_nr_start.KeyPress, txt_nr_end.KeyPress
        ' Digits and control characters such as Backspace pass, so no minus sign can be typed.
        ' Text that arrives without KeyPress, such as pasted text, is not filtered here and is
        ' caught later by TryParse.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then e.Handled = True
    End Sub

    Private Sub txt_ALL_GotFocus(sender As Object, e As EventArgs) Handles txt_nr_start.GotFocus, txt_nr_end.GotFocus
        SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(CType(sender, TextBox))
    End Sub

    Private Sub txt_ALL_LostFocus(sender As Object, e As EventArgs) Handles txt_nr_start.LostFocus, txt_nr_end.LostFocus
        SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(CType(sender, TextBox))
    End Sub

    Private Sub txt_ALL_Click(sender As Object, e As EventArgs) Handles txt_nr_start.Click, txt_nr_end.Click
        Try
            ' PC programs type the numbers; other program types get the number pad instead.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Exit Sub
            Dim txt_PRO As TextBox = CType(sender, TextBox)
            Dim oldValue As Integer = -1
            ' An empty or unparseable box is passed to the pad as -1.
            If Not Integer.TryParse(txt_PRO.Text, oldValue) Then oldValue = -1
            memFrm_Touch_Keyboard_NUMBER.SetData(oldValue, If(txt_PRO Is txt_nr_start, lbl_stat_start.Text, lbl_stat_end.Text), False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()
            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim newValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                ' A negative result empties the box; otherwise the fraction is cut off, so 12.7
                ' becomes "12". A value too large for Integer makes CInt throw, which is logged
                ' and leaves the box unchanged.
                txt_PRO.Text = If(newValue < 0, "", CInt(Math.Truncate(newValue)).ToString)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800602" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_NASTAVAK()
        Try
            Dim nrStart As Integer
            Dim nrEnd As Integer
            ' An empty box, non-digits or a number beyond Integer range such as "99999999999" fail
            ' TryParse. Focus then goes to that box and the dialog stays open.
            If Not Integer.TryParse(txt_nr_start.Text, nrStart) Then
                txt_nr_start.Select()
                Exit Sub
            End If
            If Not Integer.TryParse(txt_nr_end.Text, nrEnd) Then
                txt_nr_end.Select()
                Exit Sub
            End If
            ' The pair is ordered, so start 150 and end 120 give var_SelNr_Start 120 and
            ' var_SelNr_End 150. Equal numbers give a one-bill range.
            var_SelNr_Start = Math.Min(nrStart, nrEnd)
            var_SelNr_End = Math.Max(nrStart, nrEnd)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800603" & vbNewLine & ex.ToString)
        End Try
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
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_start)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_end)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_nr_start)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_nr_end)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_OK.Visible = Not isPC
            UltraButton_Cancel.Visible = Not isPC
            lab_F_options.Visible = isPC
            ' On PC programs the buttons hide, the key hint shows and the client height is set to
            ' 200. Other program types keep the designer height.
            If isPC Then Me.ClientSize = New Size(Me.ClientSize.Width, 200)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("300800604" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
