' Lays out and fills the touch-screen sales view: Panel_Main_Resize stacks the optional message
' labels, the item grid and the artikli panel from top to bottom, and
' UltraPanel_Buttons_Vetrical_Resize spreads five buttons over the height of their panel. Public
' setters put the clock, the fiscal status and the licence warning into labels. The layout reads
' the label text, so a label whose text is empty takes no space the next time Panel_Main resizes.
' Each method catches any exception, logs it with its own code through mod_log_ErrorFileWrite and
' goes on, so a failure leaves the controls partly updated.
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms.Screen

Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Works top-down with a running offset: the artikli panel is sized first because the grid gets
    ''' whatever height remains between the labels above and that panel below.
    ''' </summary>
    Private Sub Panel_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Main.Resize
        Try
            'konfiguriranje grida: ARTIKLI

            panel_MAIN_TOUCH_ARTIKLI.Height = Panel_Main.Height - (Touch_Spliter_RelPosition * Panel_Main.Height)


            ' holdHeight is the Y where the next visible element starts; each shown label adds its
            ' height plus SPLITTER.
            Dim holdHeight As Integer = 0

            Dim SPLITTER As Integer = 2


            ' Empty text hides the label and leaves holdHeight unchanged, so the controls below
            ' move up; LicenceWarning_HIDE relies on this.
            If lbl_licence_expire.Text = "" Then
                lbl_licence_expire.Visible = False

            Else
                lbl_licence_expire.Location = New Point(0, 0)
                lbl_licence_expire.Visible = True
                lbl_licence_expire.Width = Panel_Main.Width
                lbl_licence_expire.Height = 22

                holdHeight = lbl_licence_expire.Height + SPLITTER
            End If


            ' Placed at the current offset, so it sits at 0 when there is no licence label and at
            ' 24 when there is one.
            If lbl_popust.Text = "" Then
                lbl_popust.Visible = False

            Else
                lbl_popust.Visible = True
                lbl_popust.Width = Panel_Main.Width
                lbl_popust.Height = 22

                lbl_popust.Location = New Point(0, holdHeight)
                holdHeight = holdHeight + lbl_popust.Height + SPLITTER
            End If

            ' This label is 50 high rather than 22; with all three labels shown the offset ends at
            ' 24 + 24 + 52 = 100.
            If lbl_napomena.Text = "" Then
                lbl_napomena.Visible = False

            Else
                lbl_napomena.Visible = True
                lbl_napomena.Width = Panel_Main.Width
                lbl_napomena.Height = 50

                lbl_napomena.Location = New Point(0, holdHeight)
                holdHeight = holdHeight + lbl_napomena.Height + SPLITTER
            End If


            UltraPanel_Grid.Location = New Point(0, holdHeight)

            UltraPanel_Grid.Width = Panel_Main.Width

            ' The grid fills the gap. For example, with Panel_Main 600, the artikli panel 360 and
            ' all labels shown, 600 - 100 - 360 = 140.
            UltraPanel_Grid.Height = Panel_Main.Height - holdHeight - panel_MAIN_TOUCH_ARTIKLI.Height
            holdHeight = holdHeight + UltraPanel_Grid.Height + SPLITTER


            ' The artikli panel is anchored to the bottom edge, so its top meets the bottom of the
            ' grid exactly.
            panel_MAIN_TOUCH_ARTIKLI.Location = New Point(0, Panel_Main.Height - panel_MAIN_TOUCH_ARTIKLI.Height)

            panel_MAIN_TOUCH_ARTIKLI.Width = Panel_Main.Width


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2501119770011" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the panel height into five equal buttons with var_RazmakIzmedjuBotuna between
    ''' neighbours; X positions are kept, and only heights and Y positions change.
    ''' </summary>
    Private Sub UltraPanel_Buttons_Vetrical_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraPanel_Buttons_Vetrical.Resize
        Try


            Dim numButtons As Integer = 5
            Dim containerHeight As Integer = UltraPanel_Buttons_Vetrical.Height
            ' The four gaps are taken out before dividing. `/` is floating division and the result
            ' is rounded into the Integer, e.g. height 520 and gap 5 give (520 - 20) / 5 = 100.
            Dim buttHeight As Integer = (containerHeight - (numButtons - 1) * var_RazmakIzmedjuBotuna) / numButtons

            btn_menu_KOL_PLUS.Height = buttHeight
            btn_menu_KOL_MINUS.Height = buttHeight
            btn_menu_LIST_UP.Height = buttHeight
            btn_menu_LIST_DOWN.Height = buttHeight
            btn_menu_KOL.Height = buttHeight

            ' Each Y is index * (buttHeight + gap), giving 0, 105, 210, 315 and 420 in the example
            ' above.
            btn_menu_KOL_PLUS.Location = New Point(btn_menu_KOL_PLUS.Location.X, 0)
            btn_menu_KOL_MINUS.Location = New Point(btn_menu_KOL_MINUS.Location.X, buttHeight + var_RazmakIzmedjuBotuna)
            btn_menu_LIST_UP.Location = New Point(btn_menu_LIST_UP.Location.X, 2 * buttHeight + 2 * var_RazmakIzmedjuBotuna)
            btn_menu_LIST_DOWN.Location = New Point(btn_menu_LIST_DOWN.Location.X, 3 * buttHeight + 3 * var_RazmakIzmedjuBotuna)
            btn_menu_KOL.Location = New Point(btn_menu_KOL.Location.X, 4 * buttHeight + 4 * var_RazmakIzmedjuBotuna)

            ' Overrides the Y just set for btn_menu_KOL so that it ends flush with the bottom.
            ' With height 523 the rounded buttHeight is 101 and the computed Y of 424 would end at
            ' 525, so the button is pulled back to 422.
            btn_menu_KOL.Location = New Point(btn_menu_KOL.Location.X, containerHeight - buttHeight)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("250119767810" & vbCrLf & ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Only the labels change; whoever calls it sets how often the clock is refreshed.
    ''' </summary>
    Public Sub SetTime(ByVal InTime As DateTime)
        Try
            ' Day.month.year and a 24-hour clock; ':' in a .NET custom format is the current
            ' culture's time separator, while '.' is a literal character.
            lbl_date.Text = InTime.ToString("dd.MM.yyyy")
            lbl_Time.Text = InTime.ToString("HH:mm:ss")

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2501119770012" & vbCrLf & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Three identical blocks, for Nepotpisani_Racuni, Nepotpisane_Napojnice and
    ''' Nepotpisani_ERacuni. A count of zero gives the NE_POSTOJI text in OK style, and any other
    ''' count gives the POSTOJI text with the count in error style. If inObj is Nothing, the first
    ''' read throws and no label changes.
    ''' </summary>
    Public Sub SetNefiskaliziraniRacuniInfo(ByVal inObj As cls_fis_NEPOTPISANI_RACUNI_INFO)
        Try

            If inObj.Nepotpisani_Racuni_COUNT = 0 Then
                lbl_nefiskal_racuni_info.Text = strMAIN_BrojNefiskRacuna_NE_POSTOJI
                Call SET_GUI_UC_ULTRA_LABEL_OK(lbl_nefiskal_racuni_info)

            Else
                ' The threshold of 10 only decides whether the hour figure is shown, since both
                ' branches use the error style. For example, count 3 with 12 gives "... (3)  12
                ' sati", and with 4 gives "... (3)".
                If inObj.Nepotpisani_Racuni_TOP_Sati_Razlika < 10 Then
                    lbl_nefiskal_racuni_info.Text = strMAIN_BrojNefiskRacuna_POSTOJI & " (" & inObj.Nepotpisani_Racuni_COUNT & ")"
                    Call SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_racuni_info)
                Else
                    lbl_nefiskal_racuni_info.Text = strMAIN_BrojNefiskRacuna_POSTOJI & " (" & inObj.Nepotpisani_Racuni_COUNT & ")  " & inObj.Nepotpisani_Racuni_TOP_Sati_Razlika.ToString & " sati"
                    Call SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_racuni_info)
                End If
            End If

            ' Same rule as above, for the Nepotpisane_Napojnice fields.
            If inObj.Nepotpisane_Napojnice_COUNT = 0 Then
                lbl_nefiskal_napojnice_info.Text = strMAIN_BrojNefiskNapojnica_NE_POSTOJI
                Call SET_GUI_UC_ULTRA_LABEL_OK(lbl_nefiskal_napojnice_info)
            Else
                If inObj.Nepotpisane_Napojnice_TOP_Sati_Razlika < 10 Then
                    lbl_nefiskal_napojnice_info.Text = strMAIN_BrojNefiskNapojnica_POSTOJI & " (" & inObj.Nepotpisane_Napojnice_COUNT & ")"
                    Call SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_napojnice_info)
                Else
                    lbl_nefiskal_napojnice_info.Text = strMAIN_BrojNefiskNapojnica_POSTOJI & " (" & inObj.Nepotpisane_Napojnice_COUNT & ")  " & inObj.Nepotpisane_Napojnice_TOP_Sati_Razlika.ToString & " sati"
                    Call SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_napojnice_info)
                End If
            End If

            ' Same rule again, for the Nepotpisani_ERacuni fields.
            If inObj.Nepotpisani_ERacuni_COUNT = 0 Then
                lbl_nefiskal_eracuni_info.Text = strMAIN_BrojNefiskERacuna_NE_POSTOJI
                Call SET_GUI_UC_ULTRA_LABEL_OK(lbl_nefiskal_eracuni_info)

            Else
                If inObj.Nepotpisani_ERacuni_TOP_Sati_Razlika < 10 Then
                    lbl_nefiskal_eracuni_info.Text = strMAIN_BrojNefiskERacuna_POSTOJI & " (" & inObj.Nepotpisani_ERacuni_COUNT & ")"
                    Call SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_eracuni_info)
                Else
                    lbl_nefiskal_eracuni_info.Text = strMAIN_BrojNefiskERacuna_POSTOJI & " (" & inObj.Nepotpisani_ERacuni_COUNT & ")  " & inObj.Nepotpisani_ERacuni_TOP_Sati_Razlika.ToString & " sati"
                    Call SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_nefiskal_eracuni_info)
                End If
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2501119770013" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the text and visibility only. The label's position and width come from
    ''' Panel_Main_Resize, so the grid is not pushed down until Panel_Main resizes.
    ''' </summary>
    Public Sub LicenceWarning_SHOW(ByVal inMsg As String)
        Try
            lbl_licence_expire.Text = inMsg
            lbl_licence_expire.Visible = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2501119770014" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the text matters as well as hiding the label, because Panel_Main_Resize decides on
    ''' the text and would show the label again if it were not empty.
    ''' </summary>
    Public Sub LicenceWarning_HIDE()
        Try

            lbl_licence_expire.Text = ""
            lbl_licence_expire.Visible = False

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2501119770015" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Takes four text/flag pairs. Each flag picks the ObjSkin_UC error or static fore colour for
    ''' its own label, on its own, so one failing setting marks only that label.
    ''' </summary>
    Public Sub SetFiskalizacijaInfo(ByVal inFiskText As String, ByVal inFiskError As Boolean, ByVal inCertText As String, ByVal inCertError As Boolean, ByVal inPoslProsText As String, ByVal inPoslProsError As Boolean, ByVal inNapUredajText As String, ByVal inNapUredajError As Boolean)
        Try
            lbl_fiskalizacija_settings.Text = inFiskText
            If inFiskError = True Then
                lbl_fiskalizacija_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Error

            Else
                lbl_fiskalizacija_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Static

            End If

            lbl_certifikat_settings.Text = inCertText
            If inCertError = True Then
                lbl_certifikat_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Error
            Else
                lbl_certifikat_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Static
            End If

            lbl_nap_posl_prostor_settings.Text = inPoslProsText
            If inPoslProsError = True Then
                lbl_nap_posl_prostor_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Error

            Else
                lbl_nap_posl_prostor_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Static

            End If

            lbl_nap_uredaj_settings.Text = inNapUredajText
            If inNapUredajError = True Then
                lbl_nap_uredaj_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Error

            Else
                lbl_nap_uredaj_settings.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Static

            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2501119770016" & vbCrLf & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Marks the activated row as selected so it is highlighted. If there is no active row, the
    ''' resulting exception is only logged.
    ''' </summary>
    Private Sub UltraGrid_Main_1_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main_1.AfterRowActivate
        Try
            UltraGrid_Main_1.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2501119774217" & vbCrLf & ex.ToString)
        End Try
    End Sub



    ''' <summary>
    ''' Runs when the grid binds its layout. It first hides every column and makes it read-only
    ''' through the helper, and then configures only the seven columns named below, so any other
    ''' bound column stays hidden.
    ''' </summary>
    Private Sub UltraGrid_Main_1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main_1.InitializeLayout
        Try

            ' Columns can't be resized by the user, so the widths passed below stay fixed.
            UltraGrid_Main_1.DisplayLayout.Override.AllowColSizing = AllowColSizing.None


            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main_1)
            UltraGrid_Main_1.DisplayLayout.Appearance.FontData.SizeInPoints = 11
            UltraGrid_Main_1.DisplayLayout.Appearance.FontData.Bold = DefaultableBoolean.False

            ' Arguments are the column key, header text, number format, width, two alignments and
            ' a final index from 0 to 6. The quantity column uses N3 (three decimals), the other
            ' numeric columns use N2, and text columns have no format.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main_1, "ar_sifra", str_GridHeader_SIFRA, "", 44, HAlign.Left, HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main_1, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 206, HAlign.Left, HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main_1, "ar_jmj", str_GridHeader_JMJ, "", 40, HAlign.Left, HAlign.Left, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main_1, "rs_kolicina", str_GridHeader_KOLICINA, "N3", 70, HAlign.Right, HAlign.Right, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main_1, "rs_popust", str_GridHeader_POP, "N2", 40, HAlign.Right, HAlign.Right, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main_1, "rs_cijena", str_GridHeader_CIJENA, "N2", 60, HAlign.Right, HAlign.Right, 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main_1, "rs_iznos", str_GridHeader_IZNOS, "N2", 70, HAlign.Right, HAlign.Right, 6)

            ' Cell fonts scale from the configured touch font size, e.g. 14 gives 11 for ar_sifra
            ' and ar_jmj, 14 for ar_naziv, 13 for rs_iznos and 12 for rs_cijena and rs_kolicina,
            ' while rs_popust is fixed at 8. A key missing from the band throws, and every later
            ' setting is skipped.
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("ar_sifra").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 3
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("ar_naziv").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("ar_jmj").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 3
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 1
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("rs_popust").CellAppearance.FontData.SizeInPoints = 8
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("rs_cijena").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 2
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("rs_kolicina").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 2

            ' Name, quantity and amount are bold, and the other columns stay normal, overriding
            ' the non-bold default set for the whole layout above.
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("ar_sifra").CellAppearance.FontData.Bold = DefaultableBoolean.False
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("ar_naziv").CellAppearance.FontData.Bold = DefaultableBoolean.True
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("ar_jmj").CellAppearance.FontData.Bold = DefaultableBoolean.False
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("rs_popust").CellAppearance.FontData.Bold = DefaultableBoolean.False
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("rs_cijena").CellAppearance.FontData.Bold = DefaultableBoolean.False
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("rs_kolicina").CellAppearance.FontData.Bold = DefaultableBoolean.True
            UltraGrid_Main_1.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.FontData.Bold = DefaultableBoolean.True

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("25011197234218" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same row-selection behaviour as UltraGrid_Main_1, with its own log code.
    ''' </summary>
    Private Sub UltraGrid_Main_2_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main_2.AfterRowActivate
        Try
            UltraGrid_Main_2.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2501119770017" & vbCrLf & ex.ToString)

        End Try
    End Sub

End Class
