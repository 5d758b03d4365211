' Loads and updates stock receipt (primka) data through stored procedures, with each method
' opening its own cls_db_DATABASE_API on DB_settings.v_CONNECTION_STRING with the shared
' DB_timeout. DBase_Skladiste_Get_PRIMKA_INIT fills a DataSet with two result sets, a header row
' and the item lines, and maps them into one cls_sklad_PRIMKA_Item with line totals and
' header-minus-lines offsets. DBase_Skladiste_Set_PRIMKA_WRITE_MODE sends a receipt ID and hands
' back the procedure's @RetVal. In both methods the API object is disposed in Finally and errors
' are rethrown as a new Exception.
Imports System.Data.SqlClient
Partial Public Class cls_db_DATABASE

#Region "Primka PRIMKA"

    ''' <summary>
    ''' Builds the receipt object from Skladiste_Get_INIT_PRIMKA, using the header row if one comes
    ''' back and placeholder values if not, then attaches the lines table and its totals.
    ''' </summary>
    Public Function DBase_Skladiste_Get_PRIMKA_INIT() As BluePOSM.cls_sklad_PRIMKA_Item

        ' Declared outside Try so the Finally block can dispose it even when construction or the
        ' query fails.
        Dim dbapi_TEMP As BluePOSM.cls_db_DATABASE_API = Nothing
        Try
            Dim primkaItem As BluePOSM.cls_sklad_PRIMKA_Item = New BluePOSM.cls_sklad_PRIMKA_Item
            Dim ds As DataSet = New DataSet

            Dim RetVal As Integer

            dbapi_TEMP = New BluePOSM.cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            dbapi_TEMP.Command = Nothing
            dbapi_TEMP.SQL = "Skladiste_Get_INIT_PRIMKA"

            dbapi_TEMP.InitializeCommand()
            dbapi_TEMP.Command.CommandTimeout = DB_timeout

            ' The output parameter is added before the fill so its value can be read from the same
            ' command once FillDataSet has run.
            dbapi_TEMP.AddParameter_Output("@RetVal", SqlDbType.Int, 12, DBNull.Value)

            ' The code relies on at least two result tables: table 0 holds the header and table 1
            ' holds the lines. If table 1 is missing, the access to it below throws and the
            ' exception is rewrapped by the Catch.
            dbapi_TEMP.FillDataSet(ds, "primka_info")

            ' A DBNull output becomes -1. RetVal is only used later when no header row comes back.
            If (dbapi_TEMP.Command.Parameters("@RetVal").Value IsNot DBNull.Value) Then RetVal = dbapi_TEMP.Command.Parameters("@RetVal").Value Else RetVal = -1

            ' Only the first header row is read; any further rows are ignored.
            If (ds.Tables(0).Rows.Count() > 0) Then

                ' Every column goes through a mod_CONVERT_DATA helper of the matching kind, so
                ' null handling follows those helpers rather than a direct cast.
                primkaItem.ID = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0).Item("pr_id_pk"))
                primkaItem.RedniBrojUSistemu = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0).Item("pr_sys_broj"))
                primkaItem.Broj = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("pr_broj"))
                primkaItem.Status = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(ds.Tables(0).Rows(0).Item("pr_status"))

                ' A fresh supplier object is created in both branches, so Dobavljac is never left
                ' as Nothing on the returned item.
                primkaItem.Dobavljac = New BluePOSM.cls_osn_DOBAVLJAC_Item
                primkaItem.Dobavljac.ID = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0).Item("pr_dobavljac_id_fk"))
                primkaItem.Dobavljac.Naziv = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("do_name"))
                primkaItem.Dobavljac.Adresa = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("do_adresa"))
                primkaItem.Dobavljac.Mjesto = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("do_mjesto"))
                primkaItem.Dobavljac.MB = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("do_maticni_broj"))
                primkaItem.Dobavljac.OIB = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("do_oib"))
                primkaItem.Dobavljac.Tel = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("do_tel"))
                primkaItem.Dobavljac.Fax = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("do_fax"))
                primkaItem.Dobavljac.ZiroRacun = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("do_ziro_racun"))
                primkaItem.Dobavljac.KontaktOsoba = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("do_kontakt_osoba"))
                primkaItem.Dobavljac.KontaktOsoba_Mob = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("do_kontakt_osoba_mob"))
                primkaItem.Dobavljac.Zabiljeska = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("do_biljeska"))

                primkaItem.Time = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(ds.Tables(0).Rows(0).Item("pr_datum"))
                primkaItem.Time_Knjizenja = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(ds.Tables(0).Rows(0).Item("pr_datum_knjizenja"))
                primkaItem.Time_Dospijece = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(ds.Tables(0).Rows(0).Item("pr_datum_dospijeca"))

                primkaItem.Iznos_MARZA = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0).Item("pr_ukupno_marza"))
                primkaItem.Iznos_Netto = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0).Item("pr_osnovica"))
                primkaItem.Iznos_PDV = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0).Item("pr_pdv"))
                primkaItem.Iznos_Total = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0).Item("pr_ukupno"))

                primkaItem.Iznos_Zaduzenje_Netto = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0).Item("pr_zaduzenje_vpc"))
                primkaItem.Iznos_Zaduzenje_PDV = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0).Item("pr_zaduzenje_pdv"))
                primkaItem.Iznos_Zaduzenje_Total = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0).Item("pr_zaduzenje_mpc"))
                primkaItem.Iznos_Zaduzenje_PovNaknada = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0).Item("pr_zaduzenje_pov_naknada"))

                primkaItem.ZPC_ID = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0).Item("pr_pcz_id_fk"))
                primkaItem.ZPC_Broj = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(0).Rows(0).Item("pcz_broj"))
                primkaItem.ZPC_Nadnevak = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(ds.Tables(0).Rows(0).Item("pcz_nadnevak"))

                primkaItem.Napomena = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("pr_napomena"))

                primkaItem.Proknjizeno = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(ds.Tables(0).Rows(0).Item("pr_proknjizeno"))

                primkaItem.StornoSign = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("pr_storno_sign"))
                primkaItem.Storno_ID = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0).Item("pr_storno_id_fk"))
                primkaItem.Storno_pr_sys_broj = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds.Tables(0).Rows(0).Item("pr_sys_broj_storno"))
                primkaItem.Storno_pr_broj = BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds.Tables(0).Rows(0).Item("pr_broj_storno"))


            Else

                ' With no header row, ID -1 marks the item as empty, while RedniBrojUSistemu keeps
                ' the procedure's RetVal. That is -1 as well if the output was DBNull.
                primkaItem.ID = -1
                primkaItem.RedniBrojUSistemu = RetVal
                primkaItem.Broj = ""
                primkaItem.Status = False

                primkaItem.Dobavljac = New BluePOSM.cls_osn_DOBAVLJAC_Item
                primkaItem.Dobavljac.ID = -1
                primkaItem.Dobavljac.Naziv = ""
                primkaItem.Dobavljac.Adresa = ""
                primkaItem.Dobavljac.Mjesto = ""
                primkaItem.Dobavljac.MB = ""
                primkaItem.Dobavljac.OIB = ""
                primkaItem.Dobavljac.Tel = ""
                primkaItem.Dobavljac.Fax = ""
                primkaItem.Dobavljac.ZiroRacun = ""
                primkaItem.Dobavljac.KontaktOsoba = ""
                primkaItem.Dobavljac.KontaktOsoba_Mob = ""
                primkaItem.Dobavljac.Zabiljeska = ""

                primkaItem.Time = Nothing
                primkaItem.Time_Knjizenja = Nothing
                primkaItem.Time_Dospijece = Nothing

                primkaItem.Iznos_MARZA = 0
                primkaItem.Iznos_Netto = 0
                primkaItem.Iznos_PDV = 0
                primkaItem.Iznos_Total = 0

                primkaItem.Iznos_Zaduzenje_Netto = 0
                primkaItem.Iznos_Zaduzenje_PDV = 0
                primkaItem.Iznos_Zaduzenje_Total = 0
                primkaItem.Iznos_Zaduzenje_PovNaknada = 0

                ' IDs default to -1 and amounts to 0 here, so the offset calculation below still
                ' works on numbers.
                primkaItem.ZPC_ID = -1
                primkaItem.ZPC_Broj = 0
                primkaItem.ZPC_Nadnevak = Nothing

                primkaItem.Napomena = ""

                primkaItem.Proknjizeno = False

                primkaItem.StornoSign = ""
                primkaItem.Storno_ID = -1
                primkaItem.Storno_pr_sys_broj = -1
                primkaItem.Storno_pr_broj = ""


            End If

            ' The lines table is attached in both branches, so a receipt without a header can
            ' still carry lines.
            primkaItem.ArtikliList_DTable = ds.Tables(1)

            ' The totals are reset before summing so the loop's += starts from zero. With an empty
            ' lines table they stay 0.
            primkaItem.Iznos_Count_Netto = 0
            primkaItem.Iznos_Count_PDV = 0
            primkaItem.Iznos_Count_Total = 0

            Dim i As Integer = 0

            ' Sums the per-line base, VAT and total columns across every row of table 1.
            For i = 0 To ds.Tables(1).Rows.Count - 1

                primkaItem.Iznos_Count_Netto += BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(1).Rows(i).Item("ps_tot_osnovica"))
                primkaItem.Iznos_Count_PDV += BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(1).Rows(i).Item("ps_tot_pdv"))
                primkaItem.Iznos_Count_Total += +BluePOSM.mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ds.Tables(1).Rows(i).Item("ps_tot_ukupno"))

            Next

            ' Offset equals the header amount minus the summed lines. For example, a header base
            ' of 100.00 against line bases of 60.00 and 35.50 gives 100.00 - 95.50 = 4.50. In the
            ' no-header branch the header is 0, so the offset is the negated line sum.
            primkaItem.Iznos_Offset_Netto = primkaItem.Iznos_Netto - primkaItem.Iznos_Count_Netto
            primkaItem.Iznos_Offset_PDV = primkaItem.Iznos_PDV - primkaItem.Iznos_Count_PDV
            primkaItem.Iznos_Offset_Total = primkaItem.Iznos_Total - primkaItem.Iznos_Count_Total


            ' The view is the table's DefaultView, so sorting or filtering through it works on the
            ' same rows stored in ArtikliList_DTable.
            primkaItem.ArtikliList_DView = primkaItem.ArtikliList_DTable.DefaultView

            Return primkaItem

        Catch ex As Exception
            ' The new exception copies only the message and the caught exception's InnerException.
            ' The caught exception itself and its stack trace are not attached.
            Throw New System.Exception(ex.Message, ex.InnerException)

        Finally
            ' Runs on success and on failure, and also after the Return above.
            If dbapi_TEMP IsNot Nothing Then dbapi_TEMP.Dispose()

        End Try

    End Function

    Public Function DBase_Skladiste_Set_PRIMKA_WRITE_MODE(ByVal PrimkaID As Integer) As Integer

        Dim dbapi_TEMP As BluePOSM.cls_db_DATABASE_API = Nothing
        Try

            Dim RetVal As Integer

            dbapi_TEMP = New BluePOSM.cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            dbapi_TEMP.Command = Nothing
            dbapi_TEMP.SQL = "Skladiste_Set_PRIMKA_WRITE_MODE"

            dbapi_TEMP.InitializeCommand()
            dbapi_TEMP.Command.CommandTimeout = DB_timeout

            dbapi_TEMP.AddParameter_Output("@RetVal", SqlDbType.Int, 12, DBNull.Value)
            ' The parameter name matches the header column pr_id_pk that
            ' DBase_Skladiste_Get_PRIMKA_INIT maps into primkaItem.ID.
            dbapi_TEMP.AddParameter("@pr_id_pk", SqlDbType.Int, 10, PrimkaID)

            ' No DataSet is filled here; the only result read back is the output parameter.
            dbapi_TEMP.ExecuteStoredProcedure()

            ' RetVal is read after execution, because the output value is only there once the
            ' procedure has run.
            If (dbapi_TEMP.Command.Parameters("@RetVal").Value IsNot DBNull.Value) Then RetVal = dbapi_TEMP.Command.Parameters("@RetVal").Value Else RetVal = -1

            Return RetVal

        Catch ex As Exception
            ' Same wrapping as in the loader: the message and InnerException are kept, and the
            ' caught exception is not attached.
            Throw New System.Exception(ex.Message, ex.InnerException)

        Finally
            If dbapi_TEMP IsNot Nothing Then dbapi_TEMP.Dispose()

        End Try

    End Function

#End Region


End Class
