''' <summary>
''' Bundles an inventory item, the full article list and an entry table.
''' </summary>
Public Class cls_sklad_INVENTURA_LISTA_ARTIKALA_Param
    Public Var_sklad_INVENTURA_Item As cls_sklad_INVENTURA_Item

    Public Var_ARTIKLI_List_Full As cls_osn_ARTIKAL_List
    Public Var_ARTIKLI_DataTable_Za_Unos As DataTable

End Class
