' Manages task files kept in a folder under app_directory; each file has five positional "key =
' value" descriptor lines, a "<body>" marker and a body holding an SQL script or a fiscal setting.
' mod_task_Get_TASK_ALL parses every file into a cls_ser_TASK_List through
' mod_task_Get_TASK_SINGLE. mod_tasks_PROVJERA_ZADATAKA shows the tasks that list selects for the
' current time in an execution dialog. mod_tasks_Execute_TASK_MAIN runs one task by its type,
' marks it finished with the current time and writes it back in the same layout.
Imports System
Imports System.IO

Module mod_TASK

    Public Sub mod_tasks_PROVJERA_ZADATAKA()

        Try
            Dim varServer_TasksObject As cls_ser_TASK_List = mod_task_Get_TASK_ALL()
            Dim varsvi_svi_For_Execute As List(Of cls_ser_TASK_Item) = varServer_TasksObject.Get_Tasks_For_Execute(Now)

            If varsvi_svi_For_Execute.Count <> 0 Then
                Dim frmTasks As New frm_Service_Pod_Dod_AUTO_TASK_Execute
                frmTasks.SetData(varsvi_svi_For_Execute)
                frmTasks.ShowDialog()

                ' Any dialog result other than OK ends the whole application through End. With OK,
                ' an empty Var_Error gives the success message and anything else gives the error
                ' message.
                If frmTasks.DialogResult = Windows.Forms.DialogResult.OK Then
                    If frmTasks.Var_Error = "" Then
                        Dim frmMsg As New frm_Pub_MESSAGEBOX(str_frmTaskExecution_MsgBox_DONE_OK, Enum_MessageBox.MSG_INFO)
                        frmMsg.ShowDialog()
                    Else
                        Dim frmMsg As New frm_Pub_MESSAGEBOX(str_frmTaskExecution_MsgBox_DONE_ERROR, Enum_MessageBox.MSG_ERROR)
                        frmMsg.ShowDialog()
                    End If
                Else
                    End
                End If
            End If

        Catch ex As Exception
            ' Errors while loading, including a missing tasks folder, are shown and logged but not
            ' rethrown, so the caller carries on.
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("450700700" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Function mod_task_Get_TASK_ALL() As cls_ser_TASK_List
        Dim fileArray() As String
        Dim folderLocation As String = app_directory & "\" & str_CONFIG_FILE_NAME_Tasks

        ' Directory.GetFiles throws if the folder does not exist. Its order is not guaranteed, and
        ' that order decides the IDs assigned below.
        fileArray = Directory.GetFiles(folderLocation)


        Dim varTask_List As New cls_ser_TASK_List
        Dim item As cls_ser_TASK_Item
        Dim varID As Integer = 0
        Dim varFileInfo As FileInfo

        For Each file_iterator In fileArray
            ' Any path containing "readme.txt" anywhere is skipped, case-sensitively, and skipped
            ' files take no ID, so IDs run 1, 2, 3 over the task files only.
            If Not file_iterator.Contains("readme.txt") Then
                varID = varID + 1
                varFileInfo = New FileInfo(file_iterator)
                ' A file that fails to parse still yields an item, flagged as not OK, so every
                ' non-readme file appears in the list.
                item = mod_task_Get_TASK_SINGLE(varFileInfo)
                item.ID = varID
                varTask_List.List_Tasks.Add(item)
            End If
        Next

        varTask_List.Fill_DTable()

        mod_task_Get_TASK_ALL = varTask_List
    End Function

    Public Function mod_task_Get_TASK_SINGLE(ByVal in_FileInfo As FileInfo) As cls_ser_TASK_Item
        Dim item As New cls_ser_TASK_Item

        Try
            Dim FullText As String = ""
            Using varSR As StreamReader = in_FileInfo.OpenText()

                While (Not varSR.EndOfStream)
                    FullText += varSR.ReadLine & vbNewLine
                End While
            End Using

            item.main_full_file_name = in_FileInfo.Name
            item.main_full_file_path = in_FileInfo.FullName
            item.main_full_txt_body = FullText

            '********************************************************
            Dim Separator() As String = {"<body>"}
            ' RemoveEmptyEntries plus the use of indexes 0 and 1 mean that a file without
            ' "<body>", or with nothing after it, throws IndexOutOfRange and lands in the Catch,
            ' where name, path and full text are already set on the item. A second "<body>" would
            ' end the body at that point.
            Dim vArray() As String = FullText.Split(Separator, StringSplitOptions.RemoveEmptyEntries)
            Dim varDeskriptors As String = vArray(0).Trim()
            Dim varBodyText As String = vArray(1).Trim()
            ' As in the custom config reader, vbCrLf is used as one character, so lines split on
            ' the carriage return and the Trim calls below remove the leading line feed.
            Dim vArrayDesk As String() = varDeskriptors.Split(vbCrLf)

            ' Descriptors are read by position, not by key: first name, then type, planned time,
            ' execution time and finished. The key before "=" is ignored, so "Task_Name = Reindex"
            ' gives "Reindex", and a line without "=" throws.
            Dim varDesk1 As String = vArrayDesk(0).Trim().Split("=")(1).Trim()
            Dim varDesk2 As String = vArrayDesk(1).Trim().Split("=")(1).Trim()
            Dim varDesk3 As String = vArrayDesk(2).Trim().Split("=")(1).Trim()
            Dim varDesk4 As String = vArrayDesk(3).Trim().Split("=")(1).Trim()
            Dim varDesk5 As String = vArrayDesk(4).Trim().Split("=")(1).Trim()

            Dim varBODY_Text_TXT As String = varBodyText.Trim()
            '********************************************************

            item.v_Name = varDesk1
            item.v_Type = varDesk2
            item.v_Planned_Time = mod_convert_data_STRING_To_DATE(varDesk3)
            item.v_Execution_Time = mod_convert_data_STRING_To_DATE(varDesk4)
            item.v_Finished = mod_convert_data_STRING_To_BOOLEAN(varDesk5)
            item.v_SQL_script = varBODY_Text_TXT

            item.p_Task_OK = item.Is_task_OK()
            item.p_Task_Error = ""

            mod_task_Get_TASK_SINGLE = item
        Catch ex As Exception
            item.p_Task_OK = False
            item.p_Task_Error = ex.Message
            mod_task_Get_TASK_SINGLE = item
        End Try
    End Function

    ''' <summary>
    ''' Year 1 is the DateTime default, so unset times are written as empty values. The planned time
    ''' is written as a date only, the execution time with hours and minutes, and the five
    ''' descriptor lines come in the order Get_TASK_SINGLE reads them.
    ''' </summary>
    Public Function mod_task_Get_TXT_From_TASK(ByVal in_Task As cls_ser_TASK_Item) As String
        mod_task_Get_TXT_From_TASK = ""

        Dim varPTime As String = ""
        If Not in_Task.v_Planned_Time.Year = 1 Then
            varPTime = in_Task.v_Planned_Time.ToString("dd.MM.yyyy")
        Else
            varPTime = ""
        End If

        Dim varETime As String = ""
        If Not in_Task.v_Execution_Time.Year = 1 Then
            varETime = in_Task.v_Execution_Time.ToString("dd.MM.yyyy HH:mm")
        Else
            varETime = ""
        End If

        Dim varFin As String = ""
        If in_Task.v_Finished Then
            varFin = "True"
        Else
            varFin = "False"
        End If


        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & "Task_Name = " & in_Task.v_Name
        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & vbNewLine

        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & "Task_Type = " & in_Task.v_Type
        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & vbNewLine

        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & "Planned_Time = " & varPTime
        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & vbNewLine

        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & "Execution_Time = " & varETime
        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & vbNewLine

        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & "Finished = " & varFin
        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & vbNewLine
        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & vbNewLine
        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & "<body>"
        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & vbNewLine
        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & vbNewLine

        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & in_Task.v_SQL_script
        mod_task_Get_TXT_From_TASK = mod_task_Get_TXT_From_TASK & vbNewLine
    End Function
    ''' <summary>
    ''' FileMode.Create overwrites the task's own file in full. The inner Catch closes the writer
    ''' and rethrows, and the outer one shows and logs the error and rethrows again, so
    ''' Execute_TASK_MAIN returns its message.
    ''' </summary>
    Public Sub mod_task_Save_TASK_To_TXT_File(ByVal in_Task As cls_ser_TASK_Item)
        Dim item As New cls_ser_TASK_Item

        Try
            Dim varTXT As String = mod_task_Get_TXT_From_TASK(in_Task)

            Dim sw As StreamWriter = Nothing
            Try
                Dim fs As FileStream = New FileStream(in_Task.main_full_file_path, FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
                sw = New StreamWriter(fs)

                sw.WriteLine(varTXT)
                sw.Flush()
                sw.Close()
                fs.Close()
            Catch ex As Exception
                If sw IsNot Nothing Then
                    sw.Close()
                End If
                Throw
            End Try

        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("450700702" & vbNewLine & ex.ToString)
            Throw
        End Try

    End Sub

    Public Function mod_tasks_Execute_TASK_MAIN(ByVal inTask As cls_ser_TASK_Item) As String
        Try
            ' The type is compared upper-cased, and the fiscal body must match exactly once
            ' upper-cased, including the spacing around "=". A type or body matching no case runs
            ' nothing but is still marked finished and saved.
            Select Case inTask.v_Type.ToUpper()
                Case "SQL SKRIPTA"
                    mod_tasks_Execute_TASK_SQL_SCRIPT(inTask)
                Case "POSTAVKE FISKALIZACIJE"

                    Select Case inTask.v_SQL_script.ToUpper()
                        Case "U_SUSTAV_PDV_A = FALSE"
                            mod_tasks_Execute_TASK_FISKALIZACIJA_IZLAZ_IZ_PDV(inTask)
                        Case "U_SUSTAV_PDV_A = TRUE"
                            mod_tasks_Execute_TASK_FISKALIZACIJA_ULAZ_U_PDV(inTask)
                    End Select

            End Select

            inTask.v_Finished = True
            inTask.v_Execution_Time = Now

            mod_task_Save_TASK_To_TXT_File(inTask)

            ' An empty string means success; otherwise the exception message is returned after
            ' logging.
            mod_tasks_Execute_TASK_MAIN = ""
        Catch ex As Exception
            mod_log_ErrorFileWrite("450700703" & vbNewLine & ex.ToString)
            mod_tasks_Execute_TASK_MAIN = ex.Message
        End Try
    End Function

    Public Sub mod_tasks_Execute_TASK_SQL_SCRIPT(ByVal inTask As cls_ser_TASK_Item)
        ' The whole task body is passed as one script.
        var_DatabaseObject.DBase_EXECUTE_SQL_SCRIPT(inTask.v_SQL_script)
    End Sub

    Public Sub mod_tasks_Execute_TASK_FISKALIZACIJA_IZLAZ_IZ_PDV(ByVal inTask As cls_ser_TASK_Item)
        ' Changes the in-memory fiscal configuration and persists it at once by serialising it to
        ' its config file.
        varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = False
        modFile_SaveObject_Serialized(varConfig_FISKALIZACIJA, app_directory & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
    End Sub

    Public Sub mod_tasks_Execute_TASK_FISKALIZACIJA_ULAZ_U_PDV(ByVal inTask As cls_ser_TASK_Item)
        varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True
        modFile_SaveObject_Serialized(varConfig_FISKALIZACIJA, app_directory & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
    End Sub


End Module

''' <summary>
''' Public fields for touch-screen group and article display settings, marked Serializable and given
''' a parameterless constructor so instances can be serialised and restored.
''' </summary>
<Serializable()> Public Class cls_settings_touch_grupe_artikli
    Public varConfig_Touch_GRUPE_FONT_SIZE As Integer
    Public varConfig_Touch_GRUPE_FONT_NAME As String
    Public varConfig_Touch_GRUPE_USE_COLORS As Boolean
    Public varConfig_Touch_ARTIKLI_USE_DISPLAY_ICONS As Boolean
    Public varConfig_Touch_ARTIKLI_USE_DISPLAY_CIJENA As Boolean
    Public varConfig_Touch_ARTIKLI_USE_AUTO_KOLICINA As Boolean
    Public varConfig_Touch_ARTIKLI_USE_REDOSLIJED As Integer
    Public varConfig_Touch_ARTIKLI_USE_SIZE_INDEX As Boolean
    Public varConfig_Touch_ARTIKLI_USE_COLORS_INDEX As Integer

    Public Sub New()

    End Sub
End Class
