' Runs the touch-screen bill screen: it recalculates a bill line after its quantity changes, moves
' the selection in the bill grid, and sends keyboard input either to the barcode listener or to
' the Escape action. It turns a scanned or touched article into a price based on the configured
' discount type, then adds it to the grid. It also builds and lays out the touch group and article
' panels, and dispatches every menu button by its control name. The barcode and touch handlers
' share the var_ price fields, which they set before passing the price to the grid add routine.
' After a line changes, v_Current_RACUN totals are recomputed and redisplayed.
Imports System.Data.SqlClient
Imports System.Math
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Reporting.WinForms
Imports Gma.QrCodeNet.Encoding.Windows.Render


Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl

    '-------------------------------------------------------------------------------
    Private Sub UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(ByVal CurrentBillRow As UltraGridRow)
        ' Reads the line's stored unit prices, deposit and quantity, rounds prices to 2 decimals
        ' and quantity to 4, and writes back the derived amounts. The VAT is taken out of the
        ' gross amount net of deposit. Example: price 12.50, quantity 2, deposit 0.50, rate 25
        ' gives rs_iznos 25.00, deposit total 1.00 and VAT (24.00*25)/125 = 4.80.
        Try
            var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(CurrentBillRow.Cells("ar_naziv").Value) ' string
            ' A line with no VAT group key is treated as 0 %, so gpdv_postotak is not read and the
            ' line's VAT comes out as 0.
            If CurrentBillRow.Cells("rs_gpdv_id_fk").Value Is DBNull.Value Then
                var_pdv_postotak = 0
            Else
                var_pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("gpdv_postotak").Value)
            End If
            var_pdv_postotak = mod_public_ROUND_DOUBLE(var_pdv_postotak, 2)
            '
            var_cijena_artikla_MPC_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("rs_cijena_bez_popusta").Value)
            var_cijena_artikla_MPC_1 = mod_public_ROUND_DOUBLE(var_cijena_artikla_MPC_1, 2)
            var_cijena_artikla = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("rs_cijena").Value)
            var_cijena_artikla = mod_public_ROUND_DOUBLE(var_cijena_artikla, 2)
            var_povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("rs_pov_naknada").Value)
            var_povratna_naknada = mod_public_ROUND_DOUBLE(var_povratna_naknada, 2)
            var_kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(CurrentBillRow.Cells("rs_kolicina").Value)
            var_kolicina = mod_public_ROUND_DOUBLE(var_kolicina, 4)
            ' The undiscounted amount uses rs_cijena_bez_popusta while rs_iznos uses rs_cijena, so
            ' the gap between the two cells is the line's discount.
            var_iznos_bez_popusta = mod_public_ROUND_DOUBLE((var_cijena_artikla_MPC_1 * var_kolicina), 2)
            var_iznos = mod_public_ROUND_DOUBLE((var_cijena_artikla * var_kolicina), 2)
            ' The deposit total is left unrounded here and rounded only when written to its cell,
            ' so the VAT step subtracts the exact product.
            var_povratna_naknada_tot = (var_povratna_naknada * var_kolicina)
            ' PDV u cijeni => pdv = osnovica * (pdv/100)
            var_pdv_iznos = mod_public_ROUND_DOUBLE((((var_iznos - var_povratna_naknada_tot) * var_pdv_postotak) / (100 + var_pdv_postotak)), 2)

            'set all values
            CurrentBillRow.Cells("rs_tot_pov_naknada").Value = mod_public_ROUND_DOUBLE(var_povratna_naknada_tot, 2)
            CurrentBillRow.Cells("rs_iznos_bez_popusta").Value = mod_public_ROUND_DOUBLE(var_iznos_bez_popusta, 2)
            CurrentBillRow.Cells("rs_iznos").Value = mod_public_ROUND_DOUBLE(var_iznos, 2)
            CurrentBillRow.Cells("rs_pdv").Value = mod_public_ROUND_DOUBLE(var_pdv_iznos, 2)

            ' Commits the edited cells to the grid's bound data before the bill totals are
            ' recomputed, so anything reading that data next sees the new amounts.
            Me.UltraGrid_Main.UpdateData()

            ' Totals must be recomputed before redisplay and before the customer display, because
            ' the display line shows Total_Ukupno.
            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            Me.ReDisplay_TotalValues()
            'VFD display in bottom or upper mode
            mod_DISPLAY_KUPAC.DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), mod_LANGUAGE.str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Catch ex As Exception
            ' Failures are only logged under a fixed code and not rethrown, so cells written
            ' before the error keep their new values.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770030" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '---------------------------------------------------------------------------------------------------
    Private Sub UltraGrid_Main_Navigate_FIRST()
        ' Clears any selection, then selects and activates the first row. On an empty grid the
        ' method exits with nothing selected.
        Try
            Me.UltraGrid_Main.Selected.Rows.Clear()
            Dim row As UltraGridRow = Me.UltraGrid_Main.GetRow(ChildRow.First)
            If row Is Nothing Then Exit Sub
            row.Selected = True
            row.Activate()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770031" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Moves one row up from the active row. With no active row it starts at the first row. On the
    ''' top row the same row is simply reselected, with no wrap to the bottom.
    ''' </summary>
    Private Sub UltraGrid_Main_Navigate_UP()
        Try
            Me.UltraGrid_Main.Selected.Rows.Clear()
            Dim row As UltraGridRow
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then
                row = Me.UltraGrid_Main.GetRow(ChildRow.First)
            Else
                row = Me.UltraGrid_Main.ActiveRow
                If row.HasPrevSibling() Then row = row.GetSibling(SiblingRow.Previous)
            End If
            If row Is Nothing Then Exit Sub
            row.Selected = True
            row.Activate()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770032" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the upward move: one row down, starting at the first row when none is active. It
    ''' stays on the last row instead of wrapping.
    ''' </summary>
    Private Sub UltraGrid_Main_Navigate_DOWN()
        Try
            Me.UltraGrid_Main.Selected.Rows.Clear()
            Dim row As UltraGridRow
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then
                row = Me.UltraGrid_Main.GetRow(ChildRow.First)
            Else
                row = Me.UltraGrid_Main.ActiveRow
                If row.HasNextSibling() Then row = row.GetSibling(SiblingRow.Next)
            End If
            If row Is Nothing Then Exit Sub
            row.Selected = True
            row.Activate()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770033" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Selects and activates the last row. As with the first-row move, an empty grid leaves the
    ''' selection cleared.
    ''' </summary>
    Private Sub UltraGrid_Main_Navigate_LAST()
        Try
            Me.UltraGrid_Main.Selected.Rows.Clear()
            Dim row As UltraGridRow = Me.UltraGrid_Main.GetRow(ChildRow.Last)
            If row Is Nothing Then Exit Sub
            row.Selected = True
            row.Activate()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770034" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '---------------------------------------------------------------------------------------------------
    Public Sub UC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' While a scanner is in use, Return ends the code and letters or digits feed the listener;
        ' both are consumed here. Every other key falls through to the normal key handling below.
        Try
            If varConfig_BARCODE_SCANNER.BarCode_IsUsed Then
                If e.KeyData = Keys.Return Then
                    PS2_barcode_lisener.EnterReceived()
                    Exit Sub
                End If
                ' The character comes from the key code rather than the typed character, so letter
                ' keys arrive as uppercase characters.
                Dim ch As Char = Chr(e.KeyValue)
                If Char.IsNumber(ch) Or Char.IsLetter(ch) Then
                    PS2_barcode_lisener.NewCharReceived(ch)
                    Exit Sub
                End If
            End If
            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Select Case e.KeyCode
                ' Escape runs the same back action as the btn_main_POVRATAK button.
                Case Keys.Escape
                    StartOptionMain_POVRATAK()
                Case Else
                    'na sve ostale nista
            End Select '---e.KeyCode
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119774537" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The parser returns the matched article row, the quantity and the barcode as it calculated
    ''' it. A found article is priced and added as a new line with that quantity. When nothing
    ''' matches, a triple beep and a timed error dialog follow.
    ''' </summary>
    Public Sub EVENT_HANDLER_BarCodeRecieved(ByVal in_CodeText As String)
        Try
            Dim return_object As cls_rest_BARCODE_RESULT
            return_object = mod_BARCODE.mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_MAIN(in_CodeText)

            ' A non-null Article_Row means the barcode resolved to an article.
            If return_object.Article_Row Is Nothing = False Then
                var_cijena_artikla_MPC_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(return_object.Article_Row.Item("ar_cijena_mpc_1"))
                var_cijena_artikla_MPC_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(return_object.Article_Row.Item("ar_cijena_mpc_2"))
                var_cijena_artikla_MPC_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(return_object.Article_Row.Item("ar_cijena_mpc_3"))
                var_cijena_artikla_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(return_object.Article_Row.Item("ar_cijena_vpc"))
                ' A zero second or third retail price falls back to the first, so discount types 2
                ' and 3 never pick a zero price when the first price is set.
                If var_cijena_artikla_MPC_2 = 0 Then var_cijena_artikla_MPC_2 = var_cijena_artikla_MPC_1
                If var_cijena_artikla_MPC_3 = 0 Then var_cijena_artikla_MPC_3 = var_cijena_artikla_MPC_1
                ' PopustType picks the unit price: 2 and 3 use the alternate retail prices, 4
                ' applies a percentage to the first price, and any other value uses the first
                ' price. Example for type 4: price 20.00 with PopustPostotak 15 gives 20*(85)/100
                ' = 17.00.
                Select Case varConfig_DISCOUNT.PopustType
                    Case 2
                        var_cijena_artikla = var_cijena_artikla_MPC_2
                    Case 3
                        var_cijena_artikla = var_cijena_artikla_MPC_3
                    Case 4
                        var_cijena_artikla = var_cijena_artikla_MPC_1 * (100 - varConfig_DISCOUNT.PopustPostotak) / 100
                    Case Else 'Case 1
                        var_cijena_artikla = var_cijena_artikla_MPC_1
                End Select
                '
                UltraGrid_Main_ADD_ARTIKAL_DATAROW_WITH_KOLICINA_CIJENA(return_object.Article_Row, return_object.Kolicina, var_cijena_artikla)
                '
                If varConfig_BARCODE_SCANNER.BarCode_SoundSignal Then mod_Audio_PLAY_BEEP_X_1()

            Else
                'display ERROR MESSAGE
                If varConfig_BARCODE_SCANNER.BarCode_SoundSignal Then mod_Audio_PLAY_BEEP_X_3()
                ' The message names the barcode as calculated by the parser, which lets the
                ' operator see what was actually read.
                Dim str_error As String = mod_LANGUAGE.str_UC_Djelatnik_MsgBox_BarCodeNoArticles & " - " & return_object.CalculatedBarCode & "."
                Dim frmMsg_GET As New frm_Pub_MESSAGEBOX_TIMER(str_error, Enum_MessageBox.MSG_ERROR)
                ' The dialog is modal, so scanning and input stop until it closes.
                frmMsg_GET.ShowDialog()
            End If
            '
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770038" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '
    'TOUCH_SCREEN
    Public Sub Load_Touch_ARTIKLI()
        ' Rebuilds both touch panels from var_TouchArtikliObj and wires the article click event.
        ' The new group and article panels are then hosted, and the first group is selected before
        ' layout.
        Try
            Me.panel_SUB_ARTIKLI.Controls.Clear()
            Me.panel_SUB_TOUCH_GRUPE.Controls.Clear()

            Dim GRUPA_TOUCH_SCREEN_Gui_List_OBJ As New cls_osn_GRUPA_TOUCH_SCREEN_Gui_List(var_TouchArtikliObj)
            AddHandler GRUPA_TOUCH_SCREEN_Gui_List_OBJ.Event_Button_ARTIKAL_Clicked, AddressOf EventHandler_Button_ARTIKAL_Clicked

            Me.panel_SUB_ARTIKLI.Controls.Add(GRUPA_TOUCH_SCREEN_Gui_List_OBJ.v_Panel_ARTIKLI)
            Me.panel_SUB_TOUCH_GRUPE.Controls.Add(GRUPA_TOUCH_SCREEN_Gui_List_OBJ.v_Panel_TOUCH_GRUPE)
            ' Each row of touch groups takes 40 pixels; for example, 3 vertical rows give a height
            ' of 120. This height is set before the resize call below, so the layout that follows
            ' uses it.
            Me.panel_SUB_TOUCH_GRUPE.Height = (40 * GRUPA_TOUCH_SCREEN_Gui_List_OBJ.var_Matrix_Touch_Groups_VERTICAL)

            GRUPA_TOUCH_SCREEN_Gui_List_OBJ.Select_TAB_Touch_Grupa_FIRST()
            Me.Panel_Main_Resize(Nothing, Nothing)
            ' 
        Catch ex As Exception
            ' Unlike the grid recalculation, errors here are both shown to the user and logged.
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770100" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a touched article button into a bill line, priced with the same discount-type rules as
    ''' the barcode path.
    ''' </summary>
    Public Sub EventHandler_Button_ARTIKAL_Clicked(ByVal in_Artikal_TAG As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal)
        Try
            ' Touches are ignored while bill closing is active, so lines cannot be added during
            ' closing.
            If varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = True Then Exit Sub
            Dim row As DataRow = modDjelatnik_Get_ARTIKAL_BySifra_Row(in_Artikal_TAG.Sifra)
            ' An article code that resolves to no row is silently ignored.
            If row Is Nothing Then Exit Sub
            var_cijena_artikla_MPC_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("ar_cijena_mpc_1"))
            var_cijena_artikla_MPC_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("ar_cijena_mpc_2"))
            var_cijena_artikla_MPC_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("ar_cijena_mpc_3"))
            var_cijena_artikla_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(row.Item("ar_cijena_vpc"))
            If var_cijena_artikla_MPC_2 = 0 Then var_cijena_artikla_MPC_2 = var_cijena_artikla_MPC_1
            If var_cijena_artikla_MPC_3 = 0 Then var_cijena_artikla_MPC_3 = var_cijena_artikla_MPC_1
            Select Case varConfig_DISCOUNT.PopustType
                Case 2
                    var_cijena_artikla = var_cijena_artikla_MPC_2
                Case 3
                    var_cijena_artikla = var_cijena_artikla_MPC_3
                Case 4
                    var_cijena_artikla = var_cijena_artikla_MPC_1 * (100 - varConfig_DISCOUNT.PopustPostotak) / 100
                Case Else 'Case 1
                    var_cijena_artikla = var_cijena_artikla_MPC_1
            End Select
            '
            Dim b_res As Boolean = False
            ' With automatic quantity on, an existing line for the article may be increased
            ' instead of adding one. If that returns False, or the option is off, b_res stays
            ' False and a new line with quantity 1 is added.
            If varConfig_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_AUTO_KOLICINA = True Then
                b_res = UltraGrid_Main_INCREASE_ARTIKAL_IF_EXISTS(row)
            End If
            If b_res = False Then
                UltraGrid_Main_ADD_ARTIKAL_DATAROW_WITH_KOLICINA_CIJENA(row, 1, var_cijena_artikla)
            End If
            '
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770101" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stacks the article panel at the top, filling the width, with the group panel directly below
    ''' it. Example: a main height of 600 with groups at 120 gives articles 480 high at y 0, and
    ''' groups at y 480.
    ''' </summary>
    Private Sub panel_MAIN_TOUCH_ARTIKLI_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panel_MAIN_TOUCH_ARTIKLI.Resize
        Try
            Me.panel_SUB_ARTIKLI.Width = Me.panel_MAIN_TOUCH_ARTIKLI.Width
            Me.panel_SUB_ARTIKLI.Height = (Me.panel_MAIN_TOUCH_ARTIKLI.Height - Me.panel_SUB_TOUCH_GRUPE.Height)
            Me.panel_SUB_ARTIKLI.Location = New Point(0, 0)
            Me.panel_SUB_TOUCH_GRUPE.Width = Me.panel_MAIN_TOUCH_ARTIKLI.Width
            Me.panel_SUB_TOUCH_GRUPE.Location = New Point(0, Me.panel_SUB_ARTIKLI.Height)
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770102" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    '================================================================================================================================================
    '================================================================================================================================================
    Private Sub btn_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles btn_menu_AKCIJE_STAVKE.Click, btn_menu_SPLITTER_UP.Click, btn_menu_SPLITTER_DOWN.Click _
      , btn_menu_KOL_MINUS.Click, btn_menu_KOL_PLUS.Click, btn_menu_LIST_UP.Click, btn_menu_LIST_DOWN.Click, btn_menu_SIFRA.Click, btn_menu_KOL.Click, btn_menu_DODAJ_ARTIKAL.Click, btn_menu_BRISI_STAVKU.Click, btn_menu_BRISI_SVE_STAVKE.Click, btn_main_POVRATAK.Click _
      , btn_main_ZAKLJUCAK.Click, btn_main_ZAKLJUCAK_OPCIJE.Click, btn_main_AKCIJE.Click, btn_main_KALKULATOR.Click, btn_main_IZBORNIK.Click, btn_main_LADICA.Click, btn_main_CUSTOM_1.Click, btn_main_CUSTOM_2.Click, btn_main_CUSTOM_3.Click, btn_main_CUSTOM_4.Click
        ' One handler serves every listed button and dispatches on the control's Name, so a
        ' renamed button matches no Case and does nothing.
        Try
            Dim btn As UltraButton = CType(sender, UltraButton)
            Select Case btn.Name
                Case "btn_main_POVRATAK"
                    StartOptionMain_POVRATAK()

                Case "btn_main_ZAKLJUCAK"
                    ' The closing info is reset each time so choices from the previous bill do not
                    ' carry over. Payment-type selection is forced only when the configuration
                    ' makes it mandatory.
                    Pub_ZakljucakInfoObj.ResetAll()
                    If varConfig_RAD_RACUNI.varConfig_OBAVEZAN_ODABIR_PLACANJA Then
                        Pub_ZakljucakInfoObj.Is_Vrsta_placanja = True
                    End If
                    StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, Pub_ZakljucakInfoObj)

                Case "btn_main_ZAKLJUCAK_OPCIJE"
                    StartSelectedOption_ZAKLJUCAK_RACUNA_OPCIJE()
                Case "btn_main_AKCIJE"
                    StartSelectedOption_AKCIJE()

                Case "btn_main_KALKULATOR"
                    memFrm_Calculator.ShowDialog()

                Case "btn_main_IZBORNIK"
                    StartSelectedOption_IZBORNIK()

                Case "btn_main_LADICA"
                    ' The cash drawer is opened through the POS printer using the drawer print
                    ' index, with the other print arguments left as Nothing.
                    Dim POS_PRINTER_LADICA As New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                    POS_PRINTER_LADICA.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT___L_A_D_I_C_A, Nothing, Nothing, Nothing)

                Case "btn_menu_KOL_PLUS"
                    StartOption_GRID_KOLICINA_PLUS()
                Case "btn_menu_KOL_MINUS"
                    StartOption_GRID_KOLICINA_MINUS()

                Case "btn_menu_LIST_UP"
                    ' Up and down reuse the grid navigation methods above, so they stop at the
                    ' first or last row.
                    UltraGrid_Main_Navigate_UP()
                Case "btn_menu_LIST_DOWN"
                    UltraGrid_Main_Navigate_DOWN()

                Case "btn_menu_SIFRA"
                    StartOption_UNOS_SIFRE()
                Case "btn_menu_KOL"
                    StartOption_GRID_KOLICINA()
                Case "btn_menu_DODAJ_ARTIKAL"
                    StartOption_UNOS_ARTIKLA()

                Case "btn_menu_BRISI_STAVKU"
                    StartOption_BRISI_STAVKU()
                Case "btn_menu_BRISI_SVE_STAVKE"
                    StartOption_BRISI_SVE_STAVKE()
                Case "btn_menu_AKCIJE_STAVKE"
                    StartOption_STAVKA_RACUNA_OPCIJE()

                Case "btn_menu_SPLITTER_UP"
                    StartOption_SPLITTER_UP()
                Case "btn_menu_SPLITTER_DOWN"
                    StartOption_SPLITTER_DOWN()

                Case "btn_main_CUSTOM_1"
                    StartSelectedOption_CUSTOM_1()
                Case "btn_main_CUSTOM_2"
                    StartSelectedOption_CUSTOM_2()
                Case "btn_main_CUSTOM_3"
                    StartSelectedOption_CUSTOM_3()
                Case "btn_main_CUSTOM_4"
                    StartSelectedOption_CUSTOM_4()

            End Select
        Catch ex As Exception
            ' A sender that is not an UltraButton, or any failing action, ends here with a message
            ' box and a log entry.
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770046" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
End Class
