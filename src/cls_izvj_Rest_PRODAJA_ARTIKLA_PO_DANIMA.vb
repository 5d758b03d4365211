''' <summary>
''' Builds a per-day sales report for one article. The constructor takes a table of sales rows and a
''' table of totals. It adds an OSNOVICA value to each row, equal to TOTAL minus POV_NAK minus PDV,
''' and exposes the rows through the table's default view. It then works out the same difference for
''' the totals, rounds the totals and resets the sort fields.
''' </summary>
Public Class cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA
    Public Selected_Article As cls_osn_ARTIKAL_Item
    Public Selected_Day_Start As DateTime
    Public Selected_Day_End As DateTime
    Public ResultDTable As DataTable
    Public ResultDView As DataView
    Public Result_Total_POV_NAK As Double = 0
    Public Result_Total_KOLICINA As Double = 0
    Public Result_Total_OSNOVICA As Double = 0
    Public Result_Total_UKUPNO As Double = 0
    Public Result_Total_PDV As Double = 0

    Public SortBy_Index As Integer
    Public SortBy_Description As String

    Public Sub New(ByVal inArticle As cls_osn_ARTIKAL_Item, ByVal in_DateStart As DateTime, ByVal in_DateEnd As DateTime, ByVal in_Result_DTable As DataTable, ByVal ResultTotals_DTable As DataTable)

        Me.Selected_Article = inArticle
        Me.Selected_Day_Start = in_DateStart
        Me.Selected_Day_End = in_DateEnd
        Me.ResultDTable = in_Result_DTable

        Dim RC As Integer = 0
        Dim tmp_Record_Counter As Integer = Me.ResultDTable.Rows.Count

        ' The column is added to the caller's table, so the table must not already have an
        ' OSNOVICA column, or Add raises an exception.
        Me.ResultDTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))

        Dim tmp_POV As Double, tmp_PDV As Double, tmp_TOTAL As Double, tmp_OSN As Double

        For RC = 0 To tmp_Record_Counter - 1

            tmp_POV = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.ResultDTable.Rows(RC).Item("POV_NAK"))
            tmp_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.ResultDTable.Rows(RC).Item("PDV"))
            tmp_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.ResultDTable.Rows(RC).Item("TOTAL"))

            ' For example, TOTAL 124.00, POV_NAK 4.00 and PDV 20.00 give OSNOVICA 100.00, which is
            ' then rounded to two decimals.
            tmp_OSN = tmp_TOTAL - tmp_POV - tmp_PDV
            tmp_OSN = mod_PUBLIC_ROUND_DOUBLE(tmp_OSN, 2)

            Me.ResultDTable.Rows(RC).Item("OSNOVICA") = tmp_OSN

        Next RC

        Me.ResultDView = Me.ResultDTable.DefaultView

        ' Only the first totals row is read; with no rows, every total stays 0.
        If ResultTotals_DTable.Rows.Count <> 0 Then

            Me.Result_Total_POV_NAK += mod_convert_data_DB_To_APP_Get_DOUBLE(ResultTotals_DTable.Rows(0).Item("POV_NAK"))
            Me.Result_Total_KOLICINA += mod_convert_data_DB_To_APP_Get_DOUBLE(ResultTotals_DTable.Rows(0).Item("KOLICINA"))
            Me.Result_Total_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(ResultTotals_DTable.Rows(0).Item("TOTAL"))
            Me.Result_Total_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(ResultTotals_DTable.Rows(0).Item("PDV"))

        End If

        ' The total base comes from the unrounded totals, so it can differ by a cent from the sum
        ' of the rounded per-row OSNOVICA values.
        Me.Result_Total_OSNOVICA = Me.Result_Total_UKUPNO - Me.Result_Total_POV_NAK - Me.Result_Total_PDV

        Me.Result_Total_POV_NAK = mod_PUBLIC_ROUND_DOUBLE(Me.Result_Total_POV_NAK, 2)
        ' Quantity keeps three decimals, while money amounts keep two.
        Me.Result_Total_KOLICINA = mod_PUBLIC_ROUND_DOUBLE(Me.Result_Total_KOLICINA, 3)
        Me.Result_Total_UKUPNO = mod_PUBLIC_ROUND_DOUBLE(Me.Result_Total_UKUPNO, 2)
        Me.Result_Total_PDV = mod_PUBLIC_ROUND_DOUBLE(Me.Result_Total_PDV, 2)
        Me.Result_Total_OSNOVICA = mod_PUBLIC_ROUND_DOUBLE(Me.Result_Total_OSNOVICA, 2)

        Me.SortBy_Index = 0
        Me.SortBy_Description = ""

    End Sub

End Class
