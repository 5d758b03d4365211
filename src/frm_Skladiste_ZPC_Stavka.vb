''' <summary>
''' Edits one price-change item (cls_sklad_ZPC_Stavka) in a modal dialog: it shows the item's name,
''' unit and group, old and new VPC/MPC prices with their PDV groups, a quantity, and three derived
''' charge totals. The caller sets GRUPE_PDV_dtable and calls SetData, which copies the object into
''' the controls. From then on the controls' text is the only working state: Recalculate_ALL reads
''' every value back from the text boxes and labels, derives the paired price and the charges, and
''' writes them back as text. Key, click, focus and validation handlers route each edit into
''' Recalculate_ALL, naming the control that changed. On OK, UpdateCurrentObject parses the text
''' back into the same CurrentObject; Cancel leaves the object untouched because nothing is written
''' to it before OK.
''' </summary>
Public Class frm_Skladiste_ZPC_Stavka

    ''' <summary>
    ''' Text of the focused text box as it was when the box gained focus; Validating compares the
    ''' reformatted text against it and skips recalculation when nothing changed.
    ''' </summary>
    Private curVal As String
    ''' <summary>
    ''' Scratch value used only by the Validating handler; it holds the parsed number, which is
    ''' forced to zero when the text is not numeric or is negative.
    ''' </summary>
    Dim ValidationDbl As Double = 0.0

    ''' <summary>
    ''' List of PDV groups handed to the selection form; it must be set before a group is picked.
    ''' The selected row is read through the cells gpdv_id_pk, gpdv_name and gpdv_postotak.
    ''' </summary>
    Public GRUPE_PDV_dtable As DataTable
    ''' <summary>
    ''' Item being edited. SetData stores the caller's reference and UpdateCurrentObject overwrites
    ''' its fields in place, so the caller sees the edits through its own reference once the dialog
    ''' returns OK.
    ''' </summary>
    Public CurrentObject As cls_sklad_ZPC_Stavka

