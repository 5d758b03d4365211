' Lets the user pick a current and a new PDV group plus a calculation mode, then hands those
' choices back through public fields and the form's DialogResult. The constructor styles the
' controls, loads the captions and clears the inputs. Groups are picked with F4 in a name box or
' with a select button, and both pickers share one lazily loaded DataTable of PDV groups. The
' results are written into label and textbox text, and on OK (button or F9)
' StartOptions_PRIHVATI_IZMJENE validates that text, parses it and copies it into the var_porez_*
' fields and var_Calculation_Index, setting DialogResult to OK only after every field is filled.
' The caller should read those fields only when the result is OK; Cancel or Escape leaves them
' untouched.
Imports System.ComponentModel

Public Class frm_Manag_CJENIK_POREZ_AUTO
    '########################################################################################################################################################################################
    '###### VARIABLE DECLARATION ############################################################################################################################################################
    '########################################################################################################################################################################################
    Private GRUPE_PDV_dtable As DataTable

    ''' <summary>
    ''' Set only by StartOptions_PRIHVATI_IZMJENE, just before DialogResult becomes OK; until then
    ''' these hold the type defaults (0, 0.0, Nothing).
    ''' </summary>
    Public var_porez_ID_current As Integer
    Public var_porez_POSTOTAK_current As Double
    Public var_porez_NAME_current As String

    ''' <summary>
    ''' Filled together with the current-group fields in the same step, so after an OK result both
    ''' sets are populated and hold different group IDs.
    ''' </summary>
    Public var_porez_ID_new As Integer
    Public var_porez_POSTOTAK_new As Double
    Public var_porez_NAME_new As String

    ''' <summary>
    ''' Holds 1 or 2, parsed from txt_izracunavanje. The value 2 comes only from
    ''' btn_izr_bez_promjene_VPC; the value 1 is the default and comes from btn_izr_bez_promjene_MPC
    ''' or from any other text.
    ''' </summary>
    Public var_Calculation_Index As Integer


    '########################################################################################################################################################################################
    '###### FORM METHODS ####################################################################################################################################################################
    '########################################################################################################################################################################################
    Public Sub New()
        ' The three setup calls share one Try, so an exception in Display_GUI is logged and also
        ' skips the captions and the reset, leaving the form partly initialised but still
        ' constructed.
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()
            SetAllStaticStrings()
            ResetAllTextBoxesAndLabels()
        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821000" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' F9 and Escape call the same handlers as the OK and Cancel buttons, passing Nothing because
    ''' those handlers ignore their arguments. When Display_GUI hides the buttons, these keys are
    ''' what confirm or cancel the form.
    ''' </summary>
    Private Sub frm_Osnovno_ListBig_Artikli_AutoPorez_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F9                            ' ### POTVRDI IZMJENE ###
                    UltraButton_OK_Click(Nothing, Nothing)                                  ' F9 - ubacivanje podatka
                Case Keys.Escape                        ' ### ODUSTANI OD IZMJENE ###
                    UltraButton_Cancel_Click(Nothing, Nothing)                              ' ESC - ODUSTANI OD CIJELOG PROCESA UNOSA PODATAKA
                Case Keys.F10                           ' ### KALKULATOR ###
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11                           ' ### KALENDAR ###
                    memFrm_Calendar.ShowDialog()
            End Select
        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821002" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The same headline string is used for both the window title and lbl_headline, so changing it
    ''' changes both.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            ' All Forms Header
            Me.Text = str_frmArticlesAutoPorez_Headline_PDV

            ' Caption
            lbl_description.Text = str_frmArticlesAutoPorez_Description


            ' ------------------------------------------------------------------------
            ' Labels / Buttons / TextBoxes
            ' ------------------------------------------------------------------------
            ' HEADLINE
            lbl_headline.Text = str_frmArticlesAutoPorez_Headline_PDV                          ' Label

            lbl_stat_1.Text = str_frmArticlesAutoPorez_LblStat_1        ' Label

            lbl_stat_2.Text = str_frmArticlesAutoPorez_LblStat_2          ' Label

            lbl_stat_3.Text = str_frmArticlesAutoPorez_LblStat_3          ' Label

            btn_izr_bez_promjene_VPC.Text = str_frmArticlesAutoPorez_Btn_KEEP_VPC
            btn_izr_bez_promjene_MPC.Text = str_frmArticlesAutoPorez_Btn_KEEP_MPC


            ' PDV GRUPA
            lbl_cur_porez_stat.Text = str_frmArticlesAutoPorez_lblStat_1_PDV              ' Label

            lbl_new_porez_stat.Text = str_frmArticlesAutoPorez_lblStat_2_PDV            ' Label


            ' ##############################################################################
            ' F3, F6, ESC
            lbl_F_options_1.Text = str_frmArticlesAutoPorez_F_options_PDV_1       ' F3 - Odaberi trenutnu PDV grupu    F6 - Odaberi novu PDV grupu
            lbl_F_options_2.Text = str_frmArticlesAutoPorez_F_options_PDV_2       ' F3 - Odaberi trenutnu PDV grupu    F6 - Odaberi novu PDV grupu
            ' ##############################################################################

            ' ------------------------------------------------------------------------
        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821003" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Empty ID labels are how StartOptions_PRIHVATI_IZMJENE detects that no group was picked, so
    ''' they must start as "". The percentage labels are not touched here.
    ''' </summary>
    Public Sub ResetAllTextBoxesAndLabels()
        Try
            lbl_cur_porez_ID.Text = ""
            txt_cur_porez_name.Text = ""

            lbl_new_porez_ID.Text = ""
            txt_new_porez_name.Text = ""

            ' Setting this raises TextChanged, whose rule keeps "1", so the form always opens in
            ' mode 1.
            txt_izracunavanje.Text = "1"

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821004" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub


    '########################################################################################################################################################################################
    '###### FORM GUI IMPLEMENTATION #########################################################################################################################################################
    '########################################################################################################################################################################################
    Private Sub Display_GUI()
        ' Applies the shared skin styling to every label, textbox and button, then chooses between
        ' button-driven and keyboard-driven input according to the licensed program type.
        Try
            ' Sets BackCol of form
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(lbl_headline)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)

            SET_GUI_FORMS_LABEL_STATIC(lbl_cur_porez_stat)
            SET_GUI_FORMS_LABEL_STATIC(lbl_new_porez_stat)

            SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3)

            ' Setup F3, F6
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)


            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_cur_porez_name)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_new_porez_name)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_izracunavanje)


            SET_GUI_FORMS_ULTRA_BUTTON(btn_cur_porez_select)
            SET_GUI_FORMS_ULTRA_BUTTON(btn_new_porez_select)

            SET_GUI_FORMS_ULTRA_BUTTON(btn_izr_bez_promjene_VPC)
            SET_GUI_FORMS_ULTRA_BUTTON(btn_izr_bez_promjene_MPC)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' ############################################################################################################
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' ### SELECT BUTTONS ###
                btn_cur_porez_select.Visible = False
                btn_new_porez_select.Visible = False

                ' ### CALCULATION BUTTONS ###
                btn_izr_bez_promjene_VPC.Visible = False
                btn_izr_bez_promjene_MPC.Visible = False

                ' Buttons OK - CANCEL
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False

                ' F - OPTIONS
                lbl_F_options_1.Visible = True
                lbl_F_options_2.Visible = True

            Else

                ' ### SELECT BUTTONS ###
                btn_cur_porez_select.Visible = True
                btn_new_porez_select.Visible = True

                ' ### CALCULATION BUTTONS ###
                btn_izr_bez_promjene_VPC.Visible = True
                btn_izr_bez_promjene_MPC.Visible = True

                ' Buttons OK - CANCEL
                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True


                ' F - OPTIONS
                lbl_F_options_1.Visible = False
                lbl_F_options_2.Visible = False

            End If
            ' ############################################################################################################


        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821005" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub


    '########################################################################################################################################################################################
    '###### FUNCTIONS #######################################################################################################################################################################
    '########################################################################################################################################################################################
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _
        txt_cur_porez_name.KeyDown, txt_new_porez_name.KeyDown, txt_izracunavanje.KeyDown

        Try
            ' The cast cannot fail here, because only the three textboxes listed in Handles are
            ' wired to this handler.
            Dim senderTextBox As TextBox = DirectCast(sender, TextBox)

            ' ENTER / DOWN ARROW KEY
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                ' UP ARROW KEY
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)


                ' F4 KEY
            ElseIf e.KeyCode = Keys.F4 Then

                ' F4 is dispatched by the control's Name string, so renaming a textbox silently
                ' breaks its F4 picker. txt_izracunavanje has no case, so F4 does nothing there.
                Select Case senderTextBox.Name

                    Case "txt_cur_porez_name"
                        StartOptions_SELECT_GRUPA_PDV_TRENUTNA()

                    Case "txt_new_porez_name"
                        StartOptions_SELECT_GRUPA_PDV_NOVA()

                End Select


            End If

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821007" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    Private Sub txt_ALL_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles _
        txt_cur_porez_name.GotFocus, txt_new_porez_name.GotFocus, txt_izracunavanje.GotFocus

        Try
            ' GotFocus and LostFocus together toggle the skin's focused and unfocused textbox
            ' styles; Display_GUI applies the unfocused style first as the starting state.
            Dim curTextBox As TextBox = DirectCast(sender, TextBox)
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(curTextBox)

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821008" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    Private Sub txt_ALL_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles _
        txt_cur_porez_name.LostFocus, txt_new_porez_name.LostFocus, txt_izracunavanje.LostFocus

        Try
            Dim curTextBox As TextBox = DirectCast(sender, TextBox)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(curTextBox)

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821009" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Forces the box to hold only "1" or "2" after every edit: any text other than exactly "2"
    ''' becomes "1". For example, typing "3", clearing the box, or typing a second 2 to make "22"
    ''' all leave "1".
    ''' </summary>
    Private Sub txt_izracunavanje_TextChanged(sender As Object, e As EventArgs) Handles txt_izracunavanje.TextChanged
        Try
            Dim senderTextBox As TextBox = DirectCast(sender, TextBox)

            If senderTextBox.Text <> "2" Then
                senderTextBox.Text = "1"
            End If


        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("323821117" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Repeats the TextChanged rule as a final guard before focus leaves. It never sets e.Cancel,
    ''' so leaving the box is never blocked.
    ''' </summary>
    Private Sub txt_izracunavanje_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txt_izracunavanje.Validating
        Try
            Dim senderTextBox As TextBox = DirectCast(sender, TextBox)

            If senderTextBox.Text <> "2" Then
                senderTextBox.Text = "1"
            End If


        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("323821247" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    Private Sub btn_cur_porez_select_Click(sender As Object, e As EventArgs) Handles btn_cur_porez_select.Click
        Try
            StartOptions_SELECT_GRUPA_PDV_TRENUTNA()

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821210" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    Private Sub btn_new_porez_select_Click(sender As Object, e As EventArgs) Handles btn_new_porez_select.Click
        Try
            StartOptions_SELECT_GRUPA_PDV_NOVA()

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821311" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Choosing mode 2 by button writes the text, which passes the TextChanged rule unchanged, then
    ''' returns focus to the box so the chosen mode is visible.
    ''' </summary>
    Private Sub btn_izr_bez_promjene_VPC_Click(sender As Object, e As EventArgs) Handles btn_izr_bez_promjene_VPC.Click
        Try
            txt_izracunavanje.Text = "2"

            txt_izracunavanje.Select()
            txt_izracunavanje.Focus()

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("301521418" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Same as the VPC button but writes "1", the default mode.
    ''' </summary>
    Private Sub btn_izr_bez_promjene_MPC_Click(sender As Object, e As EventArgs) Handles btn_izr_bez_promjene_MPC.Click
        Try
            txt_izracunavanje.Text = "1"

            txt_izracunavanje.Select()
            txt_izracunavanje.Focus()

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("301221518" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Shares StartOptions_PRIHVATI_IZMJENE with the F9 key, so both paths apply the same
    ''' validation.
    ''' </summary>
    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            StartOptions_PRIHVATI_IZMJENE()

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821612" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Only sets Cancel; the public var_porez_* fields and var_Calculation_Index keep whatever they
    ''' held before.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821713" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Opens the shared small list picker on the PDV groups. Only when the picker returns OK are
    ''' the id, name and percentage of its selected row copied into the current-group controls; any
    ''' other result leaves earlier picks intact. The picker is disposed either way, and focus
    ''' returns to the name box.
    ''' </summary>
    Public Sub StartOptions_SELECT_GRUPA_PDV_TRENUTNA()
        Try
            ' ### FILL DATABLE ###
            If GRUPE_PDV_dtable Is Nothing Then
                GRUPE_PDV_dtable = var_DatabaseObject.DBase_Get_PDV_GRUPA
            End If

            Dim new_select As New frm_Pub_LIST_SELECT_SMALL
            new_select.enum_CurFormSelectListSmall = Enum_SelectListSmall.PDV_GRUPE
            new_select.SetData(GRUPE_PDV_dtable)

            ' Open select form
            new_select.ShowDialog()

            If new_select.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Read data
                Dim cur_id As String = new_select.sel_SortByRow.Cells("gpdv_id_pk").Value
                Dim cur_desc As String = new_select.sel_SortByRow.Cells("gpdv_name").Value
                Dim cur_postotak As Double = new_select.sel_SortByRow.Cells("gpdv_postotak").Value

                txt_cur_porez_name.Text = cur_desc
                lbl_cur_porez_ID.Text = cur_id
                ' The percentage is rounded to two decimals with group separators; for example, 25
                ' gives "25.00" and 1234.5 gives "1,234.50" in a culture using comma grouping.
                ' CDbl later parses this text back, so the caller receives the rounded value and
                ' the format must stay parseable in the current culture.
                lbl_cur_porez_POSTOTAK.Text = cur_postotak.ToString("####,##0.00")
            End If
            new_select.Dispose()

            txt_cur_porez_name.Select()
            txt_cur_porez_name.Focus()

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821014" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors StartOptions_SELECT_GRUPA_PDV_TRENUTNA, including the shared cached table, but
    ''' writes the picked row into the new-group controls.
    ''' </summary>
    Public Sub StartOptions_SELECT_GRUPA_PDV_NOVA()
        Try
            ' ### FILL DATABLE ###
            If GRUPE_PDV_dtable Is Nothing Then
                GRUPE_PDV_dtable = var_DatabaseObject.DBase_Get_PDV_GRUPA
            End If

            Dim new_select As New frm_Pub_LIST_SELECT_SMALL
            new_select.enum_CurFormSelectListSmall = Enum_SelectListSmall.PDV_GRUPE
            new_select.SetData(GRUPE_PDV_dtable)

            ' Open select form
            new_select.ShowDialog()

            If new_select.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Read data
                Dim cur_id As String = new_select.sel_SortByRow.Cells("gpdv_id_pk").Value
                Dim cur_desc As String = new_select.sel_SortByRow.Cells("gpdv_name").Value
                Dim cur_postotak As Double = new_select.sel_SortByRow.Cells("gpdv_postotak").Value

                txt_new_porez_name.Text = cur_desc
                lbl_new_porez_ID.Text = cur_id
                lbl_new_porez_POSTOTAK.Text = cur_postotak.ToString("####,##0.00")
            End If
            new_select.Dispose()

            txt_new_porez_name.Select()
            txt_new_porez_name.Focus()

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821015" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Checks run in a fixed order: current group chosen, new group chosen, then the two groups
    ''' different. The first failure shows an error box and returns without setting DialogResult, so
    ''' the form stays open for correction.
    ''' </summary>
    Public Sub StartOptions_PRIHVATI_IZMJENE()
        Try
            ' ############################################################################################################
            If lbl_cur_porez_ID.Text = "" Then
                Dim new_msg_box As New frm_Pub_MESSAGEBOX(str_frmArticlesAutoPorez_msgErr_CurGroup_Empty, Enum_MessageBox.MSG_ERROR)
                new_msg_box.ShowDialog()
                Exit Sub
            End If
            ' ############################################################################################################


            ' ############################################################################################################
            If lbl_new_porez_ID.Text = "" Then
                Dim new_msg_box As New frm_Pub_MESSAGEBOX(str_frmArticlesAutoPorez_msgErr_NewGroup_Empty, Enum_MessageBox.MSG_ERROR)
                new_msg_box.ShowDialog()
                Exit Sub
            End If
            ' ############################################################################################################


            ' ############################################################################################################
            If lbl_cur_porez_ID.Text = lbl_new_porez_ID.Text Then
                Dim new_msg_box As New frm_Pub_MESSAGEBOX(str_frmArticlesAutoPorez_msgErr_Groups_Identical, Enum_MessageBox.MSG_ERROR)
                new_msg_box.ShowDialog()
                Exit Sub
            End If
            ' ############################################################################################################

            ' ############################################################################################################
            Dim new_id_current As Integer = CInt(lbl_cur_porez_ID.Text)
            Dim new_id_new As Integer = CInt(lbl_new_porez_ID.Text)

            Dim new_desc_current As String = txt_cur_porez_name.Text
            Dim new_desc_new As String = txt_new_porez_name.Text

            Dim new_postotak_current As Double = CDbl(lbl_cur_porez_POSTOTAK.Text)
            Dim new_postotak_new As Double = CDbl(lbl_new_porez_POSTOTAK.Text)

            Dim new_items As Integer = 0

            var_porez_ID_current = new_id_current
            var_porez_POSTOTAK_current = new_postotak_current
            var_porez_NAME_current = new_desc_current

            var_porez_ID_new = new_id_new
            var_porez_POSTOTAK_new = new_postotak_new
            var_porez_NAME_new = new_desc_new

            ' The text is already "1" or "2" because of the TextChanged and Validating rules, so
            ' CInt gives 1 or 2.
            var_Calculation_Index = CInt(txt_izracunavanje.Text)

            ' Set last, after every public field is assigned, so a caller that sees OK always
            ' finds the fields complete.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            ' ############################################################################################################

        Catch ex As Exception
            ' Log ERROR
            mod_log_ErrorFileWrite("300821018" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub


End Class
