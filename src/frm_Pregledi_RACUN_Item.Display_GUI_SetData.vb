Partial Public Class frm_Pregledi_RACUN_Item
    Inherits System.Windows.Forms.Form

#Region "GUI"
    ''' <summary>
    ''' Boje forme prema skinu; u PC modu gumbi se skrivaju i prikazuju se F opcije (F7 ispis, Esc izlaz),
    ''' u touch modu obrnuto.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' Captions that describe each field go to the static-label styling helper, while the
            ' labels that SetData fills go to the main-label helper in the next loop. A new label
            ' must be added to the matching array, or neither helper styles it.
            For Each lbl_tmp As Label In New Label() {lbl_stat1, lbl_stat2, lbl_stat3, lbl_stat4, lbl_stat5, lbl_stat6, lbl_stat8, lbl_stat9, _
                    lbl_stat10, lbl_stat11, lbl_stat15, lbl_stat16, lbl_stat17, lbl_stat18, lbl_stat19, lbl_stat20, lbl_stat21, lbl_stat22, _
                    lbl_stat23, lbl_stat24, lbl_stat25, lbl_stat26, lbl_stat27, lbl_stat28, lbl_stat29, lbl_stat30, lbl_stat31, lbl_stat32, _
                    lbl_stat33, lbl_stat35, lbl_stat36, lbl_stat37, lbl_stat38, lbl_stat39, lbl_stat40, lbl_stat41, lbl_stat42, lbl_stat43, _
                    lbl_stat44, lbl_stat45, lbl_stat46, lbl_stat47}
                ' Each label in the array is styled in array order. An exception on one label
                ' skips every label after it and all the styling steps below.
                SET_GUI_FORMS_LABEL_STATIC(lbl_tmp)
            Next

            For Each lbl_tmp As Label In New Label() {lbl_broj, lbl_vrijeme, lbl_djelatnik, lbl_iznos, lbl_PDV, lbl_placanje, lbl_popust, _
                    lbl_iznos_bez_popusta, lbl_tvrtka, lbl_narucitelj, lbl_napomena, lbl_kasa, lbl_POVRATNA_NAKNADA, lbl_nadnevak, _
                    lbl_nadnevak_isporuke, lbl_nadnevak_dospijeca, lbl_placanje_1, lbl_placanje_2, lbl_placanje_3, lbl_tip_fiskalizacije, _
                    lbl_fisk_uuid, lbl_fisk_vrijeme_slanja, lbl_fisk_vrijeme_obrade, lbl_fisk_jir, lbl_paragon_broj, lbl_fisk_poslovnica, _
                    lbl_fisk_prod_mjesto, lbl_fisk_zast_kod, lbl_fisk_stornirani_racun, lbl_fisk_naknadna_dostava, lbl_fisk_np, _
                    lbl_fisk_racun_poveznica, lbl_fisk2_id, lbl_fisk2_posrednik, lbl_nap_fisk_fiskalizirano, lbl_nap_fisk_placanje_napojnice, _
                    lbl_nap_fisk_iznos_napojnice, lbl_nap_fisk_vrijeme_slanja, lbl_nap_fisk_vrijeme_obrade, lbl_nap_fisk_naknadna_dostava, _
                    lbl_nap_fisk_np, lbl_nap_fisk_uuid}
                ' Every label in this array gets its Text set in SetData. The two arrays split
                ' caption labels from value labels.
                SET_GUI_FORMS_LABEL_MAIN(lbl_tmp)
            Next
            ' The tax-obligation text gets its own description style because SetData can fill it
            ' with two joined lines.
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_text_porezne_obveze)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)

            SET_GUI_FORMS_GROUPBOX(gbox_fiskalizacija)
            SET_GUI_FORMS_GROUPBOX(gbox_napojnica)
            SET_GUI_FORMS_BARCODE(Barcode_RacunNr)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' Touch mode is any program type other than PC. A program type added later to the enum
            ' would therefore also get the touch layout.
            Dim var_TouchMode As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            ' PC MODUS - F opcije; bez strelica tablica zauzima cijeli panel
            Me.Panel_Buttons_UpDown.Visible = var_TouchMode
            ' The dock is changed only in PC mode. In touch mode the grid keeps its existing dock
            ' and leaves room for the up/down button panel.
            If var_TouchMode = False Then Me.UltraGrid_Main.Dock = DockStyle.Fill
            Me.UltraButton_Tisak.Visible = var_TouchMode
            Me.UltraButton_Cancel.Visible = var_TouchMode
            Me.lab_F_options.Visible = Not var_TouchMode
        Catch ex As Exception
            ' A failure here is only logged. The form still opens, with styling applied up to the
            ' step that threw.
            mod_log_ErrorFileWrite("840016" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "DATA"
    ''' <summary>
    ''' Racun dolazi ucitan s DBase_Pregledi_Get_RACUN_BY_ID (zaglavlje, placanja, fiskalni podaci i stavke);
    ''' ispis (F7) radi nad istim objektom (CurrentBill).
    ''' </summary>
    Public Sub SetData(ByVal in_Racun As cls_main_RACUN)
        Try
            ' CurrentBill is assigned before the null check. Passing Nothing therefore clears the
            ' stored receipt but leaves every label showing the previous receipt's text.
            CurrentBill = in_Racun
            If CurrentBill Is Nothing Then Exit Sub
            ' The flag is set immediately after the null check. It stays set even if a later
            ' assignment throws and is caught below.
            CurrentBill.IsCopy = True

            'ZAGLAVLJE
            lbl_broj.Text = CurrentBill.Racun_Full_Nr
            ' Empty dates show as blank, not as 01.01.0001. For example, an unsent receipt has
            ' blank fiscal times rather than a bogus date.
            lbl_vrijeme.Text = Get_DatumText(CurrentBill.Nadnevak_Vrijeme, "dd.MM.yyyy HH:mm:ss")
            lbl_nadnevak.Text = Get_DatumText(CurrentBill.Nadnevak_Dan, "dd.MM.yyyy")
            lbl_nadnevak_isporuke.Text = Get_DatumText(CurrentBill.Nadnevak_Isporuka, "dd.MM.yyyy")
            lbl_nadnevak_dospijeca.Text = Get_DatumText(CurrentBill.Nadnevak_Dospijece, "dd.MM.yyyy")
            lbl_djelatnik.Text = CurrentBill.Djelatnik_Name
            lbl_kasa.Text = CurrentBill.Kasa_Name
            lbl_placanje.Text = CurrentBill.Racun_Placanje_Name
            lbl_tvrtka.Text = CurrentBill.Racun_Tvrtka_Name
            lbl_narucitelj.Text = CurrentBill.Racun_Narucitelj_Name
            lbl_napomena.Text = CurrentBill.Napomena

            'IZNOSI
            lbl_popust.Text = CurrentBill.Popust.ToString("##0.00") & "%"
            ' The custom format uses the current culture's separators. 1234.5 shows as 1,234.50 or
            ' 1.234,50, and 0 shows as 0.00.
            lbl_iznos_bez_popusta.Text = CurrentBill.Total_Bez_Popusta.ToString("####,##0.00")
            lbl_PDV.Text = CurrentBill.Total_PDV.ToString("####,##0.00")
            lbl_POVRATNA_NAKNADA.Text = CurrentBill.Total_Povratna_Naknada.ToString("####,##0.00")
            lbl_iznos.Text = CurrentBill.Total_Ukupno.ToString("####,##0.00")

            'PLACANJA (ID -1 = placanje nije koristeno)
            lbl_placanje_1.Text = Get_PlacanjeText(CurrentBill.Racun_Placanje_1_ID, CurrentBill.Racun_Placanje_1_Name, CurrentBill.Racun_Placanje_1_IZNOS)
            ' Each of the three payment slots is formatted independently. An unused middle slot
            ' leaves a blank label between two filled ones.
            lbl_placanje_2.Text = Get_PlacanjeText(CurrentBill.Racun_Placanje_2_ID, CurrentBill.Racun_Placanje_2_Name, CurrentBill.Racun_Placanje_2_IZNOS)
            lbl_placanje_3.Text = Get_PlacanjeText(CurrentBill.Racun_Placanje_3_ID, CurrentBill.Racun_Placanje_3_Name, CurrentBill.Racun_Placanje_3_IZNOS)

            'FISKALIZACIJA
            Select Case CurrentBill.Fisk_Type
                ' Only the two known fiscalisation types get their own text. Every other value,
                ' including an unset one, shows the no-fiscalisation text.
                Case Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1
                    lbl_tip_fiskalizacije.Text = str_FISKALIZACIJA_1
                Case Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_2
                    lbl_tip_fiskalizacije.Text = str_FISKALIZACIJA_2
                Case Else
                    lbl_tip_fiskalizacije.Text = str_BEZ_FISKALIZACIJE
            End Select
            lbl_fisk_uuid.Text = CurrentBill.Fisk_uuid
            lbl_fisk_vrijeme_slanja.Text = Get_DatumText(CurrentBill.Fisk_fis_vrijeme_slanja, "dd.MM.yyyy HH:mm:ss")
            lbl_fisk_vrijeme_obrade.Text = Get_DatumText(CurrentBill.Fisk_fis_vrijeme_obrade, "dd.MM.yyyy HH:mm:ss")
            lbl_fisk_jir.Text = CurrentBill.Fisk_fis_jir
            lbl_paragon_broj.Text = CurrentBill.Fisk_fis_paragon_broj
            lbl_fisk_poslovnica.Text = CurrentBill.Fisk_ozn_pos_pros
            lbl_fisk_prod_mjesto.Text = CurrentBill.Fisk_ozn_nap_uredaja
            lbl_fisk_zast_kod.Text = CurrentBill.Fisk_zastitni_kod
            lbl_fisk_stornirani_racun.Text = CurrentBill.Fisk_storno_sign
            ' Booleans are shown as the localised yes/no strings rather than True/False.
            lbl_fisk_naknadna_dostava.Text = If(CurrentBill.Fisk_naknadna_dostava, str_DA, str_NE)
            lbl_fisk_np.Text = CurrentBill.Fisk_fis_np
            lbl_fisk_racun_poveznica.Text = CurrentBill.Fisk_racun_source_full_nr
            lbl_fisk2_id.Text = CurrentBill.Fisk2_ID
            lbl_fisk2_posrednik.Text = CurrentBill.Fisk2_POSREDNIK

            'NAPOJNICA
            lbl_nap_fisk_fiskalizirano.Text = If(CurrentBill.Fisk_Nap_Fiskalizirano, str_DA, str_NE)
            lbl_nap_fisk_placanje_napojnice.Text = CurrentBill.Fisk_Nap_Placanje_Name
            ' The tip amount is always formatted, so a receipt without a tip shows 0.00 here.
            lbl_nap_fisk_iznos_napojnice.Text = CurrentBill.Fisk_Nap_Iznos.ToString("####,##0.00")
            lbl_nap_fisk_vrijeme_slanja.Text = Get_DatumText(CurrentBill.Fisk_Nap_vrijeme_slanja, "dd.MM.yyyy HH:mm:ss")
            lbl_nap_fisk_vrijeme_obrade.Text = Get_DatumText(CurrentBill.Fisk_Nap_vrijeme_obrade, "dd.MM.yyyy HH:mm:ss")
            lbl_nap_fisk_naknadna_dostava.Text = If(CurrentBill.Fisk_Nap_NaknadnaDostava, str_DA, str_NE)
            lbl_nap_fisk_np.Text = CurrentBill.Fisk_Nap_np
            lbl_nap_fisk_uuid.Text = CurrentBill.Fisk_Nap_uuid

            'TEXT POREZNE OBVEZE (neoporezivo / prolazne stavke, kao na ispisu)
            lbl_text_porezne_obveze.Text = (CurrentBill.Text_Porezne_Obveze_NEOPOREZIVO & vbNewLine & CurrentBill.Text_Porezne_Obveze_PROLAZNA_STAVKA).Trim

            'BARCODE broja racuna i QR kod provjere racuna
            Barcode_RacunNr.BarcodeData = CurrentBill.Racun_Full_Nr
            ' An empty link clears the picture box. Otherwise a QR code from a receipt shown
            ' earlier on this form would remain.
            Dim var_QR_Link As String = CurrentBill.Get_Racun_QR_Code_Link()
            If var_QR_Link <> "" Then
                ' Zoom scales the generated image to fit the box while keeping its aspect ratio.
                picbox_qr_code.SizeMode = PictureBoxSizeMode.Zoom
                picbox_qr_code.Image = mod_qrcode_Get_IMAGE_FOR_PRINT_POS(var_QR_Link)
            Else
                picbox_qr_code.Image = Nothing
            End If

            'STAVKE
            UltraGrid_Main.DataSource = CurrentBill.StavkeRacunaDView
        Catch ex As Exception
            ' A failure is logged under this handler's own code. The labels set before the failing
            ' step keep the new receipt's values, and the rest keep their old ones.
            mod_log_ErrorFileWrite("840017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Godina 1 je prazan datum (DBNull iz baze), pa je tekst prazan.
    ''' </summary>
    Private Function Get_DatumText(ByVal inDate As Date, ByVal inFormat As String) As String
        ' A Date that was never assigned defaults to 1 January of year 1. The year test therefore
        ' catches any unset date, whatever its time part.
        If inDate.Year = 1 Then Return ""
        Return inDate.ToString(inFormat)
    End Function

    Private Function Get_PlacanjeText(ByVal inID As Integer, ByVal inName As String, ByVal inIznos As Double) As String
        ' Only -1 is treated as unused. An ID of 0 or any other value still produces "name :
        ' amount" text.
        If inID = -1 Then Return ""
        ' With name P and amount 250, the result is "P : 250.00". The separators follow the
        ' current culture, as in SetData.
        Return inName & " : " & inIznos.ToString("####,##0.00")
    End Function
#End Region

End Class
