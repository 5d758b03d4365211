''' <summary>
''' Dialog that splits a bill total across up to three payment slots. Each slot holds a hidden
''' payment ID, a hidden category ID, a name and an amount. The caller sets var_TOTAL before showing
''' the form, and Load displays it. Slots are filled through a payment-type picker form, the shared
''' touch number keyboard or typing, and helper routines can fill one slot with whatever remains
''' after the other two. StartOptions_OK validates the slots against the total and, after
''' confirmation, publishes var_ResDTable and var_ResRincluded and closes with DialogResult.OK;
''' Escape or Cancel closes with DialogResult.Cancel. The layout switches between keyboard-driven PC
''' mode with F-key hints and touch mode with on-screen buttons.
''' </summary>
Public Class frm_Djelatnik_OPCIJE_NACINI_PLACANJA_VISE
    'PUBLIC VARIABLES
    Public var_TOTAL As Double
    ''' <summary>
    ''' Result table built by StartOptions_OK. It has one row per slot whose name is not blank, with
    ''' columns Placanje_ID, Placanje_Cat_ID, Placanje_Name and Placanje_Total. It is only
    ''' meaningful after the dialog has returned OK.
    ''' </summary>
    Public var_ResDTable As DataTable
    ''' <summary>
    ''' True when the split was confirmed through F7 or btn_Zakljucak_R, False when confirmed
    ''' through F5 or btn_Zakljucak. It is set together with var_ResDTable just before DialogResult
    ''' becomes OK.
    ''' </summary>
    Public var_ResRincluded As Boolean

