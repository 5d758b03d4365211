' Provides a modal dialog that edits the header fields of a cls_sklad_IZDATNICA_Item: its number,
' dispatch place, description, note, and date with hour and minute. The caller passes the object
' to SetData, which copies its values into the controls. The user edits either with the keyboard
' and F-keys (PC mode) or with on-screen buttons and touch keyboards (touch mode); Display_GUI
' picks the mode once, at construction. On OK, Validate normalises the focused field,
' UpdateCurrentIzdatnicaZaglavlje writes the controls back into the same object, and the dialog
' returns OK. A dispatch-place selection or clear is written straight into the object as it
' happens, so Cancel does not undo it.
Option Strict Off
Imports System.Data
Imports System.Data.SqlClient

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Shared.Clipboard
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Data.Series
Imports Infragistics.UltraChart.Data.ChartDataBinder
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Resources.Appearance
Imports System.ComponentModel


Public Class frm_Skladiste_IZDATNICA_Zaglavlje
    ''' <summary>
    ''' Cached dispatch-place list. It is loaded from the database on the first selection only and
    ''' then reused while this form instance lives, so rows added later are not seen until a new
    ''' form is created.
    ''' </summary>
    Dim MJESTA_OTPREMElist As cls_osn_MJESTO_OTPREME_List

    ''' <summary>
    ''' The object being edited, assigned by SetData. The selection, clear and OK paths all
    ''' dereference it, so SetData must run first; otherwise each of those handlers raises a null
    ''' reference that its Catch logs.
    ''' </summary>
    Public CurIzdatnicaObj As cls_sklad_IZDATNICA_Item

#Region "Windows  Form Designer"

#End Region


