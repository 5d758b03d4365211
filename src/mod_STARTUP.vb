' Holds application-wide shared state (form instances, skin objects, activity logging and Excel
' export objects) and the Main entry point. Outside development mode, Main first requires the
' launcher command-line parameter. It then sets Croatian number and date formatting for all
' threads and removes a leftover update package, refreshing the master config. Finally it shows
' the splash and main forms modally. memfrm_frmMain is not created in Main, so it must already be
' assigned when the splash dialog closes.
Imports System.Globalization
Public Module mod_STARTUP

    'Projekt
    Public app_directory As String = My.Application.Info.DirectoryPath
    Public memfrm_frmMain As frm_MAIN
    Public memFrm_Artikli As frm_Djelatnik_LISTA_ARTIKLI

    'dodatne inicijalizacije varijabli
    'TABLET - inicijalizacije
    Public Obj_TchArtColors As New cls_osn_ARTIKAL_Colors

    'LOG USER ACTIVITY
    Public LogItemObj As New cls_ser_POVIJEST_AKTIVNOSTI_Item
    Public LogItemResult As Integer

    'Tool prozori 
    Public memFrm_Calculator As frm_Service_Info_KALKULATOR
    Public memFrm_Calendar As frm_Service_Info_KALENDAR
    Public memFrm_Izvj_SelectDay As frm_Pub_SELECT_DAY
    Public memFrm_Izvj_SelectPeriod As frm_Pub_SELECT_PERIOD
    Public memFrm_Touch_Keyboard_NUMBER As frm_Input_NUMBER_Touch
    Public memFrm_Touch_Keyboard_FULL As frm_Input_TEXT_Touch
    Public memFrm_Master As frm_Service_Info_MASTER

    'Objekti Skinova (postavke boje elemenata)
    Public ObjSkin_UC As cls_skins_USER_CONTROLS
    Public ObjSkin_FORMS As cls_skins_FORMS


    ''module varijable Excel_exportera
    Public ExcelExporterObj As cls_rest_EXCEL_EXPORT

    Public var_DBhost_OK As Boolean


    ''' <summary>
    ''' Windows Forms dialogs need a single-threaded apartment on the entry thread.
    ''' </summary>
    <STAThread()>
    Public Sub main()

        Try


            'provjera dali se startup izvrsava preko LAUNCHER exe programa, ako nije propustiti poruku o gresci
            If var_IS_DEVELOPMENT_MODE = False Then

                Dim varSendToStartup = False
                ' Element 0 is the program path; the match with the parameter is exact and
                ' case-sensitive.
                Dim aStrings As String() = Environment.GetCommandLineArgs
                For Each sString In aStrings
                    If sString = var_Config_EXE_STARTUP_PARAM Then
                        varSendToStartup = True
                        Exit For
                    End If
                Next
                ' Without the parameter, the message is shown and End stops the process at once.
                If varSendToStartup = False Then
                    MessageBox.Show("Greška u programu! Pokretanje Blue POS-a dozvoljeno je samo preko Launcher EXE programa!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End If
            End If

            ' Separators are forced after creating the culture, so 1234.5 formatted as N2 gives
            ' "1.234,50" whatever the user settings.
            Application.CurrentCulture = New CultureInfo("hr-HR", True)
            Application.CurrentCulture.NumberFormat.NumberDecimalSeparator = ","
            Application.CurrentCulture.NumberFormat.NumberGroupSeparator = "."
            Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd.MM.yyyy"
            Application.CurrentCulture.DateTimeFormat.LongDatePattern = "dd.MM.yyyy HH:mm:ss"
            ' The defaults cover threads created later; the current thread is set separately on
            ' the next lines.
            CultureInfo.DefaultThreadCurrentCulture = Application.CurrentCulture
            CultureInfo.DefaultThreadCurrentUICulture = Application.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = Application.CurrentCulture


            'obriši package update pripreme ako postoji na disku (ovo je mehanizam sa verzije 5.0.1.0 koji je sada obsolete - radi review svih config datoteka pred izlazak nove verzije)
            Dim strVersionPackageFullName = app_directory & "\" & str_Version_PACKAGE_SUBFOLDER_NAME & "\" & str_Version_PACKAGE_NAME
            Dim varIsPackageBHisOnDisk As Boolean = modFile_FileExist(strVersionPackageFullName)
            If varIsPackageBHisOnDisk = True Then
                ' After the package is deleted, the master config is reloaded and saved so the
                ' file on disk matches the reloaded state.
                modFile_FileDelete(strVersionPackageFullName)
                'reload update config datoteke
                Init_Config_MASTER()
                'snimi update konfiguraciju
                modFile_SaveObject_Serialized(varConfig_MASTER, app_directory & "\" & str_CONFIG_FILE_NAME_Master)
            End If

            'LOAD SPLASHSCREEN 
            Dim frm_Pub_SPLASHSCREEN As New frm_Pub_SPLASHSCREEN_MAIN
            ' ShowDialog blocks here until the splash form closes.
            frm_Pub_SPLASHSCREEN.ShowDialog()

            'LOAD MAIN
            memfrm_frmMain.ShowDialog()

            'Provjerava se datum važenje licence
            If memfrm_frmMain.DialogResult = DialogResult.Abort Then
                Dim objfrm_LICENCE_INVALID As New frm_Pub_MESSAGEBOX(msgbox_startup_LicExpired, Enum_MessageBox.MSG_ERROR)
                objfrm_LICENCE_INVALID.ShowDialog()
                End
            End If


        Catch ex As Exception
            ' Any startup exception shows its raw message and terminates the application.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

    End Sub


End Module
