''' <summary>
''' Query input and results for invoices paid with one payment method.
''' </summary>
Public Class cls_preg_Racuni_VRSTA_PLACANJA_List
    Public Selected_Day_START As Date
    Public Selected_Day_END As Date

    'Parameters
    Public NacinPlacanja_ID As Integer
    Public NacinPlacanja_Name As String


    'lista podataka U DATATABLE
    Public ListaRacuna_DTable As Data.DataTable

    'lista podataka U VIEW
    Public ListaRacuna_DView As Data.DataView

    ''' <summary>
    ''' Starts at 0, so a report with no invoices shows a zero total.
    ''' </summary>
    Public TOT_Total As Double = 0

    Public SortBy_Index As Integer
    Public SortBy_Description As String
End Class
