''' <summary>
''' Holds the state of a detailed stock report: the period, the article and stock tables, a view
''' over the stock rows with its sort and filter settings, and the report totals. Recalculate_TOTALS
''' and Refill_REKAPITULACIJA_POREZA both read DView_STANJE_SKLADISTA, so that view must be assigned
''' before either is called. Both see only the rows the view currently exposes.
''' Refill_REKAPITULACIJA_POREZA rebuilds two tax recap tables from scratch: it passes each view row
''' to the two InsertOrUpdate methods, which group rows by tax ID, and then derives tax and totals
''' for each group. GetArticleRowbyID looks up a single article row by its key.
''' </summary>
Public Class cls_sklad_REPORT_Stanje_Detaljno

    Public DateStart As Date
    Public DateEnd As Date

    Public DTable_Artikli As DataTable
    Public DTable_STANJE_SKLADISTA As DataTable
    ''' <summary>
    ''' Sorted and filtered view over the stock rows; totals and tax recaps are computed from this
    ''' view, not from the underlying table.
    ''' </summary>
    Public DView_STANJE_SKLADISTA As DataView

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

    ''' <summary>
    ''' Tax recap tables with one row per tax ID, filled by Refill_REKAPITULACIJA_POREZA using the
    ''' schema from GetEmpty_Rekapitulacija_Poreza.
    ''' </summary>
    Public Rekapitulacija_Poreza_PRODAJA As DataTable
    Public Rekapitulacija_Poreza_NABAVA As DataTable

    Public Sub New()
        ' Starts with an empty stock table from the shared helper, so the table exists before any
        ' data is loaded.
        DTable_STANJE_SKLADISTA = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_STANJE_SKLADISTA()
    End Sub

    ''' <summary>
    ''' Sums the purchase, wholesale and retail value columns over the view rows; each cell passes
    ''' through the DB-to-app double converter, so empty cells count as whatever that converter
    ''' returns.
    ''' </summary>
    Public Sub Recalculate_TOTALS()


        Dim icnt As Integer
        Dim item_count As Integer = DView_STANJE_SKLADISTA.Count

        ' Reset first so that repeated calls replace the earlier totals instead of adding to them.
        Total_Stanje_Nabava_VPC = 0
        Total_Stanje_VPC = 0
        Total_Stanje_MPC = 0

        For icnt = 0 To item_count - 1
            Total_Stanje_Nabava_VPC += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DView_STANJE_SKLADISTA(icnt).Item("stanje_nabava"))
            Total_Stanje_VPC += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DView_STANJE_SKLADISTA(icnt).Item("stanje_VPC"))
            Total_Stanje_MPC += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DView_STANJE_SKLADISTA(icnt).Item("stanje_MPC"))
        Next

    End Sub

    ''' <summary>
    ''' Scans DTable_Artikli for the first row whose ar_id_pk equals inID; returns Nothing when no
    ''' row matches or when any exception occurs, so callers must check for Nothing.
    ''' </summary>
    Public Function GetArticleRowbyID(ByVal inID As Integer) As DataRow
        Try

            Dim i_res As DataRow
            Dim max As Integer = DTable_Artikli.Rows.Count
            Dim icnt As Integer
            i_res = Nothing
            For icnt = 0 To max - 1
                If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DTable_Artikli.Rows(icnt).Item("ar_id_pk")) = inID Then
                    i_res = DTable_Artikli.Rows(icnt)
                    Exit For
                End If
            Next
            Return i_res
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Both recap tables are recreated empty, so each call starts fresh and earlier results are
    ''' discarded.
    ''' </summary>
    Public Sub Refill_REKAPITULACIJA_POREZA()
        Rekapitulacija_Poreza_PRODAJA = Me.GetEmpty_Rekapitulacija_Poreza

        Rekapitulacija_Poreza_NABAVA = Me.GetEmpty_Rekapitulacija_Poreza


        ' Each visible stock row is folded into both recaps: purchase groups add stanje_nabava to
        ' OSNOVICA, and sales groups add stanje_MPC to UKUPNO.
        For Each drv As DataRowView In DView_STANJE_SKLADISTA

            InsertOrUpdate_Item_RekapitulacijaPoreza_NABAVA(drv.Row)

            InsertOrUpdate_Item_RekapitulacijaPoreza_PRODAJA(drv.Row)

        Next

        Dim NewView_PRODAJA = Rekapitulacija_Poreza_PRODAJA.DefaultView
        Dim NewView_NABAVA = Rekapitulacija_Poreza_NABAVA.DefaultView

        NewView_PRODAJA.Sort = "gpdv_postotak"

        NewView_NABAVA.Sort = "gpdv_postotak"

        ' ToTable copies the rows in rate order and replaces the tables, so the loops below write
        ' into the sorted copies.
        Rekapitulacija_Poreza_PRODAJA = NewView_PRODAJA.ToTable

        Rekapitulacija_Poreza_NABAVA = NewView_NABAVA.ToTable


        Dim postotak_pdv As Double
        Dim OSNOVICA As Double
        Dim PDV As Double
        Dim UKUPNO As Double
        Dim POV_NAK As Double


        For Each ROWITEM As DataRow In Rekapitulacija_Poreza_NABAVA.Rows

            postotak_pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ROWITEM.Item("gpdv_postotak"))

            OSNOVICA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ROWITEM.Item("OSNOVICA"))

            POV_NAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ROWITEM.Item("POV_NAK"))

            ' Purchase values are net, so tax is added on top: a base of 800 at a rate of 25 gives
            ' PDV 200 and UKUPNO 1000.
            PDV = (OSNOVICA * postotak_pdv) / 100

            ROWITEM.Item("PDV") = PDV

            ROWITEM.Item("UKUPNO") = OSNOVICA + PDV

        Next

        For Each ROWITEM As DataRow In Rekapitulacija_Poreza_PRODAJA.Rows

            postotak_pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ROWITEM.Item("gpdv_postotak"))

            UKUPNO = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ROWITEM.Item("UKUPNO"))

            POV_NAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ROWITEM.Item("POV_NAK"))

            ' Sales values are gross, so tax is extracted after the return fee is removed: UKUPNO
            ' 1220, POV_NAK 20 and rate 25 give PDV round(1200*25/125, 2) = 240.
            PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE((((UKUPNO - POV_NAK) * postotak_pdv) / (100 + postotak_pdv)), 2)
            'results(pdv_id) = ((((Ukupno - Razlika_Nak) / (100 + pdv%)) *  pdv%) I ((Ukupno - Razlika_Nak) / (1+ pdv%)) 
            ROWITEM.Item("PDV") = PDV

            ' Continuing the example, OSNOVICA = 1220 - 240 - 20 = 960, so base, tax and fee add
            ' back up to the gross amount.
            ROWITEM.Item("OSNOVICA") = UKUPNO - PDV - POV_NAK

        Next

    End Sub

    ''' <summary>
    ''' Adds one stock row to the sales recap. It finds the group with the row's tax ID and
    ''' increases its gross total and return fee, or it appends a new group row. OSNOVICA and PDV
    ''' stay 0 until Refill_REKAPITULACIJA_POREZA computes them.
    ''' </summary>
    Public Sub InsertOrUpdate_Item_RekapitulacijaPoreza_PRODAJA(ByVal inRow As DataRow)
        Dim inPDVID As Integer
        Dim inPDVPOSTOTAK As Double
        Dim inPDVNAME As String

        inPDVID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow("ar_pdv_fk"))
        inPDVPOSTOTAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("gpdv_postotak"))
        inPDVNAME = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow("gpdv_name"))

        ' Held as Integer, so a fractional stock quantity becomes a whole number before it is
        ' multiplied by the per-unit fee; a quantity of 4 at a fee of 0.5 adds 2 to POV_NAK.
        Dim povratna_naknada As Integer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("kol_stanje"))
        Dim povratna_naknada_cijena As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("ar_povratna_naknada"))

        Dim pdv_removed_from_mpc As Boolean = False

        For Each ROWCHECK As DataRow In Rekapitulacija_Poreza_PRODAJA.Rows
            Dim CHECK_PDV_ID As Integer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ROWCHECK.Item("gpdv_id_pk"))
            If CHECK_PDV_ID = inPDVID Then
                ROWCHECK.Item("UKUPNO") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ROWCHECK.Item("UKUPNO")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("stanje_MPC"))
                ROWCHECK.Item("POV_NAK") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ROWCHECK.Item("POV_NAK")) + (povratna_naknada * povratna_naknada_cijena)
                pdv_removed_from_mpc = True
                Exit For
            End If
        Next

        If pdv_removed_from_mpc = False Then
            Dim NewRow As DataRow = Rekapitulacija_Poreza_PRODAJA.NewRow
            NewRow.Item("gpdv_id_pk") = inRow.Item("ar_pdv_fk")
            NewRow.Item("gpdv_name") = inRow.Item("gpdv_name")
            NewRow.Item("gpdv_postotak") = inRow.Item("gpdv_postotak")
            NewRow.Item("POV_NAK") = (povratna_naknada * povratna_naknada_cijena)

            NewRow.Item("OSNOVICA") = 0
            NewRow.Item("PDV") = 0

            NewRow.Item("UKUPNO") = inRow.Item("stanje_MPC")

            Rekapitulacija_Poreza_PRODAJA.Rows.Add(NewRow)
        End If

    End Sub

    ''' <summary>
    ''' Purchase counterpart of the sales method, with the same grouping by tax ID; it accumulates
    ''' stanje_nabava into OSNOVICA and leaves PDV and UKUPNO at 0 for the later pass.
    ''' </summary>
    Public Sub InsertOrUpdate_Item_RekapitulacijaPoreza_NABAVA(ByVal inRow As DataRow)

        Dim inPDVID As Integer
        Dim inPDVPOSTOTAK As Double
        Dim inPDVNAME As String

        inPDVID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow("ar_pdv_fk"))
        inPDVPOSTOTAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("gpdv_postotak"))
        inPDVNAME = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow("gpdv_name"))

        Dim povratna_naknada As Integer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("kol_stanje"))
        Dim povratna_naknada_cijena As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("ar_povratna_naknada"))
        Dim item_found As Boolean = False

        For Each ROWCHECK As DataRow In Rekapitulacija_Poreza_NABAVA.Rows
            Dim CHECK_PDV_ID As Integer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ROWCHECK.Item("gpdv_id_pk"))
            If CHECK_PDV_ID = inPDVID Then
                ROWCHECK.Item("OSNOVICA") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ROWCHECK.Item("OSNOVICA")) + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("stanje_nabava"))
                ROWCHECK.Item("POV_NAK") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ROWCHECK.Item("POV_NAK")) + (povratna_naknada * povratna_naknada_cijena)
                item_found = True
                Exit For
            End If
        Next

        If item_found = False Then
            Dim NewRow As DataRow = Rekapitulacija_Poreza_NABAVA.NewRow
            NewRow.Item("gpdv_id_pk") = inRow.Item("ar_pdv_fk")
            NewRow.Item("gpdv_name") = inRow.Item("gpdv_name")
            NewRow.Item("gpdv_postotak") = inRow.Item("gpdv_postotak")
            NewRow.Item("POV_NAK") = (povratna_naknada * povratna_naknada_cijena)

            NewRow.Item("OSNOVICA") = inRow.Item("stanje_nabava")
            NewRow.Item("PDV") = 0

            NewRow.Item("UKUPNO") = 0

            Rekapitulacija_Poreza_NABAVA.Rows.Add(NewRow)
        End If

    End Sub

    ''' <summary>
    ''' Builds the recap schema shared by both recap tables, so these column names must match the
    ''' ones the methods above read and write.
    ''' </summary>
    Public Function GetEmpty_Rekapitulacija_Poreza()
        Dim dtab As DataTable = New DataTable


        dtab.Columns.Add("gpdv_id_pk", System.Type.GetType("System.Int32"))
        dtab.Columns.Add("gpdv_name", System.Type.GetType("System.String"))
        dtab.Columns.Add("gpdv_postotak", System.Type.GetType("System.Double"))

        dtab.Columns.Add("POV_NAK", System.Type.GetType("System.Double"))
        dtab.Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))
        dtab.Columns.Add("PDV", System.Type.GetType("System.Double"))

        dtab.Columns.Add("UKUPNO", System.Type.GetType("System.Double"))

        Return dtab
    End Function

End Class
