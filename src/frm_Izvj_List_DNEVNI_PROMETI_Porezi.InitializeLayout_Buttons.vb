' Sets up a two-level UltraGrid as a read-only report and wires the navigation, print and cancel
' buttons. The InitializeLayout handler first expands the grid and hides band headers. It then
' applies colours from the shared skin object mod_STARTUP.ObjSkin_FORMS and disables every cell.
' Finally it sets visibility, captions, widths, formats, alignment and order for named columns in
' band 0 and band 1. The button handlers only delegate to module helpers, StartOption_TISAK or
' DialogResult. Each handler catches every exception and writes it to the error log with its own
' literal prefix, so no error reaches the user.
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Porezi
    Inherits System.Windows.Forms.Form

    'Level1 = BAND(0)
    'Level2 = BAND(1)

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        ' All layout steps share one Try, so the first failure skips every later step and the grid
        ' keeps whatever part of the layout was already applied.
        Try
            ' The grid is handed to the shared module helper before any band is touched, so the
            ' band settings below run after it.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_ExpandAll(UltraGrid_Main)

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            ' Indexing Bands(1) needs the bound data to produce a second band; if only one band
            ' exists, this line throws and all remaining layout is skipped.
            UltraGrid_Main.DisplayLayout.Bands(1).HeaderVisible = False

            ' With column headers hidden in both bands, the captions and header alignment assigned
            ' further down apply only where headers are actually drawn.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = False
            UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = False

            UltraGrid_Main.DisplayLayout.Bands(0).Indentation = 20
            ' Child rows are indented 150 pixels against 20 for the parent band, so band 1 rows
            ' start well to the right of their parent row's first columns.
            UltraGrid_Main.DisplayLayout.Bands(1).Indentation = 150

            UltraGrid_Main.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
            ' RowSelect makes a click select the whole row instead of a cell; together with the
            ' Disabled activation below, this keeps the grid read-only.
            UltraGrid_Main.DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect

            With UltraGrid_Main
                .DisplayLayout.Appearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_BackColor
                ' The cell border colour is set to the row back colour, and BorderStyleCell is
                ' None above, so cell borders do not stand out from the row.
                .DisplayLayout.Bands(0).Override.CellAppearance.BorderColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor
                .DisplayLayout.Bands(0).Override.RowAppearance.BorderColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_RowBorderColor

                ' Band 1 repeats the band 0 pattern with its own Band1 skin values: its cell
                ' border colour equals its row back colour.
                .DisplayLayout.Bands(1).Override.CellAppearance.BorderColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_BackColor
                .DisplayLayout.Bands(1).Override.RowAppearance.BorderColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Band1_RowBorderColor

                'ColumnHeader
                .DisplayLayout.CaptionAppearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor
                ' The grid caption uses the same back and fore colours as the band 0 column
                ' headers.
                .DisplayLayout.CaptionAppearance.ForeColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_ForeColor

                .DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor
                ' BackColor2 is the second colour of a gradient and only shows when the appearance
                ' uses a gradient style.
                .DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor2 = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor2
                .DisplayLayout.Bands(0).Override.HeaderAppearance.ForeColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_ForeColor

                .DisplayLayout.Bands(1).Override.HeaderAppearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_BackColor
                .DisplayLayout.Bands(1).Override.HeaderAppearance.BackColor2 = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_BackColor2
                .DisplayLayout.Bands(1).Override.HeaderAppearance.ForeColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_ForeColor

                'Row
                .DisplayLayout.Bands(0).Override.RowAppearance.ForeColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
                .DisplayLayout.Bands(0).Override.RowAppearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor

                .DisplayLayout.Bands(1).Override.RowAppearance.ForeColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_ForeColor
                .DisplayLayout.Bands(1).Override.RowAppearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_BackColor

                'Selected Row
                .DisplayLayout.Bands(0).Override.SelectedRowAppearance.ForeColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_SelRow_ForeColor
                .DisplayLayout.Bands(0).Override.SelectedRowAppearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor
                ' Selected rows get their own fore colour and two back colours per band, so a
                ' selection is visible against the normal row colours.
                .DisplayLayout.Bands(0).Override.SelectedRowAppearance.BackColor2 = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor2

                .DisplayLayout.Bands(1).Override.SelectedRowAppearance.ForeColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_ForeColor
                .DisplayLayout.Bands(1).Override.SelectedRowAppearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_BackColor
                .DisplayLayout.Bands(1).Override.SelectedRowAppearance.BackColor2 = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_BackColor2

                ' Selected rows are also drawn bold in both bands.
                .DisplayLayout.Bands(0).Override.SelectedRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .DisplayLayout.Bands(1).Override.SelectedRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                'ScrollBar
                .DisplayLayout.ScrollBarLook.Appearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor

            End With

            ' Column counts are read per band; a band with zero columns makes its loop run no
            ' times.
            Dim count = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            Dim count_BAND1 = UltraGrid_Main.DisplayLayout.Bands(1).Columns.Count
            Dim i As Integer = 0
            'Onemogućavam modificiranje cell value-a
            For i = 0 To count - 1 Step 1
                ' Disabled activation prevents editing of every column, including columns not
                ' named in the sections below.
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).CellActivation = Activation.Disabled
            Next
            For i = 0 To count_BAND1 - 1 Step 1
                UltraGrid_Main.DisplayLayout.Bands(1).Columns(i).CellActivation = Activation.Disabled
            Next

            'PRVI BAND
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("KeyIndex").Hidden = True
            ' Columns are looked up by key from here on; a key missing from the bound data throws
            ' and aborts the rest of the layout. KeyIndex is hidden in both bands, and any column
            ' not named here keeps its default visibility.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Hidden = False

            'DRUGI BAND
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("KeyIndex").Hidden = True
            ' Band 1 shows four columns and hides KeyIndex.
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_NAME").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_OSNOVICA").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_PDV").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_TOTAL").Hidden = False

            'HEADER CAPTION
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Header.Caption = mod_language.str_GridHeader_NADNEVAK
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Header.Caption = mod_language.str_GridHeader_OSNOVICA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Header.Caption = mod_language.str_GridHeader_POV_NAK
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Header.Caption = mod_language.str_GridHeader_PDV
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Header.Caption = mod_language.str_GridHeader_UKUPNO
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Header.Caption = mod_language.str_GridHeader_BR_RACUNA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Header.Caption = mod_language.str_GridHeader_POCETNI_RACUN
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Header.Caption = mod_language.str_GridHeader_ZAVRSNI_RACUN


            ' Band 1 reuses the OSNOVICA, PDV and UKUPNO caption strings from band 0 and adds only
            ' POREZ.
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_NAME").Header.Caption = mod_language.str_GridHeader_POREZ
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_OSNOVICA").Header.Caption = mod_language.str_GridHeader_OSNOVICA
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_PDV").Header.Caption = mod_language.str_GridHeader_PDV
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_TOTAL").Header.Caption = mod_language.str_GridHeader_UKUPNO


            'COLUMN WIDTH
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Width = 110
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Width = 110
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Width = 100
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Width = 100
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Width = 120
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Width = 110
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Width = 140
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Width = 140


            ' Band 1 totals 180+130+130+140 = 580; adding its 150 indentation gives 730, so the
            ' child band stays narrower than the parent.
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_NAME").Width = 180
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_OSNOVICA").Width = 130
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_PDV").Width = 130
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_TOTAL").Width = 140

            'COLUMN FORMAT
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Format = "dd.MM.yyyy"
            ' N2 formats with the current culture's separators and two decimals. Under en-US,
            ' 1234.567 displays as 1,234.57.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Format = "N2"
            ' N0 shows BR_RACUNA with no decimals. A value of 12.6 would display as 13.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Format = "N0"


            ' The band 1 amounts use the same N2 format as the band 0 amounts, so parent and child
            ' values line up in precision.
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_OSNOVICA").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_PDV").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_TOTAL").Format = "N2"


            'ALIGNMENT
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            ' Band 1 follows the same rule: the name is left-aligned and the amounts
            ' right-aligned.
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_NAME").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_OSNOVICA").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_PDV").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_TOTAL").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

            'HEADER ALIGNMENT
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_NAME").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_OSNOVICA").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_PDV").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_TOTAL").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            'COLUMN POSITION
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Header.VisiblePosition = 0
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Header.VisiblePosition = 1
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Header.VisiblePosition = 2
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Header.VisiblePosition = 3
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Header.VisiblePosition = 4
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Header.VisiblePosition = 5
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Header.VisiblePosition = 6
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Header.VisiblePosition = 7


            ' Band 1 order matches its declaration order: name first, then OSNOVICA, PDV and TOTAL
            ' at positions 0 to 3.
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_NAME").Header.VisiblePosition = 0
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_OSNOVICA").Header.VisiblePosition = 1
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_PDV").Header.VisiblePosition = 2
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("POREZ_TOTAL").Header.VisiblePosition = 3

        Catch ex As Exception
            ' The log entry is the literal prefix, a newline and the full exception text; the user
            ' sees nothing.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("33366508" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves four buttons. The sender is cast to UltraButton, which throws if another
    ''' control type is wired here.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles _
    UltraButton_page_up.Click, UltraButton_page_down.Click, _
    UltraButton_up.Click, UltraButton_down.Click
        Try
            Dim rBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' The helper receives the button's Name string, so renaming any of these four controls
            ' changes the value it gets.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, rBtn.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("33366509" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Tisak_Click(sender As Object, e As EventArgs) Handles UltraButton_Tisak.Click
        Try
            ' Printing is done entirely by StartOption_TISAK; any exception it throws is caught
            ' and logged here.
            StartOption_TISAK()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("33366510" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try

            ' On a form shown with ShowDialog, assigning DialogResult closes the form and returns
            ' Cancel to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("33366511" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
