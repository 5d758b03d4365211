' Drives the bill-entry screen of this point-of-sale user control. It builds the F6/F7 shortcut
' hint from configured custom options, binds the current bill to the grid and total labels,
' applies skin styling, routes function keys to operations, and shows the date and time.
' START_WORK stores the bill in v_Current_RACUN, which ReDisplay_TotalValues and the F5 handler
' then read, so START_WORK must run before those. PopustDisplay_ColorFlag remembers which discount
' display mode was last applied so that restyling happens only when the mode changes. Each method
' catches its own exceptions and writes them to the error log under a distinct code, so a failure
' leaves the screen partly updated rather than stopping the caller.
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid


Partial Public Class UserControl_DJELATNIK_PC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds one hint line from two configured options: the first is shown under F6 and the second
    ''' under F7. A value with no matching Case adds nothing. For example, CustomOption_1 =
    ''' KALKULATOR and CustomOption_2 = LADICA give "F6 - " &amp; str_F_KALKULATOR &amp; "    F7 - "
    ''' &amp; str_F_LADICA. With only the second option set, the result starts directly with "F7 -
    ''' ".
    ''' </summary>
    Public Sub INIT_BaseOnUserSettings()
        Try
            Dim var_line_text As String = ""
            Select Case varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum
                Case Is = Enum_CUSTOM_OPTIONS.KALKULATOR
                    var_line_text = "F6 - " & str_F_KALKULATOR
                Case Is = Enum_CUSTOM_OPTIONS.LADICA
                    var_line_text = "F6 - " & str_F_LADICA
                Case Is = Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    var_line_text = "F6 - " & str_F_ZAKLJUCAK_VRSTE_PLACANJA
                Case Is = Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA
                    var_line_text = "F6 - " & str_F_ZAKLJUCAK_GOTOVINA
                Case Is = Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE
                    var_line_text = "F6 - " & str_F_ZAKLJUCAK_KARTICE
                Case Is = Enum_CUSTOM_OPTIONS.POPUST_RACUN
                    var_line_text = "F6 - " & str_F_POPUST_NA_RACUN
                Case Is = Enum_CUSTOM_OPTIONS.POPUST_STAVKA
                    var_line_text = "F6 - " & str_F_POPUST_NA_STAVKU
                Case Is = Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA
                    var_line_text = "F6 - " & str_F_NAPOMENA_STAVKA
                Case Is = Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA
                    var_line_text = "F6 - " & str_F_RACUN_NAPOMENA
                Case Is = Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA
                    var_line_text = "F6 - " & str_F_CIJENA_ARTIKLA
                Case Is = Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA
                    var_line_text = "F6 - " & str_F_POPUSTNE_CIJENE
                Case Is = Enum_CUSTOM_OPTIONS.IZVJESTAJI
                    var_line_text = "F6 - " & str_F_IZVJESTAJI
                Case Is = Enum_CUSTOM_OPTIONS.PONUDE
                    var_line_text = "F6 - " & str_F_PONUDE
                Case Is = Enum_CUSTOM_OPTIONS.TVRTKE
                    var_line_text = "F6 - " & str_F_TVRTKE
                Case Is = Enum_CUSTOM_OPTIONS.FISKALIZACIJA
                    var_line_text = "F6 - " & str_F_FISKALIZACIJA
                Case Is = Enum_CUSTOM_OPTIONS.VAGA_KOLICINA
                    var_line_text = "F6 - " & str_F_KOLICINA_SA_VAGE
                Case Is = Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE
                    var_line_text = "F6 - " & str_F_OSTATAK_ZA_VRACANJE
                Case Is = Enum_CUSTOM_OPTIONS.NAPOJNICE
                    var_line_text = "F6 - " & str_F_NAPOJNICE
                Case Is = Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    var_line_text = "F6 - " & str_F_TIP_RACUNA

            End Select
            ' The four-space separator is added only when an F6 part exists, so an F7-only hint
            ' has no leading gap.
            If var_line_text <> "" Then
                var_line_text += "    "
            End If

            ' The list of cases matches the F6 block, so an option added to the enum must be added
            ' to both blocks to show under either key.
            Select Case varConfig_CUSTOM_OPTIONS.CustomOption_2_Enum
                Case Is = Enum_CUSTOM_OPTIONS.KALKULATOR
                    var_line_text += "F7 - " & str_F_KALKULATOR
                Case Is = Enum_CUSTOM_OPTIONS.LADICA
                    var_line_text += "F7 - " & str_F_LADICA
                Case Is = Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    var_line_text += "F7 - " & str_F_ZAKLJUCAK_VRSTE_PLACANJA
                Case Is = Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA
                    var_line_text += "F7 - " & str_F_ZAKLJUCAK_GOTOVINA
                Case Is = Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE
                    var_line_text += "F7 - " & str_F_ZAKLJUCAK_KARTICE
                Case Is = Enum_CUSTOM_OPTIONS.POPUST_RACUN
                    var_line_text += "F7 - " & str_F_POPUST_NA_RACUN
                Case Is = Enum_CUSTOM_OPTIONS.POPUST_STAVKA
                    var_line_text += "F7 - " & str_F_POPUST_NA_STAVKU
                Case Is = Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA
                    var_line_text += "F7 - " & str_F_NAPOMENA_STAVKA
                Case Is = Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA
                    var_line_text += "F7 - " & str_F_RACUN_NAPOMENA
                Case Is = Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA
                    var_line_text += "F7 - " & str_F_CIJENA_ARTIKLA
                Case Is = Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA
                    var_line_text += "F7 - " & str_F_POPUSTNE_CIJENE
                Case Is = Enum_CUSTOM_OPTIONS.IZVJESTAJI
                    var_line_text += "F7 - " & str_F_IZVJESTAJI
                Case Is = Enum_CUSTOM_OPTIONS.PONUDE
                    var_line_text += "F7 - " & str_F_PONUDE
                Case Is = Enum_CUSTOM_OPTIONS.TVRTKE
                    var_line_text += "F7 - " & str_F_TVRTKE
                Case Is = Enum_CUSTOM_OPTIONS.FISKALIZACIJA
                    var_line_text += "F7 - " & str_F_FISKALIZACIJA
                Case Is = Enum_CUSTOM_OPTIONS.VAGA_KOLICINA
                    var_line_text += "F7 - " & str_F_KOLICINA_SA_VAGE
                Case Is = Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE
                    var_line_text += "F7 - " & str_F_OSTATAK_ZA_VRACANJE
                Case Is = Enum_CUSTOM_OPTIONS.NAPOJNICE
                    var_line_text += "F7 - " & str_F_NAPOJNICE
                Case Is = Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    var_line_text += "F7 - " & str_F_TIP_RACUNA
            End Select

            ' Trim drops the trailing separator left when only F6 is configured. When neither
            ' option matches, the label becomes empty. Only lbl_F_option_2 is written here.
            lbl_F_option_2.Text = var_line_text.Trim

        Catch ex As Exception
            ' On error the label keeps whatever text it had before.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119769922" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Base parameter settings
    ''' </summary>
    ''' <param name="InObj">Object of vars for this function - cls_main_RACUN object</param>
    Public Sub START_WORK(ByVal InObj As cls_main_RACUN)
        Try
            ' The bill object is kept by reference, so the grid, totals and later key actions all
            ' work on this same instance.
            v_Current_RACUN = InObj

            lbl_djelatnik.Text = v_Current_RACUN.Djelatnik_Name

            ' In VB a Nothing string compares equal to "", so a missing note also hides both note
            ' labels and clears the text.
            If v_Current_RACUN.Napomena <> "" Then
                lbl_napomena_static.Visible = True
                lbl_napomena.Visible = True
                lbl_napomena.Text = v_Current_RACUN.Napomena
            Else
                lbl_napomena_static.Visible = False
                lbl_napomena.Visible = False
                lbl_napomena.Text = ""
            End If

            ' A new Tahoma font is built on each call from the configured PC grid size, so a
            ' changed setting takes effect the next time a bill is started.
            UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_PC, FontStyle.Regular)
            ' The grid shows the bill's item view directly, so edits in the grid change the bill's
            ' items.
            UltraGrid_Main.DataSource = v_Current_RACUN.StavkeRacunaDView

            ' Totals are recalculated before ReDisplay_TotalValues so the labels never show stale
            ' amounts from the previous state of the bill.
            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ReDisplay_TotalValues()

            Me.UltraGrid_Main_NEW_ROW_CELL()

            ' The customer display gets the grand total in the same format as the labels. For
            ' example, 1234.5 shows as 1,234.50 and 0 as 0.00, using the current culture's
            ' separators.
            mod_DISPLAY_KUPAC.DisplayKupacObj.DISPLAY_TEXT_UPDOWN2("", str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes all total labels, then switches between a no-discount mode and a discount mode. The
    ''' mode is chosen by exact equality of the pre-discount total and the final total.
    ''' </summary>
    Private Sub ReDisplay_TotalValues()
        Try
            lbl_pov_nak.Text = v_Current_RACUN.Total_Povratna_Naknada.ToString("####,##0.00")
            lbl_Price_BezPopusta.Text = v_Current_RACUN.Total_Bez_Popusta.ToString("####,##0.00")
            lbl_PDV_total.Text = v_Current_RACUN.Total_PDV.ToString("####,##0.00")
            lbl_TotalPrice.Text = v_Current_RACUN.Total_Ukupno.ToString("####,##0.00")
            lbl_discount.Text = v_Current_RACUN.Popust.ToString("####,##0.00") & " %"

            ' Equal totals mean no discount has been applied. For example, 100.00 and 100.00
            ' select the plain mode, while 100.00 and 90.00 select the discount mode.
            If v_Current_RACUN.Total_Bez_Popusta = v_Current_RACUN.Total_Ukupno Then
                ' Flag value 1 means plain mode is already applied, so colours and visibility are
                ' left alone. Any other value, including 2, triggers the switch below.
                If PopustDisplay_ColorFlag = 1 Then

                Else
                    PopustDisplay_ColorFlag = 1
                    lbl_pov_nak.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Main

                    lbl_discount.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Main
                    lbl_Price_BezPopusta.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Main
                    lbl_djelatnik.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Main
                    lbl_napomena.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Main
                    lbl_PDV_total.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Main
                    lbl_TotalPrice.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Main

                    ' The discount and pre-discount labels, with their captions, are hidden
                    ' because they would only repeat the total.
                    lbl_discount_stat.Visible = False
                    lbl_iznos_bez_popusta_static.Visible = False

                    lbl_discount.Visible = False
                    lbl_Price_BezPopusta.Visible = False

                    ' These texts are cleared only on the switch into plain mode. Later calls in
                    ' the same mode still write amounts into the labels while they stay hidden.
                    lbl_discount.Text = ""
                    lbl_Price_BezPopusta.Text = ""

                End If
            Else
                ' Flag value 2 means discount mode is already styled, so repeated recalculations
                ' during editing do not reapply colours.
                If PopustDisplay_ColorFlag = 2 Then

                Else
                    PopustDisplay_ColorFlag = 2
                    ' Every amount label, and the employee and note labels, take the discount
                    ' colour so the whole bottom area signals a discounted bill.
                    lbl_pov_nak.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Popust

                    lbl_discount.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Popust
                    lbl_Price_BezPopusta.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Popust
                    lbl_djelatnik.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Popust
                    lbl_napomena.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Popust
                    lbl_PDV_total.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Popust
                    lbl_TotalPrice.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Popust

                    ' Showing the discount labels again reveals the texts written at the top of
                    ' this method on this call.
                    lbl_discount_stat.Visible = True
                    lbl_iznos_bez_popusta_static.Visible = True

                    lbl_discount.Visible = True
                    lbl_Price_BezPopusta.Visible = True

                End If
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760003" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Re-fits the font whenever the object type or object name label changes size or text. The
    ''' branch is chosen by the control's Name string, so renaming either control silently stops its
    ''' re-fitting.
    ''' </summary>
    Private Sub lbl_ALL_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_ObjektType.Resize, lbl_ObjektName.Resize, lbl_ObjektType.TextChanged, lbl_ObjektName.TextChanged
        Try
            Dim objSender As Infragistics.Win.Misc.UltraLabel
            objSender = CType(sender, Infragistics.Win.Misc.UltraLabel)

            Select Case objSender.Name
                Case Is = "lbl_ObjektType"
                    ' The type label is passed 24 and the name label 34, so the two labels are
                    ' fitted with different values.
                    mod_public_Update_LabelFont_ToFit(objSender, 24)

                Case Is = "lbl_ObjektName"
                    mod_public_Update_LabelFont_ToFit(objSender, 34)
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760004" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Applies the current skin to the control and its child controls. Each label is sent to the
    ''' helper for its role: static, F-option, bottom caption, main value, error or discount.
    ''' </summary>
    Public Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_UC.Main_Panel_BackColor_1
            Me.ForeColor = ObjSkin_UC.Labels_ForeColor_Main
            SET_GUI_UC_ULTRA_PANEL_MAIN(panel_back_1)
            ' panel_back_2 is styled twice in order, so wherever the transparent style sets the
            ' same properties, it overrides the second-main style.
            SET_GUI_UC_ULTRA_PANEL_MAIN_2(panel_back_2)
            SET_GUI_UC_ULTRA_PANEL_TRANSPARENT(panel_back_2)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_ObjektName)

            SET_GUI_UC_ULTRA_LABEL_STATIC_3(lbl_date)
            SET_GUI_UC_ULTRA_LABEL_STATIC_3(lbl_Time)
            SET_GUI_UC_ULTRA_LABEL_STATIC_3(lbl_ObjektType)


            SET_GUI_UC_ULTRA_LABEL_STATIC_3(lbl_plavo)


            SET_GUI_UC_ULTRA_PICTUREBOX_TRANSPARENT(PictureBox_BLUEPOS)


            SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_licence_expire)

            SET_GUI_UC_ULTRA_LABEL_POPUST(lbl_popust)


            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_fiskalizacija_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_certifikat_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nap_uredaj_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nap_posl_prostor_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_racuni_info)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_napojnice_info)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_eracuni_info)


            SET_GUI_UC_ULTRA_LABEL_F_OPTION(lbl_F_option_1)
            SET_GUI_UC_ULTRA_LABEL_F_OPTION(lbl_F_option_2)
            SET_GUI_UC_ULTRA_LABEL_F_OPTION(lbl_F_option_3)
            SET_GUI_UC_ULTRA_LABEL_BOTTOM(lbl_discount_stat)
            SET_GUI_UC_ULTRA_LABEL_BOTTOM(lbl_iznos_bez_popusta_static)
            SET_GUI_UC_ULTRA_LABEL_BOTTOM(lbl_djel_static)
            SET_GUI_UC_ULTRA_LABEL_BOTTOM(lbl_napomena_static)
            SET_GUI_UC_ULTRA_LABEL_BOTTOM(lbl_pov_nak_static)
            SET_GUI_UC_ULTRA_LABEL_BOTTOM(lbl_pdv_static)
            SET_GUI_UC_ULTRA_LABEL_BOTTOM(lbl_pred_racun_broj_stat)
            SET_GUI_UC_ULTRA_LABEL_BOTTOM(lbl_pred_racun_iznos_stat)

            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_discount)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_Price_BezPopusta)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_djelatnik)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_napomena)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_pov_nak)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_PDV_total)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_TotalPrice)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_pred_racun_broj)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_pred_racun_iznos)
            ' The grid is styled last, after the panels that contain it.
            SET_GUI_UC_ULTRA_GRID_PC(UltraGrid_Main)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760005" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Handle keyinput event in order to use short cut keys
    ''' </summary>
    Public Sub UC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Alt combinations are ignored so they pass through to other handling instead of
            ' firing shortcuts.
            If e.Alt Then
                Exit Sub
            End If

            ' While the bill-closing process is active, every shortcut below is blocked. This
            ' prevents starting a second close or editing items during the close.
            If varConfig_ZAKLJUCAK_RACUNA_AKTIVNO Then
                Exit Sub
            End If

            Select Case e.KeyCode
                ' Escape leaves the screen only when no grid cell is being edited. While a cell is
                ' in edit mode, the key is left unhandled for the grid to use.
                Case Is = System.Windows.Forms.Keys.Escape
                    If UltraGrid_Main.ActiveCell IsNot Nothing Then
                        If Not UltraGrid_Main.ActiveCell.IsInEditMode Then
                            e.Handled = True
                            StartOptionMain_POVRATAK()
                        End If
                    Else
                        e.Handled = True
                        StartOptionMain_POVRATAK()
                    End If

                ' Only the Escape branch sets e.Handled. The other keys remain unhandled after
                ' their action runs.
                Case Is = System.Windows.Forms.Keys.F1
                    StartOption_STAVKA_RACUNA_OPCIJE()
                Case Is = System.Windows.Forms.Keys.F2

                    ' F2 opens one of two menus, chosen by the mod_CUSTOM flag.
                    If mod_CUSTOM.mod_custom_SOLSATO_IS_USED Then
                        StartOption_SOLSATO_IZBORNIK()

                    Else
                        StartSelectedOption_IZBORNIK()
                    End If
                Case Is = System.Windows.Forms.Keys.F3
                    ' F3 starts article entry with the character '0' passed as its initial input.
                    StartOption_UNOS_ARTIKLA("0"c)
                Case Is = System.Windows.Forms.Keys.F4
                    StartSelectedOption_ZAKLJUCAK_RACUNA_OPCIJE()
                Case Is = System.Windows.Forms.Keys.F5
                    ' The shared close-info object is reset before every F5 close, so settings
                    ' from an earlier close do not carry over.
                    mod_ZAKLJUCAK.Pub_ZakljucakInfoObj.ResetAll()
                    ' When configuration makes choosing a payment method mandatory, the close is
                    ' flagged to require that choice.
                    If varConfig_RAD_RACUNI.varConfig_OBAVEZAN_ODABIR_PLACANJA Then
                        Pub_ZakljucakInfoObj.Is_Vrsta_placanja = True
                    End If
                    StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, Pub_ZakljucakInfoObj)

                ' F6 and F7 run the custom options whose names INIT_BaseOnUserSettings shows in
                ' the hint label.
                Case Is = System.Windows.Forms.Keys.F6

                    StartSelectedOption_CUSTOM_1()

                Case Is = System.Windows.Forms.Keys.F7

                    StartSelectedOption_CUSTOM_2()

                Case Is = System.Windows.Forms.Keys.F8
                    StartOption_BRISI_STAVKU()

                Case Is = System.Windows.Forms.Keys.F9
                    StartOption_BRISI_SVE_STAVKE()

                Case Is = System.Windows.Forms.Keys.F10
                    ' Any pending cell edit is committed to the bill before the calculator dialog
                    ' opens, so the dialog does not leave an edit half-finished.
                    UltraGrid_Main_EXIT_EDIT_AND_UPDATE()
                    ' ShowDialog blocks this handler until the shared calculator form is closed.
                    mod_STARTUP.memFrm_Calculator.ShowDialog()

                Case Is = System.Windows.Forms.Keys.F11
                    StartSelectedOption_AKCIJE()

                Case Is = System.Windows.Forms.Keys.F12
                    ' A new printer object is created for each F12 press from the POS printer
                    ' settings. The print index PRINT___L_A_D_I_C_A is passed with no further
                    ' arguments.
                    Dim PrintObjTest As New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                    PrintObjTest.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT___L_A_D_I_C_A, Nothing, Nothing, Nothing)
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits one timestamp into two labels. HH gives a 24-hour clock, so an afternoon hour shows
    ''' as 14 rather than 02.
    ''' </summary>
    Public Sub SetTime(ByVal InTime As Date)
        Try
            lbl_date.Text = InTime.ToString("dd.MM.yyyy")
            lbl_Time.Text = InTime.ToString("HH:mm:ss")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119760007" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
