''' <summary>
''' Holds one document's header fields and its item rows in Result_DView, and derives from those
''' rows two VAT summaries grouped by VAT id, plus rounded totals. Recalculate_ALL rebuilds both
''' summary tables from scratch and feeds each item row into the NABAVA and ZADUZENJE accumulators.
''' It then fills the derived columns, sorts the views and sums the tables. The NABAVA summary
''' starts from net amounts and adds VAT on top. The ZADUZENJE summary starts from gross totals and
''' takes out the VAT they contain. Result_DView must be set before the call.
''' </summary>
Public Class cls_sklad_IZDATNICA_Item

#Region " Varijable "

    Public ID As Integer
    Public Broj As Integer
    Public Time As DateTime
    Public MjestoOtpremeID As Integer
    Public MjestoOtpremeName As String
    Public Opis As String
    Public Napomena As String
    Public Proknjizeno As Boolean
    Public SortBy_Index As Integer
    Public SortBy_Description As String
    Public Result_DTable As DataTable
    Public Result_DView As DataView

    ''' <summary>
    ''' Recalculate_ALL fills these, each rounded to 2 decimals. They stay stale after Result_DView
    ''' changes until it is called again.
    ''' </summary>
    Public Count_POVRATNA_NAKNADA As Double
    Public Count_Nabava_OSNOVICA As Double
    Public Count_Nabava_PDV As Double
    Public Count_Nabava_UKUPNO As Double
    Public Count_Zaduzenje_OSNOVICA As Double
    Public Count_Zaduzenje_PDV As Double
    Public Count_Zaduzenje_UKUPNO As Double
    Public Rekap_Poreza_NABAVA_DTable As DataTable
    Public Rekap_Poreza_NABAVA_DView As DataView
    Public Rekap_Poreza_ZADUZENJE_DTable As DataTable
    Public Rekap_Poreza_ZADUZENJE_DView As DataView

#End Region

#Region " PUBLIC: Metode "

    Public Sub Recalculate_ALL()
        ' Each call builds fresh tables, so running the recalculation again never counts an item
        ' twice.
        Rekap_Poreza_NABAVA_DTable = GetDataTable_Empty_Rekapitulacija_Poreza()
        Rekap_Poreza_ZADUZENJE_DTable = GetDataTable_Empty_Rekapitulacija_Poreza()

        For i As Integer = 0 To Result_DView.Count - 1
            Call RekapPoreza_NABAVA_AddOrUpdate_Item(Result_DView(i))
            Call RekapPoreza_ZADUZENJE_AddOrUpdate_Item(Result_DView(i))
        Next

        ' Must run after every item has been added, because it works from each group's summed
        ' column.
        Call RekapPoreza_ZADUZENJE_Recalculate_Rest()
        Call RekapPoreza_NABAVA_Recalculate_Rest()

        Rekap_Poreza_ZADUZENJE_DView = Rekap_Poreza_ZADUZENJE_DTable.DefaultView
        Rekap_Poreza_NABAVA_DView = Rekap_Poreza_NABAVA_DTable.DefaultView
        ' DefaultView belongs to its table, so this orders the summary rows by VAT rate, lowest
        ' first, for anyone reading the views.
        Rekap_Poreza_ZADUZENJE_DView.Sort = "gpdv_postotak"
        Rekap_Poreza_NABAVA_DView.Sort = "gpdv_postotak"

        'CALCULATE
        Count_POVRATNA_NAKNADA = 0
        ' Sums every item row, including those with VAT id -1 that both summaries skip.
        For Each itemRow As DataRowView In Result_DView
            Count_POVRATNA_NAKNADA += mod_convert_data_DB_To_APP_Get_DOUBLE(itemRow("is_tot_pov_naknada"))
        Next
        Count_POVRATNA_NAKNADA = mod_public_ROUND_DOUBLE(Count_POVRATNA_NAKNADA, 2)

        Count_Nabava_OSNOVICA = 0
        Count_Nabava_PDV = 0
        Count_Nabava_UKUPNO = 0
        ' Adds up per-rate rows that are already rounded to 2 decimals, then rounds the sum again,
        ' so each total matches the sum of its rate lines.
        For Each itemRow As DataRow In Rekap_Poreza_NABAVA_DTable.Rows
            Count_Nabava_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(itemRow("OSNOVICA"))
            Count_Nabava_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(itemRow("PDV"))
            Count_Nabava_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(itemRow("TOTAL"))
        Next
        Count_Nabava_OSNOVICA = mod_public_ROUND_DOUBLE(Count_Nabava_OSNOVICA, 2)
        Count_Nabava_PDV = mod_public_ROUND_DOUBLE(Count_Nabava_PDV, 2)
        Count_Nabava_UKUPNO = mod_public_ROUND_DOUBLE(Count_Nabava_UKUPNO, 2)

        Count_Zaduzenje_OSNOVICA = 0
        Count_Zaduzenje_PDV = 0
        Count_Zaduzenje_UKUPNO = 0
        For Each itemRow As DataRow In Rekap_Poreza_ZADUZENJE_DTable.Rows
            Count_Zaduzenje_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(itemRow("OSNOVICA"))
            Count_Zaduzenje_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(itemRow("PDV"))
            Count_Zaduzenje_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(itemRow("TOTAL"))
        Next
        Count_Zaduzenje_OSNOVICA = mod_public_ROUND_DOUBLE(Count_Zaduzenje_OSNOVICA, 2)
        Count_Zaduzenje_PDV = mod_public_ROUND_DOUBLE(Count_Zaduzenje_PDV, 2)
        Count_Zaduzenje_UKUPNO = mod_public_ROUND_DOUBLE(Count_Zaduzenje_UKUPNO, 2)
    End Sub