#Region "Form_DEFAULT_STUFF"
    ''' <summary>
    ''' Styles the controls and sets their visibility for the current program type before the
    ''' captions are applied. Each helper catches and logs its own errors, so a failure in one does
    ''' not stop the other from running.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()
            SetAllStaticStrings()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504000" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on first display, after the caller has assigned var_TOTAL between New and ShowDialog.
    ''' The pattern groups thousands and keeps two decimals, so 1234.5 shows as 1,234.50 with the
    ''' current culture's separators.
    ''' </summary>
    Private Sub frm_Djelatnik_OPCIJE_NACINI_PLACANJA_VISE_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            lbl_UKUPNO.Text = var_TOTAL.ToString("####,##0.00")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504001" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Form-level shortcuts. Escape cancels, and F5 and F7 both run the same confirmation,
    ''' differing only in the flag stored in var_ResRincluded. F10 and F11 open the shared
    ''' calculator and calendar dialogs, while F9, F6 and F8 are matched but do nothing.
    ''' </summary>
    Private Sub frm_Djelatnik_OPCIJE_NACINI_PLACANJA_VISE_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Setting DialogResult on a modal form closes it; var_ResDTable and
                    ' var_ResRincluded are left as they were.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F5
                    StartOptions_OK(False)
                Case Keys.F7
                    StartOptions_OK(True)
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.F9
                Case Keys.F6
                Case Keys.F8
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504002" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads every caption from the shared localized string variables, and the three calculate
    ''' buttons share one caption. The F-key hint labels start with the amount-field pair, which
    ''' txt_ALL_GotFocus swaps as focus moves between name and amount boxes.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_frmVisePlacanja_Caption
            lbl_main.Text = str_frmVisePlacanja_LblMain
            lbl_description.Text = str_frmVisePlacanja_LblDescription

            lbl_stat_placanje_1_Name.Text = str_frmVisePlacanja_LblStat_PlacanjeName_1
            lbl_stat_placanje_1_Total.Text = str_frmVisePlacanja_LblStat_PlacanjeIznos_1
            btn_placanje_1_Izacunaj.Text = str_frmVisePlacanja_LblStat_Izracunaj

            lbl_stat_placanje_2_Name.Text = str_frmVisePlacanja_LblStat_PlacanjeName_2
            lbl_stat_placanje_2_Total.Text = str_frmVisePlacanja_LblStat_PlacanjeIznos_2
            btn_placanje_2_Izacunaj.Text = str_frmVisePlacanja_LblStat_Izracunaj

            lbl_stat_placanje_3_Name.Text = str_frmVisePlacanja_LblStat_PlacanjeName_3
            lbl_stat_placanje_3_Total.Text = str_frmVisePlacanja_LblStat_PlacanjeIznos_3
            btn_placanje_3_Izacunaj.Text = str_frmVisePlacanja_LblStat_Izracunaj
            btn_Zakljucak.Text = str_Btn_ZAKLJUCAK
            btn_Zakljucak_R.Text = str_Btn_ZAKLJUCAK_R1
            lbl_stat_UKUPNO.Text = str_PT_UKUPNO

            lab_opt_F_1.Text = str_frmVisePlacanja_F_options_Default_1
            lab_opt_F_2.Text = str_frmVisePlacanja_F_options_Default_2


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504003" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Returns all three slots to the empty state. The ID and category labels get -1 (the Integer
    ''' is converted to the text "-1"), the name and amount boxes are blanked and the total label is
    ''' cleared, while var_TOTAL itself is untouched. The -1 matches what the Backspace and Clear
    ''' handlers write, and the category check in StartOptions_OK never matches it.
    ''' </summary>
    Public Sub ResetAllTextBoxesAndLabels()
        Try
            lbl_placanje_1_ID.Text = -1
            lbl_placanje_1_cat_ID.Text = -1
            txt_placanje_1_Name.Text = ""
            txt_placanje_1_Iznos.Text = ""

            lbl_placanje_2_ID.Text = -1
            lbl_placanje_2_cat_ID.Text = -1
            txt_placanje_2_Name.Text = ""
            txt_placanje_2_Iznos.Text = ""

            lbl_placanje_3_ID.Text = -1
            lbl_placanje_3_cat_ID.Text = -1
            txt_placanje_3_Name.Text = ""
            txt_placanje_3_Iznos.Text = ""

            lbl_UKUPNO.Text = ""
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504004" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the shared skin to the form and its controls, then chooses the input style from the
    ''' licence program type. In PC mode every touch button is hidden and the two F-key hint labels
    ''' are shown; in any other mode the buttons are shown and the hints hidden. txt_ALL_Click uses
    ''' the same test to decide whether a click opens the picker or the keyboard.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            'GUI FORMS RELATED STUFF
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_main)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_placanje_1_Name)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_placanje_1_Total)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_placanje_2_Name)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_placanje_2_Total)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_placanje_3_Name)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_placanje_3_Total)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_UKUPNO)
            ' lbl_UKUPNO holds the amount itself, so it gets the main-label style rather than the
            ' static style used for the captions around it.
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_UKUPNO)

            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_opt_F_1)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_opt_F_2)

            ' Text boxes start in their unfocused style; txt_ALL_GotFocus and txt_ALL_LostFocus
            ' toggle it afterwards.
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_placanje_1_Name)
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_placanje_1_Iznos)
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_placanje_2_Name)
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_placanje_2_Iznos)
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_placanje_3_Name)
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_placanje_3_Iznos)

            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_placanje_1_Select)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_placanje_1_Clear)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_placanje_1_Izacunaj)

            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_placanje_2_Select)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_placanje_2_Clear)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_placanje_2_Izacunaj)

            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_placanje_3_Select)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_placanje_3_Clear)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_placanje_3_Izacunaj)


            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_Zakljucak)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_Zakljucak_R)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                btn_placanje_1_Select.Visible = False
                btn_placanje_1_Clear.Visible = False
                btn_placanje_1_Izacunaj.Visible = False
                btn_placanje_2_Select.Visible = False
                btn_placanje_2_Clear.Visible = False
                btn_placanje_2_Izacunaj.Visible = False
                btn_placanje_3_Select.Visible = False
                btn_placanje_3_Clear.Visible = False
                btn_placanje_3_Izacunaj.Visible = False

                UltraButton_Keyboard.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False
                btn_Zakljucak.Visible = False
                btn_Zakljucak_R.Visible = False
                UltraButton_Cancel.Visible = False

                ' The F-key hints stand in for the hidden buttons, naming the shortcuts handled by
                ' the KeyDown handlers.
                lab_opt_F_1.Visible = True
                lab_opt_F_2.Visible = True
            Else
                btn_placanje_1_Select.Visible = True
                btn_placanje_1_Clear.Visible = True
                btn_placanje_1_Izacunaj.Visible = True
                btn_placanje_2_Select.Visible = True
                btn_placanje_2_Clear.Visible = True
                btn_placanje_2_Izacunaj.Visible = True
                btn_placanje_3_Select.Visible = True
                btn_placanje_3_Clear.Visible = True
                btn_placanje_3_Izacunaj.Visible = True

                UltraButton_Keyboard.Visible = True
                UltraButton_down.Visible = True
                UltraButton_up.Visible = True
                btn_Zakljucak.Visible = True
                btn_Zakljucak_R.Visible = True
                UltraButton_Cancel.Visible = True
                lab_opt_F_1.Visible = False
                lab_opt_F_2.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504005" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "ObjectEvents"
    ''' <summary>
    ''' Keyboard handling shared by all six slot boxes. Enter and Down move focus forward in tab
    ''' order and Up moves it back. Backspace in a name box wipes that whole slot, F4 in a name box
    ''' opens the payment-type picker for it, and F2 in an amount box fills that slot with the
    ''' remaining total.
    ''' </summary>
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_placanje_1_Name.KeyDown, txt_placanje_2_Name.KeyDown, txt_placanje_3_Name.KeyDown, txt_placanje_1_Iznos.KeyDown, txt_placanje_2_Iznos.KeyDown, txt_placanje_3_Iznos.KeyDown
        Try

            ' The sender is always one of the six boxes listed in Handles, so the cast holds, and
            ' the box name selects the slot.
            Dim txt_TextBox As TextBox = CType(sender, TextBox)
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                ' SelectNextControl with wrapping enabled moves from the last control in tab order
                ' back to the first and the other way round, including controls inside nested
                ' containers.
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            ElseIf e.KeyCode = Keys.Back Then
                ' If BACKSPACE WAS PRESSED
                Select Case txt_TextBox.Name
                    ' Backspace does not edit a name character by character. It resets the name,
                    ' amount, ID and category of that slot together, leaving it as
                    ' ResetAllTextBoxesAndLabels would. Backspace in an amount box matches no case
                    ' here and edits the text normally.
                    Case "txt_placanje_1_Name"
                        txt_placanje_1_Name.Text = ""
                        txt_placanje_1_Iznos.Text = ""
                        lbl_placanje_1_ID.Text = "-1"
                        lbl_placanje_1_cat_ID.Text = -1
                    Case "txt_placanje_2_Name"
                        txt_placanje_2_Name.Text = ""
                        txt_placanje_2_Iznos.Text = ""
                        lbl_placanje_2_ID.Text = "-1"
                        lbl_placanje_2_cat_ID.Text = -1
                    Case "txt_placanje_3_Name"
                        txt_placanje_3_Name.Text = ""
                        txt_placanje_3_Iznos.Text = ""
                        lbl_placanje_3_ID.Text = "-1"
                        lbl_placanje_3_cat_ID.Text = -1
                End Select
            ElseIf e.KeyCode = Keys.F4 Then
                ' F4 applies only to name boxes and F2 only to amount boxes; pressing either key
                ' in the other kind of box matches no case and does nothing.
                Select Case txt_TextBox.Name
                    Case "txt_placanje_1_Name"
                        Call StartOptions_PAY_TYPE_1()
                    Case "txt_placanje_2_Name"
                        Call StartOptions_PAY_TYPE_2()
                    Case "txt_placanje_3_Name"
                        Call StartOptions_PAY_TYPE_3()
                End Select
            ElseIf e.KeyCode = Keys.F2 Then
                ' Caluclate TOTAL
                Select Case txt_TextBox.Name
                    Case "txt_placanje_1_Iznos"
                        Call StartOptions_PAY_TYPE_IZRACUNAJ_1()
                    Case "txt_placanje_2_Iznos"
                        Call StartOptions_PAY_TYPE_IZRACUNAJ_2()
                    Case "txt_placanje_3_Iznos"
                        Call StartOptions_PAY_TYPE_IZRACUNAJ_3()
                End Select
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504007" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Touch-mode click routing. In PC mode the click is ignored so typing works normally.
    ''' Otherwise clicking a name box opens the payment-type picker and clicking an amount box opens
    ''' the touch number keyboard for the same slot.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_placanje_1_Name.Click, txt_placanje_2_Name.Click, txt_placanje_3_Name.Click, txt_placanje_1_Iznos.Click, txt_placanje_2_Iznos.Click, txt_placanje_3_Iznos.Click
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Exit Sub
            End If

            Dim txt_TextBox As TextBox = CType(sender, TextBox)
            Select Case txt_TextBox.Name
                Case "txt_placanje_1_Name"
                    Call StartOptions_PAY_TYPE_1()
                Case "txt_placanje_2_Name"
                    Call StartOptions_PAY_TYPE_2()
                Case "txt_placanje_3_Name"
                    Call StartOptions_PAY_TYPE_3()

                Case "txt_placanje_1_Iznos"
                    Call StartOptions_PAY_TYPE_IZNOS_1()
                Case "txt_placanje_2_Iznos"
                    Call StartOptions_PAY_TYPE_IZNOS_2()
                Case "txt_placanje_3_Iznos"
                    Call StartOptions_PAY_TYPE_IZNOS_3()
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504008" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Only the amount boxes are filtered here. Letters are swallowed, while digits, separators,
    ''' signs and control keys such as Backspace pass through. The text can still be unparsable,
    ''' which is why StartOptions_PAY_TYPE_IZNOS_n falls back to -1 when CDbl fails.
    ''' </summary>
    Private Sub txt_ALL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_placanje_1_Iznos.KeyPress, txt_placanje_2_Iznos.KeyPress, txt_placanje_3_Iznos.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504009" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the focused style and swaps the F-key hint labels. Amount boxes show the default
    ''' pair set at start-up by SetAllStaticStrings, and name boxes show the payment-selection pair.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_placanje_1_Name.GotFocus, txt_placanje_2_Name.GotFocus, txt_placanje_3_Name.GotFocus, txt_placanje_1_Iznos.GotFocus, txt_placanje_2_Iznos.GotFocus, txt_placanje_3_Iznos.GotFocus
        Try
            Dim txt_tb As TextBox = CType(sender, TextBox)
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(txt_tb)

            If txt_tb.Name = "txt_placanje_1_Iznos" Or txt_tb.Name = "txt_placanje_2_Iznos" Or txt_tb.Name = "txt_placanje_3_Iznos" Then
                lab_opt_F_1.Text = str_frmVisePlacanja_F_options_Default_1
                lab_opt_F_2.Text = str_frmVisePlacanja_F_options_Default_2
            ElseIf txt_tb.Name = "txt_placanje_1_Name" Or txt_tb.Name = "txt_placanje_2_Name" Or txt_tb.Name = "txt_placanje_3_Name" Then
                lab_opt_F_1.Text = str_frmVisePlacanja_F_options_SelectPlacanje_1
                lab_opt_F_2.Text = str_frmVisePlacanja_F_options_SelectPlacanje_2
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504010" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the unfocused style, pairing with txt_ALL_GotFocus.
    ''' </summary>
    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_placanje_1_Name.LostFocus, txt_placanje_2_Name.LostFocus, txt_placanje_3_Name.LostFocus, txt_placanje_1_Iznos.LostFocus, txt_placanje_2_Iznos.LostFocus, txt_placanje_3_Iznos.LostFocus
        Try
            Dim txt_tb As TextBox = CType(sender, TextBox)
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_tb)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504011" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Single click handler for every on-screen button except the keyboard button, dispatched on
    ''' the button name, so a button renamed in the designer matches no case and does nothing.
    ''' Select buttons focus the name box, then open the picker. Clear buttons reset the slot to the
    ''' Backspace state and return focus to its name. Calculate buttons focus the amount box, then
    ''' fill it with the remaining total, and Up and Down move focus like the arrow keys.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_placanje_1_Select.Click, btn_placanje_1_Clear.Click, btn_placanje_1_Izacunaj.Click, btn_placanje_2_Select.Click, btn_placanje_2_Clear.Click, btn_placanje_2_Izacunaj.Click, btn_placanje_3_Select.Click, btn_placanje_3_Clear.Click, btn_placanje_3_Izacunaj.Click, UltraButton_down.Click, UltraButton_up.Click, UltraButton_Cancel.Click, btn_Zakljucak.Click, btn_Zakljucak_R.Click
        Try
            ' All senders listed in Handles are UltraButtons, so the cast holds.
            Dim btn_Button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Select Case btn_Button.Name
                Case "btn_placanje_1_Select"
                    ' Moving focus to the name box first also switches the F-key hints to the
                    ' selection pair through txt_ALL_GotFocus, when the box was not already
                    ' focused.
                    txt_placanje_1_Name.Select()
                    txt_placanje_1_Name.Focus()
                    Call StartOptions_PAY_TYPE_1()
                Case "btn_placanje_1_Clear"
                    txt_placanje_1_Name.Clear()
                    txt_placanje_1_Iznos.Clear()
                    lbl_placanje_1_ID.Text = "-1"
                    lbl_placanje_1_cat_ID.Text = -1
                    txt_placanje_1_Name.Select()
                    txt_placanje_1_Name.Focus()
                Case "btn_placanje_1_Izacunaj"
                    txt_placanje_1_Iznos.Select()
                    txt_placanje_1_Iznos.Focus()
                    Call StartOptions_PAY_TYPE_IZRACUNAJ_1()

                Case "btn_placanje_2_Select"
                    txt_placanje_2_Name.Select()
                    txt_placanje_2_Name.Focus()
                    Call StartOptions_PAY_TYPE_2()

                Case "btn_placanje_2_Clear"
                    txt_placanje_2_Name.Clear()
                    txt_placanje_2_Iznos.Clear()
                    lbl_placanje_2_ID.Text = "-1"
                    lbl_placanje_2_cat_ID.Text = -1
                    txt_placanje_2_Name.Select()
                    txt_placanje_2_Name.Focus()

                Case "btn_placanje_2_Izacunaj"
                    txt_placanje_2_Iznos.Select()
                    txt_placanje_2_Iznos.Focus()
                    Call StartOptions_PAY_TYPE_IZRACUNAJ_2()

                Case "btn_placanje_3_Select"
                    txt_placanje_3_Name.Select()
                    txt_placanje_3_Name.Focus()
                    Call StartOptions_PAY_TYPE_3()
                Case "btn_placanje_3_Clear"
                    txt_placanje_3_Name.Clear()
                    txt_placanje_3_Iznos.Clear()
                    lbl_placanje_3_ID.Text = "-1"
                    lbl_placanje_3_cat_ID.Text = -1
                    txt_placanje_3_Name.Select()
                    txt_placanje_3_Name.Focus()

                Case "btn_placanje_3_Izacunaj"
                    txt_placanje_3_Iznos.Select()
                    txt_placanje_3_Iznos.Focus()
                    Call StartOptions_PAY_TYPE_IZRACUNAJ_3()

                Case "UltraButton_down"
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case "UltraButton_up"
                    Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                ' Both confirm buttons run the same validation; only the flag passed on differs.
                Case "btn_Zakljucak"
                    Call StartOptions_OK(False)
                Case "btn_Zakljucak_R"
                    Call StartOptions_OK(True)

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504012" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the touch number keyboard for whichever amount box currently has focus. The active
    ''' control is cast to TextBox, so when focus is on another kind of control the cast throws and
    ''' the exception is logged. A focused name box matches no case and nothing happens.
    ''' </summary>
    Private Sub UltraButton_Keyboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' CHECK WICH IS CUREENTLY ACTIVEENTRY
            Dim act_contr As Control = Me.ActiveControl
            Dim txt_tb As TextBox = CType(act_contr, TextBox)

            Select Case txt_tb.Name
                Case "txt_placanje_1_Iznos"
                    Call StartOptions_PAY_TYPE_IZNOS_1()
                Case "txt_placanje_2_Iznos"
                    Call StartOptions_PAY_TYPE_IZNOS_2()
                Case "txt_placanje_3_Iznos"
                    Call StartOptions_PAY_TYPE_IZNOS_3()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504013" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Opens a new payment-type picker over the shared var_DTable_NACINI_PLACANJA table. On OK it
    ''' copies the chosen row's np_id_pk, np_name and np_category_fk into slot 1's ID label, name
    ''' box and category label, leaving the amount unchanged. StartOptions_PAY_TYPE_2 and
    ''' StartOptions_PAY_TYPE_3 do the same for slots 2 and 3.
    ''' </summary>
    Public Sub StartOptions_PAY_TYPE_1()
        Try
            Dim Frm_NACINI_PLACANJA As New frm_Djelatnik_OPCIJE_NACINI_PLACANJA
            Frm_NACINI_PLACANJA.SetDataAndDisplay(var_DTable_NACINI_PLACANJA)
            Frm_NACINI_PLACANJA.ShowDialog()
            If Frm_NACINI_PLACANJA.DialogResult = Windows.Forms.DialogResult.OK Then
                ' ID and category are kept as label text, so StartOptions_OK later parses the ID
                ' with CInt and passes both to the result rows.
                Dim np_id As Integer = CInt(mod_convert_data_APP_To_DB_Get_INTEGER(Frm_NACINI_PLACANJA.PaymentTypeRow.Cells("np_id_pk").Value))
                Dim np_name As String = CStr(mod_convert_data_APP_To_DB_Get_TEXT(CStr(Frm_NACINI_PLACANJA.PaymentTypeRow.Cells("np_name").Value)))
                Dim np_cat As Integer = CInt(mod_convert_data_APP_To_DB_Get_INTEGER(Frm_NACINI_PLACANJA.PaymentTypeRow.Cells("np_category_fk").Value))

                lbl_placanje_1_ID.Text = CStr(np_id)
                txt_placanje_1_Name.Text = np_name
                lbl_placanje_1_cat_ID.Text = CStr(np_cat)
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' after its PaymentTypeRow has been read, whether or not a payment was chosen.
            Frm_NACINI_PLACANJA.Dispose()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Slot 2 counterpart of StartOptions_PAY_TYPE_1, writing to the _2 controls.
    ''' </summary>
    Public Sub StartOptions_PAY_TYPE_2()
        Try
            Dim Frm_NACINI_PLACANJA As New frm_Djelatnik_OPCIJE_NACINI_PLACANJA
            Frm_NACINI_PLACANJA.SetDataAndDisplay(var_DTable_NACINI_PLACANJA)
            Frm_NACINI_PLACANJA.ShowDialog()
            If Frm_NACINI_PLACANJA.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim np_id As Integer = CInt(mod_convert_data_APP_To_DB_Get_INTEGER(Frm_NACINI_PLACANJA.PaymentTypeRow.Cells("np_id_pk").Value))
                Dim np_name As String = CStr(mod_convert_data_APP_To_DB_Get_TEXT(CStr(Frm_NACINI_PLACANJA.PaymentTypeRow.Cells("np_name").Value)))
                Dim np_cat As Integer = CInt(mod_convert_data_APP_To_DB_Get_INTEGER(Frm_NACINI_PLACANJA.PaymentTypeRow.Cells("np_category_fk").Value))

                lbl_placanje_2_ID.Text = CStr(np_id)
                txt_placanje_2_Name.Text = np_name
                lbl_placanje_2_cat_ID.Text = CStr(np_cat)
            End If
            Frm_NACINI_PLACANJA.Dispose()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504015" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Slot 3 counterpart of StartOptions_PAY_TYPE_1, writing to the _3 controls.
    ''' </summary>
    Public Sub StartOptions_PAY_TYPE_3()
        Try
            Dim Frm_NACINI_PLACANJA As New frm_Djelatnik_OPCIJE_NACINI_PLACANJA
            Frm_NACINI_PLACANJA.SetDataAndDisplay(var_DTable_NACINI_PLACANJA)
            Frm_NACINI_PLACANJA.ShowDialog()
            If Frm_NACINI_PLACANJA.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim np_id As Integer = CInt(mod_convert_data_APP_To_DB_Get_INTEGER(Frm_NACINI_PLACANJA.PaymentTypeRow.Cells("np_id_pk").Value))
                Dim np_name As String = CStr(mod_convert_data_APP_To_DB_Get_TEXT(CStr(Frm_NACINI_PLACANJA.PaymentTypeRow.Cells("np_name").Value)))
                Dim np_cat As Integer = CInt(mod_convert_data_APP_To_DB_Get_INTEGER(Frm_NACINI_PLACANJA.PaymentTypeRow.Cells("np_category_fk").Value))

                lbl_placanje_3_ID.Text = CStr(np_id)
                txt_placanje_3_Name.Text = np_name
                lbl_placanje_3_cat_ID.Text = CStr(np_cat)
            End If
            Frm_NACINI_PLACANJA.Dispose()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504016" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Edits slot 1's amount on the shared touch keyboard. The current text is parsed with CDbl,
    ''' and blank or unparsable text becomes -1, which is passed as the starting value. The prompt
    ''' is the localized total caption followed by the slot's payment name. In either outcome focus
    ''' returns to the amount box afterwards.
    ''' </summary>
    Public Sub StartOptions_PAY_TYPE_IZNOS_1()
        Try
            Dim var_Value As Double
            Try
                ' CDbl follows the current culture, the same one used by this form's format
                ' pattern, so text the form wrote itself, such as 1,234.50, parses back to 1234.5.
                var_Value = CDbl(txt_placanje_1_Iznos.Text)
            Catch ex As Exception
                var_Value = -1
            End Try
            Dim var_Caption As String = txt_placanje_1_Name.Text

            memFrm_Touch_Keyboard_NUMBER.SetData(var_Value, str_frmVisePlacanja_Keyboard_TOTAL & " " & var_Caption, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()
            ' Only OK writes back, leaving the text as it was on cancel. The value is formatted
            ' with the same pattern as the total label, so an entry of 12.5 shows as 12.50.
            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_KeyboardValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                txt_placanje_1_Iznos.Text = var_KeyboardValue.ToString("####,##0.00")
            End If
            txt_placanje_1_Iznos.Select()
            txt_placanje_1_Iznos.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504017" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Slot 2 counterpart of StartOptions_PAY_TYPE_IZNOS_1, using the slot 2 name as the prompt
    ''' suffix.
    ''' </summary>
    Public Sub StartOptions_PAY_TYPE_IZNOS_2()
        Try
            Dim var_Value As Double
            Try
                var_Value = CDbl(txt_placanje_2_Iznos.Text)
            Catch ex As Exception
                var_Value = -1
            End Try
            Dim var_Caption As String = txt_placanje_2_Name.Text

            memFrm_Touch_Keyboard_NUMBER.SetData(var_Value, str_frmVisePlacanja_Keyboard_TOTAL & " " & var_Caption, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()
            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_KeyboardValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                txt_placanje_2_Iznos.Text = var_KeyboardValue.ToString("####,##0.00")
            End If
            txt_placanje_2_Iznos.Select()
            txt_placanje_2_Iznos.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504018" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Slot 3 counterpart of StartOptions_PAY_TYPE_IZNOS_1, using the slot 3 name as the prompt
    ''' suffix.
    ''' </summary>
    Public Sub StartOptions_PAY_TYPE_IZNOS_3()
        Try
            Dim var_Value As Double
            Try
                var_Value = CDbl(txt_placanje_3_Iznos.Text)
            Catch ex As Exception
                var_Value = -1
            End Try
            Dim var_Caption As String = txt_placanje_3_Name.Text

            memFrm_Touch_Keyboard_NUMBER.SetData(var_Value, str_frmVisePlacanja_Keyboard_TOTAL & " " & var_Caption, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()
            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_KeyboardValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                txt_placanje_3_Iznos.Text = var_KeyboardValue.ToString("####,##0.00")
            End If
            txt_placanje_3_Iznos.Select()
            txt_placanje_3_Iznos.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills slot 1 with what remains of var_TOTAL after slots 2 and 3. All three amounts are
    ''' parsed and rounded to two decimals, then slot 1 is overwritten with var_TOTAL minus the
    ''' other two, so its own previous value plays no part. Example: a total of 100.00 with slot 2
    ''' at 30.00 and slot 3 at 25.50 gives 44.50. With slot 2 at 80.00 and slot 3 at 40.00 the
    ''' result is -20.00, which StartOptions_OK will not accept. No payment name is needed for this
    ''' step.
    ''' </summary>
    Public Sub StartOptions_PAY_TYPE_IZRACUNAJ_1()
        Try
            Dim var_TOTAL_1 As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_1_Iznos.Text)
            Dim var_TOTAL_2 As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_2_Iznos.Text)
            Dim var_TOTAL_3 As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_3_Iznos.Text)

            ' Rounding the other two slots first keeps the remainder at two decimals whenever
            ' var_TOTAL itself has no more than two.
            var_TOTAL_1 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_1, 2)
            var_TOTAL_2 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_2, 2)
            var_TOTAL_3 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_3, 2)

            ' var_TOTAL is used unrounded here; the format pattern then rounds what is displayed
            ' to two places.
            var_TOTAL_1 = var_TOTAL - var_TOTAL_2 - var_TOTAL_3
            txt_placanje_1_Iznos.Text = var_TOTAL_1.ToString("####,##0.00")

            txt_placanje_1_Iznos.Select()
            txt_placanje_1_Iznos.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504020" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Slot 2 version: overwrites slot 2 with var_TOTAL minus the rounded amounts of slots 1 and 3.
    ''' </summary>
    Public Sub StartOptions_PAY_TYPE_IZRACUNAJ_2()
        Try
            Dim var_TOTAL_1 As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_1_Iznos.Text)
            Dim var_TOTAL_2 As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_2_Iznos.Text)
            Dim var_TOTAL_3 As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_3_Iznos.Text)

            var_TOTAL_1 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_1, 2)
            var_TOTAL_2 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_2, 2)
            var_TOTAL_3 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_3, 2)

            var_TOTAL_2 = var_TOTAL - var_TOTAL_1 - var_TOTAL_3
            txt_placanje_2_Iznos.Text = var_TOTAL_2.ToString("####,##0.00")

            txt_placanje_2_Iznos.Select()
            txt_placanje_2_Iznos.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504021" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Slot 3 version: overwrites slot 3 with var_TOTAL minus the rounded amounts of slots 1 and 2.
    ''' </summary>
    Public Sub StartOptions_PAY_TYPE_IZRACUNAJ_3()
        Try
            Dim var_TOTAL_1 As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_1_Iznos.Text)
            Dim var_TOTAL_2 As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_2_Iznos.Text)
            Dim var_TOTAL_3 As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_3_Iznos.Text)

            var_TOTAL_1 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_1, 2)
            var_TOTAL_2 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_2, 2)
            var_TOTAL_3 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_3, 2)

            var_TOTAL_3 = var_TOTAL - var_TOTAL_1 - var_TOTAL_2
            txt_placanje_3_Iznos.Text = var_TOTAL_3.ToString("####,##0.00")

            txt_placanje_3_Iznos.Select()
            txt_placanje_3_Iznos.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504022" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Validates the three slots and, on success, publishes the split and closes the dialog with
    ''' OK. Checks run in a fixed order, and the first failure shows one error and returns without
    ''' setting var_ResDTable or var_ResRincluded. The order is: at least one named slot; every
    ''' named slot above zero; a name for every non-zero amount; rounded amounts summing to the
    ''' rounded total; no slot with the configured M2Pay ID; no category 3. Only then is the
    ''' operator asked to confirm. is_R1R2_Included is stored as given and does not affect
    ''' validation.
    ''' </summary>
    Public Sub StartOptions_OK(ByVal is_R1R2_Included As Boolean)
        Try
            Dim var_TOTAL_1 As Double
            Dim var_TOTAL_2 As Double
            Dim var_TOTAL_3 As Double

            ' FIRST, COMMON CHECKS
            ' Check if none PAY_TYPE is selected
            ' Check if PAY_TYPE is selectedm, but TOTAL is 0 or less
            ' Check every TOTAL Iznos, if PAY_TYPE is selected, it must be more than 0.00 pr less

            If txt_placanje_1_Name.Text.Trim() = "" And txt_placanje_2_Name.Text.Trim() = "" And txt_placanje_3_Name.Text.Trim() = "" Then
                Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(str_frmVisePlacanja_MsgBox_Error_NoPayTypes, Enum_MessageBox.MSG_ERROR)
                objFrm_MSG.ShowDialog()
                Exit Sub
            End If
            ' A slot counts as used when its trimmed name is not blank. Its amount text is
            ' converted with mod_convert_data_STRING_To_DOUBLE, and anything at or below zero is
            ' refused with a slot-specific message.
            If txt_placanje_1_Name.Text.Trim <> "" Then
                Dim var_value As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_1_Iznos.Text.Trim)
                If var_value = 0.0 Or var_value < 0.0 Then
                    Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(str_frmVisePlacanja_MsgBox_Error_PayTypesTotalError_1, Enum_MessageBox.MSG_ERROR)
                    objFrm_MSG.ShowDialog()
                    Exit Sub
                End If
            End If
            If txt_placanje_2_Name.Text.Trim <> "" Then
                Dim var_value As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_2_Iznos.Text.Trim)
                If var_value = 0.0 Or var_value < 0.0 Then
                    Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(str_frmVisePlacanja_MsgBox_Error_PayTypesTotalError_2, Enum_MessageBox.MSG_ERROR)
                    objFrm_MSG.ShowDialog()
                    Exit Sub
                End If
            End If
            If txt_placanje_3_Name.Text.Trim <> "" Then
                Dim var_value As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_placanje_3_Iznos.Text.Trim)
                If var_value = 0.0 Or var_value < 0.0 Then
                    Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(str_frmVisePlacanja_MsgBox_Error_PayTypesTotalError_3, Enum_MessageBox.MSG_ERROR)
                    objFrm_MSG.ShowDialog()
                    Exit Sub
                End If
            End If

            ' Amounts are read again to catch the reverse case, an amount in a slot with no name.
            ' Example: slot 3 has no name but 5.00 in its amount box. The slot 3 error is reported
            ' instead of counting 5.00 toward the total while leaving it out of the result table,
            ' which holds only named slots.
            var_TOTAL_1 = mod_convert_data_STRING_To_DOUBLE(txt_placanje_1_Iznos.Text)
            var_TOTAL_2 = mod_convert_data_STRING_To_DOUBLE(txt_placanje_2_Iznos.Text)
            var_TOTAL_3 = mod_convert_data_STRING_To_DOUBLE(txt_placanje_3_Iznos.Text)

            ' Check if selected TOTAL Iznos is bigger than 0.0 and no payment type was selected
            If var_TOTAL_1 <> 0.0 And txt_placanje_1_Name.Text.Trim() = "" Then
                Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(str_frmVisePlacanja_MsgBox_Error_NoPayTypeName_WithTotal_1, Enum_MessageBox.MSG_ERROR)
                objFrm_MSG.ShowDialog()
                Exit Sub
            End If
            If var_TOTAL_2 <> 0.0 And txt_placanje_2_Name.Text.Trim() = "" Then
                Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(str_frmVisePlacanja_MsgBox_Error_NoPayTypeName_WithTotal_2, Enum_MessageBox.MSG_ERROR)
                objFrm_MSG.ShowDialog()
                Exit Sub
            End If
            If var_TOTAL_3 <> 0.0 And txt_placanje_3_Name.Text.Trim() = "" Then
                Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(str_frmVisePlacanja_MsgBox_Error_NoPayTypeName_WithTotal_3, Enum_MessageBox.MSG_ERROR)
                objFrm_MSG.ShowDialog()
                Exit Sub
            End If

            ' Each amount and the total are rounded to two decimals, and the sum is rounded again,
            ' so floating-point noise cannot cause a mismatch. Example: a total of 100.004 becomes
            ' 100.00. Slots of 33.33, 33.33 and 33.34 sum to 100.00 and pass, while 33.33 three
            ' times gives 99.99 and fails.
            var_TOTAL_1 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_1, 2)
            var_TOTAL_2 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_2, 2)
            var_TOTAL_3 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_3, 2)

            var_TOTAL = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL, 2)

            If var_TOTAL <> mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_TOTAL_1 + var_TOTAL_2 + var_TOTAL_3, 2) Then
                Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(str_frmVisePlacanja_MsgBox_Error_PayTypesTotalDontMatch, Enum_MessageBox.MSG_ERROR)
                objFrm_MSG.ShowDialog()
                Exit Sub
            End If

            ' The ID label is parsed only for named slots, whose ID came from the picker. A slot
            ' whose ID equals varConfig_M2PAY.M2Pay_Placanje_ID stops the split with its own
            ' message.
            If txt_placanje_1_Name.Text.Trim <> "" Then
                If CInt(lbl_placanje_1_ID.Text) = varConfig_M2PAY.M2Pay_Placanje_ID Then
                    Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(Module1.str_frmVisePlacanja_MsgBox_Error_M2PAYNotAlowed, Enum_MessageBox.MSG_ERROR)
                    objFrm_MSG.ShowDialog()
                    Exit Sub
                End If
            End If
            If txt_placanje_2_Name.Text.Trim <> "" Then
                If CInt(lbl_placanje_2_ID.Text) = varConfig_M2PAY.M2Pay_Placanje_ID Then
                    Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(Module1.str_frmVisePlacanja_MsgBox_Error_M2PAYNotAlowed, Enum_MessageBox.MSG_ERROR)
                    objFrm_MSG.ShowDialog()
                    Exit Sub
                End If
            End If
            If txt_placanje_3_Name.Text.Trim <> "" Then
                If CInt(lbl_placanje_3_ID.Text) = varConfig_M2PAY.M2Pay_Placanje_ID Then
                    Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(Module1.str_frmVisePlacanja_MsgBox_Error_M2PAYNotAlowed, Enum_MessageBox.MSG_ERROR)
                    objFrm_MSG.ShowDialog()
                    Exit Sub
                End If
            End If

            ' Category IDs are compared as label text, so any slot whose category text is exactly
            ' "3" blocks confirmation. Cleared slots hold "-1" and never match.
            If lbl_placanje_1_cat_ID.Text = "3" Or lbl_placanje_2_cat_ID.Text = "3" Or lbl_placanje_3_cat_ID.Text = "3" Then
                Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(str_frmVisePlacanja_MsgBox_Error_BezgotovinskoNotAllowed, Enum_MessageBox.MSG_ERROR)
                objFrm_MSG.ShowDialog()
                Exit Sub
            End If

            ' Last gate before results are written: anything but OK from the question box leaves
            ' the dialog open with no result stored.
            Dim objFrm_MSG_Ask As New frm_Pub_MESSAGEBOX(str_frmVisePlacanja_MsgBox_AskToStart, Enum_MessageBox.MSG_QUESTION)
            objFrm_MSG_Ask.ShowDialog()
            If objFrm_MSG_Ask.DialogResult <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If


            ' Result columns are typed Int32, Int32, String and Double. Rows.Add receives the ID
            ' and category as label text, which the DataTable converts to Int32 for those columns,
            ' and the amounts go in already rounded.
            Dim DTable_DATA As New DataTable
            DTable_DATA.Columns.Add("Placanje_ID", Type.GetType("System.Int32"))
            DTable_DATA.Columns.Add("Placanje_Cat_ID", Type.GetType("System.Int32"))
            DTable_DATA.Columns.Add("Placanje_Name", Type.GetType("System.String"))
            DTable_DATA.Columns.Add("Placanje_Total", Type.GetType("System.Double"))

            ' Only named slots produce rows, in slot order, so the table holds one to three rows.
            ' Unnamed slots have already been shown to hold zero, so the rows sum to the rounded
            ' var_TOTAL.
            If txt_placanje_1_Name.Text.Trim() <> "" Then
                DTable_DATA.Rows.Add(lbl_placanje_1_ID.Text, lbl_placanje_1_cat_ID.Text, txt_placanje_1_Name.Text.Trim(), var_TOTAL_1)
            End If
            If txt_placanje_2_Name.Text.Trim() <> "" Then
                DTable_DATA.Rows.Add(lbl_placanje_2_ID.Text, lbl_placanje_2_cat_ID.Text, txt_placanje_2_Name.Text.Trim(), var_TOTAL_2)
            End If
            If txt_placanje_3_Name.Text.Trim() <> "" Then
                DTable_DATA.Rows.Add(lbl_placanje_3_ID.Text, lbl_placanje_3_cat_ID.Text, txt_placanje_3_Name.Text.Trim(), var_TOTAL_3)
            End If

            ' Results are stored before DialogResult is set, because setting it to OK closes the
            ' modal form and the caller then reads these fields.
            Me.var_ResDTable = DTable_DATA
            Me.var_ResRincluded = is_R1R2_Included
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Unlike the other handlers, this one also shows the failure to the operator, using a
            ' message derived from the exception text, and then logs it with its error code.
            Dim msg_error As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim objFrm_MSG As New frm_Pub_MESSAGEBOX(msg_error, Enum_MessageBox.MSG_ERROR)
            objFrm_MSG.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4076504023" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region

End Class
