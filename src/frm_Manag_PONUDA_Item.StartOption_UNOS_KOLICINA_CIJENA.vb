' Manages the item lines of an offer on this form: adding articles, deleting lines, and editing a
' line's quantity, price or price before discount. Button clicks go to one dispatcher that selects
' a StartOption_ routine by the button's Name. UNOS gets an article from a picker dialog and
' passes it to UltraGrid_Main_ADD_ARTIKAL_ULTRAGRIDROW, which calculates prices and VAT into the
' form-level var_ fields and appends a row to Current_Obj.Stavke_Ponuda_DView. Each edit reads a
' number from the PC dialog or the touch keyboard, limits and rounds it, writes it to the active
' row, recalculates the totals and sets IsFormDirty.
Imports BluePOSM.mod_CONSTANTS
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class frm_Manag_PONUDA_Item
    Inherits System.Windows.Forms.Form

#Region "VARIABLES"

    '---------------------VARIABLES FOR ADD/EDIT ARTICLE WINDOW------------------

#End Region


#Region "ULTRAGRID"

#End Region

#Region "BUTTONS"

#End Region

#Region "ULTRAGRID_EVENTS"
#Region "MAIN EVENTS"
    ''' <summary>
    ''' Builds a new offer line from an article row chosen in the picker. The values are first
    ''' calculated into the shared var_ fields and only then copied into the new row, so these
    ''' fields hold the last added article's values when the routine ends.
    ''' </summary>
    Private Sub UltraGrid_Main_ADD_ARTIKAL_ULTRAGRIDROW(ByVal article_row As UltraGridRow)
        Try
            '------------------------------------------------------VARIJABLE ULTRAGRIDROW (TEK DODATE)
            If article_row.Cells.Item("ar_pdv_fk").Value Is DBNull.Value Then '---- ZA VARIJABLE auto prirez, ukupni prirez i fiksni iznos nasljedivanje postavki
                ' An article with no VAT key is treated as 0% VAT, so the VAT amount below works
                ' out to 0.
                var_pdv_postotak = 0
            Else
                ' The rate comes from the gpdv_postotak cell, but the null check is made on
                ' ar_pdv_fk, so the two cells are expected to be filled together.
                var_pdv_postotak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells.Item("gpdv_postotak").Value) '---- ZA PDV POSTOTAK POZIVANJE GLOBALNE VARIJABLE
            End If

            var_pdv_postotak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_pdv_postotak, 2)

            '------------------------CIJENE
            var_cijena_artikla = mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells.Item("ar_cijena_mpc_1").Value)  '---- CIJENA ARTIKLA
            ' The return fee is read once and written to both pns_pov_nak and pns_tot_pov_nak,
            ' which matches the starting quantity of 1 set below.
            var_povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells.Item("ar_povratna_naknada").Value) '--- načitavanje povratne naknadne
            ' A new line always starts with no discount, so the discounted and undiscounted
            ' figures below are equal.
            var_popust = 0
            var_cijena_artikla = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)
            var_popust = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_popust, 2)


            '----------------SVE SE UVIJEK NASTALJUJE
            var_cijena_artikla_bez_popusta = var_cijena_artikla
            ' With quantity 1 and no discount, the line amount equals the unit price.
            var_iznos_bez_popusta = var_cijena_artikla
            var_iznos = var_cijena_artikla

            var_iznos_bez_popusta = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            var_iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos, 2)
            '----------------IZRAČUN PDV-a
            var_pdv_iznos = ((var_iznos - var_povratna_naknada) * var_pdv_postotak) / (100 + var_pdv_postotak)
            ' VAT is taken out of the gross amount after removing the return fee. For a price of
            ' 125.00 with 25% VAT and a fee of 0.50: (125 - 0.5) * 25 / 125 = 24.90. With no fee
            ' the result is 25.00.
            var_pdv_iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)
            ' The row is added through the offer's DataView, so the grid bound to it shows the new
            ' line once the edit is committed.
            Dim newrow As DataRowView = Current_Obj.Stavke_Ponuda_DView.AddNew
            ' The new line gets -1 as its key and is linked to the current offer through its ID.
            newrow.Item("pns_id_pk") = -1
            newrow.Item("pns_ponuda_id_fk") = Current_Obj.ID

            newrow.Item("pns_artikal_id_fk") = article_row.Cells.Item("ar_id_pk").Value

            ' Article code, name and unit are copied into the line so the grid can show them
            ' without looking up the article again.
            newrow.Item("ar_sifra") = article_row.Cells.Item("ar_sifra").Value
            newrow.Item("ar_naziv") = article_row.Cells.Item("ar_naziv").Value
            newrow.Item("ar_jmj") = article_row.Cells.Item("ar_jmj").Value

            newrow.Item("pns_cijena_bez_popusta") = var_cijena_artikla_bez_popusta
            newrow.Item("pns_cijena") = var_cijena_artikla

            ' The VAT key, rate and name are copied from the article as they are now, so later
            ' changes to the article do not alter this line.
            newrow.Item("pns_gpdv_id_fk") = article_row.Cells.Item("ar_pdv_fk").Value
            newrow.Item("gpdv_postotak") = article_row.Cells.Item("gpdv_postotak").Value
            newrow.Item("gpdv_name") = article_row.Cells.Item("gpdv_name").Value
            newrow.Item("pns_napomena") = DBNull.Value
            newrow.Item("pns_pov_nak") = var_povratna_naknada
            newrow.Item("pns_tot_pov_nak") = var_povratna_naknada
            newrow.Item("pns_popust") = 0
            newrow.Item("pns_iznos_bez_popusta") = var_iznos_bez_popusta
            newrow.Item("pns_iznos") = var_iznos

            newrow.Item("pns_pdv") = var_pdv_iznos
            ' Quantity starts at 1. The amounts above were calculated for exactly one unit.
            newrow.Item("pns_kolicina") = 1

            ' EndEdit commits the pending AddNew. The new row only becomes part of the view after
            ' this call.
            newrow.EndEdit()
            ' The next three lines select, activate and size the grid's last row, assuming the
            ' newly committed row is the one appended at the end.
            UltraGrid_Main.Rows(UltraGrid_Main.Rows.Count - 1).Selected = True
            UltraGrid_Main.Rows(UltraGrid_Main.Rows.Count - 1).Activate()
            UltraGrid_Main.Rows(UltraGrid_Main.Rows.Count - 1).PerformAutoSize()
        Catch ex As Exception
            ' Errors are only logged with this code. If the exception happens before AddNew, no
            ' line is added.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3211230014" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#End Region

#Region "BUTTON EVENTS"
#Region "ALL NAVIGATION EVENTS"
    ''' <summary>
    ''' The four scroll buttons share this handler. The button's Name is passed to the module
    ''' routine, which moves the grid selection.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_page_down.Click, UltraButton_down.Click
        Try
            Dim btn_pressed As Misc.UltraButton = CType(sender, Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, btn_pressed.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320020" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "ALL KEYBOARD KEYS"
    ''' <summary>
    ''' One handler serves the whole command bar. The button's Name decides which StartOption_
    ''' routine runs, and a Name with no matching Case does nothing.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click, UltraButton_Popust.Click, UltraButton_Cijena.Click, UltraButton_SaveAndExit.Click, UltraButton_Brisi.Click, UltraButton_Cancel.Click, UltraButton_Zaglavlje.Click, UltraButton_Unos.Click, UltraButton_Kolicina.Click, UltraButton_Napomena.Click, UltraButton_Popust_Ponude.Click, UltraButton_CijenaBezPop.Click
        Try
            Dim btn_pressed As Misc.UltraButton = CType(sender, Misc.UltraButton)
            Select Case btn_pressed.Name

                Case "UltraButton_Unos" : StartOption_UNOS()
                Case "UltraButton_Brisi" : StartOption_BRISI()
                Case "UltraButton_Kolicina" : StartOption_KOLICINA()
                Case "UltraButton_Cijena" : StartOption_CIJENA()

                Case "UltraButton_CijenaBezPop" : StartOption_CIJENA_BEZ_POP()
                Case "UltraButton_Popust" : StartOption_POPUST()
                Case "UltraButton_Popust_Ponude" : StartOption_POPUST_PONUDE()
                Case "UltraButton_Napomena" : StartOption_NAPOMENA()

                Case "UltraButton_Zaglavlje" : StartOption_DEFINICIJA_ZAGLAVLJA()
                Case "UltraButton_SaveAndExit" : StartOption_SAVE_AND_EXIT()

                Case "UltraButton_Tisak" : StartOption_PRINT()
                Case "UltraButton_Cancel" : StartOption_EXIT()

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320021" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The picker form is created and filled with active articles (Query_ar_is_active = 1) only
    ''' when Frm_Artikli is Nothing. After that, the same instance and its loaded list are reused on
    ''' each call.
    ''' </summary>
    Sub StartOption_UNOS()
        Try

            If Frm_Artikli Is Nothing Then
                Frm_Artikli = New frm_Djelatnik_LISTA_ARTIKLI
                Frm_Artikli.Display_GUI()

                Dim list_articles As New cls_osn_ARTIKAL_List
                list_articles.Query_ar_is_active = 1
                list_articles = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(list_articles)

                Frm_Artikli.SetData(list_articles.Lista_DTable)
            End If

            ' The picker is primed with the character "0" before every display, including on
            ' reuse.
            Frm_Artikli.SetPressedChar("0"c)

            Frm_Artikli.ShowDialog()
            ' A line is added only when the picker closes with OK and a row is selected. Cancel,
            ' or OK with no selection, leaves the offer unchanged.
            If Frm_Artikli.DialogResult = DialogResult.OK Then
                If Not Frm_Artikli.sel_row Is Nothing Then
                    UltraGrid_Main_ADD_ARTIKAL_ULTRAGRIDROW(Frm_Artikli.sel_row)

                    ' Totals are recalculated after the row is added so the header figures include
                    ' the new line.
                    RecalculateAndDisplay_Ponuda_TotalValues()

                    IsFormDirty = True
                End If
            End If
        Catch ex As Exception
            ' Unlike the edit routines, this one also shows the exception text to the user before
            ' logging it.
            Dim MSGBox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            MSGBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320021" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the active line after the user confirms. Without an active row, a timed error
    ''' message is shown instead.
    ''' </summary>
    Sub StartOption_BRISI()
        Try
            If Not UltraGrid_Main.ActiveRow Is Nothing Then '----------NACI POZICIJU
                Dim MSGBox As New frm_Pub_MESSAGEBOX(frm_Ponuda_msgBox_DelArtikal_ASK, Enum_MessageBox.MSG_QUESTION)
                MSGBox.ShowDialog()
                If MSGBox.DialogResult <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                ' Refresh and DoEvents repaint the form after the confirmation dialog closes and
                ' before the grid changes.
                Refresh()
                Application.DoEvents()

                ' The index is saved before deleting, then passed to the selection routine so the
                ' selection stays near the removed line's position.
                Dim Index As Integer = UltraGrid_Main.ActiveRow.Index
                ' Passing False stops the grid from showing its own delete prompt, since
                ' confirmation was already asked above.
                UltraGrid_Main.ActiveRow.Delete(False)
                mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow(UltraGrid_Main, Index)
                IsFormDirty = True
                ' The grid caption shows the line count, so it is rebuilt from Rows.Count after
                ' the delete.
                UltraGrid_Main.Text = frm_Ponuda_Gridcaption_COUNT & " " & UltraGrid_Main.Rows.Count

                RecalculateAndDisplay_Ponuda_TotalValues()
            Else
                Dim MSGBox As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_msgBox_NoArtikal, Enum_MessageBox.MSG_ERROR)
                MSGBox.ShowDialog()
            End If
        Catch ex As Exception
            Dim MSGBox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            MSGBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320022" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Changes the active line's quantity and then recalculates that line and the offer totals. The
    ''' order matters: write the cell, recalculate the row, commit the grid, then recalculate the
    ''' totals.
    ''' </summary>
    Sub StartOption_KOLICINA()
        Try
            If Not UltraGrid_Main.ActiveRow Is Nothing Then '----------NACI POZICIJU
                Dim active_row As UltraGridRow = UltraGrid_Main.ActiveRow
                Dim article_id As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells.Item("pns_artikal_id_fk").Value)
                Dim article_name As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells.Item("ar_naziv").Value)
                Dim kolicina As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells.Item("pns_kolicina").Value)
                ' -1 is only a starting value. Both input paths either overwrite it or leave the
                ' routine.
                Dim kolicina_new As Double = -1

                '-----------DISPLAY KEYBOARD -------------------------------------------------------
                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then '---------------------------##PC##
                    ' On PC installs, a new numeric input dialog is built for each edit,
                    ' pre-filled with the current quantity.
                    Dim Frm_KeyBoard As New frm_Input_NUMBER(frm_Ponuda_Keyboard_KOLICINA, kolicina, Enum_InsertNumber.NR_DOUBLE)
                    Frm_KeyBoard.ShowDialog()
                    If Frm_KeyBoard.DialogResult = Windows.Forms.DialogResult.OK Then
                        kolicina_new = CType(Frm_KeyBoard.newValue, Double)
                        ' Negative input becomes 1, not 0, and anything above 100000 is capped.
                        ' For example, -3 becomes 1 and 250000 becomes 100000. Zero passes
                        ' unchanged.
                        If kolicina_new < 0 Then
                            kolicina_new = 1
                        ElseIf kolicina_new > 100000 Then
                            kolicina_new = 100000
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    ' On other installs, the shared touch keyboard form is reused. SetData loads
                    ' the current quantity and caption before it is shown.
                    memFrm_Touch_Keyboard_NUMBER.SetData(kolicina, frm_Ponuda_Keyboard_KOLICINA, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        kolicina_new = CType(memFrm_Touch_Keyboard_NUMBER.keyboard_Value, Double)
                        If kolicina_new < 0 Then
                            kolicina_new = 1
                        ElseIf kolicina_new > 100000 Then
                            kolicina_new = 100000
                        End If
                    Else
                        Exit Sub
                    End If
                End If
                Refresh()
                Application.DoEvents()

                ' Rounds to two decimals, so an input of 2.345 is stored as roughly 2.35
                ' (Math.Round uses banker's rounding on exact midpoints).
                kolicina_new = Math.Round(kolicina_new, 2)

                UltraGrid_Main.ActiveRow.Cells.Item("pns_kolicina").Value = kolicina_new

                ' The line's dependent amounts are recalculated from the new quantity before the
                ' grid is committed.
                UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(UltraGrid_Main.ActiveRow)

                ' UpdateData pushes the grid's pending cell edits into the bound data, so the
                ' totals calculation reads the new values.
                UltraGrid_Main.UpdateData()

                RecalculateAndDisplay_Ponuda_TotalValues()
                IsFormDirty = True
            Else
                Dim MSGBox As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_msgBox_NoArtikal, Enum_MessageBox.MSG_ERROR)
                MSGBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the active line's price before discount, using the same input, limits and rounding as
    ''' the quantity edit, then passes the value to the price-before-discount change routine.
    ''' </summary>
    Sub StartOption_CIJENA_BEZ_POP()
        Dim active_row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim article_id As Integer

        Try
            If Not UltraGrid_Main.ActiveRow Is Nothing Then '----------NACI POZICIJU
                active_row = UltraGrid_Main.ActiveRow
                article_id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells.Item("pns_artikal_id_fk").Value)
                Dim article_name As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells.Item("ar_naziv").Value)
                ' The input dialogs are pre-filled with pns_cijena_bez_popusta, the price before
                ' any discount.
                Dim cijena As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells.Item("pns_cijena_bez_popusta").Value)
                Dim new_cijena As Double = -1
                '-----------DISPLAY KEYBOARD -------------------------------------------------------
                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then '---------------------------##PC##
                    Dim Frm_KeyBoard As New frm_Input_NUMBER(frm_Ponuda_Keyboard_CIJENA_BEZ_POPUSTA, cijena, Enum_InsertNumber.NR_DOUBLE)
                    Frm_KeyBoard.ShowDialog()
                    If Frm_KeyBoard.DialogResult = Windows.Forms.DialogResult.OK Then
                        new_cijena = CType(Frm_KeyBoard.newValue, Double)
                        ' The same limits as for quantity apply: a negative price becomes 1 and
                        ' prices above 100000 are capped at 100000.
                        If new_cijena < 0 Then
                            new_cijena = 1
                        ElseIf new_cijena > 100000 Then
                            new_cijena = 100000
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    memFrm_Touch_Keyboard_NUMBER.SetData(cijena, frm_Ponuda_Keyboard_CIJENA_BEZ_POPUSTA, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        new_cijena = CType(memFrm_Touch_Keyboard_NUMBER.keyboard_Value, Double)
                        If new_cijena < 0 Then
                            new_cijena = 1
                        ElseIf new_cijena > 100000 Then
                            new_cijena = 100000
                        End If
                    Else
                        Exit Sub
                    End If
                End If
                Refresh()
                Application.DoEvents()

                ' The price is rounded to two decimals before it is applied, matching the rounding
                ' used when lines are added.
                new_cijena = Math.Round(new_cijena, 2)

                ' The new price goes through the change routine rather than straight into the
                ' cell, so the routine decides which amounts on the row follow from it.
                UltraGrid_Main_CHANGE_ARTICLE_CIJENA_BEZ_POPUSTA(UltraGrid_Main.ActiveRow, new_cijena)

                UltraGrid_Main.UpdateData()

                ' Here the form is marked dirty before the totals are recalculated. The quantity
                ' edit does it after.
                IsFormDirty = True
                RecalculateAndDisplay_Ponuda_TotalValues()
            Else
                Dim MSGBox As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_msgBox_NoArtikal, Enum_MessageBox.MSG_ERROR)
                MSGBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320424" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the active line's price (pns_cijena) in the same way as the price-before-discount edit,
    ''' but through UltraGrid_Main_CHANGE_ARTICLE_CIJENA and with its own caption.
    ''' </summary>
    Sub StartOption_CIJENA()
        Dim active_row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim article_id As Integer

        Try
            If Not UltraGrid_Main.ActiveRow Is Nothing Then '----------NACI POZICIJU
                active_row = UltraGrid_Main.ActiveRow
                article_id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells.Item("pns_artikal_id_fk").Value)
                Dim article_name As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells.Item("ar_naziv").Value)
                Dim cijena As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells.Item("pns_cijena").Value)
                Dim new_cijena As Double = -1
                '-----------DISPLAY KEYBOARD -------------------------------------------------------
                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then '---------------------------##PC##
                    Dim Frm_KeyBoard As New frm_Input_NUMBER(frm_Ponuda_Keyboard_CIJENA, cijena, Enum_InsertNumber.NR_DOUBLE)
                    Frm_KeyBoard.ShowDialog()
                    If Frm_KeyBoard.DialogResult = Windows.Forms.DialogResult.OK Then
                        new_cijena = CType(Frm_KeyBoard.newValue, Double)
                        ' Same limits as the other edits: below zero becomes 1, above 100000
                        ' becomes 100000.
                        If new_cijena < 0 Then
                            new_cijena = 1
                        ElseIf new_cijena > 100000 Then
                            new_cijena = 100000
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    memFrm_Touch_Keyboard_NUMBER.SetData(cijena, frm_Ponuda_Keyboard_CIJENA, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        new_cijena = CType(memFrm_Touch_Keyboard_NUMBER.keyboard_Value, Double)
                        If new_cijena < 0 Then
                            new_cijena = 1
                        ElseIf new_cijena > 100000 Then
                            new_cijena = 100000
                        End If
                    Else
                        Exit Sub
                    End If
                End If
                Refresh()
                Application.DoEvents()

                ' Rounded to two decimals before the row change, so stored prices keep two decimal
                ' places.
                new_cijena = Math.Round(new_cijena, 2)

                UltraGrid_Main_CHANGE_ARTICLE_CIJENA(UltraGrid_Main.ActiveRow, new_cijena)

                ' The grid edits are committed before the totals are recalculated on the next
                ' lines.
                UltraGrid_Main.UpdateData()

                IsFormDirty = True
                RecalculateAndDisplay_Ponuda_TotalValues()
            Else
                Dim MSGBox As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_msgBox_NoArtikal, Enum_MessageBox.MSG_ERROR)
                MSGBox.ShowDialog()
            End If
        Catch ex As Exception
            ' This routine logs errors under its own code, separate from the price-before-discount
            ' edit's code.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320024" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region

End Class
