' Handles numeric entry into the form's value textboxes and the PDV group box, either through the
' on-screen number keyboard in touch mode or by typing in PC mode. GotFocus stores each box's
' starting text in the shared curVal field. KeyPress drops letters. Validating compares the text
' against curVal, then parses it, applies the field's range rule, reformats it and calls
' RecalculateAll_AfrerValidate. In touch mode txt_ALL_Click fills a box from
' memFrm_Touch_Keyboard_NUMBER and, if the text changed, runs that same Validating and
' recalculation chain directly. OK moves focus off the edited box before UpdateCurrentObject and
' closes with OK, Cancel closes without saving, and the remaining buttons pick or clear the PDV
' group, reopen the keyboard or move focus.
Partial Public Class frm_Skladiste_PRIMKA_Stavka
    Inherits System.Windows.Forms.Form

#Region " declaration "

#End Region

#Region " textbox keyboard open "

    ''' <summary>
    ''' Opens the touch number keyboard for the clicked box, seeded with the box's current value,
    ''' and writes back what the user confirms. Each numeric case follows one pattern: parse the
    ''' shown text, show the keyboard, and write back the formatted result only if it differs from
    ''' what is displayed.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_nab_kolicina.Click, txt_nab_pdv_grupa.Click, txt_nab_rabat.Click, txt_tot_osnovica.Click, txt_tot_ukupno.Click, txt_nab_zavisni_trosak.Click, txt_nab_VPC.Click, txt_kalk_MPC.Click, txt_kalk_VPC.Click, txt_nab_osnovna_VPC.Click, txt_kalk_marza_postotak.Click

        Try

            ' In PC mode a click does nothing here; values are typed and then checked by KeyPress
            ' and Validating instead.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Return

            ' Every control in the Handles list is a TextBox, so this implicit cast holds; when
            ' the method is called from elsewhere with another control, the cast throws and the
            ' error is logged below.
            Dim frmText As TextBox = sender

            ' Set only when a case actually rewrites the box's text, and it gates the validation
            ' and recalculation at the end, so an unchanged value or a cancelled keyboard triggers
            ' neither.
            Dim blnChange As Boolean = False

            ' Cases match on the control's Name string, so renaming a textbox in the designer
            ' makes it fall through every case without error.
            Select Case frmText.Name

                Case "txt_nab_pdv_grupa"

                    ' The PDV group box opens its own selection instead of the number keyboard and
                    ' never sets blnChange, so no validation or recalculation runs from here for
                    ' it.
                    Me.StartOption_Select_PDV_Grupa()

                Case "txt_nab_kolicina"

                    ' -1 is the seed for empty or unparseable text, and a -1 returned by the
                    ' keyboard means "clear the box" in every case below except quantity.
                    Dim dblValue As Double = -1
                    ' CDbl follows the current culture, so a formatted value such as 1,234.5000
                    ' under en-US parses back to 1234.5; any parse failure is swallowed and leaves
                    ' -1.
                    Try
                        If Me.txt_nab_kolicina.Text <> "" Then
                            dblValue = CDbl(Me.txt_nab_kolicina.Text)
                        End If
                    Catch ex As Exception
                    End Try

                    ' Quantity passes True as the last argument, as do discount, both totals and
                    ' the margin percent; the other five boxes pass False.
                    memFrm_Touch_Keyboard_NUMBER.SetData(dblValue, str_frmPrimkaItem_Keyboard_KOLICINA, True)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    ' Checking DialogResult after ShowDialog returns separates OK from a cancel;
                    ' on cancel the box is left untouched.
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim curFrmValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                        ' Quantity keeps four decimals, e.g. 12.5 shows as 12.5000 and 1234.5 as
                        ' 1,234.5000 under en-US; it has no -1 branch, so a returned -1 is written
                        ' as -1.0000.
                        If Me.txt_nab_kolicina.Text <> curFrmValue.ToString("####,###0.0000") Then
                            Me.txt_nab_kolicina.Text = curFrmValue.ToString("####,###0.0000")

                            blnChange = True
                        End If

                    End If

                Case "txt_nab_rabat"

                    Dim dblValue As Double = -1
                    Try
                        If Me.txt_nab_rabat.Text <> "" Then
                            dblValue = CDbl(Me.txt_nab_rabat.Text)
                        End If
                    Catch ex As Exception
                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(dblValue, str_frmPrimkaItem_Keyboard_RABAT_POSTO, True)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim curFrmValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                        ' A returned -1 empties the box, and that counts as a change only if the
                        ' box was not already empty.
                        If curFrmValue = -1 Then
                            If Me.txt_nab_rabat.Text <> "" Then
                                Me.txt_nab_rabat.Text = ""

                                blnChange = True
                            End If

                        Else
                            ' Two decimals with grouping, e.g. 7 becomes 7.00 and 1234.5 becomes
                            ' 1,234.50 under en-US; comparing the formatted text means confirming
                            ' the value already shown is not a change.
                            If Me.txt_nab_rabat.Text <> curFrmValue.ToString("####,##0.00") Then
                                Me.txt_nab_rabat.Text = curFrmValue.ToString("####,##0.00")

                                blnChange = True
                            End If

                        End If

                    End If

                Case "txt_nab_osnovna_VPC"

                    Dim dblValue As Double = -1
                    Try
                        If Me.txt_nab_osnovna_VPC.Text <> "" Then
                            dblValue = CDbl(Me.txt_nab_osnovna_VPC.Text)
                        End If
                    Catch ex As Exception
                    End Try

                    ' Same pattern as the discount case, with its own caption and False as the
                    ' last argument.
                    memFrm_Touch_Keyboard_NUMBER.SetData(dblValue, str_frmPrimkaItem_Keyboard_OSNOVNA_VPC, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim curFrmValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                        If curFrmValue = -1 Then
                            If Me.txt_nab_osnovna_VPC.Text <> "" Then
                                Me.txt_nab_osnovna_VPC.Text = ""

                                blnChange = True
                            End If

                        Else
                            If Me.txt_nab_osnovna_VPC.Text <> curFrmValue.ToString("####,##0.00") Then
                                Me.txt_nab_osnovna_VPC.Text = curFrmValue.ToString("####,##0.00")

                                blnChange = True
                            End If

                        End If

                    End If

                Case "txt_nab_VPC"

                    Dim dblValue As Double = -1
                    Try
                        If Me.txt_nab_VPC.Text <> "" Then
                            dblValue = CDbl(Me.txt_nab_VPC.Text)
                        End If
                    Catch ex As Exception
                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(dblValue, str_frmPrimkaItem_Keyboard_NABAVNA_VPC, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim curFrmValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                        If curFrmValue = -1 Then
                            If Me.txt_nab_VPC.Text <> "" Then
                                Me.txt_nab_VPC.Text = ""

                                blnChange = True
                            End If

                        Else
                            If Me.txt_nab_VPC.Text <> curFrmValue.ToString("####,##0.00") Then
                                Me.txt_nab_VPC.Text = curFrmValue.ToString("####,##0.00")

                                blnChange = True
                            End If

                        End If

                    End If

                ' Same pattern again; after confirmation this box goes through Validating's
                ' default branch, which keeps any sign.
                Case "txt_nab_zavisni_trosak"
                    Dim dblValue As Double = -1
                    Try
                        If Me.txt_nab_zavisni_trosak.Text <> "" Then
                            dblValue = CDbl(Me.txt_nab_zavisni_trosak.Text)
                        End If
                    Catch ex As Exception
                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(dblValue, str_frmPrimkaItem_Keyboard_ZAVISNI_TROSAK, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim curFrmValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                        If curFrmValue = -1 Then
                            If Me.txt_nab_zavisni_trosak.Text <> "" Then
                                Me.txt_nab_zavisni_trosak.Text = ""

                                blnChange = True
                            End If
                        Else
                            If Me.txt_nab_zavisni_trosak.Text <> curFrmValue.ToString("####,##0.00") Then
                                Me.txt_nab_zavisni_trosak.Text = curFrmValue.ToString("####,##0.00")

                                blnChange = True
                            End If

                        End If
                    End If

                ' Both totals pass True to SetData and, once confirmed, are reformatted by
                ' Validating's default branch without a range check.
                Case "txt_tot_osnovica"

                    Dim dblValue As Double = -1
                    Try
                        If Me.txt_tot_osnovica.Text <> "" Then
                            dblValue = CDbl(Me.txt_tot_osnovica.Text)
                        End If
                    Catch ex As Exception
                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(dblValue, str_frmPrimkaItem_Keyboard_TOT_OSNOVICA, True)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim curFrmValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                        If curFrmValue = -1 Then
                            If Me.txt_tot_osnovica.Text <> "" Then
                                Me.txt_tot_osnovica.Text = ""

                                blnChange = True
                            End If
                        Else
                            If Me.txt_tot_osnovica.Text <> curFrmValue.ToString("####,##0.00") Then
                                Me.txt_tot_osnovica.Text = curFrmValue.ToString("####,##0.00")

                                blnChange = True
                            End If

                        End If
                    End If

                Case "txt_tot_ukupno"
                    Dim dblValue As Double = -1
                    Try
                        If Me.txt_tot_ukupno.Text <> "" Then
                            dblValue = CDbl(Me.txt_tot_ukupno.Text)
                        End If
                    Catch ex As Exception
                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(dblValue, str_frmPrimkaItem_Keyboard_TOT_UKUPNO, True)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim curFrmValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                        If curFrmValue = -1 Then
                            If Me.txt_tot_ukupno.Text <> "" Then
                                Me.txt_tot_ukupno.Text = ""

                                blnChange = True
                            End If
                        Else
                            If Me.txt_tot_ukupno.Text <> curFrmValue.ToString("####,##0.00") Then
                                Me.txt_tot_ukupno.Text = curFrmValue.ToString("####,##0.00")

                                blnChange = True
                            End If

                        End If
                    End If

                ' The calculated VPC and MPC pass False like the purchase prices, but Validating
                ' does not flip their sign the way it does for txt_nab_osnovna_VPC and
                ' txt_nab_VPC.
                Case "txt_kalk_VPC"
                    Dim dblValue As Double = -1
                    Try
                        If Me.txt_kalk_VPC.Text <> "" Then
                            dblValue = CDbl(Me.txt_kalk_VPC.Text)
                        End If
                    Catch ex As Exception
                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(dblValue, str_frmPrimkaItem_Keyboard_KAL_VPC, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim curFrmValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                        If curFrmValue = -1 Then
                            If Me.txt_kalk_VPC.Text <> "" Then
                                Me.txt_kalk_VPC.Text = ""

                                blnChange = True
                            End If
                        Else
                            If Me.txt_kalk_VPC.Text <> curFrmValue.ToString("####,##0.00") Then
                                Me.txt_kalk_VPC.Text = curFrmValue.ToString("####,##0.00")

                                blnChange = True
                            End If

                        End If
                    End If

                Case "txt_kalk_MPC"
                    Dim dblValue As Double = -1
                    Try
                        If Me.txt_kalk_MPC.Text <> "" Then
                            dblValue = CDbl(Me.txt_kalk_MPC.Text)
                        End If
                    Catch ex As Exception
                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(dblValue, str_frmPrimkaItem_Keyboard_KAL_MPC, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim curFrmValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                        If curFrmValue = -1 Then
                            If Me.txt_kalk_MPC.Text <> "" Then
                                Me.txt_kalk_MPC.Text = ""

                                blnChange = True
                            End If
                        Else
                            If Me.txt_kalk_MPC.Text <> curFrmValue.ToString("####,##0.00") Then
                                Me.txt_kalk_MPC.Text = curFrmValue.ToString("####,##0.00")

                                blnChange = True
                            End If

                        End If
                    End If

                ' The margin percent passes True like discount, but unlike discount it is not
                ' clamped later in Validating, so any value is kept with two decimals.
                Case "txt_kalk_marza_postotak"
                    Dim dblValue As Double = -1
                    Try
                        If Me.txt_kalk_marza_postotak.Text <> "" Then
                            dblValue = CDbl(Me.txt_kalk_marza_postotak.Text)
                        End If
                    Catch ex As Exception
                    End Try

                    memFrm_Touch_Keyboard_NUMBER.SetData(dblValue, str_frmPrimkaItem_Keyboard_KAL_MARZA, True)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim curFrmValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                        If curFrmValue = -1 Then
                            If Me.txt_kalk_marza_postotak.Text <> "" Then
                                Me.txt_kalk_marza_postotak.Text = ""

                                blnChange = True
                            End If
                        Else
                            If Me.txt_kalk_marza_postotak.Text <> curFrmValue.ToString("####,##0.00") Then
                                Me.txt_kalk_marza_postotak.Text = curFrmValue.ToString("####,##0.00")

                                blnChange = True
                            End If

                        End If
                    End If

            End Select


            ' Changing Text from code does not raise Validating, so the handler is called directly
            ' with e as Nothing, which it never reads. The box's AccessibleDescription is set to
            ' "1" as a change marker; txt_ALL_GotFocus resets it to empty whenever a box gains
            ' focus.
            If blnChange Then
                '------- dogadjaj da se pozove pri promeni vrednosti u text box-u
                frmText.AccessibleDescription = "1"
                ' curVal still holds the text from GotFocus, so a new keyboard value passes the
                ' unchanged check in Validating; a box the keyboard cleared to empty is then
                ' parsed as non-numeric and rewritten as 0.00.
                Me.txt_ALL_Validating(frmText, Nothing)

                ' Validating already recalculates when the text differs from curVal; this call
                ' recalculates once more from the final, reformatted text.
                Me.RecalculateAll_AfrerValidate(frmText)
            End If

        Catch ex As Exception
            ' A failure anywhere in the keyboard round trip is only logged under 744022; the user
            ' sees no message.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744022" & vbNewLine & ex.ToString)

        End Try

    End Sub

#End Region

#Region " set GUI_TOUCH / PC "

    ''' <summary>
    ''' Prepares a box each time it gains focus: applies the PC or touch styling, remembers the
    ''' starting text, and switches the option labels and keyboard button to suit the field.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_nab_kolicina.GotFocus, txt_nab_pdv_grupa.GotFocus, txt_nab_rabat.GotFocus, txt_tot_osnovica.GotFocus, txt_tot_ukupno.GotFocus, txt_nab_zavisni_trosak.GotFocus, txt_nab_VPC.GotFocus, txt_kalk_MPC.GotFocus, txt_kalk_VPC.GotFocus, txt_nab_osnovna_VPC.GotFocus, txt_kalk_marza_postotak.GotFocus

        Try

            ' The starting text stored in curVal below is a single form-level value shared by all
            ' boxes and overwritten on every GotFocus, so Validating compares against the box that
            ' most recently gained focus.
            Dim curText As TextBox = sender

            '----- set textbox for GUI_PC or GUI_TOUCH
            Call SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(curText)

            '---- set original value on GotFocus, for validate if need-a
            curVal = curText.Text


            Select Case curText.Name

                ' The PDV group box is picked from a list rather than typed as a number, so it
                ' gets its own option labels and the touch keyboard button is hidden for it.
                Case "txt_nab_pdv_grupa"
                    Me.lbl_F_options_1.Text = str_frmPrimkaItem_Foptions_PDV_GRUPA_1
                    Me.lbl_F_options_2.Text = str_frmPrimkaItem_Foptions_PDV_GRUPA_2
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then Me.UltraButton_Keyboard.Visible = False

                Case Else
                    ' Clearing Modified at focus time means the TextBox reports Modified as True
                    ' only if the user edits it during this visit.
                    curText.Modified = False
                    Me.lbl_F_options_1.Text = str_frmPrimkaItem_Foptions_1
                    Me.lbl_F_options_2.Text = str_frmPrimkaItem_Foptions_2
                    ' In touch mode the keyboard button is shown again for the numeric boxes.
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then Me.UltraButton_Keyboard.Visible = True

            End Select


            '------- dogadjaj da se pozove pri promeni vrednosti u text box-u
            curText.AccessibleDescription = ""

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744023" & vbNewLine & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Only restores the PC or touch styling when focus leaves a box; value checking happens
    ''' separately in txt_ALL_Validating.
    ''' </summary>
    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_nab_kolicina.LostFocus, txt_nab_pdv_grupa.LostFocus, txt_nab_rabat.LostFocus, txt_tot_osnovica.LostFocus, txt_tot_ukupno.LostFocus, txt_nab_zavisni_trosak.LostFocus, txt_nab_VPC.LostFocus, txt_kalk_MPC.LostFocus, txt_kalk_VPC.LostFocus, txt_nab_osnovna_VPC.LostFocus, txt_kalk_marza_postotak.LostFocus

        Try

            Dim curText As TextBox = sender

            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(curText)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744024" & vbNewLine & ex.ToString)

        End Try

    End Sub

