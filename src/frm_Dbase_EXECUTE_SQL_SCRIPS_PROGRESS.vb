''' <summary>
''' Izvodi listu SQL blokova (skripte kreiranja, ažuriranja ili otvaranja godine, razdvojene po GO) nad
''' zadanom bazom, jedan po jedan, u pozadinskom procesu uz prikaz napretka. Prvi blok koji javi grešku
''' prekida izvođenje: forma se zatvara s DialogResult Abort, a Error_Description_Full opisuje grešku.
''' Kad prođu svi blokovi, DialogResult je OK.
''' </summary>
Public Class frm_Dbase_EXECUTE_SQL_SCRIPS_PROGRESS

    ''' <summary>
    ''' This flag gates FormClosing. It stays False while the worker runs, so every close attempt is
    ''' cancelled until RunWorkerCompleted sets it.
    ''' </summary>
    Dim FormCloseOK As Boolean = False

    Private cur_DBsettings As cls_settings_dbase
    Private cur_SQL_List As List(Of String)

    ''' <summary>
    ''' Prazno dok nema greške; inače broj bloka, poruka SQL servera i početak bloka koji nije prošao.
    ''' </summary>
    Public Error_Description_Full As String = ""

    Public Sub New(ByVal In_DBsettings As cls_settings_dbase, ByVal In_SQL_List As List(Of String), ByVal Message As String)
        Try
            InitializeComponent()

            cur_DBsettings = In_DBsettings
            cur_SQL_List = In_SQL_List

            Display_GUI()

            Me.Text = In_DBsettings.DBase_DBASE_NAME
            Me.lbl_main.Text = Message
            Me.lbl_current.Text = ""
            Me.lbl_count.Text = ""
            Me.UltraProgressBarMain.Minimum = 0
            ' Math.Max keeps the maximum at 1 or more, so an empty list still gives a valid range.
            ' With 0 blocks the loop is skipped and the form returns OK.
            Me.UltraProgressBarMain.Maximum = Math.Max(In_SQL_List.Count, 1)
            Me.UltraProgressBarMain.Value = 0
        Catch ex As Exception
            mod_log_ErrorFileWrite("3200133002000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_current)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_count)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_PROGRESSBAR(Me.UltraProgressBarMain)
        Catch ex As Exception
            mod_log_ErrorFileWrite("3200133002001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_EXECUTE_SQL_SCRIPS_PROGRESS_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Refresh()
            ' The form is painted before the worker starts, so the message and the empty progress
            ' bar appear immediately.
            Application.DoEvents()

            bw_main.RunWorkerAsync()
        Catch ex As Exception
            mod_log_ErrorFileWrite("3200133002002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_EXECUTE_SQL_SCRIPS_PROGRESS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Zatvaranje nije dopušteno dok skripte rade.
        If FormCloseOK = False Then e.Cancel = True
    End Sub

    Private Sub bw_main_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        ' The index is declared outside the Try so the Catch still knows which block failed.
        Dim i As Integer = 0
        Dim DBObj As New cls_db_DATABASE(cur_DBsettings)
        Try
            For i = 0 To cur_SQL_List.Count - 1
                ' Progress is reported before each block runs, so the count shows how many blocks
                ' have already finished. The report after the loop shows the total.
                bw_main.ReportProgress(i)
                DBObj.DBase_EXECUTE_SQL_SCRIPT(cur_SQL_List(i))
            Next
            bw_main.ReportProgress(cur_SQL_List.Count)
        Catch ex As Exception
            ' Execution stops at the failing block, and later blocks never run. For example, a
            ' failure in the third block gives i = 2 and "SQL blok 3/N". A block longer than 500
            ' characters is cut to its first 500 characters followed by " ...".
            Dim str_BLOK As String = cur_SQL_List(i)
            If str_BLOK.Length > 500 Then str_BLOK = str_BLOK.Substring(0, 500) & " ..."
            Error_Description_Full = cur_DBsettings.DBase_DBASE_NAME & " - SQL blok " & (i + 1).ToString & "/" & cur_SQL_List.Count.ToString & ": " & ex.Message & vbCrLf & vbCrLf & str_BLOK
            mod_log_ErrorFileWrite("3200133002003" & vbNewLine & Error_Description_Full)
        End Try
    End Sub

    Private Sub bw_main_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bw_main.ProgressChanged
        Try
            ' ProgressPercentage carries a block count, not a percentage. Math.Min keeps the value
            ' within the bar's maximum.
            Me.UltraProgressBarMain.Value = Math.Min(e.ProgressPercentage, Me.UltraProgressBarMain.Maximum)
            Me.lbl_count.Text = e.ProgressPercentage.ToString & "/" & cur_SQL_List.Count.ToString
            Me.lbl_current.Text = cur_DBsettings.DBase_DBASE_NAME
        Catch ex As Exception
            mod_log_ErrorFileWrite("3200133002004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub bw_main_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        ' FormCloseOK must be set before DialogResult. Setting DialogResult starts a close, and
        ' FormClosing would otherwise cancel it.
        FormCloseOK = True
        ' Only the worker's Catch fills Error_Description_Full, so an empty value here means every
        ' block ran.
        If Error_Description_Full = "" Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.Abort
        End If
    End Sub

End Class
