' Adds one article line to the current object's line view. A cached list of articles with active
' flag 1 and category 1 is shown in a selection dialog, and the chosen grid row is copied into an
' article object. A line object is then prepared, optionally seeded from the last stored line for
' that article, and edited in a line dialog. On OK its values become a new row in the view, totals
' and header are redisplayed, and the row is selected and scrolled into view. Any exception is
' shown in a message form and written to the error log.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_Skladiste_PRIMKA_Item
    Inherits System.Windows.Forms.Form

    Public Sub StartOption_ADD_ARTIKAL()

        Try


            ' The list is loaded only on the first call and reused afterwards, so articles changed
            ' after that first load are not listed until ARTIKLIlist is cleared. The filled query
            ' object is passed in and replaced by the object DBase_Get_ARTIKLI_LISTA returns.
            If ARTIKLIlist Is Nothing Then
                ARTIKLIlist = New cls_osn_ARTIKAL_List
                ARTIKLIlist.Query_ar_is_active = 1
                ARTIKLIlist.Query_ar_kat_id_fk = 1
                ARTIKLIlist = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ARTIKLIlist)
            End If

            ' The PDV group table is loaded lazily in the same way and later handed to the line
            ' form.
            If GRUPE_PDV_dtable Is Nothing Then
                GRUPE_PDV_dtable = var_DatabaseObject.DBase_Get_PDV_GRUPA()
            End If

            ' Using disposes the selection form only at End Using, so sel_Row can still be read
            ' after ShowDialog returns.
            Using ARTSEL_FORM As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
            ARTSEL_FORM.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.ARTIKLI
            ARTSEL_FORM.SetData(ARTIKLIlist.Lista_DView)
            ARTSEL_FORM.ShowDialog()


            ' Any other dialog result ends the method with the grid and dirty flag untouched.
            If ARTSEL_FORM.DialogResult = Windows.Forms.DialogResult.OK Then

                'setting artikal object
                Dim sel_ARTIKAL As New cls_osn_ARTIKAL_Item

                ' Cells are read by column name from the selected row, so the article list view
                ' must carry every column named here, or the lookup throws and the Catch reports
                ' it.
                sel_ARTIKAL.id = mod_convert_data_DB_To_APP_Get_INTEGER(ARTSEL_FORM.sel_Row.Cells("ar_id_pk").Value)
                sel_ARTIKAL.naziv = mod_convert_data_DB_To_APP_Get_TEXT(ARTSEL_FORM.sel_Row.Cells("ar_naziv").Value)
                sel_ARTIKAL.sifra = mod_convert_data_DB_To_APP_Get_TEXT(ARTSEL_FORM.sel_Row.Cells("ar_sifra").Value)
                sel_ARTIKAL.jmj = mod_convert_data_DB_To_APP_Get_TEXT(ARTSEL_FORM.sel_Row.Cells("ar_jmj").Value)

                sel_ARTIKAL.pdv_id = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(ARTSEL_FORM.sel_Row.Cells("ar_pdv_fk").Value))
                sel_ARTIKAL.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(ARTSEL_FORM.sel_Row.Cells("gpdv_name").Value)
                sel_ARTIKAL.pdv_postotak = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(ARTSEL_FORM.sel_Row.Cells("gpdv_postotak").Value))

                sel_ARTIKAL.grupa_id = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(ARTSEL_FORM.sel_Row.Cells("ar_grupa_fk").Value))
                sel_ARTIKAL.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(ARTSEL_FORM.sel_Row.Cells("ga_name").Value)

                sel_ARTIKAL.cijena_vpc = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(ARTSEL_FORM.sel_Row.Cells("ar_cijena_vpc").Value))
                sel_ARTIKAL.cijena_mpc_1 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(ARTSEL_FORM.sel_Row.Cells("ar_cijena_mpc_1").Value))
                sel_ARTIKAL.cijena_mpc_2 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(ARTSEL_FORM.sel_Row.Cells("ar_cijena_mpc_2").Value))
                sel_ARTIKAL.cijena_mpc_3 = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(ARTSEL_FORM.sel_Row.Cells("ar_cijena_mpc_3").Value))

                sel_ARTIKAL.min_kol_skladiste = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(ARTSEL_FORM.sel_Row.Cells("ar_min_kol").Value))
                sel_ARTIKAL.povratna_naknada = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(ARTSEL_FORM.sel_Row.Cells("ar_povratna_naknada").Value))

                'setting stavka object

                Dim NEW_STAVKE_OBJ As cls_sklad_PRIMKA_Stavka = Nothing
                ' With this config flag on, the last stored line for the article seeds the new
                ' line's values; if nothing is returned, a fresh line is built below.
                If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_UCITAVANJE_ZADNJIH_VRIJEDNOSTI_STAVKE Then
                    NEW_STAVKE_OBJ = var_DatabaseObject.DBase_Skladiste_Get_PRIMKE_STAVKE_ARTIKAL_INFO_ZADNJA(sel_ARTIKAL.id)
                End If

                ' Only a fresh line takes its Nab PDV group from the article; a line loaded from
                ' history keeps its stored Nab PDV values.
                If NEW_STAVKE_OBJ Is Nothing Then
                    NEW_STAVKE_OBJ = New cls_sklad_PRIMKA_Stavka
                    'setting PDV to act on value

                    NEW_STAVKE_OBJ.Nab_PDV_Grupa_ID = sel_ARTIKAL.pdv_id
                    NEW_STAVKE_OBJ.Nab_PDV_Grupa_Name = sel_ARTIKAL.pdv_naziv
                    NEW_STAVKE_OBJ.Nab_PDV_Grupa_Postotak = sel_ARTIKAL.pdv_postotak
                End If

                ' The article, Kalk and Old fields are set on both paths, so even a seeded line
                ' shows the article's current PDV group, return fee, VPC and first MPC as its old
                ' and calculation values.
                NEW_STAVKE_OBJ.ArtikalObj = sel_ARTIKAL
                NEW_STAVKE_OBJ.Kalk_Pov_Naknada = sel_ARTIKAL.povratna_naknada

                'setting calc pdv to artikal value
                NEW_STAVKE_OBJ.Kalk_PDV_Grupa_ID = sel_ARTIKAL.pdv_id
                NEW_STAVKE_OBJ.Kalk_PDV_Grupa_Name = sel_ARTIKAL.pdv_naziv
                NEW_STAVKE_OBJ.Kalk_PDV_Grupa_Postotak = sel_ARTIKAL.pdv_postotak

                'setting old price
                NEW_STAVKE_OBJ.Old_Pov_Naknada = sel_ARTIKAL.povratna_naknada
                NEW_STAVKE_OBJ.Old_PDV_Grupa_ID = sel_ARTIKAL.pdv_id
                NEW_STAVKE_OBJ.Old_PDV_Grupa_Name = sel_ARTIKAL.pdv_naziv
                NEW_STAVKE_OBJ.Old_PDV_Grupa_Postotak = sel_ARTIKAL.pdv_postotak
                NEW_STAVKE_OBJ.Old_MPC = sel_ARTIKAL.cijena_mpc_1
                NEW_STAVKE_OBJ.Old_VPC = sel_ARTIKAL.cijena_vpc

                ' The line form shares the cached PDV table and gets the prepared object in
                ' VIEW_NEW mode; its CurrentObject is read only after an OK result.
                Using NEW_STAVKA_FORM As New frm_Skladiste_PRIMKA_Stavka
                NEW_STAVKA_FORM.GRUPE_PDV_dtable = GRUPE_PDV_dtable
                NEW_STAVKA_FORM.SetData(NEW_STAVKE_OBJ, Enum_DialogMode.VIEW_NEW)

                NEW_STAVKA_FORM.ShowDialog()

                If NEW_STAVKA_FORM.DialogResult = Windows.Forms.DialogResult.OK Then
                    With Current_Obj

                        'appending to grid
                        Dim ROW_VIEW As DataRowView = .ArtikliList_DView.AddNew


                        ' This ID is written as the row key and reused below to find and select
                        ' the new row in the grid.
                        Dim NEW_OBJ_ID_FOCUS As Integer = GetNextFree_ID()

                        ROW_VIEW.Item("ps_id_pk") = NEW_OBJ_ID_FOCUS

                        ' Article fields are taken from the line form's CurrentObject rather than
                        ' from sel_ARTIKAL, so whatever article the line form ends with is what
                        ' gets stored.
                        ROW_VIEW.Item("ps_ar_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(NEW_STAVKA_FORM.CurrentObject.ArtikalObj.id)

                        ROW_VIEW.Item("ar_sifra") = mod_convert_data_APP_To_DB_Get_TEXT(NEW_STAVKA_FORM.CurrentObject.ArtikalObj.sifra)
                        ROW_VIEW.Item("ar_naziv") = mod_convert_data_APP_To_DB_Get_TEXT(NEW_STAVKA_FORM.CurrentObject.ArtikalObj.naziv)
                        ROW_VIEW.Item("ar_jmj") = mod_convert_data_APP_To_DB_Get_TEXT(NEW_STAVKA_FORM.CurrentObject.ArtikalObj.jmj)

                        ROW_VIEW.Item("ar_grupa_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(NEW_STAVKA_FORM.CurrentObject.ArtikalObj.grupa_id)
                        ROW_VIEW.Item("ga_name") = mod_convert_data_APP_To_DB_Get_TEXT(NEW_STAVKA_FORM.CurrentObject.ArtikalObj.grupa_naziv)

                        ROW_VIEW.Item("ps_pr_id_fk") = -1
                        ROW_VIEW.Item("ps_ar_kolicina") = NEW_STAVKA_FORM.CurrentObject.Nab_Kolicina
                        ' Purchase values (Nab) go straight into the row without conversion
                        ' helpers, unlike the ID and text columns.
                        ROW_VIEW.Item("ps_ar_cijena_vpc_osn") = (NEW_STAVKA_FORM.CurrentObject.Nab_Osnovna_VPC)

                        ROW_VIEW.Item("ps_ar_rabat") = NEW_STAVKA_FORM.CurrentObject.Nab_Rabat

                        ROW_VIEW.Item("ps_ar_cijena_vpc") = NEW_STAVKA_FORM.CurrentObject.Nab_VPC

                        ROW_VIEW.Item("ps_ar_zavisni_trosak_vpc") = NEW_STAVKA_FORM.CurrentObject.Nab_Zavisni_Trosak

                        ROW_VIEW.Item("ps_ar_pdv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(NEW_STAVKA_FORM.CurrentObject.Nab_PDV_Grupa_ID)
                        ROW_VIEW.Item("gpdv_name") = mod_convert_data_APP_To_DB_Get_TEXT(NEW_STAVKA_FORM.CurrentObject.Nab_PDV_Grupa_Name)
                        ROW_VIEW.Item("gpdv_postotak") = NEW_STAVKA_FORM.CurrentObject.Nab_PDV_Grupa_Postotak

                        ROW_VIEW.Item("ps_ar_cijena_mpc") = NEW_STAVKA_FORM.CurrentObject.Nab_MPC

                        ROW_VIEW.Item("ps_tot_osnovica") = NEW_STAVKA_FORM.CurrentObject.Ukupno_OSNOVICA
                        ROW_VIEW.Item("ps_tot_pdv") = NEW_STAVKA_FORM.CurrentObject.Ukupno_PDV
                        ROW_VIEW.Item("ps_tot_ukupno") = NEW_STAVKA_FORM.CurrentObject.Ukupno_UKUPNO

                        ROW_VIEW.Item("ps_calc_marza_JMJ") = NEW_STAVKA_FORM.CurrentObject.Kalk_Marza_PO_JMJ
                        ROW_VIEW.Item("ps_calc_marza_percent") = NEW_STAVKA_FORM.CurrentObject.Kalk_Marza_Percent
                        ROW_VIEW.Item("ps_calc_marza_ukupno") = NEW_STAVKA_FORM.CurrentObject.Kalk_Marza_Ukupno

                        ROW_VIEW.Item("ps_calc_vpc") = NEW_STAVKA_FORM.CurrentObject.Kalk_VPC

                        ' Three PDV groups are stored per row: the Nab group, the Kalk group and
                        ' the Old group, each as ID, name and percentage.
                        ROW_VIEW.Item("ps_calc_pdv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(NEW_STAVKA_FORM.CurrentObject.Kalk_PDV_Grupa_ID)
                        ROW_VIEW.Item("gpdv_calc_name") = mod_convert_data_APP_To_DB_Get_TEXT(NEW_STAVKA_FORM.CurrentObject.Kalk_PDV_Grupa_Name)
                        ROW_VIEW.Item("gpdv_calc_postotak") = NEW_STAVKA_FORM.CurrentObject.Kalk_PDV_Grupa_Postotak

                        ROW_VIEW.Item("ps_calc_mpc") = NEW_STAVKA_FORM.CurrentObject.Kalk_MPC

                        ROW_VIEW.Item("ps_old_vpc") = NEW_STAVKA_FORM.CurrentObject.Old_VPC
                        ROW_VIEW.Item("ps_old_pdv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(NEW_STAVKA_FORM.CurrentObject.Old_PDV_Grupa_ID)
                        ROW_VIEW.Item("gpdv_old_name") = mod_convert_data_APP_To_DB_Get_TEXT(NEW_STAVKA_FORM.CurrentObject.Old_PDV_Grupa_Name)
                        ROW_VIEW.Item("gpdv_old_postotak") = NEW_STAVKA_FORM.CurrentObject.Old_PDV_Grupa_Postotak
                        ROW_VIEW.Item("ps_old_mpc") = NEW_STAVKA_FORM.CurrentObject.Old_MPC

                        ROW_VIEW.Item("ps_pov_naknada") = NEW_STAVKA_FORM.CurrentObject.Kalk_Pov_Naknada
                        ROW_VIEW.Item("ps_tot_pov_naknada") = NEW_STAVKA_FORM.CurrentObject.Zaduzenje_POV_NAK

                        ROW_VIEW.Item("ps_zaduzenje_vpc") = NEW_STAVKA_FORM.CurrentObject.Zaduzenje_VPC
                        ROW_VIEW.Item("ps_zaduzenje_pdv") = NEW_STAVKA_FORM.CurrentObject.Zaduzenje_PDV
                        ROW_VIEW.Item("ps_zaduzenje_mpc") = NEW_STAVKA_FORM.CurrentObject.Zaduzenje_MPC

                        ' EndEdit commits the row started by AddNew; before that it is still
                        ' pending in the view, and the recalculation below runs only after this
                        ' commit.
                        ROW_VIEW.EndEdit()

                        ' Marks the form as holding unsaved changes once the row is in the view.
                        IsFormDirty = True


                        'recalculating data
                        RecalculateAndRedisplay_Count_Data()
                        ' The header is redisplayed only after the counts and totals have been
                        ' recalculated with the new row included.
                        Redisplay_GridHeader()

                        'setting active row, scrolling into view
                        mod_ultra_grid_SelectRow(UltraGrid_Main, "ps_id_pk", NEW_OBJ_ID_FOCUS)

                        ' Selection by ps_id_pk may leave no active row, so scrolling is guarded;
                        ' it uses the grid's first row scroll region.
                        If UltraGrid_Main.ActiveRow IsNot Nothing Then
                            UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)
                        End If

                        IsFormDirty = True


                    End With
                End If
                End Using

            End If
            End Using
        Catch ex As Exception
            ' The full exception text is shown to the user, then written to the error file after a
            ' fixed code string on its own line.
            Dim FRM As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()
            mod_log_ErrorFileWrite("8520110031" & vbNewLine & ex.ToString)
        End Try

    End Sub

End Class
