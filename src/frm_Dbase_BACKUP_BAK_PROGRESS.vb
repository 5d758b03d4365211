Imports System.IO

''' <summary>
''' Izrada BAK kopije baze (BACKUP DATABASE) u odredisnu mapu. Posao radi bw_main odmah po otvaranju;
''' prozor se sam zatvara, a ErrorMessage je prazan ako je kopija izradena.
''' </summary>
Public Class frm_Dbase_BACKUP_BAK_PROGRESS

    ''' <summary>
    ''' Blocks every close in FormClosing until bw_main_RunWorkerCompleted sets it.
    ''' </summary>
    Dim FormCloseOK As Boolean = False
    ''' <summary>
    ''' Reset when the worker starts and set to the exception message if the backup fails. The form
    ''' closes with OK regardless, so callers check this field.
    ''' </summary>
    Public ErrorMessage As String = ""
    ''' <summary>
    ''' Puna putanja izradene .bak datoteke: BAZA_ddMMyyyy_HHmmss.bak u odredisnoj mapi.
    ''' </summary>
    Public v_bak_full_path As String = ""

    Private cur_DBsettings As cls_settings_dbase
    Private cur_Folder As String
    Private cur_DBaseName As String

    ''' <summary>
    ''' If in_Folder is Nothing, EndsWith throws and the Catch logs it. v_bak_full_path then stays
    ''' empty and the label setup is skipped.
    ''' </summary>
    Public Sub New(ByVal in_DBsettings As cls_settings_dbase, ByVal in_Folder As String, ByVal in_DBaseName As String)
        Try
            InitializeComponent()
            cur_DBsettings = in_DBsettings
            cur_Folder = in_Folder
            cur_DBaseName = in_DBaseName
            ' Without the trailing backslash, the file name would be joined onto the folder name
            ' instead of landing inside the folder.
            If cur_Folder.EndsWith("\") = False Then cur_Folder = cur_Folder & "\"
            ' The timestamp is taken at construction, not when the backup runs. It includes
            ' seconds, so a second backup of the same database within one second reuses the name,
            ' and WITH INIT overwrites the first.
            v_bak_full_path = cur_Folder & cur_DBaseName & "_" & Now.ToString("ddMMyyyy_HHmmss") & ".bak"

            Call Display_GUI()
            Me.Text = mod_LANGUAGE.str_Frm_BAKbackup_LblMain
            Me.lbl_main.Text = mod_LANGUAGE.str_Frm_BAKbackup_LblMain
            Me.lbl_current.Text = v_bak_full_path
            Me.lbl_count.Text = ""
            Me.UltraProgressBarMain.Value = 0
        Catch ex As Exception
            mod_log_ErrorFileWrite("7120200" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_BACKUP_BAK_PROGRESS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Refresh()
            Application.DoEvents()
            Me.bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            mod_log_ErrorFileWrite("7120201" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_BACKUP_BAK_PROGRESS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If FormCloseOK = False Then e.Cancel = True
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_current)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_count)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_PROGRESSBAR(Me.UltraProgressBarMain)
        Catch ex As Exception
            mod_log_ErrorFileWrite("7120202" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub bw_main_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try
            ErrorMessage = ""
            ' SQL server pise datoteku na svom racunalu; mapa se stvara ovdje za lokalni server.
            Try
                ' A folder-creation failure is only logged, so the BACKUP still runs, and only its
                ' own failure sets ErrorMessage.
                modFile_DirectoryCreate(cur_Folder)
            Catch ex As Exception
                mod_log_ErrorFileWrite("7120203" & vbNewLine & ex.ToString)
            End Try

            Dim DBObj As New cls_db_DATABASE_API(cur_DBsettings.v_CONNECTION_STRING)
            DBObj.Command = Nothing
            ' BACKUP DATABASE backs up the database named in @db_name, which is cur_DBaseName,
            ' whatever database the connection string opens.
            DBObj.SQL = "BACKUP DATABASE @db_name TO DISK = @disk_path WITH INIT"
            DBObj.InitializeCommand_SQLscript()
            ' CommandTimeout is in seconds, so 30000 is about 8 hours 20 minutes.
            DBObj.Command.CommandTimeout = 30000
            DBObj.AddParameter("@db_name", SqlDbType.NVarChar, 128, cur_DBaseName)
            DBObj.AddParameter("@disk_path", SqlDbType.NVarChar, 260, v_bak_full_path)
            DBObj.ExecuteStoredProcedure()
            DBObj.Dispose()
        Catch ex As Exception
            mod_log_ErrorFileWrite("7120204" & vbNewLine & ex.ToString)
            ErrorMessage = ex.Message
        End Try
    End Sub

    Private Sub bw_main_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        ' The bar jumps from 0 straight to 100 here, whether or not ErrorMessage is empty.
        Me.UltraProgressBarMain.Value = 100
        ' Set before DialogResult, whose assignment closes the form; otherwise FormClosing would
        ' cancel that close.
        FormCloseOK = True
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
