' Adds articles as lines in UltraGrid_Main. It either raises the quantity of a line that already
' has the same article and unit price, or appends a new line with a given quantity and price. The
' two lookup functions scan the grid row by row. They raise the quantity up to one below the
' configured maximum, recalculate that row and return True, or return False when no line matches.
' The add routine builds a new line from an article grid row, working out the discount, amounts
' and VAT before writing them to the StavkeRacunaDView of v_Current_RACUN. Every path works
' through class-level fields such as var_cijena_artikla, var_popust and var_artikal_naziv, and
' then runs the same steps: commit the grid with UpdateData, recalculate the totals of
' v_Current_RACUN, refresh the shown totals, and send the name and total to DisplayKupacObj.
Imports BluePOSM.mod_PUBLIC_FUNCTIONS
Imports BluePOSM.mod_CONVERT_DATA

Imports Infragistics.Win.UltraWinGrid

Imports System.Security.Cryptography.X509Certificates

Imports System.Management

Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl

    '' public var-s

    '' private var-s



    Private Function UltraGrid_Main_INCREASE_ARTIKAL_IF_EXISTS(article_row As System.Data.DataRow) As Boolean
        ' Works out the unit price the article would sell at now, then looks for a grid line with
        ' the same article id and exactly that price. Only such a line is increased by one, so the
        ' same article at another price gives False. An exception is logged, and the function then
        ' ends without a Return, which yields False.
        Try
            Dim bReturn As Boolean = False
            Dim var_id_artikla As Integer = CInt(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(article_row.Item("ar_id_pk")))

            ' All three price levels are read into fields and rounded to two decimals before any
            ' comparison. This lets the computed price equal the rs_cijena that the add routine
            ' stores rounded to two decimals.
            var_cijena_artikla_MPC_1 = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_cijena_mpc_1")))
            var_cijena_artikla_MPC_2 = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_cijena_mpc_2")))
            var_cijena_artikla_MPC_3 = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_cijena_mpc_3")))

            '' !!! ZAOKRUZIVANJE NA 2 !!!
            var_cijena_artikla_MPC_1 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)
            var_cijena_artikla_MPC_2 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_2, 2)
            var_cijena_artikla_MPC_3 = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_3, 2)

            ' A zero second or third price falls back to the first one. Selecting that level then
            ' sells at the base price with a 0 discount, not at 0.
            If (var_cijena_artikla_MPC_2 = 0) Then
                var_cijena_artikla_MPC_2 = var_cijena_artikla_MPC_1
            End If

            If (var_cijena_artikla_MPC_3 = 0) Then
                var_cijena_artikla_MPC_3 = var_cijena_artikla_MPC_1
            End If

            ' PopustType picks the price. Types 2 and 3 use the second or third price level, 4
            ' applies the configured percentage to the first price, and any other value sells at
            ' the first price with no discount.
            Select Case (mod_CONFIGURATION.varConfig_DISCOUNT.PopustType)

                Case 2
                    var_cijena_artikla = var_cijena_artikla_MPC_2
                    If (var_cijena_artikla_MPC_1 <> 0) Then
                        ' The discount is a percentage off the first price; for example 10.00 and
                        ' 8.00 give 100 - 100 * 8 / 10 = 20.00. A zero first price would divide by
                        ' zero, so the discount is then set to 0.
                        var_popust = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(100 - 100 * var_cijena_artikla_MPC_2 / var_cijena_artikla_MPC_1, 2)
                    Else
                        var_popust = 0
                    End If

                Case 3
                    var_cijena_artikla = var_cijena_artikla_MPC_3

                    If (var_cijena_artikla_MPC_1 <> 0) Then
                        var_popust = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(100 - 100 * var_cijena_artikla_MPC_3 / var_cijena_artikla_MPC_1, 2)
                    Else
                        var_popust = 0
                    End If

                Case 4
                    ' For example, a first price of 10.00 with PopustPostotak 15 gives 10.00 * 85
                    ' / 100 = 8.50, and the discount is the configured percentage itself.
                    var_cijena_artikla = var_cijena_artikla_MPC_1 * (100 - mod_CONFIGURATION.varConfig_DISCOUNT.PopustPostotak) / 100
                    var_popust = mod_CONFIGURATION.varConfig_DISCOUNT.PopustPostotak


                Case Else ' NO DISCOUNT
                    var_cijena_artikla = var_cijena_artikla_MPC_1
                    var_popust = 0
            End Select

            ' Rounded again because case 4 can produce more than two decimals, and the match below
            ' compares doubles for exact equality.
            var_cijena_artikla = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)
            var_popust = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_popust, 2)

            ' Only the first matching row is changed, because the loop exits right after it.
            For i As Integer = 0 To Me.UltraGrid_Main.Rows.Count - 1

                If (var_id_artikla = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.Rows(i).Cells("rs_artikal_id_fk").Value)) And _
                   (var_cijena_artikla = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(i).Cells("rs_cijena").Value)) Then

                    ' The row is activated first because its quantity is then read and written
                    ' through ActiveRow.
                    Me.UltraGrid_Main.Rows(i).Activate()
                    Me.UltraGrid_Main.Rows(i).Selected = True
                    Dim var_kolicina = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value))
                    var_kolicina = var_kolicina + 1

                    ' The quantity is held one below the configured maximum. With a maximum of
                    ' 1000, a line already at 999 stays at 999.
                    If var_kolicina > (mod_CONFIGURATION.varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1) Then
                        var_kolicina = mod_CONFIGURATION.varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1
                    End If

                    Me.UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value = var_kolicina
                    ' The row's amounts are recalculated from the new quantity before the grid is
                    ' committed.
                    UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(Me.UltraGrid_Main.ActiveRow)

                    var_artikal_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.Rows(i).Cells("ar_naziv").Value)
                    var_cijena_artikla = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(i).Cells("rs_kolicina").Value))
                    bReturn = True
                    ' UpdateData pushes pending cell edits into the bound data before the totals
                    ' are recalculated from the lines, so the totals include the new quantity.
                    UltraGrid_Main.UpdateData()
                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()

                    ReDisplay_TotalValues()

                    ' The total shown is read after the totals are recalculated.
                    mod_DISPLAY_KUPAC.DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, (var_cijena_artikla).ToString("####,##0.00"), mod_LANGUAGE.str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

                    Exit For
                End If

            Next

            Return bReturn
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770021" & vbNewLine & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same merge as above for a ponuda row, but the price to match is pns_cijena taken as is, with
    ''' no PopustType logic or rounding. The quantity grows by pns_kolicina instead of by one; for
    ''' example 2.5 added to a line holding 1 gives 3.5, subject to the same cap. Returns False when
    ''' no line matches or after a logged exception.
    ''' </summary>
    Private Function UltraGrid_Main_INCREASE_ARTIKAL_FROM_PONUDA_IF_EXISTS(ByVal ponuda_row_view As System.Data.DataRowView) As Boolean
        Try
            Dim bReturn As Boolean = False
            Dim var_id_artikla As Integer = CInt(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ponuda_row_view("pns_artikal_id_fk")))
            ' Because the comparison is exact, a pns_cijena that differs from a line's rs_cijena
            ' in any decimal does not match.
            Dim var_cijena_ponude As Double = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ponuda_row_view("pns_cijena")))
            Dim var_kolicina_upload As Double = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ponuda_row_view("pns_kolicina")))


            For i As Integer = 0 To Me.UltraGrid_Main.Rows.Count - 1

                If (var_id_artikla = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.Rows(i).Cells("rs_artikal_id_fk").Value)) And _
                   (var_cijena_ponude = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(i).Cells("rs_cijena").Value)) Then

                    Me.UltraGrid_Main.Rows(i).Activate()
                    Me.UltraGrid_Main.Rows(i).Selected = True
                    Dim var_kolicina = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value))
                    ' Adding a whole quantity at once can overshoot the limit in one step, so the
                    ' cap below cuts the result to one below the maximum.
                    var_kolicina = var_kolicina + var_kolicina_upload

                    If var_kolicina > (mod_CONFIGURATION.varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1) Then
                        var_kolicina = mod_CONFIGURATION.varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1
                    End If

                    Me.UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value = var_kolicina

                    UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(Me.UltraGrid_Main.ActiveRow)

                    var_artikal_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.Rows(i).Cells("ar_naziv").Value)
                    var_cijena_artikla = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(i).Cells("rs_kolicina").Value))
                    bReturn = True
                    ' Same order as the function above: commit the grid, recalculate totals,
                    ' redisplay, then show the new total through DisplayKupacObj.
                    UltraGrid_Main.UpdateData()

                    Me.v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues()
                    mod_DISPLAY_KUPAC.DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, (var_cijena_artikla).ToString("####,##0.00"), mod_LANGUAGE.str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

                    Exit For
                End If

            Next

            Return bReturn
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770021" & vbNewLine & ex.ToString)
        End Try
    End Function


