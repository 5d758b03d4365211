Imports System.IO
Imports System.Globalization
Imports System.Text

''' <summary>
''' CSV arhiva baze podataka: svaka tablica trenutne baze izvozi se u svoju CSV datoteku, datoteke
''' se pakiraju u ZIP u mapi arhiva programa (app_directory\BluePOSM_Backup\), a svaka izradena arhiva
''' upisuje se u popis arhiva backup_csv.xml u istoj mapi. Izvoz radi frm_Dbase_BACKUP_CSV_PROGRESS
''' (automatski iz TimerBackup_CSV glavne forme, rucno iz postavki CSV arhive ili kod izlaza iz programa).
''' </summary>
Public Module mod_backup_restore_csv

    Public str_BACKREST_CSV_XML_FILE_NAME As String = "backup_csv.xml"

    ''' <summary>
    ''' Razdjelnik stupaca u CSV datotekama.
    ''' </summary>
    Public str_BACKREST_CSV_SEPARATOR As String = ";"

    ''' <summary>
    ''' Mapa arhiva programa, s kosom crtom na kraju.
    ''' </summary>
    Public Function mod_backup_restore_csv_Get_BACKUP_FOLDER() As String
        Return app_directory & "\" & var_Config_BACKUP_SUB_FOLDER & "\"
    End Function

    ''' <summary>
    ''' Nazivi svih tablica baze iz in_DBsettings. Katalog INFORMATION_SCHEMA vodi bazu kao TABLE_CATALOG
    ''' (SQL Server) ili kao TABLE_SCHEMA (MariaDB iza zamjene za SQL Server), pa se redovi biraju ovdje.
    ''' </summary>
    Public Function mod_backup_restore_csv_Get_TABLE_LIST(ByVal in_DBsettings As cls_settings_dbase) As List(Of String)
        Dim ret_List As New List(Of String)
        Dim DBObj As New cls_db_DATABASE_API(in_DBsettings.v_CONNECTION_STRING)
        Dim DS As New DataSet
        DBObj.Command = Nothing
        DBObj.SQL = "SELECT TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE = 'BASE TABLE' ORDER BY TABLE_NAME"
        DBObj.InitializeCommand_SQLscript()
        DBObj.Command.CommandTimeout = 30000
        DBObj.FillDataSet(DS, "table_list")
        DBObj.Dispose()
        For Each tRow As DataRow In DS.Tables(0).Rows
            If String.Equals(mod_convert_data_DB_To_APP_Get_TEXT(tRow("TABLE_CATALOG")), in_DBsettings.DBase_DBASE_NAME, StringComparison.OrdinalIgnoreCase) OrElse
               String.Equals(mod_convert_data_DB_To_APP_Get_TEXT(tRow("TABLE_SCHEMA")), in_DBsettings.DBase_DBASE_NAME, StringComparison.OrdinalIgnoreCase) Then
                ret_List.Add(mod_convert_data_DB_To_APP_Get_TEXT(tRow("TABLE_NAME")))
            End If
        Next
        Return ret_List
    End Function

    ''' <summary>
    ''' Jedna tablica u CSV datoteku (UTF-8): prvi red su nazivi stupaca. Datumi i brojevi pisu se
    ''' neovisno o jezicnim postavkama (yyyy-MM-dd HH:mm:ss, decimalna tocka), binarni podaci kao Base64.
    ''' </summary>
    Public Sub mod_backup_restore_csv_WRITE_TABLE_CSV(ByVal in_DTable As DataTable, ByVal in_FileFullPath As String)
        Using sw As New StreamWriter(in_FileFullPath, False, New UTF8Encoding(True))
            Dim cells As New List(Of String)
            For Each col As DataColumn In in_DTable.Columns
                cells.Add(mod_backup_restore_csv_Get_CSV_CELL(col.ColumnName))
            Next
            sw.WriteLine(String.Join(str_BACKREST_CSV_SEPARATOR, cells))
            For Each dRow As DataRow In in_DTable.Rows
                cells.Clear()
                For Each col As DataColumn In in_DTable.Columns
                    cells.Add(mod_backup_restore_csv_Get_CSV_CELL(dRow(col)))
                Next
                sw.WriteLine(String.Join(str_BACKREST_CSV_SEPARATOR, cells))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Tekst jedne celije; navodnici okruzuju tekst koji sadrzi razdjelnik, navodnik ili novi red.
    ''' </summary>
    Public Function mod_backup_restore_csv_Get_CSV_CELL(ByVal in_Value As Object) As String
        Dim txt As String
        If in_Value Is Nothing OrElse IsDBNull(in_Value) Then
            Return ""
        ElseIf TypeOf in_Value Is Date Then
            txt = CDate(in_Value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        ElseIf TypeOf in_Value Is Byte() Then
            txt = Convert.ToBase64String(CType(in_Value, Byte()))
        ElseIf TypeOf in_Value Is IFormattable Then
            txt = CType(in_Value, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture)
        Else
            txt = in_Value.ToString
        End If
        If txt.Contains(str_BACKREST_CSV_SEPARATOR) OrElse txt.Contains("""") OrElse txt.Contains(vbCr) OrElse txt.Contains(vbLf) Then
            txt = """" & txt.Replace("""", """""") & """"
        End If
        Return txt
    End Function

    ''' <summary>
    ''' Upisuje izradenu arhivu (puna putanja ZIP datoteke) u popis arhiva backup_csv.xml: vrijeme,
    ''' baza podataka, vrsta programa, datoteka i velicina. Prazna putanja (izvoz nije uspio) ne upisuje nista.
    ''' </summary>
    Public Sub mod_backup_restore_csv_SAVE_XML_BACKUP(ByVal in_ZipFileFullPath As String)
        If in_ZipFileFullPath Is Nothing OrElse in_ZipFileFullPath = "" Then Exit Sub

        Dim xmlPath As String = mod_backup_restore_csv_Get_BACKUP_FOLDER() & str_BACKREST_CSV_XML_FILE_NAME
        Dim DS As New DataSet("BACKUP_CSV")
        If File.Exists(xmlPath) Then DS.ReadXml(xmlPath, XmlReadMode.ReadSchema)
        If Not DS.Tables.Contains("ARHIVA") Then
            Dim dt As DataTable = DS.Tables.Add("ARHIVA")
            dt.Columns.Add("Vrijeme", Type.GetType("System.DateTime"))
            dt.Columns.Add("Baza_podataka", Type.GetType("System.String"))
            dt.Columns.Add("Tip_programa", Type.GetType("System.String"))
            dt.Columns.Add("Datoteka", Type.GetType("System.String"))
            dt.Columns.Add("Velicina", Type.GetType("System.Int64"))
        End If

        Dim fInfo As New FileInfo(in_ZipFileFullPath)
        Dim fSize As Long = 0
        If fInfo.Exists Then fSize = fInfo.Length
        DS.Tables("ARHIVA").Rows.Add(Now, var_Config_DBASE.DBase_DBASE_NAME, mod_PUBLIC_VARIABLES_START.var_BackRest_Cur_BluePOS_TYPE, fInfo.Name, fSize)

        modFile_DirectoryCreate(mod_backup_restore_csv_Get_BACKUP_FOLDER())
        DS.WriteXml(xmlPath, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>
    ''' Arhiva kod izlaza iz programa (postavka "Arhiva kod izlaza", CSV_Backup_ON_EXIT): isti izvoz kao rucna
    ''' arhiva, uz prikaz napretka, prije zatvaranja glavne forme.
    ''' </summary>
    Public Sub mod_backup_restore_csv_ON_EXIT()
        Try
            If varConfig_CSV_BACKUP.CSV_Backup_ON_EXIT = False Then Exit Sub
            mod_PUBLIC_VARIABLES_START.var_BackRest_Cur_BluePOS_TYPE = mod_LANGUAGE.str_MALOPRODAJA
            Dim FrmWaitComp As New frm_Dbase_BACKUP_CSV_PROGRESS(Enum_DB_Wait_With_Progress.STANJE_SKLADISTA_ZA_ZPC, "KREIRANJE ZIP DATOTEKE U TIJEKU...", var_Config_DBASE)
            FrmWaitComp.ShowDialog()
            If FrmWaitComp.Var_ErrorDescription = "" Then
                mod_backup_restore_csv_SAVE_XML_BACKUP(CStr(FrmWaitComp.v_ResultObj))
                varConfig_WORK_VARIABLES.var_Work_LAST_CSV_ARCHIVE = Now
                modFile_SaveObject_Serialized(varConfig_WORK_VARIABLES, app_directory & "\" & str_CONFIG_FILE_NAME_WorkVariables)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("71115030" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Module
