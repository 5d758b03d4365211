''' <summary>
''' Touch-screen grupe i njihovi artikli iz Osnovno_Get_GRUPE_TOUCH_SCREEN_ARTIKLI: prva tablica su
''' grupe (gt_id_pk, gt_name, gt_order_index, gt_color_index, gt_active), druga veze grupa - artikal
''' (gt_id_pk, gt_name, gt_active, ar_id_pk, ar_sifra, ar_naziv, ar_jmj, ar_cijena_mpc_1, gt_ar_order ...).
''' </summary>
Public Class cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List

    Public DTable_TOUCHSCREEN_GRUPE As DataTable
    Public DTable_ARTIKLI As DataTable

    ''' <summary>
    ''' Grupe u kojima je artikal, u obliku tablice grupa (isti stupci), redoslijedom grupa.
    ''' </summary>
    Public Function Get_TOUCHSCREEN_GRUPE_By_Artikal_ID(ByVal in_Artikal_ID As Integer) As DataTable
        Dim res_DTable As DataTable = DTable_TOUCHSCREEN_GRUPE.Clone
        Try
            Dim grupe_ID As New List(Of Integer)
            For Each row As DataRow In DTable_ARTIKLI.Rows
                If mod_convert_data_DB_To_APP_Get_INTEGER(row("ar_id_pk")) = in_Artikal_ID Then
                    grupe_ID.Add(mod_convert_data_DB_To_APP_Get_INTEGER(row("gt_id_pk")))
                End If
            Next
            For Each row As DataRow In DTable_TOUCHSCREEN_GRUPE.Rows
                If grupe_ID.Contains(mod_convert_data_DB_To_APP_Get_INTEGER(row("gt_id_pk"))) Then res_DTable.ImportRow(row)
            Next
        Catch ex As Exception
            mod_log_ErrorFileWrite("120300" & vbNewLine & ex.ToString)
        End Try
        Return res_DTable
    End Function

    ''' <summary>
    ''' Artikli jedne grupe (redovi druge tablice s tim gt_id_pk), za listu artikala grupe.
    ''' </summary>
    Public Function Get_ARTIKLI_By_TouchGrupa_ID(ByVal in_Grupa_ID As Integer) As DataTable
        Dim res_DTable As DataTable = DTable_ARTIKLI.Clone
        Try
            For Each row As DataRow In DTable_ARTIKLI.Rows
                If mod_convert_data_DB_To_APP_Get_INTEGER(row("gt_id_pk")) = in_Grupa_ID Then res_DTable.ImportRow(row)
            Next
        Catch ex As Exception
            mod_log_ErrorFileWrite("120301" & vbNewLine & ex.ToString)
        End Try
        Return res_DTable
    End Function

End Class
