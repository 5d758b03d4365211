' Collapses detail payment rows into a summary table with one row per np_category_fk value, adding
' up their TOTAL amounts. The fill method recreates the summary and passes each detail row to
' AddOrUpdateSysNaciniPlacanja, which either adds to a matching row's total or appends a new row.
' The private in_ and cur_ fields and PlacanjeExists are scratch state shared by these calls, and
' each call overwrites them before use. The detail table must be filled first.
Imports System.Data.SqlClient

Public Class cls_izvj_Fin_VRSTE_PLACANJA
    Public enum_PeriodType As Enum_Period_Type
    Public SelectedDay, SelectedDay_Start, SelectedDay_End As DateTime

    Public RekapitulacijaPoreza_PoVrstamaPlacanja_DTable As DataTable
    Public RekapitulacijaPoreza_DTable As DataTable
    Public Promet_PO_NACINU_PLACANJA_MAIN_DTable As DataTable
    Public Promet_PO_NACINU_PLACANJA_DETAILS_DTable As DataTable
    Public Promet_PO_NACINU_PLACANJA_SYS_DTable As DataTable 'u prometu ima sada datatable drugačiju arhitekturu podataka

    Public tot_POVRATNA_NAKNADA, tot_TOTAL, tot_OSNOVICA, tot_PDV As Double
    Public DnevniPolog, UkupnoUKasi As Double

    Public UkupanBrojRacuna As Integer = 0
    Public PocetniRacun As Integer = 0
    Public PocetniRacunFull As String
    Public ZavrsniRacun As Integer = 0
    Public ZavrsniRacunFull As String

    Private cur_SysPlacanje_ID As Integer
    Private cur_SysPlacanje_Name As String
    Private cur_TOTAL As Double

    Private in_SysPlacanje_ID As Integer
    Private in_SysPlacanje_Name As String
    Private in_TOTAL, in_PDV As Double

    Private PlacanjeExists As Boolean

    Public enumGraftype As Enum_ChartType

    '*************************************************************************************************************************************
    '*************************************************************************************************************************************
    Public Sub Fill_DataTable_PoNacinuPlacanja_SYS()
        Try
            ' A fresh table is built on each call, so running it again discards earlier sums
            ' instead of adding to them. The column order matches the order of the values passed
            ' to Rows.Add below.
            Promet_PO_NACINU_PLACANJA_SYS_DTable = New DataTable
            Promet_PO_NACINU_PLACANJA_SYS_DTable.Columns.Add("np_category_fk", Type.GetType("System.Int32"))
            Promet_PO_NACINU_PLACANJA_SYS_DTable.Columns.Add("sypl_name_long", Type.GetType("System.String"))
            Promet_PO_NACINU_PLACANJA_SYS_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))
            ' If the detail table is Nothing, the exception is logged and the summary stays empty.
            ' Calling the merge method before this table exists fails the same way.
            For i As Integer = 0 To Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count - 1
                AddOrUpdateSysNaciniPlacanja(Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i))
            Next

        Catch ex As Exception
            'LogError
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30055600" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub AddOrUpdateSysNaciniPlacanja(ByVal inRow As DataRow)
        Try
            Dim RecNo As Integer = Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count
            PlacanjeExists = False

            in_SysPlacanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Item("np_category_fk"))
            in_SysPlacanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("sypl_name_long"))
            in_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item("TOTAL"))

            For i As Integer = 0 To RecNo - 1
                cur_SysPlacanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(i).Item("np_category_fk"))
                cur_SysPlacanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(i).Item("sypl_name_long"))
                cur_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(i).Item("TOTAL"))

                ' Rows match on id alone, so the name comes from whichever detail row first
                ' created the summary row. For example, details (1, 50), (2, 0), (1, 20) give one
                ' row for id 1 with TOTAL 70 and no row for id 2.
                If in_SysPlacanje_ID = cur_SysPlacanje_ID Then
                    Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(i).Item("TOTAL") = cur_TOTAL + in_TOTAL
                    PlacanjeExists = True
                    Exit For
                End If
            Next

            'add new Sys Placanje if not exist
            If PlacanjeExists = False Then
                ' A new id with a zero total creates no row, but a later non-zero row with that id
                ' will. Because rows are appended only when nothing matched, each id appears at
                ' most once. The raw cell values are stored, not the converted ones.
                If Not in_TOTAL = 0 Then
                    Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Add(inRow.Item("np_category_fk"), inRow.Item("sypl_name_long"), inRow.Item("TOTAL"))
                End If
            End If

        Catch ex As Exception
            'LogError
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30055601" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
