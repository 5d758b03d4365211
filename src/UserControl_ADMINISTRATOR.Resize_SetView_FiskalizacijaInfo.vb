' Lays out the administrator control: four group boxes each hold a column of ten buttons that
' share the box's height evenly, and the top, middle and please-wait panels are centred whenever
' the control or its panels resize. All four column handlers use the same shared layout fields
' (CurParentHeigth, CalcButtonHeigth, NrOfButtons, StartUpOffset, SpaceBetweenButtons,
' Button_X_Location), so CurParentHeigth and CalcButtonHeigth hold whatever the most recently
' resized box computed. The public methods are called from outside to update status labels: the
' please-wait panel, unsigned-document counters, licence warning, clock and fiscalisation
' settings. Every method catches its own exceptions and writes them to the error log with a
' numeric code instead of rethrowing.
Partial Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Gives each of the ten report buttons the same height and stacks them from StartUpOffset
    ''' down. Worked example, assuming height 500, StartUpOffset 20, NrOfButtons 10 and
    ''' SpaceBetweenButtons 5: (500 - 20 - 50) / 10 = 43, so slot i sits at Y = 20 + i * 48, and the
    ''' last button spans 452 to 495.
    ''' </summary>
    Private Sub GroupBox_Izvjestaji_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_Izvjestaji.Resize
        Try
            CurParentHeigth = GroupBox_Izvjestaji.Height
            ' Ten spacings are subtracted although ten stacked buttons have only nine gaps between
            ' them, so one spacing is left as a margin below the last button. The result fills the
            ' box only when NrOfButtons matches the ten slots placed below.
            CalcButtonHeigth = (CurParentHeigth - StartUpOffset - (NrOfButtons * SpaceBetweenButtons)) / NrOfButtons
            udd_izvj_fin_dnevno.Height = CalcButtonHeigth
            udd_izvj_fin_period.Height = CalcButtonHeigth
            udd_izvj_mat_dnevno.Height = CalcButtonHeigth
            udd_izvj_mat_period.Height = CalcButtonHeigth
            udd_izvj_dnevni_prometi.Height = CalcButtonHeigth
            udd_izvj_specific.Height = CalcButtonHeigth
            udd_izvj_napojnica.Height = CalcButtonHeigth
            udd_izvj_prometa_i_napojnica.Height = CalcButtonHeigth

            btn_izvj_ulazni_racuni.Height = CalcButtonHeigth
            btn_izvj_izlazni_racuni.Height = CalcButtonHeigth

            ' Slot n is placed at StartUpOffset + n * (CalcButtonHeigth + SpaceBetweenButtons);
            ' the multiplier alone decides the visual order, not the order of these statements.
            udd_izvj_fin_dnevno.Location = New Point(Button_X_Location, StartUpOffset)
            udd_izvj_fin_period.Location = New Point(Button_X_Location, StartUpOffset + CalcButtonHeigth + SpaceBetweenButtons)
            udd_izvj_mat_dnevno.Location = New Point(Button_X_Location, StartUpOffset + (2 * CalcButtonHeigth) + (2 * SpaceBetweenButtons))
            udd_izvj_mat_period.Location = New Point(Button_X_Location, StartUpOffset + (3 * CalcButtonHeigth) + (3 * SpaceBetweenButtons))
            udd_izvj_dnevni_prometi.Location = New Point(Button_X_Location, StartUpOffset + (4 * CalcButtonHeigth) + (4 * SpaceBetweenButtons))
            udd_izvj_specific.Location = New Point(Button_X_Location, StartUpOffset + (5 * CalcButtonHeigth) + (5 * SpaceBetweenButtons))
            udd_izvj_napojnica.Location = New Point(Button_X_Location, StartUpOffset + (6 * CalcButtonHeigth) + (6 * SpaceBetweenButtons))
            udd_izvj_prometa_i_napojnica.Location = New Point(Button_X_Location, StartUpOffset + (7 * CalcButtonHeigth) + (7 * SpaceBetweenButtons))

            btn_izvj_ulazni_racuni.Location = New Point(Button_X_Location, StartUpOffset + (8 * CalcButtonHeigth) + (8 * SpaceBetweenButtons))
            btn_izvj_izlazni_racuni.Location = New Point(Button_X_Location, StartUpOffset + (9 * CalcButtonHeigth) + (9 * SpaceBetweenButtons))

        Catch ex As Exception
            ' Any failure stops the layout partway, so some buttons may keep their old size or
            ' position until the next resize.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90110" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same ten-slot layout to the warehouse column.
    ''' </summary>
    Private Sub GroupBox_Skladiste_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_Skladiste.Resize
        Try
            CurParentHeigth = GroupBox_Skladiste.Height
            CalcButtonHeigth = (CurParentHeigth - StartUpOffset - (NrOfButtons * SpaceBetweenButtons)) / NrOfButtons
            udd_sklad_primke.Height = CalcButtonHeigth
            udd_sklad_izdatnice.Height = CalcButtonHeigth
            udd_sklad_inventura.Height = CalcButtonHeigth
            udd_sklad_izvjestaji.Height = CalcButtonHeigth
            udd_sklad_kalkulacija_cijena.Height = CalcButtonHeigth
            udd_sklad_stanje_osnovno.Height = CalcButtonHeigth
            udd_sklad_stanje_detaljno.Height = CalcButtonHeigth
            udd_sklad_alati.Height = CalcButtonHeigth
            btn_sklad_pocetno_stanje.Height = CalcButtonHeigth
            udd_sklad_narudzbenice.Height = CalcButtonHeigth

            udd_sklad_primke.Location = New Point(Button_X_Location, StartUpOffset)
            udd_sklad_izdatnice.Location = New Point(Button_X_Location, StartUpOffset + CalcButtonHeigth + SpaceBetweenButtons)
            udd_sklad_inventura.Location = New Point(Button_X_Location, StartUpOffset + (2 * CalcButtonHeigth) + (2 * SpaceBetweenButtons))
            ' The order buttons take slot 3 even though their height is set last, which pushes the
            ' price calculation, reports and later buttons one slot down.
            udd_sklad_narudzbenice.Location = New Point(Button_X_Location, StartUpOffset + (3 * CalcButtonHeigth) + (3 * SpaceBetweenButtons))
            udd_sklad_kalkulacija_cijena.Location = New Point(Button_X_Location, StartUpOffset + (4 * CalcButtonHeigth) + (4 * SpaceBetweenButtons))
            udd_sklad_izvjestaji.Location = New Point(Button_X_Location, StartUpOffset + (5 * CalcButtonHeigth) + (5 * SpaceBetweenButtons))
            udd_sklad_stanje_osnovno.Location = New Point(Button_X_Location, StartUpOffset + (6 * CalcButtonHeigth) + (6 * SpaceBetweenButtons))
            udd_sklad_stanje_detaljno.Location = New Point(Button_X_Location, StartUpOffset + (7 * CalcButtonHeigth) + (7 * SpaceBetweenButtons))
            udd_sklad_alati.Location = New Point(Button_X_Location, StartUpOffset + (8 * CalcButtonHeigth) + (8 * SpaceBetweenButtons))
            btn_sklad_pocetno_stanje.Location = New Point(Button_X_Location, StartUpOffset + (9 * CalcButtonHeigth) + (9 * SpaceBetweenButtons))

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90111" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same ten-slot layout to the management column.
    ''' </summary>
    Private Sub GroupBox_Management_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_Management.Resize
        Try
            CurParentHeigth = GroupBox_Management.Height
            CalcButtonHeigth = (CurParentHeigth - StartUpOffset - (NrOfButtons * SpaceBetweenButtons)) / NrOfButtons

            udd_manag_ured_racuni.Height = CalcButtonHeigth
            udd_manag_fisk_racuni.Height = CalcButtonHeigth
            udd_manag_e_racuni.Height = CalcButtonHeigth
            udd_manag_fisk_napojnice.Height = CalcButtonHeigth
            udd_manag_napojnice.Height = CalcButtonHeigth
            udd_manag_ponude.Height = CalcButtonHeigth
            btn_manag_CJENIK.Height = CalcButtonHeigth
            btn_manag_NALJEPNICE_ISPIS.Height = CalcButtonHeigth
            btn_manag_TEMP4.Height = CalcButtonHeigth
            btn_manag_TEMP5.Height = CalcButtonHeigth


            udd_manag_ured_racuni.Location = New Point(Button_X_Location, StartUpOffset)
            ' The e-invoice button takes slot 1 and the fiscal invoice button slot 2, the reverse
            ' of the order in which their heights are set.
            udd_manag_e_racuni.Location = New Point(Button_X_Location, StartUpOffset + CalcButtonHeigth + SpaceBetweenButtons)
            udd_manag_fisk_racuni.Location = New Point(Button_X_Location, StartUpOffset + (2 * CalcButtonHeigth) + (2 * SpaceBetweenButtons))
            udd_manag_fisk_napojnice.Location = New Point(Button_X_Location, StartUpOffset + (3 * CalcButtonHeigth) + (3 * SpaceBetweenButtons))
            udd_manag_ponude.Location = New Point(Button_X_Location, StartUpOffset + (4 * CalcButtonHeigth) + (4 * SpaceBetweenButtons))
            udd_manag_napojnice.Location = New Point(Button_X_Location, StartUpOffset + (5 * CalcButtonHeigth) + (5 * SpaceBetweenButtons))
            btn_manag_CJENIK.Location = New Point(Button_X_Location, StartUpOffset + (6 * CalcButtonHeigth) + (6 * SpaceBetweenButtons))
            btn_manag_NALJEPNICE_ISPIS.Location = New Point(Button_X_Location, StartUpOffset + (7 * CalcButtonHeigth) + (7 * SpaceBetweenButtons))
            btn_manag_TEMP4.Location = New Point(Button_X_Location, StartUpOffset + (8 * CalcButtonHeigth) + (8 * SpaceBetweenButtons))
            btn_manag_TEMP5.Location = New Point(Button_X_Location, StartUpOffset + (9 * CalcButtonHeigth) + (9 * SpaceBetweenButtons))

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90112" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same ten-slot layout to the service column; the on-screen order comes from the
    ''' slot multipliers below.
    ''' </summary>
    Private Sub GroupBox_Servis_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_Servis.Resize
        Try
            CurParentHeigth = GroupBox_Servis.Height
            CalcButtonHeigth = (CurParentHeigth - StartUpOffset - (NrOfButtons * SpaceBetweenButtons)) / NrOfButtons

            udd_ser_podesavanje.Height = CalcButtonHeigth
            btn_ser_administrators.Height = CalcButtonHeigth
            udd_ser_baza_podataka.Height = CalcButtonHeigth
            btn_ser_poslovna_godina.Height = CalcButtonHeigth
            udd_ser_info.Height = CalcButtonHeigth
            udd_ser_auto_zadaci.Height = CalcButtonHeigth
            udd_ser_ext_sustavi.Height = CalcButtonHeigth
            btn_ser_log.Height = CalcButtonHeigth
            btn_ser_pokretanje_programa.Height = CalcButtonHeigth
            btn_ser_dnevni_polog.Height = CalcButtonHeigth

            udd_ser_podesavanje.Location = New Point(Button_X_Location, StartUpOffset)
            ' The external systems button takes slot 1, ahead of the database and automatic task
            ' buttons.
            udd_ser_ext_sustavi.Location = New Point(Button_X_Location, StartUpOffset + CalcButtonHeigth + SpaceBetweenButtons)
            udd_ser_baza_podataka.Location = New Point(Button_X_Location, StartUpOffset + (2 * CalcButtonHeigth) + (2 * SpaceBetweenButtons))
            udd_ser_auto_zadaci.Location = New Point(Button_X_Location, StartUpOffset + (3 * CalcButtonHeigth) + (3 * SpaceBetweenButtons))
            udd_ser_info.Location = New Point(Button_X_Location, StartUpOffset + (4 * CalcButtonHeigth) + (4 * SpaceBetweenButtons))
            btn_ser_administrators.Location = New Point(Button_X_Location, StartUpOffset + (5 * CalcButtonHeigth) + (5 * SpaceBetweenButtons))
            btn_ser_poslovna_godina.Location = New Point(Button_X_Location, StartUpOffset + (6 * CalcButtonHeigth) + (6 * SpaceBetweenButtons))
            btn_ser_log.Location = New Point(Button_X_Location, StartUpOffset + (7 * CalcButtonHeigth) + (7 * SpaceBetweenButtons))
            btn_ser_pokretanje_programa.Location = New Point(Button_X_Location, StartUpOffset + (8 * CalcButtonHeigth) + (8 * SpaceBetweenButtons))
            btn_ser_dnevni_polog.Location = New Point(Button_X_Location, StartUpOffset + (9 * CalcButtonHeigth) + (9 * SpaceBetweenButtons))


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90113" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Centres the please-wait panel horizontally along the top edge of the bottom panel. For
    ''' example, a bottom panel 800 wide and a please-wait panel 300 wide give X = 250.
    ''' </summary>
    Private Sub Panel_Bottom_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom.Resize
        Try
            PanelBottom_PleaseWait.Location = New Point((Panel_Bottom.Width - PanelBottom_PleaseWait.Width) / 2, 0)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90114" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Re-centres the top panel and the middle panel horizontally whenever the whole control is
    ''' resized.
    ''' </summary>
    Private Sub UserControl_Admin_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' panel_pt is a shared Point; because Point is a structure, assigning it to Location
            ' copies it, so reusing it for the second panel does not move the first.
            panel_pt.X = (Me.Width - PanelTop.Width) / 2
            ' Keeps the top panel's current vertical position so only its horizontal centring
            ' changes.
            panel_pt.Y = PanelTop.Location.Y
            PanelTop.Location = panel_pt

            'panel back 2 MIDDLE
            panel_pt.X = (Me.Width - panel_back_2.Width) / 2
            panel_pt.Y = 65
            panel_back_2.Location = panel_pt
            ' With the panel fixed at Y 65, subtracting 122 leaves 57 pixels below it. For
            ' example, a control height of 700 gives a panel height of 578 ending at 643.
            panel_back_2.Height = Me.Height - 122

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90116" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only shows the please-wait panel; SetView_NORMAL is its counterpart and must be called to
    ''' hide it again.
    ''' </summary>
    Public Sub SetView_PLEASE_WAIT()
        Try
            PanelBottom_PleaseWait.Visible = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90120" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Public Sub SetView_NORMAL()
        Try
            PanelBottom_PleaseWait.Visible = False
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90121" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills three status labels (invoices, tips, e-invoices) from one info object using the same
    ''' rules for each. A Nothing argument raises an exception that is caught and logged, leaving
    ''' all three labels unchanged, and a failure in one block skips the blocks after it.
    ''' </summary>
    Public Sub SetNefiskaliziraniRacuniInfo(ByVal inObj As cls_fis_NEPOTPISANI_RACUNI_INFO)
        Try
            ' Zero pending items means the "none" text with OK styling; any other count, including
            ' a negative one, falls into the error branch.
            If inObj.Nepotpisani_Racuni_COUNT = 0 Then
                lbl_nefiskal_racuni_info.Text = strMAIN_BrojNefiskRacuna_NE_POSTOJI
                mod_GUI_MAIN.SET_GUI_UC_ULTRA_LABEL_OK(lbl_nefiskal_racuni_info)
            Else
                ' Below 10 in the hours-difference field only the count is shown; at 10 or more
                ' the value is appended as well. Both cases use error styling.
                If inObj.Nepotpisani_Racuni_TOP_Sati_Razlika < 10 Then
                    lbl_nefiskal_racuni_info.Text = strMAIN_BrojNefiskRacuna_POSTOJI & " (" & inObj.Nepotpisani_Racuni_COUNT & ")"
                    mod_GUI_MAIN.SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_racuni_info)
                Else
                    ' For example, a count of 3 and a difference of 12 produce the POSTOJI text
                    ' followed by " (3)  12 sati".
                    lbl_nefiskal_racuni_info.Text = strMAIN_BrojNefiskRacuna_POSTOJI & " (" & inObj.Nepotpisani_Racuni_COUNT & ")  " & inObj.Nepotpisani_Racuni_TOP_Sati_Razlika.ToString & " sati"
                    mod_GUI_MAIN.SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_racuni_info)
                End If
            End If

            ' Tips follow the same zero / under-10 / 10-or-more rules as invoices, using their own
            ' count and hours-difference fields.
            If inObj.Nepotpisane_Napojnice_COUNT = 0 Then
                lbl_nefiskal_napojnice_info.Text = strMAIN_BrojNefiskNapojnica_NE_POSTOJI
                mod_GUI_MAIN.SET_GUI_UC_ULTRA_LABEL_OK(lbl_nefiskal_napojnice_info)
            Else
                If inObj.Nepotpisane_Napojnice_TOP_Sati_Razlika < 10 Then
                    lbl_nefiskal_napojnice_info.Text = strMAIN_BrojNefiskNapojnica_POSTOJI & " (" & inObj.Nepotpisane_Napojnice_COUNT & ")"
                    mod_GUI_MAIN.SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_napojnice_info)
                Else
                    lbl_nefiskal_napojnice_info.Text = strMAIN_BrojNefiskNapojnica_POSTOJI & " (" & inObj.Nepotpisane_Napojnice_COUNT & ")  " & inObj.Nepotpisane_Napojnice_TOP_Sati_Razlika.ToString & " sati"
                    mod_GUI_MAIN.SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_napojnice_info)
                End If
            End If

            ' E-invoices follow the same rules again, using the e-invoice count and
            ' hours-difference fields.
            If inObj.Nepotpisani_ERacuni_COUNT = 0 Then
                lbl_nefiskal_eracuni_info.Text = strMAIN_BrojNefiskERacuna_NE_POSTOJI
                mod_GUI_MAIN.SET_GUI_UC_ULTRA_LABEL_OK(lbl_nefiskal_eracuni_info)
            Else
                If inObj.Nepotpisani_ERacuni_TOP_Sati_Razlika < 10 Then
                    lbl_nefiskal_eracuni_info.Text = strMAIN_BrojNefiskERacuna_POSTOJI & " (" & inObj.Nepotpisani_ERacuni_COUNT & ")"
                    mod_GUI_MAIN.SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_eracuni_info)
                Else
                    lbl_nefiskal_eracuni_info.Text = strMAIN_BrojNefiskERacuna_POSTOJI & " (" & inObj.Nepotpisani_ERacuni_COUNT & ")  " & inObj.Nepotpisani_ERacuni_TOP_Sati_Razlika.ToString & " sati"
                    mod_GUI_MAIN.SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_eracuni_info)
                End If
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("400650700" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the text as well as hiding the label, so a later SHOW always supplies a fresh
    ''' message.
    ''' </summary>
    Public Sub LicenceWarning_HIDE()
        Try
            lbl_licence_expire.Text = ""
            lbl_licence_expire.Visible = False
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90117" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces any earlier warning text and makes the label visible.
    ''' </summary>
    Public Sub LicenceWarning_SHOW(inMsg As String)
        Try
            lbl_licence_expire.Text = inMsg
            lbl_licence_expire.Visible = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90118" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Displays the given time as day.month.year with a 24-hour clock and seconds.
    ''' </summary>
    Public Sub SetTime(ByVal InTime As DateTime)
        Try
            lbl_time.Text = InTime.ToString("dd.MM.yyyy HH:mm:ss")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("90119" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets four settings labels from text and error flag pairs: each flag picks the skin's error
    ''' colour when true and its static colour when false. The VAT flag works differently, choosing
    ''' between the yes and no strings itself.
    ''' </summary>
    Public Sub SetFiskalizacijaInfo(ByVal inFiskText As String, ByVal inFiskError As Boolean, ByVal inCertText As String, ByVal inCertError As Boolean, ByVal inPoslProsText As String, ByVal inPoslProsError As Boolean, ByVal inNapUredajText As String, ByVal inNapUredajError As Boolean, inUsustavuPDV As Boolean)
        Try
            lbl_fiskalizacija_settings.Text = inFiskText
            If inFiskError Then
                lbl_fiskalizacija_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Error
            Else
                lbl_fiskalizacija_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Static
            End If

            lbl_certifikat_settings.Text = inCertText
            If inCertError Then
                lbl_certifikat_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Error
            Else
                lbl_certifikat_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Static
            End If

            lbl_nap_posl_prostor_settings.Text = inPoslProsText
            If inPoslProsError Then
                lbl_nap_posl_prostor_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Error
            Else
                lbl_nap_posl_prostor_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Static
            End If

            lbl_nap_uredaj_settings.Text = inNapUredajText
            If inNapUredajError Then
                lbl_nap_uredaj_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Error
            Else
                lbl_nap_uredaj_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Static
            End If

            ' Being in the VAT system shows the yes string in the skin's main colour; otherwise
            ' the no string is shown in the error colour.
            If inUsustavuPDV Then
                lbl_u_sustavu_pdv.Text = str_DA
                lbl_u_sustavu_pdv.Appearance.ForeColor = mod_STARTUP.ObjSkin_UC.Labels_ForeColor_Main
            Else
                lbl_u_sustavu_pdv.Text = str_NE
                lbl_u_sustavu_pdv.Appearance.ForeColor = mod_STARTUP.ObjSkin_UC.Labels_ForeColor_Error
            End If
        Catch ex As Exception
            ' A failure here can leave the labels partly updated, with those set earlier showing
            ' new values and later ones keeping old ones.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("425454343334" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
