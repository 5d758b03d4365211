' Partial form code that runs the inventory document's toolbar actions: adding articles in bulk,
' editing or deleting the active grid row, editing the header, switching grid views, saving on
' exit and producing printed, PDF, Excel or e-mail output. Every action works on the shared
' Current_Obj inventory and the UltraGrid_Main rows, and any change sets IsFormDirty so that
' StartOption_EXIT knows to save. Bulk adding is a two-stage background process: one worker dialog
' calculates which articles can be offered, the user picks some, and a second worker inserts them
' and returns a whole new inventory object. Row edits and deletions change the grid first and then
' rebuild totals with Current_Obj.Recalculate_ALL and the two Redisplay calls.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Skladiste_INVENTURA_Item
    Inherits System.Windows.Forms.Form

    'IMPORTANT STUFF

#Region "OPCIJE BUTTONA ADD STAVKA GRUPNO"
    ''' <summary>
    ''' Bulk add runs two background worker dialogs in sequence; the second runs only if the first
    ''' reports no error and the user confirms a non-empty selection.
    ''' </summary>
    Public Sub StartOption_ADD_STAVKA_GRUPNO()
        Try

            'prvo treba izračunati prosječnu nabavnu cijenu zadnje 3 nabave
            'kalkulacija se radi u pozadini i na dugnemu

            If Current_Obj.Nadnevak.Year = 1 Then
                Dim msgframe As New frm_Pub_MESSAGEBOX(frm_Inventura_DodavanjeStavki_Error_NemaNadnevka, Enum_MessageBox.MSG_ERROR)
                msgframe.ShowDialog()
                Exit Sub
            End If


            'ovaj bi trebao biti provjeren za nule, pošto se to kasnije nastavlja na dodavanje i trebao bi napraviti listu svih obnovljenih artikala


            If ARTIKLIlist Is Nothing Then
                ARTIKLIlist = New cls_osn_ARTIKAL_List
                ARTIKLIlist.Query_ar_is_active = 1
                ARTIKLIlist.Query_ar_kat_id_fk = 1
                ARTIKLIlist = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ARTIKLIlist)
            End If

            ' The calculation worker gets the full article list and the inventory as returned by
            ' mod_object_to_object_Get_INVENTURA_From_INVENTURA for Current_Obj.
            Dim ParamObj As New cls_sklad_INVENTURA_LISTA_ARTIKALA_Param
            ParamObj.Var_sklad_INVENTURA_Item = mod_object_to_object_Get_INVENTURA_From_INVENTURA(Me.Current_Obj)
            ParamObj.Var_ARTIKLI_List_Full = ARTIKLIlist

            Dim wait_Frame As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.INVENTURA_KALKULACIJA_ARTIKALA, var_DatabaseObject, str_UC_Admin_WaitMsg_INVENTURA_KAKLUKACIJA_ARTIKALA, ParamObj)
            wait_Frame.ShowDialog()

            ' Success is judged only by the worker's Var_ErrorDescription; v_ResultObj is read
            ' only on this path.
            If wait_Frame.Var_ErrorDescription = "" Then

                ARTIKLIlist_ToShow = CType(wait_Frame.v_ResultObj, cls_osn_ARTIKAL_List)

                'nakon obnove lista artikala u todo pozadinskom dijelu u bazi napravi se lista
                'sortirana prema broju šifre
                'nema više šta provjerava se ni na čemu
                'pokreće se frm_Pub_List u method mulitselect
                'nakon izbora se pokreće BW s listom napravljenih artikala i trenutnom inventurom
                'provjeravaju se duplikati, ubacuju se u lisu ARTIKAL_List
                'vratka recalculate a onda ubacivanje svih stavki u DB ponovo preko reordera
                '---


                Dim PrintLista As New frm_Pub_LIST_SELECT_MULTISELECT(Enum_MultiSelectList.ARTIKLI)
                PrintLista.SetData(ARTIKLIlist_ToShow.Lista_DView)
                PrintLista.ShowDialog()

                ' Closing the selection list with anything other than OK ends the method without
                ' any change to the form.
                If PrintLista.DialogResult = Windows.Forms.DialogResult.OK Then

                    If PrintLista.sel_DTable.Rows.Count = 0 Then
                        Dim frm_poruka As New frm_Pub_MESSAGEBOX_TIMER(frm_admin_TSGrupe_DetArtikli_Msg_NoSelected, Enum_MessageBox.MSG_ERROR)
                        frm_poruka.ShowDialog()
                        Exit Sub
                    End If

                    ' The second worker receives the selected rows as a DataTable together with
                    ' the inventory, and hands back a complete cls_sklad_INVENTURA_Item.
                    Dim ParamObj_save As New cls_sklad_INVENTURA_LISTA_ARTIKALA_Param
                    ParamObj_save.Var_sklad_INVENTURA_Item = mod_object_to_object_Get_INVENTURA_From_INVENTURA(Me.Current_Obj)
                    ParamObj_save.Var_ARTIKLI_DataTable_Za_Unos = PrintLista.sel_DTable

                    Dim wait_Frame_save As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.INVENTURA_UNOS_ARTIKALA_GRUPNO, var_DatabaseObject, str_UC_Admin_WaitMsg_INVENTURA_UNOS_ARTIKALA_GRUPNO, ParamObj_save)
                    wait_Frame_save.ShowDialog()

                    If wait_Frame_save.Var_ErrorDescription = "" Then

                        Dim NewSkladInventuraItem As cls_sklad_INVENTURA_Item = CType(wait_Frame_save.v_ResultObj, cls_sklad_INVENTURA_Item)

                        ' The returned inventory replaces the form's data through SetData, so
                        ' Recalculate_ALL is not called here.
                        Me.SetData(NewSkladInventuraItem)
                        IsFormDirty = True

                    Else
                        Dim frame_error As New frm_Pub_MESSAGEBOX(wait_Frame_save.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                        frame_error.ShowDialog()
                    End If
                End If
            Else
                Dim frame_error As New frm_Pub_MESSAGEBOX(wait_Frame.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                frame_error.ShowDialog()
            End If

        Catch ex As Exception
            Dim msgFrame As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            msgFrame.ShowDialog()
            mod_log_ErrorFileWrite("215673645016" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

#Region "OPCIJE BUTTONA IZMJENA STAVKA"
    ''' <summary>
    ''' Edits the active row through a detail dialog and writes the confirmed quantities and totals
    ''' back into the row's cells; with no active row nothing happens.
    ''' </summary>
    Public Sub StartOption_IZMJENA_STAVKA()
        Try
            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                Dim row As UltraGridRow = UltraGrid_Main.ActiveRow
                ' The detail object is found by the row's article id (is_ar_id_fk), not by the
                ' row's position in the grid.
                Dim OriginalItem As cls_sklad_INVENTURA_Stavka = Get_Inventura_Item_By_Artikal_ID(mod_convert_data_DB_To_APP_Get_INTEGER(row.Cells("is_ar_id_fk").Value))

                'otvaranje forme i prikaz podataka
                Dim frame_Stavka As New frm_Skladiste_INVENTURA_Stavka
                frame_Stavka.SetData(OriginalItem)
                frame_Stavka.ShowDialog()

                If frame_Stavka.DialogResult <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                'slijed DB aktivnosti
                row.Cells("is_kol_blagajna").Value = frame_Stavka.CurrentObject.Kol_Kolicina_Blagajna
                row.Cells("is_kol_zatecena").Value = frame_Stavka.CurrentObject.Kol_Kolicina_Skladiste
                row.Cells("is_kol_razlika").Value = frame_Stavka.CurrentObject.Kol_Kolicina_Razlika

                row.Cells("is_tot_pov_naknada").Value = frame_Stavka.CurrentObject.TOT_pov_nak
                row.Cells("is_tot_pros_nab_vpc").Value = frame_Stavka.CurrentObject.TOT_nab_vpc
                row.Cells("is_tot_osnovica").Value = frame_Stavka.CurrentObject.TOT_vpc
                row.Cells("is_tot_pdv").Value = frame_Stavka.CurrentObject.TOT_pdv
                row.Cells("is_tot_ukupno").Value = frame_Stavka.CurrentObject.TOT_mpc

                row.Cells("is_zat_pov_naknada").Value = frame_Stavka.CurrentObject.ZAT_pov_nak
                row.Cells("is_zat_tot_pros_nab_vpc").Value = frame_Stavka.CurrentObject.ZAT_nab_vpc
                row.Cells("is_zat_osnovica").Value = frame_Stavka.CurrentObject.ZAT_vpc
                row.Cells("is_zat_pdv").Value = frame_Stavka.CurrentObject.ZAT_pdv
                row.Cells("is_zat_ukupno").Value = frame_Stavka.CurrentObject.ZAT_mpc

                ''update podataka              
                UltraGrid_Main.UpdateData()
                ''**********************************************************
                IsFormDirty = True 'zbog ActivCellApped unutar IZBOR FORM LIST

                ''**********************************************************
                ''RECALCULATE
                ''**********************************************************
                Current_Obj.Recalculate_ALL()
                Redisplay_Count_Data()
                Redisplay_GridHeader()
            End If

        Catch ex As Exception
            Dim msgFrame As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            msgFrame.ShowDialog()
            mod_log_ErrorFileWrite("212344550017" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

#Region "OPCIJE BUTTONA BRISI STAVKU"
    ''' <summary>
    ''' Deletes the active row only after the user confirms, then moves the selection and
    ''' recalculates.
    ''' </summary>
    Public Sub StartOption_BRISI_STAVKU()
        Try
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                Dim Cur_Row As UltraGridRow = UltraGrid_Main.ActiveRow


                ''**********************************************************
                ''PROVJERA popunjenosti
                ''**********************************************************                          
                Dim frm_msg As New frm_Pub_MESSAGEBOX(frm_inventura_msgBox_DelStavka_ASK, Enum_MessageBox.MSG_QUESTION)
                frm_msg.ShowDialog()

                If frm_msg.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' The index is saved before deleting; selecting the same index afterwards
                    ' lands on the row that followed, e.g. deleting row 3 of 5 selects what was
                    ' row 4.
                    Dim index As Integer = Cur_Row.Index
                    ' Passing False deletes the row without the grid's own confirmation prompt,
                    ' since the question was already asked above.
                    Cur_Row.Delete(False)
                    mod_ultra_grid_SelectRow(UltraGrid_Main, index)
                    IsFormDirty = True
                    UltraGrid_Main.UpdateData()
                    ''**********************************************************
                    ''RECALCULATE
                    ''**********************************************************                       
                    Current_Obj.Recalculate_ALL()
                    Redisplay_Count_Data()
                    Redisplay_GridHeader()
                End If
            End If

        Catch ex As Exception
            Dim msgFrame As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            msgFrame.ShowDialog()
            mod_log_ErrorFileWrite("212344550018" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

#Region "OPCIJE BUTTONA DEFINICIJA ZAGLAVLJA"
    ''' <summary>
    ''' Header edit: the dialog is filled from Current_Obj and on OK the date and note are written
    ''' back and shown in the labels; errors here are only logged.
    ''' </summary>
    Public Sub StartOption_DEFINICIJA_ZAGLAVLJA()
        Try
            Dim frm_Zaglavlje As New frm_Skladiste_INVENTURA_Zaglavlje
            frm_Zaglavlje.SetData(Current_Obj.Nadnevak, Current_Obj.Napomena)
            frm_Zaglavlje.ShowDialog()

            If frm_Zaglavlje.DialogResult = Windows.Forms.DialogResult.OK Then
                Current_Obj.Nadnevak = frm_Zaglavlje.Cur_Nadnevak
                Current_Obj.Napomena = frm_Zaglavlje.Cur_Napomena
                'label nadnevka
                lbl_nadnevak.Text = Current_Obj.Nadnevak.ToString("dd.MM.yyyy HH:mm")
                lbl_napomena.Text = Current_Obj.Napomena
                IsFormDirty = True
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550020" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

#Region "OPCIJE BUTTONA PRIKAZ"
    ''' <summary>
    ''' Toggles between the two grid layouts; any CurGridView value other than 1 switches to view 1.
    ''' </summary>
    Public Sub StartOption_PRIKAZ()
        Try
            'provjera koji je pogled aktivan i šta treba napraviti
            If CurGridView = 1 Then
                CurGridView = 2
                SetGridView_2()
            Else
                CurGridView = 1
                SetGridView_1()
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("212344552323" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

#Region "OPCIJE BUTTONA EXIT"
    ''' <summary>
    ''' Saving on exit is skipped when NeedToSaveOnExit is off, when nothing is dirty, or when the
    ''' exit mode is EXIT_BEZ_SNIMANJA_PROMJENA.
    ''' </summary>
    Public Sub StartOption_EXIT()
        Try
            ''snimi i prekini
            'provjera da li se forma uopće treba snimati
            If Not NeedToSaveOnExit Then
                Exit Sub
            End If


            If IsFormDirty = False Then
                Exit Sub

            Else
                If Me.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA Then
                    Exit Sub
                Else
                    ' Proknjizeno is cleared before every save, whether the record is inserted or
                    ' updated.
                    Current_Obj.Proknjizeno = False

                    ' An ID of -1 marks an inventory never stored; the insert returns the stored
                    ' object, which replaces Current_Obj.
                    If Current_Obj.ID = -1 Then
                        'zato što je NEW prvi put, treba ga snimiti ali NEMA ID forme
                        Current_Obj = var_DatabaseObject.DBase_Skladiste_Insert_INVENTURA(Current_Obj)
                    Else
                        ''snimanje objekta u bazu
                        var_DatabaseObject.DBase_Skladiste_Update_INVENTURA(Current_Obj)
                    End If



                End If
            End If

        Catch ex As Exception
            ' An error while saving on exit is shown to the user and written to the log.
            Dim msgFrame As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            msgFrame.ShowDialog()
            mod_log_ErrorFileWrite("212344550023" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region "OPCIJE BUTTONA PRINT"

    ''' <summary>
    ''' Opens the output choice dialog and calls the matching method for index 1 to 5; any other
    ''' index does nothing.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try

            Dim PrintOption As New frm_Pub_PRINT_SELECT
            PrintOption.ShowDialog()
            ' The form is repainted and pending messages processed after the choice dialog closes,
            ' before the chosen output starts.
            Me.Refresh()
            Application.DoEvents()

            Select Case PrintOption.v_Selected_Index
                Case 1
                    Call StartOption_PRINT_POS()
                Case 2
                    Call StartOption_PRINT_A4()
                Case 3
                    Call StartOption_CREATE_PDF()
                Case 4
                    Call StartOption_CREATE_EXCEL()
                Case 5
                    Call StartOption_EMAIL_SEND()
            End Select


        Catch ex As Exception
            mod_log_ErrorFileWrite("3005645004000" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS print dialog receives the configured POS printer and
            ' Current_Obj.Count_Razlika_Zaduzenje_UKUPNO in its constructor.
            Dim PrintFrame As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Current_Obj.Count_Razlika_Zaduzenje_UKUPNO)
            PrintFrame.SetPrintObjectAndIndex(Current_Obj, Enum_PrintIndex.PRINT_SKLADISTE_INVENTURA)
            PrintFrame.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("3005645004001" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_PRINT_A4()
        Try
            Dim NewPrintFrame As New frm_Pub_PRINT_A4
            NewPrintFrame.StartPrint(Current_Obj, Enum_PrintIndex.PRINT_SKLADISTE_INVENTURA)
            NewPrintFrame.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("3005645004002" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_CREATE_PDF()
        Try

            Dim NazivDokumenta As String
            ' The name is built from the trimmed business premises and device values, the report
            ' title, the inventory ID and the date, e.g. premises " PP1 ", device "2" and ID 15
            ' give "PP1_2 " then the title, "-15-" and the date as dd.MM.yyyy.
            NazivDokumenta = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_INVENTURA + "-" + CType(Current_Obj.ID, String) + "-" + Current_Obj.Nadnevak.ToString("dd.MM.yyyy")
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_INVENTURA, NazivDokumenta, Current_Obj)

        Catch ex As Exception
            ' The PDF, Excel and e-mail methods show only ex.Message to the user, while the full
            ' exception text goes to the log.
            Dim frmWarning As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmWarning.ShowDialog()
            mod_log_ErrorFileWrite("3005645004003" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_CREATE_EXCEL()
        Try

            Dim NazivDokumenta As String
            ' Same name as the PDF output; the Excel export also receives UltraGrid_Main, unlike
            ' the PDF and e-mail calls.
            NazivDokumenta = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_INVENTURA + "-" + CType(Current_Obj.ID, String) + "-" + Current_Obj.Nadnevak.ToString("dd.MM.yyyy")
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_INVENTURA, NazivDokumenta, Current_Obj, UltraGrid_Main)
        Catch ex As Exception
            Dim frmWarning As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmWarning.ShowDialog()
            mod_log_ErrorFileWrite("3005645004004" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_EMAIL_SEND()
        Try
            Dim NazivDokumenta As String
            ' The e-mail uses the same document name as the PDF and Excel outputs.
            NazivDokumenta = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_INVENTURA + "-" + CType(Current_Obj.ID, String) + "-" + Current_Obj.Nadnevak.ToString("dd.MM.yyyy")
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_INVENTURA, NazivDokumenta, Current_Obj)
        Catch ex As Exception
            Dim frmWarning As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmWarning.ShowDialog()
            mod_log_ErrorFileWrite("3005645004005" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region


End Class
