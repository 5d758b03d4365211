''' <summary>
''' Merges raw article rows into one row per article name: CopyArticlesWithGrouping passes each
''' Artikli_DTable_RAW row to AddOrUpdateArticle, which adds its rs_kolicina to the matching
''' Artikli_DTable_NEW row or appends a new row.
''' </summary>
Public Class cls_sklad_REPORT_Dostupnost_Info

    Public Artikli_DTable_RAW As DataTable
    Public Artikli_DTable_NEW As DataTable

    Public Broj_Artikala As Integer = 0
    Public Broj_NedostupniArtikli As Integer = 0
    Public Broj_DostupniArtikli As Integer = 0

    Public Sub New()
        Artikli_DTable_NEW = New DataTable
        Artikli_DTable_NEW.Columns.Add("ar_naziv", Type.GetType("System.String"))
        Artikli_DTable_NEW.Columns.Add("rs_kolicina", Type.GetType("System.Double"))
        Artikli_DTable_NEW.Columns.Add("STANJE_SKLADISTA", Type.GetType("System.Double"))
    End Sub

    ''' <summary>
    ''' Artikli_DTable_RAW must be assigned before this call. For example, raw rows ("Vijak", 2) and
    ''' ("Vijak", 3) become one "Vijak" row with quantity 5.
    ''' </summary>
    Public Sub CopyArticlesWithGrouping()

        For i As Integer = 0 To Artikli_DTable_RAW.Rows.Count - 1

            Me.AddOrUpdateArticle(Artikli_DTable_RAW.Rows(i))

        Next

    End Sub

    Public Sub AddOrUpdateArticle(ByVal inRow As DataRow)

        Dim tmp_ar_naziv As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("ar_naziv"))
        Dim tmp_rs_kolicina As Double = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("rs_kolicina")))

        Dim tmp_row_ar_naziv As String = ""
        Dim tmp_row_rs_kolicina As Double = 0


        ' Each raw row is compared with every grouped row so far, so grouping n rows takes up to
        ' n² comparisons.
        For i As Integer = 0 To Artikli_DTable_NEW.Rows.Count - 1

            tmp_row_ar_naziv = CStr(Artikli_DTable_NEW.Rows(i).Item("ar_naziv"))
            tmp_row_rs_kolicina = CDbl(Artikli_DTable_NEW.Rows(i).Item("rs_kolicina"))

            If tmp_row_ar_naziv = tmp_ar_naziv Then

                Artikli_DTable_NEW.Rows(i).Item("rs_kolicina") = tmp_row_rs_kolicina + tmp_rs_kolicina


                ' Leaving at the first match skips the append below, so STANJE_SKLADISTA keeps the
                ' value from the first row with that name.
                Exit Sub

            End If

        Next


        'ako proslo cijelo - dodaj novi


        Artikli_DTable_NEW.Rows.Add(tmp_ar_naziv, tmp_rs_kolicina, inRow.Item("STANJE_SKLADISTA"))

    End Sub

End Class
