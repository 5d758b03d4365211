''' <summary>
''' Holds a list's table, a view over it, and the current sort index, sort description and
''' search-filter text; no code here reads or changes them.
''' </summary>
Public Class cls_osn_OSOBA_List
    Public Lista_DTable As DataTable
    Public Lista_DView As DataView
    Public SortBy_Index As Integer
    Public SortBy_Description As String
    Public Filter_Search_Text As String

End Class


''' <summary>
''' Keeps a selected day, an ID and name, per-payment tables, and two totals; the SYS table is
''' derived from the DETAILS table by summing TOTAL for each np_category_fk.
''' </summary>
Public Class cls_izvj_Fin_DJELATNIK
    Public SelectedDay As Date
    Public Promet_PO_NACINU_PLACANJA_MAIN_DTable As DataTable
    Public Promet_PO_NACINU_PLACANJA_DETAILS_DTable As DataTable
    Public Promet_PO_NACINU_PLACANJA_SYS_DTable As DataTable
    Public tot_TOTAL As Double
    Public DnevniPolog As Double
    Public Djelatnik_ID As Integer
    Public Djelatnik_Name As String

    ''' <summary>
    ''' Scratch values overwritten on every AddOrUpdateSysNaciniPlacanja call; they hold no state
    ''' between calls.
    ''' </summary>
    Private cur_SysPlacanje_ID As Integer
    Private cur_SysPlacanje_Name As String
    Private cur_TOTAL As Double
    Private in_SysPlacanje_ID As Integer
    Private in_SysPlacanje_Name As String
    Private in_TOTAL As Double
    Private PlacanjeExists As Boolean

    Sub Fill_DataTable_PoNacinuPlacanja_SYS()
        Try

            ' The SYS table is recreated on each call, so earlier totals are dropped rather than
            ' added to; DETAILS must already be filled with np_category_fk, sypl_name_long and
            ' TOTAL columns.
            Promet_PO_NACINU_PLACANJA_SYS_DTable = New DataTable
            Promet_PO_NACINU_PLACANJA_SYS_DTable.Columns.Add("np_category_fk", Type.GetType("System.Int32"))
            Promet_PO_NACINU_PLACANJA_SYS_DTable.Columns.Add("sypl_name_long", Type.GetType("System.String"))
            Promet_PO_NACINU_PLACANJA_SYS_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))


            Dim i As Integer = 0
            For i = 0 To Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count - 1
                AddOrUpdateSysNaciniPlacanja(Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i))
            Next
        Catch ex As Exception
            ' An exception part-way through leaves the SYS rows merged so far in place.
            mod_log_ErrorFileWrite("5006560302" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Merges one row into SYS by a linear search on category ID. For example, DETAILS rows (1,
    ''' 10.0), (1, 5.5), (2, 0) give a single SYS row (1, 15.5).
    ''' </summary>
    Sub AddOrUpdateSysNaciniPlacanja(inRow As DataRow)
        Try
            Dim i As Integer = 0
            Dim ii As Integer = Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count
            PlacanjeExists = False
            in_SysPlacanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(inRow("np_category_fk"))
            in_SysPlacanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(inRow("sypl_name_long"))
            in_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("TOTAL"))
            For i = 0 To ii - 1
                cur_SysPlacanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(i)("np_category_fk"))
                cur_SysPlacanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(i)("sypl_name_long"))
                cur_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(i)("TOTAL"))
                If in_SysPlacanje_ID = cur_SysPlacanje_ID Then
                    ' Only the ID is compared, so the first stored name for a category is kept.
                    Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(i)("TOTAL") = cur_TOTAL + in_TOTAL
                    PlacanjeExists = True
                    Exit For
                End If
            Next

            If PlacanjeExists = False Then
                ' A zero total opens no new category row.
                If in_TOTAL = 0 Then
                Else
                    Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Add({inRow("np_category_fk"), inRow("sypl_name_long"), inRow("TOTAL")})
                End If

            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5006560303" & vbNewLine & ex.ToString)
        End Try

    End Sub

End Class
