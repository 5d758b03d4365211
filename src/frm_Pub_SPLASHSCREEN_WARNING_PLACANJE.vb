''' <summary>
''' Shows a payment notice dialog whose look and behaviour depend on the settings object's
''' v_master_Index_DUGOVANJE: 2 gives an info reminder, 3 a warning, and 4 either a warning with a
''' countdown or a blocked screen. The constructor stores the settings object and works out a time
''' span for index 4. It then calls SetAllStaticStrings to fill the texts and image, and Display_GUI
''' to style the labels and pick the buttons. Enter, Escape and both buttons close the dialog with
''' Cancel. The Closing handler ends the whole application when index is 4 and the span is negative.
''' </summary>
Public Class frm_Pub_SPLASHSCREEN_WARNING_PLACANJE

    ''' <summary>
    ''' Settings object passed to the constructor; SetAllStaticStrings, Display_GUI and the Closing
    ''' handler all branch on its v_master_Index_DUGOVANJE.
    ''' </summary>
    Private cur_master_Obj As cls_settings_master

    ''' <summary>
    ''' Only read in the index-4 branches, where a negative TotalMinutes selects the blocked layout
    ''' and makes closing end the program.
    ''' </summary>
    Private cur_TimeSpan As TimeSpan
    Private cur_TimeSpanString As String

    Public Sub New(ByVal in_master_Obj As cls_settings_master)
        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            cur_master_Obj = in_master_Obj

            ' The span and its text must be set before SetAllStaticStrings and Display_GUI run
            ' below, because both branch on cur_TimeSpan.TotalMinutes.
            If in_master_Obj.v_master_Index_DUGOVANJE = 4 Then
                cur_TimeSpan = mod_PUBLIC_FUNCTIONS.mod_public_Get_TimeSpan(Now, varConfig_MASTER.v_master_Var_DATE_DUGOVANJE_EXPIRE)
                cur_TimeSpanString = mod_PUBLIC_FUNCTIONS.mod_public_Get_TimeSpanString(cur_TimeSpan)
            Else
                ' For indexes other than 4 the span is given a positive 500-day value and the
                ' countdown text stays empty; the shown code only reads the span when the index is
                ' 4.
                cur_TimeSpan = mod_PUBLIC_FUNCTIONS.mod_public_Get_TimeSpan(Now, Now.AddDays(500))
                cur_TimeSpanString = ""
            End If
            ' The label keeps this text in every case, but Display_GUI only makes it visible for
            ' index 4 when the span is not negative.
            Me.lbl_period_placanje.Text = cur_TimeSpanString

            ' Texts are set first, then styling and visibility; both calls read cur_master_Obj, so
            ' it must already be assigned above.
            Me.SetAllStaticStrings()
            Me.Display_GUI()
        Catch ex As Exception
            ' If anything above throws, such as a Nothing settings object, the error is logged and
            ' the form keeps whatever state was reached.
            mod_log_ErrorFileWrite("54008700" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_SPLASHSCREEN_WARNING_PLACANJE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Keeps the notice above other windows; any failure here is ignored silently.
            Me.TopMost = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_Pub_SPLASHSCREEN_WARNING_PLACANJE_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Both keys give the same result, and setting DialogResult on a modal dialog closes
            ' it, which passes through the Closing handler below.
            If e.KeyCode = Keys.Enter Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("54008701" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_SPLASHSCREEN_WARNING_PLACANJE_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' End stops the process at once, whichever way the dialog is closed: key, button or
            ' window close box. For example, a span of -30 minutes ends the program, while +1440
            ' minutes lets the caller continue.
            If cur_master_Obj.v_master_Index_DUGOVANJE = 4 Then
                If cur_TimeSpan.TotalMinutes < 0 Then
                    End
                End If
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("54008701" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' There is no Case Else, so any index other than 2, 3 or 4 leaves the designer texts
            ' and image in place. Only labels 4 and 5 are still set below.
            Select Case cur_master_Obj.v_master_Index_DUGOVANJE
                Case 2 'info
                    Me.Text = frm_PayWarning_Caption_PODSJETNIK
                    lbl_main.Text = frm_PayWarning_Caption_PODSJETNIK

                    lbl_stat_1.Text = frm_PayWarning_Lbl_Stat_1_PODSJETNIK
                    lbl_stat_2.Text = frm_PayWarning_Lbl_Stat_2_PODSJETNIK
                    lbl_stat_3.Text = frm_PayWarning_Lbl_Stat_3_PODSJETNIK

                    lbl_F_options.Text = frm_PayWarning_Foptions_PODSJETNIK
                    picbox_main.Image = picbox_info.Image

                Case 3 'warning
                    Me.Text = frm_PayWarning_Caption_UPOZORENJE
                    lbl_main.Text = frm_PayWarning_Caption_UPOZORENJE

                    lbl_stat_1.Text = frm_PayWarning_Lbl_Stat_1_UPOZORENJE
                    lbl_stat_2.Text = frm_PayWarning_Lbl_Stat_2_UPOZORENJE
                    lbl_stat_3.Text = frm_PayWarning_Lbl_Stat_3_UPOZORENJE

                    lbl_F_options.Text = frm_PayWarning_Foptions_UPOZORENJE
                    picbox_main.Image = picbox_warning.Image

                Case 4 'error
                    ' An unexpired index 4 reuses the same texts and warning image as index 3.
                    ' Only Display_GUI tells the two apart, by showing the countdown.
                    If cur_TimeSpan.TotalMinutes < 0 Then 'GLOBAL LOCK
                        Me.Text = frm_PayWarning_Caption_BLOKIRANO
                        lbl_main.Text = frm_PayWarning_Caption_BLOKIRANO

                        lbl_stat_1.Text = frm_PayWarning_Lbl_Stat_1_BLOKIRANO
                        lbl_stat_2.Text = frm_PayWarning_Lbl_Stat_2_BLOKIRANO
                        lbl_stat_3.Text = frm_PayWarning_Lbl_Stat_3_BLOKIRANO

                        lbl_F_options.Text = frm_PayWarning_Foptions_BLOKIRANO
                        picbox_main.Image = picbox_locked.Image
                    Else
                        Me.Text = frm_PayWarning_Caption_UPOZORENJE
                        lbl_main.Text = frm_PayWarning_Caption_UPOZORENJE

                        lbl_stat_1.Text = frm_PayWarning_Lbl_Stat_1_UPOZORENJE
                        lbl_stat_2.Text = frm_PayWarning_Lbl_Stat_2_UPOZORENJE
                        lbl_stat_3.Text = frm_PayWarning_Lbl_Stat_3_UPOZORENJE

                        lbl_F_options.Text = frm_PayWarning_Foptions_UPOZORENJE
                        picbox_main.Image = picbox_warning.Image
                    End If
            End Select

            ' These two labels get the same text for every index.
            lbl_stat_4.Text = frm_PayWarning_Lbl_Stat_4
            lbl_stat_5.Text = frm_PayWarning_Lbl_Stat_5
        Catch ex As Exception
            mod_log_ErrorFileWrite("54008702" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            ' Each index gets its own label styling through the shared SET_GUI_FORMS helpers.
            ' Label 5 and the countdown are hidden except for an unexpired index 4.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Select Case cur_master_Obj.v_master_Index_DUGOVANJE
                Case 2 'info
                    Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
                    Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1)
                    Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2)
                    Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_3)
                    Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_4)
                    Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_5)
                    Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)

                    lbl_stat_5.Visible = False
                    lbl_period_placanje.Visible = False

                Case 3 'warning
                    Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
                    Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1)
                    Call SET_GUI_FORMS_LABEL_OK(lbl_stat_2)
                    Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3)
                    Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4)
                    Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_5)
                    Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)

                    lbl_stat_5.Visible = False
                    lbl_period_placanje.Visible = False

                Case 4 'error
                    If cur_TimeSpan.TotalMinutes < 0 Then
                        Call SET_GUI_FORMS_LABEL_ERROR(lbl_main)
                        Call SET_GUI_FORMS_LABEL_ERROR(lbl_stat_1)
                        Call SET_GUI_FORMS_LABEL_ERROR(lbl_stat_2)
                        Call SET_GUI_FORMS_LABEL_ERROR(lbl_stat_3)
                        Call SET_GUI_FORMS_LABEL_ERROR(lbl_stat_4)
                        Call SET_GUI_FORMS_LABEL_ERROR(lbl_stat_5)
                        Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)

                        lbl_stat_5.Visible = False
                        lbl_period_placanje.Visible = False
                    Else
                        Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
                        Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1)
                        Call SET_GUI_FORMS_LABEL_OK(lbl_stat_2)
                        Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3)
                        Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4)
                        Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_5)
                        Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)

                        ' This is the only case that shows the remaining-time text computed in the
                        ' constructor.
                        lbl_stat_5.Visible = True
                        lbl_period_placanje.Visible = True
                    End If
            End Select


            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' PC builds hide both buttons and show the keyboard hint label, leaving Enter and
            ' Escape as the way to close.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False
                lbl_F_options.Visible = True
            Else
                lbl_F_options.Visible = False

                Select Case cur_master_Obj.v_master_Index_DUGOVANJE
                    Case 2 'info
                        UltraButton_OK.Visible = True
                        UltraButton_Cancel.Visible = False
                        ' Only one button is visible here, so OK is moved onto Cancel's position
                        ' to take that spot.
                        UltraButton_OK.Location = UltraButton_Cancel.Location
                    Case 3 'warning
                        UltraButton_OK.Visible = True
                        UltraButton_Cancel.Visible = False
                        UltraButton_OK.Location = UltraButton_Cancel.Location
                    Case 4 'error
                        ' When blocked, only Cancel is offered. Both buttons still run the same
                        ' handler, so closing then leads to End in the Closing handler.
                        If cur_TimeSpan.TotalMinutes < 0 Then
                            UltraButton_OK.Visible = False
                            UltraButton_Cancel.Visible = True
                        Else
                            UltraButton_OK.Visible = True
                            UltraButton_Cancel.Visible = False
                            UltraButton_OK.Location = UltraButton_Cancel.Location
                        End If
                End Select
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("54008703" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_OK.Click
        Try
            ' Both buttons share this handler and always return Cancel, so the caller cannot tell
            ' which button was pressed.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("54008704" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
