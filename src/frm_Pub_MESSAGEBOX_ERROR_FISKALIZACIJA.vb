''' <summary>
''' Modal error dialog for fiscalization. The constructor builds and styles the form, fills the
''' language strings and then shows the message it is given. The result comes back through
''' DialogResult: Enter gives OK, and Escape or the button give Cancel. Each method catches its own
''' exceptions and logs them with a numeric code rather than passing them on.
''' </summary>
Public Class frm_Pub_MESSAGEBOX_ERROR_FISKALIZACIJA

    Public Sub New(ByVal ErrorMsg As String)

        ' A failure anywhere in setup is only logged, so the form is still created, possibly with
        ' some labels unstyled or blank.
        Try

            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Call Display_GUI()
            Call SetAllStaticStrings()

            lbl_err_description.Text = ErrorMsg

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("320933000" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub frm_manag_fiskal_dostava_potpisanih_racuna_warning_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("320933001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes it, so one key press ends the
    ''' dialog; other keys are ignored.
    ''' </summary>
    Private Sub frm_manag_fiskal_dostava_potpisanih_racuna_warning_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("320933002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.frmFiskConError_Caption
            lbl_description.Text = mod_LANGUAGE.frmFiskConError_Description
            lab_F_options.Text = mod_LANGUAGE.frmFiskConError_Fopt
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3320933003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            ' The button returns Cancel, the same result as Escape, so a caller cannot tell these
            ' two apart.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("320933005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_ERROR(lbl_description)
            Call SET_GUI_FORMS_LABEL_ERROR(lbl_err_description)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)




            ' PC builds hide the button and show the key-hint label instead; any other program
            ' type shows the button and hides the label.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                UltraButton_OK.Visible = False
                lab_F_options.Visible = True

            Else

                UltraButton_OK.Visible = True
                lab_F_options.Visible = False

            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("320933006" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
