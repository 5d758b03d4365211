''' <summary>
''' Shows a small modal dialog of option buttons and reports which one the user picked. The
''' constructor builds the form in a fixed order: designer controls first, then the skin and button
''' styles, then captions from shared string variables, then whether the buttons may take focus.
''' Both the focus rule and the starting style depend on the configured program type. A click on any
''' option stores that button's control name in Sel_Btn_Name and closes with OK. The exit button or
''' Escape closes with Cancel. On PC builds, the GotFocus and LostFocus handlers swap each button
''' between its focused and unfocused style.
''' </summary>
Public Class frm_Djelatnik_OPCIJE_STAVKA
    ''' <summary>
    ''' Written only on the OK path, with the clicked button's Name. A Cancel leaves it as it was,
    ''' which is Nothing on a fresh instance, so the caller should read it only after
    ''' DialogResult.OK.
    ''' </summary>
    Public Sel_Btn_Name As String
    '############################### INIT FUNCTION ####################################
    Sub New()
        ' InitializeComponent must run first because every later step touches designer-created
        ' controls. An exception anywhere is logged and not rethrown, so the form can still open
        ' with only part of its setup done.
        Try
            '// This call is required by the designer.
            InitializeComponent()

            '// SET GUI
            Display_GUI()

            '// SET STRINGS
            SetAllStaticStrings()

            '// SET ALL BUTTONS ACCEPT FOCUS TRUE OR FALSE
            SetAllButtons_ACCEPT_FOCUS()
        Catch ex As Exception
            ' Every handler logs under its own numeric prefix, so the log entry shows which method
            ' failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50340000" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '############################### END INIT FUNCTION ####################################

    '############################ KEY PRESS FUNCTION ################################
    Private Sub frm_Djelatnik_Opcije_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Only Escape is handled here, and other keys pass through unchanged. Assigning
            ' DialogResult closes a form that was opened with ShowDialog.
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50340001" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '########################### END KEY PRESS FUNCTION ###############################

    '############################ FILL ALL STATIC STRINGS ###########################
    Sub SetAllStaticStrings()
        Try

            ' Captions come from shared string variables rather than the designer, so the wording
            ' is set outside this form.
            Me.Text = str_frmUserTools_Option_Caption

            btn_Option_NAPOMENA_ZA_STAVKU.Text = str_frmUserTools_Option_StavkaNapomena
            btn_Option_POPUST_NA_STAVKU.Text = str_frmUserTools_Option_StavkaPopust
            btn_Option_CIJENA_STAVKE.Text = str_frmUserTools_Option_StavkaCijena
            btn_Option_KOLICINA_SA_VAGE.Text = str_frmUserTools_Option_Kolicina_Sa_Vage

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50340002" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '########################## END FILL ALL STATIC STRINGS #########################

    '############################ SET ALL GUI STUFF #################################
    Sub Display_GUI()
        Try


            '// SET GUI SKIN
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' On PC the buttons can take keyboard focus and start in the unfocused style, and the
            ' focus handlers below then switch their look. Otherwise the buttons cannot take
            ' focus, so they keep the plain style applied below.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.btn_Option_NAPOMENA_ZA_STAVKU.AcceptsFocus = True
                Me.btn_Option_POPUST_NA_STAVKU.AcceptsFocus = True
                Me.btn_Option_CIJENA_STAVKE.AcceptsFocus = True
                Me.btn_Option_KOLICINA_SA_VAGE.AcceptsFocus = True
                Me.btn_Option_EXIT.AcceptsFocus = True


                ' Every button starts unfocused. When the form gives one of them focus, the
                ' GotFocus handler restyles it.
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_NAPOMENA_ZA_STAVKU)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_POPUST_NA_STAVKU)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_CIJENA_STAVKE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_KOLICINA_SA_VAGE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_EXIT)
            Else


                Me.btn_Option_NAPOMENA_ZA_STAVKU.AcceptsFocus = False
                Me.btn_Option_POPUST_NA_STAVKU.AcceptsFocus = False
                Me.btn_Option_CIJENA_STAVKE.AcceptsFocus = False
                Me.btn_Option_KOLICINA_SA_VAGE.AcceptsFocus = False
                Me.btn_Option_EXIT.AcceptsFocus = False

                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_NAPOMENA_ZA_STAVKU)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_POPUST_NA_STAVKU)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_CIJENA_STAVKE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_KOLICINA_SA_VAGE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_EXIT)

            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50340003" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '############################ END SET ALL GUI STUFF ##########################

    '######################### SET ALL UltraButton.AcceptFocus ################
    Sub SetAllButtons_ACCEPT_FOCUS()
        Try

            ' Applies the same program-type focus rule as Display_GUI. If the rule changes, both
            ' places must change together or they will disagree.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.btn_Option_NAPOMENA_ZA_STAVKU.AcceptsFocus = True
                Me.btn_Option_POPUST_NA_STAVKU.AcceptsFocus = True
                Me.btn_Option_CIJENA_STAVKE.AcceptsFocus = True
                Me.btn_Option_KOLICINA_SA_VAGE.AcceptsFocus = True
                Me.btn_Option_EXIT.AcceptsFocus = True
            Else
                Me.btn_Option_NAPOMENA_ZA_STAVKU.AcceptsFocus = False
                Me.btn_Option_POPUST_NA_STAVKU.AcceptsFocus = False
                Me.btn_Option_CIJENA_STAVKE.AcceptsFocus = False
                Me.btn_Option_KOLICINA_SA_VAGE.AcceptsFocus = False
                Me.btn_Option_EXIT.AcceptsFocus = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50340004" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '######################### END SET ALL UltraButton.AcceptFocus ############

    '########################## MAIN MENU BUTTONS SUB ################################
    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Option_NAPOMENA_ZA_STAVKU.Click, btn_Option_KOLICINA_SA_VAGE.Click, btn_Option_POPUST_NA_STAVKU.Click, btn_Option_EXIT.Click, btn_Option_CIJENA_STAVKE.Click
        Try

            ' The cast succeeds for every button wired to this handler. Any other sender would
            ' throw, and the error would be logged with the dialog left open.
            Dim ULTRA_BUTTON_CAST As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' The exit button is recognised by its control name, so renaming it in the designer
            ' would turn it into an ordinary option that returns OK.
            If ULTRA_BUTTON_CAST.Name = "btn_Option_EXIT" Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Else

                Dim ULTRA_BUTTON_selected As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

                ' For example, clicking btn_Option_CIJENA_STAVKE stores the string
                ' "btn_Option_CIJENA_STAVKE". The caller dispatches on these exact control names,
                ' so they must match it.
                Sel_Btn_Name = ULTRA_BUTTON_selected.Name

                Me.DialogResult = System.Windows.Forms.DialogResult.OK

            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50340005" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '########################## END MAIN MENU BUTTONS SUB ############################

    '########################## GOT FOCUS BUTTON ################################
    Private Sub UltraButton_ALL_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Option_POPUST_NA_STAVKU.GotFocus, btn_Option_NAPOMENA_ZA_STAVKU.GotFocus, btn_Option_EXIT.GotFocus, btn_Option_CIJENA_STAVKE.GotFocus, btn_Option_KOLICINA_SA_VAGE.GotFocus
        Try
            Dim ULTRA_BUTTON_selected As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' Applies the normal style to the button that just received focus, marking it as the
            ' current choice for keyboard users.
            SET_GUI_FORMS_ULTRA_BUTTON(ULTRA_BUTTON_selected)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50340006" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '########################## END GOT FOCUS BUTTON ############################

    '########################## LOST FOCUS BUTTON ################################
    Private Sub UltraButton_ALL_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Option_POPUST_NA_STAVKU.LostFocus, btn_Option_NAPOMENA_ZA_STAVKU.LostFocus, btn_Option_EXIT.LostFocus, btn_Option_CIJENA_STAVKE.LostFocus, btn_Option_KOLICINA_SA_VAGE.LostFocus
        Try
            Dim ULTRA_BUTTON_selected As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' Puts the unfocused style back, so at most one button looks focused at a time.
            SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(ULTRA_BUTTON_selected)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50340007" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '########################## END LOST FOCUS BUTTON ############################
End Class
