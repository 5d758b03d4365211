' Part of a form that lists detailed warehouse stock in a grid, with a bottom row of 13 buttons
' and a search panel above it. Clicks are routed to StartOption_ methods, and navigation is passed
' to shared grid helpers. Search text comes from grid keystrokes or a modal touch keyboard, is
' mirrored in lbl_search and stored on var_CurrentObj. ApplyFilter then combines it with
' var_CurrentObj.Filter_Main_Index into one RowFilter and refreshes the count and total labels.
' Every handler catches its own exceptions and logs them with a distinct numeric code instead of
' rethrowing.
Partial Public Class frm_Skladiste_Report_SKLADISTE_DETALJNO
    Inherits System.Windows.Forms.Form

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            'na donji panel postoji 13 botuna:
            Dim var_BotunaUkupno As Integer = 13
            Dim var_Width As Integer = Panel_Bottom_Buttons.Width
            Dim var_Height As Integer = Panel_Bottom_Buttons.Height
            ' The panel width minus the 12 gaps is split evenly and CInt rounds to whole pixels.
            ' For example, a 1000 px panel with a gap of 4 gives (1000 - 48) / 13 = 73.23, so each
            ' button is 73 wide.
            Dim var_WidthOneButton As Integer = CInt((var_Width - (var_BotunaUkupno - 1) * (var_RazmakIzmedjuBotuna)) / var_BotunaUkupno)
            UltraButton_Graf.Width = var_WidthOneButton
            UltraButton_Graf_Text.Width = var_WidthOneButton
            UltraButton_Graf_All.Width = var_WidthOneButton
            UltraButton_Graf_Plus.Width = var_WidthOneButton
            UltraButton_Graf_Minus.Width = var_WidthOneButton
            UltraButton_Graf_LeftAll.Width = var_WidthOneButton
            UltraButton_Graf_Left.Width = var_WidthOneButton
            UltraButton_Graf_Right.Width = var_WidthOneButton
            UltraButton_Graf_RightAll.Width = var_WidthOneButton

            UltraButton_Redoslijed.Width = var_WidthOneButton
            UltraButton_Filter.Width = var_WidthOneButton

            UltraButton_Tisak.Width = var_WidthOneButton
            UltraButton_Cancel.Width = var_WidthOneButton

            ' The left-to-right order is Redoslijed, Filter, nine Graf buttons, Tisak, Cancel.
            ' Slot n starts at n * (width + gap), and each button keeps its current Y.
            UltraButton_Redoslijed.Location = New Point(0, UltraButton_Redoslijed.Location.Y)
            UltraButton_Filter.Location = New Point(1 * var_WidthOneButton + 1 * var_RazmakIzmedjuBotuna, UltraButton_Filter.Location.Y)

            UltraButton_Graf.Location = New Point(2 * var_WidthOneButton + 2 * var_RazmakIzmedjuBotuna, UltraButton_Graf.Location.Y)
            UltraButton_Graf_Text.Location = New Point(3 * var_WidthOneButton + 3 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Text.Location.Y)
            UltraButton_Graf_All.Location = New Point(4 * var_WidthOneButton + 4 * var_RazmakIzmedjuBotuna, UltraButton_Graf_All.Location.Y)
            UltraButton_Graf_Plus.Location = New Point(5 * var_WidthOneButton + 5 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Plus.Location.Y)
            UltraButton_Graf_Minus.Location = New Point(6 * var_WidthOneButton + 6 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Minus.Location.Y)
            UltraButton_Graf_LeftAll.Location = New Point(7 * var_WidthOneButton + 7 * var_RazmakIzmedjuBotuna, UltraButton_Graf_LeftAll.Location.Y)
            UltraButton_Graf_Left.Location = New Point(8 * var_WidthOneButton + 8 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Left.Location.Y)
            UltraButton_Graf_Right.Location = New Point(9 * var_WidthOneButton + 9 * var_RazmakIzmedjuBotuna, UltraButton_Graf_Right.Location.Y)
            UltraButton_Graf_RightAll.Location = New Point(10 * var_WidthOneButton + 10 * var_RazmakIzmedjuBotuna, UltraButton_Graf_RightAll.Location.Y)

            UltraButton_Tisak.Location = New Point(11 * var_WidthOneButton + 11 * var_RazmakIzmedjuBotuna, UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New Point(12 * var_WidthOneButton + 12 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
            ' Cancel's earlier width is overwritten so that it absorbs the rounding remainder and
            ' the row reaches the panel's right edge. In the 1000 px example Cancel starts at 12 *
            ' 73 + 48 = 924 and becomes 76 wide.
            UltraButton_Cancel.Width = var_Width - UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_log_ErrorFileWrite("43887010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Search_Resize(sender As Object, e As EventArgs) Handles panel_pretraga.Resize
        Try
            Dim var_Width As Integer = panel_pretraga.Width
            ' Each label takes half the panel less 10 px. At width 400 both are 190 wide, at x = 5
            ' and x = 205, leaving 5 px at each edge and 10 px between them. The division yields a
            ' Double that is implicitly converted to Integer.
            lbl_stat_5.Width = (var_Width / 2) - 10
            lbl_search.Width = (var_Width / 2) - 10

            lbl_stat_5.Location = New Point(5, 0)
            lbl_search.Location = New Point((var_Width / 2) + 5, 0)
        Catch ex As Exception
            mod_log_ErrorFileWrite("3298231" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_down.Click, UltraButton_down.Click, UltraButton_up.Click, UltraButton_page_up.Click
        Try
            ' One handler serves all four navigation buttons. The clicked button's Name is what
            ' reaches the helper, so renaming one of these buttons changes what the helper
            ' receives.
            Dim var_sender As Infragistics.Win.Misc.UltraButton
            var_sender = sender
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, var_sender.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("43887011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' The keyboard opens with an empty starting string and is shown modally, so the result
            ' is read only after it closes.
            memFrm_Touch_Keyboard_FULL.SetData("", 20, str_Admin_ListBig_KeyboardMsg)
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                ' In advanced search the typed string replaces the whole search text and the grid
                ' is filtered again. Otherwise only its first character is used to jump to a row
                ' by article name.
                If varConfig_ADVANCED_SEARCH = True Then
                    lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                Else
                    ' The empty-string guard is needed because Substring(0, 1) throws on an empty
                    ' string.
                    If memFrm_Touch_Keyboard_FULL.keyboard_string <> "" Then
                        mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", memFrm_Touch_Keyboard_FULL.keyboard_string.Substring(0, 1))
                    End If
                End If
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("43323312" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Filter_Click(sender As Object, e As EventArgs) Handles UltraButton_Filter.Click
        Try
            ' Filter, order (Redoslijed) and print (Tisak) each delegate to their StartOption_
            ' method.
            StartOption_FILTER()
        Catch ex As Exception
            mod_log_ErrorFileWrite("43893012" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Redoslijed_Click(sender As Object, e As EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            StartOption_REDOSLIJED()
        Catch ex As Exception
            mod_log_ErrorFileWrite("43887012" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Tisak_Click(sender As Object, e As EventArgs) Handles UltraButton_Tisak.Click
        Try
            StartOption_PRINT()
        Catch ex As Exception
            mod_log_ErrorFileWrite("43887013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Setting DialogResult on a form shown with ShowDialog closes it and returns Cancel to
            ' the caller.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("43887014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Graf_AllButtons_Click(sender As Object, e As EventArgs) Handles UltraButton_Graf.Click, UltraButton_Graf_Text.Click, _
                                                                                            UltraButton_Graf_All.Click, UltraButton_Graf_Plus.Click, _
                                                                                            UltraButton_Graf_Minus.Click, UltraButton_Graf_Left.Click, _
                                                                                            UltraButton_Graf_LeftAll.Click, UltraButton_Graf_Right.Click, _
                                                                                            UltraButton_Graf_RightAll.Click
        Try
            Dim var_sender As Infragistics.Win.Misc.UltraButton
            var_sender = sender

            ' Dispatch is by the exact Name string, so each Case literal must match the designer
            ' name. A handler-listed button whose name matches no Case does nothing.
            Select Case var_sender.Name
                Case "UltraButton_Graf"
                    StartOption_Graf()
                Case "UltraButton_Graf_Text"
                    StartOption_Graf_TEXT()
                Case "UltraButton_Graf_All"
                    StartOption_Graf_ALL()
                Case "UltraButton_Graf_Plus"
                    StartOption_Graf_PLUS()
                Case "UltraButton_Graf_Minus"
                    StartOption_Graf_MINUS()
                Case "UltraButton_Graf_Left"
                    StartOption_Graf_LEFT()
                Case "UltraButton_Graf_LeftAll"
                    StartOption_Graf_LEFT_ALL()
                Case "UltraButton_Graf_Right"
                    StartOption_Graf_RIGHT()
                Case "UltraButton_Graf_RightAll"
                    StartOption_Graf_RIGHT_ALL()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("43887015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            ' Each printable key is appended to the search text and the filter is reapplied on
            ' every keystroke. Control characters such as backspace are skipped here and handled
            ' in KeyUp.
            If varConfig_ADVANCED_SEARCH = True Then
                If Char.IsControl(e.KeyChar) = False Then
                    lbl_search.Text = lbl_search.Text & e.KeyChar.ToString
                    Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                End If
            Else
                ' Without advanced search every key, control characters included, goes to the
                ' first-letter row jump on the article name column.
                mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", e.KeyChar)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("2004500203" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try

            If varConfig_ADVANCED_SEARCH = True Then
                Dim kk As Integer = e.KeyValue
                Select Case kk
                    ' KeyValue 8 is backspace. The last character is removed and the filter is
                    ' reapplied.
                    Case 8 'backspace
                        ' The guard keeps Substring from receiving a negative length when the
                        ' search text is already empty.
                        If lbl_search.Text <> "" Then
                            lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                            Grid_START_SEARCH_ADVANCED_MAIN(lbl_search.Text)
                        End If
                End Select
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("2004500202" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Sub Grid_START_SEARCH_ADVANCED_MAIN(ByVal search_text As String)
        Try
            ' The text is stored on var_CurrentObj before ApplyFilter runs, because ApplyFilter
            ' reads it from there and joins it with the current main filter choice.
            var_CurrentObj.Filter_Search_Text = search_text
            ApplyFilter()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2004500201" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Sub ApplyFilter()
        Try
            Dim TheFilter As String = ""

            ' Indexes 1 to 3 select a stock condition: below the article minimum, negative, or
            ' positive. Any other index applies no stock condition.
            Select Case var_CurrentObj.Filter_Main_Index
                Case 1
                    TheFilter = "kol_stanje < ar_min_kol"
                Case 2
                    TheFilter = "kol_stanje < 0"
                Case 3
                    TheFilter = "kol_stanje > 0"
                Case Else
                    TheFilter = ""
            End Select


            ' " AND " is added only when both parts are present, so neither part alone leaves a
            ' dangling operator.
            If TheFilter <> "" And var_CurrentObj.Filter_Search_Text <> "" Then
                TheFilter = TheFilter & " AND "
            End If

            If var_CurrentObj.Filter_Search_Text <> "" Then
                ' Quotes are doubled for the string literal, and [, * and % are wrapped in
                ' brackets so LIKE matches them literally. "[" must be replaced first, or the
                ' brackets added for * and % would be escaped again. For example, index 2 with
                ' search "50%" gives: kol_stanje < 0 AND ar_naziv LIKE'%50[%]%'
                TheFilter = TheFilter & "ar_naziv LIKE'%" & Replace(Replace(Replace(Replace(var_CurrentObj.Filter_Search_Text, "'", "''"), "[", "[[]"), "*", "[*]"), "%", "[%]") & "%'"
            End If


            ' An empty filter string shows every row of the view.
            var_CurrentObj.DView_STANJE_SKLADISTA.RowFilter = TheFilter

            ' The label shows the description stored on var_CurrentObj, not the generated
            ' expression.
            lbl_filter.Text = str_PT_FILTER & " " & var_CurrentObj.Filter_Main_Description

            RedisplayGridForeColor()
            ' The count is read from the grid's rows after the new filter is set.
            lbl_ListCount.Text = frm_StanjeSklad_CountLabel & " " & UltraGrid_Main.Rows.Count
            var_CurrentObj.Recalculate_TOTALS()
            ' The format adds group separators and two decimals, so 1234567.5 shows as
            ' 1,234,567.50 with the current culture's separators.
            lbl_total_nab_po_vpc.Text = var_CurrentObj.Total_Stanje_Nabava_VPC.ToString("####,##0.00")
            lbl_total_po_vpc.Text = var_CurrentObj.Total_Stanje_VPC.ToString("####,##0.00")
            lbl_total_po_mpc.Text = var_CurrentObj.Total_Stanje_MPC.ToString("####,##0.00")
        Catch ex As Exception
            mod_log_ErrorFileWrite("2004500200" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Activating a row also selects it, so the selected-row appearance set below applies
            ' to it.
            UltraGrid_Main.ActiveRow.Selected = True
            ' Negative stock gets the skin's error colors; zero and positive stock get the normal
            ' selection colors. The appearance lives on the layout Override, so it changes the
            ' look of every selected row, not only this one.
            Select Case mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("kol_stanje").Value)
                Case Is < 0
                    UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRowError_ForeColor
                    UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRowError_BackColor
                    UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_SelRowError_BackColor2
                Case Else
                    UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_ForeColor
                    UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor
                    UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor2
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("43887016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are first hidden and made read-only, so only the columns configured
            ' below carry the settings given here.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)


            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' Two header lines let the headers built with vbNewLine show on two rows.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            ' Arguments are column key, header, number format, width, two alignments, and position
            ' 0 to 13. Prices and values use N2, and quantities use N3.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 50, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA_ARTIKLA_1 & vbNewLine & str_GridHeader_GRUPA_ARTIKLA_2, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", str_GridHeader_PDV_GRUPA, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_min_kol", str_GridHeader_MIN & vbNewLine & str_GridHeader_KOL, "N2", 65, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pros_nab_vpc", str_GridHeader_PROS_NAB_VPC_1 & vbNewLine & str_GridHeader_PROS_NAB_VPC_2, "N2", 74, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "vpc", str_GridHeader_CIJENA & vbNewLine & str_GridHeader_VPC, "N2", 76, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "mpc", str_GridHeader_CIJENA & vbNewLine & str_GridHeader_MPC, "N2", 76, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "kol_ulaz", str_GridHeader_ULAZNA_KOLICINA_1 & vbNewLine & str_GridHeader_ULAZNA_KOLICINA_2, "N3", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "kol_izlaz", str_GridHeader_IZLAZNA_KOLICINA_1 & vbNewLine & str_GridHeader_IZLAZNA_KOLICINA_2, "N3", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 10)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "kol_stanje", str_GridHeader_STANJE_NA_SKLADISTU_1 & vbNewLine & str_GridHeader_STANJE_NA_SKLADISTU_2, "N3", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 11)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "stanje_VPC", str_GridHeader_FIN_STANJE_PO_VPC_1 & vbNewLine & str_GridHeader_FIN_STANJE_PO_VPC_2, "N2", 84, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 12)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "stanje_MPC", str_GridHeader_FIN_STANJE_PO_MPC_1 & vbNewLine & str_GridHeader_FIN_STANJE_PO_MPC_2, "N2", 84, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 13)

        Catch ex As Exception
            mod_log_ErrorFileWrite("43887018" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
