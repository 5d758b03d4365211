' Manages a log_tmp folder under app_directory. Initialisation creates the folder and empties it
' while keeping the folder itself, using a recursive delete. Callers can then get a fresh
' subfolder named after the current time. Only the creation of the time-named folder lets
' exceptions propagate.
Imports System.IO

Module mod_LOG_TEMP_FOLDER


    ''' <summary>
    ''' Ends with a backslash so subfolder names can be appended directly.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_TempFolder As String = "log_tmp\"

    Public Sub mod_filesystem_temp_folder_INIT_TEMP_FOLDER()

        Try

            If Directory.Exists(app_directory & "\" & str_CONFIG_FILE_NAME_TempFolder) = False Then
                Directory.CreateDirectory(app_directory & "\" & str_CONFIG_FILE_NAME_TempFolder)
            End If

            'brisat sta ima u svim child direktorijima
            mod_filesystem_temp_folder_DELETE_ALL_INSIDE_DIRECTORY(app_directory & "\" & str_CONFIG_FILE_NAME_TempFolder, False)

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Any failure, such as a locked file, silently stops the remaining deletions.
    ''' </summary>
    Public Sub mod_filesystem_temp_folder_DELETE_ALL_INSIDE_DIRECTORY(ByVal in_Path As String, ByVal in_delete_Parent As Boolean)

        Try

            If Directory.Exists(in_Path) = False Then
                Exit Sub
            End If

            Dim dir As New DirectoryInfo(in_Path)

            Dim fil As FileInfo() = dir.GetFiles()
            For Each fi As FileInfo In fil
                fi.Delete()
            Next fi

            ' Children are called with True, so each one is emptied before it is removed itself.
            For Each di As DirectoryInfo In dir.GetDirectories()
                mod_filesystem_temp_folder_DELETE_ALL_INSIDE_DIRECTORY(di.FullName, True)
            Next di

            If in_delete_Parent = True Then
                dir.Delete()
            End If

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Unlike the subs above, errors here are not caught. Date parts are zero-padded, and two
    ''' calls in the same second return the same folder.
    ''' </summary>
    Public Function mod_filesystem_temp_folder_CREATE_CURRENT_TEMP_DIRECTORY() As String

        Dim str_current_dir_name As String = ""

        Dim dt_now As DateTime = Now

        ' Together these build a sortable yyyyMMddHHmmss name.
        str_current_dir_name += dt_now.Year.ToString("0000")
        str_current_dir_name += dt_now.Month.ToString("00")
        str_current_dir_name += dt_now.Day.ToString("00")
        str_current_dir_name += dt_now.Hour.ToString("00")
        str_current_dir_name += dt_now.Minute.ToString("00")
        str_current_dir_name += dt_now.Second.ToString("00")

        Dim return_full_path As String = ""

        return_full_path = app_directory & "\" & str_CONFIG_FILE_NAME_TempFolder & str_current_dir_name & "\"

        'radi newdir
        Directory.CreateDirectory(return_full_path)

        ' The trailing backslash lets callers append file names directly.
        Return return_full_path

    End Function


End Module
