''' <summary>
''' Shows one line item of a stock issue document: the article's name, unit and group, its quantity,
''' unit prices and VAT, and the totals derived from the quantity. The caller creates the form,
''' which applies the skin and localized captions. It then calls SetIzdatnicaItem to bind the item
''' and fill every label, and SetDisplayInfoIndex to choose read-only or edit mode. In edit mode,
''' each change to the quantity text box runs RecalculateAndDisplay_All_BasedOnKolicina, which
''' writes Kol_Kolicina and the TOT_ fields back into CurrentObject and refreshes the total labels.
''' Enter or OK accepts and Escape or Cancel rejects; on closing, a negative quantity is turned
''' positive and the totals are recalculated. The PC build is driven by F-keys and the touch build
''' by on-screen buttons and a numeric keypad.
''' </summary>
Public Class frm_Skladiste_IZDATNICA_Stavka

#Region "class Variables declaration"
    ''' <summary>
    ''' Item being displayed, assigned by SetIzdatnicaItem; the recalculation writes Kol_Kolicina
    ''' and all TOT_ values into it, and it is Nothing until SetIzdatnicaItem runs, so an earlier
    ''' recalculation only throws and logs.
    ''' </summary>
    Public CurrentObject As cls_sklad_IZDATNICA_Stavka
    ''' <summary>
    ''' Mode last passed to SetDisplayInfoIndex; SetAllStaticStrings reads it to pick the hint text
    ''' on the bottom line.
    ''' </summary>
    Public enum_FormMode As mod_CONSTANTS.Enum_DialogMode
    ''' <summary>
    ''' Quantity parsed by the Validating handler, kept between events; non-numeric text yields 0.0.
    ''' </summary>
    Dim ValidationDbl As Double = 0.0
#End Region

#Region "NEW Form controls setup"

    ''' <summary>
    ''' Skin is applied before the captions, and any exception is only logged, so the form is still
    ''' created even if setup fails part way.
    ''' </summary>
    Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812000" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Enter is routed through the OK handler so both paths close the dialog the same way; setting
    ''' DialogResult on a modal form closes it, which is how Escape cancels.
    ''' </summary>
    Private Sub frm_Skladiste_Izdatnica_Item_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode

                Case Keys.Enter
                    Call UltraButton_OK_Click(Nothing, Nothing) 'PRITISNUTO ENTER
                Case Keys.F10
                    memFrm_Calculator.ShowDialog() 'call to CALCULATOR
                Case Keys.F11
                    memFrm_Calendar.ShowDialog() 'call to CALENDAR
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812003" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close, Cancel included. A negative quantity is made positive, e.g. -2.5
    ''' becomes "2.500", and the totals are recalculated so the TOT_ values in CurrentObject match
    ''' the positive quantity.
    ''' </summary>
    Private Sub frm_Skladiste_IZDATNICA_Stavka_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            Dim VarDbl As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_kol_kolicina.Text.Trim)

            If (VarDbl < 0) Then
                VarDbl = (VarDbl * -1)
                txt_kol_kolicina.Text = VarDbl.ToString("####,##0.000")
                RecalculateAndDisplay_All_BasedOnKolicina()
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812025" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Fills all fixed captions from the language module; the window title reuses the article
    ''' group-box caption.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.str_frmIzdatnicaItem_GBox_ARTIKAL

            GroupBox_Artikal.Text = mod_LANGUAGE.str_frmIzdatnicaItem_GBox_ARTIKAL
            GroupBox_Kolicina.Text = mod_LANGUAGE.str_frmIzdatnicaItem_GBox_KOLICINA
            GroupBox_Nabava.Text = mod_LANGUAGE.str_frmIzdatnicaItem_GBox_NABAVA
            GroupBox_Ukupno.Text = mod_LANGUAGE.str_frmIzdatnicaItem_GBox_UKUPNO

            'GB1:
            lbl_stat_1_1.Text = mod_LANGUAGE.str_PT_NAZIV_ARTIKLA
            lbl_stat_1_2.Text = mod_LANGUAGE.str_PT_JMJ
            lbl_stat_1_3.Text = mod_LANGUAGE.str_PT_GRUPA

            'GB2:
            lbl_stat_2_1.Text = mod_LANGUAGE.str_PT_PR_NAB_VPC
            lbl_stat_2_2.Text = mod_LANGUAGE.str_PT_CIJENA_VPC
            lbl_stat_2_3.Text = mod_LANGUAGE.str_PT_PDV_GRUPA
            lbl_stat_2_4.Text = mod_LANGUAGE.str_PT_CIJENA_MPC
            lbl_stat_2_5.Text = mod_LANGUAGE.str_PT_POVRATNA_NAKNADA

            'GB3:
            lbl_stat_3_1.Text = mod_LANGUAGE.str_PT_KOLICINA_ARTIKLA

            'GB4:
            lbl_stat_4_1.Text = mod_LANGUAGE.str_PT_UK_PO_NAB_VRIJEDNOSTI
            lbl_stat_4_2.Text = mod_LANGUAGE.str_PT_VPC
            lbl_stat_4_3.Text = mod_LANGUAGE.str_PT_PDV
            lbl_stat_4_4.Text = mod_LANGUAGE.str_PT_MPC
            lbl_stat_4_5.Text = mod_LANGUAGE.str_PT_UK_POV_NAK

            'MODE: 
            Select Case enum_FormMode
                ' Only the two listed modes set the hint; any other value leaves lbl_F_options as
                ' it was, and SetView_READ_ONLY and SetView_EDIT overwrite it again anyway.
                Case Enum_DialogMode.VIEW_READONLY
                    lbl_F_options.Text = mod_LANGUAGE.str_frmIzdatnicaItem_ReadOnly

                Case Enum_DialogMode.VIEW_EDIT
                    lbl_F_options.Text = mod_LANGUAGE.str_frmIzdatnicaItem_Foptions

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812005" & vbNewLine & ex.ToString())
        End Try
    End Sub
#End Region

#Region "Set Izdatnica_Item"

    Public Sub SetIzdatnicaItem(ByVal InObj As cls_sklad_IZDATNICA_Stavka)
        Try
            ' Must be assigned before the text box is filled: setting txt_kol_kolicina.Text raises
            ' TextChanged, which recalculates through CurrentObject.
            CurrentObject = InObj

            lbl_artikal_naziv.Text = InObj.ArtikalObj.naziv
            lbl_artikal_jmj.Text = InObj.ArtikalObj.jmj
            lbl_artikal_grupa.Text = InObj.ArtikalObj.grupa_naziv

            ' Both the editable box and the read-only label get the quantity, so switching modes
            ' needs no refill; quantities show three decimals and money two, e.g. 1234.5 gives
            ' "1,234.500" with the current culture's separators.
            txt_kol_kolicina.Text = InObj.Kol_Kolicina.ToString("####,##0.000")


            lbl_kol_kolicina.Text = InObj.Kol_Kolicina.ToString("####,##0.000")
            ' Unit values come straight from the item; only the totals further down are ever
            ' recalculated on this form.
            lbl_pov_naknada.Text = InObj.pov_nak.ToString("####,##0.00")
            lbl_nab_cijena.Text = InObj.Pros_nab_vpc.ToString("####,##0.00")
            lbl_vpc.Text = InObj.VPC.ToString("####,##0.00")

            lbl_pdv_id.Text = InObj.PDV_ID
            lbl_pdv_postotak.Text = InObj.PDV_postotak.ToString("####,##0.00")
            lbl_pdv_name.Text = InObj.PDV_name

            lbl_mpc.Text = InObj.MPC.ToString("####,##0.00")
            ' Initial totals are shown as stored in the item; the TextChanged triggered by the
            ' quantity box above has already recomputed them, so these lines display the same
            ' figures.
            lbl_uk_pov_naknada.Text = InObj.TOT_pov_nak.ToString("####,##0.00")
            lbl_uk_nab_cijena.Text = InObj.TOT_nab_vpc.ToString("####,##0.00")
            lbl_uk_vpc.Text = InObj.TOT_vpc.ToString("####,##0.00")
            lbl_uk_pdv.Text = InObj.TOT_pdv.ToString("####,##0.00")
            lbl_uk_mpc.Text = InObj.TOT_mpc.ToString("####,##0.00")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812006" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Stores the mode first so SetAllStaticStrings can use it later, then toggles which quantity
    ''' control is visible; a mode other than the two handled ones changes only the stored value.
    ''' </summary>
    Public Sub SetDisplayInfoIndex(inIndex As mod_CONSTANTS.Enum_DialogMode)
        Try
            enum_FormMode = inIndex

            Select Case enum_FormMode

                Case Enum_DialogMode.VIEW_READONLY
                    SetView_READ_ONLY()

                Case Enum_DialogMode.VIEW_EDIT
                    SetView_EDIT()

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812007" & vbNewLine & ex.ToString())
        End Try
    End Sub


    ''' <summary>
    ''' Derives all totals from the typed quantity. Example: MPC 12.50, PDV 25 %, quantity 4,
    ''' pov_nak 0.07, Pros_nab_vpc 8.00 give TOT_mpc 50.00, TOT_vpc 50 / 1.25 = 40.00, TOT_pdv
    ''' 10.00, TOT_pov_nak 0.28 and TOT_nab_vpc 32.00.
    ''' </summary>
    Public Sub RecalculateAndDisplay_All_BasedOnKolicina()
        Try
            CurrentObject.Kol_Kolicina = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_kol_kolicina.Text.Trim)

            'Pov naknada:
            CurrentObject.TOT_pov_nak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((CurrentObject.pov_nak * CurrentObject.Kol_Kolicina), 2)

            CurrentObject.TOT_nab_vpc = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((CurrentObject.Pros_nab_vpc * CurrentObject.Kol_Kolicina), 2)
            ' The wholesale total is taken back out of the retail total by dividing by 1 +
            ' rate/100, not from the VPC unit field, so wholesale plus VAT always adds up to the
            ' retail total.
            CurrentObject.TOT_vpc = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(((CurrentObject.MPC * CurrentObject.Kol_Kolicina) / (1 + (CurrentObject.PDV_postotak / 100))), 2)
            CurrentObject.TOT_mpc = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((CurrentObject.MPC * CurrentObject.Kol_Kolicina), 2)
            ' VAT is the difference of the two already rounded totals, so TOT_mpc and TOT_vpc must
            ' be computed before this line; reordering would use stale values.
            CurrentObject.TOT_pdv = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((CurrentObject.TOT_mpc - CurrentObject.TOT_vpc), 2)

            ' Only the total labels are refreshed; unit labels and lbl_kol_kolicina keep the
            ' values set by SetIzdatnicaItem.
            lbl_uk_pov_naknada.Text = CurrentObject.TOT_pov_nak.ToString("####,##0.00")
            lbl_uk_nab_cijena.Text = CurrentObject.TOT_nab_vpc.ToString("####,##0.00")
            lbl_uk_vpc.Text = CurrentObject.TOT_vpc.ToString("####,##0.00")
            lbl_uk_pdv.Text = CurrentObject.TOT_pdv.ToString("####,##0.00")
            lbl_uk_mpc.Text = CurrentObject.TOT_mpc.ToString("####,##0.00")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812237" & vbNewLine & ex.ToString())
        End Try
    End Sub

