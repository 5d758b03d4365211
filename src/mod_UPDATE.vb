''' <summary>
''' Downloads the update package into an "update" folder under app_directory, then acts on how the
''' download ended, and parses version text to decide whether the program is up to date.
''' mod_version_update_START_DOWNLOAD opens a download form. In background mode the form is not
''' shown and the call returns at once. In any other mode the form is modal, and any running
''' background download is first torn down. mod_version_update_DONE_ALL takes the outcome as an
''' error message and timeout and cancel flags. It either records success and ends or resumes, or
''' deletes the partial package and reports the failure. The form references and the in-progress
''' flag are shared module state.
''' </summary>
Module mod_UPDATE

    ''' <summary>
    ''' Its Get_Version_String text is compared exactly with the available version read from the
    ''' description text.
    ''' </summary>
    Public varConfig_Version_PROGRAM As cls_ser_VERSION_Info = New cls_ser_VERSION_Info(5, 3, 1)
    Public varConfig_Version_DATABASE As cls_ser_VERSION_Info

    Public str_CONFIG_FILE_NAME_Errors As String = "log\bcerr_v_5_3_1.txt"

    Public str_Version_PACKAGE_NAME As String = "BluePOS_Web_MAL.zip"
    Public str_Version_PACKAGE_SUBFOLDER_NAME As String = "update"
    ''' <summary>
    ''' Built once when the module initialises, so changing str_Version_PACKAGE_NAME later does not
    ''' change this URL.
    ''' </summary>
    Public str_Version_WebPath_PACKAGE_NAME As String = "https://version.example/" + str_Version_PACKAGE_NAME
    Public str_Version_WebPath_DESCRIPTION_TXT As String = "https://version.example/bpos_version_MAL_readme.txt"

    ''' <summary>
    ''' Reset to False whenever a background download is torn down to make way for a foreground one,
    ''' even when that teardown throws.
    ''' </summary>
    Public var_NEW_VERSION_DOWNLOAD_IN_PROGRESS As Boolean = False

    ''' <summary>
    ''' Each reference is set back to Nothing after its form is disposed, and the Nothing check
    ''' before cancelling a background download relies on that.
    ''' </summary>
    Public Frm_Download_NORMAL As frm_Service_Info_AZURIRANJE_Download
    Public Frm_Download_BACKGROUND As frm_Service_Info_AZURIRANJE_Download

    ''' <summary>
    ''' Only one local path is used for both modes, so a foreground download overwrites the same
    ''' file a background one was writing.
    ''' </summary>
    Public Sub mod_version_update_START_DOWNLOAD(ByVal in_Enum_Info_VERSION_DOWNLOAD_TYPE As Enum_Info_VERSION_DOWNLOAD_TYPE)

        Dim cur_Path_WEB As String = str_Version_WebPath_PACKAGE_NAME
        Dim cur_File_Name As String = str_Version_PACKAGE_NAME
        Dim cur_File_Path_LOCAL As String = app_directory + "\" + str_Version_PACKAGE_SUBFOLDER_NAME + "\" + str_Version_PACKAGE_NAME
        ' Round-trips through text: CStr(False) gives "False", and CBool("False") turns it back to
        ' False for SetData.
        Dim in_Tipka_STOP As String = CStr(False)

        ' Creates the target folder before any download tries to write into it.
        modFile_DirectoryCreate(app_directory + "\" + str_Version_PACKAGE_SUBFOLDER_NAME)

        ' Background mode enables the form's timeout timer and starts the download without showing
        ' the form. The reference is kept so a later foreground call can cancel it.
        If in_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.BACKGROUND Then

            Frm_Download_BACKGROUND = New frm_Service_Info_AZURIRANJE_Download
            Frm_Download_BACKGROUND.var_Enum_Info_VERSION_DOWNLOAD_TYPE = in_Enum_Info_VERSION_DOWNLOAD_TYPE
            Frm_Download_BACKGROUND.SetData(cur_Path_WEB, cur_File_Path_LOCAL, cur_File_Name, CBool(in_Tipka_STOP))
            Frm_Download_BACKGROUND.Timer_Timeout.Enabled = True
            Frm_Download_BACKGROUND.Start_DOWNLOAD()

        Else

            ' The Try makes sure a failure while tearing down the background download never stops
            ' the foreground download below from starting.
            Try
                'pretpostavljam da se prekida vec pokrenut Download (background)
                If Not (Frm_Download_BACKGROUND Is Nothing) Then

                    ' A busy client is cancelled and its partial package deleted. An idle client
                    ' is only disposed.
                    If Frm_Download_BACKGROUND.cur_WebClient.IsBusy Then
                        Frm_Download_BACKGROUND.cur_WebClient.CancelAsync()

                        Dim cur_TMP_File_Path_LOCAL As String = app_directory + "\" + str_Version_PACKAGE_SUBFOLDER_NAME + "\" + str_Version_PACKAGE_NAME
                        Dim is_File_Exists As Boolean = modFile_FileExist(cur_TMP_File_Path_LOCAL)
                        If is_File_Exists Then
                            modFile_FileDelete(cur_TMP_File_Path_LOCAL)
                        End If

                    Else
                        Frm_Download_BACKGROUND.cur_WebClient.Dispose()

                    End If

                    Frm_Download_BACKGROUND.Dispose()
                    Frm_Download_BACKGROUND = Nothing
                    var_NEW_VERSION_DOWNLOAD_IN_PROGRESS = False
                End If
            Catch ex As Exception
                var_NEW_VERSION_DOWNLOAD_IN_PROGRESS = False
            End Try

            ' ShowDialog blocks until the download form closes, and only then are the form
            ' disposed and its reference cleared.
            Frm_Download_NORMAL = New frm_Service_Info_AZURIRANJE_Download
            Frm_Download_NORMAL.var_Enum_Info_VERSION_DOWNLOAD_TYPE = in_Enum_Info_VERSION_DOWNLOAD_TYPE
            Frm_Download_NORMAL.SetData(cur_Path_WEB, cur_File_Path_LOCAL, cur_File_Name, CBool(in_Tipka_STOP))
            Frm_Download_NORMAL.ShowDialog()
            Frm_Download_NORMAL.Dispose()
            Frm_Download_NORMAL = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Handles the outcome in a fixed order: success, then error message, then timeout, then
    ''' cancel. Background downloads reach only the success branch. Every failure branch deletes the
    ''' package, shows a message, and then ends the process for OBAVEZNO or returns for any other
    ''' type, so at most one failure message appears.
    ''' </summary>
    Public Sub mod_version_update_DONE_ALL(ByVal in_Enum_Info_VERSION_DOWNLOAD_TYPE As Enum_Info_VERSION_DOWNLOAD_TYPE, ByVal in_ErrMess As String, ByVal in_Timeout As Boolean, ByVal in_Canceled As Boolean)

        If in_ErrMess = "" And in_Timeout = False And in_Canceled = False Then

            ' Clearing the pending-update index and date and saving them before the process ends
            ' stops the next start from treating the update as still pending.
            varConfig_MASTER.v_master_Index_UPDATE = -1
            varConfig_MASTER.v_master_Var_DATE_UPDATE = Nothing

            modFile_SaveObject_Serialized(varConfig_MASTER, app_directory + "\" + str_CONFIG_FILE_NAME_Master)

            ' A foreground success shows a message and then End terminates the whole application.
            ' A background success just re-enables the main form's update timer.
            If in_Enum_Info_VERSION_DOWNLOAD_TYPE <> Enum_Info_VERSION_DOWNLOAD_TYPE.BACKGROUND Then

                Dim FRM1 As frm_Pub_MESSAGEBOX_TIMER_END
                FRM1 = New frm_Pub_MESSAGEBOX_TIMER_END(str_DownloadVersion_MsgBox_Download_Done, Enum_MessageBox.MSG_INFO, Enum_FormClosingAction.DIALOG_RESULT_OK)
                FRM1.ShowDialog()
                Application.DoEvents()

                End
            Else
                'only if in_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.BACKGROUND
                memfrm_frmMain.Timer_Update.Enabled = True
            End If

        End If

        ' Failures of a background download are not reported here, and its package is not deleted
        ' by this method.
        If in_Enum_Info_VERSION_DOWNLOAD_TYPE <> Enum_Info_VERSION_DOWNLOAD_TYPE.BACKGROUND Then

            If in_ErrMess <> "" Then

                ' Deleting the partial package keeps mod_version_update_IS_NEW_VERSION_DOWNLOADED
                ' from reporting a failed download as present.
                modFile_DeleteFile(app_directory + "\" + str_Version_PACKAGE_SUBFOLDER_NAME + "\" + str_Version_PACKAGE_NAME)

                Dim FRM1 As frm_Pub_MESSAGEBOX_TIMER_END
                FRM1 = New frm_Pub_MESSAGEBOX_TIMER_END(str_DownloadVersion_MsgBox_Download_Error + vbCrLf + in_ErrMess, Enum_MessageBox.MSG_ERROR, Enum_FormClosingAction.DIALOG_RESULT_OK)
                FRM1.ShowDialog()

                If in_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.OBAVEZNO Then
                    'only if in_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.OBAVEZNO
                    End
                Else
                    'only if in_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.NEOBAVEZNO
                    Exit Sub
                End If

            End If

            If in_Timeout = True Then

                modFile_DeleteFile(app_directory + "\" + str_Version_PACKAGE_SUBFOLDER_NAME + "\" + str_Version_PACKAGE_NAME)

                Dim FRM1 As frm_Pub_MESSAGEBOX_TIMER_END
                FRM1 = New frm_Pub_MESSAGEBOX_TIMER_END(str_DownloadVersion_MsgBox_Startup_Download_Timeout, Enum_MessageBox.MSG_ERROR, Enum_FormClosingAction.DIALOG_RESULT_OK)
                FRM1.ShowDialog()

                If in_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.OBAVEZNO Then
                    'only if in_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.OBAVEZNO
                    End
                Else
                    'only if in_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.NEOBAVEZNO
                    Exit Sub
                End If

            End If

            If in_Canceled = True Then

                modFile_DeleteFile(app_directory + "\" + str_Version_PACKAGE_SUBFOLDER_NAME + "\" + str_Version_PACKAGE_NAME)

                Dim FRM1 As frm_Pub_MESSAGEBOX_TIMER_END
                FRM1 = New frm_Pub_MESSAGEBOX_TIMER_END(str_DownloadVersion_MsgBox_Startup_Download_Canceled, Enum_MessageBox.MSG_ERROR, Enum_FormClosingAction.DIALOG_RESULT_OK)
                FRM1.ShowDialog()

                If in_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.OBAVEZNO Then
                    'only if in_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.OBAVEZNO
                    End
                Else
                    'only if in_Enum_Info_VERSION_DOWNLOAD_TYPE = Enum_Info_VERSION_DOWNLOAD_TYPE.NEOBAVEZNO
                    Exit Sub
                End If

            End If

        End If


    End Sub


#Region "New Version Folder"

    ''' <summary>
    ''' Expects a current entry, then "&lt;main_separator&gt;", then older entries joined by
    ''' "&lt;sub_separator&gt;". Each entry is a version, then "&lt;desc&gt;", then a description.
    ''' For example,
    ''' "5.3.2&lt;desc&gt;Fixes&lt;main_separator&gt;5.3.1&lt;desc&gt;A&lt;sub_separator&gt;5.3.0&lt;desc&gt;B"
    ''' gives current 5.3.2/Fixes and two old items. Empty segments are dropped. Missing parts throw
    ''' an index exception, and parts after the second main segment are ignored.
    ''' </summary>
    Public Function mod_version_update_Get_VERSION_FULL_From_TXT(ByVal in_Text As String) As cls_ser_VERSION_Full

        Dim result As cls_ser_VERSION_Full = New cls_ser_VERSION_Full()
        Dim var_split_1 As String() = New String() {"<main_separator>"}
        Dim var_split_2 As String() = New String() {"<sub_separator>"}
        Dim var_split_3 As String() = New String() {"<desc>"}

        Dim splits_1 As String() = in_Text.Split(var_split_1, StringSplitOptions.RemoveEmptyEntries)

        Dim stack_1_current As String = splits_1(0).Trim
        Dim stack_2_old As String = splits_1(1).Trim

        Dim splits_current As String() = stack_1_current.Split(var_split_3, StringSplitOptions.RemoveEmptyEntries)
        result.ObjVersion_CURRENT.Version = splits_current(0).Trim
        result.ObjVersion_CURRENT.Description = splits_current(1).Trim

        Dim splits_2 As String() = stack_2_old.Split(var_split_2, StringSplitOptions.RemoveEmptyEntries)
        Dim tmp_Obj As cls_ser_VERSION_Item
        Dim trimmed As String()
        For Each el As String In splits_2
            tmp_Obj = New cls_ser_VERSION_Item
            trimmed = el.Split(var_split_3, StringSplitOptions.RemoveEmptyEntries)
            tmp_Obj.Version = trimmed(0).Trim
            tmp_Obj.Description = trimmed(1).Trim

            result.ObjVersion_List_OLD.Add(tmp_Obj)
        Next

        result.Version_PROGRAM = varConfig_Version_PROGRAM.Get_Version_String
        result.Version_AVAILABLE = result.ObjVersion_CURRENT.Version

        ' The versions must be identical strings to count as up to date. Any difference, including
        ' an older available version, yields "False".
        If result.Version_PROGRAM = result.Version_AVAILABLE Then
            result.Version_UP_TO_DATE = CStr(True)
        Else
            result.Version_UP_TO_DATE = CStr(False)
        End If

        ' Called only after the current entry and the old list are filled, since both methods work
        ' from those objects.
        result.Fill_TXT_Version_CURRENT()
        result.Fill_TXT_Version_OLD()

        mod_version_update_Get_VERSION_FULL_From_TXT = result

    End Function


    ''' <summary>
    ''' Declared without an As clause, so it returns an Object holding the Boolean. The result only
    ''' checks that the package file exists at the download path, not that it is complete.
    ''' </summary>
    Public Function mod_version_update_IS_NEW_VERSION_DOWNLOADED()

        Dim is_File_Exists As Boolean
        is_File_Exists = modFile_FileExist(app_directory + "\" + str_Version_PACKAGE_SUBFOLDER_NAME + "\" + str_Version_PACKAGE_NAME)
        mod_version_update_IS_NEW_VERSION_DOWNLOADED = is_File_Exists

    End Function

#End Region

End Module

''' <summary>
''' Serializable, so both public string fields are written along with any object graph that contains
''' an instance.
''' </summary>
<Serializable()>
Public Class cls_settings_ext_sust_go_crypto
    Public v_Korisnicko_Ime As String
    Public v_Lozinka As String
End Class

''' <summary>
''' Serializable with one public string field, so it is written along with any object graph that
''' contains it.
''' </summary>
<Serializable()>
Public Class cls_settings_ext_sust_solvevo
    Public v_Lozinka As String
End Class