#Region "Init"

    ''' <summary>
    ''' InitializeComponent must run first so that Display_GUI and SetAllStaticStrings find their
    ''' controls. If any step throws, the error is logged and the form is still returned, only
    ''' partly styled or labelled.
    ''' </summary>
    Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901200" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Gives PC mode keyboard routes for the buttons Display_GUI hides there. F9 runs the same
    ''' handler as the OK button, with Nothing arguments, which it does not use.
    ''' </summary>
    Private Sub frm_Skladiste_Izdatnica_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode

                Case Keys.F9 'SAVE
                    Call UltraButton_OK_Click(Nothing, Nothing)
                Case Keys.F10 'CALCULATOR
                    mod_STARTUP.memFrm_Calculator.ShowDialog()
                Case Keys.F11 'CALENDAR
                    mod_STARTUP.memFrm_Calendar.ShowDialog()
                ' Escape cancels the dialog only while the calendar is closed, so a first Escape
                ' with the calendar open just closes the calendar.
                Case Keys.Escape
                    If UltraCalCombo_Datum.DroppedDown = False Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901202" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Loads the editor from inObj and keeps a reference to it rather than a copy, so all later
    ''' writes, including dispatch-place picks, change the caller's object.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_sklad_IZDATNICA_Item)
        Try
            CurIzdatnicaObj = inObj

            txt_sys_broj.Text = CurIzdatnicaObj.Broj

            txt_mjesto_otpreme.Text = CurIzdatnicaObj.MjestoOtpremeName


            txt_opis.Text = CurIzdatnicaObj.Opis
            txt_napomena.Text = CurIzdatnicaObj.Napomena

            ' Year 1 is the default Date value, treated here as "no date". The calendar is then
            ' left empty and the hour and minute boxes are prefilled with the current time, so a
            ' date picked later gets the present time by default.
            If CurIzdatnicaObj.Time.Year = 1 Then
                UltraCalCombo_Datum.Value = DBNull.Value
                ' Integer assigned to Text is converted implicitly, which Option Strict Off
                ' allows; minute 5 shows as "5", not "05".
                txt_hour.Text = Now.Hour
                txt_minute.Text = Now.Minute
            Else
                UltraCalCombo_Datum.Value = CurIzdatnicaObj.Time
                txt_hour.Text = CurIzdatnicaObj.Time.Hour
                txt_minute.Text = CurIzdatnicaObj.Time.Minute
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901203" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form title and all labels from mod_LANGUAGE. The hint labels start with the
    ''' general texts, which the focus handlers later swap per field.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Main

            lbl_main.Text = mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Main

            lbl_Stat_1.Text = mod_LANGUAGE.str_PT_BROJ_IZDATNICE
            lbl_Stat_2.Text = mod_LANGUAGE.str_PT_UDALJENA_LOKACIJA
            lbl_Stat_3.Text = mod_LANGUAGE.str_PT_NADNEVAK_IZDATNICE
            lbl_Stat_4.Text = mod_LANGUAGE.str_PT_OPIS_IZDATNICE
            lbl_Stat_5.Text = mod_LANGUAGE.str_PT_NAPOMENA
            lbl_Stat_6.Text = mod_LANGUAGE.str_PT_VRIJEME_IZDATNICE
            lbl_F_options_1.Text = mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Foptiopns_Rest_1
            lbl_F_options_2.Text = mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Foptiopns_Rest_2
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901204" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the controls back into CurIzdatnicaObj. The dispatch place is not read here, because
    ''' StartOption_SelectMjestoOtpreme and the clear paths already store its ID and name directly.
    ''' </summary>
    Public Sub UpdateCurrentIzdatnicaZaglavlje()
        Try
            CurIzdatnicaObj.Broj = mod_CONVERT_DATA.mod_convert_data_STRING_To_INTEGER(txt_sys_broj.Text)

            CurIzdatnicaObj.Opis = txt_opis.Text
            CurIzdatnicaObj.Napomena = txt_napomena.Text

            ' The calendar value is converted to a Date, and year 1 is again taken as "no date".
            ' In that case hour and minute are skipped and the stored time stays at the default
            ' value.
            CurIzdatnicaObj.Time = mod_convert_data_DB_To_APP_Get_DATE(UltraCalCombo_Datum.Value)

            If CurIzdatnicaObj.Time.Year <> 1 Then
                Dim temp_Hour As Integer = mod_CONVERT_DATA.mod_convert_data_STRING_To_INTEGER(txt_hour.Text.Trim)
                Dim temp_Minute As Integer = mod_CONVERT_DATA.mod_convert_data_STRING_To_INTEGER(txt_minute.Text.Trim)

                ' New Date needs the hour in 0–23 and the minute in 0–59. The Validating handlers
                ' enforce this when the fields lose focus, and OK runs them first.
                CurIzdatnicaObj.Time = New Date(CurIzdatnicaObj.Time.Year, CurIzdatnicaObj.Time.Month, CurIzdatnicaObj.Time.Day, temp_Hour, temp_Minute, 0)
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901205" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region


#Region "Options"

    ''' <summary>
    ''' Opens the shared list-select popup on the dispatch places. The list is built on the first
    ''' call only. On OK, the chosen row's mo_id_pk and mo_oznaka go into the object and the text
    ''' box at once. A new popup is created and disposed on every call.
    ''' </summary>
    Public Sub StartOption_SelectMjestoOtpreme()
        Try

            If (MJESTA_OTPREMElist Is Nothing) Then
                MJESTA_OTPREMElist = New cls_osn_MJESTO_OTPREME_List
                MJESTA_OTPREMElist.Lista_DTable = var_DatabaseObject.DBase_Get_MJESTA_OTPREME
                ' The popup is given the table's DefaultView rather than the table, and the same
                ' view object is handed over again on every later call.
                MJESTA_OTPREMElist.Lista_DView = MJESTA_OTPREMElist.Lista_DTable.DefaultView
            End If

            Dim Frm_popup_select_list_with_edit As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
            Frm_popup_select_list_with_edit.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.MJESTA_OTPREME
            Frm_popup_select_list_with_edit.SetData(MJESTA_OTPREMElist.Lista_DView)

            Frm_popup_select_list_with_edit.ShowDialog()

            If (Frm_popup_select_list_with_edit.DialogResult = Windows.Forms.DialogResult.OK) Then
                ' Both cells are run through the DB-to-app converters, so a DBNull in the selected
                ' row becomes the converters' default instead of failing.
                CurIzdatnicaObj.MjestoOtpremeID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Frm_popup_select_list_with_edit.sel_Row.Cells("mo_id_pk").Value)
                CurIzdatnicaObj.MjestoOtpremeName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Frm_popup_select_list_with_edit.sel_Row.Cells("mo_oznaka").Value)

                ' The text box takes the raw cell value through implicit conversion, while the
                ' object gets the converted text. The two agree for ordinary non-null values.
                txt_mjesto_otpreme.Text = Frm_popup_select_list_with_edit.sel_Row.Cells("mo_oznaka").Value
            End If
            Frm_popup_select_list_with_edit.Dispose()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901206" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "GUI"
    ''' <summary>
    ''' Applies skin colours and control styles, then shows one of two input modes. PC mode hides
    ''' every on-screen button and shows the F-key hint labels; any other program type shows the
    ''' buttons and hides the hints. As a result, the hint texts swapped by the focus handlers are
    ''' visible only in PC mode.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor


            ' LABELS
            SET_GUI_FORMS_LABEL_MAIN(lbl_main)
            SET_GUI_FORMS_LABEL_MAIN(lbl_separator_start)


            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_5)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_6)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)

            ' COMBOBOx
            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(UltraCalCombo_Datum)
            SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(UltraCalendarLookMain)

            ' TEXTBOXES
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_hour)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_minute)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_mjesto_otpreme)

            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_opis)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_sys_broj)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_napomena)

            ' BUTTONS
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_MjOtpreme)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_MjOtpreme_Clear)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Nadnevak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Select_Nadnevak_Clear)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Hour_PLUS)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Hour_MINUS)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Minute_PLUS)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Minute_MINUS)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                UltraButton_Select_MjOtpreme.Visible = False
                UltraButton_Select_MjOtpreme_Clear.Visible = False
                UltraButton_Select_Nadnevak.Visible = False
                UltraButton_Select_Nadnevak_Clear.Visible = False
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
                UltraButton_Select_MjOtpreme.Visible = True
                UltraButton_Select_MjOtpreme_Clear.Visible = True
                UltraButton_Select_Nadnevak.Visible = True
                UltraButton_Select_Nadnevak_Clear.Visible = True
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901207" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


#Region "TextBoxes"

    ''' <summary>
    ''' Shared navigation for every text box. Enter or Down moves forward in tab order and Up moves
    ''' back. F4 opens the dispatch-place list, and Backspace clears the selection, but both act
    ''' only in that box; other boxes handle Backspace normally.
    ''' </summary>
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_opis.KeyDown, txt_napomena.KeyDown, txt_mjesto_otpreme.KeyDown, txt_hour.KeyDown, txt_minute.KeyDown, txt_sys_broj.KeyDown
        Try
            Dim temp_txt As TextBox = CType(sender, System.Windows.Forms.TextBox)

            If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
                Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf (e.KeyCode = Keys.Up) Then
                Call Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            ElseIf (e.KeyCode = Keys.F4) Then

                Select Case temp_txt.Name
                    Case txt_mjesto_otpreme.Name
                        Call StartOption_SelectMjestoOtpreme()
                End Select

            ElseIf (e.KeyCode = Keys.Back) Then
                Select Case temp_txt.Name
                    Case txt_mjesto_otpreme.Name
                        txt_mjesto_otpreme.Text = ""
                        ' -1 marks "no dispatch place". The clear button uses the same value, so
                        ' both clear routes leave the object in the same state.
                        CurIzdatnicaObj.MjestoOtpremeID = -1
                        CurIzdatnicaObj.MjestoOtpremeName = ""
                End Select
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901209" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' In touch mode, tapping a field opens the matching on-screen input; PC mode returns at once
    ''' so clicks just place the caret. UltraButton_Keyboard_Click also calls this method, passing
    ''' the focused text box as sender.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_opis.Click, txt_napomena.Click, txt_mjesto_otpreme.Click, txt_sys_broj.Click
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Exit Sub
            End If


            Dim temp_txt As TextBox = CType(sender, System.Windows.Forms.TextBox)

            Select Case temp_txt.Name
                Case txt_sys_broj.Name
                    ' -1 is sent to the numeric keyboard when the box is empty or its text does
                    ' not parse as a Double, for example "abc".
                    Dim temp_val As Double = -1
                    Try
                        If txt_sys_broj.Text <> "" Then
                            temp_val = CDbl(txt_sys_broj.Text)
                        End If
                    Catch ex As Exception
                    End Try

                    mod_STARTUP.memFrm_Touch_Keyboard_NUMBER.SetData(temp_val, mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Keyboard_SISTEMSKI_BROJ, True)
                    mod_STARTUP.memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    If mod_STARTUP.memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim new_val As Double = mod_STARTUP.memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                        ' A keyboard result of -1 is stored as "1", so this route never leaves -1
                        ' in the number box. Example: an empty box left unchanged returns -1 and
                        ' becomes "1".
                        If new_val = -1 Then
                            txt_sys_broj.Text = "1"
                        Else
                            txt_sys_broj.Text = new_val.ToString
                        End If
                    End If

                ' Focusing the box before opening the list brings its highlighting and hint texts
                ' into step, and leaves focus there after the popup closes.
                Case txt_mjesto_otpreme.Name
                    txt_mjesto_otpreme.Select()
                    txt_mjesto_otpreme.Focus()
                    Call StartOption_SelectMjestoOtpreme()

                Case txt_opis.Name
                    ' MaxLength is passed on so that the touch keyboard can keep the entered text
                    ' within the box's limit.
                    mod_STARTUP.memFrm_Touch_Keyboard_FULL.SetData(txt_opis.Text, txt_opis.MaxLength, mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Keyboard_OPIS)
                    mod_STARTUP.memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If mod_STARTUP.memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_opis.Text = mod_STARTUP.memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If

                    ' Focus is restored after the modal keyboard closes, so the Keyboard, up and
                    ' down buttons act on this box next.
                    txt_opis.Select()
                    txt_opis.Focus()

                Case txt_napomena.Name
                    mod_STARTUP.memFrm_Touch_Keyboard_FULL.SetData(txt_napomena.Text, txt_napomena.MaxLength, mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Keyboard_NAPOMENA)
                    mod_STARTUP.memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If mod_STARTUP.memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_napomena.Text = mod_STARTUP.memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If

                    txt_napomena.Select()
                    txt_napomena.Focus()
            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901210" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Highlights the focused box. In touch mode it hides the Keyboard button for the dispatch
    ''' place, which is chosen from a list rather than typed, and shows the button for every other
    ''' box. It also switches the hint labels between the dispatch-place texts and the general
    ''' texts.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_opis.GotFocus, txt_napomena.GotFocus, txt_mjesto_otpreme.GotFocus, txt_hour.GotFocus, txt_minute.GotFocus, txt_sys_broj.GotFocus
        Try
            ' SELECT FULL TEXT
            Dim temp_txt As TextBox = CType(sender, System.Windows.Forms.TextBox)
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(temp_txt)

            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH) Then
                Select Case temp_txt.Name
                    Case txt_mjesto_otpreme.Name
                        UltraButton_Keyboard.Visible = False
                    Case Else
                        UltraButton_Keyboard.Visible = True
                End Select
            End If

            Select Case temp_txt.Name
                Case txt_mjesto_otpreme.Name
                    lbl_F_options_1.Text = mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Foptiopns_MjOtpreme_1
                    lbl_F_options_2.Text = mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Foptiopns_MjOtpreme_2
                Case Else
                    lbl_F_options_1.Text = mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Foptiopns_Rest_1
                    lbl_F_options_2.Text = mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Foptiopns_Rest_2
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901211" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the unfocused look that SET_GUI_FORMS_TEXTBOX_GOT_FOCUS changed.
    ''' </summary>
    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_opis.LostFocus, txt_napomena.LostFocus, txt_mjesto_otpreme.LostFocus, txt_hour.LostFocus, txt_minute.LostFocus, txt_sys_broj.LostFocus
        Try
            Dim temp_txt As TextBox = CType(sender, System.Windows.Forms.TextBox)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(temp_txt)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901212" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Blocks letters only; digits, signs, spaces and punctuation still get through. Range and
    ''' format are settled later by txt_ALL_Validating.
    ''' </summary>
    Private Sub txt_ALL_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_hour.KeyPress, txt_minute.KeyPress
        Try
            Dim temp_txt As TextBox = CType(sender, System.Windows.Forms.TextBox)

            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901213" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Normalises hour and minute when the box loses focus or when Validate runs. Text that does
    ''' not convert to Integer leaves 0, and values out of range are reset to 0 rather than clamped:
    ''' hour "25" becomes "0", minute "-1" becomes "0", and "abc" becomes "0". e.Cancel is never
    ''' set, so focus always moves on.
    ''' </summary>
    Private Sub txt_ALL_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_hour.Validating, txt_minute.Validating
        Try
            Dim temp_txt As TextBox = CType(sender, System.Windows.Forms.TextBox)

            Dim temp_val As Integer = 0
            Try
                temp_val = CType(temp_txt.Text, Integer)
            Catch ex As Exception
            End Try

            Select Case temp_txt.Name
                Case txt_hour.Name
                    If (temp_val > 23) Or (temp_val < 0) Then
                        temp_val = 0
                    End If
                Case txt_minute.Name
                    If (temp_val > 59) Or (temp_val < 0) Then
                        temp_val = 0
                    End If
            End Select

            ' Writing back the number also tidies the text, for example " 7" becomes "7". This
            ' keeps the later integer parse and New Date within range.
            temp_txt.Text = temp_val
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901214" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region

