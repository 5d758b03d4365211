' Prices, re-checks and deletes bill lines held in the main grid, and moves keyboard focus back to
' the grid's new-row template. An article chosen in the article dialog or looked up by code has
' its price picked from the configured discount type. Its line amounts and VAT are written into
' the grid row. When a quantity is edited, the line is re-checked and recomputed. After rows
' change, the code calls Recalculate_TOTALS_BY_ARTIKLI and then ReDisplay_TotalValues, usually
' after UpdateData has committed the grid. Prices and amounts pass between steps through
' class-level var_ variables rather than locals, so each call overwrites what the previous one
' left there.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class UserControl_DJELATNIK_PC
    Inherits System.Windows.Forms.UserControl

#Region "Variable Declaration"

#End Region

#Region "UltraGrid_Main EVENTS"

#Region "RECALCULATE"

    ''' <summary>
    ''' Validates the edited quantity of one line, then recomputes that line's fee total,
    ''' undiscounted amount, amount and VAT. Each correction on the first three checks exits right
    ''' after writing the cell, so that call recomputes nothing. Integer mode rounds to a whole
    ''' number, for example 2.6 becomes 3. Decimal mode keeps three decimals, for example 1.23456
    ''' becomes 1.235. A result of zero becomes 1 in either mode.
    ''' </summary>
    Private Sub UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(ByRef CurrentBillRow As UltraGridRow)
        Try
            ' Text or an empty value cannot be priced, so the quantity is reset to 1.
            If IsNumeric(CurrentBillRow.Cells("rs_kolicina").Value) = False Then
                CurrentBillRow.Cells("rs_kolicina").Value = 1
                Exit Sub
            End If
            ' Negative quantities are accepted only when the configuration allows them. The upper
            ' limit applies only to non-negative values.
            If CurrentBillRow.Cells("rs_kolicina").Value < 0 Then
                If varConfig_RAD_RACUNI.varConfig_NEGATIVNA_KOLICINA_ARTIKLA = False Then
                    CurrentBillRow.Cells("rs_kolicina").Value = 1
                    Exit Sub
                End If
            Else
                ' The quantity is kept strictly below the configured maximum. With a maximum of
                ' 1000, an entry of 5000 is stored as 999.
                If CurrentBillRow.Cells("rs_kolicina").Value > varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1 Then
                    CurrentBillRow.Cells("rs_kolicina").Value = varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1
                    Exit Sub
                End If
            End If
            If varConfig_RAD_RACUNI.varConfig_DECIMALNA_KOLICINA_ARTIKLA = True Then
                Dim var_qty_with_decimals As Double
                var_qty_with_decimals = CurrentBillRow.Cells("rs_kolicina").Value
                var_qty_with_decimals = mod_public_ROUND_DOUBLE(var_qty_with_decimals, 3)
                If var_qty_with_decimals = 0.0 Then
                    CurrentBillRow.Cells("rs_kolicina").Value = 1
                Else
                    ' The cell is written only when rounding actually changed the value, so an
                    ' unchanged quantity is not assigned again.
                    If Not (CurrentBillRow.Cells("rs_kolicina").Value = var_qty_with_decimals) Then
                        CurrentBillRow.Cells("rs_kolicina").Value = var_qty_with_decimals
                    End If
                End If
            Else
                Dim var_qty_int As Integer
                var_qty_int = CurrentBillRow.Cells("rs_kolicina").Value
                If var_qty_int = 0 Then
                    CurrentBillRow.Cells("rs_kolicina").Value = 1
                Else
                    If Not (CurrentBillRow.Cells("rs_kolicina").Value = var_qty_int) Then
                        CurrentBillRow.Cells("rs_kolicina").Value = var_qty_int
                    End If
                End If
            End If

            ' A line without a VAT group is taxed at 0%, and the stored percentage is ignored.
            If CurrentBillRow.Cells("rs_gpdv_id_fk").Value Is System.DBNull.Value Then
                var_pdv_postotak = 0.0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("gpdv_postotak").Value)
            End If

            ' The undiscounted unit price and the actual unit price were stored on the row when it
            ' was filled. Only the quantity changes them here.
            var_cijena_artikla_MPC_1 = CurrentBillRow.Cells("rs_cijena_bez_popusta").Value
            var_cijena_artikla = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("rs_cijena").Value)

            var_kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("rs_kolicina").Value)

            var_povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("rs_pov_naknada").Value)
            var_povratna_naknada_tot = mod_public_ROUND_DOUBLE(var_povratna_naknada * var_kolicina, 2)

            var_iznos_bez_popusta = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * var_kolicina, 2)
            var_iznos = mod_public_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)
            ' Prices include VAT, so the tax is extracted from the gross amount after the return
            ' fee is removed. Example: price 12.50, quantity 2, fee 0.10 and 25% VAT give an
            ' amount of 25.00, a fee total of 0.20, and VAT of 24.80*25/125 = 4.96.
            var_pdv_iznos = mod_public_ROUND_DOUBLE(((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak) / (100.0 + var_pdv_postotak), 2)

            CurrentBillRow.Cells("rs_tot_pov_naknada").Value = mod_public_ROUND_DOUBLE(var_povratna_naknada_tot, 2)
            CurrentBillRow.Cells("rs_iznos_bez_popusta").Value = mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            CurrentBillRow.Cells("rs_iznos").Value = mod_public_ROUND_DOUBLE(var_iznos, 2)
            CurrentBillRow.Cells("rs_pdv").Value = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            ' Commits the grid to its data source before the bill totals are recomputed and shown.
            UltraGrid_Main.UpdateData()

            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()

            var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(CurrentBillRow.Cells("ar_naziv").Value)

            ' Sends the article name, the unit price, a label and the new bill total to the
            ' customer display.
            DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, _
                                                  var_cijena_artikla.ToString("####,##0.00"), _
                                                  str_PT_UK, _
                                                  v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760030" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a found article into a new bill line with quantity in_kolicina. It picks the selling
    ''' price and discount percent from the configured discount type, computes the line amounts the
    ''' same way as the quantity recalculation, and copies article and VAT data into the row. The
    ''' quantity is not range-checked here.
    ''' </summary>
    Private Sub UltraGrid_Main_FILL_UNESENA_SIFRA(ByRef CurrentBillRow As UltraGridRow, ByVal ArticleRow As DataRow, ByVal in_kolicina As Double)
        Try
            'STAVKA_RACUNA: Sliv podataka iz Artikla u Stavku Racuna
            If ArticleRow.Item("ar_pdv_fk") Is DBNull.Value Then
                var_pdv_postotak = 0.0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(ArticleRow.Item("gpdv_postotak"))
            End If

            var_cijena_artikla_MPC_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(ArticleRow.Item("ar_cijena_mpc_1"))
            var_cijena_artikla_MPC_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(ArticleRow.Item("ar_cijena_mpc_2"))
            var_cijena_artikla_MPC_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(ArticleRow.Item("ar_cijena_mpc_3"))
            var_cijena_artikla_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ArticleRow.Item("ar_cijena_vpc"))

            var_povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(ArticleRow.Item("ar_povratna_naknada"))
            var_povratna_naknada_tot = mod_public_ROUND_DOUBLE(var_povratna_naknada * in_kolicina, 2)

            'PROVJERA SVIH CIJENA I RACUNANJE POPUSTA
            If var_cijena_artikla_MPC_2 = 0.0 Then
                var_cijena_artikla_MPC_2 = var_cijena_artikla_MPC_1
            End If
            If var_cijena_artikla_MPC_3 = 0.0 Then
                var_cijena_artikla_MPC_3 = var_cijena_artikla_MPC_1
            End If

            Select Case varConfig_DISCOUNT.PopustType
                Case PopustTypeEnum.Podesavanja_MPC_2
                    var_cijena_artikla = var_cijena_artikla_MPC_2
                    If Not (var_cijena_artikla_MPC_1 = 0.0) Then
                        ' The discount is derived from how far the level price sits below the base
                        ' price. Example: a base of 10.00 and a level price of 8.00 give 100 - 80
                        ' = 20%. A zero base price would divide by zero, so the discount is forced
                        ' to 0.
                        var_popust = mod_public_ROUND_DOUBLE(100.0 - ((100.0 * var_cijena_artikla_MPC_2) / var_cijena_artikla_MPC_1), 2)
                    Else
                        var_popust = 0.0
                    End If
                Case PopustTypeEnum.Podesavanja_MPC_3
                    var_cijena_artikla = var_cijena_artikla_MPC_3
                    If Not (var_cijena_artikla_MPC_1 = 0.0) Then
                        var_popust = mod_public_ROUND_DOUBLE(100.0 - ((100.0 * var_cijena_artikla_MPC_3) / var_cijena_artikla_MPC_1), 2)
                    Else
                        var_popust = 0.0
                    End If
                Case PopustTypeEnum.Podesavanja_POSTOTAK
                    ' The percentage discount is applied to the base price. Example: 10.00 at 15%
                    ' gives 8.50, and the stored discount is 15.
                    var_cijena_artikla = var_cijena_artikla_MPC_1 * (100.0 - varConfig_DISCOUNT.PopustPostotak) / 100.0
                    var_popust = varConfig_DISCOUNT.PopustPostotak
                Case Else
                    var_cijena_artikla = var_cijena_artikla_MPC_1
                    var_popust = 0
            End Select
            ' A zero resulting price, for example from a 100% discount or an empty base price,
            ' falls back to the base price with no discount.
            If var_cijena_artikla = 0.0 Then
                var_cijena_artikla = var_cijena_artikla_MPC_1
                var_popust = 0.0
            End If
            var_cijena_artikla = mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)
            'PROMJENILI CIJENU ARTIKLA
            var_iznos_bez_popusta = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * in_kolicina, 2)
            var_iznos = mod_public_ROUND_DOUBLE(var_cijena_artikla * in_kolicina, 2)

            'PDV = (Iznos - PovratnaNaknada) * PostotakPDV / (100 + PostotakPDV)
            var_pdv_iznos = ((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak) / (100.0 + var_pdv_postotak)
            var_pdv_iznos = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            ' Both keys are set to -1 instead of real identifiers, which marks the line as not yet
            ' tied to a stored record.
            CurrentBillRow.Cells("rs_id_pk").Value = -1
            CurrentBillRow.Cells("rs_racun_id_fk").Value = -1
            CurrentBillRow.Cells("rs_artikal_id_fk").Value = ArticleRow.Item("ar_id_pk")
            CurrentBillRow.Cells("ar_sifra").Value = ArticleRow.Item("ar_sifra")
            CurrentBillRow.Cells("ar_kpd_sifra").Value = ArticleRow.Item("ar_kpd_sifra")
            CurrentBillRow.Cells("ar_barcode").Value = ArticleRow.Item("ar_barcode")
            CurrentBillRow.Cells("ar_naziv").Value = ArticleRow.Item("ar_naziv")
            CurrentBillRow.Cells("ar_jmj").Value = ArticleRow.Item("ar_jmj")
            ' The VAT group key and its percentage, name, type and text are copied together. The
            ' quantity recalculation later tests this key for DBNull and reads the percentage from
            ' the same row.
            CurrentBillRow.Cells("rs_gpdv_id_fk").Value = ArticleRow.Item("ar_pdv_fk")
            CurrentBillRow.Cells("gpdv_postotak").Value = ArticleRow.Item("gpdv_postotak")
            CurrentBillRow.Cells("gpdv_name").Value = ArticleRow.Item("gpdv_name")
            CurrentBillRow.Cells("gpdv_type").Value = ArticleRow.Item("gpdv_type")
            CurrentBillRow.Cells("gpdv_text_porezne_obveze").Value = ArticleRow.Item("gpdv_text_porezne_obveze")
            CurrentBillRow.Cells("rs_cijena_bez_popusta").Value = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)
            CurrentBillRow.Cells("rs_popust").Value = mod_public_ROUND_DOUBLE(var_popust, 2)
            CurrentBillRow.Cells("rs_cijena").Value = mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)
            CurrentBillRow.Cells("rs_iznos_bez_popusta").Value = mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            CurrentBillRow.Cells("rs_pdv").Value = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)
            CurrentBillRow.Cells("rs_iznos").Value = mod_public_ROUND_DOUBLE(var_iznos, 2)
            CurrentBillRow.Cells("rs_pov_naknada").Value = mod_public_ROUND_DOUBLE(var_povratna_naknada, 2)
            CurrentBillRow.Cells("rs_tot_pov_naknada").Value = mod_public_ROUND_DOUBLE(var_povratna_naknada_tot, 2)
            CurrentBillRow.Cells("rs_description").Value = ArticleRow.Item("ar_description")
            ' The quantity is kept to three decimals, the same precision used by the
            ' decimal-quantity check.
            CurrentBillRow.Cells("rs_kolicina").Value = mod_public_ROUND_DOUBLE(in_kolicina, 3)
            ' Resizes the row to fit its content, which can matter for a long name or description.
            CurrentBillRow.PerformAutoSize()
            UltraGrid_Main.UpdateData()
            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760031" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region

#Region "Exit Edit, UPDATE, Sort"

    ''' <summary>
    ''' Focuses the grid and puts the cursor in the template add row. A setting of 1 selects the
    ''' name column. A setting of 0 or any other value selects the code/barcode column.
    ''' </summary>
    Public Sub UltraGrid_Main_NEW_ROW_CELL()
        Try
            UltraGrid_Main.Select()
            UltraGrid_Main.Focus()
            If varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_SEL_NEW_ROW_CELL = 0 Then
                UltraGrid_Main.ActiveCell = UltraGrid_Main.Rows.TemplateAddRow.Cells("ar_sifra_barcode")
            ElseIf varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_SEL_NEW_ROW_CELL = 1 Then
                UltraGrid_Main.ActiveCell = UltraGrid_Main.Rows.TemplateAddRow.Cells("ar_naziv")
            Else
                UltraGrid_Main.ActiveCell = UltraGrid_Main.Rows.TemplateAddRow.Cells("ar_sifra_barcode")
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760032" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Closes any open cell editor and commits it, so a half-typed value is not left in the grid.
    ''' Moving focus to the label and then processing pending window messages lets the grid finish
    ''' its edit events before the totals are recomputed.
    ''' </summary>
    Private Sub UltraGrid_Main_EXIT_EDIT_AND_UPDATE()
        Try
            UltraGrid_Main.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
            UltraGrid_Main.UpdateData()
            lbl_ObjektType.Select()
            lbl_ObjektType.Focus()
            Application.DoEvents()
            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760033" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "START OPTIONS"

    ''' <summary>
    ''' Opens the article dialog, passing in the key that was pressed. If an article is picked, it
    ''' is added as a line with quantity 1. Cancelling or closing the dialog without a selection
    ''' returns the cursor to the new-row cell.
    ''' </summary>
    Public Sub StartOption_UNOS_ARTIKLA(ByVal in_char As Char)
        Try
            '-----SAVE CURRENT DATA FROM GRID------------------------------
            UltraGrid_Main_EXIT_EDIT_AND_UPDATE()

            memFrm_Artikli.SetPressedChar(in_char)
            memFrm_Artikli.ShowDialog()

            If memFrm_Artikli.DialogResult = Windows.Forms.DialogResult.OK Then
                If memFrm_Artikli.sel_row IsNot Nothing Then
                    var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(memFrm_Artikli.sel_row.Cells("ar_naziv").Value)

                    var_cijena_artikla_MPC_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(memFrm_Artikli.sel_row.Cells("ar_cijena_mpc_1").Value)
                    var_cijena_artikla_MPC_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(memFrm_Artikli.sel_row.Cells("ar_cijena_mpc_2").Value)
                    var_cijena_artikla_MPC_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(memFrm_Artikli.sel_row.Cells("ar_cijena_mpc_3").Value)

                    ' Empty price levels fall back to the base price, as in the fill step. Unlike
                    ' that step, no discount percent is computed and there is no fallback for a
                    ' zero price.
                    If var_cijena_artikla_MPC_2 = 0.0 Then
                        var_cijena_artikla_MPC_2 = var_cijena_artikla_MPC_1
                    End If
                    If var_cijena_artikla_MPC_3 = 0.0 Then
                        var_cijena_artikla_MPC_3 = var_cijena_artikla_MPC_1
                    End If

                    Select Case varConfig_DISCOUNT.PopustType
                        Case PopustTypeEnum.Podesavanja_MPC_2
                            var_cijena_artikla = var_cijena_artikla_MPC_2
                        Case PopustTypeEnum.Podesavanja_MPC_3
                            var_cijena_artikla = var_cijena_artikla_MPC_3
                        Case PopustTypeEnum.Podesavanja_POSTOTAK
                            ' Example: a base of 20.00 with a 10% setting gives 18.00. The price
                            ' is not rounded here, and the same unrounded value is sent to the
                            ' customer display.
                            var_cijena_artikla = var_cijena_artikla_MPC_1 * (100.0 - varConfig_DISCOUNT.PopustPostotak) / 100.0
                        Case Else
                            var_cijena_artikla = var_cijena_artikla_MPC_1
                    End Select
                    UltraGrid_Main_ADD_ARTIKAL_ULTRAGRIDROW_WITH_KOLICINA_CIJENA(memFrm_Artikli.sel_row, 1.0, var_cijena_artikla)

                    ' A setting of 0 puts the cursor on the new line's quantity cell for editing.
                    ' Any other value goes straight back to the new-row cell for the next article.
                    If varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_ADD_ARTICLE_LIST = 0 Then
                        UltraGrid_Main.ActiveCell = UltraGrid_Main.ActiveRow.Cells("rs_kolicina")
                    Else
                        UltraGrid_Main_NEW_ROW_CELL()
                    End If

                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues()

                    DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, _
                                                          var_cijena_artikla.ToString("####,##0.00"), _
                                                          str_PT_UK, _
                                                          v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))
                Else
                    UltraGrid_Main_NEW_ROW_CELL()
                End If
            Else
                UltraGrid_Main_NEW_ROW_CELL()
            End If
            UltraGrid_Main.Select()
            UltraGrid_Main.Focus()
        Catch ex As Exception
            ' Any failure is shown to the user and logged, and the cursor returns to the new-row
            ' cell so entry can continue.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            UltraGrid_Main_NEW_ROW_CELL()
            mod_log_ErrorFileWrite("2501119760034" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the active line without an Infragistics confirmation prompt. It then selects the row
    ''' at the same position and keeps the cursor in the column it was in before. Nothing happens
    ''' when the active row is the template add row. When no row is active, a timed message is shown
    ''' instead.
    ''' </summary>
    Public Sub StartOption_BRISI_STAVKU()
        Try
            ' The column key is saved before the delete because the active cell no longer exists
            ' afterwards.
            Dim curr_col_key As String = ""
            Dim CurrentRow As UltraGridRow = UltraGrid_Main.ActiveRow
            Dim CurrentCell As UltraGridCell = UltraGrid_Main.ActiveCell
            If CurrentCell IsNot Nothing Then
                curr_col_key = CurrentCell.Column.Key
            End If
            If CurrentRow IsNot Nothing Then
                If Not CurrentRow.IsAddRow Then
                    Dim current_index As Integer
                    ' The index is taken before the delete so the selection can move to the row at
                    ' that position, keeping the cursor near where the user was.
                    current_index = UltraGrid_Main.ActiveRow.Index
                    CurrentRow.Delete(False)
                    mod_ultra_grid_SelectRow(UltraGrid_Main, current_index)

                    ' If nothing is active after the delete, for example because the grid is now
                    ' empty, the cursor goes to the new-row cell.
                    If UltraGrid_Main.ActiveRow IsNot Nothing Then
                        If curr_col_key <> "" Then UltraGrid_Main.ActiveCell = UltraGrid_Main.ActiveRow.Cells(curr_col_key)
                    Else
                        UltraGrid_Main_NEW_ROW_CELL()
                    End If

                    UltraGrid_Main.UpdateData()
                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues()
                    ' The first display line is cleared because no single article applies, and
                    ' only the label and the bill total are shown.
                    DisplayKupacObj.DISPLAY_TEXT_UPDOWN2("", str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))
                End If
            Else
                Dim frm As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                UltraGrid_Main_NEW_ROW_CELL()
            End If

        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            UltraGrid_Main_NEW_ROW_CELL()
            mod_log_ErrorFileWrite("2501119760035" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the whole bill only after a confirmation dialog, and only if there are lines. Every
    ''' branch ends with the cursor in the new-row cell.
    ''' </summary>
    Public Sub StartOption_BRISI_SVE_STAVKE()
        Try
            UltraGrid_Main_EXIT_EDIT_AND_UPDATE()
            ' Edits are committed first, so this count reflects what the grid actually holds.
            If v_Current_RACUN.StavkeRacunaDView.Count <> 0 Then
                Dim frm As New frm_Pub_MESSAGEBOX(str_UC_Djelatnik_MsgBox_ClearCurrentBill, Enum_MessageBox.MSG_QUESTION)
                frm.ShowDialog()
                ' Repaints the control and processes pending messages so the area under the closed
                ' dialog is redrawn before the deletes run.
                Refresh()
                Application.DoEvents()
                If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' Repeatedly deletes the first item until none remain. Because the count
                    ' shrinks on every delete, index 0 always refers to a remaining row.
                    Do While v_Current_RACUN.StavkeRacunaDView.Count <> 0
                        v_Current_RACUN.StavkeRacunaDView.Delete(0)
                    Loop

                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues()
                    DisplayKupacObj.DISPLAY_TEXT_UPDOWN2("", str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))
                End If
                ' The question dialog is disposed whether or not the user confirmed.
                frm.Dispose()
            Else
                ' An empty bill gets a timed notice instead of the question.
                Dim frm As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
            End If
            UltraGrid_Main_NEW_ROW_CELL()
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            UltraGrid_Main_NEW_ROW_CELL()
            mod_log_ErrorFileWrite("2501119760036" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#End Region

End Class
