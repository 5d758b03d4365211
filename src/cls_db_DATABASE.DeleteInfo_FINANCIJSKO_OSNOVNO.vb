' Wraps stored procedures for one slice of the database layer: unlinking articles from
' touch-screen groups, fetching "DeleteInfo" datasets for several master-data entities, and
' building the tax recap and basic financial reports. Every method follows the same sequence on a
' fresh cls_db_DATABASE_API built from DB_settings.v_CONNECTION_STRING: set Command to Nothing and
' set SQL to the procedure name, call InitializeCommand, set the timeout from DB_timeout, add
' parameters, run the command, then Dispose. InitializeCommand must come before any use of
' m_DB.Command, since Command is Nothing until then. Failures are rethrown as a new Exception
' carrying the caught exception's message and its InnerException.
Imports System
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json.Schema
Imports System.Data.SqlClient
Imports System.Security.Cryptography.X509Certificates

Partial Public Class cls_db_DATABASE

#Region "Delete"

#Region "Delete Infos"

    Public Function DBase_Delete_TOUCH_SCREEN_GRUPA_ARTIKAL_ALL(inObj As cls_osn_GRUPA_TOUCH_SCREEN_Item) As Integer
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ret_val As Integer
            ' Command is cleared so that InitializeCommand creates the command for this procedure;
            ' the lines below dereference m_DB.Command and depend on that.
            m_DB.Command = Nothing
            m_DB.SQL = "Osnovno_Delete_GRUPE_TOUCH_SCREEN_ARTIKAL_ALL" 'brisanje svih artikala iz grupe
            m_DB.InitializeCommand()
            ' The timeout can only be set here, after InitializeCommand, because Command was
            ' Nothing before that call.
            m_DB.Command.CommandTimeout = DB_timeout
            'dodavanje parametara na pozivajuću proceduru
            m_DB.AddParameter("@gt_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(inObj.ID))
            ' This is a non-query run, so the caller gets back only the integer result and no
            ' rows.
            ret_val = m_DB.ExecuteStoredProcedure()
            m_DB.Dispose()
            Return ret_val
        Catch ex As Exception
            ' The new exception takes ex.Message and ex.InnerException, so callers see the same
            ' text, but ex itself is not chained as the inner exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_Delete_TOUCH_SCREEN_GRUPA_BY_ARTIKAL_ID(inArticleID As Integer) As Integer
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ret_val As Integer
            m_DB.Command = Nothing
            m_DB.SQL = "Osnovno_Delete_GRUPE_TOUCH_SCREEN_BY_ARTIKAL_ID"
            m_DB.InitializeCommand()
            m_DB.Command.CommandTimeout = DB_timeout
            'dodavanje parametara na pozivajuću proceduru
            m_DB.AddParameter("@ar_id_fk", SqlDbType.Int, 10, inArticleID)
            ret_val = m_DB.ExecuteStoredProcedure()
            m_DB.Dispose()
            Return ret_val
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Runs the article DeleteInfo procedure for one primary key and returns the filled DataSet,
    ''' whose result is registered under the name "DelInfo"; the caller reads the contents.
    ''' </summary>
    Public Function DBase_DeleteInfo_ARTIKLI(Artikli_ID As Integer) As DataSet
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet
            m_DB.Command = Nothing
            m_DB.SQL = "Osnovno_DeleteInfo_ARTIKLI"
            m_DB.InitializeCommand()
            m_DB.Command.CommandTimeout = DB_timeout
            ' The key goes through the APP-to-DB integer helper, like the other DeleteInfo
            ' wrappers, so any special value mapping happens in one place.
            m_DB.AddParameter("@ar_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(Artikli_ID))
            ' FillDataSet reads rows rather than executing a non-query, so the returned DataSet
            ' holds whatever the procedure selects for this key.
            m_DB.FillDataSet(DS, "DelInfo")
            m_DB.Dispose()
            Return DS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_DeleteInfo_DJELATNIK(Djelatnik_ID As Integer) As DataSet
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet
            m_DB.Command = Nothing
            m_DB.SQL = "Osnovno_DeleteInfo_DJELATNIK"
            m_DB.InitializeCommand()
            m_DB.Command.CommandTimeout = DB_timeout
            m_DB.AddParameter("@dj_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(Djelatnik_ID))
            m_DB.FillDataSet(DS, "DelInfo")
            m_DB.Dispose()
            Return DS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_DeleteInfo_DOBAVLJACI(Dobavljac_ID As Integer) As DataSet
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet
            m_DB.Command = Nothing
            m_DB.SQL = "Osnovno_DeleteInfo_DOBAVLJACI"
            m_DB.InitializeCommand()
            m_DB.Command.CommandTimeout = DB_timeout
            m_DB.AddParameter("@do_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(Dobavljac_ID))
            m_DB.FillDataSet(DS, "DelInfo")
            m_DB.Dispose()
            Return DS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_DeleteInfo_GRUPE_ARTIKALA(GrupeArtikala_ID As Integer) As DataSet
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet
            m_DB.Command = Nothing
            m_DB.SQL = "Osnovno_DeleteInfo_GRUPE_ARTIKALA"
            m_DB.InitializeCommand()
            m_DB.Command.CommandTimeout = DB_timeout
            m_DB.AddParameter("@ga_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(GrupeArtikala_ID))
            m_DB.FillDataSet(DS, "DelInfo")
            m_DB.Dispose()
            Return DS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_DeleteInfo_GRUPE_PDV(GrupaPDV_ID As Integer) As DataSet
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet
            m_DB.Command = Nothing
            m_DB.SQL = "Osnovno_DeleteInfo_GRUPE_PDV"
            m_DB.InitializeCommand()
            m_DB.Command.CommandTimeout = DB_timeout
            m_DB.AddParameter("@gpdv_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(GrupaPDV_ID))
            m_DB.FillDataSet(DS, "DelInfo")
            m_DB.Dispose()
            Return DS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_DeleteInfo_MJESTA_OTPREME(MjestoOtpreme_ID As Integer) As DataSet
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet
            m_DB.Command = Nothing
            m_DB.SQL = "Osnovno_DeleteInfo_MJESTA_OTPREME"
            m_DB.InitializeCommand()
            m_DB.Command.CommandTimeout = DB_timeout
            m_DB.AddParameter("@mo_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(MjestoOtpreme_ID))
            m_DB.FillDataSet(DS, "DelInfo")
            m_DB.Dispose()
            Return DS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_DeleteInfo_NARUCITELJI(Narucitelji_ID As Integer) As DataSet
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet
            m_DB.Command = Nothing
            m_DB.SQL = "Osnovno_DeleteInfo_NARUCITELJI"
            m_DB.InitializeCommand()
            m_DB.Command.CommandTimeout = DB_timeout
            m_DB.AddParameter("@na_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(Narucitelji_ID))
            m_DB.FillDataSet(DS, "DelInfo")
            m_DB.Dispose()
            Return DS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_DeleteInfo_TOUCH_SCREEN_GRUPE(TSgrupa_ID As Integer) As DataSet
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet
            m_DB.Command = Nothing
            m_DB.SQL = "Osnovno_DeleteInfo_TOUCH_SCREEN_GRUPE"
            m_DB.InitializeCommand()
            m_DB.Command.CommandTimeout = DB_timeout
            m_DB.AddParameter("@gt_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(TSgrupa_ID))
            m_DB.FillDataSet(DS, "DelInfo")
            m_DB.Dispose()
            Return DS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DBase_DeleteInfo_TVRTKE(Tvrtke_ID As Integer) As DataSet
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet
            m_DB.Command = Nothing
            m_DB.SQL = "Osnovno_DeleteInfo_TVRTKE"
            m_DB.InitializeCommand()
            m_DB.Command.CommandTimeout = DB_timeout
            m_DB.AddParameter("@tv_id_pk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(Tvrtke_ID))
            m_DB.FillDataSet(DS, "DelInfo")
            m_DB.Dispose()
            Return DS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#End Region

#Region "Get"

#Region "Izvjesca"


    ''' <summary>
    ''' Returns the tax recapitulation rows for the range DateStart to DateEnd as a single
    ''' DataTable.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_FINANCIJSKO_REKAPITULACIJA_POREZA(DateStart As Date, DateEnd As Date) As DataTable
        Try
            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet
            Dim Total_Ukupno As Double = 0.0
            Dim Total_UkupnoUKasi As Double = 0.0
            'iz proceduru


            m_DB.SQL = "Izvjesca_Get_REKAPITULACIJA_POREZA" 'poziv preko procedure
            ' Here SQL is assigned before Command is cleared; either order works as long as both
            ' happen before InitializeCommand.
            m_DB.Command = Nothing
            m_DB.InitializeCommand() 'inicializijaclija dataabse komande
            m_DB.Command.CommandTimeout = DB_timeout 'čitanje vremena za timeout command-a

            ' Both bounds go through the date conversion helper and are sent as DateTime with size
            ' 12, matching the financial report below.
            m_DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            m_DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            m_DB.FillDataSet(DS, "Result")
            m_DB.Dispose()
            ' Only the first result table is returned; any further result sets the procedure
            ' produces are dropped with the DataSet.
            Return DS.Tables(0)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Builds a cls_izvj_Fin_OSNOVNO report object. Tax rows get a computed base column and running
    ''' totals, receipt range data comes from a second result table, and the daily cash figures come
    ''' from output parameters.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_FINANCIJSKO_OSNOVNO(DateStart As Date, DateEnd As Date) As cls_izvj_Fin_OSNOVNO
        Try
            Dim DNEVNI As Boolean

            ' A DateEnd in year 1 (the default value of an unset Date) selects a daily report.
            ' DateEnd is then set equal to DateStart, so @day_start and @day_end carry the same
            ' value.
            If DateEnd.Year = 1 Then
                DNEVNI = True
                DateEnd = DateStart
            Else
                DNEVNI = False
            End If

            Dim m_DB As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DS As New DataSet
            Dim Total_Ukupno As Double = 0.0
            Dim Total_UkupnoUKasi As Double = 0.0


            'iz proceduru
            m_DB.SQL = "Izvjesca_Get_FINANCIJSKO" 'poziv preko procedure
            m_DB.Command = Nothing
            m_DB.InitializeCommand() 'inicializijaclija dataabse komande
            m_DB.Command.CommandTimeout = DB_timeout 'čitanje vremena za timeout command-a


            ' All five breakdown flags are sent as False, so the procedure is asked for the basic
            ' summary only, with no per-employee, category, group, register or payment-type
            ' splits.
            m_DB.AddParameter("@use_po_djelatnicima", SqlDbType.Bit, 1, False)
            m_DB.AddParameter("@use_po_kategorijama_artikala", SqlDbType.Bit, 1, False)
            m_DB.AddParameter("@use_po_grupama_artikala", SqlDbType.Bit, 1, False)
            m_DB.AddParameter("@use_po_kasama", SqlDbType.Bit, 1, False)
            m_DB.AddParameter("@use_po_vrstama_placanja", SqlDbType.Bit, 1, False)
            ' This flag also decides, further down, whether the output parameters are read and
            ' which date fields of the report are filled.
            m_DB.AddParameter("@is_dnevni_izvjestaj", SqlDbType.Bit, 1, DNEVNI)

            ' These outputs start as DBNull and are read back from m_DB.Command.Parameters after
            ' FillDataSet. That is why Dispose waits until the report object is complete.
            m_DB.AddParameter_Output("@RET_DNEVNI_POLOG", SqlDbType.Decimal, 10, System.DBNull.Value)
            m_DB.AddParameter_Output("@RET_GOTOVINA_BLAGAJNA", SqlDbType.Decimal, 10, System.DBNull.Value)
            m_DB.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            m_DB.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            ' The code expects at least two result tables: table 0 with TOTAL, PDV and POV_NAK per
            ' row, and table 1 whose first row holds the receipt count and the first and last
            ' receipt.
            m_DB.FillDataSet(DS, "FinPeriodOsnovno")

            Dim _cls_izvj_Fin_OSNOVNO As New cls_izvj_Fin_OSNOVNO
            _cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable = DS.Tables(0)
            ' OSNOVICA is added to the procedure's table in memory and filled per row below; it is
            ' never sent back to the database.
            _cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable.Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))

            Dim i, count_rows As Integer

            Dim Ukupno, Pdv, Ppn As Double

            count_rows = _cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable.Rows.Count
            For i = 0 To count_rows - 1
                Ukupno = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable.Rows(i)("TOTAL"))
                Pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable.Rows(i)("PDV"))
                Ppn = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable.Rows(i)("POV_NAK"))
                ' The base is the total minus VAT and the refundable fee. For example, TOTAL 125,
                ' PDV 25, POV_NAK 0 gives OSNOVICA 100; null columns pass through the DB-to-APP
                ' double helper first.
                _cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable.Rows(i)("OSNOVICA") = Ukupno - Pdv - Ppn
            Next

            ' The second pass sums all four columns into the tot_ fields, adding onto whatever
            ' values a new cls_izvj_Fin_OSNOVNO starts with. An empty table leaves the totals at
            ' those values.
            count_rows = _cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable.Rows.Count
            For i = 0 To count_rows - 1
                _cls_izvj_Fin_OSNOVNO.tot_OSNOVICA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable.Rows(i)("OSNOVICA"))
                _cls_izvj_Fin_OSNOVNO.tot_TOTAL += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable.Rows(i)("TOTAL"))
                _cls_izvj_Fin_OSNOVNO.tot_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable.Rows(i)("PDV"))
                _cls_izvj_Fin_OSNOVNO.tot_POVRATNA_NAKNADA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(_cls_izvj_Fin_OSNOVNO.RekapitulacijaPoreza_DTable.Rows(i)("POV_NAK"))
            Next

            ' This requires table 1 to exist and to hold a row. If it does not, the indexer throws
            ' and the error surfaces through the rethrow below.
            _cls_izvj_Fin_OSNOVNO.UkupanBrojRacuna = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(1).Rows(0)("BrojRacuna"))

            _cls_izvj_Fin_OSNOVNO.PocetniRacun = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(1).Rows(0)("PocetniRacun"))
            ' Each receipt bound is read twice: as an integer number and as the full text form.
            _cls_izvj_Fin_OSNOVNO.PocetniRacunFull = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(1).Rows(0)("PocetniRacunFull"))

            _cls_izvj_Fin_OSNOVNO.ZavrsniRacun = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DS.Tables(1).Rows(0)("ZavrsniRacun"))
            _cls_izvj_Fin_OSNOVNO.ZavrsniRacunFull = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DS.Tables(1).Rows(0)("ZavrsniRacunFull"))

            ' The deposit and register cash are filled only for daily reports; for a period they
            ' keep the object's initial values.
            If DNEVNI = True Then

                ' A DBNull output means the procedure supplied no value, and it is mapped to 0
                ' rather than assigned.
                If m_DB.Command.Parameters("@RET_DNEVNI_POLOG").Value IsNot System.DBNull.Value Then
                    ' The parameter's Value is an Object and is converted implicitly on assignment
                    ' to DnevniPolog.
                    _cls_izvj_Fin_OSNOVNO.DnevniPolog = m_DB.Command.Parameters("@RET_DNEVNI_POLOG").Value
                Else
                    _cls_izvj_Fin_OSNOVNO.DnevniPolog = 0
                End If

                If m_DB.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value IsNot System.DBNull.Value Then
                    _cls_izvj_Fin_OSNOVNO.UkupnoUKasi = m_DB.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value
                Else
                    _cls_izvj_Fin_OSNOVNO.UkupnoUKasi = 0
                End If

            End If

            ' Period reports store both range ends. Daily reports store only SelectedDay, since
            ' DateEnd was forced equal to DateStart above.
            If DNEVNI = False Then
                _cls_izvj_Fin_OSNOVNO.enum_PeriodType = Enum_Period_Type.PERIOD
                _cls_izvj_Fin_OSNOVNO.SelectedDay_Start = DateStart
                _cls_izvj_Fin_OSNOVNO.SelectedDay_End = DateEnd
            Else
                _cls_izvj_Fin_OSNOVNO.enum_PeriodType = Enum_Period_Type.DNEVNO
                _cls_izvj_Fin_OSNOVNO.SelectedDay = DateStart
            End If


            m_DB.Dispose()
            Return _cls_izvj_Fin_OSNOVNO

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#End Region

End Class
