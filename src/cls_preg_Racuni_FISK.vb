''' <summary>
''' Three same-shaped holders for an invoice listing over a date range, each keeping the start and
''' end days, a DataTable with a DataView over it, a total and the chosen sort index and label. None
''' has methods, so whoever fills the table must also build the view and set TOT_Total.
''' </summary>
Public Class cls_preg_Racuni_FISK_NAKNADNO_POTPISANI_List

    Public Selected_Day_START As Date
    Public Selected_Day_END As Date
    Public ListaRacuna_DTable As DataTable 'Imat ce "dt_racun_get_ALL_BY_DATE_FISK_NAKNADNO_POTPISANI"
    Public ListaRacuna_DView As DataView 'Imat ce "dt_racun_get_ALL_BY_DATE_FISK_NAKNADNO_POTPISANI"
    ''' <summary>
    ''' Starts at zero, and nothing here updates it when the table changes.
    ''' </summary>
    Public TOT_Total As Double = 0.0
    Public SortBy_Index As Integer
    Public SortBy_Description As String

End Class

Public Class cls_preg_Racuni_FISK_NEPOTPISANI_List

    Public Selected_Day_START As Date
    Public Selected_Day_END As Date
    Public ListaRacuna_DTable As DataTable 'Imat ce "dt_racun_get_ALL_BY_DATE_FISK_NEPOTPISANI"
    Public ListaRacuna_DView As DataView 'Imat ce "dt_racun_get_ALL_BY_DATE_FISK_NEPOTPISANI"
    Public TOT_Total As Double = 0.0
    Public SortBy_Index As Integer
    Public SortBy_Description As String

End Class

Public Class cls_preg_Racuni_FISK_PARAGON_List

    Public Selected_Day_START As Date
    Public Selected_Day_END As Date
    Public ListaRacuna_DTable As DataTable 'Imat ce "dt_racun_get_ALL_BY_DATE_FISK_PARAGON"
    Public ListaRacuna_DView As DataView 'Imat ce "dt_racun_get_ALL_BY_DATE_FISK_PARAGON"
    Public TOT_Total As Double = 0.0
    Public SortBy_Index As Integer
    Public SortBy_Description As String

End Class
