' Applies the shared skin to the form that lists the items of an izdatnica, and arranges its
' controls for the running program type. Display_GUI styles labels, the grid and buttons, then
' picks a layout: for the PC program type the grid fills the form, every on-screen button is
' hidden and the F-option labels are shown; otherwise the buttons are shown and those labels
' hidden. The two resize handlers split their panel into equal slots separated by
' var_RazmakIzmedjuBotuna, and the last button absorbs the rounding remainder. The bottom panel's
' layout depends on enum_FormMode, which must be set before that panel resizes. The grid handlers
' configure the visible columns, jump to a row by typed character, and keep the active row
' selected; every handler catches its own exceptions and logs them with a numeric code instead of
' rethrowing.
Imports BluePOSM.mod_PUBLIC_VARIABLES
Imports BluePOSM.mod_CONSTANTS

Partial Public Class frm_Skladiste_IZDATNICA_Item
    Inherits System.Windows.Forms.Form

#Region "GUI"
    Private Sub Display_GUI()
        Try
            ' Background first, so the labels styled below are drawn against the skin's form
            ' color.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' LABELS
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            ' The separator line takes the headline text color, so it matches lbl_main drawn just
            ' above.
            PanelLine.BackColor = ObjSkin_FORMS.Form_ForeColor_Headline

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_2)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_3)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_4)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_5)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_7)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_8)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_9)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_10)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_11)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_12)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_13)
            ' lbl_Stat_14 and lbl_Stat_15 get the headline style, not the static style used by the
            ' other lbl_Stat labels.
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_Stat_14)
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_Stat_15)


            Call SET_GUI_FORMS_LABEL_MAIN(lbl_broj)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_datum)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_opis)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_napomena)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Count_pov_naknada)
            ' The three Nabava totals use the description style, while the Zaduzenje totals below
            ' use the main style, so the two groups of figures look different.
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_Count_Nabava_OSNOVICA)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_Count_Nabava_PDV)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_Count_Nabava_UKUPNO)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Count_Zaduzenje_OSNOVICA)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Count_Zaduzenje_PDV)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Count_Zaduzenje_UKUPNO)

            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_opt_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_opt_2)


            ' GRID
            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            ' BUTTONS
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PonistiIzdatnicu)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_KnjizenjeIzdatnice)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_UpisStavke)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_UpisKaloOtpisa)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_IzmjenaStavke)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_BrisanjeStavke)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_DetaljiStavke)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_IzmjenaZaglavlja)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' Only the PC program type gets the grid-only layout; every other value of
            ' var_PROGRAM_TYPE_ENUM falls into the Else branch and gets the button layout.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                PanelMain2.Dock = DockStyle.Fill

                UltraGrid_Main.Dock = DockStyle.Fill
                Panel_Bottom_Buttons.Visible = False
                Panel_Buttons_UpDown.Visible = False
                UltraButton_Redoslijed.Visible = False
                UltraButton_PonistiIzdatnicu.Visible = False
                UltraButton_KnjizenjeIzdatnice.Visible = False
                UltraButton_UpisStavke.Visible = False
                UltraButton_UpisKaloOtpisa.Visible = False
                UltraButton_IzmjenaStavke.Visible = False
                UltraButton_BrisanjeStavke.Visible = False
                UltraButton_DetaljiStavke.Visible = False
                UltraButton_IzmjenaZaglavlja.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                ' In the PC layout the F-option labels take the place of the hidden buttons.
                lbl_F_opt_1.Visible = True
                lbl_F_opt_2.Visible = True

            Else
                ' The Else branch only toggles visibility; it does not set any Dock values.
                UltraButton_Redoslijed.Visible = True
                UltraButton_PonistiIzdatnicu.Visible = True
                UltraButton_KnjizenjeIzdatnice.Visible = True
                UltraButton_UpisStavke.Visible = True
                UltraButton_UpisKaloOtpisa.Visible = True
                UltraButton_IzmjenaStavke.Visible = True
                UltraButton_BrisanjeStavke.Visible = True
                UltraButton_DetaljiStavke.Visible = True
                UltraButton_IzmjenaZaglavlja.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                lbl_F_opt_1.Visible = False
                lbl_F_opt_2.Visible = False
            End If


        Catch ex As Exception
            ' Exceptions are logged with a fixed code plus the full exception text; any styling
            ' applied before the failure stays in place.
            Call mod_log_ErrorFileWrite("56340809" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region   'GUI


    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            ' Four slots, stacked vertically in this panel.
            Dim br_buttona As Integer = 4

            ' Despite its name, width holds the panel height here, because the up/down buttons are
            ' stacked top to bottom.
            Dim width As Integer = Panel_Buttons_UpDown.Height
            ' Assigning the Double result of "/" to an Integer rounds to the nearest whole number.
            ' Example with a height of 400 and a gap of 5: (400 - 3*5) / 4 = 96.25, which gives
            ' 96.
            Dim width_button As Integer = (width - ((br_buttona - 1) * var_RazmakIzmedjuBotuna)) / br_buttona

            UltraButton_page_up.Height = width_button
            UltraButton_up.Height = width_button
            UltraButton_down.Height = width_button
            UltraButton_page_down.Height = width_button

            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, width_button + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, (2 * width_button) + (2 * var_RazmakIzmedjuBotuna))
            ' Slot n starts at n*(button + gap), so with 96 and 5 the slots start at 0, 101, 202
            ' and 303.
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, (3 * width_button) + (3 * var_RazmakIzmedjuBotuna))
            ' The last button stretches to the panel's bottom edge. In the example it gets 400 -
            ' 303 = 97. When rounding went up instead, for example a height of 402 giving 96.75
            ' and therefore 97, it starts at 306 and shrinks to 96.
            UltraButton_page_down.Height = width - UltraButton_page_down.Location.Y

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("563408322" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            ' Only VIEW_READONLY gets the four-slot layout; every other mode, including any value
            ' added later, gets the ten-slot edit layout.
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    Call Panel_Bottom_Buttons_Resize_READ_ONLY()
                Case Else
                    Call Panel_Bottom_Buttons_Resize_EDIT()
            End Select


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("563408882" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "VELICINA PANELA BOTTOM BUTTONS"

    Private Sub Panel_Bottom_Buttons_Resize_READ_ONLY()
        Try
            ' The panel is split into four slots, but only three buttons are placed, in slots 1 to
            ' 3, so slot 0 on the left stays empty.
            Dim br_buttona As Integer = 4

            Dim width As Integer = Panel_Bottom_Buttons.Width
            Dim width_button As Integer = (width - ((br_buttona - 1) * var_RazmakIzmedjuBotuna)) / br_buttona

            UltraButton_Redoslijed.Width = width_button
            UltraButton_Tisak.Width = width_button
            UltraButton_Cancel.Width = width_button

            ' Redoslijed starts at slot 1, not at X = 0.
            UltraButton_Redoslijed.Location = New Point(width_button + var_RazmakIzmedjuBotuna, UltraButton_Redoslijed.Location.Y)
            UltraButton_Tisak.Location = New Point((2 * width_button) + (2 * var_RazmakIzmedjuBotuna), UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New Point((3 * width_button) + (3 * var_RazmakIzmedjuBotuna), UltraButton_Cancel.Location.Y)
            ' Cancel extends to the right edge, absorbing the rounding remainder in the same way
            ' as the vertical panel.
            UltraButton_Cancel.Width = width - UltraButton_Cancel.Location.X


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("25746789" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize_EDIT()
        Try
            ' Ten slots, one for each button sized below.
            Dim br_buttona As Integer = 10

            Dim width As Integer = Panel_Bottom_Buttons.Width
            ' Example with a width of 1000 and a gap of 4: (1000 - 9*4) / 10 = 96.4, which gives
            ' 96.
            Dim width_button As Integer = (width - ((br_buttona - 1) * var_RazmakIzmedjuBotuna)) / br_buttona

            UltraButton_Redoslijed.Width = width_button
            UltraButton_PonistiIzdatnicu.Width = width_button
            UltraButton_KnjizenjeIzdatnice.Width = width_button
            UltraButton_UpisKaloOtpisa.Width = width_button
            UltraButton_UpisStavke.Width = width_button
            UltraButton_IzmjenaStavke.Width = width_button
            UltraButton_BrisanjeStavke.Width = width_button
            UltraButton_DetaljiStavke.Width = width_button
            UltraButton_IzmjenaZaglavlja.Width = width_button
            UltraButton_Cancel.Width = width_button

            ' The on-screen order left to right is set by these X positions, not by the order of
            ' the Width assignments above: Redoslijed, UpisKaloOtpisa, UpisStavke, IzmjenaStavke,
            ' BrisanjeStavke, DetaljiStavke, IzmjenaZaglavlja, KnjizenjeIzdatnice,
            ' PonistiIzdatnicu, Cancel.
            UltraButton_Redoslijed.Location = New Point(0, UltraButton_Redoslijed.Location.Y)
            UltraButton_UpisKaloOtpisa.Location = New Point(width_button + var_RazmakIzmedjuBotuna, UltraButton_UpisKaloOtpisa.Location.Y)
            UltraButton_UpisStavke.Location = New Point((2 * width_button) + (2 * var_RazmakIzmedjuBotuna), UltraButton_UpisStavke.Location.Y)
            UltraButton_IzmjenaStavke.Location = New Point((3 * width_button) + (3 * var_RazmakIzmedjuBotuna), UltraButton_IzmjenaStavke.Location.Y)
            UltraButton_BrisanjeStavke.Location = New Point((4 * width_button) + (4 * var_RazmakIzmedjuBotuna), UltraButton_BrisanjeStavke.Location.Y)
            UltraButton_DetaljiStavke.Location = New Point((5 * width_button) + (5 * var_RazmakIzmedjuBotuna), UltraButton_DetaljiStavke.Location.Y)
            UltraButton_IzmjenaZaglavlja.Location = New Point((6 * width_button) + (6 * var_RazmakIzmedjuBotuna), UltraButton_IzmjenaZaglavlja.Location.Y)
            UltraButton_KnjizenjeIzdatnice.Location = New Point((7 * width_button) + (7 * var_RazmakIzmedjuBotuna), UltraButton_KnjizenjeIzdatnice.Location.Y)
            UltraButton_PonistiIzdatnicu.Location = New Point((8 * width_button) + (8 * var_RazmakIzmedjuBotuna), UltraButton_PonistiIzdatnicu.Location.Y)
            UltraButton_Cancel.Location = New Point((9 * width_button) + (9 * var_RazmakIzmedjuBotuna), UltraButton_Cancel.Location.Y)
            ' In the example, Cancel starts at 9*96 + 9*4 = 900 and is widened to 1000 - 900 =
            ' 100.
            UltraButton_Cancel.Width = width - UltraButton_Cancel.Location.X

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("25346789" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region 'VELICINA PANELA BOTTOM BUTTONS
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Makes the activated row also the selected one, so the highlight follows keyboard or
            ' mouse activation. If ActiveRow is Nothing, the resulting exception is only logged.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("56340811" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraGrid_Main_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            ' Only letters and digits trigger a search; spaces, punctuation and control characters
            ' such as Enter or Backspace return early. Char.IsNumber also accepts numeric
            ' characters outside 0-9.
            If Char.IsLetter(e.KeyChar) = False And Char.IsNumber(e.KeyChar) = False Then
                Exit Sub
            End If

            ' The typed character and the ar_naziv column name are passed to the shared helper, so
            ' the search always runs on that column regardless of which cell is active.
            Call mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", e.KeyChar)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("56340877" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            ' Runs before the per-column calls below, so their settings are applied after this
            ' one.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            ' The band caption is hidden, but column headers are kept and given two lines, because
            ' several header texts below are joined with vbNewLine into two rows.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            ' Arguments are the column key, header text, .NET format string, width in pixels, two
            ' horizontal alignments, and a final number that runs from 0 to 13 in the order of
            ' these calls.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 80, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 50, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)

            ' The is_kolicina column is formatted with N3 (three decimals, with group separators)
            ' while the amount columns use N2. Under a culture with a comma thousands separator,
            ' 1234.5 shows as 1,234.500 here and as 1,234.50 in an N2 column.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_kolicina", str_GridHeader_KOLICINA_U_JMJ_1 & vbNewLine & str_GridHeader_KOLICINA_U_JMJ_2, "N3", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_pros_nab_vpc", str_GridHeader_PROS_NAB_VPC_1 & vbNewLine & str_GridHeader_PROS_NAB_VPC_2, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_vpc", str_GridHeader_VPC, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", str_GridHeader_PDV & vbNewLine & str_GridHeader_GRUPA, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_mpc", str_GridHeader_MPC, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)

            ' The totals columns are given narrower widths than the price columns, and
            ' is_tot_pov_naknada is narrower still at 80.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_tot_pros_nab_vpc", str_GridHeader_UK_PO_PR_CIJENI_1 & vbNewLine & str_GridHeader_UK_PO_PR_CIJENI_2, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_tot_pov_naknada", str_GridHeader_POVR_NAK_1 & vbNewLine & str_GridHeader_POVR_NAK_2, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 10)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_tot_osnovica", str_GridHeader_UKUPNO & vbNewLine & str_GridHeader_VPC, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 11)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_tot_pdv", str_GridHeader_UKUPNO & vbNewLine & str_GridHeader_PDV, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 12)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_tot_ukupno", str_GridHeader_UKUPNO & vbNewLine & str_GridHeader_MPC, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 13)


        Catch ex As Exception
            ' A failure part-way leaves the columns configured up to that point and the rest as
            ' left by the reset call.
            Call mod_log_ErrorFileWrite("56340879" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
