''' <summary>
''' Lista transakcija kartičnog terminala za razdoblje iz upita, s ukupnim iznosima.
''' </summary>
Public Class cls_M2PAY_TRANSAKCIJE_List

    Public QueryObj As cls_M2PAY_TRANSAKCIJE_List_Query

    Public ResList_DTable As DataTable
    Public ResList_Dview As DataView

    Public IZNOS As Double
    Public NAPOJNICE As Double
    Public UKUPNO As Double

    Public SortBy_Index As Integer
    Public SortBy_Description As String = ""

    ''' <summary>
    ''' Zbraja iznos, napojnicu i ukupno svih redova u pogledu (ResList_Dview).
    ''' </summary>
    Public Sub Recalculate_TOTAL()
        IZNOS = 0
        NAPOJNICE = 0
        UKUPNO = 0
        If ResList_Dview Is Nothing Then Return
        For Each rw As DataRowView In ResList_Dview
            IZNOS += mod_convert_data_DB_To_APP_Get_DOUBLE(rw("m2pay_Var_PRINT_Iznos"))
            NAPOJNICE += mod_convert_data_DB_To_APP_Get_DOUBLE(rw("m2pay_Var_PRINT_Tip"))
            UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(rw("m2pay_Var_PRINT_Ukupno"))
        Next
    End Sub

End Class
