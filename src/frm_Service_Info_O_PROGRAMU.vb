' Shows an information dialog with localized captions, the program name and version, company
' contact details and a warning text. The constructor builds the designer controls, applies the
' shared skin styling through Display_GUI, and then fills every label through SetAllStaticStrings.
' Each step catches its own exceptions and writes them to the error log with a numeric code
' instead of throwing. The Escape key and the Cancel button both set DialogResult to Cancel, which
' closes the form when it is shown modally.
Imports Infragistics.Win

Public Class frm_Service_Info_O_PROGRAMU

    ''' <summary>
    ''' InitializeComponent must run first because both later calls use controls it creates. A
    ''' failure in any step skips the calls after it, but the form is still constructed because the
    ''' exception is only logged.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            ' Each handler in this form logs its own code (5603000, 5603003, 5603004, 5603005,
            ' 5603007), so the log shows which step failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5603000" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub frm_about_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Only Escape does anything here; every other key falls into the empty Case Else.
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Case Else

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5603003" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every text comes from mod_LANGUAGE except the version. lab_static6 takes str_PT_ADRESA
    ''' instead of a numbered about-string like the labels around it.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            lab_static1.Text = mod_LANGUAGE.var_frm_about_string_static_1
            lab_static2.Text = mod_LANGUAGE.var_frm_about_string_static_2
            lab_static3.Text = mod_LANGUAGE.var_frm_about_string_static_3
            lab_static4.Text = mod_LANGUAGE.var_frm_about_string_static_4
            lab_static5.Text = mod_LANGUAGE.var_frm_about_string_static_5
            lab_static6.Text = mod_LANGUAGE.str_PT_ADRESA
            lab_static7.Text = mod_LANGUAGE.var_frm_about_string_static_7
            lab_static8.Text = mod_LANGUAGE.var_frm_about_string_static_8
            lab_static9.Text = mod_LANGUAGE.var_frm_about_string_static_9
            lab_static10.Text = mod_LANGUAGE.var_frm_about_string_static_10
            lab_static11.Text = mod_LANGUAGE.var_frm_about_string_static_11

            lab_prog_name.Text = mod_LANGUAGE.var_frm_about_string_prog_name
            ' The version comes from the update configuration's version object, so it is the same
            ' in every language.
            lab_prog_version.Text = mod_UPDATE.varConfig_Version_PROGRAM.Get_Version_String
            lab_info_company.Text = mod_LANGUAGE.var_frm_about_string_company_name
            lab_info_address.Text = mod_LANGUAGE.var_frm_about_string_company_address
            lab_info_mob_1.Text = mod_LANGUAGE.var_frm_about_string_company_mob_1
            lab_info_mob_2.Text = mod_LANGUAGE.var_frm_about_string_company_mob_2
            lab_info_email.Text = mod_LANGUAGE.var_frm_about_string_company_mail
            lab_info_web.Text = mod_LANGUAGE.var_frm_about_string_company_web

            lbl_warning.Text = mod_LANGUAGE.var_frm_about_string_WARNING_TEXT

            Me.Text = mod_LANGUAGE.var_frm_about_caption
            lab_F_options.Text = mod_LANGUAGE.var_frm_about_F_option
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5603004" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The form's back color comes from the shared form skin. Each label group then gets its own
    ''' mod_GUI_MAIN styling helper: static, main, F-options, and the button.
    ''' </summary>
    Private Sub Display_GUI()

        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lab_static1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lab_static2)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lab_static3)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lab_static4)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lab_static5)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lab_static6)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lab_static7)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lab_static8)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lab_static9)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lab_static10)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lab_static11)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lab_prog_name)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lab_prog_version)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lab_info_company)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lab_info_address)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lab_info_mob_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lab_info_mob_2)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lab_info_email)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lab_info_web)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_warning)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)


            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)



            ' For the PC program type, the Cancel button is hidden and the F-options label is
            ' shown; any other type does the reverse. Escape closes the dialog in both cases.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Cancel.Visible = False
                lab_F_options.Visible = True
            Else
                UltraButton_Cancel.Visible = True
                lab_F_options.Visible = False
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5603005" + vbNewLine + ex.ToString)
        End Try

    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' This gives the same result as pressing Escape in frm_about_KeyDown.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5603007" + vbNewLine + ex.ToString)
        End Try
    End Sub

End Class
