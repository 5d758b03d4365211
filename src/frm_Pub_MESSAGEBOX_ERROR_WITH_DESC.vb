' Shows an error in a modal dialog: the constructor builds and skins the form, fills the labels
' from shared strings and puts the passed text into the details box. Pressing Escape or clicking
' the OK button sets DialogResult to Cancel, which ends a ShowDialog call. Each member catches its
' own exceptions and writes them to the error log with a fixed code, so a failure here is logged
' rather than thrown to the caller.
Option Strict On
Option Explicit On

Public Class frm_Pub_MESSAGEBOX_ERROR_WITH_DESC

    Public Sub New(ByVal ErrorMsg As String)

        Try
            InitializeComponent()

            Display_GUI()

            SetAllStaticStrings()

            ' This runs last, after styling and the static strings. If an earlier step throws, the
            ' catch skips it and the details box stays empty.
            txt_detals.Text = ErrorMsg
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("377933000" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub frm_PUBLIC_error_description_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Escape gives the same Cancel result as the OK button, so callers see one outcome
                ' however the dialog is dismissed.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("377933002" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frmErrorDesc_LblMain

            ' The caption and the headline share one string, so changing that string changes both.
            Me.lbl_main.Text = frmErrorDesc_LblMain
            Me.lbl_description.Text = frmErrorDesc_LblDescription

            Me.lab_F_options.Text = frmErrorDesc_Fopt
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3320933003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try

            'come out as normall error
            Me.DialogResult = windows.forms.DialogResult.Cancel

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("377933005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            'formOptions
            Me.BackColor = ObjSkin_FORMS.Form_BackColor


            ''=====================
            'Labels and TextBoxes
            ''=====================
            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_description)

            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)
            ''=====================
            'Octagon BUTTON
            ''=====================
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)

            ' PC builds hide the OK button and show the F-options label instead, so the dialog is
            ' closed from the keyboard. Every other program type gets the clickable button and
            ' hides the label.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraButton_OK.Visible = False
                Me.lab_F_options.Visible = True
            Else
                Me.UltraButton_OK.Visible = True
                Me.lab_F_options.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("377933006" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
