''' <summary>
''' Dialog for editing one opening-stock item: it shows the article's fixed data and prices, lets
''' the user enter a quantity and an average purchase net price, and recomputes the purchase and
''' total-charge values from them. The caller is expected to call SetData first, because every
''' recalculation reads and writes CurrentObject in place. Input reaches RecalculateAndDisplay_All
''' through field validation, the touch keypad or the OK action, and that method overwrites the
''' object's computed fields and refreshes their labels. The display depends on the licensed program
''' type: PC mode relies on function keys, while other modes show on-screen buttons and open a
''' numeric keypad when a field is touched. Closing happens only through DialogResult, set to OK or
''' Cancel.
''' </summary>
Public Class frm_Skladiste_POCETNO_STANJE_Item

    ''' <summary>
    ''' Item being edited. SetData assigns it, and every recalculation writes its results straight
    ''' into it, so the caller reads the edited values from this same object after the dialog
    ''' closes.
    ''' </summary>
    Public CurrentObject As cls_sklad_POCETNO_STANJE_Item
    ''' <summary>
    ''' Scratch value used only by txt_ALL_Validating. It holds the parsed field value, or 0 when
    ''' the text is not numeric.
    ''' </summary>
    Dim ValidationDbl As Double = 0

#Region " --- FORM CONSTRUCTORS AND MAIN FUNCTIONS ---"

    ''' <summary>
    ''' Styling runs before the captions are set. Any failure is logged with its code, and
    ''' construction still completes, so the form can open partly styled.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Try
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Call Display_GUI()
            Call SetAllStaticStrings()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("6449300" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Form-level shortcuts work in every program type, even where the matching on-screen buttons
    ''' are hidden. Escape cancels without any recalculation.
    ''' </summary>
    Private Sub frm_skladiste_pocetno_stanje_item_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode

                Case Keys.F9
                    ' Runs the same path as the OK button, including the focus move that triggers
                    ' validation. Passing Nothing is harmless because the handler never reads
                    ' sender or e.
                    Call UltraButton_OK_Click(Nothing, Nothing)

                Case Keys.F10
                    ' Calculator and calendar are shared modal instances. Nothing they return is
                    ' read back into this form.
                    Call memFrm_Calculator.ShowDialog()

                Case Keys.F11
                    Call memFrm_Calendar.ShowDialog()

                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("6449302" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills every caption from global string variables. The window title reuses the article group
    ''' box caption.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_PocStanjeItem_GBox_ARTIKAL

            Me.GroupBox_Artikal.Text = str_PocStanjeItem_GBox_ARTIKAL
            Me.GroupBox_Kolicine_NabCijena.Text = str_PocStanjeItem_GBox_KOLICINE_NABAVA
            Me.GroupBox_Uk_Vrijednost_Nabave.Text = str_PocStanjeItem_GBox_UKUPNA_VRIJEDNOST_NABAVE
            Me.GroupBox_Cijena.Text = str_PocStanjeItem_GBox_CIJENA
            Me.GroupBox_Ukupno.Text = str_PocStanjeItem_GBox_UKUPNO_ZADUZENJE

            '-------------------------------------------------------------
            lbl_stat_1_1.Text = str_PT_NAZIV_ARTIKLA
            lbl_stat_1_2.Text = str_PT_JMJ
            lbl_stat_1_3.Text = str_PT_GRUPA

            lbl_stat_2_2.Text = str_PT_CIJENA_VPC
            lbl_stat_2_3.Text = str_PT_PDV_GRUPA
            lbl_stat_2_4.Text = str_PT_CIJENA_MPC
            lbl_stat_2_5.Text = str_PT_POVRATNA_NAKNADA

            lbl_stat_3_1.Text = str_PT_POCETNO_STANJE
            lbl_stat_3_2.Text = str_PT_PROS_NAB_VPC

            lbl_stat_4_2.Text = str_PT_UK_VPC
            lbl_stat_4_3.Text = str_PT_UK_PDV
            lbl_stat_4_4.Text = str_PT_UK_MPC
            lbl_stat_4_5.Text = str_PT_UK_POV_NAK

            lbl_stat_5_1.Text = str_PT_UKUPNO_NABAVA_VPC
            lbl_stat_5_2.Text = str_PT_UKUPNO_NABAVA_PDV

            '-------------------------------------------------------------
            Me.lbl_F_options.Text = str_PocStanjeItem_Foptions
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("6449303" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps a reference to inObj, so later recalculations change the caller's object. Money values
    ''' use two decimals with group separators, for example 1234.5 shows as 1,234.50, and the
    ''' quantity uses three decimals, so 12.5 shows as 12.500. Separators follow the current
    ''' culture.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_sklad_POCETNO_STANJE_Item)
        Try
            Me.CurrentObject = inObj
            '-----------------------------------
            Me.lbl_artikal_naziv.Text = inObj.Article_Name
            Me.lbl_artikal_jmj.Text = inObj.Article_JMJ
            Me.lbl_artikal_grupa.Text = inObj.Article_Group_Name

            '-----------------------------------
            Me.lbl_pov_naknada.Text = inObj.pov_nak.ToString("####,##0.00")
            Me.lbl_vpc.Text = inObj.VPC.ToString("####,##0.00")
            ' The tax group id is shown as its raw number, without numeric formatting.
            Me.lbl_pdv_id.Text = CStr(inObj.PDV_ID)
            Me.lbl_pdv_postotak.Text = inObj.PDV_postotak.ToString("####,##0.00")
            Me.lbl_pdv_name.Text = inObj.PDV_name
            Me.lbl_mpc.Text = inObj.MPC.ToString("####,##0.00")

            '-----------------------------------
            Me.txt_pros_nab_vpc.Text = inObj.Nabava_Cijena_VPC.ToString("####,##0.00")
            Me.lbl_uk_nabava_pdv.Text = inObj.Nabava_Ukupno_PDV.ToString("####,##0.00")
            Me.lbl_uk_nabava_vpc.Text = inObj.Nabava_Ukupno_VPC.ToString("####,##0.00")
            Me.txt_stanje.Text = inObj.Kolicina.ToString("####,###0.000")

            '-----------------------------------
            Me.lbl_uk_pov_naknada.Text = inObj.TOT_zaduzenje_pov_nak.ToString("####,##0.00")
            Me.lbl_uk_vpc.Text = inObj.TOT_zaduzenje_vpc.ToString("####,##0.00")
            Me.lbl_uk_pdv.Text = inObj.TOT_zaduzenje_pdv.ToString("####,##0.00")
            Me.lbl_uk_mpc.Text = inObj.TOT_zaduzenje_mpc.ToString("####,##0.00")
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539704" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds all derived values from the two textboxes. Example: quantity 10, purchase price
    ''' 2.345, tax 25% gives purchase net 23.45 and purchase tax 5.8625, rounded to 5.86. With VPC
    ''' 8, MPC 10 and quantity 3, the totals are VPC 24, MPC 30 and tax 6. If SetData was not
    ''' called, CurrentObject is Nothing and the error is only logged.
    ''' </summary>
    Public Sub RecalculateAndDisplay_All()
        Try
            '-- Nabava ------------------------------------------------------------
            Me.CurrentObject.Kolicina = mod_convert_data_STRING_To_DOUBLE(Me.txt_stanje.Text.Trim)
            Me.CurrentObject.Nabava_Cijena_VPC = mod_convert_data_STRING_To_DOUBLE(Me.txt_pros_nab_vpc.Text.Trim)

            Me.CurrentObject.Nabava_Ukupno_VPC = mod_public_ROUND_DOUBLE((CurrentObject.Nabava_Cijena_VPC * CurrentObject.Kolicina), 2)
            ' Purchase tax is taken from the already rounded net total, not from the unrounded
            ' product.
            Me.CurrentObject.Nabava_Ukupno_PDV = mod_public_ROUND_DOUBLE((CurrentObject.Nabava_Ukupno_VPC * CurrentObject.PDV_postotak / 100), 2)

            '-- TOTAL -------------------------------------------------------------
            Me.CurrentObject.TOT_zaduzenje_pov_nak = mod_public_ROUND_DOUBLE((CurrentObject.pov_nak * CurrentObject.Kolicina), 2)
            ' Unlike the purchase totals and the return fee, the net and gross totals are stored
            ' unrounded. Only their display is cut to two decimals.
            Me.CurrentObject.TOT_zaduzenje_vpc = CurrentObject.VPC * CurrentObject.Kolicina
            Me.CurrentObject.TOT_zaduzenje_mpc = CurrentObject.MPC * CurrentObject.Kolicina

            ' Total tax is the gross minus net difference rather than a percentage of net, so the
            ' three stored totals always add up.
            Me.CurrentObject.TOT_zaduzenje_pdv = CurrentObject.TOT_zaduzenje_mpc - CurrentObject.TOT_zaduzenje_vpc

            '-------------------------------------------------------------------
            Me.lbl_uk_nabava_pdv.Text = CurrentObject.Nabava_Ukupno_PDV.ToString("####,##0.00")
            Me.lbl_uk_nabava_vpc.Text = CurrentObject.Nabava_Ukupno_VPC.ToString("####,##0.00")

            '-------------------------------------------------------------------
            Me.lbl_uk_pov_naknada.Text = CurrentObject.TOT_zaduzenje_pov_nak.ToString("####,##0.00")
            Me.lbl_uk_vpc.Text = CurrentObject.TOT_zaduzenje_vpc.ToString("####,##0.00")
            Me.lbl_uk_pdv.Text = CurrentObject.TOT_zaduzenje_pdv.ToString("####,##0.00")
            Me.lbl_uk_mpc.Text = CurrentObject.TOT_zaduzenje_mpc.ToString("####,##0.00")
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539705" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared skin to every group box, label, textbox and button, then chooses between
    ''' keyboard-driven and touch layouts.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor

            ' Group Box Artikal
            Call mod_GUI_MAIN.SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Artikal)
            Call mod_GUI_MAIN.SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Kolicine_NabCijena)
            Call mod_GUI_MAIN.SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Uk_Vrijednost_Nabave)
            Call mod_GUI_MAIN.SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Cijena)
            Call mod_GUI_MAIN.SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Ukupno)

            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1_1)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1_2)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1_3)

            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_2_2)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_2_3)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_2_4)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_2_5)

            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_3_1)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_3_2)

            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_4_2)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_4_3)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_4_4)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_4_5)

            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_5_1)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_5_2)

            'LABEL MAIN
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_artikal_naziv)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_artikal_jmj)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_artikal_grupa)


            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_vpc)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_pdv_id)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_pdv_postotak)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_pdv_name)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_pov_naknada)

            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_uk_nabava_pdv)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_uk_nabava_vpc)

            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_uk_pov_naknada)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_mpc)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_uk_vpc)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_uk_pdv)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_uk_mpc)

            ' Other
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_options)

            ' Textboxes
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_stanje)
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_pros_nab_vpc)

            'ULTRA BUTTONS
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Keyboard)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            ' PC mode hides all five touch buttons and shows the function-key hint label. Every
            ' other program type does the opposite.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraButton_down.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_OK.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_Keyboard.Visible = False

                Me.lbl_F_options.Visible = True
            Else
                Me.UltraButton_down.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_OK.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_Keyboard.Visible = True

                Me.lbl_F_options.Visible = False
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539706" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region " --- TEXTBOXMES MANAGEMENT FUNCTIONS ---"

    ''' <summary>
    ''' Enter or Down moves focus forward and Up moves it back, following tab order. Nested controls
    ''' are included, and focus wraps around at either end.
    ''' </summary>
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_pros_nab_vpc.KeyDown, txt_stanje.KeyDown
        Try
            Dim txt As TextBox = CType(sender, TextBox)
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539707" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Touch modes only: opens the numeric keypad prefilled with the field's value. -1 is the
    ''' keypad's empty marker in both directions: empty or unparsable text is sent as -1, and a
    ''' returned -1 clears the field.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_pros_nab_vpc.Click, txt_stanje.Click
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Exit Sub
            End If

            Dim txt As TextBox = CType(sender, TextBox)

            Select Case txt.Name

                Case "txt_stanje"
                    Dim TempDbl As Double = -1
                    Try
                        If Not Me.txt_stanje.Text = "" Then
                            TempDbl = CDbl(Me.txt_stanje.Text)
                        End If
                    Catch ex As Exception
                    End Try


                    Call memFrm_Touch_Keyboard_NUMBER.SetData(TempDbl, str_PocStanjeItem_Keyboard_KOLICINA, False)
                    Call memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    ' Exit Select skips only the text update, so a cancelled keypad still reaches
                    ' the recalculation below.
                    If Not memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Exit Select
                    End If

                    Dim keyboard_DBL_value As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                    If keyboard_DBL_value = -1 Then
                        If Not Me.txt_stanje.Text = "" Then
                            Me.txt_stanje.Text = ""
                        End If
                    Else
                        ' The text is written only when the formatted keypad value differs from
                        ' what is already shown, using three decimals for quantity.
                        If Not txt_stanje.Text = keyboard_DBL_value.ToString("####,###0.000") Then
                            txt_stanje.Text = keyboard_DBL_value.ToString("####,###0.000")
                        End If
                    End If

                ' Same flow as the quantity case, but the price is formatted with two decimals.
                Case "txt_pros_nab_vpc"

                    Dim TempDbl As Double = -1
                    Try
                        If Not Me.txt_pros_nab_vpc.Text = "" Then
                            TempDbl = CDbl(Me.txt_pros_nab_vpc.Text)
                        End If
                    Catch ex As Exception
                    End Try
                    Call memFrm_Touch_Keyboard_NUMBER.SetData(TempDbl, str_PocStanjeItem_Keyboard_PROS_NAB_VPC, False)
                    Call memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If Not memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Exit Select
                    End If

                    Dim keyboard_DBL_value As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                    If keyboard_DBL_value = -1 Then
                        If Not Me.txt_pros_nab_vpc.Text = "" Then
                            Me.txt_pros_nab_vpc.Text = ""
                        End If
                    Else
                        If Not Me.txt_pros_nab_vpc.Text = keyboard_DBL_value.ToString("####,##0.00") Then
                            txt_pros_nab_vpc.Text = keyboard_DBL_value.ToString("####,##0.00")
                        End If
                    End If
            End Select

            ' Runs after either field, whether or not the keypad was confirmed.
            Call RecalculateAndDisplay_All()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539708" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Focus-in and focus-out only swap the shared skin styling and do not touch the values.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_pros_nab_vpc.GotFocus, txt_stanje.GotFocus
        Try
            Dim txt As TextBox = CType(sender, TextBox)
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(txt)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539709" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_pros_nab_vpc.LostFocus, txt_stanje.LostFocus
        Try
            Dim txt As TextBox = CType(sender, TextBox)
            Call mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539710" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only letters are blocked. Digits, separators, signs and symbols pass through, so malformed
    ''' numbers are left for Validating to reset.
    ''' </summary>
    Private Sub txt_ALL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_pros_nab_vpc.KeyPress, txt_stanje.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539711" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every exit from a field normalises its text and recalculates. Non-numeric text such as
    ''' "1..2" becomes 0. e.Cancel is never set, so focus is never held back.
    ''' </summary>
    Private Sub txt_ALL_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_pros_nab_vpc.Validating, txt_stanje.Validating
        Try
            Dim txt As TextBox = CType(sender, TextBox)
            Try
                If Not IsNumeric(txt.Text) Then
                    Me.ValidationDbl = 0
                Else
                    Me.ValidationDbl = mod_convert_data_STRING_To_DOUBLE(txt.Text)
                End If
            Catch ex As Exception
                Me.ValidationDbl = 0
            End Try

            ' Formatting is chosen by control name, so renaming either textbox would leave its
            ' text unformatted while still recalculating.
            If txt.Name = "txt_stanje" Then
                txt.Text = Me.ValidationDbl.ToString("####,###0.000")
            ElseIf txt.Name = "txt_pros_nab_vpc" Then
                txt.Text = Me.ValidationDbl.ToString("####,##0.00")
            End If

            Call RecalculateAndDisplay_All()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539713" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region " --- GUI ULTRA BUTTONS FUNCTIONS ---"

    ''' <summary>
    ''' Moving focus first makes the current field's Validating run. Refresh and DoEvents let that
    ''' finish before the final recalculation. On error, DialogResult stays unset and the form
    ''' remains open.
    ''' </summary>
    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Call Me.Refresh()
            Call Application.DoEvents()

            '-------------------------------------------------
            RecalculateAndDisplay_All()

            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' Errors here are shown to the user as well as logged, unlike the other handlers,
            ' which only log.
            Dim ErrMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim DisplayMessage As New frm_Pub_MESSAGEBOX(ErrMessage, Enum_MessageBox.MSG_ERROR)
            Call DisplayMessage.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539714" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Values already written to CurrentObject by earlier recalculations stay there after
    ''' cancelling.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539715" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Hands the focused control to the keypad click handler as if it had been touched. If the
    ''' focus is not on a TextBox, the cast throws and the error is only logged.
    ''' </summary>
    Private Sub UltraButton_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try
            Dim TempControl As Control = Me.ActiveControl
            Dim TempTextBox As TextBox = CType(TempControl, TextBox)
            Call txt_ALL_Click(TempTextBox, Nothing)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539716" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same forward move with wrap-around as Enter or Down in a field.
    ''' </summary>
    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click
        Try
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539717" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same backward move with wrap-around as the Up key in a field.
    ''' </summary>
    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click
        Try
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("539718" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
