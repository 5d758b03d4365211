''' <summary>
''' Odabir posrednika za eRačune (bez posrednika, ePoslovanje, Moj eRačun); po njemu se otvara radni prostor
''' posrednika (StartOption_MANAGEMENT_E_RACUN_POSREDNIK).
''' </summary>
Public Class frm_Service_Pod_ExtSus_ERACUN_POSTAVKE
    ''' <summary>
    ''' Set only by StartOption_POSREDNIK after a provider row is confirmed. Form_FormClosing checks
    ''' it before writing the provider config file.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    ''' <summary>
    ''' The provider label is not filled here. DisplayCurrentConfig must be called after
    ''' construction.
    ''' </summary>
    Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("5877001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The provider config, holding both the index and the name, is serialized on any close, but
    ''' only after a confirmed selection.
    ''' </summary>
    Private Sub Form_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Kod svakog zatvaranja (i ESC) spremaju se izmjene, ako ih je bilo.
            If Flag_Is_Changed Then
                modFile_SaveObject_Serialized(varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK, app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_ERacun_Posrednik)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5877002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only ESC and F4 are handled. Every other key is ignored.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                StartOption_EXIT()
            ElseIf e.KeyCode = Keys.F4 Then
                StartOption_POSREDNIK()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5877003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "ERAČUN - POSREDNIK"
            lbl_description.Text = "Posrednik preko kojeg se šalju eRačuni."
            lbl_stat1.Text = "Posrednik:"
            lbl_F_options_1.Text = "F4 - Odabir posrednika    ESC - Izlaz"
            UltraButton_Posrednik.Text = "Odabir posrednika"
        Catch ex As Exception
            mod_log_ErrorFileWrite("5877004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayCurrentConfig()
        Try
            ' Only the stored provider name is displayed. The provider index saved beside it is
            ' not shown.
            lbl_posrednik.Text = varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK.v_ERacun_Provider
        Catch ex As Exception
            mod_log_ErrorFileWrite("5877005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            SET_GUI_FORMS_LABEL_MAIN(lbl_posrednik)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Posrednik)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            ' PC: samo opis tipki; ostale vrste programa: botuni na ekranu.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_Posrednik.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            lbl_F_options_1.Visible = IsPC
        Catch ex As Exception
            mod_log_ErrorFileWrite("5877006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Posrednik.Click, UltraButton_Cancel.Click
        Try
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Posrednik"
                    StartOption_POSREDNIK()
                Case "UltraButton_Cancel"
                    StartOption_EXIT()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("5877007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_POSREDNIK()
        Try
            ' The provider list is a modal small-list form filled from
            ' mod_datatables_get_E_RACUNI_PROVIDERS.
            Dim frm As New frm_Pub_LIST_SELECT_SMALL
            frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.ERACUN_PROVIDERS
            frm.SetData(mod_datatables_get_E_RACUNI_PROVIDERS())
            frm.ShowDialog()
            ' If the dialog is closed without OK, or with no selected row, the method returns and
            ' config and flag stay unchanged.
            If frm.DialogResult <> Windows.Forms.DialogResult.OK OrElse frm.sel_SortByRow Is Nothing Then Return
            ' The Index cell is converted to an integer and cast to the provider enum. The Name
            ' cell becomes the display text. Both are written from the same row, so index and name
            ' always belong together.
            varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK.v_ERacun_Provider_Index = CType(mod_convert_data_DB_To_APP_Get_INTEGER(frm.sel_SortByRow.Cells("Index").Value), Module8_MER.Enum_ERACUN_PROVIDERI)
            varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK.v_ERacun_Provider = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_SortByRow.Cells("Name").Value)
            Flag_Is_Changed = True
            ' The label is updated at once, but the file is written only when the form closes.
            lbl_posrednik.Text = varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK.v_ERacun_Provider
        Catch ex As Exception
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("5877008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EXIT()
        Try
            ' Zatvaranje modalne forme pokreće FormClosing, koji sprema izmjene.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("5877009" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
