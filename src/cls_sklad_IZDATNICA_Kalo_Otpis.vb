''' <summary>
''' Builds a per-article table that sums each article's sales figures and keeps the articles whose
''' summed quantity and ar_kalo are both nonzero. The constructor copies the given articles table
''' and adds four sales columns. It then folds every sales row into the article row with the same
''' ar_sifra. Finally it fills a second table with the same columns from the rows that pass the
''' filter. Sales rows whose code matches no article are ignored.
''' </summary>
Public Class cls_sklad_IZDATNICA_Kalo_Otpis
    Public ProdArtikli_Obj As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno
    Public Artikli_DTable As DataTable
    Public Artikli_DTable_Filtered As DataTable

    Public Sub New(in_Art_DTable As DataTable, in_ProdArtikli_Obj As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno)
        ProdArtikli_Obj = in_ProdArtikli_Obj
        ' The table is copied, so the added columns and totals never change the caller's table.
        Artikli_DTable = in_Art_DTable.Copy
        With Artikli_DTable
            .Columns.Add("Prod_Total", Type.GetType("System.Double"))
            ' Only Prod_Total is a Double column, so the other three sums are stored as text and
            ' read back through the converter.
            .Columns.Add("Prod_Kolicina", Type.GetType("System.String"))
            .Columns.Add("Prod_PovNaknada", Type.GetType("System.String"))
            .Columns.Add("Prod_PDV", Type.GetType("System.String"))
        End With

        'Go through List of Products and Add PRODAJA into ARTIKLI_TABLE
        For Each PRODAJA_PR As DataRow In in_ProdArtikli_Obj.ArticlesDataTable_FULL.Rows
            ' Several sales rows for one article code all add into the same article row.
            Add_Or_Update_PRODAJA_INTO_ARTIKLI_LIST(PRODAJA_PR)
        Next

        ' Clone copies the columns only, so the filtered table starts empty.
        Artikli_DTable_Filtered = Artikli_DTable.Clone

        For Each ArtikliPR As DataRow In Artikli_DTable.Rows
            ' Both values are rounded with precision 2 before the zero test.
            If (mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ArtikliPR.Item("Prod_Kolicina")), 2) <> 0) Then
                If (mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ArtikliPR.Item("ar_kalo")), 2) <> 0) Then
                    Artikli_DTable_Filtered.ImportRow(ArtikliPR)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds one sales row's four amounts to the matching article row. For example, Prod_Kolicina 3
    ''' plus a sales Kolicina of 2 becomes 5.
    ''' </summary>
    Private Sub Add_Or_Update_PRODAJA_INTO_ARTIKLI_LIST(inRow As DataRow)
        Dim Sifra_PR As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("ar_sifra"))
        Dim Prod_Total_PR As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("Total"))
        Dim Prod_Kolicina_PR As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("Kolicina"))
        Dim Prod_PovNaknada_PR As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("PovNaknada"))
        Dim Prod_PDV_PR As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("PDV"))

        Dim ArtSifra_PR As String
        Dim ArtProd_Total_PR As Double
        Dim ArtProd_Kolicina_PR As Double
        Dim ArtProd_PovNaknada_PR As Double
        Dim ArtProd_PDV_PR As Double

        For Each ArtRow As DataRow In Artikli_DTable.Rows
            ArtSifra_PR = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(ArtRow.Item("ar_sifra"))
            If (ArtSifra_PR = Sifra_PR) Then
                ArtProd_Total_PR = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ArtRow.Item("Prod_Total"))
                ArtProd_Kolicina_PR = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ArtRow.Item("Prod_Kolicina"))
                ArtProd_PovNaknada_PR = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ArtRow.Item("Prod_PovNaknada"))
                ArtProd_PDV_PR = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ArtRow.Item("Prod_PDV"))

                ArtRow.Item("Prod_Total") = ArtProd_Total_PR + Prod_Total_PR
                ArtRow.Item("Prod_Kolicina") = ArtProd_Kolicina_PR + Prod_Kolicina_PR
                ArtRow.Item("Prod_PovNaknada") = ArtProd_PovNaknada_PR + Prod_PovNaknada_PR
                ArtRow.Item("Prod_PDV") = ArtProd_PDV_PR + Prod_PDV_PR

                ' Only the first article row with the code receives the amounts.
                Exit For
            End If
        Next
    End Sub
End Class