#Region "ARTIKAL  SCAN    ----------------------------------------------------------------"


    ''' <summary>
    ''' Appends a new line for the article in article_row at the given quantity and unit price. The
    ''' discount is taken as the gap between newCijena and the article's first price. The name, VAT
    ''' rate, prices, discount and amounts computed here stay in class-level fields after the call.
    ''' Errors are logged, not rethrown.
    ''' </summary>
    Private Sub UltraGrid_Main_ADD_ARTIKAL_ULTRAGRIDROW_WITH_KOLICINA_CIJENA(ByVal article_row As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal newKolicina As Double, ByVal newCijena As Double)
        Try
            var_artikal_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(article_row.Cells("ar_naziv").Value)

            ' An article with no ar_pdv_fk counts as 0% VAT, so rs_pdv comes out 0 for it.
            If (article_row.Cells("ar_pdv_fk").Value Is DBNull.Value) Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("gpdv_postotak").Value))
            End If
            var_pdv_postotak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_pdv_postotak, 2)

            var_cijena_artikla_MPC_1 = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("ar_cijena_mpc_1").Value))
            var_cijena_artikla_MPC_2 = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("ar_cijena_mpc_2").Value))
            var_cijena_artikla_MPC_3 = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("ar_cijena_mpc_3").Value))

            var_cijena_artikla_VPC = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("ar_cijena_vpc").Value))
            var_povratna_naknada = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("ar_povratna_naknada").Value))

            ' The price comes from the caller rather than from the PopustType rules, so the
            ' discount is derived backwards from it.
            var_cijena_artikla = newCijena

            If (var_cijena_artikla_MPC_1 <> 0) Then
                ' For example, a first price of 10.00 sold at 8.00 gives a discount of 20.00, and
                ' a price above the first price gives a negative discount.
                var_popust = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(100 - 100 * var_cijena_artikla / var_cijena_artikla_MPC_1, 2)
            Else
                var_popust = 0
            End If

            var_cijena_artikla = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)
            var_popust = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_popust, 2)

            ' Amounts use the unrounded quantity. A first price of 10.00, a price of 8.00 and a
            ' quantity of 3 give 30.00 without discount and 24.00 charged.
            var_iznos_bez_popusta = var_cijena_artikla_MPC_1 * newKolicina
            var_iznos = var_cijena_artikla * newKolicina

            var_iznos_bez_popusta = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            var_iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos, 2)

            ' VAT is extracted from the gross amount after the deposit fee is taken out. For
            ' example, 12.50 with a 0.50 fee at 25% gives 12.00 * 25 / 125 = 2.40. The fee is
            ' subtracted once per unit of the quantity.
            var_pdv_iznos = (var_iznos - var_povratna_naknada * newKolicina) * var_pdv_postotak / (100 + var_pdv_postotak)
            var_pdv_iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            Dim dRow As System.Data.DataRowView

            ' AddNew starts a row in the view that EndEdit below commits. The cells that follow
            ' carry the article's codes, name, unit and VAT data onto the line.
            dRow = v_Current_RACUN.StavkeRacunaDView.AddNew
            dRow("rs_id_pk") = -1
            dRow("rs_racun_id_fk") = -1


            dRow("rs_artikal_id_fk") = article_row.Cells("ar_id_pk").Value

            '' ARTIKAL
            dRow("ar_sifra_barcode") = article_row.Cells("ar_sifra").Value

            dRow("ar_kpd_sifra") = article_row.Cells("ar_kpd_sifra").Value

            dRow("ar_sifra") = article_row.Cells("ar_sifra").Value
            dRow("ar_barcode") = article_row.Cells("ar_barcode").Value
            dRow("ar_naziv") = article_row.Cells("ar_naziv").Value
            dRow("ar_jmj") = article_row.Cells("ar_jmj").Value

            dRow("rs_gpdv_id_fk") = article_row.Cells("ar_pdv_fk").Value
            dRow("gpdv_postotak") = article_row.Cells("gpdv_postotak").Value
            dRow("gpdv_name") = article_row.Cells("gpdv_name").Value
            dRow("gpdv_type") = article_row.Cells("gpdv_type").Value
            dRow("gpdv_text_porezne_obveze") = article_row.Cells("gpdv_text_porezne_obveze").Value

            ' Every money column is rounded to two decimals, while the quantity below keeps three.
            dRow("rs_cijena_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)
            dRow("rs_popust") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_popust, 2)

            dRow("rs_cijena") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)
            dRow("rs_iznos_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            dRow("rs_pdv") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)
            dRow("rs_iznos") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos, 2)

            dRow("rs_pov_naknada") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_povratna_naknada, 2)
            ' The line total fee is the fee times the quantity, matching the VAT base above.
            dRow("rs_tot_pov_naknada") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_povratna_naknada * newKolicina, 2)

            dRow("ar_description") = article_row.Cells("ar_description").Value


            dRow("rs_kolicina") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(newKolicina, 3)

            dRow.EndEdit()

            ' The grid's last row is taken as the line just added. It is selected, activated and
            ' auto-sized so it shows as the current line.
            Me.UltraGrid_Main.Rows(Me.UltraGrid_Main.Rows.Count - 1).Selected = True
            Me.UltraGrid_Main.Rows(Me.UltraGrid_Main.Rows.Count - 1).Activate()
            Me.UltraGrid_Main.Rows(Me.UltraGrid_Main.Rows.Count - 1).PerformAutoSize()

            ' The grid is committed before the totals are recalculated, so the totals include the
            ' new line.
            UltraGrid_Main.UpdateData()

            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()

            '' DISPLAY
            mod_DISPLAY_KUPAC.DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, (var_cijena_artikla).ToString("####,##0.00"), mod_LANGUAGE.str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770022" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region


End Class
