' Plays one or three console beeps on a new thread, so callers never wait for the sound. Any
' exception is written to the error log instead of being thrown.
Option Strict On
Option Explicit On

Imports System.Threading

Public Module mod_AUDIO

#Region "Thread - Varijable"

    Private Thread_START_AUDIO_PLAY_BEEP_X_1 As Thread
    Private Thread_START_AUDIO_PLAY_BEEP_X_3 As Thread

#End Region

    Public Sub mod_Audio_PLAY_BEEP_X_1()
        Try
            ' Each call creates a new thread and overwrites this field, so an earlier beep keeps
            ' playing and overlapping calls can sound at the same time.
            Thread_START_AUDIO_PLAY_BEEP_X_1 = New Thread(AddressOf mod_Audio_PLAY_BEEP_X_1_NewThread)
            Thread_START_AUDIO_PLAY_BEEP_X_1.Start()
        Catch ex As Exception
            mod_log_ErrorFileWrite("30056002000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub mod_Audio_PLAY_BEEP_X_3()
        Try
            Thread_START_AUDIO_PLAY_BEEP_X_3 = New Thread(AddressOf mod_Audio_PLAY_BEEP_X_3_NewThread)
            Thread_START_AUDIO_PLAY_BEEP_X_3.Start()
        Catch ex As Exception
            mod_log_ErrorFileWrite("30056002001" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub mod_Audio_PLAY_BEEP_X_1_NewThread()
        Try

            Console.Beep()

        Catch ex As Exception
            mod_log_ErrorFileWrite("30056002000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub mod_Audio_PLAY_BEEP_X_3_NewThread()
        Try

            Console.Beep()
            ' The 200 ms pauses keep the three beeps apart so they are heard as separate tones.
            Thread.Sleep(200)
            Console.Beep()
            Thread.Sleep(200)
            Console.Beep()

        Catch ex As Exception
            mod_log_ErrorFileWrite("30056002001" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Module
