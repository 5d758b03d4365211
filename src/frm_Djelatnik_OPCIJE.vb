' Shows a modal menu of option buttons and reports which one was picked. Clicking an option stores
' that button's control name in Sel_Btn_Name and closes the dialog with OK. The exit button or the
' Escape key closes it with Cancel. The constructor sets colours and button styles, then the
' captions, then whether the buttons can take focus; the last step depends on whether the licence
' program type is PC. Each method catches its own exceptions and writes them to the error log
' under a distinct numeric code, so failures never reach the caller.
Imports Infragistics.Win

Public Class frm_Djelatnik_OPCIJE

    ''' <summary>
    ''' Set only when an option other than exit is clicked, so the caller should read it only after
    ''' an OK result; on Cancel it keeps its earlier value, which is Nothing on a new form.
    ''' </summary>
    Public Sel_Btn_Name As String

    Public Sub New()

        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Call Display_GUI()
            Call SetAllStaticStrings()
            ' Writes the same AcceptsFocus values Display_GUI already set, so the flags end
            ' identical; this method can also be called alone later to restore them.
            Call SetAllButtons_ACCEPT_FOCUS()

        Catch ex As Exception
            ' If anything here throws, the form is still created but may be only partly styled or
            ' captioned; the code 50210000 marks the constructor in the log.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50210000" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub frm_Djelatnik_Opcije_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Setting DialogResult on a form shown modally closes it, so Escape acts like
                    ' the exit button.
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50210001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' Captions come from shared string variables, so changing the visible text means
            ' changing those variables, not this form.
            Me.Text = str_frmUserTools_Option_Caption

            btn_Option_IZVJESTAJI.Text = str_frmUserTools_Option_Izvjestaji
            btn_Option_UREDIVANJE_RACUNA.Text = str_frmUserTools_Option_UredivanjeRacuna
            btn_Option_SKLADISTE.Text = str_frmUserTools_Option_Skladiste
            btn_Option_NAPOJNICE.Text = str_frmUserTools_Option_Napojnice
            btn_Option_PONUDE.Text = str_frmUserTools_Option_Ponude
            btn_Option_OPCIJE_DODATNE.Text = str_frmUserTools_Option_DodatneOpcije
            btn_Option_KALKULATOR.Text = str_frmUserTools_Option_Kalkulator

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50210002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' For PC, every button can take focus and starts in the lost-focus style; the GotFocus
            ' and LostFocus handlers then switch styles as focus moves. For other types, buttons
            ' cannot take focus, so those handlers do not run and every button keeps the plain
            ' style set below.
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                btn_Option_IZVJESTAJI.AcceptsFocus = True
                btn_Option_UREDIVANJE_RACUNA.AcceptsFocus = True
                btn_Option_SKLADISTE.AcceptsFocus = True
                btn_Option_NAPOJNICE.AcceptsFocus = True
                btn_Option_PONUDE.AcceptsFocus = True
                btn_Option_OPCIJE_DODATNE.AcceptsFocus = True
                btn_Option_KALKULATOR.AcceptsFocus = True
                btn_Option_EXIT.AcceptsFocus = True

                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_IZVJESTAJI)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_UREDIVANJE_RACUNA)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_SKLADISTE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_NAPOJNICE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_PONUDE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_OPCIJE_DODATNE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_KALKULATOR)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_EXIT)

            Else
                btn_Option_IZVJESTAJI.AcceptsFocus = False
                btn_Option_UREDIVANJE_RACUNA.AcceptsFocus = False
                btn_Option_SKLADISTE.AcceptsFocus = False
                btn_Option_NAPOJNICE.AcceptsFocus = False
                btn_Option_PONUDE.AcceptsFocus = False
                btn_Option_OPCIJE_DODATNE.AcceptsFocus = False
                btn_Option_KALKULATOR.AcceptsFocus = False
                btn_Option_EXIT.AcceptsFocus = False

                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_IZVJESTAJI)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_UREDIVANJE_RACUNA)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_SKLADISTE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_NAPOJNICE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_PONUDE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_OPCIJE_DODATNE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_KALKULATOR)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_EXIT)
            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50210003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllButtons_ACCEPT_FOCUS()
        Try
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                btn_Option_IZVJESTAJI.AcceptsFocus = True
                btn_Option_UREDIVANJE_RACUNA.AcceptsFocus = True
                btn_Option_SKLADISTE.AcceptsFocus = True
                btn_Option_NAPOJNICE.AcceptsFocus = True
                btn_Option_PONUDE.AcceptsFocus = True
                btn_Option_OPCIJE_DODATNE.AcceptsFocus = True
                btn_Option_KALKULATOR.AcceptsFocus = True
                btn_Option_EXIT.AcceptsFocus = True
            Else
                btn_Option_IZVJESTAJI.AcceptsFocus = False
                btn_Option_UREDIVANJE_RACUNA.AcceptsFocus = False
                btn_Option_SKLADISTE.AcceptsFocus = False
                btn_Option_NAPOJNICE.AcceptsFocus = False
                btn_Option_PONUDE.AcceptsFocus = False
                btn_Option_OPCIJE_DODATNE.AcceptsFocus = False
                btn_Option_KALKULATOR.AcceptsFocus = False
                btn_Option_EXIT.AcceptsFocus = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50210004" & vbNewLine & ex.ToString)
        End Try
    End Sub


