' The form lets a warehouse issue document be viewed read-only or edited, and runs the actions its
' buttons start. SetView_READ_ONLY and SetView_EDIT show or hide the action buttons, but only when
' the program type is TOUCH, and they always set the two F-option captions. One click handler
' sends every action button to its StartOption routine by matching the button's Name. The routines
' change the shared Current_Obj, refresh the grid and header, and set IsFormDirty when the
' document has changed. The kalo write-off routine builds one item row per article from sales in a
' chosen period and the article's kalo percentage. Errors are written to the log file with a
' numeric code, and the StartOption routines also show the error message to the user.
Partial Public Class frm_Skladiste_IZDATNICA_Item
    Inherits System.Windows.Forms.Form

#Region "SETUJ PRIKAZ"
    ''' <summary>
    ''' In TOUCH mode, read-only leaves only the sort, print and cancel buttons visible. In other
    ''' program types, button visibility is left as it was and only the captions change. Errors are
    ''' logged but not shown to the user.
    ''' </summary>
    Public Sub SetView_READ_ONLY()
        Try
            'POJEDINACNE KOMPONENTE

            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH) Then
                UltraButton_Redoslijed.Visible = True
                UltraButton_PonistiIzdatnicu.Visible = False
                UltraButton_KnjizenjeIzdatnice.Visible = False
                UltraButton_UpisStavke.Visible = False
                UltraButton_UpisKaloOtpisa.Visible = False
                UltraButton_IzmjenaStavke.Visible = False
                UltraButton_DetaljiStavke.Visible = False
                UltraButton_BrisanjeStavke.Visible = False
                UltraButton_IzmjenaZaglavlja.Visible = False
                UltraButton_Tisak.Visible = True
                UltraButton_Cancel.Visible = True
            End If

            'LABELE CAPTION
            lbl_F_opt_1.Text = frm_Izdatnica_F_Option_ReadOnly1
            lbl_F_opt_2.Text = frm_Izdatnica_F_Option_ReadOnly2

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("56340822" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' This mirrors SetView_READ_ONLY. In TOUCH mode, every editing button is shown and print is
    ''' hidden, so a document cannot be printed while it is open for editing in that mode.
    ''' </summary>
    Public Sub SetView_EDIT()
        Try
            'POJEDINACNE KOMPONENTE
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH) Then
                UltraButton_Redoslijed.Visible = True
                UltraButton_PonistiIzdatnicu.Visible = True
                UltraButton_KnjizenjeIzdatnice.Visible = True
                UltraButton_UpisStavke.Visible = True
                UltraButton_UpisKaloOtpisa.Visible = True
                UltraButton_IzmjenaStavke.Visible = True
                UltraButton_DetaljiStavke.Visible = True
                UltraButton_BrisanjeStavke.Visible = True
                UltraButton_IzmjenaZaglavlja.Visible = True
                UltraButton_Tisak.Visible = False
                UltraButton_Cancel.Visible = True
            End If

            'LABELE CAPTION
            lbl_F_opt_1.Text = frm_Izdatnica_F_Option_Edit1
            lbl_F_opt_2.Text = frm_Izdatnica_F_Option_Edit2

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("56340823" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "BTN EVENTS ALL"
    ''' <summary>
    ''' Dispatch uses the control's Name string, so renaming a button in the designer silently stops
    ''' its action, because an unmatched name falls through the Select Case and does nothing. A new
    ''' button needs both a Handles entry and a Case here.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_UpisStavke.Click, _
                                                                                                UltraButton_IzmjenaZaglavlja.Click, _
                                                                                                UltraButton_IzmjenaStavke.Click, _
                                                                                                UltraButton_Tisak.Click, _
                                                                                                UltraButton_PonistiIzdatnicu.Click, _
                                                                                                UltraButton_KnjizenjeIzdatnice.Click, _
                                                                                                UltraButton_Redoslijed.Click, _
                                                                                                UltraButton_Cancel.Click, _
                                                                                                UltraButton_BrisanjeStavke.Click, _
                                                                                                UltraButton_DetaljiStavke.Click, _
                                                                                                UltraButton_UpisKaloOtpisa.Click

        Try
            ' Sender is assigned to an UltraButton by implicit conversion. Any other sender type
            ' throws, and the exception is logged by the Catch below.
            Dim btn As Infragistics.Win.Misc.UltraButton = sender

            Select Case btn.Name

                Case "UltraButton_Redoslijed" : Call StartOption_REDOSLIJED()
                Case "UltraButton_PonistiIzdatnicu" : Call StartOption_PONISTI_IZDATNICU()
                Case "UltraButton_KnjizenjeIzdatnice" : Call StartOption_KNJIZENJE()
                Case "UltraButton_UpisKaloOtpisa" : Call StartOption_ADD_KALO_OTPIS()
                Case "UltraButton_UpisStavke" : Call StartOption_ADD_STAVKA()
                Case "UltraButton_IzmjenaStavke" : Call StartOption_IZMJENA_STAVKE()
                Case "UltraButton_DetaljiStavke" : Call StartOption_DETALJI_STAVKE()
                Case "UltraButton_BrisanjeStavke" : Call StartOption_BRISI_STAVKU()
                Case "UltraButton_IzmjenaZaglavlja" : Call StartOption_IZMJENA_ZAGLAVLJA()
                Case "UltraButton_Tisak" : Call StartOption_PRINT()

                ' Cancel sets DialogResult to OK, not Cancel. A modal form closes when
                ' DialogResult is set, so the caller always sees OK when the user leaves this way.
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.OK
            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("56340827" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, _
                                                                                                UltraButton_down.Click, _
                                                                                                UltraButton_up.Click, _
                                                                                                UltraButton_page_down.Click

        Try
            Dim btn As Infragistics.Win.Misc.UltraButton = sender
            ' Only the button's Name is passed to the grid helper, so the four navigation buttons
            ' are told apart by their names alone.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, btn.Name)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("56345333" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "LOGIKA NA FORMI"
    ''' <summary>
    ''' The sort choice is stored in Current_Obj.SortBy_Index before the sort is applied, because
    ''' Apply_GridListSort and Redisplay_GridHeader read the new order from there. If the dialog is
    ''' not confirmed, the current order stays.
    ''' </summary>
    Public Sub StartOption_REDOSLIJED()
        Try

            Dim memForm As New frm_Pub_LIST_SELECT_SORTBY
            memForm.SetData(CreateSortByList())
            memForm.ShowDialog()

            If memForm.DialogResult = Windows.Forms.DialogResult.OK Then
                Me.Current_Obj.SortBy_Index = memForm.sel_SortByRow.Cells("SortIndex").Value
                Call Apply_GridListSort()
                Call Redisplay_GridHeader()
            End If
        Catch ex As Exception
            ' Unlike the button handlers, the action routines show the exception message in a
            ' dialog and then log it.
            Dim test As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            test.ShowDialog()
            Call mod_log_ErrorFileWrite("56540813" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The header dialog receives Current_Obj. On OK, Current_Obj is replaced by the dialog's
    ''' CurIzdatnicaObj, and the header display and dirty flag follow that replacement. On any other
    ''' result nothing here changes.
    ''' </summary>
    Public Sub StartOption_IZMJENA_ZAGLAVLJA()
        Try

            Dim Memform As New frm_Skladiste_IZDATNICA_Zaglavlje
            'ODRADJUJE SE SVE KROZ FRM_sklad_izdatnice_zaglavlje
            Call Memform.SetData(Current_Obj)
            Memform.ShowDialog()
            If Memform.DialogResult = Windows.Forms.DialogResult.OK Then
                Current_Obj = Memform.CurIzdatnicaObj

                'TREBA AZURIRATI GLAVU IZDATNICE JER SE PROMJENILO ZAGLAVLJE
                Call Redisplay_IzdatnicaHeader()
                Me.IsFormDirty = True
            End If

        Catch ex As Exception
            Dim test As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            test.ShowDialog()
            Call mod_log_ErrorFileWrite("56340813" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The routine adds one write-off item for each article with a nonzero kalo percentage. Each
    ''' item's quantity comes from that article's sales in a user-chosen period. Prices come from
    ''' the article, and the average purchase price comes from the stock up to the document's time.
    ''' Every row is committed to the item view as it is built.
    ''' </summary>
    Public Sub StartOption_ADD_KALO_OTPIS()
        Try
            'JEL NEMA NADNEVKA VEC SMO IZABRALI NEKI OD RANIJE
            If (Me.Current_Obj.Time.Year = 1) Then
                Dim NovaForma As New frm_Pub_MESSAGEBOX(frm_Izdatnica_DodavanjeStavki_Error_NemaNadnevka, Enum_MessageBox.MSG_ERROR)
                NovaForma.ShowDialog()
                Return
            End If

            memFrm_Izvj_SelectPeriod.ShowDialog()
            If memFrm_Izvj_SelectPeriod.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The form stays disabled during the database work. It is re-enabled after the If
                ' block and in the Catch, so neither success nor an exception leaves it locked.
                Me.Enabled = False : Me.Refresh() : Application.DoEvents()

                Dim c_From As New DateTime
                Dim c_To As New DateTime

                c_From = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                c_To = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                'PODESI DATUM OD - DO
                c_From = New DateTime(c_From.Year, c_From.Month, c_From.Day, 0, 0, 0)
                ' The period is widened to whole days. For example, a start of 5 March 14:30
                ' becomes 5 March 00:00:00, and an end of 7 March 09:00 becomes 7 March 23:59:59.
                c_To = New DateTime(c_To.Year, c_To.Month, c_To.Day, 23, 59, 59)

                'UCITAJ PRODANE ARTIKLE U ODABRANOM PERIODU

                Dim ProdaniArtikli_Obj As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA(c_From, c_To)

                'UCITAJ SVE AKTIVNE ARTIKLE KOJI IMAJU NESTO GLAZENO ILI PECENO
                Dim Artikli_Obj As New cls_osn_ARTIKAL_List
                ' The query filters are set on an empty list object, and DBase_Get_ARTIKLI_LISTA
                ' returns the filled list, which replaces the reference.
                Artikli_Obj.Query_ar_is_active = 1
                Artikli_Obj.Query_ar_kat_id_fk = 1
                Artikli_Obj = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(Artikli_Obj)

                ' The loop reads both article columns and Prod_Kolicina from
                ' Artikli_DTable_Filtered. That table must therefore carry the list columns as
                ' well as the sold quantity for each article.
                Dim Kalo_Obj As New cls_sklad_IZDATNICA_Kalo_Otpis(Artikli_Obj.Lista_DTable, ProdaniArtikli_Obj)

                For Each Artkl_Row As DataRow In Kalo_Obj.Artikli_DTable_Filtered.Rows
                    Dim IT_ARTIKAL As New cls_osn_ARTIKAL_Item
                    IT_ARTIKAL.id = mod_convert_data_DB_To_APP_Get_INTEGER(Artkl_Row.Item("ar_id_pk"))
                    IT_ARTIKAL.naziv = mod_convert_data_DB_To_APP_Get_TEXT(Artkl_Row.Item("ar_naziv"))
                    IT_ARTIKAL.sifra = mod_convert_data_DB_To_APP_Get_TEXT(Artkl_Row.Item("ar_sifra"))
                    IT_ARTIKAL.jmj = mod_convert_data_DB_To_APP_Get_TEXT(Artkl_Row.Item("ar_jmj"))
                    IT_ARTIKAL.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(Artkl_Row.Item("ar_pdv_fk"))
                    IT_ARTIKAL.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(Artkl_Row.Item("gpdv_name"))
                    IT_ARTIKAL.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(Artkl_Row.Item("gpdv_postotak"))
                    IT_ARTIKAL.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(Artkl_Row.Item("ar_grupa_fk"))
                    IT_ARTIKAL.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(Artkl_Row.Item("ga_name"))
                    IT_ARTIKAL.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(Artkl_Row.Item("ar_cijena_vpc"))
                    IT_ARTIKAL.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(Artkl_Row.Item("ar_cijena_mpc_1"))
                    IT_ARTIKAL.cijena_mpc_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(Artkl_Row.Item("ar_cijena_mpc_2"))
                    IT_ARTIKAL.cijena_mpc_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(Artkl_Row.Item("ar_cijena_mpc_3"))
                    IT_ARTIKAL.min_kol_skladiste = mod_convert_data_DB_To_APP_Get_DOUBLE(Artkl_Row.Item("ar_min_kol"))
                    IT_ARTIKAL.povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(Artkl_Row.Item("ar_povratna_naknada"))
                    IT_ARTIKAL.kalo = mod_convert_data_DB_To_APP_Get_DOUBLE(Artkl_Row.Item("ar_kalo"))


                    ' Articles with a zero kalo percentage get no row.
                    If IT_ARTIKAL.kalo = 0 Then Continue For

                    'NADJI KOLICINU KOJA SE STAVLJA NA KALO
                    Dim ProdKom As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(Artkl_Row.Item("Prod_Kolicina"))


                    ' The average purchase price is taken from stock movements from 1 January of
                    ' the current business year up to the document's own date and time. This
                    ' lookup runs once for each article that is kept.
                    Dim ma_dtStart As New Date(var_Config_DBASE.CurrentBussinessYear, 1, 1, 0, 0, 0)
                    Dim ma_dtEnd As Date = Me.Current_Obj.Time
                    Dim ARTSkladInfo_Obj As cls_sklad_REPORT_Artikal_Info = var_DatabaseObject.DBase_Skladiste_Get_ARTIKAL_INFO(ma_dtStart, ma_dtEnd, IT_ARTIKAL.id)
                    Dim CurSta_Obj As New cls_sklad_IZDATNICA_Stavka(IT_ARTIKAL)

                    ' For example, 250 sold at a kalo of 2 gives 250 * 2 / 100 = 5.000. The
                    ' quantity is rounded to 3 decimals, and the money totals below are rounded to
                    ' 2.
                    CurSta_Obj.Kol_Kolicina = mod_public_ROUND_DOUBLE((ProdKom * IT_ARTIKAL.kalo) / 100, 3)
                    CurSta_Obj.pov_nak = IT_ARTIKAL.povratna_naknada
                    CurSta_Obj.TOT_pov_nak = mod_public_ROUND_DOUBLE(CurSta_Obj.pov_nak * CurSta_Obj.Kol_Kolicina, 2)
                    CurSta_Obj.Pros_nab_vpc = ARTSkladInfo_Obj.res_Prosjecna_Nabavna_VPC
                    CurSta_Obj.VPC = IT_ARTIKAL.cijena_vpc
                    CurSta_Obj.PDV_ID = IT_ARTIKAL.pdv_id
                    CurSta_Obj.PDV_name = IT_ARTIKAL.pdv_naziv
                    CurSta_Obj.PDV_postotak = IT_ARTIKAL.pdv_postotak
                    CurSta_Obj.MPC = IT_ARTIKAL.cijena_mpc_1
                    CurSta_Obj.TOT_nab_vpc = mod_public_ROUND_DOUBLE(CurSta_Obj.Pros_nab_vpc * CurSta_Obj.Kol_Kolicina, 2)
                    CurSta_Obj.TOT_vpc = mod_public_ROUND_DOUBLE(CurSta_Obj.VPC * CurSta_Obj.Kol_Kolicina, 2)
                    CurSta_Obj.TOT_mpc = mod_public_ROUND_DOUBLE(CurSta_Obj.MPC * CurSta_Obj.Kol_Kolicina, 2)
                    ' Tax is the remainder after the retail total loses the net and deposit
                    ' totals. For example, quantity 5, MPC 12.50, VPC 10.00 and a deposit of 0.50
                    ' give 62.50 - 2.50 - 50.00 = 10.00.
                    CurSta_Obj.TOT_pdv = mod_public_ROUND_DOUBLE(CurSta_Obj.TOT_mpc - CurSta_Obj.TOT_pov_nak - CurSta_Obj.TOT_vpc, 2)
                    'PUNJENJE NOVOG ZAPISA
                    Dim myNewROW As DataRowView = Me.Current_Obj.Result_DView.AddNew
                    ' Each row gets a fresh local id from GetNextFree_ID. The same id is used
                    ' again to select the new row in the grid, so it must be fetched anew for
                    ' every row.
                    Dim NewLocalIdentityID As Integer = GetNextFree_ID()
                    myNewROW("is_id_pk") = NewLocalIdentityID
                    myNewROW("is_iz_id_fk") = -1
                    myNewROW("is_ar_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(CurSta_Obj.ArtikalObj.id)
                    myNewROW("ar_sifra") = mod_convert_data_APP_To_DB_Get_TEXT(CurSta_Obj.ArtikalObj.sifra)
                    myNewROW("ar_naziv") = mod_convert_data_APP_To_DB_Get_TEXT(CurSta_Obj.ArtikalObj.naziv)
                    myNewROW("ar_jmj") = mod_convert_data_APP_To_DB_Get_TEXT(CurSta_Obj.ArtikalObj.jmj)
                    myNewROW("ar_grupa_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(CurSta_Obj.ArtikalObj.grupa_id)
                    myNewROW("ga_name") = mod_convert_data_APP_To_DB_Get_TEXT(CurSta_Obj.ArtikalObj.grupa_naziv)
                    myNewROW("is_kolicina") = CurSta_Obj.Kol_Kolicina
                    myNewROW("is_pros_nab_vpc") = CurSta_Obj.Pros_nab_vpc
                    myNewROW("is_vpc") = CurSta_Obj.VPC
                    myNewROW("is_pdv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(CurSta_Obj.PDV_ID)
                    myNewROW("gpdv_name") = mod_convert_data_APP_To_DB_Get_TEXT(CurSta_Obj.PDV_name)
                    myNewROW("gpdv_postotak") = CurSta_Obj.PDV_postotak
                    myNewROW("is_mpc") = CurSta_Obj.MPC
                    myNewROW("is_tot_pros_nab_vpc") = CurSta_Obj.TOT_nab_vpc
                    myNewROW("is_pov_naknada") = CurSta_Obj.pov_nak
                    myNewROW("is_tot_pov_naknada") = CurSta_Obj.TOT_pov_nak
                    myNewROW("is_tot_osnovica") = CurSta_Obj.TOT_vpc
                    myNewROW("is_tot_pdv") = CurSta_Obj.TOT_pdv
                    myNewROW("is_tot_ukupno") = CurSta_Obj.TOT_mpc
                    myNewROW.EndEdit()

                    'PREPISI IZMJENE NA DATASOURCE
                    Call Me.Current_Obj.Recalculate_ALL()
                    Call Redisplay_Count_Data()
                    Call Redisplay_GridHeader()
                    Call mod_ultra_grid_SelectRow(UltraGrid_Main, "is_id_pk", NewLocalIdentityID)
                    If Not (UltraGrid_Main.ActiveRow Is Nothing) Then
                        UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)
                    End If
                    ' The dirty flag is set only when at least one row was added. If every article
                    ' was skipped, the flag is left as it was.
                    Me.IsFormDirty = True


                Next


            End If

            ' This line also runs when the period dialog is not confirmed. In that case the form
            ' was never disabled, so the call does nothing.
            Me.Enabled = True : Me.Refresh() : Application.DoEvents()
        Catch ex As Exception
            ' Rows already committed before an exception remain in the item view, because the
            ' Catch does not remove them.
            Me.Enabled = True : Me.Refresh() : Application.DoEvents()
            Dim NovaForma As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            NovaForma.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340894" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


End Class
