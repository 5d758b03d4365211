''' <summary>
''' Two classes turn already-loaded DataTables into per-rate summaries. Each rate's gross TOTAL is
''' split into PDV = TOTAL*p/(100+p) and OSNOVICA, the remainder. cls_sklad_ZPC_List.Init_ALL splits
''' the per-rate rows of DataSet tables 1 and 2, then merges them by pdv id into one FULL table with
''' the table-1 amounts negated. It also sums three columns of table 0 into its counters.
''' cls_sklad_ZPC_Item.Recalculate_ALL reads a Result_DView the caller assigns, adding old-price
''' totals negatively and new-price totals positively per rate. It then splits those totals and sums
''' the recap into its counters.
''' </summary>
Public Class cls_sklad_ZPC_List
  Public DateStart As Date
  Public DateEnd As Date
  Public IsAll As Boolean

  Public Result_DTable As DataTable
  Public Result_DView As DataView

  Public Count_Zaduzenje_OSNOVICA As Double
  Public Count_Zaduzenje_PDV As Double
  Public Count_Zaduzenje_UKUPNO As Double

  Public Rekap_Poreza_ZADUZENJE_OLD_DTable As DataTable
  Public Rekap_Poreza_ZADUZENJE_NEW_DTable As DataTable
  Public Rekap_Poreza_ZADUZENJE_FULL_DTable As DataTable
  Public Rekap_Poreza_ZADUZENJE_FULL_DView As DataView

  Public Sub New()
  End Sub
  ''' <summary>
  ''' Expects in_DSet to hold at least three tables. Table 0 needs pcz_broj, pcz_nadnevak and the
  ''' pcz_zaduzenje_* columns. Tables 1 and 2 need gpdv_postotak, gpdv_name, TOTAL and
  ''' pcs_ar_old_pdv_id or pcs_ar_new_pdv_id respectively. Tables 1 and 2 are changed in place, so a
  ''' second call on the same DataSet fails when Columns.Add meets an existing OSNOVICA column.
  ''' </summary>
  Public Sub Init_ALL(ByVal in_DSet As DataSet)
    Me.Result_DTable = in_DSet.Tables(0)
    Me.Result_DView = Me.Result_DTable.DefaultView
    ' The sort only orders the view; the sums at the end do not depend on row order.
    Me.Result_DView.Sort = "pcz_broj, pcz_nadnevak"

    Me.Rekap_Poreza_ZADUZENJE_OLD_DTable = in_DSet.Tables(1)
    Me.Rekap_Poreza_ZADUZENJE_NEW_DTable = in_DSet.Tables(2)

    ' OSNOVICA and PDV must not already exist in tables 1 and 2. They are added here and filled by
    ' the next two loops before the merge reads them.
    Me.Rekap_Poreza_ZADUZENJE_OLD_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
    Me.Rekap_Poreza_ZADUZENJE_OLD_DTable.Columns.Add("PDV", Type.GetType("System.Double"))
    Me.Rekap_Poreza_ZADUZENJE_NEW_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
    Me.Rekap_Poreza_ZADUZENJE_NEW_DTable.Columns.Add("PDV", Type.GetType("System.Double"))

    Dim _Ovaj_postotak_TEMP As Double
    Dim _OSNOVICA_TEMP As Double
    Dim _PDV_TEMP As Double
    Dim _TOTAL_TEMP As Double
    For Each row As DataRow In Me.Rekap_Poreza_ZADUZENJE_OLD_DTable.Rows
      _Ovaj_postotak_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("gpdv_postotak"))
      _TOTAL_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL"))
      'izracunaj pdv, i osnovicu
      _PDV_TEMP = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(((_TOTAL_TEMP * _Ovaj_postotak_TEMP) / (100 + _Ovaj_postotak_TEMP)), 2)
      ' OSNOVICA is taken as TOTAL minus the already rounded PDV, so the two parts add back to
      ' TOTAL. Example: TOTAL 125 at p = 25 gives PDV 25 and OSNOVICA 100; p = 0 gives PDV 0 and
      ' OSNOVICA equal to TOTAL.
      _OSNOVICA_TEMP = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((_TOTAL_TEMP - _PDV_TEMP), 2)
      row.Item("PDV") = _PDV_TEMP
      row.Item("OSNOVICA") = _OSNOVICA_TEMP
    Next
    ' Same split for table 2. Negation of table 1 happens only in the merge below, so both source
    ' tables keep their own signs.
    For Each row As DataRow In Me.Rekap_Poreza_ZADUZENJE_NEW_DTable.Rows
      _Ovaj_postotak_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("gpdv_postotak"))
      _TOTAL_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL"))
      'izracunaj pdv, i osnovicu
      _PDV_TEMP = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(((_TOTAL_TEMP * _Ovaj_postotak_TEMP) / (100 + _Ovaj_postotak_TEMP)), 2)
      _OSNOVICA_TEMP = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((_TOTAL_TEMP - _PDV_TEMP), 2)
      row.Item("PDV") = _PDV_TEMP
      row.Item("OSNOVICA") = _OSNOVICA_TEMP
    Next

    ' FULL is rebuilt on every call and keyed by pdv_id_pk. Its column order (id, rate, name, …)
    ' differs from the Item recap, which matters only to positional access.
    Me.Rekap_Poreza_ZADUZENJE_FULL_DTable = New DataTable
    Me.Rekap_Poreza_ZADUZENJE_FULL_DTable.Columns.Add("pdv_id_pk", Type.GetType("System.Int32"))
    Me.Rekap_Poreza_ZADUZENJE_FULL_DTable.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
    Me.Rekap_Poreza_ZADUZENJE_FULL_DTable.Columns.Add("gpdv_name", Type.GetType("System.String"))
    Me.Rekap_Poreza_ZADUZENJE_FULL_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
    Me.Rekap_Poreza_ZADUZENJE_FULL_DTable.Columns.Add("PDV", Type.GetType("System.Double"))
    Me.Rekap_Poreza_ZADUZENJE_FULL_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

    Dim _ID_PDV_TEMP As Integer
    Dim _gpdv_postotak_TEMP As Double
    Dim _gpdv_name_TEMP As String
    For Each row As DataRow In Me.Rekap_Poreza_ZADUZENJE_OLD_DTable.Rows
      ' Table 1 carries its rate id in pcs_ar_old_pdv_id and table 2 in pcs_ar_new_pdv_id; both
      ' map onto the single pdv_id_pk key of FULL.
      _ID_PDV_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(row.Item("pcs_ar_old_pdv_id"))
      _gpdv_postotak_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("gpdv_postotak"))
      _gpdv_name_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(row.Item("gpdv_name"))
      _OSNOVICA_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("OSNOVICA"))
      _PDV_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("PDV"))
      _TOTAL_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL"))
      'racunam kao da je ok, kako bi potencijalno na kraju bilo oduzeto
      'a vrijednosti su NEGATIVNE (one su na starom kartonu) kao da je ok, ali ih na kraju oduzimam
      'tj. mnozim sa -1
      _OSNOVICA_TEMP = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(_OSNOVICA_TEMP * -1, 2)
      _PDV_TEMP = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(_PDV_TEMP * -1, 2)
      _TOTAL_TEMP = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(_TOTAL_TEMP * -1, 2)
      ' Table-1 amounts enter FULL negated, so a rate present in both tables nets out. Table-1
      ' TOTAL 125 and table-2 TOTAL 200 for the same id leave FULL TOTAL 75. A rate found only in
      ' table 1 stays negative.
      InsertOr_Update_REKAPITULACIJA_FULL(_ID_PDV_TEMP, _gpdv_postotak_TEMP, _gpdv_name_TEMP, _OSNOVICA_TEMP, _PDV_TEMP, _TOTAL_TEMP)
    Next
    For Each row As DataRow In Me.Rekap_Poreza_ZADUZENJE_NEW_DTable.Rows
      _ID_PDV_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(row.Item("pcs_ar_new_pdv_id"))
      _gpdv_postotak_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("gpdv_postotak"))
      _gpdv_name_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(row.Item("gpdv_name"))
      _OSNOVICA_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("OSNOVICA"))
      _PDV_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("PDV"))
      _TOTAL_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL"))
      InsertOr_Update_REKAPITULACIJA_FULL(_ID_PDV_TEMP, _gpdv_postotak_TEMP, _gpdv_name_TEMP, _OSNOVICA_TEMP, _PDV_TEMP, _TOTAL_TEMP)
    Next

    ' The view has no sort, so rows appear in insertion order, with ids first seen in table 1
    ' coming first.
    Me.Rekap_Poreza_ZADUZENJE_FULL_DView = Me.Rekap_Poreza_ZADUZENJE_FULL_DTable.DefaultView
    '--------------------------
    'SumariZaduzenje
    Me.Count_Zaduzenje_OSNOVICA = 0
    Me.Count_Zaduzenje_PDV = 0
    Me.Count_Zaduzenje_UKUPNO = 0
    ' These counters come straight from table 0's pcz_zaduzenje_vpc, _pdv and _mpc columns, not
    ' from FULL, so they need not equal FULL's column sums.
    For Each rowView As DataRowView In Me.Result_DView
      Me.Count_Zaduzenje_OSNOVICA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowView.Item("pcz_zaduzenje_vpc"))
      Me.Count_Zaduzenje_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowView.Item("pcz_zaduzenje_pdv"))
      Me.Count_Zaduzenje_UKUPNO += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowView.Item("pcz_zaduzenje_mpc"))
    Next
    ' Each counter is rounded once after summing, rather than after each row.
    Me.Count_Zaduzenje_OSNOVICA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Count_Zaduzenje_OSNOVICA, 2)
    Me.Count_Zaduzenje_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Count_Zaduzenje_PDV, 2)
    Me.Count_Zaduzenje_UKUPNO = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Count_Zaduzenje_UKUPNO, 2)
  End Sub
  ''' <summary>
  ''' Upserts on pdv_id_pk. The first row with a matching id gets the three amounts added; otherwise
  ''' a new row is appended. Name and rate come from the call that first inserted the id, and later
  ''' calls for that id leave them unchanged.
  ''' </summary>
  Private Sub InsertOr_Update_REKAPITULACIJA_FULL(ByVal in_PDV_ID As Integer, ByVal in_gpdv_postotak As Double, ByVal in_gpdv_name As String, ByVal in_OSNOVICA As Double, ByVal in_PDV As Double, ByVal in_TOTAL As Double)
    Dim _PDV_ID_TEMP As Integer
    Dim _FOUND_IT As Boolean = False
    For Each row As DataRow In Me.Rekap_Poreza_ZADUZENJE_FULL_DTable.Rows
      _PDV_ID_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(row.Item("pdv_id_pk"))
      If (_PDV_ID_TEMP = in_PDV_ID) Then
        'update an existing one
        row.Item("OSNOVICA") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("OSNOVICA")) + in_OSNOVICA), 2)
        row.Item("PDV") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("PDV")) + in_PDV), 2)
        row.Item("TOTAL") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL")) + in_TOTAL), 2)
        _FOUND_IT = True
        ' Stops at the first match. Ids stay unique because a row is inserted only when the scan
        ' found none.
        Exit For
      End If
    Next
    If (_FOUND_IT = False) Then
      'insert a new one
      Dim newRow As DataRow
      newRow = Me.Rekap_Poreza_ZADUZENJE_FULL_DTable.NewRow
      newRow.Item("pdv_id_pk") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(in_PDV_ID)
      newRow.Item("gpdv_postotak") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_gpdv_postotak)
      newRow.Item("gpdv_name") = mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_gpdv_name)
      newRow.Item("OSNOVICA") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_OSNOVICA)
      newRow.Item("PDV") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_PDV)
      newRow.Item("TOTAL") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(in_TOTAL)
      Me.Rekap_Poreza_ZADUZENJE_FULL_DTable.Rows.Add(newRow)
    End If
  End Sub
