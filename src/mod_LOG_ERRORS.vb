' Appends a timestamped entry to the error log file in the application directory; each call opens
' the file, writes a header line and the message, then closes it.
Imports System.IO
Module mod_LOG_ERRORS
    Public Enum eSifra : err973824000 = 973824000 : err973824001 = 973824001 : err973824002 = 973824002 : err973824003 = 973824003 : err973824004 = 973824004 : err973824005 = 973824005 : err973824006 = 973824006 : err973824007 = 973824007 : err973824008 = 973824008 : err973824009 = 973824009 : err973824010 = 973824010 : err973824011 = 973824011 : err973824012 = 973824012 : err973824013 = 973824013 : err973824014 = 973824014 : err973824015 = 973824015 : End Enum ' šifre zapisa grešaka (frm_Osnovno_NACINI_PLACANJA_List)

    Public Sub mod_log_ErrorFileWrite(ByVal message As String)
        Dim _write As StreamWriter = Nothing
        Try

            Dim INFO_HEADER_IT = vbCrLf & "****************************************************   " & CStr(Now()) & vbCrLf
            Dim INFO_MESSAGE = message & vbCrLf & vbCrLf
            Dim LOG_DATA = INFO_HEADER_IT & INFO_MESSAGE

            ' Append mode creates a missing file and writes at its end; ReadWrite sharing lets
            ' other handles keep the file open at the same time.
            Dim file_stream As New FileStream(app_directory & "\" & str_CONFIG_FILE_NAME_Errors, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
            _write = New StreamWriter(file_stream)
            _write.WriteLine(LOG_DATA)
            _write.Flush()
            _write.Close()
            file_stream.Close()

        Catch ex As Exception
            ' Failures while logging are swallowed so the caller carries on; only the writer is
            ' closed here, and only if it was created.
            If _write IsNot Nothing Then
                _write.Close()
            End If
        End Try
    End Sub


End Module
