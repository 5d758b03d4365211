''' <summary>
''' Predefinirane napomene za stavku racuna (cnfg\predef_napomene_artikli.bps). Tablica ima stupce
''' Napomene (String) i SortIndex (Int32), kako ih grade Init_Config_Default_PREDEF_NAPOMENE_ARTIKLI i
''' Frm_PREDEF_NAPOMENE_ARTIKAL.GetNew_ListObj.
''' </summary>
<System.Serializable()> Public Class cls_settings_predef_napomene_artikal
    Public Napomene_DTable As DataTable
End Class
