Imports System.Globalization

''' <summary>
''' Calculator (F10 from the program's forms): + - * / with hr-HR decimal comma, by touch keys or
''' keyboard (digits, comma or point, operators, ENTER or = for the result, BACKSPACE, DELETE or C
''' to clear, ESC to close). The form is kept in memory (memFrm_Calculator), so the last result
''' stays; Display_GUI is called by its owner.
''' </summary>
Public Class frm_Service_Info_KALKULATOR

    ''' <summary>
    ''' Used both to parse the shown text and to format results, so the decimal separator is a
    ''' comma, e.g. 2,5 and not 2.5.
    ''' </summary>
    Dim hrCulture As New CultureInfo("hr-HR")
    ''' <summary>
    ''' Running value that the pending operator is applied to; the form stays in memory, so it
    ''' survives between showings until "C" clears it.
    ''' </summary>
    Dim var_Accumulator As Double = 0
    ''' <summary>
    ''' Pending operator, one of + - * /; an empty string means none, and then Calculate just copies
    ''' the shown number into the accumulator.
    ''' </summary>
    Dim var_Operator As String = ""
    ''' <summary>
    ''' True when the next digit must replace the shown text instead of being appended: after start,
    ''' an operator, "=" or "C".
    ''' </summary>
    Dim var_NewEntry As Boolean = True
    ''' <summary>
    ''' Limit on typed digits, not counting comma or minus sign, in line with the about 15 decimal
    ''' digits a Double holds exactly.
    ''' </summary>
    Const MAX_DIGITS As Integer = 15

    Public Sub New()
        Try
            InitializeComponent()
            ' Runs after InitializeComponent because the keys are sized from Panel_Keys, which
            ' only exists once the designer code has run.
            Create_Keys()
            Me.Text = str_frmUserTools_Option_Kalkulator
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332500" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Five rows of four keys; "0" is two keys wide and "=" two keys high.
    ''' </summary>
    Private Sub Create_Keys()
        ' The empty strings mark cells covered by the wide "0" and the tall "="; the loop skips
        ' them so no button overlaps a spanning key.
        Dim keyRows()() As String = {New String() {"C", "<-", "/", "*"}, New String() {"7", "8", "9", "-"},
                                     New String() {"4", "5", "6", "+"}, New String() {"1", "2", "3", "="},
                                     New String() {"0", "", ",", ""}}
        ' Velicina tipke slijedi stvarnu velicinu panela (nakon skaliranja forme).
        Dim stepX As Integer = Panel_Keys.Width \ 4
        ' Integer division; e.g. a 320 x 400 panel gives 80 x 80 cells and, after the 6 pixel gap,
        ' 74 x 74 keys.
        Dim stepY As Integer = Panel_Keys.Height \ 5
        For iRow As Integer = 0 To 4
            For iCol As Integer = 0 To 3
                Dim keyText As String = keyRows(iRow)(iCol)
                If keyText = "" Then Continue For
                Dim keyButton As New Infragistics.Win.Misc.UltraButton
                ' The keys take no focus, so keystrokes keep reaching the form's KeyDown and
                ' KeyPress handlers after a key is clicked.
                keyButton.AcceptsFocus = False
                keyButton.Appearance = New Infragistics.Win.Appearance
                keyButton.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
                keyButton.PressedAppearance = New Infragistics.Win.Appearance
                keyButton.PressedAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
                keyButton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
                keyButton.Font = New Font("Tahoma", 20.25!, FontStyle.Bold)
                keyButton.Name = "UltraButton_Key_" & iRow & iCol
                keyButton.Text = keyText
                keyButton.Location = New Point(iCol * stepX, iRow * stepY)
                ' With 80 pixel cells "0" is 154 wide and "=" 154 high, reaching into the empty
                ' last-row cell below it.
                keyButton.Size = New Size(If(keyText = "0", 2, 1) * stepX - 6, If(keyText = "=", 2, 1) * stepY - 6)
                AddHandler keyButton.Click, AddressOf UltraButton_Key_Click
                Panel_Keys.Controls.Add(keyButton)
            Next
        Next
    End Sub

    Private Sub UltraButton_Key_Click(sender As Object, e As EventArgs)
        ' The caption is the command, so touch keys and keyboard share the same Do_Key path;
        ' captions must match Do_Key's cases.
        Do_Key(CType(sender, Infragistics.Win.Misc.UltraButton).Text)
    End Sub

    Private Sub frm_Service_Info_KALKULATOR_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case Keys.Enter
                ' SuppressKeyPress stops the KeyPress event for this key, so ENTER, BACKSPACE and
                ' DELETE are handled once, here.
                e.SuppressKeyPress = True
                Do_Key("=")
            Case Keys.Back
                e.SuppressKeyPress = True
                Do_Key("<-")
            Case Keys.Delete
                e.SuppressKeyPress = True
                Do_Key("C")
        End Select
    End Sub

    Private Sub frm_Service_Info_KALKULATOR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Upper-casing lets a lower-case "c" clear too; the point becomes a comma so both decimal
        ' keys behave alike.
        Dim keyText As String = e.KeyChar.ToString.ToUpper
        If keyText = "." Then keyText = ","
        If "0123456789,+-*/=C".Contains(keyText) Then
            e.Handled = True
            Do_Key(keyText)
        End If
    End Sub

    ''' <summary>
    ''' One key: digits and the comma build the shown number, an operator first works out the
    ''' pending one, "=" shows the result.
    ''' </summary>
    Private Sub Do_Key(ByVal keyText As String)
        Try
            Select Case keyText
                Case "C"
                    var_Accumulator = 0
                    var_Operator = ""
                    var_NewEntry = True
                    txt_display.Text = "0"
                Case "<-"
                    ' Only a number being typed can be shortened; a result or the number left
                    ' before an operator stays as it is.
                    If Not var_NewEntry Then
                        txt_display.Text = txt_display.Text.Substring(0, txt_display.Text.Length - 1)
                        ' When the last digit goes, or only a minus sign is left, the display
                        ' falls back to "0" and the next digit starts a new number.
                        If txt_display.Text = "" Or txt_display.Text = "-" Then
                            txt_display.Text = "0"
                            var_NewEntry = True
                        End If
                    End If
                Case ","
                    ' A comma at the start of a number gives "0,", so the text still parses; a
                    ' second comma in one number is ignored.
                    If var_NewEntry Then
                        txt_display.Text = "0,"
                        var_NewEntry = False
                    ElseIf Not txt_display.Text.Contains(",") Then
                        txt_display.Text &= ","
                    End If
                Case "+", "-", "*", "/"
                    ' Pressing operators in a row only swaps the operator; the sum is worked out
                    ' only if a number was typed since or nothing is pending. Example: 12 + 3 *
                    ' shows 15 with "*" pending.
                    If Not var_NewEntry Or var_Operator = "" Then Calculate()
                    var_Operator = keyText
                    var_NewEntry = True
                Case "="
                    Calculate()
                    var_Operator = ""
                    var_NewEntry = True
                Case Else
                    ' A lone "0" is replaced, so typing 0 then 7 shows "7", not "07"; digits
                    ' beyond MAX_DIGITS are dropped.
                    If var_NewEntry Or txt_display.Text = "0" Then
                        txt_display.Text = keyText
                        var_NewEntry = False
                    ElseIf txt_display.Text.Replace(",", "").Replace("-", "").Length < MAX_DIGITS Then
                        txt_display.Text &= keyText
                    End If
            End Select
            ' Shows the pending step above the display, e.g. "15 *"; empty once "=" or "C" has
            ' cleared the operator.
            lbl_operation.Text = If(var_Operator = "", "", Format_Number(var_Accumulator) & " " & var_Operator)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332501" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the pending operator to the kept value and the shown number; the result is kept and
    ''' shown. Division by zero shows 0.
    ''' </summary>
    Private Sub Calculate()
        Dim shownValue As Double = 0
        ' If the text does not parse, TryParse leaves shownValue at 0 and the step goes on with 0.
        Double.TryParse(txt_display.Text, NumberStyles.Number, hrCulture, shownValue)
        Select Case var_Operator
            Case "+" : var_Accumulator += shownValue
            Case "-" : var_Accumulator -= shownValue
            Case "*" : var_Accumulator *= shownValue
            Case "/" : var_Accumulator = If(shownValue = 0, 0, var_Accumulator / shownValue)
            Case Else : var_Accumulator = shownValue
        End Select
        ' Rounding to 10 places matches the ten optional decimals of Format_Number and hides
        ' binary noise, e.g. 0,1 + 0,2 shows 0,3.
        var_Accumulator = Math.Round(var_Accumulator, 10)
        txt_display.Text = Format_Number(var_Accumulator)
    End Sub

    Private Function Format_Number(ByVal inValue As Double) As String
        ' No group separators and no trailing zeros: 1234,50 shows as "1234,5", which Calculate
        ' can parse back with the same culture.
        Return inValue.ToString("0.##########", hrCulture)
    End Function

    Private Sub UltraButton_Close_Click(sender As Object, e As EventArgs) Handles UltraButton_Close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_VK_BackColor
            lbl_operation.ForeColor = ObjSkin_FORMS.Btn_VK_Label_ForeColor
            SET_GUI_FORMS_TEXTBOX_KEYBOARD(txt_display)
            ' Each control in Panel_Keys is cast to UltraButton, which holds while the panel
            ' contains only the keys from Create_Keys; any other control would throw and end the
            ' loop in the log.
            For Each keyButton As Control In Panel_Keys.Controls
                SET_GUI_FORMS_ULTRA_BUTTON_KEYBOARD(CType(keyButton, Infragistics.Win.Misc.UltraButton))
            Next
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Close)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332502" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
