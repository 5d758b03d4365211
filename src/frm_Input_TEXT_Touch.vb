''' <summary>
''' Touch keyboard (Croatian layout). SetData fills the box, its maximum length and the
''' description; the keys and the keyboard type into text_keyboard at the cursor. OK returns the
''' text in keyboard_string with DialogResult.OK, ODUSTANI/ESC return DialogResult.Cancel. The form
''' is kept in memory (memFrm_Touch_Keyboard_FULL) and Display_GUI is called by its owner.
''' </summary>
Public Class frm_Input_TEXT_Touch

    ''' <summary>
    ''' SetData clears this and only OK fills it, so a cancelled session does not leave an earlier
    ''' result here.
    ''' </summary>
    Public keyboard_string As String = ""

    ''' <summary>
    ''' Starts True to match the upper-case letters in the key rows, and each SHIFT press flips it.
    ''' </summary>
    Dim var_UpperCase As Boolean = True
    ''' <summary>
    ''' The captions of the command keys double as commands: UltraButton_Key_Click compares the
    ''' pressed button's text with these values. Being longer than one character, they can never
    ''' equal a letter key.
    ''' </summary>
    Const KEY_SHIFT As String = "SHIFT"
    Const KEY_SPACE As String = "RAZMAK"
    Const KEY_BACK As String = "<-"
    Const KEY_CLEAR As String = "BRIŠI"

    Public Sub New()
        Try
            InitializeComponent()
            Create_Keys()
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332300" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Four rows of twelve keys and a bottom row with SHIFT, space, back and clear (each key one
    ''' column, the wide keys several).
    ''' </summary>
    Private Sub Create_Keys()
        ' Each string is one row of twelve one-character keys. Add_Key divides the panel width by
        ' 12, so a longer row would place keys past the panel's edge.
        Dim keyRows() As String = {"1234567890'?", "QWERTZUIOPŠĐ", "ASDFGHJKLČĆŽ", "YXCVBNM,.-:@"}
        For iRow As Integer = 0 To keyRows.Length - 1
            For iCol As Integer = 0 To keyRows(iRow).Length - 1
                Add_Key(keyRows(iRow).Substring(iCol, 1), iRow, iCol, 1)
            Next
        Next
        ' The bottom row's spans add up to 2+6+2+2 = 12 columns, starting at columns 0, 2, 8 and
        ' 10, so it fills the panel width exactly.
        Add_Key(KEY_SHIFT, 4, 0, 2)
        Add_Key(KEY_SPACE, 4, 2, 6)
        Add_Key(KEY_BACK, 4, 8, 2)
        Add_Key(KEY_CLEAR, 4, 10, 2)
    End Sub

    Private Sub Add_Key(ByVal in_Text As String, ByVal in_Row As Integer, ByVal in_Col As Integer, ByVal in_Span As Integer)
        Dim keyButton As New Infragistics.Win.Misc.UltraButton
        ' With AcceptsFocus off, tapping a key leaves the focus and cursor in text_keyboard.
        keyButton.AcceptsFocus = False
        keyButton.Appearance = New Infragistics.Win.Appearance
        keyButton.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        keyButton.PressedAppearance = New Infragistics.Win.Appearance
        keyButton.PressedAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        keyButton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' Captions longer than one character (SHIFT, RAZMAK, <-, BRIŠI) get 12 pt instead of 18 pt
        ' so they fit.
        keyButton.Font = New Font("Tahoma", If(in_Text.Length > 1, 12.0!, 18.0!), FontStyle.Bold)
        keyButton.Name = "UltraButton_Key_" & in_Row & "_" & in_Col
        keyButton.Text = in_Text
        ' Velicina tipke slijedi stvarnu velicinu panela (nakon skaliranja forme): 12 stupaca, 5 redova.
        Dim stepX As Integer = Panel_Keys.Width \ 12
        Dim stepY As Integer = Panel_Keys.Height \ 5
        ' Example: a 600×250 panel gives steps of 50 and 50, so the key at row 1, column 3 sits at
        ' (150, 50) and is 46×46, and the space key is 6×50-4 = 296 wide.
        keyButton.Location = New Point(in_Col * stepX, in_Row * stepY)
        keyButton.Size = New Size(in_Span * stepX - 4, stepY - 4)
        ' All keys share one handler, which tells them apart by caption.
        AddHandler keyButton.Click, AddressOf UltraButton_Key_Click
        Panel_Keys.Controls.Add(keyButton)
    End Sub

    Public Sub SetData(ByVal in_Text As String, ByVal in_MaxLength As Integer, ByVal in_Description As String)
        Try
            keyboard_string = ""
            Me.Text = in_Description
            lbl_description.Text = in_Description
            ' A length of zero or less becomes 32767, which is effectively no limit.
            text_keyboard.MaxLength = If(in_MaxLength > 0, in_MaxLength, 32767)
            text_keyboard.Text = in_Text
            ' The cursor goes to the end, so key presses append to the given text.
            text_keyboard.SelectionStart = text_keyboard.Text.Length
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332301" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Input_TEXT_Touch_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        text_keyboard.Select()
        ' The cursor is set to the end again after focusing and the selection is cleared, so the
        ' first key press cannot replace selected text.
        text_keyboard.SelectionStart = text_keyboard.Text.Length
        text_keyboard.SelectionLength = 0
    End Sub

    Private Sub frm_Input_TEXT_Touch_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                e.Handled = True
                e.SuppressKeyPress = True
                StartOption_NASTAVAK()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332302" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Key_Click(sender As Object, e As EventArgs)
        Try
            Dim keyText As String = CType(sender, Infragistics.Win.Misc.UltraButton).Text
            Select Case keyText
                Case KEY_SHIFT
                    ' Mijenja velika/mala slova na tipkama slova.
                    var_UpperCase = Not var_UpperCase
                    For Each keyButton As Control In Panel_Keys.Controls
                        ' Only one-character letter keys, including Š, Đ, Č, Ć and Ž, change case.
                        ' Digits, punctuation and the wide keys keep their captions. Since the
                        ' caption is what gets typed, this also switches the case of the typed
                        ' letters.
                        If keyButton.Text.Length = 1 AndAlso Char.IsLetter(keyButton.Text(0)) Then
                            keyButton.Text = If(var_UpperCase, keyButton.Text.ToUpper, keyButton.Text.ToLower)
                        End If
                    Next
                Case KEY_SPACE
                    Insert_Text(" ")
                Case KEY_BACK
                    ' With a selection, back deletes just the selection. Otherwise it removes the
                    ' character before the cursor, and at position 0 it does nothing.
                    If text_keyboard.SelectionLength > 0 Then
                        text_keyboard.SelectedText = ""
                    ElseIf text_keyboard.SelectionStart > 0 Then
                        Dim pos As Integer = text_keyboard.SelectionStart
                        text_keyboard.Text = text_keyboard.Text.Remove(pos - 1, 1)
                        ' Assigning Text moves the cursor, so the old position minus one is
                        ' restored. For example, "ABC" with the cursor at 2 becomes "AC" with the
                        ' cursor at 1.
                        text_keyboard.SelectionStart = pos - 1
                    End If
                Case KEY_CLEAR
                    ' Clear empties the whole box regardless of the cursor or selection.
                    text_keyboard.Text = ""
                Case Else
                    Insert_Text(keyText)
            End Select
            ' Focus goes back to the box after every key, so both the cursor and the physical
            ' keyboard keep working there.
            text_keyboard.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332303" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Types at the cursor, replacing a selection; nothing happens when the box is full.
    ''' </summary>
    Private Sub Insert_Text(ByVal in_Text As String)
        ' Selected characters count as freed room. With MaxLength 5, "ABCDE" and 2 characters
        ' selected, 5-2 = 3 is below 5, so the key replaces the selection. With nothing selected
        ' the full box ignores the key.
        If text_keyboard.Text.Length - text_keyboard.SelectionLength >= text_keyboard.MaxLength Then Exit Sub
        text_keyboard.SelectedText = in_Text
    End Sub

    Public Sub StartOption_NASTAVAK()
        ' Returns the whole text untrimmed; callers such as the bill-number form trim it
        ' themselves.
        keyboard_string = text_keyboard.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        StartOption_NASTAVAK()
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' This method is public because the owner of the kept instance calls it. Every control in
    ''' Panel_Keys is cast to UltraButton, so the panel must hold only the buttons made by Add_Key.
    ''' A cast failure is logged and stops the rest of the styling.
    ''' </summary>
    Public Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_VK_BackColor
            lbl_description.ForeColor = ObjSkin_FORMS.Btn_VK_Label_ForeColor
            SET_GUI_FORMS_TEXTBOX_KEYBOARD(text_keyboard)
            For Each keyButton As Control In Panel_Keys.Controls
                SET_GUI_FORMS_ULTRA_BUTTON_KEYBOARD(CType(keyButton, Infragistics.Win.Misc.UltraButton))
            Next
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332304" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
