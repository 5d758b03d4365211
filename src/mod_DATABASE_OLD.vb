Imports System.Text

''' <summary>
''' Baze poslovnih godina prije 2014. imaju stari oblik baze bez zapisa verzije (SYS_VERSION). Prije
''' provjere verzija u mod_database_DATABASE_INIT_ALL takve baze dobivaju skriptu
''' SQLQuery_UPDATE_TO_CURRENT_OLD.sql, nakon koje ih redovna provjera verzije i ažuriranje mogu obraditi.
''' </summary>
Module mod_DATABASE_OLD

    Private Const int_OLD_DATABASE_YEAR_LIMIT As Integer = 2014

    Sub mod_database_old_DATABASE_CHECK_VERSION(in_Dtable As DataTable)
        If in_Dtable Is Nothing Then Exit Sub

        For Each databaseROW As DataRow In in_Dtable.Rows
            Dim int_DBASE_YEAR As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(databaseROW("DbaseYear"))
            Dim str_DBASE_NAME As String = mod_convert_data_DB_To_APP_Get_TEXT(databaseROW("DbaseName"))

            If int_DBASE_YEAR < int_OLD_DATABASE_YEAR_LIMIT Then
                Dim setDB As New cls_settings_dbase(var_Config_DBASE.DBase_HOST, str_DBASE_NAME, var_Config_DBASE.DBase_USER, var_Config_DBASE.DBase_PASSWORD, int_DBASE_YEAR)

                ' Baza s čitljivom verzijom već je prošla ovo ažuriranje.
                Dim bool_IMA_VERZIJU As Boolean
                Try
                    Dim dbObj As New cls_db_DATABASE(setDB)
                    dbObj.DBase_Get_SYS_VERSION()
                    bool_IMA_VERZIJU = True
                Catch ex As Exception
                    bool_IMA_VERZIJU = False
                End Try

                If Not bool_IMA_VERZIJU Then
                    Dim str_ERRvalue As String = mod_database_old_UPDATE_BAZE_PODATAKA(setDB)
                    If str_ERRvalue <> "" Then
                        Dim frmMsgBoxErr As New frm_Pub_MESSAGEBOX_ERROR_WITH_DESC(msgbox_startup_SSQL_DB_Update_Error & vbCrLf & vbCrLf & str_ERRvalue)
                        frmMsgBoxErr.ShowDialog()
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Izvodi staru skriptu ažuriranja po GO blokovima. Vraća "" ako je sve prošlo, inače opis greške.
    ''' </summary>
    Private Function mod_database_old_UPDATE_BAZE_PODATAKA(In_DBsettings As cls_settings_dbase) As String
        Try
            Dim str_UPDATE_OLD_SQL_SCRIPT As String = My.Computer.FileSystem.ReadAllText(app_directory & "\" & str_CONFIG_FILE_NAME_SQL_Script_UPDATE_ALL_OLD, Encoding.GetEncoding(1250))

            Dim lst_sql_execution As New List(Of String)
            For Each str_BLOCK As String In str_UPDATE_OLD_SQL_SCRIPT.Replace(vbCrLf & "GO", "#").Split("#".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                If str_BLOCK.Trim <> "" Then lst_sql_execution.Add(str_BLOCK.Trim)
            Next

            Dim FRM As New frm_Dbase_EXECUTE_SQL_SCRIPS_PROGRESS(In_DBsettings, lst_sql_execution, "AKCIJA AŽURIRANJA BAZE PODATAKA U TIJEKU. PRIČEKAJTE...")
            FRM.ShowDialog()

            If FRM.DialogResult = Windows.Forms.DialogResult.OK Then
                Return ""
            Else
                Return FRM.Error_Description_Full
            End If
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

End Module
