' Wraps calls to warehouse stored procedures that delete a receipt, fetch an article's latest
' receipt line, and load, list, insert, update and delete issue documents. Every method follows
' the same sequence: build a cls_db_DATABASE_API on DB_settings.v_CONNECTION_STRING, clear
' Command, set SQL to the procedure name, call InitializeCommand, set the timeout, add parameters,
' then execute or fill a DataSet. The loaders map the first row of table 0 onto an item object and
' attach table 1 as its line items before calling Recalculate_ALL. Insert and update send those
' line items back as one structured parameter built from Result_DView.
Option Explicit On
Option Strict On

Imports System.Data.SqlClient


Partial Public Class cls_db_DATABASE

    ''' <summary>
    ''' Runs Skladiste_Delete_PRIMKA_ALL for one receipt id and reads nothing back, so success is
    ''' signalled only by the absence of an exception.
    ''' </summary>
    Public Sub DBase_Skladiste_Delete_PRIMKA(ByVal primkaID As Integer)
        Dim data_api As cls_db_DATABASE_API
        Try

            data_api = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            ' The timeout below is set on data_api.Command, so it must come after
            ' InitializeCommand; every method here keeps that order.
            data_api.Command = Nothing
            data_api.SQL = "Skladiste_Delete_PRIMKA_ALL"
            data_api.InitializeCommand()
            data_api.Command.CommandTimeout = DB_timeout

            ' Key parameters in the delete, load and update methods pass through
            ' mod_convert_data_APP_To_DB_Get_INTEGER rather than going in raw.
            data_api.AddParameter("@pr_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(primkaID))

            data_api.ExecuteStoredProcedure()

            data_api.Dispose()

        Catch ex As Exception
            ' Any failure is rethrown as a new Exception carrying the caught message and the
            ' caught exception's InnerException, so callers only ever see a plain Exception type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Returns one receipt line for the given article, or Nothing when the procedure returns no
    ''' rows; only row 0 of table 0 is read, so when several rows come back the procedure's own
    ''' ordering decides which one is used.
    ''' </summary>
    Public Function DBase_Skladiste_Get_PRIMKE_STAVKE_ARTIKAL_INFO_ZADNJA(ByVal Artikal_ID As Integer) As cls_sklad_PRIMKA_Stavka
        Dim data_api As cls_db_DATABASE_API
        Dim res_DSet As DataSet
        Dim resOUT As Double

        Try
            data_api = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            res_DSet = New DataSet

            resOUT = 0

            data_api.Command = Nothing
            data_api.SQL = "Skladiste_Get_PRIMKE_STAVKE_ARTIKAL_INFO_ZADNJA"
            data_api.InitializeCommand()
            data_api.Command.CommandTimeout = DB_timeout

            ' Unlike the delete and load methods, the article id is passed without the APP_To_DB
            ' converter.
            data_api.AddParameter("@ps_ar_id_fk", SqlDbType.Int, 12, Artikal_ID)
            data_api.FillDataSet(res_DSet, "res_list")

            Dim ResultPrimkaStavka As cls_sklad_PRIMKA_Stavka = Nothing

            ' When the result set is empty, ResultPrimkaStavka stays Nothing and is returned as
            ' such, so callers must check for Nothing before using it.
            If Not res_DSet.Tables(0).Rows.Count = 0 Then

                ResultPrimkaStavka = New cls_sklad_PRIMKA_Stavka
                ' Each column goes through a DB_To_APP helper and then CType to the property's
                ' type; the column names must match the procedure's result set exactly, or the
                ' indexer throws and the catch rethrows the error.
                ResultPrimkaStavka.ID = CType(mod_convert_data_DB_To_APP_Get_INTEGER(res_DSet.Tables(0).Rows(0)("ps_id_pk")), Integer)
                ResultPrimkaStavka.Primka_ID = CType(mod_convert_data_DB_To_APP_Get_INTEGER(res_DSet.Tables(0).Rows(0)("ps_pr_id_fk")), Integer)
                ResultPrimkaStavka.Nab_Kolicina = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("ps_ar_kolicina")), Double)
                ResultPrimkaStavka.Nab_Zavisni_Trosak = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("ps_ar_zavisni_trosak_vpc")), Double)
                ResultPrimkaStavka.Nab_Osnovna_VPC = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("ps_ar_cijena_vpc_osn")), Double)
                ResultPrimkaStavka.Nab_Rabat = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("ps_ar_rabat")), Double)
                ResultPrimkaStavka.Nab_VPC = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("ps_ar_cijena_vpc")), Double)
                ResultPrimkaStavka.Nab_MPC = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("ps_ar_cijena_mpc")), Double)
                ' The gpdv_* columns show that the row also carries the VAT group's id, name and
                ' percentage alongside the line's own prices.
                ResultPrimkaStavka.Nab_PDV_Grupa_ID = CType(mod_convert_data_DB_To_APP_Get_INTEGER(res_DSet.Tables(0).Rows(0)("gpdv_id_pk")), Integer)
                ResultPrimkaStavka.Nab_PDV_Grupa_Name = CType(mod_convert_data_DB_To_APP_Get_TEXT(res_DSet.Tables(0).Rows(0)("gpdv_name")), String)
                ResultPrimkaStavka.Nab_PDV_Grupa_Postotak = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("gpdv_postotak")), Double)
                ResultPrimkaStavka.Ukupno_OSNOVICA = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("ps_tot_osnovica")), Double)
                ResultPrimkaStavka.Ukupno_PDV = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("ps_tot_pdv")), Double)
                ResultPrimkaStavka.Ukupno_UKUPNO = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("ps_tot_ukupno")), Double)

            End If


            data_api.Dispose()

            Return ResultPrimkaStavka
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Skladiste_Get_IZDATNICA_INIT() As cls_sklad_IZDATNICA_Item
        Dim data_api As cls_db_DATABASE_API
        Dim res_DSet As DataSet
        Dim resOUT As Integer

        Try

            Dim resultIzdatnicaItem As New cls_sklad_IZDATNICA_Item
            res_DSet = New DataSet
            data_api = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)


            data_api.Command = Nothing
            data_api.SQL = "Skladiste_Get_INIT_IZDATNICA"
            data_api.InitializeCommand()
            data_api.Command.CommandTimeout = DB_timeout

            ' The output parameter starts as DBNull and is read back only after FillDataSet has
            ' run the procedure.
            data_api.AddParameter_Output("@RetVal", SqlDbType.Int, 12, System.DBNull.Value)
            data_api.FillDataSet(res_DSet, "izdatnica_info")


            ' A null @RetVal is turned into -1 so the value is always an Integer.
            If Not data_api.Command.Parameters("@RetVal").Value Is System.DBNull.Value Then
                resOUT = CType(data_api.Command.Parameters("@RetVal").Value, Integer)
            Else
                resOUT = -1
            End If


            ' With a header row, the item is loaded from that row; otherwise, in the Else branch,
            ' it becomes a blank unsaved document.
            If Not res_DSet.Tables(0).Rows.Count = 0 Then

                resultIzdatnicaItem.ID = CType(mod_convert_data_DB_To_APP_Get_INTEGER(res_DSet.Tables(0).Rows(0)("iz_id_pk")), Integer)
                resultIzdatnicaItem.Broj = CType(mod_convert_data_DB_To_APP_Get_INTEGER(res_DSet.Tables(0).Rows(0)("iz_broj")), Integer)
                ' A stored number of -1 is replaced by 1; for example, if iz_broj converts to -1,
                ' Broj ends up as 1.
                If resultIzdatnicaItem.Broj = -1 Then
                    resultIzdatnicaItem.Broj = 1
                End If
                resultIzdatnicaItem.Time = mod_convert_data_DB_To_APP_Get_DATE(res_DSet.Tables(0).Rows(0)("iz_datum"))
                resultIzdatnicaItem.MjestoOtpremeID = CType(mod_convert_data_DB_To_APP_Get_INTEGER(res_DSet.Tables(0).Rows(0)("iz_mo_id_fk")), Integer)
                resultIzdatnicaItem.MjestoOtpremeName = mod_convert_data_DB_To_APP_Get_TEXT(res_DSet.Tables(0).Rows(0)("mo_oznaka"))
                resultIzdatnicaItem.Opis = mod_convert_data_DB_To_APP_Get_TEXT(res_DSet.Tables(0).Rows(0)("iz_opis"))
                resultIzdatnicaItem.Napomena = mod_convert_data_DB_To_APP_Get_TEXT(res_DSet.Tables(0).Rows(0)("iz_napomena"))
                resultIzdatnicaItem.Proknjizeno = CType(mod_convert_data_DB_To_APP_Get_BOOLEAN(res_DSet.Tables(0).Rows(0)("iz_proknjizeno")), Boolean)
                resultIzdatnicaItem.Count_Zaduzenje_OSNOVICA = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("iz_vpc")), Double)
                resultIzdatnicaItem.Count_Zaduzenje_PDV = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("iz_pdv")), Double)
                resultIzdatnicaItem.Count_Zaduzenje_UKUPNO = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("iz_mpc")), Double)
                resultIzdatnicaItem.Count_POVRATNA_NAKNADA = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("iz_tot_pov_naknada")), Double)

            Else

                ' ID -1 marks the document as not yet saved, and Broj takes @RetVal; if @RetVal
                ' was null, Broj is therefore -1 here.
                resultIzdatnicaItem.ID = -1
                resultIzdatnicaItem.Broj = resOUT
                resultIzdatnicaItem.Time = Nothing
                resultIzdatnicaItem.MjestoOtpremeID = -1
                resultIzdatnicaItem.MjestoOtpremeName = ""
                resultIzdatnicaItem.Opis = ""
                resultIzdatnicaItem.Napomena = ""
                resultIzdatnicaItem.Proknjizeno = False
                resultIzdatnicaItem.Count_Zaduzenje_OSNOVICA = 0
                resultIzdatnicaItem.Count_Zaduzenje_PDV = 0
                resultIzdatnicaItem.Count_Zaduzenje_UKUPNO = 0
                resultIzdatnicaItem.Count_POVRATNA_NAKNADA = 0

            End If


            ' Table 1 is attached in both branches, so the procedure must always return a second
            ' result set or this line throws; the view is the table's DefaultView, and
            ' Recalculate_ALL runs only after both are set.
            resultIzdatnicaItem.Result_DTable = res_DSet.Tables(1)
            resultIzdatnicaItem.Result_DView = resultIzdatnicaItem.Result_DTable.DefaultView
            resultIzdatnicaItem.Recalculate_ALL()

            data_api.Dispose()


            Return resultIzdatnicaItem

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function DBase_Skladiste_Set_IZDATNICA_WRITE_MODE(ByVal IzdatnicaID As Integer) As Integer
        Dim data_api As cls_db_DATABASE_API
        Dim resOUT As Integer

        Try

            data_api = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            data_api.Command = Nothing
            data_api.SQL = "Skladiste_Set_IZDATNICA_WRITE_MODE"
            data_api.InitializeCommand()
            data_api.Command.CommandTimeout = DB_timeout

            data_api.AddParameter_Output("@RetVal", SqlDbType.Int, 12, System.DBNull.Value)
            data_api.AddParameter("@iz_id_pk", SqlDbType.Int, 10, IzdatnicaID)
            ' The output value is read only after ExecuteStoredProcedure, because SqlClient fills
            ' output parameters once the command has run.
            data_api.ExecuteStoredProcedure()

            If Not data_api.Command.Parameters("@RetVal").Value Is System.DBNull.Value Then
                resOUT = CType(data_api.Command.Parameters("@RetVal").Value, Integer)
            Else
                resOUT = -1
            End If

            data_api.Dispose()

            Return resOUT
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Loads one document with its line items; Proknjizeno is read from the header row.
    ''' </summary>
    Public Function DBase_Skladiste_Get_IZDATNICA_BY_ID(ByVal izdatnicaID As Integer) As cls_sklad_IZDATNICA_Item
        Dim data_api As cls_db_DATABASE_API
        Dim res_DSet As DataSet

        Try

            Dim resultIzdatnicaItem As New cls_sklad_IZDATNICA_Item
            res_DSet = New DataSet

            data_api = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)


            data_api.Command = Nothing
            data_api.SQL = "Skladiste_Get_IZDATNICA_BY_ID"
            data_api.InitializeCommand()
            data_api.Command.CommandTimeout = DB_timeout

            data_api.AddParameter("@iz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(izdatnicaID))
            ' Same two-table shape as the init load: header in table 0 and line items in table 1.
            data_api.FillDataSet(res_DSet, "izdatnica_info")

            ' If no header row is found, the item keeps whatever defaults its constructor sets but
            ' still receives the line table below.
            If Not res_DSet.Tables(0).Rows.Count = 0 Then

                resultIzdatnicaItem.ID = CType(mod_convert_data_DB_To_APP_Get_INTEGER(res_DSet.Tables(0).Rows(0)("iz_id_pk")), Integer)
                ' Broj is read through the text converter and then CType to Integer, so the stored
                ' value must parse as a whole number; unlike the init load, -1 is not replaced
                ' here.
                resultIzdatnicaItem.Broj = CType(mod_convert_data_DB_To_APP_Get_TEXT(res_DSet.Tables(0).Rows(0)("iz_broj")), Integer)
                resultIzdatnicaItem.Time = mod_convert_data_DB_To_APP_Get_DATE(res_DSet.Tables(0).Rows(0)("iz_datum"))
                resultIzdatnicaItem.MjestoOtpremeID = CType(mod_convert_data_DB_To_APP_Get_INTEGER(res_DSet.Tables(0).Rows(0)("iz_mo_id_fk")), Integer)
                resultIzdatnicaItem.MjestoOtpremeName = mod_convert_data_DB_To_APP_Get_TEXT(res_DSet.Tables(0).Rows(0)("mo_oznaka"))
                resultIzdatnicaItem.Opis = mod_convert_data_DB_To_APP_Get_TEXT(res_DSet.Tables(0).Rows(0)("iz_opis"))
                resultIzdatnicaItem.Napomena = mod_convert_data_DB_To_APP_Get_TEXT(res_DSet.Tables(0).Rows(0)("iz_napomena"))
                resultIzdatnicaItem.Proknjizeno = CType(mod_convert_data_DB_To_APP_Get_BOOLEAN(res_DSet.Tables(0).Rows(0)("iz_proknjizeno")), Boolean)
                resultIzdatnicaItem.Count_Zaduzenje_OSNOVICA = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("iz_vpc")), Double)
                resultIzdatnicaItem.Count_Zaduzenje_PDV = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("iz_pdv")), Double)
                resultIzdatnicaItem.Count_Zaduzenje_UKUPNO = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("iz_mpc")), Double)
                resultIzdatnicaItem.Count_POVRATNA_NAKNADA = CType(mod_convert_data_DB_To_APP_Get_DOUBLE(res_DSet.Tables(0).Rows(0)("iz_tot_pov_naknada")), Double)

            End If


            ' As in the init load, the procedure must return a second table or this throws;
            ' Recalculate_ALL runs on the freshly loaded lines.
            resultIzdatnicaItem.Result_DTable = res_DSet.Tables(1)
            resultIzdatnicaItem.Result_DView = resultIzdatnicaItem.Result_DTable.DefaultView
            resultIzdatnicaItem.Recalculate_ALL()

            data_api.Dispose()


            Return resultIzdatnicaItem

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads the list of issue documents whose dates fall in a range; v_Is_All swaps in a fixed
    ''' wide range instead of the caller's dates.
    ''' </summary>
    Public Function DBase_Skladiste_Get_IZDATNICE_LIST(ByVal DateStart As DateTime, ByVal DateEnd As DateTime, ByVal v_Is_All As Boolean) As cls_sklad_IZDATNICA_List
        Dim data_api As cls_db_DATABASE_API
        Dim res_DSet As DataSet

        Try
            data_api = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            res_DSet = New DataSet

            data_api.Command = Nothing
            data_api.SQL = "Skladiste_Get_IZDATNICE_LIST"
            data_api.InitializeCommand()
            data_api.Command.CommandTimeout = DB_timeout
            If v_Is_All = True Then
                ' With v_Is_All set, the query spans 1900-01-01 to 2100-01-01 whatever DateStart
                ' and DateEnd hold, so dates outside that window are still left out.
                data_api.AddParameter("@day_start", SqlDbType.DateTime, 12, New DateTime(1900, 1, 1))
                data_api.AddParameter("@day_end", SqlDbType.DateTime, 12, New DateTime(2100, 1, 1))
            Else
                data_api.AddParameter("@day_start", SqlDbType.DateTime, 12, DateStart)
                data_api.AddParameter("@day_end", SqlDbType.DateTime, 12, DateEnd)
            End If
            data_api.FillDataSet(res_DSet, "izdatnice_list")


            Dim resultList As New cls_sklad_IZDATNICA_List
            ' The caller's dates are stored even when v_Is_All was true, so DateStart and DateEnd
            ' then describe the request, not the range actually queried.
            resultList.DateStart = DateStart
            resultList.DateEnd = DateEnd
            resultList.IsAll = v_Is_All

            ' Init_ALL receives the whole DataSet and builds the list from it.
            resultList.Init_ALL(res_DSet)


            data_api.Dispose()

            Return resultList

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Saves a new issue document together with all its lines in one call, writes the new id into
    ''' InObj.ID (or -1 if none came back), and returns the same object it was given.
    ''' </summary>
    Public Function DBase_Skladiste_Insert_IZDATNICA(ByVal InObj As cls_sklad_IZDATNICA_Item) As cls_sklad_IZDATNICA_Item
        Dim data_api As cls_db_DATABASE_API

        Try

            data_api = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            data_api.Command = Nothing
            data_api.SQL = "Skladiste_Insert_IZDATNICA_ALL"
            data_api.InitializeCommand()
            data_api.Command.CommandTimeout = DB_timeout

            ' The new document id comes back through this output parameter, not through the scalar
            ' result.
            data_api.AddParameter_Output("@RetVal_ID", SqlDbType.Int, 12, System.DBNull.Value)

            data_api.AddParameter("@iz_broj", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Broj))
            data_api.AddParameter("@iz_datum", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.Time))

            data_api.AddParameter("@iz_mo_id_fk", SqlDbType.Int, 20, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.MjestoOtpremeID))
            data_api.AddParameter("@iz_opis", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(InObj.Opis))
            data_api.AddParameter("@iz_napomena", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(InObj.Napomena))

            data_api.AddParameter("@iz_proknjizeno", SqlDbType.Bit, 1, InObj.Proknjizeno)
            ' Count_Nabava_OSNOVICA is sent as @iz_tot_pros_nab_vpc, but neither load method reads
            ' that column back into the item.
            data_api.AddParameter("@iz_tot_pros_nab_vpc", SqlDbType.Decimal, 12, InObj.Count_Nabava_OSNOVICA)


            data_api.AddParameter("@iz_vpc", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_OSNOVICA)
            data_api.AddParameter("@iz_pdv", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_PDV)
            data_api.AddParameter("@iz_mpc", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_UKUPNO)

            data_api.AddParameter("@iz_tot_pov_naknada", SqlDbType.Decimal, 12, InObj.Count_POVRATNA_NAKNADA)


            ' Structured marks a table-valued parameter; it is built from Result_DView rather than
            ' Result_DTable, so it follows what the view exposes.
            data_api.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_IZDATNICA(InObj.Result_DView))

            ' The value ExecuteScalar returns is ignored; only @RetVal_ID is used afterwards.
            data_api.ExecuteScalar()

            If Not data_api.Command.Parameters("@RetVal_ID").Value Is System.DBNull.Value Then
                InObj.ID = CType(data_api.Command.Parameters("@RetVal_ID").Value, Integer)
            Else
                InObj.ID = -1
            End If

            data_api.Dispose()

            Return InObj
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Rewrites an existing issue document identified by InObj.ID, sending the same header fields
    ''' and line table as the insert; nothing is read back and InObj is left unchanged.
    ''' </summary>
    Public Sub DBase_Skladiste_Update_IZDATNICA(ByVal InObj As cls_sklad_IZDATNICA_Item)
        Dim data_api As cls_db_DATABASE_API

        Try
            data_api = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            data_api.Command = Nothing
            data_api.SQL = "Skladiste_Update_IZDATNICA_ALL"
            data_api.InitializeCommand()
            data_api.Command.CommandTimeout = DB_timeout

            data_api.AddParameter("@iz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.ID))
            data_api.AddParameter("@iz_broj", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.Broj))
            data_api.AddParameter("@iz_datum", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(InObj.Time))

            data_api.AddParameter("@iz_mo_id_fk", SqlDbType.Int, 20, mod_convert_data_APP_To_DB_Get_INTEGER(InObj.MjestoOtpremeID))
            data_api.AddParameter("@iz_opis", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(InObj.Opis))
            data_api.AddParameter("@iz_napomena", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(InObj.Napomena))

            data_api.AddParameter("@iz_proknjizeno", SqlDbType.Bit, 1, InObj.Proknjizeno)
            data_api.AddParameter("@iz_tot_pros_nab_vpc", SqlDbType.Decimal, 12, InObj.Count_Nabava_OSNOVICA)
            data_api.AddParameter("@iz_vpc", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_OSNOVICA)
            data_api.AddParameter("@iz_pdv", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_PDV)
            data_api.AddParameter("@iz_mpc", SqlDbType.Decimal, 12, InObj.Count_Zaduzenje_UKUPNO)


            data_api.AddParameter("@iz_tot_pov_naknada", SqlDbType.Decimal, 12, InObj.Count_POVRATNA_NAKNADA)

            ' The line items are sent in full with each update, built from the view just as in the
            ' insert.
            data_api.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_get_datatable_DB_IZDATNICA(InObj.Result_DView))

            data_api.ExecuteScalar()
            data_api.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Runs Skladiste_Delete_IZDATNICA_ALL for one issue document id; as with the receipt delete,
    ''' no result is read and only an exception signals failure.
    ''' </summary>
    Public Sub DBase_Skladiste_Delete_IZDATNICA(ByVal izdatnicaID As Integer)
        Dim data_api As cls_db_DATABASE_API
        Try
            data_api = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            data_api.Command = Nothing
            data_api.SQL = "Skladiste_Delete_IZDATNICA_ALL"
            data_api.InitializeCommand()
            data_api.Command.CommandTimeout = DB_timeout

            data_api.AddParameter("@iz_id_pk", SqlDbType.Int, 10, mod_convert_data_APP_To_DB_Get_INTEGER(izdatnicaID))

            data_api.ExecuteStoredProcedure()

            data_api.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


End Class
