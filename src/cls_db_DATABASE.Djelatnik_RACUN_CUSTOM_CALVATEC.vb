' Saves bills (RACUN) and their fiscalisation data through stored procedures, and reads one custom
' report. Each method follows the same sequence: it creates a new cls_db_DATABASE_API on the
' shared connection string, clears Command, sets the procedure name, calls InitializeCommand,
' applies DB_timeout, adds parameters, executes, and disposes. Most inputs pass through the
' mod_convert_data_APP_To_DB_Get_* helpers before binding. The insert writes the database-assigned
' id and numbers back onto the bill object. The update methods key on a bill id (Racun_ID or
' v_racun_ID), so they act on a bill that already has its database id. The report method wraps the
' first returned table, together with the filter values, into a new result object.
Imports System.Data
Imports System.Data.SqlClient

Imports System.Management
Imports System.Net.Http

Partial Public Class cls_db_DATABASE

#Region "CONNECTION"

#Region "Djelatnik_Update_RACUN"

#Region "Djelatnik_Update_RACUN_ALL"

    ''' <summary>
    '''  Djelatnik_Insert_RACUN_ALL
    ''' </summary>
    ''' <param name="CreatedBillObject"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DBase_Djelatnik_Insert_RACUN_ALL(CreatedBillObject As cls_main_RACUN) As cls_main_RACUN
        ' Inserts a complete bill in one stored-procedure call: header, payment split, totals,
        ' fiscal and tip fields, and the item table. It then copies the three output values onto
        ' the same object it returns. On failure, it logs the error and throws a new exception
        ' instead of returning a partial object.
        Try

            Dim myDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            myDB.Command = Nothing
            myDB.SQL = "Djelatnik_Insert_RACUN_ALL"
            myDB.InitializeCommand()
            ' CommandTimeout is set right after InitializeCommand, so the command object must
            ' already exist at this point. Each method in this class relies on that order.
            myDB.Command.CommandTimeout = DB_timeout

            ' Builds the suffix from the two fiscal markers without the text converter. For
            ' example, markers "P1" and "2" give "-P1-2". A Nothing marker concatenates as an
            ' empty string in VB, so a missing first marker gives "--2".
            Dim FisOznakaSequence As String = "-" & CreatedBillObject.Fisk_ozn_pos_pros & "-" & CreatedBillObject.Fisk_ozn_nap_uredaja

            ' The output parameters start as DBNull. If the procedure leaves one unset, it is
            ' still DBNull after execution, which triggers the -1 or empty-string fallbacks below.
            myDB.AddParameter_Output("@RetVal_BillID", SqlDbType.Int, 12, DBNull.Value)
            myDB.AddParameter_Output("@RetVal_BillNr", SqlDbType.Int, 12, DBNull.Value)
            myDB.AddParameter_Output("@RetVal_BillNrFull", SqlDbType.NVarChar, 50, DBNull.Value)

            myDB.AddParameter("@rz_sufix", SqlDbType.NVarChar, 50, FisOznakaSequence)
            ' All three bill dates go through the same date converter. The procedure therefore
            ' receives whatever that helper produces for an empty or default date, not the raw
            ' value.
            myDB.AddParameter("@rz_vrijeme", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Nadnevak_Vrijeme))
            myDB.AddParameter("@rz_dan", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Nadnevak_Dan))
            myDB.AddParameter("@rz_nadnevak_isporuke", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Nadnevak_Isporuka))
            myDB.AddParameter("@rz_kasa_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Kasa_ID))
            myDB.AddParameter("@rz_djelatnik_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Djelatnik_ID))
            myDB.AddParameter("@rz_tvrtka_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Racun_Tvrtka_ID))
            myDB.AddParameter("@rz_narucitelj_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Racun_Narucitelj_ID))

            ' Payment is sent as a main payment id plus up to three split payment ids. Each split
            ' id is paired with its amount further down (@rz_pl_1_iznos to @rz_pl_3_iznos).
            myDB.AddParameter("@rz_placanje_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Racun_Placanje_ID))
            myDB.AddParameter("@rz_pl_1_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Racun_Placanje_1_ID))
            myDB.AddParameter("@rz_pl_2_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Racun_Placanje_2_ID))
            myDB.AddParameter("@rz_pl_3_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Racun_Placanje_3_ID))

            ' Decimal amounts are bound directly, without a conversion helper, unlike the integer,
            ' date and text fields. Their value reaches the procedure exactly as held on the bill
            ' object.
            myDB.AddParameter("@rz_pdv", SqlDbType.Decimal, 12, CreatedBillObject.Total_PDV)
            myDB.AddParameter("@rz_iznos_bez_popusta", SqlDbType.Decimal, 12, CreatedBillObject.Total_Bez_Popusta)
            myDB.AddParameter("@rz_popust", SqlDbType.Decimal, 12, CreatedBillObject.Popust)
            myDB.AddParameter("@rz_iznos", SqlDbType.Decimal, 12, CreatedBillObject.Total_Ukupno)

            myDB.AddParameter("@rz_pl_1_iznos", SqlDbType.Decimal, 12, CreatedBillObject.Racun_Placanje_1_IZNOS)
            myDB.AddParameter("@rz_pl_2_iznos", SqlDbType.Decimal, 12, CreatedBillObject.Racun_Placanje_2_IZNOS)
            myDB.AddParameter("@rz_pl_3_iznos", SqlDbType.Decimal, 12, CreatedBillObject.Racun_Placanje_3_IZNOS)

            myDB.AddParameter("@rz_datum_dospijeca", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Nadnevak_Dospijece))
            ' The note is sized 300 characters. Every other text parameter here is sized 50 or
            ' less.
            myDB.AddParameter("@rz_napomena", SqlDbType.NVarChar, 300, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Napomena))

            myDB.AddParameter("@rz_fis_vrijeme_slanja", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Fisk_fis_vrijeme_slanja))
            myDB.AddParameter("@rz_fis_vrijeme_obrade", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Fisk_fis_vrijeme_obrade))
            myDB.AddParameter("@rz_fis_uuid", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_uuid))
            myDB.AddParameter("@rz_fis_zastitni_kod", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_zastitni_kod))
            myDB.AddParameter("@rz_fis_jir", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_fis_jir))
            myDB.AddParameter("@rz_fis_paragon_broj", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_fis_paragon_broj))
            myDB.AddParameter("@rz_fis_ozn_pos_pros", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_ozn_pos_pros))
            myDB.AddParameter("@rz_fis_ozn_nap_uredaja", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_ozn_nap_uredaja))
            ' Bit flags are bound straight from the object's properties, the same as the decimal
            ' values.
            myDB.AddParameter("@rz_fis_naknadna_dostava", SqlDbType.Bit, 1, CreatedBillObject.Fisk_naknadna_dostava)
            myDB.AddParameter("@rz_fis_storno_sign", SqlDbType.NVarChar, 1, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_storno_sign))
            myDB.AddParameter("@rz_fis_racun_source_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Fisk_racun_source_id))
            myDB.AddParameter("@rz_fis_np", SqlDbType.NVarChar, 1, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_fis_np))

            myDB.AddParameter("@rz_tot_pov_naknada", SqlDbType.Decimal, 12, CreatedBillObject.Total_Povratna_Naknada)


            ' The tip (Fisk_Nap) fields are stored together with the bill on insert.
            ' DBase_Djelatnik_Update_RACUN_FISKALIZACIJA_NAPOJNICE_ARCHIVE sends the same tip
            ' fields again, keyed by Racun_ID.
            myDB.AddParameter("@rz_fis_nap_uuid", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_Nap_uuid))
            myDB.AddParameter("@rz_fis_nap_vrijeme_slanja", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Fisk_Nap_vrijeme_slanja))
            myDB.AddParameter("@rz_fis_nap_vrijeme_obrade", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Fisk_Nap_vrijeme_obrade))
            myDB.AddParameter("@rz_fis_nap_iznos", SqlDbType.Decimal, 12, CreatedBillObject.Fisk_Nap_Iznos)
            myDB.AddParameter("@rz_fis_nap_pl_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Fisk_Nap_Placanje_ID))
            myDB.AddParameter("@rz_fis_nap_np", SqlDbType.NVarChar, 1, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_Nap_np))
            myDB.AddParameter("@rz_fis_nap_fiskalizirano", SqlDbType.Bit, 1, CreatedBillObject.Fisk_Nap_Fiskalizirano)
            myDB.AddParameter("@rz_fis_nap_naknadna_dostava", SqlDbType.Bit, 1, CreatedBillObject.Fisk_Nap_NaknadnaDostava)

            ' The Fisk2 text fields use their own sizes of 12, 15 and 30 characters, unlike the 50
            ' used for the other fiscal text fields.
            myDB.AddParameter("@rz_fis2_id", SqlDbType.NVarChar, 12, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk2_ID))
            myDB.AddParameter("@rz_fis2_posrednik", SqlDbType.NVarChar, 15, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk2_POSREDNIK))
            myDB.AddParameter("@rz_fis2_br_narudzbenice", SqlDbType.NVarChar, 30, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk2_BROJ_NARUDZBENICE))

            myDB.AddParameter("@rz_fis_type", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Fisk_Type))

            myDB.AddParameter("@rz_sustav_pdva", SqlDbType.Bit, 1, CreatedBillObject.U_Sustavu_PDVa)

            ' The bill items travel as a table-valued parameter. mod_get_datatable_DB_RACUN turns
            ' StavkeRacunaDTable into the DataTable bound here. Its columns must line up with what
            ' the procedure reads, or the call fails and is caught below.
            myDB.AddParameter("@Stavke_DTable", SqlDbType.Structured, 1, mod_DATATABLE_GET_TO_DB.mod_get_datatable_DB_RACUN(CreatedBillObject.StavkeRacunaDTable))

            ' Header, payments and items are sent in a single call. Whether they are stored
            ' together or not at all is up to the procedure.
            myDB.ExecuteStoredProcedure()

            ' Output values are read only after ExecuteStoredProcedure, because output parameters
            ' are populated only once the call has run.
            With CreatedBillObject
                ' A DBNull id becomes -1 rather than 0. Callers should test for -1 to detect that
                ' no bill id came back.
                If myDB.Command.Parameters("@RetVal_BillID").Value IsNot DBNull.Value Then
                    .Racun_ID = CInt(myDB.Command.Parameters("@RetVal_BillID").Value)
                Else
                    .Racun_ID = -1
                End If

                ' The bill number gets the same -1 fallback as the bill id.
                If myDB.Command.Parameters("@RetVal_BillNr").Value IsNot DBNull.Value Then
                    .Racun_Broj = CInt(myDB.Command.Parameters("@RetVal_BillNr").Value)
                Else
                    .Racun_Broj = -1
                End If

                If myDB.Command.Parameters("@RetVal_BillNrFull").Value IsNot DBNull.Value Then
                    .Racun_Full_Nr = CStr(myDB.Command.Parameters("@RetVal_BillNrFull").Value)
                Else
                    ' A missing full bill number becomes an empty string, not Nothing, so callers
                    ' can use the text without a null check.
                    .Racun_Full_Nr = ""
                End If

            End With

            myDB.Dispose()

            Return CreatedBillObject

        Catch ex As Exception
            ' The error is logged with a fixed "SaveBillErrorModDbase" marker, then rethrown. The
            ' new exception carries ex's message, but its InnerException is ex.InnerException
            ' rather than ex itself.
            mod_log_ErrorFileWrite("SaveBillErrorModDbase" & vbNewLine & ex.Message)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

