Imports System.IO

''' <summary>
''' Izrada CSV arhive baze: svaka tablica u CSV datoteku, sve zajedno u ZIP u mapi arhiva programa.
''' Prikazana kao dijalog radi posao u bw_main i zatvara se sama (rezultat u v_ResultObj, greska u
''' Var_ErrorDescription). Glavna forma na svojoj pozadinskoj niti postavlja Is_BW_InBackground i
''' poziva bw_main_DoWork_CSV_BACKREST_CSV_EXPORT izravno, bez prikaza prozora.
''' </summary>
Public Class frm_Dbase_BACKUP_CSV_PROGRESS

    ''' <summary>
    ''' Prozor se ne moze zatvoriti dok posao traje.
    ''' </summary>
    Dim FormCloseOK As Boolean = False
    ''' <summary>
    ''' Reset when the worker starts and set to the exception message on failure. The dialog closes
    ''' with OK either way, so callers test this field.
    ''' </summary>
    Public Var_ErrorDescription As String = ""
    Public v_UseIndex As Enum_DB_Wait_With_Progress
    ''' <summary>
    ''' Puna putanja izradene ZIP datoteke.
    ''' </summary>
    Public v_ResultObj As Object
    ''' <summary>
    ''' True kad izvoz poziva pozadinska nit glavne forme: napredak se tada ne javlja prozoru.
    ''' </summary>
    Public Is_BW_InBackground As Boolean = False

    ''' <summary>
    ''' Set only by the constructor. The direct call path passes its settings as a parameter
    ''' instead.
    ''' </summary>
    Private cur_DBsettings As cls_settings_dbase
    ''' <summary>
    ''' Reused for every report, and each ReportProgress call gets a new cls_rest_PROGRESS_INFO
    ''' constructed from it.
    ''' </summary>
    Private oRes As New cls_rest_PROGRESS_INFO

    Public Sub New(ByVal UseIndex As Enum_DB_Wait_With_Progress, ByVal Message As String, ByVal in_DBsettings As cls_settings_dbase)
        Try
            InitializeComponent()
            cur_DBsettings = in_DBsettings
            v_UseIndex = UseIndex
            Call Display_GUI()
            Me.Text = "CSV ARHIVA"
            Me.lbl_main.Text = Message
            Me.lbl_current.Text = ""
            Me.lbl_count.Text = ""
            Me.UltraProgressBarMain.Value = 0
        Catch ex As Exception
            mod_log_ErrorFileWrite("7120100" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_BACKUP_CSV_PROGRESS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Refresh()
            Application.DoEvents()
            Me.bw_main = New System.ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            mod_log_ErrorFileWrite("7120101" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_BACKUP_CSV_PROGRESS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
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
            mod_log_ErrorFileWrite("7120102" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub bw_main_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try
            ' Must be True before the export's first ReportCsvProgress call, because
            ' ReportProgress throws InvalidOperationException while it is False.
            Me.bw_main.WorkerReportsProgress = True
            Var_ErrorDescription = ""
            ' Assigned only when the export returns. After an exception, v_ResultObj keeps its
            ' previous value, which is Nothing on a new form.
            v_ResultObj = bw_main_DoWork_CSV_BACKREST_CSV_EXPORT(cur_DBsettings)
        Catch ex As Exception
            mod_log_ErrorFileWrite("7120103" & vbNewLine & ex.ToString)
            Var_ErrorDescription = ex.Message
        End Try
    End Sub

    Private Sub bw_main_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bw_main.ProgressChanged
        Try
            Dim PROGRESS_INFO As cls_rest_PROGRESS_INFO = DirectCast(e.UserState, cls_rest_PROGRESS_INFO)
            ' An empty name leaves the previous label text in place.
            If PROGRESS_INFO.Main_NAME <> "" Then Me.lbl_current.Text = PROGRESS_INFO.Main_NAME
            ' A zero maximum, which is what the zipping step sends, blanks the count and empties
            ' the bar instead of dividing by zero.
            If PROGRESS_INFO.Main_Counter_MAX <> 0 Then
                Me.lbl_count.Text = CType(PROGRESS_INFO.Main_Counter_CURRENT, String) & "/" & CType(PROGRESS_INFO.Main_Counter_MAX, String)
                ' For example, table 3 of 12 gives 100 * 3 / 12 = 25.
                Me.UltraProgressBarMain.Value = CType((100 * PROGRESS_INFO.Main_Counter_CURRENT / PROGRESS_INFO.Main_Counter_MAX), Integer)
            Else
                Me.lbl_count.Text = ""
                Me.UltraProgressBarMain.Value = 0
            End If
            Me.lbl_current.Refresh()
            Me.lbl_count.Refresh()
            Me.UltraProgressBarMain.Refresh()
        Catch ex As Exception
            mod_log_ErrorFileWrite("7120104" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub bw_main_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        ' Set before DialogResult, so the close that DialogResult triggers is not cancelled by
        ' FormClosing.
        FormCloseOK = True
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ReportCsvProgress(ByVal in_Name As String, ByVal in_Current As Integer, ByVal in_Max As Integer)
        ' On the direct call path bw_main_DoWork never runs, so it never sets
        ' WorkerReportsProgress. Returning here keeps ReportProgress from being called.
        If Is_BW_InBackground Then Exit Sub
        oRes.Main_NAME = in_Name
        oRes.Main_Counter_CURRENT = in_Current
        oRes.Main_Counter_MAX = in_Max
        Me.bw_main.ReportProgress(0, New cls_rest_PROGRESS_INFO(oRes))
    End Sub

    ''' <summary>
    ''' Izvozi sve tablice baze in_DBsettings u CSV datoteke privremene mape, pakira ih u
    ''' BAZA_ddMMyyyy_HHmmss.zip u mapi arhiva i brise privremenu mapu. Vraca punu putanju ZIP datoteke.
    ''' </summary>
    Public Function bw_main_DoWork_CSV_BACKREST_CSV_EXPORT(ByVal in_DBsettings As cls_settings_dbase) As Object
        ' One timestamp names both the temporary folder and the ZIP, so the two match.
        Dim var_Stamp As String = Now.ToString("ddMMyyyy_HHmmss")
        Dim var_BackupFolder As String = mod_backup_restore_csv_Get_BACKUP_FOLDER()
        ' Plain concatenation requires mod_backup_restore_csv_Get_BACKUP_FOLDER to return a path
        ' ending in a separator. The trailing backslash lets each table's file name be appended
        ' when its CSV is written.
        Dim var_TempFolder As String = var_BackupFolder & str_CONFIG_TEMP_SubFolder & "\" & in_DBsettings.DBase_DBASE_NAME & "_" & var_Stamp & "\"
        Dim var_ZipPath As String = var_BackupFolder & in_DBsettings.DBase_DBASE_NAME & "_" & var_Stamp & ".zip"

        ' The folder is created outside the Try, so if creation fails the Finally is never entered
        ' and the exception goes straight to the caller.
        modFile_DirectoryCreate(var_TempFolder)
        Try
            Dim objDB As New cls_db_DATABASE(in_DBsettings)
            Dim var_Tables As List(Of String) = mod_backup_restore_csv_Get_TABLE_LIST(in_DBsettings)

            ' An empty table list skips the loop and hands an empty temporary folder to the ZIP
            ' step.
            For i As Integer = 0 To var_Tables.Count - 1
                ' Progress is reported before the table is read and counted from 1, so the first
                ' of 12 tables shows 1/12.
                ReportCsvProgress(var_Tables(i), i + 1, var_Tables.Count)
                ' Naziv tablice dolazi iz kataloga baze, ne od korisnika.
                Dim dt As DataTable = objDB.DBase_Get_TABLE(var_Tables(i))
                mod_backup_restore_csv_WRITE_TABLE_CSV(dt, var_TempFolder & var_Tables(i) & ".csv")
            Next

            ' Counters of 0 and 0 show the ZIP name with an empty bar while compressing.
            ReportCsvProgress(Path.GetFileName(var_ZipPath), 0, 0)
            ' Removes a ZIP already stored under the same name, which can exist only when two runs
            ' start within the same second.
            modFile_FileDelete(var_ZipPath)
            mod_public_DotNetZIP_COMPRESS_DIRECTORY(var_TempFolder, var_ZipPath)
        Finally
            Try
                Directory.Delete(var_TempFolder, True)
            Catch ex As Exception
                mod_log_ErrorFileWrite("7120105" & vbNewLine & ex.ToString)
            End Try
        End Try

        ' Reached only when every step succeeded.
        Return var_ZipPath
    End Function

End Class
