Partial Module mod_CONFIGURATION

    ''' <summary>
    ''' varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV (postavka 214, "0 ili 1"): 0 - dokument
    ''' se zove primka, 1 - primka / kalkulacija. Lista primki Calvatec čita istu vrijednost kao _PRIMKA.
    ''' </summary>
    Public Enum Enum_SKLADISTE_PRIMKA_NAZIV
        PRIMKA = 0
        _PRIMKA = 0
        PRIMKA_KALKULACIJA = 1
    End Enum

    ''' <summary>
    ''' Ista postavka kako je čita lista primki (frm_Skladiste_PRIMKA_List) za naslov forme.
    ''' </summary>
    Public Enum Enum_Form_Skladiste_PrimkaNaziv
        PRIMKA = 0
        PRIMKA_KALKULACIJA = 1
    End Enum

End Module
