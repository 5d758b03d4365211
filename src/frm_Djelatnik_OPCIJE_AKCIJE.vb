''' <summary>
''' Shows a small modal choice of option buttons and reports which one was picked. Any non-exit
''' button stores its control name in Sel_Btn_Name and sets DialogResult to OK. The exit button or
''' the Escape key sets Cancel. The constructor first styles the form and sets the buttons' focus
''' behaviour by program type, then loads captions from shared strings, then sets the focus flags
''' again. GotFocus/LostFocus handlers swap each button's look through mod_GUI_MAIN. Every handler
''' logs exceptions with a numeric code and swallows them, so a failure leaves the dialog open
''' instead of crashing.
''' </summary>
Public Class frm_Djelatnik_OPCIJE_AKCIJE

    ''' <summary>
    ''' Set only on a non-exit click. After Cancel it keeps its earlier value, which is Nothing on a
    ''' fresh instance. Callers should check DialogResult before reading it.
    ''' </summary>
    Public Sel_Btn_Name As String
    Public Sub New()

        Try

            '---defaultni dio---
            'This call is required by the designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call.
            Call Me.Display_GUI()
            ' These calls touch designer controls, so they must come after InitializeComponent. If
            ' any of them throws, the rest are skipped, but the form is still created.
            Call Me.SetAllStaticStrings()
            Call Me.SetAllButtons_ACCEPT_FOCUS()


        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50220000" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub frm_Djelatnik_Opcije_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Try

            ' Only Escape is handled. Setting DialogResult on a form shown with ShowDialog closes
            ' it, the same as the exit button does.
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select


        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50220001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()

        Try

            ' Captions come from shared string variables rather than the designer, so the text can
            ' change without editing this form.
            Me.Text = str_frmUserTools_Option_Caption

            Me.btn_Option_NAPOMENA_ZA_RACUN.Text = str_frmUserTools_Option_RacunNapomena
            Me.btn_Option_POPUST_NA_RACUN.Text = str_frmUserTools_Option_PopustNaRacun
            Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.Text = str_frmUserTools_Option_LoadDiscountPrices
            Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.Text = str_frmUserTools_Option_UcitavanjeOtvorenogRacuna

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50220002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Display_GUI()

        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' For PC builds, buttons can take focus and start in the lost-focus style, so focus
            ' movement then drives their look. In other builds they cannot take focus and get the
            ' normal style once.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = mod_CONSTANTS.Enum_PROGRAM_TYPE.PC Then


                Me.btn_Option_NAPOMENA_ZA_RACUN.AcceptsFocus = True
                Me.btn_Option_POPUST_NA_RACUN.AcceptsFocus = True
                Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.AcceptsFocus = True
                Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.AcceptsFocus = True
                Me.btn_Option_EXIT.AcceptsFocus = True


                Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_NAPOMENA_ZA_RACUN)
                Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_POPUST_NA_RACUN)
                Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA)

                Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA)

                Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_EXIT)
            Else
                Me.btn_Option_NAPOMENA_ZA_RACUN.AcceptsFocus = False
                Me.btn_Option_POPUST_NA_RACUN.AcceptsFocus = False
                Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.AcceptsFocus = False
                Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.AcceptsFocus = False
                Me.btn_Option_EXIT.AcceptsFocus = False

                Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_NAPOMENA_ZA_RACUN)
                Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_POPUST_NA_RACUN)
                Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA)

                Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA)

                Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_EXIT)
            End If


        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50220003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllButtons_ACCEPT_FOCUS()

        Try

            ' Uses the same condition and flags as Display_GUI. The constructor runs this last, so
            ' these are the focus settings the form ends up with.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = mod_CONSTANTS.Enum_PROGRAM_TYPE.PC Then
                Me.btn_Option_NAPOMENA_ZA_RACUN.AcceptsFocus = True
                Me.btn_Option_POPUST_NA_RACUN.AcceptsFocus = True
                Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.AcceptsFocus = True
                Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.AcceptsFocus = True
                Me.btn_Option_EXIT.AcceptsFocus = True
            Else
                Me.btn_Option_NAPOMENA_ZA_RACUN.AcceptsFocus = False
                Me.btn_Option_POPUST_NA_RACUN.AcceptsFocus = False
                Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.AcceptsFocus = False
                Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.AcceptsFocus = False
                Me.btn_Option_EXIT.AcceptsFocus = False
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50220004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Option_EXIT.Click, btn_Option_NAPOMENA_ZA_RACUN.Click, btn_Option_POPUST_NA_RACUN.Click, btn_Option_UCITAVANJE_POPUSTIH_CIJENA.Click, btn_Option_UCITAVANJE_OTVORENOG_RACUNA.Click

        Try


            ' The CType throws if the sender is not an UltraButton. The handler is wired only to
            ' UltraButtons, so this holds as long as those Handles clauses stay that way.
            Dim ultraButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' Exit is detected by its Name string. If the control is renamed in the designer, this
            ' check fails and exit would return OK with that name.
            If ultraButton.Name = "btn_Option_EXIT" Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Else
                ' The designer Name itself is the result. For example, clicking the
                ' discount-prices button yields "btn_Option_UCITAVANJE_POPUSTIH_CIJENA", so
                ' callers that compare against these strings break if buttons are renamed.
                Me.Sel_Btn_Name = CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50220005" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub UltraButton_ALL_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Option_EXIT.GotFocus, btn_Option_NAPOMENA_ZA_RACUN.GotFocus, btn_Option_POPUST_NA_RACUN.GotFocus, btn_Option_UCITAVANJE_POPUSTIH_CIJENA.GotFocus, btn_Option_UCITAVANJE_OTVORENOG_RACUNA.GotFocus

        Try
            Dim ultraButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' Applies the regular button style to the focused button, which is the counterpart of
            ' the lost-focus style set in Display_GUI and in the handler below.
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(ultraButton)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50220006" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub UltraButton_ALL_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Option_EXIT.LostFocus, btn_Option_NAPOMENA_ZA_RACUN.LostFocus, btn_Option_POPUST_NA_RACUN.LostFocus, btn_Option_UCITAVANJE_POPUSTIH_CIJENA.LostFocus, btn_Option_UCITAVANJE_OTVORENOG_RACUNA.LostFocus

        Try
            Dim ultraButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' Restores the lost-focus style when focus moves away, so only the focused button
            ' keeps the highlighted look.
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(ultraButton)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50220007" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
