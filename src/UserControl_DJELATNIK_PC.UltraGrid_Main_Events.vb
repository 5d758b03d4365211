' The handlers drive the main item grid of this control. A code or barcode typed into the add row
' is resolved to an article and filled in. Focus then moves either to that row's quantity cell or
' back to a fresh new-row cell. After each item or quantity change, the code calls
' v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI, then ReDisplay_TotalValues, then
' DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2, always in that order. Rows whose ar_sifra_barcode is
' still DBNull are deleted at several points, and the shared fields such as var_artikal_naziv are
' rewritten by several handlers. Every handler catches all exceptions and logs them with its own
' code instead of letting them propagate.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports System.Drawing.Printing

Partial Public Class UserControl_DJELATNIK_PC
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Fires before focus leaves a cell. If that cell belongs to an existing row (not the add row)
    ''' that still has no ar_sifra_barcode, the row is removed. The change is then committed and
    ''' redrawn, and focus goes back to the new-row cell. The event is never cancelled, so the
    ''' deactivation itself still goes ahead.
    ''' </summary>
    Private Sub UltraGrid_Main_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UltraGrid_Main.BeforeCellDeactivate
        Try
            If (UltraGrid_Main.ActiveCell Is Nothing = False) Then

                If (UltraGrid_Main.ActiveCell.Row.IsAddRow = False) Then

                    If (IsDBNull(UltraGrid_Main.ActiveCell.Row.Cells("ar_sifra_barcode").Value) = True) Then
                        ' Delete(False) removes the row without the grid's delete confirmation
                        ' prompt.
                        UltraGrid_Main.ActiveCell.Row.Delete(False)
                        UltraGrid_Main.UpdateData()
                        UltraGrid_Main.Refresh()
                        UltraGrid_Main_NEW_ROW_CELL()
                    End If
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles UltraGrid_Main.AfterCellUpdate
        Try

            ' Only edits made by the user in edit mode are handled here. A value written in code
            ' while the cell is not being edited returns at once. This is why the helpers below
            ' recalculate explicitly after setting a quantity.
            If (e.Cell.IsInEditMode = False) Then
                Return
            End If

            If (e.Cell.Column.Key = "ar_sifra_barcode") Then

                ' The typed text is handed to the barcode parser. It returns the matching article
                ' row, or Nothing, together with a quantity and the barcode it calculated.
                Dim varBARCODE As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(e.Cell.Value)

                Dim BARCODE_RESULT As cls_rest_BARCODE_RESULT = mod_BARCODE.mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_MAIN(varBARCODE)

                ' No article was matched. If the scanner and its sound signal are enabled, the
                ' code beeps three times. It then shows a timed error naming the calculated
                ' barcode, deletes the row and returns to the new-row cell.
                If (BARCODE_RESULT.Article_Row Is Nothing = True) Then

                    If (mod_CONFIGURATION.varConfig_BARCODE_SCANNER.BarCode_IsUsed = True) Then
                        If (mod_CONFIGURATION.varConfig_BARCODE_SCANNER.BarCode_SoundSignal = True) Then
                            mod_AUDIO.mod_Audio_PLAY_BEEP_X_3()
                        End If
                    End If

                    Dim newMsgBox As New frm_Pub_MESSAGEBOX_TIMER(mod_LANGUAGE.str_UC_Djelatnik_MsgBox_BarCodeNoArticles & " - " & BARCODE_RESULT.CalculatedBarCode & ".", mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                    newMsgBox.ShowDialog()

                    e.Cell.Row.Delete(False)
                    UltraGrid_Main_NEW_ROW_CELL()

                Else

                    Dim varBARCODE_RESULT_ar_sifra As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(BARCODE_RESULT.Article_Row("ar_sifra"))
                    Dim varBARCODE_RESULT_ar_BARCODE As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(BARCODE_RESULT.Article_Row("ar_barcode"))

                    ' The current row is filled from the matched article using the quantity that
                    ' came from the parser.
                    UltraGrid_Main_FILL_UNESENA_SIFRA(e.Cell.Row, BARCODE_RESULT.Article_Row, BARCODE_RESULT.Kolicina)

                    ' A setting of 0 moves focus to the quantity cell of the same row so a count
                    ' can be typed. Any other value jumps straight to a new row, ready for the
                    ' next scan.
                    If (mod_CONFIGURATION.varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_ADD_ARTICLE_SIFRA_OR_BARCODE = 0) Then
                        UltraGrid_Main.ActiveCell = UltraGrid_Main.ActiveRow.Cells("rs_kolicina")
                        UltraGrid_Main.UpdateData()
                    Else
                        UltraGrid_Main_NEW_ROW_CELL()
                    End If

                    ' Totals must be recalculated before ReDisplay_TotalValues and before
                    ' Total_Ukupno is read for the customer display. Otherwise both would still
                    ' show the previous sum.
                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues()

                    '========================================================================
                    var_artikal_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(e.Cell.Row.Cells("ar_naziv").Value)
                    var_cijena_artikla = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(e.Cell.Row.Cells("rs_cijena").Value))

                    ' Name and price go on the first line, and a label with the total on the
                    ' second. With the "####,##0.00" format and a comma group separator, 1234.5
                    ' becomes "1,234.50" and 0.5 becomes "0.50".
                    DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), mod_LANGUAGE.str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))
                    '========================================================================

                    If (mod_CONFIGURATION.varConfig_BARCODE_SCANNER.BarCode_IsUsed = True) Then
                        ' One beep on success, against three beeps when no article was found.
                        If (mod_CONFIGURATION.varConfig_BARCODE_SCANNER.BarCode_SoundSignal = True) Then
                            mod_AUDIO.mod_Audio_PLAY_BEEP_X_1()
                        End If
                    End If


                    '========================================================================

                End If

            ElseIf (e.Cell.Column.Key = "rs_kolicina") Then
                ' The row's amounts are recomputed for the new quantity first. PrevCell then moves
                ' the active cell one step back before the bill totals are refreshed.
                UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(e.Cell.Row)

                UltraGrid_Main.PerformAction(UltraGridAction.PrevCell)

                v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                ReDisplay_TotalValues()
                '========================================================================
                var_artikal_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(e.Cell.Row.Cells("ar_naziv").Value)
                var_cijena_artikla = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(e.Cell.Row.Cells("rs_cijena").Value))

                DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), mod_LANGUAGE.str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))
                '========================================================================

            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every cell that gains focus is selected, taken out of edit mode and set to Disabled. It
    ''' stays locked until KeyPress re-enables it for the allowed columns.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterCellActivate
        Try
            Dim varACTIVE_CELL_ACTIVE As Infragistics.Win.UltraWinGrid.UltraGridCell = UltraGrid_Main.ActiveCell
            If (varACTIVE_CELL_ACTIVE Is Nothing = False) Then
                varACTIVE_CELL_ACTIVE.Selected = True
                UltraGrid_Main.PerformAction(UltraGridAction.ExitEditMode)
                varACTIVE_CELL_ACTIVE.Activation = Activation.Disabled

                ' In an empty add row, landing on any column other than ar_sifra_barcode or
                ' ar_naziv sends focus back to the new-row cell. The code column and the name
                ' column are the only entry points for a new item.
                If (varACTIVE_CELL_ACTIVE.Row.IsAddRow = True) Then
                    If (IsDBNull(varACTIVE_CELL_ACTIVE.Row.Cells("ar_sifra_barcode").Value) = True) Then
                        If (varACTIVE_CELL_ACTIVE.Column.Key <> "ar_sifra_barcode") And (varACTIVE_CELL_ACTIVE.Column.Key <> "ar_naziv") Then
                            UltraGrid_Main_NEW_ROW_CELL()
                            Return
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Handles cancelling an edit of the code column, for example with Escape. Pending data is
    ''' committed and focus is put back on the new-row cell.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterCellCancelUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles UltraGrid_Main.AfterCellCancelUpdate
        Try
            Dim varACTIVE_CELL_ACTIVE As Infragistics.Win.UltraWinGrid.UltraGridCell = UltraGrid_Main.ActiveCell
            If (varACTIVE_CELL_ACTIVE Is Nothing = False) Then

                If (e.Cell.Column.Key = "ar_sifra_barcode") Then

                    UltraGrid_Main.UpdateData()
                    UltraGrid_Main_NEW_ROW_CELL()

                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Row selection follows activation, so the highlighted row is always the active one.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after a row is committed. A row committed without ar_sifra_barcode, such as a blank add
    ''' row, is dropped.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles UltraGrid_Main.AfterRowUpdate
        Try
            If (IsDBNull(e.Row.Cells("ar_sifra_barcode").Value) = True) Then
                e.Row.Delete(False)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760018" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Undoes the Disabled state set by AfterCellActivate, but only in the permitted cases. These
    ''' are: the code column in the add row, the quantity column in existing rows, and the name
    ''' column in the add row, which opens article entry. For any printable key, the edit-mode block
    ''' below then makes the typed character replace the cell's content.
    ''' </summary>
    Private Sub UltraGrid_Main_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UltraGrid_Main.KeyPress

        Try
            Dim newActiveCell As Infragistics.Win.UltraWinGrid.UltraGridCell = UltraGrid_Main.ActiveCell
            If (newActiveCell.Column.Key = "ar_sifra_barcode") Then

                If (newActiveCell.Row.IsAddRow = True) Then
                    newActiveCell.Activation = Activation.AllowEdit
                End If

            ElseIf (newActiveCell.Column.Key = "rs_kolicina") Then

                If (newActiveCell.Row.IsAddRow = False) Then
                    ' Letters are swallowed in the quantity cell. Digits, separators and control
                    ' keys still pass.
                    If Char.IsLetter(e.KeyChar) Then
                        e.Handled = True
                        Return
                    End If
                    newActiveCell.Activation = Activation.AllowEdit
                End If
            ElseIf (newActiveCell.Column.Key = "ar_naziv") Then

                If (newActiveCell.Row.IsAddRow = True) Then

                    If (Char.IsLetter(e.KeyChar) = True) Or (Char.IsDigit(e.KeyChar) = True) Then
                        ' A letter or digit typed in the add row's name cell opens
                        ' StartOption_UNOS_ARTIKLA, seeded with that character. Execution then
                        ' continues into the edit-mode block below.
                        StartOption_UNOS_ARTIKLA(e.KeyChar)
                    End If
                End If
            End If


            If (newActiveCell Is Nothing = False) Then
                If (newActiveCell.IsInEditMode = False) Then
                    If (newActiveCell.CanEnterEditMode = True) Then
                        ' Control characters such as Backspace, Tab or Enter never start editing
                        ' here.
                        If (Char.IsControl(e.KeyChar) = False) Then
                            UltraGrid_Main.PerformAction(UltraGridAction.EnterEditMode)
                            ' Editing continues only if edit mode really started and the same cell
                            ' is still active. EnterEditMode can fail, or activation can move to
                            ' another cell.
                            If (UltraGrid_Main.ActiveCell Is newActiveCell) AndAlso (newActiveCell.IsInEditMode) Then
                                Dim ACTIVE_CELL_EDITOR As Infragistics.Win.EmbeddableEditorBase = UltraGrid_Main.ActiveCell.EditorResolved

                                If ACTIVE_CELL_EDITOR.SupportsSelectableText Then
                                    ACTIVE_CELL_EDITOR.SelectionStart = 0
                                    ACTIVE_CELL_EDITOR.SelectionLength = ACTIVE_CELL_EDITOR.TextLength

                                    ' Masked editors only have their selection cleared, and the
                                    ' key is left unhandled so the mask editor inserts it itself.
                                    ' Other editors get the key as their whole value with the
                                    ' caret at the end. Setting Handled stops the key from being
                                    ' inserted a second time. For example, a cell showing "3"
                                    ' becomes "5" when 5 is typed, not "35".
                                    If (TypeOf ACTIVE_CELL_EDITOR Is Infragistics.Win.EditorWithMask) Then
                                        ACTIVE_CELL_EDITOR.SelectedText = String.Empty
                                    Else
                                        ACTIVE_CELL_EDITOR.Value = New String(e.KeyChar, 1)
                                        ACTIVE_CELL_EDITOR.SelectionLength = 0
                                        ACTIVE_CELL_EDITOR.SelectionStart = ACTIVE_CELL_EDITOR.TextLength
                                        e.Handled = True

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760019" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Only Enter is acted on here. Enter in an editing code cell exits edit mode, which triggers
    ''' the AfterCellUpdate lookup, and Handled blocks the grid's default Enter action. Enter in an
    ''' editing quantity cell exits without Handled, so the default action also runs. Enter on a
    ''' cell that is not being edited jumps to the new-row cell.
    ''' </summary>
    Private Sub UltraGrid_Main_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles UltraGrid_Main.KeyDown

        Try
            Dim ACTIVE_CELL As Infragistics.Win.UltraWinGrid.UltraGridCell = UltraGrid_Main.ActiveCell

            If (ACTIVE_CELL Is Nothing = False) Then
                If (e.KeyData = System.Windows.Forms.Keys.Enter) = True Then

                    If (UltraGrid_Main.ActiveCell.IsInEditMode = True) Then

                        If (UltraGrid_Main.ActiveCell.Column.Key = "ar_sifra_barcode") Then

                            UltraGrid_Main.PerformAction(UltraGridAction.ExitEditMode)
                            e.Handled = True

                        ElseIf (UltraGrid_Main.ActiveCell.Column.Key = "rs_kolicina") Then

                            UltraGrid_Main.PerformAction(UltraGridAction.ExitEditMode)

                        End If
                    Else
                        UltraGrid_Main_NEW_ROW_CELL()
                    End If
                End If
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760020" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs when an entered value cannot be stored in its cell. The grid's error dialog is
    ''' suppressed, the typed value is not restored, and edit mode is left. The data is then
    ''' committed, and for the code column focus returns to the new-row cell.
    ''' </summary>
    Private Sub UltraGrid_Main_CellDataError(ByVal sender As Object, ByVal e As CellDataErrorEventArgs) Handles UltraGrid_Main.CellDataError
        Try
            Dim ACTIVE_CELL As Infragistics.Win.UltraWinGrid.UltraGridCell = UltraGrid_Main.ActiveCell
            If (ACTIVE_CELL Is Nothing = False) Then

                e.RaiseErrorEvent = False 'To stop the error dialog from popping up.
                e.RestoreOriginalValue = False 'Restores the original value if set to true.
                e.StayInEditMode = False 'To stop the editing mode.

                UltraGrid_Main.PerformAction(UltraGridAction.ExitEditMode)
                UltraGrid_Main.UpdateData()

                If (ACTIVE_CELL.Column.Key = "ar_sifra_barcode") Then
                    UltraGrid_Main_NEW_ROW_CELL()
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760021" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "PRIVATE DEDICATED FUNCTIONS"

    ''' <summary>
    ''' Looks for the first grid row with the same article id and exactly the same price (rs_cijena)
    ''' as the offer line. Prices are compared as Double equality, so the same article at another
    ''' price is not merged. On a match, the offer quantity is added to that row and totals and
    ''' display are refreshed, and the function returns True. With no match it returns False. After
    ''' a logged exception it also falls through and returns False, the Boolean default.
    ''' </summary>
    Private Function UltraGrid_Main_INCREASE_ARTIKAL_FROM_PONUDA_IF_EXISTS(ByVal ponuda_row_view As DataRowView) As Boolean
        Try

            Dim return_MATCH_FOUND_PONUDA_ARTIKAL As Boolean = False
            Dim SELECTED_VALUE_pns_artikal_id_fk As Integer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(ponuda_row_view("pns_artikal_id_fk"))
            Dim SELECTED_VALUE_pns_cijena As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ponuda_row_view("pns_cijena"))
            Dim SELECTED_VALUE_pns_kolicina As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ponuda_row_view("pns_kolicina"))


            Dim xx As Integer

            For xx = 0 To Me.UltraGrid_Main.Rows.Count - 1


                If (SELECTED_VALUE_pns_artikal_id_fk = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.Rows(xx).Cells("rs_artikal_id_fk").Value)) _
                    And _
                    (SELECTED_VALUE_pns_cijena = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(xx).Cells("rs_cijena").Value)) Then


                    ' The row must be made active first, because the following lines read and
                    ' write it through ActiveRow.
                    Me.UltraGrid_Main.Rows(xx).Activate()
                    Me.UltraGrid_Main.Rows(xx).Selected = True

                    Dim newKolicina As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value)

                    newKolicina = newKolicina + SELECTED_VALUE_pns_kolicina


                    ' The summed quantity is capped at one below the configured maximum. For
                    ' example, with a maximum of 1000, an existing 998 plus an offered 5 gives
                    ' 1003, which is cut to 999.
                    If (newKolicina > (mod_CONFIGURATION.varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1)) Then
                        newKolicina = mod_CONFIGURATION.varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1
                    End If

                    Me.UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value = newKolicina

                    ' The quantity was set in code outside edit mode, so AfterCellUpdate returns
                    ' early. The row's amounts are therefore recomputed explicitly here.
                    UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(Me.UltraGrid_Main.ActiveRow)


                    '========================================================================
                    var_artikal_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.Rows(xx).Cells("ar_naziv").Value)
                    var_cijena_artikla = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.Rows(xx).Cells("rs_cijena").Value))
                    '========================================================================

                    return_MATCH_FOUND_PONUDA_ARTIKAL = True


                    ' UpdateData commits the grid change to its data source before the totals are
                    ' recalculated from it.
                    Me.UltraGrid_Main.UpdateData()
                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues()

                    DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), mod_LANGUAGE.str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

                    ' Only the first matching row is increased. Any later duplicate rows are left
                    ' unchanged.
                    Exit For

                End If


            Next

            Return return_MATCH_FOUND_PONUDA_ARTIKAL

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770021" & vbNewLine & ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Builds a new item record from an article grid row with a given quantity and price. It
    ''' computes the discount against ar_cijena_mpc_1, the gross amounts, the return fee and the
    ''' tax, and appends the record to StavkeRacunaDView. It then selects and activates the new grid
    ''' row, commits, and refreshes totals and the customer display. The var_ fields written here
    ''' are shared with the other handlers and keep this article's values afterwards.
    ''' </summary>
    Private Sub UltraGrid_Main_ADD_ARTIKAL_ULTRAGRIDROW_WITH_KOLICINA_CIJENA(ByVal article_row As UltraGridRow, ByVal newKolicina As Double, ByVal newCijena As Double)

        Try

            ' An article with no tax reference (ar_pdv_fk is DBNull) gets a rate of 0. Otherwise
            ' the rate is taken from gpdv_postotak.
            If (IsDBNull(article_row.Cells("ar_pdv_fk").Value) = True) Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("gpdv_postotak").Value))
            End If

            var_pdv_postotak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_pdv_postotak, 2)

            var_artikal_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(article_row.Cells("ar_naziv").Value)

            var_cijena_artikla_MPC_1 = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("ar_cijena_mpc_1").Value))
            var_cijena_artikla_MPC_2 = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("ar_cijena_mpc_2").Value))
            var_cijena_artikla_MPC_3 = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("ar_cijena_mpc_3").Value))
            var_cijena_artikla_VPC = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("ar_cijena_vpc").Value))

            var_povratna_naknada = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(article_row.Cells("ar_povratna_naknada").Value))

            var_cijena_artikla = newCijena


            ' The discount is the percentage by which the given price falls below MPC_1. For
            ' example, MPC_1 10.00 and price 8.00 give 100 - 800 / 10 = 20. A zero MPC_1 gives 0
            ' rather than dividing by zero, and a price above MPC_1 gives a negative discount.
            If (var_cijena_artikla_MPC_1 <> 0) Then
                var_popust = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(100 - ((100 * var_cijena_artikla) / var_cijena_artikla_MPC_1), 2)
            Else
                var_popust = 0
            End If

            ' The undiscounted and actual line amounts are both price times quantity. For example,
            ' 10.00 × 3 = 30.00 and 8.00 × 3 = 24.00, each passed to mod_public_ROUND_DOUBLE with
            ' 2 places.
            var_iznos_bez_popusta = (var_cijena_artikla_MPC_1 * newKolicina)
            var_iznos = (var_cijena_artikla * newKolicina)

            var_iznos_bez_popusta = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            var_iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos, 2)


            var_povratna_naknada_tot = (var_povratna_naknada * newKolicina)

            ' Tax is extracted from a tax-inclusive amount after taking off the total return fee.
            ' For example, an amount of 12.50 with a 0.50 fee at 25 gives 12.00 × 25 / 125 = 2.40.
            var_pdv_iznos = ((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak) / (100 + var_pdv_postotak)
            var_pdv_iznos = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            Dim newNULL As DataRowView = v_Current_RACUN.StavkeRacunaDView.AddNew()

            newNULL("rs_id_pk") = -1
            newNULL("rs_racun_id_fk") = -1
            newNULL("rs_artikal_id_fk") = article_row.Cells("ar_id_pk").Value

            ' The article code goes into ar_sifra_barcode as well as ar_sifra. The DBNull checks
            ' in the handlers above would otherwise delete this row.
            newNULL("ar_sifra_barcode") = article_row.Cells("ar_sifra").Value
            newNULL("ar_sifra") = article_row.Cells("ar_sifra").Value

            newNULL("ar_kpd_sifra") = article_row.Cells("ar_kpd_sifra").Value

            newNULL("ar_barcode") = article_row.Cells("ar_barcode").Value

            newNULL("ar_naziv") = article_row.Cells("ar_naziv").Value
            newNULL("ar_jmj") = article_row.Cells("ar_jmj").Value


            'PDV
            newNULL("rs_gpdv_id_fk") = article_row.Cells("ar_pdv_fk").Value
            newNULL("gpdv_postotak") = article_row.Cells("gpdv_postotak").Value
            newNULL("gpdv_name") = article_row.Cells("gpdv_name").Value
            newNULL("gpdv_type") = article_row.Cells("gpdv_type").Value
            newNULL("gpdv_text_porezne_obveze") = article_row.Cells("gpdv_text_porezne_obveze").Value
            'PDV

            newNULL("rs_cijena_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)

            newNULL("rs_popust") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_popust, 2)
            newNULL("rs_cijena") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)

            newNULL("rs_iznos_bez_popusta") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)

            newNULL("rs_pdv") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)
            newNULL("rs_iznos") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_iznos, 2)

            newNULL("rs_pov_naknada") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_povratna_naknada, 2)
            newNULL("rs_tot_pov_naknada") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_povratna_naknada_tot, 2)

            newNULL("rs_description") = article_row.Cells("ar_description").Value

            ' Quantity is kept to three decimal places, while the money fields above are kept to
            ' two.
            newNULL("rs_kolicina") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(newKolicina, 3)

            ' EndEdit commits the new record into the view. The lines below then address it as the
            ' grid's last row, Rows.Count - 1.
            newNULL.EndEdit()

            UltraGrid_Main.Rows(UltraGrid_Main.Rows.Count - 1).PerformAutoSize()

            UltraGrid_Main.Rows(UltraGrid_Main.Rows.Count - 1).Selected = True
            UltraGrid_Main.Rows(UltraGrid_Main.Rows.Count - 1).Activate()

            UltraGrid_Main.UpdateData()

            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()

            ' This runs after the recalculation, so the customer display shows the total that
            ' already includes the new item.
            DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), mod_LANGUAGE.str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760024" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

End Class
