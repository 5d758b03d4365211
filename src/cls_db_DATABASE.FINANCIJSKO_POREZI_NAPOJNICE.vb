' Builds three financial report objects from SQL Server stored procedures: turnover by payment
' method with tax recap, turnover by article category with tax recap, and tips. Each method opens
' a cls_db_DATABASE_API on the configured connection string and adds the procedure parameters. It
' fills a DataSet, hands result tables to a report class by position, and disposes the wrapper.
' The first two methods call the same procedure and switch on a different flag, which changes
' which tables come back and in what order. Both add an OSNOVICA column computed as TOTAL minus
' PDV minus POV_NAK. Any exception is rethrown as a plain Exception carrying the caught message
' and the caught exception's InnerException.
Imports System.Data.SqlClient

Partial Public Class cls_db_DATABASE


#Region "Izvjesca"
    ''' <summary>
    ''' Returns the payment-method report with per-row OSNOVICA, tax totals, payable totals per
    ''' payment method and receipt range; for a single day it also fills the deposit and
    ''' cash-in-register figures from output parameters.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA_POREZI(DateStart As Date, DateEnd As Date) As cls_izvj_Fin_VRSTE_PLACANJA_POREZI
        Try

            Dim IsPeriod_Oneday As Boolean
            ' A Date left at its default has year 1, so an unset end date means a one-day report;
            ' DateEnd is then set to DateStart so @day_start and @day_end both carry that same
            ' day.
            If DateEnd.Year = 1 Then
                IsPeriod_Oneday = True
                DateEnd = DateStart
            Else
                IsPeriod_Oneday = False
            End If

            Dim DB_ As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DSet_ As New DataSet

            Dim Total As Double = 0
            Dim ECR_total_GLOBAL_EURO As Double = 0


            With DB_
                .SQL = "Izvjesca_Get_FINANCIJSKO"
                ' The command is cleared and rebuilt after .SQL is set; the next line dereferences
                ' .Command, so InitializeCommand must have created it, and all parameters are
                ' added afterwards.
                .Command = Nothing
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout
                ' Only @use_po_vrstama_placanja is True here, which selects the result layout read
                ' below by index: tables 0 to 3 hold turnover and tax data, table 4 the receipt
                ' summary.
                .AddParameter("@use_po_djelatnicima", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_kategorijama_artikala", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_grupama_artikala", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_kasama", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_vrstama_placanja", SqlDbType.Bit, 1, True)
                .AddParameter("@is_dnevni_izvjestaj", SqlDbType.Bit, 1, IsPeriod_Oneday)
                ' These two output parameters are read back from DB_.Command after FillDataSet
                ' returns, and only in the one-day case.
                .AddParameter_Output("@RET_DNEVNI_POLOG", SqlDbType.Decimal, 10, DBNull.Value)
                .AddParameter_Output("@RET_GOTOVINA_BLAGAJNA", SqlDbType.Decimal, 10, DBNull.Value)
                .AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
                .AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
                .FillDataSet(DSet_, "FinPeriodDetaljno")
            End With

            Dim Dnevni_Pazar As New cls_izvj_Fin_VRSTE_PLACANJA_POREZI

            With Dnevni_Pazar
                .enum_PeriodType = Enum_Period_Type.PERIOD
                ' Tables are taken strictly by position, so reordering the procedure's result sets
                ' would silently put data into the wrong properties.
                .Promet_PO_NACINU_PLACANJA_MAIN_DTable = DSet_.Tables(0)
                .Promet_PO_NACINU_PLACANJA_DETAILS_DTable = DSet_.Tables(1)
                .RekapitulacijaPoreza_PoVrstamaPlacanja_DTable = DSet_.Tables(2)
                .RekapitulacijaPoreza_DTable = DSet_.Tables(3)
                .Fill_DataTable_PoNacinuPlacanja_SYS()
                ' The loops below read Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet, so these two
                ' fill calls run before them.
                Call .Fill_DataSet_PoPlacanjimaPorezi()

                ' Columns.Add throws DuplicateNameException if the table already has OSNOVICA, so
                ' the procedure's result tables must not contain that column.
                .RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
                .RekapitulacijaPoreza_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))

                Dim tbl_count As Integer
                Dim rows_count As Integer

                Dim total_ As Double
                Dim pdv_ As Double
                Dim pov_nak_ As Double

                tbl_count = .Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Count
                'osnovica pdv
                For ii As Integer = 0 To tbl_count - 1
                    ' Every table in the per-payment tax DataSet gets its own OSNOVICA column
                    ' before the nested loop at the end fills it.
                    .Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ii).Columns.Add("OSNOVICA", Type.GetType("System.Double"))
                Next

                'Rekapitulacija PO NACINU PLACANJA
                tbl_count = .RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows.Count
                For ii As Integer = 0 To tbl_count - 1
                    ' OSNOVICA is the tax base: TOTAL 12.50 with PDV 2.40 and POV_NAK 0.10 gives
                    ' 12.50 - 2.40 - 0.10 = 10.00; values go through
                    ' mod_convert_data_DB_To_APP_Get_DOUBLE before the arithmetic.
                    total_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(ii).Item("TOTAL"))
                    pdv_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(ii).Item("PDV"))
                    pov_nak_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(ii).Item("POV_NAK"))

                    .RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(ii).Item("OSNOVICA") = total_ - pdv_ - pov_nak_
                Next

                'Rekapitulacija po poreznim stopama
                tbl_count = .RekapitulacijaPoreza_DTable.Rows.Count
                For ii As Integer = 0 To tbl_count - 1
                    total_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_DTable.Rows(ii).Item("TOTAL"))
                    pdv_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_DTable.Rows(ii).Item("PDV"))
                    pov_nak_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_DTable.Rows(ii).Item("POV_NAK"))

                    .RekapitulacijaPoreza_DTable.Rows(ii).Item("OSNOVICA") = total_ - pdv_ - pov_nak_
                Next

                tbl_count = .RekapitulacijaPoreza_DTable.Rows.Count
                For ii As Integer = 0 To tbl_count - 1
                    ' Grand totals come from the per-tax-rate table only and are added onto
                    ' whatever the tot_ fields already hold; unlike the category report, no reset
                    ' or rounding is done here.
                    .tot_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_DTable.Rows(ii).Item("OSNOVICA"))
                    .tot_TOTAL += mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_DTable.Rows(ii).Item("TOTAL"))
                    .tot_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_DTable.Rows(ii).Item("PDV"))
                    .tot_POVRATNA_NAKNADA += mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_DTable.Rows(ii).Item("POV_NAK"))
                Next

                tbl_count = .Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Count
                ' Same TOTAL - PDV - POV_NAK rule, applied to every row of every table in the
                ' DataSet.
                For ii As Integer = 0 To tbl_count - 1 'POVRATNA NAKNADA+OSN
                    rows_count = .Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ii).Rows.Count
                    For jj As Integer = 0 To rows_count - 1
                        total_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ii).Rows(jj).Item("TOTAL"))
                        pdv_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ii).Rows(jj).Item("PDV"))
                        pov_nak_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ii).Rows(jj).Item("POV_NAK"))

                        .Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(ii).Rows(jj).Item("OSNOVICA") = total_ - pdv_ - pov_nak_

                    Next
                Next

                Dim np_id_pk_val As Integer
                Dim tot_value As Double

                ' TOTAL_ZA_PLACANJE holds, per payment-method row, the amount returned by
                ' GetPlacanje_Total_By_ID for that row's np_id_pk.
                .RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Columns.Add("TOTAL_ZA_PLACANJE", Type.GetType("System.Double"))

                For i As Integer = 0 To .RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows.Count - 1
                    ' np_id_pk must be present in table 2; it is the key passed to the report
                    ' object's lookup on the next line.
                    np_id_pk_val = mod_convert_data_DB_To_APP_Get_INTEGER(.RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(i).Item("np_id_pk"))
                    tot_value = .GetPlacanje_Total_By_ID(np_id_pk_val)
                    .RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(i).Item("TOTAL_ZA_PLACANJE") = tot_value
                Next


                ' Receipt count and first and last receipt come from the first row of table 4; an
                ' empty table throws here and ends up in the Catch.
                .UkupanBrojRacuna = mod_convert_data_DB_To_APP_Get_INTEGER(DSet_.Tables(4).Rows(0).Item("BrojRacuna"))
                .PocetniRacun = mod_convert_data_DB_To_APP_Get_INTEGER(DSet_.Tables(4).Rows(0).Item("PocetniRacun"))
                .PocetniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(DSet_.Tables(4).Rows(0).Item("PocetniRacunFull"))
                .ZavrsniRacun = mod_convert_data_DB_To_APP_Get_INTEGER(DSet_.Tables(4).Rows(0).Item("ZavrsniRacun"))
                .ZavrsniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(DSet_.Tables(4).Rows(0).Item("ZavrsniRacunFull"))

                If IsPeriod_Oneday Then
                    ' A NULL output value becomes 0; otherwise the decimal is assigned directly.
                    If Not (DB_.Command.Parameters("@RET_DNEVNI_POLOG").Value Is DBNull.Value) Then
                        .DnevniPolog = DB_.Command.Parameters("@RET_DNEVNI_POLOG").Value
                    Else
                        .DnevniPolog = 0
                    End If

                    If Not (DB_.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value Is DBNull.Value) Then
                        .UkupnoUKasi = DB_.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value
                    Else
                        .UkupnoUKasi = 0
                    End If

                End If

                If IsPeriod_Oneday = False Then
                    .enum_PeriodType = Enum_Period_Type.PERIOD
                    .SelectedDay_Start = DateStart
                    .SelectedDay_End = DateEnd
                Else
                    .enum_PeriodType = Enum_Period_Type.DNEVNO
                    .SelectedDay = DateStart
                End If

            End With


            ' Disposal only happens on the success path, after the output parameters have been
            ' read from DB_.Command.
            DB_.Dispose()

            Return Dnevni_Pazar
        Catch ex As Exception
            ' The new exception keeps ex.Message and ex.InnerException but not ex itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the article-category report: category turnover, tax recap per category and per tax
    ''' rate, rounded grand totals, receipt range, and one-day cash figures.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_FINANCIJSKO_PO_KATEGORIJAMA_POREZI(DateStart As Date, DateEnd As Date) As cls_izvj_Fin_KATEGORIJE_POREZI
        Try

            Dim IsPeriod_Oneday As Boolean
            ' Same one-day rule as the payment-method report: an end date with year 1 is replaced
            ' by the start date.
            If DateEnd.Year = 1 Then
                IsPeriod_Oneday = True
                DateEnd = DateStart
            Else
                IsPeriod_Oneday = False
            End If

            Dim DB_ As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DSet_ As New DataSet

            Dim Total As Double = 0
            Dim ECR_total_GLOBAL_EURO As Double = 0

            With DB_
                .SQL = "Izvjesca_Get_FINANCIJSKO"
                .Command = Nothing
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout
                .AddParameter("@use_po_djelatnicima", SqlDbType.Bit, 1, False)
                ' Only @use_po_kategorijama_artikala is True, so this layout has three data tables
                ' (0 to 2) and the receipt summary in table 3, one index earlier than in the
                ' payment-method report.
                .AddParameter("@use_po_kategorijama_artikala", SqlDbType.Bit, 1, True)
                .AddParameter("@use_po_grupama_artikala", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_kasama", SqlDbType.Bit, 1, False)
                .AddParameter("@use_po_vrstama_placanja", SqlDbType.Bit, 1, False)
                .AddParameter("@is_dnevni_izvjestaj", SqlDbType.Bit, 1, IsPeriod_Oneday)
                .AddParameter_Output("@RET_DNEVNI_POLOG", SqlDbType.Decimal, 10, DBNull.Value)
                .AddParameter_Output("@RET_GOTOVINA_BLAGAJNA", SqlDbType.Decimal, 10, DBNull.Value)
                .AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
                .AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))
                .FillDataSet(DSet_, "FinPeriodDetaljno")
            End With

            Dim Dnevni_Pazar As New cls_izvj_Fin_KATEGORIJE_POREZI

            With Dnevni_Pazar
                .enum_PeriodType = Enum_Period_Type.PERIOD

                ' Tables are mapped by position; the procedure's result order for this flag
                ' decides what lands in each property.
                .Promet_PO_KATEGORIJAMA_DTable = DSet_.Tables(0)
                .RekapitulacijaPoreza_PoKategorijama_FULL_DTable = DSet_.Tables(1)
                .RekapitulacijaPoreza_DTable = DSet_.Tables(2)


                ' Both recap tables get an OSNOVICA column before the loops fill it; an existing
                ' column of that name would make Add throw.
                .RekapitulacijaPoreza_PoKategorijama_FULL_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
                .RekapitulacijaPoreza_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))

                Dim tbl_count As Integer

                Dim total_ As Double
                Dim pdv_ As Double
                Dim pov_nak_ As Double

                tbl_count = .RekapitulacijaPoreza_PoKategorijama_FULL_DTable.Rows.Count
                For ii As Integer = 0 To tbl_count - 1

                    total_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_PoKategorijama_FULL_DTable.Rows(ii).Item("TOTAL"))
                    pdv_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_PoKategorijama_FULL_DTable.Rows(ii).Item("PDV"))
                    pov_nak_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_PoKategorijama_FULL_DTable.Rows(ii).Item("POV_NAK"))

                    ' Example: TOTAL 100, PDV 20, POV_NAK 0 stores OSNOVICA 80.
                    .RekapitulacijaPoreza_PoKategorijama_FULL_DTable.Rows(ii).Item("OSNOVICA") = total_ - pdv_ - pov_nak_
                Next

                'Rekapitulacija po poreznim stopama

                tbl_count = .RekapitulacijaPoreza_DTable.Rows.Count
                For ii As Integer = 0 To tbl_count - 1

                    total_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_DTable.Rows(ii).Item("TOTAL"))
                    pdv_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_DTable.Rows(ii).Item("PDV"))
                    pov_nak_ = mod_convert_data_DB_To_APP_Get_DOUBLE(.RekapitulacijaPoreza_DTable.Rows(ii).Item("POV_NAK"))

                    .RekapitulacijaPoreza_DTable.Rows(ii).Item("OSNOVICA") = total_ - pdv_ - pov_nak_

                Next

                ' Runs after OSNOVICA is filled in both recap tables, so anything it reads from
                ' that column is already set.
                .Fill_RekapitulacijaPoreza_ROBA_USLUGA()


                ' The totals are reset to 0 before summing, so the result does not depend on the
                ' object's initial values.
                .tot_POVRATNA_NAKNADA = mod_public_ROUND_DOUBLE(0, 2)
                .tot_TOTAL = mod_public_ROUND_DOUBLE(0, 2)
                .tot_OSNOVICA = mod_public_ROUND_DOUBLE(0, 2)
                .tot_PDV = mod_public_ROUND_DOUBLE(0, 2)

                ' Grand totals are summed from the per-tax-rate rows only, not from the category
                ' rows.
                For Each row As DataRow In .RekapitulacijaPoreza_DTable.Rows
                    .tot_TOTAL += mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL"))
                    .tot_POVRATNA_NAKNADA += mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("POV_NAK"))
                    .tot_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("OSNOVICA"))
                    .tot_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("PDV"))
                Next


                ' Rounding to 2 decimals happens once after summing, so floating-point drift such
                ' as 0.1 + 0.2 = 0.30000000000000004 is reported as 0.30.
                .tot_POVRATNA_NAKNADA = mod_public_ROUND_DOUBLE(.tot_POVRATNA_NAKNADA, 2)
                .tot_TOTAL = mod_public_ROUND_DOUBLE(.tot_TOTAL, 2)
                .tot_OSNOVICA = mod_public_ROUND_DOUBLE(.tot_OSNOVICA, 2)
                .tot_PDV = mod_public_ROUND_DOUBLE(.tot_PDV, 2)


                ' The receipt summary is table 3 in this layout; a missing first row throws and is
                ' rethrown by the Catch.
                .UkupanBrojRacuna = mod_convert_data_DB_To_APP_Get_INTEGER(DSet_.Tables(3).Rows(0).Item("BrojRacuna"))
                .PocetniRacun = mod_convert_data_DB_To_APP_Get_INTEGER(DSet_.Tables(3).Rows(0).Item("PocetniRacun"))
                .PocetniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(DSet_.Tables(3).Rows(0).Item("PocetniRacunFull"))
                .ZavrsniRacun = mod_convert_data_DB_To_APP_Get_INTEGER(DSet_.Tables(3).Rows(0).Item("ZavrsniRacun"))
                .ZavrsniRacunFull = mod_convert_data_DB_To_APP_Get_TEXT(DSet_.Tables(3).Rows(0).Item("ZavrsniRacunFull"))

                If IsPeriod_Oneday Then
                    ' As in the payment-method report, a NULL output becomes 0, and these figures
                    ' are set only for a one-day report.
                    If Not (DB_.Command.Parameters("@RET_DNEVNI_POLOG").Value Is DBNull.Value) Then
                        .DnevniPolog = DB_.Command.Parameters("@RET_DNEVNI_POLOG").Value
                    Else
                        .DnevniPolog = 0
                    End If

                    If Not (DB_.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value Is DBNull.Value) Then
                        .UkupnoUKasi = DB_.Command.Parameters("@RET_GOTOVINA_BLAGAJNA").Value
                    Else
                        .UkupnoUKasi = 0
                    End If

                End If

                If IsPeriod_Oneday = False Then
                    .enum_PeriodType = Enum_Period_Type.PERIOD
                    .SelectedDay_Start = DateStart
                    .SelectedDay_End = DateEnd
                Else
                    .enum_PeriodType = Enum_Period_Type.DNEVNO
                    .SelectedDay = DateStart
                End If

            End With


            DB_.Dispose()

            Return Dnevni_Pazar
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the tips report for the given range and period type; unlike the other two methods,
    ''' the caller chooses the period type and DateEnd is passed through unchanged.
    ''' </summary>
    Public Function DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(DateStart As Date, DateEnd As Date, inEnumPeriod As Enum_Period_Type) As cls_izvj_Fin_NAPOJNICE
        Try

            Dim DB_ As New cls_db_DATABASE_API(DB_settings.v_CONNECTION_STRING)
            Dim DSet_ As New DataSet

            Dim Total As Double = 0
            Dim ECR_total_GLOBAL_EURO As Double = 0

            With DB_
                .SQL = "Izvjesca_Get_FINANCIJSKO_NAPOJNICE"
                .Command = Nothing
                .InitializeCommand()
                .Command.CommandTimeout = DB_timeout

                ' Exactly one period flag is added, its name chosen by inEnumPeriod and its value
                ' always False; an enum value outside these three cases adds no flag at all.
                Select Case inEnumPeriod
                    Case Enum_Period_Type.DNEVNO
                        .AddParameter("@is_period_dnevni", SqlDbType.Bit, 1, False)
                    Case Enum_Period_Type.PERIOD
                        .AddParameter("@is_period_nadnevak", SqlDbType.Bit, 1, False)
                    Case Enum_Period_Type.VRIJEME
                        .AddParameter("@is_period_vrijeme", SqlDbType.Bit, 1, False)
                End Select
                ' No year-1 check is done here, so a default DateEnd is converted and sent as is.
                .AddParameter("@day_start", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateStart))
                .AddParameter("@day_end", SqlDbType.DateTime, 12, mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

                .FillDataSet(DSet_, "FinNapojnice")
            End With

            Dim newCLS As New cls_izvj_Fin_NAPOJNICE

            With newCLS

                ' The period type comes from the argument; DNEVNO fills SelectedDay, any other
                ' type fills the start and end dates.
                .enum_PeriodType = inEnumPeriod

                If inEnumPeriod <> Enum_Period_Type.DNEVNO Then
                    .SelectedDay_Start = DateStart
                    .SelectedDay_End = DateEnd
                Else
                    .SelectedDay = DateStart
                End If

                ' Only the first result table is kept, as the raw per-employee tips data.
                .Promet_PO_DJELATNICIMA_NAPOJNICE_RAW_DTable = DSet_.Tables(0)


                ' Fill_ALL is called after the raw table and the period fields are set, so it runs
                ' with both already populated.
                .Fill_ALL()

            End With


            ' The wrapper is disposed before returning; the report keeps its reference to the
            ' DataTable from DSet_.
            DB_.Dispose()

            Return newCLS
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region


End Class
