' Builds in-memory payment and tax summaries for a financial report, from tables that callers
' assign to the public fields. Fill_DataTable_PoNacinuPlacanja_SYS folds the DETAILS rows into one
' row per np_category_fk, summing TOTAL. Fill_DataSet_PoPlacanjimaPorezi creates one empty table
' per DETAILS row, then routes each tax recap row into the table whose Namespace matches its
' np_id_pk. Both fills read DETAILS, so it must be assigned first. The two lookup functions return
' the first matching TOTAL, or 0 when nothing matches.
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Data
Imports System.Data
Imports System.Data.SqlClient
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Core.Primitives

Public Class cls_izvj_Fin_VRSTE_PLACANJA_POREZI

    Public enum_PeriodType As mod_CONSTANTS.Enum_Period_Type

    Public SelectedDay As DateTime

    Public SelectedDay_Start As DateTime
    Public SelectedDay_End As DateTime

    ''' <summary>
    ''' Source of the per-payment tax rows; each row needs the eight columns that
    ''' Priv_Create_Empty_PlacanjaPorezi_DataTable defines, because AddOrUpdate_PlacanjePorezi reads
    ''' them all by name.
    ''' </summary>
    Public RekapitulacijaPoreza_PoVrstamaPlacanja_DTable As System.Data.DataTable
    Public RekapitulacijaPoreza_DTable As System.Data.DataTable

    Public Promet_PO_NACINU_PLACANJA_MAIN_DTable As System.Data.DataTable
    ''' <summary>
    ''' Read by both fill methods and by GetPlacanje_Total_By_ID; rows need np_id_pk, np_name,
    ''' np_category_fk, sypl_name_long and TOTAL.
    ''' </summary>
    Public Promet_PO_NACINU_PLACANJA_DETAILS_DTable As System.Data.DataTable
    Public Promet_PO_NACINU_PLACANJA_SYS_DTable As System.Data.DataTable
    Public Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet As System.Data.DataSet

    Public tot_POVRATNA_NAKNADA As Double

    Public tot_TOTAL As Double
    Public tot_OSNOVICA As Double
    Public tot_PDV As Double

    Public DnevniPolog As Double
    Public UkupnoUKasi As Double
    Public UkupanBrojRacuna As Integer = 0
    Public PocetniRacun As Integer = 0
    Public PocetniRacunFull As String
    Public ZavrsniRacun As Integer = 0
    Public ZavrsniRacunFull As String

    Public Sub Fill_DataTable_PoNacinuPlacanja_SYS()

        Try

            ' A new table on every call, so calling the fill twice does not add the same totals
            ' twice.
            Promet_PO_NACINU_PLACANJA_SYS_DTable = New DataTable()
            Promet_PO_NACINU_PLACANJA_SYS_DTable.Columns.Add("np_category_fk", Type.GetType("System.Int32"))
            Promet_PO_NACINU_PLACANJA_SYS_DTable.Columns.Add("sypl_name_long", Type.GetType("System.String"))
            Promet_PO_NACINU_PLACANJA_SYS_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

            ' Example: DETAILS rows (category 2, total 10), (category 2, total 5) and (category 4,
            ' total 0) give one SYS row for category 2 with total 15 and no row for category 4.
            For i As Integer = 0 To Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count - 1
                AddOrUpdate_SysNaciniPlacanja(Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i))
            Next

        Catch ex As Exception
            ' An error stops the loop and is only logged, so the SYS table may hold just the rows
            ' merged before the failure.
            mod_log_ErrorFileWrite("30055600" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub Fill_DataSet_PoPlacanjimaPorezi()

        Dim tblCount As Integer = Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count
        ' Replaced on each call, so tables from an earlier fill are dropped. There is no Try here,
        ' so a missing DETAILS or recap table raises to the caller.
        Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet = New DataSet()

        Dim placanje_ID_pk As Integer
        Dim placanje_name As String
        Dim placanje_total As Double

        For i As Integer = 0 To tblCount - 1

            placanje_ID_pk = mod_convert_data_DB_To_APP_Get_INTEGER(Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i).Item("np_id_pk"))
            placanje_name = mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i).Item("np_name"))
            placanje_total = mod_convert_data_DB_To_APP_Get_DOUBLE(Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i).Item("TOTAL"))

            ' One table per DETAILS row, named by np_name with the payment ID kept in Namespace.
            ' Two rows with the same name and ID would make Tables.Add throw a duplicate-name
            ' error.
            Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Add(Priv_Create_Empty_PlacanjaPorezi_DataTable(placanje_ID_pk, placanje_name))

        Next

        Dim tblPID_Count As Integer = RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows.Count
        ' Runs only after every table exists. A recap row whose np_id_pk has no table is silently
        ' dropped.
        For i As Integer = 0 To tblPID_Count - 1
            AddOrUpdate_PlacanjePorezi(RekapitulacijaPoreza_PoVrstamaPlacanja_DTable.Rows(i))
        Next

    End Sub

    Public Function Get_Total_By_Placanje_ID(ByVal in_placanje_ID As Integer) As Double

        ' Stays 0 when MAIN has no row with this ID; when IDs repeat, only the first row counts.
        Get_Total_By_Placanje_ID = 0
        Dim row_placanje_ID As Integer
        Dim row_placanje_Total As Double

        For Each row As DataRow In Promet_PO_NACINU_PLACANJA_MAIN_DTable.Rows
            row_placanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(row.Item("np_id_pk"))
            row_placanje_Total = mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("TOTAL"))

            If in_placanje_ID = row_placanje_ID Then
                Get_Total_By_Placanje_ID = row_placanje_Total
                Exit For
            End If
        Next

    End Function

#Region "POREZI"

    'AddOrUpdate_PlacanjePorezi... ovu metodu koristim za punjenje datatable-a za graf
    Private cur_SysPlacanje_ID As Integer
    Private cur_SysPlacanje_Name As String
    Private cur_TOTAL As Double

    Private in_SysPlacanje_ID As Integer
    Private in_SysPlacanje_Name As String
    Private in_TOTAL As Double
    Private in_PDV As Double

    Private PlacanjeExists As Boolean

    Public Sub AddOrUpdate_SysNaciniPlacanja(ByVal inRow As DataRow)

        Try

            Dim SysNacinPlacanja_count As Integer = Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count
            ' Reset on every call so that a match found for an earlier row does not carry over.
            PlacanjeExists = False

            in_SysPlacanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("np_category_fk"))
            in_SysPlacanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("sypl_name_long"))
            in_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("TOTAL"))

            ' Linear scan; categories are unique in the SYS table because new rows are added only
            ' when no match is found.
            For j As Integer = 0 To SysNacinPlacanja_count - 1

                cur_SysPlacanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(j).Item("np_category_fk"))
                cur_SysPlacanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(j).Item("sypl_name_long"))
                cur_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(j).Item("TOTAL"))

                'UPDATE ZA TRENUTNO_DEFINIRANO ID-JU PLAćANJA (MORAMO dodati total iz INput-a)
                If in_SysPlacanje_ID = cur_SysPlacanje_ID Then
                    ' Adds the incoming total to the running total, e.g. 10 + 5 = 15.
                    Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(j).Item("TOTAL") = cur_TOTAL + in_TOTAL
                    PlacanjeExists = True
                    Exit For
                End If

            Next

            'KADA JE U PITANJU ID PLAćANJA KOJEG JOŠ NEMAMO U DTBL, DODAJEMO GA < Zapravo KADA PLAćANJE NE POSTOJI .............
            If PlacanjeExists = False Then

                'ali prije provjeravamo je li total različit od 0
                If in_TOTAL = 0 Then
                    'no existing row in collection AND in_Total=0 -> do not add new row in collection
                Else
                    ' Adds the raw row values, not the converted in_ values, in the same order as
                    ' the three SYS columns.
                    Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Add(inRow.Item("np_category_fk"), inRow.Item("sypl_name_long"), inRow.Item("TOTAL"))
                    'no existing row in collection AND in_Total <> 0 -> add new row in collection
                End If

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("30055601" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub AddOrUpdate_PlacanjePorezi(ByVal inRow As DataRow)

        Dim in_placanje_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("np_id_pk"))
        Dim in_placanje_naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("np_name"))

        Dim cur_placanje_ID As Integer

        Dim tblCount As Integer = Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables.Count

        For j As Integer = 0 To tblCount - 1

            ' Namespace is text. The table made for ID 7 holds "7", which converts back to 7 for
            ' this comparison.
            cur_placanje_ID = Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(j).Namespace

            If cur_placanje_ID = in_placanje_ID Then
                'Dodaj red
                Promet_PO_NACINU_PLACANJA_I_POREZIMA_DSet.Tables(j).Rows.Add(inRow.Item("np_id_pk"), inRow.Item("np_name"), _
                                                               inRow.Item("rs_gpdv_id_fk"), inRow.Item("gpdv_postotak"), _
                                                               inRow.Item("gpdv_name"), inRow.Item("PDV"), inRow.Item("POV_NAK"), _
                                                               inRow.Item("TOTAL"))
                ' Stops at the first matching table; only one table per ID is expected.
                Exit For
            End If

        Next

    End Sub

    '**********************************************

    Public Function GetPlacanje_Total_By_ID(ByVal placanje_ID As Integer) As Double

        ' Looks in DETAILS, while Get_Total_By_Placanje_ID looks in MAIN. It returns 0 when no row
        ' matches.
        Dim rowCount As Integer = Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count
        GetPlacanje_Total_By_ID = 0

        Dim order_placanje_ID As Integer
        For i As Integer = 0 To rowCount - 1
            order_placanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i).Item("np_id_pk"))
            If order_placanje_ID = placanje_ID Then
                GetPlacanje_Total_By_ID = mod_convert_data_DB_To_APP_Get_DOUBLE(Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i).Item("TOTAL"))
                Exit For
            End If
        Next

    End Function

    Private Function Priv_Create_Empty_PlacanjaPorezi_DataTable(ByVal inTable_ID As Integer, ByVal inTable_name As String)

        Dim dTbl_Placanje As System.Data.DataTable = New DataTable(inTable_name)
        ' The payment ID goes into Namespace as text so that AddOrUpdate_PlacanjePorezi can find
        ' this table again by ID; the table name holds the payment's display name.
        dTbl_Placanje.Namespace = inTable_ID

        dTbl_Placanje.Columns.Add("np_id_pk", Type.GetType("System.Int32"))
        dTbl_Placanje.Columns.Add("np_name", Type.GetType("System.String"))
        dTbl_Placanje.Columns.Add("rs_gpdv_id_fk", Type.GetType("System.Int32"))
        dTbl_Placanje.Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
        dTbl_Placanje.Columns.Add("gpdv_name", Type.GetType("System.String"))
        dTbl_Placanje.Columns.Add("PDV", Type.GetType("System.Double"))
        dTbl_Placanje.Columns.Add("POV_NAK", Type.GetType("System.Double"))
        dTbl_Placanje.Columns.Add("TOTAL", Type.GetType("System.Double"))

        Return dTbl_Placanje

    End Function

#End Region

    Public enumGraftype As mod_CONSTANTS.Enum_ChartType

End Class
