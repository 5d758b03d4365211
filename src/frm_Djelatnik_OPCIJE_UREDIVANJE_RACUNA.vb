''' <summary>
''' Shows a set of option buttons and reports the user's choice to the caller through DialogResult
''' and Sel_Btn_Name. The constructor builds the controls, then applies colours and focus behaviour,
''' then sets the captions. A single Click handler serves every button: the exit button and the
''' Escape key give Cancel, and any other button stores its control name and gives OK. Whether
''' buttons accept focus depends on the licensed program type, and the GotFocus and LostFocus
''' handlers swap a button between its focused and unfocused look. Every method catches its own
''' exceptions and logs them with a distinct numeric code instead of rethrowing.
''' </summary>
Public Class frm_Djelatnik_OPCIJE_UREDIVANJE_RACUNA

    ''' <summary>
    ''' Name of the clicked option control, for example "btn_Option_STORNIRANJE". It is only written
    ''' on a non-exit click, so it stays Nothing on Cancel and is meaningful only when DialogResult
    ''' is OK.
    ''' </summary>
    Public Sel_Btn_Name As String

    Public Sub New()

        Try

            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Call Display_GUI()

            ' Captions are set after Display_GUI, so styling never sees the button text.
            Call SetAllStaticStrings()
            ' This repeats the AcceptsFocus settings already made in Display_GUI, using the same
            ' program-type test.
            Call SetAllButtons_ACCEPT_FOCUS()

        Catch ex As Exception
            ' A failure here is logged and swallowed, so the form can still open partly
            ' initialised.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("55420000" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Private Sub frm_Djelatnik_OPCIJE_UREDIVANJE_RACUNA_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode

                Case Keys.Escape

                    ' When the form is shown with ShowDialog, setting DialogResult closes it, so
                    ' Escape acts like the exit button.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("55420001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try


            Me.Text = "Blue POS"

            btn_Option_STORNIRANJE.Text = str_frmUserTools_Option_RACUN_STORNIRANJE
            btn_Option_IZMJENA_PLACANJA.Text = str_frmUserTools_Option_RACUN_IZMJENA_PLACANJA
            ' The caption strings are shared globals read at construction, so later changes to
            ' them do not reach an open form.
            btn_Option_SLANJE_ERACUN.Text = str_frmUserTools_Option_RACUN_SLANJE_RACUNA
            btn_Option_UCITAVANJE_STORNO_RACUNA.Text = str_frmUserTools_Option_UCITAVANJE_STORNO_RACUNA

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("55420002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Display_GUI()
        Try


            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' In the PC type, buttons take focus and start in the unfocused style. Otherwise they
            ' never take focus and keep the plain button style.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                Me.btn_Option_STORNIRANJE.AcceptsFocus = True
                Me.btn_Option_IZMJENA_PLACANJA.AcceptsFocus = True
                Me.btn_Option_SLANJE_ERACUN.AcceptsFocus = True
                Me.btn_Option_UCITAVANJE_STORNO_RACUNA.AcceptsFocus = True
                Me.btn_Option_EXIT.AcceptsFocus = True

                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_STORNIRANJE)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_IZMJENA_PLACANJA)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_SLANJE_ERACUN)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_UCITAVANJE_STORNO_RACUNA)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_EXIT)

            Else

                Me.btn_Option_STORNIRANJE.AcceptsFocus = False
                Me.btn_Option_IZMJENA_PLACANJA.AcceptsFocus = False
                Me.btn_Option_SLANJE_ERACUN.AcceptsFocus = False
                Me.btn_Option_UCITAVANJE_STORNO_RACUNA.AcceptsFocus = False
                Me.btn_Option_EXIT.AcceptsFocus = False

                Call SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_STORNIRANJE)
                Call SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_IZMJENA_PLACANJA)
                Call SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_SLANJE_ERACUN)
                Call SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_UCITAVANJE_STORNO_RACUNA)
                Call SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_EXIT)

            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("55420003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllButtons_ACCEPT_FOCUS()
        Try

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                Me.btn_Option_STORNIRANJE.AcceptsFocus = True
                Me.btn_Option_IZMJENA_PLACANJA.AcceptsFocus = True
                Me.btn_Option_SLANJE_ERACUN.AcceptsFocus = True
                Me.btn_Option_UCITAVANJE_STORNO_RACUNA.AcceptsFocus = True
                Me.btn_Option_EXIT.AcceptsFocus = True

            Else

                Me.btn_Option_STORNIRANJE.AcceptsFocus = False
                Me.btn_Option_IZMJENA_PLACANJA.AcceptsFocus = False
                Me.btn_Option_SLANJE_ERACUN.AcceptsFocus = False
                Me.btn_Option_UCITAVANJE_STORNO_RACUNA.AcceptsFocus = False
                Me.btn_Option_EXIT.AcceptsFocus = False

            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("55420004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This is the one click path for all five buttons, and the chosen button is identified by its
    ''' control Name rather than by the sender reference.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As System.Object, e As System.EventArgs) Handles _
             btn_Option_STORNIRANJE.Click, btn_Option_IZMJENA_PLACANJA.Click,
             btn_Option_SLANJE_ERACUN.Click, btn_Option_EXIT.Click,
             btn_Option_UCITAVANJE_STORNO_RACUNA.Click

        Try

            Dim l_Btn As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            ' The name string must match the designer name exactly; if the exit button is renamed,
            ' it would fall into the OK branch.
            If l_Btn.Name = "btn_Option_EXIT" Then

                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            Else

                Dim b_Button As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
                ' This is set before DialogResult, so the value is ready when the dialog closes
                ' and the caller reads it.
                Sel_Btn_Name = b_Button.Name

                Me.DialogResult = Windows.Forms.DialogResult.OK

            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("55420005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_GotFocus(sender As System.Object, e As System.EventArgs) _
    Handles btn_Option_STORNIRANJE.GotFocus, btn_Option_IZMJENA_PLACANJA.GotFocus,
             btn_Option_SLANJE_ERACUN.GotFocus, btn_Option_EXIT.GotFocus,
             btn_Option_UCITAVANJE_STORNO_RACUNA.GotFocus

        Try

            Dim b_Button As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            ' The focused button takes the normal style, the same one used when buttons cannot
            ' take focus.
            Call SET_GUI_FORMS_ULTRA_BUTTON(b_Button)

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("55420006" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_ALL_LostFocus(sender As System.Object, e As System.EventArgs) _
    Handles btn_Option_STORNIRANJE.LostFocus, btn_Option_IZMJENA_PLACANJA.LostFocus,
             btn_Option_SLANJE_ERACUN.LostFocus, btn_Option_EXIT.LostFocus,
             btn_Option_UCITAVANJE_STORNO_RACUNA.LostFocus

        Try

            Dim b_Button As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            ' Leaving a button restores the unfocused style set up in Display_GUI, so only the
            ' focused button looks active.
            Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(b_Button)

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("55420007" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
