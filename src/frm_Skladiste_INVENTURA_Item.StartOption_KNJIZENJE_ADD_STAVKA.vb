' Runs the action and navigation buttons of an inventory-count form, and carries out the actions
' that discard, post, sort and add a line to a count. Every action button is routed by its control
' name to a StartOption_ routine, and navigation buttons pass their name to a shared grid helper.
' Discarding and posting ask for confirmation in a modal box, change the stored count, clear
' NeedToSaveOnExit and NeedMsgBoxOnExit, and then close the form with OK. Adding a line builds an
' article picker list. A new article gets a new row in Current_Obj.Result_DView, filled from a
' line-edit dialog; an article already on the count is selected and handed to the edit routine.
' Each routine writes its failures to the error log under its own fixed code.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Skladiste_INVENTURA_Item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves every action button, and the Select Case matches on the control's Name.
    ''' If a button is renamed in the designer and its Case string is not changed, clicking it does
    ''' nothing and raises no error. Setting DialogResult to Cancel closes the modal form.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As Object, e As System.EventArgs) Handles UltraButton_UpisStavke.Click, UltraButton_BrisanjeStavke.Click, _
                                                                                        UltraButton_IzmjenaStavke.Click, UltraButton_Tisak.Click, _
          UltraButton_Cancel.Click, UltraButton_Redoslijed.Click, UltraButton_DefinicijaZaglavlja.Click, _
          UltraButton_KnjizenjeInventure.Click, UltraButton_PonistiInventuru.Click, UltraButton_Prikaz.Click, _
          UltraButton_GrupniUpisStavke.Click
        Try
            ' If a control that is not an UltraButton is wired to this handler, DirectCast throws,
            ' and the Catch below only logs the exception.
            Dim Ultra_Button = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            Select Case Ultra_Button.Name
                Case "UltraButton_Redoslijed"
                    StartOption_REDOSLIJED()
                Case "UltraButton_PonistiInventuru"
                    StartOption_PONISTI_INVENTURU()
                Case "UltraButton_KnjizenjeInventure"
                    StartOption_KNJIZENJE()
                Case "UltraButton_GrupniUpisStavke"
                    StartOption_ADD_STAVKA_GRUPNO()
                Case "UltraButton_UpisStavke"
                    StartOption_ADD_STAVKA()
                Case "UltraButton_IzmjenaStavke"
                    StartOption_IZMJENA_STAVKA()
                Case "UltraButton_BrisanjeStavke"
                    StartOption_BRISI_STAVKU()
                Case "UltraButton_DefinicijaZaglavlja"
                    StartOption_DEFINICIJA_ZAGLAVLJA()
                Case "UltraButton_Prikaz"
                    StartOption_PRIKAZ()
                Case "UltraButton_Tisak"
                    StartOption_PRINT()
                Case "UltraButton_Cancel"
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select

        Catch ex As Exception
            ' This handler logs failures but shows nothing to the user. The StartOption_ routines
            ' show their own error boxes.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344553313" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The grid helper receives the button's Name, not a direction value. The four navigation
    ''' buttons must keep the names that helper acts on.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_up.Click, _
           UltraButton_page_down.Click, UltraButton_down.Click, UltraButton_page_up.Click

        Try
            Dim Ultra_Button = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, Ultra_Button.Name)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550014" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Discards the count. Only a count that was stored (ID not -1) is deleted from the database;
    ''' an unsaved one is simply left behind. In both cases the form closes with OK and does not ask
    ''' about unsaved changes.
    ''' </summary>
    Public Sub StartOption_PONISTI_INVENTURU()
        Try
            Dim frm As New frm_Pub_MESSAGEBOX(frm_Inventura_PonistiInventuru_ASK, Enum_MessageBox.MSG_QUESTION)
            frm.ShowDialog()

            ' Any result other than OK, including closing the question box, leaves the count and
            ' the form untouched.
            If frm.DialogResult <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            If Current_Obj.ID <> -1 Then
                var_DatabaseObject.DBase_Skladiste_Delete_INVENTURA(Current_Obj.ID)
            End If

            NeedToSaveOnExit = False
            NeedMsgBoxOnExit = False
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' The full exception text is shown to the user and also written to the log.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344552315" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Posting needs a date in the label and at least one grid row. These are checked in that
    ''' order, each with its own message, before the user is asked to confirm.
    ''' </summary>
    Public Sub StartOption_KNJIZENJE()
        Try

            If Me.lbl_nadnevak.Text.Trim = "" Then
                Dim frm As New frm_Pub_MESSAGEBOX(frm_Inventura_Knjizenje_NemaDatuma, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub

            ElseIf Me.UltraGrid_Main.Rows.Count = 0 Then
                Dim frm As New frm_Pub_MESSAGEBOX(frm_Inventura_Knjizenje_NemaStavki, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub
            End If

            Dim frm_ As New frm_Pub_MESSAGEBOX(frm_Inventura_Knjizi_ASK, Enum_MessageBox.MSG_QUESTION)
            frm_.ShowDialog()

            If frm_.DialogResult <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ' Totals are recalculated and redisplayed before Proknjizeno is set and the object is
            ' written, so the stored totals match the rows in the grid.
            Me.Current_Obj.Recalculate_ALL()
            Call Redisplay_Count_Data()

            Me.Current_Obj.Proknjizeno = True

            ' An ID of -1 means the count was never stored. The insert's return value replaces
            ' Current_Obj, while an existing count is updated in place.
            If Me.Current_Obj.ID = -1 Then
                Me.Current_Obj = var_DatabaseObject.DBase_Skladiste_Insert_INVENTURA(Me.Current_Obj)
            Else
                Call var_DatabaseObject.DBase_Skladiste_Update_INVENTURA(Me.Current_Obj)
            End If

            ' Both flags are cleared before DialogResult closes the form, so no save prompt
            ' appears for a count that was just written.
            NeedToSaveOnExit = False
            NeedMsgBoxOnExit = False
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344554315" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The chosen row's SortIndex is stored on Current_Obj, and Apply_GridListSort then applies it
    ''' to the grid. Cancelling the picker leaves the current order unchanged.
    ''' </summary>
    Public Sub StartOption_REDOSLIJED()
        Try
            Dim frm As New frm_Pub_LIST_SELECT_SORTBY
            frm.SetData(CreateSortByList)
            frm.ShowDialog()
            ' frm.sel_SortByRow is read only after an OK result, since a cancelled picker returns
            ' before this point.
            If frm.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            Me.Current_Obj.SortBy_Index = CInt(frm.sel_SortByRow.Cells("SortIndex").Value)
            Call Apply_GridListSort()

        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one article line to the count. A Nadnevak in year 1 is the default Date value, meaning
    ''' no count date is set yet, so the routine stops before any list is loaded.
    ''' </summary>
    Public Sub StartOption_ADD_STAVKA()
        Try

            If Me.Current_Obj.Nadnevak.Year = 1 Then
                Dim frm_ As New frm_Pub_MESSAGEBOX(frm_Inventura_DodavanjeStavki_Error_NemaNadnevka, Enum_MessageBox.MSG_ERROR)
                frm_.ShowDialog()
                Exit Sub

            ElseIf Me.ARTIKLIlist Is Nothing Then
                Me.ARTIKLIlist = New cls_osn_ARTIKAL_List
                Me.ARTIKLIlist.Query_ar_is_active = 1
                Me.ARTIKLIlist.Query_ar_kat_id_fk = 1
                Me.ARTIKLIlist = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(Me.ARTIKLIlist)
            End If

            ' The picker list is rebuilt on every call, so it reflects the lines currently on the
            ' count.
            Me.ARTIKLIlist_ToShow = New cls_osn_ARTIKAL_List

            ' With the configuration flag set, the picker shows a copy of every cached article.
            ' Choosing one already on the count then goes to the edit branch below instead of
            ' adding a duplicate line.
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_INVENTURA_UNOS_UVIJEK_SVI_ARTIKLI Then
                Me.ARTIKLIlist_ToShow.Lista_DTable = Me.ARTIKLIlist.Lista_DTable.Copy
                Me.ARTIKLIlist_ToShow.Lista_DView = Me.ARTIKLIlist_ToShow.Lista_DTable.DefaultView

            Else
                ' Clone copies only the columns, giving an empty table that ImportRow can fill
                ' with rows of the same shape.
                Me.ARTIKLIlist_ToShow.Lista_DTable = Me.ARTIKLIlist.Lista_DTable.Clone

                Dim i, c, art_id As Integer
                Dim exists As Boolean

                ' Only articles not yet on the count are imported. If the cache holds articles 5,
                ' 7 and 9 and the count has 7, the picker gets 5 and 9. An empty cache gives c =
                ' -1, so the loop never runs.
                c = Me.ARTIKLIlist.Lista_DTable.Rows.Count - 1
                For i = 0 To c

                    art_id = mod_convert_data_DB_To_APP_Get_INTEGER(Me.ARTIKLIlist.Lista_DTable.Rows(i).Item("ar_id_pk"))
                    exists = Me.Current_Obj.ArtikalExistsIn_List(art_id)

                    If exists = False Then
                        Me.ARTIKLIlist_ToShow.Lista_DTable.ImportRow(Me.ARTIKLIlist.Lista_DTable.Rows(i))
                    End If

                Next

                Me.ARTIKLIlist_ToShow.Lista_DView = Me.ARTIKLIlist_ToShow.Lista_DTable.DefaultView
            End If


            Dim frm As New frm_Pub_LIST_SELECT_MEDIUM
            frm.enum_FormSelectMedData = Enum_SelectListMedium.ARTIKLI
            frm.SetData(Me.ARTIKLIlist_ToShow.Lista_DView)
            frm.ShowDialog()

            ' Cancelling the picker adds nothing. The cache and the list just built stay as they
            ' are.
            If frm.DialogResult <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ' The selected picker row is copied into an article object. Each column name read here
            ' must exist in the rows given to the picker, or Cells throws and the Catch reports
            ' the error.
            Dim Art As New cls_osn_ARTIKAL_Item

            Art.id = mod_convert_data_DB_To_APP_Get_INTEGER(frm.sel_Row.Cells("ar_id_pk").Value)
            Art.sifra = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_Row.Cells("ar_sifra").Value)
            Art.naziv = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_Row.Cells("ar_naziv").Value)
            Art.jmj = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_Row.Cells("ar_jmj").Value)
            Art.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(frm.sel_Row.Cells("ar_pdv_fk").Value)
            Art.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_Row.Cells("gpdv_name").Value)
            Art.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(frm.sel_Row.Cells("gpdv_postotak").Value)
            Art.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(frm.sel_Row.Cells("ar_grupa_fk").Value)
            Art.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_Row.Cells("ga_name").Value)
            Art.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(frm.sel_Row.Cells("ar_cijena_vpc").Value)
            Art.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(frm.sel_Row.Cells("ar_cijena_mpc_1").Value)
            Art.cijena_mpc_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(frm.sel_Row.Cells("ar_cijena_mpc_2").Value)
            Art.cijena_mpc_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(frm.sel_Row.Cells("ar_cijena_mpc_3").Value)
            Art.min_kol_skladiste = mod_convert_data_DB_To_APP_Get_DOUBLE(frm.sel_Row.Cells("ar_min_kol").Value)
            Art.povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(frm.sel_Row.Cells("ar_povratna_naknada").Value)


            ' This decides between adding a new line and editing the line this article already
            ' has.
            Dim ObjItem = Get_Inventura_Item_By_Artikal_ID(Art.id)

            If ObjItem Is Nothing Then

                ' The stock level and average purchase price are fetched for this article, from 1
                ' January of the configured business year up to the count date.
                Dim DateFrom = New Date(var_Config_DBASE.CurrentBussinessYear, 1, 1, 0, 0, 0)
                Dim DateUntil = Me.Current_Obj.Nadnevak
                Dim rep = var_DatabaseObject.DBase_Skladiste_Get_ARTIKAL_INFO(DateFrom, DateUntil, Art.id)

                Dim Is_obj As New cls_sklad_INVENTURA_Stavka(Art)
                ' Both quantity fields start at the stock level and the difference starts at 0.
                ' The return-fee total is therefore 0 × fee, rounded to 0, so a line accepted
                ' unchanged records neither surplus nor shortage.
                Is_obj.Kol_Kolicina_Skladiste = rep.res_Stanje_Skladista_KOLICINA
                Is_obj.Kol_Kolicina_Blagajna = rep.res_Stanje_Skladista_KOLICINA
                Is_obj.Kol_Kolicina_Razlika = 0
                Is_obj.pov_nak = Art.povratna_naknada

                Is_obj.TOT_pov_nak = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Is_obj.pov_nak * Is_obj.Kol_Kolicina_Razlika, 2)

                Is_obj.Pros_nab_vpc = rep.res_Prosjecna_Nabavna_VPC
                Is_obj.VPC = Art.cijena_vpc
                Is_obj.PDV_ID = Art.pdv_id
                Is_obj.PDV_name = Art.pdv_naziv
                Is_obj.PDV_postotak = Art.pdv_postotak

                ' The first retail price is used as the line's MPC.
                Is_obj.MPC = Art.cijena_mpc_1

                ' The totals start at zero. The row below takes whatever values the line dialog
                ' leaves in its CurrentObject, and Recalculate_ALL runs afterwards.
                Is_obj.TOT_nab_vpc = 0
                Is_obj.TOT_vpc = 0
                Is_obj.TOT_pdv = 0
                Is_obj.TOT_mpc = 0

                Is_obj.ZAT_nab_vpc = 0
                Is_obj.ZAT_vpc = 0
                Is_obj.ZAT_pdv = 0
                Is_obj.ZAT_mpc = 0


                Dim frm_IS As New frm_Skladiste_INVENTURA_Stavka
                frm_IS.SetData(Is_obj)
                frm_IS.ShowDialog()

                ' If the line dialog is not confirmed, no row is created, so the count's table is
                ' left unchanged.
                If frm_IS.DialogResult <> System.Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                Dim RowView As DataRowView = Me.Current_Obj.Result_DView.AddNew
                ' The new row's ID starts from the clock's millisecond and is raised until no row
                ' in the count uses it. It only serves
                ' to find and select this row in the grid after UpdateData. A header link of -1
                ' marks the row as not yet tied to a stored count.
                Dim new_stv_ID As Integer = Now.Millisecond
                While Me.Current_Obj.Result_DView.Table.Select("is_id_pk = " & CStr(new_stv_ID)).Length > 0
                    new_stv_ID += 1
                End While

                RowView.Item("is_id_pk") = new_stv_ID
                RowView.Item("is_iz_id_fk") = -1
                ' Each column of the new row is filled from the dialog's CurrentObject, not from
                ' Is_obj, so edits made in the dialog are what get stored.
                RowView.Item("is_ar_id_fk") = mod_convert_data_DB_To_APP_Get_INTEGER(frm_IS.CurrentObject.ArticleObj.id)

                RowView.Item("ar_sifra") = mod_convert_data_APP_To_DB_Get_TEXT(frm_IS.CurrentObject.ArticleObj.sifra)
                RowView.Item("ar_naziv") = mod_convert_data_APP_To_DB_Get_TEXT(frm_IS.CurrentObject.ArticleObj.naziv)
                RowView.Item("ar_jmj") = mod_convert_data_APP_To_DB_Get_TEXT(frm_IS.CurrentObject.ArticleObj.jmj)
                RowView.Item("ar_grupa_fk") = mod_convert_data_DB_To_APP_Get_INTEGER(frm_IS.CurrentObject.ArticleObj.grupa_id)
                RowView.Item("ga_name") = mod_convert_data_APP_To_DB_Get_TEXT(frm_IS.CurrentObject.ArticleObj.grupa_naziv)

                RowView.Item("is_kol_blagajna") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.Kol_Kolicina_Blagajna)
                RowView.Item("is_kol_zatecena") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.Kol_Kolicina_Skladiste)
                RowView.Item("is_kol_razlika") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.Kol_Kolicina_Razlika)

                RowView.Item("is_pros_nab_vpc") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.Pros_nab_vpc)
                RowView.Item("is_vpc") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.VPC)
                RowView.Item("is_pdv_id_fk") = mod_convert_data_DB_To_APP_Get_INTEGER(frm_IS.CurrentObject.PDV_ID)
                RowView.Item("gpdv_name") = mod_convert_data_APP_To_DB_Get_TEXT(frm_IS.CurrentObject.PDV_name)
                RowView.Item("gpdv_postotak") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.PDV_postotak)
                RowView.Item("is_mpc") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.MPC)

                RowView.Item("is_pov_naknada") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.pov_nak)
                RowView.Item("is_tot_pov_naknada") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.TOT_pov_nak)
                RowView.Item("is_tot_pros_nab_vpc") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.TOT_nab_vpc)
                RowView.Item("is_tot_osnovica") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.TOT_vpc)
                RowView.Item("is_tot_pdv") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.TOT_pdv)
                RowView.Item("is_tot_ukupno") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.TOT_mpc)

                RowView.Item("is_zat_pov_naknada") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.ZAT_pov_nak)
                RowView.Item("is_zat_tot_pros_nab_vpc") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.ZAT_nab_vpc)
                RowView.Item("is_zat_osnovica") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.ZAT_vpc)
                RowView.Item("is_zat_pdv") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.ZAT_pdv)
                RowView.Item("is_zat_ukupno") = mod_convert_data_DB_To_APP_Get_DOUBLE(frm_IS.CurrentObject.ZAT_mpc)

                ' EndEdit commits the pending AddNew row to the table. UpdateData then pushes the
                ' grid's edits to the source before the row is found and selected by its temporary
                ' ID.
                RowView.EndEdit()
                Me.UltraGrid_Main.UpdateData()
                Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow(Me.UltraGrid_Main, "is_id_pk", CStr(new_stv_ID))
                ' Marks the form as having unsaved changes.
                Me.IsFormDirty = True

                ' Recalculation runs after the row is committed, so the displayed totals and the
                ' grid header include the new line.
                Me.Current_Obj.Recalculate_ALL()
                Call Redisplay_Count_Data()

                Call Redisplay_GridHeader()

            Else
                ' The article is already on the count, so its row is selected by article ID.
                ' Refresh and DoEvents let the grid show the selection before the edit routine
                ' runs on that row.
                Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow(Me.UltraGrid_Main, "is_ar_id_fk", CStr(ObjItem.ArticleObj.id))
                Me.Refresh()
                System.Windows.Forms.Application.DoEvents()

                Call Me.StartOption_IZMJENA_STAVKA()

            End If

        Catch ex As Exception
            ' Any failure during the add, including a missing column while filling the new row, is
            ' shown to the user and logged.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550016" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
