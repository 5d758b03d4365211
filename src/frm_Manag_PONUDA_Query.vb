''' <summary>
''' Collects filter criteria for a query and hands them back to the caller through SelQueryObject: a
''' date range, optional djelatnik, tvrtka and narucitelj choices, and an open/closed status. Each
''' lookup pairs a text box showing a name with a label holding the chosen ID. The StartOptions_
''' methods fill both from a picker dialog, while the clear buttons and Backspace empty both. Picker
''' lists come from var_DatabaseObject on first use and are cached in private fields.
''' UltraButton_OK_Click (or F9) turns the fields into a new cls_preg_Racuni_POSEBNA_Query and
''' closes with DialogResult.OK, so SelQueryObject is assigned only there. In the PC program type
''' the on-screen buttons are hidden, F-key hints are shown, and clicks do not open pickers.
''' </summary>
Public Class frm_Manag_PONUDA_Query

    '****************************************************************************
    '*                             PUBLIC VARIABLES
    '****************************************************************************

    Public SelQueryObject As cls_preg_Racuni_POSEBNA_Query


    '****************************************************************************
    '*                             PRIVATE VARIABLES
    '****************************************************************************

    Private Artikli_LIST As cls_osn_ARTIKAL_List
    ''' <summary>
    ''' Stays Nothing until StartOptions_SelectDjelatnik first runs, then is reused by every later
    ''' opening of that picker while the form lives.
    ''' </summary>
    Private Djelatnici_LIST As cls_osn_DJELATNIK_List
    Private NACIN_PLACANJAdtable As DataTable
    ''' <summary>
    ''' Loaded lazily by StartOptions_Tvrtka and then reused, the same way as Djelatnici_LIST.
    ''' </summary>
    Private Tvrtke_LIST As cls_osn_TVRTKA_List
    ''' <summary>
    ''' Loaded lazily by StartOptions_Osoba and then reused, the same way as the other cached lists.
    ''' </summary>
    Private Narucitelji_LIST As cls_osn_OSOBA_List
    Private KASEdtable As DataTable


    '****************************************************************************
    '*                          CONSTRUCTOR STARTUP
    '****************************************************************************


    Public Sub New()

        ' Construction errors are logged but not rethrown, so the form can still be shown,
        ' possibly only partly styled.
        Try

            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            UltraCalCombo_Datum_START.Value = Now()
            ' The default range runs from today to seven days ahead. Opened on day D, OK later
            ' widens it to 00:00:00 of D through 23:59:59 of D+7.
            UltraCalCombo_Datum_END.Value = Now().AddDays(7)

            ' Styling and button visibility come first, then the lookup fields are emptied so that
            ' OK sees no IDs and sends -1 for each filter until the user picks something.
            Display_GUI()
            ResetAllLabelaAndTextBoxes()
            SetAllStaticStrings()
        Catch ex As Exception
            ' Each handler in this form logs its exception with its own numeric tag, so a log
            ' entry can be traced back to the method that failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '****************************************************************************
    '*                          EVENT FUNCTIONS 
    '****************************************************************************

    Private Sub frm_adminPreg_FilterSelect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' This handler sees the keys on the form itself and acts as the keyboard route that
            ' the PC program type relies on when the buttons are hidden.
            If e.KeyCode = Keys.Escape Then
                ' Escape cancels only while neither calendar drop-down is open, so pressing Escape
                ' inside an open calendar does not also dismiss the whole form.
                If UltraCalCombo_Datum_START.DroppedDown = False And UltraCalCombo_Datum_END.DroppedDown = False Then
                    DialogResult = Windows.Forms.DialogResult.Cancel
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                ' F10 and F11 open the calculator and calendar dialogs held in mod_STARTUP,
                ' modally over this form.
                mod_STARTUP.memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                mod_STARTUP.memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.F9 Then
                ' F9 runs the same path as the OK button. Sender and e are passed as Nothing,
                ' which UltraButton_OK_Click never reads.
                UltraButton_OK_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350002" & vbNewLine & ex.ToString)
        End Try

    End Sub

    '****************************************************************************
    '*                            PUBLIC FUNCTIONS
    '****************************************************************************

    Public Sub ResetAllLabelaAndTextBoxes()

        Try
            ' Both the visible name and the ID label are cleared, because UltraButton_OK_Click
            ' decides whether to filter on the ID label alone.
            txt_djelatnik.Text = ""
            lbl_djelatnik_ID.Text = ""

            txt_tvrtka.Text = ""
            lbl_tvrtka_ID.Text = ""

            txt_osoba.Text = ""

            ' The status filter is decided from txt_status text in UltraButton_OK_Click, so
            ' emptying this box is enough to turn status filtering off (-1).
            txt_status.Text = ""

            lbl_narucitelj_ID.Text = ""
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350003" & vbNewLine & ex.ToString)
        End Try


    End Sub

    Public Sub SetAllStaticStrings()

        Try

            ' The window title and the headline label share one string.
            Me.Text = frmPonudeQuery_Headline

            lbl_headline.Text = frmPonudeQuery_Headline

            lbl_stat2_time.Text = str_PT_POCETNI_DAN
            lbl_stat3_time.Text = str_PT_ZAVRSNI_DAN

            lbl_stat1_djelatnik.Text = str_PT_DJELATNIK
            lbl_stat1_tvrtka.Text = str_PT_TVRTKA
            lbl_stat1_narucitelj.Text = str_PT_OSOBA
            lbl_stat1_status.Text = str_PT_STATUS

            ' The F-key hints start with the calendar text. Text-box GotFocus switches them to the
            ' lookup hints, and calendar Enter switches them back.
            lab_F_options_1.Text = frmPregFilter_F_Option_CalendarText_1 'PONUDA
            lab_F_options_2.Text = frmPregFilter_F_Option_CalendarText_2 'PONUDA
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350004" & vbNewLine & ex.ToString)
        End Try

    End Sub

    '****************************************************************************
    '*                          PRIVATE FUNCTIONS 
    '****************************************************************************

    Private Sub Display_GUI()

        ' Applies the skin colours and styles to every control, then chooses between on-screen
        ' buttons and F-key hint labels based on the licensed program type.
        Try

            'BACK COLOR
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' Label Headline
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_headline)

            ' LABELS
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat2_time)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat3_time)

            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_djelatnik)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_tvrtka)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_narucitelj)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_status)

            'Lost Focus
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_djelatnik)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_tvrtka)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_osoba)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_status)

            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_Datum_START)
            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_Datum_END)
            SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(UltraCalendarLookMain)

            'LABELS
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            ' BUTTONS
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Date_Start)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Date_End)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Djelatnik_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Djelatnik_CLEAR)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tvrtka_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tvrtka_CLEAR)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Osoba_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Osoba_CLEAR)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_status_SELECT)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_status_CLEAR)

            ' BUTTONS
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)

            ' BUTTONS
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)


            ' In the PC type every navigation, select, clear, OK and Cancel button is hidden and
            ' the F-key hint labels are shown, leaving the keyboard as the way to drive the form.
            ' Any other type does the reverse.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                UltraButton_Date_Start.Visible = False
                UltraButton_Date_End.Visible = False

                UltraButton_Djelatnik_SELECT.Visible = False
                UltraButton_Djelatnik_CLEAR.Visible = False

                UltraButton_Tvrtka_SELECT.Visible = False
                UltraButton_Tvrtka_CLEAR.Visible = False

                UltraButton_Osoba_SELECT.Visible = False
                UltraButton_Osoba_CLEAR.Visible = False

                UltraButton_status_SELECT.Visible = False
                UltraButton_status_CLEAR.Visible = False


                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_down.Visible = False
                UltraButton_up.Visible = False

                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True

            Else

                UltraButton_Date_Start.Visible = True
                UltraButton_Date_End.Visible = True

                UltraButton_Djelatnik_SELECT.Visible = True
                UltraButton_Djelatnik_CLEAR.Visible = True

                UltraButton_Tvrtka_SELECT.Visible = True
                UltraButton_Tvrtka_CLEAR.Visible = True

                UltraButton_Osoba_SELECT.Visible = True
                UltraButton_Osoba_CLEAR.Visible = True

                UltraButton_status_SELECT.Visible = True
                UltraButton_status_CLEAR.Visible = True


                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_down.Visible = True
                UltraButton_up.Visible = True

                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False

            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350005" & vbNewLine & ex.ToString)
        End Try


    End Sub

    '********************************************
    '              TXT_ALL
    '********************************************

    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_djelatnik.KeyDown, txt_tvrtka.KeyDown, txt_osoba.KeyDown, txt_status.KeyDown

        ' Keyboard handling is shared by the four lookup text boxes. The control is identified by
        ' its Name string, so renaming a text box in the designer silently disables its case here.
        Try

            ' The cast holds because this handler is attached only to TextBox controls.
            Dim Cur_SearchInfoTextBox As TextBox = CType(sender, TextBox)

            ' Enter and Down move forward in tab order, and Up moves backward. SelectNextControl
            ' uses tab stops only, includes nested controls, and wraps around at the ends.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            ElseIf e.KeyCode = Keys.F4 Then

                ' F4 opens the picker for the focused field, the same action as clicking the field
                ' or its SELECT button.
                Select Case Cur_SearchInfoTextBox.Name
                    Case "txt_VremInterval"
                    Case "txt_djelatnik"
                        StartOptions_SelectDjelatnik()
                    Case "txt_tvrtka"
                        StartOptions_Tvrtka()
                    Case "txt_osoba"
                        StartOptions_Osoba()
                    Case "txt_status"
                        StartOptions_Status()
                End Select

            ElseIf e.KeyCode = Keys.Back Then

                ' Backspace wipes the whole field and its ID at once rather than one character,
                ' keeping the name and the ID from ever disagreeing.
                Select Case Cur_SearchInfoTextBox.Name
                    Case "txt_djelatnik"
                        txt_djelatnik.Text = ""
                        lbl_djelatnik_ID.Text = ""

                        txt_djelatnik.Select()
                        txt_djelatnik.Focus()
                    Case "txt_tvrtka"
                        txt_tvrtka.Text = ""
                        lbl_tvrtka_ID.Text = ""

                        txt_tvrtka.Select()
                        txt_tvrtka.Focus()
                    Case "txt_osoba"
                        txt_osoba.Text = ""
                        lbl_narucitelj_ID.Text = ""

                        txt_osoba.Select()
                        txt_osoba.Focus()
                    Case "txt_status"
                        txt_status.Text = ""
                        lbl_status_ID.Text = ""

                        txt_status.Select()
                        txt_status.Focus()
                End Select
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350006" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_djelatnik.Click, txt_tvrtka.Click, txt_osoba.Click, txt_status.Click

        Try

            ' In the PC type a click on a field does nothing, so F4 is the only way to open a
            ' picker.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                Exit Sub

            End If

            ' Outside PC mode a click on a lookup field opens its picker directly, dispatched by
            ' control name as in txt_All_KeyDown.
            Dim Cur_SearchInfoTextBox As TextBox = CType(sender, TextBox)

            Select Case Cur_SearchInfoTextBox.Name
                Case "txt_VremInterval"
                Case "txt_djelatnik"
                    StartOptions_SelectDjelatnik()
                Case "txt_tvrtka"
                    StartOptions_Tvrtka()
                Case "txt_osoba"
                    StartOptions_Osoba()
                Case "txt_status"
                    StartOptions_Status()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350007" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_djelatnik.GotFocus, txt_tvrtka.GotFocus, txt_osoba.GotFocus, txt_status.GotFocus

        Try
            ' Applies the focused-text-box colours and swaps the F-key hints to the lookup-field
            ' wording.
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(CType(sender, TextBox))

            lab_F_options_1.Text = frmPregFilter_Foptions_1
            lab_F_options_2.Text = frmPregFilter_Foptions_2
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350008" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_djelatnik.LostFocus, txt_tvrtka.LostFocus, txt_osoba.LostFocus, txt_status.LostFocus

        Try

            ' Restores the unfocused colours. The hint text is left as it is until another control
            ' takes focus.
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(CType(sender, TextBox))

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350009" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub UltraCalCombo_Datum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraCalCombo_Datum_START.KeyDown, UltraCalCombo_Datum_END.KeyDown

        ' Arrow and Enter navigation for the two date combos, kept separate from the text-box
        ' handler because the combo must keep its keys while its calendar is open.
        Try

            'CAST DO OBJEKTA ZA PRETRAGU
            Dim Cur_CurrentTextBox As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            'EXIT IF IS DropedDOWN
            If Cur_CurrentTextBox.DroppedDown = True Then

                ' While the calendar is dropped down, keys are left to the calendar so that arrows
                ' move within it instead of between fields.
                Exit Sub

            End If

            Select Case e.KeyCode

                Case Keys.Enter

                    ' Marking the key handled keeps the combo from also acting on Enter after
                    ' focus has moved on.
                    e.Handled = True

                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case Keys.Down

                    e.Handled = True

                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case Keys.Up

                    e.Handled = True

                    ' Up uses fixed targets instead of tab order: from the start date it goes back
                    ' to txt_status, and from the end date to the start date. This mirrors
                    ' UltraButton_up_Click.
                    If Cur_CurrentTextBox.Name = "UltraCalCombo_Datum_START" Then

                        txt_status.Select()
                        txt_status.Focus()

                    ElseIf Cur_CurrentTextBox.Name = "UltraCalCombo_Datum_END" Then

                        UltraCalCombo_Datum_START.Select()
                        UltraCalCombo_Datum_START.Focus()

                    End If

                ' Escape is deliberately left unhandled here, so the form-level KeyDown decides
                ' whether to cancel.
                Case Keys.Escape

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350010" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub UltraCalCombo_Datum_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalCombo_Datum_START.Enter, UltraCalCombo_Datum_END.Enter

        Try

            Dim CurrentTextBoxObject As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            ' Enter and Leave colour the combo's Appearance directly, matching the text-box
            ' got-focus and lost-focus skin colours.
            CurrentTextBoxObject.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            CurrentTextBoxObject.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor

            ' Focusing a date combo brings back the calendar F-key hints that txt_ALL_GotFocus
            ' replaced.
            lab_F_options_1.Text = frmPregFilter_F_Option_CalendarText_1
            lab_F_options_2.Text = frmPregFilter_F_Option_CalendarText_2
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350011" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub UltraCalCombo_Datum_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalCombo_Datum_START.Leave, UltraCalCombo_Datum_END.Leave

        Try
            Dim CurrentTextBoxObject As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            CurrentTextBoxObject.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            CurrentTextBoxObject.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350012" & vbNewLine & ex.ToString)
        End Try

    End Sub

    '********************************************
    '              OK CANCEL
    '********************************************

    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click

        ' Builds the result from the current control state. Any failure is shown to the user as
        ' well as logged, and DialogResult stays unset, so the form remains open for correction.
        Try


            ' A fresh object is made on each OK, so nothing from an earlier confirmation carries
            ' over.
            SelQueryObject = New cls_preg_Racuni_POSEBNA_Query


            SelQueryObject.var_UseTime_Start = CDate(UltraCalCombo_Datum_START.Value)
            SelQueryObject.var_UseTime_End = CDate(UltraCalCombo_Datum_END.Value)

            ' Time parts are replaced so the range covers whole days. A start of 14:30 on day D
            ' becomes 00:00:00 of D, and an end on day E becomes 23:59:59 of E.
            SelQueryObject.var_UseTime_Start = New Date(SelQueryObject.var_UseTime_Start.Year, SelQueryObject.var_UseTime_Start.Month, SelQueryObject.var_UseTime_Start.Day, 0, 0, 0)
            SelQueryObject.var_UseTime_End = New Date(SelQueryObject.var_UseTime_End.Year, SelQueryObject.var_UseTime_End.Month, SelQueryObject.var_UseTime_End.Day, 23, 59, 59)

            'DJELATNIK
            If lbl_djelatnik_ID.Text <> "" Then
                ' An ID label is non-empty only after a picker returned OK. An empty label maps to
                ' ID -1 with an empty name, which the query object receives as no filter on that
                ' field. Non-numeric text would throw into the Catch.
                SelQueryObject.var_UseDjelatnik_ID = CType(lbl_djelatnik_ID.Text, Integer)
                SelQueryObject.var_UseDjelatnik_Name = txt_djelatnik.Text
            Else
                SelQueryObject.var_UseDjelatnik_ID = -1
                SelQueryObject.var_UseDjelatnik_Name = ""
            End If

            'TVRTKA
            If lbl_tvrtka_ID.Text <> "" Then
                SelQueryObject.var_UseTvrtka_ID = CType(lbl_tvrtka_ID.Text, Integer)
                SelQueryObject.var_UseTvrtka_Name = txt_tvrtka.Text
            Else
                SelQueryObject.var_UseTvrtka_ID = -1
                SelQueryObject.var_UseTvrtka_Name = ""
            End If

            'OSOBA
            If lbl_narucitelj_ID.Text <> "" Then
                SelQueryObject.var_UseNarucitelj_ID = CType(lbl_narucitelj_ID.Text, Integer)
                SelQueryObject.var_UseNarucitelj_Name = txt_osoba.Text
            Else
                SelQueryObject.var_UseNarucitelj_ID = -1
                SelQueryObject.var_UseNarucitelj_Name = ""
            End If

            'STATUS
            If txt_status.Text = str_ZATVORENO Then
                ' Status is matched on the displayed text, not lbl_status_ID. Text equal to
                ' str_ZATVORENO gives 1, str_OTVORENO gives 0, and anything else, including empty,
                ' gives -1.
                SelQueryObject.var_Status_ID = 1
            ElseIf txt_status.Text = str_OTVORENO Then
                SelQueryObject.var_Status_ID = 0
            Else
                SelQueryObject.var_Status_ID = -1
            End If

            ' Setting DialogResult on a modally shown form closes it, and the caller then reads
            ' SelQueryObject.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

            ' This is the only handler that shows its exception in frm_Pub_MESSAGEBOX before
            ' logging. The box is disposed once it is dismissed.
            Dim tmp_MsgBox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)

            tmp_MsgBox.ShowDialog()
            tmp_MsgBox.Dispose()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350013" & vbNewLine & ex.ToString)

        End Try


    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click

        Try

            ' Closes the dialog with Cancel. SelQueryObject keeps whatever value it had before.
            DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350014" & vbNewLine & ex.ToString)
        End Try

    End Sub

    '********************************************
    '              DOWN UP
    '********************************************

    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click

        Try

            ' Same forward move as Enter or Down in the fields, for use without a keyboard.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350015" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click

        Try

            ' When a date combo has focus, ActiveControl is its embedded editor of this type,
            ' compared by type name, and the editor's Parent name tells which combo it belongs to.
            If Me.ActiveControl.GetType.ToString = "Infragistics.Win.EmbeddableTextBoxWithUIPermissions" Then

                Dim Cur_SearchInfoTextBox As Infragistics.Win.EmbeddableTextBoxWithUIPermissions = CType(Me.ActiveControl, Infragistics.Win.EmbeddableTextBoxWithUIPermissions)

                ' A backward tab move from the embedded editor would not reliably leave the combo,
                ' so fixed targets are used, identical to the Up key in
                ' UltraCalCombo_Datum_KeyDown.
                Select Case Cur_SearchInfoTextBox.Parent.Name
                    Case "UltraCalCombo_Datum_START"
                        txt_status.Select()
                        txt_status.Focus()
                    Case "UltraCalCombo_Datum_END"
                        UltraCalCombo_Datum_START.Select()
                        UltraCalCombo_Datum_START.Focus()
                End Select

            Else

                ' Any other focused control steps backward in tab order with wrap-around.
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350016" & vbNewLine & ex.ToString)
        End Try

    End Sub

    '********************************************
    '              EVENT CLICK BUTTON
    '********************************************

    Private Sub UltraButton_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_status_CLEAR.Click, UltraButton_status_SELECT.Click, UltraButton_Djelatnik_CLEAR.Click, UltraButton_Djelatnik_SELECT.Click, UltraButton_Tvrtka_CLEAR.Click, UltraButton_Tvrtka_SELECT.Click, UltraButton_Osoba_CLEAR.Click, UltraButton_Osoba_SELECT.Click

        ' One handler serves all SELECT and CLEAR buttons. SELECT opens the matching picker, and
        ' CLEAR empties the name and ID pair and refocuses the field, the same as Backspace in
        ' txt_All_KeyDown.
        Try
            Dim CurrentButtonObject As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' Dispatch is by button Name string, so a renamed button falls through with no action.
            Select Case CurrentButtonObject.Name
                Case "UltraButton_Djelatnik_SELECT"
                    StartOptions_SelectDjelatnik()
                Case "UltraButton_Djelatnik_CLEAR"
                    txt_djelatnik.Text = ""
                    lbl_djelatnik_ID.Text = ""

                    txt_djelatnik.Select()
                    txt_djelatnik.Focus()
                Case "UltraButton_Tvrtka_SELECT"
                    StartOptions_Tvrtka()
                Case "UltraButton_Tvrtka_CLEAR"
                    txt_tvrtka.Text = ""
                    lbl_tvrtka_ID.Text = ""

                    txt_tvrtka.Select()
                    txt_tvrtka.Focus()
                Case "UltraButton_Osoba_SELECT"
                    StartOptions_Osoba()
                Case "UltraButton_Osoba_CLEAR"
                    txt_osoba.Text = ""
                    lbl_narucitelj_ID.Text = ""

                    txt_osoba.Select()
                    txt_osoba.Focus()
                Case "UltraButton_status_SELECT"
                    StartOptions_Status()

                Case "UltraButton_status_CLEAR"
                    txt_status.Text = ""
                    lbl_status_ID.Text = ""

                    txt_status.Select()
                    txt_status.Focus()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350017" & vbNewLine & ex.ToString)
        End Try


    End Sub

    Private Sub UltraButton_Dates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Date_Start.Click, UltraButton_Date_End.Click

        Try


            Dim CurrentButtonObject As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' Each date button toggles its combo's drop-down open or closed.
            Select Case CurrentButtonObject.Name
                Case "UltraButton_Date_Start"
                    If UltraCalCombo_Datum_START.DroppedDown = True Then
                        UltraCalCombo_Datum_START.DroppedDown = False
                    Else
                        UltraCalCombo_Datum_START.DroppedDown = True
                    End If
                Case "UltraButton_Date_End"
                    If UltraCalCombo_Datum_END.DroppedDown = True Then
                        UltraCalCombo_Datum_END.DroppedDown = False
                    Else
                        UltraCalCombo_Datum_END.DroppedDown = True
                    End If
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350018" & vbNewLine & ex.ToString)
        End Try


    End Sub

    Public Sub StartOptions_SelectDjelatnik()

        ' Opens the medium list picker for djelatnik rows. Only an OK result changes the field, so
        ' cancelling keeps the previous selection.
        Try

            '********************************************
            '                      DOHVATI DJELATNIKE
            '********************************************

            If Djelatnici_LIST Is Nothing Then

                ' Fetched once per form instance with argument True. Later openings reuse the
                ' cached list, so database changes made after the first load are not seen until a
                ' new form is created.
                Djelatnici_LIST = var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(True)

            End If


            Dim DialogObject As New frm_Pub_LIST_SELECT_MEDIUM

            DialogObject.enum_FormSelectMedData = Enum_SelectListMedium.DJELATNICI

            ' The picker is given the cached list's view; the value that comes back is read from
            ' its selected row.
            DialogObject.SetData(Djelatnici_LIST.Lista_DView)

            DialogObject.ShowDialog()

            If DialogObject.DialogResult = Windows.Forms.DialogResult.OK Then

                ' The ID from column dj_id_pk goes into the label as text, for
                ' UltraButton_OK_Click to convert back to Integer, and the name comes from
                ' dj_name.
                lbl_djelatnik_ID.Text = mod_convert_data_DB_To_APP_Get_INTEGER(DialogObject.sel_Row.Cells("dj_id_pk").Value)
                txt_djelatnik.Text = mod_convert_data_DB_To_APP_Get_TEXT(DialogObject.sel_Row.Cells("dj_name").Value)

            End If

            ' The picker is created on each call and disposed here, after its selected row has
            ' been read.
            DialogObject.Dispose()

            ' Focus returns to the lookup field, so keyboard navigation continues from there.
            txt_djelatnik.Select()
            txt_djelatnik.Select()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350019" & vbNewLine & ex.ToString)
        End Try


    End Sub

    Public Sub StartOptions_Tvrtka()

        Try

            ' DOHVATI TVRTKE

            If Tvrtke_LIST Is Nothing Then

                ' Loaded once with argument -1 and then cached. The selection is read from the
                ' tv_id_pk and tv_ime columns.
                Tvrtke_LIST = var_DatabaseObject.DBase_Get_TVRTKE_LISTA(-1)

            End If


            Dim DialogObject As New frm_Pub_LIST_SELECT_MEDIUM

            DialogObject.enum_FormSelectMedData = Enum_SelectListMedium.TVRTKE

            DialogObject.SetData(Tvrtke_LIST.Lista_DView)

            DialogObject.ShowDialog()

            If DialogObject.DialogResult = Windows.Forms.DialogResult.OK Then

                lbl_tvrtka_ID.Text = mod_convert_data_DB_To_APP_Get_INTEGER(DialogObject.sel_Row.Cells("tv_id_pk").Value)
                txt_tvrtka.Text = mod_convert_data_DB_To_APP_Get_TEXT(DialogObject.sel_Row.Cells("tv_ime").Value)

            End If

            DialogObject.Dispose()

            txt_tvrtka.Select()
            txt_tvrtka.Select()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350020" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub StartOptions_Osoba()

        Try

            ' DOHVATI NARUCITELJE

            If Narucitelji_LIST Is Nothing Then

                ' Loaded once with argument -1 and then cached. The selection fills
                ' lbl_narucitelj_ID and txt_osoba from na_id_pk and na_ime.
                Narucitelji_LIST = var_DatabaseObject.DBase_Get_NARUCITELJI_LISTA(-1)

            End If


            Dim DialogObject As New frm_Pub_LIST_SELECT_MEDIUM

            DialogObject.enum_FormSelectMedData = Enum_SelectListMedium.NARUCITELJI

            DialogObject.SetData(Narucitelji_LIST.Lista_DView)

            DialogObject.ShowDialog()

            If DialogObject.DialogResult = Windows.Forms.DialogResult.OK Then

                lbl_narucitelj_ID.Text = mod_convert_data_DB_To_APP_Get_INTEGER(DialogObject.sel_Row.Cells("na_id_pk").Value)
                txt_osoba.Text = mod_convert_data_DB_To_APP_Get_TEXT(DialogObject.sel_Row.Cells("na_ime").Value)

            End If

            DialogObject.Dispose()

            txt_osoba.Select()
            txt_osoba.Select()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2062350021" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub StartOptions_Status()

        Try
            ' The status picker uses the small list dialog and a table from
            ' mod_datatables_get_OTVORENO_ZATVORENO built on each call, so nothing is cached for
            ' status.
            Dim DialogObject As New frm_Pub_LIST_SELECT_SMALL

            DialogObject.enum_CurFormSelectListSmall = Enum_SelectListSmall.OTVORENO_ZATVORENO

            DialogObject.SetData(mod_datatables_get_OTVORENO_ZATVORENO())

            DialogObject.ShowDialog()

            If DialogObject.DialogResult = Windows.Forms.DialogResult.OK Then

                ' The ID and Name columns fill lbl_status_ID and txt_status. UltraButton_OK_Click
                ' later derives the status from the Name text alone.
                lbl_status_ID.Text = mod_convert_data_DB_To_APP_Get_INTEGER(DialogObject.sel_SortByRow.Cells("ID").Value)
                txt_status.Text = mod_convert_data_DB_To_APP_Get_TEXT(DialogObject.sel_SortByRow.Cells("Name").Value)

            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("234234243" & vbNewLine & ex.ToString)
        End Try

    End Sub

End Class
