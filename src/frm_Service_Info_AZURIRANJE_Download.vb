Imports System.ComponentModel
Imports System.Net

''' <summary>
''' Preuzimanje paketa nove verzije programa s web poslužitelja u mapu update (mod_version_update_START_DOWNLOAD).
''' Prikazuje se kao dijalog s napretkom ili, za BACKGROUND, radi skriveno dok program radi. Timer_Timeout prekida
''' preuzimanje koje minutu ne napreduje. Na kraju se zove mod_version_update_DONE_ALL s greškom, istekom ili prekidom.
''' </summary>
Public Class frm_Service_Info_AZURIRANJE_Download

    ''' <summary>
    ''' The caller sets this before the form starts. It decides whether Download_DONE closes the
    ''' dialog or deletes an incomplete file, and it is passed on to mod_version_update_DONE_ALL.
    ''' </summary>
    Public var_Enum_Info_VERSION_DOWNLOAD_TYPE As Enum_Info_VERSION_DOWNLOAD_TYPE
    ''' <summary>
    ''' A new WebClient is created on each Start_DOWNLOAD. WithEvents attaches the progress and
    ''' completion handlers to whichever instance is current.
    ''' </summary>
    Public WithEvents cur_WebClient As WebClient

    Private cur_Path_WEB As String
    Private cur_File_Path_LOCAL As String
    Private cur_File_Name As String
    ''' <summary>
    ''' A timeout and a user cancel both arrive as Cancelled in DownloadFileCompleted. This flag is
    ''' how the two are told apart.
    ''' </summary>
    Private is_Timeout As Boolean = False
    ''' <summary>
    ''' FormClosing refuses to close while this is False. Only Download_DONE in dialog mode sets it
    ''' to True.
    ''' </summary>
    Private FormCloseOK As Boolean = False

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
        Catch ex As Exception
            mod_log_ErrorFileWrite("5606000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_file)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_progress)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_PROGRESSBAR(UltraProgressBarMain)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
        Catch ex As Exception
            mod_log_ErrorFileWrite("5606001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' in_Tipka_STOP: prikazuje se tipka za prekid preuzimanja.
    ''' </summary>
    Public Sub SetData(ByVal in_Path_WEB As String, ByVal in_File_Path_LOCAL As String, ByVal in_File_Name As String, ByVal in_Tipka_STOP As Boolean)
        ' This must run before the form is shown, because Shown starts the download from these
        ' paths at once.
        cur_Path_WEB = in_Path_WEB
        cur_File_Path_LOCAL = in_File_Path_LOCAL
        cur_File_Name = in_File_Name
        lbl_file.Text = in_File_Name
        UltraButton_Cancel.Visible = in_Tipka_STOP
        lab_F_options.Visible = in_Tipka_STOP
    End Sub

    Private Sub frm_Service_Info_AZURIRANJE_Download_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' The timeout timer is started together with the download. Progress events restart it,
            ' and a Tick cancels the transfer.
            Timer_Timeout.Enabled = True
            Start_DOWNLOAD()
        Catch ex As Exception
            mod_log_ErrorFileWrite("5606002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Start_DOWNLOAD()
        Try
            is_Timeout = False
            ' The shared in-progress flag is raised before the async call and cleared only in
            ' Download_DONE, on every completion path.
            var_NEW_VERSION_DOWNLOAD_IN_PROGRESS = True
            cur_WebClient = New WebClient
            ' DownloadFileAsync returns immediately, and the result arrives in
            ' DownloadFileCompleted. An error thrown before the transfer starts, such as an
            ' invalid URI, goes straight to Download_DONE with its message.
            cur_WebClient.DownloadFileAsync(New Uri(cur_Path_WEB), cur_File_Path_LOCAL)
        Catch ex As Exception
            Download_DONE(ex.Message, False)
        End Try
    End Sub

    Private Sub cur_WebClient_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles cur_WebClient.DownloadProgressChanged
        Try
            ' The percentage is clamped to the progress bar's 0 to 100 range. Byte counts are
            ' shown in whole kilobytes by integer division, so 1536000 bytes shows as 1500 kB.
            UltraProgressBarMain.Value = Math.Max(0, Math.Min(100, e.ProgressPercentage))
            lbl_progress.Text = (e.BytesReceived \ 1024).ToString & " / " & (e.TotalBytesToReceive \ 1024).ToString & " kB"
            ' Rok teče od zadnjeg napretka.
            If Timer_Timeout.Enabled Then
                ' Stopping and starting the timer restarts its countdown, so the timeout measures
                ' time since the last progress rather than total download time.
                Timer_Timeout.Stop()
                Timer_Timeout.Start()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5606003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Timer_Timeout_Tick(sender As Object, e As EventArgs) Handles Timer_Timeout.Tick
        Try
            ' The timer disables itself so it fires only once. is_Timeout is set before
            ' CancelAsync so the completion handler sees it.
            Timer_Timeout.Enabled = False
            is_Timeout = True
            If cur_WebClient IsNot Nothing AndAlso cur_WebClient.IsBusy Then cur_WebClient.CancelAsync()
        Catch ex As Exception
            mod_log_ErrorFileWrite("5606004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub cur_WebClient_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles cur_WebClient.DownloadFileCompleted
        ' After a timeout, in_Canceled is False and is_Timeout is True. After a user cancel,
        ' in_Canceled is True. A normal finish passes an empty message and False.
        If e.Cancelled Then
            Download_DONE("", Not is_Timeout)
        ElseIf e.Error IsNot Nothing Then
            Download_DONE(e.Error.Message, False)
        Else
            Download_DONE("", False)
        End If
    End Sub

    Private Sub Download_DONE(ByVal in_ErrMess As String, ByVal in_Canceled As Boolean)
        Try
            Timer_Timeout.Enabled = False
            var_NEW_VERSION_DOWNLOAD_IN_PROGRESS = False
            ' Success requires all three: no error text, no timeout and no cancel.
            Dim is_OK As Boolean = (in_ErrMess = "" And Not is_Timeout And Not in_Canceled)

            If var_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.BACKGROUND Then
                ' Nedovršeni paket ne smije ostati u mapi update (vidi mod_version_update_IS_NEW_VERSION_DOWNLOADED).
                If Not is_OK Then modFile_DeleteFile(cur_File_Path_LOCAL)
            Else
                ' FormCloseOK is set before DialogResult, so the FormClosing handler lets the
                ' dialog close.
                FormCloseOK = True
                Me.DialogResult = If(is_OK, DialogResult.OK, DialogResult.Cancel)
            End If

            ' This is called in both modes, after the file or dialog handling above, with the
            ' error text and the reason the download stopped.
            mod_version_update_DONE_ALL(var_Enum_Info_VERSION_DOWNLOAD_TYPE, in_ErrMess, is_Timeout, in_Canceled)
        Catch ex As Exception
            mod_log_ErrorFileWrite("5606005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub StartOption_PREKID()
        Try
            ' A user cancel is possible only when SetData made the cancel button visible.
            ' Otherwise Escape and the button do nothing.
            If UltraButton_Cancel.Visible AndAlso cur_WebClient IsNot Nothing AndAlso cur_WebClient.IsBusy Then cur_WebClient.CancelAsync()
        Catch ex As Exception
            mod_log_ErrorFileWrite("5606006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Info_AZURIRANJE_Download_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then StartOption_PREKID()
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        StartOption_PREKID()
    End Sub

    Private Sub frm_Service_Info_AZURIRANJE_Download_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Dijalog se zatvara tek kad preuzimanje završi.
        If Not FormCloseOK Then e.Cancel = True
    End Sub

End Class
