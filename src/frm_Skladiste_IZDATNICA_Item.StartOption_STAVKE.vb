' Adds, edits, shows and deletes the item lines of the document held in Current_Obj, whose rows
' appear in UltraGrid_Main. Adding and editing copy a line's values into a
' cls_sklad_IZDATNICA_Stavka, pass it to a modal frm_Skladiste_IZDATNICA_Stavka, and on OK write
' the edited values back into the grid's data. Viewing opens the same dialog read-only and writes
' nothing back. Each accepted change is followed by Current_Obj.Recalculate_ALL, a refresh of the
' count and grid header, and setting IsFormDirty. The article list is read from the database on
' the first add and kept in a form field for later calls.
Imports Infragistics.Win

Partial Public Class frm_Skladiste_IZDATNICA_Item
    Inherits System.Windows.Forms.Form


    '---------------------------------------------------------------------------------------------------
    Public Sub StartOption_ADD_STAVKA()
        Try
            ' An unset Date in VB holds 1 January of year 1, so a year of 1 means the document has
            ' no date yet. The date is needed below as the end of the stock query range, so adding
            ' stops here with an error message.
            If Current_Obj.Time.Year = 1 Then
                Dim MsgForm As New frm_Pub_MESSAGEBOX(frm_Izdatnica_DodavanjeStavki_Error_NemaNadnevka, Enum_MessageBox.MSG_ERROR)
                MsgForm.ShowDialog()
                Exit Sub
            End If

            'Prvo moramo ucitati sve potrebne tabele i liste u memoriju
            If ARTIKLIlist Is Nothing Then
                ' The article list is built only while ARTIKLIlist is Nothing. Later adds reuse
                ' the same list from the form field without querying the database again.
                ARTIKLIlist = New cls_osn_ARTIKAL_List()
                ' Both query fields are set before the database call, so the selection dialog only
                ' offers rows that match these filters.
                ARTIKLIlist.Query_ar_is_active = 1
                ARTIKLIlist.Query_ar_kat_id_fk = 1
                ARTIKLIlist = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ARTIKLIlist)
            End If
            ' The VAT group table is loaded once in the same way and then kept in its form field.
            If GRUPE_PDV_dtable Is Nothing Then
                GRUPE_PDV_dtable = var_DatabaseObject.DBase_Get_PDV_GRUPA
            End If
            '==============================================================================

            'Trazimo naziv artikla. Moze se uzeti samo artikl aktivan
            Dim frm_select_medium As New frm_Pub_LIST_SELECT_MEDIUM
            frm_select_medium.enum_FormSelectMedData = Enum_SelectListMedium.ARTIKLI
            ' The dialog is filled from the cached list's DataView. Its selected row is read below
            ' only when the dialog returns OK, so a cancel leaves the document unchanged.
            frm_select_medium.SetData(ARTIKLIlist.Lista_DView)
            '-----------------------------------------------
            frm_select_medium.ShowDialog()
            If frm_select_medium.DialogResult = Windows.Forms.DialogResult.OK Then
                'Dodajemo stavku u listu. Moramo otvoriti formu za unos dodatnih podataka artikla
                Dim artikal As New cls_osn_ARTIKAL_Item()
                ' Every value is read by column name from the selected row and passed through the
                ' DB-to-application converters. If the list does not supply one of these columns,
                ' the cell lookup throws and the Catch block reports it.
                artikal.id = mod_convert_data_DB_To_APP_Get_INTEGER(frm_select_medium.sel_Row.Cells("ar_id_pk").Value)
                artikal.naziv = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_medium.sel_Row.Cells("ar_naziv").Value)
                artikal.sifra = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_medium.sel_Row.Cells("ar_sifra").Value)
                artikal.jmj = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_medium.sel_Row.Cells("ar_jmj").Value)
                artikal.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(frm_select_medium.sel_Row.Cells("ar_pdv_fk").Value)
                artikal.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_medium.sel_Row.Cells("gpdv_name").Value)
                artikal.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_medium.sel_Row.Cells("gpdv_postotak").Value)
                artikal.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(frm_select_medium.sel_Row.Cells("ar_grupa_fk").Value)
                artikal.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(frm_select_medium.sel_Row.Cells("ga_name").Value)
                artikal.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_medium.sel_Row.Cells("ar_cijena_vpc").Value)
                artikal.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_medium.sel_Row.Cells("ar_cijena_mpc_1").Value)
                artikal.cijena_mpc_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_medium.sel_Row.Cells("ar_cijena_mpc_2").Value)
                artikal.cijena_mpc_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_medium.sel_Row.Cells("ar_cijena_mpc_3").Value)
                artikal.min_kol_skladiste = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_medium.sel_Row.Cells("ar_min_kol").Value)
                artikal.povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_select_medium.sel_Row.Cells("ar_povratna_naknada").Value)

                ' The stock query covers the current business year from 1 January at midnight up
                ' to the document's own time. For business year Y it counts movements from the
                ' start of Y up to the document date, so the average purchase price reflects stock
                ' at that moment.
                Dim Time_Start As New Date(var_Config_DBASE.CurrentBussinessYear, 1, 1, 0, 0, 0)
                Dim Time_End As Date = Current_Obj.Time
                Dim SkladInfo As cls_sklad_REPORT_Artikal_Info = var_DatabaseObject.DBase_Skladiste_Get_ARTIKAL_INFO(Time_Start, Time_End, artikal.id)

                ' The new line starts with quantity 0 and all totals at 0. The dialog fills in the
                ' real amounts.
                Dim StavkaObj As New cls_sklad_IZDATNICA_Stavka(artikal)
                StavkaObj.Kol_Kolicina = 0
                StavkaObj.pov_nak = artikal.povratna_naknada
                ' With the quantity still 0, this evaluates to ROUND(pov_nak × 0, 2) = 0. For
                ' example, a return fee of 0.50 still gives a total of 0.00 until a quantity is
                ' entered.
                StavkaObj.TOT_pov_nak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(StavkaObj.pov_nak * StavkaObj.Kol_Kolicina, 2)
                ' The average purchase VPC comes from the stock report for the period above, not
                ' from the article record. The sale prices come from the article.
                StavkaObj.Pros_nab_vpc = SkladInfo.res_Prosjecna_Nabavna_VPC
                StavkaObj.VPC = artikal.cijena_vpc
                StavkaObj.PDV_ID = artikal.pdv_id
                StavkaObj.PDV_name = artikal.pdv_naziv
                StavkaObj.PDV_postotak = artikal.pdv_postotak
                ' Of the article's three MPC prices, only cijena_mpc_1 is used as the line's
                ' starting retail price.
                StavkaObj.MPC = artikal.cijena_mpc_1
                StavkaObj.TOT_nab_vpc = 0
                StavkaObj.TOT_vpc = 0
                StavkaObj.TOT_pdv = 0
                StavkaObj.TOT_mpc = 0

                'Sada unesi parametre rucno
                Dim Form_Stavka As New frm_Skladiste_IZDATNICA_Stavka()
                Form_Stavka.SetDisplayInfoIndex(Enum_DialogMode.VIEW_EDIT)
                Form_Stavka.SetIzdatnicaItem(StavkaObj)
                Form_Stavka.ShowDialog()

                If Form_Stavka.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' AddNew creates a pending row in Current_Obj.Result_DView. The row only
                    ' becomes part of the view when EndEdit is called below, after every column
                    ' has been set.
                    Dim NewRow As DataRowView = Current_Obj.Result_DView.AddNew()
                    ' This ID is the row's is_id_pk and is kept so the same row can be selected
                    ' again after the grid refreshes.
                    Dim NewStavka_ID As Integer = GetNextFree_ID()
                    NewRow.Item("is_id_pk") = NewStavka_ID

                    NewRow.Item("is_iz_id_fk") = -1
                    ' Values are taken from Form_Stavka.CurrentObject rather than StavkaObj. The
                    ' row therefore gets whatever the dialog left there after editing.
                    NewRow.Item("is_ar_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Stavka.CurrentObject.ArtikalObj.id)

                    NewRow.Item("ar_sifra") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Stavka.CurrentObject.ArtikalObj.sifra)
                    NewRow.Item("ar_naziv") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Stavka.CurrentObject.ArtikalObj.naziv)
                    NewRow.Item("ar_jmj") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Stavka.CurrentObject.ArtikalObj.jmj)
                    NewRow.Item("ar_grupa_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Stavka.CurrentObject.ArtikalObj.grupa_id)
                    NewRow.Item("ga_name") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Stavka.CurrentObject.ArtikalObj.grupa_naziv)
                    NewRow.Item("is_kolicina") = Form_Stavka.CurrentObject.Kol_Kolicina

                    NewRow.Item("is_pros_nab_vpc") = Form_Stavka.CurrentObject.Pros_nab_vpc
                    NewRow.Item("is_vpc") = Form_Stavka.CurrentObject.VPC
                    NewRow.Item("is_pdv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Stavka.CurrentObject.PDV_ID)
                    NewRow.Item("gpdv_name") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Stavka.CurrentObject.PDV_name)
                    NewRow.Item("gpdv_postotak") = Form_Stavka.CurrentObject.PDV_postotak
                    NewRow.Item("is_mpc") = Form_Stavka.CurrentObject.MPC

                    NewRow.Item("is_tot_pros_nab_vpc") = Form_Stavka.CurrentObject.TOT_nab_vpc

                    NewRow.Item("is_pov_naknada") = Form_Stavka.CurrentObject.pov_nak
                    NewRow.Item("is_tot_pov_naknada") = Form_Stavka.CurrentObject.TOT_pov_nak

                    NewRow.Item("is_tot_osnovica") = Form_Stavka.CurrentObject.TOT_vpc
                    NewRow.Item("is_tot_pdv") = Form_Stavka.CurrentObject.TOT_pdv
                    NewRow.Item("is_tot_ukupno") = Form_Stavka.CurrentObject.TOT_mpc

                    ' Committing the row before Recalculate_ALL means the new line is already in
                    ' the view when the document totals are recomputed.
                    NewRow.EndEdit()
                    Current_Obj.Recalculate_ALL()

                    Redisplay_Count_Data()
                    Redisplay_GridHeader()

                    'Selektiraj zadnji dodani red
                    mod_ultra_grid_SelectRow(UltraGrid_Main, "is_id_pk", NewStavka_ID)

                    'Scrollaj da se vidi zadnji red
                    If UltraGrid_Main.ActiveRow IsNot Nothing Then
                        ' Scrolls the first row scroll region so the selected row is visible. This
                        ' is skipped when no row became active.
                        UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)
                    End If
                    ' The form is marked dirty only after an accepted add. Cancelling the
                    ' selection or the line dialog leaves the flag as it was.
                    IsFormDirty = True
                End If
            End If
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
            ' The full exception text goes to the error log after a fixed prefix, while the user
            ' sees only ex.Message.
            mod_log_ErrorFileWrite("56340814" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '---------------------------------------------------------------------------------------------------
    Public Sub StartOption_IZMJENA_STAVKE()
        Try
            '--------------------------------------------------------------------
            Dim ActRow As UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
            ' With no active row there is nothing to edit, so the method returns without a
            ' message.
            If ActRow Is Nothing Then Exit Sub

            ' Only the article fields stored in the grid row are filled here. The other article
            ' fields keep their defaults because the edit dialog works from the line's own stored
            ' prices.
            Dim artikal As New cls_osn_ARTIKAL_Item()
            artikal.id = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("is_ar_id_fk").Value)
            artikal.naziv = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("ar_naziv").Value)
            artikal.jmj = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("ar_jmj").Value)
            artikal.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("ga_name").Value)
            artikal.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("ar_grupa_fk").Value)

            Dim StavkaObj As New cls_sklad_IZDATNICA_Stavka(artikal)
            ' The line ID is copied so the edited row can be found again by is_id_pk after the
            ' grid refreshes.
            StavkaObj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("is_id_pk").Value)

            ' The object is filled entirely from the row's stored values, so the dialog opens with
            ' the prices and totals already saved on the line. No fresh stock or article lookup is
            ' made.
            StavkaObj.Kol_Kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_kolicina").Value)

            StavkaObj.Pros_nab_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_pros_nab_vpc").Value)
            StavkaObj.VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_vpc").Value)
            StavkaObj.PDV_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("is_pdv_id_fk").Value)
            StavkaObj.PDV_name = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("gpdv_name").Value)
            StavkaObj.PDV_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("gpdv_postotak").Value)
            StavkaObj.MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_mpc").Value)

            StavkaObj.pov_nak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_pov_naknada").Value)
            StavkaObj.TOT_pov_nak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_tot_pov_naknada").Value)

            StavkaObj.TOT_nab_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_tot_pros_nab_vpc").Value)
            StavkaObj.TOT_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_tot_osnovica").Value)
            StavkaObj.TOT_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_tot_pdv").Value)

            StavkaObj.TOT_mpc = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_tot_ukupno").Value)

            'Prebacili smo sve u objekt, prikazujemo formu za editiranje sada.
            Dim Form_Stavka As New frm_Skladiste_IZDATNICA_Stavka
            Form_Stavka.SetDisplayInfoIndex(Enum_DialogMode.VIEW_EDIT)
            Form_Stavka.SetIzdatnicaItem(StavkaObj)
            Form_Stavka.ShowDialog()

            ' Changes are written back only on OK. Cancelling leaves the grid row and IsFormDirty
            ' untouched.
            If Form_Stavka.DialogResult = Windows.Forms.DialogResult.OK Then
                'Napuni grid
                ActRow.Cells("is_kolicina").Value = Form_Stavka.CurrentObject.Kol_Kolicina
                ActRow.Cells("is_tot_pov_naknada").Value = Form_Stavka.CurrentObject.TOT_pov_nak

                ActRow.Cells("is_pros_nab_vpc").Value = Form_Stavka.CurrentObject.Pros_nab_vpc
                ActRow.Cells("is_vpc").Value = Form_Stavka.CurrentObject.VPC
                ActRow.Cells("is_pdv_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Stavka.CurrentObject.PDV_ID)
                ActRow.Cells("gpdv_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(Form_Stavka.CurrentObject.PDV_name)
                ActRow.Cells("gpdv_postotak").Value = Form_Stavka.CurrentObject.PDV_postotak
                ActRow.Cells("is_mpc").Value = Form_Stavka.CurrentObject.MPC
                ActRow.Cells("is_tot_pros_nab_vpc").Value = Form_Stavka.CurrentObject.TOT_nab_vpc

                ActRow.Cells("is_tot_osnovica").Value = Form_Stavka.CurrentObject.TOT_vpc
                ActRow.Cells("is_tot_pdv").Value = Form_Stavka.CurrentObject.TOT_pdv
                ActRow.Cells("is_tot_ukupno").Value = Form_Stavka.CurrentObject.TOT_mpc

                ' Recalculation runs after every changed cell has been written, so the document
                ' totals include the new line values.
                Current_Obj.Recalculate_ALL()

                Redisplay_Count_Data()
                Redisplay_GridHeader()

                'Selektiraj izmijenjeni red
                mod_ultra_grid_SelectRow(UltraGrid_Main, "is_id_pk", Form_Stavka.CurrentObject.ID)

                'Scrollaj da se vidi aktivni red
                If UltraGrid_Main.ActiveRow IsNot Nothing Then
                    UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)
                End If
                IsFormDirty = True
            End If
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
            mod_log_ErrorFileWrite("56340815" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '---------------------------------------------------------------------------------------------------
    Public Sub StartOption_DETALJI_STAVKE()
        Try
            '--------------------------------------------------------------------
            Dim ActRow As UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
            ' As with editing, a missing active row ends the method without a message.
            If ActRow Is Nothing Then Exit Sub

            Dim artikal As New cls_osn_ARTIKAL_Item()
            artikal.id = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("is_ar_id_fk").Value)
            artikal.naziv = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("ar_naziv").Value)
            artikal.jmj = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("ar_jmj").Value)
            artikal.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("ga_name").Value)
            artikal.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("ar_grupa_fk").Value)

            ' StavkaObj.ID is not set here, because this path never reselects or writes back a
            ' row.
            Dim StavkaObj As New cls_sklad_IZDATNICA_Stavka(artikal)
            StavkaObj.Kol_Kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_kolicina").Value)

            StavkaObj.Pros_nab_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_pros_nab_vpc").Value)
            StavkaObj.VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_vpc").Value)
            StavkaObj.PDV_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("is_pdv_id_fk").Value)
            StavkaObj.PDV_name = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("gpdv_name").Value)
            StavkaObj.PDV_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("gpdv_postotak").Value)
            StavkaObj.MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_mpc").Value)

            StavkaObj.TOT_nab_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_tot_pros_nab_vpc").Value)

            StavkaObj.pov_nak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_pov_naknada").Value)
            StavkaObj.TOT_pov_nak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_tot_pov_naknada").Value)

            StavkaObj.TOT_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_tot_osnovica").Value)
            StavkaObj.TOT_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_tot_pdv").Value)
            StavkaObj.TOT_mpc = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("is_tot_ukupno").Value)

            'Prebacili smo sve u objekt, prikazujemo formu za pregled sada.
            Dim Form_Stavka As New frm_Skladiste_IZDATNICA_Stavka
            ' VIEW_READONLY opens the same line dialog only for display. Its DialogResult is
            ' ignored, and nothing is written back or marked dirty.
            Form_Stavka.SetDisplayInfoIndex(Enum_DialogMode.VIEW_READONLY)
            Form_Stavka.SetIzdatnicaItem(StavkaObj)
            Form_Stavka.ShowDialog()
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
            mod_log_ErrorFileWrite("56340816" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '===================================================================================================
    Public Sub StartOption_BRISI_STAVKU()
        Try
            ' Deletion needs an active row. If there is none, the method does nothing and shows no
            ' question.
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                Dim MsgForm As New frm_Pub_MESSAGEBOX(frm_Izdatnica_DelArtikal_ASK, Enum_MessageBox.MSG_QUESTION)
                MsgForm.ShowDialog()
                ' Any answer other than OK cancels the deletion before the grid is touched.
                If MsgForm.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub

                ' The index is read before the delete, while ActiveRow still refers to the row
                ' being removed.
                Dim SelRowIndex As Integer = UltraGrid_Main.ActiveRow.Index

                ' Passing False skips the grid's own delete confirmation, because the question
                ' dialog above has already asked.
                UltraGrid_Main.ActiveRow.Delete(False)

                ' The saved index is passed to the selection helper, so selection targets the row
                ' that now holds the deleted row's position.
                mod_ultra_grid_SelectRow(UltraGrid_Main, SelRowIndex)
                IsFormDirty = True

                ' Totals are recomputed after the row is gone, so the deleted line no longer
                ' counts toward the document sums.
                Current_Obj.Recalculate_ALL()

                Redisplay_Count_Data()
                Redisplay_GridHeader()
            End If
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
            ' As in the other methods, the exception is shown and logged here and is not passed on
            ' to the caller.
            mod_log_ErrorFileWrite("56340817" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
