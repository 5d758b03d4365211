''' <summary>
''' Carries the choices for one report: period type, the ID and name pairs for Djelatnik, PayType,
''' Tvrtka, Narucitelj and Kasa, a day or date range, and the sort. It also holds the result table,
''' its view and Total. The constructor sets nothing.
''' </summary>
Public Class cls_izvj_Mat_POSEBNO

    Public enum_PeriodType As Enum_Period_Type

    Public Djelatnik_ID As Integer
    Public Djelatnik_Name As String

    Public PayType_ID As Integer
    Public PayType_Name As String

    Public Tvrtka_ID As Integer
    Public Tvrtka_Name As String

    Public Narucitelj_ID As Integer
    Public Narucitelj_Name As String

    Public Kasa_ID As Integer
    Public Kasa_Name As String

    Public Selected_Day As Date

    Public Selected_Day_Start As Date
    Public Selected_Day_End As Date

    Public ResultDTable As DataTable
    Public ResultDView As DataView

    Public Total As Double
    Public SortBy_Index As Integer '=2 po broju racuna asc
    Public SortBy_Description As String

    Public Sub New()

    End Sub

End Class