#Region "INIT"
    ''' <summary>
    ''' Styling runs before the captions are set. Any exception is only logged, so the form is still
    ''' created even if part of its setup failed.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Try
            'This call is required by the Windows Form Designer.
            InitializeComponent()
            'Add any initialization after the InitializeComponent() call.
            Display_GUI()
            SetAllStaticStrings()

        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("744000" & vbNewLine & ex.ToString()) : End Try
    End Sub

    ''' <summary>
    ''' Form-level shortcuts that work in both PC and touch modes. F9 runs the OK logic directly
    ''' with empty arguments, and Escape closes the modal dialog as Cancel. F10 and F11 open the
    ''' shared calculator and calendar forms modally; their results are not used here.
    ''' </summary>
    Private Sub frm_primka_item_details_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Is = Keys.F9 : UltraButton_OK_Click(Nothing, Nothing)
                Case Is = Keys.F10 : mod_STARTUP.memFrm_Calculator.ShowDialog()
                Case Is = Keys.F11 : mod_STARTUP.memFrm_Calendar.ShowDialog()
                Case Is = Keys.Escape : Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("744003" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Fills every caption from the global string table. The old-price and new-price groups reuse
    ''' the same three label strings. The F-key hint labels start with the default texts, which the
    ''' GotFocus handler later swaps.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_frmZPCItem_Caption
            Me.GroupBox_Artikal.Text = str_frmZPCItem_GBox_ARTIKAL
            Me.GroupBox_StareCijene.Text = str_frmZPCItem_GBox_STARE_CIJENE
            Me.GroupBox_NoveCijene.Text = str_frmZPCItem_GBox_NOVE_CIJENE
            Me.GroupBox_Zaduzenja.Text = str_frmZPCItem_GBox_ZADUZENJA
            Me.GroupBox_Kolicina.Text = str_frmZPCItem_GBox_KOLICINA

            Me.lblStat_1_1.Text = str_PT_NAZIV_ARTIKLA
            Me.lblStat_1_2.Text = str_PT_JMJ
            Me.lblStat_1_3.Text = str_PT_GRUPA

            Me.lblStat_2_1.Text = str_PT_PDV_GRUPA
            Me.lblStat_2_2.Text = str_PT_VPC
            Me.lblStat_2_3.Text = str_PT_MPC

            Me.lblStat_3_1.Text = str_PT_PDV_GRUPA
            Me.lblStat_3_2.Text = str_PT_VPC
            Me.lblStat_3_3.Text = str_PT_MPC

            Me.lblStat_5.Text = str_PT_KOLICINA

            Me.lblStat_6_1.Text = str_PT_VPC_ZADUZENJE
            Me.lblStat_6_2.Text = str_PT_PDV_ZADUZENJE
            Me.lblStat_6_3.Text = str_PT_MPC_ZADUZENJE

            Me.lbl_F_options_1.Text = str_frmZPCItem_Foptions_Default_1
            Me.lbl_F_options_2.Text = str_frmZPCItem_Foptions_Default_2

        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108900" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Loads the item into the controls. Prices, percentages, quantity and charges are shown with
    ''' the format "####,##0.00", so 1234.5 becomes 1,234.50 under a culture that uses a comma as
    ''' group separator. The PDV group IDs and percentages go into labels because Recalculate_ALL
    ''' and the OK check read them from there. No recalculation is done here, so the charge labels
    ''' first show the object's stored values.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_sklad_ZPC_Stavka)
        Try
            CurrentObject = inObj
            lbl_artikal_naziv.Text = CurrentObject.ArtikalObj.naziv
            lbl_artikal_JMJ.Text = CurrentObject.ArtikalObj.jmj
            lbl_artikal_grupa.Text = CurrentObject.ArtikalObj.grupa_naziv

            txt_stara_VPC.Text = CurrentObject.Stara_VPC.ToString("####,##0.00")
            txt_stara_MPC.Text = CurrentObject.Stara_MPC.ToString("####,##0.00")

            txt_stara_pdv_grupa.Text = CurrentObject.Stara_PDV_Grupa_Name
            lbl_stara_pdv_ID.Text = CurrentObject.Stara_PDV_Grupa_ID
            lbl_stara_pdv_postotak.Text = CurrentObject.Stara_PDV_Grupa_Postotak.ToString("####,##0.00")

            txt_nova_VPC.Text = CurrentObject.Nova_VPC.ToString("####,##0.00")
            txt_nova_MPC.Text = CurrentObject.Nova_MPC.ToString("####,##0.00")

            txt_nova_pdv_grupa.Text = CurrentObject.Nova_PDV_Grupa_Name
            lbl_nova_pdv_ID.Text = CurrentObject.Nova_PDV_Grupa_ID
            lbl_nova_pdv_postotak.Text = CurrentObject.Nova_PDV_Grupa_Postotak.ToString("####,##0.00")

            txt_kolicina.Text = CurrentObject.Kolicina.ToString("####,##0.00")

            lbl_zaduzenje_VPC.Text = CurrentObject.Zaduzenje_VPC.ToString("####,##0.00")
            lbl_zaduzenje_PDV.Text = CurrentObject.Zaduzenje_PDV.ToString("####,##0.00")
            lbl_zaduzenje_MPC.Text = CurrentObject.Zaduzenje_MPC.ToString("####,##0.00")

        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108901" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Reverses SetData by parsing each formatted text back into CurrentObject. The charges are
    ''' taken from their labels, so they hold the result of the last Recalculate_ALL, or the loaded
    ''' values if nothing was edited. It must run after SetData, because it writes into
    ''' CurrentObject.
    ''' </summary>
    Public Sub UpdateCurrentObject()
        Try
            CurrentObject.Stara_VPC = mod_convert_data_STRING_To_DOUBLE(txt_stara_VPC.Text.Trim)
            CurrentObject.Stara_MPC = mod_convert_data_STRING_To_DOUBLE(txt_stara_MPC.Text.Trim)
            CurrentObject.Stara_PDV_Grupa_Name = txt_stara_pdv_grupa.Text.Trim
            CurrentObject.Stara_PDV_Grupa_ID = mod_convert_data_STRING_To_INTEGER(lbl_stara_pdv_ID.Text.Trim)
            CurrentObject.Stara_PDV_Grupa_Postotak = mod_convert_data_STRING_To_DOUBLE(lbl_stara_pdv_postotak.Text.Trim)

            CurrentObject.Nova_VPC = mod_convert_data_STRING_To_DOUBLE(txt_nova_VPC.Text.Trim)
            CurrentObject.Nova_MPC = mod_convert_data_STRING_To_DOUBLE(txt_nova_MPC.Text.Trim)
            CurrentObject.Nova_PDV_Grupa_Name = txt_nova_pdv_grupa.Text.Trim
            CurrentObject.Nova_PDV_Grupa_ID = mod_convert_data_STRING_To_INTEGER(lbl_nova_pdv_ID.Text.Trim)
            CurrentObject.Nova_PDV_Grupa_Postotak = mod_convert_data_STRING_To_DOUBLE(lbl_nova_pdv_postotak.Text.Trim)

            CurrentObject.Kolicina = mod_convert_data_STRING_To_DOUBLE(txt_kolicina.Text.Trim)

            CurrentObject.Zaduzenje_VPC = mod_convert_data_STRING_To_DOUBLE(lbl_zaduzenje_VPC.Text.Trim)
            CurrentObject.Zaduzenje_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_zaduzenje_PDV.Text.Trim)
            CurrentObject.Zaduzenje_MPC = mod_convert_data_STRING_To_DOUBLE(lbl_zaduzenje_MPC.Text.Trim)

        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108902" & vbNewLine & ex.ToString()) : End Try
    End Sub
