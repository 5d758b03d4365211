''' <summary>
''' Keeps a stock-state table and checks each row against a destination article table, then totals
''' and counts rows from a view by the match result. The constructor creates the empty table.
''' Refill_Stanje_Skladista_With_Destination_ERRORS then adds two columns and marks each row OK or
''' GRESKA. It needs Artikli_Destination_DataTable set first, and it can run only once per table
''' because adding an existing column name throws. Both Recalculate methods read SOURCE_DEST_OK and
''' stanje_MPC through DView_STANJE_SKLADISTA, which this class never assigns, so the caller must
''' set the view after the refill; rows hidden by the view's filter are left out of every total.
''' </summary>
Public Class cls_man_SKLADISTE_POCETNO_STANJE_Item

    ' ----------------------------------------------------------------------------------------
    ' 2) DEFINICIJA TABLICE STANJE_SKLADISTA
    '    filter - izbor artikala iz postojeceg skladista
    ' ----------------------------------------------------------------------------------------
#Region "definiranje dataTable-a STANJE_SKLADISTA"
    ' 1) DEFINICIJA SVIH KOMPONENTI
    Public Artikli_Destination_DataTable As DataTable
    ''' <summary>
    ''' Counts set by Recalculate_COUNT_ERRORS: unmatched rows, matched rows with MPC at or below
    ''' zero, and matched rows with positive MPC.
    ''' </summary>
    Public Total_Count_GRESKA As Integer
    Public Total_Count_NULA As Integer
    Public Total_Count_PREBACIVANJE As Integer

#End Region

    ' 1) period prometovanja 
    Public DateStart As Date
    Public DateEnd As Date

    ' 2) datasource - tablice koje sadržavaju sve potrebne podatke
    Public DTable_Artikli As Data.DataTable
    Public DTable_STANJE_SKLADISTA As Data.DataTable
    Public DView_STANJE_SKLADISTA As Data.DataView

    ' 3) parametri za sort / filter
    Public SortBy_Index As Integer = 0
    Public SortBy_Description As String = ""

    Public Filter_Main_Index As Integer = 0
    Public Filter_Main_Description As String = ""
    Public Filter_Search_Text As String = ""

    Public Total_Kolicina_ULAZ As Double
    Public Total_Kolicina_IZLAZ As Double
    Public Total_Kolicina_STANJE As Double
    Public Total_Stanje_Nabava_VPC As Double
    Public Total_Stanje_VPC As Double
    Public Total_Stanje_MPC As Double
    Public Total_Stanje_POV_NAK As Double

    ' 4) totals za prebacivanje i ostavljanje u sourcu
    Public Total_Stanje_MPC_PREBACIVANJE As Double
    ''' <summary>
    ''' Sum of stanje_MPC over unmatched rows, of any sign, filled by Recalculate_TOTAL_ERRORS.
    ''' </summary>
    Public Total_Stanje_MPC_GRESKA As Double

    Public Database_name_Source As String = ""
    Public Database_name_Destination As String = ""

    Public Sub New()

        ' STANJE SKLADIŠTA - st. 0) inicijalizacija tabele stanje_skladista
        Me.DTable_STANJE_SKLADISTA = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_STANJE_SKLADISTA()

    End Sub

    ''' <summary>
    ''' Example: rows OK with 10, OK with 0, OK with -3 and GRESKA with 5 give PREBACIVANJE 10 and
    ''' GRESKA 5; the 0 and -3 rows count in neither sum.
    ''' </summary>
    Public Sub Recalculate_TOTAL_ERRORS()

        ' definiranje brojača
        Dim i As Integer
        Dim RecordsCount As Integer = DView_STANJE_SKLADISTA.Count()

        ' Both sums restart at zero, so repeated calls do not accumulate.
        Total_Stanje_MPC_PREBACIVANJE = 0
        Total_Stanje_MPC_GRESKA = 0

        Dim mpc_price As Double

        For i = 0 To RecordsCount - 1
            mpc_price = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DView_STANJE_SKLADISTA(i).Item("stanje_MPC"))
            ' A row counts as matched only when its SOURCE_DEST_OK text equals str_OK; any other
            ' text lands in the error branch.
            If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DView_STANJE_SKLADISTA(i).Item("SOURCE_DEST_OK")) = mod_LANGUAGE.str_OK Then
                If mpc_price > 0 Then
                    Total_Stanje_MPC_PREBACIVANJE += mpc_price
                End If
            Else
                Total_Stanje_MPC_GRESKA += mpc_price
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same split as Recalculate_TOTAL_ERRORS but counting rows: the earlier example gives
    ''' PREBACIVANJE 1, NULA 2 and GRESKA 1, and the three counts always add up to the view's row
    ''' count.
    ''' </summary>
    Public Sub Recalculate_COUNT_ERRORS()

        ' definiranje brojača
        Dim i As Integer
        Dim RecordsCount As Integer = DView_STANJE_SKLADISTA.Count()
        Dim mpc_price As Double

        Total_Count_GRESKA = 0
        Total_Count_NULA = 0
        Total_Count_PREBACIVANJE = 0

        For i = 0 To RecordsCount - 1
            mpc_price = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DView_STANJE_SKLADISTA(i).Item("stanje_MPC"))
            If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DView_STANJE_SKLADISTA(i).Item("SOURCE_DEST_OK")) = mod_LANGUAGE.str_OK Then

                If mpc_price > 0 Then
                    Total_Count_PREBACIVANJE += 1

                Else
                    Total_Count_NULA += 1

                End If

            Else
                Total_Count_GRESKA += 1

            End If
        Next

    End Sub

    ''' <summary>
    ''' Compares every source row with every destination row, so the work grows with the product of
    ''' the two row counts.
    ''' </summary>
    Public Sub Refill_Stanje_Skladista_With_Destination_ERRORS()

        ' sad je potrebno nadopuniti sve podatke koji nedostaju i koji treba da se izračunaju / ili definiraju

        ' dodavanje polja s ukupnim stanjem
        Me.DTable_STANJE_SKLADISTA.Columns.Add("ar_id_pk_DEST", System.Type.GetType("System.Int32"))
        Me.DTable_STANJE_SKLADISTA.Columns.Add("SOURCE_DEST_OK", System.Type.GetType("System.String"))

        Dim ar_id_SOURCE, ar_id_DEST As Integer
        Dim ar_naziv_SOURCE, ar_naziv_DEST As String

        Dim dRow As DataRow
        For Each dRow In DTable_STANJE_SKLADISTA.Rows

            ' initializiranje s defaultnim vrijednostima
            dRow.Item("ar_id_pk_DEST") = DBNull.Value
            ' Each row starts unmatched, so a row with no destination partner keeps DBNull and
            ' GRESKA.
            dRow.Item("SOURCE_DEST_OK") = mod_LANGUAGE.str_GRESKA

            ' trazenje forme i id
            ar_id_SOURCE = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(dRow.Item("ar_id_pk"))
            ar_naziv_SOURCE = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(dRow.Item("ar_naziv"))

            Dim dRowSearchArtikal As DataRow
            For Each dRowSearchArtikal In Me.Artikli_Destination_DataTable.Rows


                ' trazenje forme i id
                ar_id_DEST = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(dRowSearchArtikal.Item("ar_id_pk"))
                ar_naziv_DEST = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(dRowSearchArtikal.Item("ar_naziv"))
                ' A match needs equal ids and names equal after ToUpper, so 'Kava' and 'KAVA'
                ' match while the same id with a different name stays GRESKA. The inner loop does
                ' not stop at a match, so a later matching row overwrites an earlier one.
                If ar_id_SOURCE = ar_id_DEST And ar_naziv_SOURCE.ToUpper = ar_naziv_DEST.ToUpper Then

                    ' The destination id is taken from the destination row itself; by the test
                    ' above it equals the source id.
                    dRow.Item("ar_id_pk_DEST") = dRowSearchArtikal.Item("ar_id_pk")
                    dRow.Item("SOURCE_DEST_OK") = mod_LANGUAGE.str_OK

                End If
            Next

        Next

    End Sub
End Class