#End Region

#Region "Display Functions()"

    ''' <summary>
    ''' Applies the shared skin to every label, group box, text box and button, then chooses the
    ''' controls that fit the program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try

            'FORM itself:
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'LABELS Static GUI Setup:
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1_3)

            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_5)

            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3_1)

            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4_4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4_5)

            'Boxes:
            SET_GUI_FORMS_GROUPBOX(GroupBox_Artikal)
            SET_GUI_FORMS_GROUPBOX(GroupBox_Kolicina)
            SET_GUI_FORMS_GROUPBOX(GroupBox_Nabava)
            SET_GUI_FORMS_GROUPBOX(GroupBox_Ukupno)

            'Labels MAIN DATA:
            SET_GUI_FORMS_LABEL_MAIN(lbl_artikal_naziv)
            SET_GUI_FORMS_LABEL_MAIN(lbl_artikal_jmj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_artikal_grupa)

            SET_GUI_FORMS_LABEL_MAIN(lbl_kol_kolicina)

            SET_GUI_FORMS_LABEL_MAIN(lbl_pov_naknada)
            SET_GUI_FORMS_LABEL_MAIN(lbl_uk_pov_naknada)

            SET_GUI_FORMS_LABEL_MAIN(lbl_nab_cijena)
            SET_GUI_FORMS_LABEL_MAIN(lbl_vpc)

            SET_GUI_FORMS_LABEL_MAIN(lbl_pdv_id)
            SET_GUI_FORMS_LABEL_MAIN(lbl_pdv_postotak)
            SET_GUI_FORMS_LABEL_MAIN(lbl_pdv_name)

            SET_GUI_FORMS_LABEL_MAIN(lbl_mpc)
            SET_GUI_FORMS_LABEL_MAIN(lbl_uk_nab_cijena)
            SET_GUI_FORMS_LABEL_MAIN(lbl_uk_vpc)
            SET_GUI_FORMS_LABEL_MAIN(lbl_uk_pdv)
            SET_GUI_FORMS_LABEL_MAIN(lbl_uk_mpc)

            'bottom info line:
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)

            'Display TEXT BOXes:
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_kol_kolicina)

            'DISPLAY BUTTONS:
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' The PC build relies on F-keys, so it hides the touch buttons and shows the hint
            ' line; every other program type shows the buttons and hides the hint line.
            Select Case varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM
                Case Enum_PROGRAM_TYPE.PC
                    UltraButton_OK.Visible = False
                    UltraButton_Cancel.Visible = False
                    UltraButton_Keyboard.Visible = False
                    UltraButton_down.Visible = False
                    UltraButton_up.Visible = False
                    lbl_F_options.Visible = True
                Case Else
                    UltraButton_OK.Visible = True
                    UltraButton_Cancel.Visible = True
                    UltraButton_Keyboard.Visible = True
                    UltraButton_down.Visible = True
                    UltraButton_up.Visible = True
                    lbl_F_options.Visible = False
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812009" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Hides the editable box so the quantity cannot change. On touch only Cancel stays visible; on
    ''' PC the buttons are already hidden by Display_GUI, so no branch is needed.
    ''' </summary>
    Public Sub SetView_READ_ONLY()
        Try
            txt_kol_kolicina.Visible = False
            lbl_kol_kolicina.Visible = True

            lbl_F_options.Text = mod_LANGUAGE.str_frmIzdatnicaItem_ReadOnly

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = True
                UltraButton_Keyboard.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812011" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Shows the editable box, restores all touch buttons and puts the caret in the quantity box so
    ''' typing starts there.
    ''' </summary>
    Public Sub SetView_EDIT()
        Try
            txt_kol_kolicina.Visible = True
            lbl_kol_kolicina.Visible = False

            lbl_F_options.Text = mod_LANGUAGE.str_frmIzdatnicaItem_Foptions

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_Keyboard.Visible = True
                UltraButton_down.Visible = True
                UltraButton_up.Visible = True
            End If

            txt_kol_kolicina.Select()
            txt_kol_kolicina.Focus()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812012" & vbNewLine & ex.ToString())
        End Try
    End Sub

#End Region

#Region "txt_boxes Events"

    ''' <summary>
    ''' Enter and Down move to the next tab stop and Up to the previous one, wrapping at the ends,
    ''' matching the touch up/down buttons.
    ''' </summary>
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_kol_kolicina.KeyDown
        Try

            Dim send_me As TextBox = sender
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812013" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Opens the numeric keypad on touch builds only; on PC the quantity is typed directly.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_kol_kolicina.Click

        Try
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                'EXIT FUNCTION ALREADY WITH PC VERSION: REQUEST ONLY FROM KEYBOARD
                Exit Sub
            End If

            'TOUCH VERSION and others:
            Dim send_me As TextBox = CType(sender, TextBox)
            Select Case send_me.Name

                Case "txt_kol_kolicina"
                    ' -1.0 marks "no value" in both directions: an empty or unparseable box sends
                    ' -1 to the keypad, and a keypad result of -1 clears the box.
                    Dim zero_dbl As Double = -1.0
                    Try
                        If txt_kol_kolicina.Text <> "" Then
                            ' A parse failure is swallowed here and leaves the -1 marker in place.
                            zero_dbl = CType(txt_kol_kolicina.Text, Double)
                        End If
                    Catch ex As Exception

                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(zero_dbl, str_frmIzdatnicaItem_Keyboard_KOLICINA, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    ' If the keypad is cancelled, the box keeps its text. Example: box "3.000",
                    ' the keypad opens with 3, the user enters 5 and the box becomes "5.000",
                    ' which triggers a recalculation.
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim rez_dbl As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                        If rez_dbl = -1 Then
                            ' prazan string:
                            If (txt_kol_kolicina.Text <> "") Then
                                txt_kol_kolicina.Text = ""
                            End If
                        Else
                            ' Compares before assigning so an unchanged value does not raise
                            ' TextChanged and recalculate again.
                            If txt_kol_kolicina.Text <> rez_dbl.ToString("####,###0.000") Then
                                txt_kol_kolicina.Text = rez_dbl.ToString("####,###0.000")
                            End If
                        End If
                    End If


                Case Else
                    'NOTHING:

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812014" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Applies the skin's focused look; the LostFocus handler below restores the normal look.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_kol_kolicina.GotFocus
        Try
            Dim send_me As TextBox = sender
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(send_me)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812015" & vbNewLine & ex.ToString())
        End Try
    End Sub

    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_kol_kolicina.LostFocus
        Try
            Dim send_me As TextBox = sender
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(send_me)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812016" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Only letters are blocked; digits, separators, signs and other symbols pass, so a minus can
    ''' be typed, which FormClosing later reverses.
    ''' </summary>
    Private Sub txt_ALL_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_kol_kolicina.KeyPress
        Try

            If Char.IsLetter(e.KeyChar) = True Then
                e.Handled = True
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812017" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates on every keystroke, so partial input such as "" or "-" also goes through the
    ''' string-to-double converter.
    ''' </summary>
    Private Sub txt_ALL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_kol_kolicina.TextChanged
        Try
            Dim send_me As TextBox = sender
            RecalculateAndDisplay_All_BasedOnKolicina()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("778432218" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' e.Cancel is never set, so focus always leaves the box; non-numeric text becomes 0, e.g.
    ''' "abc" becomes "0.000".
    ''' </summary>
    Private Sub txt_ALL_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_kol_kolicina.Validating

        Try
            Dim send_me As TextBox = sender

            Try
                If (IsNumeric(send_me.Text) = False) Then
                    ValidationDbl = 0.0
                Else
                    ValidationDbl = mod_convert_data_STRING_To_DOUBLE(send_me.Text)
                End If
            Catch ex As Exception
                ValidationDbl = 0.0
            End Try

            If send_me.Name = "txt_kol_kolicina" Then
                ' Rewriting the text raises TextChanged, so the totals are recomputed from the
                ' normalized value.
                send_me.Text = ValidationDbl.ToString("####,###0.000") 'FORMAT: string
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("778124418" & vbNewLine & ex.ToString())
        End Try
    End Sub

#End Region

#Region "F messages button MAIN and touch Klik()"

    ''' <summary>
    ''' Closing with OK passes through FormClosing, which corrects a negative quantity. Errors are
    ''' shown to the user as well as logged.
    ''' </summary>
    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click

        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK 'button=OK

        Catch ex As Exception
            Dim msg_txt As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim tmpMsgFRM As New frm_Pub_MESSAGEBOX(msg_txt, Enum_MessageBox.MSG_ERROR)
            tmpMsgFRM.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812019" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Cancel closes the dialog the same way Escape does; FormClosing still runs and can still
    ''' change the quantity sign.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812020" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Reuses the click handler on whichever control has focus, so the keypad opens only when that
    ''' is the quantity box; on PC the handler returns immediately.
    ''' </summary>
    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            Dim ActiveTxTBox As Control = Me.ActiveControl
            Dim cast_txt As TextBox = ActiveTxTBox
            txt_ALL_Click(cast_txt, Nothing)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812022" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Same navigation as the Down arrow in the text box, for touch screens.
    ''' </summary>
    Private Sub UltraButton_down_Click(sender As Object, e As EventArgs) Handles UltraButton_down.Click
        Try
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812023" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Same navigation as the Up arrow in the text box, for touch screens.
    ''' </summary>
    Private Sub UltraButton_up_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click
        Try
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("77812024" & vbNewLine & ex.ToString())
        End Try
    End Sub

#End Region

End Class
