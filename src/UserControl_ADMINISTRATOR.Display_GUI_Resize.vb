' Applies the shared skin styling to the administrator control's panels, labels, group boxes,
' buttons, dropdowns and toolbar manager, and lays out the stacked controls of two group boxes
' whenever those boxes change size. Display_GUI is a single pass that hands each control to a
' styling helper chosen by its role, and nothing in this file wires it to an event. The two resize
' handlers use the class fields CurParentHeigth and CalcButtonHeigth as scratch values, and each
' recomputes them from its own box height before use. Two labels refit their fonts whenever their
' text or size changes. Every handler catches exceptions and logs them under its own numeric code
' instead of passing them on.
Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl


#Region "DISPLAY GUI"
    Public Sub Display_GUI()
        ' One try block wraps every call, so if a helper throws, all controls after it keep their
        ' previous styling for this pass and the failure is only logged.
        Try

            ' The control's own background comes straight from the skin object, while everything
            ' below is styled through helper calls.
            Me.BackColor = ObjSkin_UC.Main_Panel_BackColor_1

            SET_GUI_UC_ULTRA_PANEL_MAIN(panel_back_1)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_ObjektType)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_stat_3)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_stat_4)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_BUSS_year)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_u_sustavu_pdv)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_stat_kontrolni_centar)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_ObjektName)
            SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_licence_expire)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_pleaseWait)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_fiskalizacija_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_certifikat_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nap_uredaj_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nap_posl_prostor_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_racuni_info)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_napojnice_info)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_eracuni_info)

            SET_GUI_UC_ULTRA_PICTUREBOX_TRANSPARENT(PictureBox_BLUEPOS)
            SET_GUI_UC_ULTRA_PICTUREBOX_TRANSPARENT(PictureBox_SUBMAIN)

            SET_GUI_UC_ULTRA_PANEL_TRANSPARENT(PanelTop)
            SET_GUI_UC_ULTRA_PANEL_TRANSPARENT(panel_back_2)

            SET_GUI_UC_ULTRA_PANEL_BOTTOM(Panel_Bottom)
            SET_GUI_UC_ULTRA_LABEL_BOTTOM(lbl_time)
            SET_GUI_UC_ULTRA_LABEL_BOTTOM_STATIC(lbl_plavo1)
            SET_GUI_UC_ULTRA_LABEL_BOTTOM(lbl_plavo2)
            ' lbl_pleaseWait already got the main label style above; this later call runs after
            ' it, so its settings prevail wherever the two helpers set the same properties.
            SET_GUI_UC_ULTRA_LABEL_BOTTOM_PLEASE_WAIT(lbl_pleaseWait)

            SET_GUI_UC_ULTRA_GROUPBOX(GroupBox_Main)

            SET_GUI_UC_ULTRA_GROUPBOX(GroupBox_OsnovniPodaci)
            SET_GUI_UC_ULTRA_GROUPBOX(GroupBox_Pregledi)
            SET_GUI_UC_ULTRA_GROUPBOX(GroupBox_Izvjestaji)
            SET_GUI_UC_ULTRA_GROUPBOX(GroupBox_Skladiste)
            SET_GUI_UC_ULTRA_GROUPBOX(GroupBox_Management)
            SET_GUI_UC_ULTRA_GROUPBOX(GroupBox_Servis)

            ' Buttons and dropdowns follow in the same order as the group boxes above; a control
            ' added to any box needs its own line here, or it keeps its designer styling.
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_exit)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_artikli)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_osn_grupe_artikala)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_osn_grupe_touch_screen)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_osn_grupe_pdv)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_osn_djelatnici)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_osn_dobavljaci)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_osn_tvrtke)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_osn_narucitelji)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_osn_mjesta_otpreme)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_osn_nacini_placanja)

            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_preg_svi_racuni)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_preg_dnevna_lista)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_preg_detaljna_lista)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_preg_racuni_radni)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_preg_posebna_lista)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_preg_racuni_za_tvrtke)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_preg_racuni_za_kred_kartice)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_preg_racuni_za_nacin_placanja)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_preg_racuni_za_pojed_tvrtke)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_preg_stornirani_racuni)

            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_izvj_fin_dnevno)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_izvj_fin_period)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_izvj_mat_dnevno)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_izvj_mat_period)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_izvj_ulazni_racuni)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_izvj_izlazni_racuni)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_izvj_dnevni_prometi)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_izvj_specific)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_izvj_napojnica)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_izvj_prometa_i_napojnica)

            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_manag_ured_racuni)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_manag_fisk_racuni)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_manag_e_racuni)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_manag_fisk_napojnice)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_manag_ponude)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_manag_napojnice)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_manag_CJENIK)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_manag_NALJEPNICE_ISPIS)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_manag_TEMP4)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_manag_TEMP5)

            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_sklad_primke)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_sklad_izdatnice)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_sklad_pocetno_stanje)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_sklad_stanje_osnovno)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_sklad_stanje_detaljno)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_sklad_alati)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_sklad_izvjestaji)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_sklad_inventura)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_sklad_narudzbenice)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_sklad_kalkulacija_cijena)

            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_ser_pokretanje_programa)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_ser_dnevni_polog)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_ser_podesavanje)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_ser_administrators)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_ser_baza_podataka)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_ser_info)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_ser_auto_zadaci)
            SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(udd_ser_ext_sustavi)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_ser_poslovna_godina)
            SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(btn_ser_log)

            SET_GUI_UC_ULTRA_TOOLBAR_ADMIN(UltraToolbarsManager)

        Catch ex As Exception
            ' The code string separates this method's failures from the other handlers' log
            ' entries; the exception is swallowed, so callers never learn that styling failed.
            mod_log_ErrorFileWrite("90101" & vbNewLine & ex.ToString)
        Finally
        End Try
    End Sub

