' Turns a three-table DataSet into an inventory summary. Table 0 holds per-article rows, and
' tables 1 and 2 hold per-tax-rate difference recaps for purchase and charge values. Init_ALL
' binds the tables and their default views and adds the missing VAT columns. It splits each recap
' charge total into base and VAT, and grosses each recap purchase base up to a total. It then sums
' found and difference amounts into the Count fields, rounded to two decimals. Because it adds
' columns to the given tables, it can run only once per DataSet. cls_sklad_INVENTURA_Stavka is a
' plain per-article line record.
Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_PUBLIC_FUNCTIONS
Imports BluePOSM.mod_DATABASE

''' <summary>
''' Per-article inventory line with quantities, unit prices, tax rate and two sets of totals, held
''' as public fields with no computation of their own.
''' </summary>
Public Class cls_sklad_INVENTURA_Stavka

    Public ID As Integer
    Public ArticleObj As cls_osn_ARTIKAL_Item
    Public Kol_Kolicina_Skladiste As Double
    Public Kol_Kolicina_Blagajna As Double
    Public Kol_Kolicina_Razlika As Double
    Public Pros_nab_vpc As Double
    Public VPC As Double
    Public PDV_ID As Integer
    Public PDV_name As String
    Public PDV_postotak As Double
    Public MPC As Double
    Public pov_nak As Double
    Public TOT_pov_nak As Double
    Public TOT_nab_vpc As Double
    Public TOT_vpc As Double
    Public TOT_pdv As Double
    Public TOT_mpc As Double
    Public ZAT_pov_nak As Double
    Public ZAT_nab_vpc As Double
    Public ZAT_vpc As Double
    Public ZAT_pdv As Double
    Public ZAT_mpc As Double


    ''' <summary>
    ''' Only the article is set, so every numeric field starts at 0 and PDV_name at Nothing until a
    ''' caller fills them.
    ''' </summary>
    Public Sub New(ByVal in_ArticleObj As cls_osn_ARTIKAL_Item)
        ArticleObj = in_ArticleObj
    End Sub

End Class

