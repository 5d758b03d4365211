' Runs the point-of-sale actions offered on the employee screen and feeds their results back into
' the open bill. A configured custom button maps straight to one action. The options dialog
' instead returns the name of the pressed button, and that name picks a report, bill editing,
' warehouse, tips, quotes, calculator or more options. Importing a quote and reloading a past bill
' both add rows to v_Current_RACUN's line view, commit them through UltraGrid_Main, recalculate
' totals and update the customer display. The menu methods then usually call
' UltraGrid_Main_NEW_ROW_CELL, and every catch block writes the exception to the error log under a
' fixed code string.
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_DJELATNIK
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_PUBLIC_VARIABLES
Imports BluePOSM.mod_ZAKLJUCAK
Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_LOGIN_LOGOUT
Imports BluePOSM.mod_DISPLAY_KUPAC
Imports BluePOSM.mod_PUBLIC_FUNCTIONS
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports BluePOSM.mod_STARTUP
Imports BluePOSM.mod_message_VALUES
Imports BluePOSM.mod_LOG_ERRORS
Imports BluePOSM.frm_Djelatnik_OPCIJE
Imports BluePOSM.mod_Global_Variables
Imports Infragistics.Win.UltraWinToolbars
Imports BluePOSM.frm_Tvrtka_Selector


Partial Public Class UserControl_DJELATNIK_PC
    Inherits UserControl

#Region "VARIABLES"

    ''' <summary>
    ''' Declared WithEvents so handlers elsewhere in this partial class can respond to the grid. The
    ''' methods here call UpdateData on it after adding bill rows, so the grid picks up the changed
    ''' line view before totals are recalculated.
    ''' </summary>
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid

#End Region

#Region "DISCOUNT AND PRICE"

#End Region

#Region "CUSTOM OPTIONS"

    ''' <summary>
    ''' Runs whichever action varConfig_CUSTOM_OPTIONS assigns to custom option 2; an enum value
    ''' with no Case does nothing. Unlike the menu methods below, it does not show errors to the
    ''' user or move the grid back to a new row; it only logs them.
    ''' </summary>
    Public Sub StartSelectedOption_CUSTOM_2()

        Try
            'SET OPTION ON LINE
            Select Case varConfig_CUSTOM_OPTIONS.CustomOption_2_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    memFrm_Calculator.ShowDialog()
                Case Enum_CUSTOM_OPTIONS.LADICA
                    ' Builds a POS printer from the printer configuration and sends only the
                    ' drawer print index, with the three data arguments left as Nothing.
                    Dim b_print_PRINTER_POS = New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                    b_print_PRINTER_POS.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT___L_A_D_I_C_A, Nothing, Nothing, Nothing)
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    ' Sets the payment-type flag on the shared Pub_ZakljucakInfoObj before closing
                    ' the bill with it; nothing here clears the flag afterwards.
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
                    ' The tips action needs only the employee's ID and name, taken from the
                    ' current bill.
                    Dim b_osn_DJELATNIK_Item As New cls_osn_DJELATNIK_Item
                    b_osn_DJELATNIK_Item.ID = v_Current_RACUN.Djelatnik_ID
                    b_osn_DJELATNIK_Item.Naziv = v_Current_RACUN.Djelatnik_Name
                    mod_StartOpt_StartOption_NAPOJNICE(b_osn_DJELATNIK_Item)
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    StartSelectedOption_AKCIJE_TIP_RACUNA()
            End Select

        Catch ex As Exception
            ' Failures are logged only, so a failed custom action leaves the screen with no
            ' message.
            mod_log_ErrorFileWrite("2501196678595" & vbNewLine & ex.ToString())
        End Try
    End Sub

#End Region

