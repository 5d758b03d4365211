' Configures how the invoice-item grid of this form looks, and lets the user pick an output action
' for the invoice. The InitializeLayout handler locks every column of the first band against
' editing. It also sets captions, number formats, alignment, font sizes and bold emphasis for
' columns addressed by fixed keys. Two configuration values drive parts of the layout: the touch
' font size and the decimal-quantity flag. StartOption_TISAK opens a selection dialog and sends
' control to one of five print or export routines, chosen by the index the dialog exposes.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Pregledi_RACUN_Item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the grid builds its layout for the bound data. Every step sits in one Try, and
    ''' each column is looked up by key. If a key is not present in band 0, that lookup throws, the
    ''' catch only logs, and none of the settings after that line are applied. The result is a grid
    ''' with a partial layout, not an error shown to the user.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Makes every column of band 0 read-only, whatever columns the data source supplies.
            ' NoEdit still lets a cell be activated, but its value cannot be changed.
            For Each column_tmp As UltraGridColumn In UltraGrid_Main.DisplayLayout.Bands(0).Columns
                column_tmp.CellActivation = Activation.NoEdit
            Next


            ' Hides the band's own caption bar while keeping the column headers that carry the
            ' captions set below.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' Base font size for the whole layout. Any column without its own cell font size below
            ' inherits this value; the per-column settings further down override it.
            UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Captions come from string fields defined elsewhere, so the text shown depends on
            ' what those fields hold when the layout runs. Each key such as "ar_sifra" must match
            ' a column name in the bound data exactly.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Header.Caption = str_UC_Djelatnik_GridHeader_SIFRA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").Header.Caption = str_UC_Djelatnik_GridHeader_SIFRA_KPD
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").Header.Caption = str_UC_Djelatnik_GridHeader_BARCODE
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Header.Caption = str_UC_Djelatnik_GridHeader_NAZIV
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Header.Caption = str_UC_Djelatnik_GridHeader_JMJ
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Header.Caption = str_UC_Djelatnik_GridHeader_PDV_GRUPA_NAME
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").Header.Caption = str_UC_Djelatnik_GridHeader_CIJ_B_POP
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").Header.Caption = str_UC_Djelatnik_GridHeader_POPUST
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").Header.Caption = str_UC_Djelatnik_GridHeader_CIJENA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Header.Caption = str_UC_Djelatnik_GridHeader_KOLICINA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").Header.Caption = str_UC_Djelatnik_GridHeader_IZNOS_BEZ_POPUSTA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pdv").Header.Caption = str_UC_Djelatnik_GridHeader_IZNOS_PDV
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").Header.Caption = str_UC_Djelatnik_GridHeader_IZNOS
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pov_naknada").Header.Caption = str_UC_Djelatnik_GridHeader_POVRATNA_NAKNADA

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").Header.Caption = str_UC_Djelatnik_GridHeader_POVRATNA_NAKNADA_TOTAL

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_description").Header.Caption = str_UC_Djelatnik_GridHeader_OPIS_ARTIKLA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").Header.Caption = str_UC_Djelatnik_GridHeader_NAPOMENA_ARTIKLA

            ' "N2" is the .NET numeric format with two decimals and culture-specific group
            ' separators. For example, 1234.5 shows as "1,234.50" under en-US. Only the display
            ' changes; the stored value does not.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").Format = "N2"

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pdv").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").Format = "N2"

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pov_naknada").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").Format = "N2"
            ' The quantity display follows the decimal-quantity configuration flag. When it is
            ' True, "N3" shows 1.5 as "1.500". When it is False, "N0" shows a stored 2.4 as "2",
            ' while the cell value stays 2.4.
            If (varConfig_RAD_RACUNI.varConfig_DECIMALNA_KOLICINA_ARTIKLA) Then
                UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Format = "N3"
            Else
                UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Format = "N0"
            End If

            'Align
            'Cells aligment
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            ' From the unit column onward, cells are right-aligned so that digits and decimal
            ' places line up down each column. The code, barcode, name and description text
            ' columns stay left-aligned.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pdv").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pov_naknada").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_description").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            'Header Aligment
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            ' Each header's alignment matches its column's cell alignment, so the caption sits
            ' over its values. A change to one alignment needs the same change in the other block.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pdv").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pov_naknada").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_description").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left


            ' Only the total column is centred vertically, both in the cell and in the header. Its
            ' cell font is larger than that of most neighbouring amount columns.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.TextVAlign = Infragistics.Win.VAlign.Middle
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").Header.Appearance.TextVAlign = Infragistics.Win.VAlign.Middle

            ' Header font sizes are fixed point values and do not follow the configured touch
            ' size. The main columns (name, unit, codes, price, quantity, total) get 9, most
            ' secondary columns get 7, and the item note header gets 8.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Header.Appearance.FontData.SizeInPoints = 9
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Header.Appearance.FontData.SizeInPoints = 9
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Header.Appearance.FontData.SizeInPoints = 9
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").Header.Appearance.FontData.SizeInPoints = 9
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").Header.Appearance.FontData.SizeInPoints = 9
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").Header.Appearance.FontData.SizeInPoints = 9
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").Header.Appearance.FontData.SizeInPoints = 9

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").Header.Appearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Header.Appearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").Header.Appearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").Header.Appearance.FontData.SizeInPoints = 7

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").Header.Appearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pdv").Header.Appearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pov_naknada").Header.Appearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").Header.Appearance.FontData.SizeInPoints = 7

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_description").Header.Appearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").Header.Appearance.FontData.SizeInPoints = 8

            ' Cell sizes are either fixed at 7 or derived from the touch size. For example, with a
            ' configured size of 14: the name column gets 14, the total gets 13, and code, unit,
            ' price and quantity get 11. The configured value must be greater than 3 for these
            ' subtractions to give a positive size.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 3
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").CellAppearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").CellAppearance.FontData.SizeInPoints = 7

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 3

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").CellAppearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").CellAppearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_popust").CellAppearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 3
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 3

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").CellAppearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pdv").CellAppearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 1
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_pov_naknada").CellAppearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").CellAppearance.FontData.SizeInPoints = 7

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_description").CellAppearance.FontData.SizeInPoints = 7
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_description").CellAppearance.FontData.SizeInPoints = 7

            ' Bold is set on exactly the six columns whose cell size is derived from the touch
            ' size, so the emphasised columns are also the larger ones. DefaultableBoolean.True
            ' forces bold instead of inheriting from the layout appearance.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_kolicina").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rs_cijena").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True


        Catch ex As Exception
            ' Logs a fixed identifier string followed by the full exception text. The identifier
            ' is what separates this handler's entries in the log from those of StartOption_TISAK.
            ' The exception is not rethrown, so the form keeps running with whatever layout was
            ' applied before the failure.
            mod_log_ErrorFileWrite("846767565434443" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for the print and export choice. The dialog's only output read here is
    ''' v_Selected_Index. The chosen routine runs inside the Using block, so the dialog is disposed
    ''' only after that routine returns.
    ''' </summary>
    Public Sub StartOption_TISAK()
        Try


            Using frm_OpenPrintSelect As New frm_Pub_PRINT_SELECT
            ' ShowDialog blocks until the dialog closes. Its DialogResult is ignored; only the
            ' selected index decides what happens next.
            frm_OpenPrintSelect.ShowDialog()

            ' Repaints this form and processes pending window messages before a possibly long
            ' print or export begins, so the area the dialog covered is redrawn. DoEvents also
            ' lets other queued input for the application run at this point.
            Me.Refresh()
            Application.DoEvents()

            ' Indices 1 to 5 map to POS print, A4 print, PDF, Excel and e-mail. Any other value,
            ' such as 0, matches no Case, and the method ends without doing anything.
            Select Case frm_OpenPrintSelect.v_Selected_Index

                Case 1
                    StartOption_PRINT_POS()

                Case 2
                    StartOption_PRINT_A4()

                Case 3
                    StartOption_CREATE_PDF()

                Case 4
                    StartOption_CREATE_EXCEL()

                Case 5
                    StartOption_EMAIL_SEND()
            End Select
            End Using


        Catch ex As Exception
            ' Catches exceptions raised while showing the dialog, as well as any that propagate
            ' out of the five called routines. Each one is logged under its own identifier and not
            ' shown to the user.
            mod_log_ErrorFileWrite("340065006000" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
