''' <summary>
''' One GRUPA_PDV record whose defaults are blank strings, Postotak 0, and Tip_Poreza_Int 1 paired
''' with str_POREZNA_STOPA.
''' </summary>
Public Class cls_osn_GRUPA_PDV_Item

    Public ID As Int32 = -1
    Public Naziv As String = ""
    Public Postotak As Double = 0
    Public Tip_Poreza_Int As Integer = 1
    Public Tip_Poreza_Name As String = str_POREZNA_STOPA
    Public Tekst_Porezne_Obveze As String = ""

End Class
