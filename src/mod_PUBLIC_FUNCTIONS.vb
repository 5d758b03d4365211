Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_PUBLIC_VARIABLES
Imports System.Text.RegularExpressions
Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports System.IO
Imports Ionic.Zip
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Shared helper routines with no state of their own. They do rounding, date and time-span
''' arithmetic, validation of licence, text and identifier input, image and file conversion, SOAP
''' posting, zip handling and label font fitting. Several of them read the shared configuration
''' objects (the varConfig_ values) and message strings imported from the constants and
''' public-variables modules.
''' </summary>
Module mod_PUBLIC_FUNCTIONS

    ''' <summary>
    ''' Returned by mod_public_Check_RadnoVrijeme_Errors when the current hour falls outside every
    ''' configured working period.
    ''' </summary>
    Public Const modPUB_CloseBill_ERR_RADNO_VRIJEME_OUT_OF_RANGE As String = "Akcija je zaustavljena! Trenutno vrijeme je izvan definiranog radnog vremena."

    ''' <summary>
    ''' OK, 2016.02.23
    ''' </summary>
    Public Function mod_public_ROUND_DOUBLE(ByVal in_Value As Double, ByVal in_Decimal_Places As Integer) As Double
        ' AwayFromZero sends exact halves outward, so 2.5 becomes 3 and -2.5 becomes -3, where the
        ' default banker's rounding would give 2 and -2.
        Return Math.Round(in_Value, in_Decimal_Places, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' ok,24,03,2016
    ''' </summary>
    Public Function mod_public_Get_Nadnevak_For_ZPC(ByVal in_last_vrijeme As DateTime, _
                                                    ByVal in_current_vrijeme As DateTime) As DateTime
        Try
            ' Adds half of the elapsed minutes to the earlier time, which gives the midpoint. For
            ' example, a last time of 20:00 and a current time of 22:00 give 120 minutes, so 60
            ' are added and the result is 21:00.
            Dim RetVal As Date = in_last_vrijeme.AddMinutes(mod_public_Get_TimeSpan(in_last_vrijeme, in_current_vrijeme).TotalMinutes / 2)
            Return RetVal
        Catch ex As Exception

        End Try
        ' Reached only if the arithmetic throws, for example when the result would fall outside
        ' the DateTime range. Callers can test for DateTime.MinValue as the failure marker.
        Return DateTime.MinValue
    End Function


    ''' <summary>
    ''' ok,24,03,2016
    ''' </summary>
    Public Function mod_public_Get_BackupFileName(ByVal DBsettings As cls_settings_dbase, ByVal CurrentTime As DateTime) As String
        Try
            ' The year-month-day_hour-minute layout makes backup names for the same database sort
            ' in time order. Two backups within the same minute get the same name.
            Dim DATUM_VRIJEME As String = CurrentTime.ToString("yyyyMMdd_HHmm")
            Dim backupFileName As String = DBsettings.DBase_DBASE_NAME & "___" & DATUM_VRIJEME
            Return backupFileName
        Catch ex As Exception

        End Try
        ' An empty string means the name could not be built, for example because DBsettings is
        ' Nothing.
        Return ""
    End Function


    ''' <summary>
    ''' ok,14,03,2016
    ''' </summary>
    Public Function mod_public_Get_TimeSpan(ByVal time_start As DateTime, _
                                            ByVal time_end As DateTime) As TimeSpan
        Try
            ' DateDiff counts calendar boundaries crossed, not elapsed whole units, so the
            ' component values below can be negative. The subtractions make the total come out
            ' right anyway.
            Dim dan As Long = DateDiff(DateInterval.Day, time_start, time_end)
            Dim sat As Long = DateDiff(DateInterval.Hour, time_start, time_end) - (dan * 24)
            Dim minuta As Long = DateDiff(DateInterval.Minute, time_start, time_end) - (dan * 24 * 60) - (sat * 60)
            ' Because each step subtracts what the larger units already account for, the TimeSpan
            ' built below always totals exactly DateDiff's second count. For example, 23:59 to
            ' 00:01 the next day gives 1 day, -23 h, -58 min and 0 s, which is 2 minutes.
            Dim sekunda As Long = DateDiff(DateInterval.Second, time_start, time_end) - (dan * 24 * 60 * 60) - (sat * 60 * 60) - (minuta * 60)
            Dim vTimeSpan As New TimeSpan(dan, sat, minuta, sekunda)
            Return vTimeSpan
        Catch ex As Exception

        End Try
        ' A zero-length span is the fallback when any DateDiff or the TimeSpan constructor throws.
        Return New TimeSpan()
    End Function

    ''' <summary>
    ''' ok, 03.06.2016
    ''' </summary>
    Public Function mod_public_Get_TimeSpan_In_Seconds(ByVal time_start As DateTime, _
                                            ByVal time_end As DateTime) As Long
        Try
            ' Same boundary-counting decomposition as mod_public_Get_TimeSpan, so the value
            ' returned below equals DateDiff's second count between the two times. It is negative
            ' when time_end precedes time_start.
            Dim dan As Long = DateDiff(DateInterval.Day, time_start, time_end)
            Dim sat As Long = DateDiff(DateInterval.Hour, time_start, time_end) - (dan * 24)
            Dim minuta As Long = DateDiff(DateInterval.Minute, time_start, time_end) - (dan * 24 * 60) - (sat * 60)
            Dim sekunda As Long = DateDiff(DateInterval.Second, time_start, time_end) - (dan * 24 * 60 * 60) - (sat * 60 * 60) - (minuta * 60)
            Dim vTimeSpan As New TimeSpan(dan, sat, minuta, sekunda)
            ' TotalSeconds is a Double and is narrowed to Long on return. The parts are whole
            ' numbers, so no fraction is lost.
            Return vTimeSpan.TotalSeconds
        Catch ex As Exception

        End Try
        Return 0
    End Function

    ''' <summary>
    ''' ok, 09,05,8 count for Day as REAL Day...
    ''' </summary>
    Public Function mod_public_Get_TimeSpanString(ByVal in_val As TimeSpan) As String
        Try
            Dim outString As String = ""
            ' Only the Days, Hours and Minutes components are used, so seconds are dropped rather
            ' than rounded. For example, 1 day 2 h 5 min 59 s prints as 1 day, 2 hours and 5
            ' minutes with the configured unit words.
            Dim vDay As Integer = in_val.Days
            Dim vHour As Integer = in_val.Hours
            Dim vMin As Integer = in_val.Minutes
            outString = outString & vDay & " " & str_frmStartup_TimeSpan_DAY & ", "
            outString = outString & vHour & " " & str_frmStartup_TimeSpan_SAT & " i "
            outString = outString & vMin & " " & str_frmStartup_TimeSpan_MIN
            Return outString
        Catch ex As Exception

        End Try
        Return ""
    End Function

    'ok,05,05,2016
    ''' <summary>
    ''' ok,05,05,2016
    ''' </summary>
    Public Function mod_public_Get_CalculatedCurrentAdminPassword() As String
        Try
            ' Returns the configured super-admin password string as it stands, with no calculation
            ' applied. Nothing is returned only if the read throws.
            Dim vOutPass As String = str_CONFIG_SUPER_ADMIN_Password
            Return vOutPass
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    'ok,31,05,2016
    ''' <summary>
    ''' ok,31,05,2016
    ''' </summary>
    Public Function mod_public_Get_StarsPasswordString(ByVal inString As String) As String
        Try
            ' A Nothing input yields an empty mask, so callers can display the result without
            ' their own null check.
            If inString IsNot Nothing Then
                Dim vRetString As String = ""
                Dim int_i As Integer
                ' One asterisk per character, so the mask reveals the length. For example, "abc"
                ' becomes "***".
                For int_i = 0 To inString.Length - 1
                    vRetString = vRetString & "*"
                Next
                Return vRetString
            Else
                Return ""
            End If
        Catch ex As Exception

        End Try
        Return ""
    End Function

    ''' <summary>
    ''' OK, 02.02.2016
    ''' </summary>
    Public Function mod_public_Get_NadnevakRada_From_DateTime(ByVal inDate As Date) As Date
        Dim currentDateAddDays As DateTime
        ' On the first of January the configured extra hours are not subtracted. Early hours on
        ' that day therefore count as the same date rather than rolling back into the previous
        ' year's last day.
        If inDate.Month = 1 And inDate.Day = 1 Then
            currentDateAddDays = inDate
        Else
            ' Times before the configured extra hours count toward the previous working day. For
            ' example, with 6 extra hours, 03:00 on the 15th becomes 21:00 on the 14th, so the
            ' working date is the 14th.
            currentDateAddDays = inDate.AddHours(varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_DODATNI_SATI_NADNEVKA * (-1))
        End If
        ' Rebuilding from year, month and day drops the time part, so the result is midnight of
        ' the working date.
        Dim OutDate As New DateTime(currentDateAddDays.Year, currentDateAddDays.Month, currentDateAddDays.Day)
        Return OutDate
    End Function

    ''' <summary>
    ''' ok,12,04,2016
    ''' </summary>
    Public Function mod_public_Get_Random_Login_BackImage() As Image
        Try
            ' Lists the files with the configured login-image extension from the back-images
            ' folder under the application directory. Each row is expected to carry a FileFullPath
            ' column.
            Dim vDT_Files As DataTable = mod_FILESYSTEM.modFile_GetFilesFromDirectory(app_directory & "\" & str_CONFIG_FILE_NAME_BackImages, _
                                                                                      var_Config_LoginImage_EXT)
            ' An empty folder yields Nothing, so the caller must handle having no background
            ' image.
            If vDT_Files.Rows.Count = 0 Then
                Return Nothing
            End If
            Dim MaxFiles As Integer = vDT_Files.Rows.Count
            ' Next's upper bound is exclusive, so the index ranges from 0 to Count-1 and is always
            ' a valid row.
            Dim vRandomFile_ID As Integer = RandomClass.Next(0, MaxFiles)
            Dim vImagePathString As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(vDT_Files.Rows(vRandomFile_ID).Item("FileFullPath"))
            Dim vImage As Image = mod_public_Get_Image_From_file(vImagePathString)
            Return vImage
        Catch ex As Exception
            ' Any failure, such as a missing folder or an unreadable file, degrades to Nothing
            ' instead of propagating.
            Return Nothing
        End Try
    End Function

    'ok,25.09.2015
    ''' <summary>
    ''' ok,25.09.2015
    ''' </summary>
    Public Function mod_public_Get_DBase_ErrorMessage(ByVal sInputErr As String) As String
        ' Matches provider message text by substring, in order, and the first match wins. The
        ' connection-failure texts are checked before the constraint names. The input must not be
        ' Nothing, because this method has no Try block.
        If sInputErr.IndexOf("transport") > -1 Or sInputErr.IndexOf("establishing a connection") > -1 Then
            Return DBaseError_N_O___C_O_N_N_E_C_T_I_O_N
        ElseIf sInputErr.IndexOf("REFERENCE constraint") > -1 Then
            Return DBaseError_R_E_F_E_R_E_N_C_E___C_O_N_S_T_R_A_I_N_T
        ElseIf sInputErr.IndexOf("UQ_ARTIKLI_ar_naziv") > -1 Then
            Return DBaseError_Admin_Osnovno_ARTIKLI_NameExits
        ElseIf sInputErr.IndexOf("UQ_ARTIKLI_ar_sifra") > -1 Then
            Return DBaseError_Admin_Osnovno_ARTIKLI_SifraExits
        ElseIf sInputErr.IndexOf("UQ_DOBAVLJACI_do_name") > -1 Then
            Return DBaseError_Admin_Osnovno_DOBAVLJACI_NameExits
        ElseIf sInputErr.IndexOf("UQ_GRUPE_ARTIKALA_name") > -1 Then
            Return DBaseError_Admin_Osnovno_GRUPE_ARTIKALA_NameExits
        ElseIf sInputErr.IndexOf("UQ_GRUPE_PDV_name") > -1 Then
            Return DBaseError_Admin_Osnovno_GRUPE_PDV_NameExits
        ElseIf sInputErr.IndexOf("UQ_DJELATNICI_dj_name") > -1 Then
            Return DBaseError_Admin_Osnovno_DJELATNICI_NameExits
        ElseIf sInputErr.IndexOf("UQ_DJELATNICI_dj_sifra") > -1 Then
            Return DBaseError_Admin_Osnovno_DJELATNICI_SifraExits
        ElseIf sInputErr.IndexOf("UQ_DJELATNICI_dj_oznaka") > -1 Then
            Return DBaseError_Admin_Osnovno_DJELATNICI_OznakaExits
        ElseIf sInputErr.IndexOf("UQ_MJESTA_OTPREME_oznaka") > -1 Then
            Return DBaseError_Admin_Osnovno_MJESTA_OTPREME_NameExits
        ElseIf sInputErr.IndexOf("UQ_NACINI_PLACANJA_name") > -1 Then
            Return DBaseError_Admin_Osnovno_NACINI_PLACANJA_NameExits
        ElseIf sInputErr.IndexOf("UQ_NARUCITELJI_na_ime") > -1 Then
            Return DBaseError_Admin_Osnovno_NARUCITELJI_NameExits
        ElseIf sInputErr.IndexOf("UQ_TVRTKE_tv_ime") > -1 Then
            Return DBaseError_Admin_Osnovno_TVRTKE_NameExits
        ElseIf sInputErr.IndexOf("UQ_USERS_us_password") > -1 Then
            Return DBaseError_Admin_Servis_UpdatePasswordAlreadyExists
        ElseIf sInputErr.IndexOf("UQ_KASE_ks_name") > -1 Then
            Return DBaseError_Admin_Servis_UpdateKasaAlreadyExists
        ElseIf sInputErr.IndexOf("UQ_GRUPE_TOUCH_SCREEN_gt_name") > -1 Then
            Return DBaseError_Admin_Osnovno_TouchScreenGrupaExists
        ElseIf sInputErr.IndexOf("UQ_SYS_ADMINISTRATOR_adm_name") > -1 Then
            Return DBaseError_Admin_Servis_AdminDuplicateName
        ElseIf sInputErr.IndexOf("UQ_SYS_ADMINISTRATOR_adm_password") > -1 Then
            Return DBaseError_Admin_Servis_AdminDuplicatePassword
        End If
        ' Messages that match none of the known patterns are returned unchanged, so the caller
        ' always has some text to show.
        Return sInputErr
    End Function

    'ok,27.04.2015
    ''' <summary>
    ''' ok,27.04.2015
    ''' </summary>
    Public Function mod_public_Get_String_UppercaseFirstLetter(ByVal val As String) As String
        Try
            ' Nothing and "" are returned as they are, so indexing the first character below never
            ' fails on empty input.
            If String.IsNullOrEmpty(val) Then
                Return val
            End If
            Dim array = val.ToCharArray
            ' Only the first character changes, and the rest keep their case. For example, "pOS"
            ' becomes "POS".
            array(0) = Char.ToUpper(array(0))
            Return New String(array)
        Catch ex As Exception

        End Try
        Return val
    End Function

    'ok,15.05.2015
    ''' <summary>
    ''' ok,15.05.2015
    ''' </summary>
    Public Function mod_public_Get_String_Uppercase_EveryWord(ByVal val As String) As String
        Try
            ' Lowercasing first is needed because ToTitleCase leaves all-uppercase words
            ' unchanged. For example, "BLUE sky" becomes "Blue Sky" under most cultures. A Nothing
            ' input throws, is caught, and Nothing is returned.
            Return System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(val.ToLower)
        Catch ex As Exception

        End Try
        Return val
    End Function

    'ok,18.04.2016
    ''' <summary>
    ''' ok,18.04.2016
    ''' </summary>
    Public Function mod_public_Get_Licenca_Program_Include_Text(ByVal LicencaObj As cls_settings_licence) As String
        Dim vText As String = ""
        ' Produces a single flag token for the storage option. The text is built by concatenation
        ' so more tokens can be appended in the same form.
        If LicencaObj.var_PROGRAM_USE_SKLADISTE Then
            vText = vText & "Skl:DA"
        Else
            vText = vText & "Skl:NE"
        End If
        Return vText
    End Function

    'ok,30.04.2016
    ''' <summary>
    ''' ok,30.04.2016
    ''' </summary>
    Public Function mod_public_Get_Image_From_file(ByVal path As String) As Image
        Try
            ' Opens the file read-only through a stream that is closed at the end of the Using
            ' block.
            Using fs As New System.IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read)
                Using img As Image = Image.FromStream(fs)
                    ' Copying into a new Bitmap detaches the result from the stream. The returned
                    ' image stays valid after the stream closes, and the file is not left locked.
                    ' On any error the method returns Nothing.
                    Return New Bitmap(img)
                End Using
            End Using
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    'ok,30.04.2016
    ''' <summary>
    ''' ok,30.04.2016
    ''' </summary>
    Public Sub mod_public_Save_Image_To_file(ByVal in_Image As Image, _
                                             ByVal in_path As String, _
                                             ByVal in_Enum_ImageFormat As System.Drawing.Imaging.ImageFormat)
        Dim myImageFormat As System.Drawing.Imaging.ImageFormat = in_Enum_ImageFormat
        ' The copy keeps the source's pixel dimensions, so no scaling takes place.
        Dim myImageSize As System.Drawing.Size = New System.Drawing.Size(in_Image.Width, in_Image.Height)
        ' Saving a fresh Bitmap rather than in_Image itself means the bytes are always written in
        ' the requested format, whatever the source image was loaded from.
        Dim myBitmap As Bitmap = New System.Drawing.Bitmap(in_Image, myImageSize)
        ' kroz FileStream, da i pod Monom putanja s \ vodi u datoteku programa (GDI+ je ne prevodi)
        Using fs As New System.IO.FileStream(in_path, System.IO.FileMode.Create)
            ' FileMode.Create overwrites an existing file. Errors are not caught here and reach
            ' the caller.
            myBitmap.Save(fs, myImageFormat)
        End Using
    End Sub

    'ok,18.04.2016
    ''' <summary>
    ''' ok,18.04.2016
    ''' </summary>
    Public Function mod_public_Check_Licenca_Contains_All_Fields(ByVal in_LicencaObj As cls_settings_licence) As String
        ' Checks fields in a fixed order and returns the message for the first empty one. The
        ' result is "" only when every required field is filled in.
        If in_LicencaObj.var_PROGRAM_TYPE_TEXT = "" Then
            Return "Akcija nije dozvoljena! Definirajte inačicu programa."
        ElseIf in_LicencaObj.var_PROGRAM_KORISNIK_TYPE_TEXT = "" Then
            Return "Akcija nije dozvoljena! Definirajte korisnika programa."
        Else
            ' Object type and name are required for every user kind except KNJIGOVODSTVO, which
            ' skips straight to the company checks.
            If in_LicencaObj.var_PROGRAM_KORISNIK_TYPE_ENUM <> Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
                If in_LicencaObj.str_CONFIG_ObjectType = "" Then
                    Return "Akcija nije dozvoljena! Definirajte tip objekta."
                ElseIf in_LicencaObj.str_CONFIG_ObjectName = "" Then
                    Return "Akcija nije dozvoljena! Definirajte naziv objekta."
                End If
            End If
            ' Company, address, place and contact fields are required for all user kinds.
            If in_LicencaObj.str_CONFIG_CompanyName = "" Then
                Return "Akcija nije dozvoljena! Definirajte naziv tvrtke."
            ElseIf in_LicencaObj.str_CONFIG_CompanyAddress_Name = "" Then
                Return "Akcija nije dozvoljena! Definirajte naziv adrese tvrtke."
            ElseIf in_LicencaObj.str_CONFIG_CompanyAddress_Broj = "" Then
                Return "Akcija nije dozvoljena! Definirajte broj adrese tvrtke."
            ElseIf in_LicencaObj.str_CONFIG_CompanyPlace_Name = "" Then
                Return "Akcija nije dozvoljena! Definirajte naziv mjesta tvrtke."
            ElseIf in_LicencaObj.str_CONFIG_CompanyPlace_PostanskiBroj = "" Then
                Return "Akcija nije dozvoljena! Definirajte poštanski broj mjesta tvrtke."
            ElseIf in_LicencaObj.str_CONFIG_Kontakt_Name = "" Then
                Return "Akcija nije dozvoljena! Definirajte naziv kontakt osobe."
            ElseIf in_LicencaObj.str_CONFIG_Kontakt_Mob = "" Then
                Return "Akcija nije dozvoljena! Definirajte broj mobitela kontakt osobe."
            ElseIf in_LicencaObj.str_CONFIG_Kontakt_Email = "" Then
                Return "Akcija nije dozvoljena! Definirajte email kontakt osobe."
            End If
            ' An empty string signals that the licence has every required field.
            Return ""
        End If
    End Function

    ''' <summary>
    ''' OK, 17.02.2016 
    ''' </summary>
    Public Function mod_public_Check_Licenca_Contains_Special_Characters(ByVal in_LicencaObj As cls_settings_licence) As Boolean
        'objekt
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_ObjectType) Then
            ' Each field is tested in turn and the first hit returns True. The helper indexes into
            ' the text, so every field here must be non-Nothing.
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_ObjectName) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_ObjectAddress_Name) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_ObjectAddress_Broj) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_ObjectPlace_Name) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_ObjectPlace_PostanskiBroj) Then
            Return True
        End If
        'Tvrtka
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_CompanyName) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_CompanyAddress_Name) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_CompanyAddress_Broj) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_CompanyPlace_Name) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_CompanyPlace_PostanskiBroj) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_CompanyDirector) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_CompanyOIB) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_CompanyIBAN) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_CompanyTel) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_CompanyFax) Then
            Return True
        End If
        'Kontakt
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_Kontakt_Name) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_Kontakt_Mob) Then
            Return True
        End If
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_Kontakt_Email) Then
            Return True
        End If
        'Napomena
        If mod_public_Check_Text_Contains_AndroidSpecialChars(in_LicencaObj.str_CONFIG_Napomena) Then
            Return True
        End If
        ' False only when none of the listed object, company, contact or note fields contains a
        ' reserved character.
        Return False
    End Function

    ''' <summary>
    ''' OK, 17.02.2016 
    ''' </summary>
    Public Function mod_public_Check_Text_Contains_AndroidSpecialChars(ByVal inText As String) As Boolean
        ' Rejects the four characters #, ;, " and =. Any one of them anywhere in the text returns
        ' True. Empty text returns False, and Nothing throws.
        If inText.IndexOf("#") > -1 Then
            Return True
        ElseIf inText.IndexOf(";") > -1 Then
            Return True
        ElseIf inText.IndexOf("""") > -1 Then
            Return True
        ElseIf inText.IndexOf("=") > -1 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' OK, 04.03.2016 
    ''' </summary>
    Public Function mod_public_Check_RadnoVrijeme_Errors() As String
        ' With working-hours control switched off, any time is allowed.
        If varConfig_RADNO_VRIJEME.Is_Used = False Then Return ""
        Dim currentHour As Integer = Now.Hour
        Dim outErr As String = ""
        'prvi period!
        If varConfig_RADNO_VRIJEME.Period_1_Hours_START <> -1 Then
            ' A period is configured when its START is not -1, and it covers hours from START
            ' inclusive to END exclusive. For example, with 8 to 16, hour 16 is already outside.
            If currentHour < varConfig_RADNO_VRIJEME.Period_1_Hours_START Or currentHour >= varConfig_RADNO_VRIJEME.Period_1_Hours_END Then
                outErr = modPUB_CloseBill_ERR_RADNO_VRIJEME_OUT_OF_RANGE
            Else
                ' Being inside the first period is enough, so the second period is not consulted.
                Return ""
            End If
        End If
        'drugi period!
        If varConfig_RADNO_VRIJEME.Period_2_Hours_START <> -1 Then

            ' Reached only when period 1 is unused or the hour fell outside it. Being inside
            ' period 2 clears any error set by period 1. For example, with 8 to 16 and 18 to 23,
            ' hour 20 passes and hour 17 fails.
            If currentHour < varConfig_RADNO_VRIJEME.Period_2_Hours_START Or currentHour >= varConfig_RADNO_VRIJEME.Period_2_Hours_END Then
                outErr = modPUB_CloseBill_ERR_RADNO_VRIJEME_OUT_OF_RANGE
            Else
                Return ""
            End If
        End If
        ' Empty when neither period is configured, otherwise the out-of-range message from the
        ' last period that rejected the hour.
        Return outErr
    End Function

    'funkcija za validaciju OIB-a
    'last change 25-03-2006
    'created 07-02-2006
    ''' <summary>
    ''' OK, 04.03.2016 
    ''' </summary>
    Public Function mod_public_Check_OIB_OK(ByVal inOIB As String) As Boolean
        Try
            ' Exactly eleven characters are required. A Nothing input throws, is caught, and gives
            ' False.
            If Not inOIB.Length = 11 Then Return False
            'check if contains only numbers
            Dim myInt As Long
            ' Confirms the text parses as a number before the per-digit arithmetic below.
            If Not Long.TryParse(inOIB, myInt) Then Return False

            Dim var_i As Short
            ' The running control value starts at 10 and is folded through the first ten digits
            ' with the mod 10 and mod 11 steps. A zero after mod 10 is replaced by 10.
            Dim varOIB_ControlNumber As Integer = 10
            ' Worked example: the digits 1234567890 drive the value through 2, 8, 2, 1, 1, 3, 9,
            ' 3, 4 and 8, so the check digit is 11-8=3 and "12345678903" validates.
            For var_i = 0 To 9
                varOIB_ControlNumber = varOIB_ControlNumber + CInt(inOIB.Substring(var_i, 1))
                varOIB_ControlNumber = varOIB_ControlNumber Mod 10
                If varOIB_ControlNumber = 0 Then varOIB_ControlNumber = 10
                varOIB_ControlNumber = varOIB_ControlNumber * 2
                varOIB_ControlNumber = varOIB_ControlNumber Mod 11
            Next
            ' A remainder of 1 would give 10, which the next line maps to 0 so that the check
            ' digit is always a single digit.
            Dim varOIB_VerifyNumber As Integer = 11 - varOIB_ControlNumber
            If varOIB_VerifyNumber = 10 Then varOIB_VerifyNumber = 0
            ' The eleventh character must equal the computed check digit.
            If varOIB_VerifyNumber = CInt(inOIB.Substring(10, 1)) Then Return True Else Return False
        Catch ex As Exception
        End Try
        Return False
    End Function

    'OK, 23.03.2016 
    ''' <summary>
    ''' OK, 23.03.2016 
    ''' </summary>
    Public Function mod_public_Check_And_CorrectFileName(ByVal DefaultFileName As String) As String
        Try
            Dim FileName As String = DefaultFileName
            ' Path separators become hyphens and the other characters that are invalid in Windows
            ' file names, plus "!", become underscores. For example, "A/B:C?" becomes "A-B_C_".
            FileName = FileName.Replace("/", "-")
            FileName = FileName.Replace("\", "-")
            FileName = FileName.Replace(":", "_")
            FileName = FileName.Replace("?", "_")
            FileName = FileName.Replace("!", "_")
            FileName = FileName.Replace("*", "_")
            FileName = FileName.Replace("<", "_")
            FileName = FileName.Replace(">", "_")
            FileName = FileName.Replace("|", "_")
            FileName = FileName.Replace("""", "_")
            Return FileName
        Catch ex As Exception
            mod_log_ErrorFileWrite("540077789089" & vbNewLine & ex.ToString)
        End Try
        Return ""
    End Function

    'OK, 02.04.2016
    ''' <summary>
    ''' OK, 02.04.2016
    ''' </summary>
    Public Function mod_public_Check_Current_Time_Between(ByVal Date_To_Check As Date, _
                                                          ByVal StartDate As DateTime, _
                                                          ByVal EndDate As DateTime) As Boolean
        Dim Retval As Boolean = True
        ' Both bounds are inclusive. A Date_To_Check equal to StartDate or EndDate counts as
        ' between.
        If StartDate > Date_To_Check Then
            Retval = False
        ElseIf EndDate < Date_To_Check Then
            Retval = False
        End If
        Return Retval
    End Function

    'ok,18.01.2016
    ''' <summary>
    ''' OK, 18.01.2016
    ''' </summary>
    Public Function mod_public_Check_Poslovni_Prostor_OK(ByVal inPoslProstor As String) As Boolean
        ' Rejects any separator or whitespace-like character from the listed set. Empty text
        ' passes and returns True, while Nothing throws because there is no Try block.
        If inPoslProstor.Contains(".") Then
            Return False
        ElseIf inPoslProstor.Contains(",") Then
            Return False
        ElseIf inPoslProstor.Contains("/") Then
            Return False
        ElseIf inPoslProstor.Contains("\") Then
            Return False
        ElseIf inPoslProstor.Contains(" ") Then
            Return False
        ElseIf inPoslProstor.Contains("-") Then
            Return False
        ElseIf inPoslProstor.Contains("_") Then
            Return False
        End If
        Return True
    End Function

    'ok, 26.02.2016
    ''' <summary>
    ''' OK, 26.02.2016
    ''' </summary>
    Public Function mod_public_Check_Email_Address(ByVal emailAddress As String) As Boolean
        Try
            Dim matchString As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
            ' A Nothing address makes Regex.Match throw, and the Catch turns that into False.
            Return Regex.Match(emailAddress, matchString).Success
        Catch ex As Exception
        End Try
        Return False
    End Function

    'OK,03.06.2016
    ''' <summary>
    ''' OK,03.06.2016
    ''' </summary>
    Public Function mod_public_Check_DB_Program_Version_WORK(ByVal ProgramLIC As cls_ser_VERSION_Info, _
                                                            ByVal dbLIC As cls_ser_VERSION_Info) As Enum_DB_Program_Version_Result
        ' Compares version_number_1, then 2, then 3. The first difference decides the result, so
        ' 2.1.5 is lower than 2.1.7, and 3.0.0 is higher than 2.9.9.
        If dbLIC.version_number_1 < ProgramLIC.version_number_1 Then
            Return Enum_DB_Program_Version_Result.DB_LOWER_THEN_PROGRAM
        ElseIf dbLIC.version_number_1 > ProgramLIC.version_number_1 Then
            Return Enum_DB_Program_Version_Result.DB_BIGGER_THEN_PROGRAM
        ElseIf dbLIC.version_number_2 < ProgramLIC.version_number_2 Then
            Return Enum_DB_Program_Version_Result.DB_LOWER_THEN_PROGRAM
        ElseIf dbLIC.version_number_2 > ProgramLIC.version_number_2 Then
            Return Enum_DB_Program_Version_Result.DB_BIGGER_THEN_PROGRAM
        ElseIf dbLIC.version_number_3 < ProgramLIC.version_number_3 Then
            Return Enum_DB_Program_Version_Result.DB_LOWER_THEN_PROGRAM
        ElseIf dbLIC.version_number_3 > ProgramLIC.version_number_3 Then
            Return Enum_DB_Program_Version_Result.DB_BIGGER_THEN_PROGRAM
        End If
        Return Enum_DB_Program_Version_Result.DB_EQUAL_PROGRAM
    End Function

    'OK,03.06.2016
    ''' <summary>
    ''' OK,03.06.2016
    ''' </summary>
    Public Function mod_public_Check_DB_Program_Version_KNJIGOVODSTVO(ByVal ProgramLIC As cls_ser_VERSION_Info, _
                                                    ByVal dbLIC As cls_ser_VERSION_Info) As Enum_DB_Program_Version_Result
        ' Same ordering as the WORK comparison but stops after version_number_2. A difference only
        ' in the third number still counts as equal.
        If dbLIC.version_number_1 < ProgramLIC.version_number_1 Then
            Return Enum_DB_Program_Version_Result.DB_LOWER_THEN_PROGRAM
        ElseIf dbLIC.version_number_1 > ProgramLIC.version_number_1 Then
            Return Enum_DB_Program_Version_Result.DB_BIGGER_THEN_PROGRAM
        ElseIf dbLIC.version_number_2 < ProgramLIC.version_number_2 Then
            Return Enum_DB_Program_Version_Result.DB_LOWER_THEN_PROGRAM
        ElseIf dbLIC.version_number_2 > ProgramLIC.version_number_2 Then
            Return Enum_DB_Program_Version_Result.DB_BIGGER_THEN_PROGRAM
        End If
        Return Enum_DB_Program_Version_Result.DB_EQUAL_PROGRAM
    End Function

    'OK, 23.03.2016
    ''' <summary>
    ''' OK, 23.03.2016
    ''' </summary>
    Public Function mod_public_Check_CURRENT_And_NEW_PROGRAM_VERSION(ByVal in_Lic_Current As cls_ser_VERSION_Info, _
                                                                     ByVal in_Lic_New As cls_ser_VERSION_Info) As Enum_Program_Version_Compare
        ' The first differing part of the three-part version decides, and equal parts in all three
        ' positions yield NEW_EQUAL_OLD.
        If in_Lic_New.version_number_1 < in_Lic_Current.version_number_1 Then
            Return Enum_Program_Version_Compare.NEW_LOWER_THEN_OLD
        ElseIf in_Lic_New.version_number_1 > in_Lic_Current.version_number_1 Then
            Return Enum_Program_Version_Compare.NEW_BIGGER_THEN_OLD
        ElseIf in_Lic_New.version_number_2 < in_Lic_Current.version_number_2 Then
            Return Enum_Program_Version_Compare.NEW_LOWER_THEN_OLD
        ElseIf in_Lic_New.version_number_2 > in_Lic_Current.version_number_2 Then
            Return Enum_Program_Version_Compare.NEW_BIGGER_THEN_OLD
        ElseIf in_Lic_New.version_number_3 < in_Lic_Current.version_number_3 Then
            Return Enum_Program_Version_Compare.NEW_LOWER_THEN_OLD
        ElseIf in_Lic_New.version_number_3 > in_Lic_Current.version_number_3 Then
            Return Enum_Program_Version_Compare.NEW_BIGGER_THEN_OLD
        End If
        Return Enum_Program_Version_Compare.NEW_EQUAL_OLD
    End Function

    'ok,23.05.2016
    ''' <summary>
    ''' ok,23.05.2016
    ''' </summary>
    Public Function mod_public_Check_BluePOS_Process_AlreadyStarted() As Boolean
        Try
            Dim BluePOS_Process_Already_Started As Integer = 0

            Try
                ' A failure while listing or reading processes is swallowed by the inner Try. The
                ' count then stays at whatever it reached, and with 0 the method reports no other
                ' instance.
                Dim processlist() As Process = Process.GetProcesses
                For Each theprocess As Process In processlist
                    ' Matching is by a fixed name prefix and is case-sensitive.
                    If theprocess.ProcessName.StartsWith("BluePOSM") Then
                        ' The length limit of nine characters admits the bare prefix plus at most
                        ' one character, so processes with longer names that share the prefix are
                        ' not counted.
                        If (theprocess.ProcessName.Length <= 9) Then
                            BluePOS_Process_Already_Started += 1
                        End If
                    End If
                Next
            Catch ex As Exception

            End Try

            ' The calling process is itself in the list, so a count of one is just this instance.
            ' Two or more means another copy is already running.
            If BluePOS_Process_Already_Started < 2 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("621009008" & vbNewLine & ex.ToString)
        End Try
        Return False
    End Function

    'ok,30.04.2016
    ''' <summary>
    ''' ok,30.04.2016
    ''' </summary>
    Public Function mod_public_Convert_Image_To_ByteArray(ByVal in_Image As Image, _
                                                          ByVal in_ImageFormat As System.Drawing.Imaging.ImageFormat) As Byte()
        Try
            ' A Nothing image gives Nothing rather than an empty array.
            If in_Image Is Nothing Then Return Nothing
            Dim ImgBitmap As Bitmap
            ' Encoding a fresh Bitmap copy makes the bytes come out in in_ImageFormat regardless
            ' of how the source image was created.
            ImgBitmap = New Bitmap(in_Image)
            Dim vByteImg As Byte() = Nothing
            Dim ms As MemoryStream
            Dim vLenght As Long
            ms = New MemoryStream()
            ImgBitmap.Save(ms, in_ImageFormat)
            ImgBitmap.Dispose()
            ' Rewinding is required because Save leaves the position at the end, and the reader
            ' would otherwise return no bytes.
            ms.Position = 0
            vLenght = ms.Length
            Dim br As BinaryReader
            br = New BinaryReader(ms)
            ' The stream length is narrowed to Int32, which limits the result to images under 2 GB
            ' of encoded data.
            vByteImg = br.ReadBytes(Convert.ToInt32(vLenght))
            vLenght = 0
            ' Closing the reader also closes the underlying MemoryStream. The returned array is
            ' separate from the stream.
            br.Close()
            Return vByteImg
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    'ok,30.04.2016
    ''' <summary>
    ''' ok,30.04.2016
    ''' </summary>
    Public Function mod_public_Convert_ByteArray_To_Image(ByVal ByteArr As Byte()) As Image
        If ByteArr Is Nothing Then Return Nothing
        Try
            Dim img As Image
            ' GetUpperBound(0) > 0 requires at least two bytes. Empty and single-byte arrays yield
            ' Nothing without trying to decode.
            If ByteArr.GetUpperBound(0) > 0 Then
                ' The MemoryStream is deliberately left open because an Image made with FromStream
                ' needs its stream for as long as the image is used. A decode failure returns
                ' Nothing.
                Dim ms As MemoryStream = New MemoryStream(ByteArr)
                img = Image.FromStream(ms)
            Else
                img = Nothing
            End If
            Return img
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    'ok,30.04.2016
    ''' <summary>
    ''' ok,30.04.2016
    ''' </summary>
    Public Function mod_public_Select_File(ByVal DefaultFileName As String, _
                                           ByVal FileExtension As String) As String
        Try
            ' The suggested name is sanitized first, so the dialog never starts with characters
            ' that are invalid in file names.
            Dim newFileName As String = mod_PUBLIC_FUNCTIONS.mod_public_Check_And_CorrectFileName(DefaultFileName)
            Dim sfd_save As New System.Windows.Forms.SaveFileDialog
            sfd_save.DefaultExt = "." & FileExtension
            ' FileExtension is given without a dot. For example, "pdf" yields the filter "pdf
            ' Files|*.pdf" and the default extension ".pdf".
            sfd_save.Filter = FileExtension & " Files|*." & FileExtension
            sfd_save.FileName = newFileName
            ' A cancelled dialog returns "", the same value as an error, so callers treat "" as no
            ' file chosen.
            If sfd_save.ShowDialog = DialogResult.OK Then
                Return sfd_save.FileName
            Else
                Return ""
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("540077766000" & vbNewLine & ex.ToString)
        End Try
        Return ""
    End Function

    'OK, 18.04.2016
    ''' <summary>
    ''' OK, 18.04.2016
    ''' </summary>
    Public Function mod_public_Send_Soap_Message(ByVal soapMessage As System.Xml.XmlDocument, _
                                                 ByVal v_HOST As String, _
                                                 ByVal SoapActionURL As String) As System.Xml.XmlDocument
        Dim xmlResponse As New System.Xml.XmlDocument()
        Try
            ' The full endpoint address is taken from v_HOST, and an invalid address throws out of
            ' this method because only WebException is caught.
            Dim uri As New Uri(v_HOST)
            Dim webRequest = DirectCast(System.Net.WebRequest.Create(uri), System.Net.HttpWebRequest)

            If webRequest IsNot Nothing Then
                webRequest.ContentType = "text/xml"
                webRequest.Method = "POST"
                webRequest.Headers.Add("SOAPAction", SoapActionURL)

                ' Sends the document's InnerXml encoded as UTF-8, with no XML declaration
                ' prepended.
                Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(soapMessage.InnerXml)
                ' The request is sent as HTTP/1.0 instead of the default 1.1.
                webRequest.ProtocolVersion = System.Net.HttpVersion.Version10

                ' ContentLength must be set before GetRequestStream is called, because writing the
                ' body fixes the request headers.
                webRequest.ContentLength = bytes.Length
                Dim requestStream As System.IO.Stream = webRequest.GetRequestStream()
                requestStream.Write(bytes, 0, bytes.Length)
                requestStream.Close()

                ' GetResponse throws a WebException for non-success HTTP status codes, and the
                ' Catch block below handles that case.
                Dim webResponce = webRequest.GetResponse()
                If webResponce IsNot Nothing Then
                    Dim responseStream As System.IO.Stream = webResponce.GetResponseStream()

                    Dim encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding("utf-8")
                    Dim responseStreamReader As New System.IO.StreamReader(responseStream, encoding)
                    Dim vText As String = responseStreamReader.ReadToEnd()
                    webResponce.Close()
                    xmlResponse = New System.Xml.XmlDocument()
                    ' With a Nothing XmlResolver, LoadXml resolves no external DTDs or entities
                    ' referenced by the response.
                    xmlResponse.XmlResolver = Nothing
                    xmlResponse.LoadXml(vText)
                Else
                    Throw New System.Exception(frm_lic_msgbox_Error_ReceiveResponse)
                End If
            End If
        Catch ex As System.Net.WebException
            ' A server error status, such as a SOAP fault returned with HTTP 500, still carries a
            ' body. That body is parsed and returned like a normal response.
            Dim responce = ex.Response

            ' If the response body is not valid XML, Load throws out of this method.
            If responce IsNot Nothing Then
                Using rStream = responce.GetResponseStream()
                    Dim sr = New System.IO.StreamReader(rStream)
                    Dim xdoc = New System.Xml.XmlDocument()
                    xdoc.XmlResolver = Nothing
                    xdoc.Load(sr)
                    xmlResponse = xdoc
                End Using
            Else

                ' Without any response (timeouts, DNS or connection failures), the error is
                ' rethrown with the WebException status and message appended.
                Throw New System.Exception(frm_lic_msgbox_Error_SOAP_Send & " - " & ex.Status & " - " & ex.Message)
            End If
        End Try
        Return xmlResponse
    End Function

    'OK,05.03.2016
    ''' <summary>
    ''' OK,05.03.2016
    ''' </summary>
    Public Sub mod_public_DotNetZIP_DECOMPRESS_ZIP_FILE(ByVal in_FileZipPath As String, _
                                                        ByVal in_OutputFolder As String)
        ' Extracts every entry under in_OutputFolder, keeping the archive's relative paths. The
        ' Using block releases the zip file afterwards.
        Using zip As ZipFile = ZipFile.Read(in_FileZipPath)
            zip.ExtractAll(in_OutputFolder)
        End Using
    End Sub

    'OK,24.02.2016
    ''' <summary>
    ''' OK,24.02.2016
    ''' </summary>
    Public Sub mod_public_DotNetZIP_COMPRESS_DIRECTORY(ByVal in_DirectoryPath As String, _
                                                       ByVal in_OutputFilePath As String)
        Dim zip As New ZipFile
        ' Adds the directory's files and subfolders recursively, then writes the archive to
        ' in_OutputFilePath.
        zip.AddDirectory(in_DirectoryPath)
        zip.Save(in_OutputFilePath)
    End Sub

    'ok,23.03.2016
    ''' <summary>
    ''' ok,23.03.2016
    ''' </summary>
    Public Sub mod_public_Update_LabelFont_ToFit(ByRef inLabel As UltraLabel, _
                                                  ByVal MaxFont As Integer)
        Try
            ' Empty text leaves the label's font untouched.
            If inLabel.Text.Length > 0 Then
                Dim int_fontSize1 As Int32 = 7
                ' The width and height are each reduced by a 3-pixel margin, so the text must fit
                ' with a little room to spare.
                Dim int_label_size As Integer = inLabel.Width - 3
                Dim int_label_height As Integer = inLabel.Height - 3
                Dim g As Graphics = inLabel.CreateGraphics()
                Dim Font_Old As Font
                Dim font_I As SizeF
                Dim Font_X As SizeF
                ' Tries sizes from MaxFont down to 7 points and keeps the first that fits. If
                ' MaxFont is below 7 the loop does not run and 7 is used.
                For i As Integer = MaxFont To 7 Step -1
                    Font_Old = New Font(inLabel.Font.FontFamily, i, inLabel.Font.Style)
                    font_I = g.MeasureString(inLabel.Text, Font_Old)
                    Font_X = g.MeasureString("X", Font_Old)
                    ' One extra "X" width is added as horizontal slack. For example, with MaxFont
                    ' 20, if sizes 20 to 15 are too wide and 14 fits, the label is set to 14.
                    If font_I.Height < int_label_height And font_I.Width + Font_X.Width < int_label_size Then
                        int_fontSize1 = i
                        Exit For
                    End If
                Next
                ' When no size fits, the fallback of 7 points is still applied, so long text may
                ' overflow at the smallest size.
                inLabel.Appearance.FontData.SizeInPoints = int_fontSize1
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("30054067300" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'ok,08.04.2016
    ''' <summary>
    ''' ok,08.04.2016
    ''' </summary>
    Public Sub mod_public_Load_AllImages_From_Resources()
        Try
            ' Fills the shared placeholder images from embedded resources. This must run before
            ' code that shows an empty article icon, an article image or a barcode reads these
            ' variables.
            var_image_article_icon = My.Resources.img_article_empty_48_x_48
            var_image_article_empty = My.Resources.img_article_empty_400_x_300
            var_image_barcode_empty = My.Resources.img_barcode_empty_170_x_46
        Catch ex As Exception
            mod_log_ErrorFileWrite("3233556504" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Module