#End Region

#Region "Djelatnik_Update_RACUN_FISKAL"
    ''' <summary>
    ''' Djelatnik_Update_RACUN_FISKAL
    ''' 
    ''' </summary>
    ''' <param name="CreatedBillObject"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DBase_Djelatnik_Update_RACUN_FISKAL(CreatedBillObject As cls_main_RACUN) As cls_main_RACUN
        ' Writes the fiscalisation response (uuid, send and processing times, JIR, paragon number,
        ' flags) onto an existing bill identified by Racun_ID. It has no output parameters, so the
        ' object comes back with no field changed.
        Try

            Dim myDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            myDB.Command = Nothing
            myDB.SQL = "Djelatnik_Update_RACUN_FISKAL"
            myDB.InitializeCommand()
            myDB.Command.CommandTimeout = DB_timeout

            ' Racun_ID must already hold the id that the insert assigned. After a failed insert,
            ' that id is -1.
            myDB.AddParameter("@rz_id_pk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Racun_ID))

            myDB.AddParameter("@rz_fis_uuid", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_uuid))
            myDB.AddParameter("@rz_fis_vrijeme_slanja", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Fisk_fis_vrijeme_slanja))
            myDB.AddParameter("@rz_fis_vrijeme_obrade", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Fisk_fis_vrijeme_obrade))
            myDB.AddParameter("@rz_fis_jir", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_fis_jir))
            myDB.AddParameter("@rz_fis_paragon_broj", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_fis_paragon_broj))
            myDB.AddParameter("@rz_fis_naknadna_dostava", SqlDbType.Bit, 1, CreatedBillObject.Fisk_naknadna_dostava)
            myDB.AddParameter("@rz_fis_storno_sign", SqlDbType.NVarChar, 1, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_storno_sign))
            ' The source bill id goes through the integer converter like the other id fields, so
            ' an empty value is handled by that helper.
            myDB.AddParameter("@rz_fis_racun_source_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Fisk_racun_source_id))
            myDB.AddParameter("@rz_fis_np", SqlDbType.NVarChar, 1, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_fis_np))

            myDB.ExecuteStoredProcedure()

            ' RetValue is the same object that was passed in. Returning it lets callers chain
            ' calls; it does not return any database state.
            Dim RetValue As cls_main_RACUN = CreatedBillObject

            myDB.Dispose()

            Return RetValue

        Catch ex As Exception
            mod_log_ErrorFileWrite("SaveBillErrorModDbase" & vbNewLine & ex.Message)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
#End Region

#Region "Djelatnik_Update_RACUN_FISKAL_ZKI"
    ''' <summary>
    ''' Djelatnik_Update_RACUN_FISKAL_ZKI
    ''' 
    ''' </summary>
    ''' <param name="v_racun_ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DBase_Djelatnik_Update_RACUN_FISKAL_ZKI(v_racun_ID As Integer, v_ZKI As String) As Integer
        ' Stores the protective code (ZKI) for a single bill id. It returns 1 after the procedure
        ' runs; any failure is thrown, never returned as a code.
        Try

            Dim myDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            myDB.Command = Nothing
            myDB.SQL = "Djelatnik_Update_RACUN_FISKAL_ZKI"
            myDB.InitializeCommand()
            myDB.Command.CommandTimeout = DB_timeout

            myDB.AddParameter("@rz_id_pk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(v_racun_ID))
            ' The code parameter is sized 40 here, while the insert binds the same field with size
            ' 50.
            myDB.AddParameter("@rz_fis_zastitni_kod", SqlDbType.NVarChar, 40, mod_convert_data_APP_To_DB_Get_TEXT(v_ZKI))

            myDB.ExecuteStoredProcedure()

            myDB.Dispose()

            Return 1

        Catch ex As Exception
            mod_log_ErrorFileWrite("SaveBillErrorModDbase" & vbNewLine & ex.Message)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
#End Region

#Region "Djelatnik_Update_RACUN_DATUM_ISPORUKE"
    ''' <summary>
    ''' Djelatnik_Update_RACUN_DATUM_ISPORUKE
    ''' </summary>
    ''' <param name="v_racun_ID"></param>
    ''' <param name="v_NadnevakIsporuke"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DBase_Djelatnik_Update_RACUN_DATUM_ISPORUKE(v_racun_ID As Integer, v_NadnevakIsporuke As Date) As Integer
        ' Updates only the delivery date of an existing bill.
        Try

            Dim myDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            myDB.Command = Nothing
            myDB.SQL = "Djelatnik_Update_RACUN_DATUM_ISPORUKE"
            myDB.InitializeCommand()
            myDB.Command.CommandTimeout = DB_timeout

            myDB.AddParameter("@rz_id_pk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(v_racun_ID))
            myDB.AddParameter("@rz_nadnevak_isporuke", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(v_NadnevakIsporuke))

            myDB.ExecuteStoredProcedure()

            myDB.Dispose()

            Return 1

        Catch ex As Exception
            ' Unlike the insert and the two fiscal updates above it, this catch writes nothing to
            ' the error log before rethrowing.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
#End Region

#Region "Djelatnik_Update_RACUN_FISKALIZACIJA_NAPOJNICA_ARCHIVE"
    ''' <summary>
    ''' Djelatnik_Update_RACUN_FISKALIZACIJA_NAPOJNICA_ARCHIVE
    ''' </summary>
    ''' <param name="CreatedBillObject"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DBase_Djelatnik_Update_RACUN_FISKALIZACIJA_NAPOJNICE_ARCHIVE(CreatedBillObject As cls_main_RACUN) As cls_main_RACUN
        ' Sends the tip fiscalisation fields for an existing bill to the procedure
        ' Djelatnik_Update_RACUN_FISKAL_NAPOJNICA. It uses the same tip parameters the insert
        ' sends, except the tip marker sign, plus the bill id.
        Try

            Dim myDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            myDB.Command = Nothing
            myDB.SQL = "Djelatnik_Update_RACUN_FISKAL_NAPOJNICA"
            myDB.InitializeCommand()
            myDB.Command.CommandTimeout = DB_timeout

            myDB.AddParameter("@rz_id_pk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Racun_ID))


            myDB.AddParameter("@rz_fis_nap_uuid", SqlDbType.NVarChar, 50, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_Nap_uuid))
            myDB.AddParameter("@rz_fis_nap_vrijeme_slanja", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Fisk_Nap_vrijeme_slanja))
            myDB.AddParameter("@rz_fis_nap_vrijeme_obrade", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(CreatedBillObject.Fisk_Nap_vrijeme_obrade))
            ' The tip amount is bound directly as a decimal, matching the bill insert.
            myDB.AddParameter("@rz_fis_nap_iznos", SqlDbType.Decimal, 12, CreatedBillObject.Fisk_Nap_Iznos)
            myDB.AddParameter("@rz_fis_nap_pl_id_fk", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(CreatedBillObject.Fisk_Nap_Placanje_ID))
            myDB.AddParameter("@rz_fis_nap_naknadna_dostava", SqlDbType.Bit, 1, CreatedBillObject.Fisk_Nap_NaknadnaDostava)
            myDB.AddParameter("@rz_fis_nap_fiskalizirano", SqlDbType.Bit, 1, CreatedBillObject.Fisk_Nap_Fiskalizirano)
            myDB.AddParameter("@rz_fis_nap_np", SqlDbType.NVarChar, 1, mod_convert_data_APP_To_DB_Get_TEXT(CreatedBillObject.Fisk_Nap_np))

            myDB.ExecuteStoredProcedure()

            ' As in the fiscal update, the input object is returned unchanged once the call
            ' succeeds.
            Dim RetValue As cls_main_RACUN = CreatedBillObject

            myDB.Dispose()

            Return RetValue

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

#End Region

#End Region

#Region "CUSTOM - CALVATEC"

#Region "Pregledi"

#Region "xxx_Custom_CALVATEC_Pregledi_Get_RACUNI_STAVKE_PO_GRUPI_ARTIKALA"
    ''' <summary>
    ''' xxx_Custom_CALVATEC_Pregledi_Get_RACUNI_STAVKE_PO_GRUPI_ARTIKALA
    ''' </summary>
    ''' <param name="inObj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DBase_CUSTOM_CALVATEC_Pregledi_Get_RACUNI_STAVKE_PO_GRUPI_ARTIKALA(inObj As cls_custom_CALVATEC_RACUNI_STAVKE) As cls_custom_CALVATEC_RACUNI_STAVKE
        ' Runs the custom report for bill items in one article group between two dates. It returns
        ' a new object holding the filter values and the result table.
        Try
            Dim myDB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim myDs As New System.Data.DataSet

            myDB.Command = Nothing
            myDB.SQL = "xxx_Custom_CALVATEC_Pregledi_Get_RACUNI_STAVKE_PO_GRUPI_ARTIKALA"
            myDB.InitializeCommand()
            myDB.Command.CommandTimeout = DB_timeout

            ' The start and end dates go through the date converter. Whether the end day is
            ' inclusive is decided by the procedure.
            myDB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(inObj.DateStart))
            myDB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(inObj.DateEnd))
            myDB.AddParameter("@grupa_artikala_id", SqlDbType.Int, 12, mod_convert_data_APP_To_DB_Get_INTEGER(inObj.Grupa_Artikala_ID))

            ' FillDataSet names the result table "res_list", but the code below reads it by index
            ' 0. If the procedure returns no result set, Tables(0) throws and the catch rethrows.
            myDB.FillDataSet(myDs, "res_list")

            ' A new object is built rather than filling inObj, so the caller's filter object stays
            ' untouched.
            Dim RetValObj As New cls_custom_CALVATEC_RACUNI_STAVKE

            RetValObj.DateStart = inObj.DateStart
            RetValObj.DateEnd = inObj.DateEnd
            RetValObj.Grupa_Artikala_ID = inObj.Grupa_Artikala_ID
            ' The group name is never sent to the database. It is copied only so the result
            ' carries a display label with the data.
            RetValObj.Grupa_Artikala_NAME = inObj.Grupa_Artikala_NAME
            RetValObj.Result_DTable = myDs.Tables(0)
            ' DefaultView is a view over the same DataTable rather than a separate copy of its
            ' rows, so sorting or filtering through Result_DView acts on those same rows.
            RetValObj.Result_DView = RetValObj.Result_DTable.DefaultView

            myDB.Dispose()

            Return RetValObj

        Catch ex As Exception
            ' Errors are rethrown with the original message and without logging, like the
            ' delivery-date and tip updates.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
#End Region

#End Region

#End Region

#End Region

End Class
