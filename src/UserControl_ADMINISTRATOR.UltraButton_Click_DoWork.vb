' Routes the administrator panel's button clicks to their start routines, and runs the selected
' background job by its numeric code. UltraButton_Click refuses a click while
' var_IsPleaseWaitActive is set or while the button has an AccessibleName. Otherwise it reads the
' clicked button's Name and calls the matching StartOption_ routine. bw_main_DoWork picks a
' DoWork_ routine from Current_BWindex and sets var_IsPleaseWaitActive first, so the click handler
' ignores clicks while a job runs. Both methods catch every exception, log it under their own code
' and turn it into readable text with mod_public_Get_DBase_ErrorMessage; the click handler shows
' that text at once, while the worker leaves it in Current_BW_Error_String.
Imports System.Management
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic


Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' One handler serves every button listed after Handles. Adding a button means listing its
    ''' Click here and also adding a Case with its exact Name below, because dispatch goes by the
    ''' Name string and not by the sender reference.
    ''' </summary>
    Private Sub UltraButton_Click(sender As Object, e As EventArgs) Handles _
        btn_osn_djelatnici.Click, btn_ser_pokretanje_programa.Click, btn_exit.Click,
        btn_preg_stornirani_racuni.Click, btn_preg_dnevna_lista.Click, btn_preg_posebna_lista.Click,
         btn_preg_racuni_za_kred_kartice.Click, btn_preg_racuni_za_tvrtke.Click, btn_preg_racuni_za_nacin_placanja.Click,
         btn_preg_svi_racuni.Click, btn_preg_racuni_za_pojed_tvrtke.Click, btn_osn_nacini_placanja.Click,
         btn_osn_narucitelji.Click, btn_osn_tvrtke.Click, btn_osn_dobavljaci.Click, btn_osn_grupe_pdv.Click,
         btn_osn_grupe_touch_screen.Click, btn_osn_mjesta_otpreme.Click, btn_izvj_izlazni_racuni.Click, btn_izvj_ulazni_racuni.Click,
         btn_ser_poslovna_godina.Click, btn_ser_dnevni_polog.Click, btn_sklad_pocetno_stanje.Click, btn_ser_administrators.Click,
         btn_ser_log.Click, btn_osn_grupe_artikala.Click, btn_manag_CJENIK.Click, btn_manag_TEMP5.Click,
         btn_manag_TEMP4.Click, btn_manag_NALJEPNICE_ISPIS.Click
        Try
            ' While a job runs the flag is True, because bw_main_DoWork sets it, so a click that
            ' arrives then returns silently with no message and no refresh.
            If var_IsPleaseWaitActive Then Exit Sub
            ' CType throws InvalidCastException if a handled control is not an UltraButton; the
            ' Catch below then resets the view and the wait flag.
            Dim SndrBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' Any AccessibleName that is not Nothing, whatever its text, marks the option as
            ' unavailable: the generic message is shown and no StartOption routine runs.
            If SndrBtn.AccessibleName IsNot Nothing Then
                Dim frm_msg_box = New frm_Pub_MESSAGEBOX(str_UC_Admin_MsgBox_OPTION_NOT_ACCESSIBLE, Enum_MessageBox.MSG_ERROR)
                frm_msg_box.ShowDialog()
                ' Refresh and DoEvents repaint the control after the modal dialog closes and
                ' before the handler returns early.
                Me.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If

            ' There is no Case Else. A Name that matches no Case does nothing except the Refresh
            ' after the block, so a button renamed in the designer stops working without any
            ' error.
            Select Case SndrBtn.Name
                Case "btn_exit"
                    StartOption_EXIT()

                Case "btn_osn_grupe_artikala"
                    StartOption_OSN_PODACI_GRUPE_ARTIKALA()

                Case "btn_osn_grupe_touch_screen"
                    StartOption_OSN_PODACI_TOUCH_SCREEN_GRUPE()

                Case "btn_osn_grupe_pdv"
                    StartOption_OSN_PODACI_PDV_GRUPE()

                Case "btn_osn_dobavljaci"
                    StartOption_OSN_PODACI_DOBAVLJACI()

                Case "btn_osn_tvrtke"
                    StartOption_OSN_PODACI_TVRTKE()

                Case "btn_osn_narucitelji"
                    StartOption_OSN_PODACI_NARUCITELJI()

                Case "btn_osn_djelatnici"
                    StartOption_OSN_PODACI_DJELATNICI()

                Case "btn_osn_mjesta_otpreme"
                    StartOption_OSN_PODACI_MJESTA_OTPREME()

                Case "btn_osn_nacini_placanja"
                    StartOption_OSN_PODACI_NACINI_PLACANJA()

                    '========================================================================================
                    '== IZVJESCE - NAPLATNI UREDJAJ

                Case "btn_izvj_ulazni_racuni"
                    StartOption_IZVJESCE_KNJIGA_ULAZNIH_RACUNA()

                Case "btn_izvj_izlazni_racuni"
                    StartOption_IZVJESCE_KNJIGA_IZLAZNIH_RACUNA()

                ' These review buttons map one to one onto StartOption_PREGLEDI routines whose
                ' suffixes match the DoWork_PREGLEDI routines under worker codes 200 to 207.
                Case "btn_preg_svi_racuni"
                    StartOption_PREGLEDI_SVI_RACUNI()
                Case "btn_preg_dnevna_lista"
                    StartOption_PREGLEDI_SVI_RACUNI_ZA_DAN()
                Case "btn_preg_posebna_lista"
                    StartOption_PREGLEDI_POSEBNI_RACUNI()
                Case "btn_preg_racuni_za_tvrtke"
                    StartOption_PREGLEDI_RACUNI_ZA_TVRTKE()
                Case "btn_preg_racuni_za_kred_kartice"
                    StartOption_PREGLEDI_RACUNI_ZA_KRED_KARTICE()
                Case "btn_preg_racuni_za_nacin_placanja"
                    StartOption_PREGLEDI_RACUNI_PO_NACINU_PLACANJA()
                Case "btn_preg_racuni_za_pojed_tvrtke"
                    StartOption_PREGLEDI_RACUNI_PO_POJEDINIM_TVRTKAMA()
                Case "btn_preg_stornirani_racuni"
                    StartOption_PREGLEDI_STORNIRANI_RACUNI()

                ' CJENIK and NALJEPNICE_ISPIS have DoWork routines with the same suffixes under
                ' worker codes 424 and 425.
                Case "btn_manag_CJENIK"
                    StartOption_MANAGEMENT_CJENIK()
                Case "btn_manag_NALJEPNICE_ISPIS"
                    StartOption_MANAGEMENT_NALJEPNICE_ISPIS()
                Case "btn_manag_TEMP4"
                    ' TEMP4 and TEMP5 start nothing: each only shows this fixed error text in a
                    ' modal box, and the handler then goes on to the Refresh after the Select.
                    Dim frm_msg_box = New frm_Pub_MESSAGEBOX("ODABRANA OPCIJA NIJE DOZVOLJENA U OVOJ VERZIJI PROGRAMA!", Enum_MessageBox.MSG_ERROR)
                    frm_msg_box.ShowDialog()
                Case "btn_manag_TEMP5"
                    Dim frm_msg_box = New frm_Pub_MESSAGEBOX("ODABRANA OPCIJA NIJE DOZVOLJENA U OVOJ VERZIJI PROGRAMA!", Enum_MessageBox.MSG_ERROR)
                    frm_msg_box.ShowDialog()

                Case "btn_sklad_pocetno_stanje"
                    StartOption_SKLADISTE_POCETNO_STANJE()


                ' Button names and routine names differ here: btn_ser_pokretanje_programa calls
                ' StartOption_SERVIS_START_TIME_LOG, and btn_ser_administrators calls
                ' StartOption_SERVIS_ADMINISTRATORI.
                Case "btn_ser_pokretanje_programa"
                    StartOption_SERVIS_START_TIME_LOG()
                Case "btn_ser_dnevni_polog"
                    StartOption_SERVIS_DNEVNI_POLOG()
                Case "btn_ser_log"
                    StartOption_SERVIS_LOG()
                Case "btn_ser_poslovna_godina"
                    StartOption_SERVIS_POSLOVNA_GODINA()
                Case "btn_ser_administrators"
                    StartOption_SERVIS_ADMINISTRATORI()

            End Select

            ' The success path does not clear var_IsPleaseWaitActive; in this file only the Catch
            ' below and bw_main_DoWork write it.
            Me.Refresh()
        Catch ex As Exception

            ' SetView_NORMAL, Refresh and DoEvents run before the error box, so the control is
            ' back in its normal view and repainted while the modal dialog is open.
            SetView_NORMAL()
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            ' ex.ToString is passed rather than ex.Message, so the helper receives the full
            ' exception text, including inner exceptions and the stack trace.
            Dim error_str As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm_msg_box = New frm_Pub_MESSAGEBOX(error_str, Enum_MessageBox.MSG_ERROR)
            frm_msg_box.ShowDialog()

            ' The log entry holds the code on its own line followed by the raw exception text,
            ' which is kept apart from the converted message shown to the user.
            mod_log_ErrorFileWrite("90123" & vbCrLf & ex.ToString)
            ' The flag must be cleared here because otherwise the guard at the top would ignore
            ' every later click if a job had set it before this failure.
            var_IsPleaseWaitActive = False
        End Try
    End Sub

    ''' <summary>
    ''' This is bw_main's DoWork handler. With a BackgroundWorker it runs off the UI thread, and in
    ''' this file it shares state with the UI only through var_IsPleaseWaitActive, Current_BWindex
    ''' and Current_BW_Error_String.
    ''' </summary>
    Private Sub bw_main_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try
            ' Setting the flag first makes UltraButton_Click return at once for any click during
            ' the job. This method never clears the flag again, not even in its Catch.
            var_IsPleaseWaitActive = True

            ' The error text is reset before the job so that a message left by an earlier run is
            ' not taken as this run's result; only the Catch below fills it.
            Current_BW_Error_String = ""


            ' Current_BWindex picks the job. Cases match by value, so their listed order does not
            ' matter. The codes fall in bands: 1 to 11 basic data, 100 to 147 reports, 200 to 214
            ' reviews, 300 to 323 warehouse, 401 to 425 management, and 512 to 520 plus 600
            ' service. A code with no Case, for example 136, 209 or 405, falls through, and the
            ' worker ends with no job done and no error text.
            Select Case Me.Current_BWindex
                Case 1
                    DoWork_OSN_PODACI_ARTIKLI_LISTA()
                Case 2
                    DoWork_OSN_PODACI_ARTIKLI_KPD_SIFRARNIK()
                Case 4
                    DoWork_OSN_PODACI_DOBAVLJACI()
                Case 5
                    DoWork_OSN_PODACI_TVRTKE()
                Case 8
                    DoWork_OSN_PODACI_TOUCH_SCREEN_GRUPE()
                Case 7
                    DoWork_OSN_PODACI_PDV_GRUPE()
                Case 6
                    DoWork_OSN_PODACI_NARUCITELJI()
                Case 9
                    DoWork_OSN_PODACI_GRUPE_ARTIKALA()
                Case 3
                    DoWork_OSN_PODACI_DJELATNICI()
                Case 11
                    DoWork_OSN_PODACI_MJESTA_OTPREME()
                Case 10
                    DoWork_OSN_PODACI_NACINI_PLACANJA()

                ' Codes 100 to 112 are daily financial reports, and 113 to 125 are the period
                ' versions in the same order. Each period code is its daily code plus 13: for
                ' example, 100 OSNOVNO pairs with 113, and 108 PO_KASAMA_PLACANJA pairs with 121.
                Case 100
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_OSNOVNO()
                Case 101
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA()
                Case 102
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA_PLACANJA()
                Case 103
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_GRUPAMA_ARTIKALA()
                Case 104
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KATEGORIJAMA_ARTIKALA()
                Case 105
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA()
                Case 106
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA_POREZI()
                Case 107
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA()
                Case 108
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA_PLACANJA()

                Case 113
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_OSNOVNO()
                Case 114
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA()
                Case 115
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA_PLACANJA()
                Case 116
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_GRUPAMA_ARTIKALA()
                Case 117
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_KATEGORIJAMA_ARTIKALA()
                Case 118
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA()
                Case 119
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA_POREZI()
                Case 120
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA()
                Case 121
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA_PLACANJA()

                ' The material reports follow the same pattern with an offset of 5: daily codes
                ' 126 to 130 pair with period codes 131 to 135, for example 128 PO_GRUPAMA with
                ' 133.
                Case 126
                    DoWork_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI()

                Case 127
                    DoWork_IZVJESCE_MATERIJALNO_DNEVNO_POSEBNO_IZVJESCE()
                Case 128
                    DoWork_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPAMA()
                Case 129
                    DoWork_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPI()
                Case 130
                    DoWork_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()

                Case 131
                    DoWork_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI()

                Case 132
                    DoWork_IZVJESCE_MATERIJALNO_PERIOD_POSEBNO_IZVJESCE()
                Case 133
                    DoWork_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPAMA()
                Case 134
                    DoWork_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPI()
                Case 135
                    DoWork_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()

                ' Codes 137 and 138 run the same input and output ledger reports that
                ' btn_izvj_ulazni_racuni and btn_izvj_izlazni_racuni start from the click handler.
                Case 137
                    DoWork_IZVJESCE_KNJIGA_ULAZNIH_RACUNA()
                Case 138
                    DoWork_IZVJESCE_KNJIGA_IZLAZNIH_RACUNA()

                Case 139
                    DoWork_IZVJESCE_TOP_LISTA_ARTIKALA()
                Case 140
                    DoWork_IZVJESCE_PRODAJA_PO_SATIMA()

                Case 145
                    DoWork_IZVJESCE_PRODAJA_ARTIKLA_PO_DANIMA()

                Case 141
                    DoWork_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_OSNOVNO()
                Case 142
                    DoWork_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA()
                Case 143
                    DoWork_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA()
                Case 144
                    DoWork_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA()

                Case 146
                    DoWork_IZVJESCE_MJESECNI_PROMETI()

                Case 147
                    DoWork_IZVJESCE_POPUSTI_FINANCIJSKO()


                ' The NAPOJNICE cases sit apart from the other financial cases but keep the
                ' plus-13 pairing: 109 with 122, 110 with 123, 111 with 124 and 112 with 125.
                Case 109
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE()
                Case 122
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE()
                Case 110
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE_DJELATNIK()
                Case 123
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE_DJELATNIK()

                Case 111
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE()
                Case 124
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE()
                Case 112
                    DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE_DJELATNIK()
                Case 125
                    DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE_DJELATNIK()

                    '== PREGLEDI =======================================================================
                Case 212
                    ' Codes 212 to 214 appear before 200 only in the listing; among the review
                    ' codes, 209 has no Case.
                    DoWork_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI()
                Case 213
                    DoWork_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI()
                Case 214
                    DoWork_PREGLEDI_FISKALIZACIJA_NAKNADNO_DOSTAVLJENI_RACUNI()

                ' Codes 200 to 207 carry the same suffixes as the review buttons'
                ' StartOption_PREGLEDI routines; 208, 210 and 211 are detail lists.
                Case 200
                    DoWork_PREGLEDI_SVI_RACUNI()
                Case 201
                    DoWork_PREGLEDI_SVI_RACUNI_ZA_DAN()
                Case 202
                    DoWork_PREGLEDI_POSEBNI_RACUNI()
                Case 203
                    DoWork_PREGLEDI_RACUNI_ZA_TVRTKE()
                Case 204
                    DoWork_PREGLEDI_RACUNI_ZA_KRED_KARTICE()
                Case 205
                    DoWork_PREGLEDI_RACUNI_PO_NACINU_PLACANJA()
                Case 206
                    DoWork_PREGLEDI_RACUNI_PO_POJEDINIM_TVRTKAMA()
                Case 207
                    DoWork_PREGLEDI_STORNIRANI_RACUNI()

                Case 208
                    DoWork_PREGLEDI_LISTA_RACUNA_DETAIL()
                Case 210
                    DoWork_PREGLEDI_LISTA_RACUNA_DETAIL_VRIJEME()
                Case 211
                    DoWork_PREGLEDI_LISTA_RACUNA_DETAIL_BROJEVI()
                    '== MANAGEMENT ==================================================
                Case 411
                    ' Management codes 411 to 415 appear before 401 only in the listing. Codes 403
                    ' to 407, 418 and 419 have no Case and do nothing.
                    DoWork_MANAGEMENT_FISKALIZACIJA_UNOS_PARAGON_BROJEVA()
                Case 412
                    DoWork_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_RACUNA()
                Case 413
                    DoWork_MANAGEMENT_FISKALIZACIJA_DOSTAVA_POTPISANIH_RACUNA()
                Case 414
                    DoWork_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_NAPOJNICA()
                Case 415
                    DoWork_MANAGEMENT_FISKALIZACIJA_DOSTAVA_ODABRANE_NAPOJNICE()

                Case 401
                    DoWork_MANAGEMENT_RACUN_UREDIVANJE_STORNIRANJE()
                Case 402
                    DoWork_MANAGEMENT_RACUN_UREDIVANJE_IZMJENA_PLACANJA()

                Case 408
                    DoWork_MANAGEMENT_E_RACUN_LISTA_BLUEPOS()
                Case 409
                    DoWork_MANAGEMENT_E_RACUN_LISTA_CEKANJE()
                Case 410
                    DoWork_MANAGEMENT_E_RACUN_LISTA_TRANSAKCIJSKI_RACUNI_ZA_TVRTKE()

                Case 416
                    DoWork_MANAGEMENT_START_TIME_LOG()
                Case 417
                    DoWork_MANAGEMENT_DNEVNI_POLOG()

                Case 420
                    DoWork_MANAGEMENT_PONUDE_WORK()
                Case 421
                    DoWork_MANAGEMENT_PONUDE_LISTA()
                Case 422
                    DoWork_MANAGEMENT_PONUDE_ARTIKLI()

                Case 423
                    DoWork_MANAGEMENT_NAPOJNICE_IZDAVANJE()

                Case 424
                    DoWork_MANAGEMENT_CJENIK()
                Case 425
                    DoWork_MANAGEMENT_NALJEPNICE_ISPIS()


                    '===============================================================================================
                    '== Skladiste Sub ==============================================================================

                Case 300
                    ' The warehouse codes cover 300 to 323 with no gaps, though they are listed
                    ' out of order; for example, 311 comes before 310, and 316 and 317 come near
                    ' the end.
                    DoWork_SKLADISTE_PRIMKE_UPIS()
                Case 301
                    DoWork_SKLADISTE_PRIMKE()

                Case 302
                    DoWork_SKLADISTE_IZDATNICE_UPIS()
                Case 303
                    DoWork_SKLADISTE_IZDATNICE()


                Case 304
                    DoWork_SKLADISTE_INVENTURE()
                Case 305
                    DoWork_SKLADISTE_INVENTURE_UPIS()

                Case 311
                    DoWork_SKLADISTE_KARTICA_ARTIKLA()
                Case 310
                    DoWork_SKLADISTE_MATERIJALNI_DNEVNIK()

                Case 322
                    DoWork_SKLADISTE_ZPC_ZA_ARTIKAL()

                Case 323
                    DoWork_SKLADISTE_RUC()

                Case 306
                    DoWork_SKLADISTE_STANJE_SKLADISTA_OSNOVNO()
                Case 307
                    DoWork_SKLADISTE_STANJE_SKLADISTA_OSNOVNO_POVIJEST()
                Case 308
                    DoWork_SKLADISTE_STANJE_SKLADISTA_DETALJNO()
                Case 309
                    DoWork_SKLADISTE_STANJE_SKLADISTA_DETALJNO_POVIJEST()

                Case 312
                    DoWork_SKLADISTE_ZPC()
                Case 313
                    DoWork_SKLADISTE_ZPC_UPIS()
                Case 314
                    DoWork_SKLADISTE_KNJIGA_POPISA()

                Case 315
                    DoWork_SKLADISTE_POCETNO_STANJE()

                Case 318
                    DoWork_SKLADISTE_NEUSKLADJENI_ARTIKLI()
                Case 319
                    DoWork_SKLADISTE_AUTO_KREIRANJE_ZPC()

                Case 320
                    DoWork_SKLADISTE_ANALIZA_SKLADISTA()
                Case 321
                    DoWork_SKLADISTE_ANALIZA_KNJIGA_POPISA_SKLADISTE()

                Case 316
                    DoWork_SKLADISTE_NARUDZBENICE_UPIS()
                Case 317
                    DoWork_SKLADISTE_NARUDZBENICE()


                ' In the 500 band only 512, 519 and 520 are handled; 513 to 518 fall through and
                ' do nothing.
                Case 512
                    DoWork_SERVIS_PODESAVANJE_ID_KASE()
                Case 519
                    DoWork_SERVIS_LOG()
                Case 520
                    DoWork_SERVIS_ADMINISTRATORI()

                Case 600
                    DoWork_SERVIS_EXTERNAL_IZVJESTAJI_KARTICE_M2PAY()

            End Select
        Catch ex As Exception
            ' The exception is logged under "2303", which marks entries from the worker, and its
            ' message is left in Current_BW_Error_String. The "90123" entries come from the click handler.
            mod_log_ErrorFileWrite("2303" & vbCrLf & ex.ToString)
            ' The same helper as in the click handler converts the text, so a worker failure
            ' produces the same form of message as a failure in the UI, but the worker itself
            ' shows nothing.
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

#Region " Designer"

#End Region

End Class
