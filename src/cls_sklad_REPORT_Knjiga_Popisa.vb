' Builds a stock-book report of retail goods from seven pre-queried tables. Each source table
' becomes rows with one shared column layout in ResultListDTable_FULL. The constructor sorts those
' rows by date and then by a per-source type code. Recalculate_Result walks the sorted rows, keeps
' a running saldo, and copies every row dated on or after Date_START into ResultListDTable. That
' copy starts with an opening-balance row, and the method sums the period totals. All work happens
' in the constructor, and the Action_Get methods share the class-level loop counter and row
' variable.
Imports System.Data.SqlClient
Imports BluePOSM.mod_WORK_WITH_DATA
Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_PUBLIC_FUNCTIONS
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_DB_USERS
Imports BluePOSM.mod_SQL_QUERYS

Public Class cls_sklad_REPORT_Knjiga_Popisa
    '////////////////////////////////////////////////////////////
    'OBJECT DECLARATION
    '////////////////////////////////////////////////////////////
    '//////////////////////
    'PUBLIC VARIABLES
    Public Date_START As DateTime
    Public Date_END As DateTime
    '//////////////////////
    Public Start_SALDO_FULL As Double '////POCETNO stanje zbroj svih zaduzenja iz doba prije Date_Start
    ''' <summary>
    ''' Running saldo just before the first row dated on or after Date_START, as set by
    ''' Recalculate_Result; if no row reaches Date_START it equals the final saldo.
    ''' </summary>
    Public Start_SALDO As Double '////POCETNO stanje zbroj svih zaduzenja iz doba prije Date_Start
    ''' <summary>
    ''' Every row from every source, including those before Date_START; its view is sorted and
    ''' drives the saldo calculation.
    ''' </summary>
    Public ResultListDTable_FULL As DataTable
    Public ResultListDView_FULL As DataView
    ''' <summary>
    ''' Only the rows from Date_START onward plus one leading opening-balance row, filled by
    ''' Recalculate_Result with the same columns as the full table.
    ''' </summary>
    Public ResultListDTable As DataTable
    Public ResultListDView As DataView
    ''' <summary>
    ''' Totals are summed only over rows dated on or after Date_START; earlier rows affect the saldo
    ''' but not these totals.
    ''' </summary>
    Public Ukupno_ZADUZENJE_PDV As Double
    Public Ukupno_RAZDUZENJE_PDV As Double
    Public Ukupno_ZADUZENJE As Double
    Public Ukupno_RAZDUZENJE As Double
    ''' <summary>
    ''' Positive sum of discounts, because discount rows carry a negative Zaduzenje that is negated
    ''' before being added here.
    ''' </summary>
    Public Ukupno_ODOBREN_POPUST As Double
    ''' <summary>
    ''' Saldo after the last row of the full sorted view, over all dates.
    ''' </summary>
    Public Ukupno_SALDO As Double
    '//////////////////////
    '////////////////////////////////////////////////////////////
    'OBJECT DECLARATION
    '////////////////////////////////////////////////////////////
    '//////////////////////
    Dim i As Integer
    ''' <summary>
    ''' i and cntr are loop counters shared by every method, and NewRowObj is a shared scratch row,
    ''' so these methods must not run at the same time on one instance.
    ''' </summary>
    Dim cntr As Integer
    Dim NewRowObj As DataRow
    Dim cur_Val As Double
    Dim cur_Zaduzenje As Double
    Dim cur_Razduzenje As Double
    Dim cur_Zaduzenje_PDV As Double
    Dim cur_Razduzenje_PDV As Double
    ''' <summary>
    ''' Set to 0 only when the object is created and not reset in Recalculate_Result, so the running
    ''' saldo continues from whatever the previous pass left.
    ''' </summary>
    Dim old_Saldo As Double = 0
    Dim cur_Saldo As Double = 0
    Dim cur_Datum As Date
    '//////////////////////
    '///////////////
    Public DTable_Raw_POCETNO_STANJE As DataTable
    Public DTable_Raw_ZPC As DataTable
    Public DTable_Raw_DNEVNA_IZVJESCA As DataTable
    Public DTable_Raw_RACUNI_VIRMANI As DataTable
    Public DTable_Raw_PRIMKE As DataTable
    Public DTable_Raw_IZDATNICE As DataTable
    Public DTable_Raw_INVENTURE As DataTable
    '///////////////
    '/////REPORT ACTIONS
    Public Sub New(ByVal in_DateStart As DateTime, ByVal in_DateEnd As DateTime, ByVal ResultDSet As DataSet)
        '////////////////////////////////////////////////////////////
        'INPUT VARIABLES
        '////////////////////////////////////////////////////////////
        Date_START = in_DateStart
        Date_END = in_DateEnd
        '////////////////////////////////////////////////////////////
        'INSTALL DSET results in to objects
        DTable_Raw_POCETNO_STANJE = ResultDSet.Tables(0)
        DTable_Raw_PRIMKE = ResultDSet.Tables(1)
        DTable_Raw_IZDATNICE = ResultDSet.Tables(2)
        DTable_Raw_INVENTURE = ResultDSet.Tables(3)
        DTable_Raw_DNEVNA_IZVJESCA = ResultDSet.Tables(4)
        DTable_Raw_RACUNI_VIRMANI = ResultDSet.Tables(5)
        DTable_Raw_ZPC = ResultDSet.Tables(6)
        '////////////////////////////////////////////////////////////
        '//CREATE EMPTY DT
        ResultListDTable_FULL = GetEmptyDTable_KNJIGA_POPISA()
        ResultListDTable = GetEmptyDTable_KNJIGA_POPISA()
        '>>>
        'General Report Data
        Call Action_Get_POCETNO_STANJE() '////execute
        Call Action_Get_PRIMKE() '////execute
        Call Action_Get_IZDATNICE() '////execute
        Call Action_Get_INVENTURE() '////execute
        Call Action_Get_DNEVNI_PROMETI()
        Call Action_Get_RACUNI_VIRMAN()
        Call Action_Get_ZPC() '////execute
        'Sort Full Data according to Date
        ResultListDView_FULL = ResultListDTable_FULL.DefaultView
        ' Rows with the same date fall back to the source code in Redni_Broj_ID (0 opening, 1
        ' receipts, 2 issues, 3 inventories, 4 daily sales, 5 invoices, 6 price changes); a
        ' DataView places DBNull dates before all others when sorting ascending.
        ResultListDView_FULL.Sort = "Dokument_Datum, Redni_Broj_ID"
        'Finish REPORT
        Call Recalculate_Result() '////execute
        '>>>
    End Sub

    '////CREATE DTABLE Struct for this Report
    '>>>> KNJIGA POPISA ROBE U MALOJ PRODAJI
    Public Function GetEmptyDTable_KNJIGA_POPISA() As DataTable
        ' Returns a fresh, empty table each time; Redni_Broj_ID is used as the source-type code
        ' that breaks date ties in the sort.
        Dim innerDTable As New DataTable
        '////////////////////////////////////////////////////////////
        'SET COLUMNS STRUCT
        innerDTable.Columns.Add("Redni_Broj", System.Type.GetType("System.Int32")) 'RedniBrojDokumenta
        innerDTable.Columns.Add("Redni_Broj_ID", System.Type.GetType("System.Int32")) 'RedniBrojDokumenta
        innerDTable.Columns.Add("Opis_Knjizenja", System.Type.GetType("System.String")) 'OpisKnjizenja
        innerDTable.Columns.Add("Dokument_ID", System.Type.GetType("System.Int32")) 'IDunosa
        innerDTable.Columns.Add("Dokument_Broj_Sys", System.Type.GetType("System.String")) 'BrojDokumenta
        innerDTable.Columns.Add("Dokument_Broj", System.Type.GetType("System.String")) 'BrojDokumenta
        innerDTable.Columns.Add("Dokument_Datum", System.Type.GetType("System.DateTime")) 'DatumDokumenta
        innerDTable.Columns.Add("Partner_ID", System.Type.GetType("System.String")) 'OznakaPa
        innerDTable.Columns.Add("Partner_Naziv", System.Type.GetType("System.String")) 'NazivPartnera
        innerDTable.Columns.Add("Zaduzenje_PDV", System.Type.GetType("System.Double")) 'ZaduzenjePDV
        innerDTable.Columns.Add("Razduzenje_PDV", System.Type.GetType("System.Double")) 'RazduzenjePDV
        innerDTable.Columns.Add("Zaduzenje", System.Type.GetType("System.Double")) 'ZaduzenjeMPV
        innerDTable.Columns.Add("Razduzenje", System.Type.GetType("System.Double")) 'RazduzenjeMPV
        innerDTable.Columns.Add("Saldo", System.Type.GetType("System.Double")) 'Saldo
        '////////////////////////////////////////////////////////////

        Return innerDTable
    End Function

    Public Sub Action_Get_POCETNO_STANJE()
        'Initial SALDO
        If (DTable_Raw_POCETNO_STANJE.Rows.Count <> 0) Then
            ' Only the first row is read, so extra rows in the opening-state table are ignored.
            Start_SALDO_FULL = mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_POCETNO_STANJE.Rows(0).Item("ps_zaduzenje_mpc_total"))
        Else
            Start_SALDO_FULL = 0
        End If
        'PDV
        Dim poc_PDV As Double
        If (DTable_Raw_POCETNO_STANJE.Rows.Count <> 0) Then
            poc_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_POCETNO_STANJE.Rows(0).Item("ps_zaduzenje_pdv"))
        Else
            poc_PDV = 0
        End If
        '//
        NewRowObj = ResultListDTable_FULL.NewRow
        NewRowObj.Item("Redni_Broj") = DBNull.Value
        NewRowObj.Item("Redni_Broj_ID") = 0
        NewRowObj.Item("Opis_Knjizenja") = strMAIN_POCETNO_STANJE
        NewRowObj.Item("Dokument_ID") = 0
        NewRowObj.Item("Dokument_Broj_Sys") = DBNull.Value
        NewRowObj.Item("Dokument_Broj") = DBNull.Value
        NewRowObj.Item("Dokument_Datum") = DBNull.Value
        NewRowObj.Item("Partner_ID") = DBNull.Value
        NewRowObj.Item("Partner_Naziv") = DBNull.Value
        NewRowObj.Item("Zaduzenje_PDV") = poc_PDV
        NewRowObj.Item("Razduzenje_PDV") = DBNull.Value
        NewRowObj.Item("Zaduzenje") = Start_SALDO_FULL
        NewRowObj.Item("Razduzenje") = 0
        ' This preset saldo is overwritten in Recalculate_Result by old_Saldo plus Zaduzenje minus
        ' Razduzenje.
        NewRowObj.Item("Saldo") = Start_SALDO_FULL
        ResultListDTable_FULL.Rows.Add(NewRowObj)
        '////
        '////
    End Sub

    ''' <summary>
    ''' Goods receipts raise the balance: the retail value goes into Zaduzenje as stored, with
    ''' Razduzenje 0.
    ''' </summary>
    Public Sub Action_Get_PRIMKE()
        ' CNTR and cntr are the same class field, since Visual Basic names are case-insensitive.
        CNTR = DTable_Raw_PRIMKE.Rows.Count
        For i = 0 To CNTR - 1

            NewRowObj = ResultListDTable_FULL.NewRow
            NewRowObj.Item("Redni_Broj") = DBNull.Value
            NewRowObj.Item("Redni_Broj_ID") = 1
            NewRowObj.Item("Opis_Knjizenja") = strMAIN_PRIMKA

            NewRowObj.Item("Dokument_ID") = DTable_Raw_PRIMKE.Rows(i).Item("pr_id_pk")
            NewRowObj.Item("Dokument_Broj_Sys") = DTable_Raw_PRIMKE.Rows(i).Item("pr_sys_broj")
            NewRowObj.Item("Dokument_Broj") = DTable_Raw_PRIMKE.Rows(i).Item("pr_broj")
            NewRowObj.Item("Dokument_Datum") = DTable_Raw_PRIMKE.Rows(i).Item("pr_datum_knjizenja")
            NewRowObj.Item("Partner_ID") = DTable_Raw_PRIMKE.Rows(i).Item("pr_dobavljac_id_fk")
            NewRowObj.Item("Partner_Naziv") = DTable_Raw_PRIMKE.Rows(i).Item("do_name")
            NewRowObj.Item("Zaduzenje_PDV") = DTable_Raw_PRIMKE.Rows(i).Item("pr_zaduzenje_pdv")
            NewRowObj.Item("Razduzenje_PDV") = 0
            NewRowObj.Item("Zaduzenje") = DTable_Raw_PRIMKE.Rows(i).Item("pr_zaduzenje_mpc")
            NewRowObj.Item("Razduzenje") = 0
            NewRowObj.Item("Saldo") = DBNull.Value
            ResultListDTable_FULL.Rows.Add(NewRowObj)
        Next
    End Sub

    ''' <summary>
    ''' Issue documents lower the balance by entering the negated retail value as Zaduzenje rather
    ''' than as Razduzenje.
    ''' </summary>
    Public Sub Action_Get_IZDATNICE()
        'PDV
        CNTR = DTable_Raw_IZDATNICE.Rows.Count
        For i = 0 To CNTR - 1

            NewRowObj = ResultListDTable_FULL.NewRow
            NewRowObj.Item("Redni_Broj") = DBNull.Value
            NewRowObj.Item("Redni_Broj_ID") = 2
            NewRowObj.Item("Opis_Knjizenja") = strMAIN_IZDATNICA
            NewRowObj.Item("Dokument_ID") = DBNull.Value
            NewRowObj.Item("Dokument_Broj_Sys") = DTable_Raw_IZDATNICE.Rows(i).Item("iz_broj")
            NewRowObj.Item("Dokument_Broj") = DTable_Raw_IZDATNICE.Rows(i).Item("iz_broj")
            NewRowObj.Item("Dokument_Datum") = DTable_Raw_IZDATNICE.Rows(i).Item("iz_datum")
            NewRowObj.Item("Partner_ID") = DBNull.Value
            NewRowObj.Item("Partner_Naziv") = DBNull.Value
            NewRowObj.Item("Zaduzenje_PDV") = 0
            NewRowObj.Item("Razduzenje_PDV") = DTable_Raw_IZDATNICE.Rows(i).Item("iz_pdv")
            ' Example: iz_mpc of 50 gives Zaduzenje -50, so the running saldo drops by 50 while
            ' Razduzenje stays 0.
            NewRowObj.Item("Zaduzenje") = -1 * mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_IZDATNICE.Rows(i).Item("iz_mpc"))
            NewRowObj.Item("Razduzenje") = 0
            NewRowObj.Item("Saldo") = DBNull.Value

            ResultListDTable_FULL.Rows.Add(NewRowObj)
        Next
    End Sub

    ''' <summary>
    ''' Inventory rows copy iz_mpc into Zaduzenje unchanged, so the sign stored in the source
    ''' decides whether the balance rises or falls.
    ''' </summary>
    Public Sub Action_Get_INVENTURE()
        'PDV
        CNTR = DTable_Raw_INVENTURE.Rows.Count
        For i = 0 To CNTR - 1

            cur_Razduzenje = 0

            NewRowObj = ResultListDTable_FULL.NewRow
            NewRowObj.Item("Redni_Broj") = DBNull.Value
            NewRowObj.Item("Redni_Broj_ID") = 3
            NewRowObj.Item("Opis_Knjizenja") = strMAIN_INVENTURA
            NewRowObj.Item("Dokument_ID") = DTable_Raw_INVENTURE.Rows(i).Item("iz_id_pk")
            NewRowObj.Item("Dokument_Broj_Sys") = DTable_Raw_INVENTURE.Rows(i).Item("iz_broj")
            NewRowObj.Item("Dokument_Broj") = DTable_Raw_INVENTURE.Rows(i).Item("iz_broj")
            NewRowObj.Item("Dokument_Datum") = DTable_Raw_INVENTURE.Rows(i).Item("iz_datetime")
            NewRowObj.Item("Partner_ID") = DBNull.Value
            NewRowObj.Item("Partner_Naziv") = DBNull.Value
            NewRowObj.Item("Zaduzenje_PDV") = 0
            NewRowObj.Item("Razduzenje_PDV") = DTable_Raw_INVENTURE.Rows(i).Item("iz_pdv")
            NewRowObj.Item("Zaduzenje") = DTable_Raw_INVENTURE.Rows(i).Item("iz_mpc")
            NewRowObj.Item("Razduzenje") = cur_Razduzenje
            NewRowObj.Item("Saldo") = DBNull.Value

            ResultListDTable_FULL.Rows.Add(NewRowObj)
        Next
    End Sub
    ''' <summary>
    ''' Each daily sales row becomes a sale row that reduces the balance, plus a second discount row
    ''' when the two totals differ.
    ''' </summary>
    Public Sub Action_Get_DNEVNI_PROMETI()
        'PDV
        Dim POPUST As Double
        Dim POPUST_PDV As Double
        Dim BEZPOPUST As Double
        Dim BEZPOPUST_PDV As Double
        CNTR = DTable_Raw_DNEVNA_IZVJESCA.Rows.Count
        For i = 0 To CNTR - 1
            'GET ROUND Fixed VALUES 2 DECIMALS
            BEZPOPUST = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_DNEVNA_IZVJESCA.Rows(i).Item("TOTAL")), 2)
            POPUST = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_DNEVNA_IZVJESCA.Rows(i).Item("TOTAL_BEZ_POPUSTA")), 2)
            BEZPOPUST_PDV = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_DNEVNA_IZVJESCA.Rows(i).Item("PDV")), 2)
            POPUST_PDV = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_DNEVNA_IZVJESCA.Rows(i).Item("PDV_BEZ_POPUSTA")), 2)
            '////
            'NORMAl
            NewRowObj = ResultListDTable_FULL.NewRow
            NewRowObj.Item("Redni_Broj") = DBNull.Value
            NewRowObj.Item("Redni_Broj_ID") = 4
            NewRowObj.Item("Opis_Knjizenja") = strMAIN_DNEVNI_PROMET
            NewRowObj.Item("Dokument_ID") = DBNull.Value
            NewRowObj.Item("Dokument_Broj_Sys") = DBNull.Value
            NewRowObj.Item("Dokument_Broj") = DBNull.Value
            NewRowObj.Item("Dokument_Datum") = DTable_Raw_DNEVNA_IZVJESCA.Rows(i).Item("rz_dan")
            NewRowObj.Item("Partner_ID") = DBNull.Value
            NewRowObj.Item("Partner_Naziv") = DBNull.Value
            NewRowObj.Item("Zaduzenje_PDV") = 0
            NewRowObj.Item("Razduzenje_PDV") = BEZPOPUST_PDV
            NewRowObj.Item("Zaduzenje") = 0
            ' The sale total is booked as Razduzenje, so it lowers the saldo.
            NewRowObj.Item("Razduzenje") = BEZPOPUST
            NewRowObj.Item("Saldo") = DBNull.Value
            ResultListDTable_FULL.Rows.Add(NewRowObj)
            '////
            '////
            'POPUST
            If (BEZPOPUST <> POPUST) Then
                NewRowObj = ResultListDTable_FULL.NewRow
                NewRowObj.Item("Redni_Broj") = DBNull.Value
                NewRowObj.Item("Redni_Broj_ID") = 4
                NewRowObj.Item("Opis_Knjizenja") = strMAIN_DNEVNI_POPUST
                NewRowObj.Item("Dokument_ID") = DBNull.Value
                NewRowObj.Item("Dokument_Broj_Sys") = DBNull.Value
                NewRowObj.Item("Dokument_Broj") = DBNull.Value
                NewRowObj.Item("Dokument_Datum") = DTable_Raw_DNEVNA_IZVJESCA.Rows(i).Item("rz_dan")
                NewRowObj.Item("Partner_ID") = DBNull.Value
                NewRowObj.Item("Partner_Naziv") = DBNull.Value
                NewRowObj.Item("Zaduzenje") = BEZPOPUST - POPUST
                NewRowObj.Item("Zaduzenje_PDV") = BEZPOPUST_PDV - POPUST_PDV
                NewRowObj.Item("Razduzenje_PDV") = 0
                NewRowObj.Item("Razduzenje") = 0
                NewRowObj.Item("Saldo") = DBNull.Value
                ResultListDTable_FULL.Rows.Add(NewRowObj)
            End If
            '////
            '////
        Next
    End Sub

    ''' <summary>
    ''' Invoice rows reduce the balance through a negative Zaduzenje, unlike daily sales, which use
    ''' Razduzenje; the same discount row rule applies.
    ''' </summary>
    Public Sub Action_Get_RACUNI_VIRMAN()
        'PDV
        Dim POPUST As Double
        Dim POPUST_PDV As Double
        Dim BEZPOPUST As Double
        Dim BEZPOPUST_PDV As Double
        CNTR = DTable_Raw_RACUNI_VIRMANI.Rows.Count
        For i = 0 To CNTR - 1
            'GET ROUND Fixed VALUES 2 DECIMALS
            BEZPOPUST = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("TOTAL")), 2)
            POPUST = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("TOTAL_BEZ_POPUSTA")), 2)
            BEZPOPUST_PDV = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("PDV")), 2)
            POPUST_PDV = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("PDV_BEZ_POPUSTA")), 2)
            '////
            'NORMAl
            NewRowObj = ResultListDTable_FULL.NewRow
            NewRowObj.Item("Redni_Broj") = DBNull.Value
            NewRowObj.Item("Redni_Broj_ID") = 5
            NewRowObj.Item("Opis_Knjizenja") = strMAIN_TRANS_RACUN
            NewRowObj.Item("Dokument_ID") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("rz_id_pk")
            NewRowObj.Item("Dokument_Broj_Sys") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("rz_broj_full")
            NewRowObj.Item("Dokument_Broj") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("rz_broj_full")
            NewRowObj.Item("Dokument_Datum") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("rz_vrijeme")
            NewRowObj.Item("Partner_ID") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("rz_tvrtka_id_fk")
            NewRowObj.Item("Partner_Naziv") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("tv_ime")
            ' Example: TOTAL 90 gives Zaduzenje -90; with TOTAL_BEZ_POPUSTA 100 the discount row
            ' below adds another -10.
            NewRowObj.Item("Zaduzenje_PDV") = BEZPOPUST_PDV * -1
            NewRowObj.Item("Razduzenje_PDV") = 0
            NewRowObj.Item("Zaduzenje") = BEZPOPUST * -1
            NewRowObj.Item("Razduzenje") = 0
            NewRowObj.Item("Saldo") = DBNull.Value
            ResultListDTable_FULL.Rows.Add(NewRowObj)
            '////
            '////
            'POPUST
            If (BEZPOPUST <> POPUST) Then
                NewRowObj = ResultListDTable_FULL.NewRow
                NewRowObj.Item("Redni_Broj") = DBNull.Value
                NewRowObj.Item("Redni_Broj_ID") = 5
                NewRowObj.Item("Opis_Knjizenja") = strMAIN_TRANS_RACUN_POPUST
                NewRowObj.Item("Dokument_ID") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("rz_id_pk")
                NewRowObj.Item("Dokument_Broj_Sys") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("rz_broj_full")
                NewRowObj.Item("Dokument_Broj") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("rz_broj_full")
                NewRowObj.Item("Dokument_Datum") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("rz_vrijeme")
                NewRowObj.Item("Partner_ID") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("rz_tvrtka_id_fk")
                NewRowObj.Item("Partner_Naziv") = DTable_Raw_RACUNI_VIRMANI.Rows(i).Item("tv_ime")
                NewRowObj.Item("Zaduzenje_PDV") = BEZPOPUST_PDV - POPUST_PDV
                NewRowObj.Item("Razduzenje_PDV") = 0
                NewRowObj.Item("Zaduzenje") = BEZPOPUST - POPUST
                NewRowObj.Item("Razduzenje") = 0
                NewRowObj.Item("Saldo") = DBNull.Value
                ResultListDTable_FULL.Rows.Add(NewRowObj)
            End If
            '////
            '////
        Next
    End Sub

    ''' <summary>
    ''' Each price-change document becomes one row whose Zaduzenje carries the value change and
    ''' whose Razduzenje is always 0.
    ''' </summary>
    Public Sub Action_Get_ZPC()
        CNTR = DTable_Raw_ZPC.Rows.Count
        For i = 0 To CNTR - 1

            cur_Val = mod_convert_data_DB_To_APP_Get_DOUBLE(DTable_Raw_ZPC.Rows(i).Item("pcz_zaduzenje_mpc"))
            ' Positive values are used as they are; zero or negative values are rounded to 2
            ' decimals. Either way the amount lands in Zaduzenje.
            If (cur_Val > 0) Then
                'P == Zaduzenje
                cur_Zaduzenje = cur_Val
                cur_Razduzenje = 0
            Else
                cur_Zaduzenje = mod_public_ROUND_DOUBLE(cur_Val, 2)
                cur_Razduzenje = 0
            End If
            '///

            NewRowObj = ResultListDTable_FULL.NewRow
            NewRowObj.Item("Redni_Broj") = DBNull.Value
            NewRowObj.Item("Redni_Broj_ID") = 6
            NewRowObj.Item("Opis_Knjizenja") = strMAIN_ZPC
            NewRowObj.Item("Dokument_ID") = DTable_Raw_ZPC.Rows(i).Item("pcz_id_pk")
            NewRowObj.Item("Dokument_Broj_Sys") = DTable_Raw_ZPC.Rows(i).Item("pcz_broj")
            NewRowObj.Item("Dokument_Broj") = DTable_Raw_ZPC.Rows(i).Item("pcz_broj")
            NewRowObj.Item("Dokument_Datum") = DTable_Raw_ZPC.Rows(i).Item("pcz_nadnevak")
            NewRowObj.Item("Partner_ID") = DBNull.Value
            NewRowObj.Item("Partner_Naziv") = DBNull.Value
            ' The PDV amount is copied as stored, without the rounding applied to the retail
            ' value.
            NewRowObj.Item("Zaduzenje_PDV") = DTable_Raw_ZPC.Rows(i).Item("pcz_zaduzenje_pdv") 'AUTO
            NewRowObj.Item("Razduzenje_PDV") = 0
            NewRowObj.Item("Zaduzenje") = cur_Zaduzenje
            NewRowObj.Item("Razduzenje") = cur_Razduzenje
            NewRowObj.Item("Saldo") = DBNull.Value
            ResultListDTable_FULL.Rows.Add(NewRowObj)
        Next
    End Sub

    '//////////////////////////
    '////
    Public Sub Recalculate_Result()
        'Start Calculations
        cntr = ResultListDView_FULL.Count
        'dir PREP VALUES
        Ukupno_ZADUZENJE_PDV = 0
        Ukupno_RAZDUZENJE_PDV = 0
        Ukupno_ZADUZENJE = 0
        Ukupno_RAZDUZENJE = 0
        Ukupno_ODOBREN_POPUST = 0
        Ukupno_SALDO = 0
        '//////////////////////
        Dim cur_Opis As String = ""
        Dim is_Set_POCETNO As Boolean = False
        'Start Calculations
        For i = 0 To cntr - 1 'Start Calculations
            'GET CUR VALUES
            cur_Zaduzenje = mod_convert_data_DB_To_APP_Get_DOUBLE(ResultListDView_FULL.Item(i).Item("Zaduzenje"))
            cur_Razduzenje = mod_convert_data_DB_To_APP_Get_DOUBLE(ResultListDView_FULL.Item(i).Item("Razduzenje"))
            cur_Zaduzenje_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ResultListDView_FULL.Item(i).Item("Zaduzenje_PDV"))
            cur_Razduzenje_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ResultListDView_FULL.Item(i).Item("Razduzenje_PDV"))
            ' The date is needed only for the Date_START cutoff and for dating the opening row.
            cur_Datum = mod_convert_data_DB_To_APP_Get_DATE(ResultListDView_FULL.Item(i).Item("Dokument_Datum"))

            ' Only the retail value columns move the saldo; the PDV columns are summed separately.
            ' Example: opening 1000, then a receipt of 200, then a daily sale of 150 gives saldo
            ' 1000, 1200 and 1050.
            cur_Saldo = old_Saldo + cur_Zaduzenje - cur_Razduzenje
            ResultListDView_FULL.Item(i).Item("Saldo") = cur_Saldo 'SET Current Saldo
            ' The first view row gets no number. Later rows are numbered by their position in the
            ' full view, so period rows keep those numbers rather than restarting at 1.
            If (i <> 0) Then
                ResultListDView_FULL.Item(i).Item("Redni_Broj") = i
            End If

            'get Current DOC Opis Knjizenja
            'POCETNO_STANJE
            If (cur_Datum >= Date_START) Then 'No Bilance before POCETNI DATE_START

                ' Runs once, on the first row that reaches Date_START. It inserts an opening row
                ' whose value is the saldo accumulated before that row. In the example above, with
                ' only the sale inside the period, Start_SALDO is 1200.
                If (is_Set_POCETNO = False) Then
                    'SET POCETNO_STANJE dODAj Row
                    is_Set_POCETNO = True
                    Start_SALDO = old_Saldo
                    NewRowObj = ResultListDTable.NewRow
                    NewRowObj.Item("Redni_Broj") = DBNull.Value
                    NewRowObj.Item("Redni_Broj_ID") = 0
                    NewRowObj.Item("Opis_Knjizenja") = strMAIN_POCETNO_STANJE
                    NewRowObj.Item("Dokument_ID") = 0
                    NewRowObj.Item("Dokument_Broj_Sys") = DBNull.Value
                    NewRowObj.Item("Dokument_Broj") = DBNull.Value
                    ' The inserted opening row takes the date of the first row in the period,
                    ' because the opening row of the full table has none.
                    NewRowObj.Item("Dokument_Datum") = cur_Datum
                    NewRowObj.Item("Partner_ID") = DBNull.Value
                    NewRowObj.Item("Partner_Naziv") = DBNull.Value
                    NewRowObj.Item("Zaduzenje") = Start_SALDO
                    NewRowObj.Item("Zaduzenje_PDV") = DBNull.Value
                    NewRowObj.Item("Razduzenje_PDV") = DBNull.Value
                    NewRowObj.Item("Razduzenje") = 0
                    NewRowObj.Item("Saldo") = Start_SALDO

                    ResultListDTable.Rows.Add(NewRowObj)
                End If
                '////////////////////////////
                '// DODAj NE POCETNI DOKUMENT
                NewRowObj = ResultListDTable.NewRow
                ' The row is copied after its Saldo and Redni_Broj were written just above, so the
                ' copy carries the computed values.
                cur_Opis = ResultListDView_FULL.Item(i).Item("Opis_Knjizenja")
                NewRowObj.Item("Redni_Broj") = ResultListDView_FULL.Item(i).Item("Redni_Broj")
                NewRowObj.Item("Redni_Broj_ID") = ResultListDView_FULL.Item(i).Item("Redni_Broj_ID")
                NewRowObj.Item("Opis_Knjizenja") = cur_Opis
                NewRowObj.Item("Dokument_ID") = ResultListDView_FULL.Item(i).Item("Dokument_ID")
                NewRowObj.Item("Dokument_Broj_Sys") = ResultListDView_FULL.Item(i).Item("Dokument_Broj_Sys")
                NewRowObj.Item("Dokument_Broj") = ResultListDView_FULL.Item(i).Item("Dokument_Broj")
                NewRowObj.Item("Dokument_Datum") = ResultListDView_FULL.Item(i).Item("Dokument_Datum")
                NewRowObj.Item("Partner_ID") = ResultListDView_FULL.Item(i).Item("Partner_ID")
                NewRowObj.Item("Partner_Naziv") = ResultListDView_FULL.Item(i).Item("Partner_Naziv")
                NewRowObj.Item("Zaduzenje_PDV") = ResultListDView_FULL.Item(i).Item("Zaduzenje_PDV")
                NewRowObj.Item("Razduzenje_PDV") = ResultListDView_FULL.Item(i).Item("Razduzenje_PDV")
                NewRowObj.Item("Zaduzenje") = ResultListDView_FULL.Item(i).Item("Zaduzenje")
                NewRowObj.Item("Razduzenje") = ResultListDView_FULL.Item(i).Item("Razduzenje")
                NewRowObj.Item("Saldo") = ResultListDView_FULL.Item(i).Item("Saldo")
                ResultListDTable.Rows.Add(NewRowObj)
                'Ukupno POPUST VS ZADUZENJE
                'Ukupno ZADUZENJE_PDV VS RAZDUZENJE_PDV
                If (cur_Opis = strMAIN_DNEVNI_POPUST) Or (cur_Opis = strMAIN_TRANS_RACUN_POPUST) Then
                    ' Example: a discount row with Zaduzenje -10 adds 10 to Ukupno_ODOBREN_POPUST
                    ' and -10 to Ukupno_ZADUZENJE.
                    Ukupno_ODOBREN_POPUST += (cur_Zaduzenje * -1) 'ODOBRENI POPUST SE VADI IZ SVEUKUPNOG PROMETA
                    Ukupno_ZADUZENJE += cur_Zaduzenje
                Else
                    Ukupno_ZADUZENJE += cur_Zaduzenje
                    Ukupno_RAZDUZENJE += cur_Razduzenje
                End If
                ' PDV totals are summed for every period row, discount rows included.
                Ukupno_ZADUZENJE_PDV += cur_Zaduzenje_PDV
                Ukupno_RAZDUZENJE_PDV += cur_Razduzenje_PDV
                '///////////////
            End If
            'CLOSE
            old_Saldo = cur_Saldo
        Next
        'SET total saldo
        Ukupno_SALDO = cur_Saldo
        ' No row was dated on or after Date_START, so the opening balance for the period is the
        ' saldo after all earlier rows.
        If (ResultListDTable.Rows.Count = 0) Then
            Start_SALDO = Ukupno_SALDO
        End If
        '/////////////////////////////////
        ResultListDView = ResultListDTable.DefaultView
    End Sub
End Class
