' Builds three financial report objects from one stored procedure, Izvjesca_Get_FINANCIJSKO: per
' employee, per employee with payment types, and per payment type. Five bit flags on the procedure
' choose the grouping, and the code reads the returned tables by position. Each function takes the
' same path: decide between daily and period mode from DateEnd, run the procedure into a DataSet,
' hand selected tables to the report object, derive a tax base and totals where needed, copy
' invoice range data from table 4 and, in daily mode only, copy two output parameters. Each call
' creates its own cls_db_DATABASE_API instance and disposes it on both the success and the failure
' path.
Partial Public Class cls_db_DATABASE

#Region "Izvjesca"
#Region "Izvjesca : SQL : Financijska izvjesca"
#Region "FINANCIJSKO - po djelatnicima"
    ''' <summary>
    ''' Returns the per-employee report, using only tables 0, 3 and 4 of the result; this method
    ''' computes the OSNOVICA column and the tot_ sums itself rather than leaving them to the report
    ''' object.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_izvj_Fin_DJELATNICI
        Dim is_dnevni_izvjestaj As Boolean
        Dim DBApi As cls_db_DATABASE_API = Nothing
        Try

            ' A DateEnd with year 1 is the default Date value, so a caller that leaves the end
            ' date unset gets a single-day report. DateEnd is then copied from DateStart so the
            ' procedure receives the same day as both bounds: DateStart D with DateEnd left as
            ' Nothing gives daily mode, D to D.
            If DateEnd.Year = 1 Then
                is_dnevni_izvjestaj = True
                DateEnd = DateStart
            Else
                is_dnevni_izvjestaj = False
            End If

            '----------------
            DBApi = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds_TAB As DataSet = New DataSet
            Dim DnevniPolog_Kune As Double = 0
            Dim DnevniPolog_Euri As Double = 0

            DBApi.SQL = "Izvjesca_Get_FINANCIJSKO"
            DBApi.Command = Nothing
            DBApi.InitializeCommand()
            DBApi.Command.CommandTimeout = DB_timeout 'timeout
            ' Only the per-employee flag is on; the indexes used for ds_TAB.Tables below assume
            ' this flag combination, since the per-payment-type function reads the same indexes as
            ' different data.
            DBApi.AddParameter("@use_po_djelatnicima", SqlDbType.Bit, 1, True)
            DBApi.AddParameter("@use_po_kategorijama_artikala", SqlDbType.Bit, 1, False)
            DBApi.AddParameter("@use_po_grupama_artikala", SqlDbType.Bit, 1, False)
            DBApi.AddParameter("@use_po_kasama", SqlDbType.Bit, 1, False)
            DBApi.AddParameter("@use_po_vrstama_placanja", SqlDbType.Bit, 1, False)
            DBApi.AddParameter("@is_dnevni_izvjestaj", SqlDbType.Bit, 1, is_dnevni_izvjestaj)
            ' Both output parameters start as DBNull and are read back only in daily mode; for
            ' period reports, whatever the procedure writes to them is ignored.
            DBApi.AddParameter_Output("@RET_DNEVNI_POLOG", SqlDbType.Decimal, 10, DBNull.Value)
            DBApi.AddParameter_Output("@RET_GOTOVINA_BLAGAJNA", SqlDbType.Decimal, 10, DBNull.Value)
            DBApi.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DBApi.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            ' Loads every result set of the procedure into ds_TAB. The rest of the method
            ' addresses the tables by index, so the procedure's table order is a precondition.
            DBApi.FillDataSet(ds_TAB, "FinPeriodDetaljno")

            Dim FinObj As cls_izvj_Fin_DJELATNICI = New cls_izvj_Fin_DJELATNICI

            'TAB_1/Table 0
            FinObj.Promet_PO_DJELATNICIMA_DTable = ds_TAB.Tables(0)

            'TAB_3/Table 3                
            FinObj.RekapitulacijaPoreza_DTable = ds_TAB.Tables(3)

            'Dodaje polje : OSNOVICA
            FinObj.RekapitulacijaPoreza_DTable.Columns.Add("OSNOVICA", GetType(Double))
            ' The added OSNOVICA column goes onto the DataSet's own table 3, not a copy, and it
            ' stays empty until the loop below fills each row.
            Dim iROW As Integer
            Dim many_rows As Integer
            many_rows = FinObj.RekapitulacijaPoreza_DTable.Rows.Count

            Dim val_total As Double
            Dim val_pdv As Double
            Dim val_pov_nak As Double
            ' OSNOVICA (tax base) is TOTAL minus PDV minus POV_NAK, each read through the
            ' DB-to-app double converter. Example: TOTAL 125, PDV 25 and POV_NAK 0.5 give OSNOVICA
            ' 99.5. With no rows, the loop body never runs.
            For iROW = 0 To many_rows - 1
                val_total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("TOTAL"))
                val_pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("PDV"))
                val_pov_nak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("POV_NAK"))

                FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("OSNOVICA") = val_total - val_pdv - val_pov_nak
            Next

            'Total sva polja - zbroji sva zbrajajuca polja iz rekapitulacije
            many_rows = FinObj.RekapitulacijaPoreza_DTable.Rows.Count
            ' This second pass must follow the first because it reads the OSNOVICA values that
            ' loop wrote; it adds each of the four columns onto the matching tot_ field. Example:
            ' rows with OSNOVICA 99.5 and 40 add 139.5 to tot_OSNOVICA.
            For iROW = 0 To many_rows - 1
                FinObj.tot_OSNOVICA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("OSNOVICA"))
                FinObj.tot_TOTAL += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("TOTAL"))
                FinObj.tot_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("PDV"))
                FinObj.tot_POVRATNA_NAKNADA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("POV_NAK"))
            Next


            'TAB_4/Table 4                
            FinObj.UkupanBrojRacuna = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds_TAB.Tables(4).Rows(0)("BrojRacuna"))
            ' Invoice count and the first and last invoice (number and full text) come only from
            ' the first row of table 4; if that table has no rows, Rows(0) throws and control goes
            ' to the Catch block.
            FinObj.PocetniRacun = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds_TAB.Tables(4).Rows(0)("PocetniRacun"))
            FinObj.PocetniRacunFull = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds_TAB.Tables(4).Rows(0)("PocetniRacunFull"))
            FinObj.ZavrsniRacun = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds_TAB.Tables(4).Rows(0)("ZavrsniRacun"))
            FinObj.ZavrsniRacunFull = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds_TAB.Tables(4).Rows(0)("ZavrsniRacunFull"))
            ' In daily mode the two output parameters fill DnevniPolog and UkupnoUKasi, with
            ' DBNull mapped to 0 and any other value converted implicitly on assignment; in period
            ' mode both fields keep whatever the new object already holds.
            If is_dnevni_izvjestaj = True Then
                If DBApi.Command.Parameters("@RET_DNEVNI_POLOG").Value IsNot DBNull.Value Then
                    FinObj.DnevniPolog = DBApi.Command.Parameters("@RET_DNEVNI_POLOG").Value
                Else
                    FinObj.DnevniPolog = 0
                End If
                'GOTOVINA_BLAGAJNA
                If DBApi.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value IsNot DBNull.Value Then
                    FinObj.UkupnoUKasi = DBApi.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value
                Else
                    FinObj.UkupnoUKasi = 0
                End If
            End If

            'SET PERIOD TYPE
            If is_dnevni_izvjestaj = False Then
                ' Period reports store both bounds, while daily reports store only SelectedDay, so
                ' which date fields are set depends on enum_PeriodType.
                FinObj.enum_PeriodType = Enum_Period_Type.PERIOD
                FinObj.SelectedDay_Start = DateStart
                FinObj.SelectedDay_End = DateEnd
            Else
                FinObj.enum_PeriodType = Enum_Period_Type.DNEVNO
                FinObj.SelectedDay = DateStart
            End If

            DBApi.Dispose()

            Return FinObj

        Catch ex As Exception
            ' On any failure, the API object is disposed if it was created. A new plain Exception
            ' then carries the original message and the original's InnerException, so the caller
            ' sees neither the original exception type nor the original exception as the inner.
            If DBApi IsNot Nothing Then DBApi.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "FINANCIJSKO - po djelatnicima placanja"
    ''' <summary>
    ''' Returns the per-employee report with its payment breakdown. It sends exactly the same flags
    ''' as the first function, but it keeps tables 0 to 3 as raw tables and leaves the derived
    ''' values to the report object's Fill_ALL.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_izvj_Fin_DJELATNICI_PLACANJA
        Dim is_dnevni_izvjestaj As Boolean
        Dim DBApi As cls_db_DATABASE_API = Nothing
        Try

            ' Same rule as the first function: an unset DateEnd means a one-day report on
            ' DateStart.
            If DateEnd.Year = 1 Then
                is_dnevni_izvjestaj = True
                DateEnd = DateStart
            Else
                is_dnevni_izvjestaj = False
            End If
            '----------------
            DBApi = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds_TAB As DataSet = New DataSet
            Dim DnevniPolog_Kune As Double = 0
            Dim DnevniPolog_Euri As Double = 0

            DBApi.SQL = "Izvjesca_Get_FINANCIJSKO"
            DBApi.Command = Nothing
            DBApi.InitializeCommand()
            DBApi.Command.CommandTimeout = DB_timeout 'timeout
            DBApi.AddParameter("@use_po_djelatnicima", SqlDbType.Bit, 1, True)
            DBApi.AddParameter("@use_po_kategorijama_artikala", SqlDbType.Bit, 1, False)
            DBApi.AddParameter("@use_po_grupama_artikala", SqlDbType.Bit, 1, False)
            DBApi.AddParameter("@use_po_kasama", SqlDbType.Bit, 1, False)
            DBApi.AddParameter("@use_po_vrstama_placanja", SqlDbType.Bit, 1, False)
            DBApi.AddParameter("@is_dnevni_izvjestaj", SqlDbType.Bit, 1, is_dnevni_izvjestaj)
            DBApi.AddParameter_Output("@RET_DNEVNI_POLOG", SqlDbType.Decimal, 10, DBNull.Value)
            DBApi.AddParameter_Output("@RET_GOTOVINA_BLAGAJNA", SqlDbType.Decimal, 10, DBNull.Value)
            DBApi.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DBApi.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            DBApi.FillDataSet(ds_TAB, "FinPeriodDetaljno")
            Dim FinObj As cls_izvj_Fin_DJELATNICI_PLACANJA = New cls_izvj_Fin_DJELATNICI_PLACANJA


            'SET PERIOD TYPE
            If is_dnevni_izvjestaj = False Then
                FinObj.enum_PeriodType = Enum_Period_Type.PERIOD
                FinObj.SelectedDay_Start = DateStart
                FinObj.SelectedDay_End = DateEnd
            Else
                FinObj.enum_PeriodType = Enum_Period_Type.DNEVNO
                FinObj.SelectedDay = DateStart
            End If

            'DNEVNI IZVJESTAJ 
            If is_dnevni_izvjestaj = True Then
                ' Same daily-only handling of the output parameters, with DBNull mapped to 0.
                If DBApi.Command.Parameters("@RET_DNEVNI_POLOG").Value IsNot DBNull.Value Then
                    FinObj.DnevniPolog = DBApi.Command.Parameters("@RET_DNEVNI_POLOG").Value
                Else
                    FinObj.DnevniPolog = 0
                End If
                'GOTOVINA_BLAGAJNA
                If DBApi.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value IsNot DBNull.Value Then
                    FinObj.UkupnoUKasi = DBApi.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value
                Else
                    FinObj.UkupnoUKasi = 0
                End If
            End If


            'INFO o racunima -------------------------------------------------------------------------------------

            'TAB_4/Table 4                
            FinObj.UkupanBrojRacuna = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds_TAB.Tables(4).Rows(0)("BrojRacuna"))
            ' Invoice range data again comes from the first row of table 4, which must exist.
            FinObj.PocetniRacun = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds_TAB.Tables(4).Rows(0)("PocetniRacun"))
            FinObj.PocetniRacunFull = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds_TAB.Tables(4).Rows(0)("PocetniRacunFull"))
            FinObj.ZavrsniRacun = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds_TAB.Tables(4).Rows(0)("ZavrsniRacun"))
            FinObj.ZavrsniRacunFull = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds_TAB.Tables(4).Rows(0)("ZavrsniRacunFull"))
            'Info o racunima -------------------------------------------------------------------------------------


            FinObj.Promet_PO_DJELATNICIMA_RAW_DTable = ds_TAB.Tables(0)                              'TAB detaljno promet
            ' Under the per-employee flag, tables 1 and 2 are taken as per-employee payment data,
            ' main and details; the per-payment-type function reads the same indexes as
            ' payment-type tables because it sends a different flag.
            FinObj.Promet_PO_DJELATNICIMA_PLACANJIMA_MAIN_RAW_DTable = ds_TAB.Tables(1)             'TAB promet po vrstama placanja MAIN
            FinObj.Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_RAW_DTable = ds_TAB.Tables(2)          'TAB promet po vrstama placanja DETAILS
            FinObj.RekapitulacijaPoreza_RAW_DTable = ds_TAB.Tables(3)                               'TAB rekapitulacija poreza

            ' Fill_ALL works from the four RAW tables assigned just above, so those assignments
            ' have to stay before this call. No OSNOVICA column or tot_ sums are computed in this
            ' method itself.
            FinObj.Fill_ALL()

            DBApi.Dispose()

            Return FinObj

        Catch ex As Exception
            If DBApi IsNot Nothing Then DBApi.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region "FINANCIJSKO - po vrstama placanja"
    ''' <summary>
    ''' Returns the per-payment-type report. It is the only one of the three that turns on the
    ''' payment-type flag instead of the employee flag, and it computes OSNOVICA on two tables but
    ''' takes totals only from table 3.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(ByVal DateStart As Date, ByVal DateEnd As Date) As cls_izvj_Fin_VRSTE_PLACANJA
        Dim is_dnevni_izvjestaj As Boolean
        Dim DBApi As cls_db_DATABASE_API = Nothing
        Try

            If DateEnd.Year = 1 Then
                is_dnevni_izvjestaj = True
                DateEnd = DateStart
            Else
                is_dnevni_izvjestaj = False
            End If

            '----------------
            DBApi = New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim ds_TAB As DataSet = New DataSet
            Dim DnevniPolog_Kune As Double = 0
            Dim DnevniPolog_Euri As Double = 0

            DBApi.SQL = "Izvjesca_Get_FINANCIJSKO"
            DBApi.Command = Nothing
            DBApi.InitializeCommand()
            DBApi.Command.CommandTimeout = DB_timeout 'timeout
            DBApi.AddParameter("@use_po_djelatnicima", SqlDbType.Bit, 1, False)
            DBApi.AddParameter("@use_po_kategorijama_artikala", SqlDbType.Bit, 1, False)
            DBApi.AddParameter("@use_po_grupama_artikala", SqlDbType.Bit, 1, False)
            DBApi.AddParameter("@use_po_kasama", SqlDbType.Bit, 1, False)
            ' With this flag on, tables 0 to 2 hold payment-type data rather than per-employee
            ' data, and tables 3 and 4 are read the same way as in the other functions.
            DBApi.AddParameter("@use_po_vrstama_placanja", SqlDbType.Bit, 1, True)
            DBApi.AddParameter("@is_dnevni_izvjestaj", SqlDbType.Bit, 1, is_dnevni_izvjestaj)
            DBApi.AddParameter_Output("@RET_DNEVNI_POLOG", SqlDbType.Decimal, 10, DBNull.Value)
            DBApi.AddParameter_Output("@RET_GOTOVINA_BLAGAJNA", SqlDbType.Decimal, 10, DBNull.Value)
            DBApi.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            DBApi.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
            DBApi.FillDataSet(ds_TAB, "FinPeriodDetaljno")

            Dim FinObj As cls_izvj_Fin_VRSTE_PLACANJA = New cls_izvj_Fin_VRSTE_PLACANJA
            ' Provisional period type: the daily/period block near the end overwrites it, and that
            ' later value is what the caller receives.
            FinObj.enum_PeriodType = Enum_Period_Type.PERIOD
            'TAB_0/Table 0
            FinObj.Promet_PO_NACINU_PLACANJA_MAIN_DTable = ds_TAB.Tables(0)
            'TAB_1/Table 1                       

            FinObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable = ds_TAB.Tables(1)

            ' Table 2 is a tax recap split by payment type, and table 3 is the overall tax recap;
            ' each gets its own OSNOVICA column below.
            FinObj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable = ds_TAB.Tables(2)
            'TAB_3/Table 3                
            FinObj.RekapitulacijaPoreza_DTable = ds_TAB.Tables(3)

            ' Runs on the four tables just assigned, before any OSNOVICA column is added, so it
            ' sees only the columns the procedure returned.
            FinObj.Fill_DataTable_PoNacinuPlacanja_SYS()


            'RekapitulacijaPoreza_PoVrstamaPlacanja_DTable
            'Dodaje polje : OSNOVICA
            FinObj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Columns.Add("OSNOVICA", GetType(Double))
            FinObj.RekapitulacijaPoreza_DTable.Columns.Add("OSNOVICA", GetType(Double))
            Dim iROW As Integer
            Dim many_rows As Integer
            ' The split recap in table 2 gets the same per-row base as the overall one: TOTAL
            ' minus PDV minus POV_NAK, so TOTAL 50, PDV 10 and POV_NAK 0 give 40. No totals are
            ' taken from this table.
            many_rows = FinObj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows.Count

            Dim val_total As Double
            Dim val_pdv As Double
            Dim val_pov_nak As Double
            For iROW = 0 To many_rows - 1
                val_total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iROW)("TOTAL"))
                val_pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iROW)("PDV"))
                val_pov_nak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iROW)("POV_NAK"))

                FinObj.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(iROW)("OSNOVICA") = val_total - val_pdv - val_pov_nak
            Next


            ' The same base calculation then runs on the overall recap in table 3, whose OSNOVICA
            ' values feed the totals loop after it.
            many_rows = FinObj.RekapitulacijaPoreza_DTable.Rows.Count

            For iROW = 0 To many_rows - 1
                val_total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("TOTAL"))
                val_pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("PDV"))
                val_pov_nak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("POV_NAK"))

                FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("OSNOVICA") = val_total - val_pdv - val_pov_nak
            Next

            'RekapitulacijaPoreza_DTable
            'Total sva polja - zbroji sva zbrajajuca polja iz rekapitulacije
            many_rows = FinObj.RekapitulacijaPoreza_DTable.Rows.Count
            ' The tot_ fields are summed only from table 3, so the split recap in table 2 adds
            ' nothing to them. This loop has to run after the one above, which fills the OSNOVICA
            ' values it reads.
            For iROW = 0 To many_rows - 1
                FinObj.tot_OSNOVICA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("OSNOVICA"))
                FinObj.tot_TOTAL += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("TOTAL"))
                FinObj.tot_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("PDV"))
                FinObj.tot_POVRATNA_NAKNADA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(FinObj.RekapitulacijaPoreza_DTable.Rows(iROW)("POV_NAK"))
            Next

            'TAB_4/Table 4                
            FinObj.UkupanBrojRacuna = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds_TAB.Tables(4).Rows(0)("BrojRacuna"))
            ' First row of table 4 again; if that table is empty, Rows(0) throws and control goes
            ' to the Catch block.
            FinObj.PocetniRacun = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds_TAB.Tables(4).Rows(0)("PocetniRacun"))
            FinObj.PocetniRacunFull = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds_TAB.Tables(4).Rows(0)("PocetniRacunFull"))
            FinObj.ZavrsniRacun = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ds_TAB.Tables(4).Rows(0)("ZavrsniRacun"))
            FinObj.ZavrsniRacunFull = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ds_TAB.Tables(4).Rows(0)("ZavrsniRacunFull"))
            ' Daily mode only: both output values are copied, with DBNull mapped to 0; in period
            ' mode they are left untouched.
            If is_dnevni_izvjestaj = True Then
                If DBApi.Command.Parameters("@RET_DNEVNI_POLOG").Value IsNot DBNull.Value Then
                    FinObj.DnevniPolog = DBApi.Command.Parameters("@RET_DNEVNI_POLOG").Value
                Else
                    FinObj.DnevniPolog = 0
                End If
                'GOTOVINA_BLAGAJNA
                If DBApi.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value IsNot DBNull.Value Then
                    FinObj.UkupnoUKasi = DBApi.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value
                Else
                    FinObj.UkupnoUKasi = 0
                End If
            End If

            'SET PERIOD TYPE
            If is_dnevni_izvjestaj = False Then
                FinObj.enum_PeriodType = Enum_Period_Type.PERIOD
                FinObj.SelectedDay_Start = DateStart
                FinObj.SelectedDay_End = DateEnd
            Else
                FinObj.enum_PeriodType = Enum_Period_Type.DNEVNO
                FinObj.SelectedDay = DateStart
            End If
            '----------------

            DBApi.Dispose()

            Return FinObj

        Catch ex As Exception
            ' Same failure handling as the other two functions: dispose if created, then rethrow
            ' as a plain Exception with the original message.
            If DBApi IsNot Nothing Then DBApi.Dispose()
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#End Region
#End Region

End Class
