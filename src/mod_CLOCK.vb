''' <summary>
''' Saves the current time in a serialized file under the application directory and later compares
''' that saved time with the system clock. A negative day difference stops the program. A gap longer
''' than the day limit shows a notice asking the user to confirm the clock.
''' </summary>
Public Module mod_CLOCK

    Public Sub mod_clock_Save_Current_TIME()
        modFile_SaveObject_Serialized(Now, app_directory & "\" & str_CONFIG_FILE_NAME_Time)
    End Sub

    Public Function mod_clock_Get_Saved_TIMER() As Date

        ' Now is the fallback. A missing or unreadable file, or a stored year of 1 (the default
        ' Date), yields the current time, so the check then sees a zero gap.
        mod_clock_Get_Saved_TIMER = Now
        Try

            mod_clock_Get_Saved_TIMER = CDate(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Time))
            If mod_clock_Get_Saved_TIMER.Year = 1 Then
                mod_clock_Get_Saved_TIMER = Now
            End If

        Catch ex As Exception
        End Try

    End Function

    Public Sub mod_clock_Check_BIOS_Clock()

        Dim unometaka_je_60_dana As Integer = 365

        Dim saved_time As Date = mod_clock_Get_Saved_TIMER()

        Dim diff_current As TimeSpan = mod_PUBLIC_FUNCTIONS.mod_public_Get_TimeSpan(saved_time, Now)
        Select Case diff_current.TotalDays

            ' End terminates the process as soon as the dialog closes; any gap from 0 to 365 days
            ' passes silently.
            Case Is < 0
                Dim frmX_MESSAGE As New frm_Pub_MESSAGEBOX("Učitavanje Blue POS programa je zaustavljeno! Sistemsko vrijeme računala nije u skladu sa vremenom fiskalizacije!", Enum_MessageBox.MSG_ERROR)
                frmX_MESSAGE.ShowDialog()
                End

            Case Is > unometaka_je_60_dana
                Dim poruka As String = ""
                poruka &= "VAŽNO !!!" & vbCrLf
                poruka &= "Zadnje pokretanje Blue POS programa bilo je " & saved_time.ToString("dd.MM.yyyy") & ". "
                poruka &= "Trenutno sistemsko vrijeme računala je " & Now.ToString("dd.MM.yyyy HH:mm") & ". "
                poruka &= "Potvrdite da je navedeno sistemsko vrijeme fiskalizacije ispravno. "
                poruka &= "Zbog vaše sigurnosti, ukoliko sistemsko vrijeme nije ispravno, kontaktirajte održavatelja Blue POS programa."
                Dim frmX_MESSAGE As New frm_Pub_MESSAGEBOX(poruka, Enum_MessageBox.MSG_INFO)
                frmX_MESSAGE.ShowDialog()
            Case Else

        End Select

    End Sub

End Module
