' Adds, edits and deletes articles in UltraGrid_Main from this list form. Adding and editing open
' frm_Osnovno_ARTIKLI_Item as a modal dialog. When the dialog closes with OK, the returned article
' is copied into the grid's data field by field, so the list changes without being reloaded.
' Deleting first asks the database what would be affected, then either refuses with an explanation
' or confirms and removes the article. Each handler catches its own exceptions, shows a message
' box and writes a log entry with its own numeric tag.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
    Inherits System.Windows.Forms.Form

#Region "Options Menu And Start Options"

    ''' <summary>
    ''' Opens the article dialog for a new article with a suggested code and empty barcode and
    ''' touch-screen group tables. On OK it appends a row built from the dialog's article to
    ''' Var_Current_DView, refreshes the caption count and selects the new row by its id.
    ''' </summary>
    Public Sub StartOption_ARTIKLI_UNOS()
        Try
            'get next code for artikl
            Dim varFreeCode As Long = GetNextFreeArticlesCode_OverTopMost()

            ' The next free code is fetched before the dialog is built. A result of -1 is treated
            ' as "no code", and then txt_sifra is left as the dialog set it.
            Dim frm_ARTICLES As New frm_Osnovno_ARTIKLI_Item
            ' Nothing is passed as the article in VIEW_NEW mode. The path and code assignments
            ' below come after this call, so they override whatever it set for those members.
            frm_ARTICLES.DisplayCurrentData(Nothing, Enum_DialogMode.VIEW_NEW)

            ' Both image paths start at the drive root for a new article.
            frm_ARTICLES.var_PNG_path = "C:\"
            frm_ARTICLES.var_JPG_path = "C:\"

            If varFreeCode <> -1 Then
                frm_ARTICLES.txt_sifra.Text = CStr(varFreeCode)
            End If

            ' Touch-screen groups are only supplied when the licensed program type is TOUCH. In
            ' every other mode Set_TouchScreenGrupe is not called at all.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Dim varTable_TS_Grupe_Empty As DataTable = mod_datatables_empty_Get_TOUCH_SCREEN_GRUPE()
                frm_ARTICLES.Set_TouchScreenGrupe(varTable_TS_Grupe_Empty)
            End If
            ' A new article has no barcodes yet, so the dialog always gets an empty table with the
            ' barcode list structure.
            Dim varDTable_Barkodovi_Empty As DataTable = mod_datatables_empty_Get_BAR_KODOVI_LISTA()
            frm_ARTICLES.Set_BarKodovi_Lista(varDTable_Barkodovi_Empty)

            frm_ARTICLES.ShowDialog()
            ' Only an OK result touches the grid; any other result leaves the list as it was.
            If frm_ARTICLES.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim varArtikal As cls_osn_ARTIKAL_Item = frm_ARTICLES.varCurrentArticle
                ' AddNew creates a pending row on the view. Text and id values go through the
                ' APP-to-DB conversion helpers, while prices, quantities, flags and indexes are
                ' assigned as they are.
                Dim varDRow As DataRowView = Var_Current_DView.AddNew()
                varDRow.Item("ar_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(varArtikal.id)
                varDRow.Item("ar_sifra") = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.sifra)
                varDRow.Item("ar_kpd_sifra") = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.sifra_KPD)
                varDRow.Item("ar_barcode") = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.barcode)
                varDRow.Item("ar_naziv") = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.naziv)
                varDRow.Item("ar_jmj") = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.jmj)
                varDRow.Item("ar_kat_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(varArtikal.Kategorija_ID)
                varDRow.Item("syak_name") = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.Kategorija_Name)
                varDRow.Item("ar_pdv_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(varArtikal.pdv_id)
                varDRow.Item("gpdv_name") = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.pdv_naziv)
                ' VAT percentage and type are copied raw, without a conversion helper, unlike the
                ' VAT id and name above.
                varDRow.Item("gpdv_postotak") = varArtikal.pdv_postotak
                varDRow.Item("gpdv_type") = varArtikal.pdv_type
                varDRow.Item("ar_cijena_vpc") = varArtikal.cijena_vpc
                varDRow.Item("ar_cijena_mpc_1") = varArtikal.cijena_mpc_1
                varDRow.Item("ar_cijena_mpc_2") = varArtikal.cijena_mpc_2
                varDRow.Item("ar_cijena_mpc_3") = varArtikal.cijena_mpc_3
                varDRow.Item("ar_min_kol") = varArtikal.min_kol_skladiste
                varDRow.Item("ar_grupa_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(varArtikal.grupa_id)
                varDRow.Item("ga_name") = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.grupa_naziv)
                varDRow.Item("ar_povratna_naknada") = varArtikal.povratna_naknada
                varDRow.Item("ar_description") = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.opis)
                varDRow.Item("ar_is_active") = varArtikal.active
                varDRow.Item("ar_color_index") = varArtikal.index_color
                varDRow.Item("ar_size_index") = varArtikal.index_size
                varDRow.Item("ar_kalo") = varArtikal.kalo
                ' EndEdit commits the pending row to the view. Until then it is not counted in the
                ' grid rows used for the caption below.
                varDRow.EndEdit()

                '------------make label count for result
                Dim varRowsCount As Integer = UltraGrid_Main.Rows.Count
                ' The caption is rebuilt from the grid's row count after the commit. For example,
                ' 41 rows before adding gives a caption ending in " 42".
                UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & varRowsCount
                ' The new row is found by matching ar_id_pk against the article id as text, so the
                ' id returned by the dialog must already be set.
                mod_ultra_grid_SelectRow(UltraGrid_Main, "ar_id_pk", CStr(varArtikal.id))
            End If

        Catch ex As Exception
            Dim varMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
            Dim var_MesageBox As New frm_Pub_MESSAGEBOX(varMessage, Enum_MessageBox.MSG_ERROR)
            var_MesageBox.ShowDialog()
            mod_log_ErrorFileWrite("4340210028" & vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the active grid row and does nothing when there is none. It builds an article from the
    ''' row's cells, opens the dialog in VIEW_EDIT mode with that article's touch-screen groups and
    ''' barcodes read from the database, and on OK writes every field back into the same row.
    ''' </summary>
    Public Sub StartOption_ARTIKLI_IZMJENA()
        Try
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                ' Keeps a reference to the edited row for the final scroll, after the selection
                ' helper has run.
                Dim varActiveRow_Grid As UltraGridRow = UltraGrid_Main.ActiveRow


                Dim varArtikal As New cls_osn_ARTIKAL_Item
                With varArtikal
                    ' Each cell is converted from its database value to the article's type, so a
                    ' DBNull cell becomes whatever the matching DB-to-APP helper returns.
                    .id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_id_pk").Value)
                    .sifra = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_sifra").Value)
                    .sifra_KPD = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_kpd_sifra").Value)
                    .barcode = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_barcode").Value)
                    .naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
                    .jmj = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_jmj").Value)
                    .Kategorija_ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_kat_id_fk").Value)
                    .Kategorija_Name = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("syak_name").Value)
                    .pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_pdv_fk").Value)
                    .pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("gpdv_name").Value)
                    .pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("gpdv_postotak").Value)
                    .pdv_type = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("gpdv_type").Value)
                    .cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_vpc").Value)
                    .cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_1").Value)
                    .cijena_mpc_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_2").Value)
                    .cijena_mpc_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_3").Value)
                    .min_kol_skladiste = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_min_kol").Value)
                    .grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_grupa_fk").Value)
                    .grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ga_name").Value)
                    .povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_povratna_naknada").Value)
                    .opis = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_description").Value)
                    .active = mod_convert_data_DB_To_APP_Get_BOOLEAN(UltraGrid_Main.ActiveRow.Cells("ar_is_active").Value)
                    .index_color = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_color_index").Value)
                    .index_size = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_size_index").Value)
                    .kalo = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_kalo").Value)
                End With  'varArtikal
                Dim frm_ARTICLES As New frm_Osnovno_ARTIKLI_Item
                frm_ARTICLES.DisplayCurrentData(varArtikal, Enum_DialogMode.VIEW_EDIT)
                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                    ' All touch-screen groups are loaded, with True passed, and then filtered down
                    ' to the ones for this article's id.
                    Dim varTable_TS_Grupe_All As cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(True)
                    Dim varTable_TS_Grupe As DataTable = varTable_TS_Grupe_All.Get_TOUCHSCREEN_GRUPE_By_Artikal_ID(varArtikal.id)
                    frm_ARTICLES.Set_TouchScreenGrupe(varTable_TS_Grupe)
                End If
                ' The barcode list is read for this article id, with an empty string as the second
                ' argument.
                Dim varTable_BarKodovi_Lista As DataTable = var_DatabaseObject.DBase_Get_ARTIKLI_BAR_KODOVI_LISTA(varArtikal.id, "")
                frm_ARTICLES.Set_BarKodovi_Lista(varTable_BarKodovi_Lista)
                frm_ARTICLES.ShowDialog()
                If frm_ARTICLES.DialogResult = Windows.Forms.DialogResult.OK Then
                    varArtikal = frm_ARTICLES.varCurrentArticle
                    ' On OK every cell of the active row, including the primary key, is
                    ' overwritten from the returned article. Ids and text go through the
                    ' conversion helpers and numbers and flags are assigned directly, matching the
                    ' insert path.
                    UltraGrid_Main.ActiveRow.Cells("ar_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(varArtikal.id)
                    UltraGrid_Main.ActiveRow.Cells("ar_sifra").Value = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.sifra)
                    UltraGrid_Main.ActiveRow.Cells("ar_kpd_sifra").Value = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.sifra_KPD)
                    UltraGrid_Main.ActiveRow.Cells("ar_barcode").Value = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.barcode)
                    UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.naziv)
                    UltraGrid_Main.ActiveRow.Cells("ar_jmj").Value = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.jmj)
                    UltraGrid_Main.ActiveRow.Cells("ar_kat_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(varArtikal.Kategorija_ID)
                    UltraGrid_Main.ActiveRow.Cells("syak_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.Kategorija_Name)
                    UltraGrid_Main.ActiveRow.Cells("ar_pdv_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(varArtikal.pdv_id)
                    UltraGrid_Main.ActiveRow.Cells("gpdv_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.pdv_naziv)
                    UltraGrid_Main.ActiveRow.Cells("gpdv_postotak").Value = varArtikal.pdv_postotak
                    UltraGrid_Main.ActiveRow.Cells("gpdv_type").Value = varArtikal.pdv_type
                    UltraGrid_Main.ActiveRow.Cells("ar_cijena_vpc").Value = varArtikal.cijena_vpc
                    UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_1").Value = varArtikal.cijena_mpc_1
                    UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_2").Value = varArtikal.cijena_mpc_2
                    UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_3").Value = varArtikal.cijena_mpc_3
                    UltraGrid_Main.ActiveRow.Cells("ar_min_kol").Value = varArtikal.min_kol_skladiste
                    UltraGrid_Main.ActiveRow.Cells("ar_grupa_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(varArtikal.grupa_id)
                    UltraGrid_Main.ActiveRow.Cells("ga_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.grupa_naziv)
                    UltraGrid_Main.ActiveRow.Cells("ar_povratna_naknada").Value = varArtikal.povratna_naknada
                    UltraGrid_Main.ActiveRow.Cells("ar_description").Value = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.opis)
                    UltraGrid_Main.ActiveRow.Cells("ar_is_active").Value = varArtikal.active
                    UltraGrid_Main.ActiveRow.Cells("ar_description").Value = mod_convert_data_APP_To_DB_Get_TEXT(varArtikal.opis)
                    UltraGrid_Main.ActiveRow.Cells("ar_color_index").Value = varArtikal.index_color
                    UltraGrid_Main.ActiveRow.Cells("ar_size_index").Value = varArtikal.index_size
                    UltraGrid_Main.ActiveRow.Cells("ar_kalo").Value = varArtikal.kalo
                    ' UpdateData pushes the cell edits into the grid's data source so the
                    ' underlying row holds the new values.
                    UltraGrid_Main.UpdateData()
                    ' The row is scrolled into view, then selected by id, then the saved row is
                    ' scrolled into view again. This keeps the edited row visible even if the
                    ' selection helper changes the active row.
                    UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)
                    mod_ultra_grid_SelectRow(UltraGrid_Main, "ar_id_pk", CStr(varArtikal.id))
                    UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(varActiveRow_Grid)
                End If
            End If

        Catch ex As Exception
            Dim varMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
            Dim var_MesageBox As New frm_Pub_MESSAGEBOX(varMessage, Enum_MessageBox.MSG_ERROR)
            var_MesageBox.ShowDialog()
            mod_log_ErrorFileWrite("61087076" & vbCrLf + ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Deletes the active article after checking what depends on it. Table 0 of the delete-info
    ''' result lists what blocks deletion and table 1 lists what deletion affects. The barcode list
    ''' and then the article are deleted in the database, and after that the grid row is removed.
    ''' </summary>
    Public Sub StartOption_ARTIKLI_BRISANJE()
        Try
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                Dim varActiveRowGrid As UltraGridRow = UltraGrid_Main.ActiveRow
                Dim varID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(varActiveRowGrid.Cells("ar_id_pk").Value)
                Dim varName As String = mod_convert_data_DB_To_APP_Get_TEXT(varActiveRowGrid.Cells("ar_naziv").Value)
                ' The row index is saved before deletion so the row that moves into that position
                ' can be selected. For example, deleting index 5 of 10 selects the former index 6,
                ' which is now at 5.
                Dim varNumberOfRow As Integer = UltraGrid_Main.ActiveRow.Index
                Dim varDS_Delete As DataSet = var_DatabaseObject.DBase_DeleteInfo_ARTIKLI(varID)
                ' An empty table 0 means nothing blocks the delete; any row there sends control to
                ' the error dialog instead.
                If varDS_Delete.Tables(0).Rows.Count = 0 Then
                    'TO DELETE
                    If varDS_Delete.Tables(1).Rows.Count <> 0 Then
                        Dim var_DeleteAsk As New frm_Osn_DELETE_Ask
                        var_DeleteAsk.DisplayData(varName, Enum_Form_Data_DeleteAsk.ARTIKLI, varDS_Delete)
                        var_DeleteAsk.ShowDialog()
                        If var_DeleteAsk.DialogResult <> Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    Else
                        Dim var_MesageBox As New frm_Pub_MESSAGEBOX(str_frmARTIKLIlist_AskDelete, Enum_MessageBox.MSG_QUESTION)
                        var_MesageBox.ShowDialog()
                        If var_MesageBox.DialogResult <> Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    End If
                    ' The article's barcode list is deleted before the article itself, and the
                    ' grid row is removed only after both database calls return without throwing.
                    var_DatabaseObject.DBase_Delete_ARTIKLI_BAR_KODOVI_LISTA(varID)
                    var_DatabaseObject.DBase_Delete_ARTIKLI(varID)
                    ' False suppresses the grid's own delete prompt, because confirmation has
                    ' already been obtained above.
                    varActiveRowGrid.Delete(False)
                    'Update RowNumber
                    mod_ultra_grid_SelectRow(UltraGrid_Main, varNumberOfRow)
                    UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count
                Else
                    'SHOW WHY CAN NOT DELETE
                    Dim var_DeleteError As New frm_Osn_DELETE_Error
                    ' The delete-info dataset is handed to the error dialog so it can show what
                    ' prevents deletion.
                    var_DeleteError.DisplayData(varName, Enum_Form_Data_DeleteError.ARTIKLI, varDS_Delete)
                    var_DeleteError.ShowDialog()
                End If  'If varDS_Delete.Tables(0).Rows.Count = 0 Then
            End If      'If UltraGrid_Main.ActiveRow IsNot Nothing Then
        Catch ex As Exception
            ' The catch blocks in all three handlers share this pattern: a user message derived
            ' from the exception text, a modal error box, then a log entry prefixed by a tag
            ' unique to the handler.
            Dim varMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
            Dim var_MesageBox As New frm_Pub_MESSAGEBOX(varMessage, Enum_MessageBox.MSG_ERROR)
            var_MesageBox.ShowDialog()
            mod_log_ErrorFileWrite("4340210031" & vbCrLf + ex.ToString)
        End Try
    End Sub

#End Region

End Class
