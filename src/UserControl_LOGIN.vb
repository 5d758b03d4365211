''' <summary>
''' Prijava u program. frm_MAIN ga prikazuje nakon pokretanja i nakon svakog računa (UC_BPOS_START___M_A_I_N).
''' Unesena lozinka ili očitana kartica (RF id, bar kod) traži se u radnim tablicama koje je
''' modDjelatnik_INIT_ALL_WORKING_TABLES učitala iz baze: prvo administratori (kontrolni centar), zatim
''' djelatnici po šifri pa po bar kodu (rad na blagajni). Naredba za izlaz (varConfig_BLUEPOS_NAREDBA_IZLAZ)
''' zatvara program.
''' </summary>
Public Class UserControl_LOGIN

    'forme i local variable:
    Public var_parentForm As frm_MAIN

    ''' <summary>
    ''' Prazan račun koji frm_MAIN daje u START_WORK; djelatnik koji se prijavi dobiva ga s upisanim podacima.
    ''' </summary>
    Public v_Current_RACUN As cls_main_RACUN

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "MAIN_INIT"
    ''' <summary>
    ''' Resets the screen for a new login. The unfiscalized labels stay empty until
    ''' SetNefiskaliziraniRacuniInfo fills them, and the debt label stays hidden until
    ''' Message_Dugovanje_SHOW shows it. This control has no separate method to hide the debt label,
    ''' so only this reset hides it again. Like every method here, failures are written to the error
    ''' log under a fixed code and are not rethrown.
    ''' </summary>
    Public Sub MAIN_INIT_____A_L_L()
        Try
            lbl_nefiskal_racuni_info.Text = ""
            lbl_nefiskal_napojnice_info.Text = ""
            lbl_nefiskal_eracuni_info.Text = ""
            lbl_dugovanje.Text = ""
            lbl_dugovanje.Visible = False
            TextBox_password.Text = ""

            ' Object type and name come from the licence config, so they are refreshed on every
            ' init rather than only once in the constructor.
            SetAllStaticStrings()

            ' Touch rad: prijava preko tipkovnice na ekranu. PC rad: Enter na tipkovnici (F opcije).
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                panel_keypad.Visible = False
                lbl_F_options.Visible = True
            Else
                panel_keypad.Visible = True
                lbl_F_options.Visible = False
            End If

            ' Skin colours are applied after the visibility switch, so the keypad buttons are
            ' styled whether or not the keypad is shown.
            Display_GUI()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub SetAllStaticStrings()
        Try
            ' The ampersand is doubled so the label shows it literally instead of treating it as a
            ' mnemonic prefix.
            lbl_ObjektType.Text = varConfig_LICENCE_WORK.str_CONFIG_ObjectType.Replace("&", "&&")
            lbl_ObjektName.Text = varConfig_LICENCE_WORK.str_CONFIG_ObjectName.Replace("&", "&&")
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760001" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "DISPLAY GUI"
    Public Sub Display_GUI()
        Try
            ' Every colour comes from the shared skin object, so a skin change only takes effect
            ' once this method runs again.
            Me.BackColor = ObjSkin_UC.Main_Panel_BackColor_1
            Me.ForeColor = ObjSkin_UC.Labels_ForeColor_Main
            ultra_panel_back.Appearance.BackColor = ObjSkin_UC.Main_Panel_BackColor_1

            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_ObjektType)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_ObjektName)
            SET_GUI_UC_ULTRA_LABEL_STATIC_3(lbl_date)
            SET_GUI_UC_ULTRA_LABEL_STATIC_3(lbl_Time)

            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_fiskalizacija_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_certifikat_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nap_uredaj_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nap_posl_prostor_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_stat_pdv)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_u_sustavu_pdv)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_racuni_info)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_napojnice_info)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_eracuni_info)
            SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_licence_expire)

            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_prijava)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_lozinka)
            SET_GUI_UC_TEXTBOX(TextBox_password)
            SET_GUI_UC_PANEL_TRANSPARENT(panel_keypad)
            ' The loop casts every control in panel_keypad to an UltraButton, so the panel must
            ' hold only such buttons. Any other control fails the cast, and the labels after the
            ' loop are left unstyled.
            For Each KeyBtn As Infragistics.Win.Misc.UltraButton In panel_keypad.Controls
                SET_GUI_UC_ULTRA_BUTTON_KEYBOARD(KeyBtn)
            Next
            SET_GUI_UC_ULTRA_LABEL_POPUST(lbl_popust)
            SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_dugovanje)
            SET_GUI_UC_ULTRA_LABEL_F_OPTION(lbl_F_options)
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' S pozadinskom slikom (ultra_panel_back) paneli su poluprozirni, bez nje prozirni.
    ''' </summary>
    Public Sub Display_GUI_PANELS_SEMI_TRANSPARENT()
        Try
            SET_GUI_UC_ULTRA_PANEL_LOGIN_SEMI_TRANSPARENT(panel_top)
            SET_GUI_UC_ULTRA_PANEL_LOGIN_SEMI_TRANSPARENT(panel_login)
            SET_GUI_UC_ULTRA_PANEL_LOGIN_SEMI_TRANSPARENT(panel_bottom)
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Display_GUI_PANELS_TRANSPARENT()
        Try
            SET_GUI_UC_ULTRA_PANEL_LOGIN_TRANSPARENT(panel_top)
            SET_GUI_UC_ULTRA_PANEL_LOGIN_TRANSPARENT(panel_login)
            SET_GUI_UC_ULTRA_PANEL_LOGIN_TRANSPARENT(panel_bottom)
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Panel prijave ostaje na sredini ekrana, ispod gornjeg panela s podacima objekta.
    ''' </summary>
    Private Sub ultra_panel_back_Resize(sender As Object, e As EventArgs) Handles ultra_panel_back.Resize
        Try
            Dim PointTemp As New Point
            ' The Double result of dividing by 2 is rounded when stored in the Integer coordinate.
            ' For example, a back width of 1025 and a login width of 600 gives 212.5, which
            ' becomes 212.
            PointTemp.X = (ultra_panel_back.Width - panel_login.Width) / 2
            ' Math.Max keeps the login panel from sliding up over panel_top. For example, with a
            ' back height of 768, a login height of 400 and a top height of 200, centring gives
            ' 184, so Y becomes 200.
            PointTemp.Y = Math.Max(panel_top.Height, (ultra_panel_back.Height - panel_login.Height) / 2)
            panel_login.Location = PointTemp
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760016" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "START WORK / PRIJAVA"
    Public Sub START_WORK(ByVal InObj As cls_main_RACUN)
        Try
            ' Only the reference is kept. StartOption_PRIJAVA_DJELATNIK writes the employee data
            ' into this same object before handing it back to frm_MAIN.
            v_Current_RACUN = InObj
            TextBox_password.Text = ""
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' frm_MAIN (KeyPreview) šalje tipke ovamo dok je prijava vidljiva u PC radu.
    ''' </summary>
    Public Sub UC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    ' SuppressKeyPress stops the Enter from also reaching the focused password box
                    ' as a character.
                    e.Handled = True
                    e.SuppressKeyPress = True
                    StartOption_PRIJAVA()
                Case Keys.Escape
                    e.Handled = True
                    ' Escape only clears the entry; no login attempt is made.
                    TextBox_password.Text = ""
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' U touch radu frm_MAIN ne prosljeđuje tipke, pa Enter čitača kartica stiže izravno u polje lozinke.
    ''' </summary>
    Private Sub TextBox_password_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_password.KeyDown
        Try
            ' This handler skips the PC case because there UC_KeyDown already receives the
            ' forwarded Enter, so a single Enter does not start the login twice.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC And e.KeyCode = Keys.Enter Then
                e.Handled = True
                e.SuppressKeyPress = True
                StartOption_PRIJAVA()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub btn_key_Click(sender As Object, e As EventArgs) Handles btn_key_0.Click, btn_key_1.Click, btn_key_2.Click, btn_key_3.Click,
        btn_key_4.Click, btn_key_5.Click, btn_key_6.Click, btn_key_7.Click, btn_key_8.Click, btn_key_9.Click, btn_key_C.Click, btn_key_OK.Click
        Try
            ' The buttons are told apart by control name. The digit buttons append their own
            ' caption, so each caption must be exactly the character to type.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "btn_key_OK"
                    ' Exit Sub skips the refocus below, since the login may already have switched
                    ' frm_MAIN to another screen.
                    StartOption_PRIJAVA()
                    Exit Sub
                Case "btn_key_C"
                    TextBox_password.Text = ""
                Case Else
                    TextBox_password.Text &= CType(sender, Infragistics.Win.Misc.UltraButton).Text
            End Select
            ' Focus returns to the password box after each click, so a card reader or keyboard can
            ' keep typing into it.
            TextBox_password.Select()
            TextBox_password.Focus()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Polje se uvijek briše, pa lozinka ne ostaje na ekranu ni nakon pogrešnog unosa.
    ''' </summary>
    Public Sub StartOption_PRIJAVA()
        Try
            Dim Unos As String = TextBox_password.Text
            TextBox_password.Text = ""
            ' Empty or whitespace-only input returns silently, without the wrong-password message.
            If Unos.Trim = "" Then Exit Sub

            ' The exit command is compared trimmed and case-insensitively, and an empty setting
            ' disables it. It is checked first, so a password equal to the command never reaches
            ' the administrator or employee lookups.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_NAREDBA_IZLAZ <> "" AndAlso Unos.Trim.ToLower = varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_NAREDBA_IZLAZ.Trim.ToLower Then
                StartOption_IZLAZ()
                Exit Sub
            End If

            ' The lookups receive the text as typed, without trimming. Administrators are checked
            ' first, so a value that matches both an administrator and an employee opens the
            ' control centre.
            Dim AdminRow As DataRow = modDjelatnik_Get_ADMINISTRATOR_Row(Unos)
            If AdminRow IsNot Nothing Then
                StartOption_PRIJAVA_ADMINISTRATOR(AdminRow)
                Exit Sub
            End If

            ' The employee code is tried first and the bar code only when no code matches.
            Dim DjelatnikRow As DataRow = modDjelatnik_Get_DJELATNIK_Row_BY_SIFRA(Unos)
            If DjelatnikRow Is Nothing Then
                DjelatnikRow = modDjelatnik_Get_DJELATNIK_Row_BY_BAR_CODE(Unos)
                ' The beep sounds only for a bar code match, and only when card sound signalling
                ' is enabled.
                If DjelatnikRow IsNot Nothing AndAlso varConfig_KARTICA_DJELATNIK.Kartica_SoundSignal Then Beep()
            End If
            If DjelatnikRow IsNot Nothing Then
                StartOption_PRIJAVA_DJELATNIK(DjelatnikRow)
                Exit Sub
            End If

            ' The error dialog is modal, so the refocus below runs only after it closes.
            Dim FrmMsg As New frm_Pub_MESSAGEBOX_TIMER(frm_SistPos_MsgBox_WRONG_PASSWORD, Enum_MessageBox.MSG_ERROR)
            FrmMsg.ShowDialog()
            TextBox_password.Select()
            TextBox_password.Focus()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub StartOption_PRIJAVA_ADMINISTRATOR(ByVal AdminRow As DataRow)
        ' The employee identity is reset to -1 and empty, so the shared globals show an
        ' administrator session only.
        pub_act_Djelatnik_ID = -1
        pub_act_Djelatnik_Name = ""
        pub_act_Admin_ID = mod_convert_data_DB_To_APP_Get_INTEGER(AdminRow("adm_id_pk"))
        pub_act_Admin_Name = mod_convert_data_DB_To_APP_Get_TEXT(AdminRow("adm_name"))

        ' The control centre is opened without a receipt; only an employee login fills
        ' v_Current_RACUN.
        var_parentForm.UC_BPOS_START___KONTROLNI_CENTAR()
    End Sub

    ''' <summary>
    ''' Licenca u statusu arhive (2) ne dopušta rad na blagajni: glavna forma se zatvara s Abort, a Sub main
    ''' tada javlja istek licence i gasi program. Kontrolni centar (arhiva) ostaje dostupan administratoru.
    ''' </summary>
    Private Sub StartOption_PRIJAVA_DJELATNIK(ByVal DjelatnikRow As DataRow)
        ' In this case none of the login globals or receipt fields are changed before the main
        ' form is told to abort.
        If varConfig_LICENCE_MAIN.var_PROGRAM_STATUS_ENUM = 2 Then
            var_ExitOK = True
            var_parentForm.DialogResult = DialogResult.Abort
            Exit Sub
        End If

        ' This mirrors the administrator branch: the administrator identity is cleared, so only
        ' the employee is marked active.
        pub_act_Admin_ID = -1
        pub_act_Admin_Name = ""
        pub_act_Djelatnik_ID = mod_convert_data_DB_To_APP_Get_INTEGER(DjelatnikRow("dj_id_pk"))
        pub_act_Djelatnik_Name = mod_convert_data_DB_To_APP_Get_TEXT(DjelatnikRow("dj_name"))

        v_Current_RACUN.Djelatnik_ID = pub_act_Djelatnik_ID
        v_Current_RACUN.Djelatnik_Name = pub_act_Djelatnik_Name
        ' OIB, mark and status are copied from the same row, so the receipt carries the data of
        ' whoever logged in.
        v_Current_RACUN.Djelatnik_OIB = mod_convert_data_DB_To_APP_Get_TEXT(DjelatnikRow("dj_oib"))
        v_Current_RACUN.Djelatnik_Oznaka = mod_convert_data_DB_To_APP_Get_TEXT(DjelatnikRow("dj_oznaka"))
        v_Current_RACUN.Djelatnik_Status = mod_convert_data_DB_To_APP_Get_TEXT(DjelatnikRow("dj_status"))
        ' prava rada na blagajni: voditelj (status V) ili djelatnik
        varConfig_DJELATNIK_VODITELJ_USED = If(v_Current_RACUN.Djelatnik_Status = str_frmDjelatnik_Status_VODITELJ.Substring(0, 1), varConfig_VODITELJSKI_DIO, varConfig_DJELATNIK_DIO)

        ' The filled receipt is passed back to frm_MAIN, which starts the employee work screen
        ' with it.
        var_parentForm.UC_BPOS_START___DJELATNIK(v_Current_RACUN)
    End Sub

    ''' <summary>
    ''' Nepotpisani racuni dostavljaju se kao kod pokretanja (Fiskalizacija kod pokretanja i izlaza, isti koraci
    ''' frm_Pub_SPLASHSCREEN_MAIN). var_ExitOK dopušta frm_MAIN da se zatvori; Sub main zatim završava program.
    ''' </summary>
    Private Sub StartOption_IZLAZ()
        If varConfig_RAD_OSNOVNO.varConfig_FISKALIZACIJA_ON_START_EXIT Then
            ' The splash form is created only to run its fiscalization steps in order: connection
            ' test, then the previous year, then the current year. Using disposes it afterwards,
            ' and it is never shown here.
            Using Splash As New frm_Pub_SPLASHSCREEN_MAIN
                Splash.mod_startup_Init_FISKALIZACIJA_CONNECTION_TEST()
                Splash.mod_startup_Init_FISKALIZACIJA_NEFISK_RACUNI_PREDHODNA_GODINA()
                Splash.mod_startup_Init_FISKALIZACIJA_NEFISK_RACUNI_TRENUTNA_GODINA()
            End Using
        End If
        ' The CSV backup runs on every exit, whether or not fiscalization on exit is enabled.
        mod_backup_restore_csv_ON_EXIT()
        ' The flag is set before Close, so the flag is already true when frm_MAIN starts closing.
        var_ExitOK = True
        var_parentForm.Close()
    End Sub
#End Region

#Region "INFO LABELE"
    Public Sub SetTime(ByVal InTime As Date)
        Try
            ' The dots in the date are literal, while the colon in the time format is the current
            ' culture's time separator. HH gives 24-hour time.
            lbl_date.Text = InTime.ToString("dd.MM.yyyy")
            lbl_Time.Text = InTime.ToString("HH:mm:ss")
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub LicenceWarning_SHOW(ByVal inMsg As String)
        Try
            ' The message is shown as given; LicenceWarning_HIDE both clears and hides it again.
            lbl_licence_expire.Text = inMsg
            lbl_licence_expire.Visible = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub LicenceWarning_HIDE()
        Try
            lbl_licence_expire.Text = ""
            lbl_licence_expire.Visible = False
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Message_Dugovanje_SHOW(ByVal inMsg As String)
        Try
            lbl_dugovanje.Text = inMsg
            lbl_dugovanje.Visible = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetNefiskaliziraniRacuniInfo(ByVal inObj As cls_fis_NEPOTPISANI_RACUNI_INFO)
        Try
            ' The same helper serves receipts, tips and e-invoices; each passes its own count, age
            ' in hours and pair of texts.
            SetNefiskaliziraniInfo_Label(lbl_nefiskal_racuni_info, inObj.Nepotpisani_Racuni_COUNT, inObj.Nepotpisani_Racuni_TOP_Sati_Razlika, strMAIN_BrojNefiskRacuna_NE_POSTOJI, strMAIN_BrojNefiskRacuna_POSTOJI)
            SetNefiskaliziraniInfo_Label(lbl_nefiskal_napojnice_info, inObj.Nepotpisane_Napojnice_COUNT, inObj.Nepotpisane_Napojnice_TOP_Sati_Razlika, strMAIN_BrojNefiskNapojnica_NE_POSTOJI, strMAIN_BrojNefiskNapojnica_POSTOJI)
            SetNefiskaliziraniInfo_Label(lbl_nefiskal_eracuni_info, inObj.Nepotpisani_ERacuni_COUNT, inObj.Nepotpisani_ERacuni_TOP_Sati_Razlika, strMAIN_BrojNefiskERacuna_NE_POSTOJI, strMAIN_BrojNefiskERacuna_POSTOJI)
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Isto pravilo kao u kontrolnom centru: 0 je OK, inače broj, a od 10 sati nadalje i starost u satima.
    ''' </summary>
    Private Sub SetNefiskaliziraniInfo_Label(ByVal inLabel As Infragistics.Win.Misc.UltraLabel, ByVal inCount As Integer, ByVal inSati As Integer, ByVal inTextNema As String, ByVal inTextIma As String)
        ' A count of 0 ignores the hours. For example, count 3 and 12 hours gives the "exists"
        ' text plus " (3)  12 sati", while count 3 and 9 hours gives only " (3)" after the text.
        If inCount = 0 Then
            inLabel.Text = inTextNema
            SET_GUI_UC_ULTRA_LABEL_OK(inLabel)
        Else
            inLabel.Text = inTextIma & " (" & inCount & ")"
            If inSati >= 10 Then inLabel.Text = inLabel.Text & "  " & inSati.ToString & " sati"
            SET_GUI_UC_ULTRA_LABEL_ERROR(inLabel)
        End If
    End Sub

    ''' <summary>
    ''' Each text goes to its own label, and the matching flag chooses the error colour or the
    ''' static colour.
    ''' </summary>
    Public Sub SetFiskalizacijaInfo(ByVal inFiskText As String, ByVal inFiskError As Boolean, ByVal inCertText As String, ByVal inCertError As Boolean, ByVal inPoslProsText As String, ByVal inPoslProsError As Boolean, ByVal inNapUredajText As String, ByVal inNapUredajError As Boolean, inUsustavuPDV As Boolean)
        Try
            lbl_fiskalizacija_settings.Text = inFiskText
            lbl_fiskalizacija_settings.Appearance.ForeColor = If(inFiskError, ObjSkin_UC.Labels_ForeColor_Error, ObjSkin_UC.Labels_ForeColor_Static)
            lbl_certifikat_settings.Text = inCertText
            lbl_certifikat_settings.Appearance.ForeColor = If(inCertError, ObjSkin_UC.Labels_ForeColor_Error, ObjSkin_UC.Labels_ForeColor_Static)
            lbl_nap_posl_prostor_settings.Text = inPoslProsText
            lbl_nap_posl_prostor_settings.Appearance.ForeColor = If(inPoslProsError, ObjSkin_UC.Labels_ForeColor_Error, ObjSkin_UC.Labels_ForeColor_Static)
            lbl_nap_uredaj_settings.Text = inNapUredajText
            lbl_nap_uredaj_settings.Appearance.ForeColor = If(inNapUredajError, ObjSkin_UC.Labels_ForeColor_Error, ObjSkin_UC.Labels_ForeColor_Static)

            ' VAT registration is shown as yes or no, with "no" in the error colour.
            If inUsustavuPDV Then
                lbl_u_sustavu_pdv.Text = str_DA
                lbl_u_sustavu_pdv.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Main
            Else
                lbl_u_sustavu_pdv.Text = str_NE
                lbl_u_sustavu_pdv.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Error
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119760015" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
