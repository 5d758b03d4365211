' Builds financial reports from the stored procedure Izvjesca_Get_FINANCIJSKO, with one method per
' report: by till, by till with payments, and by article group. Each method sends one grouping
' flag set to True, runs the procedure once, and copies the returned result sets, chosen by
' position, into a new report object. A DateEnd whose Year is 1 (the DateTime default) selects a
' daily report: DateEnd is set to DateStart, and two output parameters are read back as the daily
' deposit and the cash in the till. After mapping the tables, each method sets the period fields
' and then calls a final Fill or Check method on the report object, which runs on the data already
' placed there.
Imports System.Data.SqlClient


Partial Public Class cls_db_DATABASE

#Region "fields"
#End Region

#Region "Izvjesca"


    ''' <summary>
    ''' Builds the by-till report. It uses table 0 for turnover, table 1 for the per-till tax recap,
    ''' table 4 for the overall tax recap and row 0 of table 5 for receipt counts and numbers. It
    ''' adds a computed OSNOVICA column to both tax recaps and sums the overall recap into the tot_
    ''' fields.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_FINANCIJSKO_PO_KASAMA(ByVal DateStart As DateTime, ByVal DateEnd As DateTime) As cls_izvj_Fin_KASE
        Try
            Dim is_dnevni As Boolean
            ' Year 1 only occurs for an unset DateTime, so a caller that passes no end date gets a
            ' daily report. For example, passing any day as DateStart with DateEnd left as Nothing
            ' sends that same day as both @day_start and @day_end, with @is_dnevni_izvjestaj set
            ' to True.
            If DateEnd.Year = 1 Then
                '- dnevni izvjestaj
                is_dnevni = True
                DateEnd = DateStart
            Else
                is_dnevni = False
            End If

            ' A new API object and command are created on every call, so no command state is
            ' shared between reports.
            Dim api As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds_izvjestaj As New DataSet
            Dim dnevni_polog As Double = 0
            Dim gotovina_u_kasi As Double = 0

            With api
                .SQL = "Izvjesca_Get_FINANCIJSKO"
                ' The order matters here. .SQL is set first, the old command is cleared,
                ' InitializeCommand runs, and only then is CommandTimeout set on the command now
                ' held in .Command.
                .Command = Nothing
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout

                ' Of the five grouping flags, only @use_po_kasama is True. The position of each
                ' table read below depends on which flags are sent.
                .AddParameter("@use_po_djelatnicima", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_kategorijama_artikala", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_grupama_artikala", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_kasama", SqlDbType.Bit, 1, True)
                .AddParameter("@use_po_vrstama_placanja", SqlDbType.Bit, 1, False)

                .AddParameter("@is_dnevni_izvjestaj", SqlDbType.Bit, 1, is_dnevni)
                ' These two outputs are read after FillDataSet through api.Command.Parameters, and
                ' only in daily mode. They start as DBNull, and a DBNull result is mapped to 0
                ' further down.
                .AddParameter_Output("@RET_DNEVNI_POLOG", SqlDbType.Decimal, 10, DBNull.Value)
                .AddParameter_Output("@RET_GOTOVINA_BLAGAJNA", SqlDbType.Decimal, 10, DBNull.Value)
                ' In daily mode both dates hold the same value, because DateEnd was overwritten
                ' above.
                .AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
                .AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

                .FillDataSet(ds_izvjestaj, "FinPeriodDetaljno")
            End With

            Dim obj_izvjestaj As New cls_izvj_Fin_KASE

            ' These tables are assigned by reference, so the OSNOVICA column added below is added
            ' to the tables the report object holds. Tables 2 and 3 are not used by this report.
            obj_izvjestaj.Promet_PO_KASAMA_DTable = ds_izvjestaj.Tables(0)
            obj_izvjestaj.RekapitulacijaPoreza_PoKasama_DTable = ds_izvjestaj.Tables(1)
            obj_izvjestaj.RekapitulacijaPoreza_DTable = ds_izvjestaj.Tables(4)

            ' OSNOVICA must be added before the loops below write to it. Writing to a missing
            ' column would throw.
            obj_izvjestaj.RekapitulacijaPoreza_PoKasama_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
            obj_izvjestaj.RekapitulacijaPoreza_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))

            Dim xxx As Integer
            Dim l_ind As Integer
            Dim p_tot, p_pdv, p_povnak As Double

            xxx = obj_izvjestaj.RekapitulacijaPoreza_PoKasama_DTable.Rows.Count
            ' Each row gets OSNOVICA = TOTAL - PDV - POV_NAK, with each value read through the
            ' DB-to-app DOUBLE conversion. For example, TOTAL 125, PDV 25 and POV_NAK 0.5 give an
            ' OSNOVICA of 99.5. An empty table skips the loop, because the upper bound is -1.
            For l_ind = 0 To xxx - 1
                p_tot = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_PoKasama_DTable.Rows(l_ind)("TOTAL"))
                p_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_PoKasama_DTable.Rows(l_ind)("PDV"))
                p_povnak = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_PoKasama_DTable.Rows(l_ind)("POV_NAK"))
                obj_izvjestaj.RekapitulacijaPoreza_PoKasama_DTable.Rows(l_ind)("OSNOVICA") = p_tot - p_pdv - p_povnak
            Next

            ' The overall recap gets the same OSNOVICA calculation, because the totals loop below
            ' reads OSNOVICA from this table.
            xxx = obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows.Count
            For l_ind = 0 To xxx - 1
                p_tot = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("TOTAL"))
                p_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("PDV"))
                p_povnak = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("POV_NAK"))
                obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("OSNOVICA") = p_tot - p_pdv - p_povnak
            Next

            ' This reads row 0 of table 5 without checking it. If that table has no rows, the
            ' indexer throws, and the exception is rethrown by the Catch block.
            obj_izvjestaj.UkupanBrojRacuna = mod_convert_data_DB_To_APP_Get_INTEGER(ds_izvjestaj.Tables(5).Rows(0)("BrojRacuna"))

            obj_izvjestaj.PocetniRacun = mod_convert_data_DB_To_APP_Get_INTEGER(ds_izvjestaj.Tables(5).Rows(0)("PocetniRacun"))
            obj_izvjestaj.PocetniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(ds_izvjestaj.Tables(5).Rows(0)("PocetniRacunFull"))

            obj_izvjestaj.ZavrsniRacun = mod_convert_data_DB_To_APP_Get_INTEGER(ds_izvjestaj.Tables(5).Rows(0)("ZavrsniRacun"))
            obj_izvjestaj.ZavrsniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(ds_izvjestaj.Tables(5).Rows(0)("ZavrsniRacunFull"))


            ' The tot_ fields are added to with +=, starting from whatever values a new
            ' cls_izvj_Fin_KASE holds. They are not reset here, unlike in the article-group
            ' method.
            xxx = obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows.Count
            For l_ind = 0 To xxx - 1
                obj_izvjestaj.tot_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("OSNOVICA"))
                obj_izvjestaj.tot_TOTAL += mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("TOTAL"))
                obj_izvjestaj.tot_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("PDV"))
                obj_izvjestaj.tot_POVRATNA_NAKNADA += mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("POV_NAK"))
            Next


            ' In period mode the output parameters are ignored, and DnevniPolog and UkupnoUKasi
            ' are left untouched by this method.
            If is_dnevni Then
                If Not api.Command.Parameters("@RET_DNEVNI_POLOG").Value Is DBNull.Value Then
                    ' Value is an Object holding the decimal output, and it is converted
                    ' implicitly when assigned to the report property.
                    obj_izvjestaj.DnevniPolog = api.Command.Parameters("@RET_DNEVNI_POLOG").Value
                Else
                    obj_izvjestaj.DnevniPolog = 0
                End If

                If Not api.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value Is DBNull.Value Then
                    obj_izvjestaj.UkupnoUKasi = api.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value
                Else
                    obj_izvjestaj.UkupnoUKasi = 0
                End If
            End If

            ' Daily reports set only SelectedDay. Period reports set SelectedDay_Start and
            ' SelectedDay_End, and DateEnd here is the caller's real end date.
            If Not is_dnevni Then
                obj_izvjestaj.enum_PeriodType = Enum_Period_Type.PERIOD
                obj_izvjestaj.SelectedDay_Start = DateStart
                obj_izvjestaj.SelectedDay_End = DateEnd
            Else
                obj_izvjestaj.enum_PeriodType = Enum_Period_Type.DNEVNO
                obj_izvjestaj.SelectedDay = DateStart
            End If

            ' Fill_NEDEFINIRANO runs last, after every table, total and period field above has
            ' been set on the object.
            obj_izvjestaj.Fill_NEDEFINIRANO()

            ' Dispose runs only on the success path, just before the return.
            api.Dispose()
            Return obj_izvjestaj

        Catch ex As Exception
            ' The new exception keeps the caught message and the caught exception's
            ' InnerException, not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Builds the by-till report with payment data. It sends the same flags and dates as the
    ''' by-till method, but stores tables 0, 1 and 4 unchanged as RAW tables, plus tables 2 and 3 as
    ''' payment main and detail tables. It computes no OSNOVICA column and no tot_ sums, and leaves
    ''' further processing to Fill_ALL.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_FINANCIJSKO_PO_KASAMA_PLACANJA(ByVal DateStart As DateTime, ByVal DateEnd As DateTime) As cls_izvj_Fin_KASE_PLACANJA
        Try
            Dim is_dnevni As Boolean
            If DateEnd.Year = 1 Then
                '- dnevni izvjestaj
                is_dnevni = True
                DateEnd = DateStart
            Else
                is_dnevni = False
            End If

            Dim api As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds_izvjestaj As New DataSet
            Dim dnevni_polog As Double = 0
            Dim gotovina_u_kasi As Double = 0

            With api
                .SQL = "Izvjesca_Get_FINANCIJSKO"
                .Command = Nothing
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout

                .AddParameter("@use_po_djelatnicima", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_kategorijama_artikala", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_grupama_artikala", SqlDbType.Bit, 1, False)
                ' The flags are the same as in the by-till method. @use_po_vrstama_placanja stays
                ' False, yet tables 2 and 3 are still read as payment data.
                .AddParameter("@use_po_kasama", SqlDbType.Bit, 1, True)
                .AddParameter("@use_po_vrstama_placanja", SqlDbType.Bit, 1, False)

                .AddParameter("@is_dnevni_izvjestaj", SqlDbType.Bit, 1, is_dnevni)
                .AddParameter_Output("@RET_DNEVNI_POLOG", SqlDbType.Decimal, 10, DBNull.Value)
                .AddParameter_Output("@RET_GOTOVINA_BLAGAJNA", SqlDbType.Decimal, 10, DBNull.Value)
                .AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
                .AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

                .FillDataSet(ds_izvjestaj, "FinPeriodDetaljno")
            End With

            Dim obj_izvjestaj As New cls_izvj_Fin_KASE_PLACANJA

            ' Table positions match the by-till method: 0 for turnover, 1 for the per-till recap
            ' and 4 for the overall recap.
            obj_izvjestaj.Promet_PO_KASAMA_RAW_DTable = ds_izvjestaj.Tables(0)
            obj_izvjestaj.RekapitulacijaPoreza_RAW_PO_KASAMA_DTable = ds_izvjestaj.Tables(1)
            obj_izvjestaj.RekapitulacijaPoreza_RAW_DTable = ds_izvjestaj.Tables(4)

            ' Tables 2 and 3 are the ones the plain by-till method skips. They are stored here as
            ' the main and detail rows for payments per till.
            obj_izvjestaj.Promet_PO_KASAMA_PLACANJIMA_MAIN_RAW_DTable = ds_izvjestaj.Tables(2)
            obj_izvjestaj.Promet_PO_KASAMA_PLACANJIMA_DETAILS_RAW_DTable = ds_izvjestaj.Tables(3)

            ' The summary comes from row 0 of table 5, as in the by-till method.
            obj_izvjestaj.UkupanBrojRacuna = mod_convert_data_DB_To_APP_Get_INTEGER(ds_izvjestaj.Tables(5).Rows(0)("BrojRacuna"))

            obj_izvjestaj.PocetniRacun = mod_convert_data_DB_To_APP_Get_INTEGER(ds_izvjestaj.Tables(5).Rows(0)("PocetniRacun"))
            obj_izvjestaj.PocetniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(ds_izvjestaj.Tables(5).Rows(0)("PocetniRacunFull"))

            obj_izvjestaj.ZavrsniRacun = mod_convert_data_DB_To_APP_Get_INTEGER(ds_izvjestaj.Tables(5).Rows(0)("ZavrsniRacun"))
            obj_izvjestaj.ZavrsniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(ds_izvjestaj.Tables(5).Rows(0)("ZavrsniRacunFull"))

            ' The daily-only output handling is the same as above, with DBNull mapped to 0.
            If is_dnevni Then
                If Not api.Command.Parameters("@RET_DNEVNI_POLOG").Value Is DBNull.Value Then
                    obj_izvjestaj.DnevniPolog = api.Command.Parameters("@RET_DNEVNI_POLOG").Value
                Else
                    obj_izvjestaj.DnevniPolog = 0
                End If

                If Not api.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value Is DBNull.Value Then
                    obj_izvjestaj.UkupnoUKasi = api.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value
                Else
                    obj_izvjestaj.UkupnoUKasi = 0
                End If
            End If

            If Not is_dnevni Then
                obj_izvjestaj.enum_PeriodType = Enum_Period_Type.PERIOD
                obj_izvjestaj.SelectedDay_Start = DateStart
                obj_izvjestaj.SelectedDay_End = DateEnd
            Else
                obj_izvjestaj.enum_PeriodType = Enum_Period_Type.DNEVNO
                obj_izvjestaj.SelectedDay = DateStart
            End If

            ' Fill_ALL is called only after the RAW tables, the summary fields and the period
            ' fields are all assigned.
            obj_izvjestaj.Fill_ALL()

            api.Dispose()
            Return obj_izvjestaj

        Catch ex As Exception
            ' Errors are wrapped the same way as in the by-till method.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function



    Public Function DBase_Izvjesca_Get_FINANCIJSKO_PO_GRUPAMA_ARTIKALA(ByVal DateStart As DateTime, ByVal DateEnd As DateTime) As cls_izvj_Fin_GRUPE_ARTIKALA
        Try
            Dim is_dnevni As Boolean
            If DateEnd.Year = 1 Then
                '- dnevni izvjestaj
                is_dnevni = True
                DateEnd = DateStart
            Else
                is_dnevni = False
            End If

            Dim api As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds_izvjestaj As New DataSet
            Dim dnevni_polog As Double = 0
            Dim gotovina_u_kasi As Double = 0

            With api
                .SQL = "Izvjesca_Get_FINANCIJSKO"
                .Command = Nothing
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout

                .AddParameter("@use_po_djelatnicima", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_kategorijama_artikala", SqlDbType.Bit, 1, False)
                ' This is the only flag set to True in this method.
                .AddParameter("@use_po_grupama_artikala", SqlDbType.Bit, 1, True)
                .AddParameter("@use_po_kasama", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_vrstama_placanja", SqlDbType.Bit, 1, False)

                .AddParameter("@is_dnevni_izvjestaj", SqlDbType.Bit, 1, is_dnevni)
                .AddParameter_Output("@RET_DNEVNI_POLOG", SqlDbType.Decimal, 10, DBNull.Value)
                .AddParameter_Output("@RET_GOTOVINA_BLAGAJNA", SqlDbType.Decimal, 10, DBNull.Value)
                .AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
                .AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

                .FillDataSet(ds_izvjestaj, "FinPeriodDetaljno")
            End With

            Dim obj_izvjestaj As New cls_izvj_Fin_GRUPE_ARTIKALA

            obj_izvjestaj.Promet_Po_GRUPAMA_ARTIKALA_DTable = ds_izvjestaj.Tables(0)
            obj_izvjestaj.RekapitulacijaPoreza_PoGrupamaArtikala_DTable = ds_izvjestaj.Tables(1)
            ' The overall recap is table 2 here, not table 4 as in the till reports, because the
            ' result-set positions follow the flags that were sent.
            obj_izvjestaj.RekapitulacijaPoreza_DTable = ds_izvjestaj.Tables(2)

            ' OSNOVICA is added to both recap tables before the loops below fill it.
            obj_izvjestaj.RekapitulacijaPoreza_PoGrupamaArtikala_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
            obj_izvjestaj.RekapitulacijaPoreza_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))


            Dim xxx As Integer
            Dim l_ind As Integer
            Dim p_tot, p_pdv, p_povnak As Double

            ' The same TOTAL - PDV - POV_NAK calculation is applied to each per-group tax row.
            xxx = obj_izvjestaj.RekapitulacijaPoreza_PoGrupamaArtikala_DTable.Rows.Count
            For l_ind = 0 To xxx - 1
                p_tot = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_PoGrupamaArtikala_DTable.Rows(l_ind)("TOTAL"))
                p_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_PoGrupamaArtikala_DTable.Rows(l_ind)("PDV"))
                p_povnak = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_PoGrupamaArtikala_DTable.Rows(l_ind)("POV_NAK"))
                obj_izvjestaj.RekapitulacijaPoreza_PoGrupamaArtikala_DTable.Rows(l_ind)("OSNOVICA") = p_tot - p_pdv - p_povnak
            Next

            ' The overall recap also needs OSNOVICA, because the totals loop below reads it.
            xxx = obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows.Count
            For l_ind = 0 To xxx - 1
                p_tot = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("TOTAL"))
                p_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("PDV"))
                p_povnak = mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("POV_NAK"))
                obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("OSNOVICA") = p_tot - p_pdv - p_povnak
            Next

            ' The totals are zeroed before summing, so they reflect only the rows of the overall
            ' recap table.
            obj_izvjestaj.tot_OSNOVICA = 0
            obj_izvjestaj.tot_TOTAL = 0
            obj_izvjestaj.tot_PDV = 0
            obj_izvjestaj.tot_POVRATNA_NAKNADA = 0
            xxx = obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows.Count
            For l_ind = 0 To xxx - 1
                obj_izvjestaj.tot_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("OSNOVICA"))
                obj_izvjestaj.tot_TOTAL += mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("TOTAL"))
                obj_izvjestaj.tot_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("PDV"))
                obj_izvjestaj.tot_POVRATNA_NAKNADA += mod_convert_data_DB_To_APP_Get_DOUBLE(obj_izvjestaj.RekapitulacijaPoreza_DTable.Rows(l_ind)("POV_NAK"))
            Next


            ' This daily-only block runs before the summary fields are read. Its order relative to
            ' them does not matter, since all data was fetched by the single FillDataSet call.
            If is_dnevni Then
                If Not api.Command.Parameters("@RET_DNEVNI_POLOG").Value Is DBNull.Value Then
                    obj_izvjestaj.DnevniPolog = api.Command.Parameters("@RET_DNEVNI_POLOG").Value
                Else
                    obj_izvjestaj.DnevniPolog = 0
                End If

                If Not api.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value Is DBNull.Value Then
                    obj_izvjestaj.UkupnoUKasi = api.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value
                Else
                    obj_izvjestaj.UkupnoUKasi = 0
                End If
            End If

            ' In this layout the receipt summary is row 0 of table 3. An empty table makes the
            ' indexer throw.
            obj_izvjestaj.UkupanBrojRacuna = mod_convert_data_DB_To_APP_Get_INTEGER(ds_izvjestaj.Tables(3).Rows(0)("BrojRacuna"))

            obj_izvjestaj.PocetniRacun = mod_convert_data_DB_To_APP_Get_INTEGER(ds_izvjestaj.Tables(3).Rows(0)("PocetniRacun"))
            obj_izvjestaj.PocetniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(ds_izvjestaj.Tables(3).Rows(0)("PocetniRacunFull"))

            obj_izvjestaj.ZavrsniRacun = mod_convert_data_DB_To_APP_Get_INTEGER(ds_izvjestaj.Tables(3).Rows(0)("ZavrsniRacun"))
            obj_izvjestaj.ZavrsniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(ds_izvjestaj.Tables(3).Rows(0)("ZavrsniRacunFull"))


            ' The period fields are set the same way as in the till reports.
            If Not is_dnevni Then
                obj_izvjestaj.enum_PeriodType = Enum_Period_Type.PERIOD
                obj_izvjestaj.SelectedDay_Start = DateStart
                obj_izvjestaj.SelectedDay_End = DateEnd
            Else
                obj_izvjestaj.enum_PeriodType = Enum_Period_Type.DNEVNO
                obj_izvjestaj.SelectedDay = DateStart
            End If

            ' CheckForEmpty_ArticleGroup is called last, after all tables, totals and period
            ' fields are in place.
            obj_izvjestaj.CheckForEmpty_ArticleGroup()

            api.Dispose()
            Return obj_izvjestaj

        Catch ex As Exception
            ' Errors are rethrown with the same message and InnerException as the other two
            ' methods.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


#End Region


End Class
