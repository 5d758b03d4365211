''' <summary>
''' A modal menu for picking one of eight reports, or leaving without a choice. The constructor
''' builds the controls, applies the skin colour and button look, and sets captions from
''' mod_LANGUAGE. If the program type is PC, the buttons take focus and swap between two looks as
''' focus moves; otherwise they never take focus and keep one look. A report button stores its
''' control name in Sel_Btn_Name and sets DialogResult to OK. The exit button or Escape sets Cancel.
''' Each method catches its own exceptions, logs them under its own code and returns, so a failure
''' never reaches the caller.
''' </summary>
Public Class frm_Djelatnik_OPCIJE_IZVJESTAJI


    ''' <summary>
    ''' Set only when a report button is clicked, to that button's Name, for example
    ''' "btn_Option_KNJIGA_DNEVNIH_PROMETA". On Cancel it keeps its earlier value, which is Nothing
    ''' for a new form, so callers must check DialogResult before reading it.
    ''' </summary>
    Public Sel_Btn_Name As String

    ''' <summary>
    ''' InitializeComponent must run first because the three setup calls use the button fields it
    ''' creates. Display_GUI and SetAllButtons_ACCEPT_FOCUS both set AcceptsFocus from the same
    ''' condition, so running both gives the same result as running one.
    ''' </summary>
    Public Sub New()

        Try

            InitializeComponent()

            Display_GUI()
            SetAllStaticStrings()
            SetAllButtons_ACCEPT_FOCUS()

        Catch ex As Exception
            ' If a setup call throws, the steps after it are skipped and the form still opens,
            ' possibly without captions or styling.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230000" & vbNewLine & ex.ToString)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Escape ends the dialog the same way as the exit button; every other key is ignored.
    ''' </summary>
    Private Sub frm_Djelatnik_Opcije_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode

                Case Keys.Escape

                    DialogResult = Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230001" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Only the eight report buttons and the form caption are translated; btn_Option_EXIT keeps the
    ''' text set in the designer.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.str_frmUserTools_Option_Caption
            btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.Text = mod_LANGUAGE.str_frmUserTools_Option_DayUserFinance
            btn_Option_DNEVNI_FIN_IZVJESTAJ.Text = mod_LANGUAGE.str_frmUserTools_Option_DayFinanceAccount
            btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.Text = mod_LANGUAGE.str_frmUserTools_Option_DayIzvjNapojniceDjelatnik
            btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.Text = mod_LANGUAGE.str_frmUserTools_Option_DayIzvjNapojnice
            btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.Text = mod_LANGUAGE.str_frmUserTools_Option_DayIzvjPrometNapojniceDjelatnik
            btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.Text = mod_LANGUAGE.str_frmUserTools_Option_DayIzvjPrometNapojnice
            btn_Option_KNJIGA_DNEVNIH_PROMETA.Text = mod_LANGUAGE.str_frmUserTools_Option_DayTrafficByDays
            btn_Option_DNEVNA_PRODAJA_ARTIKALA.Text = mod_LANGUAGE.str_frmUserTools_Option_DnevnaProdajaArtikala

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230002" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sets the look and focus behaviour that the GotFocus and LostFocus handlers later change.
    ''' </summary>
    Public Sub Display_GUI()
        Try

            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor

            ' In PC mode every button starts with the lost-focus look; the GotFocus handler then
            ' marks whichever button receives focus.
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then

                btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.AcceptsFocus = True
                btn_Option_DNEVNI_FIN_IZVJESTAJ.AcceptsFocus = True
                btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.AcceptsFocus = True
                btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.AcceptsFocus = True
                btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.AcceptsFocus = True
                btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.AcceptsFocus = True
                btn_Option_KNJIGA_DNEVNIH_PROMETA.AcceptsFocus = True
                btn_Option_DNEVNA_PRODAJA_ARTIKALA.AcceptsFocus = True
                btn_Option_EXIT.AcceptsFocus = True

                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_DNEVNI_FIN_IZVJESTAJ)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_KNJIGA_DNEVNIH_PROMETA)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_DNEVNA_PRODAJA_ARTIKALA)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_EXIT)

            Else

                ' Outside PC mode the buttons cannot take focus and get the look that the GotFocus
                ' handler would otherwise give a focused button.
                btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.AcceptsFocus = False
                btn_Option_DNEVNI_FIN_IZVJESTAJ.AcceptsFocus = False
                btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.AcceptsFocus = False
                btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.AcceptsFocus = False
                btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.AcceptsFocus = False
                btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.AcceptsFocus = False
                btn_Option_KNJIGA_DNEVNIH_PROMETA.AcceptsFocus = False
                btn_Option_DNEVNA_PRODAJA_ARTIKALA.AcceptsFocus = False
                btn_Option_EXIT.AcceptsFocus = False

                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_DNEVNI_FIN_IZVJESTAJ)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_KNJIGA_DNEVNIH_PROMETA)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_DNEVNA_PRODAJA_ARTIKALA)
                mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_EXIT)

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230003" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sets AcceptsFocus under the same condition as Display_GUI but without restyling, so it can
    ''' be called on its own. If a button is added, it must be added in both methods and in the
    ''' Handles lists below.
    ''' </summary>
    Public Sub SetAllButtons_ACCEPT_FOCUS()
        Try
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then

                btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.AcceptsFocus = True
                btn_Option_DNEVNI_FIN_IZVJESTAJ.AcceptsFocus = True
                btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.AcceptsFocus = True
                btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.AcceptsFocus = True
                btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.AcceptsFocus = True
                btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.AcceptsFocus = True
                btn_Option_KNJIGA_DNEVNIH_PROMETA.AcceptsFocus = True
                btn_Option_DNEVNA_PRODAJA_ARTIKALA.AcceptsFocus = True
                btn_Option_EXIT.AcceptsFocus = True

            Else

                btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.AcceptsFocus = False
                btn_Option_DNEVNI_FIN_IZVJESTAJ.AcceptsFocus = False
                btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.AcceptsFocus = False
                btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.AcceptsFocus = False
                btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.AcceptsFocus = False
                btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.AcceptsFocus = False
                btn_Option_KNJIGA_DNEVNIH_PROMETA.AcceptsFocus = False
                btn_Option_DNEVNA_PRODAJA_ARTIKALA.AcceptsFocus = False
                btn_Option_EXIT.AcceptsFocus = False

            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230004" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all nine buttons and tells them apart only by sender.Name.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Option_EXIT.Click, btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.Click, btn_Option_DNEVNI_FIN_IZVJESTAJ.Click, btn_Option_KNJIGA_DNEVNIH_PROMETA.Click,
        btn_Option_DNEVNA_PRODAJA_ARTIKALA.Click, btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.Click, btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.Click, btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.Click,
        btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.Click
        Try

            ' The direct cast works because every control in the Handles list is an UltraButton;
            ' attaching another control type would throw here, and the error would be logged.
            Dim Ultra_BTN_OBJ As Infragistics.Win.Misc.UltraButton = sender

            ' Exit is detected by its control name as a string, so renaming that button in the
            ' designer would make it count as a report choice and return OK.
            If Ultra_BTN_OBJ.Name = "btn_Option_EXIT" Then

                DialogResult = Windows.Forms.DialogResult.Cancel

            Else

                Dim Ultra_BTN_OBJ_ACCEPT As Infragistics.Win.Misc.UltraButton = sender
                ' The name is stored before DialogResult is set, because setting DialogResult on a
                ' modal form closes it, and the caller reads Sel_Btn_Name afterwards.
                Sel_Btn_Name = Ultra_BTN_OBJ_ACCEPT.Name
                DialogResult = Windows.Forms.DialogResult.OK

            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230005" & vbNewLine & ex.ToString)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Paired with the LostFocus handler: the button receiving focus gets the
    ''' SET_GUI_FORMS_ULTRA_BUTTON look, so in PC mode the focused button stands out from the
    ''' others.
    ''' </summary>
    Private Sub UltraButton_ALL_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Option_EXIT.GotFocus, btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.GotFocus, btn_Option_DNEVNI_FIN_IZVJESTAJ.GotFocus, btn_Option_KNJIGA_DNEVNIH_PROMETA.GotFocus,
        btn_Option_DNEVNA_PRODAJA_ARTIKALA.GotFocus, btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.GotFocus, btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.GotFocus, btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.GotFocus,
        btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.GotFocus
        Try

            Dim Ultra_BTN_OBJ As Infragistics.Win.Misc.UltraButton = sender
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Ultra_BTN_OBJ)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230006" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Returns the button losing focus to the look it was given at startup in PC mode, so only one
    ''' button at a time shows the focused look.
    ''' </summary>
    Private Sub UltraButton_ALL_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Option_EXIT.LostFocus, btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.LostFocus, btn_Option_DNEVNI_FIN_IZVJESTAJ.LostFocus, btn_Option_KNJIGA_DNEVNIH_PROMETA.LostFocus,
        btn_Option_DNEVNA_PRODAJA_ARTIKALA.LostFocus, btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.LostFocus, btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.LostFocus, btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.LostFocus,
        btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.LostFocus
        Try

            Dim Ultra_BTN_OBJ As Infragistics.Win.Misc.UltraButton = sender
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Ultra_BTN_OBJ)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230007" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub

End Class
