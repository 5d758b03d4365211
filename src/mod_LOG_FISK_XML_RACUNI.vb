' Saves the fiscalization request and response XML of a receipt to disk, but only when
' varConfig_FISKALIZACIJA_SAVE_XML is enabled. Files go under the application directory in the log
' folder, then a year folder, then a yyyyMMdd folder taken from the receipt's Nadnevak_Dan. They
' are named from Get_racun_FileName with _REQ.xml and _RES.xml suffixes. Any failure is logged and
' not rethrown, so fiscalization carries on.
Imports BluePOSM.mod_GLOBALS
Imports BluePOSM.mod_LOG_ERRORS
Imports BluePOSM.mod_CONFIGURATION

Public Module mod_LOG_FISK_XML_RACUNI

    Public str_CONFIG_FILE_NAME_Fisk_RN_Log As String = "\log_fisk_rn\"

    Public Sub mod_log_fiskalizacija_xml_racuni_SAVE_REQUEST_RESPONSE(inRacun As cls_main_RACUN)
        Try

            If (varConfig_RAD_RACUNI.varConfig_FISKALIZACIJA_SAVE_XML = True) Then

                Dim FILE_Folder_1st_out_str As String = app_directory & str_CONFIG_FILE_NAME_Fisk_RN_Log
                Dim FILE_Folder_2st_out_str As String = FILE_Folder_1st_out_str & "\" & inRacun.Nadnevak_Dan.Year.ToString & "\"
                Dim FILE_Folder_3st_out_str As String = FILE_Folder_2st_out_str & "\" & inRacun.Nadnevak_Dan.ToString("yyyyMMdd") & "\"

                ' CreateDirectory builds every missing level in one call, so the log, year and day
                ' folders all appear together.
                If (System.IO.Directory.Exists(FILE_Folder_3st_out_str) = False) Then
                    System.IO.Directory.CreateDirectory(FILE_Folder_3st_out_str)
                End If

                Dim fileResuest As String = inRacun.Get_racun_FileName() & "_REQ.xml"
                Dim fileResponseName As String = inRacun.Get_racun_FileName() & "_RES.xml"

                Dim FileRequest As String = FILE_Folder_3st_out_str & fileResuest
                Dim FileResponse As String = FILE_Folder_3st_out_str & fileResponseName

                ' Each document is written only if present and independently of the other, so a
                ' missing response still leaves the request saved.
                If inRacun.XML_zahtjev IsNot Nothing Then
                    inRacun.XML_zahtjev.Save(FileRequest)
                End If

                If inRacun.XML_result IsNot Nothing Then
                    inRacun.XML_result.Save(FileResponse)
                End If

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("105400555000" & vbNewLine & ex.ToString)
        End Try

    End Sub

End Module
