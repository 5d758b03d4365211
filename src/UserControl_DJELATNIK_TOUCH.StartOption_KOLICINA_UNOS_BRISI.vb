' Handles the touch-screen bill actions: raising, lowering or typing the quantity of the active
' grid row, adding an article by code or by picking it from a list, deleting one row or every row,
' moving the splitter, leaving for the main screen and running the configured custom option. Each
' quantity change writes the new value into the row's "rs_kolicina" cell and then calls
' UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE on that row. Adding and deleting rows work on
' v_Current_RACUN and refresh totals through Recalculate_TOTALS_BY_ARTIKLI and
' ReDisplay_TotalValues. Quantity limits come from varConfig_RAD_RACUNI. Every method catches its
' own exceptions and writes them to the error log with a code of its own.
Imports System.Net.Mail


Imports Newtonsoft
Imports Newtonsoft.Json

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Imports Microsoft

Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl

    'VARIABLES


    'START OPTIONS - BUTTONS ON FORM
    Public Sub StartOption_GRID_KOLICINA_PLUS()

        Try


            ' All quantity actions need an active row; without one, a timed error box is shown and
            ' nothing changes.
            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                Dim var_kolicina_artikla As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value)

                var_kolicina_artikla = var_kolicina_artikla + 1

                ' Skips zero when counting up from a negative quantity: -1 + 1 = 0 becomes 1.
                If var_kolicina_artikla = 0 Then
                    var_kolicina_artikla = 1
                End If

                ' The quantity is capped one below the configured maximum. With a maximum of 1000,
                ' 999 + 1 = 1000 is held at 999.
                If var_kolicina_artikla > varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1 Then

                    var_kolicina_artikla = varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1

                End If

                UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value = var_kolicina_artikla

                ' Writing the cell alone does not update the row's amounts, so the row
                ' recalculation must follow the write.
                Me.UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(UltraGrid_Main.ActiveRow)


            Else

                Dim frm_MsgOut As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                frm_MsgOut.ShowDialog()

            End If

        Catch ex As Exception

            Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgOut.ShowDialog()
            ' The numeric prefix differs in each method, so a log entry can be matched to the
            ' method that wrote it.
            mod_log_ErrorFileWrite("2501119770047" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Public Sub StartOption_GRID_KOLICINA_MINUS()

        Try


            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                Dim var_kolicina_artikla As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value)

                ' The result is a Double, so a fractional quantity keeps its decimals after
                ' subtracting: 2.5 - 1 = 1.5 is stored as 1.5.
                Dim var_kolicin_result As Double = var_kolicina_artikla - 1

                ' The result is zero only when the quantity was 1. With negatives disabled it
                ' stays at 1. With negatives enabled it jumps to -1, so zero is never stored.
                If var_kolicin_result = 0 Then
                    If varConfig_RAD_RACUNI.varConfig_NEGATIVNA_KOLICINA_ARTIKLA = False Then
                        'NOT ALLOWED
                        var_kolicin_result = 1 'ALLWAYS 1

                    Else
                        'MINUS IS ALLOWED

                        If var_kolicina_artikla > 0 Then
                            var_kolicin_result = -1 'SMANJUJ KOLICINU OD (1-)
                        Else
                            var_kolicin_result = +1 'POVECAJ KOLICINU OD (1+)
                        End If


                    End If


                ElseIf var_kolicin_result < 0 Then

                    ' With negatives disabled, any result below zero is reset to 1. For example,
                    ' 0.5 - 1 = -0.5 is stored as 1. With negatives enabled, the value is kept as
                    ' it is.
                    If varConfig_RAD_RACUNI.varConfig_NEGATIVNA_KOLICINA_ARTIKLA = False Then
                        'NOT ALLOWED
                        var_kolicin_result = 1 'ALLWAYS 1 <= 0 NOT ALLOWEDF

                    Else

                        'GO ON

                    End If

                Else

                    'NO PROBLEM - GO ON


                End If


                UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value = var_kolicin_result

                Me.UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(UltraGrid_Main.ActiveRow)


            Else

                Dim frm_MsgOut As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                frm_MsgOut.ShowDialog()

            End If

        Catch ex As Exception

            Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgOut.ShowDialog()
            mod_log_ErrorFileWrite("2501119770048" & vbNewLine & ex.ToString)

        End Try


    End Sub

    Public Sub StartOption_GRID_KOLICINA() 'OTVORI KEYBOARD ZA UNOS KOLICINE

        Try

            'VELIKI SLUCAJ, PLUS ILI MINUS

            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                'OPEN KORPA KEYBOARD

                Dim var_kolicina_artikla As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value)

                ' The keyboard opens with the current quantity and is told whether negative input
                ' is allowed. The same form instance is reused on every call, so its result fields
                ' hold only the last entry.
                memFrm_Touch_Keyboard_NUMBER.SetData(var_kolicina_artikla, frm_keyboard_Msg_UNOS_KOLICINE_ARTIKLA, varConfig_RAD_RACUNI.varConfig_NEGATIVNA_KOLICINA_ARTIKLA)
                memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                If memFrm_Touch_Keyboard_NUMBER.DialogResult = DialogResult.OK Then

                    ' An empty entry confirmed with OK leaves the quantity unchanged and skips the
                    ' recalculation.
                    If memFrm_Touch_Keyboard_NUMBER.keyboard_Value_Str = "" Then

                        Exit Sub

                    Else


                        ' The decimal setting decides whether the keyed value is kept as a Double
                        ' or converted to Integer by the assignment. Both branches apply the same
                        ' range rules.
                        If varConfig_RAD_RACUNI.varConfig_DECIMALNA_KOLICINA_ARTIKLA = True Then

                            Dim var_kolicin_result_D As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                            ' Values pass through mod_public_ROUND_DOUBLE with 3 before the range
                            ' checks, so the checks see the processed value.
                            var_kolicin_result_D = mod_public_ROUND_DOUBLE(var_kolicin_result_D, 3)

                            ' The checks run in this order: cap at maximum - 1, then replace zero
                            ' with 1, then replace a negative value with 1 unless negatives are
                            ' allowed. With a maximum of 100, an entry of 250 is stored as 99.
                            If var_kolicin_result_D > varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1 Then

                                var_kolicin_result_D = varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1

                            ElseIf var_kolicin_result_D = 0 Then

                                var_kolicin_result_D = 1


                            ElseIf var_kolicin_result_D < 0 Then

                                If varConfig_RAD_RACUNI.varConfig_NEGATIVNA_KOLICINA_ARTIKLA = False Then 'MIJENJAJ ALI PO MAXIMALNOM NEGATIVNOM
                                    var_kolicin_result_D = 1 'ALLWAYS 1 <= 0 NOT ALLOWEDF

                                End If

                            End If

                            UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value = var_kolicin_result_D


                        Else


                            Dim var_kolicin_result_I As Integer = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                            If var_kolicin_result_I > varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1 Then

                                var_kolicin_result_I = varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA - 1

                            ElseIf var_kolicin_result_I = 0 Then

                                var_kolicin_result_I = 1


                            ElseIf var_kolicin_result_I < 0 Then

                                If varConfig_RAD_RACUNI.varConfig_NEGATIVNA_KOLICINA_ARTIKLA = False Then 'MIJENJAJ ALI PO MAXIMALNOM NEGATIVNOM
                                    var_kolicin_result_I = 1 'ALLWAYS 1 <= 0 NOT ALLOWEDF

                                End If

                            End If

                            UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value = var_kolicin_result_I


                        End If

                        ' This runs only after an OK with a non-empty entry, whichever number
                        ' branch set the cell.
                        Me.UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(UltraGrid_Main.ActiveRow)


                    End If

                End If


            Else

                Dim frm_MsgOut As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                frm_MsgOut.ShowDialog()

            End If

        Catch ex As Exception

            Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgOut.ShowDialog()
            mod_log_ErrorFileWrite("2501119770049" & vbNewLine & ex.ToString)

        End Try


    End Sub


    Public Sub StartOption_UNOS_SIFRE()

        Try

            ' The condition holds when the filtered touch group value converts to True; for a
            ' number, any nonzero value does. Manual adding is then refused.
            If varConfig_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_ID Then

                Dim frm_MsgOut As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_AddArtikalNotAlowed_SpecificTG, Enum_MessageBox.MSG_ERROR)
                frm_MsgOut.ShowDialog()

                Exit Sub

            End If


            ' The full keyboard starts empty, and the typed text is looked up as either an article
            ' code or a barcode.
            memFrm_Touch_Keyboard_FULL.SetData("", 50, frm_keyboard_Msg_UNOS_SIFRE_ARTIKLA)
            memFrm_Touch_Keyboard_FULL.ShowDialog()

            If memFrm_Touch_Keyboard_FULL.DialogResult = DialogResult.OK Then

                Dim var_unos_sifre As String = memFrm_Touch_Keyboard_FULL.keyboard_string
                Dim rw_new As DataRow

                rw_new = modDjelatnik_Get_ARTIKAL_By_Sifra_Or_BarCode_Row(var_unos_sifre)

                ' No matching row means a timed "not found" message, and nothing is added.
                If rw_new Is Nothing = False Then

                    ' These prices are assigned to variables that are not local to this method, so
                    ' they keep the last added article's values after it returns.
                    var_cijena_artikla_MPC_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(rw_new("ar_cijena_mpc_1"))
                    var_cijena_artikla_MPC_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(rw_new("ar_cijena_mpc_2"))
                    var_cijena_artikla_MPC_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(rw_new("ar_cijena_mpc_3"))
                    var_cijena_artikla_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(rw_new("ar_cijena_vpc"))

                    ' A second or third price of zero falls back to the main price. An article
                    ' priced only in MPC_1 therefore still gets a price under discount types 2 and
                    ' 3.
                    If var_cijena_artikla_MPC_2 = 0 Then
                        var_cijena_artikla_MPC_2 = var_cijena_artikla_MPC_1
                    End If

                    If var_cijena_artikla_MPC_3 = 0 Then
                        var_cijena_artikla_MPC_3 = var_cijena_artikla_MPC_1
                    End If

                    'VAR CIJENA ARTIKLA FINAL
                    Select Case varConfig_DISCOUNT.PopustType
                        Case 2 'Ukljuceni Conderdeal Article - MPC_2
                            var_cijena_artikla = var_cijena_artikla_MPC_2

                        Case 3 ' ARTICLES 3rd PRICE - MPC_3
                            var_cijena_artikla = var_cijena_artikla_MPC_3

                        Case 4 ' AKCIJA NA SVE ARTIKLE / MAIN PRICE - MPC_1
                            ' The configured percentage is taken off the main price. MPC_1 = 10.00
                            ' with PopustPostotak = 15 gives 10.00 * 85 / 100 = 8.50.
                            var_cijena_artikla = var_cijena_artikla_MPC_1 * (100 - varConfig_DISCOUNT.PopustPostotak) / 100 'IZRACUN RAZLIKE

                        Case Else

                            var_cijena_artikla = var_cijena_artikla_MPC_1 'NOPOPUNE MAIN PRICE - MPC_1

                    End Select


                    ' The article is added with quantity 1 at the price chosen above, passing the
                    ' looked-up DataRow itself.
                    UltraGrid_Main_ADD_ARTIKAL_DATAROW_WITH_KOLICINA_CIJENA(rw_new, 1, var_cijena_artikla)


                Else

                    Dim frm_MsgOut As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticlesFound, Enum_MessageBox.MSG_ERROR)
                    frm_MsgOut.ShowDialog()

                End If


            End If


        Catch ex As Exception

            Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgOut.ShowDialog()
            mod_log_ErrorFileWrite("2501119770050" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Public Sub StartOption_UNOS_ARTIKLA()

        Try

            If varConfig_FILTIRANA_TOUCH_GRUPA.Touch_Screen_Grupa_ID Then

                Dim frm_MsgOut As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_AddArtikalNotAlowed_SpecificTG, Enum_MessageBox.MSG_ERROR)
                frm_MsgOut.ShowDialog()

                Exit Sub

            End If


            ' The picker form is reused between calls, and it is handed the character "0" before
            ' it is shown.
            memFrm_Artikli.SetPressedChar("0"c)
            memFrm_Artikli.ShowDialog()

            If memFrm_Artikli.DialogResult = DialogResult.OK Then


                ' OK with no selected row adds nothing.
                If memFrm_Artikli.sel_row IsNot Nothing Then

                    var_artikal_naziv = mod_convert_data_DB_To_APP_Get_TEXT(memFrm_Artikli.sel_row.Cells("ar_naziv").Value)
                    ' Unlike the code-entry path, this reads the article name and does not read
                    ' the VPC price. Prices come from the picker's grid row cells rather than a
                    ' DataRow.
                    var_cijena_artikla_MPC_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(memFrm_Artikli.sel_row.Cells("ar_cijena_mpc_1").Value)
                    var_cijena_artikla_MPC_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(memFrm_Artikli.sel_row.Cells("ar_cijena_mpc_2").Value)
                    var_cijena_artikla_MPC_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(memFrm_Artikli.sel_row.Cells("ar_cijena_mpc_3").Value)

                    If var_cijena_artikla_MPC_2 = 0 Then
                        var_cijena_artikla_MPC_2 = var_cijena_artikla_MPC_1
                    End If

                    If var_cijena_artikla_MPC_3 = 0 Then
                        var_cijena_artikla_MPC_3 = var_cijena_artikla_MPC_1
                    End If


                    'VAR CIJENA ARTIKLA FINAL
                    Select Case varConfig_DISCOUNT.PopustType
                        Case 2 'Ukljuceni Conderdeal Article - MPC_2
                            var_cijena_artikla = var_cijena_artikla_MPC_2

                        Case 3 ' ARTICLES 3rd PRICE - MPC_3
                            var_cijena_artikla = var_cijena_artikla_MPC_3

                        Case 4 ' AKCIJA NA SVE ARTIKLE / MAIN PRICE - MPC_1
                            var_cijena_artikla = var_cijena_artikla_MPC_1 * (100 - varConfig_DISCOUNT.PopustPostotak) / 100 'IZRACUN RAZLIKE

                        Case Else

                            var_cijena_artikla = var_cijena_artikla_MPC_1 'NOPOPUNE MAIN PRICE - MPC_1

                    End Select


                    ' Totals are recalculated and redisplayed right after the add, so the bill
                    ' total includes the new row.
                    UltraGrid_Main_ADD_ARTIKAL_ULTRAGRIDROW_WITH_KOLICINA_CIJENA(memFrm_Artikli.sel_row, 1, var_cijena_artikla)


                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues() 'REFRESH ALL TOTAL AMOUNTS


                End If


            End If


        Catch ex As Exception

            Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgOut.ShowDialog()
            mod_log_ErrorFileWrite("2501119770051" & vbNewLine & ex.ToString)

        End Try


    End Sub

    Public Sub StartOption_BRISI_STAVKU()

        Try

            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                ' The index is saved before the delete so the row that moves into that position
                ' can be selected afterwards.
                Dim var_current_greedRowIndex As Integer = UltraGrid_Main.ActiveRow.Index

                ' Infragistics' Delete(False) removes the row without the grid's own confirmation
                ' prompt.
                UltraGrid_Main.ActiveRow.Delete(False)
                mod_ultra_grid_SelectRow(UltraGrid_Main, var_current_greedRowIndex)
                ' UpdateData commits the grid's pending changes to its data source before the
                ' totals are recalculated from the bill.
                UltraGrid_Main.UpdateData()

                v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                ReDisplay_TotalValues() 'REFRESH ALL TOTAL AMOUNTS

                'USER DISPLAY UPDATE
                DisplayKupacObj.DISPLAY_TEXT_UPDOWN2("", str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

            Else

                Dim frm_MsgOut As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                frm_MsgOut.ShowDialog()

            End If


        Catch ex As Exception

            Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgOut.ShowDialog()
            mod_log_ErrorFileWrite("2501119770052" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Public Sub StartOption_BRISI_SVE_STAVKE()

        Try

            ' A nonzero row count converts to True, so an empty bill shows the "no articles"
            ' message instead of the question.
            If v_Current_RACUN.StavkeRacunaDView.Count Then
                'BRISI SVE ARTIKLE

                Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(str_UC_Djelatnik_MsgBox_RemoveAllArticles, Enum_MessageBox.MSG_QUESTION)
                frm_MsgOut.ShowDialog()

                If frm_MsgOut.DialogResult = Windows.Forms.DialogResult.OK Then

                    ' Always deleting index 0 until the count reaches zero empties the view. Later
                    ' rows shift down after each delete, so stepping through indexes in a loop
                    ' would skip rows.
                    While v_Current_RACUN.StavkeRacunaDView.Count

                        v_Current_RACUN.StavkeRacunaDView.Delete(0)

                    End While

                    UltraGrid_Main.UpdateData()

                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues() 'REFRESH ALL TOTAL AMOUNTS

                    'USER DISPLAY UPDATE
                    DisplayKupacObj.DISPLAY_TEXT_UPDOWN2("", str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

                End If

            Else

                Dim frm_MsgOut As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                frm_MsgOut.ShowDialog()

            End If

        Catch ex As Exception

            Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgOut.ShowDialog()
            mod_log_ErrorFileWrite("2501119770053" & vbNewLine & ex.ToString)

        End Try


    End Sub

    Public Sub StartOption_SPLITTER_UP()

        Try

            ' The article panel grows by 10 pixels only while it fills less than 70% of the main
            ' panel. With a main panel of 600 and an article panel of 400, the ratio is 0.667, so
            ' the panel becomes 410. Because the check runs before the increment, the final height
            ' can pass 70% by up to one step.
            If panel_MAIN_TOUCH_ARTIKLI.Height / Panel_Main.Height < 0.7 Then
                panel_MAIN_TOUCH_ARTIKLI.Height = panel_MAIN_TOUCH_ARTIKLI.Height + 10

            End If

            ' The splitter position is stored as a fraction of the main panel. With the figures
            ' above, (600 - 410) / 600 ≈ 0.317. Storing it this way lets later resizes keep the
            ' same proportion.
            Touch_Spliter_RelPosition = (Panel_Main.Height - panel_MAIN_TOUCH_ARTIKLI.Height) / Panel_Main.Height ' DEFIN RELATIVE LOCATION OF SPLITTER

            ' The resize handler is called directly, with no sender or event arguments, to lay the
            ' panels out again at the new position.
            Panel_Main_Resize(Nothing, Nothing)

        Catch ex As Exception

            Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgOut.ShowDialog()
            mod_log_ErrorFileWrite("2501119770058" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Public Sub StartOption_SPLITTER_DOWN()

        Try

            ' The panel shrinks by 10 pixels only while it fills more than 30% of the main panel,
            ' mirroring the 70% upper limit of SPLITTER_UP.
            If panel_MAIN_TOUCH_ARTIKLI.Height / Panel_Main.Height > 0.3 Then
                panel_MAIN_TOUCH_ARTIKLI.Height = panel_MAIN_TOUCH_ARTIKLI.Height - 10

            End If

            Touch_Spliter_RelPosition = (Panel_Main.Height - panel_MAIN_TOUCH_ARTIKLI.Height) / Panel_Main.Height ' DEFIN RELATIVE LOCATION OF SPLITTER

            Panel_Main_Resize(Nothing, Nothing)

        Catch ex As Exception

            Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgOut.ShowDialog()
            mod_log_ErrorFileWrite("2501119770059" & vbNewLine & ex.ToString)

        End Try


    End Sub

    'START OPTION - MAIN MENU
    Public Sub StartOptionMain_POVRATAK()

        Try

            ' With open bills enabled, answering OK to the question on a non-empty bill stores it
            ' in the open-bill list. Any other answer leaves without storing. Either way, the
            ' method goes on to the main screen.
            If varConfig_RAD_RACUNI.varConfig_OTVORENI_RACUN = True Then

                If v_Current_RACUN.StavkeRacunaDView.Count Then

                    Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(str_UC_Djelatnik_MsgBox_AskExitSaveBill, Enum_MessageBox.MSG_QUESTION)
                    frm_MsgOut.ShowDialog()

                    If frm_MsgOut.DialogResult = Windows.Forms.DialogResult.OK Then

                        var_Pub_OtvoreniRacuni_Obj.Insert_OTVORENI_RACUN(v_Current_RACUN) 'UPISI DATATABLE OTOVRENI RACUN DROP DOWN

                    End If

                End If

            Else

                If v_Current_RACUN.StavkeRacunaDView.Count Then

                    Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(str_UC_Djelatnik_MsgBox_AskExitNonEmptyBill, Enum_MessageBox.MSG_QUESTION)
                    frm_MsgOut.ShowDialog()

                    ' Without open bills, only OK leaves a non-empty bill; any other answer
                    ' returns and keeps the employee screen. An empty bill leaves at once.
                    If frm_MsgOut.DialogResult <> Windows.Forms.DialogResult.OK Then

                        Exit Sub

                    End If


                End If


            End If

            var_parentForm.UC_BPOS_START___M_A_I_N()

        Catch ex As Exception

            Dim frm_MsgOut As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgOut.ShowDialog()
            mod_log_ErrorFileWrite("2501119770060" & vbNewLine & ex.ToString)

        End Try

    End Sub

    'START OPTION - VARIOUS SUB MENU OPTIONS
    Public Sub StartSelectedOption_CUSTOM_1()

        Try

            ' The action is chosen from configuration, not from the button itself. An enum value
            ' that matches no case does nothing.
            Select Case varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum

                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    memFrm_Calculator.ShowDialog()

                Case Enum_CUSTOM_OPTIONS.LADICA

                    Dim Print_Obj As New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                    ' The drawer print index is sent to the POS printer with every other argument
                    ' set to Nothing.
                    Print_Obj.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT___L_A_D_I_C_A, Nothing, Nothing, Nothing)

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    ' The payment-type flag is set on the shared closing-info object before it is
                    ' passed on, so the closing routine receives it already set.
                    Pub_ZakljucakInfoObj.Is_Vrsta_placanja = True
                    StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, Pub_ZakljucakInfoObj)

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA
                    StartSelectedOption_ZAKLJUCAK_RACUNA_GOTOVINA()

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE
                    StartSelectedOption_ZAKLJUCAK_RACUNA_KARTICE()

                Case Enum_CUSTOM_OPTIONS.POPUST_RACUN
                    StartSelectedOption_AKCIJE_RACUN_POPUST_POSTOTAK()


                Case Enum_CUSTOM_OPTIONS.POPUST_STAVKA
                    StartOption_POPUST_NA_STAVKU()


                Case Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA
                    StartOption_NAPOMENA_STAVKA()

                Case Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA
                    StartSelectedOption_AKCIJE_RACUN_NAPOMENA()

                Case Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA
                    StartOption_IZMJENA_CIJENE_STAVKE()

                Case Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA
                    StartSelectedOption_AKCIJE_RACUN_POPUSTNE_CIJENE()


                Case Enum_CUSTOM_OPTIONS.IZVJESTAJI
                    mod_StartOpt_StartOption_IZVJESTAJI_IZBORNIK(v_Current_RACUN.Djelatnik_ID, v_Current_RACUN.Djelatnik_Name)

                Case Enum_CUSTOM_OPTIONS.PONUDE
                    StartSelectedOption_IZBORNIK_LISTA_PONUDA()

                Case Enum_CUSTOM_OPTIONS.TVRTKE
                    mod_StartOpt_StartOption_TVRTKE(varConfig_DJELATNIK_VODITELJ_USED)

                Case Enum_CUSTOM_OPTIONS.FISKALIZACIJA
                    mod_StartOpt_StartOption_FISKALIZACIJA_NAKNADNO_POTPISIVANJE(varConfig_DJELATNIK_VODITELJ_USED)

                Case Enum_CUSTOM_OPTIONS.VAGA_KOLICINA
                    StartOption_VAGA_KOLICINA_STAVKA()

                Case Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE
                    mod_StartOpt_StartOption_OSTATAK_ZA_VRACANJE()

                Case Enum_CUSTOM_OPTIONS.NAPOJNICE
                    ' The tips option expects an employee item, so one is built from the current
                    ' bill's employee ID and name.
                    Dim var_djelatnik_obj As cls_osn_DJELATNIK_Item = New cls_osn_DJELATNIK_Item
                    var_djelatnik_obj.ID = v_Current_RACUN.Djelatnik_ID
                    var_djelatnik_obj.Naziv = v_Current_RACUN.Djelatnik_Name

                    mod_StartOpt_StartOption_NAPOJNICE(var_djelatnik_obj)

                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    StartSelectedOption_AKCIJE_TIP_RACUNA()

            End Select

        Catch ex As Exception

            ' This handler only logs. Unlike the other methods here, it shows no message box to
            ' the user.
            mod_log_ErrorFileWrite("250119234494" & vbNewLine & ex.ToString)

        End Try

    End Sub



End Class
