''' <summary>
''' Shows a modal dialog where the user picks one of four label print types or cancels. A type
''' button stores the matching enum value in the public EnumSelNaljpnicaType field and sets
''' DialogResult to OK; the Cancel button or the Escape key sets Cancel, so the caller should read
''' the field only after OK. In PC mode the buttons take focus, the first one gets initial focus,
''' and the GotFocus and LostFocus handlers swap skin colors. In any other mode the buttons cannot
''' take focus and are styled by the shared button helper instead. Every method catches its own
''' exceptions and writes them to the error log with a distinct code, without rethrowing.
''' </summary>
Public Class frm_Input_NALJEPNICA_TIP

    ''' <summary>
    ''' Set only by a type button click; after Cancel or Escape it keeps whatever value it had
    ''' before.
    ''' </summary>
    Public EnumSelNaljpnicaType As mod_CONSTANTS.Enum_PrintNaljepnicaType


    Public Sub New()

        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.

            SetAllStaticStrings()

            ' Only PC mode gets keyboard focus on the first type button, so Enter or Space can act
            ' on it straight away.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'Set Focus to first Button
                UltraButton_TIP_1.Focus()
                UltraButton_TIP_1.Select()
            End If

            ' Runs after the focus call, so its direct LostFocus calls repaint every button, the
            ' first included, in unfocused colors until a GotFocus event fires.
            Display_GUI()


        Catch ex As Exception
            ' The exception is logged and swallowed, so the form is still created even if string
            ' or skin setup fails.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332329800" & vbNewLine & ex.ToString)
        End Try


    End Sub


    Private Sub frm_Naljepnice_Tip_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try

            ' Setting DialogResult closes a form shown with ShowDialog and returns Cancel to the
            ' caller, the same as the Cancel button.
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332322800" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub SetAllStaticStrings()
        Try

            ' The same localized headline string is used for both the window title and the
            ' headline label.
            Me.Text = str_frmNaljepnicaTip_Headline
            lbl_headline.Text = str_frmNaljepnicaTip_Headline

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332329801" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_FORMS.MsgBox_BackColor
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_headline)

            ' In PC mode the buttons become focusable and are given their unfocused colors by
            ' calling the LostFocus handler directly, which ignores its Nothing event args.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                UltraButton_TIP_1.AcceptsFocus = True
                UltraButton_TIP_2.AcceptsFocus = True
                UltraButton_TIP_3.AcceptsFocus = True
                UltraButton_TIP_4.AcceptsFocus = True
                UltraButton_Cancel.AcceptsFocus = True

                UltraButton_TIP_LostFocus(UltraButton_TIP_1, Nothing)
                UltraButton_TIP_LostFocus(UltraButton_TIP_2, Nothing)
                UltraButton_TIP_LostFocus(UltraButton_TIP_3, Nothing)
                UltraButton_TIP_LostFocus(UltraButton_TIP_4, Nothing)
                UltraButton_TIP_LostFocus(UltraButton_Cancel, Nothing)

            Else

                ' Outside PC mode the buttons never take focus, and the focus handlers do nothing
                ' because they check the same mode, so only the shared button styling applies.
                UltraButton_TIP_1.AcceptsFocus = False
                UltraButton_TIP_2.AcceptsFocus = False
                UltraButton_TIP_3.AcceptsFocus = False
                UltraButton_TIP_4.AcceptsFocus = False
                UltraButton_Cancel.AcceptsFocus = False


                'ULTRA BUTTON
                Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_TIP_1)
                Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_TIP_2)
                Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_TIP_3)
                Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_TIP_4)

                Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332329802" & vbNewLine & ex.ToString)
        End Try
    End Sub



#Region "LOAD BTN DATA & SHOW IT"

    ''' <summary>
    ''' One handler serves all four type buttons and tells them apart by the sender's control name.
    ''' </summary>
    Private Sub UltraButton_TIP_Click(sender As Object, e As EventArgs) Handles UltraButton_TIP_1.Click, UltraButton_TIP_2.Click, _
                                                                                UltraButton_TIP_3.Click, UltraButton_TIP_4.Click
        Try
            Dim UltraButton_Chosen As Infragistics.Win.Misc.UltraButton
            UltraButton_Chosen = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' For example, a click on UltraButton_TIP_3 stores TYPE_3; any name not listed falls
            ' back to TYPE_1. OK is set only after a value has been stored.
            Select Case UltraButton_Chosen.Name
                Case "UltraButton_TIP_1"
                    EnumSelNaljpnicaType = Enum_PrintNaljepnicaType.TYPE_1
                Case "UltraButton_TIP_2"
                    EnumSelNaljpnicaType = Enum_PrintNaljepnicaType.TYPE_2
                Case "UltraButton_TIP_3"
                    EnumSelNaljpnicaType = Enum_PrintNaljepnicaType.TYPE_3
                Case "UltraButton_TIP_4"
                    EnumSelNaljpnicaType = Enum_PrintNaljepnicaType.TYPE_4
                Case Else
                    EnumSelNaljpnicaType = Enum_PrintNaljepnicaType.TYPE_1
            End Select

            'DO INPUT
            Me.DialogResult = Windows.Forms.DialogResult.OK


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332329803" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Leaves EnumSelNaljpnicaType untouched and returns Cancel.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332329804" & vbNewLine & ex.ToString)
        End Try


    End Sub


    ''' <summary>
    ''' Shared by all five buttons; in PC mode it paints the focused button with the skin's active
    ''' colors.
    ''' </summary>
    Private Sub UltraButton_TIP_GotFocus(sender As Object, e As EventArgs) Handles UltraButton_TIP_1.GotFocus, UltraButton_TIP_2.GotFocus, _
                                                                            UltraButton_TIP_3.GotFocus, UltraButton_TIP_4.GotFocus, _
                                                                            UltraButton_Cancel.GotFocus
        Try


            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'Get the Button
                Dim UltraButon_Chosen As Infragistics.Win.Misc.UltraButton
                UltraButon_Chosen = CType(sender, Infragistics.Win.Misc.UltraButton)

                UltraButon_Chosen.Appearance.BackColor = ObjSkin_FORMS.Btn_BackColor_1
                UltraButon_Chosen.Appearance.BackColor2 = ObjSkin_FORMS.Btn_BackColor_2
                UltraButon_Chosen.Appearance.ForeColor = ObjSkin_FORMS.Btn_ForeColor
            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332329805" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' The counterpart of the GotFocus handler: it restores the unfocused skin colors, and
    ''' Display_GUI also calls it to set each button's starting look.
    ''' </summary>
    Private Sub UltraButton_TIP_LostFocus(sender As Object, e As EventArgs) Handles UltraButton_TIP_1.LostFocus, UltraButton_TIP_2.LostFocus, _
                                                                        UltraButton_TIP_3.LostFocus, UltraButton_TIP_4.LostFocus, _
                                                                        UltraButton_Cancel.LostFocus
        Try


            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'Get the Button
                Dim UltraButon_Chosen As Infragistics.Win.Misc.UltraButton
                UltraButon_Chosen = CType(sender, Infragistics.Win.Misc.UltraButton)

                UltraButon_Chosen.Appearance.BackColor = ObjSkin_FORMS.Btn_BackColorLostFocus_1
                UltraButon_Chosen.Appearance.BackColor2 = ObjSkin_FORMS.Btn_BackColorLostFocus_2
                UltraButon_Chosen.Appearance.ForeColor = ObjSkin_FORMS.Btn_ForeColorLostFocus
            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("0332329806" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


End Class
