Imports System.Globalization

''' <summary>
''' Number entry for the PC program. The value is shown and typed with hr-HR separators (decimal
''' comma); NR_INTEGER accepts whole numbers only, NR_DOUBLE one decimal comma. OK with a valid
''' number sets newValue and returns DialogResult.OK; an empty box returns -1, the value that also
''' opens the dialog empty. Text that is not a number keeps the dialog open.
''' </summary>
Public Class frm_Input_NUMBER

    Public newValue As Double = -1

    Dim cur_NumberType As Enum_InsertNumber
    Dim hrCulture As New CultureInfo("hr-HR")

    Public Sub New(ByVal in_Description As String, ByVal in_Value As Double, ByVal in_NumberType As Enum_InsertNumber)
        Try
            InitializeComponent()

            cur_NumberType = in_NumberType
            Me.Text = in_Description
            lbl_description.Text = in_Description
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI

            ' -1 znaci da vrijednost nije zadana, pa polje ostaje prazno.
            If in_Value <> -1 Then
                If cur_NumberType = Enum_InsertNumber.NR_INTEGER Then
                    txt_value.Text = Math.Round(in_Value).ToString("0", hrCulture)
                Else
                    txt_value.Text = in_Value.ToString("0.##########", hrCulture)
                End If
            End If

            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Input_NUMBER_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txt_value.Select()
        txt_value.SelectAll()
    End Sub

    Private Sub frm_Input_NUMBER_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F9 Then
                e.Handled = True
                e.SuppressKeyPress = True
                StartOption_NASTAVAK()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lets through digits, one leading minus and, for NR_DOUBLE, one decimal comma (a point is
    ''' typed as a comma).
    ''' </summary>
    Private Sub txt_value_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_value.KeyPress
        Try
            If Char.IsControl(e.KeyChar) Or Char.IsDigit(e.KeyChar) Then Exit Sub

            Dim restText As String = txt_value.Text.Remove(txt_value.SelectionStart, txt_value.SelectionLength)
            If e.KeyChar = "-"c Then
                If txt_value.SelectionStart = 0 And Not restText.Contains("-") Then Exit Sub
            ElseIf (e.KeyChar = ","c Or e.KeyChar = "."c) And cur_NumberType = Enum_InsertNumber.NR_DOUBLE Then
                If Not restText.Contains(",") Then
                    e.Handled = True
                    txt_value.SelectedText = ","
                    Exit Sub
                End If
            End If
            e.Handled = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the box: empty gives -1, a valid number its value. False when the text is not a
    ''' number of the wanted kind (or, for NR_INTEGER, lies outside the Integer range).
    ''' </summary>
    Private Function Get_Value(ByRef out_Value As Double) As Boolean
        Dim inText As String = txt_value.Text.Trim
        If inText = "" Then
            out_Value = -1
            Return True
        End If

        Dim styles As NumberStyles = NumberStyles.AllowLeadingSign
        If cur_NumberType = Enum_InsertNumber.NR_DOUBLE Then styles = styles Or NumberStyles.AllowDecimalPoint
        If Not Double.TryParse(inText, styles, hrCulture, out_Value) Then Return False
        If cur_NumberType = Enum_InsertNumber.NR_INTEGER And (out_Value > Integer.MaxValue Or out_Value < Integer.MinValue) Then Return False
        Return True
    End Function

    Public Sub StartOption_NASTAVAK()
        Try
            Dim readValue As Double
            If Get_Value(readValue) Then
                newValue = readValue
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                ' Neispravan unos: forma ostaje otvorena s oznacenim tekstom.
                txt_value.Select()
                txt_value.SelectAll()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332003" & vbNewLine & ex.ToString)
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
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(txt_value)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' Na PC-u vrijede tipke (opis u lab_F_options), inace gumbi.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_OK.Visible = Not isPC
            UltraButton_Cancel.Visible = Not isPC
            lab_F_options.Visible = isPC
            If isPC Then Me.ClientSize = New Size(Me.ClientSize.Width, 180)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332332004" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
