' Handles the touch-screen actions a cashier can run against the open bill and its selected item.
' StartSelectedOption_CUSTOM_2, _3 and _4 each read one configured option value from
' varConfig_CUSTOM_OPTIONS and run the matching routine, many of them taking the shared bill
' v_Current_RACUN, the shared closing object Pub_ZakljucakInfoObj or the current employee
' settings. StartOption_STAVKA_RACUNA_OPCIJE opens an item-options dialog and runs the per-item
' action matching the button the user picked. The per-item actions read and write cells of
' UltraGrid_Main's active row, and the discount action also recomputes the bill totals and
' refreshes both screens. Each method catches its own exceptions and logs them with a numeric code
' that identifies the call site.
Imports Newtonsoft.Json



Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.dbConn
Imports BluePOSM.mod_STARTUP
Imports BluePOSM.mod_DATABASE_CONSTANTS
Imports BluePOSM.XML_PM
Imports BluePOSM.mod_LANGUAGE
Imports System.Globalization.CultureInfo

Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl


#Region "MAIN -> CUSTOM OPTIONS -> 2,3,4"

    ''' <summary>
    ''' Runs the action configured for the second custom button. A value matching none of the cases
    ''' falls out of the Select and does nothing. The third and fourth buttons behave differently on
    ''' an unmatched value.
    ''' </summary>
    Public Sub StartSelectedOption_CUSTOM_2()

        Try

            Select Case varConfig_CUSTOM_OPTIONS.CustomOption_2_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    ' The calculator form is a shared, reused instance shown modally, so the bill
                    ' screen is blocked until it closes.
                    memFrm_Calculator.ShowDialog()
                Case Enum_CUSTOM_OPTIONS.LADICA
                    ' A new printer object is built from the current POS printer configuration on
                    ' every press. It is called with this print index and Nothing for the
                    ' remaining three arguments.
                    Dim PrintObj As New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                    PrintObj.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT___L_A_D_I_C_A, Nothing, Nothing, Nothing)

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    ' The flag is set on the shared closing object before that object is handed to
                    ' the closing routine, so the routine sees it on this call.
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
                    ' Report and employee-based routines receive the employee ID and name stored
                    ' on the current bill, not a separately selected employee.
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
                    ' Builds a minimal employee item holding only the ID and name taken from the
                    ' current bill, which is all this code fills in before passing it on.
                    Dim Djelatnik_NAPOJNICE As New cls_osn_DJELATNIK_Item
                    Djelatnik_NAPOJNICE.ID = v_Current_RACUN.Djelatnik_ID
                    Djelatnik_NAPOJNICE.Naziv = v_Current_RACUN.Djelatnik_Name
                    mod_StartOpt_StartOption_NAPOJNICE(Djelatnik_NAPOJNICE)
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    StartSelectedOption_AKCIJE_TIP_RACUNA()
            End Select
        Catch ex As Exception

            ' Exceptions from shortcut buttons are only written to the error log with this site
            ' code. No message box is shown and nothing is rethrown, so a failed action looks like
            ' no action to the user.
            mod_log_ErrorFileWrite("2501196678595" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same dispatch as the second button, but driven by CustomOption_3_Enum. Any value not matched
    ''' by a case opens the reports menu for the bill's employee.
    ''' </summary>
    Public Sub StartSelectedOption_CUSTOM_3()

        Try

            Select Case varConfig_CUSTOM_OPTIONS.CustomOption_3_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    memFrm_Calculator.ShowDialog()
                Case Enum_CUSTOM_OPTIONS.LADICA
                    Dim PrintObj As New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                    PrintObj.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT___L_A_D_I_C_A, Nothing, Nothing, Nothing)

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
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
                    Dim Djelatnik_NAPOJNICE As New cls_osn_DJELATNIK_Item
                    Djelatnik_NAPOJNICE.ID = v_Current_RACUN.Djelatnik_ID
                    Djelatnik_NAPOJNICE.Naziv = v_Current_RACUN.Djelatnik_Name
                    mod_StartOpt_StartOption_NAPOJNICE(Djelatnik_NAPOJNICE)
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    StartSelectedOption_AKCIJE_TIP_RACUNA()
                Case Else
                    ' Fallback for unmatched option values. It does the same thing as the
                    ' IZVJESTAJI case.
                    mod_StartOpt_StartOption_IZVJESTAJI_IZBORNIK(v_Current_RACUN.Djelatnik_ID, v_Current_RACUN.Djelatnik_Name)

            End Select
        Catch ex As Exception

            ' The log code differs from the other two dispatchers so each button's failures can be
            ' told apart in the log.
            mod_log_ErrorFileWrite("25016867889695" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same dispatch again, driven by CustomOption_4_Enum. Here an unmatched value falls back to
    ''' the same routine as the OSTATAK_ZA_VRACANJE case.
    ''' </summary>
    Public Sub StartSelectedOption_CUSTOM_4()

        Try

            Select Case varConfig_CUSTOM_OPTIONS.CustomOption_4_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    memFrm_Calculator.ShowDialog()
                Case Enum_CUSTOM_OPTIONS.LADICA
                    Dim PrintObj As New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                    PrintObj.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT___L_A_D_I_C_A, Nothing, Nothing, Nothing)

                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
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
                    Dim Djelatnik_NAPOJNICE As New cls_osn_DJELATNIK_Item
                    Djelatnik_NAPOJNICE.ID = v_Current_RACUN.Djelatnik_ID
                    Djelatnik_NAPOJNICE.Naziv = v_Current_RACUN.Djelatnik_Name
                    mod_StartOpt_StartOption_NAPOJNICE(Djelatnik_NAPOJNICE)
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    StartSelectedOption_AKCIJE_TIP_RACUNA()
                Case Else
                    mod_StartOpt_StartOption_OSTATAK_ZA_VRACANJE()
            End Select
        Catch ex As Exception

            mod_log_ErrorFileWrite("25016867889696" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region


#Region "OPTION -> STAVKA RACUNA -> OPCIJE"

    ''' <summary>
    ''' Entry point for the per-item options dialog. It commits pending grid edits and requires a
    ''' real, non-template active row before the dialog is shown.
    ''' </summary>
    Public Sub StartOption_STAVKA_RACUNA_OPCIJE()

        Try

            ' UpdateData commits any cell still in edit mode to the bound data before the row is
            ' inspected. The chosen action therefore reads the latest typed values.
            UltraGrid_Main.UpdateData()

            If Not UltraGrid_Main.ActiveRow Is Nothing Then

                ' When the active row is the grid's add-row template, nothing is shown and nothing
                ' happens. Only a missing active row produces the error message below.
                If Not UltraGrid_Main.ActiveRow.IsAddRow Then

                    Dim frmDjelatnikOPCIJE As New frm_Djelatnik_OPCIJE_STAVKA
                    frmDjelatnikOPCIJE.ShowDialog()

                    ' Closing the dialog with any result other than OK leaves the item untouched.
                    If frmDjelatnikOPCIJE.DialogResult = DialogResult.OK Then

                        ' The dialog reports the clicked button by its control name. These strings
                        ' must match those names exactly, or the Select falls through and nothing
                        ' runs.
                        Select Case frmDjelatnikOPCIJE.Sel_Btn_Name

                            Case "btn_Option_NAPOMENA_ZA_STAVKU"
                                StartOption_NAPOMENA_STAVKA()

                            Case "btn_Option_POPUST_NA_STAVKU"
                                StartOption_POPUST_NA_STAVKU()

                            Case "btn_Option_CIJENA_STAVKE"
                                StartOption_IZMJENA_CIJENE_STAVKE()

                            Case "btn_Option_KOLICINA_SA_VAGE"
                                StartOption_VAGA_KOLICINA_STAVKA()


                        End Select

                    End If

                End If

            Else

                ' The timed message box is used for the expected "no row" case. Real exceptions
                ' get the standard message box in the Catch block.
                Dim frm_Msg_Timer As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                frm_Msg_Timer.ShowDialog()

            End If


        Catch ex As Exception

            ' Failures in the item options are shown to the user as the exception message, and the
            ' full exception text is logged with the site code.
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()


            mod_log_ErrorFileWrite("2501119760038" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Edits the free-text note of the active item. When called from a shortcut button, no
    ''' UpdateData or add-row check runs first, so it works on whatever row is active.
    ''' </summary>
    Public Sub StartOption_NAPOMENA_STAVKA()

        Try

            If Not UltraGrid_Main.ActiveRow Is Nothing Then

                ' The article name is only used to label the keyboard prompt. The current
                ' description seeds the keyboard, so the user edits the existing note rather than
                ' retyping it.
                Dim i_Msg_ARTICLE_NAME As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells.Item("ar_naziv").Value)
                Dim i_Current_Description As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells.Item("rs_description").Value)

                ' With at least one predefined note configured, the user first picks from that
                ' list. With an empty list, the code goes straight to the on-screen keyboard.
                If varConfig_PREDEF_NAPOMENE_ARTIKLI.Napomene_DTable.Rows.Count <> 0 Then

                    Dim frmSelPrNapomene As New Frm_Select_Napomena_ARTIKAL
                    frmSelPrNapomene.InitCurrentConfig(varConfig_PREDEF_NAPOMENE_ARTIKLI)
                    frmSelPrNapomene.ShowDialog()

                    Select Case frmSelPrNapomene.DialogResult
                        ' OK replaces the whole description with the chosen predefined note. It is
                        ' not appended to any existing text.
                        Case Windows.Forms.DialogResult.OK

                            Dim SelNapomena As String = frmSelPrNapomene.SelNapomena
                            UltraGrid_Main.ActiveRow.Cells.Item("rs_description").Value = mod_convert_data_APP_To_DB_Get_TEXT(SelNapomena)
                            ' PerformAutoSize resizes the row so a longer multi-line note stays
                            ' visible in the grid.
                            UltraGrid_Main.ActiveRow.PerformAutoSize()

                        ' Retry from the selection form means the user asked to type a note by
                        ' hand, so the same keyboard path as the no-predefined-notes branch runs.
                        ' Any other result, such as Cancel, changes nothing.
                        Case Windows.Forms.DialogResult.Retry
                            memFrm_Touch_Keyboard_FULL.SetData(i_Current_Description, 300, frm_keyboard_Msg_UNOS_OPIS_ARTIKLA + " (" & i_Msg_ARTICLE_NAME & ")")
                            memFrm_Touch_Keyboard_FULL.ShowDialog()

                            If memFrm_Touch_Keyboard_FULL.DialogResult = DialogResult.OK Then
                                UltraGrid_Main.ActiveRow.Cells.Item("rs_description").Value = mod_convert_data_APP_To_DB_Get_TEXT(memFrm_Touch_Keyboard_FULL.keyboard_string)
                                UltraGrid_Main.ActiveRow.PerformAutoSize()
                            End If

                    End Select

                Else

                    memFrm_Touch_Keyboard_FULL.SetData(i_Current_Description, 300, frm_keyboard_Msg_UNOS_OPIS_ARTIKLA + " (" & i_Msg_ARTICLE_NAME & ")")
                    memFrm_Touch_Keyboard_FULL.ShowDialog()

                    ' The shared keyboard form keeps its last DialogResult, so it is read right
                    ' after ShowDialog, before anything else can reuse the form.
                    If memFrm_Touch_Keyboard_FULL.DialogResult = DialogResult.OK Then
                        UltraGrid_Main.ActiveRow.Cells.Item("rs_description").Value = mod_convert_data_APP_To_DB_Get_TEXT(memFrm_Touch_Keyboard_FULL.keyboard_string)
                        UltraGrid_Main.ActiveRow.PerformAutoSize()
                    End If

                End If

            Else

                ' This branch uses the "no selected article" text, while the other actions in this
                ' file use the "no articles" text when the active row is missing.
                Dim frm_Msg_Timer As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoSelArticles, Enum_MessageBox.MSG_ERROR)
                frm_Msg_Timer.ShowDialog()


            End If

        Catch ex As Exception

            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()

            mod_log_ErrorFileWrite("2501119770054" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Sets a percentage discount on the active item, then recomputes and redisplays the bill
    ''' totals. The employee's discount permission is checked before anything else, so an
    ''' unauthorised user never sees the input.
    ''' </summary>
    Public Sub StartOption_POPUST_NA_STAVKU()

        Try


            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_POPUST Then

                If Not UltraGrid_Main.ActiveRow Is Nothing Then

                    Dim i_ARTICLE_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells.Item("rs_artikal_id_fk").Value)
                    Dim i_Msg_ARTICLE_NAME As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells.Item("ar_naziv").Value)
                    ' The current discount is read as an Integer and used as the default value in
                    ' the numeric input.
                    Dim i_Current_POPUST_POSTOTAK As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells.Item("rs_popust").Value)

                    Dim Sel_POPUST_POSTOTAK As Double
                    Sel_POPUST_POSTOTAK = mod_Input_INSERT_DOUBLE(i_Current_POPUST_POSTOTAK, frm_keyboard_Msg_UNOS_POPUSTA_STAVKA & " (" & i_Msg_ARTICLE_NAME & ")", False)

                    ' The input routine returns a sentinel on cancel. Leaving here skips the
                    ' clamp, the grid write and the total recalculation, so the bill stays exactly
                    ' as it was.
                    If Sel_POPUST_POSTOTAK = var_Enum_KEYBOARD_NR_CANCELED Then
                        Exit Sub
                    End If

                    Dim i_max_POPUST_POSTOTAK As Integer
                    ' The configuration decides whether a full 100 percent discount is allowed.
                    ' Otherwise the ceiling is 99, so an item can never be made free.
                    If varConfig_RAD_RACUNI.varConfig_POPUST_100_POSTO Then
                        i_max_POPUST_POSTOTAK = 100
                    Else
                        i_max_POPUST_POSTOTAK = 99
                    End If


                    ' Out-of-range input is clamped rather than rejected. For example, 150 with
                    ' the 100-percent setting off becomes 99, -5 becomes 0, and 37.5 passes
                    ' through unchanged as a Double.
                    If Sel_POPUST_POSTOTAK < 0 Then
                        Sel_POPUST_POSTOTAK = 0
                    ElseIf Sel_POPUST_POSTOTAK > i_max_POPUST_POSTOTAK Then
                        Sel_POPUST_POSTOTAK = i_max_POPUST_POSTOTAK
                    End If

                    ' The discount is applied through the row index of the active row. UpdateData
                    ' must then run before Recalculate_TOTALS_BY_ARTIKLI, or the totals would be
                    ' computed from values that do not yet include the new discount.
                    UltraGrid_Main_SET_POPUST_POSTOTAK_ARTIKAL(UltraGrid_Main.ActiveRow.Index, Sel_POPUST_POSTOTAK)
                    UltraGrid_Main.UpdateData()

                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ' On-screen totals are redrawn only after the bill object has recalculated, so
                    ' both screens show the same figures.
                    ReDisplay_TotalValues()

                    ' The customer display shows the new total with thousands grouping and two
                    ' decimals, using the current culture. For example, 1234.5 shows as 1,234.50
                    ' under an en-US culture.
                    DisplayKupacObj.DISPLAY_TEXT_UPDOWN2("", str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

                Else

                    Dim frm_Msg_Timer As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                    frm_Msg_Timer.ShowDialog()

                End If

            Else

                ' Shown when the current employee settings do not allow discounts.
                Dim frm_Msg_Timer As New frm_Pub_MESSAGEBOX_TIMER(str_UC_djelatnik_MsgBox_Opcija_Nije_Dozvoljena, Enum_MessageBox.MSG_ERROR)
                frm_Msg_Timer.ShowDialog()

            End If

        Catch ex As Exception

            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()


            ' The log code is one higher than the note action's code, giving each item action its
            ' own identifier in the error log.
            mod_log_ErrorFileWrite("2501119770055" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region


End Class
