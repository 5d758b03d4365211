Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Izrada BAK kopije baze u privremenu mapu (v_bak_full_path) i njeno sazimanje u GZIP datoteku
''' (v_gzip_full_path); privremena .bak datoteka se nakon sazimanja brise. Pozivatelj postavlja sva
''' v_ polja prije ShowDialog; m_bw_ErrMess je prazan ako je sve uspjelo.
''' </summary>
Public Class frm_Dbase_BACKUP_BAK_GZIP_PROGRESS

    ''' <summary>
    ''' FormClosing cancels every close until bw_main_RunWorkerCompleted sets this flag, so the
    ''' window stays open while the backup and compression run.
    ''' </summary>
    Dim FormCloseOK As Boolean = False
    ''' <summary>
    ''' Reset at the start of bw_main_DoWork and set to the exception message on failure. The dialog
    ''' closes with DialogResult.OK either way, so callers must test this field to learn whether the
    ''' work succeeded.
    ''' </summary>
    Public m_bw_ErrMess As String = ""

    Public v_sql_server As String = ""
    Public v_sql_database As String = ""
    Public v_sql_user As String = ""
    Public v_sql_password As String = ""

    ''' <summary>
    ''' SQL Server writes the BACKUP TO DISK file on its own machine, but the compression step opens
    ''' v_bak_full_path locally. The path must therefore reach the same file from both sides.
    ''' </summary>
    Public v_bak_file_name As String = ""
    Public v_bak_folder_path As String = ""
    Public v_bak_full_path As String = ""

    ''' <summary>
    ''' v_gzip_full_path is opened with FileMode.Create, which replaces any existing file.
    ''' v_bak_file_name and v_gzip_file_name are only shown in lbl_current.
    ''' </summary>
    Public v_gzip_file_name As String = ""
    Public v_gzip_folder_name As String = ""
    Public v_gzip_full_path As String = ""

    ''' <summary>
    ''' Stanje posla: WorkIndex 1 = izrada BAK kopije, 2 = sazimanje (brojaci u bajtovima).
    ''' </summary>
    Private oRes As New cls_rest_PROGRESS_SQL_GZIP_FTP

    Public Sub New()
        Try
            InitializeComponent()
            Call Display_GUI()
            Me.Text = mod_LANGUAGE.str_Frm_BAKbackup_LblMain
            Me.lbl_main.Text = mod_LANGUAGE.str_Frm_BAKbackup_LblMain
            Me.lbl_current.Text = ""
            Me.lbl_count.Text = ""
            Me.UltraProgressBarMain.Value = 0
        Catch ex As Exception
            mod_log_ErrorFileWrite("7120300" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_BACKUP_BAK_GZIP_PROGRESS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Refresh()
            Application.DoEvents()
            ' Assigning a new worker to the WithEvents field moves the Handles-bound DoWork,
            ' ProgressChanged and RunWorkerCompleted handlers onto it before it starts.
            Me.bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            mod_log_ErrorFileWrite("7120301" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_BACKUP_BAK_GZIP_PROGRESS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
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
            mod_log_ErrorFileWrite("7120302" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Byte counts become kilobytes by integer division, so a 1,048,576-byte chunk reports 1024.
    ''' Above Integer.MaxValue kilobytes, CInt throws OverflowException, and the work ends through
    ''' the Catch in bw_main_DoWork.
    ''' </summary>
    Private Sub ReportGzipProgress(ByVal in_WorkIndex As Integer, ByVal in_Current As Long, ByVal in_Max As Long)
        oRes.WorkIndex_Current = in_WorkIndex
        oRes.WorkIndex_IsStarted = True
        ' Brojaci su Integer: velicine se javljaju u kilobajtima.
        oRes.Counter_CURRENT = CInt(in_Current \ 1024)
        oRes.Counter_MAX = CInt(in_Max \ 1024)
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_SQL_GZIP_FTP(oRes))
    End Sub

    Private Sub bw_main_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try
            ' Must be True before the first ReportGzipProgress call, because
            ' BackgroundWorker.ReportProgress throws InvalidOperationException while it is False.
            Me.bw_main.WorkerReportsProgress = True
            m_bw_ErrMess = ""

            modFile_DirectoryCreate(v_bak_folder_path)
            modFile_DirectoryCreate(v_gzip_folder_name)

            '1) BAK kopija u privremenu mapu
            ReportGzipProgress(1, 0, 0)
            Dim DBsett As New cls_settings_dbase(v_sql_server, v_sql_database, v_sql_user, v_sql_password, 0)
            Dim DBObj As New cls_db_DATABASE_API(DBsett.v_CONNECTION_STRING)
            DBObj.Command = Nothing
            ' Phase 1 was reported with zero counters, so while the server writes the window shows
            ' only the .bak name, with an empty count and bar. WITH INIT overwrites any backup
            ' sets already in the target file instead of appending to them.
            DBObj.SQL = "BACKUP DATABASE @db_name TO DISK = @disk_path WITH INIT"
            DBObj.InitializeCommand_SQLscript()
            ' CommandTimeout is in seconds, so 30000 allows about 8 hours 20 minutes.
            DBObj.Command.CommandTimeout = 30000
            DBObj.AddParameter("@db_name", SqlDbType.NVarChar, 128, v_sql_database)
            DBObj.AddParameter("@disk_path", SqlDbType.NVarChar, 260, v_bak_full_path)
            DBObj.ExecuteStoredProcedure()
            DBObj.Dispose()

            '2) GZIP
            Dim var_Total As Long = New FileInfo(v_bak_full_path).Length
            Dim var_Done As Long = 0
            ' var_Total is read once, after the backup, and is the denominator for every report.
            ' If the .bak is not visible from this machine, FileInfo or this FileStream throws
            ' into the Catch.
            Using fsIn As New FileStream(v_bak_full_path, FileMode.Open, FileAccess.Read)
                Using fsOut As New FileStream(v_gzip_full_path, FileMode.Create, FileAccess.Write)
                    ' As the innermost Using, the GZipStream is disposed first and flushes its
                    ' final block into fsOut before fsOut closes.
                    Using gz As New GZipStream(fsOut, CompressionMode.Compress)
                        Dim buffer(1048575) As Byte
                        Dim nRead As Integer = fsIn.Read(buffer, 0, buffer.Length)
                        ' Read returns 0 only at end of file. A 5 MiB file read in 1 MiB chunks
                        ' (upper bound 1048575) reports 1024, 2048 and so on up to 5120 of 5120
                        ' kB.
                        While nRead > 0
                            gz.Write(buffer, 0, nRead)
                            var_Done += nRead
                            ReportGzipProgress(2, var_Done, var_Total)
                            nRead = fsIn.Read(buffer, 0, buffer.Length)
                        End While
                    End Using
                End Using
            End Using

            '3) brisanje privremene BAK datoteke
            modFile_FileDelete(v_bak_full_path)

        Catch ex As Exception
            ' The .bak delete sits after the Using blocks, so any exception before it leaves the
            ' .bak on disk, together with whatever GZIP output was written.
            mod_log_ErrorFileWrite("7120303" & vbNewLine & ex.ToString)
            m_bw_ErrMess = ex.Message
        End Try
    End Sub

    Private Sub bw_main_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bw_main.ProgressChanged
        Try
            Dim PROGRESS_INFO As cls_rest_PROGRESS_SQL_GZIP_FTP = DirectCast(e.UserState, cls_rest_PROGRESS_SQL_GZIP_FTP)
            Select Case PROGRESS_INFO.WorkIndex_Current
                Case 1
                    Me.lbl_current.Text = v_bak_file_name
                Case 2
                    Me.lbl_current.Text = v_gzip_file_name
            End Select
            ' A zero maximum blanks the count and the bar instead of dividing by zero. This
            ' happens in phase 1, and also with a .bak under 1024 bytes.
            If PROGRESS_INFO.Counter_MAX <> 0 Then
                Me.lbl_count.Text = PROGRESS_INFO.Counter_CURRENT.ToString & "/" & PROGRESS_INFO.Counter_MAX.ToString & " kB"
                ' The division is floating, so 1536 of 5120 kB gives 30, and CType rounds
                ' fractional percentages to a whole number.
                Me.UltraProgressBarMain.Value = CType((100 * PROGRESS_INFO.Counter_CURRENT / PROGRESS_INFO.Counter_MAX), Integer)
            Else
                Me.lbl_count.Text = ""
                Me.UltraProgressBarMain.Value = 0
            End If
            Me.lbl_current.Refresh()
            Me.lbl_count.Refresh()
            Me.UltraProgressBarMain.Refresh()
        Catch ex As Exception
            mod_log_ErrorFileWrite("7120304" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub bw_main_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        ' Set before DialogResult, because assigning DialogResult closes the modal form and
        ' FormClosing would otherwise cancel that close.
        FormCloseOK = True
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
