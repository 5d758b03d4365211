' Shows and edits one cls_osn_OSOBA_Item record in a modal dialog. The constructor styles the
' controls, then the caller passes a record and a Enum_DialogMode to DisplayData, which picks the
' controls and fills them. That call has to come before the form is shown, because the Load
' handler sets the captions from the mode DisplayData stored. Read-only mode shows labels and edit
' modes show textboxes; both hold the same values. On OK (button or F9) the fields are checked and
' copied into a new record, which is updated or inserted through var_DatabaseObject; the result
' goes into Var_CurrentNarucitelj for the caller to read. The program type (PC or TOUCH) decides
' whether the user works with on-screen buttons and a touch keyboard or with function keys and
' hint labels.
Imports Infragistics.Win.UltraWinGrid

Public Class frm_Osnovno_NARUCITELJI_Item
    ''' <summary>
    ''' Holds the record given to DisplayData, and after a successful save the record returned by
    ''' the database call. DisplayData can set it to Nothing, so it is not always the empty instance
    ''' created here.
    ''' </summary>
    Public Var_CurrentNarucitelj As New cls_osn_OSOBA_Item
    ''' <summary>
    ''' Set only by DisplayData. It drives the captions in SetAllStaticStrings, the F9 guard, and
    ''' whether OK does an update (copying the ID) or an insert.
    ''' </summary>
    Private enum_FormMode As mod_CONSTANTS.Enum_DialogMode
    ''' <summary>
    ''' Loaded on the first company selection and reused for every later selection while this form
    ''' exists. Companies added elsewhere afterwards do not appear until a new form is created.
    ''' </summary>
    Private Tvrtke_LIST As cls_osn_TVRTKA_List

    ''' <summary>
    ''' Styling runs here, before any data arrives. An exception is only logged, so the form can
    ''' still open with part of its styling applied.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591000" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Form Events"
    ''' <summary>
    ''' Load fires when the form is first shown. The title and hint texts follow enum_FormMode only
    ''' if DisplayData was called before ShowDialog.
    ''' </summary>
    Private Sub frm_admin_narucitelji_details_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591001" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' The form's own KeyDown receives keys typed into child textboxes only when the form's
    ''' KeyPreview property is on, as is standard in WinForms.
    ''' </summary>
    Private Sub frm_admin_narucitelji_details_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Setting DialogResult on a modal form closes it, so Escape cancels without
                ' saving.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.F10 Then

                ' F10 and F11 open the shared memFrm_ calculator and calendar instances as modal
                ' dialogs over this one.
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.F9 Then
                ' F9 is the keyboard path to saving. It calls the OK handler directly with Nothing
                ' arguments, which that handler never reads. It is blocked in read-only mode,
                ' where there is nothing to save.
                If Not enum_FormMode = mod_CONSTANTS.Enum_DialogMode.VIEW_READONLY Then
                    UltraButton_OK_Click(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591003" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region

#Region "Form Specific Subs And Functions"
    ''' <summary>
    ''' Sets the fixed field captions, then the title and hint texts according to the mode. A mode
    ''' that matches none of the three cases leaves the title and hint labels unchanged.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            lbl_stat1.Text = str_PT_IME_I_PREZIME
            lbl_stat2.Text = str_PT_TELEFON_U_TVRTCI
            lbl_stat3.Text = str_PT_PRIVATNI_TELEFON
            lbl_stat4.Text = str_PT_MOBITEL
            lbl_stat5.Text = str_PT_ADRESA
            lbl_stat6.Text = str_PT_MJESTO
            lbl_stat7.Text = str_PT_NAPOMENA
            lbl_stat8.Text = str_PT_NAZIV_TVRTKE
            lbl_stat9.Text = str_PT_DJELATNO_MJESTO
            lbl_stat10.Text = str_PT_OIB_OSOBE
            lbl_stat11.Text = str_PT_ADRESA_BROJ
            lbl_stat12.Text = str_PT_POSTANSKI_BROJ
            lbl_stat13.Text = str_PT_POREZNI_BROJ
            lbl_stat14.Text = str_PT_DRZAVA

            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    Me.Text = str_frmNarucitelji_Caption_View
                    ' The first hint label is blank in every mode. txt_ALL_GotFocus fills it only
                    ' while the company textbox has focus.
                    lab_F_options_1.Text = ""
                    lab_F_options_2.Text = str_frmNarucitelji_Foptions_View
                Case Enum_DialogMode.VIEW_EDIT
                    Me.Text = str_frmNarucitelji_Caption_Edit
                    lab_F_options_1.Text = ""
                    lab_F_options_2.Text = str_frmNarucitelji_Foptions_Default
                Case Enum_DialogMode.VIEW_NEW
                    Me.Text = str_frmNarucitelji_Caption_New
                    lab_F_options_1.Text = ""
                    lab_F_options_2.Text = str_frmNarucitelji_Foptions_Default
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591004" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Each field exists as a display label and an edit textbox, and both are cleared, as is the
    ''' company ID label. This way no value from an earlier record survives in either view.
    ''' </summary>
    Public Sub ResetAllTextBoxesAndlabels()
        Try
            lbl_name.Text = ""
            txt_name.Text = ""
            lbl_oib.Text = ""
            txt_oib.Text = ""

            lbl_company.Text = ""
            txt_company.Text = ""
            lbl_company_ID.Text = ""
            lbl_djelatno_mjesto.Text = ""
            txt_djelatno_mjesto.Text = ""

            lbl_tel_company.Text = ""
            txt_tel_company.Text = ""
            lbl_tel_private.Text = ""
            txt_tel_private.Text = ""
            lbl_mob_private.Text = ""
            txt_mob_private.Text = ""
            lbl_address.Text = ""
            txt_address.Text = ""
            lbl_place.Text = ""
            txt_place.Text = ""
            lbl_note.Text = ""
            txt_note.Text = ""

            txt_address_nr.Text = ""
            lbl_address_nr.Text = ""
            txt_postanski_broj.Text = ""
            lbl_postanski_broj.Text = ""
            txt_drzava.Text = ""
            lbl_drzava.Text = ""
            txt_porezni_broj.Text = ""
            lbl_porezni_broj.Text = ""


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the company picker and copies the chosen row into the company fields. Cancelling the
    ''' picker leaves the current company untouched. The picker is disposed once its row has been
    ''' read.
    ''' </summary>
    Public Sub StartOption_SelectCompany()
        Try
            'if list does not exsist get it from database
            If Me.Tvrtke_LIST Is Nothing Then
                ' The list is fetched only when the cache is empty, so repeated F4 presses or
                ' button clicks cost one database read per form.
                Me.Tvrtke_LIST = var_DatabaseObject.DBase_Get_TVRTKE_LISTA(-1)
            End If
            Dim SelFrm As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
            SelFrm.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.TVRTKE
            SelFrm.SetData(Me.Tvrtke_LIST.Lista_DView)
            SelFrm.ShowDialog()

            If SelFrm.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The column names must match those in the list's data view. CStr turns the key
                ' into the text that the OK handler later converts back to an integer.
                Dim ID As String = CStr(SelFrm.sel_Row.Cells("tv_id_pk").Value)
                Dim Ime As String = CStr(SelFrm.sel_Row.Cells("tv_ime").Value)

                ' lbl_company_ID is the only source of Tvrtka_ID when saving; txt_company and
                ' lbl_company only display the name. All three must therefore be changed together,
                ' as here and in the clear paths.
                lbl_company_ID.Text = ID
                lbl_company.Text = Ime
                txt_company.Text = Ime
            End If
            SelFrm.Dispose()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The mode is stored and the view switched before the Nothing check. Even an empty form
    ''' therefore shows the correct set of controls for its mode.
    ''' </summary>
    Public Sub DisplayData(ByVal in_data As cls_osn_OSOBA_Item, ByVal ViewInfo As Enum_DialogMode)
        Try
            enum_FormMode = ViewInfo
            Var_CurrentNarucitelj = in_data


            If enum_FormMode = Enum_DialogMode.VIEW_READONLY Then
                SetView_ReadONLY()
            Else
                SetView_Edit()
            End If
            ' A Nothing record clears every field and returns early. Var_CurrentNarucitelj then
            ' stays Nothing until a save replaces it.
            If in_data Is Nothing Then
                ResetAllTextBoxesAndlabels()
                Return
            End If
            ' Every value goes into both the label and the textbox, so SetView_ReadONLY and
            ' SetView_Edit can be swapped without refilling.
            lbl_name.Text = in_data.Naziv
            txt_name.Text = in_data.Naziv
            lbl_oib.Text = in_data.OIB
            txt_oib.Text = in_data.OIB

            ' Tvrtka_ID -1 is treated as "no company" and blanks all three company fields. For
            ' example, an ID of 7 with name "X" gives lbl_company_ID "7" and both name fields "X".
            If in_data.Tvrtka_ID = -1 Then
                lbl_company.Text = ""
                txt_company.Text = ""
                lbl_company_ID.Text = ""
            Else
                lbl_company.Text = in_data.Tvrtka_Naziv
                txt_company.Text = in_data.Tvrtka_Naziv
                lbl_company_ID.Text = CStr(in_data.Tvrtka_ID)
            End If
            lbl_djelatno_mjesto.Text = in_data.DjelatnoMjesto
            txt_djelatno_mjesto.Text = in_data.DjelatnoMjesto
            lbl_tel_company.Text = in_data.Tel_poslovni
            txt_tel_company.Text = in_data.Tel_poslovni
            lbl_tel_private.Text = in_data.Tel_privatni
            txt_tel_private.Text = in_data.Tel_privatni
            lbl_mob_private.Text = in_data.Mobitel
            txt_mob_private.Text = in_data.Mobitel
            lbl_address.Text = in_data.Adresa
            txt_address.Text = in_data.Adresa
            lbl_address_nr.Text = in_data.Adresa_broj
            txt_address_nr.Text = in_data.Adresa_broj
            lbl_place.Text = in_data.Mjesto
            txt_place.Text = in_data.Mjesto
            lbl_postanski_broj.Text = in_data.PostanskiBroj
            txt_postanski_broj.Text = in_data.PostanskiBroj
            lbl_drzava.Text = in_data.Drzava
            txt_drzava.Text = in_data.Drzava
            lbl_porezni_broj.Text = in_data.PorezniBroj
            txt_porezni_broj.Text = in_data.PorezniBroj
            lbl_note.Text = in_data.Zabiljeska
            txt_note.Text = in_data.Zabiljeska

        Catch ex As Exception
            ' Unlike most handlers here, which only log, this one also shows the error to the
            ' user, with the text passed through mod_public_Get_DBase_ErrorMessage.
            Dim ErrorText As String = "Code Error 5654224" & vbNewLine
            ErrorText += mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm As New frm_Pub_MESSAGEBOX(ErrorText, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Applies the shared skin helpers to the form, labels, textboxes and buttons. Textboxes start
    ''' in the lost-focus style; the GotFocus and LostFocus handlers switch them later. It then sets
    ''' visibility by program type: PC hides every on-screen button and shows the F-key hint labels,
    ''' and TOUCH does the opposite.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            'main form
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            'labels
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat5)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat6)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat7)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat8)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat9)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat10)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat11)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat12)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat13)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat14)

            SET_GUI_FORMS_LABEL_MAIN(lbl_name)
            SET_GUI_FORMS_LABEL_MAIN(lbl_djelatno_mjesto)
            SET_GUI_FORMS_LABEL_MAIN(lbl_tel_company)
            SET_GUI_FORMS_LABEL_MAIN(lbl_tel_private)
            SET_GUI_FORMS_LABEL_MAIN(lbl_mob_private)
            SET_GUI_FORMS_LABEL_MAIN(lbl_address)
            SET_GUI_FORMS_LABEL_MAIN(lbl_address_nr)
            SET_GUI_FORMS_LABEL_MAIN(lbl_place)
            SET_GUI_FORMS_LABEL_MAIN(lbl_postanski_broj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_drzava)
            SET_GUI_FORMS_LABEL_MAIN(lbl_porezni_broj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_note)

            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            'Text fields
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_name)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_oib)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_company)

            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_djelatno_mjesto)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_tel_company)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_tel_private)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_mob_private)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_address)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_address_nr)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_place)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_postanski_broj)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_drzava)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_porezni_broj)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_note)

            'Buttons
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_SelectCompany)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_SelectCompany_Clear)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_SelectCompany.Visible = False
                UltraButton_SelectCompany_Clear.Visible = False
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_Keyboard.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False

                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True

                ' On PC the company textbox is widened to 426 while the select and clear buttons
                ' next to it are hidden.
                txt_company.Width = 426
            Else
                UltraButton_SelectCompany.Visible = True
                UltraButton_SelectCompany_Clear.Visible = True
                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_Keyboard.Visible = True
                UltraButton_down.Visible = True
                UltraButton_up.Visible = True

                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the labels and hides the textboxes, so no field can be typed into. Focus moves to
    ''' lbl_name so that no textbox keeps it.
    ''' </summary>
    Public Sub SetView_ReadONLY()
        Try
            lbl_name.Visible = True
            txt_name.Visible = False
            lbl_oib.Visible = True
            txt_oib.Visible = False
            lbl_company.Visible = True
            txt_company.Visible = False
            lbl_djelatno_mjesto.Visible = True
            txt_djelatno_mjesto.Visible = False
            lbl_tel_company.Visible = True
            txt_tel_company.Visible = False
            lbl_tel_private.Visible = True
            txt_tel_private.Visible = False
            lbl_mob_private.Visible = True
            txt_mob_private.Visible = False
            lbl_address.Visible = True
            txt_address.Visible = False
            lbl_address_nr.Visible = True
            txt_address_nr.Visible = False
            lbl_place.Visible = True
            txt_place.Visible = False

            lbl_postanski_broj.Visible = True
            txt_postanski_broj.Visible = False

            lbl_drzava.Visible = True
            txt_drzava.Visible = False

            lbl_porezni_broj.Visible = True
            txt_porezni_broj.Visible = False

            lbl_note.Visible = True
            txt_note.Visible = False

            ' The PC branch is empty because Display_GUI already hid every button on PC. On TOUCH
            ' only Cancel is left for leaving the dialog.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'DO NOT TOUCH

            Else
                UltraButton_SelectCompany.Visible = False
                UltraButton_SelectCompany_Clear.Visible = False
                UltraButton_OK.Visible = False
                UltraButton_Keyboard.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False
                UltraButton_Cancel.Visible = True

            End If
            lbl_name.Select()
            lbl_name.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591009" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The reverse of SetView_ReadONLY: textboxes visible, labels hidden. On TOUCH it turns on the
    ''' keyboard, up, down and OK buttons only. The company select and clear buttons and Cancel keep
    ''' whatever visibility Display_GUI or an earlier SetView_ReadONLY gave them.
    ''' </summary>
    Public Sub SetView_Edit()
        Try
            lbl_name.Visible = False
            txt_name.Visible = True
            lbl_oib.Visible = False
            txt_oib.Visible = True

            lbl_company.Visible = False
            txt_company.Visible = True

            lbl_djelatno_mjesto.Visible = False
            txt_djelatno_mjesto.Visible = True

            lbl_tel_company.Visible = False
            txt_tel_company.Visible = True

            lbl_tel_private.Visible = False
            txt_tel_private.Visible = True
            lbl_mob_private.Visible = False
            txt_mob_private.Visible = True
            lbl_address.Visible = False
            txt_address.Visible = True
            lbl_address_nr.Visible = False
            txt_address_nr.Visible = True

            lbl_place.Visible = False
            txt_place.Visible = True

            lbl_postanski_broj.Visible = False
            txt_postanski_broj.Visible = True

            lbl_drzava.Visible = False
            txt_drzava.Visible = True

            lbl_porezni_broj.Visible = False
            txt_porezni_broj.Visible = True

            lbl_note.Visible = False
            txt_note.Visible = True

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'DO NOT TOUCH

            Else
                UltraButton_Keyboard.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_OK.Visible = True
            End If

            ' Focusing the name box starts editing at the one required field and fires
            ' txt_ALL_GotFocus, which sets its style and the hint texts.
            txt_name.Select()
            txt_name.Focus()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591010" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Text Boxes"
    ''' <summary>
    ''' Shared key handler for all fourteen textboxes. Enter and Down move forward through the tab
    ''' order, and Up moves backward. The SelectNextControl arguments keep it to tab stops, include
    ''' nested controls and wrap at the ends.
    ''' </summary>
    Private Sub txt_All_KeyDown(sender As Object, e As KeyEventArgs) Handles _
    txt_name.KeyDown,
    txt_oib.KeyDown,
    txt_company.KeyDown,
    txt_djelatno_mjesto.KeyDown,
    txt_tel_company.KeyDown,
    txt_tel_private.KeyDown,
    txt_mob_private.KeyDown,
    txt_address.KeyDown,
    txt_address_nr.KeyDown,
    txt_place.KeyDown,
    txt_postanski_broj.KeyDown,
    txt_drzava.KeyDown,
    txt_porezni_broj.KeyDown,
    txt_note.KeyDown

        Try
            Dim txtbox As TextBox = CType(sender, TextBox)
            If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If
            ' The company textbox is not edited character by character. Backspace clears the name
            ' and ID together, and F4 opens the picker. Navigation above runs first, so Enter here
            ' moves focus without opening anything.
            If txtbox.Name = "txt_company" Then
                If e.KeyCode = Keys.Back Then
                    lbl_company.Text = ""
                    txt_company.Text = ""
                    lbl_company_ID.Text = ""
                ElseIf e.KeyCode = Keys.F4 Then
                    Me.StartOption_SelectCompany()
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591011" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' On PC a click does nothing, since typing is done on the physical keyboard. On TOUCH each
    ''' case opens the shared full keyboard with the field's text, its MaxLength and a prompt. The
    ''' text is copied back only on OK, and focus returns to the field either way. txt_company is in
    ''' the Handles list but has no case, so its value can only come from the picker.
    ''' </summary>
    Private Sub txt_ALL_Click(sender As Object, e As EventArgs) Handles _
        txt_name.Click,
        txt_oib.Click,
        txt_company.Click,
        txt_djelatno_mjesto.Click,
        txt_tel_company.Click,
        txt_tel_private.Click,
        txt_mob_private.Click,
        txt_address.Click,
        txt_address_nr.Click,
        txt_place.Click,
        txt_postanski_broj.Click,
        txt_drzava.Click,
        txt_porezni_broj.Click,
        txt_note.Click

        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                Return
            End If
            Dim txtbox As TextBox = CType(sender, TextBox)
            Select Case txtbox.Name
                Case "txt_name"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_name.Text, txt_name.MaxLength, str_frmNarucitelji_Keyboard_NAME)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_name.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_name.Select()
                    txt_name.Focus()

                Case "txt_oib"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_oib.Text, txt_oib.MaxLength, str_frmNarucitelji_Keyboard_OIB)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_oib.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_oib.Select()
                    txt_oib.Focus()

                Case "txt_djelatno_mjesto"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_djelatno_mjesto.Text, txt_djelatno_mjesto.MaxLength, str_frmNarucitelji_Keyboard_DJEL_MJESTO)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_djelatno_mjesto.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_djelatno_mjesto.Select()
                    txt_djelatno_mjesto.Focus()
                Case "txt_tel_company"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_tel_company.Text, txt_tel_company.MaxLength, str_frmNarucitelji_Keyboard_TEL_COMPANY)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_tel_company.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_tel_company.Select()
                    txt_tel_company.Focus()
                Case "txt_tel_private"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_tel_private.Text, txt_tel_private.MaxLength, str_frmNarucitelji_Keyboard_TEL_PRIVATE)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_tel_private.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_tel_private.Select()
                    txt_tel_private.Focus()

                Case "txt_mob_private"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_mob_private.Text, txt_mob_private.MaxLength, str_frmNarucitelji_Keyboard_MOB_PRIVATE)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_mob_private.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_mob_private.Select()
                    txt_mob_private.Focus()
                Case "txt_address"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_address.Text, txt_address.MaxLength, str_frmNarucitelji_Keyboard_ADDRESS)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_address.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_address.Select()
                    txt_address.Focus()
                Case "txt_address_nr"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_address_nr.Text, txt_address_nr.MaxLength, str_frmNarucitelji_Keyboard_ADDRESS_NUMER)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_address_nr.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_address_nr.Select()
                    txt_address_nr.Focus()
                Case "txt_place"
                    memFrm_Touch_Keyboard_FULL.SetData(txt_place.Text, txt_place.MaxLength, str_frmNarucitelji_Keyboard_PLACE)

                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_place.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_place.Select()
                    txt_place.Focus()

                Case "txt_postanski_broj"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_postanski_broj.Text, txt_postanski_broj.MaxLength, str_frmNarucitelji_Keyboard_POSTANSKI_BROJ)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_postanski_broj.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_postanski_broj.Select()
                    txt_postanski_broj.Focus()
                Case "txt_drzava"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_drzava.Text, txt_drzava.MaxLength, str_frmNarucitelji_Keyboard_DRZAVA)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_drzava.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_drzava.Select()
                    txt_drzava.Focus()
                Case "txt_porezni_broj"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_porezni_broj.Text, txt_porezni_broj.MaxLength, str_frmNarucitelji_Keyboard_POREZNI_BROJ)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_porezni_broj.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_porezni_broj.Select()
                    txt_porezni_broj.Focus()
                Case "txt_note"

                    memFrm_Touch_Keyboard_FULL.SetData(txt_note.Text, txt_note.MaxLength, str_frmNarucitelji_Keyboard_ZABILJESKA)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        txt_note.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    End If
                    txt_note.Select()
                    txt_note.Focus()

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591012" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Applies the focused style to the textbox. On TOUCH it hides the keyboard button for the
    ''' company box, whose value comes from the picker, and shows it for the other boxes. The hint
    ''' texts change to the company-selection hints or the default hint. These labels are visible
    ''' only on PC.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(sender As Object, e As EventArgs) Handles _
        txt_name.GotFocus,
        txt_oib.GotFocus,
        txt_company.GotFocus,
        txt_djelatno_mjesto.GotFocus,
        txt_tel_company.GotFocus,
        txt_tel_private.GotFocus,
        txt_mob_private.GotFocus,
        txt_address.GotFocus,
        txt_address_nr.GotFocus,
        txt_place.GotFocus,
        txt_postanski_broj.GotFocus,
        txt_drzava.GotFocus,
        txt_porezni_broj.GotFocus,
        txt_note.GotFocus

        Try
            Dim txtbox As TextBox = CType(sender, TextBox)
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(txtbox)
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then

                If txtbox.Name = "txt_company" Then
                    UltraButton_Keyboard.Visible = False
                Else
                    UltraButton_Keyboard.Visible = True
                End If
            End If
            If txtbox.Name = "txt_company" Then
                lab_F_options_1.Text = str_frmNarucitelji_Foptions_ChooseCompany_1
                lab_F_options_2.Text = str_frmNarucitelji_Foptions_ChooseCompany_2

            Else
                lab_F_options_1.Text = ""
                lab_F_options_2.Text = str_frmNarucitelji_Foptions_Default

            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591013" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the unfocused style that txt_ALL_GotFocus replaced, so only the active field stands
    ''' out.
    ''' </summary>
    Private Sub txt_ALL_LostFocus(sender As Object, e As EventArgs) Handles _
        txt_name.LostFocus,
        txt_oib.LostFocus,
        txt_company.LostFocus,
        txt_djelatno_mjesto.LostFocus,
        txt_tel_company.LostFocus,
        txt_tel_private.LostFocus,
        txt_mob_private.LostFocus,
        txt_address.LostFocus,
        txt_address_nr.LostFocus,
        txt_place.LostFocus,
       txt_postanski_broj.LostFocus,
        txt_drzava.LostFocus,
        txt_porezni_broj.LostFocus,
        txt_note.LostFocus

        Try
            Dim txtbox As TextBox = CType(sender, TextBox)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txtbox)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591014" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "Buttons"
    ''' <summary>
    ''' Checks the input and stops before any database work if it fails: the name must not be blank
    ''' after trimming, and the OIB is checked by mod_public_Check_OIB_OK only when one was entered.
    ''' A failed check shows a message and returns, leaving the dialog open with the user's input
    ''' intact.
    ''' </summary>
    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            If txt_name.Text.Trim = "" Then
                Dim memSadr As New frm_Pub_MESSAGEBOX(str_frmNarucitelji_MsgBox_Error_EmptyFields, Enum_MessageBox.MSG_ERROR)
                memSadr.ShowDialog()
                memSadr.Dispose()
                Return
            End If
            ' A new object is built rather than changing Var_CurrentNarucitelj. If the save fails,
            ' the record the caller passed in stays unchanged.
            Dim Narucitelj As New cls_osn_OSOBA_Item
            If Me.enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                Narucitelj.ID = Var_CurrentNarucitelj.ID
            ElseIf Me.enum_FormMode = Enum_DialogMode.VIEW_NEW Then
                ' A new record is sent to the insert call with ID -1. In edit mode the existing ID
                ' is copied, so the update targets the same row.
                Narucitelj.ID = -1
            End If
            Narucitelj.Naziv = txt_name.Text.Trim
            Narucitelj.OIB = txt_oib.Text.Trim
            If Not Narucitelj.OIB = "" Then
                Dim is_oib_ok As Boolean = mod_public_Check_OIB_OK(Narucitelj.OIB)
                If Not is_oib_ok Then
                    Dim memSadr As New frm_Pub_MESSAGEBOX(str_frmNarucitelji_MsgBox_Error_WrongOIB, Enum_MessageBox.MSG_ERROR)
                    memSadr.ShowDialog()
                    memSadr.Dispose()
                    Return

                End If
            End If
            ' The company ID is read from lbl_company_ID, not from the visible name, which is why
            ' the picker and the clear paths always set both. Tvrtka_Naziv is the only text field
            ' stored without Trim.
            Narucitelj.Tvrtka_ID = mod_convert_data_STRING_To_INTEGER(lbl_company_ID.Text.Trim)
            Narucitelj.Tvrtka_Naziv = txt_company.Text
            Narucitelj.DjelatnoMjesto = txt_djelatno_mjesto.Text.Trim
            Narucitelj.Tel_privatni = txt_tel_private.Text.Trim
            Narucitelj.Tel_poslovni = txt_tel_company.Text.Trim
            Narucitelj.Mobitel = txt_mob_private.Text.Trim
            Narucitelj.Adresa = txt_address.Text.Trim
            Narucitelj.Adresa_broj = txt_address_nr.Text.Trim
            Narucitelj.Mjesto = txt_place.Text.Trim
            Narucitelj.PostanskiBroj = txt_postanski_broj.Text.Trim
            Narucitelj.Drzava = txt_drzava.Text.Trim
            Narucitelj.PorezniBroj = txt_porezni_broj.Text.Trim
            Narucitelj.Zabiljeska = txt_note.Text.Trim

            'if this form is in edit mode...
            If Me.enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                'update data
                Narucitelj = var_DatabaseObject.DBase_Update_NARUCITELJI(Narucitelj)

            ElseIf Me.enum_FormMode = Enum_DialogMode.VIEW_NEW Then
                'insert data
                Narucitelj = var_DatabaseObject.DBase_Insert_NARUCITELJI(Narucitelj)
            End If
            ' The object returned by the update or insert call replaces the one built above. The
            ' caller therefore reads what the database call produced, and setting DialogResult OK
            ' then closes the dialog.
            Me.Var_CurrentNarucitelj = Narucitelj
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' On a failed save the message is shown and logged, but DialogResult is not set. The
            ' dialog stays open so the user can correct the data and press OK again.
            Dim ErrorText As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim memSadr As New frm_Pub_MESSAGEBOX(ErrorText, Enum_MessageBox.MSG_ERROR)
            memSadr.ShowDialog()
            memSadr.Dispose()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591015" & vbNewLine & ex.ToString)
        End Try


    End Sub
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' The dialog closes with Cancel, and Var_CurrentNarucitelj keeps whatever DisplayData
            ' gave it.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the TOUCH keyboard button open the on-screen keyboard for whichever textbox is active.
    ''' It does this by passing that textbox to txt_ALL_Click as if it had been clicked.
    ''' </summary>
    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            Dim sa As Control = Me.ActiveControl
            Dim tx As TextBox = CType(sa, TextBox)
            txt_ALL_Click(tx, Nothing)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591017" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_down_Click(sender As Object, e As EventArgs) Handles UltraButton_down.Click
        Try
            ' Moves forward through the tab order like the Down key, wrapping at the end.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591018" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_up_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click
        Try
            ' Moves backward through the tab order like the Up key, wrapping at the start.
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591019" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shared handler for the two company buttons, chosen by control Name. Select runs the picker,
    ''' and Clear blanks the name, label and ID together. Both then put focus on txt_company so its
    ''' company hints and focused style apply.
    ''' </summary>
    Private Sub UltraButton_SelectCompany_ALL_Click(sender As Object, e As EventArgs) Handles _
    UltraButton_SelectCompany.Click,
    UltraButton_SelectCompany_Clear.Click
        Try
            Dim but As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Select Case but.Name
                Case "UltraButton_SelectCompany"
                    StartOption_SelectCompany()
                    txt_company.Select()
                    txt_company.Focus()

                Case "UltraButton_SelectCompany_Clear"
                    lbl_company.Text = ""
                    txt_company.Text = ""
                    lbl_company_ID.Text = ""
                    txt_company.Select()
                    txt_company.Focus()

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2591020" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
