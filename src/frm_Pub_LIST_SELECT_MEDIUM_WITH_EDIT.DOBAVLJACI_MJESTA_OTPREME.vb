' Handlers for a list form that add, edit, delete and view supplier rows and shipping-place rows
' in UltraGrid_Main, and find an article by barcode or code. Add and edit open an item dialog; on
' OK they copy the dialog's result object into the grid, field by field, through the APP_To_DB
' converters. Edit and view first copy the active row into a new item object through the DB_To_APP
' converters. Delete asks for confirmation, calls the database object, removes the grid row and
' reselects by position. Every handler shares UltraGrid_Main and Var_Current_DView, and every
' column name used here must exist in the grid's data source.
Imports Infragistics
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a supplier by opening the supplier dialog in new mode. On OK it appends a row to
    ''' Var_Current_DView from the dialog's varCurrentDobavljac. This method makes no database call
    ''' itself; the added row carries whatever ID the dialog returned.
    ''' </summary>
    Public Sub StartOption_DOBAVLJACI_UNOS()
        Try

            Dim dlg_ItemSelect As New frm_Osnovno_DOBAVLJACI_Item
            ' Nothing as the item together with VIEW_NEW gives the dialog no existing supplier to
            ' show.
            dlg_ItemSelect.SetData(Nothing, Enum_DialogMode.VIEW_NEW)

            dlg_ItemSelect.ShowDialog()

            ' Any result other than OK leaves the view untouched; the dialog is still disposed
            ' below.
            If dlg_ItemSelect.DialogResult = Windows.Forms.DialogResult.OK Then
                ' --------------------------
                '   Dobavljac konverzija
                ' ----------------------
                Dim varCurrentDobavljac As cls_osn_DOBAVLJAC_Item = dlg_ItemSelect.varCurrentDobavljac

                ' AddNew returns a DataRowView in edit state, and the values set below stay
                ' pending until EndEdit commits them to the view's table.
                Dim varDataRow As DataRowView = Var_Current_DView.AddNew

                ' The ID goes into do_id_pk so that SelectRow below can find the new row by that
                ' key.
                varDataRow.Item("do_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(varCurrentDobavljac.ID)

                varDataRow.Item("do_name") = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac.Naziv)
                varDataRow.Item("do_adresa") = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac.Adresa)
                varDataRow.Item("do_mjesto") = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac.Mjesto)

                varDataRow.Item("do_maticni_broj") = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac.MB)
                varDataRow.Item("do_oib") = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac.OIB)

                varDataRow.Item("do_tel") = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac.Tel)
                varDataRow.Item("do_fax") = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac.Fax)

                varDataRow.Item("do_ziro_racun") = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac.ZiroRacun)

                varDataRow.Item("do_kontakt_osoba") = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac.KontaktOsoba)
                varDataRow.Item("do_kontakt_osoba_mob") = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac.KontaktOsoba_Mob)

                varDataRow.Item("do_biljeska") = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac.Zabiljeska)

                ' Commits the pending row; it must run after every column is set and before the
                ' grid is searched for the new key.
                varDataRow.EndEdit()

                ' The row is selected by key, not by index, so the right row is found wherever the
                ' view's order places it.
                mod_ultra_grid_SelectRow(UltraGrid_Main, "do_id_pk", varCurrentDobavljac.ID)

                ' Runs after the list has changed, as in the delete handlers.
                DisplayGridHeaderText()
            End If    ' --> DialogResult.OK
            ' The dialog is disposed only after its result object has been read.
            dlg_ItemSelect.Dispose()

        Catch oException As Exception
            Dim varCurrentErorMsg As String
            ' The exception text is turned into the message shown to the user; the full text goes
            ' to the log below.
            varCurrentErorMsg = mod_public_Get_DBase_ErrorMessage(oException.ToString)

            Dim dlg_Msg As New frm_Pub_MESSAGEBOX(varCurrentErorMsg, Enum_MessageBox.MSG_ERROR)
            dlg_Msg.ShowDialog()
            dlg_Msg.Dispose()

            ' The log entry starts with a code, and each handler in this file uses a different
            ' one, so the entry can be traced to the handler.
            mod_log_ErrorFileWrite("61087035" & vbNewLine & oException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the active supplier. Its cells are copied into a new item object, the dialog opens in
    ''' edit mode, and on OK the dialog's result is written back into the same grid row.
    ''' </summary>
    Public Sub StartOption_DOBAVLJACI_IZMJENA()

        Try

            ' With no active row the method returns silently and opens no dialog.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            Dim varCurrentRow As UltraGridRow = UltraGrid_Main.ActiveRow

            ' The dialog receives this copy, not the grid row, so nothing changes in the grid
            ' unless the user confirms.
            Dim varCurrentDobavljac As New cls_osn_DOBAVLJAC_Item

            varCurrentDobavljac.ID = mod_convert_data_DB_To_APP_Get_INTEGER(varCurrentRow.Cells("do_id_pk").Value)

            varCurrentDobavljac.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_name").Value)
            varCurrentDobavljac.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_adresa").Value)
            varCurrentDobavljac.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_mjesto").Value)

            varCurrentDobavljac.MB = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_maticni_broj").Value)
            varCurrentDobavljac.OIB = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_oib").Value)

            varCurrentDobavljac.Tel = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_tel").Value)
            varCurrentDobavljac.Fax = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_fax").Value)

            varCurrentDobavljac.ZiroRacun = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_ziro_racun").Value)

            varCurrentDobavljac.KontaktOsoba = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_kontakt_osoba").Value)
            varCurrentDobavljac.KontaktOsoba_Mob = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_kontakt_osoba_mob").Value)

            varCurrentDobavljac.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_biljeska").Value)


            Dim dlg_ItemSelect As New frm_Osnovno_DOBAVLJACI_Item
            ' VIEW_EDIT opens the dialog with the copied supplier for changing.
            dlg_ItemSelect.SetData(varCurrentDobavljac, Enum_DialogMode.VIEW_EDIT)

            dlg_ItemSelect.ShowDialog()

            If dlg_ItemSelect.DialogResult = Windows.Forms.DialogResult.OK Then
                ' --------------------------
                '   Dobavljac konverzija
                ' ----------------------
                Dim varCurrentDobavljac_Result As cls_osn_DOBAVLJAC_Item = dlg_ItemSelect.varCurrentDobavljac

                ' The key cell is overwritten as well, so if the dialog returns a different ID,
                ' the reselect below uses the new one.
                varCurrentRow.Cells("do_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(varCurrentDobavljac_Result.ID)

                varCurrentRow.Cells("do_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac_Result.Naziv)
                varCurrentRow.Cells("do_adresa").Value = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac_Result.Adresa)
                varCurrentRow.Cells("do_mjesto").Value = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac_Result.Mjesto)

                varCurrentRow.Cells("do_maticni_broj").Value = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac_Result.MB)
                varCurrentRow.Cells("do_oib").Value = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac_Result.OIB)

                varCurrentRow.Cells("do_tel").Value = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac_Result.Tel)
                varCurrentRow.Cells("do_fax").Value = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac_Result.Fax)

                varCurrentRow.Cells("do_ziro_racun").Value = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac_Result.ZiroRacun)

                varCurrentRow.Cells("do_kontakt_osoba").Value = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac_Result.KontaktOsoba)
                varCurrentRow.Cells("do_kontakt_osoba_mob").Value = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac_Result.KontaktOsoba_Mob)

                varCurrentRow.Cells("do_biljeska").Value = mod_convert_data_APP_To_DB_Get_TEXT(varCurrentDobavljac_Result.Zabiljeska)

                ' Commits the changed cell values from the grid to its bound data source; without
                ' it the edits may stay only in the grid.
                UltraGrid_Main.UpdateData()

                ' Reselects by key after the update.
                mod_ultra_grid_SelectRow(UltraGrid_Main, "do_id_pk", varCurrentDobavljac_Result.ID)

                ' must be after SelectRow
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(varCurrentRow)
            End If    ' --> DialogResult.OK
            ' Disposed on both the OK and the cancel path.
            dlg_ItemSelect.Dispose()

        Catch oException As Exception
            Dim varCurrentErorMsg As String
            varCurrentErorMsg = mod_public_Get_DBase_ErrorMessage(oException.ToString)

            Dim dlg_Msg As New frm_Pub_MESSAGEBOX(varCurrentErorMsg, Enum_MessageBox.MSG_ERROR)
            dlg_Msg.ShowDialog()
            dlg_Msg.Dispose()

            mod_log_ErrorFileWrite("61087036" & vbNewLine & oException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the active supplier after the user confirms, first in the database and then in the
    ''' grid.
    ''' </summary>
    Public Sub StartOption_DOBAVLJACI_BRISANJE()

        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            Dim varCurrentRow As UltraGridRow = UltraGrid_Main.ActiveRow

            ' The ID is read before anything is deleted, because the row's cells are no longer
            ' usable after Delete.
            Dim varCurrentID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(varCurrentRow.Cells("do_id_pk").Value)

            ' The position is saved for the reselect after removal: with rows 0–9 and row 3
            ' deleted, index 3 then holds what was row 4.
            Dim varCurrentRowIndex As Integer = UltraGrid_Main.ActiveRow.Index

            ' Only an OK answer to this question box leads to deletion.
            Dim dlg_Msg As New frm_Pub_MESSAGEBOX(str_frm_SelListMediumEdit_AskDelete, Enum_MessageBox.MSG_QUESTION)
            dlg_Msg.ShowDialog()

            If dlg_Msg.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The database delete runs before the grid row is removed, so if it throws, the
                ' catch block runs and the grid keeps the row.
                var_DatabaseObject.DBase_Delete_DOBAVLJACI(varCurrentID)

                ' False suppresses the grid's own delete prompt, since the user has already
                ' confirmed above.
                varCurrentRow.Delete(False)

                mod_ultra_grid_SelectRow(UltraGrid_Main, varCurrentRowIndex)
                DisplayGridHeaderText()
            End If
            ' Disposed whether or not the user confirmed.
            dlg_Msg.Dispose()

        Catch oException As Exception
            Dim varCurrentErorMsg As String
            varCurrentErorMsg = mod_public_Get_DBase_ErrorMessage(oException.ToString)

            Dim dlg_Msg As New frm_Pub_MESSAGEBOX(varCurrentErorMsg, Enum_MessageBox.MSG_ERROR)
            dlg_Msg.ShowDialog()
            dlg_Msg.Dispose()

            mod_log_ErrorFileWrite("61087037" & vbNewLine & oException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the active supplier read-only. The row-to-item copy is the same as in the edit
    ''' handler, but the dialog's result is ignored and nothing is written back.
    ''' </summary>
    Public Sub StartOption_DOBAVLJACI_PREGLED_PODATAKA()

        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            Dim varCurrentRow As UltraGridRow = UltraGrid_Main.ActiveRow

            Dim varCurrentDobavljac As New cls_osn_DOBAVLJAC_Item

            varCurrentDobavljac.ID = mod_convert_data_DB_To_APP_Get_INTEGER(varCurrentRow.Cells("do_id_pk").Value)

            varCurrentDobavljac.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_name").Value)
            varCurrentDobavljac.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_adresa").Value)
            varCurrentDobavljac.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_mjesto").Value)

            varCurrentDobavljac.MB = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_maticni_broj").Value)
            varCurrentDobavljac.OIB = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_oib").Value)

            varCurrentDobavljac.Tel = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_tel").Value)
            varCurrentDobavljac.Fax = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_fax").Value)

            varCurrentDobavljac.ZiroRacun = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_ziro_racun").Value)

            varCurrentDobavljac.KontaktOsoba = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_kontakt_osoba").Value)
            varCurrentDobavljac.KontaktOsoba_Mob = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_kontakt_osoba_mob").Value)

            varCurrentDobavljac.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("do_biljeska").Value)

            Dim dlg_ItemSelect As New frm_Osnovno_DOBAVLJACI_Item
            ' VIEW_READONLY means the dialog only displays the copied data.
            dlg_ItemSelect.SetData(varCurrentDobavljac, Enum_DialogMode.VIEW_READONLY)

            dlg_ItemSelect.ShowDialog()
            dlg_ItemSelect.Dispose()

        Catch oException As Exception

            Dim varCurrentErorMsg As String
            varCurrentErorMsg = mod_public_Get_DBase_ErrorMessage(oException.ToString)

            Dim dlg_Msg As New frm_Pub_MESSAGEBOX(varCurrentErorMsg, Enum_MessageBox.MSG_ERROR)
            dlg_Msg.ShowDialog()
            dlg_Msg.Dispose()

            mod_log_ErrorFileWrite("61087038" & vbNewLine & oException.ToString)
        End Try
    End Sub

#Region "MJESTA_OTPREME"

    ''' <summary>
    ''' Adds a shipping place the same way the supplier insert works, using the mo_ columns and
    ''' DisplayData_MJESTA_OTPREME to prepare the dialog.
    ''' </summary>
    Public Sub StartOption_MJESTA_OTPREME_UNOS()

        Try

            Dim dlg_ItemSelect As New frm_Osnovno_MJESTA_OTPREME_Item
            dlg_ItemSelect.DisplayData_MJESTA_OTPREME(Nothing, Enum_DialogMode.VIEW_NEW)

            dlg_ItemSelect.ShowDialog()

            If dlg_ItemSelect.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The dialog's var_CurrentMjestoOtpreme holds the values entered by the user.
                Dim var_CurrentMjestoOtpreme As cls_osn_MJESTO_OTPREME_Item = dlg_ItemSelect.var_CurrentMjestoOtpreme

                Dim varDataRow As DataRowView = Var_Current_DView.AddNew

                ' mo_id_pk is the key the reselect below searches for.
                varDataRow.Item("mo_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(var_CurrentMjestoOtpreme.ID)

                varDataRow.Item("mo_oznaka") = mod_convert_data_APP_To_DB_Get_TEXT(var_CurrentMjestoOtpreme.Oznaka)
                varDataRow.Item("mo_note") = mod_convert_data_APP_To_DB_Get_TEXT(var_CurrentMjestoOtpreme.Opis)

                ' Commits the pending row before the grid is searched.
                varDataRow.EndEdit()

                mod_ultra_grid_SelectRow(UltraGrid_Main, "mo_id_pk", var_CurrentMjestoOtpreme.ID)

                DisplayGridHeaderText()
            End If    ' --> DialogResult.OK
            dlg_ItemSelect.Dispose()

        Catch oException As Exception
            Dim varCurrentErorMsg As String
            varCurrentErorMsg = mod_public_Get_DBase_ErrorMessage(oException.ToString)

            Dim dlg_Msg As New frm_Pub_MESSAGEBOX(varCurrentErorMsg, Enum_MessageBox.MSG_ERROR)
            dlg_Msg.ShowDialog()
            dlg_Msg.Dispose()

            mod_log_ErrorFileWrite("61087039" & vbNewLine & oException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the active shipping place. Unlike the supplier edit, the dialog is created before the
    ''' active-row check, so the no-row branch has to dispose it itself.
    ''' </summary>
    Public Sub StartOption_MJESTA_OTPREME_IZMJENA()

        Try
            Dim dlg_ItemSelect As New frm_Osnovno_MJESTA_OTPREME_Item
            Dim var_CurrentMjestoOtpreme As New cls_osn_MJESTO_OTPREME_Item

            ' Declared without a value. It is used only after OK, which can only happen after the
            ' If branch below has set it, because the Else branch exits.
            Dim varCurrentRow As UltraGridRow

            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                varCurrentRow = UltraGrid_Main.ActiveRow

                var_CurrentMjestoOtpreme.ID = mod_convert_data_DB_To_APP_Get_INTEGER(varCurrentRow.Cells("mo_id_pk").Value)
                var_CurrentMjestoOtpreme.Oznaka = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("mo_oznaka").Value)
                var_CurrentMjestoOtpreme.Opis = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentRow.Cells("mo_note").Value)


                dlg_ItemSelect.DisplayData_MJESTA_OTPREME(var_CurrentMjestoOtpreme, Enum_DialogMode.VIEW_EDIT)

                dlg_ItemSelect.ShowDialog()
            Else
                ' With no active row, the unused dialog is released before returning.
                dlg_ItemSelect.Dispose()
                Exit Sub
            End If

            ' The dialog's result is checked here; a cancel skips the write-back and only disposes
            ' the dialog.
            If dlg_ItemSelect.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_CurrentMjestoOtpreme_RES As cls_osn_MJESTO_OTPREME_Item = dlg_ItemSelect.var_CurrentMjestoOtpreme

                ' The key cell is rewritten from the dialog's result, so the reselect uses the
                ' returned ID.
                varCurrentRow.Cells("mo_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(var_CurrentMjestoOtpreme_RES.ID)

                varCurrentRow.Cells("mo_oznaka").Value = mod_convert_data_APP_To_DB_Get_TEXT(var_CurrentMjestoOtpreme_RES.Oznaka)
                varCurrentRow.Cells("mo_note").Value = mod_convert_data_APP_To_DB_Get_TEXT(var_CurrentMjestoOtpreme_RES.Opis)


                ' Commits the cell edits to the bound data source before the reselect.
                UltraGrid_Main.UpdateData()

                mod_ultra_grid_SelectRow(UltraGrid_Main, "mo_id_pk", var_CurrentMjestoOtpreme_RES.ID)

                ' must be after SelectRow
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(varCurrentRow)

            End If    ' --> DialogResult.OK
            ' Disposed on both the OK and the cancel path.
            dlg_ItemSelect.Dispose()

        Catch oException As Exception
            Dim varCurrentErorMsg As String
            varCurrentErorMsg = mod_public_Get_DBase_ErrorMessage(oException.ToString)

            Dim dlg_Msg As New frm_Pub_MESSAGEBOX(varCurrentErorMsg, Enum_MessageBox.MSG_ERROR)
            dlg_Msg.ShowDialog()
            dlg_Msg.Dispose()

            mod_log_ErrorFileWrite("61087040" & vbNewLine & oException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the active shipping place with the same confirmation, database delete and reselect
    ''' steps as the supplier delete.
    ''' </summary>
    Public Sub StartOption_MJESTA_OTPREME_BRISANJE()

        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            Dim varCurrentRow As UltraGridRow = UltraGrid_Main.ActiveRow

            ' The index and the ID are both read before deletion; their order between each other
            ' does not matter.
            Dim varCurrentRowIndex As Integer = UltraGrid_Main.ActiveRow.Index

            Dim varCurrentID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(varCurrentRow.Cells("mo_id_pk").Value)

            Dim dlg_Msg As New frm_Pub_MESSAGEBOX(str_frm_SelListMediumEdit_AskDelete, Enum_MessageBox.MSG_QUESTION)
            dlg_Msg.ShowDialog()

            If dlg_Msg.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The database delete comes first, so a failure leaves the grid row in place.
                var_DatabaseObject.DBase_Delete_MJESTA_OTPREME(varCurrentID)

                ' False suppresses the grid's own prompt after the confirmation above.
                varCurrentRow.Delete(False)

                mod_ultra_grid_SelectRow(UltraGrid_Main, varCurrentRowIndex)
                ' Called after the removal so the header reflects the changed list.
                DisplayGridHeaderText()
            End If
            ' Disposed whether or not the user confirmed.
            dlg_Msg.Dispose()

        Catch oException As Exception
            Dim varCurrentErorMsg As String
            varCurrentErorMsg = mod_public_Get_DBase_ErrorMessage(oException.ToString)

            Dim dlg_Msg As New frm_Pub_MESSAGEBOX(varCurrentErorMsg, Enum_MessageBox.MSG_ERROR)
            dlg_Msg.ShowDialog()
            dlg_Msg.Dispose()

            mod_log_ErrorFileWrite("61087041" & vbNewLine & oException.ToString)
        End Try
    End Sub

#End Region

#Region "ARTIKLI"

    ''' <summary>
    ''' Finds an article by barcode, falling back to its code. With advanced search on, the text
    ''' filter is cleared first so the whole list is searched. If neither column matches, a timed
    ''' error message is shown.
    ''' </summary>
    Public Sub StartOption_SEARCH_BY_BARCODE()
        Try
            ' -----------------
            '   Set Grid Data
            ' ---------------
            If varConfig_ADVANCED_SEARCH Then
                ' Clearing the label and RowFilter removes the active search, so rows hidden by it
                ' can be found.
                lbl_search.Text = ""
                Var_Current_DView.RowFilter = ""
            End If
            ' -------------------
            '   Grid Disp Text
            ' -----------------

            DisplayGridHeaderText()
            ' Refresh and DoEvents repaint the form with the cleared filter before the modal
            ' dialog appears.
            Me.Refresh()
            Application.DoEvents()

            ' ---------------------
            '   Search by Barcode
            ' --------------------

            Dim dlg_BarCodeSearch As New frm_Osnovno_ARTIKLI_BARCODE_Search
            ' The barcode dialog provides both a barcode and a code, either of which may be empty.
            dlg_BarCodeSearch.ShowDialog()

            If dlg_BarCodeSearch.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Both values are read before the dialog is disposed.
                Dim varCurrentBarCode As String = dlg_BarCodeSearch.CurrentBarCode
                Dim varCurrentSifra As String = dlg_BarCodeSearch.CurrentSifra
                dlg_BarCodeSearch.Dispose()

                ' If both are empty the method returns without searching or showing a message.
                If varCurrentBarCode = "" And varCurrentSifra = "" Then Exit Sub

                Dim varIsSelected As Boolean = False

                ' The barcode column is searched only when a barcode was entered.
                If varCurrentBarCode <> "" Then varIsSelected = mod_ultra_grid_SelectRow_WithResult(UltraGrid_Main, "ar_barcode", varCurrentBarCode)

                ' The code column is searched when the barcode was empty or not found; for
                ' example, an empty barcode with the code filled in runs only this search.
                If Not varIsSelected Then varIsSelected = mod_ultra_grid_SelectRow_WithResult(UltraGrid_Main, "ar_sifra", varCurrentSifra)

                If Not varIsSelected Then
                    ' The timed message box reports that no article matched either value.
                    Dim dlg_Message As New frm_Pub_MESSAGEBOX_TIMER(str_frmARTIKLIlist_ArticleWithBarCodeDontExists, Enum_MessageBox.MSG_ERROR)
                    dlg_Message.ShowDialog()
                    dlg_Message.Dispose()
                End If
            End If
            dlg_BarCodeSearch.Dispose()

        Catch oException As Exception
            ' Unlike the other handlers, this catch block only logs the error and shows the user
            ' no dialog.
            mod_log_ErrorFileWrite("61087833" & vbNewLine & oException.ToString)
        End Try
    End Sub

#End Region

End Class