Public Class cls_sklad_INVENTURA_List


    Public StartDate As Date
    Public EndDate As Date
    Public IsAll As Boolean

    ''' <summary>
    ''' The found totals are summed through this view, not the table, so a RowFilter already set on
    ''' table 0's DefaultView narrows them.
    ''' </summary>
    Public Result_DTable As DataTable
    Public Result_DView As DataView


    Public Count_Zateceno_POVRATNA_NAKNADA As Double
    Public Count_Zateceno_Nabava_OSNOVICA As Double
    Public Count_Zateceno_Zaduzenje_OSNOVICA As Double
    Public Count_Zateceno_Zaduzenje_PDV As Double
    Public Count_Zateceno_Zaduzenje_UKUPNO As Double

    ''' <summary>
    ''' The first difference total comes from table 0's iz_tot_pov_naknada, the Nabava ones from the
    ''' table 1 recap and the Zaduzenje ones from the table 2 recap.
    ''' </summary>
    Public Count_Razlika_Count_POVRATNA_NAKNADA As Double
    Public Count_Razlika_Nabava_OSNOVICA As Double
    Public Count_Razlika_Nabava_PDV As Double
    Public Count_Razlika_Nabava_UKUPNO As Double
    Public Count_Razlika_Zaduzenje_OSNOVICA As Double
    Public Count_Razlika_Zaduzenje_PDV As Double
    Public Count_Razlika_Zaduzenje_UKUPNO As Double

    Public Rekap_Poreza_Razlika_NABAVA_DTable As DataTable
    Public Rekap_Poreza_Razlika_NABAVA_DView As DataView
    Public Rekap_Poreza_Razlika_ZADUZENJE_DTable As DataTable
    Public Rekap_Poreza_Razlika_ZADUZENJE_DView As DataView

    ''' <summary>
    ''' Needs at least three tables: table 0 with the iz_ columns summed below, table 1 with
    ''' gpdv_postotak and OSNOVICA, and table 2 with gpdv_postotak and TOTAL. A missing table or
    ''' column throws.
    ''' </summary>
    Public Sub Init_ALL(ByVal in_DSet As DataSet)

        'init dtable, dview, dset
        Me.Result_DTable = in_DSet.Tables(0)
        Me.Result_DView = Me.Result_DTable.DefaultView

        'nabava
        Me.Rekap_Poreza_Razlika_NABAVA_DTable = in_DSet.Tables(1)
        'zaduzenje
        Me.Rekap_Poreza_Razlika_ZADUZENJE_DTable = in_DSet.Tables(2)

        'dodam kolone a PDV i OSNOVICA ZADUZENJE
        Me.Rekap_Poreza_Razlika_ZADUZENJE_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        ' DataColumnCollection.Add throws when the name already exists, so a second call on the
        ' same tables fails here; the new columns hold DBNull until the loops below fill every
        ' row.
        Me.Rekap_Poreza_Razlika_ZADUZENJE_DTable.Columns.Add("PDV", Type.GetType("System.Double"))

        'dodam kolone za PDV i TOTAL NABAVA
        Me.Rekap_Poreza_Razlika_NABAVA_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
        Me.Rekap_Poreza_Razlika_NABAVA_DTable.Columns.Add("PDV", Type.GetType("System.Double"))

        'calculate vrijednosti za VPC i PDV --> ZADUZENJE
        Dim gpdv_postotak, VPC, MPC, PDV_value As Double
        ' Table 2 totals include VAT, so VAT is taken out of the gross: with TOTAL 113 and rate
        ' 13, PDV = 113*13/113 = 13.00 and OSNOVICA = 100.
        For Each tmpRow As DataRow In Me.Rekap_Poreza_Razlika_ZADUZENJE_DTable.Rows

            gpdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(tmpRow.Item("gpdv_postotak"))
            MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(tmpRow.Item("TOTAL"))

            ' Only PDV is rounded; OSNOVICA is the unrounded remainder, and a rate of 0 gives PDV
            ' 0 and OSNOVICA equal to TOTAL.
            PDV_value = mod_public_ROUND_DOUBLE(MPC * gpdv_postotak / (100 + gpdv_postotak), 2)
            VPC = MPC - PDV_value
            tmpRow.Item("PDV") = PDV_value
            tmpRow.Item("OSNOVICA") = VPC
        Next


        'calculate vrijednosti za VPC i PDV --> NABAVA
        For Each tmpRow As DataRow In Me.Rekap_Poreza_Razlika_NABAVA_DTable.Rows

            gpdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(tmpRow.Item("gpdv_postotak"))
            VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(tmpRow.Item("OSNOVICA"))

            ' Table 1 holds bases, so VAT is added on top and left unrounded: OSNOVICA 10.01 at
            ' rate 25 gives PDV 2.5025 and TOTAL 12.5125.
            PDV_value = VPC * gpdv_postotak / 100
            MPC = VPC + PDV_value
            tmpRow.Item("PDV") = PDV_value
            tmpRow.Item("TOTAL") = MPC
        Next

        'init dviewe
        Me.Rekap_Poreza_Razlika_NABAVA_DView = Me.Rekap_Poreza_Razlika_NABAVA_DTable.DefaultView
        Me.Rekap_Poreza_Razlika_ZADUZENJE_DView = Me.Rekap_Poreza_Razlika_ZADUZENJE_DTable.DefaultView

        'init brojke
        Me.Count_Razlika_Count_POVRATNA_NAKNADA = 0
        ' The sums below accumulate with +=, so every counter is reset first.
        Me.Count_Razlika_Nabava_OSNOVICA = 0
        Me.Count_Razlika_Nabava_PDV = 0
        Me.Count_Razlika_Nabava_UKUPNO = 0
        Me.Count_Razlika_Zaduzenje_OSNOVICA = 0
        Me.Count_Razlika_Zaduzenje_PDV = 0
        Me.Count_Razlika_Zaduzenje_UKUPNO = 0
        Me.Count_Zateceno_POVRATNA_NAKNADA = 0
        Me.Count_Zateceno_Nabava_OSNOVICA = 0
        Me.Count_Zateceno_Zaduzenje_OSNOVICA = 0
        Me.Count_Zateceno_Zaduzenje_PDV = 0
        Me.Count_Zateceno_Zaduzenje_UKUPNO = 0

        'PUNIM RECAPE

        '1. ZATECENO
        For Each tmpDRView As DataRowView In Me.Result_DView
            Me.Count_Zateceno_POVRATNA_NAKNADA += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRView.Item("iz_zat_pov_naknada"))
            Me.Count_Zateceno_Nabava_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRView.Item("iz_zat_tot_pros_nab_vpc"))
            Me.Count_Zateceno_Zaduzenje_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRView.Item("iz_zat_vpc"))
            Me.Count_Zateceno_Zaduzenje_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRView.Item("iz_zat_pdv"))
            Me.Count_Zateceno_Zaduzenje_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRView.Item("iz_zat_mpc"))

            ' The difference refund fee comes from the same table 0 rows, not from a recap table.
            Me.Count_Razlika_Count_POVRATNA_NAKNADA += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRView.Item("iz_tot_pov_naknada"))
        Next

        '2. RAZLIKA POREZA NABAVA
        For Each tmpDRow As DataRow In Me.Rekap_Poreza_Razlika_NABAVA_DTable.Rows

            ' Recap sums walk table rows, so no view filter applies, and the Nabava PDV and TOTAL
            ' added here are the unrounded values computed above.
            Me.Count_Razlika_Nabava_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("OSNOVICA"))
            Me.Count_Razlika_Nabava_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("PDV"))
            Me.Count_Razlika_Nabava_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("TOTAL"))

        Next

        '3. RAZLIKA POREZA ZADUZENJE
        For Each tmpDRow As DataRow In Me.Rekap_Poreza_Razlika_ZADUZENJE_DTable.Rows

            Me.Count_Razlika_Zaduzenje_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("OSNOVICA"))
            Me.Count_Razlika_Zaduzenje_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("PDV"))
            Me.Count_Razlika_Zaduzenje_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDRow.Item("TOTAL"))

        Next

        ' Rounding happens only after summing, so a total can differ from the sum of rounded row
        ' values: two PDV values of 2.504 sum to 5.008 and give 5.01, while 2.50 + 2.50 is 5.00.
        Me.Count_Zateceno_POVRATNA_NAKNADA = mod_public_ROUND_DOUBLE(Me.Count_Zateceno_POVRATNA_NAKNADA, 2)
        Me.Count_Zateceno_Nabava_OSNOVICA = mod_public_ROUND_DOUBLE(Me.Count_Zateceno_Nabava_OSNOVICA, 2)
        Me.Count_Zateceno_Zaduzenje_OSNOVICA = mod_public_ROUND_DOUBLE(Me.Count_Zateceno_Zaduzenje_OSNOVICA, 2)
        Me.Count_Zateceno_Zaduzenje_PDV = mod_public_ROUND_DOUBLE(Me.Count_Zateceno_Zaduzenje_PDV, 2)
        Me.Count_Zateceno_Zaduzenje_UKUPNO = mod_public_ROUND_DOUBLE(Me.Count_Zateceno_Zaduzenje_UKUPNO, 2)
        Me.Count_Razlika_Count_POVRATNA_NAKNADA = mod_public_ROUND_DOUBLE(Me.Count_Razlika_Count_POVRATNA_NAKNADA, 2)
        Me.Count_Razlika_Nabava_OSNOVICA = mod_public_ROUND_DOUBLE(Me.Count_Razlika_Nabava_OSNOVICA, 2)
        Me.Count_Razlika_Nabava_PDV = mod_public_ROUND_DOUBLE(Me.Count_Razlika_Nabava_PDV, 2)
        Me.Count_Razlika_Nabava_UKUPNO = mod_public_ROUND_DOUBLE(Me.Count_Razlika_Nabava_UKUPNO, 2)
        Me.Count_Razlika_Zaduzenje_OSNOVICA = mod_public_ROUND_DOUBLE(Me.Count_Razlika_Zaduzenje_OSNOVICA, 2)
        Me.Count_Razlika_Zaduzenje_PDV = mod_public_ROUND_DOUBLE(Me.Count_Razlika_Zaduzenje_PDV, 2)
        Me.Count_Razlika_Zaduzenje_UKUPNO = mod_public_ROUND_DOUBLE(Me.Count_Razlika_Zaduzenje_UKUPNO, 2)

    End Sub

End Class
