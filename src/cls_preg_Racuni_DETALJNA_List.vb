''' <summary>
''' Carries the inputs for a detailed list (period type, a day or a date range, a start and end
''' number, and a print option), the resulting views, DataSet and tax table, and four totals that
''' start at zero, plus the sort settings.
''' </summary>
Public Class cls_preg_Racuni_DETALJNA_List
    Public enum_PeriodType As Enum_Period_Type
    Public PrintOption As Integer
    Public Selected_Day As Date
    Public Selected_Day_START As Date
    Public Selected_Day_END As Date
    Public BrRacuna_START As Integer
    Public BrRacuna_END As Integer

    Public ListaRacuna_StavkeDetails_Dview As DataView
    Public ListaRacuna_Zaglavlje_DView As DataView
    Public ListaRacuna_DSet As DataSet
    Public RekapitulacijaPoreza As DataTable

    Public TOT_Povratna_Naknada As Double = 0
    Public TOT_Osnovica As Double = 0
    Public TOT_Total As Double = 0
    Public TOT_Total_PDV As Double = 0

    Public SortBy_Index As Integer
    Public SortBy_Description As String
End Class
