''' <summary>
''' A modal menu offering six closing-report options plus an exit button, returning the user's
''' choice to the caller through DialogResult and Sel_Btn_Name. The constructor builds the controls,
''' applies the skin and the focus behaviour for the licensed program type, then sets the localized
''' captions. Any option click stores the button's name and returns OK, while exit or Escape returns
''' Cancel. On PC builds the focus handlers switch a button between its regular style and its
''' lost-focus style, so only the focused button shows the regular look. Every method catches its
''' own exceptions and logs them under a distinct numeric code instead of rethrowing.
''' </summary>
Public Class frm_Djelatnik_OPCIJE_ZAKLJUCAK

    ''' <summary>
    ''' Name of the clicked option button, assigned only on the OK path; Escape and exit leave it
    ''' unchanged, so it is meaningful only when DialogResult is OK.
    ''' </summary>
    Public Sel_Btn_Name As String

    Public Sub New()
        ' InitializeComponent must run first because every later step reads or restyles the
        ' designer-created buttons.
        Try
            InitializeComponent()

            Display_GUI()

            'lang
            SetAllStaticStrings()

            SetAllButtons_ACCEPT_FOCUS()

        Catch ex As Exception
            ' A failure in any step is logged here and not rethrown, so the caller still receives
            ' the form, possibly partly styled or without captions.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50260000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Djelatnik_Opcije_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try

            ' Only Escape is acted on; like the exit button it returns Cancel without touching
            ' Sel_Btn_Name.
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Case Else

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50260001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Captions are read from shared string variables, so the displayed language depends on
    ''' whatever values they hold when the form is built.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            'caption
            Me.Text = str_frmUserTools_Option_Caption
            'lang
            btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.Text = str_frmUserTools_Zakljucak_NacinPlacanja
            btn_Option_ZAKLJUCAK_PARAGON.Text = str_frmUserTools_Option_Fisk_ZakljucakParagonracuna
            btn_Option_ZAKLJUCAK_GOTOVINA.Text = str_frmUserTools_Option_ZakljucakGotovina
            btn_Option_ZAKLJUCAK_KARTICA.Text = str_frmUserTools_Option_ZakljucakKartica
            btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.Text = str_frmUserTools_Option_Zakljucak_VisePlacanja
            btn_Option_ZAKLJUCAK_PONUDA.Text = str_frmUserTools_Option_Fisk_ZakljucakPonude

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50260002" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub Display_GUI()
        Try

            ' The background colour comes from the shared skin object, keeping this dialog
            ' consistent with the other skinned forms.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' On PC builds the buttons can take focus and all start in the lost-focus style, so
            ' the GotFocus and LostFocus handlers can mark the one with focus. Other program types
            ' set the buttons not to take focus and draw each once in the regular style.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.AcceptsFocus = True
                btn_Option_ZAKLJUCAK_PARAGON.AcceptsFocus = True
                btn_Option_ZAKLJUCAK_GOTOVINA.AcceptsFocus = True
                btn_Option_ZAKLJUCAK_KARTICA.AcceptsFocus = True
                btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.AcceptsFocus = True
                btn_Option_ZAKLJUCAK_PONUDA.AcceptsFocus = True
                btn_Option_EXIT.AcceptsFocus = True

                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_ZAKLJUCAK_PARAGON)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_ZAKLJUCAK_GOTOVINA)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_ZAKLJUCAK_KARTICA)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_ZAKLJUCAK_PONUDA)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_EXIT)

            Else
                btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.AcceptsFocus = False
                btn_Option_ZAKLJUCAK_PARAGON.AcceptsFocus = False
                btn_Option_ZAKLJUCAK_GOTOVINA.AcceptsFocus = False
                btn_Option_ZAKLJUCAK_KARTICA.AcceptsFocus = False
                btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.AcceptsFocus = False
                btn_Option_ZAKLJUCAK_PONUDA.AcceptsFocus = False
                btn_Option_EXIT.AcceptsFocus = False

                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_ZAKLJUCAK_VRSTE_PLACANJA)
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_ZAKLJUCAK_PARAGON)
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_ZAKLJUCAK_GOTOVINA)
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_ZAKLJUCAK_KARTICA)
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA)
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_ZAKLJUCAK_PONUDA)
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_EXIT)
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50260003" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Repeats the same program-type test as Display_GUI and sets only AcceptsFocus, leaving the
    ''' button styles as they are.
    ''' </summary>
    Public Sub SetAllButtons_ACCEPT_FOCUS()
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.AcceptsFocus = True
                btn_Option_ZAKLJUCAK_PARAGON.AcceptsFocus = True
                btn_Option_ZAKLJUCAK_GOTOVINA.AcceptsFocus = True
                btn_Option_ZAKLJUCAK_KARTICA.AcceptsFocus = True
                btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.AcceptsFocus = True
                btn_Option_ZAKLJUCAK_PONUDA.AcceptsFocus = True
                btn_Option_EXIT.AcceptsFocus = True
            Else
                btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.AcceptsFocus = False
                btn_Option_ZAKLJUCAK_PARAGON.AcceptsFocus = False
                btn_Option_ZAKLJUCAK_GOTOVINA.AcceptsFocus = False
                btn_Option_ZAKLJUCAK_KARTICA.AcceptsFocus = False
                btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.AcceptsFocus = False
                btn_Option_ZAKLJUCAK_PONUDA.AcceptsFocus = False
                btn_Option_EXIT.AcceptsFocus = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50260004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.Click,
        btn_Option_EXIT.Click, btn_Option_ZAKLJUCAK_PARAGON.Click, btn_Option_ZAKLJUCAK_PONUDA.Click,
        btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.Click, btn_Option_ZAKLJUCAK_KARTICA.Click, btn_Option_ZAKLJUCAK_GOTOVINA.Click
        Try
            Dim Sel_btn As Infragistics.Win.Misc.UltraButton
            ' Each event wired to this handler comes from an UltraButton, so assigning sender to
            ' this type succeeds without an explicit cast.
            Sel_btn = sender
            ' The exit button is recognized by its control Name string, so renaming it in the
            ' designer would send it down the OK path.
            If Sel_btn.Name = "btn_Option_EXIT" Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Else
                Dim btn As Infragistics.Win.Misc.UltraButton = sender
                ' For example, clicking the cash button stores "btn_Option_ZAKLJUCAK_GOTOVINA" and
                ' returns OK, and the caller branches on that name.
                Sel_Btn_Name = btn.Name
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50260005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_GotFocus(sender As Object, e As EventArgs) Handles btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.GotFocus,
        btn_Option_EXIT.GotFocus, btn_Option_ZAKLJUCAK_PARAGON.GotFocus, btn_Option_ZAKLJUCAK_PONUDA.GotFocus,
        btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.GotFocus, btn_Option_ZAKLJUCAK_KARTICA.GotFocus, btn_Option_ZAKLJUCAK_GOTOVINA.GotFocus
        Try
            Dim btn As Infragistics.Win.Misc.UltraButton
            btn = sender

            ' Gaining focus applies the regular style, the same one non-PC builds show on every
            ' button.
            SET_GUI_FORMS_ULTRA_BUTTON(btn)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50260006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_LostFocus(sender As Object, e As EventArgs) Handles btn_Option_ZAKLJUCAK_VRSTE_PLACANJA.LostFocus,
        btn_Option_EXIT.LostFocus, btn_Option_ZAKLJUCAK_PARAGON.LostFocus, btn_Option_ZAKLJUCAK_PONUDA.LostFocus,
        btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA.LostFocus, btn_Option_ZAKLJUCAK_KARTICA.LostFocus, btn_Option_ZAKLJUCAK_GOTOVINA.LostFocus
        Try
            Dim btn As Infragistics.Win.Misc.UltraButton
            btn = sender

            ' Losing focus returns the button to the lost-focus style that Display_GUI gave all
            ' buttons on PC builds.
            SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50260007" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
