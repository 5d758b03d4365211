''' <summary>
''' CALVATEC: stavke racuna po grupi artikala za razdoblje. Upit nosi razdoblje i grupu; rezultat
''' (xxx_Custom_CALVATEC_Pregledi_Get_RACUNI_STAVKE_PO_GRUPI_ARTIKALA, jedan redak po stavci racuna)
''' prikazuje frm_Custom_CALVATEC_Racuni_Stavke_Grupa_Lista i izvozi u Excel.
''' </summary>
Public Class cls_custom_CALVATEC_RACUNI_STAVKE
    Public DateStart As DateTime
    Public DateEnd As DateTime

    Public Grupa_Artikala_ID As Integer
    Public Grupa_Artikala_NAME As String

    Public Result_DTable As DataTable
    Public Result_DView As DataView
End Class
