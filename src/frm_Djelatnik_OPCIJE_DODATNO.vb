' Shows a modal menu of nine option buttons plus an exit button. The constructor builds the
' controls, styles them according to the licensed program type, sets their captions and decides
' whether they can take focus. Clicking an option stores that button's Name in Sel_Btn_Name and
' closes the dialog with OK, while the exit button or Escape closes it with Cancel, so a caller
' should read Sel_Btn_Name only after an OK result. Every method catches its own exceptions and
' logs them with a distinct numeric code rather than passing them to the caller.
Imports Infragistics.Win

Public Class frm_Djelatnik_OPCIJE_DODATNO

    ''' <summary>
    ''' Holds the Name of the option button that was clicked. It stays Nothing until a click, and
    ''' nothing here resets it, so it is only meaningful when the dialog returns OK.
    ''' </summary>
    Public Sel_Btn_Name As String

    Public Sub New()

        MyBase.New()

        Try

            InitializeComponent()
            ' InitializeComponent must run first because the following calls touch its controls.
            ' If it throws, the outer Catch skips all three calls and leaves the form unstyled and
            ' uncaptioned.
            Display_GUI()
            SetAllStaticStrings()
            ' Repeats the AcceptsFocus settings already made in Display_GUI. For the same program
            ' type it gives the same result.
            SetAllButtons_ACCEPT_FOCUS()

        Catch ex As Exception
            mod_log_ErrorFileWrite("55420000" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Only Escape is handled. Setting DialogResult on a form shown with ShowDialog closes it,
    ''' giving the same Cancel outcome as the exit button.
    ''' </summary>
    Private Sub frm_Djelatnik_Opcije_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            Dim eKeyCode As Keys = e.KeyCode

            Select Case eKeyCode

                Case Keys.Escape

                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("55420001" & vbCrLf & ex.ToString)
        End Try

    End Sub

    Public Sub SetAllStaticStrings()

        Try

            ' Captions come from shared string variables rather than the designer, so changing the
            ' wording means changing those variables. The exit button gets no caption here and
            ' keeps its designer text.
            Me.Text = str_frmUserTools_Option_Caption
            Me.btn_Option_STATUS_FISKALIZACIJE.Text = str_frmUserTools_Option_Fisk_Status
            Me.btn_Option_NAKNADNA_FISKALIZACIJA.Text = str_frmUserTools_Option_Fisk_Naknadna
            Me.btn_Option_KALENDAR.Text = str_frmUserTools_Option_Kalendar
            Me.btn_Option_TVRTKE.Text = str_frmUserTools_Option_Lista_Tvrtki
            Me.btn_Option_OSOBE.Text = str_frmUserTools_Option_Lista_Osoba
            Me.btn_Option_ARTIKLI.Text = str_frmUserTools_Option_Lista_Artikala
            Me.btn_Option_CJENIK.Text = str_frmUserTools_Option_Cjenik
            Me.btn_Option_DNEVNI_POLOG.Text = str_frmUserTools_Option_Dnevni_Polozi
            Me.btn_Option_O_PROGRAMU.Text = str_frmUserTools_Option_About

        Catch ex As Exception
            mod_log_ErrorFileWrite("55420002" & vbCrLf & ex.ToString)
        End Try

    End Sub

    Public Sub Display_GUI()

        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' In PC mode every button can take focus and starts in the lost-focus style, and the
            ' GotFocus handler later swaps the focused one to the normal style as a highlight. In
            ' any other mode no button accepts focus, so the focus handlers never swap styles and
            ' all buttons keep the normal style.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                btn_Option_STATUS_FISKALIZACIJE.AcceptsFocus = True
                btn_Option_NAKNADNA_FISKALIZACIJA.AcceptsFocus = True
                btn_Option_KALENDAR.AcceptsFocus = True
                btn_Option_TVRTKE.AcceptsFocus = True
                btn_Option_OSOBE.AcceptsFocus = True
                btn_Option_ARTIKLI.AcceptsFocus = True
                btn_Option_CJENIK.AcceptsFocus = True
                btn_Option_DNEVNI_POLOG.AcceptsFocus = True
                btn_Option_O_PROGRAMU.AcceptsFocus = True
                btn_Option_EXIT.AcceptsFocus = True

                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_STATUS_FISKALIZACIJE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_NAKNADNA_FISKALIZACIJA)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_KALENDAR)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_TVRTKE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_OSOBE)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_ARTIKLI)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_CJENIK)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_DNEVNI_POLOG)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_O_PROGRAMU)
                SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(btn_Option_EXIT)

            Else

                btn_Option_STATUS_FISKALIZACIJE.AcceptsFocus = False
                btn_Option_NAKNADNA_FISKALIZACIJA.AcceptsFocus = False
                btn_Option_KALENDAR.AcceptsFocus = False
                btn_Option_TVRTKE.AcceptsFocus = False
                btn_Option_OSOBE.AcceptsFocus = False
                btn_Option_ARTIKLI.AcceptsFocus = False
                btn_Option_CJENIK.AcceptsFocus = False
                btn_Option_DNEVNI_POLOG.AcceptsFocus = False
                btn_Option_O_PROGRAMU.AcceptsFocus = False
                btn_Option_EXIT.AcceptsFocus = False

                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_STATUS_FISKALIZACIJE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_NAKNADNA_FISKALIZACIJA)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_KALENDAR)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_TVRTKE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_OSOBE)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_ARTIKLI)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_CJENIK)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_DNEVNI_POLOG)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_O_PROGRAMU)
                SET_GUI_FORMS_ULTRA_BUTTON(btn_Option_EXIT)

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("55420003" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Touches only AcceptsFocus, not button styling. Calling it again after the program type
    ''' changes therefore leaves the styling from Display_GUI out of step.
    ''' </summary>
    Public Sub SetAllButtons_ACCEPT_FOCUS()

        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                btn_Option_STATUS_FISKALIZACIJE.AcceptsFocus = True
                btn_Option_NAKNADNA_FISKALIZACIJA.AcceptsFocus = True
                btn_Option_KALENDAR.AcceptsFocus = True
                btn_Option_TVRTKE.AcceptsFocus = True
                btn_Option_OSOBE.AcceptsFocus = True
                btn_Option_ARTIKLI.AcceptsFocus = True
                btn_Option_CJENIK.AcceptsFocus = True
                btn_Option_DNEVNI_POLOG.AcceptsFocus = True
                btn_Option_O_PROGRAMU.AcceptsFocus = True
                btn_Option_EXIT.AcceptsFocus = True

            Else

                btn_Option_STATUS_FISKALIZACIJE.AcceptsFocus = False
                btn_Option_NAKNADNA_FISKALIZACIJA.AcceptsFocus = False
                btn_Option_KALENDAR.AcceptsFocus = False
                btn_Option_TVRTKE.AcceptsFocus = False
                btn_Option_OSOBE.AcceptsFocus = False
                btn_Option_ARTIKLI.AcceptsFocus = False
                btn_Option_CJENIK.AcceptsFocus = False
                btn_Option_DNEVNI_POLOG.AcceptsFocus = False
                btn_Option_O_PROGRAMU.AcceptsFocus = False
                btn_Option_EXIT.AcceptsFocus = False

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("55420004" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves all ten buttons, and the button is identified by its Name string rather
    ''' than by object reference.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles btn_Option_DNEVNI_POLOG.Click, btn_Option_TVRTKE.Click, btn_Option_O_PROGRAMU.Click, btn_Option_NAKNADNA_FISKALIZACIJA.Click, btn_Option_EXIT.Click, btn_Option_KALENDAR.Click, btn_Option_STATUS_FISKALIZACIJE.Click, btn_Option_OSOBE.Click, btn_Option_ARTIKLI.Click, btn_Option_CJENIK.Click

        Try
            ' If sender is not an UltraButton, CType throws and the error is logged. DialogResult
            ' is then left unset and the dialog stays open.
            Dim ObjButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' Because the test compares the Name, renaming the exit button in the designer would
            ' send it down the OK branch.
            If ObjButton.Name = "btn_Option_EXIT" Then

                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            Else

                Dim ObjButton_Selected As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
                ' The caller receives the control's Name itself. For example, clicking
                ' btn_Option_KALENDAR returns OK with Sel_Btn_Name equal to "btn_Option_KALENDAR",
                ' so renaming a button breaks any caller that compares against the old name.
                Sel_Btn_Name = ObjButton_Selected.Name

                Me.DialogResult = Windows.Forms.DialogResult.OK

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("55420005" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the normal button style to whichever button gains focus, which marks it as the
    ''' current choice against the lost-focus style of the others.
    ''' </summary>
    Private Sub UltraButton_ALL_GotFocus(sender As Object, e As EventArgs) Handles btn_Option_DNEVNI_POLOG.GotFocus, btn_Option_TVRTKE.GotFocus, btn_Option_O_PROGRAMU.GotFocus, btn_Option_NAKNADNA_FISKALIZACIJA.GotFocus, btn_Option_EXIT.GotFocus, btn_Option_KALENDAR.GotFocus, btn_Option_STATUS_FISKALIZACIJE.GotFocus, btn_Option_OSOBE.GotFocus, btn_Option_ARTIKLI.GotFocus, btn_Option_CJENIK.GotFocus

        Try
            Dim ObjButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            SET_GUI_FORMS_ULTRA_BUTTON(ObjButton)

        Catch ex As Exception
            mod_log_ErrorFileWrite("55420006" & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Restores the lost-focus style when a button loses focus, so exactly one focused button looks
    ''' different at a time in PC mode.
    ''' </summary>
    Private Sub UltraButton_ALL_LostFocus(sender As Object, e As EventArgs) Handles btn_Option_DNEVNI_POLOG.LostFocus, btn_Option_TVRTKE.LostFocus, btn_Option_O_PROGRAMU.LostFocus, btn_Option_NAKNADNA_FISKALIZACIJA.LostFocus, btn_Option_EXIT.LostFocus, btn_Option_KALENDAR.LostFocus, btn_Option_STATUS_FISKALIZACIJE.LostFocus, btn_Option_OSOBE.LostFocus, btn_Option_ARTIKLI.LostFocus, btn_Option_CJENIK.LostFocus

        Try

            Dim ObjButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(ObjButton)

        Catch ex As Exception
            mod_log_ErrorFileWrite("55420007" & vbCrLf & ex.ToString)
        End Try

    End Sub

End Class
