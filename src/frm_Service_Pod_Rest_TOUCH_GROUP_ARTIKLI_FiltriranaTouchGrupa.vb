''' <summary>
''' Lets the user choose or clear the touch-screen group held in the shared
''' varConfig_FILTIRANA_TOUCH_GRUPA object, and saves that object serialized to a config file under
''' app_directory after every change. The constructor styles the controls, sets the static captions,
''' then shows the current group. Choosing and clearing are reached through F5/F8 or through the
''' buttons. Both paths then call DisplayData so the labels match the saved state. The group list
''' comes from the database on the first choice and is cached in a field for later ones.
''' </summary>
Public Class frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_FiltriranaTouchGrupa

    ''' <summary>
    ''' Stays Nothing until the first StartOptions_TG_ODABERI call and is then reused, so later
    ''' database changes are not seen while this form instance lives.
    ''' </summary>
    Private TouchGrupe_Full_obj As cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List

    Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Display_GUI styles both value labels as MAIN, so DisplayData must run after it to be
            ' able to switch them to the error style when no group is set.
            Call Display_GUI()
            Call SetAllStaticStrings()
            Call DisplayData()
        Catch ex As Exception
            ' Each method logs with its own numeric prefix; failures here are only logged, and the
            ' form is still created.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("435467000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Frm_SpecTouchGrupa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            ' Setting DialogResult closes a modally shown form. F5 and F8 run the same routines as
            ' the Odaberi and Ponisti buttons.
            If (e.KeyCode = Keys.Escape) Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.F5 Then
                Call StartOptions_TG_ODABERI()
            ElseIf e.KeyCode = Keys.F8 Then
                Call StartOptions_TG_PONISTI()
            ElseIf e.KeyCode = Keys.F10 Then
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                memFrm_Calendar.ShowDialog()
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("435467001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayData()
        Try

            ' ID 0 is the "no group" state. After StartOptions_TG_PONISTI, for example, the name
            ' label shows str_NEAKTIVNO and the ID label is blank, both in error style.
            If varConfig_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_ID = 0 Then
                Me.lbl_Touch_Grupa_NAME.Text = str_NEAKTIVNO
                Me.lbl_Touch_Grupa_ID.Text = ""
                Call SET_GUI_FORMS_LABEL_ERROR(Me.lbl_Touch_Grupa_NAME)
                Call SET_GUI_FORMS_LABEL_ERROR(Me.lbl_Touch_Grupa_ID)
            Else
                Me.lbl_Touch_Grupa_NAME.Text = varConfig_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_Name
                ' The integer ID goes into Text by implicit conversion.
                Me.lbl_Touch_Grupa_ID.Text = varConfig_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_ID
                Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Touch_Grupa_NAME)
                Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Touch_Grupa_ID)
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("435467002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frm_Ser_SpecTG_Caption
            Me.lbl_headline.Text = frm_Ser_SpecTG_Caption
            Me.lbl_description_1.Text = frm_Ser_SpecTG_Description_1
            Me.lbl_description_2.Text = frm_Ser_SpecTG_Description_2
            Me.lbl_stat_1.Text = str_PT_TOUCH_SCREEN_GRUPA
            Me.lbl_stat_2.Text = str_PT_ID
            Me.UltraButton_TG_Ponisti.Text = str_Btn_PONISTI
            Me.UltraButton_TG_Odaberi.Text = str_Btn_ODABERI

            Me.lab_F_options_1.Text = frm_Ser_SpecTG_Foptions_1
            Me.lab_F_options_2.Text = frm_Ser_SpecTG_Foptions_2

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("435467003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_headline)

            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_description_1)
            Call SET_GUI_FORMS_LABEL_STATIC2(Me.lbl_description_2)

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_2)

            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Touch_Grupa_NAME)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Touch_Grupa_ID)


            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)


            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_TG_Ponisti)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_TG_Odaberi)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            ' The PC program type hides all three buttons and shows the F-key hint labels; every
            ' other type does the reverse.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                Me.UltraButton_TG_Ponisti.Visible = False
                Me.UltraButton_TG_Odaberi.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
            Else

                Me.UltraButton_TG_Ponisti.Visible = True
                Me.UltraButton_TG_Odaberi.Visible = True
                Me.UltraButton_Cancel.Visible = True

                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("435467004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_TG_Ponisti.Click, UltraButton_TG_Odaberi.Click, UltraButton_Cancel.Click

        Try

            Dim object_sender As Infragistics.Win.Misc.UltraButton
            object_sender = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' Dispatch is by control Name, so a renamed button no longer matches any case and its
            ' click does nothing.
            Select Case object_sender.Name

                Case "UltraButton_TG_Ponisti"
                    Call StartOptions_TG_PONISTI()

                Case "UltraButton_TG_Odaberi"
                    Call StartOptions_TG_ODABERI()

                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            ' Unlike the other handlers, this one also shows the error message to the user before
            ' logging it.
            Dim msgBoxForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msgBoxForm.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("435467005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOptions_TG_PONISTI()
        Try


            ' Resets to the same ID 0 state that DisplayData tests, and saves at once so the
            ' cleared state persists.
            varConfig_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_ID = 0
            varConfig_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_Name = ""

            Call modFile_SaveObject_Serialized(varConfig_FILTIRANA_TOUCH_GRUPA, app_directory & "\" & str_CONFIG_FILE_NAME_Filtrirana_Touch_Grupa)
            Call DisplayData()

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("435467006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOptions_TG_ODABERI()
        Try
            ' Loads the list lazily on the first call only.
            If TouchGrupe_Full_obj Is Nothing Then
                TouchGrupe_Full_obj = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(True)
            End If

            Using selectForm As New frm_Pub_LIST_SELECT_MEDIUM
            selectForm.enum_FormSelectMedData = Enum_SelectListMedium.TOUCH_SCREEN_GRUPE
            ' The select form receives the table's DefaultView, not the table itself.
            Call selectForm.SetData(TouchGrupe_Full_obj.DTable_TOUCHSCREEN_GRUPE.DefaultView())
            selectForm.ShowDialog()


            ' Only OK changes anything; on cancel the config is neither modified nor saved.
            If selectForm.DialogResult = Windows.Forms.DialogResult.OK Then

                ' The selected row must have gt_id_pk and gt_name columns. Both values pass
                ' through the DB-to-app conversion helpers.
                varConfig_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_ID = mod_convert_data_DB_To_APP_Get_INTEGER(selectForm.sel_Row.Cells("gt_id_pk").Value)
                varConfig_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_Name = mod_convert_data_DB_To_APP_Get_TEXT(selectForm.sel_Row.Cells("gt_name").Value)

                ' The in-memory values are already set here, so if the save throws they stay
                ' changed while the file keeps the old group.
                Call modFile_SaveObject_Serialized(varConfig_FILTIRANA_TOUCH_GRUPA, app_directory & "\" & str_CONFIG_FILE_NAME_Filtrirana_Touch_Grupa)
                Call DisplayData()

            End If
            End Using

        Catch ex As Exception
            ' Database, dialog and save failures are only logged, with no message shown to the
            ' user.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("435467007" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
