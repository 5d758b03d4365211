''' <summary>
''' Predefinirane napomene za racun (cnfg\predef_napomene_racun.bps). Tablica ima stupce Napomene
''' (String) i SortIndex (Int32), kako ih grade Init_Config_Default_PREDEF_NAPOMENE_RACUN i
''' Frm_PREDEF_NAPOMENE_RACUN.
''' </summary>
<System.Serializable()> Public Class cls_settings_predef_napomene_racun
    Public Napomene_DTable As DataTable
End Class
