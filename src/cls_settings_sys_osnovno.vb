''' <summary>
''' Sistemske (super admin) postavke (cnfg\sadmin.bps), zasticene lozinkom.
''' </summary>
<Serializable()>
Public Class cls_settings_sys_osnovno
    ''' <summary>
    ''' Kada je True, DBase_Servis_Insert_ACTIVITY_LOG upisuje aktivnosti djelatnika u povijest aktivnosti.
    ''' </summary>
    Public SupAdm_AKTIVNOST_DJELATNIKA_PRACENJE As Boolean
    Public SupAdm_KORISTENJE_NAPOJNICA As Boolean
    Public SupAdm_KORISTENJE_POVRATNE_NAKNADE As Boolean
End Class
