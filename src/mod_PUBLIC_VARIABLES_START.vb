''' <summary>
''' Varijable pokretanja i zatvaranja programa koje koriste frm_MAIN i prijava.
''' </summary>
Public Module mod_PUBLIC_VARIABLES_START

    ''' <summary>
    ''' frm_MAIN odbija zatvaranje dok ovo nije True; postavlja ga prijava kad se program gasi.
    ''' </summary>
    Public var_ExitOK As Boolean = False

    ''' <summary>
    ''' Vrsta programa (npr. str_MALOPRODAJA) za CSV sigurnosnu kopiju koja je u tijeku.
    ''' </summary>
    Public var_BackRest_Cur_BluePOS_TYPE As String = ""

End Module
