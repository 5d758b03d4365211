' Keeps a saved discount configuration in step with a daily window of hours. At startup, the init
' routine sets the interval flag to false and applies the matching discount settings. It then
' starts a timer that rechecks the current hour every six seconds. The tick handler compares the
' hour with the configured start and end hours. Only when the inside/outside state flips does it
' call the dispatcher, which writes one of two fixed discount setups to the config file. The
' shared flag is what keeps repeated ticks within the same state from rewriting the file.
Imports System.Management

Public Module mod_custom_SOLSATO


    Public str_frmUserTools_Option_SOLSATO_ListaPrimki As String = "Lista primki"
    Public str_frmUserTools_Option_SOLSATO_ListaNarudzbenica As String = "Lista narudžbenica"
    Public str_frmUserTools_Option_SOLSATO_UpisNarudzbenice As String = "Upis narudžbenice"
    Public str_frmUserTools_Option_SOLSATO_ListaRacuna As String = "Lista računa"
    Public str_frmUserTools_Option_SOLSATO_ChangeUser As String = "Trenutni izlaz iz računa"
    Public str_frmUserTools_Option_SOLSATO_BillDiscount As String = "Popust za račun"

    Public str_frmUserTools_Option_SOLSATO_Skladiste_Primke As String = "Upis primke"
    Public str_frmUserTools_Option_SOLSATO_Skladiste_Pregled As String = "Stanje skladišta"

    ''' <summary>
    ''' Created only in the init routine when both settings are enabled; otherwise it stays Nothing.
    ''' </summary>
    Public Solsato_SISTEMSKI_POPUST_Timer As Timer

    Public Sub mod_pekara_solsato_INIT_ALL()
        Try
            If (mod_CUSTOM.mod_custom_SOLSATO_IS_USED = True) Then
                If mod_CUSTOM.mod_custom_SOLSATO_TIMER_ON_POPUST = True Then
                    ' Setting the flag to false first means the next call writes the
                    ' outside-window setup. The immediate tick below then switches to the inside
                    ' setup if the current hour is already in the window.
                    Solsato_FLAG_IS_IN_INTERVAL = False

                    mod_pekara_solsato_SET_SISTEMSKI_POPUST_M_A_I_N()

                    Solsato_SISTEMSKI_POPUST_Timer = New Timer
                    ' 6000 ms means a window boundary is picked up within about six seconds.
                    Solsato_SISTEMSKI_POPUST_Timer.Interval = 6000
                    AddHandler Solsato_SISTEMSKI_POPUST_Timer.Tick, AddressOf mod_pekara_solsato_SISTEMSKI_POPUST_Timer_Tick
                    ' Runs the check once right away instead of waiting for the first interval;
                    ' the handler does not use sender or e.
                    mod_pekara_solsato_SISTEMSKI_POPUST_Timer_Tick(Nothing, Nothing)
                    Solsato_SISTEMSKI_POPUST_Timer.Enabled = True

                End If
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23080100" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Solsato_FLAG_IS_IN_INTERVAL As Boolean
    Public Solsato_Current_IS_IN_INTERVAL As Boolean
    Public Sub mod_pekara_solsato_SISTEMSKI_POPUST_Timer_Tick(sender As Object, e As EventArgs)

        Try
            ' The start hour is included and the end hour is not. With start 7 and end 20, hours 7
            ' through 19 count as inside and 20 does not. If start is not below end, no hour is
            ' ever inside.
            If ((mod_CUSTOM.mod_custom_SOLSATO_TIMER_Interval_Hour_START <= Now.Hour) And (mod_CUSTOM.mod_custom_SOLSATO_TIMER_Interval_Hour_END > Now.Hour)) Then
                Solsato_Current_IS_IN_INTERVAL = True
            Else
                Solsato_Current_IS_IN_INTERVAL = False
            End If


            ' Acts only when the state changes, so the config file is written once per boundary
            ' crossing.
            If (Solsato_FLAG_IS_IN_INTERVAL <> Solsato_Current_IS_IN_INTERVAL) Then
                Solsato_FLAG_IS_IN_INTERVAL = Solsato_Current_IS_IN_INTERVAL
                mod_pekara_solsato_SET_SISTEMSKI_POPUST_M_A_I_N()
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("23080101" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub mod_pekara_solsato_SET_SISTEMSKI_POPUST_M_A_I_N()

        Try

            If Solsato_FLAG_IS_IN_INTERVAL = True Then
                mod_pekara_solsato_SET_SISTEMSKI_POPUST_INTERVAL_INSIDE()
            Else
                mod_pekara_solsato_SET_SISTEMSKI_POPUST_INTERVAL_OUTSIDE()
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("23080102" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub mod_pekara_solsato_SET_SISTEMSKI_POPUST_INTERVAL_INSIDE()
        Try
            ' Inside the window, the discount is switched off and its type and percentage are set
            ' to zero. The whole object is then saved so the change persists.
            varConfig_DISCOUNT.PopustActive = False
            varConfig_DISCOUNT.PopustType = 0
            varConfig_DISCOUNT.PopustPostotak = 0

            modFile_SaveObject_Serialized(varConfig_DISCOUNT, app_directory & "\" & str_CONFIG_FILE_NAME_Discount)

        Catch ex As Exception
            mod_log_ErrorFileWrite("23080103" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub mod_pekara_solsato_SET_SISTEMSKI_POPUST_INTERVAL_OUTSIDE()

        Try
            ' Outside the window, the discount is active with type 2 and zero percent, saved to
            ' the same file.
            varConfig_DISCOUNT.PopustActive = True
            varConfig_DISCOUNT.PopustType = 2
            varConfig_DISCOUNT.PopustPostotak = 0

            modFile_SaveObject_Serialized(varConfig_DISCOUNT, app_directory & "\" & str_CONFIG_FILE_NAME_Discount)

        Catch ex As Exception
            mod_log_ErrorFileWrite("23080104" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Module
