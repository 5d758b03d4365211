' Chooses, creates, upgrades and rolls over the per-year SQL Server databases when the program
' starts. mod_database_DATABASE_INIT_ALL is the entry point: it confirms a connection and reads
' the server's database list from master into var_Databases_DTable. For BLAGAJNA it then creates
' the first database or opens a new business year by copying the previous one; any other program
' type lets the user pick a database from a list. Afterwards it rebuilds var_DatabaseObject from
' var_Config_DBASE and compares program and database versions, which either runs the update
' scripts over every listed database or ends the program. Script files are split into batches and
' run by a progress dialog, changed settings are serialized to the config file, and many cancel
' and failure paths call End, which stops the whole program.
Imports System.IO
Imports System.ServiceProcess
Imports System.Text

Module mod_DATABASE_YEAR_CURRENT
    ''' <summary>
    ''' Database names are built as this prefix followed by the business year, e.g. DBNamePrefix
    ''' &amp; 2025. On the single-database startup path the program ends when the configured name,
    ''' with its year removed, does not equal this prefix exactly.
    ''' </summary>
    Public DBNamePrefix As String = "BluePOSM_"

    ''' <summary>
    ''' Script paths relative to app_directory. The create, update and new-year routines below join
    ''' each one as app_directory &amp; "\" &amp; path and read it in code page 1250.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_SQL_Script_CREATE_TABLES As String = "db_scripts\SQLQuery_CREATE_TABLES.sql"
    Public str_CONFIG_FILE_NAME_SQL_Script_CREATE_DATA_TYPES As String = "db_scripts\SQLQuery_CREATE_DATA_TYPES.sql"
    Public str_CONFIG_FILE_NAME_SQL_Script_UPDATE_ALL As String = "db_scripts\SQLQuery_UPDATE_TO_CURRENT.sql"
    Public str_CONFIG_FILE_NAME_SQL_Script_UPDATE_ALL_OLD As String = "db_scripts\SQLQuery_UPDATE_TO_CURRENT_OLD.sql"
    Public str_CONFIG_FILE_NAME_SQL_Script_DROP_ALL_PROCEDURE As String = "db_scripts\SQLQuery_DROP_ALL_PROCEDURES.sql"
    Public str_CONFIG_FILE_NAME_SQL_Script_CREATE_STORED_PROCEDURES As String = "db_scripts\SQLQuery_CREATE_STORED_PROCEDURES.sql"
    Public str_CONFIG_FILE_NAME_SQL_Script_FILL_SYS_DATA As String = "db_scripts\SQLQuery_FILL_SYS_DATA.sql"
    ''' <summary>
    ''' This copy script contains placeholder source and destination database names.
    ''' mod_database_OTVARANJE_POSLOVNE_GODINE replaces them with the real names and then runs the
    ''' script on the source connection.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_SQL_Script_OTVARANJE_GODINE_COPY As String = "db_scripts\SQLQuery_OTVARANJE_GODINE_COPY.sql"
    Public str_CONFIG_FILE_NAME_SQL_Script_DROP_ALL_DATA_TYPES As String = "db_scripts\SQLQuery_DROP_ALL_DATA_TYPES.sql"

    ''' <summary>
    ''' Acts only when manual start is configured and a service name is set; otherwise it returns at
    ''' once. A running service needs nothing. A stopped one is started only after the user
    ''' confirms, followed by a fixed 3000 ms sleep before startup goes on to read the database
    ''' list. Pending states fall through. A missing service shows an error, but startup continues.
    ''' </summary>
    Sub mod_database_DATABASE_CHECK_SERVICE()
        Dim service_CONTROLLER_BY_NAME As ServiceProcess.ServiceController = Nothing
        'MANUAL MANAGEMENT OF SQL SERVER
        If varConfig_SQL_SERVER_SERVICE.USE_MANUAL_START = True Then
            If varConfig_SQL_SERVER_SERVICE.SQL_Service_NAME <> "" Then
                Dim objWindowsServices As New cls_rest_WINDOWS_SERVICES
                service_CONTROLLER_BY_NAME = objWindowsServices.Get_ServiceController_By_Name(varConfig_SQL_SERVER_SERVICE.SQL_Service_NAME)
                ' Nothing here means no service with that name was found.
                If service_CONTROLLER_BY_NAME IsNot Nothing Then
                    If service_CONTROLLER_BY_NAME.Status = ServiceProcess.ServiceControllerStatus.Running Then

                    ElseIf service_CONTROLLER_BY_NAME.Status = ServiceProcess.ServiceControllerStatus.Stopped Then
                        ' OK starts the service; any other answer leaves it stopped and startup
                        ' continues anyway.
                        Dim frmMsgBox2 As New frm_Pub_MESSAGEBOX("SQL Servis " & varConfig_SQL_SERVER_SERVICE.SQL_Service_NAME & " postoji u windows sustavu i nije pokrenut. Da li želite pokrenuti odabrani windows servis?", Enum_MessageBox.MSG_QUESTION)
                        frmMsgBox2.ShowDialog()
                        If frmMsgBox2.DialogResult = DialogResult.OK Then
                            'start sql service
                            objWindowsServices.START_SQL_SERVICE(service_CONTROLLER_BY_NAME.ServiceName)
                            'stop execution for xx seconds
                            System.Threading.Thread.Sleep(3000)
                        End If
                    Else
                        'service probably stop pendig, pause pedning or start pedning
                        'just continue
                    End If
                Else
                    Dim frmMsgBox2 As New frm_Pub_MESSAGEBOX("SQL Servis " & varConfig_SQL_SERVER_SERVICE.SQL_Service_NAME & " ne postoji u windows sustavu! Program će nastaviti učitavanje bez manualnog pokretanja SQL servisa!", Enum_MessageBox.MSG_ERROR)
                    frmMsgBox2.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entry point for database startup, and the order of steps matters. var_Databases_DTable must
    ''' be loaded before the per-role branch. var_DatabaseObject is rebuilt only after that branch,
    ''' because the branch may replace var_Config_DBASE (new year or picked database) and may point
    ''' var_DatabaseObject at another database during the stock transfer.
    ''' </summary>
    Sub mod_database_DATABASE_INIT_ALL()
        Dim bool_skip_multiple_databases As Boolean

        'CHECK SETTINGS
        '_-------------------------------------------------------------
        'FOR CASHIER PROGRAM ONLY
        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM <> Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
            ' For non-KNJIGOVODSTVO programs a failed host check opens the connection dialog. Any
            ' outcome other than CONNECTION_OK ends the program, so the code after this block can
            ' assume the server is reachable.
            If var_DBhost_OK = False Then
                Dim frm As New frm_Dbase_CONNECTION_ERROR
                frm.SetData(var_Config_DBASE)
                frm.ShowDialog()
                If Not (frm.FormMode = Enum_Dbase_Connection_Form_Mode.CONNECTION_OK) Then
                    End
                End If
            End If
        End If

        'SINCE WE ARE HERE WE ARE SURE WE HAVE CONNECTION TO DATABASES
        'GET SYS_DATABASES table
        'check if databases exists
        'if not exists , make some databases

        'determine if we want to skip verison check
        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM <> Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
            ' Non-KNJIGOVODSTVO programs work on one database named by prefix and year, so that
            ' name is validated. KNJIGOVODSTVO connects to whatever database the user selects, so
            ' the check is skipped.
            bool_skip_multiple_databases = True
        Else
            bool_skip_multiple_databases = False
        End If

        If bool_skip_multiple_databases = True Then
            Dim str_dbase_settings_dbase_name_Without_Bussiness_year As String

            str_dbase_settings_dbase_name_Without_Bussiness_year = var_Config_DBASE.DBase_DBASE_NAME
            ' Removes every occurrence of the configured year from the name. Example: name
            ' DBNamePrefix & "2024" with year 2024 leaves exactly DBNamePrefix and passes. A name
            ' with any other suffix, or one whose year differs from CurrentBussinessYear, keeps
            ' extra characters and leads to the message and End.
            str_dbase_settings_dbase_name_Without_Bussiness_year = str_dbase_settings_dbase_name_Without_Bussiness_year.Replace(var_Config_DBASE.CurrentBussinessYear.ToString, "")
            'check database settings have prefix database name
            If str_dbase_settings_dbase_name_Without_Bussiness_year <> DBNamePrefix Then
                'FATAL ERROR
                Dim frmMsgBox As New frm_Pub_MESSAGEBOX(msgbox_startup_Error_PrefixAndDatabase & " (" & var_Config_DBASE.DBase_DBASE_NAME & ", " & DBNamePrefix & ").", Enum_MessageBox.MSG_INFO)
                frmMsgBox.ShowDialog()
                End
            End If
        End If

        ' Year 0 is passed because master is not a business-year database. The list read through
        ' this connection is the one the later steps check and loop over.
        Dim setDBmaster As New cls_settings_dbase(var_Config_DBASE.DBase_HOST, "master", var_Config_DBASE.DBase_USER, var_Config_DBASE.DBase_PASSWORD, 0)
        Dim objDB_DATABASE As New cls_db_DATABASE(setDBmaster)
        var_Databases_DTable = objDB_DATABASE.DBase_Get_SYS_All_DataBases_List()

        'CHECK OLD VERISON BEFORE YEAR 2014
        'WE WANT PRE-UPDATE OF OLD YEAR DATABASES
        mod_database_old_DATABASE_CHECK_VERSION(var_Databases_DTable)

        ' Only BLAGAJNA takes the automatic create and new-year path. Every other program type,
        ' not just KNJIGOVODSTVO, goes through the database selection list.
        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
            mod_database_DATABASE_INIT_ALL_NORMAL()
        Else
            mod_database_DATABASE_INIT_ALL_KNJIGOVODSTVO()
        End If

        'update var_Config_DBASE (DBase_APP_VERSION , DBase_DB_VERSION , DBase_UPDATE_TYPE)
        var_DatabaseObject = New cls_db_DATABASE(var_Config_DBASE)

        'DO THE FINAL CHECK , is program version equal to database version ?
        '_______________________________________________________-
        If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA Then
            ' The two final checks differ. The BLAGAJNA check updates databases that are older
            ' than the program, while the other check treats an older database as fatal.
            mod_database_DATABASE_PROGRAM_CHECK_VERSION_FINAL_NORMAL()
        Else
            mod_database_DATABASE_PROGRAM_CHECK_VERSION_FINAL_KNJIGOVODSTVO()
        End If
    End Sub
    ''' <summary>
    ''' Uses the current calendar year to decide whether to create the first database, open a new
    ''' business year or keep the configured database. Example with Now at 2025: an empty list
    ''' creates DBNamePrefix &amp; 2025; a configured year of 2024 checks versions and then opens
    ''' 2025; a configured year of 2025 with a 2025 row present changes nothing.
    ''' </summary>
    Private Sub mod_database_DATABASE_INIT_ALL_NORMAL()
        'create "latest" database if not exists
        '#################################################################

        Dim Now_BussYear As Integer = Now.Year

        ' A Nothing list is passed over silently and leaves var_Config_DBASE unchanged.
        If var_Databases_DTable Is Nothing Then
            'SOME ERROR
        Else
            ' When the configured year is behind the calendar year, every listed database is
            ' version-checked, and updated if older, before the new year is opened from the
            ' previous one.
            If var_Databases_DTable.Rows.Count = 0 Then
                'no databases
                'CREATE ONLY NOW
                mod_database_Action_NOVA_BAZA_PODATAKA(Now_BussYear)
            Else
                'find latest database
                If var_Config_DBASE.CurrentBussinessYear < Now_BussYear Then
                    'already have last database
                    'work on last database
                    'NEW YEAR HAS PASSED
                    '_________________________________________
                    'CHECK 
                    mod_database_DATABASE_PROGRAM_CHECK_VERSION_ALL_DATABASES(var_Databases_DTable)
                    'CHECK IF THERE EXISTS DATABASE FOR THIS YEAR
                    'GET LATEST DATABASE
                    'CREATE NEW ONE WITH FULL VERSION
                    mod_database_Action_NOVA_POSLOVNA_GODINA(Now_BussYear)
                Else
                    'check if database exists for selected year
                    If mod_database_DATABASE_EXISTS_BY_BUSSINESS_YEAR(Now_BussYear) = False Then
                        ' Reached when the configured year is not behind the calendar but no
                        ' database exists for the current year. The configuration is first pointed
                        ' at the row with the highest year, then the new-year procedure runs. That
                        ' procedure itself sets the source name to the previous calendar year.
                        mod_database_DATABASE_PROGRAM_CHECK_VERSION_ALL_DATABASES(var_Databases_DTable)
                        'NO NEED TO CHANGE DATABASE
                        'WORK WITH LATEST ONE
                        Dim latest_dtable_ROW As DataRow = mod_database_DATABASE_GET_LATEST(var_Databases_DTable)
                        Dim DBASEname As String
                        Dim DBASEyear As Integer

                        DBASEname = mod_convert_data_DB_To_APP_Get_TEXT(latest_dtable_ROW("DbaseName"))
                        DBASEyear = mod_convert_data_DB_To_APP_Get_INTEGER(latest_dtable_ROW("DbaseYear"))

                        ' Both fields are set before the connection string is recalculated, so the
                        ' new string uses the latest name and year together.
                        var_Config_DBASE.CurrentBussinessYear = DBASEyear
                        var_Config_DBASE.DBase_DBASE_NAME = DBASEname

                        var_Config_DBASE.Recalculate_CONNECTION_STRING()

                        'CREATE NEW YEAR PROCEDURE
                        mod_database_Action_NOVA_POSLOVNA_GODINA(Now_BussYear)
                    Else
                        'just work on database for this year
                        'we have database
                        'nothing more to do
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the database list for the user to pick from. An empty list ends the program after an
    ''' error message. OK keeps the current settings unless a different database was picked, in
    ''' which case the form's settings replace var_Config_DBASE. Any other dialog result ends the
    ''' program.
    ''' </summary>
    Private Sub mod_database_DATABASE_INIT_ALL_KNJIGOVODSTVO()
        Dim frmBazaList As frm_Dbase_DATABASE_List

        If var_Databases_DTable Is Nothing Then
            'SOME ERROR
        Else
            If var_Databases_DTable.Rows.Count = 0 Then
                'no databases , SERVER HAS PROBLEMS
                If 1 = 1 Then
                    Dim frmMsgBox As New frm_Pub_MESSAGEBOX(msgbox_startup_DB_CONNECTION_OK_NO_DATABASES, Enum_MessageBox.MSG_ERROR)
                    frmMsgBox.ShowDialog()
                    End
                End If
            Else
                frmBazaList = New frm_Dbase_DATABASE_List()
                frmBazaList.DisplayData(var_Databases_DTable, var_Config_DBASE)
                frmBazaList.ShowDialog()
                '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                If frmBazaList.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    ' Only when a different database was chosen does the whole settings object get
                    ' replaced; otherwise var_Config_DBASE stays as loaded.
                    If frmBazaList.IsNewDBselected = True Then
                        'continue
                        var_Config_DBASE = frmBazaList.NewDBBSettings
                    End If
                Else
                    End
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the version stored in the active database and compares it with the program version. A
    ''' database newer than the program offers a download and then always ends the program,
    ''' whichever button is pressed. An older database triggers the update of every listed database.
    ''' Equal versions need nothing.
    ''' </summary>
    Private Sub mod_database_DATABASE_PROGRAM_CHECK_VERSION_FINAL_NORMAL()
        Dim Res_VERZIJA_BAZE_PODATAKA As Enum_DB_Program_Version_Result
        Dim frmMsgBox As frm_Pub_MESSAGEBOX

        'READ VERSION OF DATABASE
        varConfig_Version_DATABASE = var_DatabaseObject.DBase_Get_SYS_VERSION

        'COMPARE IT to PROGRAM version HERE
        Res_VERZIJA_BAZE_PODATAKA = mod_public_Check_DB_Program_Version_WORK(varConfig_Version_PROGRAM, varConfig_Version_DATABASE)

        Select Case Res_VERZIJA_BAZE_PODATAKA
            Case Enum_DB_Program_Version_Result.DB_BIGGER_THEN_PROGRAM
                'DB peka na stariji program
                Dim strMsg As String = ""
                strMsg = strMsg & str_PT_VERZIJA_PROGRAMA & " " & varConfig_Version_PROGRAM.Get_Version_String & "  "
                strMsg = strMsg & str_PT_VERZIJA_BAZE_PODATAKA & " " & varConfig_Version_DATABASE.Get_Version_String & "  "
                strMsg = strMsg & str_UC_Djelatnik_MsgBox_Ask_DownloadNewVersion_Because_Of_DB_Version
                frmMsgBox = New frm_Pub_MESSAGEBOX(strMsg, Enum_MessageBox.MSG_QUESTION)
                frmMsgBox.ShowDialog()
                If frmMsgBox.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    mod_version_update_START_DOWNLOAD(Enum_Info_VERSION_DOWNLOAD_TYPE.PORUKA)
                End If
                End
            ' An older database runs the same all-databases update used by the per-database
            ' version check, with its own confirmation prompt.
            Case Enum_DB_Program_Version_Result.DB_LOWER_THEN_PROGRAM
                'DB peka na noviji program
                'update
                mod_database_Action_UPDATE_DATABASES_ALL()

            Case Enum_DB_Program_Version_Result.DB_EQUAL_PROGRAM

        End Select
    End Sub
    ''' <summary>
    ''' Performs the same comparison for the selected database, but with its own comparison routine
    ''' and a guarded read: a failure reading the version ends the program. Unlike the BLAGAJNA
    ''' path, an older database is not updated here but is fatal. A newer one offers a download and
    ''' then ends the program.
    ''' </summary>
    Private Sub mod_database_DATABASE_PROGRAM_CHECK_VERSION_FINAL_KNJIGOVODSTVO()
        Dim Res_VERZIJA_BAZE_PODATAKA As Enum_DB_Program_Version_Result
        Dim frmMsgBox As frm_Pub_MESSAGEBOX
        'check version of database
        Try
            varConfig_Version_DATABASE = var_DatabaseObject.DBase_Get_SYS_VERSION
        Catch ex As Exception
            frmMsgBox = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsgBox.ShowDialog()
            End
        End Try

        'COMPARE IT to PROGRAM version HERE
        Res_VERZIJA_BAZE_PODATAKA = mod_public_Check_DB_Program_Version_KNJIGOVODSTVO(varConfig_Version_PROGRAM, varConfig_Version_DATABASE)

        ' Both mismatches end the program, so execution continues past this Select only when the
        ' versions are equal.
        Select Case Res_VERZIJA_BAZE_PODATAKA
            Case Enum_DB_Program_Version_Result.DB_LOWER_THEN_PROGRAM
                Dim strMsg As String = ""
                strMsg = strMsg & str_PT_VERZIJA_PROGRAMA & " " & varConfig_Version_PROGRAM.Get_Version_String & "  "
                strMsg = strMsg & str_PT_VERZIJA_BAZE_PODATAKA & " " & varConfig_Version_DATABASE.Get_Version_String & "  "
                strMsg = strMsg & msgbox_startup_REMOTE_DB_LOWER_THEN_PROGRAM
                frmMsgBox = New frm_Pub_MESSAGEBOX(strMsg, Enum_MessageBox.MSG_ERROR)
                frmMsgBox.ShowDialog()
                End
            Case Enum_DB_Program_Version_Result.DB_BIGGER_THEN_PROGRAM
                'DB peka na noviji program
                'If Remote DB uses newer program version
                Dim strMsg As String = ""
                strMsg = strMsg & str_PT_VERZIJA_PROGRAMA & " " & varConfig_Version_PROGRAM.Get_Version_String & "  "
                strMsg = strMsg & str_PT_VERZIJA_BAZE_PODATAKA & " " & varConfig_Version_DATABASE.Get_Version_String & "  "
                strMsg = strMsg & str_UC_Djelatnik_MsgBox_Ask_DownloadNewVersion_Because_Of_DB_Version
                frmMsgBox = New frm_Pub_MESSAGEBOX(strMsg, Enum_MessageBox.MSG_QUESTION)
                frmMsgBox.ShowDialog()
                If frmMsgBox.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    mod_version_update_START_DOWNLOAD(Enum_Info_VERSION_DOWNLOAD_TYPE.PORUKA)
                End If
                End
            Case Enum_DB_Program_Version_Result.DB_EQUAL_PROGRAM
                'nothing pending
        End Select
    End Sub


    ''' <summary>
    ''' Reads the version of every database in the list, opening one connection per row from that
    ''' row's name and year plus the current host and credentials. If any database is newer than the
    ''' program, it returns without updating anything. Otherwise, if any database is older, it
    ''' updates all listed databases.
    ''' </summary>
    Private Sub mod_database_DATABASE_PROGRAM_CHECK_VERSION_ALL_DATABASES(in_Dtable As DataTable)
        'CHECK VERISON OF LAST FEW DATABASES
        'IA WILL CHECK ALL DATABASES FOR HERE

        Const int_DONT_UPDATE_DB_IF_MORE_THEN_N_VERSIONS As Integer = 3

        ' Despite its name, this counter counts databases newer than the program; equal versions
        ' are not counted.
        Dim int_db_Version_EQUAL_COUNT As Integer = 0
        Dim int_db_Version_LOWER_COUNT As Integer = 0

        Dim int_DBASE_YEAR As Integer = 2000, str_DBASE_NAME As String

        ' These initial objects are replaced inside the loop before they are used.
        Dim db_setings_DATABSE As New cls_settings_dbase
        Dim db_DATABASE_object As New cls_db_DATABASE(db_setings_DATABSE)
        Dim dbase_version As cls_ser_VERSION_Info

        'itrerate throuth list of dtable
        For Each databaseROW As DataRow In in_Dtable.Rows
            ' Example: rows (2023, older) and (2024, equal) give a LOWER count of 1 and an EQUAL
            ' count of 0, so the update runs over both rows. Adding a row newer than the program
            ' raises the EQUAL count to 1, and the update is skipped.
            int_DBASE_YEAR = mod_convert_data_DB_To_APP_Get_INTEGER(databaseROW("DbaseYear"))
            str_DBASE_NAME = mod_convert_data_DB_To_APP_Get_TEXT(databaseROW("DbaseName"))

            'DB connestion setings with different database
            db_setings_DATABSE = New cls_settings_dbase(var_Config_DBASE.DBase_HOST, str_DBASE_NAME, var_Config_DBASE.DBase_USER, _
                                                  var_Config_DBASE.DBase_PASSWORD, int_DBASE_YEAR)

            'DB object for current databaseROW
            db_DATABASE_object = New cls_db_DATABASE(db_setings_DATABSE)
            'checkl verions for current inrerationd database
            dbase_version = db_DATABASE_object.DBase_Get_SYS_VERSION

            'compare databse current version with PROGRAM version
            Select Case mod_public_Check_DB_Program_Version_WORK(varConfig_Version_PROGRAM, dbase_version)
                Case Enum_DB_Program_Version_Result.DB_BIGGER_THEN_PROGRAM
                    int_db_Version_EQUAL_COUNT = int_db_Version_EQUAL_COUNT + 1
                Case Enum_DB_Program_Version_Result.DB_LOWER_THEN_PROGRAM
                    int_db_Version_LOWER_COUNT = int_db_Version_LOWER_COUNT + 1
                    'override  primary database with LOWER VERISON of database
                    varConfig_Version_DATABASE = dbase_version
                Case Enum_DB_Program_Version_Result.DB_EQUAL_PROGRAM
                    'nothing pending
            End Select
        Next

        If int_db_Version_EQUAL_COUNT <> 0 Then
            'NO MESSAGE , ALREADY READ BD AFTER IF 
            'program works with 1 latest database
            Exit Sub
        Else
            'WE DO NOT HAVE BIGGER DATABASESE
            'lets check LOWER versions 
            If int_db_Version_LOWER_COUNT <> 0 Then
                'ACTION : We have lower version of databases , UPDATE ALL LOWER VERSION DATABASES
                'Same action agregat to update latest database on entry
                mod_database_Action_UPDATE_DATABASES_ALL()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks through var_DatabaseObject, so it must run after mod_database_DATABASE_INIT_ALL has
    ''' built that object. Missing triggers, or any exception during the check, end the program
    ''' after a message.
    ''' </summary>
    Sub mod_database_DATABASE_CHECK_ALL_TRIGGERS_EXISTS()
        Try
            Dim boolALLTIRIGGERSexists As Boolean
            boolALLTIRIGGERSexists = var_DatabaseObject.DBase_Get_SYS_TRIGGERS_ALL_EXISTS()
            If boolALLTIRIGGERSexists = False Then
                'ERROR!
                Dim frmMsgBoxWdescr As New frm_Pub_MESSAGEBOX_ERROR_WITH_DESC(msgbox_startup_DB_ALL_TRIGGERS_NOT_EXISTS)
                ' Sets a larger font for the details box and moves focus to the description label
                ' before the dialog opens.
                frmMsgBoxWdescr.txt_detals.Font = New Font("Tahoma", 22)
                frmMsgBoxWdescr.lbl_description.Select()
                frmMsgBoxWdescr.lbl_description.Focus()
                frmMsgBoxWdescr.ShowDialog()

                End
            End If

        Catch ex As Exception
            Dim frmMsgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsgBox.ShowDialog()
            End
        End Try
    End Sub

    ''' <summary>
    ''' Creates the first database for the given year when the server lists none. The settings are
    ''' switched to DBNamePrefix &amp; year before the prompt, so the prompt shows the target name.
    ''' Cancelling, or any creation error, ends the program. On success the settings are serialized
    ''' and the database list is re-read from master so it includes the new database.
    ''' </summary>
    Private Sub mod_database_Action_NOVA_BAZA_PODATAKA(Now_BussYear As Integer)
        var_Config_DBASE.DBase_DBASE_NAME = DBNamePrefix & Now_BussYear.ToString
        var_Config_DBASE.CurrentBussinessYear = Now_BussYear

        var_Config_DBASE.Recalculate_CONNECTION_STRING()

        Dim frmMsgBox As New frm_Pub_MESSAGEBOX(str_UC_Djelatnik_MsgBox_Ask_KreiranjePocetneBaze & vbCrLf & _
                                                var_Config_DBASE.DBase_HOST & ", " & var_Config_DBASE.DBase_DBASE_NAME & ".", Enum_MessageBox.MSG_QUESTION)
        frmMsgBox.ShowDialog()
        If frmMsgBox.DialogResult = System.Windows.Forms.DialogResult.OK Then
            'continue
        Else
            End
        End If

        Dim str_ERRvalue As String

        ' An empty string means success; any other value is error text, shown in the description
        ' dialog before the program ends.
        str_ERRvalue = mod_database_KREIRANJE_POCETNE_BAZE_PODATAKA(var_Config_DBASE)

        If str_ERRvalue = "" Then
            'NO ERROR
            Dim frmMSGboxOK As New frm_Pub_MESSAGEBOX(msgbox_startup_CreateDatabase_OK, Enum_MessageBox.MSG_INFO)
            frmMSGboxOK.ShowDialog()
        Else
            'Error Creating database
            Dim frmMsgBoxErr As New frm_Pub_MESSAGEBOX_ERROR_WITH_DESC(msgbox_startup_CreateDatabase_ERROR & vbCrLf & vbCrLf & str_ERRvalue)
            frmMsgBoxErr.ShowDialog()
            End
        End If

        'ALWAYS SERIALIZE CONGIG FILE (here just bacause we want to be sure that new roation is saved
        modFile_SaveObject_Serialized(var_Config_DBASE, app_directory & "\" & str_CONFIG_FILE_NAME_DataBaseSettings)

        'CREATE LIST THAT WILL passed as argument to listFORM
        Dim setDBmaster As New cls_settings_dbase(var_Config_DBASE.DBase_HOST, "master", var_Config_DBASE.DBase_USER, var_Config_DBASE.DBase_PASSWORD, 0)
        Dim objDB_DATABASE As New cls_db_DATABASE(setDBmaster)
        ' The list is refreshed here because later steps still read var_Databases_DTable.
        var_Databases_DTable = objDB_DATABASE.DBase_Get_SYS_All_DataBases_List()

    End Sub
    ''' <summary>
    ''' Opens the business year Now_BussYear. If a database for that year is already listed, the
    ''' settings are only moved to it and saved. Otherwise the previous year is used as the source:
    ''' a new database is created and filled by copy, optional stock and euro opening balances are
    ''' written, and only then do the settings switch to the new database and get saved. Both
    ''' branches clear the prior-years fiscalization flag, re-read the database list and reset the
    ''' RACUN_LAST_ID watcher.
    ''' </summary>
    Private Sub mod_database_Action_NOVA_POSLOVNA_GODINA(Now_BussYear As Integer)
        'CHECK IF DATABASE ALREADY EXISTS
        Dim bool_DATABASE_ALREADY_EXISTS As Boolean

        bool_DATABASE_ALREADY_EXISTS = mod_database_DATABASE_EXISTS_BY_BUSSINESS_YEAR(Now_BussYear)

        If bool_DATABASE_ALREADY_EXISTS = True Then
            'PRIKAZI OBAVIJEST DA SAMO URADI RECALCULATE
            Dim frmMsg As New frm_Pub_MESSAGEBOX(msgbox_startup_UpdateDBsetings_NewYear, Enum_MessageBox.MSG_INFO)
            frmMsg.ShowDialog()

            ' Only the settings change here; no database is created or copied.
            var_Config_DBASE.CurrentBussinessYear = Now_BussYear
            var_Config_DBASE.DBase_DBASE_NAME = DBNamePrefix & Now_BussYear
            'OVA NAREDBA UPDATEA SAMO PA RECALCULATE CONNECTION STRING
            var_Config_DBASE.Recalculate_CONNECTION_STRING()

            'ALWAYS SERIALIZE CONGIG FILE (here just bacause we want to be sure that new roation is saved
            modFile_SaveObject_Serialized(var_Config_DBASE, app_directory & "\" & str_CONFIG_FILE_NAME_DataBaseSettings)

            'set ZERO FISKALIZATIONcheck variable
            varConfig_WORK_VARIABLES.var_Work_FISKALIZACIJA_PREDHODNIH_GODINA_PROVJERENA = False
            'Write progrom WORK variables
            modFile_SaveObject_Serialized(varConfig_WORK_VARIABLES, app_directory & "\" & str_CONFIG_FILE_NAME_WorkVariables)
        Else
            'DATABASE DOES NOT EXISTS
            'NEW PROCESS OF CREATING DATABAES

            Dim str_ERRvalue As String
            Dim setDBto As cls_settings_dbase

            ' In this branch the source is always the previous calendar year by name, whatever
            ' database the settings held before. Example: Now_BussYear 2025 gives source
            ' DBNamePrefix & 2024 and destination DBNamePrefix & 2025.
            var_Config_DBASE.DBase_DBASE_NAME = DBNamePrefix & (Now_BussYear - 1).ToString
            var_Config_DBASE.CurrentBussinessYear = (Now_BussYear - 1).ToString

            'OVA NAREDBA UPDATEA SAMO PA RECALCULATE CONNECTION STRING
            var_Config_DBASE.Recalculate_CONNECTION_STRING()

            ' The destination settings reuse the source's host and credentials and differ only in
            ' name and year.
            setDBto = New cls_settings_dbase()
            setDBto.DBase_HOST = var_Config_DBASE.DBase_HOST
            setDBto.DBase_DBASE_NAME = DBNamePrefix & Now_BussYear
            setDBto.DBase_USER = var_Config_DBASE.DBase_USER
            setDBto.DBase_PASSWORD = var_Config_DBASE.DBase_PASSWORD
            setDBto.CurrentBussinessYear = Now_BussYear
            'OVA NAREDBA UPDATEA SAMO PA RECALCULATE CONNECTION STRING
            setDBto.Recalculate_CONNECTION_STRING()

            'first ask user

            'get updated CONNECTION STRING from config file variable

            Dim frmMsgBox As New frm_Pub_MESSAGEBOX(If(msgbox_startup_OtvaranjeGodine_Ask & vbCrLf & _
                                                    setDBto.DBase_HOST & ", " & setDBto.DBase_DBASE_NAME & ".", ""), Enum_MessageBox.MSG_QUESTION)
            ' Cancelling ends the program before anything is created.
            frmMsgBox.ShowDialog()
            If frmMsgBox.DialogResult = System.Windows.Forms.DialogResult.OK Then
                'continue
            Else
                End
            End If

            ' Yes sets this flag to True and No sets it to False; any other result ends the
            ' program. When the flag is True and the copy succeeds, the old year's stock is
            ' written as the new year's opening state and the euro opening conversion runs. When
            ' it is False, neither runs.
            Dim bool_BEZ_PRIJENOSA_STANJA_SKLADISTA As Boolean = False
            Dim frmMsgBoxYESNO As New frm_Input_TWO_OPTIONS(str_PT_NOVA_POSLOVNA_GODINA, str_Btn_PRIJENOS_STANJA_SKLADISTA, str_Btn_BEZ_PRIJENOSA_STANJA_SKLADISTA)
            frmMsgBoxYESNO.ShowDialog()
            If frmMsgBoxYESNO.DialogResult = System.Windows.Forms.DialogResult.Yes Then
                bool_BEZ_PRIJENOSA_STANJA_SKLADISTA = True
            ElseIf frmMsgBoxYESNO.DialogResult = System.Windows.Forms.DialogResult.No Then
                bool_BEZ_PRIJENOSA_STANJA_SKLADISTA = False
            Else
                End
            End If

            ' An error here ends the program before the settings switch. var_Config_DBASE in
            ' memory then still names the source year, and the config file is not rewritten in
            ' this branch.
            str_ERRvalue = mod_database_OTVARANJE_POSLOVNE_GODINE(var_Config_DBASE, setDBto)

            If str_ERRvalue = "" Then
                'NO ERROR
                Dim frmMSGboxOK As New frm_Pub_MESSAGEBOX(msgbox_startup_OtvaranjeGodine_OK, Enum_MessageBox.MSG_INFO)
                ' The settings switch to setDBto only after the optional transfers. The transfer
                ' routine reports its own errors and returns normally, so a failed transfer does
                ' not stop the switch or the save.
                frmMSGboxOK.ShowDialog()
                'set ZERO FISKALIZATIONcheck variable
                varConfig_WORK_VARIABLES.var_Work_FISKALIZACIJA_PREDHODNIH_GODINA_PROVJERENA = False
                'Write progrom WORK variables
                modFile_SaveObject_Serialized(varConfig_WORK_VARIABLES, app_directory & "\" & str_CONFIG_FILE_NAME_WorkVariables)
            Else
                'Error Creating database
                Dim frmMsgBoxErrWDescr As New frm_Pub_MESSAGEBOX_ERROR_WITH_DESC(msgbox_startup_OtvaranjeGodine_ERROR & vbCrLf & vbCrLf & str_ERRvalue)
                frmMsgBoxErrWDescr.ShowDialog()
                End
            End If
            'MOVE DATABASE SETTINGS TO NEW DATABASE WITH UPDATED YEAR
            If bool_BEZ_PRIJENOSA_STANJA_SKLADISTA = True Then
                'NO WORKING VAR NEEDED
                'JUST DO THE WORK
                'THERE IS NO NEED FOR WORK VAR WHEN WE CALL FUNCTION
                'transfer stanje_iskladista to new year data as initial stanje
                mod_database_OTVARANJE_POSLOVNE_GODINE_PRIJENOS_SKLADISTA(var_Config_DBASE, setDBto)

                'KONVERZIJA EURA U NOVOJ GODINI
                mod_KONVERZIJA_EURO.mod_database_Action_NOVA_POSLOVNA_GODINA_KONVERZIJA_POCETNO_STANJE()
            End If

            'SET NEW SETTINGS only if everything was transfered with no errs
            var_Config_DBASE = setDBto

            'ALWAYS SERIALIZE CONGIG FILE (here just bacause we want to be sure that new roation is saved
            modFile_SaveObject_Serialized(var_Config_DBASE, app_directory & "\" & str_CONFIG_FILE_NAME_DataBaseSettings)
        End If

        'update global DBlist because new database is created
        'READ AGAIN
        Dim setDBmaster As New cls_settings_dbase(var_Config_DBASE.DBase_HOST, "master", var_Config_DBASE.DBase_USER, var_Config_DBASE.DBase_PASSWORD, 0)
        ' Re-read from master so that later version checks and lookups see the newly created
        ' database. The RACUN_LAST_ID watcher is then reset for the new year.
        Dim objDB_DATABASE As New cls_db_DATABASE(setDBmaster)
        var_Databases_DTable = objDB_DATABASE.DBase_Get_SYS_All_DataBases_List()

        'RESset RACUN_LAST_ID watcher after new year
        mod_Zakljucak_Reset_RACUN_LAST_ID_WATCHER()

    End Sub
    ''' <summary>
    ''' Asks once, then runs the full update sequence on every database in var_Databases_DTable,
    ''' whatever its version. A failure on one database is shown and the loop continues with the
    ''' next. The final message reports an error if any database failed. Cancelling the prompt ends
    ''' the program.
    ''' </summary>
    Private Sub mod_database_Action_UPDATE_DATABASES_ALL()
        'update LATEST VERSION DATABASES , inifinity until everyone is updated
        Dim str_Message As String = ""

        Dim str_ERRvalue As String
        Dim frmMsgBoxErr As frm_Pub_MESSAGEBOX_ERROR_WITH_DESC

        ' If reading either version string throws, only the generic question is shown.
        Try
            str_Message = str_Message & str_PT_VERZIJA_PROGRAMA & " " & varConfig_Version_PROGRAM.Get_Version_String & "  "
            str_Message = str_Message & str_PT_VERZIJA_BAZE_PODATAKA & " " & varConfig_Version_DATABASE.Get_Version_String & "  "
            str_Message = str_Message & str_UC_Djelatnik_MsgBox_Ask_UpdateDatabasesAll
        Catch ex As Exception
            str_Message = str_UC_Djelatnik_MsgBox_Ask_UpdateDatabasesAll
        End Try

        Dim frmMsgBox As New frm_Pub_MESSAGEBOX(str_Message, Enum_MessageBox.MSG_QUESTION)
        frmMsgBox.ShowDialog()
        If frmMsgBox.DialogResult = System.Windows.Forms.DialogResult.OK Then
            'continue
        Else
            End
        End If

        Dim DBNamePOMOCNA As String
        Dim DBYearPOMOCNA As Integer
        Dim setDB As cls_settings_dbase
        Dim bool_ERR As Boolean = False

        ' Each row gets its own settings, built from its name and year with the current host and
        ' credentials.
        For Each datasetROW As DataRow In var_Databases_DTable.Rows
            DBNamePOMOCNA = mod_convert_data_DB_To_APP_Get_TEXT(datasetROW.Item("DbaseName"))
            DBYearPOMOCNA = mod_convert_data_DB_To_APP_Get_INTEGER(datasetROW.Item("DbaseYear"))
            'STARTING CURRENT YEAR DB

            setDB = New cls_settings_dbase(var_Config_DBASE.DBase_HOST, DBNamePOMOCNA, var_Config_DBASE.DBase_USER, _
                                        var_Config_DBASE.DBase_PASSWORD, DBYearPOMOCNA)

            'call update function for each database
            'Return either error value or empty string
            str_ERRvalue = mod_database_UPDATE_BAZE_PODATAKA(setDB)

            ' Failures are only collected here; nothing is rolled back and later rows are still
            ' updated.
            If str_ERRvalue <> "" Then
                'ERROR UPDATE
                frmMsgBoxErr = New frm_Pub_MESSAGEBOX_ERROR_WITH_DESC(msgbox_startup_SSQL_DB_Update_Error & vbCrLf & vbCrLf & _
                                                                       str_ERRvalue)
                frmMsgBoxErr.ShowDialog()
                bool_ERR = True
            End If
        Next

        If bool_ERR = False Then
            'MSG UPDATE OK
            Dim frmMSGboxOK As New frm_Pub_MESSAGEBOX(msgbox_startup_SSQL_DB_Update_OK, Enum_MessageBox.MSG_INFO)
            frmMSGboxOK.ShowDialog()
        Else
            Dim frmMSGboxError As New frm_Pub_MESSAGEBOX(msgbox_startup_SSQL_DB_Update_Error, Enum_MessageBox.MSG_ERROR)
            frmMSGboxError.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Wraps a name as a bracket-quoted SQL Server identifier and doubles any closing bracket.
    ''' Example: a]b becomes [a]]b]; Nothing becomes [].
    ''' </summary>
    Private Function mod_database_SQL_QUOTE_NAME(In_Name As String) As String
        If In_Name Is Nothing Then In_Name = ""
        Return "[" & In_Name.Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Creates the database named in In_DBsettings and builds its schema. CREATE DATABASE runs
    ''' through master. The switch to SIMPLE recovery, the log shrink and the switch back to FULL
    ''' each run on the new database in their own Try, so a failure in any of them is ignored. The
    ''' schema batches run through the progress dialog. Returns "" on success, the dialog's error
    ''' text otherwise, or any exception message.
    ''' </summary>
    Private Function mod_database_KREIRANJE_POCETNE_BAZE_PODATAKA(In_DBsettings As cls_settings_dbase) As String
        Try
            'CREATE DATABASE
            Dim setDB_master As cls_settings_dbase = New cls_settings_dbase(In_DBsettings.DBase_HOST, "master", In_DBsettings.DBase_USER, In_DBsettings.DBase_PASSWORD, 0)
            Dim objDB As cls_db_DATABASE = New cls_db_DATABASE(setDB_master)

            'Ovo može biti samo plain sql
            objDB.DBase_EXECUTE_SQL_SCRIPT("CREATE DATABASE " & mod_database_SQL_QUOTE_NAME(In_DBsettings.DBase_DBASE_NAME))

            'SHRINK LOG OF NEW DATABASE
            Dim setDB_new As cls_settings_dbase = New cls_settings_dbase(In_DBsettings.DBase_HOST, In_DBsettings.DBase_DBASE_NAME, In_DBsettings.DBase_USER, In_DBsettings.DBase_PASSWORD, 0)

            Try
                Dim objDB_recovery_simple As New cls_db_DATABASE(setDB_new)
                objDB_recovery_simple.DBase_EXECUTE_SQL_SCRIPT("ALTER DATABASE " & mod_database_SQL_QUOTE_NAME(In_DBsettings.DBase_DBASE_NAME) & " SET RECOVERY SIMPLE")
            Catch ex As Exception
            End Try

            Try
                Dim objDB_shrink As New cls_db_DATABASE(setDB_new)
                ' The logical log name is taken as the database name plus _log, which is SQL
                ' Server's default when CREATE DATABASE names no files. Single quotes are doubled
                ' for the string literal, and the target size of 1 is in megabytes.
                objDB_shrink.DBase_EXECUTE_SQL_SCRIPT("DBCC SHRINKFILE (N'" & (In_DBsettings.DBase_DBASE_NAME & "_log").Replace("'", "''") & "', 1)")
            Catch ex As Exception
            End Try

            Try
                Dim objDB_recovery_full As New cls_db_DATABASE(setDB_new)
                objDB_recovery_full.DBase_EXECUTE_SQL_SCRIPT("ALTER DATABASE " & mod_database_SQL_QUOTE_NAME(In_DBsettings.DBase_DBASE_NAME) & " SET RECOVERY FULL")
            Catch ex As Exception
            End Try

            'CREATE DATA TYPES
            'CREATE TABLES
            'CREATE STORED PROCEDURES
            'FILL SYS DATA (only USER DATATYPES)

            Dim str_CREATE_TABLES_SQL_SCRIPT As String
            Dim str_CREATE_DATA_TYPES_SQL_SCRIPT As String
            Dim str_CREATE_STORED_PROCEDURES_SQL_SCRIPT As String
            Dim str_FILL_SYS_DATA_SQL_SCRIPT As String

            Dim str_UPDATE_ALL_SQL_SCRIPT As String

            ' Every script file in this module is read in code page 1250, so non-ASCII text in the
            ' scripts is decoded with that code page.
            Dim sourceEncoding As Encoding = Encoding.GetEncoding(1250)

            str_CREATE_TABLES_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_CREATE_TABLES, sourceEncoding)
            str_CREATE_DATA_TYPES_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_CREATE_DATA_TYPES, sourceEncoding)
            str_CREATE_STORED_PROCEDURES_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_CREATE_STORED_PROCEDURES, sourceEncoding)
            str_FILL_SYS_DATA_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_FILL_SYS_DATA, sourceEncoding)

            str_UPDATE_ALL_SQL_SCRIPT = ""
            ' Each script gets a trailing GO line, so the boundary between files also becomes a
            ' split point. The order is tables, then data types, then stored procedures.
            str_UPDATE_ALL_SQL_SCRIPT = str_UPDATE_ALL_SQL_SCRIPT & str_CREATE_TABLES_SQL_SCRIPT & vbCrLf & "GO" & vbCrLf
            str_UPDATE_ALL_SQL_SCRIPT = str_UPDATE_ALL_SQL_SCRIPT & str_CREATE_DATA_TYPES_SQL_SCRIPT & vbCrLf & "GO" & vbCrLf
            str_UPDATE_ALL_SQL_SCRIPT = str_UPDATE_ALL_SQL_SCRIPT & str_CREATE_STORED_PROCEDURES_SQL_SCRIPT & vbCrLf & "GO" & vbCrLf
            ' The sys-data script has its GO separators turned into plain line breaks, so it is
            ' sent as one batch after all the schema batches.
            str_FILL_SYS_DATA_SQL_SCRIPT = str_FILL_SYS_DATA_SQL_SCRIPT.Replace(vbCrLf & "GO", vbCrLf)

            Dim STR_EXECUTION_SCRIPT As String

            ' Each CRLF followed by GO becomes #, and the text is then split on #. Example:
            ' "CREATE TABLE A(...)" CRLF "GO" CRLF "CREATE TABLE B(...)" yields two pieces that
            ' trim to two batches. The match is case-sensitive, and any # already present in the
            ' script text is also a split point.
            STR_EXECUTION_SCRIPT = str_UPDATE_ALL_SQL_SCRIPT.Replace(vbCrLf & "GO", "#")
            Dim str_list_SEPARATED() As String
            str_list_SEPARATED = STR_EXECUTION_SCRIPT.Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)

            'FORM execution list
            Dim lst_sql_execution As New List(Of String)

            Dim i As Integer, int_MAX As Integer
            int_MAX = str_list_SEPARATED.Length
            For i = 0 To int_MAX - 1
                ' Trimming removes the line break left after each GO, and pieces that are only
                ' whitespace are dropped.
                str_list_SEPARATED(i) = str_list_SEPARATED(i).Trim
                If str_list_SEPARATED(i).Trim <> "" Then
                    lst_sql_execution.Add(str_list_SEPARATED(i))
                End If
            Next

            ' The sys-data script is added as one whole item, last in the list.
            lst_sql_execution.Add(str_FILL_SYS_DATA_SQL_SCRIPT)

            'put to list
            'execute list
            Dim FRM As New frm_Dbase_EXECUTE_SQL_SCRIPS_PROGRESS(In_DBsettings, lst_sql_execution, "KREIRANJE POČETNE BAZE PODATAKA U TIJEKU. PRIČEKAJTE...")
            ' The dialog runs the list against In_DBsettings, the new database, not against
            ' master.
            FRM.ShowDialog()

            If FRM.DialogResult = Windows.Forms.DialogResult.OK Then
                Return ""
            Else
                Return FRM.Error_Description_Full
            End If

        Catch ex As Exception
            Return (ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Public. Brings one existing database to the current schema. Execution order: the update
    ''' script's batches, the drop-all-procedures script as one batch, the drop-all-data-types
    ''' script as one batch, the update script's batches a second time, then the data-type batches
    ''' and the stored-procedure batches. Returns "" on success, otherwise the dialog's error text
    ''' or the exception message; callers test the result with &lt;&gt; "".
    ''' </summary>
    Public Function mod_database_UPDATE_BAZE_PODATAKA(In_DBsettings As cls_settings_dbase) As String
        Try
            'CHECK IF DATABASE exists
            '_________________________________________________
            'if not exists , error
            'if exists 
            ' - run update scripts
            ' - run create data types script
            ' - run create stored procedures script
            ' - return message OK

            Dim lst_sql_execution As New List(Of String)

            Dim sourceEncoding As Encoding = Encoding.GetEncoding(1250)

            Dim str_DROP_ALL_PROCEDURE_SQL_SCRIPT As String
            Dim str_DROP_ALL_DATA_TYPES_SQL_SCRIPT As String
            Dim str_UPDATE_ALL_SQL_SCRIPT As String

            Dim str_CREATE_DATA_TYPES_SQL_SCRIPT As String
            Dim str_CREATE_STORED_PROCEDURES_SQL_SCRIPT As String

            Dim str_list_SEPARATED() As String
            Dim i As Integer, int_MAX As Integer

            str_DROP_ALL_PROCEDURE_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_DROP_ALL_PROCEDURE, sourceEncoding)
            str_DROP_ALL_DATA_TYPES_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_DROP_ALL_DATA_TYPES, sourceEncoding)
            str_UPDATE_ALL_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_UPDATE_ALL, sourceEncoding)
            str_CREATE_DATA_TYPES_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_CREATE_DATA_TYPES, sourceEncoding)
            str_CREATE_STORED_PROCEDURES_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_CREATE_STORED_PROCEDURES, sourceEncoding)


            '#####################################################################################
            '#####################################################################################
            'SEPARATE DATA TYPES FROM SQL EXECUTION LIST

            Dim STR_EXECUTION_SCRIPT As String

            ' First pass of the update script, run before anything is dropped.
            STR_EXECUTION_SCRIPT = str_UPDATE_ALL_SQL_SCRIPT.Replace(vbCrLf & "GO", "#")
            str_list_SEPARATED = STR_EXECUTION_SCRIPT.Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)

            int_MAX = str_list_SEPARATED.Length
            For i = 0 To int_MAX - 1
                str_list_SEPARATED(i) = str_list_SEPARATED(i).Trim
                If str_list_SEPARATED(i).Trim <> "" Then
                    lst_sql_execution.Add(str_list_SEPARATED(i))
                End If
            Next

            '########################################################################
            '########################################################################
            'DROP ALL PROCEDURES FROM SCRIPT BEFORE OTHER TABLES


            'NOVA VERZIJA , drop all procedures
            str_DROP_ALL_PROCEDURE_SQL_SCRIPT = str_DROP_ALL_PROCEDURE_SQL_SCRIPT.Replace(vbCrLf & "GO", vbCrLf)
            ' Procedures are dropped before data types because SQL Server refuses to drop a
            ' user-defined type while an object still references it.
            lst_sql_execution.Add(str_DROP_ALL_PROCEDURE_SQL_SCRIPT)


            '########################################################################
            'DROP ALL DATATYPE BEFORE OTHER TABLES

            str_DROP_ALL_DATA_TYPES_SQL_SCRIPT = str_DROP_ALL_DATA_TYPES_SQL_SCRIPT.Replace(vbCrLf & "GO", vbCrLf)
            lst_sql_execution.Add(str_DROP_ALL_DATA_TYPES_SQL_SCRIPT)

            '########################################################################
            '########################################################################
            'LOAD OTHER ELEMENTS FROM  LIST BEFORE DATATYPES

            '#####################################################################################
            '#####################################################################################
            'SEPARATE DATA TYPES FROM SQL EXECUTION LIST

            STR_EXECUTION_SCRIPT = str_UPDATE_ALL_SQL_SCRIPT.Replace(vbCrLf & "GO", "#")
            ' Second pass of the same update script, now after procedures and data types have been
            ' dropped.
            str_list_SEPARATED = STR_EXECUTION_SCRIPT.Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)

            int_MAX = str_list_SEPARATED.Length
            For i = 0 To int_MAX - 1
                str_list_SEPARATED(i) = str_list_SEPARATED(i).Trim
                If str_list_SEPARATED(i).Trim <> "" Then
                    lst_sql_execution.Add(str_list_SEPARATED(i))
                End If
            Next

            '#########################################################################################
            '#########################################################################################
            'ADD DATA TYPES TO LIST FOR EXECUTTION

            STR_EXECUTION_SCRIPT = str_CREATE_DATA_TYPES_SQL_SCRIPT.Replace(vbCrLf & "GO", "#")
            str_list_SEPARATED = STR_EXECUTION_SCRIPT.Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)

            int_MAX = str_list_SEPARATED.Length
            For i = 0 To int_MAX - 1
                str_list_SEPARATED(i) = str_list_SEPARATED(i).Trim
                If str_list_SEPARATED(i).Trim <> "" Then
                    lst_sql_execution.Add(str_list_SEPARATED(i))
                End If
            Next
            '#########################################################################################
            'ADD STORED PROCEDURES TO LIST FOR EXECUTTION

            STR_EXECUTION_SCRIPT = str_CREATE_STORED_PROCEDURES_SQL_SCRIPT.Replace(vbCrLf & "GO", "#")
            str_list_SEPARATED = STR_EXECUTION_SCRIPT.Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)

            int_MAX = str_list_SEPARATED.Length
            For i = 0 To int_MAX - 1
                str_list_SEPARATED(i) = str_list_SEPARATED(i).Trim
                If str_list_SEPARATED(i).Trim <> "" Then
                    lst_sql_execution.Add(str_list_SEPARATED(i))
                End If
            Next
            '#########################################################################################

            'execute list
            Dim FRM As New frm_Dbase_EXECUTE_SQL_SCRIPS_PROGRESS(In_DBsettings, lst_sql_execution, "AKCIJA AŽURIRANJA BAZE PODATAKA U TIJEKU. PRIČEKAJTE...")
            ' Runs against In_DBsettings, the database being updated.
            FRM.ShowDialog()

            If FRM.DialogResult = Windows.Forms.DialogResult.OK Then
                Return ""
            Else
                Return FRM.Error_Description_Full
            End If

        Catch ex As Exception
            Return (ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Creates the destination database through master and builds its schema and system data as the
    ''' initial creation does, without the log-shrink steps. It then runs the copy script. Returns
    ''' "" when both the dialog and the copy succeed. A dialog error returns its text before the
    ''' copy runs, and an exception from the copy returns its message.
    ''' </summary>
    Private Function mod_database_OTVARANJE_POSLOVNE_GODINE(In_DBsettings_SOURCE As cls_settings_dbase, In_DBsettings_DESTINATION As cls_settings_dbase) As String
        Try
            'CREATE DATABASE
            Dim setDB_master As cls_settings_dbase = New cls_settings_dbase(In_DBsettings_DESTINATION.DBase_HOST, "master", In_DBsettings_DESTINATION.DBase_USER, In_DBsettings_DESTINATION.DBase_PASSWORD, 0)
            Dim objDB As cls_db_DATABASE = New cls_db_DATABASE(setDB_master)

            'Ovo može biti samo plain sql
            objDB.DBase_EXECUTE_SQL_SCRIPT("CREATE DATABASE " & mod_database_SQL_QUOTE_NAME(In_DBsettings_DESTINATION.DBase_DBASE_NAME))

            'CREATE DATA TYPES
            'CREATE TABLES
            'CREATE STORED PROCEDURES
            'FILL SYS DATA (only USER DATATYPES)

            Dim str_CREATE_TABLES_SQL_SCRIPT As String
            Dim str_CREATE_DATA_TYPES_SQL_SCRIPT As String
            Dim str_CREATE_STORED_PROCEDURES_SQL_SCRIPT As String
            Dim str_FILL_SYS_DATA_SQL_SCRIPT As String

            Dim str_UPDATE_ALL_SQL_SCRIPT As String

            Dim sourceEncoding As Encoding = Encoding.GetEncoding(1250)

            str_CREATE_TABLES_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_CREATE_TABLES, sourceEncoding)
            str_CREATE_DATA_TYPES_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_CREATE_DATA_TYPES, sourceEncoding)
            str_CREATE_STORED_PROCEDURES_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_CREATE_STORED_PROCEDURES, sourceEncoding)
            str_FILL_SYS_DATA_SQL_SCRIPT = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_FILL_SYS_DATA, sourceEncoding)

            str_UPDATE_ALL_SQL_SCRIPT = ""
            str_UPDATE_ALL_SQL_SCRIPT = str_UPDATE_ALL_SQL_SCRIPT & str_CREATE_TABLES_SQL_SCRIPT & vbCrLf & "GO" & vbCrLf
            str_UPDATE_ALL_SQL_SCRIPT = str_UPDATE_ALL_SQL_SCRIPT & str_CREATE_DATA_TYPES_SQL_SCRIPT & vbCrLf & "GO" & vbCrLf
            str_UPDATE_ALL_SQL_SCRIPT = str_UPDATE_ALL_SQL_SCRIPT & str_CREATE_STORED_PROCEDURES_SQL_SCRIPT & vbCrLf & "GO" & vbCrLf
            str_FILL_SYS_DATA_SQL_SCRIPT = str_FILL_SYS_DATA_SQL_SCRIPT.Replace(vbCrLf & "GO", vbCrLf)

            Dim STR_EXECUTION_SCRIPT As String

            STR_EXECUTION_SCRIPT = str_UPDATE_ALL_SQL_SCRIPT.Replace(vbCrLf & "GO", "#")
            Dim str_list_SEPARATED() As String
            str_list_SEPARATED = STR_EXECUTION_SCRIPT.Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)

            'FORM execution list
            Dim lst_sql_execution As New List(Of String)

            Dim i As Integer, int_MAX As Integer
            int_MAX = str_list_SEPARATED.Length
            For i = 0 To int_MAX - 1
                str_list_SEPARATED(i) = str_list_SEPARATED(i).Trim
                If str_list_SEPARATED(i).Trim <> "" Then
                    lst_sql_execution.Add(str_list_SEPARATED(i))
                End If
            Next

            lst_sql_execution.Add(str_FILL_SYS_DATA_SQL_SCRIPT)

            'put to list
            'execute list
            Dim FRM As New frm_Dbase_EXECUTE_SQL_SCRIPS_PROGRESS(In_DBsettings_DESTINATION, lst_sql_execution, "OTVARANJE POSLOVNE GODINE U TIJEKU. PRIČEKAJTE...")
            FRM.ShowDialog()

            ' Stops here if the schema build failed, so the copy never runs into an incomplete
            ' database.
            If FRM.DialogResult <> Windows.Forms.DialogResult.OK Then
                Return FRM.Error_Description_Full
            End If

            'Table to table coppy
            Dim str_Beginning_TABLE_Coppying As String

            str_Beginning_TABLE_Coppying = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_OTVARANJE_GODINE_COPY, sourceEncoding)

            ' Replace matches anywhere in the text, so every occurrence of each placeholder takes
            ' the real database name.
            str_Beginning_TABLE_Coppying = str_Beginning_TABLE_Coppying.Replace("BluePOSM_DB_SRC", In_DBsettings_SOURCE.DBase_DBASE_NAME)
            str_Beginning_TABLE_Coppying = str_Beginning_TABLE_Coppying.Replace("BluePOSM_DB_DEST", In_DBsettings_DESTINATION.DBase_DBASE_NAME)

            ' Each CRLF followed by GO is removed, so the whole copy script is sent as a single
            ' batch over the source connection.
            str_Beginning_TABLE_Coppying = str_Beginning_TABLE_Coppying.Replace(vbCrLf & "GO", "")

            'execute coppy query
            Dim objSQL_database As New cls_db_DATABASE(In_DBsettings_SOURCE)
            ' The copy runs after the progress dialog closes, and only when the dialog reported
            ' that the creation succeeded.
            objSQL_database.DBase_EXECUTE_SQL_SCRIPT(str_Beginning_TABLE_Coppying)

            If FRM.DialogResult = Windows.Forms.DialogResult.OK Then
                Return ""
            Else
                Return FRM.Error_Description_Full
            End If

        Catch ex As Exception
            Return (ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Writes the old year's stock as the new year's opening stock. As a side effect,
    ''' var_DatabaseObject is pointed at the old-year database and stays there until
    ''' mod_database_DATABASE_INIT_ALL rebuilds it. Errors from the report or from any later step
    ''' are shown, and the method returns without rethrowing, so the caller carries on.
    ''' </summary>
    Private Sub mod_database_OTVARANJE_POSLOVNE_GODINE_PRIJENOS_SKLADISTA(DBsettings_STARA_GODINA As cls_settings_dbase, DBsettings_NOVA_GODINA As cls_settings_dbase)
        ''start bw progress reports
        'TRANSFER SKLADISTE_STANJE to new year data
        Try
            var_DatabaseObject = New cls_db_DATABASE(DBsettings_STARA_GODINA)

            Dim frmBwProgress As frm_Pub_WAIT_BW_PROGRESS

            'GET ALL ARTIKLE
            Dim OBJ_rep_cls_sklad_REPORT_Stanje_Detaljno As New cls_sklad_REPORT_Stanje_Detaljno
            ' The article list is read from the old-year database through the global object just
            ' set.
            Dim LISTA_ARTIKALA As New cls_osn_ARTIKAL_List
            'GET ONLY ACTIVE ARTIKLE
            LISTA_ARTIKALA.Query_ar_is_active = 1
            'GET ONLY NOT USLUGE
            LISTA_ARTIKALA.Query_ar_kat_id_fk = 1

            'GO TO DATABASE AND FIND EM ALL
            LISTA_ARTIKALA = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(LISTA_ARTIKALA)

            ' The report range of 2000-01-01 to 2100-01-01 is set wide so that the date range does
            ' not cut off the stock state.
            OBJ_rep_cls_sklad_REPORT_Stanje_Detaljno.DateStart = New DateTime(2000, 1, 1, 0, 0, 0)
            OBJ_rep_cls_sklad_REPORT_Stanje_Detaljno.DateEnd = New DateTime(2100, 1, 1, 0, 0, 0)

            OBJ_rep_cls_sklad_REPORT_Stanje_Detaljno.DTable_Artikli = LISTA_ARTIKALA.Lista_DTable

            'START bACKground WORKER
            frmBwProgress = New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.SKLADISTE_STANJE, var_DatabaseObject, str_UC_Admin_WaitMsg_STANJE_SKLADISTA, OBJ_rep_cls_sklad_REPORT_Stanje_Detaljno)
            ' The background-worker dialog builds the report against var_DatabaseObject. An empty
            ' Var_ErrorDescription means v_ResultObj holds the filled report.
            frmBwProgress.ShowDialog()

            Dim RezultatSkladReport As cls_sklad_REPORT_Stanje_Detaljno = Nothing
            If frmBwProgress.Var_ErrorDescription = "" Then
                RezultatSkladReport = CType(frmBwProgress.v_ResultObj, cls_sklad_REPORT_Stanje_Detaljno)
            Else
                'Error
                Dim frmMsgBox As New frm_Pub_MESSAGEBOX(msgbox_startup_Error_KreiranjePocetnogStanja & " - " & frmBwProgress.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                frmMsgBox.ShowDialog() 'HERE IT ENDS IF ERROR
                Exit Sub
            End If

            ' The stock report is converted into an opening-state table, which is written only to
            ' the new-year database.
            Dim DTableStanjeSkladista As DataTable = mod_object_to_object_Get_POCETNO_STANJE_From_STANJE_SKLADISTA(RezultatSkladReport)

            'CREATE SKLAD_LIST OBJECT
            'DO THE INSERT
            'DONE
            Dim objPOCETNO_STANJE As New cls_sklad_POCETNO_STANJE_List()
            'GET ALL ARTIKLE TO DO THE UPDATING from main DATATABLE
            objPOCETNO_STANJE.ArtikliDTable = DTableStanjeSkladista
            objPOCETNO_STANJE.ArtikliDView = objPOCETNO_STANJE.ArtikliDTable.DefaultView

            Dim objNEW_DB As New cls_db_DATABASE(DBsettings_NOVA_GODINA)
            'update skladiste
            objNEW_DB.DBase_Skladiste_Update_POCETNO_STANJE(objPOCETNO_STANJE)

            'End imports
            Dim frmMsgBoxOK As New frm_Pub_MESSAGEBOX(msgbox_startup_PrenosSkladista_OK, Enum_MessageBox.MSG_INFO)
            frmMsgBoxOK.ShowDialog()
        Catch ex As Exception
            Dim frmMsgBox As New frm_Pub_MESSAGEBOX(msgbox_startup_Error_KreiranjePocetnogStanja & " - " & ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsgBox.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when any row's DbaseYear, read as text, equals the year's text, e.g. "2025" and
    ''' 2025. Any exception, such as var_Databases_DTable being Nothing, yields False.
    ''' </summary>
    Private Function mod_database_DATABASE_EXISTS_BY_BUSSINESS_YEAR(BussYear As Integer) As Boolean
        Try
            Dim boolBAZAexists As Boolean = False
            Dim i As Integer
            For i = 0 To var_Databases_DTable.Rows.Count - 1
                If mod_convert_data_DB_To_APP_Get_TEXT(var_Databases_DTable.Rows(i).Item("DbaseYear")) = BussYear.ToString Then
                    boolBAZAexists = True
                    Exit For
                End If
            Next
            Return boolBAZAexists
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the row with the highest DbaseYear above 2000. With equal years the first such row
    ''' wins, because the comparison is strict. Example: rows 2023, 2025 and 2024 return the 2025
    ''' row. If no year exceeds 2000, or the table is empty, it returns Nothing.
    ''' </summary>
    Private Function mod_database_DATABASE_GET_LATEST(in_Dtable As DataTable) As DataRow
        Dim objGONDOLA_ROW As DataRow = Nothing
        Dim int_DBASE_YEAR_latest As Integer = 2000, int_DBASE_YEAR As Integer
        For Each databaseROW As DataRow In in_Dtable.Rows
            int_DBASE_YEAR = mod_convert_data_DB_To_APP_Get_INTEGER(databaseROW("DbaseYear"))
            If int_DBASE_YEAR > int_DBASE_YEAR_latest Then
                int_DBASE_YEAR_latest = int_DBASE_YEAR
                objGONDOLA_ROW = databaseROW
            End If
        Next

        Return objGONDOLA_ROW
    End Function
End Module
