''' <summary>
''' Dialog for editing one inventory line: SetData loads a cls_sklad_INVENTURA_Stavka into read-only
''' labels and the editable counted-quantity box, and every change to that box recalculates the
''' difference and both sets of totals into CurrentObject and redisplays them. The constructor
''' styles the controls first and then assigns the language captions. On PC program type the touch
''' buttons are hidden and the F-key hint label is shown; otherwise clicking the quantity box opens
''' a numeric touch keyboard. OK runs one last recalculation and returns DialogResult.OK, so the
''' caller reads the results from the object it passed to SetData; Escape or Cancel return Cancel.
''' </summary>
Public Class frm_Skladiste_INVENTURA_Stavka

    ''' <summary>
    ''' Item being edited; SetData assigns it, and RecalculateAndDisplay_All_BasedOnKolicina writes
    ''' the difference and totals into its fields, so it must be set before the quantity box
    ''' changes.
    ''' </summary>
    Public CurrentObject As cls_sklad_INVENTURA_Stavka

    ''' <summary>
    ''' Value parsed by the Validating handler; after that handler it is never negative, because
    ''' non-numeric text becomes 0 and negatives are sign-flipped.
    ''' </summary>
    Dim ValidationDbl As Double = 0

    Public Sub New()
        ' Styling runs before the captions are set; any exception is only logged, so the form is
        ' still created, possibly with partial styling.
        Try
            ' This call is required by the designer.
            InitializeComponent()


            '----------------------------------
            Display_GUI()

            '--------------------------------------------------------
            ' set all static language strings
            '--------------------------------------------------------
            SetAllStaticStrings()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Skladiste_inventura_main_item_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter goes through the OK handler, so it also gets the final recalculation and
            ' closes with OK; Escape sets Cancel, which closes the form when it is shown modally.
            Select Case e.KeyCode
                Case Keys.Enter
                    UltraButton_OK_Click(Nothing, Nothing)

                Case Keys.F10
                    ' F10 and F11 open the shared calculator and calendar dialogs modally, and
                    ' this form waits until they close.
                    memFrm_Calculator.ShowDialog()

                Case Keys.F11
                    memFrm_Calendar.ShowDialog()

                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Captions come from language string variables. The form title reuses the article group
    ''' caption, and the two totals groups use the same five label captions, so only their group box
    ''' titles tell them apart.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            '--------------------------------------------------------------------
            Me.Text = str_frmInventuraItem_GBox_ARTIKAL
            GroupBox_Artikal.Text = str_frmInventuraItem_GBox_ARTIKAL
            GroupBox_Kolicine.Text = str_frmInventuraItem_GBox_KOLICINE
            GroupBox_Nabava.Text = str_frmInventuraItem_GBox_NABAVA
            GroupBox_Ukupno_Razlike.Text = str_frmInventuraItem_GBox_UKUPNO_RAZLIKE
            GroupBox_Ukupno_Zateceno.Text = str_frmInventuraItem_GBox_UKUPNO_ZATECENO
            ' ARTIKAL
            lbl_stat_1_1.Text = str_PT_NAZIV_ARTIKLA
            lbl_stat_1_2.Text = str_PT_JMJ
            lbl_stat_1_3.Text = str_PT_GRUPA
            ' NABAVA
            lbl_stat_2_1.Text = str_PT_PR_NAB_VPC
            lbl_stat_2_2.Text = str_PT_CIJENA_VPC
            lbl_stat_2_3.Text = str_PT_PDV_GRUPA
            lbl_stat_2_4.Text = str_PT_CIJENA_MPC
            lbl_stat_2_5.Text = str_PT_POVRATNA_NAKNADA
            ' KOLICINE
            lbl_stat_3_1.Text = str_PT_STANJE_PREMA_BLAGAJNI
            lbl_stat_3_2.Text = str_PT_ZATECENO_STANJE
            lbl_stat_3_3.Text = str_PT_RAZLIKA_U_STANJU
            ' UKUPNO RAZLIKE
            lbl_stat_4_1.Text = str_PT_UK_PO_NAB_VRIJEDNOSTI
            lbl_stat_4_2.Text = str_PT_UK_VPC
            lbl_stat_4_3.Text = str_PT_UK_PDV
            lbl_stat_4_4.Text = str_PT_UK_MPC
            lbl_stat_4_5.Text = str_PT_UK_POV_NAK
            ' UKUPNO ZATECENO
            lbl_stat_5_1.Text = str_PT_UK_PO_NAB_VRIJEDNOSTI
            lbl_stat_5_2.Text = str_PT_UK_VPC
            lbl_stat_5_3.Text = str_PT_UK_PDV
            lbl_stat_5_4.Text = str_PT_UK_MPC
            lbl_stat_5_5.Text = str_PT_UK_POV_NAK
            ' FOPTIONS
            lbl_F_options.Text = str_frmInventuraItem_Foptions
            '--------------------------------------------------------------------
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' CurrentObject must be assigned first, because writing the quantity text further down raises
    ''' TextChanged, and that handler recalculates into CurrentObject.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_sklad_INVENTURA_Stavka)
        Try
            CurrentObject = inObj

            lbl_artikal_naziv.Text = inObj.ArticleObj.naziv
            lbl_artikal_jmj.Text = inObj.ArticleObj.jmj
            lbl_artikal_grupa.Text = inObj.ArticleObj.grupa_naziv

            ' "####,##0.00" gives grouped thousands and two decimals, e.g. 1234.5 becomes
            ' "1,234.50" under a culture that uses a comma for grouping and a period for decimals;
            ' quantities use three decimals instead.
            lbl_nab_cijena.Text = inObj.Pros_nab_vpc.ToString("####,##0.00")
            lbl_vpc.Text = inObj.VPC.ToString("####,##0.00")
            lbl_vpc.Text = inObj.VPC.ToString("####,##0.00")
            lbl_pov_naknada.Text = inObj.pov_nak.ToString("####,##0.00")

            lbl_pdv_postotak.Text = inObj.PDV_postotak.ToString("####,##0.00")
            lbl_pdv_name.Text = inObj.PDV_name
            lbl_mpc.Text = inObj.MPC.ToString("####,##0.00")

            lbl_stanje_prema_blagajni.Text = inObj.Kol_Kolicina_Blagajna.ToString("####,###0.000")
            lbl_stanje_razlika.Text = inObj.Kol_Kolicina_Razlika.ToString("####,###0.000")
            ' When this changes the box's text, TextChanged fires and recalculates the difference
            ' and totals from this text before the total labels below are filled.
            txt_stanje_zateceno.Text = inObj.Kol_Kolicina_Skladiste.ToString("####,###0.000")

            lbl_uk_nab_cijena.Text = inObj.TOT_nab_vpc.ToString("####,##0.00")
            lbl_uk_pov_naknada.Text = inObj.TOT_pov_nak.ToString("####,##0.00")
            lbl_uk_vpc.Text = inObj.TOT_vpc.ToString("####,##0.00")
            lbl_uk_pdv.Text = inObj.TOT_pdv.ToString("####,##0.00")
            lbl_uk_mpc.Text = inObj.TOT_mpc.ToString("####,##0.00")

            lbl_zat_uk_nab_cijena.Text = inObj.ZAT_nab_vpc.ToString("####,##0.00")
            lbl_zat_uk_pov_naknada.Text = inObj.ZAT_pov_nak.ToString("####,##0.00")
            lbl_zat_uk_vpc.Text = inObj.ZAT_vpc.ToString("####,##0.00")
            lbl_zat_uk_pdv.Text = inObj.ZAT_pdv.ToString("####,##0.00")
            lbl_zat_uk_mpc.Text = inObj.ZAT_mpc.ToString("####,##0.00")


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the counted quantity from the text box, takes the difference from the register
    ''' quantity, and derives two sets of totals: TOT for the difference and ZAT for the counted
    ''' stock. Example: register 10, counted 12 gives difference 2; with MPC 12.50 and PDV 25 that
    ''' makes TOT_mpc 25.00, TOT_vpc round(25 / 1.25, 2) = 20.00 and TOT_pdv 5.00. Counting 8
    ''' instead gives difference -2, and every TOT value turns negative.
    ''' </summary>
    Public Sub RecalculateAndDisplay_All_BasedOnKolicina()
        Try
            '-------------------------------------------------------------------------------------
            CurrentObject.Kol_Kolicina_Skladiste = mod_convert_data_STRING_To_DOUBLE(txt_stanje_zateceno.Text.Trim)
            ' Positive means more was counted than the register shows; negative means less.
            CurrentObject.Kol_Kolicina_Razlika = (CurrentObject.Kol_Kolicina_Skladiste) - (CurrentObject.Kol_Kolicina_Blagajna)
            lbl_stanje_razlika.Text = CurrentObject.Kol_Kolicina_Razlika.ToString("####,###0.000")

            ' Only some products are rounded to two decimals here; the unrounded ones are rounded
            ' only for display by the format string.
            CurrentObject.TOT_pov_nak = mod_public_ROUND_DOUBLE((CurrentObject.pov_nak * CurrentObject.Kol_Kolicina_Razlika), 2)
            CurrentObject.TOT_nab_vpc = (CurrentObject.Pros_nab_vpc * CurrentObject.Kol_Kolicina_Razlika)
            ' The net difference value is backed out of the gross price by dividing by (1 +
            ' rate/100), and TOT_pdv is gross minus net, so net plus tax matches TOT_mpc to the
            ' cent.
            CurrentObject.TOT_vpc = mod_public_ROUND_DOUBLE(((CurrentObject.MPC * CurrentObject.Kol_Kolicina_Razlika) / (1 + (CurrentObject.PDV_postotak / 100))), 2)
            CurrentObject.TOT_mpc = (CurrentObject.MPC * CurrentObject.Kol_Kolicina_Razlika)
            CurrentObject.TOT_pdv = mod_public_ROUND_DOUBLE((CurrentObject.TOT_mpc - CurrentObject.TOT_vpc), 2)

            CurrentObject.ZAT_pov_nak = mod_public_ROUND_DOUBLE((CurrentObject.pov_nak * CurrentObject.Kol_Kolicina_Skladiste), 2)
            CurrentObject.ZAT_nab_vpc = (CurrentObject.Pros_nab_vpc * CurrentObject.Kol_Kolicina_Skladiste)
            ' For the counted stock the net value uses the stored VPC directly instead of deriving
            ' it from MPC; ZAT_pdv is then MPC total minus VPC total.
            CurrentObject.ZAT_vpc = ((CurrentObject.VPC * CurrentObject.Kol_Kolicina_Skladiste))
            CurrentObject.ZAT_mpc = ((CurrentObject.MPC * CurrentObject.Kol_Kolicina_Skladiste))
            CurrentObject.ZAT_pdv = mod_public_ROUND_DOUBLE((CurrentObject.ZAT_mpc - CurrentObject.ZAT_vpc), 2)

            '-------------------------------------------------------------------------------------
            lbl_zat_uk_nab_cijena.Text = CurrentObject.ZAT_nab_vpc.ToString("####,##0.00")
            lbl_zat_uk_pov_naknada.Text = CurrentObject.ZAT_pov_nak.ToString("####,##0.00")
            lbl_zat_uk_vpc.Text = CurrentObject.ZAT_vpc.ToString("####,##0.00")
            lbl_zat_uk_pdv.Text = CurrentObject.ZAT_pdv.ToString("####,##0.00")
            lbl_zat_uk_mpc.Text = CurrentObject.ZAT_mpc.ToString("####,##0.00")

            lbl_uk_nab_cijena.Text = CurrentObject.TOT_nab_vpc.ToString("####,##0.00")
            lbl_uk_pov_naknada.Text = CurrentObject.TOT_pov_nak.ToString("####,##0.00")
            lbl_uk_vpc.Text = CurrentObject.TOT_vpc.ToString("####,##0.00")
            lbl_uk_pdv.Text = CurrentObject.TOT_pdv.ToString("####,##0.00")
            lbl_uk_mpc.Text = CurrentObject.TOT_mpc.ToString("####,##0.00")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' Display GUI
    Private Sub Display_GUI()
        ' Applies the shared skin: group boxes, static caption labels, value labels, the F-options
        ' label, the buttons, and the quantity box, which starts in its not-focused style.
        Try
            '---------------------------------------------------------------
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            '---------------------------------------------------------------
            SET_GUI_FORMS_GROUPBOX(GroupBox_Artikal)
            SET_GUI_FORMS_GROUPBOX(GroupBox_Kolicine)
            SET_GUI_FORMS_GROUPBOX(GroupBox_Nabava)
            SET_GUI_FORMS_GROUPBOX(GroupBox_Ukupno_Razlike)
            SET_GUI_FORMS_GROUPBOX(GroupBox_Ukupno_Zateceno)
            '---------------------------------------------------------------
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_5)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4_4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4_5)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_5_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_5_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_5_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_5_4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_5_5)
            '---------------------------------------------------------------
            SET_GUI_FORMS_LABEL_MAIN(lbl_pov_naknada)
            SET_GUI_FORMS_LABEL_MAIN(lbl_uk_pov_naknada)
            SET_GUI_FORMS_LABEL_MAIN(lbl_nab_cijena)
            SET_GUI_FORMS_LABEL_MAIN(lbl_vpc)
            SET_GUI_FORMS_LABEL_MAIN(lbl_pdv_id)
            SET_GUI_FORMS_LABEL_MAIN(lbl_pdv_postotak)
            SET_GUI_FORMS_LABEL_MAIN(lbl_pdv_name)
            SET_GUI_FORMS_LABEL_MAIN(lbl_mpc)
            SET_GUI_FORMS_LABEL_MAIN(lbl_artikal_naziv)
            SET_GUI_FORMS_LABEL_MAIN(lbl_artikal_jmj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_artikal_grupa)
            SET_GUI_FORMS_LABEL_MAIN(lbl_stanje_prema_blagajni)
            SET_GUI_FORMS_LABEL_MAIN(lbl_stanje_razlika)
            SET_GUI_FORMS_LABEL_MAIN(lbl_uk_nab_cijena)
            SET_GUI_FORMS_LABEL_MAIN(lbl_uk_vpc)
            SET_GUI_FORMS_LABEL_MAIN(lbl_uk_pdv)
            SET_GUI_FORMS_LABEL_MAIN(lbl_uk_mpc)
            SET_GUI_FORMS_LABEL_MAIN(lbl_zat_uk_nab_cijena)
            SET_GUI_FORMS_LABEL_MAIN(lbl_zat_uk_pov_naknada)
            SET_GUI_FORMS_LABEL_MAIN(lbl_zat_uk_vpc)
            SET_GUI_FORMS_LABEL_MAIN(lbl_zat_uk_pdv)
            SET_GUI_FORMS_LABEL_MAIN(lbl_zat_uk_mpc)
            '---------------------------------------------------------------
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)
            '---------------------------------------------------------------
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_stanje_zateceno)
            '---------------------------------------------------------------
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            '---------------------------------------------------------------
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                ' PC installs rely on typing and F-keys, so the touch buttons are hidden and the
                ' hint label is shown; every other program type shows the buttons and hides the
                ' hint.
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_Keyboard.Visible = False
                lbl_F_options.Visible = True
            Else
                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_Keyboard.Visible = True
                lbl_F_options.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' TEXBOX KOLICINA
    Private Sub txt_All_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_stanje_zateceno.KeyDown
        Try
            Dim mText As TextBox = CType(sender, TextBox)
            ' Perform some action depending on the KeyCode

            If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
                ' Enter and Down move forward in tab order, Up moves back; the last argument turns
                ' on wrapping, so moving past the last control cycles to the first.
                SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf (e.KeyCode = Keys.Up) Then
                SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_Click(sender As Object, e As System.EventArgs) Handles txt_stanje_zateceno.Click
        Try
            ' On PC the box is typed into directly, so no touch keyboard is opened.
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then Exit Sub

            Dim mText As TextBox = CType(sender, TextBox)

            Select Case mText.Name

                Case "txt_stanje_zateceno"
                    ' kolicina
                    Dim mKolicina As Double = -1
                    ' first try
                    Try
                        ' -1 means "no value": it is passed to the keyboard when the box is empty
                        ' or CDbl cannot parse the text, and the parse error is swallowed so the
                        ' keyboard still opens.
                        If txt_stanje_zateceno.Text <> "" Then
                            mKolicina = CDbl((txt_stanje_zateceno.Text))
                        End If
                    Catch ex As Exception

                    End Try
                    memFrm_Touch_Keyboard_NUMBER.SetData(mKolicina, str_frmInventuraItem_Keyboard_KOLICINA, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = System.Windows.Forms.DialogResult.OK Then
                        Dim KeyboardValue As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                        ' A returned -1 clears the box; any other value is written with three
                        ' decimals. Each write happens only when the text actually differs and
                        ' goes through TextChanged, which recalculates.
                        If KeyboardValue = -1 Then
                            If txt_stanje_zateceno.Text <> "" Then
                                txt_stanje_zateceno.Text = ""
                            End If
                        Else
                            If txt_stanje_zateceno.Text <> KeyboardValue.ToString("####,###0.000") Then
                                txt_stanje_zateceno.Text = KeyboardValue.ToString("####,###0.000")
                            End If
                        End If
                    End If
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_GotFocus(sender As Object, e As System.EventArgs) Handles txt_stanje_zateceno.GotFocus
        Try
            Dim mText As TextBox = CType(sender, TextBox)
            ' Paired with the lost-focus handler below to switch the box between its focused and
            ' unfocused styles.
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(mText)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_LostFocus(sender As Object, e As System.EventArgs) Handles txt_stanje_zateceno.LostFocus
        Try
            Dim mText As TextBox = CType(sender, TextBox)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(mText)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_stanje_zateceno.KeyPress
        Try
            ' Blocks letters only; digits, separators, the minus sign and other symbols get
            ' through, and the Validating handler normalizes whatever remains.
            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_TextChanged(sender As Object, e As EventArgs) Handles txt_stanje_zateceno.TextChanged
        Try
            Dim mText As TextBox = CType(sender, TextBox)
            ' Runs on every keystroke and programmatic text change, so totals follow the box live,
            ' including partially typed values.
            RecalculateAndDisplay_All_BasedOnKolicina()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Normalizes the box when focus leaves it: non-numeric or unparsable text becomes 0, and a
    ''' negative number is made positive, e.g. "-5" turns into 5.000 under a period-decimal culture.
    ''' e.Cancel is never set, so focus always moves on; the reformatted text raises TextChanged and
    ''' recalculates again.
    ''' </summary>
    Private Sub txt_ALL_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txt_stanje_zateceno.Validating
        Try
            Dim mText As TextBox = CType(sender, TextBox)
            '--------------------------------------------------------
            Try
                If IsNumeric(mText.Text) = False Then
                    ValidationDbl = 0
                Else
                    ValidationDbl = mod_convert_data_STRING_To_DOUBLE(mText.Text)
                End If
            Catch ex As Exception
                ValidationDbl = 0
            End Try

            If ValidationDbl < 0 Then
                ValidationDbl = ValidationDbl * -1
            End If

            ' TXT_KOLICINA
            If (mText.Name = "txt_stanje_zateceno") Then
                ' Only the quantity box is handled by name, so any other text box attached to this
                ' handler would be parsed but not rewritten.
                mText.Text = ValidationDbl.ToString("####,###0.000")
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' BUTTON OK
    Private Sub UltraButton_OK_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            '-------------------------------------------------------------------------------------------------
            Me.lbl_stat_1_1.Select()
            Me.lbl_stat_1_1.Focus()
            '-------------------------------------------------------------------------------------------------
            RecalculateAndDisplay_All_BasedOnKolicina()
            '-------------------------------------------------------------------------------------------------
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Unlike the other handlers, a failure here is also shown to the user as an error
            ' message box, so the dialog stays open and the user sees it.
            Dim myError As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim myMsgBoxWarning As New frm_Pub_MESSAGEBOX(myError, Enum_MessageBox.MSG_ERROR)
            myMsgBoxWarning.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' BUTTON CANCEL
    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            '------------------------------------------------------
            ' otkazi
            '------------------------------------------------------
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' BUTTON KEYBOARD
    Private Sub UltraButton_Keyboard_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' Reuses the click handler for whichever control has focus; if that control is not a
            ' TextBox, the cast throws and the error is only logged.
            Dim mySender As Control = ActiveControl
            Dim mText As TextBox = CType(mySender, TextBox)
            txt_ALL_Click(mText, Nothing)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1687016" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
