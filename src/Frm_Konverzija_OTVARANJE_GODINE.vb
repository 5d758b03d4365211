''' <summary>
''' A modal dialog that offers four price-conversion options and an exit button, and reports the
''' user's choice to whoever opened it. The constructor builds the designer controls and then
''' applies the focus setting and button style chosen by program type. A click on an option stores
''' that button's name in Sel_Btn_Name and, once the user confirms, closes the form with
''' DialogResult OK. A confirmed exit, by the exit button or Escape, closes it with Cancel. The
''' focus handlers swap each button between two shared styling routines, and every method logs its
''' exceptions with its own numeric code instead of throwing them.
''' </summary>
Public Class Frm_Konverzija_OTVARANJE_GODINE
    ''' <summary>
    ''' Written only by the click handler, for non-exit buttons, before the confirmation question is
    ''' shown, so declining that question leaves the clicked name here while the form stays open;
    ''' the caller should rely on it only after DialogResult OK.
    ''' </summary>
    Public Sel_Btn_Name As String
    Public Sub New()
        Try
            '########################################################################
            ' This call is required by the designer.
            '########################################################################
            InitializeComponent()
            '########################################################################
            Call Display_GUI()
            ' InitializeComponent must run before these two calls because both touch the
            ' designer-created buttons; an exception in any of the three is logged under 50230000
            ' and construction still completes.
            Call SetAllButtons_ACCEPT_FOCUS()
            '########################################################################
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230000" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Only Escape is acted on; any other key falls through the Select Case with no effect.
    ''' </summary>
    Private Sub frm_Djelatnik_Opcije_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Windows.Forms.Keys.Escape
                    '########################################################################
                    Dim frm As New frm_Pub_MESSAGEBOX("IZLAZ IZ BLUEPOS PROGRAMA?", Enum_MessageBox.MSG_QUESTION)
                    frm.ShowDialog()
                    ' Assigning DialogResult on a modal form closes it, and Cancel tells the
                    ' caller that no conversion was chosen; on any other answer the method returns
                    ' and the form stays open.
                    If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                        Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Else
                        'NE KORISTI SE!
                        Exit Sub
                    End If
                    '########################################################################
            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230001" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            ' In PC mode the buttons accept focus and start in the lost-focus style, so only the
            ' button that later gains focus is restyled; otherwise focus is switched off and every
            ' button gets the style that GotFocus applies.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.btn_Option_BEZ_ZAOKRUZIVANJA.AcceptsFocus = True
                Me.btn_Option_ZAOKRUZIVAJE_DESETICE.AcceptsFocus = True
                Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.AcceptsFocus = True
                Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.AcceptsFocus = True
                Me.btn_Option_EXIT.AcceptsFocus = True
                '##################################################
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_BEZ_ZAOKRUZIVANJA)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_ZAOKRUZIVAJE_DESETICE)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ)
                Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Me.btn_Option_EXIT)
                '##################################################
            Else
                Me.btn_Option_BEZ_ZAOKRUZIVANJA.AcceptsFocus = False
                Me.btn_Option_ZAOKRUZIVAJE_DESETICE.AcceptsFocus = False
                Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.AcceptsFocus = False
                Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.AcceptsFocus = False
                Me.btn_Option_EXIT.AcceptsFocus = False
                '##################################################
                Call SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_BEZ_ZAOKRUZIVANJA)
                Call SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_ZAOKRUZIVAJE_DESETICE)
                Call SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE)
                Call SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ)
                Call SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_Option_EXIT)
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230003" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub SetAllButtons_ACCEPT_FOCUS()
        Try
            ' Repeats the AcceptsFocus branch of Display_GUI, so a button added to the form has to
            ' be added here, in Display_GUI and in the three Handles lists to behave like the
            ' others.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.btn_Option_BEZ_ZAOKRUZIVANJA.AcceptsFocus = True
                Me.btn_Option_ZAOKRUZIVAJE_DESETICE.AcceptsFocus = True
                Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.AcceptsFocus = True
                Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.AcceptsFocus = True
                Me.btn_Option_EXIT.AcceptsFocus = True
            Else
                Me.btn_Option_BEZ_ZAOKRUZIVANJA.AcceptsFocus = False
                Me.btn_Option_ZAOKRUZIVAJE_DESETICE.AcceptsFocus = False
                Me.btn_Option_ZAOKRUZIVAJE_PEDESETICE.AcceptsFocus = False
                Me.btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.AcceptsFocus = False
                Me.btn_Option_EXIT.AcceptsFocus = False
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230004" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' A single handler serves all five buttons and chooses its action by the control's Name
    ''' string, so renaming btn_Option_EXIT in the designer would make it fall into Case Else and
    ''' act as a conversion option.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles btn_Option_BEZ_ZAOKRUZIVANJA.Click, btn_Option_ZAOKRUZIVAJE_DESETICE.Click, btn_Option_ZAOKRUZIVAJE_PEDESETICE.Click, btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.Click, btn_Option_EXIT.Click
        Try
            ' CType throws if sender is not an UltraButton; the Catch logs that under 50230005 and
            ' the form stays open.
            Dim UltraButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            '####################################################################################################################################
            Select Case UltraButton.Name
                Case Is = "btn_Option_EXIT"
                    '####################################################################################################################
                    Dim frm As New frm_Pub_MESSAGEBOX("IZLAZ IZ BLUEPOS PROGRAMA?", Enum_MessageBox.MSG_QUESTION)
                    frm.ShowDialog()
                    If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                        Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Else
                        'NE KORISTI SE!
                        Exit Sub
                    End If
                    '####################################################################################################################
                Case Else
                    '####################################################################################################################
                    Dim Button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
                    ' The exact control name is stored, so clicking
                    ' btn_Option_ZAOKRUZIVAJE_DESETICE leaves Sel_Btn_Name equal to
                    ' "btn_Option_ZAOKRUZIVAJE_DESETICE", and the caller must compare against
                    ' these designer names.
                    Sel_Btn_Name = Button.Name
                    '####################################################################################################################
                    Dim frm As New frm_Pub_MESSAGEBOX("POKRETANJE ODABRANOG POSTUPKA KONVERZIJE CIJENA U EURE?", Enum_MessageBox.MSG_QUESTION)
                    frm.ShowDialog()
                    If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                        ' Closing with OK is the only path that signals a chosen conversion;
                        ' Sel_Btn_Name was set just before the question was shown.
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        'NE KORISTI SE!
                        Exit Sub
                    End If
                    '####################################################################################################################
            End Select

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230005" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Gives the focused button the same style Display_GUI applies to every button when focus is
    ''' disabled; together with the LostFocus handler it keeps one highlighted button in PC mode.
    ''' </summary>
    Private Sub UltraButton_ALL_GotFocus(sender As Object, e As EventArgs) Handles btn_Option_BEZ_ZAOKRUZIVANJA.GotFocus, btn_Option_ZAOKRUZIVAJE_DESETICE.GotFocus, btn_Option_ZAOKRUZIVAJE_PEDESETICE.GotFocus, btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.GotFocus, btn_Option_EXIT.GotFocus
        Try
            Dim Button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Button)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230006" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the style that Display_GUI gives every button in PC mode, so a button losing focus
    ''' returns to the appearance it had when the form opened.
    ''' </summary>
    Private Sub UltraButton_ALL_LostFocus(sender As Object, e As EventArgs) Handles btn_Option_BEZ_ZAOKRUZIVANJA.LostFocus, btn_Option_ZAOKRUZIVAJE_DESETICE.LostFocus, btn_Option_ZAOKRUZIVAJE_PEDESETICE.LostFocus, btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ.LostFocus, btn_Option_EXIT.LostFocus
        Try
            Dim Button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Call SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(Button)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("50230007" & vbCrLf & ex.ToString)
        End Try
    End Sub
End Class
