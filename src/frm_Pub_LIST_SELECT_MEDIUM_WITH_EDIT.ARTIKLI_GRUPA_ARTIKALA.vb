' Opens item dialogs from the active row of UltraGrid_Main and keeps the grid in step with what
' those dialogs return. One method shows an article read-only. Others add, edit or delete article
' groups, and one adds records with na_ columns. Each one converts grid cells to application
' values with the mod_convert_data_DB_To_APP_* helpers and opens a modal item form. If the form
' returns OK, it writes the result back through the mod_convert_data_APP_To_DB_* helpers into the
' grid or into Var_Current_DView, then reselects the row. Each method catches its own errors,
' shows them in frm_Pub_MESSAGEBOX and logs them with its own numeric code.
Imports System.Windows.Forms

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------------------------


    Public Sub StartOption_ARTIKLI_PREGLED_PODATAKA()

        Try
            ' With no active row there is nothing to show, so the method returns without any
            ' message.
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            ' The item is built only from the cells of the grid row, not reloaded from the
            ' database, so the dialog shows what the grid last loaded. Every column named here,
            ' including joined ones such as syak_name, gpdv_name and ga_name, must exist in the
            ' grid's data source, or Cells throws and control goes to the Catch.
            Dim objCurrentItem As New cls_osn_ARTIKAL_Item
            objCurrentItem.id = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("ar_id_pk").Value)

            objCurrentItem.sifra = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ar_sifra").Value)
            objCurrentItem.sifra_KPD = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ar_kpd_sifra").Value)
            objCurrentItem.barcode = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ar_barcode").Value)
            objCurrentItem.naziv = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
            objCurrentItem.jmj = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ar_jmj").Value)

            objCurrentItem.Kategorija_ID = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("ar_kat_id_fk").Value)
            objCurrentItem.Kategorija_Name = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("syak_name").Value)

            objCurrentItem.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("ar_pdv_fk").Value)
            objCurrentItem.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("gpdv_name").Value)

            ' The percentage and the prices go through the DOUBLE converter and the ids through
            ' the INTEGER one, so each cell is read with the converter matching the property it
            ' fills.
            objCurrentItem.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("gpdv_postotak").Value)
            objCurrentItem.pdv_type = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("gpdv_type").Value)

            objCurrentItem.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("ar_cijena_vpc").Value)
            objCurrentItem.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_1").Value)
            objCurrentItem.cijena_mpc_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_2").Value)
            objCurrentItem.cijena_mpc_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_3").Value)

            objCurrentItem.min_kol_skladiste = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("ar_min_kol").Value)

            objCurrentItem.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("ar_grupa_fk").Value)
            objCurrentItem.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ga_name").Value)
            objCurrentItem.povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("ar_povratna_naknada").Value)
            objCurrentItem.opis = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ar_description").Value)
            objCurrentItem.active = mod_convert_data_DB_To_APP_Get_BOOLEAN(Me.UltraGrid_Main.ActiveRow.Cells("ar_is_active").Value)

            objCurrentItem.index_color = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("ar_color_index").Value)
            objCurrentItem.index_size = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("ar_size_index").Value)
            objCurrentItem.kalo = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("ar_kalo").Value)


            ' The form is opened in VIEW_READONLY mode, so nothing it does is copied back into the
            ' grid and its DialogResult is never checked.
            Dim var_form_article_item As New frm_Osnovno_ARTIKLI_Item

            ' Display data
            var_form_article_item.DisplayCurrentData(objCurrentItem, Enum_DialogMode.VIEW_READONLY)

            ' Touch-screen groups are loaded only for the TOUCH program type. The whole group list
            ' is fetched first and then filtered to the rows linked to this article's id before
            ' being handed to the form.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Dim var_BUS_GRUPE_TOUCH As cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(True)
                Dim var_touch_Current_DTable As DataTable = var_BUS_GRUPE_TOUCH.Get_TOUCHSCREEN_GRUPE_By_Artikal_ID(objCurrentItem.id)
                var_form_article_item.Set_TouchScreenGrupe(var_touch_Current_DTable)
            End If

            ' The dialog must be filled, including the touch-screen groups, before ShowDialog,
            ' because ShowDialog blocks until the user closes it.
            var_form_article_item.ShowDialog()


        Catch ex As Exception
            ' The raw exception text is turned into a user message by
            ' mod_public_Get_DBase_ErrorMessage, while the full text goes to the log file under
            ' this method's code.
            Dim myERROR_MSG As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)

            Dim msg As New frm_Pub_MESSAGEBOX(myERROR_MSG, Enum_MessageBox.MSG_ERROR)
            msg.ShowDialog()
            mod_log_ErrorFileWrite("61087078" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_GRUPA_ARTIKALA_UNOS()
        Try
            Dim vform_GA_Item As New frm_Osnovno_GRUPE_ARTIKALA_Item
            ' Passing Nothing with VIEW_NEW opens an empty form. The new group is read back from
            ' var_CurrentArticleGroup only when the dialog returns OK.
            vform_GA_Item.DisplayData_Artikli(Nothing, Enum_DialogMode.VIEW_NEW)
            vform_GA_Item.ShowDialog()
            If vform_GA_Item.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_GrupaArtikala_Item As cls_osn_GRUPA_ARTIKALA_Item = vform_GA_Item.var_CurrentArticleGroup

                ' AddNew creates a pending row in the view, and EndEdit commits it to the
                ' underlying table. Without EndEdit the row would stay in edit mode and could be
                ' discarded.
                Dim newRow As DataRowView = Me.Var_Current_DView.AddNew
                With newRow
                    .Item("ga_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(var_GrupaArtikala_Item.ID)
                    .Item("ga_name") = mod_convert_data_APP_To_DB_Get_TEXT(var_GrupaArtikala_Item.Naziv)
                    .Item("ga_order_index") = mod_convert_data_APP_To_DB_Get_INTEGER(var_GrupaArtikala_Item.ShowIndex)
                    .EndEdit()
                End With

                ' The new row is located by its ga_id_pk, so the ID returned by the form must
                ' match the value written into the row just above.
                mod_ultra_grid_SelectRow(Me.UltraGrid_Main, "ga_id_pk", var_GrupaArtikala_Item.ID)
                ' The header text is refreshed after a row is added and after one is deleted, but
                ' not after an edit, which keeps the row count the same.
                DisplayGridHeaderText()
            End If
        Catch ex As Exception
            Dim myERROR_MSG As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim my_MSG As New frm_Pub_MESSAGEBOX(myERROR_MSG, Enum_MessageBox.MSG_ERROR)
            my_MSG.ShowDialog()
            mod_log_ErrorFileWrite("300560002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_GRUPA_ARTIKALA_IZMJENA()
        Try
            Dim vform_GA_Item As New frm_Osnovno_GRUPE_ARTIKALA_Item
            Dim ActiveArticleGroup As New cls_osn_GRUPA_ARTIKALA_Item
            Dim MyActiveRow As UltraGridRow
            ' The dialog and group objects are created before this check, but nothing is shown
            ' when there is no active row.
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            MyActiveRow = Me.UltraGrid_Main.ActiveRow

            ' The dialog is pre-filled only with the three ga_ columns held in the grid row.
            ActiveArticleGroup.ID = mod_convert_data_DB_To_APP_Get_INTEGER(MyActiveRow.Cells("ga_id_pk").Value)
            ActiveArticleGroup.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(MyActiveRow.Cells("ga_name").Value)
            ActiveArticleGroup.ShowIndex = mod_convert_data_DB_To_APP_Get_INTEGER(MyActiveRow.Cells("ga_order_index").Value)

            vform_GA_Item.DisplayData_Artikli(ActiveArticleGroup, Enum_DialogMode.VIEW_EDIT)
            vform_GA_Item.ShowDialog()
            If vform_GA_Item.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_GrupaArtikala_Item As cls_osn_GRUPA_ARTIKALA_Item = vform_GA_Item.var_CurrentArticleGroup

                ' The edited values are written directly into the cells of the same row.
                ' UpdateData then commits the grid's pending cell edits to its data source.
                MyActiveRow.Cells("ga_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(var_GrupaArtikala_Item.ID)
                MyActiveRow.Cells("ga_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(var_GrupaArtikala_Item.Naziv)
                MyActiveRow.Cells("ga_order_index").Value = mod_convert_data_APP_To_DB_Get_INTEGER(var_GrupaArtikala_Item.ShowIndex)
                Me.UltraGrid_Main.UpdateData()

                mod_ultra_grid_SelectRow(Me.UltraGrid_Main, "ga_id_pk", var_GrupaArtikala_Item.ID)
                ' The row is scrolled into view in the first scroll region, so after the edit it
                ' stays visible.
                Me.UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(MyActiveRow)
            End If
        Catch ex As Exception
            Dim myERROR_MSG As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim my_MSG As New frm_Pub_MESSAGEBOX(myERROR_MSG, Enum_MessageBox.MSG_ERROR)
            my_MSG.ShowDialog()
            mod_log_ErrorFileWrite("300560001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_GRUPA_ARTIKALA_BRISANJE()
        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            Dim vform_ARTICLE_Delete As frm_Osn_DELETE_Ask

            Dim my_MSG As frm_Pub_MESSAGEBOX

            Dim varActiveRow As UltraGridRow = Me.UltraGrid_Main.ActiveRow
            ' The index is kept before the row is deleted, because the row object is no longer
            ' usable afterwards. The stored position is used to select whichever row moves into
            ' that place.
            Dim ActiveRowIndex As Integer = varActiveRow.Index

            Dim varArticleGroup_ID As Integer
            Dim varArticleGroup_Naziv As String
            varArticleGroup_ID = mod_convert_data_DB_To_APP_Get_INTEGER(varActiveRow.Cells("ga_id_pk").Value)
            varArticleGroup_Naziv = mod_convert_data_DB_To_APP_Get_TEXT(varActiveRow.Cells("ga_name").Value)

            ' Get DELETE INFO
            Dim vDataSet_DeleteInfo As DataSet = var_DatabaseObject.DBase_DeleteInfo_GRUPE_ARTIKALA(varArticleGroup_ID)

            'Ako postoji DELETE INFO
            If vDataSet_DeleteInfo.Tables(0).Rows.Count <> 0 Then
                ' If the delete-info query returns rows in its first table, those rows are shown
                ' in the dedicated delete dialog. Otherwise a plain yes/no question is asked. On
                ' either path, any result other than OK leaves both the database and the grid
                ' untouched.
                vform_ARTICLE_Delete = New frm_Osn_DELETE_Ask

                vform_ARTICLE_Delete.DisplayData(varArticleGroup_Naziv, Enum_Form_Data_DeleteAsk.GRUPE_ARTIKALA, vDataSet_DeleteInfo)
                vform_ARTICLE_Delete.ShowDialog()

                If vform_ARTICLE_Delete.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            Else
                '  MESSAGE TO DELETE
                my_MSG = New frm_Pub_MESSAGEBOX(frm_admin_listSmall_GrupaArtikala_AskDelete, Enum_MessageBox.MSG_QUESTION)
                my_MSG.ShowDialog()
                If my_MSG.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            End If
            ' The database delete runs before the grid row is removed. If it throws, the Catch
            ' reports the error and the row stays in the grid.
            var_DatabaseObject.DBase_Delete_GRUPA_ARTIKALA(varArticleGroup_ID)

            ' Passing False to Delete removes the row without the grid's own confirmation prompt,
            ' since the user has already confirmed above.
            varActiveRow.Delete(False)

            ' Selection here is by index, not by key, because the deleted key no longer exists.
            ' With rows 0 to 4 and row 2 deleted, index 2 now points to what was row 3.
            mod_ultra_grid_SelectRow(Me.UltraGrid_Main, ActiveRowIndex)
            DisplayGridHeaderText()
        Catch ex As Exception
            Dim myERROR_MSG As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim my_MSG As New frm_Pub_MESSAGEBOX(myERROR_MSG, Enum_MessageBox.MSG_ERROR)
            my_MSG.ShowDialog()
            mod_log_ErrorFileWrite("300560000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_NARUCITELJI_UNOS()
        Try
            Dim vform_Item As New frm_Osnovno_NARUCITELJI_Item
            ' The new-record dialog starts empty (Nothing, VIEW_NEW) and exposes its result in
            ' Var_CurrentNarucitelj after OK.
            vform_Item.DisplayData(Nothing, Enum_DialogMode.VIEW_NEW)

            vform_Item.ShowDialog()
            If vform_Item.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_NewCustomer As cls_osn_OSOBA_Item = vform_Item.Var_CurrentNarucitelj

                ' Besides the na_ columns, tv_ime is filled from Tvrtka_Naziv, so the grid shows
                ' the linked company name without reloading the list.
                Dim newRow As DataRowView = Me.Var_Current_DView.AddNew
                With newRow
                    .Item("na_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(var_NewCustomer.ID)
                    .Item("na_ime") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.Naziv)
                    .Item("na_oib") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.OIB)

                    .Item("na_tvrtka_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(var_NewCustomer.Tvrtka_ID)
                    .Item("tv_ime") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.Tvrtka_Naziv)

                    .Item("na_djelatno_mjesto") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.DjelatnoMjesto)
                    .Item("na_tel") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.Tel_privatni)
                    .Item("na_tel_u_tvrtci") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.Tel_poslovni)
                    .Item("na_mob") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.Mobitel)
                    .Item("na_kucna_adresa") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.Adresa)
                    .Item("na_adresa_broj") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.Adresa_broj)
                    .Item("na_mjesto") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.Mjesto)
                    .Item("na_mjesto_postanski_broj") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.PostanskiBroj)

                    .Item("na_state") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.Drzava)
                    .Item("na_porezni_broj") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.PorezniBroj)
                    .Item("na_biljeska") = mod_convert_data_APP_To_DB_Get_TEXT(var_NewCustomer.Zabiljeska)

                    ' EndEdit commits the pending row, the same way as for new groups, before the
                    ' grid looks it up by na_id_pk.
                    .EndEdit()
                End With

                mod_ultra_grid_SelectRow(Me.UltraGrid_Main, "na_id_pk", var_NewCustomer.ID)
                DisplayGridHeaderText()
            End If
        Catch ex As Exception
            Dim myERROR_MSG As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim my_MSG As New frm_Pub_MESSAGEBOX(myERROR_MSG, Enum_MessageBox.MSG_ERROR)
            my_MSG.ShowDialog()
            ' This log code, like those in the other methods, differs per method, so a log entry
            ' shows which action failed.
            mod_log_ErrorFileWrite("8212670057" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
