' Routes the cashier screen's menu choices to their handlers: a general extras menu, a
' bill-actions menu and the bill-closing menu. Each menu opens a modal option form and, on OK,
' branches on the name of the button that was pressed. The handlers share the current bill
' `v_Current_RACUN`, the configuration objects and the module-level flag
' `varConfig_ZAKLJUCAK_RACUNA_AKTIVNO`, which keeps bill closing from starting twice. Most
' handlers commit pending grid edits first and finish by calling `UltraGrid_Main_NEW_ROW_CELL`.
' Errors go to a message box and are written to the error log with a code string that identifies
' the catch site.
Imports BluePOSM.mod_CONSTANTS

Imports BluePOSM.mod_LANGUAGE
Imports System.Windows.Forms
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Partial Public Class UserControl_DJELATNIK_PC
   Inherits System.Windows.Forms.UserControl

   ''' <summary>
   ''' Shows the extras menu and starts the chosen tool. Each `mod_DJELATNIK` entry gets
   ''' `varConfig_DJELATNIK_VODITELJ_USED`, except the about option, which takes no argument. Cancel
   ''' or an unmatched button name does nothing.
   ''' </summary>
   Sub StartSelectedOption_DODATNO_IZBORNIK()
      Try
         Dim memFrmOptions As New frm_Djelatnik_OPCIJE_DODATNO
         memFrmOptions.ShowDialog()
         ' ****************************************************
         If memFrmOptions.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Repaints the control and lets pending window messages run after the modal menu
            ' closes, before a tool that may take a while starts.
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            Select Case memFrmOptions.Sel_Btn_Name

               Case "btn_Option_TVRTKE"
                  mod_DJELATNIK.mod_StartOpt_StartOption_TVRTKE(varConfig_DJELATNIK_VODITELJ_USED)
               Case "btn_Option_OSOBE"
                  mod_DJELATNIK.mod_StartOpt_StartOption_OSOBE(varConfig_DJELATNIK_VODITELJ_USED)
               Case "btn_Option_ARTIKLI"
                  mod_DJELATNIK.mod_StartOpt_StartOption_ARTIKLI(varConfig_DJELATNIK_VODITELJ_USED)
               Case "btn_Option_CJENIK"
                  mod_DJELATNIK.mod_StartOpt_StartOption_CJENIK(varConfig_DJELATNIK_VODITELJ_USED)
               Case "btn_Option_DNEVNI_POLOG"
                  mod_DJELATNIK.mod_StartOpt_StartOption_LISTA_POLOGA(varConfig_DJELATNIK_VODITELJ_USED)
               Case "btn_Option_STATUS_FISKALIZACIJE"
                  mod_DJELATNIK.mod_StartOpt_StartOption_FISKALIZACIJA_STATUS(varConfig_DJELATNIK_VODITELJ_USED)
               Case "btn_Option_NAKNADNA_FISKALIZACIJA"
                  mod_DJELATNIK.mod_StartOpt_StartOption_FISKALIZACIJA_NAKNADNO_POTPISIVANJE(varConfig_DJELATNIK_VODITELJ_USED)
               Case "btn_Option_KALENDAR"
                  ' Reuses the existing `memFrm_Calendar` instance instead of creating a new form.
                  memFrm_Calendar.ShowDialog()
               Case "btn_Option_O_PROGRAMU"
                  mod_DJELATNIK.mod_StartOpt_StartOption_O_PROGRAMU()

               Case Else
            End Select
         End If
      Catch ex As Exception
         ' In this handler the exception is only logged, and no message box is shown.
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("250119355766" & vbNewLine & ex.ToString)
      End Try
   End Sub

#Region "Akcije -------------------------------------------------------------------------"

   ''' <summary>
   ''' Bill-actions menu. Grid edits are committed first so each action works on the values the
   ''' cashier has typed. Whatever the outcome, including Cancel or an unmatched button, the cursor
   ''' is put back on the new-row cell afterwards.
   ''' </summary>
   Sub StartSelectedOption_AKCIJE()
      Try
         '#################
         Me.UltraGrid_Main_EXIT_EDIT_AND_UPDATE()

         Dim memFrmOptions As New frm_Djelatnik_OPCIJE_AKCIJE
         memFrmOptions.ShowDialog()
         ' ****************************************************
         If memFrmOptions.DialogResult = Windows.Forms.DialogResult.OK Then
            Select Case memFrmOptions.Sel_Btn_Name

               Case "btn_Option_NAPOMENA_ZA_RACUN"
                  Me.StartSelectedOption_AKCIJE_RACUN_NAPOMENA()
               Case "btn_Option_POPUST_NA_RACUN"
                  Me.StartSelectedOption_AKCIJE_RACUN_POPUST_POSTOTAK()
               Case "btn_Option_UCITAVANJE_POPUSTIH_CIJENA"
                  Me.StartSelectedOption_AKCIJE_RACUN_POPUSTNE_CIJENE()
               Case "btn_Option_UCITAVANJE_OTVORENOG_RACUNA"
                  Me.StartSelectedOption_AKCIJE_UCITAVANJE_OTVORENOG_RACUNA()

               Case Else
            End Select
         End If
         '#################
         Me.UltraGrid_Main_NEW_ROW_CELL()
      Catch ex As Exception
         Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
         MemFrmMsgBox.ShowDialog()
         Me.UltraGrid_Main_NEW_ROW_CELL()
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760045" & vbNewLine & ex.ToString)
      End Try
   End Sub

   ''' <summary>
   ''' Edits the bill note on the on-screen keyboard, starting from the current note and passing 100
   ''' as the length argument. If the keyboard returns its cancel marker, the note stays unchanged.
   ''' Otherwise the note is stored and mirrored in `lbl_napomena`.
   ''' </summary>
   Sub StartSelectedOption_AKCIJE_RACUN_NAPOMENA()
      Try
         Dim varNumNapomena As String = ""
         varNumNapomena = mod_INPUT.mod_Input_INSERT_TEXT(v_Current_RACUN.Napomena, 100, frm_keyboard_Msg_UNOS_NAPOMENA_RACUNA)
         ' ****************************************************
         If varNumNapomena = mod_INPUT.str_SYS_KEYBOARD_CANCELED Then Exit Sub
         ' ****************************************************
         v_Current_RACUN.Napomena = varNumNapomena
         Me.lbl_napomena.Text = v_Current_RACUN.Napomena
         ' The label is shown only when the note is non-empty, so clearing the text also hides the
         ' label.
         If v_Current_RACUN.Napomena <> "" Then
            Me.lbl_napomena.Visible = True
         Else
            Me.lbl_napomena.Visible = False
         End If
      Catch ex As Exception
         Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
         MemFrmMsgBox.ShowDialog()
         Me.UltraGrid_Main_NEW_ROW_CELL()
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760046" & vbNewLine & ex.ToString)
      End Try
   End Sub

   ''' <summary>
   ''' Applies one discount percentage to every row of the bill. It needs the cashier's discount
   ''' permission and at least one item. The input starts from the bill's current discount. A
   ''' cancelled entry exits without changing anything.
   ''' </summary>
   Sub StartSelectedOption_AKCIJE_RACUN_POPUST_POSTOTAK()
      Try
         If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_POPUST Then
            If v_Current_RACUN.StavkeRacunaDView.Count <> 0 Then


               Dim tmpPopustPostotak As Double = mod_INPUT.mod_Input_INSERT_DOUBLE(v_Current_RACUN.Popust, mod_LANGUAGE.frm_keyboard_Msg_UNOS_POPUSTA_RACUNA, False)
               ' ****************************************************
               If var_Enum_KEYBOARD_NR_CANCELED = tmpPopustPostotak Then Exit Sub
               ' ****************************************************
               Dim tmpMaxPopust As Integer
               ' The upper bound depends on configuration: 100 when full discounts are allowed,
               ' otherwise 99.
               If varConfig_RAD_RACUNI.varConfig_POPUST_100_POSTO = True Then
                  tmpMaxPopust = 100
               Else
                  tmpMaxPopust = 99
               End If
               ' Clamps the entry to the range 0 to the bound. For example, with the 99 bound, an
               ' entry of 120 becomes 99 and an entry of -5 becomes 0.
               If tmpPopustPostotak < 0.0 Then
                  tmpPopustPostotak = 0.0
               ElseIf tmpPopustPostotak > tmpMaxPopust Then
                  tmpPopustPostotak = tmpMaxPopust
               End If
               ' ****************************************************
               Me.UltraGrid_Main_SET_POPUST_POSTOTAK_ALL(tmpPopustPostotak)
               ' After the discount is written to the rows, totals are recalculated from the
               ' items, the screen totals are redrawn, and the new total is sent to the customer
               ' display.
               v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
               Me.ReDisplay_TotalValues()
               ' ****************************************************
               mod_DISPLAY_KUPAC.DisplayKupacObj.DISPLAY_TEXT_UPDOWN2("", mod_LANGUAGE.str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))
            Else
               Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
               MemFrmMsgBox.ShowDialog()
            End If
         Else
            Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
            MemFrmMsgBox.ShowDialog()
         End If
      Catch ex As Exception
         Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
         MemFrmMsgBox.ShowDialog()
         Me.UltraGrid_Main_NEW_ROW_CELL()
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760047" & vbNewLine & ex.ToString)
      End Try
   End Sub

   ''' <summary>
   ''' Reprices every bill row from the price level the user picks. It uses the same permission flag
   ''' and non-empty check as the percentage discount. Cancelling the list exits before any row
   ''' changes.
   ''' </summary>
   Sub StartSelectedOption_AKCIJE_RACUN_POPUSTNE_CIJENE()
      Try
         If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_POPUST Then
            If v_Current_RACUN.StavkeRacunaDView.Count <> 0 Then
               ' The row count is read before the selection dialog opens. The loop then addresses
               ' rows by index from zero up to that count.
               Dim tmpRowsCount As Integer = Me.UltraGrid_Main.Rows.Count
               Dim tmpCijenaNivoDTable As DataTable = mod_DATATABLE_GET_DATA.mod_datatables_get_NIVO_CIJENA()
               Dim tmpFrmSelectList As New frm_Pub_LIST_SELECT_SMALL
               tmpFrmSelectList.enum_CurFormSelectListSmall = Enum_SelectListSmall.NIVO_CIJENA
               tmpFrmSelectList.SetData(tmpCijenaNivoDTable)
               tmpFrmSelectList.ShowDialog()
               If tmpFrmSelectList.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
               Me.Refresh()
               System.Windows.Forms.Application.DoEvents()
               ' Both values are read through the text converter. The `Select Case` below compares
               ' the text index against the numbers 1, 2 and 3.
               Dim tmpCijenaNivoID As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(tmpFrmSelectList.sel_SortByRow.Cells("NivoIndex").Value)
               Dim tmpCijenaNivoName As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(tmpFrmSelectList.sel_SortByRow.Cells("NivoName").Value)
               ' ****************************************************
               Dim i As Integer
               Dim tmpArtikalID As Integer
               Dim tmpArtikalCijena As Double
               ' For each row, the article ID is read from `rs_artikal_id_fk`. Its price is then
               ' fetched from the column matching the chosen level: `ar_cijena_mpc_1`,
               ' `ar_cijena_mpc_2` or `ar_cijena_mpc_3`.
               For i = 0 To tmpRowsCount - 1
                  ' ************************************
                  tmpArtikalID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.Rows(i).Cells("rs_artikal_id_fk").Value)
                  ' ************************************
                  Select Case tmpCijenaNivoID
                     Case 1
                        tmpArtikalCijena = mod_DJELATNIK.modDjelatnik_Get_ARTIKAL_CIJENA_By_ID_CijenaColumn(tmpArtikalID, "ar_cijena_mpc_1")
                     Case 2
                        tmpArtikalCijena = mod_DJELATNIK.modDjelatnik_Get_ARTIKAL_CIJENA_By_ID_CijenaColumn(tmpArtikalID, "ar_cijena_mpc_2")
                     Case 3
                        tmpArtikalCijena = mod_DJELATNIK.modDjelatnik_Get_ARTIKAL_CIJENA_By_ID_CijenaColumn(tmpArtikalID, "ar_cijena_mpc_3")
                  End Select
                  ' ************************************
                  If varConfig_RAD_RACUNI.varConfig_AKCIJA_UCITAVANJE_POPUSTIH_CIJENA = 1 Then
                     ' The configuration value decides how the price is used. A value of 1
                     ' replaces the row's main price, and any other value goes through the
                     ' discounted-price setter.
                     Me.UltraGrid_Main_SET_ARTIKAL_CIJENA_GLAVNA(Me.UltraGrid_Main.Rows(i), tmpArtikalCijena)
                  Else
                     Call Me.UltraGrid_Main_SET_ARTIKAL_CIJENA_SA_POPUSTOM(Me.UltraGrid_Main.Rows(i), tmpArtikalCijena)
                  End If
               Next
            Else
               Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
               MemFrmMsgBox.ShowDialog()
            End If
         Else
            Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
            MemFrmMsgBox.ShowDialog()
         End If
      Catch ex As Exception
         Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
         MemFrmMsgBox.ShowDialog()
         Me.UltraGrid_Main_NEW_ROW_CELL()
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760048" & vbNewLine & ex.ToString)
      End Try
   End Sub

   ''' <summary>
   ''' Loads a parked (open) bill into the screen. This is allowed only while the current bill has
   ''' no items, so a bill in progress is never replaced. An empty open-bill list gives an info
   ''' message instead of the selection form.
   ''' </summary>
   Sub StartSelectedOption_AKCIJE_UCITAVANJE_OTVORENOG_RACUNA()
      Try
         ' *********************************************************
         If v_Current_RACUN.StavkeRacunaDView.Count = 0 Then
            ' *********************************************************
            Dim memOtvoreniRacuniDTable As DataTable = mod_PUBLIC_VARIABLES.var_Pub_OtvoreniRacuni_Obj.Get_OtvoreniRacuni_DTable()
            ' *********************************************************
            If memOtvoreniRacuniDTable.Rows.Count <> 0 Then
               Dim tmpFormOtvoreniRacuni As New frm_Pub_LIST_SELECT_MEDIUM
               tmpFormOtvoreniRacuni.enum_FormSelectMedData = Enum_SelectListMedium.OTVORENI_RACUNI
               tmpFormOtvoreniRacuni.SetData(memOtvoreniRacuniDTable.DefaultView)
               tmpFormOtvoreniRacuni.ShowDialog()
               If tmpFormOtvoreniRacuni.DialogResult = Windows.Forms.DialogResult.OK Then
                  ' The `tmp_var` column of the selected row is the key used to look the bill up
                  ' in the shared open-bills object.
                  Dim tmpRacun_tmp_var As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(tmpFormOtvoreniRacuni.sel_Row.Cells("tmp_var").Value)
                  ' The bill is fetched first and then deleted from the open-bills store, so it is
                  ' no longer offered as open. Only after that does `START_WORK` load it.
                  Dim tmpRacunObj As cls_main_RACUN = mod_PUBLIC_VARIABLES.var_Pub_OtvoreniRacuni_Obj.Get_OTVORENI_RACUN(tmpRacun_tmp_var)
                  mod_PUBLIC_VARIABLES.var_Pub_OtvoreniRacuni_Obj.Delete_OTVORENI_RACUN(tmpRacun_tmp_var)
                  Me.START_WORK(tmpRacunObj)
               End If
            Else
               Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX(str_UC_Djelatnik_MsgBox_OpenBillListEmpty, Enum_MessageBox.MSG_INFO)
               MemFrmMsgBox.ShowDialog()
            End If
         Else
            Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_ArticlesPresentOnBill, Enum_MessageBox.MSG_ERROR)
            MemFrmMsgBox.ShowDialog()
         End If
         ' *********************************************************
         Me.UltraGrid_Main_NEW_ROW_CELL()
      Catch ex As Exception
         Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
         MemFrmMsgBox.ShowDialog()
         Me.UltraGrid_Main_NEW_ROW_CELL()
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("2505877567" & vbNewLine & ex.ToString)
      End Try
   End Sub

   ''' <summary>
   ''' Changes the tax group of every row. The group table is loaded from the database on first use
   ''' and kept in `mod_DJELATNIK.var_DTable_PDV_GRUPE`, so later calls reuse it. Unlike the other
   ''' actions, this one does not move the cursor back to the grid.
   ''' </summary>
   Sub StartSelectedOption_AKCIJE_TIP_RACUNA()
      Try
         If mod_DJELATNIK.var_DTable_PDV_GRUPE Is Nothing Then mod_DJELATNIK.var_DTable_PDV_GRUPE = mod_CONFIGURATION.var_DatabaseObject.DBase_Get_PDV_GRUPA()
         Dim tmpFrmSelectList As New frm_Pub_LIST_SELECT_SMALL
         tmpFrmSelectList.enum_CurFormSelectListSmall = Enum_SelectListSmall.PDV_GRUPE
         tmpFrmSelectList.SetData(mod_DJELATNIK.var_DTable_PDV_GRUPE)
         tmpFrmSelectList.ShowDialog()
         If tmpFrmSelectList.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Builds the tax-group item from the chosen row's `gpdv_*` columns: ID, name,
            ' percentage, tax type number and text, and tax-obligation text. The item is then
            ' applied to all rows.
            Dim tmpOsnGrupaPdvObj As New cls_osn_GRUPA_PDV_Item
            tmpOsnGrupaPdvObj.ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(tmpFrmSelectList.sel_SortByRow.Cells("gpdv_id_pk").Value)
            tmpOsnGrupaPdvObj.Naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(tmpFrmSelectList.sel_SortByRow.Cells("gpdv_name").Value)
            tmpOsnGrupaPdvObj.Postotak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(tmpFrmSelectList.sel_SortByRow.Cells("gpdv_postotak").Value)
            tmpOsnGrupaPdvObj.Tip_Poreza_Int = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(tmpFrmSelectList.sel_SortByRow.Cells("gpdv_type").Value)
            tmpOsnGrupaPdvObj.Tip_Poreza_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(tmpFrmSelectList.sel_SortByRow.Cells("gpdv_type_text").Value)
            tmpOsnGrupaPdvObj.Tekst_Porezne_Obveze = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(tmpFrmSelectList.sel_SortByRow.Cells("gpdv_text_porezne_obveze").Value)
            Me.UltraGrid_Main_SET_POREZNA_GRUPA_ALL(tmpOsnGrupaPdvObj)
         End If
      Catch ex As Exception
         Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
         MemFrmMsgBox.ShowDialog()
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770066" & vbNewLine & ex.ToString)
      End Try
   End Sub

#End Region

#Region "Zakljucak racuna --------------------------------------------------------------"

   ''' <summary>
   ''' Bill-closing menu. The payment choice becomes flags on the shared `Pub_ZakljucakInfoObj`, and
   ''' the closing routine reads those flags. Cancel only returns focus to the grid.
   ''' </summary>
   Sub StartSelectedOption_ZAKLJUCAK_RACUNA_OPCIJE()
      Try
         Me.UltraGrid_Main_EXIT_EDIT_AND_UPDATE()
         ' ****************************************************
         Dim memFrmOptions As New frm_Djelatnik_OPCIJE_ZAKLJUCAK
         memFrmOptions.ShowDialog()
         ' ****************************************************
         If memFrmOptions.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Clears flags left over from an earlier closing before this choice sets its own.
            mod_ZAKLJUCAK.Pub_ZakljucakInfoObj.ResetAll()
            Select Case memFrmOptions.Sel_Btn_Name
               Case "btn_Option_ZAKLJUCAK_VRSTE_PLACANJA"
                  mod_ZAKLJUCAK.Pub_ZakljucakInfoObj.Is_Vrsta_placanja = True
                  Me.StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, mod_ZAKLJUCAK.Pub_ZakljucakInfoObj)
               Case "btn_Option_ZAKLJUCAK_PARAGON"
                  ' A paragon close sets both the paragon flag and the payment-type flag.
                  mod_ZAKLJUCAK.Pub_ZakljucakInfoObj.Is_Paragon = True
                  mod_ZAKLJUCAK.Pub_ZakljucakInfoObj.Is_Vrsta_placanja = True
                  Me.StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, mod_ZAKLJUCAK.Pub_ZakljucakInfoObj)
               Case "btn_Option_ZAKLJUCAK_PONUDA"
                  ' The offer path does not go through `StartSelectedOption_ZAKLJUCAK_RACUNA`. It
                  ' commits the grid itself before handing over the bill.
                  Me.UltraGrid_Main.UpdateData()
                  mod_ZAKLJUCAK.mod_Zakljucak_StartOption_ZAKLJUCAK_PONUDA(v_Current_RACUN)
               Case "btn_Option_ZAKLJUCAK_VISE_VRSTA_PLACANJA"
                  mod_ZAKLJUCAK.Pub_ZakljucakInfoObj.Is_Vise_Vrsta_Placanja = True
                  Me.StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, mod_ZAKLJUCAK.Pub_ZakljucakInfoObj)
               Case "btn_Option_ZAKLJUCAK_GOTOVINA"
                  StartSelectedOption_ZAKLJUCAK_RACUNA_GOTOVINA()
               Case "btn_Option_ZAKLJUCAK_KARTICA"
                  StartSelectedOption_ZAKLJUCAK_RACUNA_KARTICE()
               Case Else
            End Select
            ' ****************************************************
         Else
            ' *****************************************
            Me.UltraGrid_Main_NEW_ROW_CELL()
         End If
         ' The closing guard is cleared after every branch, including those that never set it.
         ' This leaves the next closing attempt unblocked.
         mod_PUBLIC_VARIABLES.varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False
      Catch ex As Exception
         ' The cursor is reset both before and after the error box is shown.
         Me.UltraGrid_Main_NEW_ROW_CELL()
         mod_PUBLIC_VARIABLES.varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False
         Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
         MemFrmMsgBox.ShowDialog()
         Me.UltraGrid_Main_NEW_ROW_CELL()
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760049" & vbNewLine & ex.ToString)
      End Try
   End Sub

   ''' <summary>
   ''' Closes a bill with the given info flags. The module-level guard makes a second call return
   ''' immediately while a closing is already running. A second call only puts the cursor back.
   ''' </summary>
   Sub StartSelectedOption_ZAKLJUCAK_RACUNA(ByVal inRacunObj As cls_main_RACUN, ByVal In_ZakljucakInfoObj As cls_main_RACUN_Info)
      Try
         Me.UltraGrid_Main.UpdateData()
         ' ****************************************************
         If varConfig_ZAKLJUCAK_RACUNA_AKTIVNO Then
            Call Me.UltraGrid_Main_NEW_ROW_CELL()
            Exit Sub
         Else
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = True
         End If
         ' ****************************************************
         Dim memRacunCopyObj As cls_main_RACUN = inRacunObj.Get_Racun_Copy
         memRacunCopyObj.Recalculate_STAVKE()
         memRacunCopyObj.Recalculate_TOTALS_BY_ARTIKLI()
         memRacunCopyObj.Recalculate_REKAPITULACIJA_POREZA()
         memRacunCopyObj.Recalculate_TOTALS_POREZI_BY_POREZI_DTABLE()
         ' ****************************************************
         Dim tmpZaljucendRacunObj As cls_main_RACUN = mod_ZAKLJUCAK.mod_Zakljucak_StartOption_ZAKLJUCAK_RACUNA(memRacunCopyObj, In_ZakljucakInfoObj)
         ' ****************************************************
         If tmpZaljucendRacunObj Is Nothing Then
            mod_PUBLIC_VARIABLES.varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False
            Call Me.UltraGrid_Main_NEW_ROW_CELL()
            Exit Sub
         End If
         ' The change calculator opens with the bill total only when it is enabled in
         ' configuration and the closed bill's main payment category ID equals 2.
         If varConfig_RAD_RACUNI.varConfig_OSTATAK_CALCULATOR = True And tmpZaljucendRacunObj.Racun_Placanje_MainCategory_ID = 2 Then
            mod_DJELATNIK.mod_StartOpt_StartOption_OSTATAK_ZA_VRACANJE_WITH_VALUE(tmpZaljucendRacunObj.Total_Ukupno)
         End If
         ' *********************************************************
         Me.lbl_pred_racun_broj.Text = tmpZaljucendRacunObj.Racun_Full_Nr
         Me.lbl_pred_racun_iznos.Text = tmpZaljucendRacunObj.Total_Ukupno.ToString("####,##0.00")
         ' ****************************************************
         mod_ZAKLJUCAK.mod_Zakljucak_RACUN_AUTO_LOGIN(tmpZaljucendRacunObj)
         ' ****************************************************
         mod_PUBLIC_VARIABLES.varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False
      Catch ex As Exception
         ' The guard is released on failure as well. Without this, one exception would block all
         ' later closings until something else cleared the flag.
         mod_PUBLIC_VARIABLES.varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False
         Dim MemFrmMsgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
         MemFrmMsgBox.ShowDialog()
         Me.UltraGrid_Main_NEW_ROW_CELL()
         mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760050" & vbNewLine & ex.ToString)
      End Try
   End Sub

#End Region

End Class