#End Region

    ''' <summary>
    ''' Opens the PDV group list for the given group text box. The box's Name decides which side,
    ''' old or new, receives the chosen ID, name and percentage; any other name ends without
    ''' changes. Cancelling the list leaves everything as it was.
    ''' </summary>
    Private Sub StartOption_Select_PDV_Grupa(ByRef in_textbox As TextBox)
        Try
            ' Focus is set and pending messages are processed before the modal list opens, so the
            ' GotFocus handler has already updated the F-key hints and the keyboard button.
            in_textbox.Select()
            in_textbox.Focus() : Application.DoEvents()
            Dim frm_SEL = New frm_Pub_LIST_SELECT_SMALL
            frm_SEL.enum_CurFormSelectListSmall = Enum_SelectListSmall.PDV_GRUPE
            frm_SEL.SetData(GRUPE_PDV_dtable)
            frm_SEL.ShowDialog()

            If frm_SEL.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The integer ID is converted implicitly to a String so it can go straight into
                ' the ID label.
                Dim tmp_id_str As String = mod_convert_data_DB_To_APP_Get_INTEGER(frm_SEL.sel_SortByRow.Cells("gpdv_id_pk").Value)
                Dim tmp_naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(frm_SEL.sel_SortByRow.Cells("gpdv_name").Value)
                Dim tmp_postotak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_SEL.sel_SortByRow.Cells("gpdv_postotak").Value)

                If in_textbox.Name = "txt_stara_pdv_grupa" Then
                    txt_stara_pdv_grupa.Text = tmp_naziv
                    lbl_stara_pdv_ID.Text = tmp_id_str
                    ' The Double is assigned to the label text implicitly and without the
                    ' two-decimal format, so 25 shows as "25". Recalculate_ALL parses this text
                    ' back.
                    lbl_stara_pdv_postotak.Text = tmp_postotak
                    ' Passing the group text box keeps VPC fixed and recomputes MPC with the new
                    ' percentage.
                    Recalculate_ALL(txt_stara_pdv_grupa)

                ElseIf in_textbox.Name = "txt_nova_pdv_grupa" Then
                    txt_nova_pdv_grupa.Text = tmp_naziv
                    lbl_nova_pdv_ID.Text = tmp_id_str
                    lbl_nova_pdv_postotak.Text = tmp_postotak
                    Recalculate_ALL(txt_nova_pdv_grupa)
                End If

            End If

        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108903" & vbNewLine & ex.ToString()) : End Try
    End Sub

#Region "DISPLAY"
    ''' <summary>
    ''' Applies the shared skin to every control. In PC mode the on-screen buttons are hidden and
    ''' the F-key hint labels are shown; in the other mode it is the reverse. The keyboard shortcuts
    ''' in the KeyDown handlers are not gated by mode.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_1_1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_1_2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_1_3)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_2_1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_2_2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_2_3)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_3_1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_3_2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_3_3)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_5)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_6_1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_6_2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_6_3)

            SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Artikal)
            SET_GUI_FORMS_GROUPBOX(Me.GroupBox_StareCijene)
            SET_GUI_FORMS_GROUPBOX(Me.GroupBox_NoveCijene)
            SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Zaduzenja)
            SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Kolicina)

            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_artikal_naziv)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_artikal_JMJ)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_artikal_grupa)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_stara_pdv_ID)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_stara_pdv_postotak)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_zaduzenje_VPC)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_zaduzenje_PDV)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_zaduzenje_MPC)

            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_stara_pdv_grupa)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_stara_MPC)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_stara_VPC)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_kolicina)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_nova_pdv_grupa)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_nova_MPC)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_nova_VPC)

            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_options_2)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_options_1)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_stara_PDV_Select)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_stara_PDV_Clear)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_nova_PDV_Select)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_nova_PDV_Clear)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Keyboard)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            ' Only Enum_PROGRAM_TYPE.PC selects the keyboard layout; every other program type gets
            ' the touch buttons.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraButton_stara_PDV_Select.Visible = (False)
                Me.UltraButton_stara_PDV_Clear.Visible = (False)
                Me.UltraButton_nova_PDV_Select.Visible = (False)
                Me.UltraButton_nova_PDV_Clear.Visible = (False)
                Me.UltraButton_OK.Visible = (False)
                Me.UltraButton_Cancel.Visible = (False)
                Me.UltraButton_Keyboard.Visible = (False)
                Me.UltraButton_down.Visible = (False)
                Me.UltraButton_up.Visible = (False)

                Me.lbl_F_options_2.Visible = (True)
                Me.lbl_F_options_1.Visible = (True)

            Else
                Me.UltraButton_stara_PDV_Select.Visible = (True)
                Me.UltraButton_stara_PDV_Clear.Visible = (True)
                Me.UltraButton_nova_PDV_Select.Visible = (True)
                Me.UltraButton_nova_PDV_Clear.Visible = (True)
                Me.UltraButton_OK.Visible = (True)
                Me.UltraButton_Cancel.Visible = (True)
                Me.UltraButton_Keyboard.Visible = (True)
                Me.UltraButton_down.Visible = (True)
                Me.UltraButton_up.Visible = (True)

                Me.lbl_F_options_2.Visible = (False)
                Me.lbl_F_options_1.Visible = (False)

            End If

        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108904" & vbNewLine & ex.ToString()) : End Try
    End Sub
#End Region

#Region "GUI ComboBox"
    ''' <summary>
    ''' Handles navigation and the group shortcuts for all seven text boxes. Enter or Down moves
    ''' forward in the tab order and Up moves back, wrapping at the ends. F4 opens the group list
    ''' only on the two group boxes. Backspace clears a group only on those boxes; in the numeric
    ''' boxes it edits normally.
    ''' </summary>
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_stara_pdv_grupa.KeyDown, txt_kolicina.KeyDown, txt_stara_VPC.KeyDown, txt_stara_MPC.KeyDown, txt_nova_pdv_grupa.KeyDown, txt_nova_VPC.KeyDown, txt_nova_MPC.KeyDown
        Try
            Dim txtSender As System.Windows.Forms.TextBox = sender

            If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
                ' Moving focus raises Validating on the box being left, which is what triggers
                ' recalculation after typed edits.
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ElseIf (e.KeyCode = Keys.Up) Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            ElseIf (e.KeyCode = Keys.F4) Then
                If txtSender.Name = "txt_stara_pdv_grupa" Or txtSender.Name = "txt_nova_pdv_grupa" Then
                    StartOption_Select_PDV_Grupa(txtSender)
                    Exit Sub
                End If

            ElseIf (e.KeyCode = Keys.Back) Then
                If txtSender.Name = "txt_stara_pdv_grupa" Then
                    txt_stara_pdv_grupa.Text = ""
                    ' An ID of -1 marks the group as undefined, and the OK button refuses to close
                    ' while either side has it.
                    lbl_stara_pdv_ID.Text = "-1"
                    lbl_stara_pdv_postotak.Text = "0"
                    txt_stara_pdv_grupa.Select()
                    txt_stara_pdv_grupa.Focus()
                    ' With the percentage at 0, recalculation sets MPC equal to VPC, so a VPC of
                    ' 10.00 gives an MPC of 10.00.
                    Recalculate_ALL(txt_stara_pdv_grupa)
                ElseIf txtSender.Name = "txt_nova_pdv_grupa" Then
                    txt_nova_pdv_grupa.Text = ""
                    lbl_nova_pdv_ID.Text = "-1"
                    lbl_nova_pdv_postotak.Text = "0"
                    txt_nova_pdv_grupa.Select()
                    txt_nova_pdv_grupa.Focus()
                    Recalculate_ALL(txt_nova_pdv_grupa)
                End If
            End If

        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108911" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Touch-mode entry; in PC mode it returns at once. A group box opens the group list. A numeric
    ''' box opens the numeric input with the current value as the starting point, writes the
    ''' formatted result back and recalculates, unless the input returns the cancel marker. The
    ''' keyboard button also calls this handler with the active control.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                        Handles txt_stara_MPC.Click, txt_stara_VPC.Click, txt_nova_pdv_grupa.Click, txt_nova_VPC.Click, txt_nova_MPC.Click, txt_stara_pdv_grupa.Click, txt_kolicina.Click
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Exit Sub
            Dim txtSender As System.Windows.Forms.TextBox = sender

            Select Case txtSender.Name()

                Case Is = "txt_stara_pdv_grupa" : StartOption_Select_PDV_Grupa(txtSender)
                Case Is = "txt_nova_pdv_grupa" : StartOption_Select_PDV_Grupa(txtSender)

                Case Is = "txt_kolicina"
                    Dim tmpVal As Double = -1
                    ' CDbl parses the displayed formatted text. An empty or unparsable value
                    ' leaves -1 as the start value, and the exception is swallowed.
                    Try : If txt_kolicina.Text <> "" Then tmpVal = CDbl(txt_kolicina.Text)
                    Catch ex As Exception : End Try
                    ' Nothing assigned to a Double gives 0; the value is replaced on the next line
                    ' anyway.
                    Dim InputValue As Double = Nothing
                    InputValue = mod_Input_INSERT_DOUBLE(tmpVal, str_frmZPCItem_InsertKolicina, False)
                    ' var_Enum_KEYBOARD_NR_CANCELED is the value the input dialog returns on
                    ' cancel; in that case the box and the totals stay unchanged.
                    If InputValue <> var_Enum_KEYBOARD_NR_CANCELED Then
                        txt_kolicina.Text = InputValue.ToString("####,##0.00")
                        Recalculate_ALL(txt_kolicina)
                    End If

                Case Is = "txt_stara_VPC"
                    Dim tmpVal As Double = -1
                    Try : If txt_stara_VPC.Text <> "" Then tmpVal = CDbl(txt_stara_VPC.Text)
                    Catch ex As Exception : End Try
                    Dim InputValue As Double = Nothing
                    InputValue = mod_Input_INSERT_DOUBLE(tmpVal, str_frmZPCItem_Insert_Stara_VPC, False)
                    If InputValue <> var_Enum_KEYBOARD_NR_CANCELED Then
                        txt_stara_VPC.Text = InputValue.ToString("####,##0.00")
                        Recalculate_ALL(txt_stara_VPC)
                    End If

                Case Is = "txt_stara_MPC"
                    Dim tmpVal As Double = -1
                    Try : If txt_stara_MPC.Text <> "" Then tmpVal = CDbl(txt_stara_MPC.Text)
                    Catch ex As Exception : End Try
                    Dim InputValue As Double = Nothing
                    InputValue = mod_Input_INSERT_DOUBLE(tmpVal, str_frmZPCItem_Insert_Stara_MPC, False)
                    If InputValue <> var_Enum_KEYBOARD_NR_CANCELED Then
                        txt_stara_MPC.Text = InputValue.ToString("####,##0.00")
                        Recalculate_ALL(txt_stara_MPC)
                    End If

                Case Is = "txt_nova_VPC"
                    Dim tmpVal As Double = -1
                    Try : If txt_nova_VPC.Text <> "" Then tmpVal = CDbl(txt_nova_VPC.Text)
                    Catch ex As Exception : End Try
                    Dim InputValue As Double = Nothing
                    InputValue = mod_Input_INSERT_DOUBLE(tmpVal, str_frmZPCItem_Insert_Nova_VPC, False)
                    If InputValue <> var_Enum_KEYBOARD_NR_CANCELED Then
                        txt_nova_VPC.Text = InputValue.ToString("####,##0.00")
                        Recalculate_ALL(txt_nova_VPC)
                    End If

                Case Is = "txt_nova_MPC"
                    Dim tmpVal As Double = -1
                    Try : If txt_nova_MPC.Text <> "" Then tmpVal = CDbl(txt_nova_MPC.Text)
                    Catch ex As Exception : End Try
                    Dim InputValue As Double = Nothing
                    InputValue = mod_Input_INSERT_DOUBLE(tmpVal, str_frmZPCItem_Insert_Nova_MPC, False)
                    If InputValue <> var_Enum_KEYBOARD_NR_CANCELED Then
                        txt_nova_MPC.Text = InputValue.ToString("####,##0.00")
                        Recalculate_ALL(txt_nova_MPC)
                    End If

            End Select

        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108911" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Records the text at focus time in curVal for the Validating check. Group boxes show the
    ''' group F-key hints and, in touch mode, hide the keyboard button, because groups are picked
    ''' from a list rather than typed. Numeric boxes show the default hints, bring the button back
    ''' and reset Modified.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_stara_pdv_grupa.GotFocus, txt_kolicina.GotFocus, txt_stara_VPC.GotFocus, txt_stara_MPC.GotFocus, txt_nova_pdv_grupa.GotFocus, txt_nova_VPC.GotFocus, txt_nova_MPC.GotFocus
        Try
            Dim SenderTextBox As TextBox = sender
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(SenderTextBox)
            curVal = SenderTextBox.Text

            If SenderTextBox.Name = "txt_stara_pdv_grupa" Or SenderTextBox.Name = "txt_nova_pdv_grupa" Then
                Me.lbl_F_options_1.Text = str_frmZPCItem_Foptions_PDVgrupa_1
                Me.lbl_F_options_2.Text = str_frmZPCItem_Foptions_PDVgrupa_2
                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then Me.UltraButton_Keyboard.Visible = (False)
            Else
                SenderTextBox.Modified = False

                Me.lbl_F_options_1.Text = str_frmZPCItem_Foptions_Default_1
                Me.lbl_F_options_2.Text = str_frmZPCItem_Foptions_Default_2
                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then Me.UltraButton_Keyboard.Visible = (True)
            End If

            SenderTextBox.AccessibleDescription = ""

        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108912" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Restores the unfocused style that Display_GUI first applied.
    ''' </summary>
    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_stara_pdv_grupa.LostFocus, txt_kolicina.LostFocus, txt_stara_VPC.LostFocus, txt_stara_MPC.LostFocus, txt_nova_pdv_grupa.LostFocus, txt_nova_VPC.LostFocus, txt_nova_MPC.LostFocus
        Try
            Dim SenderTextBox As TextBox = sender
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(SenderTextBox)
        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108913" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Rejects only letters in the five numeric boxes. Digits, separators, signs and control keys
    ''' pass, and Validating turns anything that still isn't numeric into 0.00. The group boxes are
    ''' not wired here.
    ''' </summary>
    Private Sub txt_ALL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_kolicina.KeyPress, txt_stara_VPC.KeyPress, txt_stara_MPC.KeyPress, txt_nova_VPC.KeyPress, txt_nova_MPC.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True 'do not allow the character into the textbox
            End If
        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108914" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Runs when focus leaves a numeric box. e.Cancel is never set, so focus always moves on. The
    ''' value is normalized to a non-negative number with two decimals.
    ''' </summary>
    Private Sub txt_ALL_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                                    Handles txt_kolicina.Validating, txt_stara_VPC.Validating, txt_stara_MPC.Validating, txt_nova_VPC.Validating, txt_nova_MPC.Validating
        Try
            Dim SenderTextBox As TextBox = sender
            Try
                ' IsNumeric and the conversion can both reject the text; either way the value
                ' becomes 0.0.
                If Not IsNumeric(SenderTextBox.Text) Then
                    ValidationDbl = 0.0
                Else
                    ValidationDbl = mod_convert_data_STRING_To_DOUBLE(SenderTextBox.Text)
                End If
            Catch ex As Exception
                ValidationDbl = 0.0
            End Try
            ' Negative entries are clamped, so -5 is shown as 0.00.
            If ValidationDbl < 0 Then ValidationDbl = 0.0
            SenderTextBox.Text = ValidationDbl.ToString("####,##0.00")
            ' The comparison uses formatted text, so typing 12.5 over 12.50 reformats to 12.50,
            ' matches curVal and skips recalculation.
            If SenderTextBox.Text = curVal Then Exit Sub
            Recalculate_ALL(SenderTextBox)

        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108915" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Reads every input from the controls, not from CurrentObject, then uses the Name of the
    ''' edited box to decide which price in each pair is derived. Editing VPC or the group gives MPC
    ''' = VPC*(100+p)/100, so p=25 and VPC 8.00 give MPC 10.00. Editing MPC gives VPC =
    ''' MPC*100/(100+p), so MPC 12.50 gives VPC 10.00. For the quantity box neither price changes
    ''' and only the charges are refreshed.
    ''' </summary>
    Public Sub Recalculate_ALL(ByRef in_TextBox As TextBox)
        Try
            ' Prices and percentages make a round trip through formatted text, so each
            ' recalculation works on the values rounded to two decimals as displayed.
            Dim Stara_pdv_postotak As Double = mod_convert_data_STRING_To_DOUBLE(lbl_stara_pdv_postotak.Text.Trim)
            Dim Nova_pdv_postotak As Double = mod_convert_data_STRING_To_DOUBLE(lbl_nova_pdv_postotak.Text.Trim)
            Dim Stara_VPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_stara_VPC.Text.Trim)
            Dim Stara_MPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_stara_MPC.Text.Trim)
            Dim Nova_VPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_nova_VPC.Text.Trim)
            Dim Nova_MPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_nova_MPC.Text.Trim)
            Dim Kolicina As Double = mod_convert_data_STRING_To_DOUBLE(txt_kolicina.Text.Trim)

            ' Both Select blocks see the same name, and only one of them can match, so editing one
            ' side never changes the other side's prices.
            Select Case in_TextBox.Name
                Case Is = "txt_stara_pdv_grupa"
                    Stara_MPC = Stara_VPC * (100 + Stara_pdv_postotak) / 100
                Case Is = "txt_stara_VPC"
                    Stara_MPC = Stara_VPC * (100 + Stara_pdv_postotak) / 100
                Case Is = "txt_stara_MPC"
                    Stara_VPC = Stara_MPC * 100 / (100 + Stara_pdv_postotak)
            End Select

            Select Case in_TextBox.Name
                Case Is = "txt_nova_pdv_grupa"
                    Nova_MPC = Nova_VPC * (100 + Nova_pdv_postotak) / 100
                Case Is = "txt_nova_VPC"
                    Nova_MPC = Nova_VPC * (100 + Nova_pdv_postotak) / 100
                Case Is = "txt_nova_MPC"
                    Nova_VPC = Nova_MPC * 100 / (100 + Nova_pdv_postotak)
            End Select

            ' All four prices are written back, which also reformats the ones that were not
            ' derived.
            txt_stara_VPC.Text = Stara_VPC.ToString("####,##0.00")
            txt_stara_MPC.Text = Stara_MPC.ToString("####,##0.00")
            txt_nova_VPC.Text = Nova_VPC.ToString("####,##0.00")
            txt_nova_MPC.Text = Nova_MPC.ToString("####,##0.00")

            ' Each charge is the price difference times the quantity, rounded to two decimals. Old
            ' VPC 8, new VPC 10 and quantity 3 give 6.00. When prices drop, the charges are
            ' negative.
            Dim tmp_Zaduzenje_VPC As Double = mod_public_ROUND_DOUBLE((Nova_VPC - Stara_VPC) * Kolicina, 2)
            Dim tmp_Zaduzenje_MPC As Double = mod_public_ROUND_DOUBLE((Nova_MPC - Stara_MPC) * Kolicina, 2)

            ' PDV is taken as the difference of the two rounded charges, so VPC + PDV always
            ' equals MPC in the labels; continuing the example, MPC 7.50 minus VPC 6.00 gives PDV
            ' 1.50.
            Dim tmp_Zaduzenje_PDV As Double = mod_public_ROUND_DOUBLE(tmp_Zaduzenje_MPC - tmp_Zaduzenje_VPC, 2)

            lbl_zaduzenje_VPC.Text = tmp_Zaduzenje_VPC.ToString("####,##0.00")
            lbl_zaduzenje_PDV.Text = tmp_Zaduzenje_PDV.ToString("####,##0.00")
            lbl_zaduzenje_MPC.Text = tmp_Zaduzenje_MPC.ToString("####,##0.00")

        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108916" & vbNewLine & ex.ToString()) : End Try
    End Sub
