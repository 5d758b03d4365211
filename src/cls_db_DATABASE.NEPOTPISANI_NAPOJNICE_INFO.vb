' Reads unsigned (nepotpisani) invoice data through cls_db_DATABASE_API stored-procedure calls,
' using the configured connection string and DB_timeout. One function loads invoice headers for a
' date range into a list object, which then builds its filtered table and totals. The other reads
' three counts and three timestamps from output parameters and derives the hours elapsed since
' each timestamp. Both follow the same call order: clear Command, set SQL, call InitializeCommand,
' then set the timeout and add parameters, execute, and Dispose.
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class cls_db_DATABASE

#Region " DBase get data"

#Region " Pregledi "

    ''' <summary>
    ''' Returns a cls_preg_Napojnice_FISK_NEPOTPISANI_List filled from the first table of the
    ''' procedure's result, with the requested range stored on it and sorting reset to index 0 and
    ''' an empty description.
    ''' </summary>
    Public Function DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NEPOTPISANI_NAPOJNICE(ByVal DateStart As DateTime, ByVal DateEnd As DateTime) As cls_preg_Napojnice_FISK_NEPOTPISANI_List
        Try
            Dim DB_API As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds As New DataSet

            '### STORED PROCEDURE ###
            DB_API.Command = Nothing
            DB_API.SQL = "Pregledi_Get_RACUNI_ZAGLAVLJE"
            ' Command was set to Nothing just above, so this call must come before any use of
            ' Command.CommandTimeout or AddParameter.
            DB_API.InitializeCommand()

            '### INPUT params - timeframe ###
            DB_API.Command.CommandTimeout = DB_timeout
            ' Both range bounds are converted by mod_convert_data_APP_To_DB_Get_DATE before
            ' binding. The original DateStart and DateEnd values are kept for the returned object.
            DB_API.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DB_API.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            ' The bit is passed as True on every call, so this method only ever asks for that
            ' variant of the procedure's output.
            DB_API.AddParameter("@use_nap_nepotpisani", SqlDbType.Bit, 1, True)

            '### execute the proc ###
            DB_API.FillDataSet(ds, "racuni_list")

            Dim ReturnObj As New cls_preg_Napojnice_FISK_NEPOTPISANI_List
            ReturnObj.Selected_Day_START = DateStart
            ReturnObj.Selected_Day_END = DateEnd
            ' The table is taken by index 0, not by the "racuni_list" name. If the procedure
            ' returns no result set, this line throws and the Catch block rethrows.
            ReturnObj.ListaRacuna_DTable_FULL = ds.Tables(0)
            ' The full table has to be assigned before the filter table is built, and totals are
            ' recalculated only after that.
            ReturnObj.Create_DTable_FILTER_2_DANA()
            ReturnObj.Recalculate_TOTALS()
            ReturnObj.SortBy_Index = 0
            ReturnObj.SortBy_Description = ""

            DB_API.Dispose()

            Return ReturnObj
        Catch ex As Exception
            ' The new exception carries the caught message and the caught exception's
            ' InnerException, not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "RACUNI - nepotpisani račun info"

    Public Function DBase_Pregledi_Get_RACUNI_NEPOTPISANI_INFO() As cls_fis_NEPOTPISANI_RACUNI_INFO
        Try
            Dim DB_API As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)

            '### STORED PROCEDURE ###
            DB_API.Command = Nothing
            DB_API.SQL = "Pregledi_Get_RACUNI_NEPOTPISANI_COUNT"
            DB_API.InitializeCommand()

            '### OUTPUT params ###
            DB_API.Command.CommandTimeout = DB_timeout
            ' All six outputs start as DBNull, so any value the procedure leaves unset is read
            ' back as DBNull below.
            DB_API.AddParameter_Output("@Nefisk_Racuni_Count", SqlDbType.Int, 12, DBNull.Value)
            DB_API.AddParameter_Output("@Nefisk_Top_Vrijeme", SqlDbType.DateTime, 12, DBNull.Value)
            DB_API.AddParameter_Output("@Nefisk_Napojnice_Count", SqlDbType.Int, 12, DBNull.Value)
            DB_API.AddParameter_Output("@Nefisk_Napojnice_Top_Vrijeme", SqlDbType.DateTime, 12, DBNull.Value)
            DB_API.AddParameter_Output("@Nefisk_ERacun_Count", SqlDbType.Int, 12, DBNull.Value)
            DB_API.AddParameter_Output("@Nefisk_ERacun_Top_Vrijeme", SqlDbType.DateTime, 12, DBNull.Value)

            '### execute the proc ###
            DB_API.ExecuteStoredProcedure()

            Dim ReturnOBJ As New cls_fis_NEPOTPISANI_RACUNI_INFO


            '### process results ###
            If Not DB_API.Command.Parameters("@Nefisk_Racuni_Count").Value Is DBNull.Value Then
                ReturnOBJ.Nepotpisani_Racuni_COUNT = CType(DB_API.Command.Parameters("@Nefisk_Racuni_Count").Value, Integer)
            Else
                ReturnOBJ.Nepotpisani_Racuni_COUNT = 0
            End If

            If Not DB_API.Command.Parameters("@Nefisk_Top_Vrijeme").Value Is DBNull.Value Then
                ReturnOBJ.Nepotpisani_Racuni_TOP_Vrijeme = CType(DB_API.Command.Parameters("@Nefisk_Top_Vrijeme").Value, DateTime)
            Else
                ' A NULL timestamp becomes Nothing. That value is still passed to
                ' mod_public_Get_TimeSpan below.
                ReturnOBJ.Nepotpisani_Racuni_TOP_Vrijeme = Nothing
            End If

            If Not DB_API.Command.Parameters("@Nefisk_Napojnice_Count").Value Is DBNull.Value Then
                ReturnOBJ.Nepotpisane_Napojnice_COUNT = CType(DB_API.Command.Parameters("@Nefisk_Napojnice_Count").Value, Integer)
            Else
                ReturnOBJ.Nepotpisane_Napojnice_COUNT = 0
            End If

            If Not DB_API.Command.Parameters("@Nefisk_Napojnice_Top_Vrijeme").Value Is DBNull.Value Then
                ReturnOBJ.Nepotpisane_Napojnice_TOP_Vrijeme = CType(DB_API.Command.Parameters("@Nefisk_Napojnice_Top_Vrijeme").Value, DateTime)
            Else
                ReturnOBJ.Nepotpisane_Napojnice_TOP_Vrijeme = Nothing
            End If


            If Not DB_API.Command.Parameters("@Nefisk_ERacun_Count").Value Is DBNull.Value Then
                ReturnOBJ.Nepotpisani_ERacuni_COUNT = CType(DB_API.Command.Parameters("@Nefisk_ERacun_Count").Value, Integer)
            Else
                ReturnOBJ.Nepotpisani_ERacuni_COUNT = 0
            End If

            If Not DB_API.Command.Parameters("@Nefisk_ERacun_Top_Vrijeme").Value Is DBNull.Value Then
                ReturnOBJ.Nepotpisani_ERacuni_TOP_Vrijeme = CType(DB_API.Command.Parameters("@Nefisk_ERacun_Top_Vrijeme").Value, DateTime)
            Else
                ReturnOBJ.Nepotpisani_ERacuni_TOP_Vrijeme = Nothing
            End If

            ' CInt rounds TotalHours half-to-even. For example, 2.5 hours becomes 2, 3.5 becomes
            ' 4, and 2.6 becomes 3. Now() is read separately for each of the three spans.
            Dim NEPOTPISANI_RACUNI_TimeSpan As TimeSpan = mod_public_Get_TimeSpan(ReturnOBJ.Nepotpisani_Racuni_TOP_Vrijeme, Now())
            ReturnOBJ.Nepotpisani_Racuni_TOP_Sati_Razlika = CInt(NEPOTPISANI_RACUNI_TimeSpan.TotalHours)

            Dim NEPOTPISANE_NAPOJNICE_TimeSpan As TimeSpan = mod_public_Get_TimeSpan(ReturnOBJ.Nepotpisane_Napojnice_TOP_Vrijeme, Now())
            ReturnOBJ.Nepotpisane_Napojnice_TOP_Sati_Razlika = CInt(NEPOTPISANE_NAPOJNICE_TimeSpan.TotalHours)

            Dim NEPOTPISANI_ERACUNI_TimeSpan As TimeSpan = mod_public_Get_TimeSpan(ReturnOBJ.Nepotpisani_ERacuni_TOP_Vrijeme, Now())
            ReturnOBJ.Nepotpisani_ERacuni_TOP_Sati_Razlika = CInt(NEPOTPISANI_ERACUNI_TimeSpan.TotalHours)


            DB_API.Dispose()

            Return ReturnOBJ
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#End Region

End Class
