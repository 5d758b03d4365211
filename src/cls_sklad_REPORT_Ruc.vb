''' <summary>
''' Filters an article table by the query's article and group IDs and totals the money columns of a
''' result view. Fill_Result_DTable reads DTable_Artikli_FULL and Query_Obj, both of which must be
''' set first, and writes the matching rows to DTable_Artikli_RESULT. Recalculate_TOTAL reads
''' Result_DView, which must expose the rest_ukupno_* columns, and overwrites the six UKUPNO fields.
''' </summary>
Public Class cls_sklad_REPORT_Ruc

    Public Query_Obj As cls_sklad_REPORT_Ruc_Query

    Public DTable_Artikli_FULL As DataTable
    Public DTable_Artikli_RESULT As DataTable

    Public Result_DTable As DataTable = New DataTable
    Public Result_DView As DataView = New DataView

    Public SortBy_Index As Integer
    Public SortBy_Description As String

    Public UKUPNO_nabava_vpc As Double
    Public UKUPNO_prodaja_vpc As Double
    Public UKUPNO_prodaja_pdv As Double
    Public UKUPNO_prodaja_mpc As Double
    Public UKUPNO_ruc As Double
    Public UKUPNO_popust_mpc As Double

    Public Sub Fill_Result_DTable()

        ' Filtering a copy leaves the DefaultView filter of DTable_Artikli_FULL untouched.
        Dim cloneDTb_artikli = Me.DTable_Artikli_FULL.Copy()
        Dim cloneDView As DataView

        cloneDView = cloneDTb_artikli.DefaultView
        Dim my_filter As String = ""

        ' -1 means no filter on that ID, so with both IDs at -1 the filter stays empty and every
        ' row is kept. With article 5 and group 2 the filter becomes ar_id_pk = 5 AND ar_grupa_fk
        ' = 2.
        If Not Me.Query_Obj.var_Artikal_ID = -1 Then
            my_filter = "ar_id_pk = " & Me.Query_Obj.var_Artikal_ID
        End If

        If Not Me.Query_Obj.var_GrupaArtikala_ID = -1 Then
            If my_filter = "" Then
                my_filter = "ar_grupa_fk = " & Me.Query_Obj.var_GrupaArtikala_ID
            Else
                my_filter = my_filter & " AND ar_grupa_fk = " & Me.Query_Obj.var_GrupaArtikala_ID
            End If
        End If

        cloneDView.RowFilter = my_filter
        Me.DTable_Artikli_RESULT = cloneDView.ToTable

    End Sub
    Public Sub Recalculate_TOTAL()

        ' Totals restart from zero on each call, so a repeated call does not add to earlier
        ' results; an empty view leaves every sum at zero before rounding.
        Me.UKUPNO_nabava_vpc = 0
        Me.UKUPNO_prodaja_vpc = 0
        Me.UKUPNO_prodaja_pdv = 0
        Me.UKUPNO_prodaja_mpc = 0

        Me.UKUPNO_ruc = 0
        Me.UKUPNO_popust_mpc = 0

        For Each MyRowView As DataRowView In Me.Result_DView
            Me.UKUPNO_nabava_vpc += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRowView.Item("rest_ukupno_nabava_vpc"))
            Me.UKUPNO_prodaja_vpc += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRowView.Item("rest_ukupno_prodaja_vpc"))
            Me.UKUPNO_prodaja_pdv += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRowView.Item("rest_ukupno_prodaja_pdv"))
            Me.UKUPNO_prodaja_mpc += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRowView.Item("rest_ukupno_prodaja_mpc"))

            Me.UKUPNO_ruc += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRowView.Item("rest_ukupno_ruc"))
            Me.UKUPNO_popust_mpc += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRowView.Item("rest_ukupno_popust_mpc"))
        Next

        ' Each finished sum is rounded once here, not row by row.
        Me.UKUPNO_nabava_vpc = mod_public_ROUND_DOUBLE(Me.UKUPNO_nabava_vpc, 2)
        Me.UKUPNO_prodaja_vpc = mod_public_ROUND_DOUBLE(Me.UKUPNO_prodaja_vpc, 2)
        Me.UKUPNO_prodaja_pdv = mod_public_ROUND_DOUBLE(Me.UKUPNO_prodaja_pdv, 2)
        Me.UKUPNO_prodaja_mpc = mod_public_ROUND_DOUBLE(Me.UKUPNO_prodaja_mpc, 2)

        Me.UKUPNO_ruc = mod_public_ROUND_DOUBLE(Me.UKUPNO_ruc, 2)
        Me.UKUPNO_popust_mpc = mod_public_ROUND_DOUBLE(Me.UKUPNO_popust_mpc, 2)

    End Sub

End Class
