' Shows a modal dialog that collects a report date range and optional article-group and article
' filters, then packs them into a new cls_sklad_REPORT_Ruc_Query in SelQueryObject when the user
' confirms. The constructor sets default dates, applies skin styling, clears the filter fields and
' sets captions, in that order. Each filter is chosen through a StartOptions_ method, which opens
' a list-selection dialog and writes the chosen ID into an ID label and the name into the matching
' text box; the OK handler later reads those labels. Keys do the same work as buttons: F4 opens a
' picker, Backspace clears, Enter/Down and Up move focus, F9 confirms and Escape cancels. In PC
' program mode the on-screen buttons are hidden and F-key hint labels are shown instead.
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinSchedule


Public Class frm_Skladiste_Report_RUC_Query
    'Forms Variables
    Public SelQueryObject As cls_sklad_REPORT_Ruc_Query
    '----------
    Private Artikli_LIST As cls_osn_ARTIKAL_List
    ''' <summary>
    ''' Cache filled the first time the group picker opens and reused afterwards without querying
    ''' again, so groups added later appear only in a new instance of this form.
    ''' </summary>
    Private Grupe_Artikala_LIST As cls_osn_GRUPA_ARTIKALA_List
    '---------------------------------------------
    '---------------------------------------------
    '---------------------------------------------
    Public Sub New()
        MyBase.New()

        ' InitializeComponent must run before anything else touches the controls; if any step
        ' throws, the error is logged with its code and the form is still created, possibly with
        ' only part of its setup applied.
        Try
            'This call is required by the Windows Form Designer.
            InitializeComponent()

            Me.UltraCalCombo_Datum_START.Value = Now
            ' Default range: a form opened on day D offers D as the start and D plus seven days as
            ' the end, with the times of day discarded later by the OK handler.
            Me.UltraCalCombo_Datum_END.Value = Now.AddDays(7)

            'Add any initialization after the InitializeComponent() call.
            Call Display_GUI()

            Call ResetAllLabelaAndTextBoxes()

            Call SetAllStaticStrings()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230000" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Private Sub frm_Sklad_ZPC_Query_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Escape cancels only when neither calendar is dropped down, so pressing it while
                ' a calendar popup is open does not close the whole form.
                If UltraCalCombo_Datum_START.DroppedDown = False And UltraCalCombo_Datum_END.DroppedDown = False Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                Call memFrm_Calculator.ShowDialog()

            ElseIf e.KeyCode = Keys.F11 Then
                Call memFrm_Calendar.ShowDialog()

            ElseIf e.KeyCode = Keys.F9 Then
                ' The OK handler never uses its sender or event arguments, so passing Nothing lets
                ' F9 run exactly the same confirmation path as the button.
                Call UltraButton_OK_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230001" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Clearing both the text and its ID label is what makes the OK handler treat a filter as
    ''' absent and send -1 for it.
    ''' </summary>
    Public Sub ResetAllLabelaAndTextBoxes()
        Try
            Me.txt_grupa_artikala.Text = ""
            Me.lbl_grupa_artikala_ID.Text = ""

            Me.txt_artikal.Text = ""
            Me.lbl_artikal_ID.Text = ""
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230002" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frm_RUC_Query_Headline
            Me.lbl_main.Text = frm_RUC_Query_Headline
            Me.lbl_description.Text = frm_RUC_Query_Description

            Me.lbl_stat2_time.Text = str_PT_POCETNI_DAN
            Me.lbl_stat3_time.Text = str_PT_ZAVRSNI_DAN

            Me.lbl_stat1_grupa_artikala.Text = str_PT_GRUPA_ARTIKALA
            Me.lbl_stat1_artikal.Text = str_PT_ARTIKAL

            Me.lab_F_options_1.Text = frm_RUC_Query_F_Option_CalendarText_1
            Me.lab_F_options_2.Text = frm_RUC_Query_F_Option_CalendarText_2
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230003" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies skin styles to every label, text box, calendar and button, then chooses between two
    ''' input styles: PC mode hides all on-screen buttons and shows the F-key hint labels, and any
    ''' other program type shows the buttons and hides the hints.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            '------------------------
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_main)

            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_description)

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat2_time)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat3_time)

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat1_grupa_artikala)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat1_artikal)


            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)

            '-------------------------------------------------------------------------
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_grupa_artikala)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_artikal)
            '----------------------------------------------------------------------
            Call SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(Me.UltraCalCombo_Datum_START)
            Call SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(Me.UltraCalCombo_Datum_END)
            Call SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(Me.UltraCalendarLookMain)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Date_Start)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Date_End)
            '------------------------------
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Grupa_Artikala_SELECT)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Grupa_Artikala_CLEAR)
            '-----------------------------------------------------------------
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Artikal_SELECT)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Artikal_CLEAR)
            '--------------------------------------------------------
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraButton_Date_Start.Visible = False
                Me.UltraButton_Date_End.Visible = False
                '------------------------------
                Me.UltraButton_Grupa_Artikala_SELECT.Visible = False
                Me.UltraButton_Grupa_Artikala_CLEAR.Visible = False
                '-----------------------------------------------------------------
                Me.UltraButton_Artikal_SELECT.Visible = False
                Me.UltraButton_Artikal_CLEAR.Visible = False
                '--------------------------------------------------------
                Me.UltraButton_OK.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_up.Visible = False

                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
            Else
                Me.UltraButton_Date_Start.Visible = True
                Me.UltraButton_Date_End.Visible = True
                '------------------------------
                Me.UltraButton_Grupa_Artikala_SELECT.Visible = True
                Me.UltraButton_Grupa_Artikala_CLEAR.Visible = True
                '-----------------------------------------------------------------
                Me.UltraButton_Artikal_SELECT.Visible = True
                Me.UltraButton_Artikal_CLEAR.Visible = True
                '--------------------------------------------------------
                Me.UltraButton_OK.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_up.Visible = True

                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230004" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shared key handler for both filter text boxes. It tells them apart by the control's Name
    ''' string, so renaming either box in the designer silently stops F4 and Backspace from working
    ''' for it. Backspace clears the whole selection, text and ID together, so the two never
    ''' disagree.
    ''' </summary>
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_artikal.KeyDown, txt_grupa_artikala.KeyDown

        Try
            Dim txt_PRO As TextBox = CType(sender, TextBox)

            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                ' Moves to the next control in tab order, including nested controls, wrapping at
                ' the end.
                Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ElseIf e.KeyCode = Keys.Up Then
                Call Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            ElseIf e.KeyCode = Keys.F4 Then
                Select Case CStr(txt_PRO.Name)
                    Case "txt_grupa_artikala"
                        Call StartOptions_GRUPA_ARTIKALA()
                    Case "txt_artikal"
                        Call StartOptions_ARTIKAL()
                End Select
            ElseIf e.KeyCode = Keys.Back Then
                Select Case CStr(txt_PRO.Name)
                    Case "txt_grupa_artikala"
                        Me.txt_grupa_artikala.Text = ""
                        Me.lbl_grupa_artikala_ID.Text = ""
                        Me.txt_grupa_artikala.Select()
                        Me.txt_grupa_artikala.Focus()
                    Case "txt_artikal"
                        Me.txt_artikal.Text = ""
                        Me.lbl_artikal_ID.Text = ""
                        Me.txt_artikal.Select()
                        Me.txt_artikal.Focus()
                End Select
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230005" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Clicking a filter box opens its picker only outside PC mode; in PC mode the picker is
    ''' reached with F4.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_artikal.Click, txt_grupa_artikala.Click
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Exit Sub

            Dim txt_PRO As TextBox = CType(sender, TextBox)

            Select Case CStr(txt_PRO.Name)
                Case "txt_grupa_artikala"
                    Call StartOptions_GRUPA_ARTIKALA()
                Case "txt_artikal"
                    Call StartOptions_ARTIKAL()
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230006" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_artikal.GotFocus, txt_grupa_artikala.GotFocus
        Try
            Dim txt_PRO As TextBox = CType(sender, TextBox)

            ' Besides highlighting the box, this switches the hint labels to the text-box F-key
            ' texts; the calendar Enter handler switches them back to the calendar texts.
            Call SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(txt_PRO)
            '-------------------------------------------
            Me.lab_F_options_1.Text = frm_RUC_Query_Foptions_1
            Me.lab_F_options_2.Text = frm_RUC_Query_Foptions_2
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230007" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_artikal.LostFocus, txt_grupa_artikala.LostFocus
        Try
            Dim txt_PRO As TextBox = CType(sender, TextBox)

            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_PRO)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230008" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Private Sub UltraCalCombo_Datum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraCalCombo_Datum_START.KeyDown, UltraCalCombo_Datum_END.KeyDown
        Try
            Dim USER_DATE As UltraCalendarCombo = CType(sender, UltraCalendarCombo)

            ' While the popup is open, keys are left to the calendar so arrows and Enter navigate
            ' and pick days there instead of moving focus.
            If USER_DATE.DroppedDown = True Then Exit Sub

            Select Case e.KeyCode
                Case Keys.Enter
                    e.Handled = True
                    Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case Keys.Down
                    e.Handled = True
                    Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case Keys.Up
                    e.Handled = True
                    ' Up is routed explicitly rather than through SelectNextControl: from the
                    ' start date it goes to the article box, and from the end date to the start
                    ' date. This fixed reverse order must be kept in step with
                    ' UltraButton_up_Click.
                    If USER_DATE.Name = "UltraCalCombo_Datum_START" Then
                        Me.txt_artikal.Select()
                        Me.txt_artikal.Focus()
                    ElseIf USER_DATE.Name = "UltraCalCombo_Datum_END" Then
                        Me.UltraCalCombo_Datum_START.Select()
                        Me.UltraCalCombo_Datum_START.Focus()
                    End If
                ' Escape is deliberately left unhandled here so the form-level KeyDown can cancel
                ' the dialog.
                Case Keys.Escape

            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230009" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Private Sub UltraCalCombo_Datum_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalCombo_Datum_START.Enter, UltraCalCombo_Datum_END.Enter
        Try
            Dim USER_DATE As UltraCalendarCombo = CType(sender, UltraCalendarCombo)

            USER_DATE.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            USER_DATE.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor
            '-------------------------------------------
            Me.lab_F_options_1.Text = frm_RUC_Query_F_Option_CalendarText_1
            Me.lab_F_options_2.Text = frm_RUC_Query_F_Option_CalendarText_2
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230010" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Private Sub UltraCalCombo_Datum_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalCombo_Datum_START.Leave, UltraCalCombo_Datum_END.Leave
        Try
            Dim USER_DATE As UltraCalendarCombo = CType(sender, UltraCalendarCombo)

            USER_DATE.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            USER_DATE.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230011" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Private Sub UltraCalendarInfo_BeforeSelectedDateRangeChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeSelectedDateRangeChangeEventArgs) Handles UltraCalendarInfoMain_START.BeforeSelectedDateRangeChange, UltraCalendarInfoMain_END.BeforeSelectedDateRangeChange
        Try
            ' Suppresses the calendar library's own message box shown when a selection exceeds the
            ' maximum number of selected days.
            e.DisplayMaxSelectedDaysErrorMsg = False
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230012" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    '------------------------------------------------
    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            ' A fresh object is built on every confirmation, so no values from an earlier attempt
            ' carry over.
            SelQueryObject = New cls_sklad_REPORT_Ruc_Query

            SelQueryObject.var_Time_Start = CDate(Me.UltraCalCombo_Datum_START.Value)
            SelQueryObject.var_Time_End = CDate(Me.UltraCalCombo_Datum_END.Value)

            ' Widens the range to whole days: a start value at 14:35 on some day becomes 00:00:00
            ' of that day, and an end value at any time becomes 23:59:59 of its day, so records
            ' from the entire end day fall inside the range.
            SelQueryObject.var_Time_Start = New Date(SelQueryObject.var_Time_Start.Year, SelQueryObject.var_Time_Start.Month, SelQueryObject.var_Time_Start.Day, 0, 0, 0)
            SelQueryObject.var_Time_End = New Date(SelQueryObject.var_Time_End.Year, SelQueryObject.var_Time_End.Month, SelQueryObject.var_Time_End.Day, 23, 59, 59)

            ' An empty ID label means no group filter, sent as ID -1 with an empty name. Otherwise
            ' the label text, written by the picker as an integer string, is converted back with
            ' CInt.
            If Me.lbl_grupa_artikala_ID.Text <> "" Then
                SelQueryObject.var_GrupaArtikala_ID = CInt(Me.lbl_grupa_artikala_ID.Text)
                SelQueryObject.var_GrupaArtikala_Name = Me.txt_grupa_artikala.Text
            Else
                SelQueryObject.var_GrupaArtikala_ID = -1
                SelQueryObject.var_GrupaArtikala_Name = ""
            End If

            If Me.lbl_artikal_ID.Text <> "" Then
                SelQueryObject.var_Artikal_ID = CInt(Me.lbl_artikal_ID.Text)
                SelQueryObject.var_Artikal_Name = Me.txt_artikal.Text
            Else
                SelQueryObject.var_Artikal_ID = -1
                SelQueryObject.var_Artikal_Name = ""
            End If
            '----------------------------------------------------------------------

            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' On failure the error is shown and logged and DialogResult is not set, so the form
            ' stays open; SelQueryObject may already hold a partly filled new object at this
            ' point.
            Dim memOBJ As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            Call memOBJ.ShowDialog()
            '-------------
            Call mod_log_ErrorFileWrite("450230013" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230014" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click
        Try
            Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230015" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click
        Try
            ' When focus is inside an UltraCalendarCombo, ActiveControl is the combo's embedded
            ' editor box rather than the combo itself. The type name identifies that case, and the
            ' editor's Parent name tells which date field is active, giving the same Up order as
            ' the combo key handler.
            If Me.ActiveControl.GetType.ToString = "Infragistics.Win.EmbeddableTextBoxWithUIPermissions" Then
                Dim txt_PRO As EmbeddableTextBoxWithUIPermissions = CType(CObj(Me.ActiveControl), EmbeddableTextBoxWithUIPermissions)

                Select Case txt_PRO.Parent.Name
                    Case "UltraCalCombo_Datum_START"
                        Me.txt_artikal.Select()
                        Me.txt_artikal.Focus()
                    Case "UltraCalCombo_Datum_END"
                        Me.UltraCalCombo_Datum_START.Select()
                        Me.UltraCalCombo_Datum_START.Focus()
                End Select
            Else
                Call Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230016" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    '------------------------------------------------
    Private Sub UltraButton_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Artikal_SELECT.Click, UltraButton_Artikal_CLEAR.Click, UltraButton_Grupa_Artikala_SELECT.Click, UltraButton_Grupa_Artikala_CLEAR.Click
        Try
            Dim Btn_PRO As UltraButton = CType(sender, UltraButton)

            Select Case Btn_PRO.Name
                Case "UltraButton_Grupa_Artikala_SELECT"
                    Call StartOptions_GRUPA_ARTIKALA()
                Case "UltraButton_Grupa_Artikala_CLEAR"
                    Me.txt_grupa_artikala.Text = ""
                    Me.lbl_grupa_artikala_ID.Text = ""
                    Me.txt_grupa_artikala.Select()
                    Me.txt_grupa_artikala.Focus()
                Case "UltraButton_Artikal_SELECT"
                    Call StartOptions_ARTIKAL()
                Case "UltraButton_Artikal_CLEAR"
                    Me.txt_artikal.Text = ""
                    Me.lbl_artikal_ID.Text = ""
                    Me.txt_artikal.Select()
                    Me.txt_artikal.Focus()
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230017" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Dates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Date_Start.Click, UltraButton_Date_End.Click
        Try
            Dim Btn_PRO As UltraButton = CType(sender, UltraButton)

            ' Each date button toggles the popup of its own calendar combo, opening it if closed
            ' and closing it if open.
            Select Case Btn_PRO.Name
                Case "UltraButton_Date_Start"
                    If Me.UltraCalCombo_Datum_START.DroppedDown = True Then
                        Me.UltraCalCombo_Datum_START.DroppedDown = False
                    Else
                        Me.UltraCalCombo_Datum_START.DroppedDown = True
                    End If
                Case "UltraButton_Date_End"
                    If Me.UltraCalCombo_Datum_END.DroppedDown = True Then
                        Me.UltraCalCombo_Datum_END.DroppedDown = False
                    Else
                        Me.UltraCalCombo_Datum_END.DroppedDown = True
                    End If
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230018" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    '------------------------------------------------
    Public Sub StartOptions_ARTIKAL()
        Try
            Dim Query_Artikli As New cls_osn_ARTIKAL_List
            Query_Artikli.Query_ar_is_active = 1
            Query_Artikli = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(Query_Artikli)
            '---------------------------------------------------------------------------------
            Dim memFormSelect As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
            '--------------
            memFormSelect.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.ARTIKLI
            Call memFormSelect.SetData(Query_Artikli.Lista_DView)
            Call memFormSelect.ShowDialog()
            If (memFormSelect.DialogResult = Windows.Forms.DialogResult.OK) Then
                'Rtrn DATA
                Dim Artikal_ID As String = CStr(mod_convert_data_DB_To_APP_Get_INTEGER(memFormSelect.sel_Row.Cells("ar_id_pk").Value))
                Dim Artikal_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(memFormSelect.sel_Row.Cells("ar_naziv").Value)
                '---------
                Me.lbl_artikal_ID.Text = Artikal_ID
                Me.txt_artikal.Text = Artikal_Name
            End If
            ' The selected row's values are read before the picker is disposed, so the selection
            ' has already been copied into this form.
            Call memFormSelect.Dispose()

            Me.txt_artikal.Select()
            Me.txt_artikal.Select()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230019" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the article picker, except the group list is loaded once into Grupe_Artikala_LIST
    ''' and the same view object is handed to every picker opened from this form.
    ''' </summary>
    Public Sub StartOptions_GRUPA_ARTIKALA()
        Try
            If Grupe_Artikala_LIST Is Nothing Then
                Grupe_Artikala_LIST = New cls_osn_GRUPA_ARTIKALA_List
                Grupe_Artikala_LIST.Lista_DTable = var_DatabaseObject.DBase_Get_GRUPA_ARTIKALA()
                ' Only the table's DefaultView is passed to the picker; the table itself stays in
                ' the cached list object.
                Grupe_Artikala_LIST.Lista_DView = Grupe_Artikala_LIST.Lista_DTable.DefaultView
            End If
            '----------------------------------------------------------------------------------
            Dim memFormSelect As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
            '--------------
            memFormSelect.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.GRUPE_ARTIKALA
            Call memFormSelect.SetData(Grupe_Artikala_LIST.Lista_DView)
            Call memFormSelect.ShowDialog()
            If (memFormSelect.DialogResult = Windows.Forms.DialogResult.OK) Then
                'Rtrn DATA
                Dim GrupaArtikala_ID As String = CStr(memFormSelect.sel_Row.Cells("ga_id_pk").Value)
                Dim GrupaArtikala_Name As String = CStr(memFormSelect.sel_Row.Cells("ga_name").Value)
                '---------
                Me.txt_grupa_artikala.Text = GrupaArtikala_Name
                Me.lbl_grupa_artikala_ID.Text = GrupaArtikala_ID
            End If
            Call memFormSelect.Dispose()

            Me.txt_grupa_artikala.Select()
            Me.txt_grupa_artikala.Select()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450230020" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
End Class
