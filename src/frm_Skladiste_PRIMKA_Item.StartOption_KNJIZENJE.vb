' Handles the row and toolbar actions of the PRIMKA form: viewing one line read-only, deleting a
' line, posting the document, cancelling it, and saving a draft when the form closes. Each action
' reads either the active row of UltraGrid_Main or the form's Current_Obj, asks for confirmation
' through frm_Pub_MESSAGEBOX, and writes through var_DatabaseObject. They share the form state
' IsFormDirty, NeedToSaveOnExit and NeedMsgBoxOnExit: deletion sets the dirty flag, and posting or
' cancelling clears both exit flags so the exit save does not run afterwards. Each method catches
' its own exceptions, shows the full text and logs it under a numeric code of its own.
Imports Newtonsoft.Json
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Skladiste_PRIMKA_Item
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies every column of the active grid row into a new line object and opens it in a
    ''' read-only dialog, so nothing is written back to the grid or the database. With no active row
    ''' it does nothing.
    ''' </summary>
    Sub StartOption_DETALJI_STAVKE()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim dRow As UltraGridRow = UltraGrid_Main.ActiveRow

            ' The article is filled first because the line object's constructor takes it.
            Dim objART As New cls_osn_ARTIKAL_Item()
            objART.id = mod_convert_data_DB_To_APP_Get_INTEGER(dRow.Cells("ps_ar_id_fk").Value)
            objART.naziv = mod_convert_data_DB_To_APP_Get_TEXT(dRow.Cells("ar_naziv").Value)
            objART.jmj = mod_convert_data_DB_To_APP_Get_TEXT(dRow.Cells("ar_jmj").Value)
            objART.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(dRow.Cells("ar_grupa_fk").Value)
            objART.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(dRow.Cells("ga_name").Value)

            Dim objPSTAVKA As New cls_sklad_PRIMKA_Stavka(objART)
            objPSTAVKA.ID = mod_convert_data_DB_To_APP_Get_INTEGER(dRow.Cells("ps_id_pk").Value)
            objPSTAVKA.Primka_ID = mod_convert_data_DB_To_APP_Get_INTEGER(dRow.Cells("ps_pr_id_fk").Value)

            ' Values are grouped as the line object groups them: purchase (Nab_), calculation
            ' (Kalk_), previous prices (Old_), totals and stock charge (Zaduzenje_); each cell
            ' passes through the DB-to-app converters.
            objPSTAVKA.Nab_Kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_ar_kolicina").Value)
            objPSTAVKA.Nab_Osnovna_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_ar_cijena_vpc_osn").Value)
            objPSTAVKA.Nab_Rabat = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_ar_rabat").Value)
            objPSTAVKA.Nab_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_ar_cijena_vpc").Value)
            objPSTAVKA.Nab_Zavisni_Trosak = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_ar_zavisni_trosak_vpc").Value)
            objPSTAVKA.Nab_PDV_Grupa_ID = mod_convert_data_DB_To_APP_Get_INTEGER(dRow.Cells("ps_ar_pdv_id_fk").Value)
            objPSTAVKA.Nab_PDV_Grupa_Name = mod_convert_data_DB_To_APP_Get_TEXT(dRow.Cells("gpdv_name").Value)
            objPSTAVKA.Nab_PDV_Grupa_Postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("gpdv_postotak").Value)
            objPSTAVKA.Nab_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_ar_cijena_mpc").Value)

            objPSTAVKA.Ukupno_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_tot_osnovica").Value)
            objPSTAVKA.Ukupno_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_tot_pdv").Value)
            objPSTAVKA.Ukupno_UKUPNO = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_tot_ukupno").Value)

            objPSTAVKA.Kalk_Pov_Naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_pov_naknada").Value)
            objPSTAVKA.Kalk_Marza_PO_JMJ = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_calc_marza_JMJ").Value)
            objPSTAVKA.Kalk_Marza_Percent = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_calc_marza_percent").Value)
            objPSTAVKA.Kalk_Marza_Ukupno = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_calc_marza_ukupno").Value)
            objPSTAVKA.Kalk_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_calc_vpc").Value)
            objPSTAVKA.Kalk_PDV_Grupa_ID = mod_convert_data_DB_To_APP_Get_INTEGER(dRow.Cells("ps_calc_pdv_id_fk").Value)
            objPSTAVKA.Kalk_PDV_Grupa_Name = mod_convert_data_DB_To_APP_Get_TEXT(dRow.Cells("gpdv_calc_name").Value)
            objPSTAVKA.Kalk_PDV_Grupa_Postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("gpdv_calc_postotak").Value)
            objPSTAVKA.Kalk_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_calc_mpc").Value)

            objPSTAVKA.Old_Pov_Naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_pov_naknada").Value)
            objPSTAVKA.Old_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_old_vpc").Value)
            objPSTAVKA.Old_PDV_Grupa_ID = mod_convert_data_DB_To_APP_Get_INTEGER(dRow.Cells("ps_old_pdv_id_fk").Value)
            objPSTAVKA.Old_PDV_Grupa_Name = mod_convert_data_DB_To_APP_Get_TEXT(dRow.Cells("gpdv_old_name").Value)
            objPSTAVKA.Old_PDV_Grupa_Postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("gpdv_old_postotak").Value)
            objPSTAVKA.Old_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_old_mpc").Value)

            objPSTAVKA.Zaduzenje_POV_NAK = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_tot_pov_naknada").Value)
            objPSTAVKA.Zaduzenje_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_zaduzenje_vpc").Value)
            objPSTAVKA.Zaduzenje_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_zaduzenje_pdv").Value)
            objPSTAVKA.Zaduzenje_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_zaduzenje_mpc").Value)

            Dim dgf = New frm_Skladiste_PRIMKA_Stavka
            ' The dialog gets this form's PDV group table before SetData is called.
            dgf.GRUPE_PDV_dtable = GRUPE_PDV_dtable
            dgf.SetData(objPSTAVKA, Enum_DialogMode.VIEW_READONLY)
            dgf.ShowDialog()


        Catch ex As Exception
            ' Error path shared by all actions here: the full exception text is shown and written
            ' to the error log, prefixed by a code that differs per method (this one ends in 33).
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("8520110033" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the active line from the grid only; the database changes later, when the document is
    ''' posted or saved on exit.
    ''' </summary>
    Sub StartOption_BRISI_ARTIKAL()
        Try

            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim dRow As UltraGridRow = UltraGrid_Main.ActiveRow

            ' Name, quantity and price are read before Delete because the activity log entry at
            ' the end still needs them after the row is gone.
            Dim ARTIKAL_Naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(dRow.Cells("ar_naziv").Value)
            Dim ARTIKAL_KOLICINA As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_ar_kolicina").Value)
            Dim ARTIKAL_CIJENA As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(dRow.Cells("ps_ar_cijena_vpc").Value)

            Dim FRM_MSG As New frm_Pub_MESSAGEBOX(frm_Primka_DelArtikal_ASK, Enum_MessageBox.MSG_QUESTION)
            FRM_MSG.ShowDialog()
            ' Any answer other than OK leaves the row untouched.
            If FRM_MSG.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' The index is saved before deleting so the same position can be selected again;
            ' deleting the row at index 2 of 5 selects index 2, which now holds the row that
            ' followed it.
            Dim current_row_index = dRow.Index
            ' The False argument deletes without the grid's own confirmation prompt, since the
            ' question was already asked above.
            dRow.Delete(False)
            ' Marking the form dirty is what lets StartOption_EXIT persist the removal.
            IsFormDirty = True
            ' Totals and the grid header are recomputed so they no longer include the deleted
            ' line.
            Me.RecalculateAndRedisplay_Count_Data()
            Me.Redisplay_GridHeader()
            mod_ultra_grid_SelectRow(Me.UltraGrid_Main, current_row_index)
            IsFormDirty = True
            mod_activity_INSERT_ACTIVITY("Brisanje stavke primke", "Broj primke: " & Current_Obj.RedniBrojUSistemu & ", Artikal: " & ARTIKAL_Naziv & ", Količina: " & ARTIKAL_KOLICINA.ToString("####,##0.00") & ", Nab.VPC: " & ARTIKAL_CIJENA.ToString("####,##0.00"))

        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("8520110034" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Posts the document. The checks run in order (posting date, at least one line, no article
    ''' with two MPC values, number not used by another PRIMKA), and any failure shows a message and
    ''' returns before any database write. Then the user confirms either the ZPC price change path
    ''' or posting without it. Only after that is the old ZPC removed, the document stored with
    ''' Proknjizeno set, a new ZPC and price changes applied when needed, and the form closed with
    ''' OK.
    ''' </summary>
    Sub StartOption_KNJIZENJE()
        Try


            '1-prvo provjera datum knjizenja
            If lbl_datumKnjizenja.Text = "" Then
                Dim frm As New frm_Pub_MESSAGEBOX(frm_Primka_NeKnjizi_NEMA_DATUM_KNJIZENJA, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub
            End If

            '2-provjera da li ima stavki
            If Me.UltraGrid_Main.Rows.Count = 0 Then
                Dim frm As New frm_Pub_MESSAGEBOX(frm_Primka_NeKnjizi_NEMA_STAVKI, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub
            End If

            '6-provjera da artikal sa dvije mpc ne postoji
            Dim _Artikal_Sa_Dvije_MPC_Exists As Boolean = Artikal_Sa_Dvije_MPC_Exists()
            If _Artikal_Sa_Dvije_MPC_Exists Then
                Dim frm As New frm_Pub_MESSAGEBOX(frm_Primka_NeKnjizi_STAVKA_SA_DVIJE_MPC, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub
            End If


            '5-provjera da li postoji broj primke ukoliko postoji
            Dim objQuery As New cls_sklad_PRIMKA_Query()
            ' The wide date range makes the search depend only on the Dobavljac and the number,
            ' not on when the documents were made.
            objQuery.DateStart = New DateTime(2000, 1, 1)
            objQuery.DateEnd = New DateTime(2100, 1, 1)
            objQuery.Dobavljac_ID = Current_Obj.Dobavljac.ID
            objQuery.Dobavljac_Name = Current_Obj.Dobavljac.Naziv
            objQuery.Broj = Current_Obj.Broj

            Dim objRESULT As cls_sklad_PRIMKA_List = var_DatabaseObject.DBase_Skladiste_Get_PRIMKE_LIST(objQuery)
            Dim BROJ_PRIMKE As String
            Dim BROJ_PR_ID As Integer
            ' A returned row with the same number but a different pr_id_pk means another document
            ' already has this number; a row whose ID equals Current_Obj.ID is this document
            ' itself, so reposting a saved one passes.
            For Each ROW As DataRow In objRESULT.PrimkeDTable.Rows
                BROJ_PR_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ROW("pr_id_pk"))
                BROJ_PRIMKE = mod_convert_data_DB_To_APP_Get_TEXT(ROW("pr_broj"))
                If BROJ_PRIMKE = Current_Obj.Broj Then
                    If BROJ_PR_ID <> Current_Obj.ID Then
                        Dim frm As New frm_Pub_MESSAGEBOX(frm_Primka_NeKnjizi_POSTOJI_BROJ_PRIMKE, Enum_MessageBox.MSG_ERROR)
                        frm.ShowDialog()
                        Exit Sub
                    End If
                End If
            Next


            'ovdje je pitanje da li ima zpc
            If Current_Obj.ZPC_ID <> -1 Then
                Dim frm As New frm_Pub_MESSAGEBOX(frm_Primka_ZPC_Postoji_ASK, Enum_MessageBox.MSG_QUESTION)
                frm.ShowDialog()
                If frm.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
                ' Repaints the form after the dialog closes, before the slower work that follows.
                Me.Refresh()
                Application.DoEvents()
            End If


            Dim objZPC_PCS As cls_rest_DATATABLE_WITH_PERIOD = Nothing
            Dim objZPC_RESULT As cls_rest_DATATABLE_WITH_PERIOD = Nothing
            ' An empty table means no article's price changes; objZPC_RESULT then stays Nothing,
            ' which later skips both ZPC creation and the price update.
            Dim PRIMKA_ARTIKLI As DataTable = GetArtikli_SaRazlicitimCijenama()


            If PRIMKA_ARTIKLI.Rows.Count <> 0 Then
                '7-privjera da li je dosla primka pokreta zpc operacija
                'ukoliko ima primka sa naknadnom mjenom grupe pdv morat
                'ce se pozvati zpc operacija koja ce u skladisu izvrtiti
                'izmjenu cijena

                'Checking MPC23 Results
                Dim TMP_DT_ERR As DataTable = GetArtikli_With_Wrong_MPC23_DTable(PRIMKA_ARTIKLI)

                ' Any article listed with an MPC23 error stops posting, and the list is shown to
                ' the user instead.
                If TMP_DT_ERR.Rows.Count <> 0 Then
                    Dim frm As New frm_Pub_LIST_RESULT(False, 12, True)
                    frm.SetData(Enum_InfoWithList.ARTIKLI_SA_MPC23_GRESKAMA_PRIMKA, TMP_DT_ERR, frm_Primka_MPC23_ERR_MAIN, frm_Primka_MPC23_ERR_DESCRIPTION)
                    frm.ShowDialog()
                    Exit Sub
                End If

                objZPC_PCS = New cls_rest_DATATABLE_WITH_PERIOD()
                objZPC_PCS.DTable = PRIMKA_ARTIKLI
                ' The stock period runs from 1 January of the configured business year to the
                ' posting time, so for business year Y it spans the start of Y up to
                ' Time_Knjizenja.
                objZPC_PCS.DateStart = New DateTime(var_Config_DBASE.CurrentBussinessYear, 1, 1, 0, 0, 0)
                objZPC_PCS.DateEnd = Current_Obj.Time_Knjizenja

                'ovdje treba uzeti podatke iz baze
                Dim frm2 As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.STANJE_SKLADISTA_ZA_ZPC, var_DatabaseObject, frm_Primka_DBWAIT_GET_STANJE, objZPC_PCS)
                frm2.ShowDialog()
                Me.Refresh()
                Application.DoEvents()
                ' The stock query runs inside the progress form, and its result is read from
                ' v_ResultObj only after that form closes.
                objZPC_RESULT = CType(frm2.v_ResultObj, cls_rest_DATATABLE_WITH_PERIOD)

                Dim i, MAX_I As Integer
                Dim curr_WEIGTH_RESULT_COUNT As Double
                MAX_I = objZPC_RESULT.DTable.Rows.Count

                ' Marks each article by its stock quantity. A zero or positive quantity gets
                ' str_DESC_KREIRANJE_ZPC and a negative one gets
                ' str_DESC_NEDOZVOLJENO_KREIRANJA_ZPC, so a quantity of -3 is marked as not
                ' allowed.
                For i = 0 To MAX_I - 1
                    curr_WEIGTH_RESULT_COUNT = mod_convert_data_DB_To_APP_Get_DOUBLE(objZPC_RESULT.DTable.Rows(i)("pcs_ar_kolicina_skladiste"))
                    If curr_WEIGTH_RESULT_COUNT = 0 Then
                        objZPC_RESULT.DTable.Rows(i).Item("pcs_info") = str_DESC_KREIRANJE_ZPC
                    ElseIf curr_WEIGTH_RESULT_COUNT > 0 Then
                        objZPC_RESULT.DTable.Rows(i).Item("pcs_info") = str_DESC_KREIRANJE_ZPC
                    Else
                        objZPC_RESULT.DTable.Rows(i).Item("pcs_info") = str_DESC_NEDOZVOLJENO_KREIRANJA_ZPC
                    End If
                Next

                Dim frm3 As New frm_Skladiste_ZPC_Artikli_Info
                frm3.SetData(objZPC_RESULT)
                frm3.ShowDialog()
                ' Cancelling the review aborts posting before anything has been deleted or saved.
                If frm3.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
                Me.Refresh()
                Application.DoEvents()
            Else
                'ukoliko nema promjena nemamo sta raditi
                Dim frm3 As New frm_Pub_MESSAGEBOX(frm_Primka_KnjiziPrimku_Bez_ZPC_ASK, Enum_MessageBox.MSG_QUESTION)
                frm3.ShowDialog()
                If frm3.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
                Me.Refresh()
                Application.DoEvents()
            End If


            'OBRISATI ZPC PRIMKE SA KOJOM SE PRIMKA PRETHODNO SPAJALA PA ISTA
            'PREKNJIZITI
            If Current_Obj.ZPC_ID <> -1 Then
                var_DatabaseObject.DBase_Skladiste_Set_PRIMKA_ZPC(Current_Obj.ID, -1)
                var_DatabaseObject.DBase_Skladiste_Delete_ZPC(Current_Obj.ZPC_ID)
                Current_Obj.ZPC_ID = -1
            End If

            Dim objPRIMKA_DB As cls_sklad_PRIMKA_Item = GetActualPrimkaObjectForDataBase()
            objPRIMKA_DB.Proknjizeno = True

            ' An ID of -1 means the document was never stored. The insert returns the stored
            ' object, which replaces Current_Obj so its new ID is used as Dokument_ID and in the
            ' link below.
            If objPRIMKA_DB.ID = -1 Then
                Current_Obj = var_DatabaseObject.DBase_Skladiste_Insert_PRIMKA(Current_Obj)
            Else
                var_DatabaseObject.DBase_Skladiste_Update_PRIMKA(Current_Obj)
            End If


            If objZPC_RESULT IsNot Nothing Then

                ' The ZPC is built from the stock result table with Broj -1 and the posting time,
                ' and its totals are recalculated before any save.
                Dim objZPC_DB As New cls_sklad_ZPC_Item()
                objZPC_DB.Broj = -1
                objZPC_DB.NadnevakVrijeme = Current_Obj.Time_Knjizenja
                objZPC_DB.Dokument_ID = Current_Obj.ID
                objZPC_DB.Opis = frm_Primka_ZPC_PRIMKA_DESCRIPTION
                objZPC_DB.Result_DTable = objZPC_RESULT.DTable
                objZPC_DB.Result_DView = objZPC_DB.Result_DTable.DefaultView
                objZPC_DB.Recalculate_ALL()
                objZPC_DB.Proknjizeno = True
                ' The ZPC is stored and linked to the document only when this configuration flag
                ' is on; otherwise it is built but not saved.
                If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_ZPC Then
                    objZPC_DB = var_DatabaseObject.DBase_Skladiste_Insert_ZPC(objZPC_DB)
                    var_DatabaseObject.DBase_Skladiste_Set_PRIMKA_ZPC(Current_Obj.ID, objZPC_DB.ID)
                End If

                Me.Refresh()
                Application.DoEvents()

            End If


            ' The price change runs from the same result table whenever there was one, independent
            ' of the configuration flag above.
            If objZPC_RESULT IsNot Nothing Then

                Dim frm2 As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.ARTIKLI_IZMJENA_CIJENA, var_DatabaseObject, frm_Primka_DBWAIT_IZMJENA_CIJENA, objZPC_RESULT.DTable)
                frm2.ShowDialog()
                Me.Refresh()
                Application.DoEvents()
            End If

            mod_activity_INSERT_ACTIVITY("Knjiženje primke", "Broj primke: " & Current_Obj.RedniBrojUSistemu & ", Ukupno: " & Current_Obj.Iznos_Count_Total.ToString("####,##0.00"))
            ' Clearing both flags keeps StartOption_EXIT from saving again or prompting, and the
            ' OK result closes the modal form.
            NeedToSaveOnExit = False
            NeedMsgBoxOnExit = False
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("8520110035" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Deletes the document after confirmation. An unsaved one (ID -1) makes no database call and
    ''' writes no activity entry, but the form still closes with OK and without the exit save.
    ''' </summary>
    Sub StartOption_PONISTI_PRIMKU()
        Try
            Dim frm2 As New frm_Pub_MESSAGEBOX(frm_Primka_PonistiPrimku_ASK, Enum_MessageBox.MSG_QUESTION)
            frm2.ShowDialog()
            If frm2.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            If Current_Obj.ID <> -1 Then
                var_DatabaseObject.DBase_Skladiste_Delete_PRIMKA(Current_Obj.ID)
                mod_activity_INSERT_ACTIVITY("Brisanje primke", "Broj primke: " & Current_Obj.RedniBrojUSistemu.ToString & ", Ukupno:  " & Current_Obj.Iznos_Count_Total.ToString("####,##0.00"))
            End If
            NeedToSaveOnExit = False
            NeedMsgBoxOnExit = False
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("8520110036" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the document as a draft with Proknjizeno False, but only when saving on exit is still
    ''' enabled, the form has changes, and the exit choice is not the one that leaves without
    ''' saving.
    ''' </summary>
    Sub StartOption_EXIT()
        Try
            If Not NeedToSaveOnExit Then Exit Sub
            If IsFormDirty = False Then Exit Sub
            If enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA Then Exit Sub

            Dim objPRIMKA_DB As cls_sklad_PRIMKA_Item = GetActualPrimkaObjectForDataBase()
            objPRIMKA_DB.Proknjizeno = False

            ' Insert or update is chosen by ID as in posting; the inserted object returned here is
            ' kept only in the local variable, not in Current_Obj.
            If objPRIMKA_DB.ID = -1 Then
                objPRIMKA_DB = var_DatabaseObject.DBase_Skladiste_Insert_PRIMKA(objPRIMKA_DB)
            Else
                var_DatabaseObject.DBase_Skladiste_Update_PRIMKA(objPRIMKA_DB)
            End If

        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("8520110037" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
