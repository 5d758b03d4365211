' Hosts the point-of-sale main window. Four user controls (administration, login, PC work screen
' and touch work screen) are stacked in PanelMain, each filling the panel. Screens are switched
' only by toggling Visible through the UC_BPOS_START___ methods. The constructor builds and
' initializes all four, then runs the cash-register start-up steps: automatic float, float info,
' working tables, discount label, login background, licence and CSV timers. Load picks the first
' screen by user type. From then on, timers keep clocks, licence expiry, unsigned-invoice
' warnings, debt notices, automatic float, CSV backups, update exit and automatic registration
' going, mostly through shared global configuration objects saved to files in app_directory.
Imports System.ComponentModel
Imports System.Threading
Imports System.Net.Http
Imports BluePOSM_Pekara_Solsato
Imports System.Security.Cryptography
Imports System.Drawing.Printing

Public Class frm_MAIN


    ''' <summary>
    ''' Public so that code reaching this form through memfrm_frmMain, as several timers below do,
    ''' can read each screen's state. All four are created once in the constructor and stay for the
    ''' life of the form; only their Visible flag changes.
    ''' </summary>
    Public UC_Djelatnik As UserControl_DJELATNIK_PC
    Public UC_Djelatnik_TOUCH As UserControl_DJELATNIK_TOUCH
    Public UC_Admin As UserControl_ADMINISTRATOR
    Public UC_Login As UserControl_LOGIN


#Region "FORM EVENTS"

    'DECLARATIONS_____AutoRegistration
    Dim Flag_Is_AutoRegistration_Active As Boolean = False

    '---------------------------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------------------------
    Public Sub New()


        ''initialize
        ''-----------------------------------------------------------------
        ''-----------------------------------------------------------------
        ''-----------------------------------------------------------------
        Try


            'INITIALIZE COMPONENT-------------------------------------------------------------------
            InitializeComponent()
            '------------------------------------------------------------------------

            'caption
            Me.Text = str_frmMain_Caption

            'UC SPAJANJE
            'Admin
            UC_Admin = New UserControl_ADMINISTRATOR
            ' Each screen is made visible, added to PanelMain and docked to fill it, so all four
            ' overlap in the same area. Which one the user sees is later decided only by Visible,
            ' and all four are hidden again once initialized.
            UC_Admin.Visible = True
            Me.PanelMain.Controls.Add(UC_Admin)
            UC_Admin.Dock = DockStyle.Fill
            'Login
            UC_Login = New UserControl_LOGIN
            UC_Login.Visible = True
            Me.PanelMain.Controls.Add(UC_Login)
            UC_Login.Dock = DockStyle.Fill
            'Djelatnik
            UC_Djelatnik = New UserControl_DJELATNIK_PC
            UC_Djelatnik.Visible = True
            Me.PanelMain.Controls.Add(UC_Djelatnik)
            UC_Djelatnik.Dock = DockStyle.Fill
            'Djelatnik TOUCH
            UC_Djelatnik_TOUCH = New UserControl_DJELATNIK_TOUCH
            UC_Djelatnik_TOUCH.Visible = True
            Me.PanelMain.Controls.Add(UC_Djelatnik_TOUCH)
            UC_Djelatnik_TOUCH.Dock = DockStyle.Fill


            'spajanje s ovim formom
            UC_Admin.var_parentForm = Me
            ' Together with the assignment just above, every screen gets its parent before any
            ' MAIN_INIT_____A_L_L call below, so init code that reaches back through
            ' var_parentForm finds it already set.
            UC_Login.var_parentForm = Me
            UC_Djelatnik.var_parentForm = Me
            UC_Djelatnik_TOUCH.var_parentForm = Me

            'inicializacija
            UC_Login.MAIN_INIT_____A_L_L()
            ' Initialization runs Login, Admin, PC and touch in that order. Both work screens are
            ' initialized whatever the program type, although UC_BPOS_START___DJELATNIK shows only
            ' the one matching var_PROGRAM_TYPE_ENUM.
            UC_Admin.MAIN_INIT_____A_L_L()
            UC_Djelatnik.MAIN_INIT_____A_L_L()
            UC_Djelatnik_TOUCH.MAIN_INIT_____A_L_L()


            ' All screens are hidden again here. Load then shows either login or administration,
            ' so nothing from construction stays on screen.
            UC_Admin.Visible = False
            UC_Login.Visible = False
            UC_Djelatnik.Visible = False
            UC_Djelatnik_TOUCH.Visible = False


            ' Pre-invoice and discount labels start blank. The discount labels are filled further
            ' down only for cash-register installs.
            UC_Djelatnik.lbl_popust.Text = ""
            UC_Djelatnik.lbl_pred_racun_broj.Text = ""
            UC_Djelatnik.lbl_pred_racun_iznos.Text = ""

            UC_Djelatnik_TOUCH.lbl_pred_racun.Text = ""

            UC_Login.lbl_popust.Text = ""

            '----------------------------------------------------------------------
            '-ucitaj timere
            TimerTime_Tick(Nothing, Nothing)
            ' The tick handler was just called directly, so every screen shows the current time at
            ' once instead of after the first interval; only now is the timer started.
            TimerTime.Enabled = True

            '----------------------------------------------------------------
            '----------------------------------------------------------------
            'IF BLAGAJNA AUTO POLOG
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
                ' Automatic float runs only when the configured amount is neither -1 nor 0. For
                ' example, 200 inserts one float record of 200 for the working date computed from
                ' the current time to the second. Timer_AutoPolog is then armed and repeats the
                ' insert on each tick until the amount or user type makes it switch itself off.
                If Not varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI = -1.0 And Not varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI = 0.0 Then
                    'dodaj auto polog
                    Dim NadnevakRada As Date = mod_public_Get_NadnevakRada_From_DateTime(New DateTime(Now.Year, Now.Month, Now.Day, Now.Hour, Now.Minute, Now.Second))

                    Dim NewPOlogObj As cls_ser_DNEVNI_POLOG_Item = New cls_ser_DNEVNI_POLOG_Item
                    NewPOlogObj.Nadnevak = NadnevakRada
                    NewPOlogObj.Iznos = varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI
                    var_DatabaseObject.DBase_Servis_Insert_DNEVNI_POLOG(NewPOlogObj)

                    Timer_AutoPolog.Enabled = True
                End If
            End If


            'provjera pologa----------------
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
                ' When enabled, the float stored for today's working date is read back and shown
                ' in a modal dialog, which blocks construction until closed. Because this follows
                ' the automatic insert above, the dialog can already show that record.
                If varConfig_RAD_OSNOVNO.varConfig_POLOG_INFO_NA_POKRETANJU Then
                    'display polog info
                    Dim NadnevakRada As Date = mod_public_Get_NadnevakRada_From_DateTime(New DateTime(Now.Year, Now.Month, Now.Day, Now.Hour, Now.Minute, Now.Second))
                    Dim PologObj As cls_ser_DNEVNI_POLOG_Item = var_DatabaseObject.DBase_Servis_Get_DNEVNI_POLOG_BY_NADNEVAK(NadnevakRada)

                    Dim FrmPOLOG As New frm_Djelatnik_POLOG_INFO
                    FrmPOLOG.SetData(PologObj)
                    FrmPOLOG.ShowDialog()
                End If
            End If


            'DISCOUNT_____IF BLAGAJNA
            'DISCOUNT INIT DATA
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then

                ' Working tables are initialized before var_DTable_ARTIKLI is handed to
                ' memFrm_Artikli and before the touch article buttons are loaded, so both are
                ' built after the table initialization.
                modDjelatnik_INIT_ALL_WORKING_TABLES()
                memFrm_Artikli.SetData(var_DTable_ARTIKLI)

                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                    UC_Djelatnik_TOUCH.Load_Touch_ARTIKLI()
                End If

                ' Discount label rule: when inactive, it is blanked and hidden on Login and on the
                ' work screen for the current program type. When active, it is shown on both with
                ' text chosen by PopustType.
                If Not varConfig_DISCOUNT.PopustActive Then
                    UC_Login.lbl_popust.Text = ""
                    UC_Login.lbl_popust.Visible = False

                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                        UC_Djelatnik.lbl_popust.Text = ""
                        UC_Djelatnik.lbl_popust.Visible = False
                    Else
                        UC_Djelatnik_TOUCH.lbl_popust.Text = ""
                        UC_Djelatnik_TOUCH.lbl_popust.Visible = False
                    End If
                Else
                    Dim PopustText As String = ""
                    ' Types 2 and 3 use fixed level texts. Any other value shows the whole-bill
                    ' text with the percentage formatted by "####,##0.00", so 12.5 appears as "
                    ' (12.50%)" and 1234.5 gets two decimals plus a group separator, e.g. 1,234.50
                    ' under an English culture.
                    Select Case varConfig_DISCOUNT.PopustType
                        Case 2
                            PopustText = str_UC_Djelatnik_Discount_Stat_NIVO_2
                        Case 3
                            PopustText = str_UC_Djelatnik_Discount_Stat_NIVO_3
                        Case Else
                            PopustText = str_UC_Djelatnik_Discount_Stat_EntireBill & " (" & varConfig_DISCOUNT.PopustPostotak.ToString("####,##0.00") & "%)"
                    End Select

                    UC_Login.lbl_popust.Text = PopustText
                    UC_Login.lbl_popust.Visible = True

                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                        UC_Djelatnik.lbl_popust.Text = PopustText
                        UC_Djelatnik.lbl_popust.Visible = True
                    Else
                        UC_Djelatnik_TOUCH.lbl_popust.Text = PopustText
                        UC_Djelatnik_TOUCH.lbl_popust.Visible = True
                    End If
                End If

                ' With the option on, Login gets a randomly chosen background image and
                ' semi-transparent panels. With it off, it gets no image and fully transparent
                ' panels. The same choice is repeated in ReloadAll_ExitFromAdmin.
                If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_POZADINSKA_SLIKA Then
                    'DISPLAY RANDOM PIKTURE
                    Dim ImageForDisp As System.Drawing.Image = mod_public_Get_Random_Login_BackImage()
                    UC_Login.ultra_panel_back.Appearance.ImageBackground = ImageForDisp
                    UC_Login.Display_GUI_PANELS_SEMI_TRANSPARENT()
                Else
                    'image slika null
                    UC_Login.ultra_panel_back.Appearance.ImageBackground = Nothing
                    UC_Login.Display_GUI_PANELS_TRANSPARENT()
                End If

            End If
            'LICENCE_____DISPLAY___Software Expretios Session Only
            If varConfig_LICENCE_MAIN.var_PROGRAM_STATUS_ENUM = 2 Then
                'arhiva
                TimerLicence_Tick(Nothing, Nothing)
            Else
                ' Reached only when the status is not 2, the value TimerLicence_Tick pairs with
                ' the archive text; for that case the tick above runs once and no timer is
                ' started. Seasonal and rental licences show their state at once and keep it
                ' updated through TimerLicence; other licence types get neither.
                If varConfig_LICENCE_MAIN.var_LIC_TYPE_ENUM = Enum_Lic_Type.SEZONSKI Or varConfig_LICENCE_MAIN.var_LIC_TYPE_ENUM = Enum_Lic_Type.NAJAM Then
                    TimerLicence_Tick(Nothing, Nothing)
                    TimerLicence.Enabled = True
                End If
            End If

            'CSV_BACKUP_____INIT
            If varConfig_CSV_BACKUP.CSV_Backup_AUTO Then
                'auto tiemr
                TimerBackup_CSV.Enabled = True
            Else
                'manual backup
                TimerBackup_CSV.Enabled = False
            End If

        Catch ex As Exception
            ' Any failure during construction shows the full exception text, logs it with its own
            ' code and ends the whole process through End, so the application does not carry on
            ' with a partly built window.
            Dim FrmMsg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            FrmMsg.ShowDialog()
            mod_log_ErrorFileWrite("10304000" & vbNewLine & ex.ToString)
            End
        End Try


    End Sub

    ''' <summary>
    ''' Chooses the first screen. Remote-access and accounting users skip login and go straight to
    ''' the control centre with worker ID -1, admin ID 0 and a fixed admin name for their type;
    ''' every other user type starts at login. Errors are only logged, which leaves all screens
    ''' hidden as the constructor left them.
    ''' </summary>
    Private Sub frm_PUBLIC_M_A_I_N_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.UDALJENI_PRISTUP Then


                'create new DJELATNIK obj
                pub_act_Djelatnik_ID = -1
                pub_act_Djelatnik_Name = ""
                pub_act_Admin_ID = 0
                pub_act_Admin_Name = "UDALJENI PRISTUP"

                UC_BPOS_START___KONTROLNI_CENTAR()

            ElseIf varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then

                'create new DJELATNIK obj
                pub_act_Djelatnik_ID = -1
                pub_act_Djelatnik_Name = ""
                pub_act_Admin_ID = 0
                pub_act_Admin_Name = "KNJIGOVODSTVO"

                UC_BPOS_START___KONTROLNI_CENTAR()

            Else


                'LOAD MAIN
                UC_BPOS_START___M_A_I_N()

            End If


        Catch ex As Exception

            mod_log_ErrorFileWrite("10304001" & vbNewLine & ex.ToString)

        End Try
    End Sub


    ''' <summary>
    ''' After the window first appears, the pointer is moved 100 pixels right and 100 pixels down
    ''' from the form's top-left corner in screen coordinates, and two mouse_event calls are sent at
    ''' that position.
    ''' </summary>
    Private Sub frm_PUBLIC_M_A_I_N_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            'INIT GUI ----------------------------------------------------------------------
            Dim mainPoint As Point = Me.Location
            Cursor.Position = New Point(mainPoint.X + 100, mainPoint.Y + 100)
            mouse_event(2, 0, 0, 0, 0)
            mouse_event(4, 0, 0, 0, 0)
            '--------------------------------------------------------------------------------
        Catch ex As Exception
            mod_log_ErrorFileWrite("10307801" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Closing is cancelled unless var_ExitOK is True, so the close box and Alt+F4 do nothing. Any
    ''' code path that closes the form normally must set var_ExitOK first.
    ''' </summary>
    Private Sub frm_PUBLIC_M_A_I_N_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not var_ExitOK Then
                e.Cancel = True
            End If
        Catch ex As Exception

            mod_log_ErrorFileWrite("10304002" & vbNewLine & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Forwards the form's key events to the visible work or login screen. In PC mode the PC work
    ''' screen takes priority over login; in touch mode only the touch work screen receives keys.
    ''' Administration never receives keys from here.
    ''' </summary>
    Private Sub frm_PUBLIC_M_A_I_N_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Try

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                If Me.UC_Djelatnik.Visible Then
                    UC_Djelatnik.UC_KeyDown(sender, e)
                ElseIf Me.UC_Login.Visible Then
                    UC_Login.UC_KeyDown(sender, e)
                End If
            Else
                If Me.UC_Djelatnik_TOUCH.Visible Then
                    UC_Djelatnik_TOUCH.UC_KeyDown(sender, e)
                End If
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("10304004" & vbNewLine & ex.ToString)

        End Try
    End Sub

#End Region

#Region "FUNCTIONS_____MAIN_GUI_SUBS"

    ''' <summary>
    ''' Applies the current skin: the form colours come from ObjSkin_UC, then each screen runs its
    ''' own Display_GUI. Of the two work screens, only the one matching the program type is
    ''' repainted.
    ''' </summary>
    Public Sub DisplayGUI()

        Try

            Me.BackColor = ObjSkin_UC.Main_Panel_BackColor_1
            Me.ForeColor = ObjSkin_UC.Labels_ForeColor_Main

            UC_Login.Display_GUI()

            UC_Admin.Display_GUI()

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UC_Djelatnik.Display_GUI()
            Else
                UC_Djelatnik_TOUCH.Display_GUI()
            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("10304654646" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds state after leaving administration, possibly for another year's database. The
    ''' settings and the database object are replaced first, so the table reload, article data,
    ''' unsigned-invoice count and work-screen init that follow all use the new var_Config_DBASE and
    ''' var_DatabaseObject.
    ''' </summary>
    Public Sub ReloadAll_ExitFromAdmin(CurrenYearDBsettings As cls_settings_dbase)

        Try

            'reloadaj sve setinfge i db
            var_Config_DBASE = CurrenYearDBsettings
            var_DatabaseObject = New cls_db_DATABASE(var_Config_DBASE)

            'reload djelatnik artikli
            modDjelatnik_INIT_ALL_WORKING_TABLES()

            memFrm_Artikli.SetData(var_DTable_ARTIKLI)

            'reload timer nefisk racuna
            memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()

            'reload zadnje racune
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' PC mode only reapplies user settings. Touch mode first rebuilds its article
                ' buttons from the reloaded tables and then applies settings.
                UC_Djelatnik.INIT_BaseOnUserSettings()
            Else
                UC_Djelatnik_TOUCH.Load_Touch_ARTIKLI()
                UC_Djelatnik_TOUCH.INIT_BaseOnUserSettings()
            End If


            'reload display i razno oko session settingsa
            DisplayKupacObj.DISPLAY_CLEARALL()
            DisplayKupacObj.ClosePort()
            ' The old customer display was just cleared and its port closed unconditionally. A new
            ' display object is built and opened only when the display is in use; otherwise
            ' DisplayKupacObj keeps the closed old object.
            If varConfig_DISPLAY_KUPAC.Display_IsUsed Then
                DisplayKupacObj = New cls_ser_DISPLAY_KUPAC(varConfig_DISPLAY_KUPAC)
                If varConfig_DISPLAY_KUPAC.Display_IsUsed Then

                    Dim Res As String = DisplayKupacObj.OpenPort
                    ' OpenPort reports success as an empty string; any other text is treated as
                    ' the error. For example, a reply "X" shows the start-up port error message
                    ' followed by " (X).".
                    If Not Res = "" Then
                        'error----
                        Dim FrmMsg As New frm_Pub_MESSAGEBOX(msgbox_startup_OpneDisplayPortError & " (" & Res & ")." _
                                                    , Enum_MessageBox.MSG_ERROR)
                        FrmMsg.ShowDialog()
                    End If

                End If
            End If

            'DISCOUNT_____IFTURNEDOFF
            If Not varConfig_DISCOUNT.PopustActive Then
                ' Same discount-label rules as in the constructor and UpdateDisplay_POPUST, so a
                ' discount changed in administration is reflected on return. A change to the label
                ' format has to be made in all three places.
                UC_Login.lbl_popust.Text = ""
                UC_Login.lbl_popust.Visible = False

                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                    UC_Djelatnik.lbl_popust.Text = ""
                    UC_Djelatnik.lbl_popust.Visible = False
                Else
                    UC_Djelatnik_TOUCH.lbl_popust.Text = ""
                    UC_Djelatnik_TOUCH.lbl_popust.Visible = False
                End If

            Else
                Dim PopustText As String = ""
                Select Case varConfig_DISCOUNT.PopustType
                    Case 2
                        PopustText = str_UC_Djelatnik_Discount_Stat_NIVO_2
                    Case 3
                        PopustText = str_UC_Djelatnik_Discount_Stat_NIVO_3
                    Case Else
                        PopustText = str_UC_Djelatnik_Discount_Stat_EntireBill & " (" & varConfig_DISCOUNT.PopustPostotak.ToString("####,##0.00") & "%)"
                End Select

                UC_Login.lbl_popust.Text = PopustText
                UC_Login.lbl_popust.Visible = True

                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                    UC_Djelatnik.lbl_popust.Text = PopustText
                    UC_Djelatnik.lbl_popust.Visible = True
                Else
                    UC_Djelatnik_TOUCH.lbl_popust.Text = PopustText
                    UC_Djelatnik_TOUCH.lbl_popust.Visible = True
                End If
            End If


            'DISPLAY RANDOM PIKTURE
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_POZADINSKA_SLIKA Then

                ' When the option is on, a new random background is picked on every return from
                ' administration, not just once at start-up.
                Dim ImageForDisp As System.Drawing.Image = mod_public_Get_Random_Login_BackImage()

                UC_Login.ultra_panel_back.Appearance.ImageBackground = ImageForDisp
                UC_Login.Display_GUI_PANELS_SEMI_TRANSPARENT()

            Else

                UC_Login.ultra_panel_back.Appearance.ImageBackground = Nothing
                UC_Login.Display_GUI_PANELS_TRANSPARENT()

            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("74532456" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes only the discount labels from varConfig_DISCOUNT, without the database and table
    ''' reloads of ReloadAll_ExitFromAdmin. Login always follows the same state as the active work
    ''' screen.
    ''' </summary>
    Public Sub UpdateDisplay_POPUST()

        Try
            'DISCOUNT_____IFTURNEDOFF
            If Not varConfig_DISCOUNT.PopustActive Then
                UC_Login.lbl_popust.Text = ""
                UC_Login.lbl_popust.Visible = False

                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                    UC_Djelatnik.lbl_popust.Text = ""
                    UC_Djelatnik.lbl_popust.Visible = False
                Else
                    UC_Djelatnik_TOUCH.lbl_popust.Text = ""
                    UC_Djelatnik_TOUCH.lbl_popust.Visible = False
                End If

            Else

                Dim PopustText As String = ""
                Select Case varConfig_DISCOUNT.PopustType
                    Case 2
                        PopustText = str_UC_Djelatnik_Discount_Stat_NIVO_2
                    Case 3
                        PopustText = str_UC_Djelatnik_Discount_Stat_NIVO_3
                    Case Else
                        PopustText = str_UC_Djelatnik_Discount_Stat_EntireBill & " (" & varConfig_DISCOUNT.PopustPostotak.ToString("####,##0.00") & "%)"
                End Select

                UC_Login.lbl_popust.Text = PopustText
                UC_Login.lbl_popust.Visible = True

                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                    UC_Djelatnik.lbl_popust.Text = PopustText
                    UC_Djelatnik.lbl_popust.Visible = True
                Else
                    UC_Djelatnik_TOUCH.lbl_popust.Text = PopustText
                    UC_Djelatnik_TOUCH.lbl_popust.Visible = True
                End If
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("348900034" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region

#Region "FUNCTIONS_____NOTIFY TIMERS"

    ''' <summary>
    ''' Called once directly by the constructor with Nothing arguments and afterwards by TimerTime;
    ''' neither argument is used. Each screen reads Now separately.
    ''' </summary>
    Private Sub TimerTime_Tick(sender As Object, e As EventArgs) Handles TimerTime.Tick
        Try
            UC_Login.SetTime(Now)
            UC_Admin.SetTime(Now)


            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UC_Djelatnik.SetTime(Now)
            Else
                UC_Djelatnik_TOUCH.SetTime(Now)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("10304007" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "_____SET NEPOTPISANI RACUNI LABEL WARNING"
    ''' <summary>
    ''' Shows the unsigned-invoice info on every screen and decides on a one-off popup.
    ''' Flag_Nefisk_racuni_WARNING_MsgBox is cleared while there are no unsigned invoices or the
    ''' oldest is younger than PubVar_NEFISK_RACUNI_COUNT_SATI_POPUP hours, and set the first time
    ''' the age reaches that limit. With a limit of 48, ages 47, 49, 50 give a single popup at 49; a
    ''' drop to zero invoices followed by another 49 gives a second popup.
    ''' </summary>
    Public Sub Display_Nefiskalizirani_racuni_Info(ByVal inObj As cls_fis_NEPOTPISANI_RACUNI_INFO)

        Try

            'LBL WARNING NEFISK RACUNI
            UC_Admin.SetNefiskaliziraniRacuniInfo(inObj)
            UC_Login.SetNefiskaliziraniRacuniInfo(inObj)
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UC_Djelatnik.SetNefiskaliziraniRacuniInfo(inObj)
            Else
                UC_Djelatnik_TOUCH.SetNefiskaliziraniRacuniInfo(inObj)
            End If

            If Not inObj.Nepotpisani_Racuni_COUNT = 0 Then
                If inObj.Nepotpisani_Racuni_TOP_Sati_Razlika < PubVar_NEFISK_RACUNI_COUNT_SATI_POPUP Then
                    'nep popup flag---- sakrij
                    Flag_Nefisk_racuni_WARNING_MsgBox = False
                Else
                    'VIŠE OD SATI SA POPUP
                    If Not Flag_Nefisk_racuni_WARNING_MsgBox Then
                        ' The flag is set before the user-type check, so non-cash-register
                        ' installs see no dialog but still count as warned for this crossing.
                        Flag_Nefisk_racuni_WARNING_MsgBox = True
                        'jednom popup
                        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then


                            Dim FrmMsg As New frm_Pub_MESSAGEBOX("UPOZORENJE!!! Postoje izlazni računi koji nisu fiskalizirani više od 40 sati. Provjerite svoju internet vezu i obavite postupak naknadne fiskalizacije. Ukoliko niste u mogućnosti obaviti postupak fiskalizacije, kontaktirajte održavatelja Blue POS programa." _
                                                            , Enum_MessageBox.MSG_ERROR)
                            FrmMsg.ShowDialog()



                        End If
                    End If
                End If
            Else
                'nema nef racuna---- sakrij
                Flag_Nefisk_racuni_WARNING_MsgBox = False
            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("75504458" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Each tick starts a background count. ReloadAll_ExitFromAdmin starts the same path through
    ''' memfrm_frmMain.
    ''' </summary>
    Private Sub TimerNefiskalRacuni_Tick(sender As Object, e As EventArgs) Handles TimerNefiskalRacuni.Tick
        Try

            StartAction_BrojNefiskaliziranihRacuna()

        Catch ex As Exception
            mod_log_ErrorFileWrite("1230305" & vbNewLine & ex.ToString)
        End Try
    End Sub




    ''' <summary>
    ''' Starts bw_main. The query runs in DoWork off the UI thread, and the screens are updated in
    ''' RunWorkerCompleted. If the worker is still busy from an earlier start, RunWorkerAsync throws
    ''' and the catch only logs it, so that refresh is skipped rather than queued.
    ''' </summary>
    Public Sub StartAction_BrojNefiskaliziranihRacuna()

        Try

            bw_main.RunWorkerAsync()


        Catch ex As Exception
            mod_log_ErrorFileWrite("1260305" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on a worker thread and touches no controls; it only stores the database result in
    ''' CurObj_NepotpisaniRacuni_Info for the completion handler. If the query throws, the error is
    ''' logged and the variable keeps its previous value, which the completion handler then displays
    ''' again.
    ''' </summary>
    Private Sub bw_main_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try
            CurObj_NepotpisaniRacuni_Info = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_NEPOTPISANI_INFO

        Catch ex As Exception
            mod_log_ErrorFileWrite("1270305" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' BackgroundWorker raises this on the UI thread that started it, so updating controls and
    ''' showing the popup dialog are allowed here.
    ''' </summary>
    Private Sub bw_main_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        Try
            'set display
            Display_Nefiskalizirani_racuni_Info(CurObj_NepotpisaniRacuni_Info)
        Catch ex As Exception
            mod_log_ErrorFileWrite("1280305" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Builds four status lines, each with an error flag, and hands them to every screen.
    ''' Fiscalization turned off is flagged as an error, and DEMO licences get the demo text
    ''' appended in brackets. The certificate is judged by whether pubCertifikat.v_ERROR_Msg1 is
    ''' empty; when only transactional invoices are fiscalized, it is reported as not used and not
    ''' flagged.
    ''' </summary>
    Public Sub DisplayFiskalizacijaInfo()

        Try
            Dim LBL_FisklaizacijaActive As String = ""
            Dim LBL_FisklaizacijaActive_Err As Boolean

            If varConfig_FISKALIZACIJA.v_UseFiskalizacija Then
                LBL_FisklaizacijaActive = frmMAIN_Fisk & ": " & str_DA
                LBL_FisklaizacijaActive_Err = False
            Else
                LBL_FisklaizacijaActive = frmMAIN_Fisk & ": " & str_NE
                LBL_FisklaizacijaActive_Err = True
            End If

            If varConfig_LICENCE_WORK.var_ADD_DEMO Then
                LBL_FisklaizacijaActive = LBL_FisklaizacijaActive & " (" & frmMAIN_Demo & ")"
            End If

            Dim LBL_Certifikat As String = ""
            Dim LBL_Certifikat_Err As Boolean
            If Not varConfig_RAD_OSNOVNO.varConfig_FISKALIZACIJA_SAMO_TRANSAKCIJSKI_RACUNI Then
                If pubCertifikat.v_ERROR_Msg1 = "" Then
                    LBL_Certifikat = frmMAIN_CERT_OK
                    LBL_Certifikat_Err = False
                Else
                    LBL_Certifikat = frmMAIN_CERT_ERROR
                    LBL_Certifikat_Err = True
                End If
            Else
                LBL_Certifikat = frmMAIN_CERT_NOT_USED
                LBL_Certifikat_Err = False
            End If

            Dim LBL_Prostor As String
            Dim LBL_Prostor_Err As Boolean
            ' An empty business-premises value shows the label followed by " -" and is flagged as
            ' an error; a filled one shows the label, a space and the value.
            If varConfig_FISKALIZACIJA.v_PoslProstor = "" Then
                LBL_Prostor = frmMAIN_POSL_PROSTOR & " -"
                LBL_Prostor_Err = True
            Else
                LBL_Prostor = frmMAIN_POSL_PROSTOR & " " & varConfig_FISKALIZACIJA.v_PoslProstor
                LBL_Prostor_Err = False
            End If

            Dim LBL_NapUredaj As String
            Dim LBL_NapUredaj_Err As Boolean
            If varConfig_FISKALIZACIJA.v_NapUredaj = "" Then
                LBL_NapUredaj = frmMAIN_NAP_UREDAJ & " -"
                LBL_NapUredaj_Err = True
            Else
                LBL_NapUredaj = frmMAIN_NAP_UREDAJ & " " & varConfig_FISKALIZACIJA.v_NapUredaj
                LBL_NapUredaj_Err = False
            End If
            ' The sequence part is appended whether or not the device is set. A device "2" with
            ' sequence setting "S" gives "<device label> 2    <sequence label> S", while an empty
            ' device gives "<device label> -    <sequence label> S" with the flag raised.
            LBL_NapUredaj = LBL_NapUredaj & "    " & frmMAIN_SLIJ & " " & varConfig_FISKALIZACIJA.v_Slijednost


            'DISPLAY UC
            UC_Admin.SetFiskalizacijaInfo(LBL_FisklaizacijaActive, LBL_FisklaizacijaActive_Err, LBL_Certifikat, LBL_Certifikat_Err, LBL_Prostor, LBL_Prostor_Err, LBL_NapUredaj, LBL_NapUredaj_Err, varConfig_FISKALIZACIJA.v_U_Sustavu_PDV)
            UC_Login.SetFiskalizacijaInfo(LBL_FisklaizacijaActive, LBL_FisklaizacijaActive_Err, LBL_Certifikat, LBL_Certifikat_Err, LBL_Prostor, LBL_Prostor_Err, LBL_NapUredaj, LBL_NapUredaj_Err, varConfig_FISKALIZACIJA.v_U_Sustavu_PDV)
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UC_Djelatnik.SetFiskalizacijaInfo(LBL_FisklaizacijaActive, LBL_FisklaizacijaActive_Err, LBL_Certifikat, LBL_Certifikat_Err, LBL_Prostor, LBL_Prostor_Err, LBL_NapUredaj, LBL_NapUredaj_Err)
            Else
                UC_Djelatnik_TOUCH.SetFiskalizacijaInfo(LBL_FisklaizacijaActive, LBL_FisklaizacijaActive_Err, LBL_Certifikat, LBL_Certifikat_Err, LBL_Prostor, LBL_Prostor_Err, LBL_NapUredaj, LBL_NapUredaj_Err)
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("736891432343203" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Public so the constructor and automatic registration can refresh the warning immediately.
    ''' Status 2 shows the archive text and stops there. For SEZONSKI and NAJAM, the span from
    ''' mod_public_Get_TimeSpan(Now, var_LIC_DATE_END) decides the outcome: negative total minutes
    ''' archive the licence, and fewer than 10 whole days show the expiry warning. For example, 9
    ''' days 23 hours warns, while 10 days 1 hour hides it. Other licence types are left untouched.
    ''' </summary>
    Public Sub TimerLicence_Tick(sender As Object, e As EventArgs) Handles TimerLicence.Tick
        Try


            If varConfig_LICENCE_MAIN.var_PROGRAM_STATUS_ENUM = 2 Then
                'proglasi arhivu
                UC_Admin.LicenceWarning_SHOW(str_BLUE_POS_STATUS_ARHIVA)
                UC_Login.LicenceWarning_SHOW(str_BLUE_POS_STATUS_ARHIVA)

                Exit Sub
            End If

            If varConfig_LICENCE_MAIN.var_LIC_TYPE_ENUM = Enum_Lic_Type.SEZONSKI Or varConfig_LICENCE_MAIN.var_LIC_TYPE_ENUM = Enum_Lic_Type.NAJAM Then

                Dim timeDifferenceResult As System.TimeSpan = mod_public_Get_TimeSpan(Now, varConfig_LICENCE_MAIN.var_LIC_DATE_END)
                Dim timeDifference As String = mod_public_Get_TimeSpanString(timeDifferenceResult)
                ' An empty remaining-time string is replaced by "..." so the expiry warning never
                ' ends with a bare label.
                If timeDifference = "" Then timeDifference = "..."

                If timeDifferenceResult.TotalMinutes < 0 Then

                    'arhiva
                    varConfig_LICENCE_MAIN.var_PROGRAM_STATUS_ENUM = 2
                    varConfig_LICENCE_MAIN.var_PROGRAM_STATUS_TEXT = str_ARHIVA
                    ' The archive status is written to the licence file in app_directory as well
                    ' as kept in memory, and the timer stops because nothing further can change.
                    modFile_SaveObject_Serialized(varConfig_LICENCE_MAIN, app_directory & "\" & str_CONFIG_FILE_NAME_Licence)
                    TimerLicence.Enabled = False

                    UC_Admin.LicenceWarning_SHOW(str_BLUE_POS_STATUS_ARHIVA)
                    UC_Login.LicenceWarning_SHOW(str_BLUE_POS_STATUS_ARHIVA)

                Else

                    If timeDifferenceResult.Days < 10 Then
                        Dim LblLicenceString As String = str_frmStartup_Lbl_LIC_EXPIRE & " " & timeDifference

                        UC_Admin.LicenceWarning_SHOW(LblLicenceString)
                        UC_Login.LicenceWarning_SHOW(LblLicenceString)
                    Else
                        UC_Admin.LicenceWarning_HIDE()
                        UC_Login.LicenceWarning_HIDE()
                    End If

                End If

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("10304008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the start-up automatic float. Each tick, while the user type is cash register and
    ''' the amount is neither -1 nor 0, inserts one more float record for the working date of that
    ''' moment. Otherwise the timer switches itself off, so setting the amount to 0 stops further
    ''' inserts at the next tick.
    ''' </summary>
    Private Sub Timer_AutoPolog_Tick(sender As Object, e As EventArgs) Handles Timer_AutoPolog.Tick
        Try

            'IF BLAGAJNA AUTO POLOG
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
                If Not varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI = -1.0 And Not varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI = 0.0 Then
                    'dodaj auto polog
                    Dim NadnevakRada As Date = mod_public_Get_NadnevakRada_From_DateTime(New DateTime(Now.Year, Now.Month, Now.Day, Now.Hour, Now.Minute, Now.Second))

                    Dim NewPOlogObj As cls_ser_DNEVNI_POLOG_Item = New cls_ser_DNEVNI_POLOG_Item
                    NewPOlogObj.Nadnevak = NadnevakRada
                    NewPOlogObj.Iznos = varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI
                    var_DatabaseObject.DBase_Servis_Insert_DNEVNI_POLOG(NewPOlogObj)
                Else
                    Timer_AutoPolog.Enabled = False
                End If
            Else
                Timer_AutoPolog.Enabled = False
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("109183408" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Debt notice timer. v_master_DugovanjeTimer_In_Progress turns away overlapping ticks, and the
    ''' timer is disabled while the body runs because ShowDialog below blocks here. With index 4,
    ''' login shows a countdown to v_master_Var_DATE_DUGOVANJE_EXPIRE. The counter makes every tenth
    ''' handled tick open the payment warning: ticks 1 to 9 only count, and tick 10 resets the
    ''' counter to 0 and shows it. The timer is re-armed only for index 2, 3 or 4, including after
    ''' an exception, and the in-progress flag is cleared on both paths.
    ''' </summary>
    Public Sub Timer_Dugovanje_Tick(sender As Object, e As EventArgs) Handles Timer_Dugovanje.Tick

        Try

            If v_master_DugovanjeTimer_In_Progress = True Then
                Exit Sub
            End If

            v_master_DugovanjeTimer_In_Progress = True
            v_master_DugovanjeTimer_Counter = v_master_DugovanjeTimer_Counter + 1

            Timer_Dugovanje.Enabled = False

            Dim timeDifference As String = ""
            If Not varConfig_MASTER.v_master_Index_DUGOVANJE = 4 Then
                'polako
            Else
                Dim timeDifferenceResult As System.TimeSpan = mod_public_Get_TimeSpan(Now, varConfig_MASTER.v_master_Var_DATE_DUGOVANJE_EXPIRE)
                timeDifference = mod_public_Get_TimeSpanString(timeDifferenceResult)
                If timeDifference = "" Then timeDifference = "..."

                Dim MsgStr_Warning_UPOZORENJE As String = str_Ping_Dugovanje_Poruka_UPOZORENJE_ZABRANA_OPCIJA_ODBROJAVANJE & " " & timeDifference & "."

                memfrm_frmMain.UC_Login.Message_Dugovanje_SHOW(MsgStr_Warning_UPOZORENJE)

            End If

            If v_master_DugovanjeTimer_Counter > 9 Then
                v_master_DugovanjeTimer_Counter = 0
                Dim FrmPayWarning As New frm_Pub_SPLASHSCREEN_WARNING_PLACANJE(varConfig_MASTER)
                FrmPayWarning.ShowDialog()
            End If


            If varConfig_MASTER.v_master_Index_DUGOVANJE = 2 Or varConfig_MASTER.v_master_Index_DUGOVANJE = 3 Or varConfig_MASTER.v_master_Index_DUGOVANJE = 4 Then
                Timer_Dugovanje.Enabled = True
            End If

            v_master_DugovanjeTimer_In_Progress = False

        Catch ex As Exception
            If varConfig_MASTER.v_master_Index_DUGOVANJE = 2 Or varConfig_MASTER.v_master_Index_DUGOVANJE = 3 Or varConfig_MASTER.v_master_Index_DUGOVANJE = 4 Then
                Timer_Dugovanje.Enabled = True
            End If

            v_master_DugovanjeTimer_In_Progress = False
        End Try
    End Sub

    ''' <summary>
    ''' Ends the application after an update download, but only at a quiet moment. It waits while
    ''' invoice closing is active, or while the active work screen holds a bill with at least one
    ''' item. If login or administration is visible, or the bill is missing or empty, it stops the
    ''' timer, shows the download-done message that closes with OK, and ends the process with End.
    ''' </summary>
    Private Sub Timer_Update_Tick(sender As Object, e As EventArgs) Handles Timer_Update.Tick

        Try

            If varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = True Then
                'wait
                Exit Sub
            Else
                If memfrm_frmMain.UC_Login.Visible = True Then
                    'nop
                ElseIf memfrm_frmMain.UC_Admin.Visible = True Then
                    'nop
                Else
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                        ' A missing bill counts as quiet just like an empty one; only a
                        ' StavkeRacunaDView.Count above 0 defers the exit to a later tick.
                        If Not memfrm_frmMain.UC_Djelatnik.v_Current_RACUN Is Nothing Then
                            'DELETE UPDATE TIMER
                            If memfrm_frmMain.UC_Djelatnik.v_Current_RACUN.StavkeRacunaDView.Count = 0 Then
                                'just  closrrrr
                                'wait
                            Else
                                'wait
                                Exit Sub
                            End If

                        End If
                    Else
                        If Not memfrm_frmMain.UC_Djelatnik_TOUCH.v_Current_RACUN Is Nothing Then
                            'DELETE UPDATE TIMER
                            If memfrm_frmMain.UC_Djelatnik_TOUCH.v_Current_RACUN.StavkeRacunaDView.Count = 0 Then

                            Else
                                Exit Sub
                            End If

                        End If
                    End If

                End If


            End If

            Timer_Update.Enabled = False


            Dim FrmTimerEnd As New frm_Pub_MESSAGEBOX_TIMER_END(str_DownloadVersion_MsgBox_Download_Done, Enum_MessageBox.MSG_INFO, Enum_FormClosingAction.DIALOG_RESULT_OK)
            FrmTimerEnd.ShowDialog()

            'app END
            End

        Catch ex As Exception
            mod_log_ErrorFileWrite("500248876" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Applies a licence change signalled in varConfig_MASTER.v_master_Index_LICENCA. The same
    ''' quiet-moment rules as Timer_Update_Tick decide whether to act now or retry on a later tick.
    ''' Each of those early exits clears Flag_Is_AutoRegistration_Active, otherwise the guard at the
    ''' top would turn away every later tick.
    ''' </summary>
    Private Sub Timer_AutoRegistration_Tick(sender As Object, e As EventArgs) Handles Timer_AutoRegistration.Tick

        Try

            If Flag_Is_AutoRegistration_Active Then
                Exit Sub
            End If
            Flag_Is_AutoRegistration_Active = True

            If varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = True Then
                'wait
                Flag_Is_AutoRegistration_Active = False
                Exit Sub
            Else
                If memfrm_frmMain.UC_Login.Visible = True Then
                    'nop
                ElseIf memfrm_frmMain.UC_Admin.Visible = True Then
                    'nop
                Else
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                        If Not memfrm_frmMain.UC_Djelatnik.v_Current_RACUN Is Nothing Then
                            'DELETE UPDATE TIMER
                            If memfrm_frmMain.UC_Djelatnik.v_Current_RACUN.StavkeRacunaDView.Count = 0 Then
                                'just  closrrrrr
                            Else
                                'wait
                                Flag_Is_AutoRegistration_Active = False
                                Exit Sub
                            End If

                        End If
                    Else
                        If Not memfrm_frmMain.UC_Djelatnik_TOUCH.v_Current_RACUN Is Nothing Then
                            'DELETE UPDATE TIMER
                            If memfrm_frmMain.UC_Djelatnik_TOUCH.v_Current_RACUN.StavkeRacunaDView.Count = 0 Then
                                'just  closrrrrr
                            Else
                                'wait
                                Flag_Is_AutoRegistration_Active = False
                                Exit Sub
                            End If

                        End If
                    End If

                End If


            End If

            ' Index 0 only resets the master settings to -1 with no dates, saves them and stops
            ' the timer; the current licence is kept.
            If varConfig_MASTER.v_master_Index_LICENCA = 0 Then

                varConfig_MASTER.v_master_Index_LICENCA = -1
                varConfig_MASTER.v_master_Var_DATE_LIC_START = Nothing
                varConfig_MASTER.v_master_Var_DATE_LIC_END = Nothing
                modFile_SaveObject_Serialized(varConfig_MASTER, app_directory & "\" & str_CONFIG_FILE_NAME_Master)
                Flag_Is_AutoRegistration_Active = False
                Timer_AutoRegistration.Enabled = False

            ElseIf varConfig_MASTER.v_master_Index_LICENCA = 1 Then

                'ugasi program

                varConfig_MASTER.v_master_Index_LICENCA = -1
                ' Index 1 resets the master settings the same way, clears the activation code in
                ' the saved licence file, and then ends the process.
                varConfig_MASTER.v_master_Var_DATE_LIC_START = Nothing
                varConfig_MASTER.v_master_Var_DATE_LIC_END = Nothing
                modFile_SaveObject_Serialized(varConfig_MASTER, app_directory & "\" & str_CONFIG_FILE_NAME_Master)
                varConfig_LICENCE_MAIN.var_MAIN_ACTIVATION_CODE = ""
                modFile_SaveObject_Serialized(varConfig_LICENCE_MAIN, app_directory & "\" & str_CONFIG_FILE_NAME_Licence)
                Flag_Is_AutoRegistration_Active = False
                Timer_AutoRegistration.Enabled = False

                'ugasi progr
                End

            ElseIf varConfig_MASTER.v_master_Index_LICENCA = 10 Or varConfig_MASTER.v_master_Index_LICENCA = 11 Or varConfig_MASTER.v_master_Index_LICENCA = 12 Then

                ' Indexes 10, 11 and 12 register a new licence built from a clone of the current
                ' one. The clone gets a fresh registration time, source str_AUTO, and the current
                ' licence ID as its previous ID. Its type follows the index: 10 gives TRAJNO with
                ' no dates, while 11 (SEZONSKI) and 12 (NAJAM) take start and end dates from
                ' v_master_Result_Obj.
                Dim NewLicence As cls_settings_licence = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)

                NewLicence.var_MAIN_REGISTRATION_DATE = Now
                '----------------------------------------
                NewLicence.var_LIC_SOURCE = str_AUTO
                NewLicence.var_LIC_ID_PREVIOUS = varConfig_LICENCE_MAIN.v_ID
                NewLicence.var_LIC_ID_NEXT = -1


                Select Case varConfig_MASTER.v_master_Index_LICENCA
                    Case 10
                        NewLicence.var_LIC_TYPE_ENUM = Enum_Lic_Type.TRAJNO
                        NewLicence.var_LIC_TYPE_TEXT = str_TRAJNO
                        NewLicence.var_LIC_DATE_START = Nothing
                        NewLicence.var_LIC_DATE_END = Nothing
                    Case 11
                        NewLicence.var_LIC_TYPE_ENUM = Enum_Lic_Type.SEZONSKI
                        NewLicence.var_LIC_TYPE_TEXT = str_SEZONSKI
                        NewLicence.var_LIC_DATE_START = v_master_Result_Obj.v_master_Var_DATE_LIC_START
                        NewLicence.var_LIC_DATE_END = v_master_Result_Obj.v_master_Var_DATE_LIC_END
                    Case 12
                        NewLicence.var_LIC_TYPE_ENUM = Enum_Lic_Type.NAJAM
                        NewLicence.var_LIC_TYPE_TEXT = str_NAJAM
                        NewLicence.var_LIC_DATE_START = v_master_Result_Obj.v_master_Var_DATE_LIC_START
                        NewLicence.var_LIC_DATE_END = v_master_Result_Obj.v_master_Var_DATE_LIC_END
                End Select


                ' The registration request runs by calling the wait form's subwork method directly
                ' on this UI thread, and the result is read from ResObj. If that result is
                ' Nothing, the Select below throws and the catch clears the guard flag and logs
                ' the error.
                Dim FrmWait As New frm_Pub_WAIT_BW_MAIN
                FrmWait.enum_IndexDBAction = Enum_DB_Wait.REGISTRACIJA
                FrmWait.ArgumentObj_1 = NewLicence
                FrmWait.bw_main_Subwork_R_E_G_I_S_T_R_A_C_I_J_A()
                Dim server_result_Registration As cls_master_REGISTRATION_RESULT = FrmWait.ResObj

                Select Case server_result_Registration.RegError_Enum
                    Case Enum_Server_Request_Response.OK

                        'set clock time
                        mod_clock_Save_Current_TIME()

                        'ok 
                        NewLicence.v_ID = server_result_Registration.res_Licence_ID
                        NewLicence.var_Distributer_ID = server_result_Registration.res_Administrator_ID
                        NewLicence.var_Distributer_Osoba = server_result_Registration.res_Administrator_Name
                        NewLicence.var_Distributer_Tvrtka = server_result_Registration.res_Administrator_Tvrtka
                        NewLicence.var_Distributer_OIB = server_result_Registration.res_Administrator_OIB
                        NewLicence.var_MAIN_ACTIVATION_CODE = server_result_Registration.ActivationCode

                        'aktivno
                        NewLicence.var_PROGRAM_STATUS_ENUM = 1
                        NewLicence.var_PROGRAM_STATUS_TEXT = str_AKTIVNO

                        ' The licence in memory is replaced before the check, so
                        ' varConfig_LICENCE_MAIN holds the new values even when
                        ' mod_lic_Is_licence_OK rejects them. Only an accepted licence is saved,
                        ' copied into varConfig_LICENCE_WORK, and causes the master settings to
                        ' reset.
                        varConfig_LICENCE_MAIN = NewLicence
                        Dim licOK As Boolean = mod_lic_Is_licence_OK(varConfig_LICENCE_MAIN)

                        If licOK Then

                            modFile_SaveObject_Serialized(varConfig_LICENCE_MAIN, app_directory & "\" & str_CONFIG_FILE_NAME_Licence)

                            ' Accounting installs copy only the activation code, registration
                            ' date, program type and distributor OIB into the working licence;
                            ' every other user type replaces it with a full clone.
                            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then

                                varConfig_LICENCE_WORK.var_MAIN_ACTIVATION_CODE = varConfig_LICENCE_MAIN.var_MAIN_ACTIVATION_CODE
                                varConfig_LICENCE_WORK.var_MAIN_REGISTRATION_DATE = varConfig_LICENCE_MAIN.var_MAIN_REGISTRATION_DATE

                                varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = varConfig_LICENCE_MAIN.var_PROGRAM_TYPE_ENUM
                                varConfig_LICENCE_WORK.var_Distributer_OIB = varConfig_LICENCE_MAIN.var_Distributer_OIB

                            Else

                                varConfig_LICENCE_WORK = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)

                            End If


                            ' The licence timer follows the new type. TRAJNO stops it and hides
                            ' both warnings; SEZONSKI and NAJAM refresh the warning at once and
                            ' start it.
                            Select Case varConfig_LICENCE_MAIN.var_LIC_TYPE_ENUM
                                Case Enum_Lic_Type.TRAJNO
                                    'trajna
                                    memfrm_frmMain.TimerLicence.Enabled = False
                                    memfrm_frmMain.UC_Admin.LicenceWarning_HIDE()
                                    memfrm_frmMain.UC_Login.LicenceWarning_HIDE()
                                Case Enum_Lic_Type.SEZONSKI
                                    'sezonska
                                    memfrm_frmMain.TimerLicence_Tick(Nothing, Nothing)
                                    memfrm_frmMain.TimerLicence.Enabled = True
                                Case Enum_Lic_Type.NAJAM
                                    'najam
                                    memfrm_frmMain.TimerLicence_Tick(Nothing, Nothing)
                                    memfrm_frmMain.TimerLicence.Enabled = True
                            End Select


                            'reset master na novo
                            varConfig_MASTER = New cls_settings_master
                            varConfig_MASTER.v_master_Var_DATE_LIC_START = Nothing
                            varConfig_MASTER.v_master_Var_DATE_LIC_END = Nothing
                            modFile_SaveObject_Serialized(varConfig_MASTER, app_directory & "\" & str_CONFIG_FILE_NAME_Master)

                        End If

                        ' Whether or not the licence was accepted, the master display and licence
                        ' warning are refreshed, the server is pinged again when
                        ' v_master_SEND_PING_TO_SERVER is set, and this timer stops.
                        memFrm_Master.Display_MASTER_SETTINGS()
                        memfrm_frmMain.TimerLicence_Tick(Nothing, Nothing)

                        If v_master_SEND_PING_TO_SERVER Then
                            v_master_Result_Obj = mod_master_Get_Server_Response_MASTER()
                        End If
                        Flag_Is_AutoRegistration_Active = False
                        Timer_AutoRegistration.Enabled = False

                    ' Already-in-use, no-new-licence and wrong-object-type replies only release
                    ' the guard. The timer stays enabled, so registration is tried again on a
                    ' later tick while the master index is unchanged.
                    Case Enum_Server_Request_Response.Code_ALREADY_IN_USE

                        Flag_Is_AutoRegistration_Active = False
                    Case Enum_Server_Request_Response.NO_NEW_LICENCE
                        '----------------
                        '-na pin stranicu

                        Flag_Is_AutoRegistration_Active = False

                    Case Enum_Server_Request_Response.WRONG_OBJEKT_TYPE
                        'na pin

                        Flag_Is_AutoRegistration_Active = False

                    ' An activation-code error stops the timer, clears the code in the licence
                    ' file, replaces the master settings with a new default object, saves both and
                    ' ends the process.
                    Case Enum_Server_Request_Response.ACTIVATION_CODE_ERROR
                        'ugasi progr

                        Flag_Is_AutoRegistration_Active = False
                        Timer_AutoRegistration.Enabled = False

                        varConfig_LICENCE_MAIN.var_MAIN_ACTIVATION_CODE = ""
                        modFile_SaveObject_Serialized(varConfig_LICENCE_MAIN, app_directory & "\" & str_CONFIG_FILE_NAME_Licence)

                        varConfig_MASTER = New cls_settings_master
                        modFile_SaveObject_Serialized(varConfig_MASTER, app_directory & "\" & str_CONFIG_FILE_NAME_Master)

                        'ugasi progr
                        End

                End Select


            Else

                ' Any other index is handled like 0: the master is reset to -1 without dates and
                ' saved, and the timer stops.
                varConfig_MASTER.v_master_Index_LICENCA = -1
                varConfig_MASTER.v_master_Var_DATE_LIC_START = Nothing
                varConfig_MASTER.v_master_Var_DATE_LIC_END = Nothing
                modFile_SaveObject_Serialized(varConfig_MASTER, app_directory & "\" & str_CONFIG_FILE_NAME_Master)
                Flag_Is_AutoRegistration_Active = False
                Timer_AutoRegistration.Enabled = False


            End If


        Catch ex As Exception
            Flag_Is_AutoRegistration_Active = False
            mod_log_ErrorFileWrite("500248876" & vbNewLine & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Automatic CSV backup runs when the last archive time plus CSV_Backup_INTERVAL hours is
    ''' before now. For example, a last backup at 08:00 with interval 24 triggers on the first tick
    ''' after 08:00 the next day. The backup runs on its own thread while the last-archive time is
    ''' set and saved immediately, so the next interval counts from the start rather than from
    ''' completion. Exceptions here are ignored.
    ''' </summary>
    Private Sub TimerBackup_CSV_Tick(sender As Object, e As EventArgs) Handles TimerBackup_CSV.Tick
        Try
            If varConfig_WORK_VARIABLES.var_Work_LAST_CSV_ARCHIVE.AddHours(varConfig_CSV_BACKUP.CSV_Backup_INTERVAL) < Now Then
                'create CSV BACKUP---- IN BACKGROUND
                Dim thread1 As System.Threading.Thread
                thread1 = New System.Threading.Thread(AddressOf StartOption_CSV_BACKUP_CREATE_BACKGROUND)
                'RUN BACKGROUND
                thread1.Start()

                'save last csv buop date
                varConfig_WORK_VARIABLES.var_Work_LAST_CSV_ARCHIVE = Now
                modFile_SaveObject_Serialized(varConfig_WORK_VARIABLES, app_directory & "\" & str_CONFIG_FILE_NAME_WorkVariables)
            Else
                'wait
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Thread body for the automatic backup, running off the UI thread. It sets the backup type to
    ''' str_MALOPRODAJA and has the progress-form object run its CSV export directly with
    ''' Is_BW_InBackground set. The returned object is converted with CStr and passed to
    ''' mod_backup_restore_csv_SAVE_XML_BACKUP. Errors are logged without a code prefix.
    ''' </summary>
    Public Sub StartOption_CSV_BACKUP_CREATE_BACKGROUND()
        Try
            'set vars
            var_BackRest_Cur_BluePOS_TYPE = str_MALOPRODAJA

            'RUN CSV EXORT----comp
            Dim FrmWaitComp As New frm_Dbase_BACKUP_CSV_PROGRESS(Enum_DB_Wait_With_Progress.STANJE_SKLADISTA_ZA_ZPC, "KREIRANJE ZIP DATOTEKE U TIJEKU...", var_Config_DBASE)
            FrmWaitComp.Is_BW_InBackground = True
            Dim result As String = CStr(FrmWaitComp.bw_main_DoWork_CSV_BACKREST_CSV_EXPORT(var_Config_DBASE))

            mod_backup_restore_csv_SAVE_XML_BACKUP(result)

        Catch ex As Exception
            mod_log_ErrorFileWrite(ex.ToString)
        End Try
    End Sub


#End Region

#Region "_____ADMIN KONTROLNI CENTAR"

    ''' <summary>
    ''' Returns to login with a new empty bill. It hides administration and the active work screen,
    ''' shows login and starts it with the new cls_main_RACUN, clears and focuses the password box,
    ''' and puts the two default lines on the customer display. Load and the control-centre exit
    ''' both end here.
    ''' </summary>
    Public Sub UC_BPOS_START___M_A_I_N()

        Try


            'create new Racun Obj
            Dim NewRacun As cls_main_RACUN = New cls_main_RACUN


            'se centar arhiva itd 
            UC_Admin.Visible = False
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UC_Djelatnik.Visible = False
            Else
                UC_Djelatnik_TOUCH.Visible = False
            End If


            'pokreni LOGIN
            UC_Login.Visible = True
            UC_Login.START_WORK(NewRacun)

            'display text
            UC_Login.TextBox_password.Text = ""
            UC_Login.TextBox_password.Select()
            UC_Login.TextBox_password.Focus()

            DisplayKupacObj.DISPLAY_TEXT_UPDOWN(str_frmPOSdisplay_Default_1, str_frmPOSdisplay_Default_2)

            'REFRESH FORM
            Me.Refresh()


        Catch ex As Exception

            mod_log_ErrorFileWrite("50020000" & vbNewLine & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Switches from login to the work screen for the program type, using the bill passed in.
    ''' START_WORK runs before the screen becomes visible, and in PC mode the grid's new-row cell is
    ''' then selected for article entry. The touch screen is hidden first in both modes and shown
    ''' again only in touch mode.
    ''' </summary>
    Public Sub UC_BPOS_START___DJELATNIK(ByVal newRacun As cls_main_RACUN)


        Try


            'se centar arhiva itd 
            UC_Admin.Visible = False
            UC_Login.Visible = False
            UC_Djelatnik_TOUCH.Visible = False


            'pokreni LOGIN
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UC_Djelatnik.START_WORK(newRacun)
                UC_Djelatnik.Visible = True

                'set select artikal
                UC_Djelatnik.UltraGrid_Main_NEW_ROW_CELL()

            Else
                UC_Djelatnik_TOUCH.START_WORK(newRacun)
                UC_Djelatnik_TOUCH.Visible = True
            End If


        Catch ex As Exception

            mod_log_ErrorFileWrite("50020001" & vbNewLine & ex.ToString)

        End Try
    End Sub


    ''' <summary>
    ''' Opens the control centre. It hands the current database settings to the admin screen and
    ''' shows the company text on the customer display only for cash-register installs. It then
    ''' hides the other screens and focuses the article drop-down in PC mode or the object-name
    ''' label in touch mode.
    ''' </summary>
    Public Sub UC_BPOS_START___KONTROLNI_CENTAR()

        Try

            'set current settings db
            UC_Admin.SetCurrentDBSettings(var_Config_DBASE)

            'ako sam
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then

                'display
                DisplayKupacObj.DISPLAY_TEXT_UPDOWN(str_frmPOSdisplay_Plavo, var_frm_about_string_company_web)

            End If


            'diplay admin
            UC_Djelatnik.Visible = False
            UC_Login.Visible = False
            UC_Djelatnik_TOUCH.Visible = False
            UC_Admin.Visible = True

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UC_Admin.udd_artikli.Select()
                UC_Admin.udd_artikli.Focus()
            Else
                UC_Admin.lbl_ObjektName.Select()
                UC_Admin.lbl_ObjektName.Focus()
            End If


        Catch ex As Exception

            mod_log_ErrorFileWrite("50020003" & vbNewLine & ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Leaves the control centre with the database settings of the chosen year.
    ''' ReloadAll_ExitFromAdmin runs first, so the login screen starts against the reloaded
    ''' database, tables, discount labels and customer display.
    ''' </summary>
    Public Sub UC_BPOS_START___KONTROLNI_CENTAR_EXIT(ByVal CurrenYearDBsettings As cls_settings_dbase)

        Try

            ReloadAll_ExitFromAdmin(CurrenYearDBsettings)
            Me.UC_BPOS_START___M_A_I_N()

        Catch ex As Exception

            mod_log_ErrorFileWrite("5002432433" & vbNewLine & ex.ToString)

        End Try
    End Sub

#End Region

End Class
