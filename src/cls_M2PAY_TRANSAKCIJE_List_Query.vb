''' <summary>
''' Upit za listu transakcija kartičnog terminala. -1 i prazan tekst znače "bez filtra".
''' </summary>
Public Class cls_M2PAY_TRANSAKCIJE_List_Query

    Public Query_m2pay_vrijeme_start As Date
    Public Query_m2pay_vrijeme_end As Date
    Public Query_m2pay_id_pk As Integer = -1
    Public Query_m2pay_rz_id_fk As Integer = -1
    Public Query_m2pay_Var_PRINT_STATUS As String = ""
    Public Query_Var_PRINT_Transaction_Type As String = ""

End Class
