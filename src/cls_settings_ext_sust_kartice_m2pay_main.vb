''' <summary>
''' Način korištenja napojnice kod kartičnog plaćanja preko terminala.
''' </summary>
Public Enum Enum_M2PAY_KORISTENJE_NAPOJNICA
    M2PAY_NAPOJNICA_BEZ_OPCIJE = 0
    M2PAY_NAPOJNICA_POSTOTAK = 1
    M2PAY_NAPOJNICA_UNOS_IZNOSA = 2
End Enum

''' <summary>
''' Postavke kartičnog terminala M2PAY (cnfg\bpos_m2pay_main.bps). M2Pay_Placanje_ID je način
''' plaćanja koji ide preko terminala (-1 = nije odabran); M2Pay_Uredaji_DataTable ima stupce
''' TIP_UREDAJA, SERIJSKI_BROJ i OPIS (mod_datatables_empty_Get_M2PAY_UREDAJI).
''' </summary>
<Serializable()>
Public Class cls_settings_ext_sust_kartice_m2pay_main

    Public M2Pay_IsUsed As Boolean
    Public M2Pay_Placanje_ID As Integer = -1
    Public M2Pay_Placanje_NAME As String = ""
    Public M2Pay_API_KEY_CLOUD As String = ""

    Public M2Pay_ISPIS_TRANSAKCIJE_KUPAC As Boolean
    Public M2Pay_ISPIS_TRANSAKCIJE_TRGOVAC As Boolean

    Public M2Pay_KORISTENJE_NAPOJNICA As Enum_M2PAY_KORISTENJE_NAPOJNICA
    Public M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1 As Integer
    Public M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_2 As Integer
    Public M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_3 As Integer
    Public M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_4 As Integer
    Public M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_5 As Integer
    Public M2Pay_KORISTENJE_NAPOJNICA_UNOS_NAPOJNICE As Integer
    Public M2Pay_FOOTER_TEXT As String = ""

    Public M2Pay_Uredaji_DataTable As DataTable

End Class
