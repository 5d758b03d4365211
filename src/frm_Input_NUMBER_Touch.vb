Imports System.Globalization

''' <summary>
''' Touch number pad. SetData fills the box (empty for -1), the description and whether a minus
''' sign is allowed; the pad keys and the keyboard type into text_keyboard (the first key replaces
''' the shown value). OK with a valid number sets keyboard_Value and keyboard_Value_Str and returns
''' DialogResult.OK; an empty box gives keyboard_Value_Str "" and keyboard_Value -1. Text that is
''' not a number keeps the pad open. The form is kept in memory (memFrm_Touch_Keyboard_NUMBER) and
''' Display_GUI is called by its owner.
''' </summary>
Public Class frm_Input_NUMBER_Touch

    ''' <summary>
    ''' The result read by the owner after OK. It is reset to -1 in SetData, so a reused form does
    ''' not return the previous entry.
    ''' </summary>
    Public keyboard_Value As Double = -1
    ''' <summary>
    ''' The trimmed text that was accepted, or "" when the box was empty.
    ''' </summary>
    Public keyboard_Value_Str As String = ""

    Dim cur_AllowNegative As Boolean = False
    Dim hrCulture As New CultureInfo("hr-HR")
    ''' <summary>
    ''' The "-" key kept from Create_Keys, so SetData can enable it only when negatives are allowed.
    ''' </summary>
    Dim UltraButton_MINUS As Infragistics.Win.Misc.UltraButton

    Public Sub New()
        Try
            InitializeComponent()
            Create_Keys()
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332200" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The pad: four rows of four keys, "0" two keys wide. "&lt;-" deletes one sign, "C" clears
    ''' the box, "-" changes the sign.
    ''' </summary>
    Private Sub Create_Keys()
        ' These are the pad rows. The empty strings at row 3, columns 1 and 3 produce no button:
        ' column 1 is covered by the double-width "0", and column 3 stays blank.
        Dim keyRows()() As String = {New String() {"7", "8", "9", "<-"}, New String() {"4", "5", "6", "C"},
                                  New String() {"1", "2", "3", "-"}, New String() {"0", "", ",", ""}}
        ' Velicina tipke slijedi stvarnu velicinu panela (nakon skaliranja forme).
        Dim stepX As Integer = Panel_Keys.Width \ 4
        ' Panel_Keys is divided into a 4 by 4 grid. For example, a panel 400 wide gives a column
        ' step of 100.
        Dim stepY As Integer = Panel_Keys.Height \ 4
        For iRow As Integer = 0 To 3
            For iCol As Integer = 0 To 3
                Dim keyText As String = keyRows(iRow)(iCol)
                If keyText = "" Then Continue For
                Dim keyButton As New Infragistics.Win.Misc.UltraButton
                ' Keys do not take focus, so the caret and selection in text_keyboard survive a
                ' tap, and a typed key still replaces the selection.
                keyButton.AcceptsFocus = False
                keyButton.Appearance = New Infragistics.Win.Appearance
                keyButton.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
                keyButton.PressedAppearance = New Infragistics.Win.Appearance
                keyButton.PressedAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
                keyButton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
                keyButton.Font = New Font("Tahoma", 24.0!, FontStyle.Bold)
                ' The name joins the row and column digits, for example the "," key at row 3,
                ' column 2 becomes "UltraButton_Key_32".
                keyButton.Name = "UltraButton_Key_" & iRow & iCol
                keyButton.Text = keyText
                keyButton.Location = New Point(iCol * stepX, iRow * stepY)
                ' The 6-pixel gap is subtracted after the width. With a step of 100, "0" is 194
                ' wide and every other key is 94.
                keyButton.Size = New Size(If(keyText = "0", 2, 1) * stepX - 6, stepY - 6)
                AddHandler keyButton.Click, AddressOf UltraButton_Key_Click
                Panel_Keys.Controls.Add(keyButton)
                If keyText = "-" Then UltraButton_MINUS = keyButton
            Next
        Next
    End Sub

    ''' <summary>
    ''' SetData must be called before each ShowDialog of the reused form. It sets the description,
    ''' the starting text, the sign rule and clears the previous result.
    ''' </summary>
    Public Sub SetData(ByVal in_Value As Double, ByVal in_Description As String, ByVal in_AllowNegative As Boolean)
        Try
            cur_AllowNegative = in_AllowNegative
            keyboard_Value = -1
            keyboard_Value_Str = ""

            Me.Text = in_Description
            lbl_description.Text = in_Description
            ' -1 znaci da vrijednost nije zadana, pa polje ostaje prazno.
            If in_Value = -1 Then
                text_keyboard.Text = ""
            Else
                text_keyboard.Text = in_Value.ToString("0.##########", hrCulture)
            End If
            ' The shown value is selected, so the first digit typed replaces it instead of being
            ' appended.
            text_keyboard.SelectAll()

            ' The minus key is disabled when negatives are not allowed, matching the checks in the
            ' click and KeyPress handlers.
            If UltraButton_MINUS IsNot Nothing Then UltraButton_MINUS.Enabled = in_AllowNegative
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332201" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Input_NUMBER_Touch_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        text_keyboard.Select()
        text_keyboard.SelectAll()
    End Sub

    ''' <summary>
    ''' SuppressKeyPress stops ENTER from also reaching the text box once the entry has been
    ''' accepted.
    ''' </summary>
    Private Sub frm_Input_NUMBER_Touch_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                e.Handled = True
                e.SuppressKeyPress = True
                StartOption_NASTAVAK()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332202" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One key of the pad. A typed sign replaces the selected text, as on the keyboard.
    ''' </summary>
    Private Sub UltraButton_Key_Click(sender As Object, e As EventArgs)
        Try
            Dim keyText As String = CType(sender, Infragistics.Win.Misc.UltraButton).Text
            Select Case keyText
                ' This deletes the selection, or else the character before the caret. Setting Text
                ' moves the caret to the start, so it is put back: "123" with the caret at 3
                ' becomes "12" with the caret at 2.
                Case "<-"
                    If text_keyboard.SelectionLength > 0 Then
                        text_keyboard.SelectedText = ""
                    ElseIf text_keyboard.SelectionStart > 0 Then
                        Dim pos As Integer = text_keyboard.SelectionStart
                        text_keyboard.Text = text_keyboard.Text.Remove(pos - 1, 1)
                        text_keyboard.SelectionStart = pos - 1
                    End If
                Case "C"
                    text_keyboard.Text = ""
                ' The sign is toggled at the front whatever the caret position, for example "5"
                ' becomes "-5" and back. The caret then goes to the end because setting Text moved
                ' it.
                Case "-"
                    If cur_AllowNegative Then
                        If text_keyboard.Text.StartsWith("-") Then
                            text_keyboard.Text = text_keyboard.Text.Substring(1)
                        Else
                            text_keyboard.Text = "-" & text_keyboard.Text
                        End If
                        text_keyboard.SelectionStart = text_keyboard.Text.Length
                    End If
                Case ","
                    ' A comma is accepted only if none remains outside the selection. With "12,5"
                    ' and ",5" selected, the rest is "12", so the comma is typed and the result is
                    ' "12,".
                    Dim restText As String = text_keyboard.Text.Remove(text_keyboard.SelectionStart, text_keyboard.SelectionLength)
                    If Not restText.Contains(",") Then Insert_Text(",")
                Case Else
                    Insert_Text(keyText)
            End Select
            ' Focus returns to the box so that keyboard typing and ENTER keep working after a pad
            ' tap.
            text_keyboard.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332203" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Insert_Text(ByVal in_Text As String)
        ' The limit counts the text that will remain after the selection is replaced. At a
        ' MaxLength of 10, a full 10-character box takes no new character unless something is
        ' selected.
        If text_keyboard.Text.Length - text_keyboard.SelectionLength >= text_keyboard.MaxLength Then Exit Sub
        text_keyboard.SelectedText = in_Text
    End Sub

    ''' <summary>
    ''' Keyboard typing: digits, one decimal comma (a point is typed as a comma) and, when allowed,
    ''' one leading minus.
    ''' </summary>
    Private Sub text_keyboard_KeyPress(sender As Object, e As KeyPressEventArgs) Handles text_keyboard.KeyPress
        Try
            ' Control characters pass, so Backspace and clipboard shortcuts still work.
            If Char.IsControl(e.KeyChar) Or Char.IsDigit(e.KeyChar) Then Exit Sub

            Dim restText As String = text_keyboard.Text.Remove(text_keyboard.SelectionStart, text_keyboard.SelectionLength)
            If e.KeyChar = "-"c Then
                ' A minus passes only when negatives are allowed, the caret is at the start, and
                ' no other minus remains. Every other character is rejected at the final line.
                If cur_AllowNegative And text_keyboard.SelectionStart = 0 And Not restText.Contains("-") Then Exit Sub
            ElseIf e.KeyChar = ","c Or e.KeyChar = "."c Then
                ' A point or comma is inserted as ",", the hr-HR decimal separator, and only if
                ' none is left outside the selection.
                If Not restText.Contains(",") Then
                    e.Handled = True
                    Insert_Text(",")
                    Exit Sub
                End If
            End If
            e.Handled = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332204" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_NASTAVAK()
        Try
            Dim inText As String = text_keyboard.Text.Trim
            Dim readValue As Double = -1
            If inText <> "" Then
                ' hr-HR with AllowDecimalPoint reads "12,5" as 12.5. A lone "," or "-" fails to
                ' parse and keeps the pad open.
                Dim styles As NumberStyles = NumberStyles.AllowDecimalPoint
                If cur_AllowNegative Then styles = styles Or NumberStyles.AllowLeadingSign
                If Not Double.TryParse(inText, styles, hrCulture, readValue) Then
                    ' Neispravan unos: tipkovnica ostaje otvorena.
                    text_keyboard.Focus()
                    text_keyboard.SelectAll()
                    Exit Sub
                End If
            End If
            ' An empty box is accepted too and reaches this point with readValue still -1.
            keyboard_Value_Str = inText
            keyboard_Value = readValue
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332205" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        StartOption_NASTAVAK()
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_VK_BackColor
            lbl_description.ForeColor = ObjSkin_FORMS.Btn_VK_Label_ForeColor
            SET_GUI_FORMS_TEXTBOX_KEYBOARD(text_keyboard)
            ' Each control in the panel is cast to an UltraButton for the keyboard style. A cast
            ' failure is caught and logged.
            For Each keyButton As Control In Panel_Keys.Controls
                SET_GUI_FORMS_ULTRA_BUTTON_KEYBOARD(CType(keyButton, Infragistics.Win.Misc.UltraButton))
            Next
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332206" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
