Imports System.Security
Imports BluePOSM.mod_FILESYSTEM
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml

''' <summary>
''' Each group of settings lives in a public module-level field that the rest of the program reads
''' directly. Each Init_Config_ loader fills its field from a file whose path is app_directory, a
''' backslash and one of the relative names below. When the field is still Nothing after the read,
''' the loader assigns the object built by the matching Init_Config_Default_ function. Loading order
''' matters in a few places. The licence must be loaded before the remote-user selection, and the
''' certificate settings before the certificate itself.
''' </summary>
Module mod_CONFIGURATION

#Region "Variabels"

    Public str_CONFIG_SUPER_ADMIN_Password As String = "SUPER_ADMIN_PASSWORD"

    Public str_CONFIG_DefaultDBaseName As String = "master"

    Public var_Config_EXE_STARTUP_PARAM As String = "BPOS_MAL_START_PARAM"

    ''' <summary>
    ''' This is a bare folder name, with no path and no trailing backslash, unlike the tmg\ and
    ''' tasks\ entries further down.
    ''' </summary>
    Public var_Config_BACKUP_SUB_FOLDER As String = "BluePOSM_Backup"

    Public Config_VrstaPlacanja_OSTALO As String = "OSTALO"

    Public var_Config_HELENA_PASSWORD As String = "HELENA_PASSWORD"

    Public var_DatabaseObject As cls_db_DATABASE

    ''' <summary>
    ''' Every path here is relative. The loaders join app_directory, a backslash and the name, so
    ''' "cnfg\time.bps" becomes app_directory\cnfg\time.bps. Names ending in a backslash, such as
    ''' tmg\ and tasks\, are folders rather than files.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_DataBaseSettings As String = "db_init\bpos_db_settings.set"

    ''' <summary>
    ''' Filled by Init_Config_DATABASE from db_init\bpos_db_settings.set, or from
    ''' Init_Config_Default_DBASE when that read fails. The remote-user selection writes its
    ''' database settings to a separate field, so this one keeps the locally loaded connection.
    ''' </summary>
    Public var_Config_DBASE As cls_settings_dbase
    ''' <summary>
    ''' Set in this module only by Init_Config_REMOTE_USERS from the chosen client. It stays Nothing
    ''' when no KNJIGOVODSTVO selection happens.
    ''' </summary>
    Public var_Config_DBASE_REMOTE_USER_XML As cls_settings_dbase

    ''' <summary>
    ''' This holds only a file extension, with a leading dot and no name, so it is meant to be
    ''' appended to a file name built elsewhere.
    ''' </summary>
    Public var_Config_LoginImage_EXT As String = ".smx"

    ''' <summary>
    ''' Holds the ResObj of the list form after a client is chosen in Init_Config_REMOTE_USERS.
    ''' </summary>
    Public var_Config_RemoteUser_Object As cls_rest_KNJIGOVODSTVENA_LICENCA_DATA

    ''' <summary>
    ''' The licence is read from the lic folder rather than cnfg, through the same deserializer as
    ''' the .bps files.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_Licence As String = "lic\BluePOSM.lic"

    ''' <summary>
    ''' Replaced by the chosen row's DB_Prefix in Init_Config_REMOTE_USERS, otherwise kept. This is
    ''' a separate value from the "BluePOSM_" fallback of Get_Config_DB_NAME_PREFIX.
    ''' </summary>
    Public DBNamePrefix_REMOTE_USER_XML As String = "BluePOS_"

    ''' <summary>
    ''' Read as plain text by Get_Config_DB_NAME_PREFIX, not deserialized like the other settings
    ''' files. Its whole content, line breaks included, becomes the prefix.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_DBNAmePrefix As String = "db_init\DBNamePrefix.txt"

    Public var_Databases_DTable As DataTable

    ''' <summary>
    ''' Filled by Init_Config_LICENCE. Init_Config_REMOTE_USERS reads its
    ''' var_PROGRAM_KORISNIK_TYPE_ENUM to decide whether to show the client list at all, so it has
    ''' to be loaded first.
    ''' </summary>
    Public varConfig_LICENCE_MAIN As cls_settings_licence
    Public varConfig_LICENCE_WORK As cls_settings_licence
    ''' <summary>
    ''' Set in this module only by Init_Config_REMOTE_USERS, from Selected_Licence of the chosen
    ''' client.
    ''' </summary>
    Public varConfig_LICENCE_REMOTE_USER_XML As cls_settings_licence

    ''' <summary>
    ''' This field starts as a New instance rather than Nothing. If the read in
    ''' Init_Config_SUPER_ADMIN throws, this instance stays in place and the Is Nothing check there
    ''' never calls Init_Config_Default_SUPER_ADMIN.
    ''' </summary>
    Public varConfig_SUPER_ADMIN As New cls_settings_sys_osnovno

    ''' <summary>
    ''' Filled by Init_Config_MASTER. Its default sets every v_master_Index_ value to -1, so -1 is
    ''' what other code finds when no master file could be read.
    ''' </summary>
    Public varConfig_MASTER As cls_settings_master

    Public varConfig_RAD_OSNOVNO As cls_settings_rad_osnovno
    Public varConfig_RAD_PONUDE As cls_settings_rad_ponude
    Public varConfig_RAD_RACUNI As cls_settings_rad_racuni
    Public varConfig_RAD_NAPOJNICE As cls_settings_rad_napojnice
    ''' <summary>
    ''' Employee and manager permissions use the same class cls_settings_djelatnik but come from two
    ''' different files. Each also has its own default builder, so the two sets can differ.
    ''' </summary>
    Public varConfig_DJELATNIK_DIO As cls_settings_djelatnik
    Public varConfig_VODITELJSKI_DIO As cls_settings_djelatnik
    Public varConfig_TABLICA_RACUN As cls_settings_rad_tablica_racun

    Public varConfig_IZGLED_RACUNA As cls_settings_print_izgled_racuna
    Public varConfig_IZGLED_PONUDE As cls_settings_print_izgled_ponude
    Public varConfig_PRINT_OPTIONS As cls_settings_print_izvjestaji

    ''' <summary>
    ''' Filled by Init_Config_POS_printer_MAIN. When that read fails, its default comes from
    ''' Init_Config_Default_PrintInfoObj, which sets both the device fields and the nested
    ''' PrintSettingsObj column widths.
    ''' </summary>
    Public varConfig_PRINTER_POS As cls_settings_printer_pos_racun

    Public varConfig_KASA_INFO As cls_settings_kasa_info

    Public varConfig_SKIN As cls_settings_skins

    Public varConfig_VAGA As cls_settings_vaga
    Public varConfig_BARCODE_SCANNER As cls_settings_barcode_skener
    Public varConfig_KARTICA_DJELATNIK As cls_settings_kartica
    Public varConfig_DISPLAY_KUPAC As cls_settings_display_kupac

    Public varConfig_M2PAY As cls_settings_ext_sust_kartice_m2pay_main

    ''' <summary>
    ''' Holds either the image read from cnfg\bposm_complogo.bps or the bundled resource logo.
    ''' varConfig_COMP_LOGO_DEFAULT tells the two apart.
    ''' </summary>
    Public varConfig_COMP_LOGO_BMP As Image
    ''' <summary>
    ''' True exactly when Init_Config_COMP_LOGO_BMP fell back to the bundled resource image.
    ''' </summary>
    Public varConfig_COMP_LOGO_DEFAULT As Boolean

    Public varConfig_DISCOUNT As cls_settings_popust


    ''' <summary>
    ''' Filled by Init_Config_FISKALIZACIJA, which sets v_UseFiskalizacija to True whatever the file
    ''' held.
    ''' </summary>
    Public varConfig_FISKALIZACIJA As cls_settings_fiskalizacija
    ''' <summary>
    ''' Holds v_Password, which Init_Config_GetCertificate uses to open cert\certifikat.pfx. Without
    ''' a settings file, the password comes from Init_Config_Default_CERTIFIKAT.
    ''' </summary>
    Public varConfig_CERTIFIKAT As cls_settings_certifikat
    ''' <summary>
    ''' The two backup settings objects are loaded from files with a .pfx extension under cnfg. They
    ''' are still read through modFile_GetObject_Deserialized, like the .bps files, and not as
    ''' certificates.
    ''' </summary>
    Public varConfig_MDF_BACKUP As cls_settings_backup_bak
    Public varConfig_CSV_BACKUP As cls_settings_backup_csv

    Public varConfig_PRINT_NALJEPNICE As cls_settings_print_naljepnice
    Public varConfig_AUTOPOREZ As cls_settings_auto_porez
    Public varConfig_TOP_ARTIKLI_TOUCH_GROUP As cls_settings_touch_grupe_top_lista

    Public varConfig_EMAIL_SENDER_PRILAGODENI As cls_settings_email_senders_prilagodeni
    Public varConfig_EMAIL_SENDER_PREDEFINED As cls_settings_email_senders_predefined
    Public varConfig_EMAIL_SENDER_SETTINS As cls_settings_email_senders_settings

    Public varConfig_EMAIL_RECIPIENTS As cls_settings_email_recipients
    Public varConfig_EMAIL_TEXT As cls_settings_email_text


    Public varConfig_TOUCH_GRUPE_ARTIKLI As cls_settings_touch_grupe_artikli
    Public varConfig_TOUCH_SCREEN_ARTIKLI_FONT As cls_settings_touch_grupe_artikli_fonts

    Public varConfig_NIVO_CIJENA_OPIS As cls_settings_nivo_cijena_nazivi
    Public varConfig_NIVO_CIJENA_POSTAVKE As cls_settings_nivo_cijena_postavke


    Public varConfig_CUSTOM_OPTIONS As cls_settings_custom_options

    Public varConfig_RADNO_VRIJEME As cls_settings_radno_vrijeme

    Public varConfig_WORK_VARIABLES As cls_settings_work_variables

    Public varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK As cls_settings_ext_sust_eracun_posrednik
    Public varConfig_EXT_SUSTAVI_MOJ_E_RACUN As cls_settings_ext_sust_moj_e_racun
    Public varConfig_EXT_SUSTAVI_E_POSLOVANJE As cls_settings_ext_sust_eposlovanje
    Public varConfig_EXT_SUSTAVI_QR_KOD_CJENIK As cls_settings_ext_sust_cjenik_qr_kod


    Public varConfig_EXT_SUSTAVI_IE_RACUNI As cls_settings_ext_sust_ie_racun
    Public varConfig_EXT_SUSTAVI_GOCRYPTO As cls_settings_ext_sust_go_crypto
    Public varConfig_EXT_SUSTAVI_SOLVEVO As cls_settings_ext_sust_solvevo

    Public varConfig_SQL_SERVER_SERVICE As cls_settings_sql_service
    ''' <summary>
    ''' Filled by Init_Config_RACUN_LAST_ID_WATCHER. Its default sets both the previous and the
    ''' current bill ID to 0.
    ''' </summary>
    Public varConfig_RACUN_LAST_ID_WATCHER As cls_settings_racun_last_id_watcher
    Public varConfig_FILTIRANA_TOUCH_GRUPA As cls_settings_touch_grupe_filtrirana_touch_grupa
    Public varConfig_IZVJESCA_KNJIGOVODJA As cls_settings_ext_sust_knjig_izvjestaji
    Public varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE As cls_settings_ext_sust_eracun_postavke


    Public str_CONFIG_FILE_NAME_Time As String = "cnfg\time.bps"

    ''' <summary>
    ''' Read by Get_Config_LAST_WARNING_TIME, which expects the file to deserialize to something
    ''' CDate can turn into a date.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_Warning_Time As String = "cnfg\warning_offset.bps"

    Public str_CONFIG_FILE_NAME_Master As String = "cnfg\bpos_mast.bps"

    ''' <summary>
    ''' Read into varConfig_SUPER_ADMIN. Because that field starts as a New instance, a failed read
    ''' here keeps the blank instance rather than the built defaults.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_Super_Admin As String = "cnfg\sadmin.bps"


    Public str_CONFIG_FILE_NAME_Rad_Osnovno As String = "cnfg\bpos_pod_rada_osnovno.bps"
    Public str_CONFIG_FILE_NAME_Rad_Ponude As String = "cnfg\bpos_pod_rada_ponude.bps"
    Public str_CONFIG_FILE_NAME_Rad_Racuni As String = "cnfg\bpos_pod_rada_racuni.bps"
    Public str_CONFIG_FILE_NAME_Rad_Napojnice As String = "cnfg\bpos_pod_rada_napojnice.bps"
    ''' <summary>
    ''' This file and bposm_vod.bps below both deserialize to cls_settings_djelatnik. Swapping the
    ''' two names would swap employee and manager permissions without any error.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_DjelatnikDio As String = "cnfg\bposm_djel.bps"
    Public str_CONFIG_FILE_NAME_VoditeljskiDio As String = "cnfg\bposm_vod.bps"
    Public str_CONFIG_FILE_NAME_TablicaRacun As String = "cnfg\bposm_tablica_racun.bps"

    Public str_CONFIG_FILE_NAME_IzgledRacuna As String = "cnfg\bposm_rac.bps"
    Public str_CONFIG_FILE_NAME_IzgledPonude As String = "cnfg\bposm_ponuda.bps"
    Public str_CONFIG_FILE_NAME_PrintSettings As String = "cnfg\printopt.bps"

    Public str_CONFIG_FILE_NAME_Printer_POS As String = "cnfg\bpos_printer_pos.bps"

    Public str_CONFIG_FILE_NAME_KasaInfo As String = "cnfg\bposm_kinf.bps"

    Public str_CONFIG_FILE_NAME_Skin As String = "cnfg\bposm_skin.bps"

    Public str_CONFIG_FILE_NAME_vaga As String = "cnfg\bposm_conf_vaga_new.bps"

    Public str_CONFIG_FILE_NAME_barcode_scanner As String = "cnfg\bposm_barcode.bps"
    Public str_CONFIG_FILE_NAME_kartica_djelatnik As String = "cnfg\bposm_kartica_djel.bps"
    Public str_CONFIG_FILE_NAME_display_kupac As String = "cnfg\bposm_disp_kupac.bps"

    Public str_CONFIG_FILE_NAME_m2pay As String = "cnfg\bpos_m2pay_main.bps"

    Public str_CONFIG_FILE_NAME_company_logo As String = "cnfg\bposm_complogo.bps"

    Public str_CONFIG_FILE_NAME_Discount As String = "cnfg\bposm_discount.bps"

    Public str_CONFIG_FILE_NAME_Fiskalizacija As String = "cnfg\bpos_fiskal.bps"
    Public str_CONFIG_FILE_NAME_CertifikatSettings As String = "cnfg\bposm_certinf.bps"
    ''' <summary>
    ''' Opened directly as an X509 certificate by Init_Config_GetCertificate, with the password
    ''' taken from the certificate settings file two lines above.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_Certifikat As String = "cert\certifikat.pfx"
    Public str_CONFIG_FILE_NAME_Certifikat_Posluzitelj As String = "cert_posl\cis.porezna-uprava.hr.cer"
    ''' <summary>
    ''' The .pfx extension here does not make this a certificate. Init_Config_MDF_BACKUP and
    ''' Init_Config_CSV_BACKUP read these two files with the ordinary settings deserializer.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_MDF_Backup As String = "cnfg\backup_bak.pfx"
    Public str_CONFIG_FILE_NAME_CSV_Backup As String = "cnfg\backup_csv.pfx"

    Public str_CONFIG_FILE_NAME_Print_Naljepnice As String = "cnfg\bposm_naljepnice.bps"

    ''' <summary>
    ''' There is no folder part, so joined with app_directory this path points straight into the
    ''' application directory, not into cnfg.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_WatchError As String = "wtch.iro"

    Public str_CONFIG_FILE_NAME_AutoPorez As String = "cnfg\bpos_autoporez.bps"
    Public str_CONFIG_FILE_NAME_TopArtikliTouchGroup As String = "cnfg\topart.bps"

    Public str_CONFIG_FILE_NAME_Email_Sender_Prilagodeni As String = "cnfg\email_sender.bps"
    Public str_CONFIG_FILE_NAME_Email_Sender_Predefined As String = "cnfg\email_send_predefined.bps"
    Public str_CONFIG_FILE_NAME_Email_Sender_Settings As String = "cnfg\email_send_settings.bps"

    Public str_CONFIG_FILE_NAME_Email_Recipients As String = "cnfg\email_rec.bps"
    Public str_CONFIG_FILE_NAME_Email_Text As String = "cnfg\email_text.bps"

    Public str_CONFIG_FILE_NAME_TouchGroupArtikliMain As String = "cnfg\touch_art.bps"

    Public str_CONFIG_FILE_NAME_TouchScreenArtikliFont As String = "cnfg\touch_artikli_font.bps"

    ''' <summary>
    ''' This is the only settings file in the module that is parsed as XML text.
    ''' Get_Config_REMOTE_USERS reads it line by line and lets DataSet.ReadXml infer its columns.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_RemoteUsers As String = "rem_users\BPOS_RemoteUsers.xml"

    Public str_CONFIG_FILE_NAME_Nivo_Cijena_Opis As String = "cnfg\bpos_nivo_cijena_desc.bps"
    Public str_CONFIG_FILE_NAME_Nivo_Cijena_Postavke As String = "cnfg\bpos_nivo_cijena_postavke.bps"


    Public str_CONFIG_FILE_NAME_BackImages As String = "tmg\"

    Public str_CONFIG_FILE_NAME_CustomOptions As String = "cnfg\bpos_cust_options.bps"

    Public str_CONFIG_FILE_NAME_RadnoVrijeme As String = "cnfg\bpos_rad_vrij.bps"

    Public str_CONFIG_FILE_NAME_WorkVariables As String = "cnfg\bpos_work_var.bps"

    Public str_CONFIG_FILE_NAME_Tasks As String = "tasks\"

    Public str_CONFIG_FILE_NAME_ExtSust_ERacun_Posrednik As String = "cnfg\bps_ext_eracun_posrednik.bps"
    Public str_CONFIG_FILE_NAME_ExtSust_MojERacun As String = "cnfg\bps_ext_mojeracun.bps"
    Public str_CONFIG_FILE_NAME_ExtSust_EPoslovanje As String = "cnfg\bps_ext_eposlovanje.bps"

    Public str_CONFIG_FILE_NAME_ExtSust_IERacuni As String = "cnfg\bps_ext_ieracuni.bps"
    Public str_CONFIG_FILE_NAME_ExtSust_QRkod_cjenik As String = "cnfg\bps_ext_qrkodcjenik.bps"
    Public str_CONFIG_FILE_NAME_ExtSust_GoCrypto As String = "cnfg\bps_ext_gocrypto.bps"
    Public str_CONFIG_FILE_NAME_ExtSust_Solvevo As String = "cnfg\bps_ext_solvevo.bps"

    Public str_CONFIG_FILE_NAME_SQL_Server_Service As String = "cnfg\sqlserv_service.bps"

    ''' <summary>
    ''' Like wtch.iro, this name has no folder part, so Init_Config_RACUN_LAST_ID_WATCHER
    ''' deserializes it from the application directory itself. Its content has to be a serialized
    ''' cls_settings_racun_last_id_watcher, whatever the extension suggests.
    ''' </summary>
    Public str_CONFIG_FILE_NAME_Racun_Racun_Last_ID_Watcher As String = "Infragistics2.Win.v10.2.dll"

    Public str_CONFIG_FILE_NAME_Filtrirana_Touch_Grupa As String = "cnfg\bpos_filter_touch_grupa.bps"

    Public str_CONFIG_FILE_NAME_IzvjescaKnjigovodja As String = "cnfg\bpos_izvj_knjigovodja.bps"

    Public str_CONFIG_FILE_NAME_ERacun_Postavke As String = "cnfg\bpos_eracun_postavke.bps"

    Public str_CONFIG_FILE_NAME_Print As String = "log\bcprint.txt"

    Public str_CONFIG_FILE_NAME_ShutDownBat As String = "script\Blue_shutdown.bat"

    ''' <summary>
    ''' This and the temp folder name below are plain subfolder names with no backslash, so code
    ''' that uses them has to add the separator itself.
    ''' </summary>
    Public str_CONFIG_GZIP_SubFolder As String = "BluePOSM_GZIP"

    Public str_CONFIG_TEMP_SubFolder As String = "BluePOS_temp"

#End Region

#Region "Methods | Saved Settings"

    ''' <summary>
    ''' Returns the database name prefix from the text file, or "BluePOSM_" when the file is absent,
    ''' empty or unreadable. ReadToEnd keeps any trailing line break. A file holding only a newline
    ''' is therefore not empty and is returned unchanged.
    ''' </summary>
    Public Function Get_Config_DB_NAME_PREFIX() As String

        ' The result starts empty, so a missing file and a read error both reach the single
        ' fallback check at the end with an empty string.
        Get_Config_DB_NAME_PREFIX = ""
        Try
            ' An absent file is not an exception here. The existence check just skips the read,
            ' the result stays empty, and the fallback below supplies the default prefix.
            Dim var_exist As Boolean = modFile_FileExist(app_directory & "\" & str_CONFIG_FILE_NAME_DBNAmePrefix)
            If var_exist Then
                ' The Using block closes the reader even when ReadToEnd throws. Control then
                ' passes to the Catch, which clears the result.
                Using objReader As New StreamReader(app_directory & "\" & str_CONFIG_FILE_NAME_DBNAmePrefix)
                'Citanje postavki 

                Dim str_prefix As String = objReader.ReadToEnd()

                ' Only values longer than 30 characters are cut, and they are cut to 29. A
                ' 35-character prefix becomes its first 29 characters, and so does a 31-character
                ' one, while a value of exactly 30 is returned whole. Nothing is trimmed first, so
                ' a trailing line break counts towards the length and can be what pushes a value
                ' over 30.
                If str_prefix.Length > 30 Then str_prefix = str_prefix.Substring(0, 29)

                Get_Config_DB_NAME_PREFIX = str_prefix
                End Using
            End If

        Catch ex As Exception

            ' Clearing the result on any failure means the fallback below applies, rather than the
            ' function returning part of a value.
            Get_Config_DB_NAME_PREFIX = ""

        End Try

        ' This one check covers the missing file, the empty file and the read error alike. A file
        ' holding only spaces is not empty, so the spaces are returned as the prefix.
        If Get_Config_DB_NAME_PREFIX = "" Then Get_Config_DB_NAME_PREFIX = "BluePOSM_"

    End Function

    ''' <summary>
    ''' Loads the remote-user XML into a table and adds display columns built from each row. Returns
    ''' a copy holding only rows whose AddInfo_Active is true. Returns Nothing with no message when
    ''' the file does not exist, and Nothing after an error dialog when reading or parsing fails. An
    ''' existing file with no active rows gives an empty table.
    ''' </summary>
    Public Function Get_Config_REMOTE_USERS() As DataTable

        ' Everything from the file read to the per-row text building sits in this one Try. A
        ' problem in any single row therefore discards the whole table and shows a single error
        ' dialog, rather than skipping just that row.
        Try


            Dim DBDocument As Xml.XmlDocument
            Dim DBDataset As DataSet

            Dim str_XML As String = ""
            Dim objFile As FileInfo

            ' Both tables start as Nothing. Only the copy is ever assigned to the return value, so
            ' the full table with inactive rows never reaches a caller.
            Dim DBTable As DataTable = Nothing
            Dim DBTable_Copy As DataTable = Nothing

            ' The path is built the same way as for the deserialized settings files, from
            ' app_directory and the relative name. A missing file skips the whole block without
            ' any message.
            If modFile_FileExist(app_directory & "\" & str_CONFIG_FILE_NAME_RemoteUsers) Then

                'Citanje vrijednosti iz fajla
                DBDocument = New XmlDocument 'create an Xml document
                ' With no resolver set, LoadXml does not fetch external DTDs or entities
                ' referenced by the file.
                DBDocument.XmlResolver = Nothing
                ' The DataSet starts empty. Its tables come only from what ReadXml infers from the
                ' XML text further down.
                DBDataset = New DataSet 'create a Dataset

                ' The FileInfo is used only to open the file as text. No size or date is read from
                ' it.
                objFile = New FileInfo(app_directory & "\" & str_CONFIG_FILE_NAME_RemoteUsers)

                ' Reading line by line and rejoining with vbCrLf normalises line endings. An empty
                ' file yields an empty string, and LoadXml then throws, which ends in the error
                ' dialog.
                Using sr = objFile.OpenText
                    Do While Not sr.EndOfStream
                        Dim sLine = sr.ReadLine()
                        str_XML += sLine & vbCrLf
                    Loop
                End Using

                ' LoadXml rejects text that is not well-formed XML. A truncated or hand-edited
                ' file therefore fails here, before any table exists, and ends in the error
                ' dialog.
                DBDocument.LoadXml(str_XML) ' load the data into the document
                ' The text is parsed by XmlDocument first and then read again from InnerXml by
                ' DataSet.ReadXml. ReadXml infers the table layout from the elements, so the
                ' columns read below are whatever the file supplies.
                Dim objstreamReader = New StringReader(DBDocument.InnerXml) 'here set the data to stream reader object.
                DBDataset.ReadXml(objstreamReader) 'read the xml data  into a dataset by using the xmlreader 
                ' Tables(0) throws when ReadXml inferred no table, which ends in the error dialog.
                ' The seven Add calls that follow have no Contains check. If the XML already has a
                ' column named ObjectInfo, CompanyInfoMain, CompanyInfoRest, LicInfo, DBInfo,
                ' PrintInfo or Napomena, Add throws and the whole list fails to load.
                DBTable = DBDataset.Tables(0)  'convert the dataset into datatable

                'CONFIG_FILE_NAME_RemoteUsers
                DBTable.Columns.Add("ObjectInfo", Type.GetType("System.String"))
                DBTable.Columns.Add("CompanyInfoMain", Type.GetType("System.String"))
                DBTable.Columns.Add("CompanyInfoRest", Type.GetType("System.String"))
                DBTable.Columns.Add("LicInfo", Type.GetType("System.String"))
                DBTable.Columns.Add("DBInfo", Type.GetType("System.String"))
                DBTable.Columns.Add("PrintInfo", Type.GetType("System.String"))
                DBTable.Columns.Add("Napomena", Type.GetType("System.String"))

                ' Unlike the seven columns above, these five may already come from the XML and are
                ' added only when absent. Files with or without them both load.
                If Not DBTable.Columns.Contains("AddInfo_1") Then DBTable.Columns.Add("AddInfo_1", Type.GetType("System.String"))
                If Not DBTable.Columns.Contains("AddInfo_2") Then DBTable.Columns.Add("AddInfo_2", Type.GetType("System.String"))
                If Not DBTable.Columns.Contains("AddInfo_3") Then DBTable.Columns.Add("AddInfo_3", Type.GetType("System.String"))
                If Not DBTable.Columns.Contains("AddInfo_4") Then DBTable.Columns.Add("AddInfo_4", Type.GetType("System.String"))
                If Not DBTable.Columns.Contains("AddInfo_5") Then DBTable.Columns.Add("AddInfo_5", Type.GetType("System.String"))

                'Clone
                DBTable_Copy = DBTable.Clone

                Dim var_ObjectInfo As String
                Dim var_CompanyInfoMain As String
                Dim var_CompanyInfoRest As String
                Dim var_LicInfo As String
                Dim var_DBInfo As String
                Dim var_PrintInfo As String

                Dim i_OBJ_TYPE As String
                Dim i_OBJ_NAME As String
                Dim i_OBJ_ADDRESS_NAME As String
                Dim i_OBJ_ADDRESS_BROJ As String
                Dim i_OBJ_PLACE_POSTBROJ As String
                Dim i_OBJ_PLACE_NAME As String

                Dim i_CO_NAME As String
                Dim i_CO_ADDRESS_NAME As String
                Dim i_CO_ADDRESS_BROJ As String
                Dim i_CO_PLACE_POSTBROJ As String
                Dim i_CO_PLACE_NAME As String

                Dim i_CO_DIRECTOR As String
                Dim i_CO_OIB As String
                Dim i_CO_IBAN As String
                Dim i_CO_T As String
                Dim i_CO_FAX As String

                ' The three Boolean values below drive fixed texts, str_DA or str_NE, instead of
                ' being copied into the built columns as they are.
                Dim i_LIC_SKLAD As Boolean

                Dim var_DB_Host As String
                Dim var_DB_Prefix As String
                Dim var_DB_USER As String
                Dim var_DB_PASS As String

                Dim var_Lic_InSustavPDV As Boolean

                Dim var_AddInfo_Napomena As String
                Dim var_AddInfo_SifraObjekta As String
                Dim var_AddInfo_PoslovniProstor As String
                Dim var_AddInfo_Active As Boolean

                Dim i_COUNT As Integer
                Dim i As Integer


                ' The count is taken once, and the loop only edits existing rows, so the bound
                ' stays valid. Every column read below must exist in the table. ReadXml infers
                ' columns from the data, so a field that appears in no element leaves its column
                ' out. Item then throws, and the whole list fails, not just that row.
                i_COUNT = DBTable.Rows.Count
                For i = 0 To i_COUNT - 1

                    ' The six built texts are cleared at the start of every pass because they are
                    ' built with +=. Without the reset, each row would carry all the lines of
                    ' every earlier row.
                    var_ObjectInfo = ""
                    var_CompanyInfoMain = ""
                    var_CompanyInfoRest = ""
                    var_LicInfo = ""
                    var_DBInfo = ""
                    var_PrintInfo = ""

                    ' Each cell is read through mod_convert_data_DB_To_APP_Get_TEXT before use,
                    ' and the If tests further down treat an empty result as an absent field. The
                    ' six object fields feed only ObjectInfo.
                    i_OBJ_TYPE = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("ObjectType"))
                    i_OBJ_NAME = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("ObjectName"))
                    i_OBJ_ADDRESS_NAME = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("ObjectAddressName"))
                    i_OBJ_ADDRESS_BROJ = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("ObjectAddressBroj"))
                    i_OBJ_PLACE_POSTBROJ = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("ObjectPlacePostBroj"))
                    i_OBJ_PLACE_NAME = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("ObjectPlaceName"))

                    ' The five company identity fields feed CompanyInfoMain, together with OIB and
                    ' owner read just below. Phone, fax and IBAN go to CompanyInfoRest instead.
                    i_CO_NAME = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("CompanyName"))
                    i_CO_ADDRESS_NAME = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("CompanyAddressName"))
                    i_CO_ADDRESS_BROJ = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("CompanyAddressBroj"))
                    i_CO_PLACE_POSTBROJ = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("CompanyPlacePostBroj"))
                    i_CO_PLACE_NAME = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("CompanyPlaceName"))

                    i_CO_OIB = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("CompanyOIB"))
                    ' The CompanyVlasnik column is stored in i_CO_DIRECTOR and later printed after
                    ' the str_PT_VLASNIK label. The variable name and the column name differ, but
                    ' they hold the same cell.
                    i_CO_DIRECTOR = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("CompanyVlasnik"))
                    i_CO_IBAN = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("CompanyIBAN"))
                    i_CO_T = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("CompanyTel"))
                    i_CO_FAX = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("CompanyFax"))

                    ' Boolean columns go through mod_convert_data_DB_To_APP_Get_BOOLEAN and then
                    ' CBool. A value that CBool cannot convert throws, and the whole list is lost,
                    ' not just this row.
                    i_LIC_SKLAD = CBool(mod_convert_data_DB_To_APP_Get_BOOLEAN(DBTable.Rows(i).Item("Lic_Skladiste")))

                    ' The four connection values are read here only to build the DBInfo display
                    ' text. The chosen client's connection itself reaches the rest of the program
                    ' later, through the selection form's ResObj.
                    var_DB_Host = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("DB_Host"))
                    var_DB_Prefix = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("DB_Prefix"))
                    var_DB_USER = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("DB_User"))
                    var_DB_PASS = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("DB_Pass"))
                    ' AddInfo_U_sustavu_PDV decides only the PrintInfo text. It does not change
                    ' the licence or fiscalization settings.
                    var_Lic_InSustavPDV = CBool(mod_convert_data_DB_To_APP_Get_BOOLEAN(DBTable.Rows(i).Item("AddInfo_U_sustavu_PDV")))
                    var_AddInfo_Napomena = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("AddInfo_Napomena"))
                    var_AddInfo_SifraObjekta = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("AddInfo_SifraObjekta"))
                    var_AddInfo_PoslovniProstor = mod_convert_data_DB_To_APP_Get_TEXT(DBTable.Rows(i).Item("AddInfo_Posl_Prostor"))
                    ' This flag is read last but decides whether the row is returned at all. The
                    ' display texts are still built for inactive rows, and they are simply not
                    ' imported.
                    var_AddInfo_Active = CBool(mod_convert_data_DB_To_APP_Get_BOOLEAN(DBTable.Rows(i).Item("AddInfo_Active")))

                    ' Each line is added only when its leading field is non-empty. The _Broj value
                    ' rides on the address name, and the postal number rides on the place name. An
                    ' address name "Main" with an empty _Broj gives "Main " and a line break. An
                    ' empty address name drops the _Broj even when it is set.
                    If var_AddInfo_SifraObjekta <> "" Then var_ObjectInfo += var_AddInfo_SifraObjekta & vbCrLf

                    ' Worked example. With SifraObjekta empty, ObjectType "Caffe", ObjectName
                    ' "Central", address "Main" with number "5", and place "Split" with postal
                    ' number "21000", ObjectInfo becomes four lines: Caffe, Central, Main 5, and
                    ' 21000 Split, each ending in vbCrLf.
                    If i_OBJ_TYPE <> "" Then var_ObjectInfo += i_OBJ_TYPE & vbCrLf
                    If i_OBJ_NAME <> "" Then var_ObjectInfo += i_OBJ_NAME & vbCrLf
                    If i_OBJ_ADDRESS_NAME <> "" Then var_ObjectInfo += i_OBJ_ADDRESS_NAME & " " & i_OBJ_ADDRESS_BROJ & vbCrLf
                    ' The place line puts the postal number first and the place name second, the
                    ' reverse of the address line. An empty postal number leaves a leading space,
                    ' as in " Split".
                    If i_OBJ_PLACE_NAME <> "" Then var_ObjectInfo += i_OBJ_PLACE_POSTBROJ & " " & i_OBJ_PLACE_NAME & vbCrLf

                    ' CompanyInfoMain takes up to five lines in a fixed order: name, address,
                    ' place, OIB, owner. Empty fields drop their line, so later lines move up
                    ' rather than leaving gaps.
                    If i_CO_NAME <> "" Then var_CompanyInfoMain += i_CO_NAME & vbCrLf
                    If i_CO_ADDRESS_NAME <> "" Then var_CompanyInfoMain += i_CO_ADDRESS_NAME & " " & i_CO_ADDRESS_BROJ & vbCrLf
                    If i_CO_PLACE_NAME <> "" Then var_CompanyInfoMain += i_CO_PLACE_POSTBROJ & " " & i_CO_PLACE_NAME & vbCrLf
                    ' The OIB and owner lines start with the label text from str_PT_OIB or
                    ' str_PT_VLASNIK and a space. Changing those label strings changes every row's
                    ' display.
                    If i_CO_OIB <> "" Then var_CompanyInfoMain += str_PT_OIB & " " & i_CO_OIB & vbCrLf
                    If i_CO_DIRECTOR <> "" Then var_CompanyInfoMain += str_PT_VLASNIK & " " & i_CO_DIRECTOR & vbCrLf

                    ' CompanyInfoRest stays empty when IBAN, phone and fax are all empty.
                    If i_CO_IBAN <> "" Then var_CompanyInfoRest += str_PT_IBAN & " " & i_CO_IBAN & vbCrLf
                    ' Phone and fax follow IBAN in the same label, space, value pattern. With only
                    ' a fax set, CompanyInfoRest is the single fax line.
                    If i_CO_T <> "" Then var_CompanyInfoRest += str_PT_TEL & " " & i_CO_T & vbCrLf
                    If i_CO_FAX <> "" Then var_CompanyInfoRest += str_PT_FAX & " " & i_CO_FAX & vbCrLf

                    ' LicInfo always has exactly one line, ending in either str_DA or str_NE.
                    If i_LIC_SKLAD Then
                        var_LicInfo += str_PT_SKLADISTE & " " & str_DA & vbCrLf
                    Else
                        var_LicInfo += str_PT_SKLADISTE & " " & str_NE & vbCrLf
                    End If

                    ' DBInfo always has four lines, even when a value is empty, so host, prefix,
                    ' user and password keep fixed positions. The fourth line holds the result of
                    ' mod_PUBLIC_Get_StarsPasswordString. The DB_Pass column itself stays in the
                    ' row and is carried into the returned table by ImportRow.
                    var_DBInfo += var_DB_Host & vbCrLf
                    var_DBInfo += var_DB_Prefix & vbCrLf
                    var_DBInfo += var_DB_USER & vbCrLf
                    ' Only the stars form of the password goes into the visible DBInfo text, while
                    ' the host, prefix and user lines show the values as read.
                    var_DBInfo += mod_PUBLIC_Get_StarsPasswordString(var_DB_PASS) & vbCrLf

                    ' PrintInfo is the only built text that does not end with vbCrLf.
                    If var_Lic_InSustavPDV Then
                        var_PrintInfo += str_PT_U_SUSTAVU_PDV & " " & str_DA
                    Else
                        var_PrintInfo += str_PT_U_SUSTAVU_PDV & " " & str_NE
                    End If

                    ' The built texts are written into the source row itself, which is what lets
                    ' the later import carry them into the returned table.
                    DBTable.Rows(i).Item("ObjectInfo") = var_ObjectInfo
                    DBTable.Rows(i).Item("CompanyInfoMain") = var_CompanyInfoMain
                    DBTable.Rows(i).Item("CompanyInfoRest") = var_CompanyInfoRest
                    DBTable.Rows(i).Item("LicInfo") = var_LicInfo
                    DBTable.Rows(i).Item("DBInfo") = var_DBInfo
                    DBTable.Rows(i).Item("PrintInfo") = var_PrintInfo
                    ' Napomena takes AddInfo_Napomena unchanged, with no label and no line break
                    ' added, unlike the other built columns.
                    DBTable.Rows(i).Item("Napomena") = var_AddInfo_Napomena

                    ' DBTable_Copy was cloned after the extra columns were added, so it shares the
                    ' schema and ImportRow keeps the built texts. Rows with AddInfo_Active false
                    ' are left out, and the full DBTable is never returned.
                    If var_AddInfo_Active Then DBTable_Copy.ImportRow(DBTable.Rows(i))

                Next

            End If

            ' This is still Nothing when the file does not exist, because the clone is made only
            ' inside the If. Callers cannot tell an absent file from a load error by the return
            ' value alone.
            Get_Config_REMOTE_USERS = DBTable_Copy


        Catch ex As Exception
            ' The dialog is shown from inside this loader, before the caller learns of the
            ' failure. The caller then receives Nothing.
            Dim frm_OBJ As New frm_Pub_MESSAGEBOX(msgbox_startup_ErrorLoad_RemoteXML & vbCrLf & ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_OBJ.ShowDialog()
            Get_Config_REMOTE_USERS = Nothing

        End Try


    End Function

    ''' <summary>
    ''' Returns Now when the read or CDate throws, so an unreadable value counts as a warning given
    ''' just now. A stored year-1 value, the default Date, becomes twelve months back. A run at some
    ''' day and hour returns that same day and hour one year earlier.
    ''' </summary>
    Public Function Get_Config_LAST_WARNING_TIME() As DateTime

        ' The result is seeded with Now before the Try. That is the value that survives when the
        ' file read or the CDate conversion throws.
        Get_Config_LAST_WARNING_TIME = Now

        Try
            ' The deserialized object goes through CDate, so the file may hold a Date or a value
            ' CDate accepts, such as a date string in the current culture. Anything else throws
            ' and leaves the earlier Now in place.
            Get_Config_LAST_WARNING_TIME = CDate(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Warning_Time))
            If Get_Config_LAST_WARNING_TIME.Year = 1 Then Get_Config_LAST_WARNING_TIME = Now.AddMonths(-12)

        Catch ex As Exception

        End Try

    End Function


    ''' <summary>
    ''' Every Init_Config_ loader below follows this pattern. It deserializes the file, swallows any
    ''' exception, and falls back to the matching Init_Config_Default_ builder when the field is
    ''' still Nothing. A failed read or a failed CType skips the assignment, so on a second call the
    ''' field keeps its earlier value rather than being reset. The default builder runs outside the
    ''' Try, so an exception thrown while building defaults reaches the caller.
    ''' </summary>
    Public Sub Init_Config_MASTER()

        Try
            varConfig_MASTER = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Master), cls_settings_master)
        Catch ex As Exception

        End Try

        ' On a first call the field is Nothing, so a missing, unreadable or wrong-type master file
        ' all end here. The defaults then include a client ping time taken at the moment of this
        ' call.
        If varConfig_MASTER Is Nothing Then varConfig_MASTER = Init_Config_Default_MASTER()

    End Sub

    Public Sub Init_Config_LICENCE()

        Try
            varConfig_LICENCE_MAIN = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Licence), cls_settings_licence)
        Catch ex As Exception

        End Try

        ' Only the MAIN licence field is loaded or defaulted here. varConfig_LICENCE_WORK and
        ' varConfig_LICENCE_REMOTE_USER_XML are not touched.
        If varConfig_LICENCE_MAIN Is Nothing Then varConfig_LICENCE_MAIN = Init_Config_Default_LICENCE()

    End Sub

    ''' <summary>
    ''' Same load-then-default pattern as the other loaders, but the field already holds the
    ''' instance created at its declaration. A read that throws keeps that instance and skips the
    ''' default builder. Only a read that returns Nothing reaches Init_Config_Default_SUPER_ADMIN.
    ''' </summary>
    Public Sub Init_Config_SUPER_ADMIN()

        Try
            varConfig_SUPER_ADMIN = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Super_Admin), cls_settings_sys_osnovno)
        Catch ex As Exception

        End Try

        If varConfig_SUPER_ADMIN Is Nothing Then varConfig_SUPER_ADMIN = Init_Config_Default_SUPER_ADMIN()

    End Sub

    ''' <summary>
    ''' Loads the general working settings from bpos_pod_rada_osnovno.bps. The sub is named MAIN,
    ''' but the field it fills and its default builder are the RAD_OSNOVNO ones.
    ''' </summary>
    Public Sub Init_Config_MAIN()

        Try
            varConfig_RAD_OSNOVNO = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Rad_Osnovno), cls_settings_rad_osnovno)
        Catch ex As Exception

        End Try

        If varConfig_RAD_OSNOVNO Is Nothing Then varConfig_RAD_OSNOVNO = Init_Config_Default_MAIN()

    End Sub

    Public Sub Init_Config_PODESAVANJE_RADA_RACUNI()

        Try
            varConfig_RAD_RACUNI = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Rad_Racuni), cls_settings_rad_racuni)
        Catch ex As Exception

        End Try

        ' Without a readable file, bill settings fall back to a maximum article quantity of 999.
        ' Decimal quantities are allowed and negative quantities are not.
        If varConfig_RAD_RACUNI Is Nothing Then varConfig_RAD_RACUNI = Init_Config_Default_PODESAVANJE_RADA_RACUNI()

    End Sub

    Public Sub Init_Config_PODESAVANJE_RADA_PONUDE()

        Try
            varConfig_RAD_PONUDE = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Rad_Ponude), cls_settings_rad_ponude)
        Catch ex As Exception

        End Try

        ' The offer settings default holds a single flag, which keeps the offer button off the
        ' main screen.
        If varConfig_RAD_PONUDE Is Nothing Then varConfig_RAD_PONUDE = Init_Config_Default_PODESAVANJE_RADA_PONUDE()

    End Sub

    Public Sub Init_Config_PODESAVANJE_RADA_NAPOJNICE()

        Try
            varConfig_RAD_NAPOJNICE = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Rad_Napojnice), cls_settings_rad_napojnice)
        Catch ex As Exception

        End Try

        ' The tip settings fall back to list index 0, with the total and the automatic payment
        ' both off.
        If varConfig_RAD_NAPOJNICE Is Nothing Then varConfig_RAD_NAPOJNICE = Init_Config_Default_PODESAVANJE_RADA_NAPOJNICE()

    End Sub

    Public Sub Init_Config_DJELATNIK_DIO()

        Try
            varConfig_DJELATNIK_DIO = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_DjelatnikDio), cls_settings_djelatnik)
        Catch ex As Exception

        End Try

        ' A missing employee file gives the full employee permission set from
        ' Init_Config_Default_DJELATNIK_DIO. It never copies the manager set, even when that one
        ' was loaded from its file.
        If varConfig_DJELATNIK_DIO Is Nothing Then varConfig_DJELATNIK_DIO = Init_Config_Default_DJELATNIK_DIO()

    End Sub

    Public Sub Init_Config_VODITELJSKI_DIO()

        Try
            varConfig_VODITELJSKI_DIO = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_VoditeljskiDio), cls_settings_djelatnik)
        Catch ex As Exception

        End Try

        ' Loaded into its own field from bposm_vod.bps. Later changes to the employee permissions
        ' object do not affect this one, since the two fields hold separate objects.
        If varConfig_VODITELJSKI_DIO Is Nothing Then varConfig_VODITELJSKI_DIO = Init_Config_Default_VODITELJSKI_DIO()

    End Sub

    Public Sub Init_Config_PODESAVANJE_RADA_TABLICA_RACUN()

        Try
            varConfig_TABLICA_RACUN = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_TablicaRacun), cls_settings_rad_tablica_racun)
        Catch ex As Exception

        End Try

        ' The bill table default sets the PC font to 18 and the touch font to 13. Every add,
        ' change and selection index starts at 0.
        If varConfig_TABLICA_RACUN Is Nothing Then varConfig_TABLICA_RACUN = Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN()

    End Sub

    Public Sub Init_Config_IZGLED_RACUNA()

        Try
            varConfig_IZGLED_RACUNA = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_IzgledRacuna), cls_settings_print_izgled_racuna)
        Catch ex As Exception

        End Try

        ' A missing receipt layout file gives the layout from Init_Config_Default_IZGLED_RACUNA:
        ' centred bold header, logo off, barcode on, and the QR code placed above the
        ' fiscalization lines.
        If varConfig_IZGLED_RACUNA Is Nothing Then varConfig_IZGLED_RACUNA = Init_Config_Default_IZGLED_RACUNA()

    End Sub

    Public Sub Init_Config_IZGLED_PONUDE()

        Try
            varConfig_IZGLED_PONUDE = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_IzgledPonude), cls_settings_print_izgled_ponude)
        Catch ex As Exception

        End Try

        ' The offer layout is a separate, much smaller object than the receipt layout, so changing
        ' receipt defaults does not change offers.
        If varConfig_IZGLED_PONUDE Is Nothing Then varConfig_IZGLED_PONUDE = Init_Config_Default_IZGLED_PONUDE()

    End Sub

    Public Sub Init_Config_PRINT_OPTIONS()

        Try
            varConfig_PRINT_OPTIONS = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_PrintSettings), cls_settings_print_izvjestaji)
        Catch ex As Exception

        End Try

        ' The report print options default keeps the print time shown, the A4 graph off, and both
        ' header texts empty.
        If varConfig_PRINT_OPTIONS Is Nothing Then varConfig_PRINT_OPTIONS = Init_Config_Default_PRINT_OPTIONS()

    End Sub

    Public Sub Init_Config_POS_printer_MAIN()

        Try
            varConfig_PRINTER_POS = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Printer_POS), cls_settings_printer_pos_racun)
        Catch ex As Exception

        End Try

        ' The fallback printer uses the FILE interface with ID, port, speed and code page all at
        ' -1, so nothing here picks a real device.
        If varConfig_PRINTER_POS Is Nothing Then varConfig_PRINTER_POS = Init_Config_Default_PrintInfoObj()

    End Sub

    Public Sub Init_Config_KASA_INFO()

        Try
            varConfig_KASA_INFO = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_KasaInfo), cls_settings_kasa_info)
        Catch ex As Exception

        End Try

        ' The register default has ID -1 and empty name and description. Code that needs a real
        ' register must check the ID.
        If varConfig_KASA_INFO Is Nothing Then varConfig_KASA_INFO = Init_Config_Default_KASA_INFO()

    End Sub


    ''' <summary>
    ''' Database settings come from the db_init folder rather than cnfg. The fallback
    ''' Init_Config_Default_DBASE builds the database name from DBNamePrefix, so DBNamePrefix must
    ''' be set before this runs.
    ''' </summary>
    Public Sub Init_Config_DATABASE()

        Try
            var_Config_DBASE = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_DataBaseSettings), cls_settings_dbase)
        Catch ex As Exception

        End Try

        ' Init_Config_Default_DBASE reads DBNamePrefix at the moment it runs. A prefix set after
        ' this call does not change a database object already defaulted here.
        If var_Config_DBASE Is Nothing Then var_Config_DBASE = Init_Config_Default_DBASE()

    End Sub


    Public Sub Init_Config_SKIN()

        Try
            varConfig_SKIN = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Skin), cls_settings_skins)
        Catch ex As Exception

        End Try

        'default
        If varConfig_SKIN Is Nothing Then varConfig_SKIN = Init_Config_Default_SKIN()

    End Sub

    Public Sub Init_Config_VAGA()

        Try
            varConfig_VAGA = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_vaga), cls_settings_vaga)
        Catch ex As Exception

        End Try

        ' The scale fallback leaves the scale unused. It names port 1 at 9600 with 8 data bits,
        ' sending "W" followed by Enter.
        If varConfig_VAGA Is Nothing Then varConfig_VAGA = Init_Config_Default_VAGA()


    End Sub

    Public Sub Init_Config_BARCODE_SCANNER()

        Try
            varConfig_BARCODE_SCANNER = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_barcode_scanner), cls_settings_barcode_skener)
        Catch ex As Exception

        End Try

        ' The scanner fallback is off, with a 5-character minimum code length and a 500 ms read
        ' timeout.
        If varConfig_BARCODE_SCANNER Is Nothing Then varConfig_BARCODE_SCANNER = Init_Config_Default_BARCODE_SCANNER()

    End Sub

    Public Sub Init_Config_KARTICA_DJELATNIK()

        Try
            varConfig_KARTICA_DJELATNIK = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_kartica_djelatnik), cls_settings_kartica)
        Catch ex As Exception

        End Try

        ' The employee card settings default holds only the sound flag, set off.
        If varConfig_KARTICA_DJELATNIK Is Nothing Then varConfig_KARTICA_DJELATNIK = Init_Config_Default_KARTICA_DJELATNIK()

    End Sub

    Public Sub Init_Config_DISPLAY_KUPAC()

        Try
            varConfig_DISPLAY_KUPAC = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_display_kupac), cls_settings_display_kupac)
        Catch ex As Exception

        End Try

        ' The customer display fallback is off, on port 4 at 9600. It splits line one into 14 and
        ' 6 characters and line two into 9 and 11.
        If varConfig_DISPLAY_KUPAC Is Nothing Then varConfig_DISPLAY_KUPAC = Init_Config_Default_DISPLAY_KUPAC()

    End Sub


    Public Sub Init_Config_M2PAY()

        Try
            varConfig_M2PAY = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_m2pay), cls_settings_ext_sust_kartice_m2pay_main)
        Catch ex As Exception

        End Try

        ' The card terminal fallback is off, with payment ID -1, every tip percentage at 0, and an
        ' empty device table from mod_datatables_empty_Get_M2PAY_UREDAJI.
        If varConfig_M2PAY Is Nothing Then varConfig_M2PAY = Init_Config_Default_M2PAY()

    End Sub

    ''' <summary>
    ''' Unlike the other loaders, this one checks for the file first. When the file is absent
    ''' nothing is assigned here, so a logo already in the field from an earlier call stays, along
    ''' with its flag. Only a field that is still Nothing gets the bundled resource with
    ''' varConfig_COMP_LOGO_DEFAULT set to True.
    ''' </summary>
    Public Sub Init_Config_COMP_LOGO_BMP()

        Try

            ' The file is checked first, so the exception path is needed only when the file exists
            ' but cannot be read as an image.
            Dim var_exist As Boolean = modFile_FileExist(app_directory & "\" & str_CONFIG_FILE_NAME_company_logo)
            If var_exist Then
                ' The loaded image replaces any logo already in the field. The flag is cleared on
                ' the next line only if this call returned without throwing.
                varConfig_COMP_LOGO_BMP = modFile_GetImage(app_directory & "\" & str_CONFIG_FILE_NAME_company_logo)
                ' False is set only after modFile_GetImage returns. If it returns Nothing, the
                ' block below sets the flag back to True.
                varConfig_COMP_LOGO_DEFAULT = False
            End If
        Catch ex As Exception

        End Try

        ' This runs after the Try in every case, so a read that throws still leaves a usable
        ' image, the bundled one, with the default flag set.
        If varConfig_COMP_LOGO_BMP Is Nothing Then
            varConfig_COMP_LOGO_BMP = Init_Config_Default_COMP_LOGO_BMP()
            varConfig_COMP_LOGO_DEFAULT = True
        End If


    End Sub

    Public Sub Init_Config_DISCOUNT()

        Try
            varConfig_DISCOUNT = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Discount), cls_settings_popust)
        Catch ex As Exception

        End Try

        ' The discount fallback is inactive, of type PRODAJNA_CIJENA_VPC, at 0 percent.
        If varConfig_DISCOUNT Is Nothing Then varConfig_DISCOUNT = Init_Config_Default_DISCOUNT()

    End Sub

    Public Sub Init_Config_FISKALIZACIJA()

        Try
            varConfig_FISKALIZACIJA = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Fiskalizacija), cls_settings_fiskalizacija)
        Catch ex As Exception

        End Try

        If varConfig_FISKALIZACIJA Is Nothing Then varConfig_FISKALIZACIJA = Init_Config_Default_FISKALIZACIJA()

        ' Fiscalization is switched on after loading, so a saved file with v_UseFiskalizacija set
        ' to False is overridden on every start. The saved flag only takes effect if this line is
        ' removed.
        varConfig_FISKALIZACIJA.v_UseFiskalizacija = True

    End Sub

    ''' <summary>
    ''' Must run before Init_Config_GetCertificate, which opens the PFX with v_Password from this
    ''' object.
    ''' </summary>
    Public Sub Init_Config_CERTIFIKAT()

        Try
            varConfig_CERTIFIKAT = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_CertifikatSettings), cls_settings_certifikat)
        Catch ex As Exception

        End Try

        ' Only the password is set in the fallback object. Any other certificate settings fields
        ' keep whatever the class constructor gives them.
        If varConfig_CERTIFIKAT Is Nothing Then varConfig_CERTIFIKAT = Init_Config_Default_CERTIFIKAT()

    End Sub

    ''' <summary>
    ''' Init_Config_CERTIFIKAT must run first. If varConfig_CERTIFIKAT is still Nothing, reading
    ''' v_Password throws and the catch below records the message. Both branches assign
    ''' pubCertifikat. On failure it holds Nothing data with the exception text in v_ERROR_Msg1.
    ''' </summary>
    Public Sub Init_Config_GetCertificate()

        Try

            ' X509Certificate2 loads the certificate and its private key together from the PFX
            ' under app_directory\cert. The path and password are both read at this moment, so a
            ' settings change needs another call to take effect.
            Dim cert_Data As X509Certificate2 = New X509Certificate2(app_directory & "\" & str_CONFIG_FILE_NAME_Certifikat, varConfig_CERTIFIKAT.v_Password)
            Dim CertsMOD As String = ""
            ' ToXmlString(False) exports only the public key parameters, from which the Modulus
            ' element is taken. If the PFX has no private key, PrivateKey is Nothing and the call
            ' throws. That case is reported through the same catch as a wrong password or an
            ' absent file.
            Dim xmlCert As String = cert_Data.PrivateKey.ToXmlString(False)
            Dim xml As New XmlDocument()
            xml.LoadXml(xmlCert)
            Dim nodes As XmlNodeList = xml.GetElementsByTagName("Modulus")
            ' nodes.Count is an Integer used as a condition, so any non-zero count counts as True.
            ' With no Modulus element, CertsMOD stays "" and the certificate is still stored.
            If nodes.Count Then
                ' Only the first Modulus element is used. The public RSA parameters exported by
                ' ToXmlString hold one Modulus and one Exponent.
                CertsMOD = nodes(0).InnerText
            End If

            ' The certificate and its modulus text travel together in pubCertifikat. Each call
            ' replaces the whole object rather than updating it.
            pubCertifikat = New cls_fis_CERTIFIKAT(cert_Data, CertsMOD)

        Catch ex As Exception
            pubCertifikat = New cls_fis_CERTIFIKAT(Nothing, Nothing)
            pubCertifikat.v_ERROR_Msg1 = ex.Message

        End Try


    End Sub

    Public Sub Init_Config_MDF_BACKUP()

        Try
            varConfig_MDF_BACKUP = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_MDF_Backup), cls_settings_backup_bak)
        Catch ex As Exception

        End Try

        ' The database backup fallback leaves backup on exit off and uses E:\ as the destination
        ' folder.
        If varConfig_MDF_BACKUP Is Nothing Then varConfig_MDF_BACKUP = Init_Config_Default_MDF_BACKUP()

    End Sub

    Public Sub Init_Config_CSV_BACKUP()

        Try
            varConfig_CSV_BACKUP = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_CSV_Backup), cls_settings_backup_csv)
        Catch ex As Exception

        End Try

        ' The CSV backup fallback turns off both the automatic and the on-exit backup, with an
        ' interval value of 24.
        If varConfig_CSV_BACKUP Is Nothing Then varConfig_CSV_BACKUP = Init_Config_Default_CSV_BACKUP()

    End Sub

    Public Sub Init_Config_PRINT_NALJEPNICE()

        Try
            varConfig_PRINT_NALJEPNICE = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Print_Naljepnice), cls_settings_print_naljepnice)
        Catch ex As Exception

        End Try

        ' The label printing fallback sets the barcode image to 220 by 96, picture gaps of 10 in
        ' both directions, and margins of 40, 20, 50 and 50 for top, bottom, left and right.
        If varConfig_PRINT_NALJEPNICE Is Nothing Then varConfig_PRINT_NALJEPNICE = Init_Config_Default_PRINT_NALJEPNICE()

    End Sub

    Public Sub Init_Config_AUTOPOREZ()

        Try
            varConfig_AUTOPOREZ = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_AutoPorez), cls_settings_auto_porez)
        Catch ex As Exception

        End Try

        ' The automatic tax fallback sets Insert_Artikal_PDV to -1, the same marker value the
        ' other defaults use where no item is chosen.
        If varConfig_AUTOPOREZ Is Nothing Then varConfig_AUTOPOREZ = Init_Config_Default_AUTOPOREZ()

    End Sub

    Public Sub Init_Config_TOP_ARTIKLI_TOUCH_GROUP()

        Try
            varConfig_TOP_ARTIKLI_TOUCH_GROUP = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_TopArtikliTouchGroup), cls_settings_touch_grupe_top_lista)
        Catch ex As Exception

        End Try

        ' The top articles group fallback is off, listing 30 articles with order index 4.
        If varConfig_TOP_ARTIKLI_TOUCH_GROUP Is Nothing Then varConfig_TOP_ARTIKLI_TOUCH_GROUP = Init_Config_Default_TOP_ARTIKLI_TOUCH_GROUP()

    End Sub

    Public Sub Init_Config_EMAIL_SENDER_PRILAGODENI()

        Try
            varConfig_EMAIL_SENDER_PRILAGODENI = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Email_Sender_Prilagodeni), cls_settings_email_senders_prilagodeni)
        Catch ex As Exception

        End Try

        ' The custom sender fallback has empty address, server and credentials, SSL off and port
        ' -1. It cannot send until it is filled in.
        If varConfig_EMAIL_SENDER_PRILAGODENI Is Nothing Then varConfig_EMAIL_SENDER_PRILAGODENI = Init_Config_Default_EMAIL_SENDER_PRILAGODENI()

    End Sub

    Public Sub Init_Config_EMAIL_SENDERS_PREDEFINED()

        Try
            varConfig_EMAIL_SENDER_PREDEFINED = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Email_Sender_Predefined), cls_settings_email_senders_predefined)
        Catch ex As Exception

        End Try

        ' When no file is read, the predefined sender is the BLUEPOS_REPORTS_HR entry, described
        ' by str_BLUEPOS_REPORT_PLAVO_ST_HR.
        If varConfig_EMAIL_SENDER_PREDEFINED Is Nothing Then varConfig_EMAIL_SENDER_PREDEFINED = Init_Config_Default_EMAIL_SENDERS_PREDEFINED()

    End Sub

    Public Sub Init_Config_EMAIL_RECIPIENTS()

        Try
            varConfig_EMAIL_RECIPIENTS = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Email_Recipients), cls_settings_email_recipients)
        Catch ex As Exception

        End Try

        ' The recipients fallback starts with an empty two-column table rather than Nothing, so a
        ' list can be bound and rows added straight away.
        If varConfig_EMAIL_RECIPIENTS Is Nothing Then varConfig_EMAIL_RECIPIENTS = Init_Config_Default_EMAIL_RECIPIENTS()

    End Sub

    Public Sub Init_Config_EMAIL_SENDER_SETTINGS()

        Try
            varConfig_EMAIL_SENDER_SETTINS = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Email_Sender_Settings), cls_settings_email_senders_settings)
        Catch ex As Exception

        End Try

        ' The sender settings fallback selects BLUEPOS_REPORTS as the sender kind.
        If varConfig_EMAIL_SENDER_SETTINS Is Nothing Then varConfig_EMAIL_SENDER_SETTINS = Init_Config_Default_EMAIL_SENDER_SETTINGS()

    End Sub


    Public Sub Init_Config_EMAIL_TEXT()

        Try
            varConfig_EMAIL_TEXT = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Email_Text), cls_settings_email_text)
        Catch ex As Exception

        End Try

        ' The email text fallback fills the subject and body, and leaves all five footer lines
        ' empty.
        If varConfig_EMAIL_TEXT Is Nothing Then varConfig_EMAIL_TEXT = Init_Config_Default_EMAIL_TEXT()

    End Sub


    Public Sub Init_Config_PREDEFINIRANE_NAPOMENE_ARTIKLI()

        Try
            varConfig_PREDEF_NAPOMENE_ARTIKLI = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Predef_Napomene_Artikli), cls_settings_predef_napomene_artikal)
        Catch ex As Exception

        End Try

        ' The article notes and bill notes loaders are built the same way. Each has its own file
        ' and its own empty Napomene and SortIndex table as fallback.
        If varConfig_PREDEF_NAPOMENE_ARTIKLI Is Nothing Then varConfig_PREDEF_NAPOMENE_ARTIKLI = Init_Config_Default_PREDEF_NAPOMENE_ARTIKLI()

    End Sub

    Public Sub Init_Config_PREDEFINIRANE_NAPOMENE_RACUN()

        Try
            varConfig_PREDEF_NAPOMENE_RACUN = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Predef_Napomene_Racun), cls_settings_predef_napomene_racun)
        Catch ex As Exception

        End Try

        ' The bill notes default is separate from the article notes one, so adding a note in one
        ' list does not show it in the other.
        If varConfig_PREDEF_NAPOMENE_RACUN Is Nothing Then varConfig_PREDEF_NAPOMENE_RACUN = Init_Config_Default_PREDEF_NAPOMENE_RACUN()

    End Sub

    Public Sub Init_Config_TOUCH_GRUPE_ARTIKLI()

        Try
            varConfig_TOUCH_GRUPE_ARTIKLI = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_TouchGroupArtikliMain), cls_settings_touch_grupe_artikli)
        Catch ex As Exception

        End Try

        ' The touch group fallback uses Tahoma at 16 for the groups, with colours, icons, prices
        ' and automatic quantity off, and article order 1.
        If varConfig_TOUCH_GRUPE_ARTIKLI Is Nothing Then varConfig_TOUCH_GRUPE_ARTIKLI = Init_Config_Default_TOUCH_GRUPE_ARTIKLI()

    End Sub

    Public Sub Init_Config_TOUCH_SCREEN_ARTIKLI_FONT()

        Try
            varConfig_TOUCH_SCREEN_ARTIKLI_FONT = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_TouchScreenArtikliFont), cls_settings_touch_grupe_artikli_fonts)
        Catch ex As Exception

        End Try

        ' The article font fallback gives every grid size its own font entry, so changing one
        ' grid's font leaves the others unchanged.
        If varConfig_TOUCH_SCREEN_ARTIKLI_FONT Is Nothing Then varConfig_TOUCH_SCREEN_ARTIKLI_FONT = Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT()

    End Sub


    ''' <summary>
    ''' Acts only when the licence type is KNJIGOVODSTVO, so Init_Config_LICENCE must run first. If
    ''' varConfig_LICENCE_MAIN is still Nothing, the check throws, the outer Catch drops the
    ''' exception, and the client list is silently skipped. When the F1 flag is set, the
    ''' REMOTE_USER_XML fields keep their declared values.
    ''' </summary>
    Public Sub Init_Config_REMOTE_USERS(ByVal lic_Edit_F1_pressed As Boolean)

        Try

            ' The F1 check comes first, before the licence is read. With the flag set this sub
            ' does nothing, even for a KNJIGOVODSTVO licence, and no client list appears.
            If lic_Edit_F1_pressed = True Then Exit Sub

            ' Only the KNJIGOVODSTVO user type shows the client list. Every other type leaves the
            ' sub without touching any remote-user field.
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then

                Dim imp_Dtable As DataTable

                ' The call may already have shown its own error dialog before returning. The
                ' Nothing check below adds a second one in that case.
                imp_Dtable = Get_Config_REMOTE_USERS()

                ' The list form is created before the table is checked, so it exists on every path
                ' through this branch, including the ones that end the program.
                Dim osnovno_FORM As New frm_Pub_LIST_SELECT_BIG

                If Not imp_Dtable Is Nothing Then

                    If imp_Dtable.Rows.Count = 0 Then

                        ' End stops the process at once, and no later startup step runs. An XML
                        ' file whose rows all have AddInfo_Active false therefore ends the program
                        ' after this message.
                        Dim frm_OBJ As New frm_Pub_MESSAGEBOX(msgbox_startup_REMOTE_USER_EMPTY, Enum_MessageBox.MSG_ERROR)
                        frm_OBJ.ShowDialog()
                        End

                    Else
                        ' The list form gets a DataView over the filtered table, so only rows with
                        ' AddInfo_Active set are offered.
                        Dim var_object As New cls_osn__LIST
                        var_object.Lista_DTable = imp_Dtable
                        var_object.Lista_DView = var_object.Lista_DTable.DefaultView

                        ' The enum value tells the form which kind of list it shows, here the
                        ' remote users. SetData then hands it the filtered rows.
                        osnovno_FORM.enum_FormSelectBig = Enum_SelectListBig.REMOTE_USERS
                        osnovno_FORM.SetData(var_object.Lista_DView)
                        osnovno_FORM.ShowDialog()

                        ' Any result other than OK ends the program, including closing the window.
                        ' Code past this point can rely on a row having been chosen.
                        If osnovno_FORM.DialogResult <> Windows.Forms.DialogResult.OK Then End

                    End If

                    ' This line is reached only after OK, because the empty-list branch ends the
                    ' program. Any exception from here on goes to the outer Catch and is dropped.
                    ' Startup then continues with the remote-user fields assigned only up to the
                    ' failing line.
                    var_Config_RemoteUser_Object = CType(osnovno_FORM.ResObj, cls_rest_KNJIGOVODSTVENA_LICENCA_DATA)

                    ' The chosen client's database settings and licence go into the separate
                    ' REMOTE_USER_XML fields. var_Config_DBASE and varConfig_LICENCE_MAIN are left
                    ' unchanged here.
                    var_Config_DBASE_REMOTE_USER_XML = var_Config_RemoteUser_Object.Selected_DB_Obj
                    ' The licence object comes from ResObj, not from the licence file. The global
                    ' licence field keeps the KNJIGOVODSTVO licence that allowed this selection.
                    varConfig_LICENCE_REMOTE_USER_XML = var_Config_RemoteUser_Object.Selected_Licence

                    ' Read from the grid row rather than from ResObj. The cell comes from the
                    ' DB_Prefix column of the XML row. It replaces the value set at declaration,
                    ' which remains when no KNJIGOVODSTVO selection takes place.
                    DBNamePrefix_REMOTE_USER_XML = mod_convert_data_DB_To_APP_Get_TEXT(osnovno_FORM.sel_Row.Cells("DB_Prefix").Value)

                Else

                    ' Get_Config_REMOTE_USERS returns Nothing in two cases: silently when the XML
                    ' file does not exist, and after showing its own error dialog when loading
                    ' fails. The second case therefore shows two messages before End.
                    Dim frm_OBJ As New frm_Pub_MESSAGEBOX(msgbox_startup_ErrorLoad_RemoteXML, Enum_MessageBox.MSG_ERROR)
                    frm_OBJ.ShowDialog()
                    End

                End If

            End If

        Catch ex As Exception

        End Try



    End Sub

    Public Sub Init_Config_NIVO_CIJENA_OPIS()

        Try
            varConfig_NIVO_CIJENA_OPIS = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Nivo_Cijena_Opis), cls_settings_nivo_cijena_nazivi)
        Catch ex As Exception

        End Try

        ' The price level names fall back to the three str_Podes_NivoCijena_ description texts.
        If varConfig_NIVO_CIJENA_OPIS Is Nothing Then varConfig_NIVO_CIJENA_OPIS = Init_Config_Default_NIVO_CIJENA_OPIS()

    End Sub

    Public Sub Init_Config_NIVO_CIJENA_POSTAVKE()

        Try
            varConfig_NIVO_CIJENA_POSTAVKE = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Nivo_Cijena_Postavke), cls_settings_nivo_cijena_postavke)
        Catch ex As Exception

        End Try

        ' The price level settings fall back to a representation discount of 0 percent, with index
        ' 0 for both the representation and the person discount.
        If varConfig_NIVO_CIJENA_POSTAVKE Is Nothing Then varConfig_NIVO_CIJENA_POSTAVKE = Init_Config_Default_NIVO_CIJENA_POSTAVKE()

    End Sub

    Public Sub Init_Config_CUSTOM_OPTIONS()

        Try
            varConfig_CUSTOM_OPTIONS = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_CustomOptions), cls_settings_custom_options)
        Catch ex As Exception

        End Try

        ' The custom options fallback fills the four slots in order with calculator,
        ' fiscalization, drawer and payment type closing.
        If varConfig_CUSTOM_OPTIONS Is Nothing Then varConfig_CUSTOM_OPTIONS = Init_Config_Default_CUSTOM_OPTIONS()

    End Sub

    Public Sub Init_Config_RADNO_VRIJEME()

        Try
            varConfig_RADNO_VRIJEME = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_RadnoVrijeme), cls_settings_radno_vrijeme)
        Catch ex As Exception

        End Try

        ' The working hours fallback is off, with both periods' start and end hours at -1.
        If varConfig_RADNO_VRIJEME Is Nothing Then varConfig_RADNO_VRIJEME = Init_Config_Default_RADNO_VRIJEME()

    End Sub

    Public Sub Init_Config_WORK_VARIABLES()

        Try
            varConfig_WORK_VARIABLES = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_WorkVariables), cls_settings_work_variables)
        Catch ex As Exception

        End Try

        ' The work variables fallback has the previous-years fiscalization check marked as not
        ' done, and a fixed early date as the last CSV archive rather than Nothing.
        If varConfig_WORK_VARIABLES Is Nothing Then varConfig_WORK_VARIABLES = Init_Config_Default_WORK_VARIABLES()

    End Sub

    Public Sub Init_Config_EXT_SUSTAVI_MOJ_E_RACUN()

        Try
            varConfig_EXT_SUSTAVI_MOJ_E_RACUN = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_MojERacun), cls_settings_ext_sust_moj_e_racun)
        Catch ex As Exception

        End Try

        ' The external e-invoice systems below all fall back to empty credential strings. None of
        ' them is set up until its settings file holds real values.
        If varConfig_EXT_SUSTAVI_MOJ_E_RACUN Is Nothing Then varConfig_EXT_SUSTAVI_MOJ_E_RACUN = Init_Config_Default_EXT_SUSTAVI_MOJ_E_RACUN()

    End Sub

    Public Sub Init_Config_EXT_SUSTAVI_E_POSLOVANJE()

        Try
            varConfig_EXT_SUSTAVI_E_POSLOVANJE = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_EPoslovanje), cls_settings_ext_sust_eposlovanje)
        Catch ex As Exception

        End Try

        If varConfig_EXT_SUSTAVI_E_POSLOVANJE Is Nothing Then varConfig_EXT_SUSTAVI_E_POSLOVANJE = Init_Config_Default_EXT_SUSTAVI_E_POSLOVANJE()

    End Sub

    Public Sub Init_Config_EXT_SUSTAVI_IE_RACUNI()

        Try
            varConfig_EXT_SUSTAVI_IE_RACUNI = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_IERacuni), cls_settings_ext_sust_ie_racun)
        Catch ex As Exception

        End Try

        If varConfig_EXT_SUSTAVI_IE_RACUNI Is Nothing Then varConfig_EXT_SUSTAVI_IE_RACUNI = Init_Config_Default_EXT_SUSTAVI_IE_RACUNI()

    End Sub

    Public Sub Init_Config_EXT_SUSTAVI_QR_KOD_CJENIK()

        Try
            varConfig_EXT_SUSTAVI_QR_KOD_CJENIK = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_QRkod_cjenik), cls_settings_ext_sust_cjenik_qr_kod)
        Catch ex As Exception

        End Try

        If varConfig_EXT_SUSTAVI_QR_KOD_CJENIK Is Nothing Then varConfig_EXT_SUSTAVI_QR_KOD_CJENIK = Init_Config_Default_EXT_SUSTAVI_QR_KOD_CJENIK()

    End Sub

    Public Sub Init_Config_EXT_SUSTAVI_GOCRYPTO()

        Try
            varConfig_EXT_SUSTAVI_GOCRYPTO = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_GoCrypto), cls_settings_ext_sust_go_crypto)
        Catch ex As Exception

        End Try

        If varConfig_EXT_SUSTAVI_GOCRYPTO Is Nothing Then varConfig_EXT_SUSTAVI_GOCRYPTO = Init_Config_Default_EXT_SUSTAVI_GOCRYPTO()

    End Sub

    Public Sub Init_Config_EXT_SUSTAVI_SOLVEVO()

        Try
            varConfig_EXT_SUSTAVI_SOLVEVO = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_Solvevo), cls_settings_ext_sust_solvevo)
        Catch ex As Exception

        End Try

        If varConfig_EXT_SUSTAVI_SOLVEVO Is Nothing Then varConfig_EXT_SUSTAVI_SOLVEVO = Init_Config_Default_EXT_SUSTAVI_SOLVEVO()

    End Sub

    Public Sub Init_Config_EXTERNAL_ERACUN_POSREDNIK()

        Try
            varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_ERacun_Posrednik), cls_settings_ext_sust_eracun_posrednik)
        Catch ex As Exception

        End Try

        ' The e-invoice intermediary fallback selects BEZ_PROVIDERA, with an empty provider text.
        If varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK Is Nothing Then varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK = Init_Config_Default_EXTERNAL_ERACUN_POSREDNIK()

    End Sub


    Public Sub Init_Config_SQL_SERVER_SERVICE()

        Try
            varConfig_SQL_SERVER_SERVICE = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Server_Service), cls_settings_sql_service)
        Catch ex As Exception

        End Try

        ' The SQL service fallback leaves manual start off and names the service MSSQL$SQLEXPRESS.
        If varConfig_SQL_SERVER_SERVICE Is Nothing Then varConfig_SQL_SERVER_SERVICE = Init_Config_Default_SQL_SERVER_SERVICE()

    End Sub


    Public Sub Init_Config_FILTIRANA_TOUCH_GRUPA()

        Try
            varConfig_FILTIRANA_TOUCH_GRUPA = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Filtrirana_Touch_Grupa), cls_settings_touch_grupe_filtrirana_touch_grupa)
        Catch ex As Exception

        End Try

        ' The filtered touch group fallback uses group ID 0 with an empty name.
        If varConfig_FILTIRANA_TOUCH_GRUPA Is Nothing Then varConfig_FILTIRANA_TOUCH_GRUPA = Init_Config_Default_FILTIRANA_TOUCH_GRUPA()

    End Sub


    Public Sub Init_Config_IZVJESCA_KNJIGOVODJA()

        Try
            varConfig_IZVJESCA_KNJIGOVODJA = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_IzvjescaKnjigovodja), cls_settings_ext_sust_knjig_izvjestaji)
        Catch ex As Exception

        End Try

        ' The accountant reports fallback turns on only three reports: payment types 1, sold
        ' articles, and the daily sales book by taxes.
        If varConfig_IZVJESCA_KNJIGOVODJA Is Nothing Then varConfig_IZVJESCA_KNJIGOVODJA = Init_Config_Default_IZVJESCA_KNJIGOVODJA()

    End Sub

    Public Sub Init_Config_ERACUN_POSTAVKE()

        Try
            varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_ERacun_Postavke), cls_settings_ext_sust_eracun_postavke)
        Catch ex As Exception

        End Try

        ' The e-invoice settings fallback sets the due date 7 days ahead and the delivery date 0
        ' days ahead, with an empty default business process.
        If varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE Is Nothing Then varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE = Init_Config_Default_ERACUN_POSTAVKE()

    End Sub

    Public Sub Init_Config_RACUN_LAST_ID_WATCHER()

        Try
            ' Deserialized from the application directory itself, because its file name carries no
            ' folder part. Like any other file, a read failure falls back to the zero IDs.
            varConfig_RACUN_LAST_ID_WATCHER = CType(modFile_GetObject_Deserialized(app_directory & "\" & str_CONFIG_FILE_NAME_Racun_Racun_Last_ID_Watcher), cls_settings_racun_last_id_watcher)
        Catch ex As Exception

        End Try

        If varConfig_RACUN_LAST_ID_WATCHER Is Nothing Then varConfig_RACUN_LAST_ID_WATCHER = Init_Config_Default_RACUN_LAST_ID_WATCHER()

    End Sub

#End Region

#Region "Methods | Default Settings"


    ''' <summary>
    ''' Fallback licence when the licence file cannot be read: inactive, TOUCH, type BLAGAJNA, with
    ''' empty company data. Because the type is not KNJIGOVODSTVO, Init_Config_REMOTE_USERS takes no
    ''' action. Each _TEXT field repeats its _ENUM field as text, so the two must be changed
    ''' together.
    ''' </summary>
    Public Function Init_Config_Default_LICENCE() As cls_settings_licence

        Init_Config_Default_LICENCE = New cls_settings_licence
        ' IDs start at 0 and the registration date at the default Date, so the fallback licence
        ' has no registration.
        Init_Config_Default_LICENCE.v_ID = 0
        Init_Config_Default_LICENCE.var_Distributer_ID = 0
        Init_Config_Default_LICENCE.var_Distributer_OIB = ""
        Init_Config_Default_LICENCE.var_Distributer_Osoba = ""
        Init_Config_Default_LICENCE.var_Distributer_Tvrtka = ""
        Init_Config_Default_LICENCE.var_Distributer_Password = ""

        Init_Config_Default_LICENCE.var_MAIN_HW_ID_CALCULATED = ""
        Init_Config_Default_LICENCE.var_MAIN_ACTIVATION_CODE = ""
        ' Nothing for a Date field gives the default Date, year 1.
        Init_Config_Default_LICENCE.var_MAIN_REGISTRATION_DATE = Nothing
        Init_Config_Default_LICENCE.var_MAIN_PROGRAM_TEXT = ""
        ' The fallback is a TOUCH program of user type BLAGAJNA with status NEAKTIVNO. Code that
        ' gates features on the status sees an inactive licence.
        Init_Config_Default_LICENCE.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH
        Init_Config_Default_LICENCE.var_PROGRAM_TYPE_TEXT = str_TOUCH
        Init_Config_Default_LICENCE.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA
        Init_Config_Default_LICENCE.var_PROGRAM_KORISNIK_TYPE_TEXT = str_BLAGAJNA
        Init_Config_Default_LICENCE.var_PROGRAM_STATUS_ENUM = Enum_PROGRAM_STATUS.NEAKTIVNO
        Init_Config_Default_LICENCE.var_PROGRAM_STATUS_TEXT = str_NEAKTIVNO

        Init_Config_Default_LICENCE.var_PROGRAM_VERZIJA_TEXT = ""
        Init_Config_Default_LICENCE.var_PROGRAM_INCLUDE_TEXT = ""

        ' Warehouse use and the demo flag are both off, so the warehouse feature stays off under
        ' the fallback licence.
        Init_Config_Default_LICENCE.var_PROGRAM_USE_SKLADISTE = False
        Init_Config_Default_LICENCE.var_ADD_DEMO = False

        'Info o kasi
        Init_Config_Default_LICENCE.str_CONFIG_ObjectType = ""
        Init_Config_Default_LICENCE.str_CONFIG_ObjectName = ""

        Init_Config_Default_LICENCE.str_CONFIG_ObjectAddress_Name = ""
        Init_Config_Default_LICENCE.str_CONFIG_ObjectAddress_Broj = ""
        Init_Config_Default_LICENCE.str_CONFIG_ObjectPlace_Name = ""
        Init_Config_Default_LICENCE.str_CONFIG_ObjectPlace_PostanskiBroj = ""

        'Info o firmi
        Init_Config_Default_LICENCE.str_CONFIG_CompanyName = ""

        Init_Config_Default_LICENCE.str_CONFIG_CompanyAddress_Name = ""
        Init_Config_Default_LICENCE.str_CONFIG_CompanyAddress_Broj = ""
        Init_Config_Default_LICENCE.str_CONFIG_CompanyPlace_Name = ""
        Init_Config_Default_LICENCE.str_CONFIG_CompanyPlace_PostanskiBroj = ""

        Init_Config_Default_LICENCE.str_CONFIG_CompanyDirector = ""
        Init_Config_Default_LICENCE.str_CONFIG_CompanyOIB = ""
        Init_Config_Default_LICENCE.str_CONFIG_CompanyIBAN = ""
        Init_Config_Default_LICENCE.str_CONFIG_CompanyTel = ""
        Init_Config_Default_LICENCE.str_CONFIG_CompanyFax = ""

        'kontakt osoba
        Init_Config_Default_LICENCE.str_CONFIG_Kontakt_Name = ""
        Init_Config_Default_LICENCE.str_CONFIG_Kontakt_Mob = ""
        Init_Config_Default_LICENCE.str_CONFIG_Kontakt_Email = ""
        Init_Config_Default_LICENCE.str_CONFIG_Napomena = ""

    End Function

    ''' <summary>
    ''' All master indexes start at -1 and all dates at Nothing. Only the client ping time gets the
    ''' current time.
    ''' </summary>
    Public Function Init_Config_Default_MASTER() As cls_settings_master

        Init_Config_Default_MASTER = New cls_settings_master
        ' The ping ID starts at -1, like the six master indexes below.
        Init_Config_Default_MASTER.v_Ping_ID = -1

        Init_Config_Default_MASTER.v_master_Index_PING = -1
        Init_Config_Default_MASTER.v_master_Index_HELENA = -1
        Init_Config_Default_MASTER.v_master_Index_MESSAGE = -1
        Init_Config_Default_MASTER.v_master_Index_UPDATE = -1
        Init_Config_Default_MASTER.v_master_Index_DUGOVANJE = -1
        Init_Config_Default_MASTER.v_master_Index_LICENCA = -1

        Init_Config_Default_MASTER.v_master_Var_MESSAGE = ""
        ' All four master dates are set to Nothing, which for a Date field means year 1.
        Init_Config_Default_MASTER.v_master_Var_DATE_UPDATE = Nothing
        Init_Config_Default_MASTER.v_master_Var_DATE_LIC_START = Nothing
        Init_Config_Default_MASTER.v_master_Var_DATE_LIC_END = Nothing
        Init_Config_Default_MASTER.v_master_Var_DATE_DUGOVANJE_EXPIRE = Nothing
        Init_Config_Default_MASTER.v_master_Var_ACTUAL_VERSION = ""

        Init_Config_Default_MASTER.v_master_Var_CLIENT_PING_TIME = Now

    End Function

    Public Function Init_Config_Default_SUPER_ADMIN() As cls_settings_sys_osnovno

        Init_Config_Default_SUPER_ADMIN = New cls_settings_sys_osnovno
        ' The super admin fallback leaves employee activity tracking off and turns on both tips
        ' and the return fee.
        Init_Config_Default_SUPER_ADMIN.SupAdm_AKTIVNOST_DJELATNIKA_PRACENJE = False
        Init_Config_Default_SUPER_ADMIN.SupAdm_KORISTENJE_NAPOJNICA = True
        Init_Config_Default_SUPER_ADMIN.SupAdm_KORISTENJE_POVRATNE_NAKNADE = True

    End Function

    Public Function Init_Config_Default_MAIN() As cls_settings_rad_osnovno

        Init_Config_Default_MAIN = New cls_settings_rad_osnovno
        ' The general fallback keeps the toolbar off on forms, blocks multiple starts, and shows
        ' the background image.
        Init_Config_Default_MAIN.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = False
        Init_Config_Default_MAIN.varConfig_BLUEPOS_MULTI_START = False
        Init_Config_Default_MAIN.varConfig_BLUEPOS_POZADINSKA_SLIKA = True
        Init_Config_Default_MAIN.varConfig_BLUEPOS_BARCODE_TYPE = 1
        Init_Config_Default_MAIN.varConfig_BLUEPOS_DODATNI_SATI_NADNEVKA = 4
        ' Both values are plain text used as they are, with their case kept.
        Init_Config_Default_MAIN.varConfig_BLUEPOS_NAREDBA_IZLAZ = "exit"
        Init_Config_Default_MAIN.varConfig_BLUEPOS_JMJ_AUTO = "Kom"

        ' Fiscalization on start and exit and the VAT group check are on, while limiting
        ' fiscalization to bank-transfer bills is off.
        Init_Config_Default_MAIN.varConfig_FISKALIZACIJA_ON_START_EXIT = True
        Init_Config_Default_MAIN.varConfig_FISKALIZACIJA_PROVJERA_PDV_GRUPA = True
        Init_Config_Default_MAIN.varConfig_FISKALIZACIJA_SAMO_TRANSAKCIJSKI_RACUNI = False

        Init_Config_Default_MAIN.varConfig_DJELATNIK_AUTOLOGIN = False

        Init_Config_Default_MAIN.varConfig_TVRTKE_PROVJERA_OIB = True

        Init_Config_Default_MAIN.varConfig_POLOG_INFO_NA_POKRETANJU = False
        ' POLOG_AUTOMATSKI starts at -1, while the warehouse options below start at 0 or False.
        Init_Config_Default_MAIN.varConfig_POLOG_AUTOMATSKI = -1

        Init_Config_Default_MAIN.varConfig_SKLADISTE_PROVJERA_PRI_IZDAVANJU_RACUNA = 0
        Init_Config_Default_MAIN.varConfig_SKLADISTE_PRIMKA_NAZIV = 0
        Init_Config_Default_MAIN.varConfig_SKLADISTE_PRIMKA_MARZA_IZRACUN = 0
        Init_Config_Default_MAIN.varConfig_SKLADISTE_PRIMKA_SISTEMSKI_BROJ_IZMJENA = True
        Init_Config_Default_MAIN.varConfig_SKLADISTE_PRIMKA_UCITAVANJE_ZADNJIH_VRIJEDNOSTI_STAVKE = False
        Init_Config_Default_MAIN.varConfig_SKLADISTE_INVENTURA_UNOS_UVIJEK_SVI_ARTIKLI = False

        Init_Config_Default_MAIN.varConfig_SKLADISTE_ZPC = False
        ' Both warehouse error thresholds start at 0.
        Init_Config_Default_MAIN.varConfig_SKLADISTE_NEUSKLADENI_ARTIKLI_PRAG_GRESKE = 0
        Init_Config_Default_MAIN.varConfig_SKLADISTE_KARTICA_ARTIKLA_PRAG_GRESKE = 0

        Init_Config_Default_MAIN.varConfig_SKLADISTE_IZDATNICA_NAZIV = ""

    End Function

    Public Function Init_Config_Default_PODESAVANJE_RADA_RACUNI() As cls_settings_rad_racuni

        Init_Config_Default_PODESAVANJE_RADA_RACUNI = New cls_settings_rad_racuni
        ' Choosing a payment method is optional in the fallback, and a 100 percent discount is not
        ' allowed.
        Init_Config_Default_PODESAVANJE_RADA_RACUNI.varConfig_OBAVEZAN_ODABIR_PLACANJA = False
        Init_Config_Default_PODESAVANJE_RADA_RACUNI.varConfig_DECIMALNA_KOLICINA_ARTIKLA = True
        Init_Config_Default_PODESAVANJE_RADA_RACUNI.varConfig_NEGATIVNA_KOLICINA_ARTIKLA = False
        Init_Config_Default_PODESAVANJE_RADA_RACUNI.varConfig_AKCIJA_IZMJENE_CIJENE_ARTIKLA = 0
        Init_Config_Default_PODESAVANJE_RADA_RACUNI.varConfig_AKCIJA_UCITAVANJE_POPUSTIH_CIJENA = 0
        Init_Config_Default_PODESAVANJE_RADA_RACUNI.varConfig_OSTATAK_CALCULATOR = False
        Init_Config_Default_PODESAVANJE_RADA_RACUNI.varConfig_POPUST_100_POSTO = False
        Init_Config_Default_PODESAVANJE_RADA_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA = 999
        Init_Config_Default_PODESAVANJE_RADA_RACUNI.varConfig_TRANSAKCIJSKI_RACUN_ODABIR_DATUMA_DOSTAVE_DOSPIJECA = False
        ' Saving fiscalization XML and open bills are both off by default.
        Init_Config_Default_PODESAVANJE_RADA_RACUNI.varConfig_FISKALIZACIJA_SAVE_XML = False
        Init_Config_Default_PODESAVANJE_RADA_RACUNI.varConfig_OTVORENI_RACUN = False

    End Function

    Public Function Init_Config_Default_PODESAVANJE_RADA_PONUDE() As cls_settings_rad_ponude

        Init_Config_Default_PODESAVANJE_RADA_PONUDE = New cls_settings_rad_ponude
        ' The offer button on the main screen is hidden by default.
        Init_Config_Default_PODESAVANJE_RADA_PONUDE.var_CONFIG_SHOW_BOTUN_GLAVNI_EKRAN = False

    End Function

    Public Function Init_Config_Default_PODESAVANJE_RADA_NAPOJNICE() As cls_settings_rad_napojnice

        Init_Config_Default_PODESAVANJE_RADA_NAPOJNICE = New cls_settings_rad_napojnice
        Init_Config_Default_PODESAVANJE_RADA_NAPOJNICE.var_CONFIG_LISTA_NAPOJNICA_DJELATNIK_DIO = 0
        Init_Config_Default_PODESAVANJE_RADA_NAPOJNICE.var_CONFIG_LISTA_NAPOJNICA_DJELATNIK_DIO_TOTAL = False
        Init_Config_Default_PODESAVANJE_RADA_NAPOJNICE.var_CONFIG_NAPOJNICA_AUTO_PLACANJE = False

    End Function

    Public Function Init_Config_Default_DJELATNIK_DIO() As cls_settings_djelatnik

        Init_Config_Default_DJELATNIK_DIO = New cls_settings_djelatnik
        ' In the employee set every report, bill and warehouse permission is on. Login is allowed
        ' by password and by card. Only changing article prices and the article price list are
        ' off.
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_LOGIN_SIFRA = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_LOGIN_KARTICE = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_DJELATNIKA = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_UKUPNO = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_PO_DANIMA = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE_ZA_DJELATNIKA = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE_ZA_DJELATNIKA = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PRODAJA_ARTIKALA = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_RACUN_POPUST = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_RACUN_ARTIKAL_CIJENA = False
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_RACUN_LISTA = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_RACUN_STORNIRANJE = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_RACUN_IZMJENA_VRSTE_PLACANJA = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_SKLADISTE_PRIMKE = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_SKLADISTE_IZDATNICE = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_SKLADISTE_INVENTURE = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_SKLADISTE_PREGLED = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_OPTION_FISKALIZACIJA_STATUS = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_OPTION_PONUDE = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_OPTION_TVRKTE = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_OPTION_OSOBE = True
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_OPTION_ARTIKLI_CJENIK = False
        Init_Config_Default_DJELATNIK_DIO.var_CONFIG_Djelatnik_OPTION_DNEVNI_POLOG = True

    End Function

    ''' <summary>
    ''' Uses the same class as Init_Config_Default_DJELATNIK_DIO. The two default sets differ in
    ''' three flags: LOGIN_KARTICE is False here, while RACUN_ARTIKAL_CIJENA and
    ''' OPTION_ARTIKLI_CJENIK are True.
    ''' </summary>
    Public Function Init_Config_Default_VODITELJSKI_DIO() As cls_settings_djelatnik

        Init_Config_Default_VODITELJSKI_DIO = New cls_settings_djelatnik
        ' Managers log in by password only in the fallback, since card login is off here.
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_LOGIN_SIFRA = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_LOGIN_KARTICE = False
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_DJELATNIKA = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_UKUPNO = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE_ZA_DJELATNIKA = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE_ZA_DJELATNIKA = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_PO_DANIMA = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PRODAJA_ARTIKALA = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_RACUN_POPUST = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_RACUN_ARTIKAL_CIJENA = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_RACUN_LISTA = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_RACUN_STORNIRANJE = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_RACUN_IZMJENA_VRSTE_PLACANJA = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_SKLADISTE_PRIMKE = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_SKLADISTE_IZDATNICE = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_SKLADISTE_INVENTURE = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_SKLADISTE_PREGLED = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_OPTION_FISKALIZACIJA_STATUS = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_OPTION_PONUDE = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_OPTION_TVRKTE = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_OPTION_OSOBE = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_OPTION_ARTIKLI_CJENIK = True
        Init_Config_Default_VODITELJSKI_DIO.var_CONFIG_Djelatnik_OPTION_DNEVNI_POLOG = True

    End Function

    Public Function Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN() As cls_settings_rad_tablica_racun

        Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN = New cls_settings_rad_tablica_racun

        ' The PC bill table uses font size 18 and the touch table 13.
        Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_PC = 18
        Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH = 13
        Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_PC = 18
        Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN.var_CONFIG_TablicaRacun_ADD_ARTICLE_SIFRA_OR_BARCODE = 0
        Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN.var_CONFIG_TablicaRacun_ADD_ARTICLE_LIST = 0
        Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN.var_CONFIG_TablicaRacun_CHANGE_KOL_VAGA = 0
        Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN.var_CONFIG_TablicaRacun_SEL_NEW_ROW_CELL = 0
        ' The detailed view and the article note display are both off.
        Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN.var_CONFIG_TablicaRacun_DETALJNO = False
        Init_Config_Default_PODESAVANJE_RADA_TABLICA_RACUN.var_CONFIG_TablicaRacun_PRIKAZ_ARTIKAL_NAPOMENA = False

    End Function

    Public Function Init_Config_Default_IZGLED_RACUNA() As cls_settings_print_izgled_racuna

        Init_Config_Default_IZGLED_RACUNA = New cls_settings_print_izgled_racuna
        ' Header and footer are centred, the header is bold, and the owner is shown while phone
        ' and fax are hidden.
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_BOTTOM = True
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_BOLD = True
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_SHOW_COMPANY_VLASNIK = True
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_SHOW_COMPANY_TEL = False
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_SHOW_COMPANY_FAX = False
        ' Employee, register, person and note lines are hidden on the receipt by default, while
        ' discounts are shown.
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_DJELATNIK_NAME = False
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_KASA = False
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_OSOBA = False
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_NAPOMENA = False
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_POPUST = True
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_OPIS_STAVKE = False
        ' The copy marker and the vendor info line are printed, and the euro total is bold.
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_KOPIJA_RACUNA = True
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_STAVKE_EURO = False
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_TOTAL_EURO_BOLD = True
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_ARTIKLI_RACUNA_2_LINIJE = False
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_FISKALIZACIJA_ZKI_JIR_2_LINIJE = False
        ' The QR code uses the QR_RELATIVE_18 size and sits above the fiscalization lines.
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_VELICINA = Enum_ConfigRacun_QR_VELICINA.QR_RELATIVE_18
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_FISKALIZACIJA_QR_KOD_POZICIJA = Enum_ConfigRacun_QR_POZICIJA.QR_POZICIJA_IZNAD_FISKALIZACIJE
        ' Double printing, the automatic drawer, print options per bill and automatic A4 printing
        ' are all off.
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_PRINT_RACUN_DUPLO = False
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_AUTO_LADICA = False
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_PRINT_OPTIONS_ZA_RACUN = False
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_PRINT_AUTO_A4_RACUN = False
        ' The logo is off and the barcode is on. Grouping of bill items is off.
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = False
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_BARCODE = True
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_GRUPIRANJE_STAVKI = False
        ' The logo area is 130 by 70, the barcode 110 by 15 and the QR code a 60 by 60 square.
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH = 130
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT = 70
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_BARCODE_WIDTH = 110
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_BARCODE_HEIGHT = 15
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_QRCODE_WIDTH = 60
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_QRCODE_HEIGHT = 60
        ' The validity text is printed without a separating line, and the article add info follows
        ' the article name.
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_VALJANOST_RACUNA = Enum_ConfigRacun_ValjanostRacuna.VALJANOST_RACUNA_BEZ_LINIJE
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_ARTIKAL_ADD_INFO = Enum_ConfigRacun_ADD_INFO.ADD_INFO_ARTIKAL_NAZIV_A_ADD_INFO
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_KUPAC = ""
        ' Only the first closing line has text. Lines two and three and the A4 footer are empty.
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_1 = "HVALA NA POVJERENJU"
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_2 = ""
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_ZAVRSNI_3 = ""
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_FOOTER_A4 = ""
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_IBAN = ""
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VIRMAN_R1_TEXT = ""
        ' This validity text is printed only when the validity option is on. It is kept as one
        ' string with Croatian letters.
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_TEXT_VALJANOST_RACUNA = "Račun je pravovaljan bez potpisa i pečata jer je izdan digitalnim putem."
        ' The default A4 printer is stored only as a name. On a machine without a printer of that
        ' name, the setting still holds the name unchanged.
        Init_Config_Default_IZGLED_RACUNA.var_CONFIG_Printer_DEFAULT_A4_PRINTER = "CutePDF Writer"

    End Function

    Public Function Init_Config_Default_IZGLED_PONUDE() As cls_settings_print_izgled_ponude

        Init_Config_Default_IZGLED_PONUDE = New cls_settings_print_izgled_ponude
        ' Offer notes are hidden, the document name is Ponuda, and the barcode image is shown.
        Init_Config_Default_IZGLED_PONUDE.var_CONFIG_Printer_SHOW_NAPOMENA = False
        Init_Config_Default_IZGLED_PONUDE.var_CONFIG_Printer_NAZIV_DOKUMENTA = Enum_Naziv_Dokumenta.Ponuda
        Init_Config_Default_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_1 = "HVALA NA POVJERENJU"
        Init_Config_Default_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_2 = ""
        Init_Config_Default_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_ZAVRSNI_3 = ""
        Init_Config_Default_IZGLED_PONUDE.var_CONFIG_Printer_TEXT_FOOTER_A4 = ""
        Init_Config_Default_IZGLED_PONUDE.var_CONFIG_Printer_SHOW_IMAGE_BARCODE = True

    End Function

    Public Function Init_Config_Default_PRINT_OPTIONS() As cls_settings_print_izvjestaji

        Init_Config_Default_PRINT_OPTIONS = New cls_settings_print_izvjestaji
        ' The print time is shown on reports, and the A4 graph is off.
        Init_Config_Default_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True
        Init_Config_Default_PRINT_OPTIONS.Config_SHOW_GRAF_A4 = False

        ' The two autoprint sleep values are 1 for the bill list and 3 for the daily material
        ' report.
        Init_Config_Default_PRINT_OPTIONS.Config_AUTOPRINT_SLEEP_LISTA_RACUNA = 1
        Init_Config_Default_PRINT_OPTIONS.Config_AUTOPRINT_SLEEP_DNEVNO_MATERIJALNO = 3

        ' Both payment index settings start at 0.
        Init_Config_Default_PRINT_OPTIONS.Config_FIN_DJELATNICI_PLACANJA_INDEX = 0
        Init_Config_Default_PRINT_OPTIONS.Config_FIN_KASE_PLACANJA_INDEX = 0

        ' PDF and XLS files are not opened after printing.
        Init_Config_Default_PRINT_OPTIONS.Config_OPEN_FILE_AFTER_PRINT_PDF = False
        Init_Config_Default_PRINT_OPTIONS.Config_OPEN_FILE_AFTER_PRINT_XLS = False

        Init_Config_Default_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_1 = ""
        Init_Config_Default_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_2 = ""

    End Function

    ''' <summary>
    ''' Default POS printer: FILE interface, with printer, port, speed and code page all at -1 and
    ''' no delay between prints.
    ''' </summary>
    Public Function Init_Config_Default_PrintInfoObj() As cls_settings_printer_pos_racun

        Init_Config_Default_PrintInfoObj = New cls_settings_printer_pos_racun
        Init_Config_Default_PrintInfoObj.CurrentPRINTER_INTERFACE = Enum_PrintInterface.FILE
        ' Printer ID, port, speed and code page all start at -1, while the delay is 0, so the
        ' fallback names no device.
        Init_Config_Default_PrintInfoObj.CurrentPRINTER_ID = -1
        Init_Config_Default_PrintInfoObj.CurrentPRINTER_NAME = ""
        Init_Config_Default_PrintInfoObj.CurrentPRINTER_OPIS = ""

        Init_Config_Default_PrintInfoObj.CurrentPRINTER_PORT = -1
        Init_Config_Default_PrintInfoObj.CurrentPRINTER_PORT_SPEED = -1
        Init_Config_Default_PrintInfoObj.CurrentPRINTER_PrintDelay_ms = 0
        Init_Config_Default_PrintInfoObj.CurrentPRINTER_KODNA_STRANICA = -1
        Init_Config_Default_PrintInfoObj.CurrentPRINTER_CORRECT_CHARS = Nothing
        ' Four empty lines are printed after each print-out in the fallback.
        Init_Config_Default_PrintInfoObj.CurrentPRINTER_BR_PRAZNIH_LINIJA = 4
        Init_Config_Default_PrintInfoObj.CurrentPRINTER_ISPIS_SVAKE_STAVKE_POSEBNO = Nothing

        ' PrintSettingsObj is not created here, so the cls_settings_printer_pos_racun constructor
        ' must create it or these lines throw. Init_Config_POS_printer_MAIN calls this builder
        ' outside its Try, so such an exception leaves that sub.
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.CONTROL_TextNormal = ""
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.CONTROL_TextBold_1 = ""
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.CONTROL_TextBold_2 = ""
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.CONTROL_Ladica = ""
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.CONTROL_Rezac = ""

        Init_Config_Default_PrintInfoObj.PrintSettingsObj.CONTROL_SOURCE_TextNormal = ""
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.CONTROL_SOURCE_TextBold_1 = ""
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.CONTROL_SOURCE_TextBold_2 = ""
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.CONTROL_SOURCE_Ladica = ""
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.CONTROL_SOURCE_Rezac = ""

        ' Each split adds up to the 48-character line total: left 30 + right 18, and columns 25 +
        ' 11 + 12. Changing one width alone makes printed rows longer or shorter than the line, so
        ' change them together.
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER = 48
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING = 30
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING = 18
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING = 25
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING = 11
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING = 12

        ' The four-column layouts also total 48: 25 + 7 + 7 + 9 here, and 16 + 10 + 10 + 12 for
        ' the RIGHT set.
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr4_NORMAL_COL1_STRING = 25
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr4_NORMAL_COL2_STRING = 7
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr4_NORMAL_COL3_STRING = 7
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr4_NORMAL_COL4_STRING = 9
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr4_NORMAL_RIGHT_COL1_STRING = 16
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr4_NORMAL_RIGHT_COL2_STRING = 10
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr4_NORMAL_RIGHT_COL3_STRING = 10
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr4_NORMAL_RIGHT_COL4_STRING = 12

        ' Both bold styles keep the same 48 = 30 + 18 split as normal text.
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER = 48
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING = 30
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING = 18

        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER = 48
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING = 30
        Init_Config_Default_PrintInfoObj.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING = 18

        ' The Windows printer name starts empty, and the three fonts share one family at sizes 9,
        ' 12 and 14 for normal, bold 1 and bold 2.
        Init_Config_Default_PrintInfoObj.WinCurrentPRINTER_Name = ""
        Init_Config_Default_PrintInfoObj.WinCurrentPRINTER_FontNormal_NAME = "Microsoft Sans Serif"
        Init_Config_Default_PrintInfoObj.WinCurrentPRINTER_FontNormal_Size = 9
        Init_Config_Default_PrintInfoObj.WinCurrentPRINTER_FontBold1_NAME = "Microsoft Sans Serif"
        Init_Config_Default_PrintInfoObj.WinCurrentPRINTER_FontBold1_Size = 12

        Init_Config_Default_PrintInfoObj.WinCurrentPRINTER_FontBold2_NAME = "Microsoft Sans Serif"
        Init_Config_Default_PrintInfoObj.WinCurrentPRINTER_FontBold2_Size = 14

        ' Custom dimensions are on, with a left margin of 0 and a print width of 280.
        Init_Config_Default_PrintInfoObj.WinCurrentPRINTER_Dimensions_Use_Custom = True
        Init_Config_Default_PrintInfoObj.WinCurrentPRINTER_Dimensions_LEFT_MARGIN = 0
        Init_Config_Default_PrintInfoObj.WinCurrentPRINTER_Dimensions_WIDTH = 280

    End Function

    Public Function Init_Config_Default_KASA_INFO() As cls_settings_kasa_info

        Init_Config_Default_KASA_INFO = New cls_settings_kasa_info
        ' Register ID -1 marks a register that is not set.
        Init_Config_Default_KASA_INFO.Kasa_ID = -1
        Init_Config_Default_KASA_INFO.Kasa_Name = ""
        Init_Config_Default_KASA_INFO.Kasa_Description = ""

    End Function

    Public Function Init_Config_Default_DBASE() As cls_settings_dbase

        ' The database name is DBNamePrefix followed by "2000". With DBNamePrefix set to
        ' "BluePOSM_", the name is "BluePOSM_2000" on the local SQLEXPRESS instance.
        Init_Config_Default_DBASE = New cls_settings_dbase("LOCALHOST\SQLEXPRESS", DBNamePrefix & "2000", "sa", "", 2000)

    End Function

    Public Function Init_Config_Default_SKIN() As cls_settings_skins

        Init_Config_Default_SKIN = New cls_settings_skins
        ' The fallback skin is BluePOSM.
        Init_Config_Default_SKIN.var_CONFIG_SkinIndex = Enum_Skin.BluePOSM

    End Function

    Public Function Init_Config_Default_VAGA() As cls_settings_vaga

        Init_Config_Default_VAGA = New cls_settings_vaga
        ' The scale is off, so the port values below take effect only once USE_VAGA is switched
        ' on.
        Init_Config_Default_VAGA.USE_VAGA = False
        Init_Config_Default_VAGA.VagaType_Name = "VAGA 1"
        Init_Config_Default_VAGA.com_port_NUMBER = 1
        Init_Config_Default_VAGA.com_port_SPEED = 9600
        Init_Config_Default_VAGA.com_port_DATA_BITS = 8
        ' The scale is asked for a reading with "W" followed by Enter, not with WriteLine. The
        ' sound signal is off.
        Init_Config_Default_VAGA.sending_TEXT = "W"
        Init_Config_Default_VAGA.sending_USE_WRITE_LINE = False
        Init_Config_Default_VAGA.sending_USE_ENTER = True
        Init_Config_Default_VAGA.Zvucni_Signal = False

    End Function

    Public Function Init_Config_Default_BARCODE_SCANNER() As cls_settings_barcode_skener

        Init_Config_Default_BARCODE_SCANNER = New cls_settings_barcode_skener
        ' The scanner is off by default and uses the classic parser. Codes shorter than 5
        ' characters are ignored, and reads time out after 500 ms.
        Init_Config_Default_BARCODE_SCANNER.BarCode_IsUsed = False
        Init_Config_Default_BARCODE_SCANNER.BarCode_Type_Enum = Enum_BARCODE_PARSER_TYPE.BARCODE_CLASSIC
        Init_Config_Default_BARCODE_SCANNER.BarCode_MinCodeLength = 5
        Init_Config_Default_BARCODE_SCANNER.BarCode_ReadCodeTimeout_MiliSec = 500
        Init_Config_Default_BARCODE_SCANNER.BarCode_SoundSignal = True

    End Function

    Public Function Init_Config_Default_KARTICA_DJELATNIK() As cls_settings_kartica

        Init_Config_Default_KARTICA_DJELATNIK = New cls_settings_kartica
        ' The card reader's sound signal is off.
        Init_Config_Default_KARTICA_DJELATNIK.Kartica_SoundSignal = False

    End Function

    Public Function Init_Config_Default_DISPLAY_KUPAC() As cls_settings_display_kupac

        Init_Config_Default_DISPLAY_KUPAC = New cls_settings_display_kupac
        ' The customer display is off with no device type. Croatian letter correction is on and
        ' the cursor is hidden.
        Init_Config_Default_DISPLAY_KUPAC.Display_IsUsed = False
        Init_Config_Default_DISPLAY_KUPAC.Display_DeviceTypeName = ""
        Init_Config_Default_DISPLAY_KUPAC.COM_Port = 4
        Init_Config_Default_DISPLAY_KUPAC.COM_Speed = 9600
        ' The two lines of the display use the same total: 14 + 6 = 20 on line one and 9 + 11 = 20
        ' on line two. Keep each pair in step when changing one side.
        Init_Config_Default_DISPLAY_KUPAC.Display_NrOfChars_Line1_Left = 14
        Init_Config_Default_DISPLAY_KUPAC.Display_NrOfChars_Line1_Right = 6
        Init_Config_Default_DISPLAY_KUPAC.Display_NrOfChars_Line2_Left = 9
        Init_Config_Default_DISPLAY_KUPAC.Display_NrOfChars_Line2_Right = 11
        Init_Config_Default_DISPLAY_KUPAC.Display_CorrectCroatianLetters = True
        Init_Config_Default_DISPLAY_KUPAC.Display_ShowCursor = False

    End Function

    Public Function Init_Config_Default_M2PAY() As cls_settings_ext_sust_kartice_m2pay_main

        Init_Config_Default_M2PAY = New cls_settings_ext_sust_kartice_m2pay_main

        ' Card payments are off, with payment ID -1 and an empty name. The cloud API key is empty,
        ' so nothing can be sent until it is set.
        Init_Config_Default_M2PAY.M2Pay_IsUsed = False
        Init_Config_Default_M2PAY.M2Pay_Placanje_ID = -1
        Init_Config_Default_M2PAY.M2Pay_Placanje_NAME = ""

        Init_Config_Default_M2PAY.M2Pay_API_KEY_CLOUD = ""
        ' No transaction receipt is printed for the customer or the merchant.
        Init_Config_Default_M2PAY.M2Pay_ISPIS_TRANSAKCIJE_KUPAC = False
        Init_Config_Default_M2PAY.M2Pay_ISPIS_TRANSAKCIJE_TRGOVAC = False
        ' Tips are offered without any option. All five percentages and the manual entry are 0.
        Init_Config_Default_M2PAY.M2Pay_KORISTENJE_NAPOJNICA = Enum_M2PAY_KORISTENJE_NAPOJNICA.M2PAY_NAPOJNICA_BEZ_OPCIJE
        Init_Config_Default_M2PAY.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1 = 0
        Init_Config_Default_M2PAY.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_2 = 0
        Init_Config_Default_M2PAY.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_3 = 0
        Init_Config_Default_M2PAY.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_4 = 0
        Init_Config_Default_M2PAY.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_5 = 0
        Init_Config_Default_M2PAY.M2Pay_KORISTENJE_NAPOJNICA_UNOS_NAPOJNICE = 0
        Init_Config_Default_M2PAY.M2Pay_FOOTER_TEXT = "Thank you for tip !!!"

        ' The devices table comes from mod_datatables_empty_Get_M2PAY_UREDAJI, so its columns are
        ' defined there rather than in this builder.
        Init_Config_Default_M2PAY.M2Pay_Uredaji_DataTable = mod_datatables_empty_Get_M2PAY_UREDAJI()

    End Function

    Public Function Init_Config_Default_COMP_LOGO_BMP() As Image

        ' Used whenever no company logo file loads. Init_Config_COMP_LOGO_BMP sets
        ' varConfig_COMP_LOGO_DEFAULT to True alongside it.
        Init_Config_Default_COMP_LOGO_BMP = My.Resources.img_bluepos_logo_300_x_100

    End Function

    Public Function Init_Config_Default_DISCOUNT() As cls_settings_popust

        Init_Config_Default_DISCOUNT = New cls_settings_popust
        ' A default discount is inactive, of type PRODAJNA_CIJENA_VPC, at 0 percent.
        Init_Config_Default_DISCOUNT.PopustActive = False
        Init_Config_Default_DISCOUNT.PopustType = Enum_Discount_Type.PRODAJNA_CIJENA_VPC
        Init_Config_Default_DISCOUNT.PopustPostotak = 0

    End Function

    ''' <summary>
    ''' v_UseFiskalizacija is True here as well, but Init_Config_FISKALIZACIJA forces it to True
    ''' after any load in either case.
    ''' </summary>
    Public Function Init_Config_Default_FISKALIZACIJA() As cls_settings_fiskalizacija

        Init_Config_Default_FISKALIZACIJA = New cls_settings_fiskalizacija
        Init_Config_Default_FISKALIZACIJA.v_UseFiskalizacija = True
        ' The business premises code is empty and the device number is 1.
        Init_Config_Default_FISKALIZACIJA.v_PoslProstor = ""
        Init_Config_Default_FISKALIZACIJA.v_NapUredaj = 1
        Init_Config_Default_FISKALIZACIJA.v_Slijednost = "P"
        ' The fallback marks the company as inside the VAT system. Tax obligation text is empty
        ' and payment by fee is off.
        Init_Config_Default_FISKALIZACIJA.v_U_Sustavu_PDV = True
        Init_Config_Default_FISKALIZACIJA.v_HostName = "https://cis.porezna-uprava.hr:8449/FiskalizacijaService"
        Init_Config_Default_FISKALIZACIJA.v_Placanje_Po_Naknadi = False
        Init_Config_Default_FISKALIZACIJA.v_Text_Porezne_Obveze = ""

    End Function

    ''' <summary>
    ''' When no certificate settings file can be read, Init_Config_GetCertificate opens the PFX with
    ''' this default password. A PFX with any other password then fails to open, and the error is
    ''' stored in pubCertifikat.
    ''' </summary>
    Public Function Init_Config_Default_CERTIFIKAT() As cls_settings_certifikat

        Init_Config_Default_CERTIFIKAT = New cls_settings_certifikat
        Init_Config_Default_CERTIFIKAT.v_Password = "1234"

    End Function

    Public Function Init_Config_Default_MDF_BACKUP() As cls_settings_backup_bak

        Init_Config_Default_MDF_BACKUP = New cls_settings_backup_bak
        ' Backup on exit is off, and the destination is the fixed folder E:\.
        Init_Config_Default_MDF_BACKUP.AutoBackupOnExit = False
        Init_Config_Default_MDF_BACKUP.Directory_Destination = "E:\"

    End Function

    Public Function Init_Config_Default_CSV_BACKUP() As cls_settings_backup_csv

        Init_Config_Default_CSV_BACKUP = New cls_settings_backup_csv
        ' Both automatic and on-exit CSV backup are off. The interval value is 24.
        Init_Config_Default_CSV_BACKUP.CSV_Backup_AUTO = False
        Init_Config_Default_CSV_BACKUP.CSV_Backup_ON_EXIT = False
        Init_Config_Default_CSV_BACKUP.CSV_Backup_INTERVAL = 24

    End Function

    Public Function Init_Config_Default_PRINT_NALJEPNICE() As cls_settings_print_naljepnice

        Init_Config_Default_PRINT_NALJEPNICE = New cls_settings_print_naljepnice
        Init_Config_Default_PRINT_NALJEPNICE.var_CONFIG_BarCode_Image_Width = 220 'ne smije biti manje od 115
        Init_Config_Default_PRINT_NALJEPNICE.var_CONFIG_BarCode_Image_Heigth = 96
        ' Images are spaced 10 apart on both axes, with margins of 40 top, 20 bottom and 50 on
        ' each side.
        Init_Config_Default_PRINT_NALJEPNICE.var_CONFIG_Razmak_Slika_X = 10
        Init_Config_Default_PRINT_NALJEPNICE.var_CONFIG_Razmak_Slika_Y = 10
        Init_Config_Default_PRINT_NALJEPNICE.var_CONFIG_Margine_TOP = 40
        Init_Config_Default_PRINT_NALJEPNICE.var_CONFIG_Margine_BOTTOM = 20
        Init_Config_Default_PRINT_NALJEPNICE.var_CONFIG_Margine_LEFT = 50
        Init_Config_Default_PRINT_NALJEPNICE.var_CONFIG_Margine_RIGHT = 50
        Init_Config_Default_PRINT_NALJEPNICE.FontName_NORMAL = "Tahoma" 'Sad je font neutralan
        Init_Config_Default_PRINT_NALJEPNICE.FontName_BOLD = "Tahoma"
        ' Separate unit printing and barcode number printing on goods receipts are both off.
        Init_Config_Default_PRINT_NALJEPNICE.Primka_ISPIS_JMJ_POSEBNO = False
        Init_Config_Default_PRINT_NALJEPNICE.Primka_ISPIS_BAR_KOD_BROJA = False

    End Function

    Public Function Init_Config_Default_AUTOPOREZ() As cls_settings_auto_porez

        Init_Config_Default_AUTOPOREZ = New cls_settings_auto_porez
        ' The automatic article VAT setting starts at -1.
        Init_Config_Default_AUTOPOREZ.Insert_Artikal_PDV = -1

    End Function

    Public Function Init_Config_Default_TOP_ARTIKLI_TOUCH_GROUP() As cls_settings_touch_grupe_top_lista

        Init_Config_Default_TOP_ARTIKLI_TOUCH_GROUP = New cls_settings_touch_grupe_top_lista
        ' The top articles group is off. When it is turned on, it lists 30 articles with order
        ' index 4.
        Init_Config_Default_TOP_ARTIKLI_TOUCH_GROUP.Use_TopArtikliTouchGroup = False
        Init_Config_Default_TOP_ARTIKLI_TOUCH_GROUP.Broj_Artikala = 30
        Init_Config_Default_TOP_ARTIKLI_TOUCH_GROUP.Redoslijed_Index = 4

    End Function

    Public Function Init_Config_Default_EMAIL_SENDER_PRILAGODENI() As cls_settings_email_senders_prilagodeni

        Init_Config_Default_EMAIL_SENDER_PRILAGODENI = New cls_settings_email_senders_prilagodeni
        ' All custom sender fields are empty, SSL is off and the port is -1.
        Init_Config_Default_EMAIL_SENDER_PRILAGODENI.Email_Address = ""
        Init_Config_Default_EMAIL_SENDER_PRILAGODENI.SMTP_Server = ""
        Init_Config_Default_EMAIL_SENDER_PRILAGODENI.UserName = ""
        Init_Config_Default_EMAIL_SENDER_PRILAGODENI.Password = ""
        Init_Config_Default_EMAIL_SENDER_PRILAGODENI.Use_SSL = False
        Init_Config_Default_EMAIL_SENDER_PRILAGODENI.Port = -1

    End Function

    Public Function Init_Config_Default_EMAIL_SENDERS_PREDEFINED() As cls_settings_email_senders_predefined

        Init_Config_Default_EMAIL_SENDERS_PREDEFINED = New cls_settings_email_senders_predefined
        ' The predefined sender index and its description text are set together, so the two should
        ' be changed as a pair.
        Init_Config_Default_EMAIL_SENDERS_PREDEFINED.Email_Predefined_Index_Enum = Enum_EMAIL_PREDEFINED_SENDER.BLUEPOS_REPORTS_HR
        Init_Config_Default_EMAIL_SENDERS_PREDEFINED.Email_Predefined_Opis = str_BLUEPOS_REPORT_PLAVO_ST_HR

    End Function

    Public Function Init_Config_Default_EMAIL_RECIPIENTS() As cls_settings_email_recipients

        Init_Config_Default_EMAIL_RECIPIENTS = New cls_settings_email_recipients
        ' Starts with no recipients. These two columns are the whole layout, so rows added later
        ' must fit it, with SortIndex as Int32.
        Init_Config_Default_EMAIL_RECIPIENTS.Emails_DTable = New DataTable
        Init_Config_Default_EMAIL_RECIPIENTS.Emails_DTable.Columns.Add("Email_Address", Type.GetType("System.String"))
        Init_Config_Default_EMAIL_RECIPIENTS.Emails_DTable.Columns.Add("SortIndex", Type.GetType("System.Int32"))

    End Function

    Public Function Init_Config_Default_PREDEF_NAPOMENE_ARTIKLI() As cls_settings_predef_napomene_artikal

        Init_Config_Default_PREDEF_NAPOMENE_ARTIKLI = New cls_settings_predef_napomene_artikal
        ' Starts empty. Only the Napomene text and an Int32 SortIndex make up each row.
        Init_Config_Default_PREDEF_NAPOMENE_ARTIKLI.Napomene_DTable = New DataTable
        Init_Config_Default_PREDEF_NAPOMENE_ARTIKLI.Napomene_DTable.Columns.Add("Napomene", Type.GetType("System.String"))
        Init_Config_Default_PREDEF_NAPOMENE_ARTIKLI.Napomene_DTable.Columns.Add("SortIndex", Type.GetType("System.Int32"))

    End Function

    Public Function Init_Config_Default_PREDEF_NAPOMENE_RACUN() As cls_settings_predef_napomene_racun

        Init_Config_Default_PREDEF_NAPOMENE_RACUN = New cls_settings_predef_napomene_racun
        ' Same empty two-column layout as the article notes above.
        Init_Config_Default_PREDEF_NAPOMENE_RACUN.Napomene_DTable = New DataTable
        Init_Config_Default_PREDEF_NAPOMENE_RACUN.Napomene_DTable.Columns.Add("Napomene", Type.GetType("System.String"))
        Init_Config_Default_PREDEF_NAPOMENE_RACUN.Napomene_DTable.Columns.Add("SortIndex", Type.GetType("System.Int32"))

    End Function

    Public Function Init_Config_Default_EMAIL_SENDER_SETTINGS() As cls_settings_email_senders_settings

        Init_Config_Default_EMAIL_SENDER_SETTINGS = New cls_settings_email_senders_settings
        ' BLUEPOS_REPORTS is the sender settings choice in the fallback.
        Init_Config_Default_EMAIL_SENDER_SETTINGS.Email_Settings_Index_Enum = Enum_EMAIL_Senders_Settigns.BLUEPOS_REPORTS

    End Function

    Public Function Init_Config_Default_EMAIL_TEXT() As cls_settings_email_text

        Init_Config_Default_EMAIL_TEXT = New cls_settings_email_text
        ' Subject and body have fixed Croatian text. The five footer lines are empty.
        Init_Config_Default_EMAIL_TEXT.Naslov = "Blue POS izvještaj"
        Init_Config_Default_EMAIL_TEXT.Sadrzaj = "Poštovani, izvjestaj iz Blue POS sustava nalazi se u privitku maila, sa štovanjem"
        Init_Config_Default_EMAIL_TEXT.DonjiText_1 = ""
        Init_Config_Default_EMAIL_TEXT.DonjiText_2 = ""
        Init_Config_Default_EMAIL_TEXT.DonjiText_3 = ""
        Init_Config_Default_EMAIL_TEXT.DonjiText_4 = ""
        Init_Config_Default_EMAIL_TEXT.DonjiText_5 = ""

    End Function

    Public Function Init_Config_Default_TOUCH_GRUPE_ARTIKLI() As cls_settings_touch_grupe_artikli

        Init_Config_Default_TOUCH_GRUPE_ARTIKLI = New cls_settings_touch_grupe_artikli
        ' Touch groups use Tahoma at 16 with colours off.
        Init_Config_Default_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_GRUPE_FONT_SIZE = 16
        Init_Config_Default_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_GRUPE_FONT_NAME = "Tahoma"
        Init_Config_Default_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_GRUPE_USE_COLORS = False

        ' Article icons, prices and automatic quantity are off. Article order is 1, and the size
        ' index and colour modes are off.
        Init_Config_Default_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_DISPLAY_ICONS = False
        Init_Config_Default_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_DISPLAY_CIJENA = False
        Init_Config_Default_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_AUTO_KOLICINA = False
        Init_Config_Default_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_REDOSLIJED = 1
        Init_Config_Default_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_SIZE_INDEX = False
        Init_Config_Default_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_COLORS_INDEX = Enum_TOUCH_SCREEN_ARTIKLI_GROUP_COLOR_USING.OFF

    End Function


    Public Function Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT() As cls_settings_touch_grupe_artikli_fonts

        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT = New cls_settings_touch_grupe_artikli_fonts
        ' Font size goes down as the grid gets denser: 13 at 05_X_04, then 12, 10, 9, 9, and 8
        ' from 07_X_07 onwards. Bold is on up to 07_X_07 and off from 07_X_08. Every grid uses
        ' Tahoma.
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_05_X_04_FontSize = 13
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_05_X_04_FontBold = True
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_05_X_04_FontName = "Tahoma"
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_04_FontSize = 12
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_04_FontBold = True
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_04_FontName = "Tahoma"
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_05_FontSize = 10
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_05_FontBold = True
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_05_FontName = "Tahoma"
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_05_FontSize = 9
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_05_FontBold = True
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_05_FontName = "Tahoma"
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_06_FontSize = 9
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_06_FontBold = True
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_06_FontName = "Tahoma"
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_07_FontSize = 8
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_07_FontBold = True
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_07_FontName = "Tahoma"
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_08_FontSize = 8
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_08_FontBold = False
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_08_FontName = "Tahoma"
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_09_FontSize = 8
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_09_FontBold = False
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_09_FontName = "Tahoma"
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_08_X_09_FontSize = 8
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_08_X_09_FontBold = False
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_08_X_09_FontName = "Tahoma"
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_09_X_09_FontSize = 8
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_09_X_09_FontBold = False
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_09_X_09_FontName = "Tahoma"
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_09_FontSize = 8
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_09_FontBold = False
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_09_FontName = "Tahoma"
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_10_FontSize = 8
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_10_FontBold = False
        Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_10_FontName = "Tahoma"

    End Function

    Public Function Init_Config_Default_NIVO_CIJENA_OPIS() As cls_settings_nivo_cijena_nazivi

        Init_Config_Default_NIVO_CIJENA_OPIS = New cls_settings_nivo_cijena_nazivi
        ' The three discount level names come from the str_Podes_NivoCijena_ texts, so changing
        ' those strings changes the default names.
        Init_Config_Default_NIVO_CIJENA_OPIS.Nivo_POPUST_1_Description = str_Podes_NivoCijena_POPUST_1_Description
        Init_Config_Default_NIVO_CIJENA_OPIS.Nivo_POPUST_2_Description = str_Podes_NivoCijena_POPUST_2_Description
        Init_Config_Default_NIVO_CIJENA_OPIS.Nivo_POPUST_3_Description = str_Podes_NivoCijena_POPUST_3_Description

    End Function

    Public Function Init_Config_Default_NIVO_CIJENA_POSTAVKE() As cls_settings_nivo_cijena_postavke

        Init_Config_Default_NIVO_CIJENA_POSTAVKE = New cls_settings_nivo_cijena_postavke
        ' The representation discount is 0 percent, and both discount indexes are 0.
        Init_Config_Default_NIVO_CIJENA_POSTAVKE.varConfig_REPREZENTACIJA_POPUST_POSTOTAK = 0
        Init_Config_Default_NIVO_CIJENA_POSTAVKE.varConfig_REPREZENTACIJA_POPUST_INDEX = 0
        Init_Config_Default_NIVO_CIJENA_POSTAVKE.varConfig_OSOBA_POPUST_INDEX = 0

    End Function

    Public Function Init_Config_Default_CUSTOM_OPTIONS() As cls_settings_custom_options

        Init_Config_Default_CUSTOM_OPTIONS = New cls_settings_custom_options

        ' Fills the four custom option slots in order.
        Init_Config_Default_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.KALKULATOR
        Init_Config_Default_CUSTOM_OPTIONS.CustomOption_2_Enum = Enum_CUSTOM_OPTIONS.FISKALIZACIJA
        Init_Config_Default_CUSTOM_OPTIONS.CustomOption_3_Enum = Enum_CUSTOM_OPTIONS.LADICA
        Init_Config_Default_CUSTOM_OPTIONS.CustomOption_4_Enum = Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA

    End Function

    Public Function Init_Config_Default_RADNO_VRIJEME() As cls_settings_radno_vrijeme

        Init_Config_Default_RADNO_VRIJEME = New cls_settings_radno_vrijeme
        ' Working hours are off, and both periods start and end at -1.
        Init_Config_Default_RADNO_VRIJEME.Is_Used = False
        Init_Config_Default_RADNO_VRIJEME.Period_1_Hours_START = -1
        Init_Config_Default_RADNO_VRIJEME.Period_1_Hours_END = -1
        Init_Config_Default_RADNO_VRIJEME.Period_2_Hours_START = -1
        Init_Config_Default_RADNO_VRIJEME.Period_2_Hours_END = -1

    End Function

    Public Function Init_Config_Default_WORK_VARIABLES() As cls_settings_work_variables

        Init_Config_Default_WORK_VARIABLES = New cls_settings_work_variables
        ' The previous-years fiscalization check starts as not done. The last CSV archive date
        ' starts at a fixed early date, where the master defaults use Nothing for their dates.
        Init_Config_Default_WORK_VARIABLES.var_Work_FISKALIZACIJA_PREDHODNIH_GODINA_PROVJERENA = False
        Init_Config_Default_WORK_VARIABLES.var_Work_LAST_CSV_ARCHIVE = New Date(2000, 1, 1)

    End Function

    Public Function Init_Config_Default_EXT_SUSTAVI_MOJ_E_RACUN() As cls_settings_ext_sust_moj_e_racun

        Init_Config_Default_EXT_SUSTAVI_MOJ_E_RACUN = New cls_settings_ext_sust_moj_e_racun
        ' The credentials for this and the following external systems start as empty strings.
        Init_Config_Default_EXT_SUSTAVI_MOJ_E_RACUN.v_Korisnicko_Ime = ""
        Init_Config_Default_EXT_SUSTAVI_MOJ_E_RACUN.v_Lozinka = ""
        Init_Config_Default_EXT_SUSTAVI_MOJ_E_RACUN.v_Email = ""

    End Function

    Public Function Init_Config_Default_EXT_SUSTAVI_E_POSLOVANJE() As cls_settings_ext_sust_eposlovanje

        Init_Config_Default_EXT_SUSTAVI_E_POSLOVANJE = New cls_settings_ext_sust_eposlovanje
        Init_Config_Default_EXT_SUSTAVI_E_POSLOVANJE.v_Korisnicko_Ime = ""
        Init_Config_Default_EXT_SUSTAVI_E_POSLOVANJE.v_Lozinka = ""
        Init_Config_Default_EXT_SUSTAVI_E_POSLOVANJE.v_Email = ""

    End Function

    Public Function Init_Config_Default_EXT_SUSTAVI_IE_RACUNI() As cls_settings_ext_sust_ie_racun

        Init_Config_Default_EXT_SUSTAVI_IE_RACUNI = New cls_settings_ext_sust_ie_racun
        ' This system uses a token instead of a user name and password, and the token starts
        ' empty.
        Init_Config_Default_EXT_SUSTAVI_IE_RACUNI.v_Token = ""
        Init_Config_Default_EXT_SUSTAVI_IE_RACUNI.v_Email = ""

    End Function

    Public Function Init_Config_Default_EXT_SUSTAVI_QR_KOD_CJENIK() As cls_settings_ext_sust_cjenik_qr_kod

        Init_Config_Default_EXT_SUSTAVI_QR_KOD_CJENIK = New cls_settings_ext_sust_cjenik_qr_kod
        ' Only a password field is set for the QR price list and Solvevo, and both start empty.
        Init_Config_Default_EXT_SUSTAVI_QR_KOD_CJENIK.v_Lozinka = ""

    End Function

    Public Function Init_Config_Default_EXT_SUSTAVI_GOCRYPTO() As cls_settings_ext_sust_go_crypto

        Init_Config_Default_EXT_SUSTAVI_GOCRYPTO = New cls_settings_ext_sust_go_crypto
        Init_Config_Default_EXT_SUSTAVI_GOCRYPTO.v_Korisnicko_Ime = ""
        Init_Config_Default_EXT_SUSTAVI_GOCRYPTO.v_Lozinka = ""

    End Function

    Public Function Init_Config_Default_EXT_SUSTAVI_SOLVEVO() As cls_settings_ext_sust_solvevo

        Init_Config_Default_EXT_SUSTAVI_SOLVEVO = New cls_settings_ext_sust_solvevo
        Init_Config_Default_EXT_SUSTAVI_SOLVEVO.v_Lozinka = ""

    End Function

    Public Function Init_Config_Default_EXTERNAL_ERACUN_POSREDNIK() As cls_settings_ext_sust_eracun_posrednik

        Init_Config_Default_EXTERNAL_ERACUN_POSREDNIK = New cls_settings_ext_sust_eracun_posrednik
        ' No e-invoice provider is chosen in the fallback, and its name text is empty.
        Init_Config_Default_EXTERNAL_ERACUN_POSREDNIK.v_ERacun_Provider_Index = Enum_ERACUN_PROVIDERI.BEZ_PROVIDERA
        Init_Config_Default_EXTERNAL_ERACUN_POSREDNIK.v_ERacun_Provider = ""

    End Function

    Public Function Init_Config_Default_SQL_SERVER_SERVICE() As cls_settings_sql_service

        Init_Config_Default_SQL_SERVER_SERVICE = New cls_settings_sql_service
        Init_Config_Default_SQL_SERVER_SERVICE.USE_MANUAL_START = False
        ' MSSQL$ followed by the instance name is the Windows service name of a named SQL Server
        ' instance. This one matches the SQLEXPRESS instance in Init_Config_Default_DBASE, so
        ' changing the default instance means changing both.
        Init_Config_Default_SQL_SERVER_SERVICE.SQL_Service_NAME = "MSSQL$SQLEXPRESS"

    End Function

    Public Function Init_Config_Default_FILTIRANA_TOUCH_GRUPA() As cls_settings_touch_grupe_filtrirana_touch_grupa

        Init_Config_Default_FILTIRANA_TOUCH_GRUPA = New cls_settings_touch_grupe_filtrirana_touch_grupa
        ' Group 0 with an empty name is the fallback filtered touch group.
        Init_Config_Default_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_ID = 0
        Init_Config_Default_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_Name = ""

    End Function
    Public Function Init_Config_Default_IZVJESCA_KNJIGOVODJA() As cls_settings_ext_sust_knjig_izvjestaji

        Init_Config_Default_IZVJESCA_KNJIGOVODJA = New cls_settings_ext_sust_knjig_izvjestaji
        ' Of the financial reports, only payment types 1 is on.
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_FIN_OSNOVNO = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_FIN_DJELATNICI = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_FIN_DJELATNICI_PLACANJA = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_FIN_VRSTE_PLACANJA1 = True
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_FIN_VRSTE_PLACANJA_POREZI = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_FIN_GRUPAMA = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_FIN_KATEG_ARTIKALA = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_FIN_NAPOJNICE = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_FIN_PROMET_I_NAPOJNICE = False
        ' Sold articles is on, while sold articles by groups is off.
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_MAT_PRODANI_ARTIKLI = True
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPAMA = False
        ' Of the four daily sales book reports, only the one by taxes is on.
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_POREZIMA = True
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_IZVJ_KNJIGA_DNEVNIH_PROMETA_PO_PLACANJIMA_I_POREZIMA = False
        ' Every warehouse report and both bill list reports are off.
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_SKLAD_LISTA_PRIMKI = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_SKLAD_LISTA_INVENTURA = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_SKLAD_LISTA_IZDATNICA = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_SKLAD_STANJE = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_SKLAD_KNJIGA_POPISA = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_RACUNI_LISTA = False
        Init_Config_Default_IZVJESCA_KNJIGOVODJA.UseReport_RACUNI_LISTA_SA_STAVKAMA = False

    End Function

    Public Function Init_Config_Default_ERACUN_POSTAVKE() As cls_settings_ext_sust_eracun_postavke

        Init_Config_Default_ERACUN_POSTAVKE = New cls_settings_ext_sust_eracun_postavke
        ' The item description in the XML and the options display are both off.
        Init_Config_Default_ERACUN_POSTAVKE.var_CONFIG_ERacun_OPIS_STAVKE_U_XML = False
        Init_Config_Default_ERACUN_POSTAVKE.var_CONFIG_ERacun_PRIKAZ_OPCIJA = False
        Init_Config_Default_ERACUN_POSTAVKE.var_CONFIG_ERacun_POSLOVNI_PROCES_DEFAULT = ""
        ' The due date is 7 days after the bill, and the delivery date is 0 days after it, so the
        ' same day.
        Init_Config_Default_ERACUN_POSTAVKE.var_CONFIG_ERacun_DATUM_DOSPJECA_BROJ_DANA = 7
        Init_Config_Default_ERACUN_POSTAVKE.var_CONFIG_ERacun_DATUM_ISPORUKE_BROJ_DANA = 0

    End Function

    ''' <summary>
    ''' Both IDs start at 0, so in a fresh default PREVIOUS and CURRENT are equal.
    ''' </summary>
    Public Function Init_Config_Default_RACUN_LAST_ID_WATCHER() As cls_settings_racun_last_id_watcher

        Init_Config_Default_RACUN_LAST_ID_WATCHER = New cls_settings_racun_last_id_watcher
        Init_Config_Default_RACUN_LAST_ID_WATCHER.var_CONFIG_Racun_ID_PREVIOUS = 0
        Init_Config_Default_RACUN_LAST_ID_WATCHER.var_CONFIG_Racun_ID_CURRENT = 0

    End Function

#End Region


End Module
