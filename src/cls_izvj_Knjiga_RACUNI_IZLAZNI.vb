''' <summary>
''' Builds one report table from a three-table DataSet. Rows of table 0 become daily lines labelled
''' "DNEVNI PROMET", and rows of table 1 become per-invoice lines with name, number and OIB; both
''' are appended to ResultDTable in that order. Each line's Osnovica is derived as total minus
''' POV_NAK minus PDV. The four count_ totals are summed from table 2, not from ResultDTable. Any
''' error is logged under code 220103, and the object is left as far as it got.
''' </summary>
Public Class cls_izvj_Knjiga_RACUNI_IZLAZNI

    ''' <summary>
    ''' These dates are only stored; the constructor filters no rows by them.
    ''' </summary>
    Public Selected_Day_Start As Date
    Public Selected_Day_End As Date

    Public ResultDTable As DataTable
    ''' <summary>
    ''' Not set here, so it stays Nothing until a caller assigns it.
    ''' </summary>
    Public ResultDView As DataView

    Public RekapitulacijaPoreza_DTable As DataTable
    Public count_POV_NAK As Double
    Public count_OSNOVICA As Double
    Public count_PDV As Double
    Public count_UKUPNO As Double

    Public Sub New(ByVal InDSet As DataSet, ByVal DateStat As Date, ByVal DateEnd As Date)

        Try

            Selected_Day_Start = DateStat
            Selected_Day_End = DateEnd
            ' Table 2 is read before anything else. With fewer than three tables the exception is
            ' logged and ResultDTable is still Nothing.
            RekapitulacijaPoreza_DTable = InDSet.Tables(2)
            count_POV_NAK = 0
            count_OSNOVICA = 0
            count_PDV = 0
            count_UKUPNO = 0

            ResultDTable = New DataTable
            ' Column order matters, because Rows.Add below passes its values by position in this
            ' order.
            ResultDTable.Columns.Add("rz_dan", System.Type.GetType("System.DateTime"))
            ResultDTable.Columns.Add("NazivKupca", System.Type.GetType("System.String"))
            ResultDTable.Columns.Add("rz_broj_full", System.Type.GetType("System.String"))
            ResultDTable.Columns.Add("OIB", System.Type.GetType("System.String"))
            ResultDTable.Columns.Add("PovNak", System.Type.GetType("System.Double"))
            ResultDTable.Columns.Add("Osnovica", System.Type.GetType("System.Double"))
            ResultDTable.Columns.Add("PDV", System.Type.GetType("System.Double"))
            ResultDTable.Columns.Add("Total", System.Type.GetType("System.Double"))


            'DNEVNI PROMET =====================================================
            Dim DnevnimProme_Total As Double = 0
            Dim DnevnimProme_POV_NAK As Double = 0
            Dim DnevnimProme_OSNOVICA As Double = 0
            Dim DnevnimProme_PDV As Double = 0
            Dim iRowCount As Integer = InDSet.Tables(0).Rows.Count
            Dim iRow As Integer
            For iRow = 0 To iRowCount - 1

                DnevnimProme_Total = mod_convert_data_DB_To_APP_Get_DOUBLE(InDSet.Tables(0).Rows(iRow).Item("TOTAL"))
                DnevnimProme_POV_NAK = mod_convert_data_DB_To_APP_Get_DOUBLE(InDSet.Tables(0).Rows(iRow).Item("POV_NAK"))
                DnevnimProme_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(InDSet.Tables(0).Rows(iRow).Item("PDV"))

                ' For example TOTAL 125, POV_NAK 5 and PDV 24 give an Osnovica of 96.
                DnevnimProme_OSNOVICA = DnevnimProme_Total - DnevnimProme_POV_NAK - DnevnimProme_PDV


                ' Daily lines carry "DNEVNI PROMET" as the name and leave the invoice number and
                ' OIB empty.
                ResultDTable.Rows.Add(InDSet.Tables(0).Rows(iRow).Item("rz_dan"), "DNEVNI PROMET", "", "", DnevnimProme_POV_NAK, DnevnimProme_OSNOVICA, DnevnimProme_PDV, DnevnimProme_Total)

            Next

            '================================================================================


            'FAKTURIRANI PROMET =====================================================
            Dim Fakturirani_Total As Double = 0
            Dim Fakturirani_POV_NAK As Double = 0
            Dim Fakturirani_OSNOVICA As Double = 0
            Dim Fakturirani_PDV As Double = 0
            iRowCount = InDSet.Tables(1).Rows.Count
            For iRow = 0 To iRowCount - 1

                Fakturirani_Total = mod_convert_data_DB_To_APP_Get_DOUBLE(InDSet.Tables(1).Rows(iRow).Item("rz_iznos"))
                Fakturirani_POV_NAK = mod_convert_data_DB_To_APP_Get_DOUBLE(InDSet.Tables(1).Rows(iRow).Item("rz_tot_pov_naknada"))
                Fakturirani_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(InDSet.Tables(1).Rows(iRow).Item("rz_pdv"))

                ' Uses the same derivation as the daily lines, taken from rz_iznos,
                ' rz_tot_pov_naknada and rz_pdv.
                Fakturirani_OSNOVICA = Fakturirani_Total - Fakturirani_POV_NAK - Fakturirani_PDV

                ResultDTable.Rows.Add(InDSet.Tables(1).Rows(iRow).Item("rz_dan"), InDSet.Tables(1).Rows(iRow).Item("tv_ime"), _
                                      InDSet.Tables(1).Rows(iRow).Item("rz_broj_full"), InDSet.Tables(1).Rows(iRow).Item("tv_oib"), _
                                      Fakturirani_POV_NAK, Fakturirani_OSNOVICA, Fakturirani_PDV, Fakturirani_Total)

            Next

            ' The totals take OSNOVICA directly from table 2 instead of deriving it, so they need
            ' not equal the sum of ResultDTable's Osnovica column.
            Dim iRowCount_RekapitulacijaPoreza As Integer = RekapitulacijaPoreza_DTable.Rows.Count
            For iRow = 0 To iRowCount_RekapitulacijaPoreza - 1

                count_POV_NAK += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable.Rows(iRow).Item("POV_NAK"))
                count_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable.Rows(iRow).Item("OSNOVICA"))
                count_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable.Rows(iRow).Item("TOTAL"))
                count_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable.Rows(iRow).Item("PDV"))

            Next

            '============================================================


        Catch ex As Exception
            ' An error skips the remaining steps. Rows already added stay in ResultDTable, and the
            ' totals keep whatever had been added so far.
            Call mod_log_ErrorFileWrite("220103" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
