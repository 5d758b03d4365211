''' <summary>
''' Totals VAT per tax rate for a set of article rows, once for sales and once for purchases.
''' Refill_REKAPITULACIJA_POREZA drives the whole process: it creates two empty tables through
''' GetEmpty_Rekapitulacija_Poreza and passes every row visible in ArtikliDView to both
''' InsertOrUpdate methods, which group rows by ps_pdv_id_fk and sum their amounts. It then sorts
''' both tables by percentage and derives the missing amounts from the sums. The InsertOrUpdate
''' methods expect the tables that Refill has just created.
''' </summary>
Public Class cls_sklad_POCETNO_STANJE_List

   Public count_nabava_VPC As Double
   Public count_nabava_PDV As Double
   Public count_zad_VPC As Double
   Public count_zad_PDV As Double
   Public count_zad_MPC As Double
   Public count_zad_POV_NAK As Double

   Public SortBy_Index As Integer
   Public SortBy_Description As String

   Public ArtikliDTable As DataTable
   ''' <summary>
   ''' Refill_REKAPITULACIJA_POREZA reads the articles through this view, not through ArtikliDTable,
   ''' so the view's filter decides which rows are totalled. It must be set before that call.
   ''' </summary>
   Public ArtikliDView As DataView
   ''' <summary>
   ''' Both summary tables are replaced by new objects on every refill, so references taken earlier
   ''' keep the old data.
   ''' </summary>
   Public Rekapitulacija_Poreza_PRODAJA As DataTable
   Public Rekapitulacija_Poreza_NABAVA As DataTable

   Public Sub New()
   End Sub
   ''' <summary>
   ''' Tax is worked out on the grouped sums rather than per article, so on the sale side each
   ''' rate's PDV is rounded only once.
   ''' </summary>
   Public Sub Refill_REKAPITULACIJA_POREZA()

      Dim myDVpdv_PRODAJA, myDVpdv_NABAVA As DataView
      Dim myPerc, myMPC, myOsnovica, myPDV, myPOVNAK As Double


      ' Fresh tables on each call, so a repeated call does not add to earlier totals.
      Rekapitulacija_Poreza_PRODAJA = GetEmpty_Rekapitulacija_Poreza()
      Rekapitulacija_Poreza_NABAVA = GetEmpty_Rekapitulacija_Poreza()
      For Each myDRV As DataRowView In ArtikliDView
         Call InsertOrUpdate_Item_RekapitulacijaPoreza_NABAVA(myDRV.Row)
         Call InsertOrUpdate_Item_RekapitulacijaPoreza_PRODAJA(myDRV.Row)
      Next
      myDVpdv_PRODAJA = Rekapitulacija_Poreza_PRODAJA.DefaultView
      myDVpdv_NABAVA = Rekapitulacija_Poreza_NABAVA.DefaultView
      myDVpdv_PRODAJA.Sort = "gpdv_postotak"
      myDVpdv_NABAVA.Sort = "gpdv_postotak"
      ' Sorting the DefaultView and copying it with ToTable reorders the rows by ascending
      ' percentage; the fields now point at those sorted copies.
      Rekapitulacija_Poreza_PRODAJA = myDVpdv_PRODAJA.ToTable
      Rekapitulacija_Poreza_NABAVA = myDVpdv_NABAVA.ToTable

      'NABAVA
      For Each myDRV As DataRow In Rekapitulacija_Poreza_NABAVA.Rows
         myPerc = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(myDRV.Item("gpdv_postotak"))
         myOsnovica = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(myDRV.Item("OSNOVICA"))
         myPOVNAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(myDRV.Item("POV_NAK"))
         ' The purchase side adds tax on top of the summed base, without rounding. For example,
         ' base 100 at 25 gives PDV 25 and UKUPNO 125. POV_NAK stays as summed and is not part of
         ' UKUPNO.
         myPDV = myOsnovica * myPerc / 100
         myDRV.Item("PDV") = myPDV
         myDRV.Item("UKUPNO") = myOsnovica + myPDV
      Next

      'PRODAJA
      For Each myDRV As DataRow In Rekapitulacija_Poreza_PRODAJA.Rows
         myPerc = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(myDRV.Item("gpdv_postotak"))
         myMPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(myDRV.Item("UKUPNO"))
         myPOVNAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(myDRV.Item("POV_NAK"))
         ' The sale side extracts tax from the gross: the fee is removed first, then PDV = net ×
         ' rate / (100 + rate), rounded to 2 places. Example: UKUPNO 125.50, POV_NAK 0.50 and 25%
         ' give 125 × 25 / 125 = 25.00 and OSNOVICA 125.50 − 25.00 − 0.50 = 100.00. At rate 0, PDV
         ' is 0.
         myPDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(((myMPC - myPOVNAK) * myPerc) / (100 + myPerc), 2)
         myDRV.Item("PDV") = myPDV
         myDRV.Item("OSNOVICA") = myMPC - myPDV - myPOVNAK
      Next
   End Sub
   Public Sub InsertOrUpdate_Item_RekapitulacijaPoreza_PRODAJA(ByVal inRow As DataRow)

      Dim myRow As DataRow
      Dim myPDV_ID As Integer
      Dim myPostotak As Double
      Dim myName As String

      ' The article's tax id is the group key, matched by a linear search over the groups already
      ' present.
      myPDV_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("ps_pdv_id_fk"))
      myPostotak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("gpdv_postotak"))
      myName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("gpdv_name"))

      Dim IsAlreadyIn As Boolean = False
      Dim myPDV_ID_FOR_CHECK As Integer

      For Each myR As DataRow In Rekapitulacija_Poreza_PRODAJA.Rows
         myPDV_ID_FOR_CHECK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(myR.Item("gpdv_id_pk"))
         If myPDV_ID_FOR_CHECK = myPDV_ID Then
            ' On a match only the gross (ps_zaduzenje_mpc) and the fee (ps_uk_pov_naknada) are
            ' summed; the name and percentage stay those of the first article seen with this id.
            myR.Item("UKUPNO") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(myR.Item("UKUPNO")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("ps_zaduzenje_mpc"))
            myR.Item("POV_NAK") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(myR.Item("POV_NAK")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("ps_uk_pov_naknada"))
            IsAlreadyIn = True
            Exit For
         End If
      Next

      ''ako nadje samo uvecava
      ''ako ne insert

      If IsAlreadyIn = False Then
         ''insert
         myRow = Rekapitulacija_Poreza_PRODAJA.NewRow
         myRow.Item("gpdv_id_pk") = inRow.Item("ps_pdv_id_fk")
         myRow.Item("gpdv_name") = inRow.Item("gpdv_name")
         myRow.Item("gpdv_postotak") = inRow.Item("gpdv_postotak")
         myRow.Item("POV_NAK") = inRow.Item("ps_uk_pov_naknada")
         ' OSNOVICA and PDV start at 0 because Refill_REKAPITULACIJA_POREZA derives them later
         ' from the summed UKUPNO. Example: two articles with id 3 and gross 50 and 75.50 end as
         ' one row with UKUPNO 125.50.
         myRow.Item("OSNOVICA") = 0
         myRow.Item("PDV") = 0
         myRow.Item("UKUPNO") = inRow.Item("ps_zaduzenje_mpc")
         Rekapitulacija_Poreza_PRODAJA.Rows.Add(myRow)
      End If


   End Sub


   Public Sub InsertOrUpdate_Item_RekapitulacijaPoreza_NABAVA(ByVal inRow As DataRow)

      Dim myRow As DataRow
      Dim myPDV_ID As Integer
      Dim myPostotak As Double
      Dim myName As String

      myPDV_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("ps_pdv_id_fk"))
      myPostotak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("gpdv_postotak"))
      myName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("gpdv_name"))

      Dim IsAlreadyIn As Boolean = False
      Dim myPDV_ID_FOR_CHECK As Integer

      For Each myR As DataRow In Rekapitulacija_Poreza_NABAVA.Rows
         myPDV_ID_FOR_CHECK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(myR.Item("gpdv_id_pk"))
         If myPDV_ID_FOR_CHECK = myPDV_ID Then
            ' Purchase groups sum the net purchase value into OSNOVICA, whereas sale groups sum
            ' the gross into UKUPNO.
            myR.Item("OSNOVICA") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(myR.Item("OSNOVICA")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("ps_nabava_ukupno_vpc"))
            myR.Item("POV_NAK") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(myR.Item("POV_NAK")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("ps_uk_pov_naknada"))
            IsAlreadyIn = True
            Exit For
         End If
      Next

      ''ako nadje samo uvecava
      ''ako ne insert

      If IsAlreadyIn = False Then
         ''insert
         myRow = Rekapitulacija_Poreza_NABAVA.NewRow
         myRow.Item("gpdv_id_pk") = inRow.Item("ps_pdv_id_fk")
         myRow.Item("gpdv_name") = inRow.Item("gpdv_name")
         myRow.Item("gpdv_postotak") = inRow.Item("gpdv_postotak")
         myRow.Item("POV_NAK") = inRow.Item("ps_uk_pov_naknada")
         myRow.Item("OSNOVICA") = inRow.Item("ps_nabava_ukupno_vpc")
         myRow.Item("PDV") = 0
         ' UKUPNO and PDV stay at 0 here; Refill_REKAPITULACIJA_POREZA computes them from OSNOVICA
         ' after sorting.
         myRow.Item("UKUPNO") = 0
         Rekapitulacija_Poreza_NABAVA.Rows.Add(myRow)
      End If


   End Sub

   ''' <summary>
   ''' Declared without As, so it returns Object, which callers assign to DataTable fields. Both
   ''' summaries share these column names and types, and the refill and InsertOrUpdate methods
   ''' address the columns by these names.
   ''' </summary>
   Public Function GetEmpty_Rekapitulacija_Poreza()
      Dim myDTable As New DataTable
      myDTable.Columns.Add("gpdv_id_pk", Type.GetType("System.Int32"))
      myDTable.Columns.Add("gpdv_name", Type.GetType("System.String"))
      myDTable.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
      myDTable.Columns.Add("POV_NAK", Type.GetType("System.Double"))
      myDTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
      myDTable.Columns.Add("PDV", Type.GetType("System.Double"))
      myDTable.Columns.Add("UKUPNO", Type.GetType("System.Double"))
      Return myDTable
   End Function

End Class
