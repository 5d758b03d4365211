' Holds one report run's settings, three result tables, totals and receipt numbers in public
' fields that callers fill and read. Its one method post-processes the turnover table after it has
' been filled, so callers must assign that table before calling it.
Imports System.Data.SqlClient

Public Class cls_izvj_Fin_GRUPE_ARTIKALA
    Public enum_PeriodType As Enum_Period_Type
    Public SelectedDay, SelectedDay_Start, SelectedDay_End As DateTime

    Public RekapitulacijaPoreza_PoGrupamaArtikala_DTable As DataTable
    Public RekapitulacijaPoreza_DTable As DataTable
    Public Promet_Po_GRUPAMA_ARTIKALA_DTable As DataTable

    Public tot_POVRATNA_NAKNADA, tot_TOTAL, tot_OSNOVICA, tot_PDV As Double
    Public DnevniPolog, UkupnoUKasi As Double

    Public UkupanBrojRacuna As Integer = 0
    Public PocetniRacun As Integer = 0
    Public PocetniRacunFull As String
    Public ZavrsniRacun As Integer = 0
    Public ZavrsniRacunFull As String

    Public enumGraftype As Enum_ChartType

    '*************************************************************************************************************************************
    '*************************************************************************************************************************************
    Public Sub CheckForEmpty_ArticleGroup()
        Try
            ' The loop assumes the table is assigned and has a GRUPA_ARTIKALA column. If not, the
            ' exception lands in the Catch below and is only logged, and rows already visited keep
            ' their new label.
            For i As Integer = 0 To Promet_Po_GRUPAMA_ARTIKALA_DTable.Rows.Count - 1
                Dim grupa As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Promet_Po_GRUPAMA_ARTIKALA_DTable.Rows(i).Item("GRUPA_ARTIKALA"))
                ' When the conversion helper returns an empty string for a row's group, the fixed
                ' label is written into that same cell, so the caller's table is changed in place.
                If grupa = "" Then
                    Promet_Po_GRUPAMA_ARTIKALA_DTable.Rows(i).Item("GRUPA_ARTIKALA") = "BEZ GRUPE"
                End If
            Next
        Catch ex As Exception
            'LogError
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("74535645356" & vbCrLf & ex.ToString)
        End Try
    End Sub
    '*************************************************************************************************************************************
    '*************************************************************************************************************************************

End Class
