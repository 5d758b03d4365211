' Reads and writes goods-receipt (PRIMKA) records through stored procedures. Each method opens its
' own cls_db_DATABASE_API on the configured connection string, names a procedure, initializes the
' command, applies the shared DB_timeout, adds parameters, and then fills a DataSet or executes
' the command. The single-item read maps the first result table's row to a cls_sklad_PRIMKA_Item
' with a nested supplier, takes the second table as the item's lines, and compares the lines' sum
' with the stored header totals. Insert and update send the header as scalar parameters and the
' lines as one structured table parameter. Each method catches any failure and rethrows it as a
' new Exception.
Partial Public Class cls_db_DATABASE

#Region "PRIMKA"

#Region "PRIMKA - GET"
    ''' <summary>
    ''' Loads one receipt by key. The result tables are read by position, so the procedure must
    ''' return the header (joined with supplier "do_" and ZPC "pcz_" columns) first and the lines
    ''' second. If no header row comes back, the method still returns an item, with ID -1, rather
    ''' than Nothing.
    ''' </summary>
    Public Function DBase_Skladiste_Get_PRIMKA_BY_ID(primkaID As Integer) As cls_sklad_PRIMKA_Item
        Try

            Dim outPrimka_Item As New cls_sklad_PRIMKA_Item
            Dim DS As New DataSet
            Dim DBase As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '/----------------------------------------------------------------------------------------------------/

            DBase.Command = Nothing
            ' The command is named by procedure name; InitializeCommand must run before Command is
            ' touched, because the timeout and parameters are set on the command it creates.
            DBase.SQL = "Skladiste_Get_PRIMKA_BY_ID"
            DBase.InitializeCommand()
            ' DB_timeout is a shared setting used by every method here, so a change affects all
            ' receipt queries.
            DBase.Command.CommandTimeout = DB_timeout

            ' The app-side integer goes through the conversion helper before it becomes the
            ' parameter value, as every other scalar parameter in this class does.
            DBase.AddParameter("@pr_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(primkaID))
            ' "primka_info" names only the table being filled; the code below still reads
            ' Tables(0) and Tables(1) by index.
            DBase.FillDataSet(DS, "primka_info")

            ' Rows.Count is an Integer used as a Boolean, so any nonzero count enters this branch.
            ' Only row 0 is read, and any extra rows are ignored.
            If DS.Tables(0).Rows.Count Then
                ' Each column goes through a DB_To_APP helper matched to the property's type, so
                ' database nulls become app values instead of DBNull.
                outPrimka_Item.ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("pr_id_pk"))
                outPrimka_Item.RedniBrojUSistemu = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("pr_sys_broj"))
                outPrimka_Item.Broj = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("pr_broj"))
                outPrimka_Item.Status = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(DS.Tables(0).Rows(0)("pr_status"))

                ' A fresh supplier object is built from the joined "do_" columns, so the returned
                ' item never shares a supplier instance with another call.
                outPrimka_Item.Dobavljac = New cls_osn_DOBAVLJAC_Item
                outPrimka_Item.Dobavljac.ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("pr_dobavljac_id_fk"))
                outPrimka_Item.Dobavljac.Naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("do_name"))
                outPrimka_Item.Dobavljac.Adresa = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("do_adresa"))
                outPrimka_Item.Dobavljac.Mjesto = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("do_mjesto"))
                outPrimka_Item.Dobavljac.MB = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("do_maticni_broj"))
                outPrimka_Item.Dobavljac.OIB = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("do_oib"))
                outPrimka_Item.Dobavljac.Tel = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("do_tel"))
                outPrimka_Item.Dobavljac.Fax = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("do_fax"))
                outPrimka_Item.Dobavljac.ZiroRacun = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("do_ziro_racun"))
                outPrimka_Item.Dobavljac.KontaktOsoba = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("do_kontakt_osoba"))
                outPrimka_Item.Dobavljac.KontaktOsoba_Mob = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("do_kontakt_osoba_mob"))
                outPrimka_Item.Dobavljac.Zabiljeska = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("do_biljeska"))

                ' The document date, posting date and due date are read separately; each can
                ' differ from the others.
                outPrimka_Item.Time = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DS.Tables(0).Rows(0)("pr_datum"))
                outPrimka_Item.Time_Knjizenja = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DS.Tables(0).Rows(0)("pr_datum_knjizenja"))
                outPrimka_Item.Time_Dospijece = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DS.Tables(0).Rows(0)("pr_datum_dospijeca"))
                ' These are the stored header amounts. Netto, PDV and Total are compared further
                ' down with the sum of the lines to produce the offsets.
                outPrimka_Item.Iznos_MARZA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("pr_ukupno_marza"))
                outPrimka_Item.Iznos_Netto = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("pr_osnovica"))
                outPrimka_Item.Iznos_PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("pr_pdv"))
                outPrimka_Item.Iznos_Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("pr_ukupno"))
                ' The "zaduzenje" amounts are separate stored totals from the header's own
                ' netto/PDV/total; this method only copies them and does not recompute them.
                outPrimka_Item.Iznos_Zaduzenje_Netto = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("pr_zaduzenje_vpc"))
                outPrimka_Item.Iznos_Zaduzenje_PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("pr_zaduzenje_pdv"))
                outPrimka_Item.Iznos_Zaduzenje_Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("pr_zaduzenje_mpc"))
                outPrimka_Item.Iznos_Zaduzenje_PovNaknada = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("pr_zaduzenje_pov_naknada"))

                outPrimka_Item.Napomena = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("pr_napomena"))
                outPrimka_Item.Proknjizeno = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(DS.Tables(0).Rows(0)("pr_proknjizeno"))
                ' Storno fields link this receipt to a cancelling or cancelled receipt, with that
                ' receipt's system number and document number taken from the joined columns.
                outPrimka_Item.StornoSign = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("pr_storno_sign"))
                outPrimka_Item.Storno_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("pr_storno_id_fk"))
                outPrimka_Item.Storno_pr_sys_broj = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("pr_sys_broj_storno"))
                outPrimka_Item.Storno_pr_broj = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(0).Rows(0)("pr_broj_storno"))
                ' The ZPC key and its number and date come from the joined "pcz_" columns;
                ' DBase_Skladiste_Set_PRIMKA_ZPC writes this key.
                outPrimka_Item.ZPC_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(0).Rows(0)("pr_pcz_id_fk"))
                outPrimka_Item.ZPC_Broj = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(0).Rows(0)("pcz_broj"))
                outPrimka_Item.ZPC_Nadnevak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DS.Tables(0).Rows(0)("pcz_nadnevak"))
            Else

                ' Not found: ID -1 is the value callers can test for. Every other property gets an
                ' empty or zero value, so code reading the item never meets Nothing.
                outPrimka_Item.ID = -1
                outPrimka_Item.RedniBrojUSistemu = 0
                outPrimka_Item.Broj = ""
                outPrimka_Item.Status = False

                outPrimka_Item.Dobavljac = New cls_osn_DOBAVLJAC_Item
                ' The supplier also gets ID -1, matching the -1 used for other missing keys such
                ' as Storno_ID and ZPC_ID below.
                outPrimka_Item.Dobavljac.ID = -1
                outPrimka_Item.Dobavljac.Naziv = ""
                outPrimka_Item.Dobavljac.Adresa = ""
                outPrimka_Item.Dobavljac.Mjesto = ""
                outPrimka_Item.Dobavljac.MB = ""
                outPrimka_Item.Dobavljac.OIB = ""
                outPrimka_Item.Dobavljac.Tel = ""
                outPrimka_Item.Dobavljac.Fax = ""
                outPrimka_Item.Dobavljac.ZiroRacun = ""
                outPrimka_Item.Dobavljac.KontaktOsoba = ""
                outPrimka_Item.Dobavljac.KontaktOsoba_Mob = ""
                outPrimka_Item.Dobavljac.Zabiljeska = ""

                ' Date.MinValue marks an absent date here. RedniBrojUSistemu and ZPC_Broj use 0
                ' instead of -1.
                outPrimka_Item.Time = Date.MinValue
                outPrimka_Item.Time_Knjizenja = Date.MinValue
                outPrimka_Item.Time_Dospijece = Date.MinValue
                outPrimka_Item.Iznos_MARZA = 0.0
                outPrimka_Item.Iznos_Netto = 0.0
                outPrimka_Item.Iznos_PDV = 0.0
                outPrimka_Item.Iznos_Total = 0.0
                outPrimka_Item.Iznos_Zaduzenje_Netto = 0.0
                outPrimka_Item.Iznos_Zaduzenje_PDV = 0.0
                outPrimka_Item.Iznos_Zaduzenje_Total = 0.0
                outPrimka_Item.Iznos_Zaduzenje_PovNaknada = 0.0
                outPrimka_Item.Napomena = ""
                outPrimka_Item.Proknjizeno = False
                outPrimka_Item.StornoSign = ""
                outPrimka_Item.Storno_ID = -1
                outPrimka_Item.Storno_pr_sys_broj = -1
                outPrimka_Item.Storno_pr_broj = ""
                outPrimka_Item.ZPC_ID = -1
                outPrimka_Item.ZPC_Broj = 0
                outPrimka_Item.ZPC_Nadnevak = Date.MinValue
            End If

            ' The second result table is taken whether or not a header row was found, so the lines
            ' table is always present on the item.
            outPrimka_Item.ArtikliList_DTable = DS.Tables(1)

            Dim i As Integer

            ' The computed sums are reset before the loop because they accumulate with +=.
            outPrimka_Item.Iznos_Count_Netto = 0.0
            outPrimka_Item.Iznos_Count_PDV = 0.0
            outPrimka_Item.Iznos_Count_Total = 0.0
            ' With no line rows the loop does not run and the three counts stay 0.0.
            For i = 0 To DS.Tables(1).Rows.Count - 1
                ' Per-line totals come from the ps_tot_* columns and are summed as Doubles.
                outPrimka_Item.Iznos_Count_Netto += mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(1).Rows(i)("ps_tot_osnovica"))
                outPrimka_Item.Iznos_Count_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(1).Rows(i)("ps_tot_pdv"))
                outPrimka_Item.Iznos_Count_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(DS.Tables(1).Rows(i)("ps_tot_ukupno"))
            Next

            outPrimka_Item.Iznos_Offset_Netto = outPrimka_Item.Iznos_Netto - outPrimka_Item.Iznos_Count_Netto
            outPrimka_Item.Iznos_Offset_PDV = outPrimka_Item.Iznos_PDV - outPrimka_Item.Iznos_Count_PDV
            outPrimka_Item.Iznos_Offset_Total = outPrimka_Item.Iznos_Total - outPrimka_Item.Iznos_Count_Total

            ' DefaultView is bound to the same table, so edits through the view change
            ' ArtikliList_DTable. Insert and update build their table parameter from this view.
            outPrimka_Item.ArtikliList_DView = outPrimka_Item.ArtikliList_DTable.DefaultView
            ' Called last, after the lines table, view and totals are all set on the item.
            outPrimka_Item.RekapitulacijaPoreza_RecalculateAll()

            ' Releases the API object, and with it the connection, before the item is returned.
            DBase.Dispose() 'CLOSE CONNECTION
            Return outPrimka_Item

        Catch ex As Exception
            ' Rethrows as a plain Exception that keeps the message; the caught exception's
            ' InnerException, not the caught exception itself, becomes the new inner exception.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns a filtered list of receipts plus two tax-recap tables, wrapped with the query that
    ''' produced them. Filters that are not set are left out of the call entirely rather than sent
    ''' as empty values.
    ''' </summary>
    Public Function DBase_Skladiste_Get_PRIMKE_LIST(ByVal in_QueryObj As cls_sklad_PRIMKA_Query) As cls_sklad_PRIMKA_List
        Try
            Dim DBase As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '/----------------------------------------------------------------------------------------------------/
            Dim DS As New DataSet

            '/------------------------------------------/
            DBase.Command = Nothing
            ' The result tables are assigned by position, so the procedure must return receipts,
            ' then purchase tax recap, then charge tax recap.
            DBase.SQL = "Skladiste_Get_PRIMKE_LIST"
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout
            '/------------------------------------------/
            If in_QueryObj.Is_All Then
                ' Is_All replaces the query's dates with a fixed range from 2000-01-01 to
                ' 2100-01-01; DateStart and DateEnd are ignored in this case.
                DBase.AddParameter("@day_start", SqlDbType.DateTime, 12, New Date(2000, 1, 1))
                DBase.AddParameter("@day_end", SqlDbType.DateTime, 12, New Date(2100, 1, 1))
            Else
                ' Otherwise both bounds come from the query object after conversion; how they are
                ' compared is decided by the procedure.
                DBase.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(in_QueryObj.DateStart))
                DBase.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(in_QueryObj.DateEnd))
            End If
            ' A Dobavljac_ID of -1 means "any supplier", and the parameter is not added at all.
            If in_QueryObj.Dobavljac_ID <> -1 Then
                DBase.AddParameter("@pr_dobavljac_id_fk", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_QueryObj.Dobavljac_ID))
            End If

            ' An empty Broj likewise means no number filter, and no @pr_broj parameter is sent.
            If in_QueryObj.Broj <> "" Then
                DBase.AddParameter("@pr_broj", SqlDbType.NVarChar, 30, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_QueryObj.Broj))
            End If
            ' "primke_list" names only the first table; the other tables are read by index below.
            DBase.FillDataSet(DS, "primke_list")
            ' The query object is kept on the result so the list carries the filters it was built
            ' from.
            Dim outListObj As New cls_sklad_PRIMKA_List
            '/-----FILL OBJECTS-----/
            outListObj.QueryObj = in_QueryObj
            ' The view is set from the table's DefaultView, so filtering it does not copy rows.
            outListObj.PrimkeDTable = DS.Tables(0)
            outListObj.PrimkeDView = outListObj.PrimkeDTable.DefaultView
            ' The two recap tables are taken as returned; Recalculate_TOTAL runs only after every
            ' table is assigned.
            outListObj.RekapPoreza_DTable_NABAVA = DS.Tables(1)
            outListObj.RekapPoreza_DTable_ZADUZENJE = DS.Tables(2)
            '/-----FILL OBJECTS-----/

            outListObj.Recalculate_TOTAL()

            ' The API object is disposed only after all tables have been handed over to the list
            ' object.
            DBase.Dispose()
            Return outListObj

        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Writes the link between a receipt and a ZPC record, using the same key columns that
    ''' DBase_Skladiste_Get_PRIMKA_BY_ID reads back as ZPC_ID.
    ''' </summary>
    Public Sub DBase_Skladiste_Set_PRIMKA_ZPC(primkaID As Integer, ZPC_ID As Integer)
        Try
            Dim DBase As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '/----------------------------------------------------------------------------------------------------/

            DBase.Command = Nothing
            DBase.SQL = "Skladiste_Set_PRIMKA_ZPC"
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout

            DBase.AddParameter("@pr_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(primkaID))
            DBase.AddParameter("@pr_pcz_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(ZPC_ID))
            ' Runs the procedure without reading any result set or return value.
            DBase.ExecuteStoredProcedure()

            DBase.Dispose()
        Catch ex As Exception
            ' Same wrapping as the other methods: the message is kept, and the caught exception's
            ' InnerException becomes the inner exception.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "PRIMKA - SET"

    ''' <summary>
    ''' Inserts a receipt header together with all of its lines in one procedure call, then writes
    ''' the new key onto the same object passed in and returns that object.
    ''' </summary>
    Public Function DBase_Skladiste_Insert_PRIMKA(InObj As cls_sklad_PRIMKA_Item) As cls_sklad_PRIMKA_Item
        Try

            Dim DBase As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            '/----------------------------------------------------------------------------------------------------/
            DBase.Command = Nothing
            ' A single "_ALL" procedure receives both header and lines, so the lines go in the
            ' same call as the header.
            DBase.SQL = "Skladiste_Insert_PRIMKA_ALL"
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout

            ' The output parameter starts as DBNull; the procedure is expected to set it to the
            ' new receipt's key.
            DBase.AddParameter_Output("@RetVal_ID", SqlDbType.Int, 12, DBNull.Value)
            DBase.AddParameter("@pr_sys_broj", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.RedniBrojUSistemu))
            DBase.AddParameter("@pr_broj", SqlDbType.NVarChar, 25, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(InObj.Broj))
            ' Boolean values such as Status and Proknjizeno are passed as they are, without a
            ' conversion helper.
            DBase.AddParameter("@pr_status", SqlDbType.Bit, 1, InObj.Status)
            ' A ZPC_ID of -1, as set by the not-found branch of the loader, is passed through the
            ' conversion helper like any other integer.
            DBase.AddParameter("@pr_pcz_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.ZPC_ID))

            ' The supplier must not be Nothing, because its ID is read directly here.
            DBase.AddParameter("@pr_dobavljac_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Dobavljac.ID))
            DBase.AddParameter("@pr_datum", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(InObj.Time))
            DBase.AddParameter("@pr_datum_knjizenja", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(InObj.Time_Knjizenja))
            DBase.AddParameter("@pr_datum_dospijeca", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(InObj.Time_Dospijece))

            ' The Double amounts are sent as SQL Decimal, so any rounding happens on the database
            ' side.
            DBase.AddParameter("@pr_ukupno_marza", SqlDbType.Decimal, 12, InObj.Iznos_MARZA)
            DBase.AddParameter("@pr_osnovica", SqlDbType.Decimal, 12, InObj.Iznos_Netto)
            DBase.AddParameter("@pr_PDV", SqlDbType.Decimal, 12, InObj.Iznos_PDV)
            DBase.AddParameter("@pr_ukupno", SqlDbType.Decimal, 12, InObj.Iznos_Total)
            ' Note text is sent with size 50; Broj and StornoSign use 25.
            DBase.AddParameter("@pr_napomena", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(InObj.Napomena))

            DBase.AddParameter("@pr_storno_id_fk", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Storno_ID))
            DBase.AddParameter("@pr_storno_sign", SqlDbType.NVarChar, 25, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(InObj.StornoSign))

            DBase.AddParameter("@pr_proknjizeno", SqlDbType.Bit, 25, InObj.Proknjizeno)

            ' The four "zaduzenje" amounts are sent exactly as they are held on the item; this
            ' method does not recompute them.
            DBase.AddParameter("@pr_zaduzenje_vpc", SqlDbType.Decimal, 12, InObj.Iznos_Zaduzenje_Netto)
            DBase.AddParameter("@pr_zaduzenje_pdv", SqlDbType.Decimal, 12, InObj.Iznos_Zaduzenje_PDV)
            DBase.AddParameter("@pr_zaduzenje_mpc", SqlDbType.Decimal, 12, InObj.Iznos_Zaduzenje_Total)
            DBase.AddParameter("@pr_zaduzenje_pov_naknada", SqlDbType.Decimal, 12, InObj.Iznos_Zaduzenje_PovNaknada)

            ''https://www.mssqltips.com/sqlservertip/2966/passing-a-datatable-as-a-table-valued-parameter-to-a-sql-server-stored-procedure/
            DBase.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_PRIMKA(InObj.ArtikliList_DView))

            ' The scalar result is assigned first but is then always replaced: by the output
            ' parameter when it is not DBNull, and otherwise by -1.
            InObj.ID = DBase.ExecuteScalar()
            ' After execution the output value is read from the command's parameter collection; a
            ' DBNull result means no key came back.
            If DBase.Command.Parameters("@RetVal_ID").Value IsNot DBNull.Value Then
                InObj.ID = DBase.Command.Parameters("@RetVal_ID").Value
            Else
                InObj.ID = -1
            End If

            DBase.Dispose()
            ' Returns the caller's own object with ID updated; no new item is created.
            Return InObj

        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Updates an existing receipt and its lines in one procedure call, keyed by InObj.ID. It sends
    ''' the same fields as the insert, without an output parameter.
    ''' </summary>
    Public Sub DBase_Skladiste_Update_PRIMKA(InObj As cls_sklad_PRIMKA_Item)
        Try

            Dim DBase As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            DBase.Command = Nothing
            DBase.SQL = "Skladiste_Update_PRIMKA_ALL"
            DBase.InitializeCommand()
            DBase.Command.CommandTimeout = DB_timeout

            ' InObj.ID picks the row; an ID of -1 from a not-found load would be sent unchanged.
            DBase.AddParameter("@pr_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.ID))
            DBase.AddParameter("@pr_sys_broj", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.RedniBrojUSistemu))
            DBase.AddParameter("@pr_broj", SqlDbType.NVarChar, 25, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(InObj.Broj))
            DBase.AddParameter("@pr_status", SqlDbType.Bit, 1, InObj.Status)
            DBase.AddParameter("@pr_pcz_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.ZPC_ID))
            ' As in the insert, Dobavljac must be set, because its ID is read directly.
            DBase.AddParameter("@pr_dobavljac_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Dobavljac.ID))
            DBase.AddParameter("@pr_datum", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(InObj.Time))
            DBase.AddParameter("@pr_datum_knjizenja", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(InObj.Time_Knjizenja))
            DBase.AddParameter("@pr_datum_dospijeca", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(InObj.Time_Dospijece))

            DBase.AddParameter("@pr_ukupno_marza", SqlDbType.Decimal, 12, InObj.Iznos_MARZA)
            DBase.AddParameter("@pr_osnovica", SqlDbType.Decimal, 12, InObj.Iznos_Netto)
            DBase.AddParameter("@pr_PDV", SqlDbType.Decimal, 12, InObj.Iznos_PDV)
            DBase.AddParameter("@pr_ukupno", SqlDbType.Decimal, 12, InObj.Iznos_Total)
            DBase.AddParameter("@pr_napomena", SqlDbType.NVarChar, 50, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(InObj.Napomena))

            DBase.AddParameter("@pr_storno_id_fk", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Storno_ID))
            DBase.AddParameter("@pr_storno_sign", SqlDbType.NVarChar, 25, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(InObj.StornoSign))

            ' Proknjizeno is sent on every update, so the stored posted flag always follows the
            ' object's current value.
            DBase.AddParameter("@pr_proknjizeno", SqlDbType.Bit, 25, InObj.Proknjizeno)

            DBase.AddParameter("@pr_zaduzenje_vpc", SqlDbType.Decimal, 12, InObj.Iznos_Zaduzenje_Netto)
            DBase.AddParameter("@pr_zaduzenje_pdv", SqlDbType.Decimal, 12, InObj.Iznos_Zaduzenje_PDV)
            DBase.AddParameter("@pr_zaduzenje_mpc", SqlDbType.Decimal, 12, InObj.Iznos_Zaduzenje_Total)
            DBase.AddParameter("@pr_zaduzenje_pov_naknada", SqlDbType.Decimal, 12, InObj.Iznos_Zaduzenje_PovNaknada)
            ''https://www.mssqltips.com/sqlservertip/2966/passing-a-datatable-as-a-table-valued-parameter-to-a-sql-server-stored-procedure/
            DBase.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_PRIMKA(InObj.ArtikliList_DView))

            ' The scalar result is discarded, and InObj is not changed by this method.
            DBase.ExecuteScalar()
            DBase.Dispose()
        Catch ex As Exception
            ' Failures surface to the caller as a new Exception with the original message.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#End Region

End Class
