' Moves price-change documents and warehouse opening-balance rows between the application objects
' and SQL Server stored procedures. Each method builds its own cls_db_DATABASE_API from the
' configured connection string and names a procedure in SQL. It calls InitializeCommand before it
' touches Command or adds parameters, then executes the procedure and disposes the API object. The
' price-change reader expects the header in the first result table and the items in the second.
' Writes send the item rows as one table-valued parameter built from a DataView. Failures are
' rethrown as a new Exception that keeps only the original message and inner exception.
Imports System.Data.SqlClient

Partial Public Class cls_db_DATABASE

#Region "SKLADISTE - UPRAVLJANJE sa PROMJENOM CIJENA"

#Region "ZIP DOKUMENT - PROMJENA CIJENE"

    Public Function DBase_Skladiste_Set_ZPC_WRITE_MODE(ByVal PrimkaID As Integer) As Integer
        Try
            Dim db_api As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            ' Command is cleared so that InitializeCommand builds it for the procedure named in
            ' SQL. The timeout and parameters can only be set after that call.
            db_api.Command = Nothing
            db_api.SQL = "Skladiste_Set_PROMJENA_CIJENE_WRITE_MODE"
            db_api.InitializeCommand()
            db_api.Command.CommandTimeout = Me.DB_timeout
            ' The output is seeded with DBNull so that an output the procedure never sets can
            ' still be detected after execution.
            db_api.AddParameter_Output("@RetVal", SqlDbType.Int, 12, DBNull.Value)
            db_api.AddParameter("@pcz_id_pk", SqlDbType.Int, 10, PrimkaID)
            db_api.ExecuteStoredProcedure()
            Dim RetValue As Integer
            ' Checking for DBNull first maps a missing value to -1, where CInt would otherwise
            ' throw on DBNull.
            If db_api.Command.Parameters("@RetVal").Value IsNot DBNull.Value Then
                RetValue = CInt(db_api.Command.Parameters("@RetVal").Value)
            Else
                RetValue = -1
            End If
            db_api.Dispose()
            Return RetValue
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Reads one price-change document. Header fields come from the first row of Tables(0), and the
    ''' item grid is Tables(1).
    ''' </summary>
    Public Function DBase_Skladiste_Get_ZPC_BY_ID(ByVal ZPC_ID As Integer) As cls_sklad_ZPC_Item
        Dim db_api As cls_db_DATABASE_API = Nothing
        Try
            Dim ZPCItem As New cls_sklad_ZPC_Item()
            Dim dds As New DataSet()

            db_api = New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            db_api.Command = Nothing
            db_api.SQL = "Skladiste_Get_PROMJENA_CIJENE_BY_ID"
            db_api.InitializeCommand()
            db_api.Command.CommandTimeout = Me.DB_timeout
            db_api.AddParameter("@pcz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(ZPC_ID))
            db_api.FillDataSet(dds, "zpc_info")

            ' Tables(1) is read whether or not a header row exists, so the procedure must always
            ' return the item table as the second result set.
            If (dds.Tables(0).Rows.Count) <> 0 Then
                ZPCItem.ID = mod_convert_data_DB_To_APP_Get_INTEGER(dds.Tables(0).Rows(0)("pcz_id_pk"))
                ZPCItem.Broj = mod_convert_data_DB_To_APP_Get_INTEGER(dds.Tables(0).Rows(0)("pcz_broj"))
                ZPCItem.NadnevakVrijeme = mod_convert_data_DB_To_APP_Get_DATE(dds.Tables(0).Rows(0)("pcz_nadnevak"))
                ZPCItem.Opis = mod_convert_data_DB_To_APP_Get_TEXT(dds.Tables(0).Rows(0)("pcz_description"))
                ZPCItem.Dokument_ID = mod_convert_data_DB_To_APP_Get_INTEGER(dds.Tables(0).Rows(0)("pcz_pr_id_fk"))
                ZPCItem.Dokument_Broj = mod_convert_data_DB_To_APP_Get_TEXT(dds.Tables(0).Rows(0)("pr_broj"))
                ZPCItem.Dokument_SysBroj = mod_convert_data_DB_To_APP_Get_INTEGER(dds.Tables(0).Rows(0)("pr_sys_broj"))
                ' Column-to-property mapping: pcz_zaduzenje_vpc goes to OSNOVICA, pdv to PDV and
                ' mpc to UKUPNO. Insert and Update write these properties back to the same three
                ' columns.
                ZPCItem.Count_Zaduzenje_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(dds.Tables(0).Rows(0)("pcz_zaduzenje_vpc"))
                ZPCItem.Count_Zaduzenje_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(dds.Tables(0).Rows(0)("pcz_zaduzenje_pdv"))
                ZPCItem.Count_Zaduzenje_UKUPNO = mod_convert_data_DB_To_APP_Get_DOUBLE(dds.Tables(0).Rows(0)("pcz_zaduzenje_mpc"))

                ZPCItem.Proknjizeno = mod_convert_data_DB_To_APP_Get_BOOLEAN(dds.Tables(0).Rows(0)("pcz_proknjizeno"))
            Else
                ' An unknown ID gives a placeholder item with ID, Dokument_ID and Dokument_SysBroj
                ' at -1 and zero totals. NadnevakVrijeme keeps whatever a new cls_sklad_ZPC_Item
                ' holds.
                ZPCItem.ID = -1
                ZPCItem.Broj = 0
                ZPCItem.Broj = 0
                ZPCItem.Opis = ""
                ZPCItem.Dokument_ID = -1
                ZPCItem.Dokument_Broj = ""
                ZPCItem.Dokument_SysBroj = -1
                ZPCItem.Count_Zaduzenje_OSNOVICA = 0
                ZPCItem.Count_Zaduzenje_PDV = 0
                ZPCItem.Count_Zaduzenje_UKUPNO = 0
                ZPCItem.Proknjizeno = False
            End If

            ' Result_DView is the table's DefaultView, so it exposes the same rows that were
            ' loaded rather than a copy.
            ZPCItem.Result_DTable = dds.Tables(1) 'artikli
            ZPCItem.Result_DView = ZPCItem.Result_DTable.DefaultView

            ' Recalculate_ALL runs only after both Result_DTable and Result_DView are assigned.
            ZPCItem.Recalculate_ALL()

            db_api.Dispose()
            Return ZPCItem
        Catch ex As Exception
            ' db_api is still Nothing if the constructor itself failed, hence the check before
            ' disposing.
            If db_api IsNot Nothing Then db_api.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the price-change documents for a date range, or for every date when v_Is_All is
    ''' True. The DataSet is handed to the list object to unpack.
    ''' </summary>
    Public Function DBase_Skladiste_Get_ZPC_LIST(ByVal DateStart As Date, ByVal DateEnd As Date, ByVal v_Is_All As Boolean) As cls_sklad_ZPC_List
        Try
            Dim db_api As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim dds As New DataSet()
            db_api.Command = Nothing
            db_api.SQL = "Skladiste_Get_PROMJENA_CIJENE_LIST"
            db_api.InitializeCommand()
            db_api.Command.CommandTimeout = Me.DB_timeout

            ' The "all" case replaces the range with 1900-01-01 to 2100-01-01. The list still
            ' stores the caller's DateStart and DateEnd, so IsAll decides which range actually
            ' applied.
            If v_Is_All = True Then
                db_api.AddParameter("@day_start", SqlDbType.DateTime, 12, New DateTime(1900, 1, 1))
                db_api.AddParameter("@day_end", SqlDbType.DateTime, 12, New DateTime(2100, 1, 1))
            Else
                db_api.AddParameter("@day_start", SqlDbType.DateTime, 12, DateStart)
                db_api.AddParameter("@day_end", SqlDbType.DateTime, 12, DateEnd)
            End If

            db_api.FillDataSet(dds, "zpc_list")

            Dim NewList As New cls_sklad_ZPC_List()
            NewList.DateStart = DateStart
            NewList.DateEnd = DateEnd
            NewList.IsAll = v_Is_All

            ' Init_ALL receives the whole DataSet and is called after the range fields are set.
            NewList.Init_ALL(dds)

            db_api.Dispose()
            Return NewList
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Inserts the header and its item rows in a single procedure call. It writes the generated key
    ''' and number back into InObj and returns that same object.
    ''' </summary>
    Public Function DBase_Skladiste_Insert_ZPC(ByVal InObj As cls_sklad_ZPC_Item) As cls_sklad_ZPC_Item
        Dim db_api As cls_db_DATABASE_API = Nothing
        Try
            db_api = New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            db_api.Command = Nothing
            db_api.SQL = "Skladiste_Insert_PROMJENA_CIJENE_ALL"
            db_api.InitializeCommand()
            db_api.Command.CommandTimeout = Me.DB_timeout

            ' The two outputs receive the new record's ID and document number after execution.
            db_api.AddParameter_Output("@RetVal_ID", SqlDbType.Int, 12, DBNull.Value)
            db_api.AddParameter_Output("@RetVal_BROJ", SqlDbType.Int, 12, DBNull.Value)

            'BROJ
            If InObj.Broj <> -1 Then
                ' When Broj is -1, no @pcz_broj parameter is sent at all, and the resulting number
                ' is read back from @RetVal_BROJ.
                db_api.AddParameter("@pcz_broj", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Broj))
            End If

            'Dokument
            db_api.AddParameter("@pcz_pr_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Dokument_ID))

            'Nadnevak
            db_api.AddParameter("@pcz_nadnevak", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.NadnevakVrijeme))
            ' The description parameter is declared as NVarChar with size 50.
            db_api.AddParameter("@pcz_description", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(InObj.Opis))

            ' The Double totals are passed as Decimal parameters. The same three values are sent
            ' again by Update.
            db_api.AddParameter("@pcz_zaduzenje_vpc", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_OSNOVICA)
            db_api.AddParameter("@pcz_zaduzenje_pdv", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_PDV)
            db_api.AddParameter("@pcz_zaduzenje_mpc", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_UKUPNO)

            db_api.AddParameter("@pcz_proknjizeno", SqlDbType.Bit, 1, InObj.Proknjizeno)

            ' The table-valued parameter is built from Result_DView, the view, not directly from
            ' Result_DTable.
            db_api.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_PROMJENA_CIJENE(InObj.Result_DView))

            ' Output parameters are read only after this call has completed.
            db_api.ExecuteScalar()

            ' A null ID or number becomes -1 on InObj, the same convention the readers use for a
            ' missing record.
            If db_api.Command.Parameters("@RetVal_ID").Value IsNot DBNull.Value Then
                InObj.ID = CInt(db_api.Command.Parameters("@RetVal_ID").Value)
            Else
                InObj.ID = -1
            End If

            If db_api.Command.Parameters("@RetVal_BROJ").Value IsNot DBNull.Value Then
                InObj.Broj = CInt(db_api.Command.Parameters("@RetVal_BROJ").Value)
            Else
                InObj.Broj = -1
            End If

            db_api.Dispose()
            Return InObj
        Catch ex As Exception
            If db_api IsNot Nothing Then db_api.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Sub DBase_Skladiste_Update_ZPC(ByVal InObj As cls_sklad_ZPC_Item)
        Dim db_api As cls_db_DATABASE_API = Nothing
        Try
            db_api = New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            db_api.Command = Nothing
            db_api.SQL = "Skladiste_Update_PROMJENA_CIJENE_ALL"
            db_api.InitializeCommand()
            db_api.Command.CommandTimeout = Me.DB_timeout

            db_api.AddParameter("@pcz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.ID))

            db_api.AddParameter("@pcz_broj", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Broj))

            db_api.AddParameter("@pcz_pr_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Dokument_ID))

            'Nadnevak
            db_api.AddParameter("@pcz_nadnevak", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.NadnevakVrijeme))
            db_api.AddParameter("@pcz_description", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(InObj.Opis))

            db_api.AddParameter("@pcz_zaduzenje_vpc", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_OSNOVICA)
            db_api.AddParameter("@pcz_zaduzenje_pdv", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_PDV)
            db_api.AddParameter("@pcz_zaduzenje_mpc", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_UKUPNO)

            db_api.AddParameter("@pcz_proknjizeno", SqlDbType.Bit, 1, InObj.Proknjizeno)

            ' The items are rebuilt from the current Result_DView, so the rows it exposes at call
            ' time are what the procedure receives.
            db_api.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_PROMJENA_CIJENE(InObj.Result_DView))

            db_api.ExecuteScalar()

            db_api.Dispose()
        Catch ex As Exception
            If db_api IsNot Nothing Then db_api.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes one price-change document by ID through a single procedure call, without reading any
    ''' result back.
    ''' </summary>
    Public Sub DBase_Skladiste_Delete_ZPC(ByVal ZPC_ID As Integer)
        Dim db_api As cls_db_DATABASE_API = Nothing
        Try
            db_api = New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            db_api.Command = Nothing
            db_api.SQL = "Skladiste_Delete_PROMJENA_CIJENE_ALL"
            db_api.InitializeCommand()
            db_api.Command.CommandTimeout = Me.DB_timeout

            db_api.AddParameter("@pcz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(ZPC_ID))

            db_api.ExecuteStoredProcedure()

            db_api.Dispose()
        Catch ex As Exception
            If db_api IsNot Nothing Then db_api.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "POCETNO STANJE - ARIKLI SKLADISTE"

    ''' <summary>
    ''' Loads the opening-balance rows from the single result table and sums six money columns into
    ''' the list's totals.
    ''' </summary>
    Public Function DBase_Skladiste_Get_POCETNO_STANJE() As cls_sklad_POCETNO_STANJE_List
        Try
            Dim ItemObj As New cls_sklad_POCETNO_STANJE_List
            Dim dds As New DataSet()

            Dim db_api As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            db_api.Command = Nothing
            db_api.SQL = "Skladiste_Get_POCETNO_STANJE"
            db_api.InitializeCommand()
            db_api.Command.CommandTimeout = Me.DB_timeout
            db_api.FillDataSet(dds, "stanje_info")

            'artikli
            ItemObj.ArtikliDTable = dds.Tables(0)
            ItemObj.ArtikliDView = ItemObj.ArtikliDTable.DefaultView

            ' The totals are reset before the loop, so they reflect only this table. For example,
            ' two rows with ps_zaduzenje_mpc of 10.5 and 4.5 give count_zad_MPC = 15. An empty
            ' table leaves every total at 0.
            ItemObj.count_nabava_VPC = 0
            ItemObj.count_nabava_PDV = 0
            ItemObj.count_zad_VPC = 0
            ItemObj.count_zad_PDV = 0
            ItemObj.count_zad_MPC = 0
            ItemObj.count_zad_POV_NAK = 0
            For i As Integer = 0 To ItemObj.ArtikliDTable.Rows.Count - 1
                ItemObj.count_nabava_VPC += mod_convert_data_DB_To_APP_Get_DOUBLE(ItemObj.ArtikliDTable.Rows(i)("ps_nabava_ukupno_vpc"))
                ItemObj.count_nabava_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(ItemObj.ArtikliDTable.Rows(i)("ps_nabava_ukupno_pdv"))
                ItemObj.count_zad_VPC += mod_convert_data_DB_To_APP_Get_DOUBLE(ItemObj.ArtikliDTable.Rows(i)("ps_zaduzenje_vpc"))
                ItemObj.count_zad_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(ItemObj.ArtikliDTable.Rows(i)("ps_zaduzenje_pdv"))
                ItemObj.count_zad_MPC += mod_convert_data_DB_To_APP_Get_DOUBLE(ItemObj.ArtikliDTable.Rows(i)("ps_zaduzenje_mpc"))
                ItemObj.count_zad_POV_NAK += mod_convert_data_DB_To_APP_Get_DOUBLE(ItemObj.ArtikliDTable.Rows(i)("ps_uk_pov_naknada"))
            Next

            db_api.Dispose()
            Return ItemObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends every opening-balance row through one table-valued parameter in a single call. Nothing
    ''' is read back into InObj.
    ''' </summary>
    Public Sub DBase_Skladiste_Update_POCETNO_STANJE(ByVal InObj As cls_sklad_POCETNO_STANJE_List)
        Dim db_api As cls_db_DATABASE_API = Nothing
        Try
            db_api = New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            db_api.Command = Nothing
            db_api.SQL = "Skladiste_Update_POCETNO_STANJE_ALL"
            db_api.InitializeCommand()
            ' The parameter is built from ArtikliDView, so it reflects the rows visible through
            ' that view when the call is made.
            db_api.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_POCETNO_STANJE(InObj.ArtikliDView))
            db_api.ExecuteScalar()
            db_api.Dispose()
        Catch ex As Exception
            If db_api IsNot Nothing Then db_api.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#End Region

End Class