#Region "GUI_FUNCTION_UltraButton_ALL"

    ''' <summary>
    ''' One handler serves all eight buttons, so adding a button means adding its Click event to
    ''' this list.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btn_Option_SKLADISTE.Click, _
                btn_Option_UREDIVANJE_RACUNA.Click, _
                btn_Option_PONUDE.Click, _
                btn_Option_KALKULATOR.Click, _
                btn_Option_IZVJESTAJI.Click, _
                btn_Option_EXIT.Click, _
                btn_Option_OPCIJE_DODATNE.Click, _
                btn_Option_NAPOJNICE.Click

        Try
            Dim localBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' Exit is detected by its control name string, so renaming that control in the
            ' designer changes this check.
            If (localBtn.Name = "btn_Option_EXIT") Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Exit Sub
            End If

            localBtn = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' The caller tells the options apart by control name; for example, clicking
            ' btn_Option_SKLADISTE yields Sel_Btn_Name = "btn_Option_SKLADISTE" with DialogResult
            ' OK.
            Sel_Btn_Name = localBtn.Name
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50210005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btn_Option_SKLADISTE.GotFocus, _
                btn_Option_UREDIVANJE_RACUNA.GotFocus, _
                btn_Option_PONUDE.GotFocus, _
                btn_Option_KALKULATOR.GotFocus, _
                btn_Option_IZVJESTAJI.GotFocus, _
                btn_Option_EXIT.GotFocus, _
                btn_Option_OPCIJE_DODATNE.GotFocus, _
                btn_Option_NAPOJNICE.GotFocus
        Try
            Dim localBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' A button that gains focus gets the plain style, while the others keep the lost-focus
            ' style, so in PC mode the plain look marks the focused button.
            SET_GUI_FORMS_ULTRA_BUTTON(localBtn)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50210006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btn_Option_SKLADISTE.LostFocus, _
                btn_Option_UREDIVANJE_RACUNA.LostFocus, _
                btn_Option_PONUDE.LostFocus, _
                btn_Option_KALKULATOR.LostFocus, _
                btn_Option_IZVJESTAJI.LostFocus, _
                btn_Option_EXIT.LostFocus, _
                btn_Option_OPCIJE_DODATNE.LostFocus, _
                btn_Option_NAPOJNICE.LostFocus

        Try
            Dim localBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' Restores the lost-focus style set at startup in PC mode, so only one button at a
            ' time shows the focused look.
            SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(localBtn)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50210007" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


End Class
