''' <summary>
''' Shows a modal menu of warehouse actions and reports which one the user picked. The constructor
''' sets the form's colour and button styling, loads the captions, and decides from the licence
''' program type whether the buttons can take keyboard focus. Clicking any option except exit stores
''' that button's Name in Sel_Btn_Name and sets DialogResult to OK, which ends a ShowDialog call.
''' The caller should read Sel_Btn_Name only after an OK result, because the exit button and Escape
''' return Cancel without touching it. GotFocus and LostFocus swap each button between two styling
''' routines so the focused button stands out, and each handler logs its exceptions with its own
''' numeric code instead of rethrowing them.
''' </summary>
Public Class frm_Djelatnik_OPCIJE_SKLADISTE

    ''' <summary>
    ''' Holds the Name of the option button that was clicked, such as "btn_Option_UPIS_PRIMKE", and
    ''' is set just before DialogResult becomes OK. It stays Nothing if the dialog is cancelled
    ''' before any option is chosen.
    ''' </summary>
    Public Sel_Btn_Name As String
 
    Public Sub New()

        Try

            ' This call is required by the designer.
            InitializeComponent()

            ' InitializeComponent must run first because these calls use the designer-created
            ' buttons. Display_GUI already sets AcceptsFocus, so the third call applies the same
            ' values a second time.
            Display_GUI()
            SetAllStaticStrings()
            SetAllButtons_ACCEPT_FOCUS()

        Catch ex As Exception
            ' An exception here is only logged, so the form can still open with its styling or
            ' captions partly applied.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50250000" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub frm_Djelatnik_Opcije_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Try

            ' Only Escape is handled, and it closes the dialog the same way as the exit button.
            ' Any other key falls through with no effect.
            Select Case e.KeyCode
                Case Keys.Escape

                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50250001" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The captions come from shared string variables. The exit button is not set here, so it keeps
    ''' its designer text.
    ''' </summary>
    Public Sub SetAllStaticStrings()

        Try

            Me.Text = str_frmUserTools_Option_Caption

            btn_Option_STANJE_SKLADISTA.Text = str_frmUserTools_Option_Skladiste_Pregled
            btn_Option_UPIS_PRIMKE.Text = str_frmUserTools_Option_Skladiste_Primke_Upis
            btn_Option_LISTA_PRIMKI.Text = str_frmUserTools_Option_Skladiste_Primke_Lista
            btn_Option_UPIS_IZDATNICE.Text = str_frmUserTools_Option_Skladiste_Izdatnice_Upis
            btn_Option_LISTA_IZDATNICA.Text = str_frmUserTools_Option_Skladiste_Izdatnice_Lista
            btn_Option_UPIS_INVENTURE.Text = str_frmUserTools_Option_Skladiste_Inventure_Upis
            btn_Option_LISTA_INVENTURA.Text = str_frmUserTools_Option_Skladiste_Inventure_Lista
            btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN.Text = str_frmUserTools_Option_Skladiste_Dostupnost

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50250002" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the form background from the skin, then chooses per-button focus behaviour and initial
    ''' styling by program type.
    ''' </summary>
    Public Sub Display_GUI()

        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' When the type is PC, all nine buttons can take focus and start in the lost-focus
            ' style. The GotFocus handler then highlights whichever one becomes focused.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' Radna verzija

                btn_Option_STANJE_SKLADISTA.AcceptsFocus = True
                btn_Option_UPIS_PRIMKE.AcceptsFocus = True
                btn_Option_LISTA_PRIMKI.AcceptsFocus = True
                btn_Option_UPIS_IZDATNICE.AcceptsFocus = True
                btn_Option_LISTA_IZDATNICA.AcceptsFocus = True
                btn_Option_UPIS_INVENTURE.AcceptsFocus = True
                btn_Option_LISTA_INVENTURA.AcceptsFocus = True
                btn_Option_EXIT.AcceptsFocus = True
                btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN.AcceptsFocus = True

                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_STANJE_SKLADISTA)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_UPIS_PRIMKE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_LISTA_PRIMKI)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_UPIS_IZDATNICE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_LISTA_IZDATNICA)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_UPIS_INVENTURE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_LISTA_INVENTURA)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_EXIT)

            Else
                ' Demo, Probna ili Server

                btn_Option_STANJE_SKLADISTA.AcceptsFocus = False
                btn_Option_UPIS_PRIMKE.AcceptsFocus = False
                btn_Option_LISTA_PRIMKI.AcceptsFocus = False
                btn_Option_UPIS_IZDATNICE.AcceptsFocus = False
                btn_Option_LISTA_IZDATNICA.AcceptsFocus = False
                btn_Option_UPIS_INVENTURE.AcceptsFocus = False
                btn_Option_LISTA_INVENTURA.AcceptsFocus = False
                btn_Option_EXIT.AcceptsFocus = False
                btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN.AcceptsFocus = False

                ' For the other program types, focus is turned off and each button gets the same
                ' style that GotFocus applies to a focused button.
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_STANJE_SKLADISTA)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_UPIS_PRIMKE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_LISTA_PRIMKI)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_UPIS_IZDATNICE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_LISTA_IZDATNICA)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_UPIS_INVENTURE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_LISTA_INVENTURA)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_EXIT)

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50250003" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Sets AcceptsFocus to the same values as Display_GUI but without restyling. It can be called
    ''' alone to reapply focus behaviour.
    ''' </summary>
    Public Sub SetAllButtons_ACCEPT_FOCUS()

        Try

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' Radna verzija

                btn_Option_STANJE_SKLADISTA.AcceptsFocus = True
                btn_Option_UPIS_PRIMKE.AcceptsFocus = True
                btn_Option_LISTA_PRIMKI.AcceptsFocus = True
                btn_Option_UPIS_IZDATNICE.AcceptsFocus = True
                btn_Option_LISTA_IZDATNICA.AcceptsFocus = True
                btn_Option_UPIS_INVENTURE.AcceptsFocus = True
                btn_Option_LISTA_INVENTURA.AcceptsFocus = True
                btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN.AcceptsFocus = True
                btn_Option_EXIT.AcceptsFocus = True

            Else
                ' Demo, Probna ili Server

                btn_Option_STANJE_SKLADISTA.AcceptsFocus = False
                btn_Option_UPIS_PRIMKE.AcceptsFocus = False
                btn_Option_LISTA_PRIMKI.AcceptsFocus = False
                btn_Option_UPIS_IZDATNICE.AcceptsFocus = False
                btn_Option_LISTA_IZDATNICA.AcceptsFocus = False
                btn_Option_UPIS_INVENTURE.AcceptsFocus = False
                btn_Option_LISTA_INVENTURA.AcceptsFocus = False
                btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN.AcceptsFocus = False
                btn_Option_EXIT.AcceptsFocus = False

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50250004" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' All nine buttons share this handler. The button is identified only by its Name string, not
    ''' by object reference.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles btn_Option_STANJE_SKLADISTA.Click, _
                                                                                btn_Option_LISTA_PRIMKI.Click, btn_Option_UPIS_PRIMKE.Click, _
                                                                                btn_Option_UPIS_IZDATNICE.Click, btn_Option_LISTA_IZDATNICA.Click, _
                                                                            btn_Option_UPIS_INVENTURE.Click, btn_Option_LISTA_INVENTURA.Click, _
                                                                            btn_Option_EXIT.Click, btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN.Click

        Try

            ' Assumes the sender is an UltraButton. That holds because only the buttons in the
            ' Handles list raise this event.
            Dim chk As Infragistics.Win.Misc.UltraButton = sender

            ' Exit is recognised by the literal name "btn_Option_EXIT". If that button were
            ' renamed in the designer, it would fall into the Else branch and return OK with its
            ' new name as the selection.
            If chk.Name = "btn_Option_EXIT" Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Else
                ' This second cast refers to the same sender object as chk. Sel_Btn_Name is
                ' assigned before DialogResult so the value is ready when ShowDialog returns.
                Dim ultrabut As Infragistics.Win.Misc.UltraButton = sender
                Sel_Btn_Name = ultrabut.Name
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50250005" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Gives the focused button the highlighted style. Together with the LostFocus handler, this
    ''' keeps exactly the focused button highlighted as the user tabs through the buttons.
    ''' </summary>
    Private Sub UltraButton_ALL_GotFocus(sender As Object, e As EventArgs) Handles btn_Option_EXIT.GotFocus, _
                                                                    btn_Option_STANJE_SKLADISTA.GotFocus, _
                                                                    btn_Option_LISTA_PRIMKI.GotFocus, btn_Option_UPIS_PRIMKE.GotFocus, _
                                                                     btn_Option_UPIS_IZDATNICE.GotFocus, btn_Option_LISTA_IZDATNICA.GotFocus, _
                                                                     btn_Option_UPIS_INVENTURE.GotFocus, btn_Option_LISTA_INVENTURA.GotFocus, _
                                                                    btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN.GotFocus

        Try
            Dim chk As Infragistics.Win.Misc.UltraButton = sender
            SET_GUI_FORMS_ULTRA_BUTTON(chk)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50250006" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Returns a button that loses focus to the lost-focus style that Display_GUI applied at start
    ''' in the PC program type.
    ''' </summary>
    Private Sub UltraButton_ALL_LostFocus(sender As Object, e As EventArgs) Handles btn_Option_EXIT.LostFocus, _
                                                                btn_Option_STANJE_SKLADISTA.LostFocus, _
                                                                btn_Option_LISTA_PRIMKI.LostFocus, btn_Option_UPIS_PRIMKE.LostFocus, _
                                                                 btn_Option_UPIS_IZDATNICE.LostFocus, btn_Option_LISTA_IZDATNICA.LostFocus, _
                                                                 btn_Option_UPIS_INVENTURE.LostFocus, btn_Option_LISTA_INVENTURA.LostFocus, _
                                                                        btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN.LostFocus

        Try
            Dim chk As Infragistics.Win.Misc.UltraButton = sender
            ' Errors from the styling routine are logged here, so a failed restyle leaves the
            ' button in its previous look instead of stopping focus movement.
            SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(chk)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50250007" & vbNewLine & ex.ToString)
        End Try

    End Sub

End Class
