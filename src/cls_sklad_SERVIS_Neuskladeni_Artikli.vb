''' <summary>
''' Lista neusklađenih artikala (artikli čija se MPC razlikuje od cijene po kojoj se vode na
''' skladištu). Tablicu puni bw_main_DoWork_SKLADISTE_NEUSKLADJENI_ARTIKLI, redoslijed postavlja
''' frm_Skladiste_Servis_NEUSKLADENI_ARTIKLI.
''' </summary>
Public Class cls_sklad_SERVIS_Neuskladeni_Artikli

    Public Lista_DTable As DataTable
    Public Lista_DView As DataView

    Public SortBy_Index As Integer = 0
    Public SortBy_Description As String = ""

    ' zbroj razlika svih artikala u listi
    Public Total_Razlika As Double = 0.0

End Class