#End Region

#Region " validation "

    ''' <summary>
    ''' Blocks letters in the numeric boxes, while digits, separators, the minus sign and control
    ''' keys such as Backspace still pass; pasted text raises no KeyPress and is not filtered here.
    ''' The PDV group box is not wired to this handler.
    ''' </summary>
    Private Sub txt_ALL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_nab_kolicina.KeyPress, txt_nab_rabat.KeyPress, txt_tot_osnovica.KeyPress, txt_tot_ukupno.KeyPress, txt_nab_zavisni_trosak.KeyPress, txt_nab_VPC.KeyPress, txt_kalk_MPC.KeyPress, txt_kalk_VPC.KeyPress, txt_nab_osnovna_VPC.KeyPress, txt_kalk_marza_postotak.KeyPress

        Try
            If Char.IsLetter(e.KeyChar) Then e.Handled = True

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744025" & vbNewLine & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Normalises a numeric box once its text differs from the value captured at GotFocus: it
    ''' parses the text, applies the field's range rule, writes the formatted value back and
    ''' recalculates. It never sets e.Cancel, so focus is never held in the box, and e is Nothing
    ''' when txt_ALL_Click calls it.
    ''' </summary>
    Private Sub txt_ALL_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_nab_kolicina.Validating, txt_nab_rabat.Validating, txt_tot_osnovica.Validating, txt_tot_ukupno.Validating, txt_nab_zavisni_trosak.Validating, txt_nab_VPC.Validating, txt_kalk_MPC.Validating, txt_kalk_VPC.Validating, txt_nab_osnovna_VPC.Validating, txt_kalk_marza_postotak.Validating

        Try

            Dim curText As TextBox = sender

            '---------- proverava da li je vrednost promenjena u odnosu na original value dataGotFocus
            If curText.Text = curVal Then
                ' A box left unchanged skips both reformatting and recalculation.
                Return
            End If


            '--------- uzima string text sa form-e i vrsi convert u double
            Try
                ' Anything IsNumeric rejects, including empty text, becomes 0 instead of an error,
                ' e.g. abc is rewritten as 0.00; a failed conversion also falls back to 0.
                If IsNumeric(curText.Text) = False Then
                    Me.ValidationDbl = 0
                Else
                    Me.ValidationDbl = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(curText.Text)
                End If
            Catch ex As Exception
                Me.ValidationDbl = 0
            End Try

            Select Case curText.Name

                ' Discount is clamped to the range 0 to 99, e.g. 150 becomes 99.00 and -5 becomes
                ' 0.00.
                Case "txt_nab_rabat"
                    '--------- validacija => od +0 do +99
                    If ValidationDbl < 0 Then
                        ValidationDbl = 0

                    ElseIf ValidationDbl > 99 Then
                        ValidationDbl = 99

                    End If

                    '----- set new value
                    curText.Text = ValidationDbl.ToString("####,##0.00")

                ' Quantity accepts any number, negatives included, and is only reformatted to four
                ' decimals, e.g. 3 becomes 3.0000.
                Case "txt_nab_kolicina"
                    '--------- validacija => sve brojske vrednosti

                    '----- set new value
                    curText.Text = ValidationDbl.ToString("####,###0.0000")


                ' Negative values are made positive instead of being rejected, e.g. -12.5 becomes
                ' 12.50; txt_nab_VPC below follows the same rule.
                Case "txt_nab_osnovna_VPC"
                    If ValidationDbl < 0 Then ValidationDbl *= -1

                    '----- set new value
                    curText.Text = ValidationDbl.ToString("####,##0.00")

                Case "txt_nab_VPC"
                    If ValidationDbl < 0 Then ValidationDbl *= -1

                    '----- set new value
                    curText.Text = ValidationDbl.ToString("####,##0.00")

                ' This covers txt_nab_zavisni_trosak, txt_tot_osnovica, txt_tot_ukupno,
                ' txt_kalk_VPC, txt_kalk_MPC and txt_kalk_marza_postotak, which keep any value
                ' with its sign, formatted to two decimals.
                Case Else
                    '----- set new value
                    curText.Text = ValidationDbl.ToString("####,##0.00")
            End Select

            '----- recalculate new data
            Call RecalculateAll_AfrerValidate(curText)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744026" & vbNewLine & ex.ToString)

        End Try

    End Sub

#End Region

#Region " forms BUTTONS CLICK "

    ''' <summary>
    ''' Commits the edited item and closes the dialog with OK; if anything throws, the dialog stays
    ''' open and shows the error instead.
    ''' </summary>
    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click

        Try

            '----- kontrolna vrednost
            Dim tmpQTY As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(Me.txt_nab_kolicina.Text.Trim)

            ' Moving focus off the box being edited lets its Validating handler reformat and
            ' recalculate the last typed value before it is saved.
            Me.lbl_artikal_naziv.Select()
            Me.lbl_artikal_naziv.Focus()
            ' DoEvents lets the queued focus and validation events finish before
            ' UpdateCurrentObject reads the fields.
            Application.DoEvents()

            '--------- update Posting Object
            Call UpdateCurrentObject()

            '-------- clode Form
            DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            '--------- handling DBase Exceptions
            Dim dbErrorMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            ' The exception text is passed to mod_public_Get_DBase_ErrorMessage and the result is
            ' shown modally; DialogResult stays unset, so the form remains open for correction.
            Dim warningMSG As New frm_Pub_MESSAGEBOX(dbErrorMessage, Enum_MessageBox.MSG_ERROR)
            warningMSG.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744027" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click

        Try

            ' Closes the modal dialog with Cancel without calling UpdateCurrentObject, so edits
            ' are not committed by this form.
            DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744028" & vbNewLine & ex.ToString)

        End Try

    End Sub

#Region " PDV Select / Keyboard show / up - dowm "

    ''' <summary>
    ''' Both PDV buttons share this handler and are told apart by Name: Select opens the PDV group
    ''' chooser, and Clear resets the group to none.
    ''' </summary>
    Private Sub UltraButton_PDV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_nab_PDV_Clear.Click, UltraButton_nab_PDV_Select.Click

        Try

            Dim btn As Infragistics.Win.Misc.UltraButton = sender

            Select Case btn.Name
                Case "UltraButton_nab_PDV_Select"
                    Me.StartOption_Select_PDV_Grupa()

                Case "UltraButton_nab_PDV_Clear"

                    Me.txt_nab_pdv_grupa.Text = ""
                    Me.lbl_nab_pdv_grupa.Text = ""
                    ' An ID of -1 and a percentage of 0 represent the no-PDV-group state, so the
                    ' recalculation below works with a zero rate.
                    Me.lbl_nab_pdv_ID.Text = "-1"
                    Me.lbl_nab_pdv_postotak.Text = "0"

                    '----------- fokus na txt_nab_pdv_grupa
                    Me.txt_nab_pdv_grupa.Select()
                    ' Focusing the PDV box runs txt_ALL_GotFocus, which sets the PDV option labels
                    ' and, in touch mode, hides the keyboard button; DoEvents lets that finish
                    ' before recalculating.
                    Me.txt_nab_pdv_grupa.Focus()
                    Application.DoEvents()

                    '----- recalculate
                    Call RecalculateAll_AfrerValidate(Me.txt_nab_pdv_grupa)

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744029" & vbNewLine & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Reopens the touch keyboard for the box that holds focus by routing it through txt_ALL_Click,
    ''' whose PC-mode check still applies.
    ''' </summary>
    Private Sub UltraButton_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click

        Try

            '----- find active control
            Dim avcActiveCtl As Control = Me.ActiveControl
            ' If the active control is not a TextBox, this implicit cast throws and the error is
            ' only logged under 744030.
            Dim curText As TextBox = avcActiveCtl

            txt_ALL_Click(curText, Nothing)


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744030" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click

        Try

            ' Moves focus to the next tab stop, descending into containers and wrapping past the
            ' last control; the box being left goes through its usual validation.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744032" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click

        Try

            ' Same as the down button, but moving backward through the tab order, again wrapping
            ' at the first control.
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744033" & vbNewLine & ex.ToString)

        End Try

    End Sub


#End Region

#End Region

End Class
