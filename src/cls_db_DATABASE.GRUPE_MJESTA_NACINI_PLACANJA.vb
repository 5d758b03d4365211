' Gives the rest of cls_db_DATABASE read, insert, update and delete calls for PDV groups, article
' groups (GRUPA_ARTIKALA), MJESTA_OTPREME, NACINI_PLACANJA and touch-screen groups with their
' article links, each backed by a named database routine. Every method follows the same sequence:
' it creates its own cls_db_DATABASE_API on DB_settings.v_CONNECTION_STRING, clears Command, sets
' SQL, calls InitializeCommand, applies DB_timeout, adds parameters, executes and then disposes
' the API object. Reads fill a fresh DataSet and return its first table, or for touch screens a
' list object that wraps two tables. Inserts return the new key, taken from ExecuteScalar or, for
' NACINI_PLACANJA, from an output parameter, while updates and deletes run ExecuteStoredProcedure.
' The methods share no state beyond the connection string and DB_timeout, and any failure comes
' back to the caller as a new Exception that keeps the original message.
Partial Public Class cls_db_DATABASE

    '
    '   PDV grupa
    '
    Public Function DBase_Get_PDV_GRUPA() As DataTable
        Try
            ' Each call gets its own API object and connection settings, so the methods can be
            ' called in any order and are independent of one another.
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim tmpDS As New DataSet

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Get_GRUPE_PDV"
            MyDB.InitializeCommand()
            ' This must come after InitializeCommand, because Command was set to Nothing just
            ' above and setting the timeout any earlier would dereference Nothing; every method
            ' below keeps the same order.
            MyDB.Command.CommandTimeout = DB_timeout
            ' The table is named list_pdv here, but the method returns Tables(0), so callers get
            ' the first result set the routine produces whatever its name.
            MyDB.FillDataSet(tmpDS, "list_pdv")

            ' Adds a derived text column that exists only in the returned in-memory table; it is
            ' computed for display and nothing in this method sends it back to the database.
            tmpDS.Tables(0).Columns.Add("gpdv_type_text", Type.GetType("System.String"))
            For Each row As DataRow In tmpDS.Tables(0).Rows
                ' Each row's gpdv_type passes through four steps: the DB-to-app integer converter,
                ' CInt, Get_TIP_POREZA_NAME_BY_ID and the app-to-DB text converter. For example, a
                ' row whose gpdv_type is 2 gets whatever name that lookup returns for ID 2.
                row("gpdv_type_text") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(Module8_MER.Get_TIP_POREZA_NAME_BY_ID(CInt(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(row("gpdv_type")))))
            Next

            '
            '   Free memory
            '     
            MyDB.Dispose()
            ' A DataSet holds its data disconnected, so the returned table stays usable after MyDB
            ' has been disposed.
            Return tmpDS.Tables(0)
        Catch ex As Exception
            ' Callers receive a plain Exception carrying the original message and the original's
            ' InnerException, not the caught exception object or its specific type. A caller
            ' therefore cannot catch a database-specific exception type from these methods, and
            ' every Catch in this class behaves the same way.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Inserts a PDV group, writes the new key into inObj.ID and returns that same object rather
    ''' than a new one.
    ''' </summary>
    Public Function DBase_Insert_PDV_GRUPA(ByVal inObj As cls_osn_GRUPA_PDV_Item) As cls_osn_GRUPA_PDV_Item
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Insert_GRUPE_PDV"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            ' Text values pass through the app-to-DB text converter; 20 and 150 are the declared
            ' NVarChar lengths for the name and the tax-obligation text.
            MyDB.AddParameter("@gpdv_name", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            ' Postotak is handed over as it is, without the converter that the other fields go
            ' through.
            MyDB.AddParameter("@gpdv_postotak", SqlDbType.Decimal, 12, inObj.Postotak)
            MyDB.AddParameter("@gpdv_type", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Tip_Poreza_Int))
            MyDB.AddParameter("@gpdv_text_porezne_obveze", SqlDbType.NVarChar, 150, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tekst_Porezne_Obveze))

            ' ExecuteScalar yields the first column of the first row the routine returns, and that
            ' value is taken as the new primary key and assigned to ID by implicit conversion.
            inObj.ID = MyDB.ExecuteScalar()

            '
            '   Free memory
            '     
            MyDB.Dispose()
            Return inObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Update_PDV_GRUPA(ByVal inObj As cls_osn_GRUPA_PDV_Item) As cls_osn_GRUPA_PDV_Item
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim RetValue As Integer

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Update_GRUPE_PDV"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            MyDB.AddParameter("@gpdv_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            MyDB.AddParameter("@gpdv_name", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            MyDB.AddParameter("@gpdv_postotak", SqlDbType.Decimal, 12, inObj.Postotak)
            MyDB.AddParameter("@gpdv_type", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Tip_Poreza_Int))
            MyDB.AddParameter("@gpdv_text_porezne_obveze", SqlDbType.NVarChar, 150, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Tekst_Porezne_Obveze))

            RetValue = MyDB.ExecuteStoredProcedure()

            '
            '   Free memory
            '     
            MyDB.Dispose()

            Return inObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes by primary key alone and returns nothing, so the caller learns of a failure only
    ''' through the rewrapped exception.
    ''' </summary>
    Public Sub DBase_Delete_PDV_GRUPA(in_ID As Integer)
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Delete_GRUPE_PDV"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout
            MyDB.AddParameter("@gpdv_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_ID))
            MyDB.ExecuteStoredProcedure()

            '
            '   Free memory
            '     
            MyDB.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    '
    '   GRUPA artikala
    '
    Public Function DBase_Get_GRUPA_ARTIKALA() As DataTable
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim tmpDS As New DataSet

            '
            '   Komande
            '
            MyDB.Command = Nothing
            ' Reads every article group with no parameters, so any filtering or ordering is left
            ' to the routine itself.
            MyDB.SQL = "Osnovno_Get_GRUPE_ARTIKALA"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout
            MyDB.FillDataSet(tmpDS, "grupa_artikala")

            '
            '   Free memory
            '     
            MyDB.Dispose()
            Return tmpDS.Tables(0)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Insert_GRUPA_ARTIKALA(ByVal name As String, ShowIndex As Integer) As Integer
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim RetValue As Integer
            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Insert_GRUPE_ARTIKALA"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            MyDB.AddParameter("@ga_name", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(name))
            MyDB.AddParameter("@ga_order_index", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ShowIndex))
            RetValue = MyDB.ExecuteScalar()

            '
            '   Free memory
            '     
            MyDB.Dispose()
            Return RetValue
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Unlike the PDV update, this one returns whatever ExecuteStoredProcedure reports instead of
    ''' an item object.
    ''' </summary>
    Public Function DBase_Update_GRUPA_ARTIKALA(ByVal ID As Integer, ByVal name As String, ShowIndex As Integer) As Integer
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim RetValue As Integer

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Update_GRUPE_ARTIKALA"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            ' The row to change is chosen by @ga_id_pk; the name and order index replace the
            ' stored values for that key.
            MyDB.AddParameter("@ga_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ID))
            MyDB.AddParameter("@ga_name", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(name))
            MyDB.AddParameter("@ga_order_index", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ShowIndex))

            RetValue = MyDB.ExecuteStoredProcedure()

            '
            '   Free memory
            '     
            MyDB.Dispose()

            Return RetValue
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes an article group by its key; the same NVarChar and Int conventions as the insert
    ''' apply.
    ''' </summary>
    Public Sub DBase_Delete_GRUPA_ARTIKALA(in_ID As Integer)
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Delete_GRUPE_ARTIKALA"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout
            MyDB.AddParameter("@ga_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_ID))
            MyDB.ExecuteStoredProcedure()

            '
            '   Free memory
            '     
            MyDB.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    '
    '   MJESTA OTPREME
    '
    Public Function DBase_Get_MJESTA_OTPREME() As DataTable
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim tmpDS As New DataSet

            '
            '   Komande
            '
            MyDB.Command = Nothing
            ' Reads all MJESTA_OTPREME rows without a filter and returns the first table filled.
            MyDB.SQL = "Osnovno_Get_MJESTA_OTPREME"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout
            MyDB.FillDataSet(tmpDS, "mjesta_otpreme")

            '
            '   Free memory
            '     
            MyDB.Dispose()
            Return tmpDS.Tables(0)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the new key from ExecuteScalar; oznaka and note are both declared as NVarChar of
    ''' length 20.
    ''' </summary>
    Public Function DBase_Insert_MJESTA_OTPREME(ByVal oznaka As String, ByVal note As String) As Integer
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim RetValue As Integer
            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Insert_MJESTA_OTPREME"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            MyDB.AddParameter("@mo_oznaka", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(oznaka))
            MyDB.AddParameter("@mo_note", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(note))
            RetValue = MyDB.ExecuteScalar()

            '
            '   Free memory
            '     
            MyDB.Dispose()
            Return RetValue
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Update_MJESTA_OTPREME(ByVal ID As Integer, ByVal oznaka As String, ByVal note As String) As Integer
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim RetValue As Integer

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Update_MJESTA_OTPREME"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            MyDB.AddParameter("@mo_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ID))
            MyDB.AddParameter("@mo_oznaka", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(oznaka))
            MyDB.AddParameter("@mo_note", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(note))

            RetValue = MyDB.ExecuteStoredProcedure()

            '
            '   Free memory
            '     
            MyDB.Dispose()

            Return RetValue
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Removes one MJESTA_OTPREME row by key and returns nothing.
    ''' </summary>
    Public Sub DBase_Delete_MJESTA_OTPREME(in_ID As Integer)
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Delete_MJESTA_OTPREME"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout
            MyDB.AddParameter("@mo_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_ID))
            MyDB.ExecuteStoredProcedure()

            '
            '   Free memory
            '     
            MyDB.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    '
    '   NACINI PLACANJA - GRUPA - VRSTA 
    '
    Public Function DBase_Get_NACINI_PLACANJA(ByVal is_active As Integer) As DataTable
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim tmpDS As New DataSet

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Get_NACINI_PLACANJA"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout
            ' A value of -1 means no filter: @np_active is left out and the routine's own default
            ' applies. Any other value is sent as a bit, so 0 becomes false and any non-zero
            ' value, such as 1 or 5, becomes true.
            If is_active <> -1 Then
                MyDB.AddParameter("@np_active", SqlDbType.Bit, 1, is_active)
            End If
            MyDB.FillDataSet(tmpDS, "nacini_placanja")

            '
            '   Free memory
            '     
            MyDB.Dispose()
            Return tmpDS.Tables(0)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Insert_NACINI_PLACANJA(ByVal inObj As cls_osn_VRSTA_PLACANJA_Item) As cls_osn_VRSTA_PLACANJA_Item
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim tmpDS As New DataSet

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Insert_NACINI_PLACANJA"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            ' It starts as DBNull, so if the routine never assigns @RetVal, the value stays DBNull
            ' and the check below turns it into -1.
            MyDB.AddParameter_Output("@RetVal", SqlDbType.Int, 12, DBNull.Value)
            MyDB.AddParameter("@np_name", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            MyDB.AddParameter("@np_category_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Kategorija_ID))
            MyDB.AddParameter("@np_kar_provizija", SqlDbType.Decimal, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Provizija))
            MyDB.AddParameter("@np_sort", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.SortIndex))
            MyDB.AddParameter("@np_index", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Index))
            MyDB.AddParameter("@np_active", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(inObj.Is_Active))

            ' Output parameter values are only filled in once execution has finished, which is why
            ' @RetVal is read after this call and not before it.
            MyDB.FillDataSet(tmpDS, "NpInfo")

            With inObj
                ' DBNull becomes ID -1, so callers test for -1 rather than handling DBNull. For
                ' example, a @RetVal of 17 gives ID 17, and no value gives ID -1.
                If MyDB.Command.Parameters("@RetVal").Value IsNot DBNull.Value Then
                    .ID = CInt(MyDB.Command.Parameters("@RetVal").Value)
                Else
                    .ID = -1
                End If
            End With
            '
            '   Free memory
            '     
            MyDB.Dispose()
            Return inObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Update_NACINI_PLACANJA(ByVal inObj As cls_osn_VRSTA_PLACANJA_Item) As cls_osn_VRSTA_PLACANJA_Item
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim tmpDS As New DataSet

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Update_NACINI_PLACANJA"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            MyDB.AddParameter("@np_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            MyDB.AddParameter("@np_name", SqlDbType.NVarChar, 20, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            MyDB.AddParameter("@np_category_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Kategorija_ID))
            ' Here Provizija is passed as it is, with Decimal as its declared type.
            MyDB.AddParameter("@np_kar_provizija", SqlDbType.Decimal, 12, inObj.Provizija)
            MyDB.AddParameter("@np_sort", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.SortIndex))
            MyDB.AddParameter("@np_index", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Index))
            MyDB.AddParameter("@np_active", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(inObj.Is_Active))

            MyDB.FillDataSet(tmpDS, "NpInfo")

            '
            '   Free memory
            '     
            MyDB.Dispose()
            Return inObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Deletes one payment method by key and returns nothing.
    ''' </summary>
    Public Sub DBase_Delete_NACINI_PLACANJA(in_ID As Integer)
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Delete_NACINI_PLACANJA"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout
            MyDB.AddParameter("@np_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_ID))
            MyDB.ExecuteStoredProcedure()

            '
            '   Free memory
            '     
            MyDB.Dispose()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    '
    '   Touch screen
    '
    Public Function DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(ByVal ar_is_active As Boolean) As cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim tmpDS As New DataSet

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Get_GRUPE_TOUCH_SCREEN_ARTIKLI"
            MyDB.InitializeCommand()
            ' Passing True adds @ar_is_active set to true. Passing False sends no parameter at all
            ' and leaves the routine's default in place, so False does not request inactive rows
            ' only.
            If ar_is_active Then MyDB.AddParameter("@ar_is_active", SqlDbType.Bit, 1, True)
            MyDB.Command.CommandTimeout = DB_timeout
            ' A single call must yield two result sets in order, first the groups and then the
            ' articles, because both tables are read below.
            MyDB.FillDataSet(tmpDS, "list_touch_grupe")

            '
            '   Free memory
            '     
            MyDB.Dispose()

            '
            '   Create
            '
            Dim RetList As New cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List
            ' Tables(0) becomes the groups table and Tables(1) the articles table; if the routine
            ' returns fewer than two result sets, Tables(1) throws and the Catch rewraps the
            ' error.
            RetList.DTable_TOUCHSCREEN_GRUPE = tmpDS.Tables(0)
            RetList.DTable_ARTIKLI = tmpDS.Tables(1)

            Return RetList
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the new touch-screen group key taken from ExecuteScalar; the caller must store it in
    ''' the item's ID before that item is used for updates or article links.
    ''' </summary>
    Public Function DBase_Insert_TOUCH_SCREEN_GRUPA(ByVal inObj As cls_osn_GRUPA_TOUCH_SCREEN_Item) As Integer
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim RetValue As Integer
            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Insert_GRUPE_TOUCH_SCREEN"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            MyDB.AddParameter("@gt_name", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            ' ShowIndex goes in without a converter, and Aktivna is sent as a bit; the group name
            ' may be up to 30 characters, longer than in the other groups.
            MyDB.AddParameter("@gt_order_index", SqlDbType.Int, 10, inObj.ShowIndex)
            MyDB.AddParameter("@gt_color_index", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ColorIndex))
            MyDB.AddParameter("@gt_active", SqlDbType.Bit, 1, inObj.Aktivna)

            RetValue = MyDB.ExecuteScalar()

            '
            '   Free memory
            '     
            MyDB.Dispose()
            Return RetValue
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Update_TOUCH_SCREEN_GRUPA(ByVal inObj As cls_osn_GRUPA_TOUCH_SCREEN_Item) As Integer
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim RetValue As Integer

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Update_GRUPE_TOUCH_SCREEN"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            MyDB.AddParameter("@gt_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            MyDB.AddParameter("@gt_name", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(inObj.Naziv))
            MyDB.AddParameter("@gt_order_index", SqlDbType.Int, 10, inObj.ShowIndex)
            MyDB.AddParameter("@gt_color_index", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ColorIndex))
            MyDB.AddParameter("@gt_active", SqlDbType.Bit, 1, inObj.Aktivna)

            RetValue = MyDB.ExecuteStoredProcedure()

            '
            '   Free memory
            '     
            MyDB.Dispose()

            Return RetValue
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The method takes the whole item, but only its ID is sent; the other fields have no effect on
    ''' the call.
    ''' </summary>
    Public Function DBase_Delete_TOUCH_SCREEN_GRUPA(ByVal inObj As cls_osn_GRUPA_TOUCH_SCREEN_Item) As Integer
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim RetValue As Integer


            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Delete_GRUPE_TOUCH_SCREEN"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            MyDB.AddParameter("@gt_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))

            RetValue = MyDB.ExecuteStoredProcedure()

            '
            '   Free memory
            '     
            MyDB.Dispose()

            Return RetValue
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Links an article to a touch-screen group at position artikal_order. Because the group is
    ''' identified by inObj.ID, that ID must already hold a stored key, such as the value
    ''' DBase_Insert_TOUCH_SCREEN_GRUPA returned and the caller assigned.
    ''' </summary>
    Public Function DBase_Insert_TOUCH_SCREEN_GRUPA_ARTIKAL(ByVal inObj As cls_osn_GRUPA_TOUCH_SCREEN_Item, artikal_ID As Integer, artikal_order As Integer) As Integer
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim RetValue As Integer

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Insert_GRUPE_TOUCH_SCREEN_ARTIKAL"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            MyDB.AddParameter("@gt_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            MyDB.AddParameter("@ar_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(artikal_ID))
            ' artikal_order is sent without the integer converter and sets the article's position
            ' inside the group.
            MyDB.AddParameter("@gt_ar_order", SqlDbType.Int, 10, artikal_order)

            RetValue = MyDB.ExecuteStoredProcedure()

            '
            '   Free memory
            '     
            MyDB.Dispose()

            Return RetValue
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The pair of inObj.ID and artikal_ID identifies the one link to remove, and both values are
    ''' sent as foreign keys.
    ''' </summary>
    Public Function DBase_Delete_TOUCH_SCREEN_GRUPA_ARTIKAL(ByVal inObj As cls_osn_GRUPA_TOUCH_SCREEN_Item, artikal_ID As Integer) As Integer
        Try
            Dim MyDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim RetValue As Integer

            '
            '   Komande
            '
            MyDB.Command = Nothing
            MyDB.SQL = "Osnovno_Delete_GRUPE_TOUCH_SCREEN_ARTIKAL"
            MyDB.InitializeCommand()
            MyDB.Command.CommandTimeout = DB_timeout

            MyDB.AddParameter("@gt_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            MyDB.AddParameter("@ar_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(artikal_ID))
            ' Returns whatever ExecuteStoredProcedure reports, matching the other touch-screen
            ' calls.
            RetValue = MyDB.ExecuteStoredProcedure()

            '
            '   Free memory
            '     
            MyDB.Dispose()

            Return RetValue
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
