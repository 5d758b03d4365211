Partial Public Module mod_ENUMS

    ''' <summary>
    ''' varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV (postavka 214) kako je cita A4 ispis
    ''' primke za glavni naslov: 0 - "primka", svaka druga vrijednost - "primka / kalkulacija".
    ''' </summary>
    Public Enum nums_SKLADISTE_PREFERENCE_PRIMKA_TEXT
        Primka = 0
    End Enum

End Module