#End Region

#Region "lbl_ALL_Resize"
    ''' <summary>
    ''' Both labels and both events share this one handler, which calls the font-fit helper on
    ''' whichever label raised the event.
    ''' </summary>
    Private Sub lbl_ALL_Resize(sender As Object, e As EventArgs) Handles _
lbl_ObjektType.TextChanged, lbl_ObjektName.TextChanged, _
lbl_ObjektType.Resize, lbl_ObjektName.Resize

        Try
            ' The cast assumes every wired sender is an UltraLabel; a sender of another type
            ' throws here and is only logged.
            Dim lbl As Infragistics.Win.Misc.UltraLabel = CType(sender, Infragistics.Win.Misc.UltraLabel)
            ' Dispatch is by the control's Name string, so a label renamed in the designer matches
            ' no Case and is silently skipped, since there is no Case Else.
            Select Case lbl.Name

                Case "lbl_ObjektType"
                    ' Each label passes its own second argument to the helper, 16 here and 11 for
                    ' the name label, so changing one leaves the other untouched.
                    mod_public_Update_LabelFont_ToFit(lbl, 16)

                Case "lbl_ObjektName"
                    mod_public_Update_LabelFont_ToFit(lbl, 11)

            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("10450039316" & vbNewLine & ex.ToString)
        Finally
        End Try
    End Sub

#End Region

#Region "GroupBox_OsnovniPodaci_Resize"
    ''' <summary>
    ''' Stacks this box's ten controls vertically so that together they fill its height: each gets
    ''' the same computed height and sits one step of height plus spacing below the previous one.
    ''' </summary>
    Private Sub GroupBox_OsnovniPodaci_Resize(sender As Object, e As EventArgs) Handles GroupBox_OsnovniPodaci.Resize
        Try
            ' These fields are shared with the other resize handler; recomputing them here first
            ' keeps a value left by the other box out of this layout.
            CurParentHeigth = GroupBox_OsnovniPodaci.Height
            ' Subtracts the top offset and one gap per button, then splits the rest evenly. For
            ' example, a height of 500 with StartUpOffset 20, NrOfButtons 10 and
            ' SpaceBetweenButtons 4 gives (500 - 20 - 40) / 10 = 44. Ten gaps are reserved, but
            ' ten controls use only nine between them, so one spacing stays empty below the last
            ' control.
            CalcButtonHeigth = (CurParentHeigth - StartUpOffset - (NrOfButtons * SpaceBetweenButtons)) / NrOfButtons

            ' Locations below are computed from CalcButtonHeigth rather than read back from these
            ' controls, so the stack stays evenly spaced only while every control keeps the height
            ' assigned here.
            udd_artikli.Height = CalcButtonHeigth
            btn_osn_grupe_artikala.Height = CalcButtonHeigth
            btn_osn_grupe_touch_screen.Height = CalcButtonHeigth
            btn_osn_grupe_pdv.Height = CalcButtonHeigth
            btn_osn_djelatnici.Height = CalcButtonHeigth
            btn_osn_dobavljaci.Height = CalcButtonHeigth
            btn_osn_tvrtke.Height = CalcButtonHeigth
            btn_osn_narucitelji.Height = CalcButtonHeigth
            btn_osn_mjesta_otpreme.Height = CalcButtonHeigth
            btn_osn_nacini_placanja.Height = CalcButtonHeigth

            ' Control k, counting from 0, is placed at y = StartUpOffset + k * (CalcButtonHeigth +
            ' SpaceBetweenButtons); with the numbers above, the tops are 20, 68, 116 and so on up
            ' to 452, all at Button_X_Location.
            udd_artikli.Location = New Point(Button_X_Location, StartUpOffset)
            btn_osn_grupe_artikala.Location = New Point(Button_X_Location, StartUpOffset + CalcButtonHeigth + SpaceBetweenButtons)
            btn_osn_grupe_touch_screen.Location = New Point(Button_X_Location, StartUpOffset + (2 * CalcButtonHeigth) + (2 * SpaceBetweenButtons))
            btn_osn_grupe_pdv.Location = New Point(Button_X_Location, StartUpOffset + (3 * CalcButtonHeigth) + (3 * SpaceBetweenButtons))
            btn_osn_djelatnici.Location = New Point(Button_X_Location, StartUpOffset + (4 * CalcButtonHeigth) + (4 * SpaceBetweenButtons))
            btn_osn_dobavljaci.Location = New Point(Button_X_Location, StartUpOffset + (5 * CalcButtonHeigth) + (5 * SpaceBetweenButtons))
            btn_osn_tvrtke.Location = New Point(Button_X_Location, StartUpOffset + (6 * CalcButtonHeigth) + (6 * SpaceBetweenButtons))
            btn_osn_narucitelji.Location = New Point(Button_X_Location, StartUpOffset + (7 * CalcButtonHeigth) + (7 * SpaceBetweenButtons))
            btn_osn_mjesta_otpreme.Location = New Point(Button_X_Location, StartUpOffset + (8 * CalcButtonHeigth) + (8 * SpaceBetweenButtons))
            btn_osn_nacini_placanja.Location = New Point(Button_X_Location, StartUpOffset + (9 * CalcButtonHeigth) + (9 * SpaceBetweenButtons))

        Catch ex As Exception
            ' An exception stops the pass at the failing line, so later controls keep their
            ' previous size or position until the next resize.
            mod_log_ErrorFileWrite("90108" & vbNewLine & ex.ToString)
        Finally
        End Try
    End Sub

