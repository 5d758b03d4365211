''' <summary>
''' Builds one stock row per article from six pre-summed tables. No date filtering happens here;
''' DateStart and DateEnd are only stored.
''' </summary>
Public Class cls_sklad_REPORT_Stanje_Osnovno

    ' definicija za izvještaj

    ' 1) razdoblje
    Public DateStart As Date
    Public DateEnd As Date

    ' trebati će sve inv kol koje su se desile prije "do" datuma! sve "shiftane" kolicine moraju bit unutar razdoblja "do"
    ' trebati će sve ulazi koje su se desile prije "do" datuma! sve "shiftane" kolicine moraju bit unutar razdoblja "do"
    ' trebati će sve izlazi koje su se desile prije "do" datuma! sve "shiftane" kolicine moraju bit unutar razdoblja "do"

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

    ' 4) reporting

    ' prikaz stanja na nivou pojedinog artikla
    ' - stanje skladišta na nivou artikla sa detaljnom analizom po pojedinom artiklu
    ' - detaljni prikaz datuma kada se desila pojedina karakteristika
    '    - mj primka / otprema
    '    - mj izdatnica / prijem


    Public Sub New(ByVal InDSet As System.Data.DataSet, ByVal v_DateStart As Date, ByVal v_DateEnd As Date)

        ' podešavanje filtera u sort-a na početku u default stanja
        DateStart = v_DateStart
        DateEnd = v_DateEnd

        ' podešavanje datsource-a
        Me.ResultList_ARTIKLI = InDSet.Tables(0)
        ' Tables are read by position: 0 articles, 1 receipts, 2 issues, 3 consumption, 4
        ' inventory, 5 opening balance. A DataSet with fewer than six tables makes the constructor
        ' throw.
        Me.ResultList_PRIMKE = InDSet.Tables(1)
        Me.ResultList_IZDATNICE = InDSet.Tables(2)
        Me.ResultList_UTROSAK = InDSet.Tables(3)
        Me.ResultList_INVENTURA = InDSet.Tables(4)
        Me.ResultList_POCETNO_STANJE = InDSet.Tables(5)

        ' Starts from an empty table with the report columns; every row is added below.
        Me.DTable_STANJE_SKLADISTA = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_STANJE_SKLADISTA_OSNOVNO

        ' sad je potrebno nadopuniti sve podatke koji nedostaju i koji treba da se izračunaju / ili definiraju

        ' dodavanje polja s ukupnim stanjem
        Dim ar_id As Integer
        Dim primka_total_kol As Double
        Dim izdatnica_total_kol As Double
        Dim utrosak_total_kol As Double
        Dim inventura_total_kol As Double
        Dim pocetno_stanje_total_kol As Double
        Dim total_kol_izlaz As Double
        Dim total_kol_stanje As Double

        Dim StanjeDTableRow As DataRow
        Dim i As Integer
        ' Every article gets a row, with zeros where it has no movement. Each lookup scans its
        ' whole table, so the cost grows with articles times movement rows.
        For i = 0 To ResultList_ARTIKLI.Rows.Count - 1

            ar_id = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ResultList_ARTIKLI.Rows(i).Item("ar_id_pk"))
            ' trazenje forme i id
            primka_total_kol = Get_Primka_KOLICINA(ar_id)
            izdatnica_total_kol = Get_Izdatnice_KOLICINA(ar_id)
            utrosak_total_kol = Get_Utrosak_KOLICINA(ar_id)
            inventura_total_kol = Get_Inventura_KOLICINA(ar_id)
            pocetno_stanje_total_kol = Get_PocetnoStanje_KOLICINA(ar_id)

            ' Inventory lowers the outflow. Example: issues 10 + consumption 2 - inventory 3 = 9.
            ' The result is rounded to 4 decimals to drop floating-point noise.
            total_kol_izlaz = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(izdatnica_total_kol + utrosak_total_kol - inventura_total_kol, 4)

            ' Example: opening 5 + receipts 20 + inventory 3 - issues 10 - consumption 2 = 16.
            ' This always equals opening balance + kol_ulaz - kol_izlaz.
            total_kol_stanje = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pocetno_stanje_total_kol + primka_total_kol + inventura_total_kol - izdatnica_total_kol - utrosak_total_kol, 4)
            ' dodavanje retka u tablicu
            StanjeDTableRow = DTable_STANJE_SKLADISTA.NewRow()

            StanjeDTableRow.Item("ar_id_pk") = ResultList_ARTIKLI.Rows(i).Item("ar_id_pk") 'ARTIKAL ID
            StanjeDTableRow.Item("ar_sifra") = ResultList_ARTIKLI.Rows(i).Item("ar_sifra")   'ARTIKAL SIFRA
            StanjeDTableRow.Item("ar_naziv") = ResultList_ARTIKLI.Rows(i).Item("ar_naziv")   'ARTIKAL NAZIV
            StanjeDTableRow.Item("ar_jmj") = ResultList_ARTIKLI.Rows(i).Item("ar_jmj")   'ARTIKAL JMJ
            StanjeDTableRow.Item("ar_povratna_naknada") = ResultList_ARTIKLI.Rows(i).Item("ar_povratna_naknada")
            StanjeDTableRow.Item("ar_min_kol") = ResultList_ARTIKLI.Rows(i).Item("ar_min_kol")
            StanjeDTableRow.Item("ar_pdv_fk") = ResultList_ARTIKLI.Rows(i).Item("ar_pdv_fk")
            StanjeDTableRow.Item("gpdv_name") = ResultList_ARTIKLI.Rows(i).Item("gpdv_name")
            StanjeDTableRow.Item("gpdv_postotak") = ResultList_ARTIKLI.Rows(i).Item("gpdv_postotak")
            StanjeDTableRow.Item("ga_name") = ResultList_ARTIKLI.Rows(i).Item("ga_name")

            ' Holds receipts only; the opening balance and inventory are not part of the inflow
            ' column.
            StanjeDTableRow.Item("kol_ulaz") = primka_total_kol  ' KOL ULAZ
            StanjeDTableRow.Item("kol_izlaz") = total_kol_izlaz  ' KOL IZLAZ
            StanjeDTableRow.Item("kol_stanje") = total_kol_stanje  ' KOL STANJE

            StanjeDTableRow.Item("ar_pdv_fk") = ResultList_ARTIKLI.Rows(i).Item("ar_pdv_fk")
            StanjeDTableRow.Item("gpdv_name") = ResultList_ARTIKLI.Rows(i).Item("gpdv_name")
            StanjeDTableRow.Item("gpdv_postotak") = ResultList_ARTIKLI.Rows(i).Item("gpdv_postotak")

            StanjeDTableRow.Item("ar_cijena_vpc") = ResultList_ARTIKLI.Rows(i).Item("ar_cijena_vpc")
            StanjeDTableRow.Item("ar_cijena_mpc_1") = ResultList_ARTIKLI.Rows(i).Item("ar_cijena_mpc_1")

            ' dodavanje retka u tablicu
            DTable_STANJE_SKLADISTA.Rows.Add(StanjeDTableRow)
        Next

        ' The default view stays live over the table, so sort and filter settings apply to it
        ' directly.
        Me.DView_STANJE_SKLADISTA = Me.DTable_STANJE_SKLADISTA.DefaultView

    End Sub

