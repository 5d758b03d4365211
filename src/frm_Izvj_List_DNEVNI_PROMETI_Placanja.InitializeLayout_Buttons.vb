' Sets up a read-only, two-level grid and handles the form's navigation, print and cancel buttons.
' Band 0 holds one row per day with totals, and band 1 holds the payment rows under each day. The
' layout handler runs when the grid builds its layout. It expands all rows, hides headers, applies
' colours from the shared ObjSkin_FORMS object, disables every cell, then sets captions, widths,
' formats, alignment and order for named columns. Each handler catches its exception and writes a
' distinct numeric code plus the exception text to the error log instead of rethrowing.
Imports System.Data.OleDb
Imports System.Drawing.Graphics
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Placanja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the grid's layout event, so it expects the bound data to have a second band and
    ''' every column key used below. If a key is missing, the indexer throws and the catch logs code
    ''' 3054400408. Every setting after the failing line is then skipped, while the ones before it
    ''' stay applied.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            'POSTAVKE GRIDA

            '
            '                                     DESIGN GRIDA 
            '

            'NAZIVI KOLONA U BANDU
            '0-zaglavlje PRVI
            '1-zaglavlje DRUGI

            Dim ii As Int32, iiA As Int32, iiB As Int32
            '

            mod_ultra_grid_ExpandAll(UltraGrid_Main)

            '
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            ' Bands(1) exists only when the data source has a child level; with a single table
            ' this line throws, and the rest of the layout is left unset.
            UltraGrid_Main.DisplayLayout.Bands(1).HeaderVisible = False


            ' With column headers hidden in both bands, the captions and header alignment set
            ' further down are not visible unless ColHeadersVisible is turned back on.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = False
            UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = False


            ' The child payment rows are shifted 400 pixels, far past the parent's 110-wide date
            ' column, so they sit visibly apart from the day rows above them.
            UltraGrid_Main.DisplayLayout.Bands(0).Indentation = 20
            UltraGrid_Main.DisplayLayout.Bands(1).Indentation = 400


            '

            UltraGrid_Main.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
            ' Row selection makes a click highlight the whole row, which is what the
            ' SelectedRowAppearance settings below style.
            UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect 'KLIK NA CELIJU OZNACAVA CIJELI REDAK

            ' All colours come from ObjSkin_FORMS; band 1 reads its own Band1 properties, so
            ' payment rows can be coloured apart from day rows.
            UltraGrid_Main.DisplayLayout.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_BackColor 'SIVA POZADINA GRIDA


            'BOJA FILI KUTIJA U GRIDU
            UltraGrid_Main.DisplayLayout.Bands(0).Override.CellAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor
            UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_RowBorderColor

            ' As in band 0, the cell border colour equals the row background, so any drawn borders
            ' blend into the row; cell borders are already set to None above.
            UltraGrid_Main.DisplayLayout.Bands(1).Override.CellAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_BackColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_RowBorderColor

            UltraGrid_Main.DisplayLayout.CaptionAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor 'ZAGLAVLJE GRIDA

            'BOJA NAZIVA KOLONA
            UltraGrid_Main.DisplayLayout.CaptionAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_ForeColor


            '***************************************************************************************************************************


            UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor  'BOJA HEADERA KOLONA OD GRIDA
            UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor2
            UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_ForeColor 'BOJA FONTA KOLONA OD GRIDA

            UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_BackColor  'BOJA HEADERA KOLONA OD GRIDA
            UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_BackColor2
            UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_ForeColor 'BOJA FONTA KOLONA OD GRIDA

            'POSTAVKE KOJE SE ODNOSE NA REDAK (RECORD) U GRIDU

            UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor 'OBICNI RED BOJA FONTA
            UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor 'OBICNI RED BOJA POZADINE

            UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_ForeColor 'OBICNI RED BOJA FONTA
            UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_BackColor 'OBICNI RED BOJA POZADINE

            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_ForeColor 'SELEKTIRANI RED BOJA FONTA RED
            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor 'SELEKTIRANI RED BOJA POZADINE

            ' BackColor2 is the second colour of the appearance; it is set alongside BackColor for
            ' selected rows in each band.
            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor2 'SELEKTIRANI RED BOJA POZADINE


            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_ForeColor 'SELEKTIRANI RED BOJA FONTA RED
            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_BackColor 'SELEKTIRANI RED BOJA POZADINE

            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_BackColor2 'SELEKTIRANI RED BOJA POZADINE

            ' Selected rows in both bands turn bold, on top of the colour change, so the row moved
            ' to by the navigation buttons stands out.
            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True 'BOLD FONT U SELEKTIRANI REDAK U GRIDU
            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True 'BOLD FONT U SELEKTIRANI REDAK U GRIDU

            ' The scrollbar background reuses the band 0 row background so it matches the grid
            ' body.
            UltraGrid_Main.DisplayLayout.ScrollBarLook.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor


            'PROMJENA IZGLEDA OBICNI CELIJE U GRIDU
            iiA = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count 'ISPITIVANJE 
            ' Column counts are read after the layout exists, so they include every column the
            ' data source supplies, hidden ones too. If band 1 has three columns, the loop runs
            ' indices 0 to 2; with zero columns it does nothing.
            iiB = UltraGrid_Main.DisplayLayout.Bands(1).Columns.Count 'ISPITIVANJE 


            For ii = 0 To iiA - 1
                ' Disabled activation stops cells from being entered or edited, so the grid is
                ' display-only. Selection moves by clicking rows or through the navigation
                ' buttons.
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(ii).CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            Next ii

            For ii = 0 To iiB - 1
                UltraGrid_Main.DisplayLayout.Bands(1).Columns(ii).CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            Next ii


            'podesavanje vidljivosti kolona
            'KEY INDEX FIELDS
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("KeyIndex").Hidden = True
            ' KeyIndex is hidden in both bands while the listed data columns are shown explicitly.
            ' Any other column from the data source keeps the grid's default visibility.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(1).Columns("KeyIndex").Hidden = True
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_TOTAL").Hidden = False

            ' Captions come from the form's str_GridHeader_ strings; TOTAL and PLACANJE_TOTAL
            ' share str_GridHeader_UKUPNO.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Header.Caption = str_GridHeader_NADNEVAK
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Header.Caption = str_GridHeader_OSNOVICA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Header.Caption = str_GridHeader_POV_NAK
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Header.Caption = str_GridHeader_PDV
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Header.Caption = str_GridHeader_UKUPNO
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Header.Caption = str_GridHeader_BR_RACUNA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Header.Caption = str_GridHeader_POCETNI_RACUN
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Header.Caption = str_GridHeader_ZAVRSNI_RACUN

            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").Header.Caption = str_GridHeader_PLACANJE
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_TOTAL").Header.Caption = str_GridHeader_UKUPNO

            'SIRINE KOLONA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Width = 110
            ' The band 0 widths sum to 930 pixels (110+110+100+100+120+110+140+140), and band 1
            ' adds 310 after its indentation.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Width = 110
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Width = 100
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Width = 100
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Width = 120
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Width = 110
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Width = 140
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Width = 140

            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").Width = 180
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_TOTAL").Width = 130

            'FORMATI COLONA

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Format = "dd.MM.yyyy"
            ' N2 shows two decimals with group separators from the current culture; under an
            ' English culture, 1234.5 appears as 1,234.50.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Format = "N2"
            ' N0 shows BR_RACUNA with no decimals; under an English culture, 1234 appears as
            ' 1,234. PocetniRacunFull and ZavrsniRacunFull get no format and show their raw
            ' values.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Format = "N0"

            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_TOTAL").Format = "N2"

            'POSTAVKE APPEARANCE

            'APPEARANCE ZA CELIJU

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            ' Amount and count columns are right-aligned so digits line up; the date and the
            ' payment name stay left-aligned.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_TOTAL").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right


            'APPEARANCE ZA HEADER - zaglavlje

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            ' Header alignment mirrors the cell alignment of each column, so a caption sits over
            ' its values when headers are shown.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_TOTAL").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right


            '2.POSTAVKE SORTIRANJA REDOSLIJED PRIKAZA KOLONA U GRIDU

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Header.VisiblePosition = 0
            ' Display order differs from the order the settings were made: day, bill count, first
            ' and last bill, then POV_NAK, OSNOVICA, PDV and TOTAL. From the widths above, the
            ' first four take 500 pixels before the amounts begin.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Header.VisiblePosition = 1
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Header.VisiblePosition = 2
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Header.VisiblePosition = 3
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Header.VisiblePosition = 4
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Header.VisiblePosition = 5
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Header.VisiblePosition = 6
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Header.VisiblePosition = 7

            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").Header.VisiblePosition = 0
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_TOTAL").Header.VisiblePosition = 1


        Catch ex As Exception
            ' Each handler logs its own code (408 to 411 at the end), so a log entry shows which
            ' handler failed, followed by a newline and the full exception text.
            mod_log_ErrorFileWrite("3054400408" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four navigation buttons. It passes the clicked button's Name rather
    ''' than a direction value, so the design-time names of these buttons are part of the call to
    ''' mod_ultra_grid_NavigateBtnPresseed.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_page_down.Click, UltraButton_down.Click
        Try
            ' DirectCast throws InvalidCastException if the sender is not an UltraButton; the
            ' catch below logs that as code 3054400409.
            Dim Btn As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            'mofications in cell and row colors (SELECTED - OBICNI)
            '
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, Btn.Name)
            '
        Catch ex As Exception
            mod_log_ErrorFileWrite("3054400409" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            ' Printing is delegated to StartOption_TISAK in another part of this class; any
            ' exception it lets escape is logged here as code 3054400410.
            StartOption_TISAK()
        Catch ex As Exception
            mod_log_ErrorFileWrite("3054400410" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' On a form shown with ShowDialog, assigning DialogResult closes the form and returns
            ' Cancel to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("3054400411" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
