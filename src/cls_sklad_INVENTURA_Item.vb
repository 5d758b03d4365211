' Holds one INVENTURA record's header values and its result rows, and derives grouped summary
' tables and grand totals from those rows. Recalculate_ALL rebuilds six fresh tables from
' GetDataTable_Empty_Rekapitulacija_Poreza and feeds each visible row of Result_DView into the
' NABAVA and ZADUZENJE AddOrUpdate methods, which group rows by is_pdv_id_fk. The Recalculate_Rest
' methods then fill in the columns that were not summed, and the Count_ fields are totalled last.
' Result_DView must be assigned before any method here is called. The public tables, views and
' Count_ fields are current only after Recalculate_ALL has run.
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Public Class cls_sklad_INVENTURA_Item

    Public ID As Integer = -1
    Public Broj As Integer = -1
    ''' <summary>
    ''' Initialized to the current local date and time when the object is constructed.
    ''' </summary>
    Public Nadnevak As DateTime = Now
    Public Napomena As String = ""

    Public SortBy_Index As Integer = -1
    Public SortBy_Description As String = ""

    Public Proknjizeno As Boolean

    Public Result_DTable As DataTable
    ''' <summary>
    ''' Every method here reads Result_DView, not Result_DTable, so the view's RowFilter decides
    ''' which rows count. Each row must carry the is_ and gpdv_ columns read below.
    ''' </summary>
    Public Result_DView As DataView

    ''' <summary>
    ''' Sums of the is_zat_ columns over every row of Result_DView, set by Recalculate_ALL. These
    ''' include rows whose is_pdv_id_fk converts to -1, which the summary tables skip.
    ''' </summary>
    Public Count_Zateceno_POVRATNA_NAKNADA As Double
    Public Count_Zateceno_Nabava_OSNOVICA As Double
    Public Count_Zateceno_Zaduzenje_OSNOVICA As Double
    Public Count_Zateceno_Zaduzenje_PDV As Double
    Public Count_Zateceno_Zaduzenje_UKUPNO As Double

    ''' <summary>
    ''' Count_Razlika_Count_POVRATNA_NAKNADA sums is_tot_pov_naknada straight from the result rows.
    ''' The other Razlika totals are read back from the NABAVA and ZADUZENJE FULL tables, so they
    ''' leave out rows skipped for is_pdv_id_fk -1.
    ''' </summary>
    Public Count_Razlika_Count_POVRATNA_NAKNADA As Double
    Public Count_Razlika_Nabava_OSNOVICA As Double
    Public Count_Razlika_Nabava_PDV As Double
    Public Count_Razlika_Nabava_UKUPNO As Double
    Public Count_Razlika_Zaduzenje_OSNOVICA As Double
    Public Count_Razlika_Zaduzenje_PDV As Double
    Public Count_Razlika_Zaduzenje_UKUPNO As Double

    'public sva razlika po pdv
    Public Rekap_Poreza_Razlika_NABAVA_FULL_DTable As DataTable
    ''' <summary>
    ''' Each summary table holds one row per is_pdv_id_fk. FULL takes every row, VISAK only rows
    ''' with is_kol_razlika above zero, and MANJAK only rows below zero, so a row with zero
    ''' difference appears in FULL alone.
    ''' </summary>
    Public Rekap_Poreza_Razlika_NABAVA_VISAK_DTable As DataTable
    Public Rekap_Poreza_Razlika_NABAVA_MANJAK_DTable As DataTable
    Public Rekap_Poreza_Razlika_NABAVA_FULL_DView As DataView
    Public Rekap_Poreza_Razlika_NABAVA_VISAK_DView As DataView
    Public Rekap_Poreza_Razlika_NABAVA_MANJAK_DView As DataView

    'public sva razlika po pdv
    Public Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable As DataTable
    ''' <summary>
    ''' Same three-way split as the NABAVA tables. These are built from is_tot_ukupno, with OSNOVICA
    ''' and PDV derived from it; NABAVA instead sums is_tot_pros_nab_vpc as OSNOVICA and derives PDV
    ''' and TOTAL.
    ''' </summary>
    Public Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable As DataTable
    Public Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable As DataTable
    Public Rekap_Poreza_Razlika_ZADUZENJE_FULL_DView As DataView
    Public Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DView As DataView
    Public Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DView As DataView

    ''' <summary>
    ''' The order of steps matters. Each row is accumulated first, then each group is completed,
    ''' then views are rebound, and only then are totals read back from the completed FULL tables.
    ''' </summary>
    Public Sub Recalculate_ALL()

        ' New empty tables on every call, so running Recalculate_ALL twice does not double the
        ' group sums.
        Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable = GetDataTable_Empty_Rekapitulacija_Poreza()
        Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable = GetDataTable_Empty_Rekapitulacija_Poreza()
        Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable = GetDataTable_Empty_Rekapitulacija_Poreza()
        Rekap_Poreza_Razlika_NABAVA_FULL_DTable = GetDataTable_Empty_Rekapitulacija_Poreza()
        Rekap_Poreza_Razlika_NABAVA_VISAK_DTable = GetDataTable_Empty_Rekapitulacija_Poreza()
        Rekap_Poreza_Razlika_NABAVA_MANJAK_DTable = GetDataTable_Empty_Rekapitulacija_Poreza()


        For i = 0 To Result_DView.Count - 1

            ' A value of zero matches neither branch below, so such a row reaches only the FULL
            ' tables.
            Dim is_kol_razlika As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(Result_DView.Item(i).Item("is_kol_razlika"))

            ' Every row is offered to FULL; a row whose is_pdv_id_fk converts to -1 is dropped
            ' inside the AddOrUpdate methods, not here.
            RekapPoreza_NABAVA_AddOrUpdate_Item_FULL(Result_DView.Item(i))
            RekapPoreza_ZADUZENJE_AddOrUpdate_Item_FULL(Result_DView.Item(i))

            If is_kol_razlika > 0 Then
                RekapPoreza_NABAVA_AddOrUpdate_Item_VISAK(Result_DView.Item(i))
                RekapPoreza_ZADUZENJE_AddOrUpdate_Item_VISAK(Result_DView.Item(i))
            ElseIf is_kol_razlika < 0 Then
                RekapPoreza_NABAVA_AddOrUpdate_Item_MANJAK(Result_DView.Item(i))
                RekapPoreza_ZADUZENJE_AddOrUpdate_Item_MANJAK(Result_DView.Item(i))
            End If

        Next

        ' Must follow the accumulation loop, because these derive the missing columns once from
        ' each group's summed figure rather than per row.
        RekapPoreza_ZADUZENJE_FULL_Recalculate_Rest()
        RekapPoreza_ZADUZENJE_VISAK_Recalculate_Rest()
        RekapPoreza_ZADUZENJE_MANJAK_Recalculate_Rest()

        RekapPoreza_NABAVA_FULL_Recalculate_Rest()
        RekapPoreza_NABAVA_VISAK_Recalculate_Rest()
        RekapPoreza_NABAVA_MANJAK_Recalculate_Rest()



        ' Views are reassigned because the tables were replaced above. A view or binding kept from
        ' an earlier call still points at the discarded tables.
        Rekap_Poreza_Razlika_ZADUZENJE_FULL_DView = Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.DefaultView
        Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DView = Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable.DefaultView
        Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DView = Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable.DefaultView

        Rekap_Poreza_Razlika_NABAVA_FULL_DView = Rekap_Poreza_Razlika_NABAVA_FULL_DTable.DefaultView
        Rekap_Poreza_Razlika_NABAVA_VISAK_DView = Rekap_Poreza_Razlika_NABAVA_VISAK_DTable.DefaultView
        Rekap_Poreza_Razlika_NABAVA_MANJAK_DView = Rekap_Poreza_Razlika_NABAVA_MANJAK_DTable.DefaultView

        ' Ascending by percentage, so groups list from the lowest gpdv_postotak up.
        Rekap_Poreza_Razlika_ZADUZENJE_FULL_DView.Sort = "gpdv_postotak"
        Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DView.Sort = "gpdv_postotak"
        Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DView.Sort = "gpdv_postotak"
        Rekap_Poreza_Razlika_NABAVA_FULL_DView.Sort = "gpdv_postotak"
        Rekap_Poreza_Razlika_NABAVA_VISAK_DView.Sort = "gpdv_postotak"
        Rekap_Poreza_Razlika_NABAVA_MANJAK_DView.Sort = "gpdv_postotak"


        ' Reset before summing, because the loops below use += and would otherwise carry over the
        ' previous call's values.
        Count_Zateceno_POVRATNA_NAKNADA = 0
        Count_Zateceno_Nabava_OSNOVICA = 0
        Count_Zateceno_Zaduzenje_OSNOVICA = 0
        Count_Zateceno_Zaduzenje_PDV = 0
        Count_Zateceno_Zaduzenje_UKUPNO = 0
        Count_Razlika_Count_POVRATNA_NAKNADA = 0
        Count_Razlika_Nabava_OSNOVICA = 0
        Count_Razlika_Nabava_PDV = 0
        Count_Razlika_Nabava_UKUPNO = 0
        Count_Razlika_Zaduzenje_OSNOVICA = 0
        Count_Razlika_Zaduzenje_PDV = 0
        Count_Razlika_Zaduzenje_UKUPNO = 0

        ' Walks the same view as the first loop, so rows hidden by its filter are excluded here
        ' too.
        For Each oRow As DataRowView In Result_DView

            Count_Zateceno_POVRATNA_NAKNADA += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("is_zat_pov_naknada"))

            Count_Zateceno_Nabava_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("is_zat_tot_pros_nab_vpc"))
            Count_Zateceno_Zaduzenje_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("is_zat_osnovica"))
            Count_Zateceno_Zaduzenje_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("is_zat_pdv"))
            Count_Zateceno_Zaduzenje_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("is_zat_ukupno"))

            Count_Razlika_Count_POVRATNA_NAKNADA += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("is_tot_pov_naknada"))


        Next

        ' Reads PDV and TOTAL only after RekapPoreza_NABAVA_FULL_Recalculate_Rest has filled them.
        ' These are therefore sums of per-group rounded figures, e.g. groups with PDV 2.00 and
        ' 3.13 give 5.13.
        For Each oRow As DataRow In Rekap_Poreza_Razlika_NABAVA_FULL_DTable.Rows
            Count_Razlika_Nabava_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("OSNOVICA"))
            Count_Razlika_Nabava_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("PDV"))
            Count_Razlika_Nabava_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("TOTAL"))
        Next

        For Each oRow As DataRow In Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.Rows
            Count_Razlika_Zaduzenje_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("OSNOVICA"))
            Count_Razlika_Zaduzenje_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("PDV"))
            Count_Razlika_Zaduzenje_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("TOTAL"))
        Next

        ' Each total goes through mod_public_ROUND_DOUBLE with two places only at the end; the
        ' additions above run on unrounded doubles.
        Count_Zateceno_POVRATNA_NAKNADA = mod_public_ROUND_DOUBLE(Count_Zateceno_POVRATNA_NAKNADA, 2)
        Count_Zateceno_Nabava_OSNOVICA = mod_public_ROUND_DOUBLE(Count_Zateceno_Nabava_OSNOVICA, 2)
        Count_Zateceno_Zaduzenje_OSNOVICA = mod_public_ROUND_DOUBLE(Count_Zateceno_Zaduzenje_OSNOVICA, 2)
        Count_Zateceno_Zaduzenje_PDV = mod_public_ROUND_DOUBLE(Count_Zateceno_Zaduzenje_PDV, 2)
        Count_Zateceno_Zaduzenje_UKUPNO = mod_public_ROUND_DOUBLE(Count_Zateceno_Zaduzenje_UKUPNO, 2)
        Count_Razlika_Count_POVRATNA_NAKNADA = mod_public_ROUND_DOUBLE(Count_Razlika_Count_POVRATNA_NAKNADA, 2)
        Count_Razlika_Nabava_OSNOVICA = mod_public_ROUND_DOUBLE(Count_Razlika_Nabava_OSNOVICA, 2)
        Count_Razlika_Nabava_PDV = mod_public_ROUND_DOUBLE(Count_Razlika_Nabava_PDV, 2)
        Count_Razlika_Nabava_UKUPNO = mod_public_ROUND_DOUBLE(Count_Razlika_Nabava_UKUPNO, 2)
        Count_Razlika_Zaduzenje_OSNOVICA = mod_public_ROUND_DOUBLE(Count_Razlika_Zaduzenje_OSNOVICA, 2)
        Count_Razlika_Zaduzenje_PDV = mod_public_ROUND_DOUBLE(Count_Razlika_Zaduzenje_PDV, 2)
        Count_Razlika_Zaduzenje_UKUPNO = mod_public_ROUND_DOUBLE(Count_Razlika_Zaduzenje_UKUPNO, 2)

    End Sub

    ''' <summary>
    ''' Linear scan of Result_DView for a row whose is_ar_id_fk equals in_ID, returning True at the
    ''' first match. Because it walks the view, a row hidden by the view's filter is reported as
    ''' absent.
    ''' </summary>
    Public Function ArtikalExistsIn_List(ByVal in_ID As Integer) As Boolean

        Try

            Dim val_ar_id_fk As Integer = -1

            For i = 0 To Result_DView.Count - 1

                val_ar_id_fk = mod_convert_data_DB_To_APP_Get_INTEGER(Result_DView.Item(i).Item("is_ar_id_fk"))

                If val_ar_id_fk = in_ID Then
                    Return True

                End If

            Next

            Return False

        Catch ex As Exception
            ' Any failure, such as Result_DView still being Nothing, is logged through
            ' mod_log_ErrorFileWrite with the fixed code string prefixed. It is reported as False,
            ' so callers see the same result as for a missing item.
            mod_log_ErrorFileWrite("4534632309" & vbNewLine & ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Groups by is_pdv_id_fk using a linear search. A matching row has TOTAL, OSNOVICA and PDV
    ''' raised by is_tot_ukupno, is_tot_osnovica and is_tot_pdv; otherwise a new row starts with
    ''' TOTAL only. RekapPoreza_ZADUZENJE_FULL_Recalculate_Rest later overwrites OSNOVICA and PDV
    ''' from TOTAL, so only TOTAL carries through.
    ''' </summary>
    Private Sub RekapPoreza_ZADUZENJE_AddOrUpdate_Item_FULL(ByVal inRow As DataRowView)

        ' A converted value of -1 keeps the row out of this table.
        If mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) = -1 Then Exit Sub

        Dim is_stavka_already_exists As Boolean = False
        For i = 0 To Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.Rows.Count - 1
            If mod_convert_data_DB_To_APP_Get_INTEGER(Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.Rows(i).Item("is_pdv_id_fk")) = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) Then
                is_stavka_already_exists = True
                ' Each addition is rounded to two places as it is stored, e.g. TOTAL 125.00 plus
                ' is_tot_ukupno 10.00 leaves 135.00.
                Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.Rows(i)("TOTAL") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.Rows(i).Item("TOTAL")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_ukupno")), 2)
                Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.Rows(i)("OSNOVICA") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.Rows(i).Item("OSNOVICA")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_osnovica")), 2)
                Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.Rows(i)("PDV") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.Rows(i).Item("PDV")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_pdv")), 2)

                ' At most one summary row exists per is_pdv_id_fk, so the search stops at the
                ' first match.
                Exit Sub
            End If
        Next

        If Not is_stavka_already_exists Then
            ' Values are positional and must follow the column order of
            ' GetDataTable_Empty_Rekapitulacija_Poreza. The first TOTAL is stored unrounded, and
            ' OSNOVICA and PDV start as DBNull, which a later match adds to through the converter.
            Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.Rows.Add(inRow.Item("is_pdv_id_fk"), inRow.Item("gpdv_name"), inRow.Item("gpdv_postotak"), DBNull.Value, DBNull.Value, inRow.Item("is_tot_ukupno"))
        End If


    End Sub


    ''' <summary>
    ''' Same grouping as the FULL version. Recalculate_ALL calls it only for rows with
    ''' is_kol_razlika above zero.
    ''' </summary>
    Private Sub RekapPoreza_ZADUZENJE_AddOrUpdate_Item_VISAK(ByVal inRow As DataRowView)

        If mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) = -1 Then Exit Sub

        Dim is_stavka_already_exists As Boolean = False
        For i = 0 To Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable.Rows.Count - 1
            If mod_convert_data_DB_To_APP_Get_INTEGER(Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable.Rows(i).Item("is_pdv_id_fk")) = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) Then
                is_stavka_already_exists = True
                Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable.Rows(i)("TOTAL") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable.Rows(i).Item("TOTAL")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_ukupno")), 2)
                Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable.Rows(i)("OSNOVICA") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable.Rows(i).Item("OSNOVICA")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_osnovica")), 2)
                Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable.Rows(i)("PDV") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable.Rows(i).Item("PDV")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_pdv")), 2)

                Exit Sub
            End If
        Next

        If Not is_stavka_already_exists Then
            Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable.Rows.Add(inRow.Item("is_pdv_id_fk"), inRow.Item("gpdv_name"), inRow.Item("gpdv_postotak"), DBNull.Value, DBNull.Value, inRow.Item("is_tot_ukupno"))
        End If

    End Sub

    ''' <summary>
    ''' Same grouping as the FULL version. Recalculate_ALL calls it only for rows with
    ''' is_kol_razlika below zero.
    ''' </summary>
    Private Sub RekapPoreza_ZADUZENJE_AddOrUpdate_Item_MANJAK(ByVal inRow As DataRowView)

        If mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) = -1 Then Exit Sub

        Dim is_stavka_already_exists As Boolean = False
        For i = 0 To Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable.Rows.Count - 1
            If mod_convert_data_DB_To_APP_Get_INTEGER(Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable.Rows(i).Item("is_pdv_id_fk")) = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) Then
                is_stavka_already_exists = True
                Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable.Rows(i)("TOTAL") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable.Rows(i).Item("TOTAL")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_ukupno")), 2)
                Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable.Rows(i)("OSNOVICA") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable.Rows(i).Item("OSNOVICA")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_osnovica")), 2)
                Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable.Rows(i)("PDV") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable.Rows(i).Item("PDV")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_pdv")), 2)

                Exit Sub
            End If
        Next

        If Not is_stavka_already_exists Then
            Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable.Rows.Add(inRow.Item("is_pdv_id_fk"), inRow.Item("gpdv_name"), inRow.Item("gpdv_postotak"), DBNull.Value, DBNull.Value, inRow.Item("is_tot_ukupno"))
        End If

    End Sub


    ''' <summary>
    ''' Groups by is_pdv_id_fk and sums only is_tot_pros_nab_vpc into OSNOVICA. PDV and TOTAL stay
    ''' DBNull until RekapPoreza_NABAVA_FULL_Recalculate_Rest derives them from the group sum.
    ''' </summary>
    Private Sub RekapPoreza_NABAVA_AddOrUpdate_Item_FULL(ByVal inRow As DataRowView)

        If mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) = -1 Then Exit Sub

        Dim is_stavka_already_exists As Boolean = False
        For i = 0 To Rekap_Poreza_Razlika_NABAVA_FULL_DTable.Rows.Count - 1
            If mod_convert_data_DB_To_APP_Get_INTEGER(Rekap_Poreza_Razlika_NABAVA_FULL_DTable.Rows(i).Item("is_pdv_id_fk")) = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) Then
                is_stavka_already_exists = True
                Rekap_Poreza_Razlika_NABAVA_FULL_DTable.Rows(i)("OSNOVICA") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_NABAVA_FULL_DTable.Rows(i).Item("OSNOVICA")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_pros_nab_vpc")), 2)

                Exit Sub
            End If
        Next

        If Not is_stavka_already_exists Then
            ' In this positional order the value lands in OSNOVICA, the fourth column.
            Rekap_Poreza_Razlika_NABAVA_FULL_DTable.Rows.Add(inRow.Item("is_pdv_id_fk"), inRow.Item("gpdv_name"), inRow.Item("gpdv_postotak"), inRow.Item("is_tot_pros_nab_vpc"), DBNull.Value, DBNull.Value)
        End If

    End Sub


    ''' <summary>
    ''' NABAVA grouping as in the FULL version, reached only for rows with is_kol_razlika above
    ''' zero.
    ''' </summary>
    Private Sub RekapPoreza_NABAVA_AddOrUpdate_Item_VISAK(ByVal inRow As DataRowView)

        If mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) = -1 Then Exit Sub

        Dim is_stavka_already_exists As Boolean = False
        For i = 0 To Rekap_Poreza_Razlika_NABAVA_VISAK_DTable.Rows.Count - 1
            If mod_convert_data_DB_To_APP_Get_INTEGER(Rekap_Poreza_Razlika_NABAVA_VISAK_DTable.Rows(i).Item("is_pdv_id_fk")) = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) Then
                is_stavka_already_exists = True
                Rekap_Poreza_Razlika_NABAVA_VISAK_DTable.Rows(i)("OSNOVICA") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_NABAVA_VISAK_DTable.Rows(i).Item("OSNOVICA")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_pros_nab_vpc")), 2)

                Exit Sub
            End If
        Next

        If Not is_stavka_already_exists Then
            Rekap_Poreza_Razlika_NABAVA_VISAK_DTable.Rows.Add(inRow.Item("is_pdv_id_fk"), inRow.Item("gpdv_name"), inRow.Item("gpdv_postotak"), inRow.Item("is_tot_pros_nab_vpc"), DBNull.Value, DBNull.Value)
        End If

    End Sub

    ''' <summary>
    ''' NABAVA grouping as in the FULL version, reached only for rows with is_kol_razlika below
    ''' zero.
    ''' </summary>
    Private Sub RekapPoreza_NABAVA_AddOrUpdate_Item_MANJAK(ByVal inRow As DataRowView)

        If mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) = -1 Then Exit Sub

        Dim is_stavka_already_exists As Boolean = False
        For i = 0 To Rekap_Poreza_Razlika_NABAVA_MANJAK_DTable.Rows.Count - 1
            If mod_convert_data_DB_To_APP_Get_INTEGER(Rekap_Poreza_Razlika_NABAVA_MANJAK_DTable.Rows(i).Item("is_pdv_id_fk")) = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("is_pdv_id_fk")) Then
                is_stavka_already_exists = True
                Rekap_Poreza_Razlika_NABAVA_MANJAK_DTable.Rows(i)("OSNOVICA") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_Razlika_NABAVA_MANJAK_DTable.Rows(i).Item("OSNOVICA")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("is_tot_pros_nab_vpc")), 2)

                Exit Sub
            End If
        Next

        If Not is_stavka_already_exists Then
            Rekap_Poreza_Razlika_NABAVA_MANJAK_DTable.Rows.Add(inRow.Item("is_pdv_id_fk"), inRow.Item("gpdv_name"), inRow.Item("gpdv_postotak"), inRow.Item("is_tot_pros_nab_vpc"), DBNull.Value, DBNull.Value)
        End If

    End Sub

    ''' <summary>
    ''' Treats TOTAL as gross and backs out the share at percentage p: PDV = TOTAL * p / (100 + p),
    ''' and OSNOVICA = TOTAL - PDV. E.g. TOTAL 10.01 at 25 gives 2.002, stored as 2.00, and OSNOVICA
    ''' 8.01, so the two add back to TOTAL.
    ''' </summary>
    Private Sub RekapPoreza_ZADUZENJE_FULL_Recalculate_Rest()

        For Each oRow As DataRow In Rekap_Poreza_Razlika_ZADUZENJE_FULL_DTable.Rows

            Dim TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("TOTAL"))
            Dim postotak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("gpdv_postotak"))
            Dim is_tot_pdv As Double = mod_public_ROUND_DOUBLE(TOTAL * postotak / (100 + postotak), 2)
            Dim is_tot_osnovica As Double = mod_public_ROUND_DOUBLE(TOTAL - is_tot_pdv, 2)

            oRow.Item("PDV") = is_tot_pdv
            oRow.Item("OSNOVICA") = is_tot_osnovica

        Next

    End Sub


    ''' <summary>
    ''' Same back-calculation from TOTAL as the ZADUZENJE FULL table, applied to the VISAK groups.
    ''' </summary>
    Private Sub RekapPoreza_ZADUZENJE_VISAK_Recalculate_Rest()

        For Each oRow As DataRow In Rekap_Poreza_Razlika_ZADUZENJE_VISAK_DTable.Rows

            Dim TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("TOTAL"))
            Dim postotak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("gpdv_postotak"))
            Dim is_tot_pdv As Double = mod_public_ROUND_DOUBLE(TOTAL * postotak / (100 + postotak), 2)
            Dim is_tot_osnovica As Double = mod_public_ROUND_DOUBLE(TOTAL - is_tot_pdv, 2)

            oRow.Item("PDV") = is_tot_pdv
            oRow.Item("OSNOVICA") = is_tot_osnovica

        Next

    End Sub
    ''' <summary>
    ''' Same back-calculation from TOTAL as the ZADUZENJE FULL table, applied to the MANJAK groups.
    ''' </summary>
    Private Sub RekapPoreza_ZADUZENJE_MANJAK_Recalculate_Rest()

        For Each oRow As DataRow In Rekap_Poreza_Razlika_ZADUZENJE_MANJAK_DTable.Rows

            Dim TOTAL As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("TOTAL"))
            Dim postotak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("gpdv_postotak"))
            Dim is_tot_pdv As Double = mod_public_ROUND_DOUBLE(TOTAL * postotak / (100 + postotak), 2)
            Dim is_tot_osnovica As Double = mod_public_ROUND_DOUBLE(TOTAL - is_tot_pdv, 2)

            oRow.Item("PDV") = is_tot_pdv
            oRow.Item("OSNOVICA") = is_tot_osnovica

        Next

    End Sub


    ''' <summary>
    ''' Treats OSNOVICA as net and adds the share on top: PDV = OSNOVICA * p / 100, and TOTAL =
    ''' OSNOVICA + PDV. E.g. OSNOVICA 80.05 at 13 gives 10.4065, stored as 10.41, and TOTAL 90.46.
    ''' </summary>
    Private Sub RekapPoreza_NABAVA_FULL_Recalculate_Rest()

        For Each oRow As DataRow In Rekap_Poreza_Razlika_NABAVA_FULL_DTable.Rows

            Dim is_tot_osnovica As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("OSNOVICA"))
            Dim postotak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("gpdv_postotak"))
            Dim is_tot_pdv As Double = mod_public_ROUND_DOUBLE(is_tot_osnovica * postotak / 100, 2)
            Dim TOTAL As Double = mod_public_ROUND_DOUBLE(is_tot_osnovica + is_tot_pdv, 2)

            oRow.Item("PDV") = is_tot_pdv
            oRow.Item("TOTAL") = TOTAL

        Next

    End Sub
    ''' <summary>
    ''' Same forward calculation from OSNOVICA as the NABAVA FULL table, applied to the VISAK
    ''' groups.
    ''' </summary>
    Private Sub RekapPoreza_NABAVA_VISAK_Recalculate_Rest()

        For Each oRow As DataRow In Rekap_Poreza_Razlika_NABAVA_VISAK_DTable.Rows

            Dim is_tot_osnovica As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("OSNOVICA"))
            Dim postotak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("gpdv_postotak"))
            Dim is_tot_pdv As Double = mod_public_ROUND_DOUBLE(is_tot_osnovica * postotak / 100, 2)
            Dim TOTAL As Double = mod_public_ROUND_DOUBLE(is_tot_osnovica + is_tot_pdv, 2)

            oRow.Item("PDV") = is_tot_pdv
            oRow.Item("TOTAL") = TOTAL

        Next

    End Sub
    ''' <summary>
    ''' Same forward calculation from OSNOVICA as the NABAVA FULL table, applied to the MANJAK
    ''' groups.
    ''' </summary>
    Private Sub RekapPoreza_NABAVA_MANJAK_Recalculate_Rest()

        For Each oRow As DataRow In Rekap_Poreza_Razlika_NABAVA_MANJAK_DTable.Rows

            Dim is_tot_osnovica As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("OSNOVICA"))
            Dim postotak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(oRow.Item("gpdv_postotak"))
            Dim is_tot_pdv As Double = mod_public_ROUND_DOUBLE(is_tot_osnovica * postotak / 100, 2)
            Dim TOTAL As Double = mod_public_ROUND_DOUBLE(is_tot_osnovica + is_tot_pdv, 2)

            oRow.Item("PDV") = is_tot_pdv
            oRow.Item("TOTAL") = TOTAL

        Next

    End Sub


    ''' <summary>
    ''' One schema is shared by all six summary tables. The AddOrUpdate methods add rows
    ''' positionally in exactly this column order, and the other methods read these column names, so
    ''' any rename or reorder must be made in all of them.
    ''' </summary>
    Private Function GetDataTable_Empty_Rekapitulacija_Poreza() As DataTable

        Dim newDTable As New DataTable
        newDTable.Columns.Add("is_pdv_id_fk", GetType(Int32))
        newDTable.Columns.Add("gpdv_name", GetType(String))
        ' Typed as Double, so the DataView sort on gpdv_postotak orders numerically rather than as
        ' text.
        newDTable.Columns.Add("gpdv_postotak", GetType(Double))
        newDTable.Columns.Add("OSNOVICA", GetType(Double))
        newDTable.Columns.Add("PDV", GetType(Double))
        newDTable.Columns.Add("TOTAL", GetType(Double))

        Return newDTable

    End Function

End Class
