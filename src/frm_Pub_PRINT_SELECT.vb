''' <summary>
''' Shows a modal choice of output target (POS, A4, PDF, Excel or email) and hands the choice back
''' through v_Selected_Index. The constructor builds the controls, loads the localized captions and
''' then applies the skin, in that order. A click on any of the six buttons stores an index and
''' closes the form with OK, while Escape closes it with Cancel. Focus colours are only swapped on
''' the PC program type. Every method catches its own exceptions and logs them with a numeric code
''' instead of passing them on.
''' </summary>
Public Class frm_Pub_PRINT_SELECT

    ''' <summary>
    ''' The caller reads this after the dialog closes: 1 POS, 2 A4, 3 PDF, 4 Excel, 5 email, 0 exit
    ''' button. It starts at 0 and is left unchanged when Escape closes the form.
    ''' </summary>
    Public v_Selected_Index As Integer

    Public Sub New()
        Try
            InitializeComponent()
            ' InitializeComponent must run first so that the controls these two calls touch exist.
            ' Each call logs its own errors, so a failure in one does not skip the other.
            SetAllStaticStrings()
            Display_GUI()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4544000" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub frm_PUBLIC_print_select_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape sets Cancel without touching v_Selected_Index, so callers must check
            ' DialogResult before trusting the index. F10 and F11 open the shared calculator and
            ' calendar modally over this form, which stays open.
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = DialogResult.Cancel
            ElseIf e.KeyCode = Keys.F10 Then
                mod_STARTUP.memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                mod_STARTUP.memFrm_Calendar.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("4544001" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.frm_PrintSel_Caption
            lbl_main.Text = mod_LANGUAGE.frm_PrintSel_LblMain
            lbl_description.Text = mod_LANGUAGE.frm_PrintSel_LblDescription
            Me.btn_print_pos.Text = mod_LANGUAGE.frm_PrintSel_Btn_Print_POS
            Me.btn_print_a4.Text = mod_LANGUAGE.frm_PrintSel_Btn_Print_A4
            Me.btn_print_pdf.Text = mod_LANGUAGE.frm_PrintSel_Btn_Print_PDF
            Me.btn_print_excel.Text = mod_LANGUAGE.frm_PrintSel_Btn_Print_ESCEL
            Me.btn_email.Text = mod_LANGUAGE.frm_PrintSel_Btn_Print_EMAIL
        Catch ex As Exception
            mod_log_ErrorFileWrite("4544002" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            'SET GUI
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            'BUTTONS
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.btn_print_pos.AcceptsFocus = True
                Me.btn_print_a4.AcceptsFocus = True
                Me.btn_print_pdf.AcceptsFocus = True
                Me.btn_print_excel.AcceptsFocus = True
                Me.btn_email.AcceptsFocus = True
                Me.btn_exit.AcceptsFocus = True
                ' The LostFocus handler is called directly, with Nothing as the event args, to
                ' paint each button in its unfocused colours before any focus change happens. Only
                ' sender is read.
                btn_ALL_LostFocus(btn_print_pos, Nothing)
                btn_ALL_LostFocus(btn_print_a4, Nothing)
                btn_ALL_LostFocus(btn_print_pdf, Nothing)
                btn_ALL_LostFocus(btn_print_excel, Nothing)
                btn_ALL_LostFocus(btn_email, Nothing)
                btn_ALL_LostFocus(btn_exit, Nothing)
            Else
                ' On non-PC types the focus handlers change nothing, because they test the same
                ' type, so a fixed style from SET_GUI_FORMS_ULTRA_BUTTON is used instead.
                Me.btn_print_pos.AcceptsFocus = False
                Me.btn_print_a4.AcceptsFocus = False
                Me.btn_print_pdf.AcceptsFocus = False
                Me.btn_print_excel.AcceptsFocus = False
                Me.btn_email.AcceptsFocus = False
                Me.btn_exit.AcceptsFocus = False
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_print_pos)
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_print_a4)
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_print_pdf)
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_print_excel)
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_email)
                SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_exit)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("4544003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub btn_ALL_Click(sender As Object, e As EventArgs) Handles btn_exit.Click, btn_print_pos.Click, btn_print_pdf.Click, btn_print_excel.Click, btn_print_a4.Click, btn_email.Click
        Try
            ' Every handled sender is one of the six buttons, so the cast holds. The case is
            ' chosen by control Name, so a renamed button would match no case and leave the index
            ' unchanged.
            Dim btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Select Case btn.Name
                Case "btn_print_pos"
                    v_Selected_Index = 1
                Case "btn_print_a4"
                    v_Selected_Index = 2
                Case "btn_print_pdf"
                    v_Selected_Index = 3
                Case "btn_print_excel"
                    v_Selected_Index = 4
                Case "btn_email"
                    v_Selected_Index = 5
                Case "btn_exit"
                    ' Exit still closes with OK, so callers tell exit apart from a real choice
                    ' only by index 0.
                    v_Selected_Index = 0
            End Select
            ' Setting DialogResult on a modal form closes it and makes ShowDialog return this
            ' value.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            mod_log_ErrorFileWrite("4544005" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub btn_ALL_GotFocus(sender As Object, e As EventArgs) Handles btn_exit.GotFocus, btn_print_pos.GotFocus, btn_print_pdf.GotFocus, btn_print_excel.GotFocus, btn_print_a4.GotFocus, btn_email.GotFocus
        Try
            Dim btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            'CHANGE COLOR for GOT FOCUS
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' A focused button takes the skin's focus colours: both back colours and the fore
                ' colour.
                btn.Appearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Btn_BackColor_1
                btn.Appearance.BackColor2 = mod_STARTUP.ObjSkin_FORMS.Btn_BackColor_2
                btn.Appearance.ForeColor = mod_STARTUP.ObjSkin_FORMS.Btn_ForeColor
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("4544006" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub btn_ALL_LostFocus(sender As Object, e As EventArgs) Handles btn_exit.LostFocus, btn_print_pos.LostFocus, btn_print_pdf.LostFocus, btn_print_excel.LostFocus, btn_print_a4.LostFocus, btn_email.LostFocus
        Try
            Dim btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            'CHANGE COLOR for LOST FOCUS
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' This mirrors the GotFocus handler with the lost-focus skin colours. Display_GUI
                ' also calls it to set the starting colours.
                btn.Appearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Btn_BackColorLostFocus_1
                btn.Appearance.BackColor2 = mod_STARTUP.ObjSkin_FORMS.Btn_BackColorLostFocus_2
                btn.Appearance.ForeColor = mod_STARTUP.ObjSkin_FORMS.Btn_ForeColorLostFocus
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("4544007" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
