''' <summary>
''' Rezultat jedne transakcije kartičnog terminala M2PAY: ono što terminal vrati (Var_RESULT_*) i
''' podaci za ispis potvrde (Var_PRINT_*). Sprema se u bazu uz račun (m2pay_rz_id_fk).
''' </summary>
Public Class cls_M2PAY_TRANSACTION_RESULT

    ''' <summary>
    ''' Both keys start at -1 rather than 0, so an object that has not been given database keys
    ''' carries -1 in each.
    ''' </summary>
    Public m2pay_id_pk As Integer = -1
    Public m2pay_rz_id_fk As Integer = -1

    Public Var_transactionResultId As String = ""
    Public Var_RESULT_transactionID As String = ""
    Public Var_RESULT_FinStatus As String = ""
    Public Var_RESULT_StatusMessage_PARSED As String = ""

    Public Var_PRINT_merchantName As String = ""
    Public Var_PRINT_merchantAddress As String = ""
    ''' <summary>
    ''' Set from Now when the object is created, so the receipt time is the creation time unless it
    ''' is overwritten.
    ''' </summary>
    Public Var_PRINT_Time As Date = Now
    Public Var_PRINT_STATUS As String = ""
    Public Var_PRINT_Transaction_Type As String = ""
    ''' <summary>
    ''' Iznos, Tip and Ukupno default to 0. Recalculate_TOTAL in the transaction list sums the
    ''' m2pay_Var_PRINT_* columns named after these three.
    ''' </summary>
    Public Var_PRINT_Iznos As Double
    Public Var_PRINT_Tip As Double
    Public Var_PRINT_Ukupno As Double
    Public Var_PRINT_ID_Terminala As String = ""
    Public Var_PRINT_ID_Trgovca As String = ""
    Public Var_PRINT_ID_KARTICA_Name As String = ""
    Public Var_PRINT_ID_KARTICA_ID As String = ""
    Public Var_PRINT_Nacin_Unosa As String = ""
    Public Var_PRINT_Provjere As String = ""
    Public Var_PRINT_Vrsta_Kartice As String = ""
    Public Var_PRINT_Broj_Odobrenja As String = ""
    Public Var_PRINT_GUID As String = ""
    Public Var_PRINT_GUID_STORNO_PRODAJE As String = ""
    Public Var_PRINT_RRN As String = ""
    Public Var_PRINT_AID As String = ""
    Public Var_PRINT_TVR As String = ""
    Public Var_PRINT_IAD As String = ""
    Public Var_PRINT_TSI As String = ""
    Public Var_PRINT_ARC As String = ""
    Public Var_PRINT_KOPIJA_ZA_KUPCA As String = ""
    Public Var_PRINT_KOPIJA_ZA_TRGOVCA As String = ""

End Class
