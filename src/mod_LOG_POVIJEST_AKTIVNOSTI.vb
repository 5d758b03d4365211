''' <summary>
''' Writes user activity to the database through one shared item object. Each entry is tagged with
''' the active employee or, if none is set, the admin.
''' </summary>
Public Module mod_LOG_POVIJEST_AKTIVNOSTI

    Public pub_LogItemObj As New cls_ser_POVIJEST_AKTIVNOSTI_Item
    ''' <summary>
    ''' -1 is the value the insert routine tests for "no one set".
    ''' </summary>
    Public pub_act_Djelatnik_ID As Integer = -1
    Public pub_act_Djelatnik_Name As String = ""

    Public pub_act_Admin_ID As Integer = -1
    Public pub_act_Admin_Name As String = ""

    Public Sub mod_activity_INSERT_ACTIVITY(ByVal in_main_message As String, ByVal in_description_message As String)
        Try
            If varConfig_SUPER_ADMIN.SupAdm_AKTIVNOST_DJELATNIKA_PRACENJE Then
                ' If both IDs are -1, Korisnik keeps whatever name the shared item last held.
                ' Failures are written to the error file instead of being raised.
                If pub_act_Djelatnik_ID <> -1 Then
                    pub_LogItemObj.Korisnik = pub_act_Djelatnik_Name

                ElseIf pub_act_Admin_ID <> -1 Then
                    pub_LogItemObj.Korisnik = pub_act_Admin_Name

                End If
                pub_LogItemObj.CurrentTime = Now
                pub_LogItemObj.Activity_Name = in_main_message
                pub_LogItemObj.Activity_Description = in_description_message
                var_DatabaseObject.DBase_Servis_Insert_ACTIVITY_LOG(pub_LogItemObj)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5032081" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Module
