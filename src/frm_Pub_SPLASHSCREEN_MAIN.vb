' Shows a full-screen startup splash that runs the program's initialisation in a fixed sequence
' and reports each step's progress on its labels. The constructor styles the form, Load starts a
' one-shot timer, and the timer's tick calls the mod_startup_Init_* methods in order, turning each
' step's label from "in progress" to "done". Later steps rely on state that earlier steps leave
' behind: configuration, licence objects, the main form and the fiscal connection flag. A failure
' shows a message and ends the process, while success sets FormCloseOK and then an OK
' DialogResult, which closes the form so that the caller can continue.
Imports System.Security.Cryptography.X509Certificates

Public Class frm_Pub_SPLASHSCREEN_MAIN

#Region "Declarations"

    ''' <summary>
    ''' Gate read by FormClosing: while it is False every close request is cancelled, so the splash
    ''' can only close once the tick sequence has finished.
    ''' </summary>
    Private FormCloseOK As Boolean = False
    ''' <summary>
    ''' Pause, in milliseconds, taken after each Application.DoEvents in the tick, giving the
    ''' freshly set "in progress" label a moment to repaint before the next blocking step starts.
    ''' </summary>
    Private ThreadWaitMiliSec As Integer = 10
    ''' <summary>
    ''' Set only by mod_startup_Init_FISKALIZACIJA_CONNECTION_TEST after a successful echo; both
    ''' unfiscalised-invoice checks skip their work while it is False.
    ''' </summary>
    Private Fisk_CONNECTION_OK As Boolean = False
    ''' <summary>
    ''' Set by pressing F1 during startup; passed to Init_Config_REMOTE_USERS and forces the licence
    ''' dialog in mod_startup_Init_CHECK_HWID_LICENCE even when the licence is valid.
    ''' </summary>
    Dim Licence_F1_Pressed_Flag As Boolean = False

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Builds and styles the splash without running any startup work; that is deferred to
    ''' Timer_START so the form can appear first.
    ''' </summary>
    Public Sub New()
        Try
            ' Ovim pozivom se inicijaliziraju svi objekti koji su definirani u Forme Designeru.
            InitializeComponent()

            ' Punjenje cijelog ekrana do rubova
            ultra_panel_back.Dock = DockStyle.Fill

            ' Labels are cleared before the static captions and colours are applied, so each
            ' progress label starts blank and gets text only when its step begins.
            Clear_ALL_Labels()
            SetAllStaticStrings()
            Display_GUI()

        Catch ex As Exception
            ' Constructor errors are only written to the error log under a numeric code, so the
            ' form can still be shown with partial styling.
            mod_log_ErrorFileWrite("39936000" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Load only arms the timer, because the first tick fires from the message loop after the form
    ''' is shown, which lets the splash paint before the long, blocking sequence runs.
    ''' </summary>
    Private Sub frm_Pub_SPLASHSCREEN_MAIN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' With a 100 ms interval, the first tick comes roughly 0.1 s after Load.
            Timer_START.Interval = 100
            Timer_START.Enabled = True

        Catch ex As Exception
            mod_log_ErrorFileWrite("39936001" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Blocks every close, including the user's, until FormCloseOK is True.
    ''' </summary>
    Private Sub frm_Pub_SPLASHSCREEN_MAIN_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Setting DialogResult at the end of the tick also raises FormClosing, so FormCloseOK
            ' has to be True before that point or the OK close would be cancelled as well.
            If FormCloseOK = False Then
                e.Cancel = True
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("39936002" + vbCrLf + ex.ToString)
        End Try
    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Watches for plain F1 (KeyData must equal Keys.F1, so Shift+F1 does not match) to request the
    ''' licence dialog. The keypress can only be handled while the tick pumps messages through
    ''' Application.DoEvents, so it takes effect only if pressed before steps 5 and 7 read the flag.
    ''' </summary>
    Private Sub frm_Pub_SPLASHSCREEN_MAIN_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Pozivaj frm_Service_Info_LICENCA_Main samo ako zelis promijeniti
            If e.KeyData = Keys.F1 Then
                ' Disabling the form and turning off KeyPreview stops further keys from reaching
                ' this handler, so the flag is set once.
                Me.Enabled = False
                Me.KeyPreview = False
                Licence_F1_Pressed_Flag = True
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("39922001" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Empties every progress label. Each one later receives str_U_TIJEKU and then str_ZAVRSENO
    ''' from the tick.
    ''' </summary>
    Public Sub Clear_ALL_Labels()
        Try
            Me.lbl_inic_resursa.Text = ""
            Me.lbl_inic_racunala.Text = ""
            Me.lbl_test_baze_podataka.Text = ""
            Me.lbl_ucit_knjig_liste.Text = ""
            Me.lbl_provjera_BluePOS_Lic.Text = ""
            Me.lbl_inic_objekata.Text = ""
            Me.lbl_inic_baze_podataka.Text = ""
            Me.lbl_zapis_početka_rada.Text = ""
            Me.lbl_Provjera_AutoTasks.Text = ""
            Me.lbl_inic_certifikata.Text = ""
            Me.lbl_inic_specificnih_postavki.Text = ""
            Me.lbl_inic_grafičkog_sucelja.Text = ""
            Me.lbl_Ucitavanje_master_modula.Text = ""
            Me.lbl_Provjera_Nadogradnje.Text = ""
            Me.lbl_Test_veze_fiskalizacija.Text = ""
            Me.lbl_Provjera_nefisk_racuna.Text = ""
        Catch ex As Exception
            mod_log_ErrorFileWrite("39936003" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the window title, the heading, each static step caption and the footer. Captions come
    ''' from shared string variables, so those must be loaded before the form is constructed.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "BluePOS"

            lbl_main.Text = str_UCITAVANJE_PROGRAMA_U_TIJEKU
            lbl_stat_1.Text = str_PT_INICIJALIZACIJA_RESURSA
            lbl_stat_2.Text = str_PT_IDENTIFIKACIJA_RACUNALA
            lbl_stat_3.Text = str_PT_TESTIRANJE_BAZE_PODATAKA
            lbl_stat_5.Text = str_PT_UCITAVANJE_KNJIGOVODSTVENE_LISTE
            lbl_stat_6.Text = str_PT_PROVJERA_BLUE_POS_LICENCE
            lbl_stat_7.Text = str_PT_INICIJALIZACIJA_OBJEKATA
            lbl_stat_8.Text = str_PT_INICIJALIZACIJA_BAZE_PODATAKA
            lbl_stat_9.Text = str_PT_ZAPISIVANJE_POCETKA_RADA
            lbl_stat_10.Text = str_PT_INICIJALIZACIJA_CERTIFIKATA
            lbl_stat_12.Text = str_PT_INICIJALIZACIJA_SPECIFICNIH_POSTAVKI
            lbl_stat_13.Text = str_PT_INICIJALIZACIJA_GRAFICKOG_SUCELJA
            lbl_stat_14.Text = str_PT_PROVJERA_INTERNET_VEZE
            lbl_stat_16.Text = str_PT_TEST_VEZE_NA_FISKALIZACIJU
            lbl_stat_17.Text = str_PT_PROVJERA_NEFISKALIZIRANIH_RACUNA
            lbl_stat_18.Text = str_PT_PROVJERA_AUTOMATSKIH_ZADATAKA
            lbl_stat_19.Text = str_PT_PROVJERA_NADOGRADNJE

            lbl_bottom_1.Text = "Dorlavio d.o.o."
            lbl_bottom_2.Text = "w. w. w .    p o s - s h o p . e x a m p l e"
            ' The version text is read from varConfig_Version_PROGRAM when the form is built, so
            ' that object must already exist then.
            lbl_bottom_version.Text = "V. " + varConfig_Version_PROGRAM.Get_Version_String

        Catch ex As Exception
            mod_log_ErrorFileWrite("39936004" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Gives each label group its colour: step captions silver, progress labels white, and the
    ''' heading and footer DodgerBlue. All label backgrounds are transparent so the semi-transparent
    ''' panels show through. ForeColorDisabled is set to the same colour so that disabling the form
    ''' after F1 does not grey the text.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            ' Obavezno do Gui-ja, jer je ovo correct way za display
            Me.BackColor = Color.Black
            ultra_panel_back.Appearance.BackColor = Color.Black

            ' The centre and bottom panels become black with a partial alpha over the black
            ' background panel.
            MyPrivate_GUI_ULTRA_PANEL_SEMI_TRANSPARENT(ultrapanel_center)
            MyPrivate_GUI_ULTRA_PANEL_SEMI_TRANSPARENT(ultra_panel_bottom)

            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_1)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_2)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_3)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_5)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_6)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_7)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_8)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_9)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_10)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_12)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_13)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_14)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_16)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_17)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_18)
            MyPrivate_GUI_ULTRA_LABEL_STATIC(lbl_stat_19)

            ' Progress labels start white and are switched to PaleGreen by
            ' MyPrivate_GUI_ULTRA_LABEL_DONE when their step finishes.
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_inic_resursa)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_inic_racunala)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_test_baze_podataka)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_ucit_knjig_liste)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_provjera_BluePOS_Lic)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_inic_objekata)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_inic_baze_podataka)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_zapis_početka_rada)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_Provjera_AutoTasks)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_inic_certifikata)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_inic_specificnih_postavki)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_inic_grafičkog_sucelja)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_Ucitavanje_master_modula)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_Provjera_Nadogradnje)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_Test_veze_fiskalizacija)
            MyPrivate_GUI_ULTRA_LABEL_PROGRESS(lbl_Provjera_nefisk_racuna)

            MyPrivate_GUI_ULTRA_LABEL_MAIN(lbl_main)
            MyPrivate_GUI_ULTRA_LABEL_MAIN(lbl_bottom_1)
            MyPrivate_GUI_ULTRA_LABEL_MAIN(lbl_bottom_2)
            MyPrivate_GUI_ULTRA_LABEL_MAIN(lbl_bottom_version)

        Catch ex As Exception
            mod_log_ErrorFileWrite("39936005" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the centre panel centred whenever the docked background panel changes size, for
    ''' example on the first layout after Dock = Fill.
    ''' </summary>
    Private Sub ultra_panel_back_Resize(sender As Object, e As System.EventArgs) Handles ultra_panel_back.Resize
        Try
            Dim PointTemp As Point
            PointTemp = New Point

            ' The "/" operator yields a Double that is rounded into the Integer coordinate with
            ' round-half-to-even. For example, a 1025-wide background and a 400-wide centre panel
            ' give 312.5, which becomes 312.
            PointTemp.X = (((ultra_panel_back.Width) - (ultrapanel_center.Width)) / 2)
            PointTemp.Y = (((ultra_panel_back.Height) - (ultrapanel_center.Height)) / 2)

            ultrapanel_center.Location = PointTemp

        Catch ex As Exception
            mod_log_ErrorFileWrite("39936006" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole startup sequence on the UI thread in one tick. Order matters: licence and
    ''' configuration objects, the database, the main form and Fisk_CONNECTION_OK are produced by
    ''' earlier steps and consumed by later ones. Any exception that escapes a step shows its
    ''' message and ends the process.
    ''' </summary>
    Private Sub Timer_START_Tick(sender As System.Object, e As System.EventArgs) Handles Timer_START.Tick
        Try
            ' The timer is stopped first so the sequence runs once, even though DoEvents inside
            ' the tick would otherwise let another tick fire.
            Timer_START.Enabled = False

            '1 INICIJALIZACIJA RESURSA
            lbl_inic_resursa.Text = str_U_TIJEKU
            ' Each step follows the same pattern: set the label to "in progress", pump messages so
            ' it repaints (and so F1 can be handled), pause briefly, run the step, then colour the
            ' label green and mark it done.
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            mod_startup_Init_RESURSI()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_inic_resursa)
            lbl_inic_resursa.Text = str_ZAVRSENO

            '2 IDENTIFIKACIJA RACUNALA
            lbl_inic_racunala.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            mod_startup_Init_HW_INFO()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_inic_racunala)
            lbl_inic_racunala.Text = str_ZAVRSENO

            '3 UCITAVANJE MASTER POSTAVKI
            lbl_Ucitavanje_master_modula.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            ' Master settings are loaded before the update check in step 4, and both run before
            ' the licence step. mod_startup_Init_MASTER_ALL tests the licence itself before
            ' contacting the server.
            mod_startup_Init_MASTER_ALL()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_Ucitavanje_master_modula)
            lbl_Ucitavanje_master_modula.Text = str_ZAVRSENO

            '4 PROVJERA NADOGRADNJE
            lbl_Provjera_Nadogradnje.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            mod_startup_Init_AZURIRANJE()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_Provjera_Nadogradnje)
            lbl_Provjera_Nadogradnje.Text = str_ZAVRSENO

            '5 UCITAVANJE KNJIGOVODSTVENE LISTE
            lbl_ucit_knjig_liste.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            ' Receives Licence_F1_Pressed_Flag, so an F1 press that arrives before this point also
            ' affects remote-user initialisation.
            mod_startup_Init_REMOTE_USERS()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_ucit_knjig_liste)
            lbl_ucit_knjig_liste.Text = str_ZAVRSENO

            '6 TESTIRANJE BAZE PODATAKA
            lbl_test_baze_podataka.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            mod_startup_Init_TEST_DATABASE()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_test_baze_podataka)
            lbl_test_baze_podataka.Text = str_ZAVRSENO

            '7 PROVJERA BLUE POS LICENCE
            lbl_provjera_BluePOS_Lic.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            ' This step can replace the work licence and, for the accounting user type, the
            ' database configuration and name prefix that all later database steps use.
            mod_startup_Init_CHECK_HWID_LICENCE()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_provjera_BluePOS_Lic)
            lbl_provjera_BluePOS_Lic.Text = str_ZAVRSENO

            '8 INICIJALIZACIJA OBJEKATA
            lbl_inic_objekata.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            ' Step 8 recreates the touch keyboards and the day selector even if step 7 already
            ' built them for the licence dialog.
            mod_startup_Init_MEMORY_OBJECTS()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_inic_objekata)
            lbl_inic_objekata.Text = str_ZAVRSENO

            '9 INICIJALIZACIJA BAZE PODATAKA
            lbl_inic_baze_podataka.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            mod_startup_Init_DATABASE()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_inic_baze_podataka)
            lbl_inic_baze_podataka.Text = str_ZAVRSENO

            '10 ZAPISIVANJE POCETKA RADA
            lbl_zapis_početka_rada.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            mod_startup_Init_INSERT_START_LOG()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_zapis_početka_rada)
            lbl_zapis_početka_rada.Text = str_ZAVRSENO

            '10 Provjera auto zadataka
            lbl_Provjera_AutoTasks.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            mod_startup_Init_PROVJERA_AUTO_ZADATAKA()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_Provjera_AutoTasks)
            lbl_Provjera_AutoTasks.Text = str_ZAVRSENO

            '11 INICIJALIZACIJA CERTIFIKATA
            lbl_inic_certifikata.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            mod_startup_Init_CERTIFIKAT()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_inic_certifikata)
            lbl_inic_certifikata.Text = str_ZAVRSENO

            '11 INICIJALIZACIJA SPECIFICNIH POSTAVKI
            lbl_inic_specificnih_postavki.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            mod_startup_Init_CUSTOM_OPTIONS()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_inic_specificnih_postavki)
            lbl_inic_specificnih_postavki.Text = str_ZAVRSENO

            '12 INICIJALIZACIJA GRAFICKOG SUCELJA
            lbl_inic_grafičkog_sucelja.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            mod_startup_Init_MAIN_FORM()
            ' Trigger checking runs only for the cash-register user type and only after the main
            ' form exists, and it is still counted under the GUI step's label.
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
                ' Odrzavanja
                mod_database_DATABASE_CHECK_ALL_TRIGGERS_EXISTS()
            End If
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_inic_grafičkog_sucelja)
            lbl_inic_grafičkog_sucelja.Text = str_ZAVRSENO

            '16 TEST VEZE NA FISKALIZACIJU
            lbl_Test_veze_fiskalizacija.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            ' This must run before the unfiscalised-invoice checks, because they proceed only when
            ' it has set Fisk_CONNECTION_OK.
            mod_startup_Init_FISKALIZACIJA_CONNECTION_TEST()
            MyPrivate_GUI_ULTRA_LABEL_DONE(lbl_Test_veze_fiskalizacija)
            lbl_Test_veze_fiskalizacija.Text = str_ZAVRSENO

            '17 PROVJERA NEFISKALIZIRANIH RACUNA
            lbl_Provjera_nefisk_racuna.Text = str_U_TIJEKU
            Application.DoEvents() : Threading.Thread.Sleep(ThreadWaitMiliSec)
            ' Previous-year invoices are processed before current-year ones. Neither call has its
            ' own label, so they appear under lbl_Provjera_nefisk_racuna, which is never marked
            ' done.
            mod_startup_Init_FISKALIZACIJA_NEFISK_RACUNI_PREDHODNA_GODINA()
            mod_startup_Init_FISKALIZACIJA_NEFISK_RACUNI_TRENUTNA_GODINA()
            ' Refreshes the main form's unfiscalised-invoice info after the two checks above may
            ' have changed it.
            mod_startup_Init_FISKALIZACIJA_DISPLAY_INFO() ' First display
            ' The terms-of-use check below may end the process if the user does not accept, even
            ' after every earlier step has succeeded.
            mod_master_MASTER_OBJECT_APPLY_PING()

            '19 Provjera uvjeta koristenja
            mod_startup_Init_UVJETI_KORISTENJA_INFO()

            ' These three calls run after all checks, just before the splash is allowed to close.
            Set_FISKALIZACIJA2_Active()
            Set_NAPOJNICA_Active()
            Set_POV_NAK_Active()
            ' Must precede the DialogResult assignment so that FormClosing lets the resulting
            ' close through.
            FormCloseOK = True

            ' Assigning DialogResult on a modally shown form closes it, handing OK back to the
            ' caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

            ' Any unhandled step failure is fatal: the message is shown modally, then End
            ' terminates the application without returning to the caller.
            Dim FormMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FormMsg.ShowDialog()
            End

        End Try
    End Sub

    ''' <summary>
    ''' Makes an UltraPanel black and partly transparent (AlphaLevel 120), so the black form shows
    ''' through it.
    ''' </summary>
    Public Sub MyPrivate_GUI_ULTRA_PANEL_SEMI_TRANSPARENT(ByRef inObj As Infragistics.Win.Misc.UltraPanel)
        Try
            inObj.Appearance.BackColor = Color.Black
            inObj.Appearance.AlphaLevel = 120
        Catch ex As Exception
            mod_log_ErrorFileWrite("400534535014" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Heading and footer style: DodgerBlue text on a transparent background.
    ''' </summary>
    Private Sub MyPrivate_GUI_ULTRA_LABEL_MAIN(ByRef inLabel As Infragistics.Win.Misc.UltraLabel)
        Try
            inLabel.Appearance.ForeColor = Color.DodgerBlue
            inLabel.Appearance.ForeColorDisabled = Color.DodgerBlue
            inLabel.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_log_ErrorFileWrite("39936032" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Step caption style: silver text on a transparent background.
    ''' </summary>
    Private Sub MyPrivate_GUI_ULTRA_LABEL_STATIC(ByRef inLabel As Infragistics.Win.Misc.UltraLabel)
        Try
            inLabel.Appearance.ForeColor = Color.Silver
            inLabel.Appearance.ForeColorDisabled = Color.Silver
            inLabel.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_log_ErrorFileWrite("39936030" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Progress label style while a step is pending or running: white text on a transparent
    ''' background.
    ''' </summary>
    Private Sub MyPrivate_GUI_ULTRA_LABEL_PROGRESS(ByRef inLabel As Infragistics.Win.Misc.UltraLabel)
        Try
            inLabel.Appearance.ForeColor = Color.White
            inLabel.Appearance.ForeColorDisabled = Color.White
            inLabel.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_log_ErrorFileWrite("39936031" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Marks a finished step by changing only the text colour to PaleGreen, keeping the transparent
    ''' background set earlier.
    ''' </summary>
    Private Sub MyPrivate_GUI_ULTRA_LABEL_DONE(ByRef inLabel As Infragistics.Win.Misc.UltraLabel)
        Try
            inLabel.Appearance.ForeColor = Color.PaleGreen
            inLabel.Appearance.ForeColorDisabled = Color.PaleGreen
        Catch ex As Exception
            mod_log_ErrorFileWrite("39936010" + vbCrLf + ex.ToString)
        End Try
    End Sub

#End Region

#Region "Console Functions"

    ''' <summary>
    ''' Step 1: prepares the temp folder, then loads every configuration object in sequence. Later
    ''' loads and derived values depend on earlier ones, for example the skin objects need
    ''' Init_Config_SKIN and the work licence clone needs Init_Config_LICENCE. After loading, it
    ''' checks for an already running instance and then the clock. Some loaders may open dialogs, as
    ''' the existing comment notes.
    ''' </summary>
    Public Sub mod_startup_Init_RESURSI()
        '1 Temp folder (LOG, QR-codes, ERACUN ...
        mod_filesystem_temp_folder_INIT_TEMP_FOLDER()

        '2 Init Config MASTER
        Init_Config_MASTER()
        ' First init
        mod_public_Load_AllImages_From_Resources()

        '3 Init Config DB NAME PREFIX
        DBNamePrefix = Get_Config_DB_NAME_PREFIX()

        '4 Inicijalizacija config varijabli - WORK_VARIABLES
        Init_Config_WORK_VARIABLES()

        '5 Inicijalizacija config varijabli - SUPER_ADMIN
        Init_Config_SUPER_ADMIN()

        '6 Inicijalizacija config varijabli - PODESAVANJE_RADA
        Init_Config_PODESAVANJE_RADA_RACUNI()
        Init_Config_PODESAVANJE_RADA_PONUDE()
        Init_Config_PODESAVANJE_RADA_NAPOJNICE()
        Init_Config_PODESAVANJE_RADA_TABLICA_RACUN()

        '7 Inicijalizacija config varijabli - NIVO_CIJENA
        Init_Config_NIVO_CIJENA_OPIS()
        Init_Config_NIVO_CIJENA_POSTAVKE()

        '8 Inicijalizacija config varijabli - RADNO_VRIJEME
        Init_Config_RADNO_VRIJEME()

        '9 Inicijalizacija config varijabli - EXT_SUSTAVI
        Init_Config_EXT_SUSTAVI_MOJ_E_RACUN()
        Init_Config_EXT_SUSTAVI_E_POSLOVANJE()
        Init_Config_EXT_SUSTAVI_IE_RACUNI()
        Init_Config_EXT_SUSTAVI_QR_KOD_CJENIK()
        Init_Config_EXT_SUSTAVI_GOCRYPTO()
        Init_Config_EXT_SUSTAVI_SOLVEVO()

        '10 eRacun posrednik
        Init_Config_EXTERNAL_ERACUN_POSREDNIK()

        ' These loaders have no numbered comments and run between the e-invoice intermediary and
        ' the e-invoice settings.
        Init_Config_SQL_SERVER_SERVICE()
        Init_Config_FILTIRANA_TOUCH_GRUPA()
        Init_Config_IZVJESCA_KNJIGOVODJA()
        ' Moze zavrsiti u message box, da prijavi noob da setup-a nemre radit bez popunjavanja
        Init_Config_ERACUN_POSTAVKE()

        ' ACTIVE
        Init_Config_MAIN()

        ' RACUN LAST ID WATCHER
        Init_Config_RACUN_LAST_ID_WATCHER()

        Init_Config_DJELATNIK_DIO()
        Init_Config_VODITELJSKI_DIO()

        ' Invoice and offer layout settings load after the employee and manager sections.
        Init_Config_IZGLED_RACUNA()
        Init_Config_IZGLED_PONUDE()

        ' Scale settings are loaded before the POS printer configuration.
        Init_Config_VAGA()

        '11 Init POS PRINTER
        Init_Config_POS_printer_MAIN()
        'ACTIVE
        Init_Config_KASA_INFO()

        '14 Init Database
        Init_Config_DATABASE()

        '15 Init TOUCH GRUPE I ARTIKLI
        Init_Config_TOUCH_GRUPE_ARTIKLI()

        '16 Init TOUCH_SCREEN_ARTIKLI_FONT
        Init_Config_TOUCH_SCREEN_ARTIKLI_FONT()

        '17 Init BARCODE SCANNER
        Init_Config_BARCODE_SCANNER()

        'ACTIVE
        Init_Config_KARTICA_DJELATNIK()

        'ACTIVE
        Init_Config_DISPLAY_KUPAC()

        Init_Config_M2PAY()

        Init_Config_COMP_LOGO_BMP()

        Init_Config_DISCOUNT()

        'ACTIVE
        Init_Config_MDF_BACKUP()
        Init_Config_CSV_BACKUP()

        Init_Config_PRINT_NALJEPNICE()
        Init_Config_PRINT_OPTIONS()

        Init_Config_AUTOPOREZ()

        Init_Config_TOP_ARTIKLI_TOUCH_GROUP()

        Init_Config_EMAIL_SENDER_PRILAGODENI()
        Init_Config_EMAIL_SENDERS_PREDEFINED()
        Init_Config_EMAIL_RECIPIENTS()
        Init_Config_EMAIL_TEXT()
        Init_Config_EMAIL_SENDER_SETTINGS()

        Init_Config_CUSTOM_OPTIONS()

        ' IZ DObAVA, NEW
        Load_KPD()

        Init_Config_PREDEFINIRANE_NAPOMENE_ARTIKLI()
        Init_Config_PREDEFINIRANE_NAPOMENE_RACUN()

        'ACTIVE
        Init_Config_LICENCE()

        'ACTIVE
        Init_Config_SKIN()

        '13 Init KOMUNIKACIJE SA FISKALIZACIJOM
        Init_Config_FISKALIZACIJA()

        ' Both skin objects are built from the skin index just loaded by Init_Config_SKIN, so this
        ' has to stay after that call.
        mod_STARTUP.ObjSkin_UC = mod_skin_colors_GetSkin_UC_Main(varConfig_SKIN.var_CONFIG_SkinIndex)
        mod_STARTUP.ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(varConfig_SKIN.var_CONFIG_SkinIndex)

        ' The first working licence is a clone of the main one. Step 7 may replace it later,
        ' depending on the user type.
        varConfig_LICENCE_WORK = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)

        ' VARIABLE ExcelExporterObj
        mod_STARTUP.ExcelExporterObj = New cls_rest_EXCEL_EXPORT

        ' If another instance is running, startup continues only when the configuration allows
        ' multiple starts. Otherwise a timed error dialog is shown and End stops this instance.
        Dim CheckMulti As Boolean = mod_public_Check_BluePOS_Process_AlreadyStarted()
        If CheckMulti Then
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_MULTI_START Then
                ' Skip!
            Else
                Dim FormMsg As New frm_Pub_MESSAGEBOX_TIMER(msgbox_startup_InstanceExists, Enum_MessageBox.MSG_ERROR)
                FormMsg.ShowDialog()
                End
            End If
        End If

        ' The clock check and the saving of the current time happen last in step 1, after all
        ' configuration has loaded.
        mod_CLOCK.mod_clock_Check_BIOS_Clock()
        mod_CLOCK.mod_clock_Save_Current_TIME()

    End Sub

    ''' <summary>
    ''' Step 2: hardware info collection is delegated entirely to mod_lic_INIT_HW_INFO.
    ''' </summary>
    Public Sub mod_startup_Init_HW_INFO()
        mod_lic_INIT_HW_INFO()
    End Sub

    ''' <summary>
    ''' Step 6: the cash-register type first checks the database service. Every type except the
    ''' accounting one then tests the database host, which sets var_DBhost_OK.
    ''' </summary>
    Public Sub mod_startup_Init_TEST_DATABASE()
        ' Moramo napraviti listu svih DB koje nam trebaju, i DBname
        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then

            ' Instalirana DB, ali ne na lokalnu masinu
            mod_database_DATABASE_CHECK_SERVICE()

        End If
        ' The accounting type skips the host test here; its database settings are swapped for the
        ' remote user's in step 7.
        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM <> Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
            TestDbaseHOST_MAIN()
        End If
    End Sub

    ''' <summary>
    ''' Step 5: hands the F1 flag to remote-user initialisation, so an early F1 press changes how
    ''' users are loaded.
    ''' </summary>
    Public Sub mod_startup_Init_REMOTE_USERS()
        ' USER ili ADMIN INIT
        Init_Config_REMOTE_USERS(Licence_F1_Pressed_Flag)
    End Sub

    ''' <summary>
    ''' Step 7: validates the hardware ID and the licence, opens the licence dialog when needed,
    ''' picks the working licence and database settings by user type, and in development mode lets
    ''' the program type be overridden. Cancelling any dialog here ends the process.
    ''' </summary>
    Public Sub mod_startup_Init_CHECK_HWID_LICENCE()
        ' Prvi Raw puta rada aplikacije, pripremanje potrebnih informacija i vraceno odobrenje
        If HW_ID_Long = "" Then
            ' Without a hardware ID the licence cannot be checked, so the error is shown and End
            ' stops the program.
            Dim FormMsg As New frm_Pub_MESSAGEBOX(msgbox_startup_GET_HWID_Error, Enum_MessageBox.MSG_ERROR)
            FormMsg.ShowDialog()
            End
        End If

        ' The licence result is computed once and reused for both the reset and the dialog
        ' decision below.
        Dim LICENCE_IS_OK As Boolean = mod_lic_Is_licence_OK(varConfig_LICENCE_MAIN)
        If LICENCE_IS_OK = False Then
            ' Prisiljavamo ADMINA da traži ponovnu aktivaciju licence
            varConfig_LICENCE_MAIN.var_MAIN_ACTIVATION_CODE = ""
            ' An invalid licence is reset to unregistered and inactive with no activation code,
            ' and then saved, so the reset persists across restarts until it is reactivated.
            varConfig_LICENCE_MAIN.var_LIC_TYPE_ENUM = Enum_Lic_Type.NEREGISTRIRANO
            varConfig_LICENCE_MAIN.var_PROGRAM_STATUS_ENUM = Enum_LIC_STATUS.NEAKTIVNO
            varConfig_LICENCE_MAIN.var_PROGRAM_STATUS_TEXT = str_NEAKTIVNO


            ' Snimi promjene
            modFile_SaveObject_Serialized(varConfig_LICENCE_MAIN, app_directory + "\" + str_CONFIG_FILE_NAME_Licence)
        End If

        ' Either an invalid licence or an F1 press opens the licence dialog.
        If LICENCE_IS_OK = False Or Licence_F1_Pressed_Flag = True Then

            ' Touch keyboards and the day selector are created and styled here, because step 8,
            ' which normally creates them, has not run yet and the licence dialog runs before it.
            memFrm_Touch_Keyboard_NUMBER = New frm_Input_NUMBER_Touch
            memFrm_Touch_Keyboard_FULL = New frm_Input_TEXT_Touch
            memFrm_Izvj_SelectDay = New frm_Pub_SELECT_DAY

            memFrm_Touch_Keyboard_NUMBER.Display_GUI()
            memFrm_Touch_Keyboard_FULL.Display_GUI()
            memFrm_Izvj_SelectDay.Display_GUI()

            ' The dialog edits varConfig_LICENCE_MAIN in VIEW_EDIT mode. Anything other than OK
            ' ends the program.
            Dim FormService = New frm_Service_Info_LICENCA_Main(Enum_DialogMode.VIEW_EDIT)
            FormService.SetData(varConfig_LICENCE_MAIN)
            FormService.Display_GUI()
            FormService.ShowDialog()

            If FormService.DialogResult <> Windows.Forms.DialogResult.OK Then
                End
            End If

            ' 2015.07.17.
            varConfig_MASTER = Init_Config_Default_MASTER()
            ' After the licence dialog, the master configuration is reset to defaults and saved
            ' over the master config file.
            modFile_SaveObject_Serialized(varConfig_MASTER, app_directory + "\" + str_CONFIG_FILE_NAME_Master)

        End If


        ' Check for KNJIGOVODSTVO -> assign XML, or restart ...
        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM <> Enum_KORISNIK_INDEX.BLAGAJNA Then
            ' The accounting type runs on the remote user's database settings, licence and name
            ' prefix. Every other type gets a fresh clone of the main licence.
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
                ' Nadjiti usera sa KNJIGOVODSTVOM, koji ima XML security key, DB config itd... u config dir, i podmetnuti.
                var_Config_DBASE = var_Config_DBASE_REMOTE_USER_XML
                varConfig_LICENCE_WORK = varConfig_LICENCE_REMOTE_USER_XML
                DBNamePrefix = DBNamePrefix_REMOTE_USER_XML

            Else
                varConfig_LICENCE_WORK = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)

            End If
        Else
            varConfig_LICENCE_WORK = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)

        End If

        ' In development mode only the working licence's program type and warehouse flag are
        ' overridden; the main licence stays unchanged. Cancel ends the process.
        If var_IS_DEVELOPMENT_MODE Then

            ' Blagajna ili skladište
            Dim frmSrv_LIC_Edit = New frm_Service_Info_LICENCA_Edit

            frmSrv_LIC_Edit.Set_LICENCE_Values(varConfig_LICENCE_MAIN)
            frmSrv_LIC_Edit.ShowDialog()
            If frmSrv_LIC_Edit.DialogResult = Windows.Forms.DialogResult.OK Then
                varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = CType(frmSrv_LIC_Edit.v_PROGRAM_TYPE, Enum_PROGRAM_TYPE)
                varConfig_LICENCE_WORK.var_PROGRAM_USE_SKLADISTE = frmSrv_LIC_Edit.v_USE_SKLADISTE
            Else
                End
            End If
        End If
    End Sub

    ''' <summary>
    ''' Step 8: preloads and styles smaller shared forms so they open quickly later. For the
    ''' cash-register type it also sets up the customer display.
    ''' </summary>
    Public Sub mod_startup_Init_MEMORY_OBJECTS()
        ' Manji UltraForm objekti, koje je moguce ucitati u memoriju pri startupu
        memFrm_Touch_Keyboard_NUMBER = New frm_Input_NUMBER_Touch
        memFrm_Touch_Keyboard_FULL = New frm_Input_TEXT_Touch

        ' These forms are created before any Display_GUI call, then each is styled once.
        memFrm_Artikli = New frm_Djelatnik_LISTA_ARTIKLI
        memFrm_Calculator = New frm_Service_Info_KALKULATOR
        memFrm_Calendar = New frm_Service_Info_KALENDAR
        memFrm_Izvj_SelectDay = New frm_Pub_SELECT_DAY
        memFrm_Izvj_SelectPeriod = New frm_Pub_SELECT_PERIOD

        memFrm_Artikli.Display_GUI()
        memFrm_Calculator.Display_GUI()
        memFrm_Calendar.Display_GUI()
        memFrm_Izvj_SelectDay.Display_GUI()
        memFrm_Izvj_SelectPeriod.Display_GUI()
        memFrm_Touch_Keyboard_NUMBER.Display_GUI()
        memFrm_Touch_Keyboard_FULL.Display_GUI()

        ' Display Kupac (A/B)
        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then

            ' Uvijek ucitaj u memoriju Display Kupac object

            DisplayKupacObj = New cls_ser_DISPLAY_KUPAC(varConfig_DISPLAY_KUPAC)
            ' The customer display object always exists for the cash-register type, but its port
            ' is opened only when the display is configured as used.
            If varConfig_DISPLAY_KUPAC.Display_IsUsed Then
                ' An empty return means the port opened. Any other text is the error and is
                ' appended to the message in brackets. A port error is not fatal, so startup
                ' continues.
                Dim strPortError As String = DisplayKupacObj.OpenPort()
                If strPortError <> "" Then
                    Dim FormMsg As New frm_Pub_MESSAGEBOX(msgbox_startup_OpneDisplayPortError + " (" + strPortError + ").", Enum_MessageBox.MSG_ERROR)
                    FormMsg.ShowDialog()
                Else
                    DisplayKupacObj.DISPLAY_TEXT_UPDOWN(str_frmPOSdisplay_Dorlavio, str_frmPOSdisplay_DorlavioWeb)
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Step 9: database initialisation is delegated entirely to mod_database_DATABASE_INIT_ALL.
    ''' </summary>
    Public Sub mod_startup_Init_DATABASE()
        mod_database_DATABASE_INIT_ALL()
    End Sub

    ''' <summary>
    ''' Step 10: writes a start-of-work record for the cash-register type. Any failure is handled
    ''' here rather than being fatal.
    ''' </summary>
    Public Sub mod_startup_Init_INSERT_START_LOG()
        Try

            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
                ' Passes today's date at midnight, the current timestamp and the register ID from
                ' the register info configuration.
                var_DatabaseObject.DBase_Management_Insert_START_LOG(New DateTime(Now.Year, Now.Month, Now.Day), Now, varConfig_KASA_INFO.Kasa_ID)
            End If

        Catch ex As Exception
            Try
                ' On failure the register info file is deleted and the in-memory copy reset to
                ' defaults. Errors from this cleanup are ignored so that the message below is
                ' still shown.
                Dim IsDel As Boolean = modFile_FileDelete(app_directory + "\" + str_CONFIG_FILE_NAME_KasaInfo)
                varConfig_KASA_INFO = Init_Config_Default_KASA_INFO()
            Catch ex2 As Exception
            End Try

            Dim FormMsg As New frm_Pub_MESSAGEBOX(msgbox_startup_Kasa_Inf_Error, Enum_MessageBox.MSG_ERROR)
            FormMsg.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Auto-task checks run only for the cash-register type.
    ''' </summary>
    Public Sub mod_startup_Init_PROVJERA_AUTO_ZADATAKA()
        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
            mod_tasks_PROVJERA_ZADATAKA()
        End If
    End Sub

    ''' <summary>
    ''' Installs the fiscal server certificate from the application directory into the current
    ''' user's Root store if a certificate with the given thumbprint is not found there. Errors are
    ''' shown but not fatal.
    ''' </summary>
    Public Sub mod_startup_Init_CERTIFIKAT_POSLUZITELJ()
        Try
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
                ' FISKALIZACIJA POSLUZITELJ
                Dim strPosluziteljCert As String = app_directory + "\" + str_CONFIG_FILE_NAME_Certifikat_Posluzitelj

                ' The certificate is loaded from its file before the store is opened, so a missing
                ' or unreadable file fails before any store access.
                Dim objPoslu As X509Certificate2 = New X509Certificate2(strPosluziteljCert)
                Dim storeP As X509Store = New X509Store(StoreName.Root, StoreLocation.CurrentUser)
                storeP.Open(OpenFlags.MaxAllowed)
                Try
                    ' With validOnly True, a certificate that is present but fails validation is
                    ' not returned, so it counts as missing and is added again.
                    Dim objCollP As X509Certificate2Collection = storeP.Certificates.Find(X509FindType.FindByThumbprint, "8DA6857A261F3F1E515003D2BD07069A2C8A3C6A", True)

                    If objCollP.Count = 0 Then

                        Dim FormMsg1 As New frm_Pub_MESSAGEBOX(msgbox_startup_Certifikat_Posluzitelj_NePostoji_StartInstalacija, Enum_MessageBox.MSG_INFO)
                        FormMsg1.ShowDialog()

                        ' Adding to the Root store happens between two informational dialogs: one
                        ' before installation and one after it succeeds.
                        storeP.Add(objPoslu)
                        Dim FormMsg2 As New frm_Pub_MESSAGEBOX(msgbox_startup_Certifikat_Posluzitelj_UspjesnoInstaliran, Enum_MessageBox.MSG_INFO)
                        FormMsg2.ShowDialog()

                    Else
                        'Nema potrebe za instaliranjem
                    End If
                Finally
                    ' The store is closed in Finally, so it is released even if Find or Add
                    ' throws.
                    storeP.Close()
                End Try

            End If
        Catch ex As Exception
            Dim FormMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FormMsg.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Step 11: loads the certificate configuration and the certificate. For the cash-register type
    ''' with fiscalisation active and a non-demo work licence, it warns about load errors or an
    ''' upcoming or past expiry. None of these outcomes stops startup.
    ''' </summary>
    Public Sub mod_startup_Init_CERTIFIKAT()

        Init_Config_CERTIFIKAT()
        Init_Config_GetCertificate()

        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then

            If varConfig_RAD_OSNOVNO.varConfig_FISKALIZACIJA_SAMO_TRANSAKCIJSKI_RACUNI = False Then

                ' Samo ako u Licenci nije postavljeno da nema Fiskalizacije
                If varConfig_LICENCE_WORK.var_ADD_DEMO = False Then

                    ' A non-empty v_ERROR_Msg1 means the certificate failed to load. The same
                    ' field gates both unfiscalised-invoice checks later on.
                    If pubCertifikat.v_ERROR_Msg1 <> "" Then

                        Dim message As String = msgbox_startup_CertifikatError

                        Dim FormMsg As New frm_Pub_MESSAGEBOX(message, Enum_MessageBox.MSG_ERROR)
                        FormMsg.ShowDialog()

                    Else

                        ' Fewer than 240 hours left (10 days) triggers a warning. For example, 100
                        ' hours gives the "almost expired" info message, while -5 hours gives the
                        ' expired error. Both messages show v_Date_Expire as dd.MM.yyyy.
                        If pubCertifikat.Certificate_Hours_Left() < 240 Then

                            If pubCertifikat.Certificate_Hours_Left() < 0 Then
                                ' Istekao je certifikat !!!                     
                                Dim message As String = msgbox_startup_CertifikatError_Expired & " " & pubCertifikat.v_Date_Expire.ToString("dd.MM.yyyy") & "!"

                                Dim FormMsg As New frm_Pub_MESSAGEBOX(message, Enum_MessageBox.MSG_ERROR)
                                FormMsg.ShowDialog()

                            Else
                                ' Uskoro istjece certifikat
                                Dim message As String = msgbox_startup_CertifikatError_AlmostExpired & Chr(13) & Chr(10) & msgbox_startup_CertifikatError_WillExpired & " " & pubCertifikat.v_Date_Expire.ToString("dd.MM.yyyy") & "!"

                                Dim FormMsg As New frm_Pub_MESSAGEBOX(message, Enum_MessageBox.MSG_INFO)
                                FormMsg.ShowDialog()

                            End If
                        End If

                    End If
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Step 12 of the sequence: custom option initialisation runs in two calls, INIT_ALL followed
    ''' by INIT_SUB.
    ''' </summary>
    Public Sub mod_startup_Init_CUSTOM_OPTIONS()
        mod_custom_INIT_ALL()
        mod_custom_INIT_SUB()
    End Sub

    ''' <summary>
    ''' Creates and styles the main form. Border style follows the toolbar option, and invoice
    ''' printing is allowed only for a non-demo work licence, although development mode always
    ''' allows it.
    ''' </summary>
    Public Sub mod_startup_Init_MAIN_FORM()
        '1 Stvaranje main forme
        memfrm_frmMain = New frm_MAIN

        '2 Display form gui
        memfrm_frmMain.DisplayGUI()
        ' FixedSingle shows a window frame when the toolbar option is on. None gives a borderless
        ' form.
        If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
            memfrm_frmMain.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Else
            memfrm_frmMain.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If

        ' Uvijek prikazi fiskalizaciju, barem prazan iznos
        memfrm_frmMain.DisplayFiskalizacijaInfo()

        ' Napravit podešavanja za Demo program
        If varConfig_LICENCE_WORK.var_ADD_DEMO Then
            varConfig_ALLOW_RACUN_PRINT = False
        Else
            varConfig_ALLOW_RACUN_PRINT = True
        End If

        ' Development mode overrides the demo restriction above, so this assignment must stay
        ' after it.
        If var_IS_DEVELOPMENT_MODE Then
            varConfig_ALLOW_RACUN_PRINT = True
        End If

    End Sub

    ''' <summary>
    ''' Step 3: builds the master form and initialises it. With a valid licence it optionally pings
    ''' the server, reads the master object and saves corrections when there is no error. It then
    ''' shows the settings and starts the master timer with its sub-counter reset.
    ''' </summary>
    Public Sub mod_startup_Init_MASTER_ALL()
        memFrm_Master = New frm_Service_Info_MASTER()
        memFrm_Master.INIT_ALL()

        ' This check uses the licence as loaded in step 1, before step 7 may reset or edit it.
        Dim LicenceOK = mod_lic_Is_licence_OK(varConfig_LICENCE_MAIN)
        If LicenceOK = True Then
            ' The server response is fetched only when pinging is enabled and stored in
            ' v_master_Result_Obj.
            If v_master_SEND_PING_TO_SERVER Then
                v_master_Result_Obj = mod_master_Get_Server_Response_MASTER()

            End If

            Dim applied As Boolean = mod_master_MASTER_OBJECT_READ()
            ' Master corrections are saved to the XML config file only when reading reported no
            ' error in v_Add_Error.
            If varConfig_MASTER.v_Add_Error = "" Then
                ' Snimi master korekcije u XML fajl !
                modFile_SaveObject_Serialized(varConfig_MASTER, app_directory + "\" + str_CONFIG_FILE_NAME_Master)
            End If
        End If

        memFrm_Master.Display_MASTER_SETTINGS()

        ' The sub-counter is reset before the timer is enabled, so its first period starts from
        ' zero.
        v_master_Timer_SubCounter = 0
        memFrm_Master.TimerMaster_Period.Enabled = True

    End Sub

    ''' <summary>
    ''' Step 4: applies any pending update in the startup mode.
    ''' </summary>
    Public Sub mod_startup_Init_AZURIRANJE()
        mod_master_MASTER_OBJECT_APPLY_UPDATE(Enum_Info_VERSION_UPDATE_TYPE.ON_STARTUP)
    End Sub

    ''' <summary>
    ''' Sends an echo to the fiscal host through the waiting form. It runs only for the
    ''' cash-register type with fiscalisation enabled, a non-demo work licence, not transaction-only
    ''' mode, and a main licence status other than DEMO. Success sets Fisk_CONNECTION_OK; a failure
    ''' shows an error but startup continues.
    ''' </summary>
    Public Sub mod_startup_Init_FISKALIZACIJA_CONNECTION_TEST()
        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
            If varConfig_FISKALIZACIJA.v_UseFiskalizacija And varConfig_LICENCE_WORK.var_ADD_DEMO = False Then
                If varConfig_RAD_OSNOVNO.varConfig_FISKALIZACIJA_SAMO_TRANSAKCIJSKI_RACUNI = False Then
                    If varConfig_LICENCE_MAIN.var_PROGRAM_STATUS_ENUM <> Enum_LIC_STATUS.DEMO Then
                        Dim objFISEcho As New cls_fis_ECHO
                        objFISEcho.EchoMessage = "BluePOS_ECHO"

                        ' The waiting form performs the ECHO web service call and is shown
                        ' modally, so this blocks until it finishes.
                        Dim FormWaitFiskal = New frm_Pub_WAIT_FISKALIZACIJA_RACUNI(varConfig_FISKALIZACIJA.v_HostName, Nothing, Enum_WebService_Info.ECHO, objFISEcho, varConfig_LICENCE_WORK.var_ADD_DEMO, var_DatabaseObject)
                        FormWaitFiskal.ShowDialog()
                        ' Result object and error description are read from the form after it
                        ' closes.
                        objFISEcho = FormWaitFiskal.var_ResultObject

                        ' Any non-empty error description is treated as a failed connection,
                        ' leaving Fisk_CONNECTION_OK False.
                        If FormWaitFiskal.Var_ErrorDescription <> "" Then

                            ' Nije konekcija prosla, greška sa HOST ili drugim nespecficcanim razlogom
                            Dim FormMsg As New frm_Pub_MESSAGEBOX(msgbox_startup_FiskConnectionError, Enum_MessageBox.MSG_ERROR)
                            FormMsg.ShowDialog()
                        Else
                            Fisk_CONNECTION_OK = True
                        End If

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Processes previous-year unfiscalised invoices only for the cash-register type with
    ''' fiscalise-on-start enabled, a non-demo main licence, a certificate loaded without error and
    ''' a successful echo test.
    ''' </summary>
    Public Sub mod_startup_Init_FISKALIZACIJA_NEFISK_RACUNI_PREDHODNA_GODINA()
        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
            If varConfig_RAD_OSNOVNO.varConfig_FISKALIZACIJA_ON_START_EXIT Then
                If varConfig_LICENCE_MAIN.var_ADD_DEMO = False Then
                    ' Provjera certifikata

                    If pubCertifikat.v_ERROR_Msg1 = "" Then ' !

                        If Fisk_CONNECTION_OK = True Then
                            mod_fiskalizacija_ACTION_PREDHODNA_GODINA()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Processes current-year unfiscalised invoices under the same gates, but checks the work
    ''' licence's demo flag plus a non-DEMO main status.
    ''' </summary>
    Public Sub mod_startup_Init_FISKALIZACIJA_NEFISK_RACUNI_TRENUTNA_GODINA()

        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
            If varConfig_RAD_OSNOVNO.varConfig_FISKALIZACIJA_ON_START_EXIT Then
                If varConfig_LICENCE_WORK.var_ADD_DEMO = False Then
                    If varConfig_LICENCE_MAIN.var_PROGRAM_STATUS_ENUM <> Enum_LIC_STATUS.DEMO Then

                        ' Provjera certifikata
                        If pubCertifikat.v_ERROR_Msg1 = "" Then ' !

                            If Fisk_CONNECTION_OK = True Then
                                mod_fiskalizacija_ACTION_TRENUTNA_GODINA()
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the main form's unfiscalised-invoice timer, then reads the unsigned-invoice summary
    ''' from the database and shows it. This depends on memfrm_frmMain from step 12 and
    ''' var_DatabaseObject.
    ''' </summary>
    Public Sub mod_startup_Init_FISKALIZACIJA_DISPLAY_INFO()
        ' Second Display
        ' Ovo je iznimka jer moze se dogoditi da nam se pojavi nefiskalizirani racun u bloku IF THEN ELSE THEN izgore, pa moramo osvježiti labelu!
        memfrm_frmMain.TimerNefiskalRacuni.Enabled = True

        ' The summary is stored in CurObj_NepotpisaniRacuni_Info as well as being displayed.
        CurObj_NepotpisaniRacuni_Info = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_NEPOTPISANI_INFO()
        memfrm_frmMain.Display_Nefiskalizirani_racuni_Info(CurObj_NepotpisaniRacuni_Info)
        memfrm_frmMain.DisplayFiskalizacijaInfo()
    End Sub

    ''' <summary>
    ''' Shows the terms-of-use dialog when more than 30 days have passed since the last saved
    ''' acceptance. Declining ends the program, while accepting saves the current time.
    ''' </summary>
    Public Sub mod_startup_Init_UVJETI_KORISTENJA_INFO()
        Dim WarningDate As Date = Get_Config_LAST_WARNING_TIME()
        Dim TimeSpanWarningDate = mod_public_Get_TimeSpan(WarningDate, Now())
        ' TotalDays is rounded to an Integer half-to-even, so 30.6 days becomes 31 and shows the
        ' dialog, while 30.5 becomes 30 and does not.
        Dim DaysBetween As Integer = TimeSpanWarningDate.TotalDays

        If DaysBetween > 30 Then
            Dim FormMsg As New frm_Service_Info_UVJETI_KORISTENJA(False)
            FormMsg.ShowDialog()

            If FormMsg.DialogResult <> Windows.Forms.DialogResult.OK Then
                End
            Else
                ' Saving Now resets the 30-day interval from this acceptance.
                modFile_SaveObject_Serialized(Now, app_directory + "\" + str_CONFIG_FILE_NAME_Warning_Time)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tests the configured database host by connecting to its "master" database with the
    ''' configured user and password, then sets var_DBhost_OK from the result.
    ''' </summary>
    Sub TestDbaseHOST_MAIN()
        Dim SettingsObj As New cls_settings_dbase(var_Config_DBASE.DBase_HOST, "master", var_Config_DBASE.DBase_USER, var_Config_DBASE.DBase_PASSWORD, 2000)
        Dim Wait As New frm_Pub_WAIT_BW_MAIN
        Wait.enum_IndexDBAction = Enum_DB_Wait.TEST_DATABASE
        Wait.ArgumentObj_1 = SettingsObj
        ' The test subwork is called directly on this thread, not as background work, so the
        ' splash blocks until it returns.
        Wait.bw_main_Subwork_TEST_DATABASE()

        ' An empty ResObj means the connection succeeded. Any other value marks the host as not
        ' OK.
        If Wait.ResObj = "" Then
            var_DBhost_OK = True
        Else
            var_DBhost_OK = False
        End If

    End Sub

#End Region

End Class
