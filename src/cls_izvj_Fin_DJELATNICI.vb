' Carries the settings and results of one report run in public fields only, with no methods, so
' the code that builds the report fills the tables, totals and receipt numbers, and the code that
' displays it reads them back.
Imports System.Data.SqlClient

Public Class cls_izvj_Fin_DJELATNICI
    Public enum_PeriodType As Enum_Period_Type
    Public SelectedDay, SelectedDay_Start, SelectedDay_End As DateTime

    Public RekapitulacijaPoreza_DTable As DataTable
    Public Promet_PO_DJELATNICIMA_DTable As DataTable

    Public tot_POVRATNA_NAKNADA As Double = 0
    Public tot_TOTAL, tot_OSNOVICA, tot_PDV As Double
    Public DnevniPolog, UkupnoUKasi As Double

    Public UkupanBrojRacuna As Integer = 0
    Public PocetniRacun As Integer = 0
    ''' <summary>
    ''' Unlike the integer fields, this string starts as Nothing, not an empty string, until a
    ''' caller sets it.
    ''' </summary>
    Public PocetniRacunFull As String
    Public ZavrsniRacun As Integer = 0
    Public ZavrsniRacunFull As String

    Public enumGraftype As Enum_ChartType

    '*************************************************************************************************************************************
    '*************************************************************************************************************************************

End Class
