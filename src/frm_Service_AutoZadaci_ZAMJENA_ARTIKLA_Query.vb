''' <summary>
''' Modal dialog in which the user picks a current article and a replacement article from the list
''' of active articles, then confirms the pair. Every route to a pick ends in one of the two
''' StartOptions_SELECT methods: F4/F6 keys, clicks on the text boxes, or the select buttons. These
''' methods share one lazily loaded article list and fill the two public article fields.
''' StartOptions_PRIHVATI_IZMJENE closes the dialog with OK only when both fields are set and hold
''' different ids. The fields remain on the form after it closes. The program type decides whether
''' the form is driven by buttons or by the F-key labels.
''' </summary>
Public Class frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Query

    '---- LIST LISTA TEMP ARTIKALA ZA KORISNIKA -----------
    Private ARTIKLIlist As cls_osn_ARTIKAL_List = Nothing

    '---- OBJEKTI ARTIKALA KOJE BIRA KORISNIK
    Public Obj_Artikal_CURRENT As cls_osn_ARTIKAL_Item
    ''' <summary>
    ''' Both article fields start as Nothing and are set only when a pick dialog returns OK. A later
    ''' pick simply replaces the earlier object.
    ''' </summary>
    Public Obj_Artikal_NEW As cls_osn_ARTIKAL_Item


    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub New()
        Try

            InitializeComponent()
            ' InitializeComponent must run before the setup calls below, because they all touch
            ' designer controls. If any step throws, the error is logged with a fixed code and the
            ' form is still constructed, possibly only partly styled.
            Obj_Artikal_CURRENT = Nothing
            Obj_Artikal_NEW = Nothing
            Display_GUI()
            SetAllStaticStrings()
            ResetAllTextBoxesAndLabels()

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Frm_ZamjenaArtikal_Query_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try

            ' These keys mirror the on-screen actions. F4 picks the current article, F6 picks the
            ' new one, F9 confirms and Escape cancels. The button handlers are called with Nothing
            ' arguments because they ignore sender and e.
            Select Case e.KeyCode

                Case Keys.F4 : Call StartOptions_SELECT_ARTIKAL_TRENUTNI()
                Case Keys.F6 : Call StartOptions_SELECT_ARTIKAL_NOVI()
                Case Keys.F9 : Call UltraButton_OK_Click(Nothing, Nothing)
                Case Keys.Escape : Call UltraButton_Cancel_Click(Nothing, Nothing)

                    'OSNOVNE FUNKCIJE
                Case Keys.F10 : memFrm_Calculator.ShowDialog()
                ' F10 and F11 open the shared calculator and calendar forms modally, and this form
                ' waits until they close.
                Case Keys.F11 : memFrm_Calendar.ShowDialog()

                ' F5, F7 and F8 are matched but have no action, so pressing them does nothing
                ' here.
                Case Keys.F5

                Case Keys.F7,
                     Keys.F8
            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub SetAllStaticStrings()
        Try
            ' The window title and the headline label show the same string.
            Me.Text = str_frm_ZamjenaArtikla_Headline
            lbl_headline.Text = str_frm_ZamjenaArtikla_Headline
            lbl_description.Text = str_frm_ZamjenaArtikla_Description

            lbl_stat_01.Text = str_frm_ZamjenaArtikla_Lbl_stat_01
            lbl_stat_02.Text = str_frm_ZamjenaArtikla_Lbl_stat_02

            lbl_F_options_1.Text = str_frm_ZamjenaArtiklaQuery_F_options_1
            lbl_F_options_2.Text = str_frm_ZamjenaArtiklaQuery_F_options_2

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub ResetAllTextBoxesAndLabels()
        Try
            ' Only the displayed names are cleared. Obj_Artikal_CURRENT and Obj_Artikal_NEW keep
            ' whatever they hold, so confirmation still sees earlier picks.
            txt_cur_artikal.Text = ""
            txt_new_artikal.Text = ""
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_headline)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_01)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_02)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)

            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_cur_artikal)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_new_artikal)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_cur_artikal_select)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_new_artikal_select)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' In PC mode the select, OK and Cancel buttons are hidden and the F-key hint labels
            ' are shown instead. In any other program type it is the reverse. txt_ALL_Click relies
            ' on the same check.
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                btn_cur_artikal_select.Visible = False
                btn_new_artikal_select.Visible = False
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False

                lbl_F_options_1.Visible = True
                lbl_F_options_2.Visible = True
            Else
                btn_cur_artikal_select.Visible = True
                btn_new_artikal_select.Visible = True
                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True

                lbl_F_options_1.Visible = False
                lbl_F_options_2.Visible = False
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_new_artikal.KeyDown, txt_cur_artikal.KeyDown
        Try
            Dim obj As TextBox = CType(sender, TextBox)

            ' Enter and Down move focus forward through tab-stop controls and Up moves backward.
            ' The last argument makes the move wrap from the last control to the first and back
            ' again.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then 'ENTER
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_new_artikal.GotFocus, txt_cur_artikal.GotFocus
        Try
            ' Focus styling is applied to whichever of the two text boxes raised the event, and
            ' LostFocus restores the normal look.
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(CType(sender, TextBox))
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_new_artikal.LostFocus, txt_cur_artikal.LostFocus
        Try
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(CType(sender, TextBox))
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_new_artikal.Click, txt_cur_artikal.Click
        Try
            ' In PC mode a click on a text box does nothing, so articles can only be picked with
            ' F4 and F6.
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                Exit Sub
            End If


            Dim var_txt As TextBox = CType(sender, TextBox)
            ' The dispatch compares control names as strings, so renaming either text box in the
            ' designer silently disables its click action.
            Select Case var_txt.Name
                Case "txt_cur_artikal" : Call StartOptions_SELECT_ARTIKAL_TRENUTNI()
                Case "txt_new_artikal" : Call StartOptions_SELECT_ARTIKAL_NOVI()
            End Select

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub btn_cur_artikal_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cur_artikal_select.Click
        Try
            Call StartOptions_SELECT_ARTIKAL_TRENUTNI()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub btn_new_artikal_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_new_artikal_select.Click
        Try
            Call StartOptions_SELECT_ARTIKAL_NOVI()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            Call StartOptions_PRIHVATI_IZMJENE()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Setting DialogResult on a modal form closes it. The article fields are left as they
            ' are.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOptions_SELECT_ARTIKAL_TRENUTNI()
        Try
            ' The article list is queried only while it is still Nothing, restricted by
            ' Query_ar_is_active = 1. After a successful load, both pickers reuse the same list
            ' object and no further database call is made.
            If (ARTIKLIlist Is Nothing) Then
                Dim tmpList As New cls_osn_ARTIKAL_List()
                tmpList.Query_ar_is_active = 1
                ARTIKLIlist = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(tmpList)
            End If

            Dim frm As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
            frm.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.ARTIKLI
            ' The picker shows the view held by the shared list, so both pickers present the same
            ' rows.
            frm.SetData(ARTIKLIlist.Lista_DView)
            frm.ShowDialog()

            ' On any result other than OK, the previous article object and its displayed name stay
            ' unchanged.
            If (frm.DialogResult = Windows.Forms.DialogResult.OK) Then
                ' The chosen grid row is turned into a new article object, and its naziv is what
                ' the text box shows.
                Me.Obj_Artikal_CURRENT = mod_OBJECT_FROM_ROW.mod_objects_from_row_Get_ARTIKAL_From_UltraGridRow(frm.sel_Row)
                txt_cur_artikal.Text = Obj_Artikal_CURRENT.naziv
                txt_cur_artikal.Select()
                txt_cur_artikal.Focus()
            End If
            ' Disposal happens after sel_Row has been read, since a form shown with ShowDialog is
            ' not disposed when it closes.
            frm.Dispose()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOptions_SELECT_ARTIKAL_NOVI()
        Try
            ' This method mirrors StartOptions_SELECT_ARTIKAL_TRENUTNI step for step, including
            ' the shared lazy load. The only difference is that the result goes to Obj_Artikal_NEW
            ' and txt_new_artikal.
            If (ARTIKLIlist Is Nothing) Then
                Dim tmpList As New cls_osn_ARTIKAL_List()
                tmpList.Query_ar_is_active = 1
                ARTIKLIlist = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(tmpList)
            End If

            Dim frm As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
            frm.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.ARTIKLI
            frm.SetData(ARTIKLIlist.Lista_DView)
            frm.ShowDialog()

            If (frm.DialogResult = Windows.Forms.DialogResult.OK) Then
                Me.Obj_Artikal_NEW = mod_OBJECT_FROM_ROW.mod_objects_from_row_Get_ARTIKAL_From_UltraGridRow(frm.sel_Row)
                txt_new_artikal.Text = Obj_Artikal_NEW.naziv
                txt_new_artikal.Select()
                txt_new_artikal.Focus()
            End If
            frm.Dispose()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOptions_PRIHVATI_IZMJENE()
        Try

            'OBJEKT TRENUTNI ARTIKAL I NOVI ARTIKAL
            If (Obj_Artikal_CURRENT Is Nothing Or Obj_Artikal_NEW Is Nothing) Then
                ' If either article is still Nothing, an error message is shown and the method
                ' returns, leaving the dialog open for another attempt.
                Call New frm_Pub_MESSAGEBOX(str_frm_ZamjenaArtikla_msgErr_Group_Empty, Enum_MessageBox.MSG_ERROR).ShowDialog() 'PORUKA ERROR
                Exit Sub
            End If

            ' The articles are compared by id rather than by reference. Each pick builds a new
            ' object, so choosing the article with id 42 for both sides gives two distinct objects
            ' with equal ids, which this check rejects.
            If (Obj_Artikal_CURRENT.id = Obj_Artikal_NEW.id) Then
                Call New frm_Pub_MESSAGEBOX(str_frm_ZamjenaArtikla_msgErr_Groups_Identical, Enum_MessageBox.MSG_ERROR).ShowDialog() 'PORUKA ERROR
                Exit Sub
            End If

            ' This line is reached only with two non-Nothing articles whose ids differ. Setting OK
            ' closes the dialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("76765444015" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
