Imports System.IO
Module mod_LOG_ERRORS

    ''' <summary>
    ''' Failures are swallowed, so a logging error never reaches the caller.
    ''' </summary>
    Public Sub mod_log_ErrorFileWrite(ByVal message As String)
        Dim _write As StreamWriter = Nothing
        Try

            Dim INFO_HEADER_IT = vbCrLf & "****************************************************   " & CStr(Now()) & vbCrLf
            Dim INFO_MESSAGE = message & vbCrLf & vbCrLf
            Dim LOG_DATA = INFO_HEADER_IT & INFO_MESSAGE

            ' Append creates the file when missing; ReadWrite sharing lets other open handles on
            ' the log coexist.
            Dim file_stream As New FileStream(app_directory & "\" & str_CONFIG_FILE_NAME_Errors, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
            _write = New StreamWriter(file_stream)
            _write.WriteLine(LOG_DATA)
            _write.Flush()
            _write.Close()
            file_stream.Close()

        Catch ex As Exception
            If _write IsNot Nothing Then
                _write.Close()
            End If
        End Try
    End Sub


End Module