End Class
''' <summary>
''' Holds header fields plus a caller-supplied Result_DView. Recalculate_ALL derives the per-rate
''' recap and three counters from the rows of that view.
''' </summary>
Public Class cls_sklad_ZPC_Item
  Public ID As Integer
  Public Broj As Integer
  Public NadnevakVrijeme As Date
  Public Dokument_ID As Integer
  Public Dokument_Broj As String
  Public Dokument_SysBroj As Integer
  Public Opis As String
  Public Proknjizeno As Boolean

  Public SortBy_Index As Integer
  Public SortBy_Description As String

  Public Result_DTable As DataTable
  Public Result_DView As DataView

  Public Count_Zaduzenje_OSNOVICA As Double
  Public Count_Zaduzenje_PDV As Double
  Public Count_Zaduzenje_UKUPNO As Double

  Public Rekap_Poreza_ZADUZENJE_DTable As DataTable
  Public Rekap_Poreza_ZADUZENJE_DView As DataView

  Public Sub New()
  End Sub
  ''' <summary>
  ''' Result_DView must be assigned first and must expose the pcs_ar_* and gpdv_old_/gpdv_new_
  ''' columns. Each call replaces the recap table, so repeated calls do not accumulate. The order is
  ''' fixed: totals are accumulated, then split into PDV and OSNOVICA, and only then summed into the
  ''' counters.
  ''' </summary>
  Public Sub Recalculate_ALL()
    '--------------------------
    'RekapitulacijaPoreazau
    'pdv_id_pk , gpdv_name, gpdv_postotak, OSNOVICA, PDV, TOTAL
    Me.Rekap_Poreza_ZADUZENJE_DTable = Me.GetDataTable_Empty_Rekapitulacija_Poreza
    Dim i_index As Integer
    ' Iterates the view rather than its table, so a RowFilter on Result_DView limits which rows
    ' are counted.
    For i_index = 0 To Me.Result_DView.Count - 1
      Me.RekapPoreza_ZADUZENJE_AddOrUpdate_Item(Me.Result_DView.Item(i_index))
    Next
    'moram preracunati OSNOVICA i PDV, jer sam punio samo TOTAL
    Me.RekapPoreza_ZADUZENJE_Recalculate_Rest()

    ' The sort by rate only orders the view; the counter loop reads the table rows directly.
    Me.Rekap_Poreza_ZADUZENJE_DView = Me.Rekap_Poreza_ZADUZENJE_DTable.DefaultView
    Me.Rekap_Poreza_ZADUZENJE_DView.Sort = "gpdv_postotak"
    '--------------------------

    '--------------------------
    'SumariZaduzenje
    Me.Count_Zaduzenje_OSNOVICA = 0
    Me.Count_Zaduzenje_PDV = 0
    Me.Count_Zaduzenje_UKUPNO = 0
    ' Counters are summed from the recap's split values, so they match the recap's column totals
    ' up to the final rounding.
    For Each row As DataRow In Me.Rekap_Poreza_ZADUZENJE_DTable.Rows
      Me.Count_Zaduzenje_OSNOVICA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("OSNOVICA"))
      Me.Count_Zaduzenje_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("PDV"))
      Me.Count_Zaduzenje_UKUPNO += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL"))
    Next
    Me.Count_Zaduzenje_OSNOVICA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Count_Zaduzenje_OSNOVICA, 2)
    Me.Count_Zaduzenje_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Count_Zaduzenje_PDV, 2)
    Me.Count_Zaduzenje_UKUPNO = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Count_Zaduzenje_UKUPNO, 2)
    '--------------------------
  End Sub
  ''' <summary>
  ''' Each item row moves value between two rates: quantity*old price is subtracted from the old
  ''' rate's TOTAL, and quantity*new price is added to the new rate's TOTAL. Example: quantity 10,
  ''' old price 12.5 at id 1 and new price 13 at id 2 give id 1 TOTAL -125 and id 2 TOTAL 130. If
  ''' both ids were 1, that row would net +5. OSNOVICA and PDV stay DBNull here until
  ''' RekapPoreza_ZADUZENJE_Recalculate_Rest.
  ''' </summary>
  Private Sub RekapPoreza_ZADUZENJE_AddOrUpdate_Item(ByVal inRowView As DataRowView)
    Dim _OLD_ID_PDV As Integer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRowView.Item("pcs_ar_old_pdv_id"))
    Dim _NEW_ID_PDV As Integer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRowView.Item("pcs_ar_new_pdv_id"))
    Dim _OLD_gpdv_name As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRowView.Item("gpdv_old_name"))
    Dim _OLD_gpdv_postotak As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRowView.Item("gpdv_old_postotak"))
    Dim _NEW_gpdv_name As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRowView.Item("gpdv_new_name"))
    Dim _NEW_gpdv_postotak As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRowView.Item("gpdv_new_postotak"))
    Dim _pcs_ar_kol_skl As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRowView.Item("pcs_ar_kolicina_skladiste"))
    Dim _OLD_price_mpc As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRowView.Item("pcs_ar_old_price_mpc"))
    Dim _NEW_price_mpc As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRowView.Item("pcs_ar_new_price_mpc"))
    ' Both products are rounded per row before they are added, so a recap TOTAL is a sum of
    ' rounded line amounts.
    Dim _pcs_ar_mpc_total As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((_pcs_ar_kol_skl * _OLD_price_mpc), 2)
    Dim _NEW_pcs_ar_mpc_total As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((_pcs_ar_kol_skl * _NEW_price_mpc), 2)

    'OLD PDV
    Dim _OLD_FOUND_IT As Boolean = False
    Dim _TempID_PDV As Integer
    For Each row As DataRow In Me.Rekap_Poreza_ZADUZENJE_DTable.Rows
      _TempID_PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(row.Item("pdv_id_pk"))
      If (_TempID_PDV = _OLD_ID_PDV) Then
        'update an existing one
        row.Item("TOTAL") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL")) - _pcs_ar_mpc_total), 2)
        _OLD_FOUND_IT = True
        Exit For
      End If
    Next
    ' A first-seen old rate starts at the negated amount, the same result as subtracting from
    ' zero. The array is assigned by position, so its order must match the columns of
    ' GetDataTable_Empty_Rekapitulacija_Poreza: id, name, rate, OSNOVICA, PDV, TOTAL.
    If (_OLD_FOUND_IT = False) Then
      'insert a new one
      Me.Rekap_Poreza_ZADUZENJE_DTable.Rows.Add(New Object() {_OLD_ID_PDV,
                                                              _OLD_gpdv_name,
                                                              _OLD_gpdv_postotak,
                                                              DBNull.Value,
                                                              DBNull.Value,
                                                              (_pcs_ar_mpc_total * -1)})
    End If
    'NEW PDV
    Dim _NEW_FOUND_IT As Boolean = False
    ' This scan runs after the old-rate insert. When the old and new ids are equal, it finds that
    ' just-added row and adds to it instead of creating a second row.
    For Each row As DataRow In Me.Rekap_Poreza_ZADUZENJE_DTable.Rows
      _TempID_PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(row.Item("pdv_id_pk"))
      If (_TempID_PDV = _NEW_ID_PDV) Then
        'update an existing one
        row.Item("TOTAL") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL")) + _NEW_pcs_ar_mpc_total), 2)
        _NEW_FOUND_IT = True
        Exit For
      End If
    Next
    If (_NEW_FOUND_IT = False) Then
      'insert a new one
      Me.Rekap_Poreza_ZADUZENJE_DTable.Rows.Add(New Object() {_NEW_ID_PDV,
                                                              _NEW_gpdv_name,
                                                              _NEW_gpdv_postotak,
                                                              DBNull.Value,
                                                              DBNull.Value,
                                                              _NEW_pcs_ar_mpc_total})
    End If
  End Sub
  ''' <summary>
  ''' Fills the DBNull OSNOVICA and PDV of every recap row from its accumulated TOTAL, using the
  ''' same split as cls_sklad_ZPC_List. Negative totals give negative parts. Example: TOTAL -125 at
  ''' 25 gives PDV -25 and OSNOVICA -100; TOTAL 130 at 13 gives PDV about 14.96 and OSNOVICA about
  ''' 115.04.
  ''' </summary>
  Private Sub RekapPoreza_ZADUZENJE_Recalculate_Rest()
    'za vraciti THE REST VALUES, koji nisu izracunati u FUNC "RekapPoreza_ZADUZENJE_AddOrUpdate_Item"
    Dim _TOTAL_TEMP As Double
    Dim _Ovaj_postotak_TEMP As Double
    Dim _PDV_TEMP As Double
    Dim _OSNOVICA_TEMP As Double

    For Each row As DataRow In Me.Rekap_Poreza_ZADUZENJE_DTable.Rows
      _TOTAL_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL"))
      _Ovaj_postotak_TEMP = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("gpdv_postotak"))

      'izracunaj pdv, i osnovicu
      _PDV_TEMP = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(((_TOTAL_TEMP * _Ovaj_postotak_TEMP) / (100 + _Ovaj_postotak_TEMP)), 2)
      _OSNOVICA_TEMP = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((_TOTAL_TEMP - _PDV_TEMP), 2)

      row.Item("PDV") = _PDV_TEMP
      row.Item("OSNOVICA") = _OSNOVICA_TEMP
    Next
  End Sub
  ''' <summary>
  ''' The Rows.Add arrays in RekapPoreza_ZADUZENJE_AddOrUpdate_Item rely on this column order, so
  ''' reordering columns would put values into the wrong fields.
  ''' </summary>
  Private Function GetDataTable_Empty_Rekapitulacija_Poreza() As DataTable
    Dim temp_DTable As New DataTable
    'REKAPITULACIJA_POREZA DATA TABLE da napravim
    'pdv_id_pk , gpdv_name, gpdv_postotak, OSNOVICA, PDV, TOTAL
    temp_DTable.Columns.Add("pdv_id_pk", Type.GetType("System.Int32"))
    temp_DTable.Columns.Add("gpdv_name", Type.GetType("System.String"))
    temp_DTable.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
    temp_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
    temp_DTable.Columns.Add("PDV", Type.GetType("System.Double"))
    temp_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

    Return temp_DTable
  End Function
End Class
