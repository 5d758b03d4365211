''' <summary>
''' Financijsko izvjesce po kategorijama artikala (roba / usluge) s rekapitulacijom poreza.
''' Tablice i totale puni DBase_Izvjesca_Get_FINANCIJSKO_PO_KATEGORIJAMA_POREZI; ova klasa samo
''' dijeli rekapitulaciju po kategorijama na robu (ar_kat_id_fk = 1) i usluge (ostale kategorije).
''' </summary>
Public Class cls_izvj_Fin_KATEGORIJE_POREZI

    Public enum_PeriodType As Enum_Period_Type
    Public SelectedDay, SelectedDay_Start, SelectedDay_End As DateTime

    'promet po kategorijama: KATEGORIJA_ARTIKALA, TOTAL
    Public Promet_PO_KATEGORIJAMA_DTable As DataTable
    'rekapitulacija poreza po kategorijama: ar_kat_id_fk, KATEGORIJA_ARTIKALA, gpdv_*, TOTAL, PDV, POV_NAK, OSNOVICA
    Public RekapitulacijaPoreza_PoKategorijama_FULL_DTable As DataTable
    Public RekapitulacijaPoreza_PoKategorijama_ROBA_DTable As DataTable
    Public RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable As DataTable
    'ukupna rekapitulacija po poreznim stopama
    Public RekapitulacijaPoreza_DTable As DataTable

    Public tot_POVRATNA_NAKNADA, tot_TOTAL, tot_OSNOVICA, tot_PDV As Double
    Public DnevniPolog, UkupnoUKasi As Double

    Public UkupanBrojRacuna As Integer = 0
    Public PocetniRacun As Integer = 0
    Public PocetniRacunFull As String
    Public ZavrsniRacun As Integer = 0
    Public ZavrsniRacunFull As String

    Public enumGraftype As Enum_ChartType

    ''' <summary>
    ''' Kategorija 1 je roba (SYS_ARTIKAL_KATEGORIJA), sve ostale su usluge. Retci iste porezne
    ''' stope unutar robe odnosno usluga zbrajaju se u jedan redak.
    ''' </summary>
    Public Sub Fill_RekapitulacijaPoreza_ROBA_USLUGA()
        Try
            RekapitulacijaPoreza_PoKategorijama_ROBA_DTable = RekapitulacijaPoreza_PoKategorijama_FULL_DTable.Clone
            RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable = RekapitulacijaPoreza_PoKategorijama_FULL_DTable.Clone

            For Each row As DataRow In RekapitulacijaPoreza_PoKategorijama_FULL_DTable.Rows
                If mod_convert_data_DB_To_APP_Get_INTEGER(row.Item("ar_kat_id_fk")) = 1 Then
                    AddOrUpdate_PorezRow(RekapitulacijaPoreza_PoKategorijama_ROBA_DTable, row)
                Else
                    AddOrUpdate_PorezRow(RekapitulacijaPoreza_PoKategorijama_USLUGA_DTable, row)
                End If
            Next
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("74535646001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub AddOrUpdate_PorezRow(ByVal inTable As DataTable, ByVal inRow As DataRow)
        Dim v_Porez As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Item("gpdv_name"))
        For Each row As DataRow In inTable.Rows
            If mod_convert_data_DB_To_APP_Get_TEXT(row.Item("gpdv_name")) = v_Porez Then
                For Each col As String In New String() {"TOTAL", "PDV", "POV_NAK", "OSNOVICA"}
                    row.Item(col) = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item(col)) + mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Item(col)), 2)
                Next
                Exit Sub
            End If
        Next
        inTable.ImportRow(inRow)
    End Sub

End Class
