' Builds and reprices bill line items in the touch screen's main grid. Adding an article copies
' catalogue fields into a new row of the current bill's item view, while the other methods rewrite
' price, discount or tax group on rows already in the grid. Every method stages its working values
' in class-level var_ fields: rate, base price, price, quantity, line amounts, and the VAT
' contained in the gross amount. It then writes rounded values to the row. Whole-row changes end
' with UpdateData, a totals recalculation and a display refresh, in that order. The per-row
' discount and tax-group methods leave those steps to their ALL loops.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl

#Region "GlavniGrid"

    ''' <summary>
    ''' Adds one article at a caller-chosen price and quantity, and derives the discount from that
    ''' price against the article's MPC_1 price. Example: MPC_1 10.00, newCijena 8.00, newKolicina 3
    ''' gives discount 100 - 800/10 = 20.00, undiscounted amount 30.00 and amount 24.00.
    ''' </summary>
    Private Sub UltraGrid_Main_ADD_ARTIKAL_DATAROW_WITH_KOLICINA_CIJENA(ByVal article_row As DataRow, ByVal newKolicina As Double, ByVal newCijena As Double)
        Try

            ' Only an article with a tax group key takes the joined gpdv_postotak. Without one,
            ' the rate is 0 and the VAT below comes out as 0.
            If (article_row("ar_pdv_fk") Is System.DBNull.Value) Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("gpdv_postotak"))
            End If
            var_pdv_postotak = mod_PUBLIC_ROUND_DOUBLE(var_pdv_postotak, 2)
            var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(article_row("ar_naziv"))

            ' Of the prices loaded here, only MPC_1 is used below, as the undiscounted reference
            ' price for the discount and the undiscounted amount.
            var_cijena_artikla_MPC_1 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_cijena_mpc_1")))
            var_cijena_artikla_MPC_2 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_cijena_mpc_2")))
            var_cijena_artikla_MPC_3 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_cijena_mpc_3")))
            var_cijena_artikla_VPC = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_cijena_vpc")))
            var_povratna_naknada = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(article_row("ar_povratna_naknada")))

            var_cijena_artikla = newCijena
            ' A zero MPC_1 would divide by zero, so the discount is forced to 0 instead.
            If (var_cijena_artikla_MPC_1 <> 0) Then
                var_popust = mod_PUBLIC_ROUND_DOUBLE((100.0# - ((100.0# * (var_cijena_artikla)) / (var_cijena_artikla_MPC_1))), 2)
            Else
                var_popust = 0
            End If

            ' Both amounts are formed from unrounded inputs and rounded to two decimals only
            ' afterwards.
            var_iznos_bez_popusta = (var_cijena_artikla_MPC_1 * newKolicina)
            var_iznos = (var_cijena_artikla * newKolicina)
            var_iznos_bez_popusta = mod_PUBLIC_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            var_iznos = mod_PUBLIC_ROUND_DOUBLE(var_iznos, 2)

            ' The deposit total stays unrounded here and is rounded only when written to the row.
            var_povratna_naknada_tot = (var_povratna_naknada * newKolicina)

            ' VAT is extracted from a gross amount after removing the deposit: (gross - deposit) *
            ' rate / (100 + rate). Example: 24.00 gross, 0.10 deposit times 3 = 0.30, rate 25
            ' gives 23.70 * 25 / 125 = 4.74.
            var_pdv_iznos = ((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak) / (100 + var_pdv_postotak)
            var_pdv_iznos = mod_PUBLIC_ROUND_DOUBLE(var_pdv_iznos, 2)

            '## adding new line
            Dim lb As DataRowView
            ' AddNew opens a pending row on the bill's item view. The row joins the view only when
            ' EndEdit runs below.
            lb = v_Current_RACUN.StavkeRacunaDView.AddNew()
            lb.Item("rs_id_pk") = -1
            lb.Item("rs_racun_id_fk") = -1
            lb.Item("rs_artikal_id_fk") = article_row("ar_id_pk")
            ' ar_sifra_barcode is filled from ar_sifra, not from ar_barcode.
            lb.Item("ar_sifra_barcode") = article_row("ar_sifra")
            lb.Item("ar_kpd_sifra") = article_row("ar_kpd_sifra")
            lb.Item("ar_sifra") = article_row("ar_sifra")
            lb.Item("ar_barcode") = article_row("ar_barcode")
            lb.Item("ar_naziv") = article_row("ar_naziv")
            lb.Item("ar_jmj") = article_row("ar_jmj")
            lb.Item("rs_gpdv_id_fk") = article_row("ar_pdv_fk")
            lb.Item("gpdv_postotak") = article_row("gpdv_postotak")
            lb.Item("gpdv_name") = article_row("gpdv_name")
            lb.Item("gpdv_type") = article_row("gpdv_type")
            lb.Item("gpdv_text_porezne_obveze") = article_row("gpdv_text_porezne_obveze")

            lb.Item("rs_cijena_bez_popusta") = mod_PUBLIC_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)
            lb.Item("rs_popust") = mod_PUBLIC_ROUND_DOUBLE(var_popust, 2)
            lb.Item("rs_cijena") = mod_PUBLIC_ROUND_DOUBLE(var_cijena_artikla, 2)
            lb.Item("rs_iznos_bez_popusta") = mod_PUBLIC_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            lb.Item("rs_pdv") = mod_PUBLIC_ROUND_DOUBLE(var_pdv_iznos, 2)
            lb.Item("rs_iznos") = mod_PUBLIC_ROUND_DOUBLE(var_iznos, 2)
            lb.Item("rs_pov_naknada") = mod_PUBLIC_ROUND_DOUBLE(var_povratna_naknada, 2)
            lb.Item("rs_tot_pov_naknada") = mod_PUBLIC_ROUND_DOUBLE(var_povratna_naknada_tot, 2)
            lb.Item("ar_description") = article_row("ar_description")
            ' Quantity keeps three decimals while all money values keep two.
            lb.Item("rs_kolicina") = mod_PUBLIC_ROUND_DOUBLE(newKolicina, 3)
            lb.EndEdit()

            ' The last grid row is taken to be the row just committed, so the sizing, selection
            ' and activation all act on it.
            Me.UltraGrid_Main.Rows(Me.UltraGrid_Main.Rows.Count - 1).PerformAutoSize()
            Me.UltraGrid_Main.Rows(Me.UltraGrid_Main.Rows.Count - 1).Selected = True
            Me.UltraGrid_Main.Rows(Me.UltraGrid_Main.Rows.Count - 1).Activate()
            ' Grid edits are pushed to the data source before the bill recomputes its totals from
            ' its items.
            Me.UltraGrid_Main.UpdateData()

            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()

            ' The customer display gets the article name and unit price on one pair of lines and
            ' the bill total on the other, both formatted with group separators and two decimals.
            DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Catch ex As Exception
            ' Any failure is only logged. A row added before the failure stays in the bill.
            mod_log_ErrorFileWrite("2501119770025" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies a percentage discount to the row at RowIndex, starting from the row's stored
    ''' undiscounted price rather than the catalogue price. Example: base 12.50, DisPer 10, quantity
    ''' 2 gives price 11.25, amounts 25.00 and 22.50. No UpdateData or totals recalculation happens
    ''' here.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_POPUST_POSTOTAK_ARTIKAL(ByVal RowIndex As Integer, ByVal DisPer As Double)
        Try
            ' The tax-group key cell decides whether the row's stored rate is used or 0.
            If (Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_gpdv_id_fk").Value Is System.DBNull.Value) Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(RowIndex).Cells("gpdv_postotak").Value)
            End If
            var_pdv_postotak = mod_PUBLIC_ROUND_DOUBLE(var_pdv_postotak, 2)


            var_cijena_artikla_MPC_1 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_cijena_bez_popusta").Value))
            var_cijena_artikla_MPC_1 = mod_PUBLIC_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)

            ' DisPer 100 yields a price of 0, and values above 100 yield a negative price. Nothing
            ' here limits the range.
            var_cijena_artikla = mod_PUBLIC_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * (100.0# - DisPer) / 100.0#, 2)
            ' The row's existing deposit total is reused unchanged, since quantity does not
            ' change.
            var_povratna_naknada_tot = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_tot_pov_naknada").Value))

            var_kolicina = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_kolicina").Value))
            var_kolicina = mod_PUBLIC_ROUND_DOUBLE(var_kolicina, 3)

            var_iznos_bez_popusta = mod_PUBLIC_ROUND_DOUBLE((var_cijena_artikla_MPC_1 * var_kolicina), 2)
            var_iznos = mod_PUBLIC_ROUND_DOUBLE((var_cijena_artikla * var_kolicina), 2)

            var_pdv_iznos = mod_PUBLIC_ROUND_DOUBLE(((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak) / (100 + var_pdv_postotak), 2)

            Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_cijena_bez_popusta").Value = mod_PUBLIC_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)
            Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_cijena").Value = mod_PUBLIC_ROUND_DOUBLE(var_cijena_artikla, 2)
            ' The discount stored is the requested percentage, not one recomputed from the rounded
            ' price.
            Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_popust").Value = mod_PUBLIC_ROUND_DOUBLE(DisPer, 2)

            Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_iznos_bez_popusta").Value = mod_PUBLIC_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_iznos").Value = mod_PUBLIC_ROUND_DOUBLE(var_iznos, 2)

            Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_pdv").Value = mod_PUBLIC_ROUND_DOUBLE(var_pdv_iznos, 2)
        Catch ex As Exception
            ' The row's cells may be partly updated when an exception is caught here.
            mod_log_ErrorFileWrite("2501119770026" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies one percentage to every row, then does a single UpdateData and totals recalculation.
    ''' A failing row is logged inside the per-row method and the loop moves on.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_POPUST_POSTOTAK_ALL(ByVal DisPer As Double)
        Try
            Dim ii As Integer
            For ii = 0 To Me.UltraGrid_Main.Rows.Count - 1
                UltraGrid_Main_SET_POPUST_POSTOTAK_ARTIKAL(ii, DisPer)
            Next
            Me.UltraGrid_Main.UpdateData()

            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119770027" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Moves one row to another tax group. Price, quantity and amount are kept, and only the
    ''' contained VAT is recomputed. Example: amount 24.00, no deposit, new rate 13 gives 24 * 13 /
    ''' 113 = 2.76.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_POREZNA_GRUPA_ARTIKAL(ByVal RowIndex As Integer, ByVal PDVGrupa_Obj As cls_osn_GRUPA_PDV_Item)
        Try
            ' The rate comes straight from the group object, without the null-key check or
            ' rounding used by the other methods.
            var_pdv_postotak = PDVGrupa_Obj.Postotak

            var_cijena_artikla = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_cijena").Value))
            var_povratna_naknada_tot = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_tot_pov_naknada").Value))

            var_kolicina = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_kolicina").Value))
            var_kolicina = mod_PUBLIC_ROUND_DOUBLE(var_kolicina, 3)

            var_iznos = mod_PUBLIC_ROUND_DOUBLE((var_cijena_artikla * var_kolicina), 2)

            var_pdv_iznos = mod_PUBLIC_ROUND_DOUBLE(((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak) / (100 + var_pdv_postotak), 2)

            ' The row's key and its copied group columns are rewritten so the row stays consistent
            ' with the chosen group.
            Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_gpdv_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(PDVGrupa_Obj.ID)

            Me.UltraGrid_Main.Rows(RowIndex).Cells("gpdv_postotak").Value = PDVGrupa_Obj.Postotak
            Me.UltraGrid_Main.Rows(RowIndex).Cells("gpdv_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(PDVGrupa_Obj.Naziv)
            Me.UltraGrid_Main.Rows(RowIndex).Cells("gpdv_type").Value = mod_convert_data_APP_To_DB_Get_INTEGER(PDVGrupa_Obj.Tip_Poreza_Int)
            Me.UltraGrid_Main.Rows(RowIndex).Cells("gpdv_text_porezne_obveze").Value = mod_convert_data_APP_To_DB_Get_TEXT(PDVGrupa_Obj.Tekst_Porezne_Obveze)

            Me.UltraGrid_Main.Rows(RowIndex).Cells("rs_pdv").Value = mod_PUBLIC_ROUND_DOUBLE(var_pdv_iznos, 2)
        Catch ex As Exception
            ' This shares its log code with the per-row discount method.
            mod_log_ErrorFileWrite("2501119770026" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Assigns one tax group to every row, then commits the edits and recalculates totals once, as
    ''' the discount loop does.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_POREZNA_GRUPA_ALL(ByVal PDVGrupa_Obj As cls_osn_GRUPA_PDV_Item)
        Try
            Dim ii As Integer
            For ii = 0 To Me.UltraGrid_Main.Rows.Count - 1
                UltraGrid_Main_SET_POREZNA_GRUPA_ARTIKAL(ii, PDVGrupa_Obj)
            Next
            Me.UltraGrid_Main.UpdateData()

            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760027" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sets a new selling price on a row while keeping its undiscounted price, so the discount is
    ''' derived. Example: base 10.00, new price 7.50 gives 25.00. A price above the base gives a
    ''' negative discount.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_ARTIKAL_CIJENA_SA_POPUSTOM(ByVal CurrentBillRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal NewPrice As Double)
        Try

            var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(CurrentBillRow.Cells("ar_naziv").Value)
            If (CurrentBillRow.Cells("rs_gpdv_id_fk").Value Is System.DBNull.Value) Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("gpdv_postotak").Value)
            End If
            var_pdv_postotak = mod_PUBLIC_ROUND_DOUBLE(var_pdv_postotak, 2)

            ' The cell value is converted with CDbl directly. A DBNull there throws, so execution
            ' reaches the Catch before any cell is written.
            var_cijena_artikla_MPC_1 = CDbl(CurrentBillRow.Cells("rs_cijena_bez_popusta").Value)

            var_cijena_artikla = NewPrice

            If (var_cijena_artikla_MPC_1 <> 0) Then
                var_popust = mod_PUBLIC_ROUND_DOUBLE((100.0# - ((100.0# * NewPrice) / (var_cijena_artikla_MPC_1))), 2)
            Else
                var_popust = 0
            End If

            ' Quantity is used as stored, without the three-decimal rounding applied in the other
            ' methods.
            var_kolicina = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("rs_kolicina").Value))

            var_povratna_naknada_tot = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("rs_tot_pov_naknada").Value))

            var_iznos_bez_popusta = mod_PUBLIC_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * var_kolicina, 2)
            var_iznos = mod_PUBLIC_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)
            var_pdv_iznos = mod_PUBLIC_ROUND_DOUBLE(((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak) / (100 + var_pdv_postotak), 2)

            ' rs_cijena_bez_popusta is left untouched, which keeps the reference price for later
            ' discount changes.
            CurrentBillRow.Cells("rs_cijena").Value = mod_PUBLIC_ROUND_DOUBLE(NewPrice, 2)
            CurrentBillRow.Cells("rs_iznos_bez_popusta").Value = mod_PUBLIC_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            CurrentBillRow.Cells("rs_iznos").Value = mod_PUBLIC_ROUND_DOUBLE(var_iznos, 2)

            CurrentBillRow.Cells("rs_popust").Value = mod_PUBLIC_ROUND_DOUBLE(var_popust, 2)

            CurrentBillRow.Cells("rs_pdv").Value = mod_PUBLIC_ROUND_DOUBLE(var_pdv_iznos, 2)
            ' Edits are committed before totals, matching the add path.
            Me.UltraGrid_Main.UpdateData()

            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()

            DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119770028" & vbCrLf & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Replaces a row's base price, setting both the undiscounted and actual price to NewPrice. Any
    ''' earlier discount on the row is therefore dropped.
    ''' </summary>
    Private Sub UltraGrid_Main_SET_ARTIKAL_CIJENA_GLAVNA(ByVal CurrentBillRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal NewPrice As Double)
        Try

            var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(CurrentBillRow.Cells("ar_naziv").Value)
            If (CurrentBillRow.Cells("rs_gpdv_id_fk").Value Is System.DBNull.Value) Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("gpdv_postotak").Value)
            End If
            var_pdv_postotak = mod_PUBLIC_ROUND_DOUBLE(var_pdv_postotak, 2)

            var_cijena_artikla_MPC_1 = NewPrice

            var_cijena_artikla = NewPrice

            ' With both prices equal, the formula gives 100 - 100 = 0 for any nonzero price, and
            ' the zero case is guarded as well.
            If (var_cijena_artikla_MPC_1 <> 0) Then
                var_popust = mod_PUBLIC_ROUND_DOUBLE((100.0# - ((100.0# * NewPrice) / (var_cijena_artikla_MPC_1))), 2)
            Else
                var_popust = 0
            End If

            var_kolicina = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("rs_kolicina").Value))

            var_povratna_naknada_tot = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("rs_tot_pov_naknada").Value))

            var_iznos_bez_popusta = mod_PUBLIC_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * var_kolicina, 2)
            var_iznos = mod_PUBLIC_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)
            var_pdv_iznos = mod_PUBLIC_ROUND_DOUBLE(((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak) / (100 + var_pdv_postotak), 2)

            ' Writing the base price too makes later percentage discounts start from NewPrice.
            CurrentBillRow.Cells("rs_cijena_bez_popusta").Value = mod_PUBLIC_ROUND_DOUBLE(NewPrice, 2)
            CurrentBillRow.Cells("rs_cijena").Value = mod_PUBLIC_ROUND_DOUBLE(NewPrice, 2)
            CurrentBillRow.Cells("rs_iznos_bez_popusta").Value = mod_PUBLIC_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            CurrentBillRow.Cells("rs_iznos").Value = mod_PUBLIC_ROUND_DOUBLE(var_iznos, 2)

            CurrentBillRow.Cells("rs_popust").Value = mod_PUBLIC_ROUND_DOUBLE(var_popust, 2)

            CurrentBillRow.Cells("rs_pdv").Value = mod_PUBLIC_ROUND_DOUBLE(var_pdv_iznos, 2)

            Me.UltraGrid_Main.UpdateData()

            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()

            DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Catch ex As Exception
            ' Errors are logged with this method's own code, and cells written before the failure
            ' keep their new values.
            mod_log_ErrorFileWrite("2501119770029" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
