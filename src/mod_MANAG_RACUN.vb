Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Zajednicki dijelovi lista za uredivanje racuna, naknadnu fiskalizaciju racuna i napojnica te liste
''' E-racuna (frm_Manag_RACUN_*, frm_Manag_NAPOJNICA_*, frm_Fisk2_RACUN_List): racun aktivnog retka,
''' pretraga po broju racuna, detalji racuna, izgled forme i dostava poreznoj upravi kroz
''' frm_Pub_WAIT_FISKALIZACIJA_RACUNI.
''' </summary>
Public Module mod_MANAG_RACUN

    ''' <summary>
    ''' Ucitava cijeli racun aktivnog retka (rz_id_pk) iz baze. Bez aktivnog retka prikazuje poruku i
    ''' vraca Nothing.
    ''' </summary>
    Public Function mod_manag_racun_Get_RACUN_AKTIVNI(ByVal inGrid As UltraGrid) As cls_main_RACUN
        If inGrid.ActiveRow Is Nothing Then
            Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER("Akcija nije dozvoljena! Nije odabran ni jedan račun.", Enum_MessageBox.MSG_ERROR)
            frm_MSG.ShowDialog()
            Return Nothing
        End If
        Return var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(mod_convert_data_DB_To_APP_Get_INTEGER(inGrid.ActiveRow.Cells("rz_id_pk").Value))
    End Function

    ''' <summary>
    ''' Pregled racuna aktivnog retka (frm_Pregledi_RACUN_Item).
    ''' </summary>
    Public Sub mod_manag_racun_DETALJI(ByVal inGrid As UltraGrid)
        Try
            Dim RacunObj As cls_main_RACUN = mod_manag_racun_Get_RACUN_AKTIVNI(inGrid)
            If RacunObj Is Nothing Then Exit Sub
            Dim frm_Item As New frm_Pregledi_RACUN_Item
            frm_Item.SetData(RacunObj)
            frm_Item.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("47010001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Trazi racun po kratkom (rz_broj) ili punom broju (rz_broj_full) i aktivira prvi pogodak.
    ''' </summary>
    Public Function mod_manag_racun_PRETRAGA(ByVal inGrid As UltraGrid) As Boolean
        Try
            Dim frm_Broj As New frm_Input_RACUN_BROJ
            frm_Broj.ShowDialog()
            If frm_Broj.DialogResult <> DialogResult.OK Then Return False

            Dim tmp_Broj As String = frm_Broj.SelBillNumberText
            If tmp_Broj = "" Then
                Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(str_frmSearchBill_Msg_EMPTY_BILL_NUMBER, Enum_MessageBox.MSG_ERROR)
                frm_MSG.ShowDialog()
                Return False
            End If
            If mod_ultra_grid_SelectRow(inGrid, "rz_broj", tmp_Broj) OrElse mod_ultra_grid_SelectRow(inGrid, "rz_broj_full", tmp_Broj) Then Return True

            Dim frm_MSG_NO As New frm_Pub_MESSAGEBOX_TIMER(str_frmSearchBill_Msg_NO_BILL_PRESENT, Enum_MessageBox.MSG_ERROR)
            frm_MSG_NO.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("47010002" & vbNewLine & ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Izgled forme liste: boje skina, PC izdanje radi s F tipkama (mreza preko cijelog panela), ostala
    ''' s gumbima i strelicama.
    ''' </summary>
    Public Sub mod_manag_racun_SET_GUI(ByVal inForm As Form, ByVal inGrid As UltraGrid, ByVal lbl_Headline As Label, ByVal lbl_Description As Label,
                                       ByVal lbl_Static As Label, ByVal lbl_Total As Label, ByVal lab_F_options() As Label,
                                       ByVal Panel_UpDown As Panel, ByVal Panel_Bottom As Panel)
        inForm.BackColor = ObjSkin_FORMS.Form_BackColor
        SET_GUI_FORMS_LABEL_HEADLINE(lbl_Headline)
        SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_Description)
        SET_GUI_FORMS_LABEL_STATIC(lbl_Static)
        SET_GUI_FORMS_LABEL_MAIN(lbl_Total)
        For Each lbl As Label In lab_F_options
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl)
        Next
        SET_GUI_FORMS_ULTRA_GRID(inGrid)
        For Each ctl As Control In Panel_UpDown.Controls
            If TypeOf ctl Is UltraButton Then SET_GUI_FORMS_ULTRA_BUTTON(CType(ctl, UltraButton))
        Next
        For Each ctl As Control In Panel_Bottom.Controls
            If TypeOf ctl Is UltraButton Then SET_GUI_FORMS_ULTRA_BUTTON(CType(ctl, UltraButton))
        Next

        Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
        If isPC Then inGrid.Dock = DockStyle.Fill
        Panel_UpDown.Visible = Not isPC
        Panel_Bottom.Visible = Not isPC
        For Each lbl As Label In lab_F_options
            lbl.Visible = isPC
        Next

        If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
            inForm.FormBorderStyle = FormBorderStyle.FixedSingle
        Else
            inForm.FormBorderStyle = FormBorderStyle.None
        End If
    End Sub

    ''' <summary>
    ''' Gumbi panela jednake velicine jedan do drugog (ili jedan ispod drugog), s razmakom
    ''' var_RazmakIzmedjuBotuna; zadnji gumb dobiva ostatak do ruba panela.
    ''' </summary>
    Public Sub mod_manag_racun_RESIZE_BUTTONS(ByVal inPanel As Panel, ByVal inButtons() As UltraButton, ByVal inVertical As Boolean)
        Try
            Dim n As Integer = inButtons.Length
            If n = 0 Then Exit Sub
            Dim Velicina As Integer = If(inVertical, inPanel.Height, inPanel.Width)
            Dim s As Integer = CInt((Velicina - ((n - 1) * var_RazmakIzmedjuBotuna)) / n)
            For i As Integer = 0 To n - 1
                If inVertical Then
                    inButtons(i).Location = New Point(inButtons(i).Location.X, i * (s + var_RazmakIzmedjuBotuna))
                    inButtons(i).Height = If(i = n - 1, Velicina - inButtons(i).Location.Y, s)
                Else
                    inButtons(i).Location = New Point(i * (s + var_RazmakIzmedjuBotuna), inButtons(i).Location.Y)
                    inButtons(i).Width = If(i = n - 1, Velicina - inButtons(i).Location.X, s)
                End If
            Next
        Catch ex As Exception
            mod_log_ErrorFileWrite("47010003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Dostava poreznoj upravi je moguca kad je fiskalizacija ukljucena i licenca nije demo; inace poruka.
    ''' </summary>
    Public Function mod_manag_racun_FISKALIZACIJA_DOZVOLJENA() As Boolean
        If varConfig_FISKALIZACIJA.v_UseFiskalizacija = False Or varConfig_LICENCE_WORK.var_ADD_DEMO = True Then
            Dim frm_MSG As New frm_Pub_MESSAGEBOX(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
            frm_MSG.ShowDialog()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Salje poreznoj upravi: RACUN_SINGLE / NAPOJNICA_SINGLE (cls_main_RACUN), RACUN_LISTA
    ''' (cls_preg_Racuni_FISK_NEPOTPISANI_List) ili NAPOJNICA_LISTA (cls_preg_Napojnice_FISK_NEPOTPISANI_List).
    ''' Rezultat (JIR, greske) zapisuje frm_Pub_WAIT_FISKALIZACIJA_RACUNI u bazu i u poslani objekt; ovdje
    ''' se prikazuje poruka o gresci, a poruku o uspjehu prikazuje pozivatelj.
    ''' True kad nije bilo greske.
    ''' </summary>
    Public Function mod_manag_racun_FISKALIZACIJA_DOSTAVA(ByVal inObj As Object, ByVal inType As Enum_WebService_Info) As Boolean
        Dim FormWaitFiskal As New frm_Pub_WAIT_FISKALIZACIJA_RACUNI(varConfig_FISKALIZACIJA.v_HostName, Nothing, inType, inObj, varConfig_LICENCE_WORK.var_ADD_DEMO, var_DatabaseObject)
        FormWaitFiskal.ShowDialog()

        If FormWaitFiskal.Var_ErrorDescription <> "" Then
            Dim ErrFrm As New frm_Pub_MESSAGEBOX_ERROR_FISKALIZACIJA(FormWaitFiskal.Var_ErrorDescription)
            ErrFrm.ShowDialog()
            Return False
        End If
        Return True
    End Function

#Region "STORNO I ZAMJENSKI RACUN"

    ''' <summary>
    ''' Zasto se racun ne smije stornirati: storno racun ("S") se ne stornira, a racun se stornira jednom
    ''' (izvorni racun je storniran kad mu poveznica rz_fis_racun_source_id vodi na storno racun).
    ''' "" kad je storniranje dozvoljeno.
    ''' </summary>
    Public Function mod_manag_racun_Get_STORNO_PREPREKA(ByVal inRacun As cls_main_RACUN) As String
        If inRacun.Fisk_storno_sign = "S" Then
            Return "Akcija nije dozvoljena! Račun " & inRacun.Racun_Full_Nr & " je storno račun."
        End If
        If inRacun.Fisk_racun_source_id > 0 Then
            Dim VezaObj As cls_main_RACUN = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(inRacun.Fisk_racun_source_id)
            If VezaObj IsNot Nothing AndAlso VezaObj.Fisk_storno_sign = "S" Then
                Return "Akcija nije dozvoljena! Račun " & inRacun.Racun_Full_Nr & " je već storniran (storno račun " & VezaObj.Racun_Full_Nr & ")."
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Podaci novog racuna (storno ili zamjenski): djelatnik (in_Djelatnik, bez njega djelatnik izvornog
    ''' racuna), trenutno vrijeme i radni dan, kasa, oznake poslovnog prostora i naplatnog uredaja, oznaka i
    ''' tip fiskalizacije prema placanju, poveznica na izvorni racun, rekapitulacija poreza kao kod racuna
    ''' ucitanog iz baze.
    ''' </summary>
    Public Sub mod_manag_racun_Set_PODACI_NOVOG_RACUNA(ByVal inNovi As cls_main_RACUN, ByVal inIzvorni As cls_main_RACUN, ByVal in_Djelatnik As cls_osn_DJELATNIK_Item)
        If in_Djelatnik IsNot Nothing Then
            inNovi.Djelatnik_ID = in_Djelatnik.ID
            inNovi.Djelatnik_Name = in_Djelatnik.Naziv
            inNovi.Djelatnik_OIB = in_Djelatnik.OIB
            inNovi.Djelatnik_Oznaka = in_Djelatnik.Oznaka
        Else
            inNovi.Djelatnik_ID = inIzvorni.Djelatnik_ID
            inNovi.Djelatnik_Name = inIzvorni.Djelatnik_Name
            inNovi.Djelatnik_OIB = inIzvorni.Djelatnik_OIB
            inNovi.Djelatnik_Oznaka = inIzvorni.Djelatnik_Oznaka
            inNovi.Djelatnik_Status = inIzvorni.Djelatnik_Status
        End If

        Dim tmpNow As Date = Now
        inNovi.Nadnevak_Vrijeme = New Date(tmpNow.Year, tmpNow.Month, tmpNow.Day, tmpNow.Hour, tmpNow.Minute, tmpNow.Second)
        inNovi.Nadnevak_Dan = mod_public_Get_NadnevakRada_From_DateTime(inNovi.Nadnevak_Vrijeme)
        inNovi.Nadnevak_Isporuka = inIzvorni.Nadnevak_Isporuka
        inNovi.Kasa_ID = varConfig_KASA_INFO.Kasa_ID
        inNovi.Kasa_Name = varConfig_KASA_INFO.Kasa_Name
        inNovi.Fisk_ozn_pos_pros = varConfig_FISKALIZACIJA.v_PoslProstor
        inNovi.Fisk_ozn_nap_uredaja = varConfig_FISKALIZACIJA.v_NapUredaj
        inNovi.U_Sustavu_PDVa = varConfig_FISKALIZACIJA.v_U_Sustavu_PDV
        inNovi.Fisk_fis_np = modDjelatnik_Get_SYS_PLACANJE_NAME_SHORT_BY_ID(inNovi.Racun_Placanje_MainCategory_ID)
        inNovi.Fisk_Type = mod_fiskalizacija_IS_RACUN_FOR_FISKALIZACIJA(inNovi)
        inNovi.Fisk_racun_source_id = inIzvorni.Racun_ID
        inNovi.Fisk_racun_source_full_nr = inIzvorni.Racun_Full_Nr

        inNovi.Recalculate_REKAPITULACIJA_POREZA()
        inNovi.Recalculate_TOTALS_POREZI_BY_POREZI_DTABLE()
        inNovi.Recalculate_STAVKE_FOR_FISKALIZACIJA_2()
        inNovi.Recalculate_STAVKE_FOR_FISKALIZACIJA_2_CHECK()
    End Sub

    ''' <summary>
    ''' Storno racun izvornog racuna (jos nesnimljen): iznosi i kolicine s promijenjenim predznakom
    ''' (Get_Racun_Storno), oznaka "S", poveznica na izvorni racun.
    ''' </summary>
    Public Function mod_manag_racun_Get_RACUN_STORNO(ByVal inIzvorni As cls_main_RACUN, ByVal in_Djelatnik As cls_osn_DJELATNIK_Item) As cls_main_RACUN
        Dim StornoObj As cls_main_RACUN = inIzvorni.Get_Racun_Storno()
        mod_manag_racun_Set_PODACI_NOVOG_RACUNA(StornoObj, inIzvorni, in_Djelatnik)
        StornoObj.Fisk_storno_sign = "S"
        Return StornoObj
    End Function

    ''' <summary>
    ''' Zamjenski racun kod izmjene nacina placanja (inNovi je Get_Racun_Copy izvornog racuna s vec upisanim
    ''' novim Racun_Placanje_* i kupcem): bez broja i podataka fiskalizacije izvornog racuna, cijeli iznos
    ''' na prvom placanju, poveznica na izvorni racun.
    ''' </summary>
    Public Sub mod_manag_racun_Set_RACUN_ZAMJENSKI(ByVal inNovi As cls_main_RACUN, ByVal inIzvorni As cls_main_RACUN, ByVal in_Djelatnik As cls_osn_DJELATNIK_Item)
        inNovi.Racun_ID = -1
        inNovi.Racun_Broj = -1
        inNovi.Racun_Full_Nr = ""
        inNovi.Fisk_uuid = ""
        inNovi.Fisk_fis_vrijeme_slanja = Nothing
        inNovi.Fisk_fis_vrijeme_obrade = Nothing
        inNovi.Fisk_fis_jir = ""
        inNovi.Fisk_zastitni_kod = ""
        inNovi.Fisk_fis_paragon_broj = ""
        inNovi.Fisk_naknadna_dostava = False
        inNovi.Fisk_storno_sign = ""
        inNovi.Fisk_Nap_uuid = ""
        inNovi.Fisk_Nap_vrijeme_slanja = Nothing
        inNovi.Fisk_Nap_vrijeme_obrade = Nothing
        inNovi.Racun_Placanje_1_ID = inNovi.Racun_Placanje_ID
        inNovi.Racun_Placanje_1_Name = inNovi.Racun_Placanje_Name
        inNovi.Racun_Placanje_1_IZNOS = mod_public_ROUND_DOUBLE(inNovi.Total_Ukupno, 2)
        inNovi.Racun_Placanje_2_ID = -1 : inNovi.Racun_Placanje_2_Name = "" : inNovi.Racun_Placanje_2_IZNOS = 0
        inNovi.Racun_Placanje_3_ID = -1 : inNovi.Racun_Placanje_3_Name = "" : inNovi.Racun_Placanje_3_IZNOS = 0
        mod_manag_racun_Set_PODACI_NOVOG_RACUNA(inNovi, inIzvorni, in_Djelatnik)
    End Sub

#End Region

End Module