#Region "TextBoxes NUmbers"

    ''' <summary>
    ''' Same letter-only filter as the hour and minute boxes; other characters are left for
    ''' txt_Integer_Validating.
    ''' </summary>
    Private Sub txt_Numbers_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_sys_broj.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340815" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Forces the number to be numeric and at least 1. Empty or non-numeric text becomes "1", and
    ''' "0" or "-3" becomes "1". Fractions pass unchanged, so "2.5" stays "2.5" until
    ''' UpdateCurrentIzdatnicaZaglavlje converts it to an integer.
    ''' </summary>
    Private Sub txt_Integer_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_sys_broj.Validating
        Try
            Dim temp_txt As TextBox = CType(sender, System.Windows.Forms.TextBox)

            Dim temp_val As Double = 0
            If IsNumeric(temp_txt.Text) = False Then
                temp_val = 1
            Else
                Try
                    temp_val = CDbl(temp_txt.Text)
                    If temp_val < 1 Then temp_val = 1
                Catch ex As Exception
                End Try
            End If

            temp_txt.Text = temp_val.ToString
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340816" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "COMBOS"
    ''' <summary>
    ''' Keyboard navigation out of the calendar combo. It does nothing while the calendar is dropped
    ''' down, so the arrow keys and Enter work inside the calendar. Otherwise e.Handled stops the
    ''' combo from also acting on the key.
    ''' </summary>
    Private Sub UltraCalCombo_Datum_KeyDown(sender As Object, e As KeyEventArgs) Handles UltraCalCombo_Datum.KeyDown
        Try
            Dim temp_CalCombo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)
            If temp_CalCombo.DroppedDown Then Exit Sub

            Select Case e.KeyCode
                Case Keys.Enter
                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case Keys.Down
                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case Keys.Up
                    e.Handled = True
                    ' Up goes straight to the dispatch-place box rather than stepping back with
                    ' SelectNextControl. UltraButton_up_Click does the same for the on-screen up
                    ' button.
                    txt_mjesto_otpreme.Select()
                    txt_mjesto_otpreme.Focus()
                ' Escape is matched but left unhandled here; cancelling with Escape is decided in
                ' the form's KeyDown handler, which checks DroppedDown.
                Case Keys.Escape
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901215" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Combobox DateTime"
    ''' <summary>
    ''' Gives the calendar combo the same focus colours the text boxes get, and shows the calendar
    ''' hint texts. In touch mode the Keyboard button is hidden, since the date is not typed.
    ''' </summary>
    Private Sub UltraCalCombo_Datum_END_Enter(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum.Enter
        Try
            Dim temp_txt As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            temp_txt.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            temp_txt.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor

            lbl_F_options_1.Text = mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Foptiopns_Calendar_1
            lbl_F_options_2.Text = mod_LANGUAGE.frm_Izdatnica_Zaglavlje_Foptiopns_Calendar_2

            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH) Then
                UltraButton_Keyboard.Visible = False
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901216" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraCalCombo_Datum_END_Leave(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum.Leave
        Try
            Dim temp_txt As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            temp_txt.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            temp_txt.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901217" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Suppresses the calendar's built-in message about exceeding the maximum number of selected
    ''' days.
    ''' </summary>
    Private Sub UltraCalendarInfoMain_BeforeSelectedDateRangeChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeSelectedDateRangeChangeEventArgs) Handles UltraCalendarInfo_Main.BeforeSelectedDateRangeChange
        Try
            e.DisplayMaxSelectedDaysErrorMsg = False
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901218" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Buttons"

    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            ' Validate first runs the Validating handler of the focused box, so an unnormalised
            ' hour, minute or number is fixed before UpdateCurrentIzdatnicaZaglavlje reads it.
            ' UpdateCurrentIzdatnicaZaglavlje logs and swallows its own exceptions, so OK is still
            ' returned if it stops partway.
            Me.Validate()
            Call UpdateCurrentIzdatnicaZaglavlje()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901219" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Closes the dialog without writing the text fields back. A dispatch place chosen or
            ' cleared earlier has already been stored in CurIzdatnicaObj.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901220" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' The date button toggles the calendar drop-down. The clear button empties the value and moves
    ''' focus to the combo, which turns on its highlighting and calendar hint texts.
    ''' </summary>
    Private Sub UltraButton_Datum_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Select_Nadnevak.Click, UltraButton_Select_Nadnevak_Clear.Click
        Try
            Dim temp_btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Select Case temp_btn.Name
                Case UltraButton_Select_Nadnevak.Name
                    If UltraCalCombo_Datum.DroppedDown = True Then
                        UltraCalCombo_Datum.DroppedDown = False
                    Else
                        UltraCalCombo_Datum.DroppedDown = True
                    End If

                Case UltraButton_Select_Nadnevak_Clear.Name
                    ' With the value emptied, the date conversion on OK yields "no date", and the
                    ' hour and minute are then not applied.
                    UltraCalCombo_Datum.Value = Nothing
                    UltraCalCombo_Datum.Select()
                    UltraCalCombo_Datum.Focus()

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901221" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Focus moves to the dispatch-place box first, so its highlighting and hint texts show. The
    ''' button then either opens the list or clears the selection exactly as Backspace does.
    ''' </summary>
    Private Sub UltraButton_MjestoOtpreme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Select_MjOtpreme.Click, UltraButton_Select_MjOtpreme_Clear.Click
        Try
            Dim temp_btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            txt_mjesto_otpreme.Select()
            txt_mjesto_otpreme.Focus()

            Select Case temp_btn.Name
                Case UltraButton_Select_MjOtpreme.Name
                    StartOption_SelectMjestoOtpreme()
                Case UltraButton_Select_MjOtpreme_Clear.Name
                    txt_mjesto_otpreme.Text = ""
                    CurIzdatnicaObj.MjestoOtpremeID = -1
                    CurIzdatnicaObj.MjestoOtpremeName = ""
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901222" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region


