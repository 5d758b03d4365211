' These methods add bill lines to UltraGrid_Main and re-price existing ones, either one row at a
' time or across all rows. Each method loads a line's list price, unit price, quantity, tax rate
' and return fee into the var_ working variables and derives the discount percent, amounts and
' contained tax. It then writes the rounded results back to the line. The var_ variables are not
' locals, so every call overwrites what the previous call left. After a single-row change, edits
' are committed with UpdateData before v_Current_RACUN recomputes totals, so the totals see the
' new cell values.
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms
Imports System.Data

Partial Public Class UserControl_DJELATNIK_PC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds a new bill line from an article row, with a caller-supplied quantity and unit price;
    ''' MPC_1 serves as the undiscounted price. Example: MPC_1 10.00, newCijena 8.50, newKolicina 2
    ''' gives popust 15.00, iznos_bez_popusta 20.00 and iznos 17.00.
    ''' </summary>
    Private Sub UltraGrid_Main_ADD_ARTIKAL_DATAROW_WITH_KOLICINA_CIJENA(ByVal article_row As DataRow, ByVal newKolicina As Double, ByVal newCijena As Double)
        Try

            ' A null tax foreign key means gpdv_postotak is not read at all; a zero rate then
            ' makes the tax amount below zero.
            If (article_row("ar_pdv_fk") Is DBNull.Value) Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("gpdv_postotak"))
            End If

            var_pdv_postotak = mod_public_ROUND_DOUBLE(var_pdv_postotak, 2)
            var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(article_row("ar_naziv"))

            var_cijena_artikla_MPC_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_cijena_mpc_1"))
            var_cijena_artikla_MPC_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_cijena_mpc_2"))
            var_cijena_artikla_MPC_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_cijena_mpc_3"))
            var_cijena_artikla_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_cijena_vpc"))
            var_povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_povratna_naknada"))

            var_cijena_artikla = newCijena
            ' Guards against division by zero, so a zero list price gives a zero discount. A price
            ' above the list price yields a negative discount, e.g. 10.00 and 12.00 give -20.00.
            If (var_cijena_artikla_MPC_1 <> 0) Then
                var_popust = mod_public_ROUND_DOUBLE(100.0 - (100.0 * var_cijena_artikla / var_cijena_artikla_MPC_1), 2)
            Else
                var_popust = 0
            End If

            var_iznos_bez_popusta = var_cijena_artikla_MPC_1 * newKolicina
            var_iznos = var_cijena_artikla * newKolicina

            var_iznos_bez_popusta = mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            var_iznos = mod_public_ROUND_DOUBLE(var_iznos, 2)

            ' The total return fee is kept unrounded here and is rounded only when it is written
            ' at rs_tot_pov_naknada.
            var_povratna_naknada_tot = var_povratna_naknada * newKolicina

            ' Tax is extracted from a tax-inclusive amount after removing the return fee. Example:
            ' iznos 17.00, fee 0 and rate 25 give 17 * 25 / 125 = 3.40.
            var_pdv_iznos = (var_iznos - var_povratna_naknada_tot) * var_pdv_postotak / (100 + var_pdv_postotak)
            var_pdv_iznos = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            With v_Current_RACUN.StavkeRacunaDView

                ' AddNew opens a new DataRowView in edit mode, and the EndEdit call below commits
                ' it to the bill's line view. The row and bill keys are set to -1 here rather than
                ' to existing ids.
                Dim newRow As DataRowView = .AddNew()

                newRow("rs_id_pk") = -1
                newRow("rs_racun_id_fk") = -1
                newRow("rs_artikal_id_fk") = article_row("ar_id_pk")

                ' ar_sifra_barcode receives the article code, not the barcode column.
                newRow("ar_sifra_barcode") = article_row("ar_sifra")
                newRow("ar_sifra") = article_row("ar_sifra")
                newRow("ar_kpd_sifra") = article_row("ar_kpd_sifra")
                newRow("ar_barcode") = article_row("ar_barcode")

                newRow("ar_naziv") = article_row("ar_naziv")
                newRow("ar_jmj") = article_row("ar_jmj")

                newRow("rs_gpdv_id_fk") = article_row("ar_pdv_fk")
                newRow("gpdv_postotak") = article_row("gpdv_postotak")
                newRow("gpdv_name") = article_row("gpdv_name")
                newRow("gpdv_type") = article_row("gpdv_type")
                newRow("gpdv_text_porezne_obveze") = article_row("gpdv_text_porezne_obveze")

                newRow("rs_cijena_bez_popusta") = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)
                newRow("rs_popust") = mod_public_ROUND_DOUBLE(var_popust, 2)
                newRow("rs_cijena") = mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)

                newRow("rs_iznos_bez_popusta") = mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
                newRow("rs_pdv") = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)
                newRow("rs_iznos") = mod_public_ROUND_DOUBLE(var_iznos, 2)

                newRow("rs_pov_naknada") = mod_public_ROUND_DOUBLE(var_povratna_naknada, 2)
                newRow("rs_tot_pov_naknada") = mod_public_ROUND_DOUBLE(var_povratna_naknada_tot, 2)

                newRow("rs_description") = article_row("ar_description")
                newRow("rs_kolicina") = mod_public_ROUND_DOUBLE(newKolicina, 3)

                newRow.EndEdit()

                ' Relies on the committed row appearing as the last grid row, which is then
                ' auto-sized, selected and made active.
                Me.UltraGrid_Main.Rows(Me.UltraGrid_Main.Rows.Count - 1).PerformAutoSize()
                Me.UltraGrid_Main.Rows(Me.UltraGrid_Main.Rows.Count - 1).Selected = True
                Me.UltraGrid_Main.Rows(Me.UltraGrid_Main.Rows.Count - 1).Activate()

                Me.UltraGrid_Main.UpdateData()

                ' Totals are recomputed only after UpdateData has pushed the grid edits, so the
                ' new line is included.
                v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()

                ReDisplay_TotalValues()

                ' Sends the article name, unit price, str_PT_UK and the bill total to the customer
                ' display. The format "####,##0.00" gives two decimals with group separators, e.g.
                ' 1234.5 shows as 1,234.50 under a comma-grouping culture.
                DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

            End With

        Catch ex As Exception
            ' A failure after EndEdit leaves the row already added; the exception is only logged
            ' with a fixed code and not rethrown.
            mod_log_ErrorFileWrite("2501119760025" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies a discount percent to one grid line, deriving the unit price from the stored list
    ''' price as list * (100 - DisPer) / 100. Example: 10.00 at 15 percent gives 8.50, and quantity
    ''' 2 gives 17.00 against 20.00 undiscounted. This method does not commit or recompute totals,
    ''' so callers must do that.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_POPUST_POSTOTAK_ARTIKAL(ByVal CurrentBillRow As UltraGridRow, ByVal DisPer As Double)

        Try

            If (CurrentBillRow.Cells.Item("rs_gpdv_id_fk").Value Is DBNull.Value) Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("gpdv_postotak").Value)
            End If

            var_cijena_artikla_MPC_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("rs_cijena_bez_popusta").Value)
            var_cijena_artikla = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * (100.0 - DisPer) / 100.0, 2)

            ' The total return fee is taken as stored on the line, not recomputed from quantity.
            var_povratna_naknada_tot = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("rs_tot_pov_naknada").Value)
            var_kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("rs_kolicina").Value)
            var_kolicina = mod_public_ROUND_DOUBLE(var_kolicina, 3)

            var_iznos_bez_popusta = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * var_kolicina, 2)
            var_iznos = mod_public_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)

            var_pdv_iznos = (var_iznos - var_povratna_naknada_tot) * var_pdv_postotak / (100 + var_pdv_postotak)
            var_pdv_iznos = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            CurrentBillRow.Cells.Item("rs_cijena_bez_popusta").Value = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)
            CurrentBillRow.Cells.Item("rs_cijena").Value = mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)
            ' rs_popust is written only when it differs from DisPer. The comparison uses the
            ' unrounded DisPer, so a value such as 12.345, stored as 12.35, differs on every call
            ' and is written again each time.
            If Not (mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("rs_popust").Value) = DisPer) Then
                CurrentBillRow.Cells.Item("rs_popust").Value = mod_public_ROUND_DOUBLE(DisPer, 2)
            End If
            CurrentBillRow.Cells.Item("rs_iznos_bez_popusta").Value = mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            CurrentBillRow.Cells.Item("rs_iznos").Value = mod_public_ROUND_DOUBLE(var_iznos, 2)
            CurrentBillRow.Cells.Item("rs_pdv").Value = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760026" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Applies one discount percent to every real line, then commits the edits, recomputes totals
    ''' and refreshes the display once after the loop instead of once per row.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_POPUST_POSTOTAK_ALL(ByVal DisPer As Double)
        Try

            Dim iRow As Integer

            For iRow = 0 To Me.UltraGrid_Main.Rows.Count - 1

                ' The grid's add-row holds no bill line and is skipped.
                If Not (Me.UltraGrid_Main.Rows(iRow).IsAddRow) Then

                    UltraGrid_Main_SET_POPUST_POSTOTAK_ARTIKAL(Me.UltraGrid_Main.Rows(iRow), DisPer)

                End If

            Next

            Me.UltraGrid_Main.UpdateData()
            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()
            UltraGrid_Main_NEW_ROW_CELL()

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760027" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Switches a line to another tax group. Price, quantity and amount stay as they are; only the
    ''' tax amount and the copied tax-group columns change. Example: price 8.50, quantity 2 and new
    ''' rate 13 give 17.00 * 13 / 113 = 1.9557, which rounds to 1.96.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_POREZNA_GRUPA_ARTIKAL(ByVal CurrentBillRow As UltraGridRow, ByVal PDVGrupa_Obj As cls_osn_GRUPA_PDV_Item)

        Try

            ' The rate comes from the supplied group object, so no null-key check applies here,
            ' unlike the other methods.
            var_pdv_postotak = PDVGrupa_Obj.Postotak

            var_cijena_artikla = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("rs_cijena").Value)
            var_povratna_naknada_tot = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("rs_tot_pov_naknada").Value)
            var_kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("rs_kolicina").Value)
            var_kolicina = mod_public_ROUND_DOUBLE(var_kolicina, 3)
            var_iznos = mod_public_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)

            var_pdv_iznos = (var_iznos - var_povratna_naknada_tot) * var_pdv_postotak / (100 + var_pdv_postotak)
            var_pdv_iznos = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            CurrentBillRow.Cells.Item("rs_gpdv_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(PDVGrupa_Obj.ID)
            CurrentBillRow.Cells.Item("gpdv_postotak").Value = PDVGrupa_Obj.Postotak
            CurrentBillRow.Cells.Item("gpdv_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(PDVGrupa_Obj.Naziv)
            CurrentBillRow.Cells.Item("gpdv_type").Value = mod_convert_data_APP_To_DB_Get_INTEGER(PDVGrupa_Obj.Tip_Poreza_Int)
            CurrentBillRow.Cells.Item("gpdv_text_porezne_obveze").Value = mod_convert_data_APP_To_DB_Get_TEXT(PDVGrupa_Obj.Tekst_Porezne_Obveze)
            CurrentBillRow.Cells.Item("rs_pdv").Value = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760026" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the discount-all loop: every non-add row gets the new tax group, then there
    ''' is a single commit, a totals recomputation and a refresh.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_POREZNA_GRUPA_ALL(ByVal PDVGrupa_Obj As cls_osn_GRUPA_PDV_Item)
        Try

            Dim iRow As Integer

            For iRow = 0 To Me.UltraGrid_Main.Rows.Count - 1

                If Not (Me.UltraGrid_Main.Rows(iRow).IsAddRow) Then
                    UltraGrid_Main_SET_POREZNA_GRUPA_ARTIKAL(Me.UltraGrid_Main.Rows(iRow), PDVGrupa_Obj)
                End If
            Next

            Me.UltraGrid_Main.UpdateData()
            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()
            UltraGrid_Main_NEW_ROW_CELL()

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760027" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets a discounted unit price on a line while keeping its stored list price, and derives the
    ''' discount percent from the two. Example: list 10.00 and NewPrice 7.50 give 25.00 percent.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_ARTIKAL_CIJENA_SA_POPUSTOM(ByVal CurrentBillRow As UltraGridRow, ByVal NewPrice As Double)

        Try

            var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(CurrentBillRow.Cells.Item("ar_naziv").Value)

            If (CurrentBillRow.Cells.Item("rs_gpdv_id_fk").Value Is DBNull.Value) Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("gpdv_postotak").Value)
            End If

            ' CDbl is used here instead of the converter helper, so a DBNull list price raises an
            ' exception and ends in the catch block with nothing written.
            var_cijena_artikla_MPC_1 = CDbl(CurrentBillRow.Cells.Item("rs_cijena_bez_popusta").Value)

            var_cijena_artikla = NewPrice
            If (var_cijena_artikla_MPC_1 <> 0) Then
                var_popust = 100.0 - (100.0 * NewPrice / var_cijena_artikla_MPC_1)
            Else
                var_popust = 0
            End If

            ' Quantity is used unrounded here, whereas the discount and tax-group methods round it
            ' to three decimals first.
            var_kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("rs_kolicina").Value)

            var_povratna_naknada_tot = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("rs_tot_pov_naknada").Value)

            var_iznos_bez_popusta = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * var_kolicina, 2)
            var_iznos = mod_public_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)

            var_pdv_iznos = (var_iznos - var_povratna_naknada_tot) * var_pdv_postotak / (100 + var_pdv_postotak)
            var_pdv_iznos = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            CurrentBillRow.Cells.Item("rs_cijena").Value = mod_public_ROUND_DOUBLE(NewPrice, 2)
            CurrentBillRow.Cells.Item("rs_iznos_bez_popusta").Value = mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            CurrentBillRow.Cells.Item("rs_iznos").Value = mod_public_ROUND_DOUBLE(var_iznos, 2)
            ' Only the rounded discount is stored, so recomputing price from it may differ from
            ' NewPrice by a cent.
            CurrentBillRow.Cells.Item("rs_popust").Value = mod_public_ROUND_DOUBLE(var_popust, 2)
            CurrentBillRow.Cells.Item("rs_pdv").Value = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            Me.UltraGrid_Main.UpdateData()
            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()

            DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760028" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the line's list price itself. Both the list and unit price become NewPrice, so the
    ''' discount computed below is always 0. Example: NewPrice 12.00, quantity 3 and rate 25 give
    ''' both amounts 36.00 and tax 7.20.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_ARTIKAL_CIJENA_GLAVNA(ByVal CurrentBillRow As UltraGridRow, ByVal NewPrice As Double)

        Try

            var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(CurrentBillRow.Cells.Item("ar_naziv").Value)

            If (CurrentBillRow.Cells.Item("rs_gpdv_id_fk").Value Is DBNull.Value) Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("gpdv_postotak").Value)
            End If

            var_cijena_artikla_MPC_1 = NewPrice
            var_cijena_artikla = NewPrice

            ' Both operands are equal here, so this yields 100 - 100 = 0 for any non-zero price; a
            ' zero price takes the else branch and also gives 0.
            If (var_cijena_artikla_MPC_1 <> 0) Then
                var_popust = 100.0 - (100.0 * NewPrice / var_cijena_artikla_MPC_1)
            Else
                var_popust = 0
            End If

            var_kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("rs_kolicina").Value)

            var_povratna_naknada_tot = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells.Item("rs_tot_pov_naknada").Value)
            var_iznos_bez_popusta = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * var_kolicina, 2)
            var_iznos = mod_public_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)

            var_pdv_iznos = (var_iznos - var_povratna_naknada_tot) * var_pdv_postotak / (100 + var_pdv_postotak)
            var_pdv_iznos = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            CurrentBillRow.Cells.Item("rs_cijena_bez_popusta").Value = mod_public_ROUND_DOUBLE(NewPrice, 2)
            CurrentBillRow.Cells.Item("rs_cijena").Value = mod_public_ROUND_DOUBLE(NewPrice, 2)
            CurrentBillRow.Cells.Item("rs_iznos_bez_popusta").Value = mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            CurrentBillRow.Cells.Item("rs_iznos").Value = mod_public_ROUND_DOUBLE(var_iznos, 2)
            CurrentBillRow.Cells.Item("rs_popust").Value = mod_public_ROUND_DOUBLE(var_popust, 2)
            CurrentBillRow.Cells.Item("rs_pdv").Value = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            ' Commit, recompute totals, refresh totals and customer display, in the same order as
            ' the other single-row methods.
            Me.UltraGrid_Main.UpdateData()
            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()

            DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760029" & vbNewLine & ex.ToString)
        End Try

    End Sub

End Class
