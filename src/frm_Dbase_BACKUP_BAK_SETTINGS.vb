''' <summary>
''' Shows the current database connection and backup settings, lets the user change the destination
''' folder, the auto-backup-on-exit flag and the output format, and starts a manual backup as a
''' plain .bak file or as gzip. The constructor styles the controls, fills in the static text, then
''' copies the config values into labels. From then on the labels hold the editing state: each
''' change handler updates a label and calls SaveNewConfigParams, which reads the labels back into
''' varConfig_MDF_BACKUP and serializes the object to a file in the application directory. Buttons
''' and function keys lead to the same StartOption handlers, and the actual backups run in separate
''' modal progress forms whose error text decides which message box follows.
''' </summary>
Public Class frm_Dbase_BACKUP_BAK_SETTINGS

#Region "KONSTRUKTOR / SETTINGS / CONFIG"

    ''' <summary>
    ''' The order of calls matters. Display_GUI styles the controls first, SetAllStaticStrings fills
    ''' in captions, and DisplayCurrentConfig loads the config values. SaveNewConfigParams later
    ''' rebuilds the config by comparing lbl_DA_NE and lbl_format with str_DA and str_BAK, so those
    ''' labels must hold config text before any save runs. Exceptions are only logged, so the form
    ''' can still open with some labels unfilled.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.

            ' Staticki GUI
            Call Display_GUI()
            '
            ' Ucitavanje jezicnih postavki
            '
            Call SetAllStaticStrings()
            '
            ' Prikaz SQL konfiguracijskih postavki
            '
            Call DisplayCurrentConfig()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("10604478000" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts that mirror the buttons. They are the only way to run the options in PC
    ''' mode, where Display_GUI hides every button and shows the F-key hint labels instead. F10 and
    ''' F11 open the shared calculator and calendar dialogs, which do not change any backup setting.
    ''' </summary>
    Private Sub frm_Service_Backup_Mdf_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            If e.KeyCode = Keys.Escape Then
                ' Setting DialogResult on a modally shown form closes it, the same way
                ' UltraButton_Cancel does.
                DialogResult = Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.F2 Then
                StartOption_FORMAT()
            ElseIf e.KeyCode = Keys.F4 Then
                StartOption_UKLJUCI_ISKLJUCI()
            ElseIf e.KeyCode = Keys.F8 Then
                StartOption_IZRADI_KOPIJU_BAK()
            ElseIf e.KeyCode = Keys.F9 Then
                StartOption_IZRADI_KOPIJU_GZIP()
            ElseIf e.KeyCode = Keys.F6 Then
                StartOption_IZMJENA_ODREDISNE_DATOTEKE()
            ElseIf e.KeyCode = Keys.F10 Then
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                memFrm_Calendar.ShowDialog()
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("10604478001" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "JEZICNE POSTAVKE"

    ''' <summary>
    ''' Only captions change here: the form title, the static labels, the button texts and the F-key
    ''' hints are taken from global string variables. No config value is read or written.
    ''' </summary>
    Public Sub SetAllStaticStrings()

        Try
            '
            ' Setiranje naziva forme
            '
            Me.Text = str_Frm_BAKbackup_LblMain
            '
            ' Setiranje svih elemenata
            '
            lbl_main.Text = str_Frm_BAKbackup_LblMain
            lbl_description.Text = str_Frm_BAKbackup_LblDescription
            lbl_napomena.Text = str_Frm_BAKbackup_LblNapomena
            lbl_stat1.Text = str_Frm_BAKbackup_LblStat_1
            lbl_stat2.Text = str_Frm_BAKbackup_LblStat_2
            lbl_stat3.Text = str_Frm_BAKbackup_LblStat_3
            lbl_stat4.Text = str_Frm_BAKbackup_LblStat_4
            lbl_stat5.Text = str_Frm_BAKbackup_LblStat_5
            lbl_stat6.Text = str_Frm_BAKbackup_LblStat_6
            lbl_stat7.Text = str_Frm_BAKbackup_LblStat_7

            '
            ' Ultra buttoni
            '
            UltraButton_Turn_On_Off.Text = str_Btn_Turn_ON_OFF
            UltraButton_Change_DestinationDir.Text = str_Btn_IZMJENA_ODREDISNE_DATOTEKE
            UltraButton_IzradiKopiju_BAK.Text = str_Btn_IZRADI_KOPIJU_BAK
            UltraButton_IzradiKopiju_GZIP.Text = str_Btn_IZRADI_KOPIJU_GZIP
            UltraButton_Change_Format.Text = str_Btn_IZMJENA_FORMATA

            '
            ' Funkc. opcije
            '
            lab_F_options_1.Text = str_Frm_BAKbackup_Foptions_1
            lab_F_options_2.Text = str_Frm_BAKbackup_Foptions_2

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("10604478002" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Copies the global var_Config_DBASE connection values and the varConfig_MDF_BACKUP settings
    ''' into read-only labels. The password label gets the result of
    ''' mod_public_Get_StarsPasswordString rather than the stored password itself.
    ''' </summary>
    Public Sub DisplayCurrentConfig()

        Try
            '
            ' DB backup - Adresa SQL servera
            '
            lbl_db_address.Text = var_Config_DBASE.DBase_HOST

            '
            ' DB backup - Naziv baze podataka
            '
            lbl_db_name.Text = var_Config_DBASE.DBase_DBASE_NAME
            '
            ' DB backup - Korisnicko ime
            '
            lbl_db_user.Text = var_Config_DBASE.DBase_USER
            '
            ' DB backup - Lozinka
            '
            lbl_db_password.Text = mod_public_Get_StarsPasswordString(var_Config_DBASE.DBase_PASSWORD)
            '
            ' DB backup - Destination directory
            '
            lbl_destination_dir.Text = varConfig_MDF_BACKUP.Directory_Destination
            '
            ' DB backup - Auto backup On / Off
            '
            If varConfig_MDF_BACKUP.AutoBackupOnExit = True Then
                ' str_DA or str_NE is more than display text: SaveNewConfigParams rebuilds
                ' AutoBackupOnExit only by checking whether this label equals str_DA, so any other
                ' text here would save as False.
                lbl_DA_NE.Text = str_DA
                lbl_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
            Else
                lbl_DA_NE.Text = str_NE
                lbl_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
            End If
            '
            ' DB backup - Format kreirane datoteke
            '
            If varConfig_MDF_BACKUP.OutputFormat = Enum_DB_Backup_Format.BAK Then
                ' Any OutputFormat other than BAK is shown as GZIP. On save the reverse holds, and
                ' any label text other than str_BAK becomes GZIP.
                lbl_format.Text = str_BAK
            Else
                lbl_format.Text = str_GZIP
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("10604478003" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the three editable settings from the label texts and then writes the whole config
    ''' object to disk. Each caller updates the matching label first and then calls this method, so
    ''' the label is the value that gets saved. The connection settings in var_Config_DBASE are not
    ''' touched here.
    ''' </summary>
    Public Sub SaveNewConfigParams()

        Try
            '
            ' DB backup - Destination directory
            '
            varConfig_MDF_BACKUP.Directory_Destination = lbl_destination_dir.Text
            '
            ' DB backup - Auto backup On / Off
            '
            If lbl_DA_NE.Text = str_DA Then
                varConfig_MDF_BACKUP.AutoBackupOnExit = True
            Else
                varConfig_MDF_BACKUP.AutoBackupOnExit = False
            End If
            '
            ' DB backup - Format kreirane datoteke
            '
            If lbl_format.Text = str_BAK Then
                varConfig_MDF_BACKUP.OutputFormat = Enum_DB_Backup_Format.BAK
            Else
                varConfig_MDF_BACKUP.OutputFormat = Enum_DB_Backup_Format.GZIP
            End If
            '
            ' Spasavanje nove konfiguracije
            '
            modFile_SaveObject_Serialized(varConfig_MDF_BACKUP, app_directory & "\" & str_CONFIG_FILE_NAME_MDF_Backup)

        Catch ex As Exception
            ' Save failures are shown to the user as well as logged, because otherwise the
            ' settings would quietly fail to persist.
            Dim Msgbox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("10604478004" & vbNewLine & ex.ToString())
        End Try

    End Sub

#End Region

#Region "ULTRA BUTTONS"

    ''' <summary>
    ''' One handler serves all six buttons and picks the action by the control's Name string. A
    ''' button renamed in the designer without updating its Case would fall through the Select and
    ''' do nothing. A sender that is not an UltraButton makes CType throw, and that is only logged.
    ''' </summary>
    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_IzradiKopiju_BAK.Click, UltraButton_IzradiKopiju_GZIP.Click, UltraButton_Turn_On_Off.Click,
    UltraButton_Cancel.Click, UltraButton_Change_DestinationDir.Click, UltraButton_Change_Format.Click
        Try
            Dim temp_UltraButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Select Case temp_UltraButton.Name
                Case "UltraButton_Change_Format" : StartOption_FORMAT()
                Case "UltraButton_Turn_On_Off" : StartOption_UKLJUCI_ISKLJUCI()
                Case "UltraButton_Change_DestinationDir" : StartOption_IZMJENA_ODREDISNE_DATOTEKE()
                Case "UltraButton_IzradiKopiju_BAK" : StartOption_IZRADI_KOPIJU_BAK()
                Case "UltraButton_IzradiKopiju_GZIP" : StartOption_IZRADI_KOPIJU_GZIP()
                Case "UltraButton_Cancel" : DialogResult = Windows.Forms.DialogResult.Cancel
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("10604478005" & vbNewLine & ex.ToString())
        End Try
    End Sub

#End Region

#Region "MISC"

    ''' <summary>
    ''' Applies the skin colours and the label and button styles, then chooses between buttons and
    ''' F-key hints depending on the program type.
    ''' </summary>
    Private Sub Display_GUI()

        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat3)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat4)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat5)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat6)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat7)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_DA_NE)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_format)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_db_address)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_db_name)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_db_user)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_db_password)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_destination_dir)

            '
            ' Napomena
            '
            Call SET_GUI_FORMS_LABEL_ERROR(lbl_napomena)

            '
            ' F opcije
            '
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            '
            ' Ultra buttoni
            '
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Turn_On_Off)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Change_DestinationDir)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Change_Format)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_IzradiKopiju_BAK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_IzradiKopiju_GZIP)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)


            '
            ' Ovisno o tipu programa prikazi opcije
            '
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                UltraButton_Turn_On_Off.Visible = False
                UltraButton_Change_Format.Visible = False
                UltraButton_Change_DestinationDir.Visible = False
                UltraButton_IzradiKopiju_BAK.Visible = False
                UltraButton_IzradiKopiju_GZIP.Visible = False
                UltraButton_Cancel.Visible = False

                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True

            Else

                UltraButton_Turn_On_Off.Visible = True
                UltraButton_Change_Format.Visible = True
                UltraButton_Change_DestinationDir.Visible = True
                UltraButton_IzradiKopiju_BAK.Visible = True
                UltraButton_IzradiKopiju_GZIP.Visible = True
                UltraButton_Cancel.Visible = True

                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("10604478006" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Toggles auto-backup-on-exit after a confirmation. The current state is read from the config
    ''' object rather than from the label, and the question asked depends on that state.
    ''' </summary>
    Sub StartOption_UKLJUCI_ISKLJUCI()

        Try
            If varConfig_MDF_BACKUP.AutoBackupOnExit = True Then
                Dim MsgBx As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(str_Frm_BAKbackup_MsgBox_AskUse_OFF, Enum_MessageBox.MSG_QUESTION)
                MsgBx.ShowDialog()
                If MsgBx.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' The label and the config flag are set together. SaveNewConfigParams reads
                    ' the label again, so the two must agree or the saved value would differ from
                    ' the one just chosen.
                    lbl_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                    lbl_DA_NE.Text = str_NE
                    varConfig_MDF_BACKUP.AutoBackupOnExit = False
                Else
                    ' If the user declines, the method leaves without saving, so the label, the
                    ' config and the file all stay as they were.
                    Exit Sub
                End If
            Else
                Dim MsgBx As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(str_Frm_BAKbackup_MsgBox_AskUse_ON, Enum_MessageBox.MSG_QUESTION)
                MsgBx.ShowDialog()
                If MsgBx.DialogResult = Windows.Forms.DialogResult.OK Then
                    lbl_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                    lbl_DA_NE.Text = str_DA
                    varConfig_MDF_BACKUP.AutoBackupOnExit = True
                Else
                    Exit Sub
                End If
            End If
            '
            ' Spremi nove konfig parametre
            '
            SaveNewConfigParams()

        Catch ex As Exception
            Dim Msgbox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Msgbox.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("255532444010" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user choose a new destination folder. Any result other than OK leaves the label and
    ''' the config unchanged, and nothing is saved.
    ''' </summary>
    Sub StartOption_IZMJENA_ODREDISNE_DATOTEKE()

        Try

            Dim FolderBrowserDialog1 As New FolderBrowserDialog()
            FolderBrowserDialog1.Description = "Select the Folder"

            FolderBrowserDialog1.ShowNewFolderButton = True

            Dim result = FolderBrowserDialog1.ShowDialog()

            If result = Windows.Forms.DialogResult.OK Then
                lbl_destination_dir.Text = FolderBrowserDialog1.SelectedPath
                '
                ' Provjeriti da li na kraju ima slash i ako nema da ga stavi
                '
                If lbl_destination_dir.Text.EndsWith("\") = False Then
                    lbl_destination_dir.Text = lbl_destination_dir.Text & "\"
                End If
                '
                ' Spremi nove konfig parametre
                '
                SaveNewConfigParams()
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("10604478008" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Asks for the output format through a two-option dialog. Yes maps to the first option
    ''' (str_BAK) and No to the second (str_GZIP). Any other result, such as closing the dialog,
    ''' leaves without saving.
    ''' </summary>
    Sub StartOption_FORMAT()

        Try

            Dim frm As New frm_Input_TWO_OPTIONS(str_Frm_BAKbackup_MsgBox_Select_Format, str_BAK, str_GZIP)
            frm.ShowDialog()

            ' Repaints this form right after the child dialog closes, before the save continues.
            Me.Refresh()
            Application.DoEvents()

            If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                lbl_format.Text = str_BAK
                SaveNewConfigParams()
            ElseIf frm.DialogResult = Windows.Forms.DialogResult.No Then
                lbl_format.Text = str_GZIP
                SaveNewConfigParams()
            Else
                Exit Sub
            End If


        Catch ex As Exception
            ' This handler shows ex.ToString, with the full stack trace, where the toggle and save
            ' handlers show only ex.Message.
            Dim Msgbox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            Msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("10604472119" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Plain .bak backup. After the user confirms, the database config, the destination directory
    ''' and the database name go to the progress form, which performs the backup while it is shown
    ''' modally. Once it closes, its ErrorMessage decides which result box appears.
    ''' </summary>
    Sub StartOption_IZRADI_KOPIJU_BAK()

        Try
            Dim MsgBoxAsk As New frm_Pub_MESSAGEBOX(str_Frm_BAKbackup_frm_AskBackup, Enum_MessageBox.MSG_QUESTION)
            MsgBoxAsk.ShowDialog()
            If MsgBoxAsk.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim frm_Backup_Progress As New frm_Dbase_BACKUP_BAK_PROGRESS(var_Config_DBASE, varConfig_MDF_BACKUP.Directory_Destination, var_Config_DBASE.DBase_DBASE_NAME)
                frm_Backup_Progress.ShowDialog()

                Me.Refresh()
                Application.DoEvents()

                ' In Visual Basic, comparing a string with <> "" treats Nothing the same as an
                ' empty string, so a progress form that never sets ErrorMessage counts as a
                ' success.
                If frm_Backup_Progress.ErrorMessage <> "" Then
                    Dim Msgbox As New frm_Pub_MESSAGEBOX(str_Frm_BAKbackup_MsgBox_BackupDone_ERROR & " - " & frm_Backup_Progress.ErrorMessage, Enum_MessageBox.MSG_ERROR)
                    Msgbox.ShowDialog()
                Else
                    Dim Msgbox As New frm_Pub_MESSAGEBOX(str_Frm_BAKbackup_MsgBox_BackupDone_OK, Enum_MessageBox.MSG_INFO)
                    Msgbox.ShowDialog()
                End If

            End If

        Catch ex As Exception
            Dim Msgbox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            Msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("10604478009" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Gzip backup. Every connection value and path is prepared here and handed to the progress
    ''' form, which does the work when shown. The confirmation result is checked only after the
    ''' repaint, so declining still refreshes the form but starts nothing.
    ''' </summary>
    Sub StartOption_IZRADI_KOPIJU_GZIP()
        Try

            Dim MsgBoxAsk As New frm_Pub_MESSAGEBOX(str_Frm_BAKbackup_frm_AskBackup, Enum_MessageBox.MSG_QUESTION)
            MsgBoxAsk.ShowDialog()

            Me.Refresh()
            Application.DoEvents()

            If MsgBoxAsk.DialogResult = Windows.Forms.DialogResult.OK Then
                '
                ' Zgeneriranje postavki
                '
                Dim frm_Backup_Progress As New frm_Dbase_BACKUP_BAK_GZIP_PROGRESS

                frm_Backup_Progress.v_sql_server = var_Config_DBASE.DBase_HOST
                frm_Backup_Progress.v_sql_database = var_Config_DBASE.DBase_DBASE_NAME
                frm_Backup_Progress.v_sql_user = var_Config_DBASE.DBase_USER
                frm_Backup_Progress.v_sql_password = var_Config_DBASE.DBase_PASSWORD

                frm_Backup_Progress.v_gzip_folder_name = varConfig_MDF_BACKUP.Directory_Destination
                '
                ' Provjeriti da li na kraju ima slash i ako nema da ga stavi
                '
                If frm_Backup_Progress.v_gzip_folder_name.EndsWith("\") = False Then
                    frm_Backup_Progress.v_gzip_folder_name = frm_Backup_Progress.v_gzip_folder_name & "\"
                End If

                '
                ' Dodavanje gzip subfoldera u odredisnu datoteku
                '
                frm_Backup_Progress.v_gzip_folder_name = frm_Backup_Progress.v_gzip_folder_name & str_CONFIG_GZIP_SubFolder & "\"

                ' Both file names are the database name, an underscore, a timestamp in the form
                ' day, month, four-digit year, underscore, then 24-hour hours, minutes and
                ' seconds, and an extension. A database named SHOP backed up at 14:05:09 would
                ' give a name ending in _140509.bak, so repeated runs get distinct names down to
                ' the second.
                Dim v_bak_file_name As String = ""
                v_bak_file_name = v_bak_file_name & var_Config_DBASE.DBase_DBASE_NAME
                v_bak_file_name = v_bak_file_name & "_" & Now.ToString("ddMMyyyy_HHmmss")
                v_bak_file_name = v_bak_file_name & ".bak"

                Dim v_gzip_file_name As String = ""
                v_gzip_file_name = v_gzip_file_name & var_Config_DBASE.DBase_DBASE_NAME
                v_gzip_file_name = v_gzip_file_name & "_" & Now.ToString("ddMMyyyy_HHmmss")
                v_gzip_file_name = v_gzip_file_name & ".gzip"

                frm_Backup_Progress.v_bak_file_name = v_bak_file_name
                ' The intermediate .bak file is placed in the str_CONFIG_TEMP_SubFolder subfolder
                ' under the destination. The progress form receives both the folder and the full
                ' file path.
                frm_Backup_Progress.v_bak_folder_path = varConfig_MDF_BACKUP.Directory_Destination & str_CONFIG_TEMP_SubFolder & "\"
                frm_Backup_Progress.v_bak_full_path = varConfig_MDF_BACKUP.Directory_Destination & str_CONFIG_TEMP_SubFolder & "\" & v_bak_file_name

                frm_Backup_Progress.v_gzip_file_name = v_gzip_file_name
                ' The final gzip path is the gzip folder built above plus the gzip file name.
                frm_Backup_Progress.v_gzip_full_path = frm_Backup_Progress.v_gzip_folder_name & v_gzip_file_name
                '
                ' Kreiranje GZIP podataka
                '
                frm_Backup_Progress.ShowDialog()
                '
                ' Odgovor o kreiranom backupu
                '
                If frm_Backup_Progress.m_bw_ErrMess = "" Then
                    Dim Msgbox As New frm_Pub_MESSAGEBOX(str_Frm_BAKbackup_MsgBox_BackupDone_OK, Enum_MessageBox.MSG_INFO)
                    Msgbox.ShowDialog()
                Else
                    Dim Msgbox As New frm_Pub_MESSAGEBOX(str_Frm_BAKbackup_MsgBox_BackupDone_ERROR & " - " & frm_Backup_Progress.m_bw_ErrMess, Enum_MessageBox.MSG_ERROR)
                    Msgbox.ShowDialog()
                End If

            End If

        Catch ex As Exception
            Dim Msgbox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            Msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("106044713409" & vbNewLine & ex.ToString())
        End Try
    End Sub

#End Region

End Class
