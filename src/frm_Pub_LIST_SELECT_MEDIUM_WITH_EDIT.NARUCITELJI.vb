' Adds three actions to the NARUCITELJI list on UltraGrid_Main, all working on the grid's active
' row: edit, read-only view and delete. Edit and view copy the row's cells into a
' cls_osn_OSOBA_Item through the DB-to-APP converters and pass it to frm_Osnovno_NARUCITELJI_Item
' with a dialog mode. After an OK result, edit writes the returned object back into the same cells
' through the APP-to-DB converters. Delete asks the database object which records block the
' deletion, asks the user to confirm, deletes in the database and then removes the grid row. Each
' action returns quietly when no row is active, and any exception is shown in a message box and
' logged.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
    Inherits System.Windows.Forms.Form

    '
    'NARUCITELJI
    '
    Public Sub StartOption_NARUCITELJI_IZMJENA()
        Try
            Dim UltraGrid_Row As UltraGridRow
            Dim FormItem As New frm_Osnovno_NARUCITELJI_Item
            Dim ItemObject As New cls_osn_OSOBA_Item
            ' With no active row there is nothing to edit, and returning here avoids touching
            ' Cells on a null row.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            UltraGrid_Row = UltraGrid_Main.ActiveRow
            '
            ItemObject.ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Row.Cells("na_id_pk").Value)
            ItemObject.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_ime").Value)
            ItemObject.OIB = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_oib").Value)
            ItemObject.Tvrtka_ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Row.Cells("na_tvrtka_fk").Value)
            ItemObject.Tvrtka_Naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("tv_ime").Value)
            ItemObject.DjelatnoMjesto = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_djelatno_mjesto").Value)
            ItemObject.Tel_privatni = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_tel").Value)
            ItemObject.Tel_poslovni = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_tel_u_tvrtci").Value)
            ItemObject.Mobitel = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_mob").Value)
            ItemObject.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_kucna_adresa").Value)
            ItemObject.Adresa_broj = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_adresa_broj").Value)
            ItemObject.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_mjesto").Value)
            ItemObject.PostanskiBroj = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_mjesto_postanski_broj").Value)
            ItemObject.Drzava = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_state").Value)
            ItemObject.PorezniBroj = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_porezni_broj").Value)
            ItemObject.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_biljeska").Value)
            '
            FormItem.DisplayData(ItemObject, Enum_DialogMode.VIEW_EDIT)
            FormItem.ShowDialog()
            ' Refresh and DoEvents let the list repaint after the modal dialog closes and before
            ' the grid cells change.
            Me.Refresh()
            Application.DoEvents()
            ' Cancel or any other non-OK result leaves the grid row exactly as it was.
            If FormItem.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            'get values
            ItemObject = FormItem.Var_CurrentNarucitelj
            'insert data to DataGrid
            UltraGrid_Row.Cells("na_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(ItemObject.ID)
            ' The dialog's Var_CurrentNarucitelj replaces the local object. Every field, including
            ' the ID and tv_ime, is written back in the reverse of the read mapping, so the row
            ' shows the saved values without reloading the list.
            UltraGrid_Row.Cells("na_ime").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.Naziv)
            UltraGrid_Row.Cells("na_oib").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.OIB)
            UltraGrid_Row.Cells("na_tvrtka_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(ItemObject.Tvrtka_ID)
            UltraGrid_Row.Cells("tv_ime").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.Tvrtka_Naziv)
            UltraGrid_Row.Cells("na_djelatno_mjesto").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.DjelatnoMjesto)
            UltraGrid_Row.Cells("na_tel").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.Tel_privatni)
            UltraGrid_Row.Cells("na_tel_u_tvrtci").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.Tel_poslovni)
            UltraGrid_Row.Cells("na_mob").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.Mobitel)
            UltraGrid_Row.Cells("na_kucna_adresa").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.Adresa)
            UltraGrid_Row.Cells("na_adresa_broj").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.Adresa_broj)
            UltraGrid_Row.Cells("na_mjesto").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.Mjesto)
            UltraGrid_Row.Cells("na_mjesto_postanski_broj").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.PostanskiBroj)
            UltraGrid_Row.Cells("na_state").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.Drzava)
            UltraGrid_Row.Cells("na_porezni_broj").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.PorezniBroj)
            UltraGrid_Row.Cells("na_biljeska").Value = mod_convert_data_APP_To_DB_Get_TEXT(ItemObject.Zabiljeska)
            '
            UltraGrid_Main.UpdateData()
            ' The row is found again by its key, passed as text (ID 42 becomes "42"), instead of
            ' by position.
            Call mod_ultra_grid_SelectRow(UltraGrid_Main, "na_id_pk", CStr(ItemObject.ID))
            '
            ' This will make ensure that the active row is visible.
            UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Row)
        Catch ex As Exception
            ' Shared error path. The exception text is converted into a message for the user, and
            ' then the full trace is written to the error log after a code that differs in each
            ' method.
            Dim str_error As String
            str_error = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Call New frm_Pub_MESSAGEBOX(str_error, Enum_MessageBox.MSG_ERROR).ShowDialog()
            '
            Call mod_log_ErrorFileWrite(("" & ("8212670058" & (vbCrLf & ex.ToString))))
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same row-to-object mapping as the edit action, but writes nothing back and ignores
    ''' the dialog result.
    ''' </summary>
    Public Sub StartOption_NARUCITELJI_PREGLED_PODATAKA()
        Try
            Dim UltraGrid_Row As UltraGridRow
            Dim FormItem As New frm_Osnovno_NARUCITELJI_Item
            Dim ItemObject As New cls_osn_OSOBA_Item
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            UltraGrid_Row = UltraGrid_Main.ActiveRow
            '
            ItemObject.ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Row.Cells("na_id_pk").Value)
            ItemObject.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_ime").Value)
            ItemObject.OIB = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_oib").Value)
            ItemObject.Tvrtka_ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Row.Cells("na_tvrtka_fk").Value)
            ItemObject.Tvrtka_Naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("tv_ime").Value)
            ItemObject.DjelatnoMjesto = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_djelatno_mjesto").Value)
            ItemObject.Tel_privatni = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_tel").Value)
            ItemObject.Tel_poslovni = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_tel_u_tvrtci").Value)
            ItemObject.Mobitel = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_mob").Value)
            ItemObject.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_kucna_adresa").Value)
            ItemObject.Adresa_broj = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_adresa_broj").Value)
            ItemObject.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_mjesto").Value)
            ItemObject.PostanskiBroj = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_mjesto_postanski_broj").Value)
            ItemObject.Drzava = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_state").Value)
            ItemObject.PorezniBroj = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_porezni_broj").Value)
            ItemObject.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Row.Cells("na_biljeska").Value)
            '
            FormItem.DisplayData(ItemObject, Enum_DialogMode.VIEW_READONLY)
            FormItem.ShowDialog()
        Catch ex As Exception
            Dim str_error As String
            str_error = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Call New frm_Pub_MESSAGEBOX(str_error, Enum_MessageBox.MSG_ERROR).ShowDialog()
            '
            Call mod_log_ErrorFileWrite(("" & ("8212670059" & (vbCrLf & ex.ToString))))
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the active NARUCITELJI record, but only after the database reports that nothing
    ''' blocks the deletion and the user confirms it.
    ''' </summary>
    Public Sub StartOption_NARUCITELJI_BRISANJE()
        Try

            Dim str_Name As String
            Dim int_ID As Integer = 0
            Dim int_Row As Integer
            Dim Form As frm_Osn_DELETE_Error
            Dim DS As System.Data.DataSet
            Dim UltraGrid_Row As UltraGridRow

            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            UltraGrid_Row = Me.UltraGrid_Main.ActiveRow
            With UltraGrid_Row

                ' The ID and name are read before any database call. The index is kept because the
                ' deleted row can no longer be used to place the selection afterwards.
                int_ID = mod_convert_data_DB_To_APP_Get_INTEGER(.Cells("na_id_pk").Value)
                str_Name = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("na_ime").Value)
                int_Row = UltraGrid_Main.ActiveRow.Index
            End With

            ' DeleteInfo returns a DataSet whose first table lists records that prevent the
            ' deletion. The code reads Tables(0) directly, so that table is expected to be
            ' present.
            DS = var_DatabaseObject.DBase_DeleteInfo_NARUCITELJI(int_ID)

            ' Any row in that table means the record cannot be deleted.
            If DS.Tables(0).Rows.Count <> 0 Then
                'ne moze se izbrisati
                Form = New frm_Osn_DELETE_Error

                ' The error form gets the name, the NARUCITELJI kind and the blocking rows to
                ' display. The method then exits before any confirmation or deletion happens.
                Call Form.DisplayData(str_Name, Enum_Form_Data_DeleteError.NARUCITELJI, DS)

                Call Form.ShowDialog()

                Exit Sub
            End If

            ' The confirmation question is reached only when no blocking records were found.
            Dim FormMsg As New frm_Pub_MESSAGEBOX(str_Admin_ListBig_NARUCITELJI_AskDelete, Enum_MessageBox.MSG_QUESTION)

            Call FormMsg.ShowDialog()

            ' Only an explicit OK continues. Any other result cancels with nothing deleted.
            If FormMsg.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            Call Me.Refresh()

            Call Application.DoEvents()

            ' The database delete runs before the grid row is removed. If it throws, control goes
            ' to the Catch and the row stays visible.
            Call var_DatabaseObject.DBase_Delete_NARUCITELJI(int_ID)

            ' Delete(False) removes the row without the grid's own confirmation prompt, because
            ' the user has already confirmed.
            UltraGrid_Row.Delete(False)

            ' Selection uses the stored position rather than the key, since the deleted row's ID
            ' is no longer in the grid.
            Call mod_ultra_grid_SelectRow(UltraGrid_Main, int_Row)

            ' The header is redrawn because the grid now has one row fewer.
            DisplayGridHeaderText()

        Catch ex As Exception
            ' Same error handling as the other two actions, with its own log code.
            Dim str_error As String
            '
            str_error = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            '
            Call New frm_Pub_MESSAGEBOX(str_error, Enum_MessageBox.MSG_ERROR).ShowDialog()
            '
            Call mod_log_ErrorFileWrite(("" & ("8212670060" & (vbCrLf & ex.ToString))))
        End Try
    End Sub

End Class