#End Region

#Region "GroupBox_Pregledi_Resize"
    ''' <summary>
    ''' Same layout rule as GroupBox_OsnovniPodaci_Resize, applied to this box's ten controls;
    ''' because NrOfButtons, the offset and the spacing are shared, both boxes divide their heights
    ''' the same way.
    ''' </summary>
    Private Sub GroupBox_Pregledi_Resize(sender As Object, e As EventArgs) Handles GroupBox_Pregledi.Resize
        Try
            CurParentHeigth = GroupBox_Pregledi.Height
            CalcButtonHeigth = (CurParentHeigth - StartUpOffset - (NrOfButtons * SpaceBetweenButtons)) / NrOfButtons

            btn_preg_svi_racuni.Height = CalcButtonHeigth
            btn_preg_dnevna_lista.Height = CalcButtonHeigth
            ' The two dropdowns are sized in the opposite order to Display_GUI's listing; what
            ' fixes their places is the multiplier in the location lines, where
            ' udd_preg_racuni_radni is third and udd_preg_detaljna_lista fourth.
            udd_preg_racuni_radni.Height = CalcButtonHeigth
            udd_preg_detaljna_lista.Height = CalcButtonHeigth
            btn_preg_posebna_lista.Height = CalcButtonHeigth
            btn_preg_racuni_za_tvrtke.Height = CalcButtonHeigth
            btn_preg_racuni_za_kred_kartice.Height = CalcButtonHeigth
            btn_preg_racuni_za_nacin_placanja.Height = CalcButtonHeigth
            btn_preg_racuni_za_pojed_tvrtke.Height = CalcButtonHeigth
            btn_preg_stornirani_racuni.Height = CalcButtonHeigth

            btn_preg_svi_racuni.Location = New Point(Button_X_Location, StartUpOffset)
            btn_preg_dnevna_lista.Location = New Point(Button_X_Location, StartUpOffset + CalcButtonHeigth + SpaceBetweenButtons)
            udd_preg_racuni_radni.Location = New Point(Button_X_Location, StartUpOffset + (2 * CalcButtonHeigth) + (2 * SpaceBetweenButtons))
            udd_preg_detaljna_lista.Location = New Point(Button_X_Location, StartUpOffset + (3 * CalcButtonHeigth) + (3 * SpaceBetweenButtons))
            btn_preg_posebna_lista.Location = New Point(Button_X_Location, StartUpOffset + (4 * CalcButtonHeigth) + (4 * SpaceBetweenButtons))
            btn_preg_racuni_za_tvrtke.Location = New Point(Button_X_Location, StartUpOffset + (5 * CalcButtonHeigth) + (5 * SpaceBetweenButtons))
            btn_preg_racuni_za_kred_kartice.Location = New Point(Button_X_Location, StartUpOffset + (6 * CalcButtonHeigth) + (6 * SpaceBetweenButtons))
            btn_preg_racuni_za_nacin_placanja.Location = New Point(Button_X_Location, StartUpOffset + (7 * CalcButtonHeigth) + (7 * SpaceBetweenButtons))
            btn_preg_racuni_za_pojed_tvrtke.Location = New Point(Button_X_Location, StartUpOffset + (8 * CalcButtonHeigth) + (8 * SpaceBetweenButtons))
            ' The last control uses multiplier 9; an eleventh control at multiplier 10, with
            ' NrOfButtons still 10, would get a top of StartUpOffset + 10 * (height + spacing),
            ' which equals the box height, so it would start at the bottom edge.
            btn_preg_stornirani_racuni.Location = New Point(Button_X_Location, StartUpOffset + (9 * CalcButtonHeigth) + (9 * SpaceBetweenButtons))

        Catch ex As Exception
            ' As in the other handlers, the failure is logged under this method's own code and the
            ' remaining layout steps are skipped.
            mod_log_ErrorFileWrite("90109" & vbNewLine & ex.ToString)
        Finally
        End Try
    End Sub

#End Region

End Class
