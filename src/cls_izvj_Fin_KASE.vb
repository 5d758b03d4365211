' Holds one report run's settings, three result tables, totals and receipt numbers in public
' fields. Its single method runs after those tables are loaded and fills every blank ks_name with
' the localized undefined label, so unnamed rows still show a readable name.
Imports System.Data.SqlClient

Public Class cls_izvj_Fin_KASE
    Public enum_PeriodType As Enum_Period_Type
    Public SelectedDay, SelectedDay_Start, SelectedDay_End As DateTime

    Public RekapitulacijaPoreza_PoKasama_DTable As DataTable
    Public RekapitulacijaPoreza_DTable As DataTable
    Public Promet_PO_KASAMA_DTable As DataTable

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
    Public Sub Fill_NEDEFINIRANO()
        ' All three loops reuse this variable, and each pass overwrites it before comparing.
        Dim tempName As String
        Try

            ' The three tables are handled in this fixed order inside one Try. An exception in an
            ' earlier table, such as one left as Nothing or lacking ks_name, skips the later
            ' tables and is only logged.
            For Each rw As Data.DataRow In Promet_PO_KASAMA_DTable.Rows
                tempName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(rw.Item("ks_name"))
                If tempName = "" Then
                    rw.Item("ks_name") = mod_LANGUAGE.str_NEDEFINIRANO
                End If
            Next

            For Each rw As Data.DataRow In RekapitulacijaPoreza_PoKasama_DTable.Rows
                tempName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(rw.Item("ks_name"))
                If tempName = "" Then
                    ' Only this table also has its id and description overwritten. Every unnamed
                    ' row here gets the same id, 1000, so two unnamed rows end up sharing it. The
                    ' table needs ks_id_pk and ks_description columns that accept these values.
                    rw.Item("ks_id_pk") = 1000
                    rw.Item("ks_name") = mod_LANGUAGE.str_NEDEFINIRANO
                    rw.Item("ks_description") = mod_LANGUAGE.str_NEDEFINIRANO
                End If
            Next

            For Each rw As Data.DataRow In RekapitulacijaPoreza_DTable.Rows
                tempName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(rw.Item("ks_name"))
                If tempName = "" Then
                    rw.Item("ks_name") = mod_LANGUAGE.str_NEDEFINIRANO
                End If
            Next

        Catch ex As Exception
            'LogError
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("96304770" & vbCrLf & ex.ToString)
        End Try
    End Sub

    '*************************************************************************************************************************************
    '*************************************************************************************************************************************

End Class
