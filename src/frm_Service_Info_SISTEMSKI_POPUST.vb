''' <summary>
''' Shows the state of a discount held in the shared varConfig_DISCOUNT object and lets the user set
''' or cancel it. Two discount kinds exist: PopustType 4 carries a whole-number percentage from 0 to
''' 99, and PopustType 2 carries none. Each change runs in the same order: confirm in a message box,
''' change the shared object in place, serialize it to the discount config file under app_directory,
''' then call DisplayData to redraw the labels. On a PC-type program the actions are reached through
''' F3, F6 and F8. On other program types they are reached through on-screen buttons, which all feed
''' the same three StartOptions methods.
''' </summary>
Public Class frm_Service_Info_SISTEMSKI_POPUST

    ' OPIS
    ' Forma u pozadini...

    'BASIC FUNCTIONS

    Public Sub New()

        ' Styling runs first, then the fixed captions, then DisplayData, which overwrites the
        ' caption that SetAllStaticStrings put in lbl_main. Each of the three catches its own
        ' errors, so a failure in one still lets the later ones run.
        Try
            'This call is required by the Windows Form Designer.
            InitializeComponent()
            '

            ' Display GUI
            Display_GUI()

            ' SetAllStaticStrings
            SetAllStaticStrings()

            ' Display data...
            DisplayData()

        Catch ex As Exception
            ' LOG and SHOUT ERRORS
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("12940000" & ControlChars.NewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Shortcut keys call the same methods as the buttons: F3 for whole-bill discount, F6 for
    ''' discount prices, F8 to stop. F10 and F11 open the calculator and calendar.
    ''' </summary>
    Private Sub frm_popusti_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            If e.KeyCode = Keys.Escape Then

                ' On a form shown with ShowDialog, setting DialogResult closes it and returns
                ' Cancel to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            ElseIf e.KeyCode = Keys.F3 Then

                StartOptions_Popust_CIJELI_RACUN()

            ElseIf e.KeyCode = Keys.F6 Then

                StartOptions_Popust_POPUSTNE_CIJENE()

            ElseIf e.KeyCode = Keys.F8 Then

                StartOptions_Popust_STOP()

            ElseIf e.KeyCode = Keys.F10 Then

                ' The calculator and calendar are shared instances held in mod_STARTUP and are
                ' reopened rather than created anew.
                mod_STARTUP.memFrm_Calculator.ShowDialog()

            ElseIf e.KeyCode = Keys.F11 Then

                mod_STARTUP.memFrm_Calendar.ShowDialog()

            End If

        Catch ex As Exception
            ' LOG and SHOUT ERRORS
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("12940001" & ControlChars.NewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Sets visibility and text of the labels from varConfig_DISCOUNT alone. If the discount is
    ''' active but PopustType is neither 2 nor 4, no branch runs and the labels keep their previous
    ''' text and visibility.
    ''' </summary>
    Public Sub DisplayData()

        Try

            ' Procitaj podatke
            ' Prikazi podatke

            If varConfig_DISCOUNT.PopustActive = False Then

                lbl_main.Text = frm_popusti_POPUST_NEAKTIVAN
                mod_GUI_MAIN.SET_GUI_FORMS_LABEL_ERROR(lbl_main)

                lbl_stat_1.Visible = False
                lbl_tip_popusta.Visible = False
                lbl_tip_popusta.Text = ""

                lbl_stat_2.Visible = False
                lbl_postotak_popusta.Visible = False
                lbl_postotak_popusta.Text = ""

            Else

                ' Type 2 shows the discount type but hides and clears the percentage, because this
                ' kind stores none.
                If varConfig_DISCOUNT.PopustType = 2 Then

                    lbl_main.Text = frm_popusti_POPUST_AKTIVAN
                    lbl_tip_popusta.Text = frm_popusti_POPUST_AKTIVAN_POPUSTNE_CIJENE
                    mod_GUI_MAIN.SET_GUI_FORMS_LABEL_OK(lbl_main)

                    lbl_stat_1.Visible = True
                    lbl_tip_popusta.Visible = True

                    lbl_stat_2.Visible = False
                    lbl_postotak_popusta.Visible = False
                    lbl_postotak_popusta.Text = ""

                ElseIf varConfig_DISCOUNT.PopustType = 4 Then

                    lbl_main.Text = frm_popusti_POPUST_AKTIVAN
                    lbl_tip_popusta.Text = frm_popusti_POPUST_AKTIVAN_CIJELI_RACUN
                    mod_GUI_MAIN.SET_GUI_FORMS_LABEL_OK(lbl_main)

                    lbl_stat_1.Visible = True
                    lbl_tip_popusta.Visible = True

                    lbl_stat_2.Visible = True
                    lbl_postotak_popusta.Visible = True
                    ' With comma grouping and a point decimal, a stored 15 shows as "15.00 (%)"
                    ' and 1234.5 as "1,234.50 (%)". The actual separators follow the current
                    ' culture.
                    lbl_postotak_popusta.Text = varConfig_DISCOUNT.PopustPostotak.ToString("####,##0.00") & " (%)"

                End If

            End If

        Catch ex As Exception
            ' LOG and SHOUT ERRORS
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("12940002" & ControlChars.NewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Fills text that does not depend on the discount state. It also puts the form caption into
    ''' lbl_main, which DisplayData then replaces.
    ''' </summary>
    Public Sub SetAllStaticStrings()

        Try

            ' Set ALL STRINGS
            Me.Text = frm_popusti_Caption
            lbl_main.Text = frm_popusti_Caption

            lbl_stat_1.Text = str_PT_TIP_POPUSTA
            lbl_stat_2.Text = str_PT_POSTOTAK_POPUSTA

            UltraButton_Popust_CijeliRacun.Text = str_Btn_POPUST_NA_CIJELI_RACUN
            UltraButton_Popust_CijenePopust.Text = str_Btn_CIJENE_S_POPUSTOM
            UltraButton_Popust_Ponisti.Text = str_Btn_PONISTI_POPUST

            lab_F_options_1.Text = frm_popusti_Foptions_1
            lab_F_options_2.Text = frm_popusti_Foptions_2

        Catch ex As Exception
            ' LOG and SHOUT ERRORS
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("12940003" & ControlChars.NewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the shared skin and label styles, then picks the input style by program type.
    ''' </summary>
    Private Sub Display_GUI()

        Try

            ' Set forms backcolor
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor

            ' Set contorl to constant DATA GUI
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_tip_popusta)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_postotak_popusta)

            ' F-Options GUI
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            ' BUTTONS
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Popust_CijeliRacun)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Popust_CijenePopust)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Popust_Ponisti)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' A PC-type program hides every button, including Cancel, and shows the F-key hint
            ' labels instead. All other types show the buttons and hide the hints.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                UltraButton_Popust_CijeliRacun.Visible = False
                UltraButton_Popust_CijenePopust.Visible = False
                UltraButton_Popust_Ponisti.Visible = False
                UltraButton_Cancel.Visible = False
                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True

            Else

                UltraButton_Popust_CijeliRacun.Visible = True
                UltraButton_Popust_CijenePopust.Visible = True
                UltraButton_Popust_Ponisti.Visible = True
                UltraButton_Cancel.Visible = True
                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False

            End If

        Catch ex As Exception
            ' LOG and SHOUT ERRORS
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("12940004" & ControlChars.NewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves all four buttons and tells them apart by the control's Name. Renaming a
    ''' button in the designer makes it fall through to Case Else and do nothing.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Popust_CijenePopust.Click, UltraButton_Popust_CijeliRacun.Click, UltraButton_Popust_Ponisti.Click, UltraButton_Cancel.Click

        Try

            Dim btn_sender As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Select Case btn_sender.Name

                Case "UltraButton_Popust_CijeliRacun"
                    StartOptions_Popust_CIJELI_RACUN()

                Case "UltraButton_Popust_CijenePopust"
                    StartOptions_Popust_POPUSTNE_CIJENE()

                Case "UltraButton_Popust_Ponisti"
                    StartOptions_Popust_STOP()

                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

                Case Else
                    ' NE radi se o niti jednom POS BUTTONU
                    Exit Sub

            End Select

        Catch ex As Exception
            'Catch EXCEPTION and SHOW ERROR DIALOG BOX
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()

            ' Write to Log FILE
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("12940005" & ControlChars.NewLine & ex.ToString)
        End Try

    End Sub

    ' SPECIFIC FUNCTION for FORM

    Public Sub StartOptions_Popust_CIJELI_RACUN()

        ' Asks for confirmation, reads a percentage, and stores it as discount type 4. Cancelling
        ' either dialog leaves the configuration untouched.
        Try

            ' Ask question
            Dim ObjFormMessageBox As New frm_Pub_MESSAGEBOX(frm_popusti_MsgBox_AskPopust, Enum_MessageBox.MSG_QUESTION)
            ObjFormMessageBox.ShowDialog()

            If ObjFormMessageBox.DialogResult = Windows.Forms.DialogResult.OK Then

                Dim dis_type_number As Integer = 0

                ' A PC-type program asks through a new frm_Input_NUMBER form. Other types reuse
                ' the shared touch number keyboard, which SetData prepares with the same prompt
                ' and -1.
                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                    ' Pitaj broj
                    Dim ObjFom As New frm_Input_NUMBER(frm_popusti_Keyboard_POPUST, -1, Enum_InsertNumber.NR_INTEGER)
                    ObjFom.ShowDialog()

                    If ObjFom.DialogResult = Windows.Forms.DialogResult.OK Then

                        dis_type_number = CInt(ObjFom.newValue)
                        ' Negative input becomes 1 and anything above 99 becomes 99, while 0 is
                        ' kept. For example, -5 gives 1 and 150 gives 99.
                        If dis_type_number < 0 Then
                            dis_type_number = 1
                        ElseIf dis_type_number > 99 Then
                            dis_type_number = 99
                        End If

                    Else
                        ' Cancel OP
                        Exit Sub
                    End If

                Else

                    ' Pitaj broj
                    memFrm_Touch_Keyboard_NUMBER.SetData(-1, frm_popusti_Keyboard_POPUST, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then

                        dis_type_number = CInt(memFrm_Touch_Keyboard_NUMBER.keyboard_Value)
                        ' Same limits as the other input path, so both paths store a value from 0
                        ' to 99.
                        If dis_type_number < 0 Then
                            dis_type_number = 1
                        ElseIf dis_type_number > 99 Then
                            dis_type_number = 99
                        End If

                    Else
                        ' Cancel OP
                        Exit Sub
                    End If

                End If

                ' Uzmi broj i upisi u KONFIG FAJL

                varConfig_DISCOUNT.PopustActive = True
                ' The shared object is changed before saving. If the save throws, the catch skips
                ' DisplayData, and memory then differs from both the file and the labels.
                varConfig_DISCOUNT.PopustType = 4 ' 4 = CIJELI RACUN
                varConfig_DISCOUNT.PopustPostotak = dis_type_number

                modFile_SaveObject_Serialized(varConfig_DISCOUNT, app_directory & "\" & str_CONFIG_FILE_NAME_Discount)

                ' Refresh DATA
                DisplayData()
            End If

        Catch ex As Exception
            ' LOG and SHOUT ERRORS
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("12940006" & ControlChars.NewLine & ex.ToString)
        End Try

    End Sub

    Public Sub StartOptions_Popust_POPUSTNE_CIJENE()

        ' Asks for confirmation, then stores discount type 2 with no percentage, replacing any
        ' active type 4 discount.
        Try

            ' Ask question
            Dim ObjFormMessageBox As New frm_Pub_MESSAGEBOX(frm_popusti_MsgBox_AskPopust, Enum_MessageBox.MSG_QUESTION)
            ObjFormMessageBox.ShowDialog()

            If ObjFormMessageBox.DialogResult = Windows.Forms.DialogResult.OK Then

                ' Uzmi broj i upisi u KONFIG FAJL

                varConfig_DISCOUNT.PopustActive = True
                varConfig_DISCOUNT.PopustType = 2 ' 2 = POPUSTNE CIJENE
                ' The percentage is reset to 0, and DisplayData hides it for type 2.
                varConfig_DISCOUNT.PopustPostotak = 0

                modFile_SaveObject_Serialized(varConfig_DISCOUNT, app_directory & "\" & str_CONFIG_FILE_NAME_Discount)

                ' Refresh DATA
                DisplayData()
            End If

        Catch ex As Exception
            ' LOG and SHOUT ERRORS
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("12940007" & ControlChars.NewLine & ex.ToString)
        End Try

    End Sub

    Public Sub StartOptions_Popust_STOP()

        ' Turns the discount off after confirmation, clearing type and percentage to 0 and saving
        ' the file.
        Try

            ' When no discount is active, the user sees an error box, and the method returns
            ' without asking, saving or refreshing.
            If varConfig_DISCOUNT.PopustActive = False Then

                ' Show error BOX POPUST IS NOT ACTIVE
                Dim ObjFormMessageBox As New frm_Pub_MESSAGEBOX(frm_popusti_MsgBox_PopustNotActive, Enum_MessageBox.MSG_ERROR)
                ObjFormMessageBox.ShowDialog()

                Exit Sub

            End If

            ' Ask question
            Dim ObjFormMessageBox2 As New frm_Pub_MESSAGEBOX(frm_popusti_MsgBox_AskPonistiPopust, Enum_MessageBox.MSG_QUESTION)
            ObjFormMessageBox2.ShowDialog()

            ' DisplayData after this block runs whether or not the user confirmed, so a declined
            ' question still redraws the current state.
            If ObjFormMessageBox2.DialogResult = Windows.Forms.DialogResult.OK Then

                ' Type 0 matches neither 2 nor 4, but DisplayData only looks at the type when
                ' PopustActive is True.
                varConfig_DISCOUNT.PopustActive = False
                varConfig_DISCOUNT.PopustType = 0
                varConfig_DISCOUNT.PopustPostotak = 0

                modFile_SaveObject_Serialized(varConfig_DISCOUNT, app_directory & "\" & str_CONFIG_FILE_NAME_Discount)

            End If

            ' Refresh DATA
            DisplayData()

        Catch ex As Exception
            ' LOG and SHOUT ERRORS
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("12940008" & ControlChars.NewLine & ex.ToString)
        End Try

    End Sub

End Class
