''' <summary>
''' Odabir predefiniranog pošiljatelja izvještaja e-mailom (mod_datatables_get_EMAIL_DEFAULT_PROVIDERS).
''' </summary>
Public Class frm_Service_Pod_Rest_EMAIL_Sender_Predefined
    ''' <summary>
    ''' Set only by StartOption_ODABIR after a confirmed pick, and read in FormClosing to decide
    ''' whether the shared varConfig_EMAIL_SENDER_PREDEFINED object is serialized to disk, so
    ''' closing without a pick writes nothing.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    ''' <summary>
    ''' Display_GUI styles the controls and sets their visibility before SetAllStaticStrings fills
    ''' their text; the current sender is not shown here, so the caller has to call
    ''' DisplayCurrentConfig. A failure is only logged, and the form is still created.
    ''' </summary>
    Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("7106001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Kod svakog zatvaranja (i ESC) spremaju se izmjene, ako ih je bilo.
            If Flag_Is_Changed Then
                ' The global object was already changed in place by StartOption_ODABIR, so a
                ' failed save is only logged: the new choice stays in memory but not in the file
                ' under app_directory.
                modFile_SaveObject_Serialized(varConfig_EMAIL_SENDER_PREDEFINED, app_directory & "\" & str_CONFIG_FILE_NAME_Email_Sender_Predefined)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("7106002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' ESC and F4 do the same as the Cancel and Odabir buttons, which are hidden on PC
            ' installs.
            If e.KeyCode = Keys.Escape Then
                StartOption_EXIT()
            ElseIf e.KeyCode = Keys.F4 Then
                StartOption_ODABIR()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("7106003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "PREDEFINIRANI POŠILJATELJ"
            lbl_description.Text = "Predefinirani pošiljatelj izvještaja e-mailom."
            lbl_stat1.Text = "Pošiljatelj:"
            lbl_F_options_1.Text = "F4 - Odabir pošiljatelja    ESC - Izlaz"
            UltraButton_Odabir.Text = "Odabir"
        Catch ex As Exception
            mod_log_ErrorFileWrite("7106004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayCurrentConfig()
        Try
            lbl_posiljatelj.Text = varConfig_EMAIL_SENDER_PREDEFINED.Email_Predefined_Opis
        Catch ex As Exception
            mod_log_ErrorFileWrite("7106005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            SET_GUI_FORMS_LABEL_MAIN(lbl_posiljatelj)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Odabir)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            ' PC: samo opis tipki; ostale vrste programa: botuni na ekranu.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_Odabir.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            lbl_F_options_1.Visible = IsPC
        Catch ex As Exception
            mod_log_ErrorFileWrite("7106006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Odabir.Click, UltraButton_Cancel.Click
        Try
            ' The dispatch matches the designer control Name exactly and has no Else, so a renamed
            ' button would do nothing when clicked.
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Odabir"
                    StartOption_ODABIR()
                Case "UltraButton_Cancel"
                    StartOption_EXIT()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("7106007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_ODABIR()
        Try
            Dim frm As New frm_Pub_LIST_SELECT_SMALL
            frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.EMAIL_DEFAULT_PROVIDERS
            frm.SetData(mod_datatables_get_EMAIL_DEFAULT_PROVIDERS())
            frm.ShowDialog()
            ' Cancelling the list or confirming with no row selected leaves the configuration, the
            ' flag and the label untouched.
            If frm.DialogResult <> Windows.Forms.DialogResult.OK OrElse frm.sel_SortByRow Is Nothing Then Return
            ' The selected row must carry an "Index" column (stored as the sender enum) and a
            ' "Name" column (stored as its description), as supplied by
            ' mod_datatables_get_EMAIL_DEFAULT_PROVIDERS.
            varConfig_EMAIL_SENDER_PREDEFINED.Email_Predefined_Index_Enum = mod_convert_data_DB_To_APP_Get_INTEGER(frm.sel_SortByRow.Cells("Index").Value)
            varConfig_EMAIL_SENDER_PREDEFINED.Email_Predefined_Opis = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_SortByRow.Cells("Name").Value)
            ' The flag is raised only after both fields are assigned, so FormClosing saves a
            ' complete pick.
            Flag_Is_Changed = True
            lbl_posiljatelj.Text = varConfig_EMAIL_SENDER_PREDEFINED.Email_Predefined_Opis
        Catch ex As Exception
            ' Unlike the other handlers here, an error during selection is shown to the user as
            ' well as logged.
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("7106008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EXIT()
        Try
            ' Zatvaranje modalne forme pokreće FormClosing, koji sprema izmjene.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("7106009" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
