' Fills the status labels and the item grid of the employee user control. Three public setters
' take values from callers and turn them into label text plus an OK, error or neutral style. They
' cover unsigned documents, the licence warning and the fiscalization settings. The grid's
' InitializeLayout handler runs when the grid builds its layout. It hides every band-0 column and
' then shows, orders, captions, aligns, sizes and formats only the ones it names, using
' configuration values read at that moment. Each method has its own Try block that writes failures
' to the error log under its own numeric code instead of throwing to the caller.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class UserControl_DJELATNIK_PC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Runs the same three-way decision for receipts, tips and e-receipts. A count of 0 gives the
    ''' "none" text and the OK style. Any other count gives the error style, and the age figure is
    ''' appended only when it is 10 or more.
    ''' </summary>
    Public Sub SetNefiskaliziraniRacuniInfo(ByVal inObj As cls_fis_NEPOTPISANI_RACUNI_INFO)
        ' A single Try covers all three blocks, so an exception in an earlier block, such as a
        ' Nothing inObj, leaves the later labels unchanged; it is then only logged.
        Try
            'racuni
            If inObj.Nepotpisani_Racuni_COUNT = 0 Then
                lbl_nefiskal_racuni_info.Text = strMAIN_BrojNefiskRacuna_NE_POSTOJI
                SET_GUI_UC_ULTRA_LABEL_OK(lbl_nefiskal_racuni_info)
            Else
                ' With COUNT 3 and a difference of 4 the text is the POSTOJI string plus " (3)". A
                ' difference of exactly 10 already takes the Else branch and shows the hours.
                If inObj.Nepotpisani_Racuni_TOP_Sati_Razlika < 10 Then
                    lbl_nefiskal_racuni_info.Text = strMAIN_BrojNefiskRacuna_POSTOJI & " (" & inObj.Nepotpisani_Racuni_COUNT & ")"
                    SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_racuni_info)
                Else
                    ' For example, COUNT 3 and a difference of 12 give the POSTOJI string followed
                    ' by " (3)  12 sati", with two spaces before the hours.
                    lbl_nefiskal_racuni_info.Text = strMAIN_BrojNefiskRacuna_POSTOJI & " (" & inObj.Nepotpisani_Racuni_COUNT & ")  " & inObj.Nepotpisani_Racuni_TOP_Sati_Razlika.ToString & " sati"
                    SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_racuni_info)
                End If
            End If

            'napojnice
            If inObj.Nepotpisane_Napojnice_COUNT = 0 Then
                lbl_nefiskal_napojnice_info.Text = strMAIN_BrojNefiskNapojnica_NE_POSTOJI
                SET_GUI_UC_ULTRA_LABEL_OK(lbl_nefiskal_napojnice_info)
            Else
                ' Same threshold as for receipts: below 10 only the count is shown, from 10 up the
                ' hour figure is added.
                If inObj.Nepotpisane_Napojnice_TOP_Sati_Razlika < 10 Then
                    lbl_nefiskal_napojnice_info.Text = strMAIN_BrojNefiskNapojnica_POSTOJI & " (" & inObj.Nepotpisane_Napojnice_COUNT & ")"
                    SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_napojnice_info)
                Else
                    lbl_nefiskal_napojnice_info.Text = strMAIN_BrojNefiskNapojnica_POSTOJI & " (" & inObj.Nepotpisane_Napojnice_COUNT & ")  " & inObj.Nepotpisane_Napojnice_TOP_Sati_Razlika.ToString & " sati"
                    SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_napojnice_info)
                End If
            End If

            'eracuni
            If inObj.Nepotpisani_ERacuni_COUNT = 0 Then
                lbl_nefiskal_eracuni_info.Text = strMAIN_BrojNefiskERacuna_NE_POSTOJI
                SET_GUI_UC_ULTRA_LABEL_OK(lbl_nefiskal_eracuni_info)
            Else
                ' E-receipts follow the same pattern as the two blocks above, with the same limit
                ' of 10.
                If inObj.Nepotpisani_ERacuni_TOP_Sati_Razlika < 10 Then
                    lbl_nefiskal_eracuni_info.Text = strMAIN_BrojNefiskERacuna_POSTOJI & " (" & inObj.Nepotpisani_ERacuni_COUNT & ")"
                    SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_eracuni_info)
                Else
                    lbl_nefiskal_eracuni_info.Text = strMAIN_BrojNefiskERacuna_POSTOJI & " (" & inObj.Nepotpisani_ERacuni_COUNT & ")  " & inObj.Nepotpisani_ERacuni_TOP_Sati_Razlika.ToString & " sati"
                    SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_eracuni_info)
                End If
            End If

        Catch ex As Exception
            ' Each method logs under a different numeric prefix, so a log entry identifies which
            ' setter failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760008" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the supplied message on the licence label. LicenceWarning_HIDE is the counterpart that
    ''' clears and hides the label again.
    ''' </summary>
    Public Sub LicenceWarning_SHOW(ByVal inMsg As String)
        Try
            lbl_licence_expire.Text = inMsg
            lbl_licence_expire.Visible = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760009" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub LicenceWarning_HIDE()
        Try
            ' The text is cleared as well as hidden, so a later show that sets only Visible would
            ' not bring back an old message.
            lbl_licence_expire.Text = ""
            lbl_licence_expire.Visible = False
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760010" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Takes four text/flag pairs, one per settings label. In each pair the text is set first, then
    ''' the flag picks the error style when True and the STATIC_2 style when False. The pairs are
    ''' independent, so any mix of error and normal labels is possible.
    ''' </summary>
    Public Sub SetFiskalizacijaInfo(ByVal inFiskText As String, ByVal inFiskError As Boolean, ByVal inCertText As String, ByVal inCertError As Boolean, ByVal inPoslProsText As String, ByVal inPoslProsError As Boolean, ByVal inNapUredajText As String, ByVal inNapUredajError As Boolean)
        Try
            lbl_fiskalizacija_settings.Text = inFiskText
            ' The style is set on every call in both branches, so a label shown as an error
            ' earlier returns to the normal style once its flag is False.
            If inFiskError Then
                SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_fiskalizacija_settings)
            Else
                SET_GUI_UC_ULTRA_LABEL_STATIC_2(lbl_fiskalizacija_settings)
            End If

            lbl_certifikat_settings.Text = inCertText
            If inCertError Then
                SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_certifikat_settings)
            Else
                SET_GUI_UC_ULTRA_LABEL_STATIC_2(lbl_certifikat_settings)
            End If

            lbl_nap_posl_prostor_settings.Text = inPoslProsText
            If inPoslProsError Then
                SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nap_posl_prostor_settings)
            Else
                SET_GUI_UC_ULTRA_LABEL_STATIC_2(lbl_nap_posl_prostor_settings)
            End If

            lbl_nap_uredaj_settings.Text = inNapUredajText
            If inNapUredajError Then
                SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nap_uredaj_settings)
            Else
                SET_GUI_UC_ULTRA_LABEL_STATIC_2(lbl_nap_uredaj_settings)
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every change here goes through DisplayLayout, so the order of steps matters. Global Override
    ''' settings come first, and the per-column settings later take precedence over them for the
    ''' columns they name.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            Dim var_col As UltraGridColumn
            ' Every band-0 column starts hidden with editing allowed. Any column the data source
            ' adds that is not unhidden below stays invisible.
            For Each var_col In UltraGrid_Main.DisplayLayout.Bands(0).Columns
                var_col.CellActivation = Activation.AllowEdit
                var_col.Hidden = True
            Next

            ' AutoFree lets each row take its own height from its content. Together with the cap
            ' of 4 lines and multiline cells, a long description can make its row up to four lines
            ' tall.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 4
            UltraGrid_Main.DisplayLayout.Override.CellMultiLine = DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True

            ' These 14-point sizes for headers and the whole layout are defaults. The per-column
            ' cell sizes set further down override them for the displayed columns.
            UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 14
            UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.Bold = DefaultableBoolean.False

            UltraGrid_Main.DisplayLayout.Override.CellAppearance.FontData.Bold = DefaultableBoolean.False

            ' Users cannot drag column widths, so the fixed widths set below stay as assigned.
            UltraGrid_Main.DisplayLayout.Override.AllowColSizing = AllowColSizing.None
            UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = 14

            'col order and visiblity
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra_barcode").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False
            ' The description column is shown only when this configuration flag is True. Its
            ' position, caption and width are still set below even when it stays hidden.
            If varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_PRIKAZ_ARTIKAL_NAPOMENA = True Then
                UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").Hidden = False
            Else
                UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").Hidden = True
            End If
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").Hidden = False

            'col order
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra_barcode").Header.VisiblePosition = 0
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Header.VisiblePosition = 1
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").Header.VisiblePosition = 2
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Header.VisiblePosition = 3
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Header.VisiblePosition = 4
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").Header.VisiblePosition = 5
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").Header.VisiblePosition = 6
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").Header.VisiblePosition = 7

            'col header text
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra_barcode").Header.Caption = str_UC_Djelatnik_GridHeader_SIFRA
            ' Captions come from string variables rather than literals. Whatever those variables
            ' hold at layout time is what the headers show.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Header.Caption = str_UC_Djelatnik_GridHeader_JMJ
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Header.Caption = str_UC_Djelatnik_GridHeader_NAZIV
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").Header.Caption = str_UC_Djelatnik_GridHeader_POPUST
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").Header.Caption = str_UC_Djelatnik_GridHeader_CIJENA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Header.Caption = str_UC_Djelatnik_GridHeader_KOLICINA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").Header.Caption = str_UC_Djelatnik_GridHeader_IZNOS
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").Header.Caption = str_UC_Djelatnik_GridHeader_OPIS_ARTIKLA

            'CELL H ALIGNMENT 
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra_barcode").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pdv").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left

            'HEADER ALIGNMENT 
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra_barcode").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left

            'col width
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra_barcode").Width = 45
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 170
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").Width = 100
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Width = 35
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").Width = 34
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Width = 45
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").Width = 70

            'col format
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pdv").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").Format = "N2"

            'col format #2
            If varConfig_RAD_RACUNI.varConfig_DECIMALNA_KOLICINA_ARTIKLA = True Then
                UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Format = "N3"
            Else
                UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Format = "N0"
            End If

            'font size
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra_barcode").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_PC
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_PC
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_PC - 4
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_PC - 1
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_PC - 2
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_PC - 1
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_PC
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_PC

            'font bold
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").CellAppearance.FontData.Bold = DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.FontData.Bold = DefaultableBoolean.True

            'multiline
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra_barcode").CellMultiLine = DefaultableBoolean.False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").CellMultiLine = DefaultableBoolean.False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").CellMultiLine = DefaultableBoolean.False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").CellMultiLine = DefaultableBoolean.False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").CellMultiLine = DefaultableBoolean.False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").CellMultiLine = DefaultableBoolean.False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").CellMultiLine = DefaultableBoolean.False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").CellMultiLine = DefaultableBoolean.False

            'ROW HEIGTH
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").CellMultiLine = DefaultableBoolean.True


        Catch ex As Exception
            ' If a named column is missing or a setting fails, the remaining steps are skipped and
            ' the grid keeps whatever was applied so far.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760012" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
