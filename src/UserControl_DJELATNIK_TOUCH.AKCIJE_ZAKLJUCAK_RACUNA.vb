' Menu handlers for the touch staff control: each opens a modal option form, reads the chosen
' button name from Sel_Btn_Name once the form returns OK, and dispatches to a routine that edits
' the current bill in v_Current_RACUN and its grid UltraGrid_Main. The action handlers change the
' Napomena, percentage discount, price level, tax group or loaded open bill. The finalisation
' handlers reset the shared Pub_ZakljucakInfoObj flags and pass a recalculated copy of the bill to
' the finalisation module. The shared varConfig_ZAKLJUCAK_RACUNA_AKTIVNO flag blocks a second
' finalisation from starting while one is running. Every handler catches its own exceptions and
' logs them with a fixed numeric tag; most also show the error message to the user.
Imports Infragistics.Win.UltraWinGrid


Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl

#Region "Function_Calls_FROM_BUTTONS_OPTIONS"


    ''' <summary>
    ''' Opens the extra options menu and runs the routine matching the pressed button; most options
    ''' receive the staff configuration in varConfig_DJELATNIK_VODITELJ_USED. Unlike the other
    ''' handlers here, an exception is only written to the error log and no message box is shown.
    ''' </summary>
    Sub StartSelectedOption_DODATNO_IZBORNIK()
        Try
            Dim DODATNO_OPCIJE_Frm As New frm_Djelatnik_OPCIJE_DODATNO
            DODATNO_OPCIJE_Frm.ShowDialog()

            If DODATNO_OPCIJE_Frm.DialogResult = DialogResult.OK Then

                ' Repaints the control and flushes pending UI messages so the closed dialog
                ' disappears before the next option window opens.
                Me.Refresh()
                Application.DoEvents()


                Dim outBtn_Name As String = DODATNO_OPCIJE_Frm.Sel_Btn_Name

                ' A button name that matches no Case does nothing, so a new button on the options
                ' form needs its own Case here.
                Select Case outBtn_Name
                    Case "btn_Option_TVRTKE" : mod_StartOpt_StartOption_TVRTKE(varConfig_DJELATNIK_VODITELJ_USED)
                    Case "btn_Option_OSOBE" : mod_StartOpt_StartOption_OSOBE(varConfig_DJELATNIK_VODITELJ_USED)
                    Case "btn_Option_ARTIKLI" : mod_StartOpt_StartOption_ARTIKLI(varConfig_DJELATNIK_VODITELJ_USED)
                    Case "btn_Option_CJENIK" : mod_StartOpt_StartOption_CJENIK(varConfig_DJELATNIK_VODITELJ_USED)
                    Case "btn_Option_DNEVNI_POLOG" : mod_StartOpt_StartOption_LISTA_POLOGA(varConfig_DJELATNIK_VODITELJ_USED)
                    Case "btn_Option_STATUS_FISKALIZACIJE" : mod_StartOpt_StartOption_FISKALIZACIJA_STATUS(varConfig_DJELATNIK_VODITELJ_USED)
                    Case "btn_Option_NAKNADNA_FISKALIZACIJA" : mod_StartOpt_StartOption_FISKALIZACIJA_NAKNADNO_POTPISIVANJE(varConfig_DJELATNIK_VODITELJ_USED)
                    Case "btn_Option_KALENDAR" : memFrm_Calendar.ShowDialog()
                    Case "btn_Option_O_PROGRAMU" : mod_StartOpt_StartOption_O_PROGRAMU()
                End Select

            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("67767543736446" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the actions menu and forwards the chosen button to one of the four bill action
    ''' routines below.
    ''' </summary>
    Sub StartSelectedOption_AKCIJE()
        Try
            Dim AKCIJE_OPCIJE_Frm As New frm_Djelatnik_OPCIJE_AKCIJE
            AKCIJE_OPCIJE_Frm.ShowDialog()

            If AKCIJE_OPCIJE_Frm.DialogResult = DialogResult.OK Then
                Dim outBtn_Name As String = AKCIJE_OPCIJE_Frm.Sel_Btn_Name

                Select Case outBtn_Name
                    Case "btn_Option_NAPOMENA_ZA_RACUN" : StartSelectedOption_AKCIJE_RACUN_NAPOMENA()
                    Case "btn_Option_POPUST_NA_RACUN" : StartSelectedOption_AKCIJE_RACUN_POPUST_POSTOTAK()
                    Case "btn_Option_UCITAVANJE_POPUSTIH_CIJENA" : StartSelectedOption_AKCIJE_RACUN_POPUSTNE_CIJENE()
                    Case "btn_Option_UCITAVANJE_OTVORENOG_RACUNA" : StartSelectedOption_AKCIJE_UCITAVANJE_OTVORENOG_RACUNA()
                End Select
            End If
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2501119770064" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the Napomena on the current bill, either from the predefined list or typed on the
    ''' on-screen keyboard, and mirrors it on lbl_napomena.
    ''' </summary>
    Sub StartSelectedOption_AKCIJE_RACUN_NAPOMENA()
        Try

            ' With an empty predefined list the selection form is skipped and the keyboard opens
            ' directly in the Else branch.
            If varConfig_PREDEF_NAPOMENE_RACUN.Napomene_DTable.Rows.Count <> 0 Then

                Dim frmSelectNapomena As New Frm_Select_Napomena_RACUN
                frmSelectNapomena.InitCurrentConfig(varConfig_PREDEF_NAPOMENE_RACUN)
                frmSelectNapomena.ShowDialog()

                Select Case frmSelectNapomena.DialogResult
                    Case DialogResult.OK

                        Dim out_Napomena As String = frmSelectNapomena.SelNapomena

                        v_Current_RACUN.Napomena = out_Napomena

                        Me.lbl_napomena.Text = v_Current_RACUN.Napomena

                        If Not String.IsNullOrEmpty(v_Current_RACUN.Napomena) Then
                            Me.lbl_napomena.Visible = True
                        Else
                            Me.lbl_napomena.Visible = False
                        End If

                    ' Retry from the selection form means the user chose to type a text instead of
                    ' picking one, so the same keyboard path as the Else branch runs.
                    Case DialogResult.Retry
                        ' The current Napomena is passed in as the starting text and input is
                        ' limited to 300 characters; a cancel returns str_SYS_KEYBOARD_CANCELED
                        ' and leaves the bill unchanged.
                        Dim Stavka_Napomena As String = mod_Input_INSERT_TEXT(v_Current_RACUN.Napomena, 300, frm_keyboard_Msg_UNOS_NAPOMENA_RACUNA)

                        If Stavka_Napomena <> str_SYS_KEYBOARD_CANCELED Then

                            v_Current_RACUN.Napomena = Stavka_Napomena

                            Me.lbl_napomena.Text = v_Current_RACUN.Napomena

                            ' The label stays hidden when the text is cleared, so an empty
                            ' Napomena takes no space on screen.
                            If Not String.IsNullOrEmpty(v_Current_RACUN.Napomena) Then
                                Me.lbl_napomena.Visible = True
                            Else
                                Me.lbl_napomena.Visible = False
                            End If
                        End If

                End Select
            Else
                Dim Stavka_Napomena As String = mod_Input_INSERT_TEXT(v_Current_RACUN.Napomena, 300, frm_keyboard_Msg_UNOS_NAPOMENA_RACUNA)

                If Stavka_Napomena <> str_SYS_KEYBOARD_CANCELED Then

                    v_Current_RACUN.Napomena = Stavka_Napomena

                    Me.lbl_napomena.Text = v_Current_RACUN.Napomena

                    If Not String.IsNullOrEmpty(v_Current_RACUN.Napomena) Then
                        Me.lbl_napomena.Visible = True
                    Else
                        Me.lbl_napomena.Visible = False
                    End If
                End If
            End If
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2501119770065" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies one discount percentage to every grid row, then recalculates totals and updates the
    ''' screen and the customer display. It runs only if the staff configuration allows bill
    ''' discounts and the bill has at least one item.
    ''' </summary>
    Sub StartSelectedOption_AKCIJE_RACUN_POPUST_POSTOTAK()
        Try
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_POPUST Then

                If v_Current_RACUN.StavkeRacunaDView.Count <> 0 Then

                    Dim popust As Double = mod_Input_INSERT_DOUBLE(v_Current_RACUN.Popust, frm_keyboard_Msg_UNOS_POPUSTA_RACUNA, False)
                    ' The cancel value is checked before the clamping below, so a cancelled entry
                    ' is never turned into a 0 or maximum discount.
                    If var_Enum_KEYBOARD_NR_CANCELED = popust Then Exit Sub

                    Dim max_Popust As Integer
                    ' The upper limit is 100 only when a full discount is enabled in the
                    ' configuration, otherwise 99.
                    If varConfig_RAD_RACUNI.varConfig_POPUST_100_POSTO Then
                        max_Popust = 100
                    Else
                        max_Popust = 99
                    End If

                    ' Out-of-range input is clamped, not rejected: with the 99 limit, 120 becomes
                    ' 99 and -5 becomes 0.
                    If popust < 0 Then
                        popust = 0
                    ElseIf popust > max_Popust Then
                        popust = max_Popust
                    End If

                    ' Rows are updated first, then the bill totals are recalculated from the
                    ' items, and only then are the on-screen values refreshed, so the display
                    ' shows the new totals.
                    UltraGrid_Main_SET_POPUST_POSTOTAK_ALL(popust)

                    v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
                    ReDisplay_TotalValues()

                    ' Sends the new total to the customer display; the format "####,##0.00" turns
                    ' 1234.5 into 1,234.50 with the current culture's separators.
                    DisplayKupacObj.DISPLAY_TEXT_UPDOWN2("", str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

                Else
                    Dim frm_MsgBox1 As frm_Pub_MESSAGEBOX_TIMER
                    frm_MsgBox1 = New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                    frm_MsgBox1.ShowDialog()
                End If
            Else
                Dim frm_MsgBox1 As frm_Pub_MESSAGEBOX_TIMER
                frm_MsgBox1 = New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                frm_MsgBox1.ShowDialog()
            End If
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2501119770066" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces each grid row's price with the article's price from the chosen price level. The
    ''' same discount permission and non-empty bill checks as the percentage discount apply.
    ''' </summary>
    Sub StartSelectedOption_AKCIJE_RACUN_POPUSTNE_CIJENE()
        Try
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_POPUST Then

                If v_Current_RACUN.StavkeRacunaDView.Count <> 0 Then


                    ' The row count is taken before the price level dialog is shown, and the loop
                    ' below walks rows 0 to row_Number - 1.
                    Dim row_Number As Integer = Me.UltraGrid_Main.Rows.Count

                    Dim Articles_ArtikalID As Integer
                    Dim Articles_Cijena_MPC As Double

                    Dim CIJENA_TIP As String

                    Dim DTable_NIVO_CIJENA As DataTable = mod_datatables_get_NIVO_CIJENA()

                    Dim frmSelect_List_Small As New frm_Pub_LIST_SELECT_SMALL
                    frmSelect_List_Small.enum_CurFormSelectListSmall = Enum_SelectListSmall.NIVO_CIJENA
                    frmSelect_List_Small.SetData(DTable_NIVO_CIJENA)
                    frmSelect_List_Small.ShowDialog()

                    If frmSelect_List_Small.DialogResult = DialogResult.OK Then

                        Me.Refresh()
                        Application.DoEvents()

                        ' NivoIndex from the chosen row selects the price column, and levels 1, 2
                        ' and 3 map to ar_cijena_mpc_1, _2 and _3. NivoName is read but not used
                        ' afterwards.
                        CIJENA_TIP = mod_convert_data_DB_To_APP_Get_TEXT(frmSelect_List_Small.sel_SortByRow.Cells("NivoIndex").Value)
                        Dim NivoName As String = mod_convert_data_DB_To_APP_Get_TEXT(frmSelect_List_Small.sel_SortByRow.Cells("NivoName").Value)


                        For i As Integer = 0 To row_Number - 1 Step 1

                            ' The price is looked up again by article ID for each row, so it comes
                            ' from the article data and not from the price already shown in the
                            ' grid.
                            Articles_ArtikalID = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.Rows(i).Cells("rs_artikal_id_fk").Value))

                            Select Case CIJENA_TIP

                                Case 1 : Articles_Cijena_MPC = modDjelatnik_Get_ARTIKAL_CIJENA_By_ID_CijenaColumn(Articles_ArtikalID, "ar_cijena_mpc_1")
                                Case 2 : Articles_Cijena_MPC = modDjelatnik_Get_ARTIKAL_CIJENA_By_ID_CijenaColumn(Articles_ArtikalID, "ar_cijena_mpc_2")
                                Case 3 : Articles_Cijena_MPC = modDjelatnik_Get_ARTIKAL_CIJENA_By_ID_CijenaColumn(Articles_ArtikalID, "ar_cijena_mpc_3")
                            End Select

                            ' The configuration decides whether the loaded price replaces the main
                            ' price or is written as the discounted price, while the main price
                            ' stays as it is.
                            If varConfig_RAD_RACUNI.varConfig_AKCIJA_UCITAVANJE_POPUSTIH_CIJENA = Enum_UCITAVANJE_POPUSTNIH_CIJENA.UCITANA_POPUSTNA_CIJENA_ZAMJENJUJE_CIJENU_GLAVNU Then

                                UltraGrid_Main_SET_ARTIKAL_CIJENA_GLAVNA(Me.UltraGrid_Main.Rows(i), Articles_Cijena_MPC)
                            Else

                                UltraGrid_Main_SET_ARTIKAL_CIJENA_SA_POPUSTOM(Me.UltraGrid_Main.Rows(i), Articles_Cijena_MPC)
                            End If

                        Next


                    End If

                Else
                    Dim frm_MsgBox1 As frm_Pub_MESSAGEBOX_TIMER
                    frm_MsgBox1 = New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                    frm_MsgBox1.ShowDialog()
                End If
            Else
                Dim frm_MsgBox1 As frm_Pub_MESSAGEBOX_TIMER
                frm_MsgBox1 = New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                frm_MsgBox1.ShowDialog()
            End If
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2501119770067" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a saved open bill into the control, but only while the current bill has no items, so
    ''' work in progress is never overwritten.
    ''' </summary>
    Sub StartSelectedOption_AKCIJE_UCITAVANJE_OTVORENOG_RACUNA()
        Try
            If (v_Current_RACUN.StavkeRacunaDView.Count = 0) Then

                Dim DTable_Otvoreni_Racuni As DataTable = var_Pub_OtvoreniRacuni_Obj.Get_OtvoreniRacuni_DTable()

                If DTable_Otvoreni_Racuni.Rows.Count <> 0 Then

                    Dim frmSelect_List_Medium As New frm_Pub_LIST_SELECT_MEDIUM
                    frmSelect_List_Medium.enum_FormSelectMedData = Enum_SelectListMedium.OTVORENI_RACUNI
                    frmSelect_List_Medium.SetData(DTable_Otvoreni_Racuni.DefaultView)
                    frmSelect_List_Medium.ShowDialog()

                    If frmSelect_List_Medium.DialogResult = DialogResult.OK Then
                        ' The tmp_var column of the chosen row is the key used both to fetch and
                        ' to delete the stored open bill.
                        Dim Sel_TmpVar As String = mod_convert_data_DB_To_APP_Get_TEXT(frmSelect_List_Medium.sel_Row.Cells("tmp_var").Value)

                        Dim RacunObj As cls_main_RACUN = var_Pub_OtvoreniRacuni_Obj.Get_OTVORENI_RACUN(Sel_TmpVar)

                        ' The entry is removed from the open bill store before START_WORK loads
                        ' it, so the bill appears only on screen and no longer in the open list.
                        var_Pub_OtvoreniRacuni_Obj.Delete_OTVORENI_RACUN(Sel_TmpVar)

                        START_WORK(RacunObj)


                    End If
                Else
                    Dim frmMsg As New frm_Pub_MESSAGEBOX(str_UC_Djelatnik_MsgBox_OpenBillListEmpty, Enum_MessageBox.MSG_INFO)
                    frmMsg.ShowDialog()
                End If
            Else
                Dim frm_MsgBox1 As frm_Pub_MESSAGEBOX_TIMER
                frm_MsgBox1 = New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_ArticlesPresentOnBill, Enum_MessageBox.MSG_ERROR)
                frm_MsgBox1.ShowDialog()
            End If
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2505877567" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a tax group and applies it to all grid rows at once.
    ''' </summary>
    Sub StartSelectedOption_AKCIJE_TIP_RACUNA()
        Try

            ' The tax group table is read from the database only on first use and then kept in
            ' var_DTable_PDV_GRUPE for later calls.
            If var_DTable_PDV_GRUPE Is Nothing = True Then var_DTable_PDV_GRUPE = var_DatabaseObject.DBase_Get_PDV_GRUPA()

            Dim frmSelect_List_Small As New frm_Pub_LIST_SELECT_SMALL
            frmSelect_List_Small.enum_CurFormSelectListSmall = Enum_SelectListSmall.PDV_GRUPE
            frmSelect_List_Small.SetData(var_DTable_PDV_GRUPE)
            frmSelect_List_Small.ShowDialog()

            If frmSelect_List_Small.DialogResult = DialogResult.OK Then

                Dim Porez_Grupa_Obj As New cls_osn_GRUPA_PDV_Item

                ' Each field of the tax group object is copied from the same-named gpdv_ column of
                ' the selected row through the DB-to-app converters.
                Porez_Grupa_Obj.ID = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(frmSelect_List_Small.sel_SortByRow.Cells("gpdv_id_pk").Value))
                Porez_Grupa_Obj.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(frmSelect_List_Small.sel_SortByRow.Cells("gpdv_name").Value)
                Porez_Grupa_Obj.Postotak = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(frmSelect_List_Small.sel_SortByRow.Cells("gpdv_postotak").Value))
                Porez_Grupa_Obj.Tip_Poreza_Int = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(frmSelect_List_Small.sel_SortByRow.Cells("gpdv_type").Value))
                Porez_Grupa_Obj.Tip_Poreza_Name = mod_convert_data_DB_To_APP_Get_TEXT(frmSelect_List_Small.sel_SortByRow.Cells("gpdv_type_text").Value)
                Porez_Grupa_Obj.Tekst_Porezne_Obveze = mod_convert_data_DB_To_APP_Get_TEXT(frmSelect_List_Small.sel_SortByRow.Cells("gpdv_text_porezne_obveze").Value)

                UltraGrid_Main_SET_POREZNA_GRUPA_ALL(Porez_Grupa_Obj)

            End If
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2501119770066" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the finalisation menu and starts the chosen kind of finalisation, or the offer path.
    ''' </summary>
    Sub StartSelectedOption_ZAKLJUCAK_RACUNA_OPCIJE()
        Try
            Dim ZAKLJUCAK_OPCIJE_Frm As New frm_Djelatnik_OPCIJE_ZAKLJUCAK
            ZAKLJUCAK_OPCIJE_Frm.ShowDialog()

            If ZAKLJUCAK_OPCIJE_Frm.DialogResult = DialogResult.OK Then


                ' Flags from an earlier finalisation are cleared before the ones for this choice
                ' are set, because the same shared object is reused on every call.
                Pub_ZakljucakInfoObj.ResetAll()

                Dim outBtn_Name As String = ZAKLJUCAK_OPCIJE_Frm.Sel_Btn_Name


                Select Case outBtn_Name
                    Case "btn_Option_ZAKLJUCAK_VRSTE_PLACANJA" : Pub_ZakljucakInfoObj.Is_Vrsta_placanja = True : StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, Pub_ZakljucakInfoObj)
                    ' The Paragon choice sets both Is_Paragon and Is_Vrsta_placanja, so it goes
                    ' through the same payment type path with the extra flag.
                    Case "btn_Option_ZAKLJUCAK_PARAGON" : Pub_ZakljucakInfoObj.Is_Paragon = True : Pub_ZakljucakInfoObj.Is_Vrsta_placanja = True : StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, Pub_ZakljucakInfoObj)
                    ' The offer path skips StartSelectedOption_ZAKLJUCAK_RACUNA and so calls
                    ' UpdateData itself to commit pending grid edits first.
                    Case "btn_Option_ZAKLJUCAK_PONUDA" : UltraGrid_Main.UpdateData() : mod_Zakljucak_StartOption_ZAKLJUCAK_PONUDA(v_Current_RACUN)
                    Case "btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA" : Pub_ZakljucakInfoObj.Is_Vise_Vrsta_Placanja = True : StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, Pub_ZakljucakInfoObj)
                    Case "btn_Option_ZAKLJUCAK_GOTOVINA" : StartSelectedOption_ZAKLJUCAK_RACUNA_GOTOVINA()
                    Case "btn_Option_ZAKLJUCAK_KARTICA" : StartSelectedOption_ZAKLJUCAK_RACUNA_KARTICE()
                End Select

            End If

            ' The in-progress flag is cleared after every path, including a cancelled menu, so
            ' later finalisations are never left blocked.
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False

        Catch ex As Exception
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2501119770068" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Finalises a bill through mod_Zakljucak_StartOption_ZAKLJUCAK_RACUNA, using
    ''' varConfig_ZAKLJUCAK_RACUNA_AKTIVNO as a guard so that a second call made while one is
    ''' running returns at once.
    ''' </summary>
    Sub StartSelectedOption_ZAKLJUCAK_RACUNA(ByVal inRacunObj As cls_main_RACUN, ByVal In_ZakljucakInfoObj As cls_main_RACUN_Info)
        Try

            ' Commits any cell still being edited into the bound data before the bill is copied,
            ' so the last edit is included.
            Me.UltraGrid_Main.UpdateData()


            ' When the flag is already set, this call exits without clearing it, because it
            ' belongs to the call that is still running.
            If varConfig_ZAKLJUCAK_RACUNA_AKTIVNO Then Exit Sub
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = True


            ' Recalculation and finalisation work on the object returned by Get_Racun_Copy and not
            ' on inRacunObj itself.
            Dim CopyOf_RacunObj As cls_main_RACUN = inRacunObj.Get_Racun_Copy()


            ' Recalculates in a fixed order: items, totals by article, tax recapitulation, then
            ' tax totals from the tax table.
            CopyOf_RacunObj.Recalculate_STAVKE()
            CopyOf_RacunObj.Recalculate_TOTALS_BY_ARTIKLI()
            CopyOf_RacunObj.Recalculate_REKAPITULACIJA_POREZA()
            CopyOf_RacunObj.Recalculate_TOTALS_POREZI_BY_POREZI_DTABLE()


            Dim Racun_Print As cls_main_RACUN = mod_Zakljucak_StartOption_ZAKLJUCAK_RACUNA(CopyOf_RacunObj, In_ZakljucakInfoObj)

            ' Nothing from the finalisation module ends this call with no further steps; the guard
            ' flag is cleared first so finalisation can be started again.
            If Racun_Print Is Nothing = True Then
                varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False
                Exit Sub
            End If

            ' The change calculator opens only when it is enabled in the configuration and the
            ' bill's payment main category ID is 2, and it is given the bill total.
            If varConfig_RAD_RACUNI.varConfig_OSTATAK_CALCULATOR = True And Racun_Print.Racun_Placanje_MainCategory_ID = 2 Then
                mod_StartOpt_StartOption_OSTATAK_ZA_VRACANJE_WITH_VALUE(Racun_Print.Total_Ukupno)
                Me.Refresh()
                Application.DoEvents()
            End If

            ' Shows the finished bill's number and its total, for example "R-15 (1,234.50)", in
            ' lbl_pred_racun.
            Me.lbl_pred_racun.Text = Racun_Print.Racun_Full_Nr & " (" & Racun_Print.Total_Ukupno.ToString("####,##0.00") & ")"


            mod_Zakljucak_RACUN_AUTO_LOGIN(Racun_Print)


            ' Cleared on success as well as in the Catch below, so an exception never leaves
            ' finalisation locked.
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False

        Catch ex As Exception
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_log_ErrorFileWrite("2501119770069" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
