''' <summary>
''' Sums the three pcs_ar_zaduzenje_* columns over the rows of result_DTable into Zaduzenje_VPC,
''' Zaduzenje_PDV and Zaduzenje_MPC, passing each sum to mod_public_ROUND_DOUBLE with 2.
''' result_DTable must be filled before Recalculate_TOTALS is called.
''' </summary>
Public Class cls_sklad_SERVIS_Zpc_Za_Artikal

    Public var_selDay_START As Date
    Public var_selDay_END As Date

    Public var_ArticleObj As cls_osn_ARTIKAL_Item
    Public result_DTable As DataTable
    Public result_DView As DataView

    Public Zaduzenje_VPC As Double
    Public Zaduzenje_PDV As Double
    Public Zaduzenje_MPC As Double

    Public Sub Recalculate_TOTALS()

        Try
            Dim Count_ROWS As Integer = Me.result_DTable.Rows.Count

            Me.Zaduzenje_VPC = 0
            Me.Zaduzenje_PDV = 0
            Me.Zaduzenje_MPC = 0

            Dim myRowIndex As Integer
            ' Rows are read from result_DTable directly, so a filter or sort on result_DView does
            ' not change the totals.
            For myRowIndex = 0 To Count_ROWS - 1

                Me.Zaduzenje_VPC += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.result_DTable.Rows(myRowIndex).Item("pcs_ar_zaduzenje_vpc"))
                Me.Zaduzenje_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.result_DTable.Rows(myRowIndex).Item("pcs_ar_zaduzenje_pdv"))
                Me.Zaduzenje_MPC += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.result_DTable.Rows(myRowIndex).Item("pcs_ar_zaduzenje_mpc"))

            Next

            Me.Zaduzenje_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Zaduzenje_VPC, 2)
            Me.Zaduzenje_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Zaduzenje_PDV, 2)
            Me.Zaduzenje_MPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Zaduzenje_MPC, 2)

        Catch ex As Exception

            ' Any failure, such as an unset table or a missing column, zeros all three totals so
            ' no partly summed value remains, and the error is logged.
            Me.Zaduzenje_VPC = 0
            Me.Zaduzenje_PDV = 0
            Me.Zaduzenje_MPC = 0

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("923364224" & vbNewLine & ex.ToString)

        End Try

    End Sub

End Class
