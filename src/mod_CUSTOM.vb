' Loads site-specific custom settings from a plain "key = value" text file under app_directory
' into public module fields. mod_custom_INIT_ALL first calls
' mod_custom_READ_AND_CHECK_CONFIG_FILE, which creates the file from a template when it is absent,
' appends any missing setting groups and leaves the parsed lines in the shared FullText_Array.
' Only then does INIT_ALL look each key up with mod_custom_ConfigArray_GET_VALUE_BY_NAME and
' convert the value. A failure while loading shows an error dialog and falls back to built-in
' values for the object code and the SOLSATO group.
Imports System
Imports System.IO

Module mod_CUSTOM
    ''' <summary>
    ''' Template that is copied to the working file name only when the working file does not yet
    ''' exist; an existing working file is never overwritten from it.
    ''' </summary>
    Public PubCnfg_FILE_NAME_Config_Custom_Orig_TXT As String = "custom\cust_orig.bps"
    Public PubCnfg_FILE_NAME_Config_Custom_TXT As String = "custom\cust.txt"

    ''' <summary>
    ''' Keeps this initial value when the licence type is KNJIGOVODSTVO, because INIT_ALL then skips
    ''' reading v_Main_SifraObjekta; the error fallback sets it to an empty string.
    ''' </summary>
    Public mod_custom_SIFRA_OBJEKTA As String = "POSL1"

    Public mod_custom_SOLSATO_IS_USED As Boolean
    Public mod_custom_SOLSATO_IS_DEMO As Boolean
    Public mod_custom_SOLSATO_PROGRAM_ID As String
    Public mod_custom_SOLSATO_PROGRAM_TYPE As Integer
    Public mod_custom_SOLSATO_EXTERNAL_DB_HOST As String
    Public mod_custom_SOLSATO_EXTERNAL_DB_NAME As String
    Public mod_custom_SOLSATO_EXTERNAL_DB_USER As String
    Public mod_custom_SOLSATO_EXTERNAL_DB_PASSWORD As String
    ''' <summary>
    ''' Assembled by INIT_ALL from the four EXTERNAL_DB fields in the order server, database, uid,
    ''' pwd, each followed by a semicolon, so host H, name N, user U and password P give
    ''' "server=H;database=N;uid=U;pwd=P;".
    ''' </summary>
    Public mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING As String
    Public mod_custom_SOLSATO_TIMER_ON_POPUST As Boolean
    Public mod_custom_SOLSATO_TIMER_Interval_Hour_START As Integer
    Public mod_custom_SOLSATO_TIMER_Interval_Hour_END As Integer

    Public mod_custom_CALVATEC_IS_USED As Boolean
    Public mod_custom_CALVATEC_PROFITNI_CENTAR As String
    Public mod_custom_CALVATEC_NAPLATNI_UREDAJ As String
    Public mod_custom_CALVATEC_DEFAULT_FOLDER As String
    Public mod_custom_CALVATEC_BACKUP_BAT As String

    Public mod_custom_BELNERIO_ODABIR_NADNEVKA_RACUN As Boolean

    ''' <summary>
    ''' Raw file text and its split lines, filled by READ_AND_CHECK_CONFIG_FILE and read by
    ''' INIT_ALL; nothing clears them, so they hold whatever was parsed last.
    ''' </summary>
    Private FullText As String
    Private FullText_Array() As String

    Public Sub mod_custom_INIT_ALL()
        Try
            ' Must run first, because every lookup below reads FullText_Array and this call is
            ' what fills it.
            mod_custom_READ_AND_CHECK_CONFIG_FILE()

            If Not varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
                mod_custom_SIFRA_OBJEKTA = mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_Main_SifraObjekta")
            End If

            ' A key missing from the file yields an empty string, and CBool or CInt of an empty or
            ' non-numeric string throws, so one bad value sends control to the Catch and skips the
            ' remaining assignments.
            mod_custom_SOLSATO_IS_USED = CBool(mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_PekHrst_IsUsed"))
            mod_custom_SOLSATO_IS_DEMO = CBool(mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_PekHrst_IS_DEMO"))
            mod_custom_SOLSATO_PROGRAM_ID = mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_PekHrst_PROGRAM_ID")
            mod_custom_SOLSATO_PROGRAM_TYPE = CInt(mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_PekHrst_PROGRAM_TYPE"))

            mod_custom_SOLSATO_EXTERNAL_DB_HOST = mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_PekHrst_EXTERNAL_DB_HOST")
            mod_custom_SOLSATO_EXTERNAL_DB_NAME = mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_PekHrst_EXTERNAL_DB_NAME")
            mod_custom_SOLSATO_EXTERNAL_DB_USER = mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_PekHrst_EXTERNAL_DB_USER")
            mod_custom_SOLSATO_EXTERNAL_DB_PASSWORD = mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_PekHrst_EXTERNAL_DB_PASSWORD")
            mod_custom_SOLSATO_TIMER_ON_POPUST = CBool(mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_PekHrst_Timer_on_Popust"))
            mod_custom_SOLSATO_TIMER_Interval_Hour_START = CInt(mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_PekHrst_Interval_Hour_START"))
            mod_custom_SOLSATO_TIMER_Interval_Hour_END = CInt(mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_PekHrst_Interval_Hour_END"))


            ' Built only after all four parts have been read, so it reflects the values just
            ' loaded.
            mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING = "server=" & mod_custom_SOLSATO_EXTERNAL_DB_HOST & ";database="
            mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING = mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING & mod_custom_SOLSATO_EXTERNAL_DB_NAME & ";uid="
            mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING = mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING & mod_custom_SOLSATO_EXTERNAL_DB_USER & ";pwd="
            mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING = mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING & mod_custom_SOLSATO_EXTERNAL_DB_PASSWORD & ";"

            mod_custom_CALVATEC_IS_USED = CBool(mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_Calvatec_IsUsed"))
            mod_custom_CALVATEC_PROFITNI_CENTAR = mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_Calvatec_ProfitniCentar")
            mod_custom_CALVATEC_DEFAULT_FOLDER = mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_Calvatec_Default_Folder")
            mod_custom_CALVATEC_BACKUP_BAT = mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_Calvatec_Backup_Bat")

            mod_custom_BELNERIO_ODABIR_NADNEVKA_RACUN = CBool(mod_custom_ConfigArray_GET_VALUE_BY_NAME(FullText_Array, "v_Belnerio_OdabirNadnevkaRacun"))

        Catch ex As Exception
            ' The fallbacks reset only SIFRA_OBJEKTA and the SOLSATO fields. The Calvatec and
            ' Belnerio fields keep whatever was assigned before the failure.
            Dim frmMsg As New frm_Pub_MESSAGEBOX("Greška u učitavanju Custom postavki!" & vbNewLine & ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()

            mod_custom_SIFRA_OBJEKTA = ""

            mod_custom_SOLSATO_IS_USED = False
            mod_custom_SOLSATO_TIMER_ON_POPUST = False
            mod_custom_SOLSATO_TIMER_Interval_Hour_START = 0
            mod_custom_SOLSATO_TIMER_Interval_Hour_END = 6
            mod_custom_SOLSATO_IS_DEMO = True
            mod_custom_SOLSATO_PROGRAM_ID = 1
            mod_custom_SOLSATO_PROGRAM_TYPE = 1
            mod_custom_SOLSATO_EXTERNAL_DB_HOST = "LOCALHOST\SQLEXPRESS,9091"
            mod_custom_SOLSATO_EXTERNAL_DB_NAME = "BluePOS_External"
            mod_custom_SOLSATO_EXTERNAL_DB_USER = "sa"
            mod_custom_SOLSATO_EXTERNAL_DB_PASSWORD = "password"

            mod_custom_SOLSATO_TIMER_ON_POPUST = False
            mod_custom_SOLSATO_TIMER_Interval_Hour_START = 0
            mod_custom_SOLSATO_TIMER_Interval_Hour_END = 6

            ' Rebuilt from the fallback parts so the connection string agrees with the host, name,
            ' user and password just assigned rather than with any partly loaded values.
            mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING = "server=" & mod_custom_SOLSATO_EXTERNAL_DB_HOST & ";database="
            mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING = mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING & mod_custom_SOLSATO_EXTERNAL_DB_NAME & ";uid="
            mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING = mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING & mod_custom_SOLSATO_EXTERNAL_DB_USER & ";pwd="
            mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING = mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING & mod_custom_SOLSATO_EXTERNAL_DB_PASSWORD & ";"

        End Try

    End Sub
    ''' <summary>
    ''' Runs the SOLSATO module's initialisation; an exception there is only written to the error
    ''' log, with no dialog, unlike INIT_ALL.
    ''' </summary>
    Public Sub mod_custom_INIT_SUB()
        Try
            mod_custom_SOLSATO.mod_pekara_solsato_INIT_ALL()
        Catch ex As Exception
            mod_log_ErrorFileWrite("236455550" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure the working config file exists and contains every setting group, then leaves its
    ''' text in FullText and its lines in FullText_Array. Each group is detected by one sentinel
    ''' key, and when that key is absent the group header and its default lines are appended to
    ''' FullText. The file is rewritten once at the end. For example, a file holding only the MAIN
    ''' group gets the PEK HRST, CALVATEC, Calvatec path and BELNERIO blocks appended in that order.
    ''' </summary>
    Private Sub mod_custom_READ_AND_CHECK_CONFIG_FILE()
        ' If the template is also missing, CopyFile throws and the exception reaches the Catch in
        ' INIT_ALL.
        If Not File.Exists(app_directory & "\" & PubCnfg_FILE_NAME_Config_Custom_TXT) Then
            My.Computer.FileSystem.CopyFile(app_directory & "\" & PubCnfg_FILE_NAME_Config_Custom_Orig_TXT, app_directory & "\" & PubCnfg_FILE_NAME_Config_Custom_TXT)
        End If

        FullText = File.ReadAllText(app_directory & "\" & PubCnfg_FILE_NAME_Config_Custom_TXT)
        ' Split receives vbCrLf where it expects characters, so it breaks only on the carriage
        ' return; each line after the first keeps a leading line feed, which the Trim in the
        ' lookup helpers removes.
        FullText_Array = FullText.Trim.Split(vbCrLf)


        ' Set when any group is appended, so the file is written only if something changed.
        Dim varDoesNotExists = False

        Dim varExist = mod_custom_ConfigArray_CONTAIN_LINE(FullText_Array, "v_Main_SifraObjekta")
        If Not varExist Then
            FullText = FullText & "******************** MAIN" & vbNewLine
            FullText = FullText & "v_Main_SifraObjekta = Sifra1" & vbNewLine
            varDoesNotExists = True
        End If

        varExist = mod_custom_ConfigArray_CONTAIN_LINE(FullText_Array, "v_PekHrst_IsUsed")
        If Not varExist Then
            FullText = FullText & "******************** PEK HRST" & vbNewLine
            FullText = FullText & "v_PekHrst_IsUsed = False" & vbNewLine
            FullText = FullText & "v_PekHrst_IS_DEMO = False" & vbNewLine
            FullText = FullText & "v_PekHrst_PROGRAM_ID = 1" & vbNewLine
            FullText = FullText & "v_PekHrst_PROGRAM_TYPE = 1" & vbNewLine
            FullText = FullText & "v_PekHrst_EXTERNAL_DB_HOST = LOCALHOST\SQLEXPRESS" & vbNewLine
            FullText = FullText & "v_PekHrst_EXTERNAL_DB_NAME = BluePOS_External" & vbNewLine
            FullText = FullText & "v_PekHrst_EXTERNAL_DB_USER = sa" & vbNewLine
            FullText = FullText & "v_PekHrst_EXTERNAL_DB_PASSWORD = password" & vbNewLine
            FullText = FullText & "v_PekHrst_Timer_on_Popust = false" & vbNewLine
            FullText = FullText & "v_PekHrst_Interval_Hour_START = 0" & vbNewLine
            FullText = FullText & "v_PekHrst_Interval_Hour_END = 6" & vbNewLine
            varDoesNotExists = True
        End If

        varExist = mod_custom_ConfigArray_CONTAIN_LINE(FullText_Array, "v_Calvatec_IsUsed")
        If Not varExist Then
            FullText = FullText & "******************** CALVATEC" & vbNewLine
            FullText = FullText & "v_Calvatec_IsUsed = False" & vbNewLine
            FullText = FullText & "v_Calvatec_ProfitniCentar = 123" & vbNewLine
            varDoesNotExists = True
        End If

        ' This is checked apart from v_Calvatec_IsUsed, so a file that already has the Calvatec
        ' group still gets both path keys.
        varExist = mod_custom_ConfigArray_CONTAIN_LINE(FullText_Array, "v_Calvatec_Default_Folder")
        If Not varExist Then
            FullText = FullText & "v_Calvatec_Default_Folder = G:\TEMP\" & vbNewLine
            FullText = FullText & "v_Calvatec_Backup_Bat = F:\Test.exe" & vbNewLine
            varDoesNotExists = True
        End If

        varExist = mod_custom_ConfigArray_CONTAIN_LINE(FullText_Array, "v_Belnerio_OdabirNadnevkaRacun")
        If Not varExist Then
            FullText = FullText & "******************** BELNERIO" & vbNewLine
            FullText = FullText & "v_Belnerio_OdabirNadnevkaRacun = False" & vbNewLine
            varDoesNotExists = True
        End If

        If varDoesNotExists Then
            ' FileMode.Create truncates the existing file, so FullText must already hold the
            ' original text plus all additions.
            Dim fs As FileStream = New FileStream(app_directory & "\" & PubCnfg_FILE_NAME_Config_Custom_TXT, FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
            Dim sw As StreamWriter = New StreamWriter(fs)
            sw.WriteLine(FullText)
            sw.Flush()
            sw.Close()
            fs.Close()

            ' Re-read and re-split so that FullText_Array includes the appended keys before
            ' INIT_ALL looks them up.
            FullText = File.ReadAllText(app_directory & "\" & PubCnfg_FILE_NAME_Config_Custom_TXT)
            FullText_Array = FullText.Trim.Split(vbCrLf)
        End If

    End Sub

    ''' <summary>
    ''' Returns True as soon as a trimmed line begins with the given text. Matching is by prefix and
    ''' case-sensitive, so a longer key that starts with the same text also counts.
    ''' </summary>
    Private Function mod_custom_ConfigArray_CONTAIN_LINE(ByRef in_array() As String, ByVal in_Line_StartText As String) As Boolean
        mod_custom_ConfigArray_CONTAIN_LINE = False

        For i As Integer = 0 To in_array.Length - 1
            Dim in_Line As String = in_array(i).Trim
            If in_Line.StartsWith(in_Line_StartText) Then
                mod_custom_ConfigArray_CONTAIN_LINE = True
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' The first line starting with in_Name wins, and its value is the text between the first and
    ''' second "=". For "v_Calvatec_ProfitniCentar = 123" it returns "123". An absent name gives "",
    ''' and a matched line with no "=" throws.
    ''' </summary>
    Private Function mod_custom_ConfigArray_GET_VALUE_BY_NAME(ByRef in_array() As String, ByVal in_Name As String) As String
        mod_custom_ConfigArray_GET_VALUE_BY_NAME = ""

        For i As Integer = 0 To in_array.Length - 1
            Dim in_Line As String = in_array(i).Trim
            ' Same case-sensitive prefix match on the trimmed line as CONTAIN_LINE.
            If in_Line.StartsWith(in_Name) Then
                Dim varVlue() As String = in_Line.Split("=")
                mod_custom_ConfigArray_GET_VALUE_BY_NAME = varVlue(1).Trim
                Exit For
            End If
        Next

    End Function

End Module
