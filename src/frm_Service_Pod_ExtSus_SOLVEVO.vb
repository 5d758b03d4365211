''' <summary>
''' Lozinka servisa Solvevo.
''' </summary>
Public Class frm_Service_Pod_ExtSus_SOLVEVO
    ''' <summary>
    ''' Set only by a confirmed password entry and never cleared, so once it is true every later
    ''' close writes the config file, even if the same password was typed again.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    Sub New()
        ' Styling runs before the static texts. An exception in either is logged under its own
        ' code, and the form still opens with whatever was set up by then.
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("5895001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Kod svakog zatvaranja (i ESC) spremaju se izmjene, ako ih je bilo.
            If Flag_Is_Changed Then
                ' Writes the shared varConfig_EXT_SUSTAVI_SOLVEVO object to a file in the
                ' application directory; StartOption_LOZINKA edits this same object in place.
                modFile_SaveObject_Serialized(varConfig_EXT_SUSTAVI_SOLVEVO, app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_Solvevo)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5895002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape goes through StartOption_EXIT, so the keyboard and the Cancel button share
            ' one closing path.
            If e.KeyCode = Keys.Escape Then
                StartOption_EXIT()
            ElseIf e.KeyCode = Keys.F6 Then
                StartOption_LOZINKA()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5895003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "SOLVEVO"
            lbl_description.Text = "Povezivanje sa servisom Solvevo: lozinka."
            lbl_stat1.Text = "Lozinka:"
            lbl_F_options_1.Text = "F6 - Lozinka    ESC - Izlaz"
            UltraButton_Lozinka.Text = "Lozinka"
        Catch ex As Exception
            mod_log_ErrorFileWrite("5895004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayCurrentConfig()
        Try
            ' The label gets the masked text from mod_public_Get_StarsPasswordString, never the
            ' password itself.
            lbl_lozinka.Text = mod_PUBLIC_FUNCTIONS.mod_public_Get_StarsPasswordString(varConfig_EXT_SUSTAVI_SOLVEVO.v_Lozinka)
        Catch ex As Exception
            mod_log_ErrorFileWrite("5895005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            SET_GUI_FORMS_LABEL_MAIN(lbl_lozinka)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Lozinka)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            ' PC: samo opis tipki; ostale vrste programa: botuni na ekranu.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_Lozinka.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            lbl_F_options_1.Visible = IsPC
        Catch ex As Exception
            mod_log_ErrorFileWrite("5895006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Lozinka.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch is by control Name, so a renamed button would no longer match any Case.
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Lozinka"
                    StartOption_LOZINKA()
                Case "UltraButton_Cancel"
                    StartOption_EXIT()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("5895007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_LOZINKA()
        Try
            ' The prompt starts empty rather than with the current password, so a new entry always
            ' replaces the old one as a whole.
            Dim xVAL As String = mod_INPUT.mod_Input_INSERT_TEXT("", 40, "Unesite lozinku (Solvevo)")
            ' On cancel nothing changes: the password, the flag and the label all keep their
            ' earlier state.
            If xVAL = str_SYS_KEYBOARD_CANCELED Then Return
            ' Any other result is stored as the password, including an empty string.
            varConfig_EXT_SUSTAVI_SOLVEVO.v_Lozinka = xVAL
            Flag_Is_Changed = True
            lbl_lozinka.Text = mod_PUBLIC_FUNCTIONS.mod_public_Get_StarsPasswordString(varConfig_EXT_SUSTAVI_SOLVEVO.v_Lozinka)
        Catch ex As Exception
            ' Unlike the other handlers, this one also shows the failure to the user, with text
            ' from mod_public_Get_DBase_ErrorMessage, before logging it.
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("5895008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EXIT()
        Try
            ' Zatvaranje modalne forme pokreće FormClosing, koji sprema izmjene.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("5895009" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