#End Region


#Region " PRIVATE "

    Private Sub RekapPoreza_ZADUZENJE_AddOrUpdate_Item(ByVal inRow As DataRowView)
        ' Items with VAT id -1 are left out of this summary.
        If mod_convert_data_DB_To_APP_Get_INTEGER(inRow("is_pdv_id_fk")) = -1 Then Exit Sub

        Dim isAdded As Boolean = False
        For i As Integer = 0 To Rekap_Poreza_ZADUZENJE_DTable.Rows.Count - 1
            ' Searches the rows one by one for a group with the same VAT id. A group's name and
            ' rate come from the first item that created it.
            If mod_convert_data_DB_To_APP_Get_INTEGER(Rekap_Poreza_ZADUZENJE_DTable.Rows(i)("is_pdv_id_fk")) = mod_convert_data_DB_To_APP_Get_INTEGER(inRow("is_pdv_id_fk")) Then
                isAdded = True
                Rekap_Poreza_ZADUZENJE_DTable.Rows(i)("TOTAL") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_ZADUZENJE_DTable.Rows(i)("TOTAL")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("is_tot_ukupno")), 2)
                Rekap_Poreza_ZADUZENJE_DTable.Rows(i)("OSNOVICA") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_ZADUZENJE_DTable.Rows(i)("OSNOVICA")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("is_tot_osnovica")), 2)
                ' OSNOVICA and PDV added up here are overwritten by
                ' RekapPoreza_ZADUZENJE_Recalculate_Rest, so only TOTAL carries into the result.
                Rekap_Poreza_ZADUZENJE_DTable.Rows(i)("PDV") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_ZADUZENJE_DTable.Rows(i)("PDV")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("is_tot_pdv")), 2)
                Exit Sub
            End If
        Next

        'Dodaj: Ako nije dodan item, dodaj ga
        'naziv kolona: is_pdv_id_fk / gpdv_name / gpdv_postotak / OSNOVICA / PDV / TOTAL
        If isAdded = False Then
            ' The values must follow the column order of GetDataTable_Empty_Rekapitulacija_Poreza.
            ' Only the gross total is filled in.
            Rekap_Poreza_ZADUZENJE_DTable.Rows.Add(inRow("is_pdv_id_fk"), inRow("gpdv_name"), inRow("gpdv_postotak"), DBNull.Value, DBNull.Value, inRow("is_tot_ukupno"))
        End If
    End Sub

    Private Sub RekapPoreza_NABAVA_AddOrUpdate_Item(ByVal inRow As DataRowView)
        ' Items with VAT id -1 are skipped here as well.
        If mod_convert_data_DB_To_APP_Get_INTEGER(inRow("is_pdv_id_fk")) = -1 Then Exit Sub

        Dim isAdded As Boolean = False
        For i As Integer = 0 To Rekap_Poreza_NABAVA_DTable.Rows.Count - 1
            If mod_convert_data_DB_To_APP_Get_INTEGER(Rekap_Poreza_NABAVA_DTable.Rows(i)("is_pdv_id_fk")) = mod_convert_data_DB_To_APP_Get_INTEGER(inRow("is_pdv_id_fk")) Then
                isAdded = True
                ' Only the net base is added up. PDV and TOTAL are worked out later in
                ' RekapPoreza_NABAVA_Recalculate_Rest.
                Rekap_Poreza_NABAVA_DTable.Rows(i)("OSNOVICA") = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Rekap_Poreza_NABAVA_DTable.Rows(i)("OSNOVICA")) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("is_tot_pros_nab_vpc")), 2)
                Exit Sub
            End If
        Next

        'Dodaj: Ako nije dodan item, dodaj ga
        'naziv kolona: is_pdv_id_fk / gpdv_name / gpdv_postotak / OSNOVICA / PDV / TOTAL
        If isAdded = False Then
            Rekap_Poreza_NABAVA_DTable.Rows.Add(inRow("is_pdv_id_fk"), inRow("gpdv_name"), inRow("gpdv_postotak"), inRow("is_tot_pros_nab_vpc"), DBNull.Value, DBNull.Value)
        End If
    End Sub

    Private Sub RekapPoreza_ZADUZENJE_Recalculate_Rest()
        'PDV i Osnovica
        'Prosti (netite) iznos: TOTAL=100kn, PDV=25% 
        'Formula: Osnovica = TOTAL/(100+PDV)*100           'NONETO cijena - TOTAL
        'Formula: PDV = TOTAL*PDV_postotak/(100+PDV_postotak)
        Dim col_TOTAL As Double
        Dim col_PDV_POSTOTAK As Double
        Dim col_OSNOVICA, col_PDV As Double
        For Each itemRow As DataRow In Rekap_Poreza_ZADUZENJE_DTable.Rows
            col_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(itemRow("TOTAL"))
            col_PDV_POSTOTAK = mod_convert_data_DB_To_APP_Get_DOUBLE(itemRow("gpdv_postotak"))

            ' Takes the VAT out of a gross amount. TOTAL 125 at 25% gives PDV 125*25/125 = 25, and
            ' OSNOVICA is the remainder, 100.
            col_PDV = mod_public_ROUND_DOUBLE(col_TOTAL * col_PDV_POSTOTAK / (100 + col_PDV_POSTOTAK), 2)
            col_OSNOVICA = mod_public_ROUND_DOUBLE(col_TOTAL - col_PDV, 2)

            itemRow("PDV") = col_PDV
            itemRow("OSNOVICA") = col_OSNOVICA
        Next
    End Sub

    Private Sub RekapPoreza_NABAVA_Recalculate_Rest()
        'PDV i Total
        'Neto iznos: OSNOVICA=100, PDV=25% 
        'Formula: Total = Osnovica + PDV
        'Formula: PDV = OSNOVICA*PDV_postotak/100
        Dim col_TOTAL As Double
        Dim col_PDV_POSTOTAK As Double
        Dim col_OSNOVICA, col_PDV As Double
        For Each itemRow As DataRow In Rekap_Poreza_NABAVA_DTable.Rows
            col_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(itemRow("OSNOVICA"))
            col_PDV_POSTOTAK = mod_convert_data_DB_To_APP_Get_DOUBLE(itemRow("gpdv_postotak"))

            ' Adds VAT on top of the net base. OSNOVICA 100 at 13% gives PDV 13 and TOTAL 113.
            col_PDV = mod_public_ROUND_DOUBLE(col_OSNOVICA * col_PDV_POSTOTAK / 100, 2)
            col_TOTAL = mod_public_ROUND_DOUBLE(col_OSNOVICA + col_PDV, 2)

            itemRow("PDV") = col_PDV
            itemRow("TOTAL") = col_TOTAL
        Next
    End Sub

    Private Function GetDataTable_Empty_Rekapitulacija_Poreza() As DataTable
        Dim DTable As New DataTable
        ' The Rows.Add calls in both AddOrUpdate methods fill columns by position, so they rely on
        ' this order.
        DTable.Columns.Add("is_pdv_id_fk", Type.GetType("System.Int32"))
        DTable.Columns.Add("gpdv_name", Type.GetType("System.String"))
        DTable.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
        DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        DTable.Columns.Add("PDV", Type.GetType("System.Double"))
        DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
        Return DTable
    End Function

#End Region

End Class