#Region "SELECT OPTION"

    ''' <summary>
    ''' Shows the employee options dialog and dispatches on the button chosen there, unless the
    ''' master debt index puts the till in restricted mode.
    ''' </summary>
    Public Sub StartSelectedOption_IZBORNIK()

        Try
            ' Ends any open grid edit and pushes it into the data, so actions that read
            ' v_Current_RACUN see the latest cell values.
            Call UltraGrid_Main_EXIT_EDIT_AND_UPDATE()

            'CHECKS TO BE ALLOWED TO RUN THIS OPTION
            If varConfig_MASTER.v_master_Index_DUGOVANJE = 3 Or varConfig_MASTER.v_master_Index_DUGOVANJE = 4 Then

                ' Debt index values 3 and 4 block the whole menu; this early exit returns before
                ' the grid is reset to a new-row cell.
                Dim frm_MESSAGEBOX = New frm_Pub_MESSAGEBOX(str_UC_Djelatnik_MsgBox_AkcijaNijeDozvoljena_OgraniceniModRada, Enum_MessageBox.MSG_ERROR)
                frm_MESSAGEBOX.ShowDialog()
                Exit Sub

            End If

            Dim b_frm_Djelatnik_OPCIJE As New frm_Djelatnik_OPCIJE
            b_frm_Djelatnik_OPCIJE.ShowDialog()

            ' Only OK carries a selection; any other result skips the Select and goes straight to
            ' the grid reset.
            If b_frm_Djelatnik_OPCIJE.DialogResult = DialogResult.OK Then

                ' Repaints the control and processes pending messages so the closed dialog
                ' disappears before the next form opens.
                Me.Refresh()
                Application.DoEvents()

                ' The dialog reports the choice as a button name, so each Case string must match
                ' the button's Name exactly; an unmatched name does nothing.
                Dim temp_STRING_OPTION As String = b_frm_Djelatnik_OPCIJE.Sel_Btn_Name

                Select Case temp_STRING_OPTION

                    ' OPTION EXTENDED DODATNO

                    Case "btn_Option_IZVJESTAJI"
                        mod_StartOpt_StartOption_IZVJESTAJI_IZBORNIK(v_Current_RACUN.Djelatnik_ID, v_Current_RACUN.Djelatnik_Name)
                    Case "btn_Option_UREDIVANJE_RACUNA"
                        StartSelectedOption_IZBORNIK_UREDIVANJE_RACUNA()
                    Case "btn_Option_SKLADISTE"
                        ' The warehouse menu receives the whole current bill along with the
                        ' employee permission configuration.
                        mod_StartOpt_StartOption_SKLADISTE_IZBORNIK(v_Current_RACUN, varConfig_DJELATNIK_VODITELJ_USED)
                    Case "btn_Option_NAPOJNICE"
                        Dim b_osn_DJELATNIK_Item As New cls_osn_DJELATNIK_Item
                        b_osn_DJELATNIK_Item.ID = v_Current_RACUN.Djelatnik_ID
                        b_osn_DJELATNIK_Item.Naziv = v_Current_RACUN.Djelatnik_Name
                        mod_StartOpt_StartOption_NAPOJNICE(b_osn_DJELATNIK_Item)
                    Case "btn_Option_PONUDE"
                        StartSelectedOption_IZBORNIK_LISTA_PONUDA()
                    Case "btn_Option_KALKULATOR"
                        memFrm_Calculator.ShowDialog()
                    Case "btn_Option_OPCIJE_DODATNE"
                        StartSelectedOption_DODATNO_IZBORNIK()

                End Select

            End If

            'SYSTEM REFRESH OF CURRENT ITEM
            Call UltraGrid_Main_NEW_ROW_CELL()

        Catch ex As Exception
            ' On error the user sees the message, the grid returns to a new-row cell, and the full
            ' exception is logged.
            Dim frm_Pub As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_Pub.ShowDialog()
            Call UltraGrid_Main_NEW_ROW_CELL()
            mod_log_ErrorFileWrite("2501119760042" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Lists quotes and copies the chosen quote's lines into the open bill, provided the employee
    ''' configuration enables quotes.
    ''' </summary>
    Public Sub StartSelectedOption_IZBORNIK_LISTA_PONUDA()

        Try
            ' DEFAULT ON OPTION
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_OPTION_PONUDE Then

                'GET QUERY
                Dim frm_Pregledi_Query As cls_preg_Racuni_POSEBNA_Query
                frm_Pregledi_Query = New cls_preg_Racuni_POSEBNA_Query

                ' The 2000 to 2100 date window places no practical date limit on the quote query.
                frm_Pregledi_Query.var_UseTime_Start = #1/1/2000#
                frm_Pregledi_Query.var_UseTime_End = #1/1/2100#

                'GET DATA
                Dim frm_Manag_PONUDA_List As cls_man_PONUDA_List
                frm_Manag_PONUDA_List = New cls_man_PONUDA_List
                frm_Manag_PONUDA_List.QueryObj = frm_Pregledi_Query
                ' The database call returns the filled list object, which replaces the one built
                ' above; the query travels to it through QueryObj.
                frm_Manag_PONUDA_List = var_DatabaseObject.Management_Get_PONUDA_ZAGLAVLJE_LIST(frm_Manag_PONUDA_List)

                ' OPEN LIST
                Dim frm_List As New frm_Manag_PONUDA_List(True)
                frm_List.SetData(frm_Manag_PONUDA_List)
                frm_List.ShowDialog()

                Dim temp_BOOL As Boolean
                Dim iCounter As Integer

                ' The list form closes with Retry when a quote is to be loaded; any other result
                ' leaves the bill unchanged.
                If frm_List.DialogResult = DialogResult.Retry Then

                    Dim NewRow As DataRowView
                    ' Worked case: a quote with 3 lines, one of whose articles is already on the
                    ' bill, raises that line's quantity and adds 2 new rows.
                    Dim iCount As Integer = frm_List.SelPonudaObj.Stavke_Ponuda_DView.Count
                    For iCounter = 0 To iCount - 1

                        ' Returns True when an existing bill line already absorbed this quote
                        ' line; only False leads to a new row.
                        temp_BOOL = UltraGrid_Main_INCREASE_ARTIKAL_FROM_PONUDA_IF_EXISTS(frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter))

                        If temp_BOOL = False Then

                            ' NEW ROW 
                            NewRow = v_Current_RACUN.StavkeRacunaDView.AddNew()

                            ' The new row's rs_id_pk takes the current bill's ID and its bill
                            ' foreign key is set to 0.
                            NewRow("rs_id_pk") = v_Current_RACUN.Racun_ID
                            NewRow("rs_racun_id_fk") = 0
                            ' ARTIKAL VALUES
                            NewRow("rs_artikal_id_fk") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_artikal_id_fk")
                            ' Both barcode columns are filled from ar_sifra, because ar_sifra is
                            ' the only code column read from the quote line here.
                            NewRow("ar_sifra_barcode") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("ar_sifra")
                            NewRow("ar_sifra") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("ar_sifra")
                            NewRow("ar_kpd_sifra") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("ar_kpd_sifra")
                            NewRow("ar_barcode") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("ar_sifra")
                            NewRow("ar_naziv") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("ar_naziv")
                            NewRow("ar_jmj") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("ar_jmj")
                            NewRow("gpdv_postotak") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("gpdv_postotak")
                            NewRow("gpdv_name") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("gpdv_name")
                            NewRow("gpdv_type") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("gpdv_type")
                            NewRow("gpdv_text_porezne_obveze") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("gpdv_text_porezne_obveze")
                            ' RACUN VALUES
                            NewRow("rs_cijena_bez_popusta") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_cijena_bez_popusta")
                            ' Price, discount, amounts, VAT and refund fee are copied exactly as
                            ' stored on the quote and are not recalculated per line before the
                            ' totals step.
                            NewRow("rs_popust") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_popust")
                            NewRow("rs_iznos_bez_popusta") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_iznos_bez_popusta")
                            NewRow("rs_iznos") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_iznos")
                            NewRow("rs_pdv") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_pdv")
                            NewRow("rs_pov_naknada") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_pov_nak")
                            NewRow("rs_cijena") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_cijena")
                            NewRow("rs_gpdv_id_fk") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_gpdv_id_fk")
                            NewRow("rs_tot_pov_naknada") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_tot_pov_nak")
                            NewRow("rs_description") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_napomena")
                            NewRow("rs_kolicina") = frm_List.SelPonudaObj.Stavke_Ponuda_DView(iCounter)("pns_kolicina")
                            ' EndEdit commits the row to StavkeRacunaDView; without it the row
                            ' would stay pending in the view.
                            NewRow.EndEdit()
                        End If
                    Next

                    ' Commits every added row through the grid once, after the loop.
                    UltraGrid_Main.UpdateData()

                    'RECALCULATE
                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ' Totals are recalculated just above from the article lines, so the displayed
                    ' totals include the imported rows.
                    ReDisplay_TotalValues()

                    'DISPLAY FOR KUPAC
                    DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

                End If
                ' Runs whether or not a quote was loaded, returning focus to a new-row cell.
                Call UltraGrid_Main_NEW_ROW_CELL()
            Else
                ' This branch uses the timed message box rather than the standard one.
                Dim frm_MESSAGEBOX = New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                frm_MESSAGEBOX.ShowDialog()
                Call UltraGrid_Main_NEW_ROW_CELL()
            End If

        Catch ex As Exception
            Dim frm_Pub As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_Pub.ShowDialog()
            Call UltraGrid_Main_NEW_ROW_CELL()
            mod_log_ErrorFileWrite("2501119760043" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Lets the employee pick a bill-editing mode, lists today's bills, and re-adds a chosen bill's
    ''' lines with negated quantities. Every step depends on the employee having the bill-list
    ''' permission.
    ''' </summary>
    Public Sub StartSelectedOption_IZBORNIK_UREDIVANJE_RACUNA()

        Try
            ' Without bill-list permission the method stops here and none of the editing modes can
            ' be reached.
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_LISTA = False Then
                Dim frm_MESSAGEBOX = New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                frm_MESSAGEBOX.ShowDialog()
                Call UltraGrid_Main_NEW_ROW_CELL()
                Exit Sub
            End If

            'BUG ON RACUNI LIST
            Threading.Thread.Sleep(200)

            ' The mode is chosen before the bill list is loaded, and the list form reads the mode
            ' from Enum_UredivanjeRacunaIndex.
            Dim frm_OPCIJE_UREDIVANJE_RACUNA As New frm_Djelatnik_OPCIJE_UREDIVANJE_RACUNA
            frm_OPCIJE_UREDIVANJE_RACUNA.ShowDialog()

            If frm_OPCIJE_UREDIVANJE_RACUNA.DialogResult = DialogResult.OK Then

                ' Bills are fetched for the working date derived from the current time, not for a
                ' range of dates.
                Dim temp_DATE As Date = mod_public_Get_NadnevakRada_From_DateTime(Now)
                Dim frm_Pregledi_List As cls_preg_Racuni_DNEVNA_List
                frm_Pregledi_List = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DNEVNO(temp_DATE)

                Dim frm_Pregledi_Main As cls_preg_Racuni_MAIN
                frm_Pregledi_Main = New cls_preg_Racuni_MAIN
                ' The list form gets its own copy of the day's table and that copy's DefaultView,
                ' so sorting or filtering in the form does not touch the loaded result.
                frm_Pregledi_Main.ListaRacuna_DTable = frm_Pregledi_List.ListaRacuna_DTable.Copy
                frm_Pregledi_Main.ListaRacuna_DView = frm_Pregledi_Main.ListaRacuna_DTable.DefaultView
                frm_Pregledi_Main.TOT_Total = frm_Pregledi_List.TOT_Total
                frm_Pregledi_Main.SortBy_Index = 0
                frm_Pregledi_Main.SortBy_Description = ""

                Dim frm_List As New frm_Manag_RACUN_List
                'SPECIALY FOR USER DJELETNIK
                frm_List.DjelatnikObj = New cls_osn_DJELATNIK_Item
                ' The list is scoped to the employee of the current bill, using its ID, OIB, mark
                ' and name.
                frm_List.DjelatnikObj.ID = v_Current_RACUN.Djelatnik_ID
                frm_List.DjelatnikObj.OIB = v_Current_RACUN.Djelatnik_OIB
                frm_List.DjelatnikObj.Oznaka = v_Current_RACUN.Djelatnik_Oznaka
                frm_List.DjelatnikObj.Naziv = v_Current_RACUN.Djelatnik_Name

                ' Tells the list form that an employee, rather than a manager, is using it.
                frm_List.Enum_UserIndex = Enum_USER_WORK_INDEX.DJELATNIK

                'SHOW LIST AND SELECT IS FORM CLOSING WITH OK OR CANCEL
                Dim temp_STRING_OPTION As String

                temp_STRING_OPTION = frm_OPCIJE_UREDIVANJE_RACUNA.Sel_Btn_Name
                Select Case temp_STRING_OPTION

                    Case "btn_Option_STORNIRANJE"
                        ' The mode is set before the permission check, but a failed check exits
                        ' before the list is shown.
                        frm_List.Enum_UredivanjeRacunaIndex = Enum_UREDIVANJE_RACUNA_INDEX.STORNIRANJE
                        If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_STORNIRANJE = False Then
                            Dim frm_MESSAGEBOX = New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                            frm_MESSAGEBOX.ShowDialog()
                            Call UltraGrid_Main_NEW_ROW_CELL()
                            Exit Sub
                        End If
                    Case "btn_Option_IZMJENA_PLACANJA"
                        frm_List.Enum_UredivanjeRacunaIndex = Enum_UREDIVANJE_RACUNA_INDEX.IZMJENA_PLACANJA
                        If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_IZMJENA_VRSTE_PLACANJA = False Then
                            Dim frm_MESSAGEBOX = New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                            frm_MESSAGEBOX.ShowDialog()
                            Call UltraGrid_Main_NEW_ROW_CELL()
                            Exit Sub
                        End If
                    ' Sending an e-invoice goes through its own form and returns at once, without
                    ' opening the bill list or resetting the grid cell.
                    Case "btn_Option_SLANJE_ERACUN"
                        Call Forma_ZA_SLANJE_ERACUNA_KROZ_DIO_ZA_DJETANIKA()
                        Exit Sub
                    ' A button name with no Case leaves Enum_UredivanjeRacunaIndex at whatever
                    ' value the form holds by default.
                    Case "btn_Option_UCITAVANJE_STORNO_RACUNA"
                        frm_List.Enum_UredivanjeRacunaIndex = Enum_UREDIVANJE_RACUNA_INDEX.UCITAVANJE_STORNO_RACUNA

                End Select

                frm_List.SetData(frm_Pregledi_Main)
                frm_List.ShowDialog()

                ' Retry means a bill was picked; its lines are then added to the current bill
                ' whatever editing mode was chosen.
                If frm_List.DialogResult = DialogResult.Retry Then

                    Dim temp_RACUN_Obj As cls_main_RACUN
                    temp_RACUN_Obj = frm_List.Sel_BillObj

                    Dim StavkaRECORDSCOUNT As Integer
                    Dim NewArtikalSifra As Integer
                    Dim NewArtikalKolicina As Double
                    Dim NewArtikalCijena As Double
                    Dim NewDataROW As DataRow

                    ' Loops over every row of the chosen bill's line table.
                    StavkaRECORDSCOUNT = temp_RACUN_Obj.StavkeRacunaDTable.Rows.Count

                    Dim m As Integer
                    For m = 0 To StavkaRECORDSCOUNT - 1

                        ' Each article is looked up again by its code, so the new row carries the
                        ' article's current catalogue data and only quantity and price come from
                        ' the old bill.
                        NewArtikalSifra = mod_convert_data_DB_To_APP_Get_INTEGER(temp_RACUN_Obj.StavkeRacunaDTable.Rows(m).Item("ar_sifra"))
                        NewArtikalKolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(temp_RACUN_Obj.StavkeRacunaDTable.Rows(m).Item("rs_kolicina"))
                        ' Negating the quantity reverses the old line: quantity 2 at price 10.00
                        ' is re-added as -2 at 10.00, giving -20.00.
                        NewArtikalKolicina = NewArtikalKolicina * -1
                        NewArtikalCijena = mod_convert_data_DB_To_APP_Get_DOUBLE(temp_RACUN_Obj.StavkeRacunaDTable.Rows(m).Item("rs_cijena"))
                        'NEW DATAROW OF ARTIKAL FROM ARTIKL LIST DTABLE CLASS
                        NewDataROW = modDjelatnik_Get_ARTIKAL_BySifra_Row(CStr(NewArtikalSifra))
                        'ADD NEW ROW CELL
                        Call UltraGrid_Main_ADD_ARTIKAL_DATAROW_WITH_KOLICINA_CIJENA(NewDataROW, NewArtikalKolicina, NewArtikalCijena)

                    Next

                    ' Commits all re-added rows through the grid once, after the loop.
                    UltraGrid_Main.UpdateData()

                    ' Line values are recalculated before the bill totals, because the totals are
                    ' summed from the article lines.
                    v_Current_RACUN.Recalculate_STAVKE()
                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues()

                    'DISPLAY FOR KUPAC
                    DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(var_artikal_naziv, var_cijena_artikla.ToString("####,##0.00"), str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

                End If
            End If

            ' Reached after a Cancel on either dialog or after a successful reload, so the grid
            ' always ends on a new-row cell on these paths.
            Call UltraGrid_Main_NEW_ROW_CELL()

        Catch ex As Exception
            Dim frm_Pub As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_Pub.ShowDialog()
            Call UltraGrid_Main_NEW_ROW_CELL()
            mod_log_ErrorFileWrite("2501119760044" & vbNewLine & ex.ToString())
        End Try
    End Sub

#End Region


End Class
