' Shows the master service state in a form and refreshes it on a timer. Each tick of
' TimerMaster_Period counts toward v_master_Timer_SubTotal, and on reaching it a BackgroundWorker
' calls mod_master_Get_Server_Response_MASTER off the UI thread. When the worker finishes, the
' completion handler calls mod_master_MASTER_OBJECT_READ and saves varConfig_MASTER to the master
' config file if its v_Add_Error is empty. It applies the ping and update actions when the read
' returns True. State is shared through module-level variables such as varConfig_MASTER,
' v_master_Result_Obj and the tick counter, and INIT_ALL resets the debug box and labels before
' drawing the current settings.
Imports System.ComponentModel

Public Class frm_Service_Info_MASTER
    ''' <summary>
    ''' These are milliseconds per tick, applied in INIT_ALL. The server call runs only every
    ''' v_master_Timer_SubTotal ticks, so with a total of 5 it fires about every five minutes.
    ''' </summary>
    Dim Timer_Interval As Integer = 60000   '60 sekundi

    Public Sub INIT_ALL()
        Try
            txt_master_debug.Clear()

            TimerMaster_Period.Interval = Timer_Interval
            ' The labels are emptied first because Display_MASTER_SETTINGS writes nothing when
            ' debug mode is off, which leaves them blank.
            Clear_all()
            Display_MASTER_SETTINGS()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub Display_DEBUG_TEXT(ByVal inText As String)
        Try
            ' Text is appended only in debug mode, and each line is prefixed with a timestamp.
            If v_master_DEBUG_ACTIVE = True Then
                txt_master_debug.AppendText(Now.ToString("dd.MM.yyyy HH:mm:ss") & "     " & inText & vbNewLine)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Clear_all()
        Try

            lbl_master_ping_info.Text = ""
            lbl_master_helena_info.Text = ""
            lbl_master_message_info.Text = ""
            lbl_master_placanje_info.Text = ""
            lbl_master_aktualna_verzija.Text = ""
            lbl_master_update_info.Text = ""
            lbl_master_licenca_info.Text = ""


        Catch ex As Exception
        End Try
    End Sub

    Public Sub Display_MASTER_SETTINGS()
        Try

            If v_master_DEBUG_ACTIVE = True Then

                lbl_master_ping_info.Text = mod_master_Get_Description_By_Index_PING_TYPES(varConfig_MASTER.v_master_Index_PING)
                lbl_master_helena_info.Text = mod_master_Get_Description_By_Index_HELENA_TYPES(varConfig_MASTER.v_master_Index_HELENA)
                lbl_master_message_info.Text = mod_master_Get_Description_By_Index_MESSAGE_TYPES(varConfig_MASTER.v_master_Index_MESSAGE)
                If varConfig_MASTER.v_master_Var_MESSAGE <> "" Then
                    lbl_master_message_info.Text &= "   " & varConfig_MASTER.v_master_Var_MESSAGE
                End If

                lbl_master_placanje_info.Text = mod_master_Get_Description_By_Index_DUGOVANJE_TYPES(varConfig_MASTER.v_master_Index_DUGOVANJE)
                ' Year 1 is the default Date value and stands for "not set" here, so the date is
                ' appended only when one was assigned.
                If varConfig_MASTER.v_master_Var_DATE_DUGOVANJE_EXPIRE.Year <> 1 Then
                    lbl_master_placanje_info.Text &= "    " & varConfig_MASTER.v_master_Var_DATE_DUGOVANJE_EXPIRE.ToString("dd.MM.yyyy")
                End If


                lbl_master_aktualna_verzija.Text = varConfig_MASTER.v_master_Var_ACTUAL_VERSION


                'NAKON PINGA
                If varConfig_MASTER.v_master_Var_CLIENT_PING_TIME.Year <> 1 Then
                    lbl_ping_time.Text = varConfig_MASTER.v_master_Var_CLIENT_PING_TIME.ToString("dd.MM.yyyy HH:mm")
                Else
                    lbl_ping_time.Text = ""
                End If

                lbl_master_update_info.Text = mod_master_Get_Description_By_Index_UPDATE_TYPES(varConfig_MASTER.v_master_Index_UPDATE)
                If varConfig_MASTER.v_master_Var_DATE_UPDATE.Year <> 1 Then
                    lbl_master_update_info.Text &= "    " & varConfig_MASTER.v_master_Var_DATE_UPDATE.ToString("dd.MM.yyyy")
                End If

                lbl_master_licenca_info.Text = mod_master_Get_Description_By_Index_LICENCA_ACTION_TYPE(varConfig_MASTER.v_master_Index_LICENCA)
                ' Only the end date is checked, and the start and end dates are then shown
                ' together on a second line.
                If varConfig_MASTER.v_master_Var_DATE_LIC_END.Year <> 1 Then
                    lbl_master_licenca_info.Text &= vbNewLine & varConfig_MASTER.v_master_Var_DATE_LIC_START.ToString("dd.MM.yyyy") & "-" & varConfig_MASTER.v_master_Var_DATE_LIC_END.ToString("dd.MM.yyyy")
                End If


            End If


        Catch ex As Exception
        End Try
    End Sub
    Private Sub btn_master_exit_Click(sender As Object, e As EventArgs) Handles btn_master_exit.Click
        Try
            ' Setting DialogResult closes a form shown modally and returns OK to its caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TimerMaster_Period_Tick(sender As Object, e As EventArgs) Handles TimerMaster_Period.Tick
        Try

            v_master_Timer_SubCounter += 1
            ' With a total of 3, the first two ticks raise the counter to 1 and 2 and log "DO
            ' NOTHING". The third tick reaches 3, starts the request and resets the counter to 0.
            If v_master_Timer_SubCounter >= v_master_Timer_SubTotal Then

                Display_DEBUG_TEXT("TIMER TICK  -  MASTER STARTED   Counter: " & v_master_Timer_SubCounter & "/" & v_master_Timer_SubTotal)

                ' The counter is reset even if the worker below is still busy, so that cycle is
                ' skipped and the next attempt waits another full SubTotal ticks.
                v_master_Timer_SubCounter = 0

                ' Assigning a new worker to the WithEvents field moves the DoWork and
                ' RunWorkerCompleted handlers onto it. A worker that is still busy is left to
                ' finish, so its reply is processed before a new request starts.
                If bw_master Is Nothing OrElse Not bw_master.IsBusy Then
                    bw_master = New System.ComponentModel.BackgroundWorker
                    bw_master.RunWorkerAsync()
                End If

            Else
                Display_DEBUG_TEXT("TIMER TICK  -  DO NOTHING   Counter: " & v_master_Timer_SubCounter & "/" & v_master_Timer_SubTotal)
            End If

        Catch ex As Exception

            ' Failures are logged with a fixed code and the full exception text, and the timer is
            ' not stopped.
            Call mod_log_ErrorFileWrite("42100670003" & vbNewLine & ex.ToString)

        End Try
    End Sub

    Public Sub bw_master_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw_master.DoWork

        Try

            ' This runs on a worker thread and touches no controls. When sending is off,
            ' v_master_Result_Obj keeps its value from the previous run, and the completion
            ' handler reports on that value.
            If v_master_SEND_PING_TO_SERVER = True Then
                v_master_Result_Obj = mod_master_Get_Server_Response_MASTER()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Public Sub bw_master_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_master.RunWorkerCompleted
        Try

            ' This runs back on the UI thread, so labels can be set directly. The returned flag
            ' decides whether the ping and update actions below are applied.
            Dim xResult As Boolean = mod_master_MASTER_OBJECT_READ()

            ' The form is drawn before the save and apply steps, so it shows the values just read
            ' even if a later step throws.
            Display_MASTER_SETTINGS()

            'AKO JE OPERACIJA SA SERVEROM BILA USPJESNA
            If varConfig_MASTER.v_Add_Error = "" Then
                'SNIMAMO FILE MASTER.INI
                Call modFile_SaveObject_Serialized(varConfig_MASTER, app_directory & "\" & str_CONFIG_FILE_NAME_Master)
            End If

            If xResult = True Then
                'APPLY PING
                Call mod_master_MASTER_OBJECT_APPLY_PING()
                Call mod_master_MASTER_OBJECT_APPLY_UPDATE(Enum_Info_VERSION_UPDATE_TYPE.ON_PING)
                ' The form is drawn again so the labels reflect any changes the apply calls made
                ' to varConfig_MASTER.
                Call Display_MASTER_SETTINGS()
            End If

            ' This message checks v_master_Result_Obj, while the save above checks
            ' varConfig_MASTER, so the two error fields are judged separately.
            If v_master_Result_Obj.v_Add_Error = "" Then
                Display_DEBUG_TEXT("    MASTER COMPLETED OK")
            Else
                Display_DEBUG_TEXT("    MASTER COMPLETED WITH ERROR  -  " & v_master_Result_Obj.v_Add_Error)
            End If


        Catch ex As Exception

        End Try

    End Sub
End Class
