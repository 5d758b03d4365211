''' <summary>
''' Ažuriranje programa (Servis - Ažuriranje programa): verzija ovog programa, verzija dostupna na web poslužitelju s
''' opisom promjena i starije verzije. Kad program nije ažuran, F5 preuzima novu verziju (mod_version_update_START_DOWNLOAD,
''' MANUALNO); nakon uspješnog preuzimanja program se zatvara.
''' </summary>
Public Class frm_Service_Info_AZURIRANJE_Main

    ''' <summary>
    ''' This keeps the version data from SetData so StartOption_DOWNLOAD can check whether a
    ''' download is needed.
    ''' </summary>
    Private cur_Version As cls_ser_VERSION_Full

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("5605000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_UC_Admin_tool_ser_POD_DOD_AZURIRANJE
            lbl_stat_program.Text = str_PT_VERZIJA_PROGRAMA
        Catch ex As Exception
            mod_log_ErrorFileWrite("5605001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_program)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_dostupna)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_starije)
            mod_GUI_MAIN.SET_GUI_FORMS_RICH_TEXTBOX(txt_verzija_dostupna)
            mod_GUI_MAIN.SET_GUI_FORMS_RICH_TEXTBOX(txt_verzije_starije)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Download)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
        Catch ex As Exception
            mod_log_ErrorFileWrite("5605002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal in_Version As cls_ser_VERSION_Full)
        Try
            cur_Version = in_Version
            lbl_verzija_program.Text = in_Version.Version_PROGRAM
            lbl_verzija_dostupna.Text = in_Version.Version_AVAILABLE
            txt_verzija_dostupna.Text = in_Version.TXT_Version_CURRENT
            txt_verzije_starije.Text = in_Version.TXT_Version_OLD

            ' The up-to-date flag drives the status text and its colour, the visibility of the
            ' download button, and the F-key hint. Both branches set all four, so SetData can be
            ' called again with new data.
            If CBool(in_Version.Version_UP_TO_DATE) Then
                lbl_status.Text = "Program je ažuran."
                mod_GUI_MAIN.SET_GUI_FORMS_LABEL_OK(lbl_status)
                UltraButton_Download.Visible = False
                lab_F_options.Text = "ESC - Izlaz"
            Else
                lbl_status.Text = "Dostupna je nova verzija programa."
                mod_GUI_MAIN.SET_GUI_FORMS_LABEL_ERROR(lbl_status)
                UltraButton_Download.Visible = True
                lab_F_options.Text = "F5 - Preuzmi novu verziju    ESC - Izlaz"
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5605003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub StartOption_DOWNLOAD()
        Try
            ' F5 always reaches this method, even when the download button is hidden. This guard
            ' makes it do nothing before SetData has run or when the program is already up to
            ' date.
            If cur_Version Is Nothing OrElse CBool(cur_Version.Version_UP_TO_DATE) Then Exit Sub
            ' Uspješno preuzimanje zatvara program (mod_version_update_DONE_ALL); neuspjeh se javlja i prozor ostaje.
            mod_version_update_START_DOWNLOAD(Enum_Info_VERSION_DOWNLOAD_TYPE.MANUALNO)
        Catch ex As Exception
            mod_log_ErrorFileWrite("5605004" & vbNewLine & ex.ToString)
            ' Only a failure thrown while starting the download is reported here. The outcome of
            ' the download itself is handled by mod_version_update_DONE_ALL.
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
        End Try
    End Sub

    Private Sub frm_Service_Info_AZURIRANJE_Main_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    StartOption_DOWNLOAD()
                Case Keys.Escape
                    Me.DialogResult = DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("5605005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Download_Click(sender As Object, e As EventArgs) Handles UltraButton_Download.Click
        StartOption_DOWNLOAD()
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