#End Region

#Region "GUI BUTTON"

    ''' <summary>
    ''' Focus is moved first and messages are processed, so the Validating handler of the box being
    ''' left runs and the totals are current before they are saved. Both PDV groups must be chosen,
    ''' or an error message is shown and the dialog stays open. Otherwise the text is copied into
    ''' CurrentObject and the OK result closes the modal dialog.
    ''' </summary>
    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try : Me.SelectNextControl(Me.ActiveControl, True, True, True, True) : Application.DoEvents()

            Dim tmp_stara_PDV_ID As Integer = mod_convert_data_STRING_To_INTEGER(lbl_stara_pdv_ID.Text.Trim)
            Dim tmp_nova_PDV_ID As Integer = mod_convert_data_STRING_To_INTEGER(lbl_nova_pdv_ID.Text.Trim)

            ' Or evaluates both sides, and either ID still being -1 blocks saving.
            If tmp_stara_PDV_ID = -1 Or tmp_nova_PDV_ID = -1 Then

                Dim frmMsg = New frm_Pub_MESSAGEBOX(str_frmZPCItem_MsgBox_NISU_DEFINIRANE_PDV_GRUPE, Enum_MessageBox.MSG_ERROR)
                frmMsg.ShowDialog()
                Exit Sub

            Else
                UpdateCurrentObject()
                Me.DialogResult = Windows.Forms.DialogResult.OK

            End If

        Catch ex As Exception
            ' Unexpected errors are turned into a readable message for the user and are also
            ' written to the log.
            Dim errMess As String = mod_public_Get_DBase_ErrorMessage(ex.ToString())

            Dim frmMsg = New frm_Pub_MESSAGEBOX(errMess, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()

            ' 2. Write to error LOG file  
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108917" & vbNewLine & ex.ToString())

        End Try
    End Sub
    ''' <summary>
    ''' Only sets the result. CurrentObject keeps its original values because UpdateCurrentObject
    ''' runs only on OK.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try : Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108918" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Touch-mode buttons that do the same as F4 and Backspace on the group boxes. The clear steps
    ''' repeat those in txt_All_KeyDown, so any change to one belongs in both.
    ''' </summary>
    Private Sub UltraButton_PDV_Click(sender As Object, e As EventArgs) Handles UltraButton_stara_PDV_Select.Click, UltraButton_stara_PDV_Clear.Click, UltraButton_nova_PDV_Select.Click, UltraButton_nova_PDV_Clear.Click
        Try
            ' The sender is narrowed to UltraButton implicitly, and its Name selects the action.
            Dim senderButtonTmp As Infragistics.Win.Misc.UltraButton = sender
            Select Case senderButtonTmp.Name

                Case Is = "UltraButton_stara_PDV_Select" : StartOption_Select_PDV_Grupa(txt_stara_pdv_grupa)
                Case Is = "UltraButton_stara_PDV_Clear"
                    txt_stara_pdv_grupa.Text = ""
                    lbl_stara_pdv_ID.Text = "-1"
                    lbl_stara_pdv_postotak.Text = "0"
                    txt_stara_pdv_grupa.Select()
                    txt_stara_pdv_grupa.Focus()
                    Recalculate_ALL(txt_stara_pdv_grupa)

                Case Is = "UltraButton_nova_PDV_Select" : StartOption_Select_PDV_Grupa(txt_nova_pdv_grupa)
                Case Is = "UltraButton_nova_PDV_Clear"
                    txt_nova_pdv_grupa.Text = ""
                    lbl_nova_pdv_ID.Text = "-1"
                    lbl_nova_pdv_postotak.Text = "0"
                    txt_nova_pdv_grupa.Select()
                    txt_nova_pdv_grupa.Focus()
                    Recalculate_ALL(txt_nova_pdv_grupa)

            End Select
        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108919" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Re-uses the touch click logic for whichever control is active. The implicit cast to TextBox
    ''' throws for any other control type, and that exception is only logged.
    ''' </summary>
    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            Dim SenderControl As System.Windows.Forms.Control = Me.ActiveControl
            Dim SenderControl_TextBox As System.Windows.Forms.TextBox = SenderControl
            txt_ALL_Click(SenderControl_TextBox, Nothing)
        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108920" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Same as the Down key in the text boxes: moves forward in the tab order, wrapping, which also
    ''' raises Validating on the box being left.
    ''' </summary>
    Private Sub UltraButton_down_Click(sender As Object, e As EventArgs) Handles UltraButton_down.Click
        Try : Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108921" & vbNewLine & ex.ToString()) : End Try
    End Sub
    ''' <summary>
    ''' Same as the Up key: moves back in the tab order, wrapping at the first control.
    ''' </summary>
    Private Sub UltraButton_up_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click
        Try : Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("2108922" & vbNewLine & ex.ToString()) : End Try
    End Sub
#End Region

End Class