#Region "get all datasource"
    Public ResultList_ARTIKLI As DataTable
    Public ResultList_PRIMKE As DataTable
    Public ResultList_IZDATNICE As DataTable
    Public ResultList_UTROSAK As DataTable
    Public ResultList_INVENTURA As DataTable
    Public ResultList_POCETNO_STANJE As DataTable
#End Region

    ''' <summary>
    ''' Returns the quantity of the first row whose ps_ar_id_fk matches, so the table must hold one
    ''' summed row per article. Any exception, such as a missing table or column, gives 0.
    ''' </summary>
    Public Function Get_Primka_KOLICINA(ByVal Artikal_ID As Integer) As Double
        Try

            Dim i As Integer

            For i = 0 To ResultList_PRIMKE.Rows.Count - 1
                If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ResultList_PRIMKE.Rows(i).Item("ps_ar_id_fk")) = Artikal_ID Then
                    Return mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultList_PRIMKE.Rows(i).Item("PrimkeKolicina"))
                End If
            Next

            Return 0

        Catch ex As Exception
            Return 0

        End Try
    End Function
    ''' <summary>
    ''' Same lookup as receipts, matched on is_ar_id_fk.
    ''' </summary>
    Public Function Get_Izdatnice_KOLICINA(ByVal Artikal_ID As Integer) As Double
        Try

            Dim i As Integer

            For i = 0 To ResultList_IZDATNICE.Rows.Count - 1
                If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ResultList_IZDATNICE.Rows(i).Item("is_ar_id_fk")) = Artikal_ID Then
                    Return mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultList_IZDATNICE.Rows(i).Item("IzdatniceKolicina"))
                End If
            Next

            Return 0

        Catch ex As Exception
            Return 0

        End Try
    End Function
    ''' <summary>
    ''' Matches on ar_id_pk, not on a foreign-key column like the other lookups.
    ''' </summary>
    Public Function Get_Utrosak_KOLICINA(ByVal Artikal_ID As Integer) As Double
        Try

            Dim i As Integer

            For i = 0 To ResultList_UTROSAK.Rows.Count - 1
                If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ResultList_UTROSAK.Rows(i).Item("ar_id_pk")) = Artikal_ID Then
                    Return mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultList_UTROSAK.Rows(i).Item("UtrosakKolicina"))
                End If
            Next

            Return 0

        Catch ex As Exception
            Return 0

        End Try
    End Function

    ''' <summary>
    ''' Matched on is_ar_id_fk. A positive result raises stock and lowers outflow in the
    ''' constructor.
    ''' </summary>
    Public Function Get_Inventura_KOLICINA(ByVal Artikal_ID As Integer) As Double
        Try

            Dim i As Integer

            For i = 0 To ResultList_INVENTURA.Rows.Count - 1
                If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ResultList_INVENTURA.Rows(i).Item("is_ar_id_fk")) = Artikal_ID Then
                    Return mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultList_INVENTURA.Rows(i).Item("InventuraKolicina"))
                End If
            Next

            Return 0

        Catch ex As Exception
            Return 0

        End Try
    End Function
    ''' <summary>
    ''' Matched on ps_ar_id_fk. With no row the opening balance is 0.
    ''' </summary>
    Public Function Get_PocetnoStanje_KOLICINA(ByVal Artikal_ID As Integer) As Double
        Try

            Dim i As Integer

            For i = 0 To ResultList_POCETNO_STANJE.Rows.Count - 1
                If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ResultList_POCETNO_STANJE.Rows(i).Item("ps_ar_id_fk")) = Artikal_ID Then
                    Return mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultList_POCETNO_STANJE.Rows(i).Item("ps_kolicina"))
                End If
            Next

            Return 0

        Catch ex As Exception
            Return 0

        End Try
    End Function

End Class
