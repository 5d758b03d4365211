' Recalculates and lays out the offer-item editing form: it spreads the bottom button row across
' the panel, switches buttons and hint labels between read-only and edit views, and configures
' which columns the main grid shows. Four row helpers recompute a grid line's price, discount,
' amount and VAT after one of discount, quantity, discounted price or list price changes. They
' pass intermediate values through shared form-level var_ fields rather than locals, so each
' helper overwrites them and none should rely on values left by another. VAT is extracted from
' gross amounts after subtracting the row's total return fee, and every helper only logs
' exceptions and returns without rethrowing.
Imports Infragistics.Win

Partial Public Class frm_Manag_PONUDA_Item
    Inherits System.Windows.Forms.Form

    '#########################################################################################################################################################################
    '#########################################################################################################################################################################
    'PRIVATE FUNKCIJE/SUBOVI
    '#########################################################################################################################################################################
    '#########################################################################################################################################################################

    'REFRESH PANEL START
    Private Sub Panel_Bottom_Buttons_Resize_EDIT()
        ' Only the eleven buttons below are resized; UltraButton_Tisak keeps its own size and
        ' position.
        Try
            Dim button_num As Integer = 11
            Dim panel_widht As Integer = Panel_Bottom_Buttons.Width
            ' The "/" result is a Double and is rounded when stored in the Integer, e.g. panel
            ' 1100 and spacing 5 give (1100 - 50) / 11 = 95.45, so each button is 95 wide.
            Dim button_widht As Integer = (panel_widht - ((button_num - 1) * var_RazmakIzmedjuBotuna)) / button_num

            UltraButton_Unos.Width = button_widht
            UltraButton_Brisi.Width = button_widht
            UltraButton_Kolicina.Width = button_widht
            UltraButton_CijenaBezPop.Width = button_widht
            UltraButton_Cijena.Width = button_widht
            UltraButton_Popust.Width = button_widht
            UltraButton_Popust_Ponude.Width = button_widht
            UltraButton_Napomena.Width = button_widht
            UltraButton_Zaglavlje.Width = button_widht
            UltraButton_SaveAndExit.Width = button_widht
            UltraButton_Cancel.Width = button_widht

            ' Each button's X is its index times (width + spacing), while its Y stays where it
            ' already is.
            UltraButton_Unos.Location = New Point(0, UltraButton_Unos.Location.Y)
            UltraButton_Brisi.Location = New Point(button_widht + var_RazmakIzmedjuBotuna, UltraButton_Unos.Location.Y)
            UltraButton_Kolicina.Location = New Point(2 * button_widht + 2 * var_RazmakIzmedjuBotuna, UltraButton_Brisi.Location.Y)
            UltraButton_CijenaBezPop.Location = New Point(3 * button_widht + 3 * var_RazmakIzmedjuBotuna, UltraButton_CijenaBezPop.Location.Y)
            UltraButton_Cijena.Location = New Point(4 * button_widht + 4 * var_RazmakIzmedjuBotuna, UltraButton_Cijena.Location.Y)
            UltraButton_Popust.Location = New Point(5 * button_widht + 5 * var_RazmakIzmedjuBotuna, UltraButton_Popust.Location.Y)
            UltraButton_Popust_Ponude.Location = New Point(6 * button_widht + 6 * var_RazmakIzmedjuBotuna, UltraButton_Popust_Ponude.Location.Y)
            UltraButton_Napomena.Location = New Point(7 * button_widht + 7 * var_RazmakIzmedjuBotuna, UltraButton_Napomena.Location.Y)
            UltraButton_Zaglavlje.Location = New Point(8 * button_widht + 8 * var_RazmakIzmedjuBotuna, UltraButton_Zaglavlje.Location.Y)
            UltraButton_SaveAndExit.Location = New Point(9 * button_widht + 9 * var_RazmakIzmedjuBotuna, UltraButton_SaveAndExit.Location.Y)
            UltraButton_Cancel.Location = New Point(10 * button_widht + 10 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
            ' The last button stretches to the panel edge, absorbing the rounding remainder: with
            ' the numbers above, X = 10 * 95 + 10 * 5 = 1000, so it becomes 100 wide instead of
            ' 95.
            UltraButton_Cancel.Width = panel_widht - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_log_ErrorFileWrite("88320011" & vbNewLine & ex.ToString)
        End Try
    End Sub
    'REFRESH PANEL END

    'SET VIEW START
    Public Sub SetView_READ_ONLY()
        Try
            ' Button visibility changes only when the program type is not PC; in PC mode the
            ' buttons keep their current state, but the hint labels below are still switched.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC Then
                ' Read-only hides every editing and saving button and leaves only printing and
                ' cancel visible.
                UltraButton_Unos.Visible = False
                UltraButton_Brisi.Visible = False
                UltraButton_Kolicina.Visible = False
                UltraButton_CijenaBezPop.Visible = False
                UltraButton_Cijena.Visible = False
                UltraButton_Popust.Visible = False
                UltraButton_Popust_Ponude.Visible = False
                UltraButton_Napomena.Visible = False
                UltraButton_Zaglavlje.Visible = False
                UltraButton_SaveAndExit.Visible = False
                UltraButton_Tisak.Visible = True
                UltraButton_Cancel.Visible = True
            End If


            lab_F_options_1.Text = frm_Ponuda_F_opt_ReadOnly_1
            lab_F_options_2.Text = frm_Ponuda_F_opt_ReadOnly_2

        Catch ex As Exception
            mod_log_ErrorFileWrite("88320012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetView_EDIT()
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC Then
                ' Edit mode is the reverse of the read-only view: all editing buttons and save are
                ' shown and printing is hidden.
                UltraButton_Unos.Visible = True
                UltraButton_Brisi.Visible = True
                UltraButton_Kolicina.Visible = True
                UltraButton_CijenaBezPop.Visible = True
                UltraButton_Cijena.Visible = True
                UltraButton_Popust.Visible = True
                UltraButton_Popust_Ponude.Visible = True
                UltraButton_Napomena.Visible = True
                UltraButton_Zaglavlje.Visible = True
                UltraButton_SaveAndExit.Visible = True
                UltraButton_Tisak.Visible = False
                UltraButton_Cancel.Visible = True
            End If

            lab_F_options_1.Text = frm_Ponuda_F_opt_Edit_1
            lab_F_options_2.Text = frm_Ponuda_F_opt_Edit_2

        Catch ex As Exception
            mod_log_ErrorFileWrite("88320013" & vbNewLine & ex.ToString)
        End Try
    End Sub
    'SET VIEW END

    'FORM EVENTS START
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the activated row also selected. If there is no active row, the exception is
            ' logged and nothing else happens.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("88320014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            ' All columns are hidden and made non-editable first, so only the ten columns
            ' configured below appear in the grid.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = 9

            ' Each call passes the column key, header text, a format string ("N2" shows two
            ' decimals), a width, two alignments and a trailing index that rises from 0 to 9 down
            ' the list.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 80, HAlign.Left, HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 160, HAlign.Left, HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pns_napomena", str_GridHeader_NAPOMENA, "", 160, HAlign.Left, HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 60, HAlign.Right, HAlign.Right, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", str_GridHeader_PDV, "", 80, HAlign.Right, HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pns_cijena_bez_popusta", str_UC_Djelatnik_GridHeader_CIJ_B_POP, "N2", 100, HAlign.Right, HAlign.Right, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pns_popust", str_GridHeader_POPUST, "N2", 70, HAlign.Right, HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pns_cijena", str_GridHeader_CIJENA, "N2", 100, HAlign.Right, HAlign.Right, 7)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pns_kolicina", str_GridHeader_KOLICINA, "N2", 90, HAlign.Right, HAlign.Right, 8)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pns_iznos", str_GridHeader_IZNOS, "N2", 100, HAlign.Right, HAlign.Right, 9)


        Catch ex As Exception
            mod_log_ErrorFileWrite("88320015" & vbNewLine & ex.ToString)
        End Try
    End Sub
    'FORM EVENTS END

    Private Sub UltraGrid_Main_SET_DISCOUNT_TO_ARTICLE(ByVal RowIndex As Integer, ByVal DisPer As Double)
        Try
            ' A row without a VAT group gets 0 % VAT; otherwise the group's percentage is used.
            If UltraGrid_Main.Rows(RowIndex).Cells("pns_gpdv_id_fk").Value Is DBNull.Value Then
                var_pdv_postotak = 0.0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(RowIndex).Cells("gpdv_postotak").Value)
            End If
            var_pdv_postotak = mod_public_ROUND_DOUBLE(var_pdv_postotak, 2)
            ' The list price is read from the row and rounded, and the discounted price is derived
            ' from it and DisPer.
            var_cijena_artikla_MPC_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(RowIndex).Cells("pns_cijena_bez_popusta").Value)
            var_cijena_artikla_MPC_1 = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)
            ' E.g. list price 100.00 with DisPer 15 gives 100 * 85 / 100 = 85.00.
            var_cijena_artikla = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * (100 - DisPer) / 100.0, 2)
            ' The stored total return fee is reused as is and is not recomputed from quantity
            ' here.
            var_povratna_naknada_tot = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(RowIndex).Cells("pns_tot_pov_nak").Value)

            var_kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(RowIndex).Cells("pns_kolicina").Value)
            ' Quantity keeps four decimals, while prices and amounts are rounded to two.
            var_kolicina = mod_public_ROUND_DOUBLE(var_kolicina, 4)
            var_iznos_bez_popusta = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * var_kolicina, 2)
            var_iznos = mod_public_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)

            ' VAT is taken out of a gross amount after removing the return fee: amount 170.00
            ' (85.00 * 2), fee 0.20 and 25 % give (170.00 - 0.20) * 25 / 125 = 33.96.
            var_pdv_iznos = mod_public_ROUND_DOUBLE(((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak / (100.0 + var_pdv_postotak)), 2)

            ' All cell writes come after the calculations, so an exception while reading values
            ' leaves the row unchanged.
            UltraGrid_Main.Rows(RowIndex).Cells("pns_cijena_bez_popusta").Value = var_cijena_artikla_MPC_1
            UltraGrid_Main.Rows(RowIndex).Cells("pns_cijena").Value = var_cijena_artikla
            UltraGrid_Main.Rows(RowIndex).Cells("pns_popust").Value = DisPer
            UltraGrid_Main.Rows(RowIndex).Cells("pns_iznos_bez_popusta").Value = var_iznos_bez_popusta
            UltraGrid_Main.Rows(RowIndex).Cells("pns_iznos").Value = var_iznos
            UltraGrid_Main.Rows(RowIndex).Cells("pns_pdv").Value = var_pdv_iznos

        Catch ex As Exception
            mod_log_ErrorFileWrite("32112324316" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes a row after its quantity changes, keeping list price, discounted price and
    ''' discount as stored.
    ''' </summary>
    Private Sub UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(ByVal CurrentBillRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Try
            var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(CurrentBillRow.Cells("ar_naziv").Value)

            If CurrentBillRow.Cells("pns_gpdv_id_fk").Value Is DBNull.Value Then
                var_pdv_postotak = 0.0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("gpdv_postotak").Value)
            End If
            var_pdv_postotak = mod_public_ROUND_DOUBLE(var_pdv_postotak, 2)
            var_cijena_artikla_MPC_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("pns_cijena_bez_popusta").Value)
            var_cijena_artikla_MPC_1 = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)
            var_cijena_artikla = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("pns_cijena").Value)
            var_cijena_artikla = mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)
            ' Unlike the other helpers, this one reads the per-unit return fee and rebuilds the
            ' row's total fee from the new quantity.
            var_povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("pns_pov_nak").Value)
            var_kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("pns_kolicina").Value)
            var_iznos_bez_popusta = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * var_kolicina, 2)
            var_iznos = mod_public_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)
            ' E.g. fee 0.10 per unit and quantity 3 give a total of 0.30; with price 85.00 the
            ' amount is 255.00 and VAT at 25 % is (255.00 - 0.30) * 25 / 125 = 50.94.
            var_povratna_naknada_tot = var_povratna_naknada * var_kolicina
            var_pdv_iznos = mod_public_ROUND_DOUBLE(((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak / (100.0 + var_pdv_postotak)), 2)

            ' The new total return fee is written back, so later discount or price changes read
            ' the value for this quantity.
            CurrentBillRow.Cells("pns_tot_pov_nak").Value = var_povratna_naknada_tot
            CurrentBillRow.Cells("pns_iznos_bez_popusta").Value = var_iznos_bez_popusta
            CurrentBillRow.Cells("pns_iznos").Value = var_iznos
            CurrentBillRow.Cells("pns_pdv").Value = var_pdv_iznos


        Catch ex As Exception
            mod_log_ErrorFileWrite("3211230017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies a new discounted price to a row and derives the discount percentage from it, leaving
    ''' the list price as it is.
    ''' </summary>
    Private Sub UltraGrid_Main_CHANGE_ARTICLE_CIJENA(ByVal CurrentBillRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal NewPrice As Double)
        Try

            var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(CurrentBillRow.Cells("ar_naziv").Value)
            If CurrentBillRow.Cells("pns_gpdv_id_fk").Value Is DBNull.Value Then
                var_pdv_postotak = 0.0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("gpdv_postotak").Value)
            End If
            var_pdv_postotak = mod_public_ROUND_DOUBLE(var_pdv_postotak, 2)
            var_cijena_artikla_MPC_1 = CurrentBillRow.Cells("pns_cijena_bez_popusta").Value
            var_cijena_artikla = NewPrice
            ' A zero list price would divide by zero, so the discount is forced to 0 in that case.
            If var_cijena_artikla_MPC_1 <> 0 Then
                ' E.g. list 100.00 and new price 80.00 give 100 - 80 = 20 %; a new price above the
                ' list price, such as 120.00, gives -20 %.
                var_popust = mod_public_ROUND_DOUBLE(100 - (100 * NewPrice / var_cijena_artikla_MPC_1), 2)
            Else
                var_popust = 0
            End If

            var_kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("pns_kolicina").Value)
            ' The VAT base uses the row's stored total return fee.
            var_povratna_naknada_tot = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("pns_tot_pov_nak").Value)

            var_iznos_bez_popusta = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * var_kolicina, 2)
            var_iznos = mod_public_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)

            var_pdv_iznos = mod_public_ROUND_DOUBLE(((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak / (100.0 + var_pdv_postotak)), 2)

            ' The cell receives NewPrice as passed, while the amount and VAT come from the same
            ' value multiplied by quantity and rounded.
            CurrentBillRow.Cells("pns_cijena").Value = NewPrice
            CurrentBillRow.Cells("pns_iznos_bez_popusta").Value = var_iznos_bez_popusta
            CurrentBillRow.Cells("pns_iznos").Value = var_iznos
            CurrentBillRow.Cells("pns_popust").Value = var_popust
            CurrentBillRow.Cells("pns_pdv").Value = var_pdv_iznos



        Catch ex As Exception
            mod_log_ErrorFileWrite("32112303427" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Applies a new list price to a row while keeping the discounted price, so only the discount
    ''' percentage and the undiscounted amount change.
    ''' </summary>
    Private Sub UltraGrid_Main_CHANGE_ARTICLE_CIJENA_BEZ_POPUSTA(ByVal CurrentBillRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal NewPrice_BezPopusta As Double)
        Try

            var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(CurrentBillRow.Cells("ar_naziv").Value)
            If CurrentBillRow.Cells("pns_gpdv_id_fk").Value Is DBNull.Value Then
                var_pdv_postotak = 0.0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("gpdv_postotak").Value)
            End If
            var_pdv_postotak = mod_public_ROUND_DOUBLE(var_pdv_postotak, 2)
            var_cijena_artikla_MPC_1 = NewPrice_BezPopusta
            var_cijena_artikla = CurrentBillRow.Cells("pns_cijena").Value
            ' As in the discounted-price helper, a zero list price yields a 0 % discount instead
            ' of a division by zero.
            If var_cijena_artikla_MPC_1 <> 0 Then
                ' E.g. discounted price 90.00 and new list price 120.00 give 100 - 75 = 25 %.
                var_popust = mod_public_ROUND_DOUBLE(100 - (100 * var_cijena_artikla / var_cijena_artikla_MPC_1), 2)
            Else
                var_popust = 0
            End If

            var_kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("pns_kolicina").Value)
            var_povratna_naknada_tot = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("pns_tot_pov_nak").Value)

            var_iznos_bez_popusta = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1 * var_kolicina, 2)
            ' The discounted amount and the VAT are recomputed from the unchanged discounted
            ' price, so for the same quantity they come out as before the list price changed.
            var_iznos = mod_public_ROUND_DOUBLE(var_cijena_artikla * var_kolicina, 2)

            var_pdv_iznos = mod_public_ROUND_DOUBLE(((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak / (100.0 + var_pdv_postotak)), 2)

            ' The pns_cijena cell is not written here; the row keeps the discounted price it had.
            CurrentBillRow.Cells("pns_cijena_bez_popusta").Value = NewPrice_BezPopusta
            CurrentBillRow.Cells("pns_iznos_bez_popusta").Value = var_iznos_bez_popusta
            CurrentBillRow.Cells("pns_iznos").Value = var_iznos
            CurrentBillRow.Cells("pns_popust").Value = var_popust
            CurrentBillRow.Cells("pns_pdv").Value = var_pdv_iznos



        Catch ex As Exception
            mod_log_ErrorFileWrite("32112303427" & vbNewLine & ex.ToString)
        End Try

    End Sub

End Class
