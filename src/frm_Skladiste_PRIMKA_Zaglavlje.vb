''' <summary>
''' Edits the header fields of a cls_sklad_PRIMKA_Item in a modal dialog. The caller passes the item
''' to SetData, which copies its values into text boxes and calendar combos. The user edits them by
''' keyboard or, outside PC mode, through on-screen keyboards, a supplier picker, date drop-down
''' buttons and hour/minute step buttons. OK (the button or F9) runs validation and then
''' UpdateCurrentPrimkaZaglavlje, which writes the controls back into CurPrimkaObj before the form
''' returns DialogResult.OK. The Validating handlers normalize the numeric boxes so the write-back
''' reads normalized text. SetData must run before any handler that reads or writes CurPrimkaObj.
''' </summary>
Public Class frm_Skladiste_PRIMKA_Zaglavlje

#Region " Constructor / Destructor"

    ''' <summary>
    ''' InitializeComponent has to come first because Display_GUI and SetAllStaticStrings both set
    ''' properties on the designer-created controls. Every step sits in one Try, so an error is only
    ''' logged, and the form may still open partly styled.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()

            Display_GUI()

            SetAllStaticStrings()

            ' A configuration flag decides whether the user may type over the system number. When
            ' it is off, the box still shows the value from SetData, and
            ' UpdateCurrentPrimkaZaglavlje still reads it back unchanged.
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_SISTEMSKI_BROJ_IZMJENA Then
                txt_sys_broj.Enabled = True
            Else
                txt_sys_broj.Enabled = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340800" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "Varijable"
    ''' <summary>
    ''' Supplier list, loaded from the database on the first supplier pick and reused for every
    ''' later pick on this form instance.
    ''' </summary>
    Private DOBAVLJACIlist As cls_osn_DOBAVLJAC_List

    ''' <summary>
    ''' The item being edited. SetData sets it, and UpdateCurrentPrimkaZaglavlje and the supplier
    ''' handlers write into it. After DialogResult.OK, callers read the edited values from here.
    ''' </summary>
    Public CurPrimkaObj As cls_sklad_PRIMKA_Item

#End Region

#Region " FORM ROUTINES"

    ''' <summary>
    ''' Form-level function keys: F9 saves, F10 and F11 open the shared calculator and calendar
    ''' dialogs, and Escape cancels.
    ''' </summary>
    Private Sub frm_Skladiste_Primka_Zaglavlje_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode

                'SAVE DATA
                Case Keys.F9
                    ' Calls the OK handler directly with no sender or event data; this works
                    ' because that handler uses neither. F9 therefore gets the same validate,
                    ' write-back and close sequence as the button.
                    UltraButton_OK_Click(Nothing, Nothing)

                    'calculator
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()

                    'KALENDAR
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()

                Case Keys.Escape
                    ' Escape cancels the form only when none of the three calendar drop-downs is
                    ' open. With a drop-down open, Escape leaves the form as it is.
                    If Not UltraCalCombo_DatumPrimke.DroppedDown And Not UltraCalCombo_DatumKnjizenja.DroppedDown And Not UltraCalCombo_DatumDospijeca.DroppedDown Then
                        DialogResult = Windows.Forms.DialogResult.Cancel
                    End If
                Case Else

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340802" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads an item into the controls. A Date whose year is 1 (the default Date value) is treated
    ''' as no date, and the calendar combo is left empty with DBNull.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_sklad_PRIMKA_Item)
        Try
            CurPrimkaObj = inObj

            ' Assigning the numeric RedniBrojUSistemu to Text relies on implicit conversion, so a
            ' system number of 42 shows as "42" with no formatting.
            txt_sys_broj.Text = CurPrimkaObj.RedniBrojUSistemu
            txt_broj_primke.Text = CurPrimkaObj.Broj

            txt_dobavljac.Text = CurPrimkaObj.Dobavljac.Naziv

            ' Year 1 is the empty marker for all three dates. UpdateCurrentPrimkaZaglavlje uses
            ' the same test on the posting date to decide whether the hour and minute apply.
            If CurPrimkaObj.Time.Year = 1 Then
                UltraCalCombo_DatumPrimke.Value = DBNull.Value

            Else
                UltraCalCombo_DatumPrimke.Value = CurPrimkaObj.Time

            End If

            If CurPrimkaObj.Time_Knjizenja.Year = 1 Then
                UltraCalCombo_DatumKnjizenja.Value = DBNull.Value

                ' With no posting date, the hour and minute boxes are seeded with the current
                ' time. If the user then picks a date, that time is what gets combined with it on
                ' save.
                txt_hour.Text = Now.Hour
                txt_minute.Text = Now.Minute

            Else
                UltraCalCombo_DatumKnjizenja.Value = CurPrimkaObj.Time_Knjizenja

                txt_hour.Text = CurPrimkaObj.Time_Knjizenja.Hour
                txt_minute.Text = CurPrimkaObj.Time_Knjizenja.Minute

            End If

            If CurPrimkaObj.Time_Dospijece.Year = 1 Then
                UltraCalCombo_DatumDospijeca.Value = DBNull.Value

            Else
                UltraCalCombo_DatumDospijeca.Value = CurPrimkaObj.Time_Dospijece

            End If

            ' The amounts are shown with two decimals and group separators from the current
            ' culture. For example, 1234.5 becomes "1,234.50" under an English culture.
            ' txt_Number_Validating applies the same format, so the boxes look alike after
            ' editing.
            txt_osnovica.Text = CurPrimkaObj.Iznos_Netto.ToString("####,##0.00")
            txt_pdv.Text = CurPrimkaObj.Iznos_PDV.ToString("####,##0.00")
            txt_ukupno.Text = CurPrimkaObj.Iznos_Total.ToString("####,##0.00")

            txt_napomena.Text = CurPrimkaObj.Napomena

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340803" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the caption, labels and F-key hint labels from the program's string resources.
    ''' lbl_F_options_1 and lbl_F_options_2 start with the general hints; the focus handlers later
    ''' swap them per control.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try

            Me.Text = frm_Primka_Zaglavlje_Main
            lbl_main.Text = frm_Primka_Zaglavlje_Main

            lbl_Stat_1.Text = str_PT_SISTEMSKI_BROJ
            lbl_Stat_2.Text = str_PT_BROJ_PRIMKE
            lbl_Stat_3.Text = str_PT_NAZIV_DOBAVLJACA

            lbl_Stat_4.Text = str_PT_DATUM_PRIMKE
            lbl_Stat_5.Text = str_PT_DATUM_KNJIZENJA
            lbl_Stat_6.Text = str_PT_DATUM_DOSPIJECA

            lbl_Stat_7.Text = str_PT_IZNOS_OSNOVICE
            lbl_Stat_8.Text = str_PT_IZNOS_PDV
            lbl_Stat_9.Text = str_PT_UKUPAN_IZNOS

            lbl_Stat_11.Text = str_PT_NAPOMENA

            lbl_Stat_14.Text = str_PT_VRIJEME_KNJIZENJA

            lbl_F_options_1.Text = frm_Primka_Zaglavlje_Foptiopns_Rest_1
            lbl_F_options_2.Text = frm_Primka_Zaglavlje_Foptiopns_Rest_2

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340804" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every header control back into CurPrimkaObj. It needs SetData to have assigned
    ''' CurPrimkaObj first, otherwise the first assignment throws and the catch only logs it. The OK
    ''' handler calls Me.Validate before this so the focused box is already normalized.
    ''' </summary>
    Public Sub UpdateCurrentPrimkaZaglavlje()
        Try
            CurPrimkaObj.Broj = txt_broj_primke.Text
            ' The system number and the amounts go through the shared conversion helpers rather
            ' than direct casts. The text they receive is the form produced by the Validating
            ' handlers.
            CurPrimkaObj.RedniBrojUSistemu = mod_convert_data_STRING_To_INTEGER(txt_sys_broj.Text)

            ' Each calendar combo Value, which may be a date, DBNull or Nothing, is converted
            ' through the same helper used for database values.
            CurPrimkaObj.Time = mod_convert_data_DB_To_APP_Get_DATE(UltraCalCombo_DatumPrimke.Value)
            CurPrimkaObj.Time_Knjizenja = mod_convert_data_DB_To_APP_Get_DATE(UltraCalCombo_DatumKnjizenja.Value)
            CurPrimkaObj.Time_Dospijece = mod_convert_data_DB_To_APP_Get_DATE(UltraCalCombo_DatumDospijeca.Value)

            CurPrimkaObj.Iznos_Netto = mod_convert_data_STRING_To_DOUBLE(txt_osnovica.Text)
            CurPrimkaObj.Iznos_PDV = mod_convert_data_STRING_To_DOUBLE(txt_pdv.Text)
            CurPrimkaObj.Iznos_Total = mod_convert_data_STRING_To_DOUBLE(txt_ukupno.Text)

            CurPrimkaObj.Napomena = txt_napomena.Text

            'vrijeme knjizenja
            If CurPrimkaObj.Time_Knjizenja.Year = 1 Then
                ' prazno stoga necemo radit nista
            Else
                ' The posting date carries the time of day. When a posting date exists, the hour
                ' and minute boxes are trimmed, converted and merged in with seconds set to zero.
                ' For example, hour "14" and minute "5" give that day at 14:05:00.
                Dim varH As Integer = mod_convert_data_STRING_To_INTEGER(txt_hour.Text.Trim)
                Dim varM As Integer = mod_convert_data_STRING_To_INTEGER(txt_minute.Text.Trim)

                ' A new Date is built from the picked day's year, month and day, so any time
                ' component the combo carried is replaced. Hour or minute values outside 0–23 or
                ' 0–59 would throw here; txt_Number_Validating resets such values to 0 before this
                ' point.
                CurPrimkaObj.Time_Knjizenja = New Date(CurPrimkaObj.Time_Knjizenja.Year, CurPrimkaObj.Time_Knjizenja.Month, CurPrimkaObj.Time_Knjizenja.Day, varH, varM, 0)

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340805" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the supplier selection dialog and, on OK, copies the chosen row's do_id_pk and do_name
    ''' into CurPrimkaObj.Dobavljac and the supplier box. Three paths reach it: the supplier box
    ''' click, F4 in that box, and the select button.
    ''' </summary>
    Public Sub StartOption_SelectDobavljac()
        Try
            ' Lazy load: the database is queried only when the cached list is still Nothing, so a
            ' supplier added elsewhere after the first pick does not appear until the form is
            ' recreated.
            If DOBAVLJACIlist Is Nothing Then
                DOBAVLJACIlist = var_DatabaseObject.DBase_Get_DOBAVLJACI_LISTA()
            End If

            Dim FormEdit As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT

            FormEdit.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.DOBAVLJACI
            ' The enum value tells the shared list dialog which kind of data it is editing, and
            ' Lista_DView supplies the rows it shows.
            FormEdit.SetData(DOBAVLJACIlist.Lista_DView)

            FormEdit.ShowDialog()

            ' Nothing changes on Cancel. The column names must match those in the supplier list
            ' view, because sel_Row.Cells is indexed by name.
            If FormEdit.DialogResult = Windows.Forms.DialogResult.OK Then

                CurPrimkaObj.Dobavljac.ID = mod_convert_data_DB_To_APP_Get_INTEGER(FormEdit.sel_Row.Cells("do_id_pk").Value)
                CurPrimkaObj.Dobavljac.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(FormEdit.sel_Row.Cells("do_name").Value)

                txt_dobavljac.Text = mod_convert_data_DB_To_APP_Get_TEXT(FormEdit.sel_Row.Cells("do_name").Value)

            End If

            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' after its selected row has been read. Each pick creates a new dialog instance.
            FormEdit.Dispose()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340806" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region " GUI ROUTINES "

    ''' <summary>
    ''' Applies the skin colours and control styles, then chooses the layout by program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try

            'Set the background color for this form
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' The labels, text boxes, calendar combos and buttons are styled through shared
            ' helpers so this form matches the rest of the program. The text boxes start in their
            ' unfocused style.
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_main)

            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_5)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_6)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_7)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_8)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_9)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_11)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_14)

            SET_GUI_FORMS_LABEL_MAIN(lbl_separator_start)


            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_sys_broj)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_broj_primke)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_dobavljac)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_osnovica)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_pdv)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_ukupno)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_napomena)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_hour)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_minute)

            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_DatumPrimke)
            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_DatumKnjizenja)
            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_DatumDospijeca)

            SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(UltraCalendarLookMain)

            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)

            '
            ' FORMS BUTTON GUI
            '
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Dobavljac)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_DatumPrimke)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_DatumKnjizenja)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_DatumDospijeca)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Dobavljac_Clear)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_DatumPrimke_Clear)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_DatumKnjizenja_Clear)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_DatumDospijeca_Clear)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Hour_PLUS)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Hour_MINUS)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Minute_PLUS)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Minute_MINUS)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)


            ' The two layouts are exact opposites. PC mode hides every on-screen button and shows
            ' the F-key hint labels, and any other program type shows the buttons and hides the
            ' hints. A new button must be added to both branches.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Select_Dobavljac.Visible = False
                UltraButton_Select_DatumPrimke.Visible = False
                UltraButton_Select_DatumKnjizenja.Visible = False
                UltraButton_Select_DatumDospijeca.Visible = False

                UltraButton_Select_Dobavljac_Clear.Visible = False
                UltraButton_Select_DatumPrimke_Clear.Visible = False
                UltraButton_Select_DatumKnjizenja_Clear.Visible = False
                UltraButton_Select_DatumDospijeca_Clear.Visible = False

                UltraButton_Hour_PLUS.Visible = False
                UltraButton_Hour_MINUS.Visible = False
                UltraButton_Minute_PLUS.Visible = False
                UltraButton_Minute_MINUS.Visible = False

                UltraButton_Keyboard.Visible = False
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False

                lbl_F_options_1.Visible = True
                lbl_F_options_2.Visible = True

            Else
                UltraButton_Select_Dobavljac.Visible = True
                UltraButton_Select_DatumPrimke.Visible = True
                UltraButton_Select_DatumKnjizenja.Visible = True
                UltraButton_Select_DatumDospijeca.Visible = True

                UltraButton_Select_Dobavljac_Clear.Visible = True
                UltraButton_Select_DatumPrimke_Clear.Visible = True
                UltraButton_Select_DatumKnjizenja_Clear.Visible = True
                UltraButton_Select_DatumDospijeca_Clear.Visible = True

                UltraButton_Hour_PLUS.Visible = True
                UltraButton_Hour_MINUS.Visible = True
                UltraButton_Minute_PLUS.Visible = True
                UltraButton_Minute_MINUS.Visible = True

                UltraButton_Keyboard.Visible = True
                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_down.Visible = True
                UltraButton_up.Visible = True

                lbl_F_options_1.Visible = False
                lbl_F_options_2.Visible = False

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340807" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region " CONTROL ROUTINES"

    ''' <summary>
    ''' Keyboard navigation shared by all text boxes: Enter or Down moves forward and Up moves back.
    ''' In the supplier box, F4 opens the picker and Backspace clears the supplier.
    ''' </summary>
    Private Sub txt_All_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_dobavljac.KeyDown, txt_sys_broj.KeyDown, txt_broj_primke.KeyDown, txt_napomena.KeyDown, txt_hour.KeyDown, txt_minute.KeyDown, txt_osnovica.KeyDown, txt_pdv.KeyDown, txt_ukupno.KeyDown
        Try
            Dim varTxt As TextBox = CType(sender, TextBox)

            'Did the Enter key...
            If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then
                ' The SelectNextControl arguments are forward, tab stops only, include nested
                ' controls and wrap. As a result, Down on the last control wraps to the first.
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            ElseIf e.KeyCode = Windows.Forms.Keys.F4 Then
                ' Only the supplier box reacts to F4. The Select Case dispatches on the control's
                ' Name, so renaming a control in the designer silently disables its case.
                Select Case varTxt.Name

                    Case "txt_dobavljac"
                        StartOption_SelectDobavljac()

                End Select

            ElseIf e.KeyCode = Windows.Forms.Keys.Back Then
                ' Backspace in the supplier box clears the whole supplier instead of deleting one
                ' character.
                Select Case varTxt.Name

                    Case "txt_dobavljac"
                        txt_dobavljac.Text = ""
                        ' An ID of -1 with an empty name is the no-supplier state.
                        ' UltraButton_Dobavljac_Click sets the same pair, so the two must stay in
                        ' step.
                        CurPrimkaObj.Dobavljac.ID = -1
                        CurPrimkaObj.Dobavljac.Naziv = ""

                End Select

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340809" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the matching on-screen input for a clicked box, but only outside PC mode.
    ''' UltraButton_Keyboard_Click calls this too, passing the focused box. txt_hour and txt_minute
    ''' have no case here, so they are changed only by typing or by the step buttons.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dobavljac.Click, txt_sys_broj.Click, txt_broj_primke.Click, txt_napomena.Click, txt_osnovica.Click, txt_pdv.Click, txt_ukupno.Click
        Try
            ' In PC mode, clicks do nothing beyond normal focus, because input comes from the
            ' physical keyboard.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Exit Sub
            End If

            Dim varTxt As TextBox = CType(sender, TextBox)

            Select Case varTxt.Name

                Case "txt_sys_broj"
                    ' -1 is passed to the number keyboard when the box is empty or its text does
                    ' not parse as a Double. The inner Try swallows the parse error so the
                    ' keyboard still opens.
                    Dim varOBJ As Double = -1
                    Try
                        If Not txt_sys_broj.Text = "" Then
                            varOBJ = CDbl(txt_sys_broj.Text)
                        End If
                    Catch ex As Exception

                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(varOBJ, frm_Primka_Zaglavlje_Keyboard_SISTEMSKI_BROJ, True)

                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim varBROJ As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                        ' When the keyboard returns -1, the system number falls back to "1", which
                        ' is the same minimum that txt_Integer_Validating enforces.
                        If varBROJ = -1 Then
                            txt_sys_broj.Text = "1"
                        Else
                            txt_sys_broj.Text = varBROJ.ToString()
                        End If

                    End If

                ' The full keyboard receives the current text and the box's MaxLength, so the
                ' edited string is limited to what the box accepts. Focus is then returned to the
                ' box so navigation continues from it.
                Case "txt_broj_primke"
                    memFrm_Touch_Keyboard_FULL.SetData(txt_broj_primke.Text, txt_broj_primke.MaxLength, frm_Primka_Zaglavlje_Keyboard_BROJ_PRIMKE)

                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_broj_primke.Text = memFrm_Touch_Keyboard_FULL.keyboard_string

                    End If

                    txt_broj_primke.Select()
                    txt_broj_primke.Focus()

                ' Focus moves to the supplier box before the picker opens, so that after the
                ' dialog closes the hint labels and navigation refer to that box.
                Case "txt_dobavljac"
                    txt_dobavljac.Select()
                    txt_dobavljac.Focus()

                    StartOption_SelectDobavljac()

                Case "txt_osnovica"
                    Dim varOBJ As Double = -1
                    Try
                        If Not txt_osnovica.Text = "" Then
                            varOBJ = CDbl(txt_osnovica.Text)
                        End If
                    Catch ex As Exception

                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(varOBJ, frm_Primka_Zaglavlje_Keyboard_OSNOVICA, True)

                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim varBROJ As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                        ' For the amount boxes, a returned -1 becomes "0"; any other value is
                        ' formatted like SetData, for example 99 becomes "99.00".
                        If varBROJ = -1 Then
                            txt_osnovica.Text = "0"
                        Else
                            txt_osnovica.Text = varBROJ.ToString("####,##0.00")
                        End If

                    End If

                Case "txt_pdv"
                    Dim varOBJ As Double = -1
                    Try
                        If Not txt_pdv.Text = "" Then
                            varOBJ = CDbl(txt_pdv.Text)
                        End If
                    Catch ex As Exception

                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(varOBJ, frm_Primka_Zaglavlje_Keyboard_PDV, True)

                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim varBROJ As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                        If varBROJ = -1 Then
                            txt_pdv.Text = "0"
                        Else
                            txt_pdv.Text = varBROJ.ToString("####,##0.00")
                        End If

                    End If

                Case "txt_ukupno"
                    Dim varOBJ As Double = -1

                    Try
                        If Not txt_ukupno.Text = "" Then
                            varOBJ = CDbl(txt_ukupno.Text)
                        End If
                    Catch ex As Exception

                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(varOBJ, frm_Primka_Zaglavlje_Keyboard_UKUPNO, True)

                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim varBROJ As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                        If varBROJ = -1 Then
                            txt_ukupno.Text = "0"
                        Else
                            txt_ukupno.Text = varBROJ.ToString("####,##0.00")
                        End If

                    End If

                Case "txt_napomena"
                    memFrm_Touch_Keyboard_FULL.SetData(txt_napomena.Text, txt_napomena.MaxLength, frm_Primka_Zaglavlje_Keyboard_NAPOMENA)

                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_napomena.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If

                    txt_napomena.Select()
                    txt_napomena.Focus()
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340810" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the focused style and switches the F-key hints. The supplier box gets its own hint
    ''' pair, and every other box gets the general pair.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_dobavljac.GotFocus, txt_sys_broj.GotFocus, txt_broj_primke.GotFocus, txt_hour.GotFocus, txt_minute.GotFocus, txt_napomena.GotFocus, txt_osnovica.GotFocus, txt_pdv.GotFocus, txt_ukupno.GotFocus
        Try
            Dim varTxt As TextBox = CType(sender, TextBox)

            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(varTxt)

            ' In touch mode, the keyboard button is hidden while the supplier box has focus,
            ' because that box is edited through the picker rather than typed text.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then

                Select Case varTxt.Name
                    Case "txt_dobavljac"
                        UltraButton_Keyboard.Visible = False
                    Case "txt_KnjigUlRac"
                        UltraButton_Keyboard.Visible = False
                    Case Else
                        UltraButton_Keyboard.Visible = True
                End Select

            End If

            Select Case varTxt.Name
                Case "txt_dobavljac"
                    lbl_F_options_1.Text = frm_Primka_Zaglavlje_Foptiopns_Dobavljac_1
                    lbl_F_options_2.Text = frm_Primka_Zaglavlje_Foptiopns_Dobavljac_2

                Case Else
                    lbl_F_options_1.Text = frm_Primka_Zaglavlje_Foptiopns_Rest_1
                    lbl_F_options_2.Text = frm_Primka_Zaglavlje_Foptiopns_Rest_2

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340811" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the unfocused style on every box that the GotFocus handler highlighted.
    ''' </summary>
    Private Sub txt_ALL_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_dobavljac.LostFocus, txt_sys_broj.LostFocus, txt_broj_primke.LostFocus, txt_hour.LostFocus, txt_minute.LostFocus, txt_napomena.LostFocus, txt_osnovica.LostFocus, txt_pdv.LostFocus, txt_ukupno.LostFocus
        Try
            Dim varTxt As TextBox = CType(sender, TextBox)

            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(varTxt)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340812" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only letters are blocked in the numeric boxes. Digits, signs, separators and control keys
    ''' get through, and the Validating handlers make the final correction, for example "1-2"
    ''' becomes 0.
    ''' </summary>
    Private Sub txt_Numbers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sys_broj.KeyPress, txt_hour.KeyPress, txt_minute.KeyPress, txt_osnovica.KeyPress, txt_pdv.KeyPress, txt_ukupno.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340815" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Normalizes the amount, hour and minute boxes when focus leaves them. Anything IsNumeric
    ''' rejects becomes 0. The event is never cancelled, so focus always moves on.
    ''' </summary>
    Private Sub txt_Number_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_osnovica.Validating, txt_pdv.Validating, txt_ukupno.Validating, txt_minute.Validating, txt_hour.Validating
        Try
            Dim varTxt As TextBox = CType(sender, TextBox)
            Dim varOBJ As Double = 0

            ' IsNumeric screens the text before CDbl. If CDbl still throws, the empty Catch leaves
            ' varOBJ at 0.
            If Not IsNumeric(varTxt.Text) Then
                varOBJ = 0
            Else
                Try
                    varOBJ = CDbl(varTxt.Text)

                Catch ex As Exception

                End Try
            End If

            Select Case varTxt.Name
                Case "txt_hour"
                    ' An hour outside 0–23 resets to 0 rather than being clamped, so "25" becomes
                    ' "0". The value is written back through implicit conversion with no decimals,
                    ' so "7" stays "7".
                    If varOBJ > 23 Or varOBJ < 0 Then
                        varOBJ = 0
                    End If

                    varTxt.Text = varOBJ

                Case "txt_minute"
                    If varOBJ > 59 Or varOBJ < 0 Then
                        varOBJ = 0
                    End If

                    varTxt.Text = varOBJ

                Case Else
                    ' The three amount boxes get the two-decimal format: for example "1234,5"
                    ' under a comma-decimal culture becomes "1.234,50".
                    varTxt.Text = varOBJ.ToString("####,##0.00")

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340816" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Normalizes the system number on leave. Non-numeric text and any value below 1 become 1, so
    ''' the saved number is at least 1.
    ''' </summary>
    Private Sub txt_Integer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sys_broj.Validating
        Try
            Dim varTxt As TextBox = CType(sender, TextBox)
            Dim varOBJ As Double = 0

            If Not IsNumeric(varTxt.Text) Then
                varOBJ = 1
            Else
                Try
                    varOBJ = CDbl(varTxt.Text)

                    ' Values below 1 are raised to 1: "0" and "-3" both end as "1".
                    If varOBJ < 1 Then
                        varOBJ = 1
                    End If

                Catch ex As Exception

                End Try
            End If

            ' Double.ToString without a format is used here, so a whole number shows with no
            ' decimals, for example 12 becomes "12".
            varTxt.Text = varOBJ.ToString()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340816" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' Ultra Calendar Combo
    '
    Private Sub UltraCalCombo_Datum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraCalCombo_DatumDospijeca.KeyDown, UltraCalCombo_DatumKnjizenja.KeyDown, UltraCalCombo_DatumPrimke.KeyDown
        Try
            ' This handler is attached to all three calendar combos, so the sender is cast back to
            ' UltraCalendarCombo.
            Dim varTxt As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)
            ' While a drop-down is open, the keys belong to the calendar grid, so arrow keys move
            ' the selected day instead of the focus.
            If varTxt.DroppedDown Then
                Exit Sub
            End If

            'Did the Enter key...
            Select Case e.KeyCode
                ' Setting Handled stops the combo from also acting on the key after focus has
                ' moved.
                Case Windows.Forms.Keys.Enter
                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case Windows.Forms.Keys.Down
                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case Windows.Forms.Keys.Up
                    e.Handled = True

                    ' Up uses a fixed backward chain instead of SelectNextControl: DatumKnjizenja
                    ' goes to DatumPrimke, DatumPrimke goes to DatumDospijeca, and DatumDospijeca
                    ' goes to the supplier box. UltraButton_up_Click repeats the same chain, so a
                    ' change here must be made there too.
                    If varTxt.Name = "UltraCalCombo_DatumPrimke" Then
                        UltraCalCombo_DatumDospijeca.Select()
                        UltraCalCombo_DatumDospijeca.Focus()

                    ElseIf varTxt.Name = "UltraCalCombo_DatumKnjizenja" Then
                        UltraCalCombo_DatumPrimke.Select()
                        UltraCalCombo_DatumPrimke.Focus()

                    ElseIf varTxt.Name = "UltraCalCombo_DatumDospijeca" Then
                        txt_dobavljac.Select()
                        txt_dobavljac.Focus()

                    End If
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340817" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalCombo_DatumDospijeca.Enter, UltraCalCombo_DatumKnjizenja.Enter, UltraCalCombo_DatumPrimke.Enter
        Try
            Dim varTxt As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)
            ' The calendar combos are given the same focus colours as the text boxes by hand,
            ' through their Appearance. The helpers used for text boxes are not applied to them.
            varTxt.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            varTxt.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor

            'ACTIVATE BACKSPACE CLEAR
            lbl_F_options_1.Text = frm_Primka_Zaglavlje_Foptiopns_Calendar_1
            ' Shows the calendar-specific F-key hints while a date combo has focus. The next text
            ' box focus replaces them.
            lbl_F_options_2.Text = frm_Primka_Zaglavlje_Foptiopns_Calendar_2

            'Hide Keyboard Button.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                ' In touch mode, the keyboard button is hidden for date combos, since its handler
                ' opens keyboards only for text boxes.
                UltraButton_Keyboard.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340818" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCalCombo_DatumDospijeca.Leave, UltraCalCombo_DatumKnjizenja.Leave, UltraCalCombo_DatumPrimke.Leave
        Try
            Dim varTxt As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)
            ' Restores the unfocused colours set in the Enter handler.
            varTxt.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            varTxt.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340819" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' Callendar Info
    '
    Private Sub UltraCalendarInfoMain_BeforeSelectedDateRangeChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeSelectedDateRangeChangeEventArgs) Handles UltraCalendarInfo_DatumPrimke.BeforeSelectedDateRangeChange, UltraCalendarInfo_DatumKnjizenja.BeforeSelectedDateRangeChange, UltraCalendarInfo_DatumDospijeca.BeforeSelectedDateRangeChange
        Try
            ' Turns off the built-in message the calendar info components show when a selection
            ' would exceed their maximum number of days.
            e.DisplayMaxSelectedDaysErrorMsg = False

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340820" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    ' Ultra Buttons/General
    '
    Private Sub UltraButton_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            ' Validate raises Validating on the control that still has focus, so a value typed and
            ' not yet left is normalized before the write-back reads it.
            Me.Validate()
            UpdateCurrentPrimkaZaglavlje()

            'Set the Result
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' The only handler that shows the error to the user as well as logging it, since here
            ' a failure means the header was not saved.
            Dim FormMessageBox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            FormMessageBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340821" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            'Set the Result
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340822" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Datum_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Select_DatumDospijeca.Click, UltraButton_Select_DatumKnjizenja.Click, UltraButton_Select_DatumPrimke.Click, UltraButton_Select_DatumPrimke_Clear.Click, UltraButton_Select_DatumKnjizenja_Clear.Click, UltraButton_Select_DatumDospijeca_Clear.Click
        Try
            ' One handler serves the three drop-down buttons and the three clear buttons, and
            ' dispatches on the button Name.
            Dim varBut As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Select Case varBut.Name
                Case "UltraButton_Select_DatumPrimke"
                    ' Each select button toggles its combo's drop-down, so a second press closes a
                    ' calendar that is already open.
                    If UltraCalCombo_DatumPrimke.DroppedDown Then
                        UltraCalCombo_DatumPrimke.DroppedDown = False
                    Else
                        UltraCalCombo_DatumPrimke.DroppedDown = True
                    End If

                Case "UltraButton_Select_DatumKnjizenja"
                    If UltraCalCombo_DatumKnjizenja.DroppedDown Then
                        UltraCalCombo_DatumKnjizenja.DroppedDown = False
                    Else
                        UltraCalCombo_DatumKnjizenja.DroppedDown = True
                    End If

                Case "UltraButton_Select_DatumDospijeca"
                    If UltraCalCombo_DatumDospijeca.DroppedDown Then
                        UltraCalCombo_DatumDospijeca.DroppedDown = False
                    Else
                        UltraCalCombo_DatumDospijeca.DroppedDown = True
                    End If


                Case "UltraButton_Select_DatumPrimke_Clear"
                    ' Clearing sets Value to Nothing and then focuses the combo, so the calendar
                    ' hints appear and the user can pick a new date straight away.
                    UltraCalCombo_DatumPrimke.Value = Nothing
                    UltraCalCombo_DatumPrimke.Select()
                    UltraCalCombo_DatumPrimke.Focus()

                Case "UltraButton_Select_DatumKnjizenja_Clear"
                    UltraCalCombo_DatumKnjizenja.Value = Nothing
                    UltraCalCombo_DatumKnjizenja.Select()
                    UltraCalCombo_DatumKnjizenja.Focus()

                Case "UltraButton_Select_DatumDospijeca_Clear"
                    UltraCalCombo_DatumDospijeca.Value = Nothing
                    UltraCalCombo_DatumDospijeca.Select()
                    UltraCalCombo_DatumDospijeca.Focus()

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340823" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Dobavljac_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Select_Dobavljac.Click, UltraButton_Select_Dobavljac_Clear.Click
        Try
            ' One handler serves both supplier buttons. Select opens the picker, and Clear applies
            ' the same no-supplier state as Backspace in the supplier box.
            Dim varBut As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Select Case varBut.Name
                Case "UltraButton_Select_Dobavljac"
                    txt_dobavljac.Select()
                    txt_dobavljac.Focus()

                    StartOption_SelectDobavljac()

                Case "UltraButton_Select_Dobavljac_Clear"
                    txt_dobavljac.Select()
                    txt_dobavljac.Focus()
                    txt_dobavljac.Text = ""
                    CurPrimkaObj.Dobavljac.ID = -1
                    CurPrimkaObj.Dobavljac.Naziv = ""

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340824" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' The focused control is cast to TextBox and passed as the sender to txt_ALL_Click, so
            ' the on-screen keyboard opens as if that box had been clicked.
            Dim varCont As Control = Me.ActiveControl
            Dim varTxt As TextBox = CType(varCont, TextBox)

            txt_ALL_Click(varTxt, Nothing)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340826" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_down_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click
        Try
            ' Moves forward like the Down key, with the same SelectNextControl arguments.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340827" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_up_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click
        Try
            ' When a calendar combo has focus, ActiveControl is its embedded editor text box, not
            ' the combo itself. The type name identifies that case, and Parent.Name gives the
            ' combo, so the same Up chain as the keyboard handler can be applied.
            If Me.ActiveControl.GetType.ToString = "Infragistics.Win.EmbeddableTextBoxWithUIPermissions" Then
                Dim varTxt As Infragistics.Win.EmbeddableTextBoxWithUIPermissions = CType(Me.ActiveControl, Infragistics.Win.EmbeddableTextBoxWithUIPermissions)
                Dim varC As String = varTxt.Parent.Name

                Select Case varC
                    Case "UltraCalCombo_DatumPrimke"
                        UltraCalCombo_DatumDospijeca.Select()
                        UltraCalCombo_DatumDospijeca.Focus()

                    Case "UltraCalCombo_DatumKnjizenja"
                        UltraCalCombo_DatumPrimke.Select()
                        UltraCalCombo_DatumPrimke.Focus()

                    Case "UltraCalCombo_DatumDospijeca"
                        txt_dobavljac.Select()
                        txt_dobavljac.Focus()

                End Select

            Else
                ' For every other control, Up moves backward in tab order and wraps.
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340828" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Steps the hour or minute by one with wrap-around: hour 23 plus one gives 0, and minute 0
    ''' minus one gives 59. Focus then returns to the changed box.
    ''' </summary>
    Private Sub UltraButton_PLUS_MINUS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Hour_PLUS.Click, UltraButton_Hour_MINUS.Click, UltraButton_Minute_PLUS.Click, UltraButton_Minute_MINUS.Click
        Try
            Dim varBut As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Dim varB As Integer = 0

            Select Case varBut.Name
                Case "UltraButton_Hour_PLUS"
                    ' The text is converted to an Integer implicitly. If the text is not a whole
                    ' number, the conversion throws and the catch logs it, leaving the box
                    ' unchanged.
                    varB = txt_hour.Text
                    varB = varB + 1
                    If varB > 23 Then
                        varB = 0
                    End If

                    txt_hour.Text = varB
                    txt_hour.Select()
                    txt_hour.Focus()

                Case "UltraButton_Hour_MINUS"
                    varB = txt_hour.Text
                    varB = varB - 1
                    If varB < 0 Then
                        varB = 23
                    End If

                    txt_hour.Text = varB
                    txt_hour.Select()
                    txt_hour.Focus()
                Case "UltraButton_Minute_PLUS"
                    varB = txt_minute.Text
                    varB = varB + 1
                    If varB > 59 Then
                        varB = 0
                    End If

                    txt_minute.Text = varB
                    txt_minute.Select()
                    txt_minute.Focus()

                Case "UltraButton_Minute_MINUS"
                    varB = txt_minute.Text
                    varB = varB - 1
                    If varB < 0 Then
                        varB = 59
                    End If

                    txt_minute.Text = varB
                    txt_minute.Select()
                    txt_minute.Focus()

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340829" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
