' Lays out a two-level grid on the report form and routes four scroll buttons to a shared
' navigation helper. Band 0 rows show a date, a count and money amounts, and band 1 rows under
' each of them show a name and tax amounts. The InitializeLayout handler runs when the grid lays
' out its bound data. It first calls the shared expand helper, then colours both bands from
' ObjSkin_FORMS. It then hides every column and brings back a fixed list with captions, widths,
' formats, alignment and order. Both handlers catch any exception and log it with their own
' numeric tag, so a failure leaves the grid partly styled instead of stopping the form.
Imports BluePOSM
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Placanja_Porezi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every setting below reaches Bands(0) and Bands(1) by index and columns by key, so the bound
    ''' data must supply at least two bands and every listed key. A missing band or key throws,
    ''' control jumps to the Catch, and every setting after that point is skipped.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout

        Try


            ' Called on the whole grid before any layout property is touched; what it changes is
            ' decided inside the helper.
            Call mod_ultra_grid_ExpandAll(UltraGrid_Main)

            ' Band headers and column headers are off for both levels, so the captions and header
            ' appearance set further down only show if these lines are switched back on.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(1).HeaderVisible = False

            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = False
            UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = False

            ' Child rows sit 100 pixels in from the band edge against 20 for the top band. With
            ' band 1's visible widths adding up to 800, a child row spans about 900 pixels, close
            ' to band 0's 930.
            UltraGrid_Main.DisplayLayout.Bands(0).Indentation = 20
            UltraGrid_Main.DisplayLayout.Bands(1).Indentation = 100

            ' Borderless cells plus RowSelect mean a click highlights the whole row rather than
            ' one cell. Together with the Disabled activation given to every column below, no cell
            ' can enter edit mode.
            UltraGrid_Main.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
            UltraGrid_Main.DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect
            ' All colours are read from the shared ObjSkin_FORMS object at the moment this event
            ' fires.
            UltraGrid_Main.DisplayLayout.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_BackColor

            'BAND_0
            UltraGrid_Main.DisplayLayout.Bands(0).Override.CellAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor
            ' Band 0 cell borders take the row background colour, so they blend into the row; band
            ' 1 repeats the same pairing with its own Band1 skin values.
            UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_RowBorderColor
            'BAND_1
            UltraGrid_Main.DisplayLayout.Bands(1).Override.CellAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_BackColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_RowBorderColor

            ' The grid caption reuses band 0's column header colours, so both follow the same two
            ' skin values.
            UltraGrid_Main.DisplayLayout.CaptionAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor
            UltraGrid_Main.DisplayLayout.CaptionAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_ForeColor

            'HEADER
            'BAND_0
            UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor
            ' BackColor2 is the second background colour of the appearance, used together with
            ' BackColor when a gradient style applies.
            UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor2
            UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_ForeColor
            'BAND_1
            UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_BackColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_BackColor2
            UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_ForeColor

            'ROW
            'BAND_0
            UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
            UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor
            'BAND_1
            UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_ForeColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_BackColor

            'SELECTED_ROW
            'BAND_0
            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_ForeColor
            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor
            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor2
            'BAND_1
            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_ForeColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_BackColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_BackColor2

            ' Bold applies only while a row is selected, on top of the selected colours set just
            ' above.
            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.FontData.Bold = DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.FontData.Bold = DefaultableBoolean.True

            ' The scrollbar background reuses band 0's row background colour.
            UltraGrid_Main.DisplayLayout.ScrollBarLook.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor

            ' i serves as the index for both loops. The column counts are read once beforehand,
            ' because the loops change column properties and never the collections.
            Dim i As Integer = 0
            Dim ColsBand0, ColsBand1 As Integer

            'HIDE COLUMNS
            ColsBand0 = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            ColsBand1 = UltraGrid_Main.DisplayLayout.Bands(1).Columns.Count

            ' Every column of both bands is first disabled and hidden, and a fixed list is then
            ' made visible again. Any extra column the data source supplies therefore stays out of
            ' sight without a change here.
            For i = 0 To ColsBand0 - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).CellActivation = Activation.Disabled
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).Hidden = True
            Next i
            'FOR BAND 1
            For i = 0 To ColsBand1 - 1
                UltraGrid_Main.DisplayLayout.Bands(1).Columns(i).CellActivation = Activation.Disabled
                UltraGrid_Main.DisplayLayout.Bands(1).Columns(i).Hidden = True
            Next i


            ' Exactly thirteen columns come back, eight in band 0 and five in band 1. They keep
            ' the Disabled activation set in the loops, so they stay read-only.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Osnovica").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Porez").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Ukupno").Hidden = False

            'CAPTIONS
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Header.Caption = str_GridHeader_NADNEVAK
            ' Captions come from str_GridHeader_ strings. The OSNOVICA, PDV and UKUPNO strings are
            ' shared between the two bands, so one edit changes both levels.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Header.Caption = str_GridHeader_OSNOVICA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Header.Caption = str_GridHeader_POV_NAK
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Header.Caption = str_GridHeader_PDV
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Header.Caption = str_GridHeader_UKUPNO
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Header.Caption = str_GridHeader_BR_RACUNA
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Header.Caption = str_GridHeader_POCETNI_RACUN
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Header.Caption = str_GridHeader_ZAVRSNI_RACUN
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").Header.Caption = str_GridHeader_PLACANJE
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Name").Header.Caption = str_GridHeader_PDV_GRUPA
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Osnovica").Header.Caption = str_GridHeader_OSNOVICA
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Porez").Header.Caption = str_GridHeader_PDV
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Ukupno").Header.Caption = str_GridHeader_UKUPNO

            'COLUMNS WIDTH
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Width = 110
            ' Band 0 widths add up to 110+110+100+100+120+110+140+140 = 930.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Width = 110
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Width = 100
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Width = 100
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Width = 120
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Width = 110
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Width = 140
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Width = 140
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").Width = 300
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Name").Width = 110
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Osnovica").Width = 130
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Porez").Width = 130
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Ukupno").Width = 130

            'COLUMNS FORMAT
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Format = "dd.MM.yyyy"
            ' N2 shows two decimals with the current culture's group separator, so 1234.5 reads
            ' 1,234.50 under an English culture. N0 shows BR_RACUNA with no decimals, and rz_dan
            ' shows day, month and four-digit year separated by dots.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Format = "N0"
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Osnovica").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Porez").Format = "N2"
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Ukupno").Format = "N2"

            'COLUMN_HALIGN
            'BAND 0
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").CellAppearance.TextHAlign = HAlign.Left
            ' Number columns align right so decimal places line up down the column; only rz_dan
            ' here and PLACANJE_NAME in band 1 align left.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").CellAppearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").CellAppearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").CellAppearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").CellAppearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").CellAppearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").CellAppearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").CellAppearance.TextHAlign = HAlign.Right
            'BAND 1
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").CellAppearance.TextHAlign = HAlign.Left
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Name").CellAppearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Osnovica").CellAppearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Porez").CellAppearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Ukupno").CellAppearance.TextHAlign = HAlign.Right

            'HEADER TEXT_HALIGN 
            'BAND 0
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Header.Appearance.TextHAlign = HAlign.Left
            ' Header alignment mirrors the cell alignment column for column, so a header sits over
            ' its values once headers are shown.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Header.Appearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Header.Appearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Header.Appearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Header.Appearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Header.Appearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Header.Appearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Header.Appearance.TextHAlign = HAlign.Right
            'BAND 1
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").Header.Appearance.TextHAlign = HAlign.Left
            ' PLACANJE_TOTAL gets a header alignment but is not among the columns made visible
            ' above, so it stays hidden. Its key must still exist in band 1 for this line to pass.
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_TOTAL").Header.Appearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Name").Header.Appearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Osnovica").Header.Appearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Porez").Header.Appearance.TextHAlign = HAlign.Right
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Ukupno").Header.Appearance.TextHAlign = HAlign.Right


            'COLUMN_POSITION
            'BAND 0
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("rz_dan").Header.VisiblePosition = 0
            ' VisiblePosition fixes display order regardless of the order the columns arrive in.
            ' Band 0 reads rz_dan, BR_RACUNA, PocetniRacunFull, ZavrsniRacunFull, POV_NAK,
            ' OSNOVICA, PDV, TOTAL.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("BR_RACUNA").Header.VisiblePosition = 1
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PocetniRacunFull").Header.VisiblePosition = 2
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ZavrsniRacunFull").Header.VisiblePosition = 3
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("POV_NAK").Header.VisiblePosition = 4
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("OSNOVICA").Header.VisiblePosition = 5
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("PDV").Header.VisiblePosition = 6
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("TOTAL").Header.VisiblePosition = 7
            'BAND 1
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("PLACANJE_NAME").Header.VisiblePosition = 0
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Name").Header.VisiblePosition = 1
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Osnovica").Header.VisiblePosition = 2
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Porez").Header.VisiblePosition = 3
            UltraGrid_Main.DisplayLayout.Bands(1).Columns("Porez_Ukupno").Header.VisiblePosition = 4

        Catch ex As Exception
            ' The numeric prefix marks the entry as coming from this handler, and the full
            ' exception text follows on a new line.
            Call mod_log_ErrorFileWrite("6829600408" & vbCrLf & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four buttons listed in Handles; the clicked button is identified only
    ''' through sender.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) _
        Handles UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click, UltraButton_page_up.Click
        Try

            Dim _UltraButton As Infragistics.Win.Misc.UltraButton
            ' Assigning the Object sender straight to an UltraButton relies on implicit
            ' conversion. A control of another type wired to this handler would throw here and be
            ' logged.
            _UltraButton = sender

            ' The helper receives the button's Name rather than the button itself, so renaming any
            ' of these four buttons changes the string it is given.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, _UltraButton.Name)

        Catch ex As Exception
            ' Uses a different tag from the layout handler, so the two failures can be told apart
            ' in the log.
            Call mod_log_ErrorFileWrite("6829600409" & vbCrLf & ex.ToString())
        End Try
    End Sub

End Class