#Region "Buttons GENERAL"


    ''' <summary>
    ''' Opens the touch keyboard for whichever text box has focus by reusing txt_ALL_Click. If the
    ''' focused control is not a TextBox, the cast throws and the error is logged. The hour and
    ''' minute boxes have no case in txt_ALL_Click, so the button does nothing for them.
    ''' </summary>
    Private Sub UltraButton_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try
            Dim temp_focus As System.Windows.Forms.Control = Me.ActiveControl
            Dim temp_TXT As System.Windows.Forms.TextBox = CType(temp_focus, System.Windows.Forms.TextBox)
            Call txt_ALL_Click(temp_TXT, Nothing)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901223" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' On-screen equivalent of Enter or Down: focus moves to the next control in tab order,
    ''' wrapping at the end.
    ''' </summary>
    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click
        Try
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901224" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' On-screen equivalent of Up. When the calendar combo is being edited, the focused control is
    ''' its embedded editor, found by matching the type name as a string. Its parent's name
    ''' identifies the combo, and focus jumps to the dispatch-place box. Any other control steps
    ''' back in tab order.
    ''' </summary>
    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click
        Try
            If Me.ActiveControl.GetType.ToString = "Infragistics.Win.EmbeddableTextBoxWithUIPermissions" Then
                Dim OsobaObj As Infragistics.Win.EmbeddableTextBoxWithUIPermissions = CType(Me.ActiveControl, Infragistics.Win.EmbeddableTextBoxWithUIPermissions)
                Dim temp_parent_name As String = OsobaObj.Parent.Name

                ' Only the calendar combo has a case, so an embedded editor inside any other
                ' parent leaves focus where it is.
                Select Case temp_parent_name
                    Case UltraCalCombo_Datum.Name
                        txt_mjesto_otpreme.Select()
                        txt_mjesto_otpreme.Focus()
                End Select
            Else
                Call Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901225" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Steps the hour or minute by one and wraps around: hour 23 plus gives 0, hour 0 minus gives
    ''' 23, minute 59 plus gives 0, and minute 0 minus gives 59. CInt on empty or non-numeric text
    ''' throws, which the Catch logs, and the value stays unchanged.
    ''' </summary>
    Private Sub UltraButton_PLUS_MINUS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Hour_PLUS.Click, UltraButton_Hour_MINUS.Click, UltraButton_Minute_PLUS.Click, UltraButton_Minute_MINUS.Click
        Try
            Dim temp_btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Dim temp_M As Integer = 0

            Select Case temp_btn.Name
                Case UltraButton_Hour_PLUS.Name
                    temp_M = CInt(txt_hour.Text)
                    temp_M += 1
                    If temp_M > 23 Then temp_M = 0
                    txt_hour.Text = temp_M
                    ' Focus returns to the edited box, so its Validating handler runs again when
                    ' focus leaves or when OK calls Validate.
                    txt_hour.Select()
                    txt_hour.Focus()
                Case UltraButton_Hour_MINUS.Name
                    temp_M = CInt(txt_hour.Text)
                    temp_M -= 1
                    If temp_M < 0 Then temp_M = 23
                    txt_hour.Text = temp_M
                    txt_hour.Select()
                    txt_hour.Focus()


                Case UltraButton_Minute_PLUS.Name
                    temp_M = CInt(txt_minute.Text)
                    temp_M += 1
                    If temp_M > 59 Then temp_M = 0
                    txt_minute.Text = temp_M
                    txt_minute.Select()
                    txt_minute.Focus()
                Case UltraButton_Minute_MINUS.Name
                    temp_M = CInt(txt_minute.Text)
                    temp_M -= 1
                    If temp_M < 0 Then temp_M = 59
                    txt_minute.Text = temp_M
                    txt_minute.Select()
                    txt_minute.Focus()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7901226" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
