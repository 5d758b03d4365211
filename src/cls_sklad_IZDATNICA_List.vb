''' <summary>
''' Builds a summary of issue documents from a three-table DataSet. Table 0 holds document rows, and
''' tables 1 and 2 hold per-tax-rate recaps of purchase and charge values. Init_ALL binds the tables
''' and their default views, adds PDV plus OSNOVICA or TOTAL columns, and computes them per row,
''' rounded to two decimals. It sorts both recap views by rate, then sums the refund fee and each
''' recap into the Count fields. Because it adds columns to the given tables, it can run only once
''' per DataSet.
''' </summary>
Public Class cls_sklad_IZDATNICA_List


    Public DateStart As Date
    Public DateEnd As Date
    Public IsAll As Boolean

    Public SortBy_Index As Integer
    Public SortBy_Description As String

    Public Result_DTable As DataTable
    Public Result_DView As DataView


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

    ''' <summary>
    ''' Expects table 0 with iz_tot_pov_naknada, table 1 with gpdv_postotak and OSNOVICA, and table
    ''' 2 with gpdv_postotak and TOTAL. None of the added column names may already exist, or
    ''' Columns.Add throws.
    ''' </summary>
    Public Sub Init_ALL(ByVal in_DSet As DataSet)

        'init dtable, dview, dset
        Me.Result_DTable = in_DSet.Tables(0)
        Me.Result_DView = Me.Result_DTable.DefaultView

        'nabava
        Me.Rekap_Poreza_NABAVA_DTable = in_DSet.Tables(1)
        'zaduzenje
        Me.Rekap_Poreza_ZADUZENJE_DTable = in_DSet.Tables(2)

        'dodam kolone a PDV i OSNOVICA ZADUZENJE
        Me.Rekap_Poreza_ZADUZENJE_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        Me.Rekap_Poreza_ZADUZENJE_DTable.Columns.Add("PDV", Type.GetType("System.Double"))

        'dodam kolone za PDV i TOTAL NABAVA
        Me.Rekap_Poreza_NABAVA_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
        Me.Rekap_Poreza_NABAVA_DTable.Columns.Add("PDV", Type.GetType("System.Double"))

        'calculate vrijednosti za VPC i PDV --> ZADUZENJE
        Dim gpdv_postotak, VPC, MPC, PDV_value As Double
        For Each tmpRow As DataRow In Me.Rekap_Poreza_ZADUZENJE_DTable.Rows

            gpdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(tmpRow.Item("gpdv_postotak"))
            MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(tmpRow.Item("TOTAL"))

            ' Both parts are rounded: TOTAL 9.99 at rate 25 gives PDV 1.998, stored as 2.00, and
            ' OSNOVICA 7.99, so the row still adds up to its TOTAL.
            PDV_value = mod_public_ROUND_DOUBLE(MPC * gpdv_postotak / (100 + gpdv_postotak), 2)
            VPC = mod_public_ROUND_DOUBLE(MPC - PDV_value, 2)
            tmpRow.Item("PDV") = PDV_value
            tmpRow.Item("OSNOVICA") = VPC
        Next


        'calculate vrijednosti za VPC i PDV --> NABAVA
        For Each tmpRow As DataRow In Me.Rekap_Poreza_NABAVA_DTable.Rows

            gpdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(tmpRow.Item("gpdv_postotak"))
            VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(tmpRow.Item("OSNOVICA"))

            ' Base is grossed up with rounding: OSNOVICA 10.01 at rate 25 gives PDV 2.5025, stored
            ' as 2.50, and TOTAL 12.51.
            PDV_value = mod_public_ROUND_DOUBLE(VPC * gpdv_postotak / 100, 2)
            MPC = mod_public_ROUND_DOUBLE(VPC + PDV_value, 2)
            tmpRow.Item("PDV") = PDV_value
            tmpRow.Item("TOTAL") = MPC
        Next


        'init dviewe
        Me.Rekap_Poreza_NABAVA_DView = Me.Rekap_Poreza_NABAVA_DTable.DefaultView
        Me.Rekap_Poreza_ZADUZENJE_DView = Me.Rekap_Poreza_ZADUZENJE_DTable.DefaultView

        ' The sort orders the views by rate for display; the sums below walk table rows, so their
        ' results do not depend on this order.
        Me.Rekap_Poreza_NABAVA_DView.Sort = "gpdv_postotak"
        Me.Rekap_Poreza_ZADUZENJE_DView.Sort = "gpdv_postotak"

        'PUNIM RECAPE

        '1. POVRATNA NAKNADA
        'init brojku
        Me.Count_POVRATNA_NAKNADA = 0

        ' Only the refund fee is summed from table 0, over all its rows regardless of any view
        ' filter.
        For Each tmpDRow As DataRow In Me.Result_DTable.Rows
            Me.Count_POVRATNA_NAKNADA += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("iz_tot_pov_naknada"))
        Next
        Me.Count_POVRATNA_NAKNADA = mod_public_ROUND_DOUBLE(Me.Count_POVRATNA_NAKNADA, 2)

        '2. NABAVA
        'init brojke
        Me.Count_Nabava_OSNOVICA = 0
        Me.Count_Nabava_PDV = 0
        Me.Count_Nabava_UKUPNO = 0

        For Each tmpDRow As DataRow In Me.Rekap_Poreza_NABAVA_DTable.Rows

            Me.Count_Nabava_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("OSNOVICA"))
            Me.Count_Nabava_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("PDV"))
            Me.Count_Nabava_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("TOTAL"))

        Next
        ' Row values are already two-decimal, so this rounding only clears floating-point drift
        ' from the additions, such as 0.1 + 0.2 giving 0.30000000000000004.
        Me.Count_Nabava_OSNOVICA = mod_public_ROUND_DOUBLE(Me.Count_Nabava_OSNOVICA, 2)
        Me.Count_Nabava_PDV = mod_public_ROUND_DOUBLE(Me.Count_Nabava_PDV, 2)
        Me.Count_Nabava_UKUPNO = mod_public_ROUND_DOUBLE(Me.Count_Nabava_UKUPNO, 2)

        '3. ZADUZENJE
        'init brojke
        Me.Count_Zaduzenje_OSNOVICA = 0
        Me.Count_Zaduzenje_PDV = 0
        Me.Count_Zaduzenje_UKUPNO = 0

        For Each tmpDRow As DataRow In Me.Rekap_Poreza_ZADUZENJE_DTable.Rows

            Me.Count_Zaduzenje_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("OSNOVICA"))
            Me.Count_Zaduzenje_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("PDV"))
            Me.Count_Zaduzenje_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("TOTAL"))

        Next
        Me.Count_Zaduzenje_OSNOVICA = mod_public_ROUND_DOUBLE(Me.Count_Zaduzenje_OSNOVICA, 2)
        Me.Count_Zaduzenje_PDV = mod_public_ROUND_DOUBLE(Me.Count_Zaduzenje_PDV, 2)
        Me.Count_Zaduzenje_UKUPNO = mod_public_ROUND_DOUBLE(Me.Count_Zaduzenje_UKUPNO, 2)

    End Sub

End Class
