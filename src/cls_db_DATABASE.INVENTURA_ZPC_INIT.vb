' Wraps the stock-take (inventura) stored procedures and the price-change (ZPC) init procedure,
' mapping their result sets to and from cls_sklad_INVENTURA_Item, cls_sklad_INVENTURA_List and
' cls_sklad_ZPC_Item. Every method follows the same sequence on a fresh cls_db_DATABASE_API: it
' clears Command, sets the procedure name in .SQL, calls InitializeCommand, then sets the timeout,
' adds parameters, executes, reads any outputs and disposes. The item loaders expect two result
' sets. Table 0 holds at most one header row used for the item's fields, and table 1 holds the
' detail rows, which are attached as a table plus its DefaultView before Recalculate_ALL runs.
' Insert and Update send the header fields and that view back as a structured parameter. Any
' exception is rethrown as a new Exception that keeps the original message.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Data.SqlTypes
Partial Public Class cls_db_DATABASE

#Region "CLASS INVENTURA SKLADISTE ================================================================================================================================================================================"
    Public Function DBase_Skladiste_Get_INVENTURA_INIT() As cls_sklad_INVENTURA_Item
        Try
            Dim InventuraItem As New cls_sklad_INVENTURA_Item
            Dim ds As New DataSet
            Dim retVal As Integer

            'GET INIT DATA
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            With DBObj
                ' Command is reset before InitializeCommand builds it from .SQL. The timeout can
                ' only be set after that call, because .Command is Nothing until then.
                .Command = Nothing
                .SQL = "Skladiste_Get_INIT_INVENTURA"
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout

                ' @RetVal is declared as output and read only after FillDataSet has run the
                ' procedure, so its value is not available before the fill.
                .AddParameter_Output("@RetVal", SqlDbType.Int, 12, DBNull.Value)
                .FillDataSet(ds, "inventura_info")
                ' A DBNull output becomes -1. For example, a procedure that never assigns @RetVal
                ' makes a new item's Broj -1.
                If Not .Command.Parameters("@RetVal").Value Is DBNull.Value Then
                    retVal = .Command.Parameters("@RetVal").Value
                Else
                    retVal = -1
                End If

                ' Only the first header row is read, so any extra rows in table 0 are ignored.
                If ds.Tables(0).Rows.Count <> 0 Then
                    ' Each column goes through a mod_convert_data_DB_To_APP helper rather than a
                    ' direct cast, so database values are turned into the item's application types
                    ' in one place.
                    InventuraItem.ID = mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0)("iz_id_pk"))

                    InventuraItem.Broj = mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0)("iz_broj"))

                    InventuraItem.Nadnevak = mod_convert_data_DB_To_APP_Get_DATE(ds.Tables(0).Rows(0)("iz_datetime"))
                    InventuraItem.Napomena = mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0)("iz_napomena"))

                    'RAZLIKE U KNJIZI SKLADIŠTA
                    InventuraItem.Count_Razlika_Nabava_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_tot_pros_nab_vpc"))

                    ' The plain iz_vpc, iz_pdv and iz_mpc columns fill the Razlika base, PDV and
                    ' total in that order. The iz_zat_ columns further down fill the matching
                    ' Zateceno fields.
                    InventuraItem.Count_Razlika_Zaduzenje_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_vpc"))
                    InventuraItem.Count_Razlika_Zaduzenje_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_pdv"))
                    InventuraItem.Count_Razlika_Zaduzenje_UKUPNO = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_mpc"))

                    InventuraItem.Count_Razlika_Count_POVRATNA_NAKNADA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_tot_pov_naknada"))


                    'ZATECENO U SKLADISTU
                    InventuraItem.Count_Zateceno_Nabava_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_zat_tot_pros_nab_vpc"))

                    InventuraItem.Count_Zateceno_Zaduzenje_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_zat_vpc"))
                    InventuraItem.Count_Zateceno_Zaduzenje_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_zat_pdv"))
                    InventuraItem.Count_Zateceno_Zaduzenje_UKUPNO = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_zat_mpc"))

                    InventuraItem.Count_Zateceno_POVRATNA_NAKNADA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_zat_pov_naknada"))
                Else
                    ' ID -1 marks an item with no stored record yet; Insert later replaces it with
                    ' the @RetVal_ID output. Broj takes retVal, so if the procedure sets @RetVal
                    ' to 15, the new item has ID -1 and Broj 15.
                    InventuraItem.ID = -1
                    InventuraItem.Broj = retVal
                    ' The empty init uses DateTime.MinValue as its date, unlike the ZPC init
                    ' below, which uses Now.
                    InventuraItem.Nadnevak = DateTime.MinValue
                    InventuraItem.Napomena = ""

                    'RAZLIKE U KNJIZI SKLADIŠTA
                    InventuraItem.Count_Razlika_Nabava_OSNOVICA = 0

                    InventuraItem.Count_Razlika_Zaduzenje_OSNOVICA = 0
                    InventuraItem.Count_Razlika_Zaduzenje_PDV = 0
                    InventuraItem.Count_Razlika_Zaduzenje_UKUPNO = 0

                    InventuraItem.Count_Razlika_Count_POVRATNA_NAKNADA = 0

                    'ZATECENO U SKLADISTU
                    InventuraItem.Count_Zateceno_Nabava_OSNOVICA = 0

                    InventuraItem.Count_Zateceno_POVRATNA_NAKNADA = 0

                    InventuraItem.Count_Zateceno_Zaduzenje_OSNOVICA = 0
                    InventuraItem.Count_Zateceno_Zaduzenje_PDV = 0
                    InventuraItem.Count_Zateceno_Zaduzenje_UKUPNO = 0
                End If

                ' Tables(1) is read on both branches, so the procedure must return a second result
                ' set even when the header table is empty. Otherwise this line throws.
                InventuraItem.Result_DTable = ds.Tables(1)
                ' Insert and Update pass this view, not the table, to
                ' mod_get_datatable_DB_INVENTURA when saving the rows.
                InventuraItem.Result_DView = InventuraItem.Result_DTable.DefaultView

                ' Recalculate_ALL is called only after both the header fields and the row view are
                ' set, so it sees the loaded rows.
                InventuraItem.Recalculate_ALL()

                .Dispose()

            End With

            Return InventuraItem

        Catch ex As Exception
            ' The new exception receives ex.InnerException rather than ex itself. The caller
            ' therefore sees the original message, but not the original exception's type or stack
            ' trace.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Skladiste_Set_INVENTURA_WRITE_MODE(ByVal InventuraID As Integer) As Integer
        Try
            Dim RetValID As Integer
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            With DBObj
                .Command = Nothing
                .SQL = "Skladiste_Set_INVENTURA_WRITE_MODE"
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout

                .AddParameter_Output("@RetVal", SqlDbType.Int, 12, DBNull.Value)
                ' The ID is passed as given, without the mod_convert_data_APP_To_DB helper that
                ' the BY_ID and Delete methods apply.
                .AddParameter("@iz_id_pk", SqlDbType.Int, 10, InventuraID)

                .ExecuteStoredProcedure()

                If Not .Command.Parameters("@RetVal").Value Is DBNull.Value Then
                    RetValID = .Command.Parameters("@RetVal").Value
                Else
                    RetValID = -1
                End If

                .Dispose()
            End With

            Return RetValID

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads the stock-take list for a date range through Skladiste_Get_INVENTURA_LIST. When
    ''' v_Is_All is True, the caller's dates are replaced by fixed, very wide bounds so every record
    ''' falls inside the range.
    ''' </summary>
    Public Function DBase_Skladiste_Get_INVENTURA_LIST(ByVal DateStart As Date, ByVal DateEnd As Date, ByVal v_Is_All As Boolean) As cls_sklad_INVENTURA_List
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            Dim ds As New DataSet
            With DBObj
                .Command = Nothing
                .SQL = "Skladiste_Get_INVENTURA_LIST"
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout
                If v_Is_All = True Then
                    ' These bounds stand in for "no filter". The procedure still receives two
                    ' concrete DateTime values and never sees a null.
                    .AddParameter("@day_start", SqlDbType.DateTime, 12, New Date(1900, 1, 1))
                    .AddParameter("@day_end", SqlDbType.DateTime, 12, New Date(2100, 1, 1))
                Else
                    .AddParameter("@day_start", SqlDbType.DateTime, 12, DateStart)
                    .AddParameter("@day_end", SqlDbType.DateTime, 12, DateEnd)
                End If

                .FillDataSet(ds, "inventura_list")

                Dim InventuraList As New cls_sklad_INVENTURA_List
                ' The list stores the caller's DateStart and DateEnd even when IsAll is True. In
                ' that case these fields do not describe the range actually queried, and IsAll has
                ' to be checked as well.
                InventuraList.StartDate = DateStart
                InventuraList.EndDate = DateEnd
                InventuraList.IsAll = v_Is_All
                ' Init_ALL receives the whole DataSet, so building the list from the
                ' "inventura_list" table is left to cls_sklad_INVENTURA_List.
                InventuraList.Init_ALL(ds)

                .Dispose()

                ' The Return sits inside the With block after Dispose, so the database object is
                ' released before the list goes back to the caller.
                Return InventuraList


            End With

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads one stock-take by ID through Skladiste_Get_INVENTURA_BY_ID, using the same column
    ''' mapping as the init loader. There is no output parameter here, so a missing record gives ID
    ''' -1 and Broj -1 with all totals at zero. The rows from the second result set are still
    ''' attached and recalculated.
    ''' </summary>
    Public Function DBase_Skladiste_Get_INVENTURA_BY_ID(ByVal inventuraID As Integer) As cls_sklad_INVENTURA_Item
        Try
            Dim InventuraItem As New cls_sklad_INVENTURA_Item

            Dim ds As New DataSet

            ' The API object is created inline and never stored in a variable, so it can only be
            ' reached, and disposed, inside this With block.
            With New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
                .Command = Nothing
                .SQL = "Skladiste_Get_INVENTURA_BY_ID"
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout
                .AddParameter("@iz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inventuraID))

                .FillDataSet(ds, "inventura_info")

                If ds.Tables(0).Rows.Count <> 0 Then
                    InventuraItem.ID = mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0)("iz_id_pk"))

                    InventuraItem.Broj = mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0)("iz_broj"))

                    InventuraItem.Nadnevak = mod_convert_data_DB_To_APP_Get_DATE(ds.Tables(0).Rows(0)("iz_datetime"))
                    InventuraItem.Napomena = mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0)("iz_napomena"))

                    'RAZLIKE U KNJIZI SKLADIŠTA
                    InventuraItem.Count_Razlika_Nabava_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_tot_pros_nab_vpc"))

                    InventuraItem.Count_Razlika_Zaduzenje_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_vpc"))
                    InventuraItem.Count_Razlika_Zaduzenje_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_pdv"))
                    InventuraItem.Count_Razlika_Zaduzenje_UKUPNO = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_mpc"))

                    InventuraItem.Count_Razlika_Count_POVRATNA_NAKNADA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_tot_pov_naknada"))

                    'ZATECENO U SKLADISTU
                    InventuraItem.Count_Zateceno_Nabava_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_zat_tot_pros_nab_vpc"))

                    InventuraItem.Count_Zateceno_Zaduzenje_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_zat_vpc"))
                    InventuraItem.Count_Zateceno_Zaduzenje_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_zat_pdv"))
                    InventuraItem.Count_Zateceno_Zaduzenje_UKUPNO = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_zat_mpc"))

                    InventuraItem.Count_Zateceno_POVRATNA_NAKNADA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("iz_zat_pov_naknada"))
                Else
                    InventuraItem.ID = -1
                    ' With no @RetVal to fall back on, Broj is set to -1 here. In the init method,
                    ' Broj carries the procedure's next number instead.
                    InventuraItem.Broj = -1
                    InventuraItem.Nadnevak = DateTime.MinValue
                    InventuraItem.Napomena = ""

                    'RAZLIKE U KNJIZI SKLADIŠTA
                    InventuraItem.Count_Razlika_Nabava_OSNOVICA = 0

                    InventuraItem.Count_Razlika_Zaduzenje_OSNOVICA = 0
                    InventuraItem.Count_Razlika_Zaduzenje_PDV = 0
                    InventuraItem.Count_Razlika_Zaduzenje_UKUPNO = 0

                    InventuraItem.Count_Razlika_Count_POVRATNA_NAKNADA = 0

                    'ZATECENO U SKLADISTU
                    InventuraItem.Count_Zateceno_Nabava_OSNOVICA = 0

                    InventuraItem.Count_Zateceno_POVRATNA_NAKNADA = 0

                    InventuraItem.Count_Zateceno_Zaduzenje_OSNOVICA = 0
                    InventuraItem.Count_Zateceno_Zaduzenje_PDV = 0
                    InventuraItem.Count_Zateceno_Zaduzenje_UKUPNO = 0
                End If

                ' As in the init loader, table 1 is required even when no header row came back.
                InventuraItem.Result_DTable = ds.Tables(1)
                InventuraItem.Result_DView = InventuraItem.Result_DTable.DefaultView

                InventuraItem.Recalculate_ALL()

                .Dispose()
            End With

            Return InventuraItem

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Saves a new stock-take through Skladiste_Insert_INVENTURA_ALL in one call that carries the
    ''' header values and all rows. The IDs the procedure assigns are written onto the caller's own
    ''' InObj, which is then returned, so the passed object is changed as well. For example, outputs
    ''' of 42 and 7 give InObj.ID 42 and Broj 7, and a DBNull output gives -1.
    ''' </summary>
    Public Function DBase_Skladiste_Insert_INVENTURA(ByVal InObj As cls_sklad_INVENTURA_Item) As cls_sklad_INVENTURA_Item
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            With DBObj
                .Command = Nothing
                .SQL = "Skladiste_Insert_INVENTURA_ALL"
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout

                ' Both outputs are declared before the inputs. They are read back by name after
                ' execution, so their position in the list does not affect how they are read.
                .AddParameter_Output("@RetVal_ID", SqlDbType.Int, 12, DBNull.Value)
                .AddParameter_Output("@RetVal_BROJ", SqlDbType.Int, 12, DBNull.Value)

                .AddParameter("@iz_datetime", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.Nadnevak))
                .AddParameter("@iz_napomena", SqlDbType.NVarChar, 100, mod_convert_data_APP_To_DB_Get_TEXT(InObj.Napomena))

                ' The amounts are passed as Decimal parameters of size 12, and no precision or
                ' scale is set here. The procedure's own parameter declarations therefore decide
                ' how values are stored.
                .AddParameter("@iz_tot_pros_nab_vpc", SqlDbType.Decimal, 12, InObj.Count_Razlika_Nabava_OSNOVICA)

                .AddParameter("@iz_vpc", SqlDbType.Decimal, 12, InObj.Count_Razlika_Zaduzenje_OSNOVICA)
                .AddParameter("@iz_pdv", SqlDbType.Decimal, 12, InObj.Count_Razlika_Zaduzenje_PDV)
                .AddParameter("@iz_mpc", SqlDbType.Decimal, 12, InObj.Count_Razlika_Zaduzenje_UKUPNO)
                ' Proknjizeno is sent as a Decimal here, while the ZPC loader reads its own
                ' Proknjizeno column as a Boolean.
                .AddParameter("@iz_proknjizeno", SqlDbType.Decimal, 12, InObj.Proknjizeno)

                .AddParameter("@iz_tot_pov_naknada", SqlDbType.Decimal, 12, InObj.Count_Razlika_Count_POVRATNA_NAKNADA)

                .AddParameter("@iz_zat_tot_pros_nab_vpc", SqlDbType.Decimal, 12, InObj.Count_Zateceno_Nabava_OSNOVICA)

                .AddParameter("@iz_zat_vpc", SqlDbType.Decimal, 12, InObj.Count_Zateceno_Zaduzenje_OSNOVICA)
                .AddParameter("@iz_zat_pdv", SqlDbType.Decimal, 12, InObj.Count_Zateceno_Zaduzenje_PDV)
                .AddParameter("@iz_zat_mpc", SqlDbType.Decimal, 12, InObj.Count_Zateceno_Zaduzenje_UKUPNO)

                .AddParameter("@iz_zat_pov_naknada", SqlDbType.Decimal, 12, InObj.Count_Zateceno_POVRATNA_NAKNADA)
                ' A Structured parameter is a table-valued parameter. The rows are built from
                ' Result_DView by mod_get_datatable_DB_INVENTURA, and that table's columns must
                ' match the table type the procedure declares.
                .AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_INVENTURA(InObj.Result_DView))

                ' The scalar result is discarded. The new ID and number arrive only through the
                ' two output parameters read below.
                .ExecuteScalar()

                If Not .Command.Parameters("@RetVal_ID").Value Is DBNull.Value Then
                    InObj.ID = .Command.Parameters("@RetVal_ID").Value
                Else
                    InObj.ID = -1
                End If

                If Not .Command.Parameters("@RetVal_BROJ").Value Is DBNull.Value Then
                    InObj.Broj = .Command.Parameters("@RetVal_BROJ").Value
                Else
                    InObj.Broj = -1
                End If

                .Dispose()
            End With

            Return InObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Overwrites an existing stock-take, identified by InObj.ID, with the item's current header
    ''' values and rows through Skladiste_Update_INVENTURA_ALL. The parameter set matches Insert
    ''' apart from the ID input and the missing outputs. InObj is not modified, and nothing is
    ''' returned.
    ''' </summary>
    Public Sub DBase_Skladiste_Update_INVENTURA(ByVal InObj As cls_sklad_INVENTURA_Item)
        Try
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            With DBObj
                .Command = Nothing
                .SQL = "Skladiste_Update_INVENTURA_ALL"
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout

                ' InObj.ID must be a stored record's ID. An item still at -1 from the init or
                ' BY_ID loaders has no record for this to target.
                .AddParameter("@iz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.ID))

                .AddParameter("@iz_datetime", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.Nadnevak))
                .AddParameter("@iz_napomena", SqlDbType.NVarChar, 100, mod_convert_data_APP_To_DB_Get_TEXT(InObj.Napomena))

                .AddParameter("@iz_tot_pros_nab_vpc", SqlDbType.Decimal, 12, InObj.Count_Razlika_Nabava_OSNOVICA)

                .AddParameter("@iz_vpc", SqlDbType.Decimal, 12, InObj.Count_Razlika_Zaduzenje_OSNOVICA)
                .AddParameter("@iz_pdv", SqlDbType.Decimal, 12, InObj.Count_Razlika_Zaduzenje_PDV)
                .AddParameter("@iz_mpc", SqlDbType.Decimal, 12, InObj.Count_Razlika_Zaduzenje_UKUPNO)
                .AddParameter("@iz_proknjizeno", SqlDbType.Decimal, 12, InObj.Proknjizeno)

                .AddParameter("@iz_zat_tot_pros_nab_vpc", SqlDbType.Decimal, 12, InObj.Count_Zateceno_Nabava_OSNOVICA)
                .AddParameter("@iz_tot_pov_naknada", SqlDbType.Decimal, 12, InObj.Count_Razlika_Count_POVRATNA_NAKNADA)

                .AddParameter("@iz_zat_vpc", SqlDbType.Decimal, 12, InObj.Count_Zateceno_Zaduzenje_OSNOVICA)
                .AddParameter("@iz_zat_pdv", SqlDbType.Decimal, 12, InObj.Count_Zateceno_Zaduzenje_PDV)
                .AddParameter("@iz_zat_mpc", SqlDbType.Decimal, 12, InObj.Count_Zateceno_Zaduzenje_UKUPNO)

                .AddParameter("@iz_zat_pov_naknada", SqlDbType.Decimal, 12, InObj.Count_Zateceno_POVRATNA_NAKNADA)

                ' The whole row set is sent again through the structured parameter, so the
                ' procedure receives the full current rows rather than only the changes.
                .AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_INVENTURA(InObj.Result_DView))

                ' ExecuteScalar's return value is ignored. Apart from exceptions, this method
                ' gives the caller no feedback.
                .ExecuteScalar()

                .Dispose()

            End With
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a stock-take by ID through Skladiste_Delete_INVENTURA_ALL. Nothing is returned, so
    ''' the caller cannot tell from this method whether a record existed. Errors reach the caller
    ''' only as exceptions.
    ''' </summary>
    Public Sub DBase_Skladiste_Delete_INVENTURA(ByVal inventuraID As Integer)
        Try

            With New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
                .Command = Nothing
                .SQL = "Skladiste_Delete_INVENTURA_ALL"
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout

                ' The ID goes through the same APP-to-DB integer helper that the BY_ID loader
                ' uses.
                .AddParameter("@iz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(inventuraID))

                .ExecuteStoredProcedure()

                .Dispose()
            End With
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "CLASS PROMJENA CIJENE ================================================================================================================================================================================"
    Public Function DBase_Skladiste_Get_ZPC_INIT() As cls_sklad_ZPC_Item
        Try
            Dim ZPC_Item As New cls_sklad_ZPC_Item
            Dim ds As New DataSet
            Dim retVal As Integer

            'GET INIT DATA
            Dim DBObj As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            With DBObj
                .Command = Nothing
                .SQL = "Skladiste_Get_INIT_PROMJENA_CIJENE"
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout

                .AddParameter_Output("@RetVal", SqlDbType.Int, 12, DBNull.Value)
                .FillDataSet(ds, "zpc_info")
                If Not .Command.Parameters("@RetVal").Value Is DBNull.Value Then
                    retVal = .Command.Parameters("@RetVal").Value
                Else
                    retVal = -1
                End If

                ' As with the stock-take init, only the first header row is used.
                If ds.Tables(0).Rows.Count <> 0 Then
                    ZPC_Item.ID = mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0)("pcz_id_pk"))
                    ZPC_Item.Broj = mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0)("pcz_broj"))

                    ZPC_Item.NadnevakVrijeme = mod_convert_data_DB_To_APP_Get_DATE(ds.Tables(0).Rows(0)("pcz_nadnevak"))

                    ' Dokument_ID and Dokument_SysBroj are integers, but Dokument_Broj is read as
                    ' text. The fallback branch below follows the same split.
                    ZPC_Item.Dokument_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0)("pcz_pr_id_fk"))
                    ZPC_Item.Dokument_Broj = mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0)("pr_broj"))
                    ZPC_Item.Dokument_SysBroj = mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0)("pr_sys_broj"))

                    ZPC_Item.Opis = mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0)("pcz_description"))
                    ' Here Proknjizeno comes from the header as a Boolean through the BOOLEAN
                    ' converter.
                    ZPC_Item.Proknjizeno = mod_convert_data_DB_To_APP_Get_BOOLEAN(ds.Tables(0).Rows(0)("pcz_proknjizeno"))

                    ZPC_Item.Count_Zaduzenje_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("pcz_zaduzenje_vpc"))
                    ZPC_Item.Count_Zaduzenje_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("pcz_zaduzenje_pdv"))
                    ZPC_Item.Count_Zaduzenje_UKUPNO = mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0)("pcz_zaduzenje_mpc"))
                Else
                    ' ID -1 marks an item with no stored record. If @RetVal is 8, for instance,
                    ' the blank item starts with Broj 8.
                    ZPC_Item.ID = -1
                    ZPC_Item.Broj = retVal
                    ' The blank price-change item is stamped with the current time, unlike the
                    ' stock-take init, which uses DateTime.MinValue.
                    ZPC_Item.NadnevakVrijeme = Now
                    ZPC_Item.Dokument_ID = -1
                    ' Because Dokument_Broj is text, its placeholder is the string "0", while the
                    ' two integer document fields use -1.
                    ZPC_Item.Dokument_Broj = "0"
                    ZPC_Item.Dokument_SysBroj = -1
                    ZPC_Item.Opis = ""
                    ZPC_Item.Proknjizeno = False

                    ZPC_Item.Count_Zaduzenje_OSNOVICA = 0
                    ZPC_Item.Count_Zaduzenje_PDV = 0
                    ZPC_Item.Count_Zaduzenje_UKUPNO = 0
                End If

                ' As with the stock-take loaders, the second result set must exist even when table
                ' 0 is empty, and Recalculate_ALL runs only after the rows and their view are
                ' attached.
                ZPC_Item.Result_DTable = ds.Tables(1)
                ZPC_Item.Result_DView = ZPC_Item.Result_DTable.DefaultView

                ZPC_Item.Recalculate_ALL()

                .Dispose()

            End With

            Return ZPC_Item

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

End Class
