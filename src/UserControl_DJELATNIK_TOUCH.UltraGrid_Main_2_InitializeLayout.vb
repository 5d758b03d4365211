Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq


Imports BarcodeControl.BarCodeControl
Imports System.Drawing.Printing
Imports System.Security.Permissions

Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl


    'Variable Main GRID 2

    ''' <summary>
    ''' This runs when the grid builds its layout for a bound data source. Each column is looked up
    ''' by key, so every key used below must exist in band 0. A missing key throws, and the catch
    ''' below skips every step after the failing line.
    ''' </summary>
    Private Sub UltraGrid_Main_2_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main_2.InitializeLayout
        ' The grid raises InitializeLayout each time it builds a layout for a data source, so
        ' every setting here is applied again on each binding. A change made to one of these
        ' properties elsewhere lasts only until the next layout is built.
        Try

            'Set column properties
            Dim column As Infragistics.Win.UltraWinGrid.UltraGridColumn
            'UltraGrid_Main_2
            Dim column_enumerator As Infragistics.Win.UltraWinGrid.ColumnEnumerator = Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns.GetEnumerator()
            ' Every column in band 0 becomes read-only, including any column not named below;
            ' other bands are not touched.
            While column_enumerator.MoveNext
                ' Current is read only after MoveNext returns True, so an empty band 0 ends the
                ' loop at once and no column is touched.
                column = column_enumerator.Current
                column.CellActivation = Activation.NoEdit
            End While
            ' Only the column headers are shown; the band header line above them stays hidden.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).HeaderVisible = False
            ' ColHeadersVisible has to stay True for the translated captions and the header
            ' alignments and sizes set below to be seen at all. Hiding the band header on the line
            ' above does not hide these column headers.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' This is the base font for the whole layout. The per-column cell sizes set further
            ' down override it for those columns, so changing the configuration moves only the
            ' config-derived columns and the base.
            Me.UltraGrid_Main_2.DisplayLayout.Appearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH

            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).ColHeadersVisible = True


            ' Keys must match the data source column names exactly. Captions come from the
            ' translated string variables, so the visible header text depends on the active
            ' language.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_sifra").Header.Caption = str_UC_Djelatnik_GridHeader_SIFRA
            ' A caption replaces only the text shown in the header. The key stays the data source
            ' name, which every later lookup in this method uses, so changing the language never
            ' breaks those lookups.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").Header.Caption = str_UC_Djelatnik_GridHeader_SIFRA_KPD
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_barcode").Header.Caption = str_UC_Djelatnik_GridHeader_BARCODE
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_naziv").Header.Caption = str_UC_Djelatnik_GridHeader_NAZIV
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_jmj").Header.Caption = str_UC_Djelatnik_GridHeader_JMJ
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("gpdv_name").Header.Caption = str_UC_Djelatnik_GridHeader_PDV_GRUPA_NAME
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").Header.Caption = str_UC_Djelatnik_GridHeader_CIJ_B_POP
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_popust").Header.Caption = str_UC_Djelatnik_GridHeader_POPUST
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena").Header.Caption = str_UC_Djelatnik_GridHeader_CIJENA
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_kolicina").Header.Caption = str_UC_Djelatnik_GridHeader_KOLICINA
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").Header.Caption = str_UC_Djelatnik_GridHeader_IZNOS_BEZ_POPUSTA
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pdv").Header.Caption = str_UC_Djelatnik_GridHeader_IZNOS_PDV
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos").Header.Caption = str_UC_Djelatnik_GridHeader_IZNOS
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pov_naknada").Header.Caption = str_UC_Djelatnik_GridHeader_POVRATNA_NAKNADA
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").Header.Caption = str_UC_Djelatnik_GridHeader_POVRATNA_NAKNADA_TOTAL
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_description").Header.Caption = str_UC_Djelatnik_GridHeader_OPIS_ARTIKLA
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_description").Header.Caption = str_UC_Djelatnik_GridHeader_NAPOMENA_ARTIKLA


            'NUMBER FORMAT FOR COLUMNS
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").Format = ("N2")
            ' Together with the line above, eight amount columns use N2. N2 is the standard .NET
            ' numeric format, with group separators and two decimals taken from the current
            ' culture, so 1234.5 shows as 1,234.50 under an English culture. It changes only the
            ' displayed text, never the bound value.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_popust").Format = ("N2")
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena").Format = ("N2")
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").Format = ("N2")
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pdv").Format = ("N2")
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos").Format = ("N2")
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pov_naknada").Format = ("N2")
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").Format = ("N2")

            'DECIMALNA KOLICINA
            If (varConfig_RAD_RACUNI.varConfig_DECIMALNA_KOLICINA_ARTIKLA = True) Then
                ' With the flag on, a quantity of 1.25 shows as 1.250. With it off, the N0 branch
                ' shows the same value as 1, because N0 rounds only for display while the stored
                ' quantity keeps its fraction.
                Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_kolicina").Format = ("N3")
            Else
                ' N0 shows whole numbers with group separators, so a quantity of 1500 appears as
                ' 1,500 under an English culture.
                Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_kolicina").Format = ("N0")
            End If

            'RAW TEXT TEXT ALIGN COLUMN
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_sifra").CellAppearance.TextHAlign = HAlign.Left
            ' Alignment is set column by column. A column the data source adds later gets the
            ' layout's default alignment until a matching line is added here and in the header
            ' list below.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").CellAppearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_barcode").CellAppearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_naziv").CellAppearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_jmj").CellAppearance.TextHAlign = HAlign.Right
            ' ar_jmj and gpdv_name hold text but are aligned right like the numeric columns, not
            ' left like ar_sifra, ar_naziv and the description columns.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("gpdv_name").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_popust").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_kolicina").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pdv").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pov_naknada").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").CellAppearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_description").CellAppearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_description").CellAppearance.TextHAlign = HAlign.Left

            'RAW TEXT TEXT ALIGN HEADER COLUMN
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_sifra").Header.Appearance.TextHAlign = HAlign.Left
            ' Each header gets the same horizontal alignment as its column's cells above, so
            ' header text lines up with the values beneath it. Editing one of the two lists
            ' without the other breaks that match.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").Header.Appearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_barcode").Header.Appearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_naziv").Header.Appearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_jmj").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("gpdv_name").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_popust").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_kolicina").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pdv").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pov_naknada").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").Header.Appearance.TextHAlign = HAlign.Right
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_description").Header.Appearance.TextHAlign = HAlign.Left
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_description").Header.Appearance.TextHAlign = HAlign.Left


            'VALIGN COLUMN MIDDLE
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.TextVAlign = VAlign.Middle
            ' rs_iznos is the only column given middle vertical alignment, in both its cells and
            ' its header. Every other column keeps the vertical alignment the layout supplies by
            ' default.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos").Header.Appearance.TextVAlign = VAlign.Middle

            'HEADER FONT SIZE
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_naziv").Header.Appearance.FontData.SizeInPoints = 9
            ' Together with the line above, the 9-point headers cover the six columns whose cell
            ' size follows the configured touch size, plus ar_kpd_sifra, whose cells are fixed at
            ' 7 points. All header sizes here are constants and ignore the configured size.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_jmj").Header.Appearance.FontData.SizeInPoints = 9
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_sifra").Header.Appearance.FontData.SizeInPoints = 9
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").Header.Appearance.FontData.SizeInPoints = 9
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena").Header.Appearance.FontData.SizeInPoints = 9
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_kolicina").Header.Appearance.FontData.SizeInPoints = 9
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos").Header.Appearance.FontData.SizeInPoints = 9

            ' These nine columns get 7-point headers, the same as their fixed 7-point cells, so
            ' header and cell text match in size for them.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_barcode").Header.Appearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("gpdv_name").Header.Appearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").Header.Appearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_popust").Header.Appearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").Header.Appearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pdv").Header.Appearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pov_naknada").Header.Appearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").Header.Appearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_description").Header.Appearance.FontData.SizeInPoints = 7

            ' rs_description has an 8-point header but 7-point cells. It and ar_kpd_sifra are the
            ' two fixed-size columns whose header is set larger than their cells.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_description").Header.Appearance.FontData.SizeInPoints = 8


            'CELL FONT

            'VELICINA ZA CIJENE SMANJENA ZA 3
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_sifra").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 3

            ' Fixed point sizes do not follow the configured touch size. These columns stay at 7
            ' pt however large the main text is set.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").CellAppearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_barcode").CellAppearance.FontData.SizeInPoints = 7

            'VELICINA ZA NAZIV POSEBNO VELICA
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_naziv").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH
            'ne uvelicavati jmj, pogotovo ne na svim narudzbenicama, prikaz je manji u tabelarnom formatu na narudzbenicama
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_jmj").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 3


            ' gpdv_name cells stay at 7 points, so a larger configured touch size leaves this
            ' column unchanged.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("gpdv_name").CellAppearance.FontData.SizeInPoints = 7

            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena_bez_popusta").CellAppearance.FontData.SizeInPoints = 7
            ' rs_cijena_bez_popusta and rs_popust stay at 7 points, while rs_cijena below grows
            ' with the configured size. Raising the touch size therefore widens the size
            ' difference between these neighbouring price columns.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_popust").CellAppearance.FontData.SizeInPoints = 7

            'VELICINA ZA CIJENE SMANJENA ZA 3
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 3
            ' Worked example: with a configured touch size of 12, rs_cijena and rs_kolicina draw
            ' at 9 points, as do ar_sifra and ar_jmj. ar_naziv draws at 12 and rs_iznos at 11. No
            ' lower bound is applied, so these sizes always follow the configuration at the stated
            ' offset.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_kolicina").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 3

            ' rs_iznos_bez_popusta and rs_pdv share the fixed 7-point size with the four columns
            ' after rs_iznos, so only six cell columns react to the configuration.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos_bez_popusta").CellAppearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pdv").CellAppearance.FontData.SizeInPoints = 7

            'VELICINA ZA IZNOS JE SMANJENA ZA JEDAN
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.FontData.SizeInPoints = varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_FONT_SIZE_TOUCH - 1

            ' These four columns are fixed at 7 points, like their 7-point headers except
            ' rs_description. The description columns are left-aligned text but are not enlarged
            ' with the touch size.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_pov_naknada").CellAppearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_tot_pov_naknada").CellAppearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_description").CellAppearance.FontData.SizeInPoints = 7
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_description").CellAppearance.FontData.SizeInPoints = 7

            ' Bold is applied only to columns whose cell size is derived from the configured touch
            ' size.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_naziv").CellAppearance.FontData.Bold = DefaultableBoolean.True
            ' DefaultableBoolean.True forces bold on these cells whatever the layout-wide
            ' appearance says. Any column not listed here keeps Default and takes its weight from
            ' the layout appearance.
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_iznos").CellAppearance.FontData.Bold = DefaultableBoolean.True
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_kolicina").CellAppearance.FontData.Bold = DefaultableBoolean.True
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("rs_cijena").CellAppearance.FontData.Bold = DefaultableBoolean.True
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_jmj").CellAppearance.FontData.Bold = DefaultableBoolean.True
            Me.UltraGrid_Main_2.DisplayLayout.Bands(0).Columns("ar_sifra").CellAppearance.FontData.Bold = DefaultableBoolean.True

        Catch ex As Exception
            ' The exception is logged with a fixed identifier string, a line break and its full
            ' text, and is not rethrown. The event therefore returns normally, and the grid keeps
            ' every setting applied before the failing line.
            mod_log_ErrorFileWrite("2501119770018" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
