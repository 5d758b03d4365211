Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Grid layout, button layout and the StartOption_* actions of the report "prodani artikli po
''' poreznim grupama", which the constructor, KeyDown and the button handlers of the other pieces
''' call: a two-band grid (porezne grupe, under them the articles), its chart and the print choice.
''' </summary>
Partial Public Class frm_Izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama
    Inherits System.Windows.Forms.Form

    '###################################################################################################################################
    ' GRID: band 0 = porezne grupe (Tables(0)), band 1 = artikli te grupe (Tables(1), relacija KeyVeza)
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        ' Runs when the grid builds its layout for the bound data. It addresses both bands by
        ' index, so the data must have a parent band and a child band. If Bands(1) is missing,
        ' that access throws, the catch logs it under its own code, and every layout step after
        ' that point is skipped.
        Try
            ' Rows are expanded before any styling, so on first display every tax group already
            ' shows its articles. StartOption_EXPAND_ALL later calls the same helper.
            mod_ultra_grid_ExpandAll(UltraGrid_Main)

            ' HeaderVisible hides the band caption bar, while ColHeadersVisible keeps the column
            ' titles. StartOption_SHOW_HEADERS later flips only the column titles.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(1).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = True

            ' Band 1 is indented twice as far as band 0, so article rows sit visibly under their
            ' group row.
            UltraGrid_Main.DisplayLayout.Bands(0).Indentation = 20
            UltraGrid_Main.DisplayLayout.Bands(1).Indentation = 40

            UltraGrid_Main.DisplayLayout.Override.BorderStyleCell = UIElementBorderStyle.None
            ' A click selects the whole row instead of entering a cell, which matches the columns
            ' being disabled further down.
            UltraGrid_Main.DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect
            ' All colours come from the shared skin object. Band 0 uses the plain GridView colours
            ' and band 1 the Band1 variants, so the two levels can be styled apart.
            UltraGrid_Main.DisplayLayout.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_BackColor

            'BAND_0
            UltraGrid_Main.DisplayLayout.Bands(0).Override.CellAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor
            ' Row borders, header gradients (BackColor to BackColor2) and selected-row colours are
            ' set per band. Selected rows also turn bold, so the active group or article stands
            ' out in either band.
            UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_RowBorderColor
            UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor
            UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor2
            UltraGrid_Main.DisplayLayout.Bands(0).Override.HeaderAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_ForeColor
            UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
            UltraGrid_Main.DisplayLayout.Bands(0).Override.RowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor
            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_ForeColor
            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor
            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor2
            UltraGrid_Main.DisplayLayout.Bands(0).Override.SelectedRowAppearance.FontData.Bold = DefaultableBoolean.True
            'BAND_1
            UltraGrid_Main.DisplayLayout.Bands(1).Override.CellAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_BackColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_RowBorderColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_BackColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_BackColor2
            UltraGrid_Main.DisplayLayout.Bands(1).Override.HeaderAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_ColHeader_ForeColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_ForeColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.RowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_Row_BackColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_ForeColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_BackColor
            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_Band1_SelRow_BackColor2
            UltraGrid_Main.DisplayLayout.Bands(1).Override.SelectedRowAppearance.FontData.Bold = DefaultableBoolean.True

            UltraGrid_Main.DisplayLayout.ScrollBarLook.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor

            'sve sakrijemo i zakljucamo, pa prikazemo samo kolone izvjesca
            Dim i As Integer
            ' Every column is disabled and hidden here, and SetColumn_PDV_Grupe never resets
            ' Activation, so even the columns shown afterwards stay read-only. Any column the data
            ' carries that is not named in a SetColumn_PDV_Grupe call stays hidden.
            For i = 0 To UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).CellActivation = Activation.Disabled
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).Hidden = True
            Next i
            For i = 0 To UltraGrid_Main.DisplayLayout.Bands(1).Columns.Count - 1
                UltraGrid_Main.DisplayLayout.Bands(1).Columns(i).CellActivation = Activation.Disabled
                UltraGrid_Main.DisplayLayout.Bands(1).Columns(i).Hidden = True
            Next i

            'BAND 0: kolona, naslov, format, sirina, poravnanje, pozicija
            SetColumn_PDV_Grupe(0, "gpdv_name", str_GridHeader_PDV_GRUPA, "", 250, HAlign.Left, 0)
            ' Keys must match the field names of the bound tables exactly. An unknown key makes
            ' Columns(key) throw, and the catch then leaves that column and all following ones
            ' hidden. The last argument is the display order, with 0 leftmost. "N2" shows group
            ' separators and two decimals in the current culture's format.
            SetColumn_PDV_Grupe(0, "Tot_OSNOVICA", str_GridHeader_OSNOVICA, "N2", 130, HAlign.Right, 1)
            SetColumn_PDV_Grupe(0, "Tot_PDV", str_GridHeader_PDV, "N2", 120, HAlign.Right, 2)
            SetColumn_PDV_Grupe(0, "Tot_POV_NAK", str_GridHeader_POV_NAK, "N2", 110, HAlign.Right, 3)
            SetColumn_PDV_Grupe(0, "Tot_UKUPNO", str_GridHeader_UKUPNO, "N2", 130, HAlign.Right, 4)
            'BAND 1
            SetColumn_PDV_Grupe(1, "ar_sifra", str_GridHeader_SIFRA, "", 70, HAlign.Left, 0)
            ' Band 1 reuses the POV_NAK and PDV captions of band 0, so the article columns line up
            ' by meaning with the group totals above them.
            SetColumn_PDV_Grupe(1, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 200, HAlign.Left, 1)
            SetColumn_PDV_Grupe(1, "rs_cijena", str_GridHeader_CIJENA, "N2", 100, HAlign.Right, 2)
            SetColumn_PDV_Grupe(1, "Kolicina", str_GridHeader_KOLICINA, "N2", 80, HAlign.Right, 3)
            SetColumn_PDV_Grupe(1, "POV_NAK", str_GridHeader_POV_NAK, "N2", 80, HAlign.Right, 4)
            SetColumn_PDV_Grupe(1, "PDV", str_GridHeader_PDV, "N2", 90, HAlign.Right, 5)
            SetColumn_PDV_Grupe(1, "TOTAL", str_GridHeader_IZNOS, "N2", 110, HAlign.Right, 6)

        Catch ex As Exception
            ' Each catch in this class writes its own numeric code, so a log entry identifies
            ' which method failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Un-hides one column and applies caption, number format, width, alignment and visible
    ''' position. The same alignment goes to cells and header, so titles line up with their values.
    ''' BandIndex and ColumnKey are not checked here; a wrong one throws into the caller's Try.
    ''' </summary>
    Private Sub SetColumn_PDV_Grupe(ByVal BandIndex As Integer, ByVal ColumnKey As String, ByVal Caption As String, ByVal Format As String, ByVal Width As Integer, ByVal Align As HAlign, ByVal Position As Integer)
        With UltraGrid_Main.DisplayLayout.Bands(BandIndex).Columns(ColumnKey)
            .Hidden = False
            .Header.Caption = Caption
            .Format = Format
            .Width = Width
            .CellAppearance.TextHAlign = Align
            .Header.Appearance.TextHAlign = Align
            .Header.VisiblePosition = Position
        End With
    End Sub

    '###################################################################################################################################
    Public Sub StartOption_SHOW_HEADERS()
        Try
            'sakriva / prikazuje zaglavlja kolona oba banda
            Dim var_Visible As Boolean = Not UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = var_Visible
            UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = var_Visible
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_ENTER()
        Try
            ' With no active row, Enter does nothing. Otherwise the row's expansion is inverted,
            ' so Enter on a group row opens or closes its list of articles.
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                UltraGrid_Main.ActiveRow.Expanded = Not UltraGrid_Main.ActiveRow.IsExpanded
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110018" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EXPAND_ALL()
        Try
            mod_ULTRAGRID_MAIN.mod_ultra_grid_ExpandAll(UltraGrid_Main)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_COLLAPSE_ALL()
        Try
            mod_ULTRAGRID_MAIN.mod_ultra_grid_CollapseAll(UltraGrid_Main)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '###################################################################################################################################
    ' GRAF: lista -> lista i graf -> graf -> lista
    Public Sub StartOption_Graf()
        Try
            ' Three-step cycle: list only, then list with chart, then chart only, then back to the
            ' list. Any value not matched by these two tests also resets to list only.
            ' DisplayGraphAndList applies the new state.
            If enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN Then
                enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH
            ElseIf enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH Then
                enum_FrmListView = Enum_FormListView.GRAPH_FULL_SCREEN
            Else
                enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN
            End If
            DisplayGraphAndList()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_TEXT()
        Try
            ' Four-step cycle of chart labels: none, values on columns, values plus axis text,
            ' axis text only, then none again. Any value not listed falls back to none.
            If enum_ChartDisplay = Enum_ChartView.NO_LABEL Then
                enum_ChartDisplay = Enum_ChartView.CHART_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_TEXT Then
                enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT Then
                enum_ChartDisplay = Enum_ChartView.ASIX_TEXT
            Else
                enum_ChartDisplay = Enum_ChartView.NO_LABEL
            End If
            SET_GUI_FORMS_ULTRACHART_COLUMN_VIEW(UltraChart_Main, enum_ChartDisplay)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_ALL()
        Try
            ' Scale 1 with Scroll 0 on both axes shows the full range from the start. This undoes
            ' the zoom and panning that the methods below apply.
            UltraChart_Main.Axis.X.ScrollScale.Scale = 1
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
            UltraChart_Main.Axis.Y.ScrollScale.Scale = 1
            UltraChart_Main.Axis.Y.ScrollScale.Scroll = 0
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_PLUS()
        Try
            ' Zooming in shrinks the visible fraction of the X axis by a tenth of itself: 1
            ' becomes 0.9, then 0.81, then 0.729. The floor of 0.0001 keeps the scale above zero
            ' however often it is pressed.
            Dim var_Scale As Double = UltraChart_Main.Axis.X.ScrollScale.Scale - (UltraChart_Main.Axis.X.ScrollScale.Scale / 10)
            If var_Scale < 0.0001 Then var_Scale = 0.0001
            UltraChart_Main.Axis.X.ScrollScale.Scale = var_Scale
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110024" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_MINUS()
        Try
            ' Zooming out grows the visible fraction by a tenth of itself and stops at 1, the
            ' whole axis. For example, 0.81 becomes 0.891, then 0.9801, then 1 instead of 1.078.
            Dim var_Scale As Double = UltraChart_Main.Axis.X.ScrollScale.Scale + (UltraChart_Main.Axis.X.ScrollScale.Scale / 10)
            If var_Scale > 1.0 Then var_Scale = 1
            UltraChart_Main.Axis.X.ScrollScale.Scale = var_Scale
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110025" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_LEFT()
        Try
            ' The step is a third of the current visible fraction, so panning moves less when
            ' zoomed in: Scroll 0.5 with Scale 0.3 moves to 0.4. Results below 0.0001 are clamped
            ' to 0.0001, not to the 0 that StartOption_Graf_LEFT_ALL sets.
            Dim var_NewScroll As Double = UltraChart_Main.Axis.X.ScrollScale.Scroll - (UltraChart_Main.Axis.X.ScrollScale.Scale / 3)
            If var_NewScroll < 0.0001 Then var_NewScroll = 0.0001
            UltraChart_Main.Axis.X.ScrollScale.Scroll = var_NewScroll
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110026" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_LEFT_ALL()
        Try
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110027" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_RIGHT()
        Try
            ' Same step as panning left, in the other direction, clamped at 1. For example, Scroll
            ' 0.9 with Scale 0.3 would reach 1.0 and stays there.
            Dim var_NewScroll As Double = UltraChart_Main.Axis.X.ScrollScale.Scroll + (UltraChart_Main.Axis.X.ScrollScale.Scale / 3)
            If var_NewScroll > 1.0 Then var_NewScroll = 1.0
            UltraChart_Main.Axis.X.ScrollScale.Scroll = var_NewScroll
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110028" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_Graf_RIGHT_ALL()
        Try
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 1
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110029" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '###################################################################################################################################
    ' RASPORED BOTUNA
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            ' The four stacked navigation buttons share the panel height after the three gaps are
            ' removed. With height 206 and a gap of 2, each button is (206 - 6) / 4 = 50 high,
            ' placed at Y 0, 52, 104 and 156. CInt rounds, so the total can miss the panel height
            ' by a pixel or two. The constructor also calls this with Nothing arguments, which the
            ' body never reads.
            Dim var_ButtonCount As Integer = 4
            Dim var_ButtonHeight As Integer = CInt((Me.Panel_Buttons_UpDown.Height - ((var_ButtonCount - 1) * var_RazmakIzmedjuBotuna)) / var_ButtonCount)

            Me.UltraButton_page_up.Height = var_ButtonHeight
            Me.UltraButton_up.Height = var_ButtonHeight
            Me.UltraButton_down.Height = var_ButtonHeight
            Me.UltraButton_page_down.Height = var_ButtonHeight

            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, var_ButtonHeight + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, (2 * var_ButtonHeight) + (2 * var_RazmakIzmedjuBotuna))
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, (3 * var_ButtonHeight) + (3 * var_RazmakIzmedjuBotuna))
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110030" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            ' Lays out two rows of buttons across the panel width. Only X and width change; each
            ' button keeps the Y it was given.
            Dim var_PanelWidth As Integer = Me.Panel_Bottom_Buttons.Width

            'prvi red: 9 botuna grafa
            Dim var_Graf() As Infragistics.Win.Misc.UltraButton = {UltraButton_Graf, UltraButton_Graf_Text, UltraButton_Graf_All, UltraButton_Graf_Plus, UltraButton_Graf_Minus, UltraButton_Graf_LeftAll, UltraButton_Graf_Left, UltraButton_Graf_Right, UltraButton_Graf_RightAll}
            ' For a 910-pixel panel with a gap of 2, the nine chart buttons get (910 - 16) / 9,
            ' rounded to 99, placed every 101 pixels. The last button is then widened to reach the
            ' right edge, absorbing rounding: starting at X 808, it becomes 102 wide.
            Dim var_Width As Integer = CInt((var_PanelWidth - ((var_Graf.Length - 1) * var_RazmakIzmedjuBotuna)) / var_Graf.Length)
            For i As Integer = 0 To var_Graf.Length - 1
                var_Graf(i).Width = var_Width
                var_Graf(i).Location = New Point(i * (var_Width + var_RazmakIzmedjuBotuna), var_Graf(i).Location.Y)
            Next
            'zadnji ide do desnog ruba
            UltraButton_Graf_RightAll.Width = var_PanelWidth - UltraButton_Graf_RightAll.Location.X

            'drugi red: 5 botuna opcenitog prikaza
            Dim var_Opce() As Infragistics.Win.Misc.UltraButton = {UltraButton_PrikazZaglavlja, UltraButton_Minus, UltraButton_Plus, UltraButton_Tisak, UltraButton_Cancel}
            ' The five general buttons use the same split: (910 - 8) / 5 rounds to 180, placed
            ' every 182 pixels.
            Dim var_Width2 As Integer = CInt((var_PanelWidth - ((var_Opce.Length - 1) * var_RazmakIzmedjuBotuna)) / var_Opce.Length)
            For i As Integer = 0 To var_Opce.Length - 1
                var_Opce(i).Width = var_Width2
                var_Opce(i).Location = New Point(i * (var_Width2 + var_RazmakIzmedjuBotuna), var_Opce(i).Location.Y)
            Next
            ' Cancel is stretched to the right edge, so this row also ends flush whatever the
            ' rounding left over. In the example it starts at 728 and becomes 182 wide.
            UltraButton_Cancel.Width = var_PanelWidth - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110031" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '###################################################################################################################################
    ' TISAK
    Public Sub StartOption_TISAK()
        Try
            ' Output is offered only when a non-empty article table exists. Otherwise the method
            ' returns before the choice dialog opens.
            If Var_CurObj_ProdaniArtikli Is Nothing Then Exit Sub
            If Var_CurObj_ProdaniArtikli.ArticlesDataTable_FULL Is Nothing Then Exit Sub
            If Var_CurObj_ProdaniArtikli.ArticlesDataTable_FULL.Rows.Count = 0 Then Exit Sub

            ' The choice dialog is modal. Refresh and DoEvents repaint this form after it closes,
            ' before the chosen output starts. A selection matching none of the cases below
            ' produces no output.
            Dim frm_SelPrint As New frm_Pub_PRINT_SELECT
            frm_SelPrint.ShowDialog()
            Me.Refresh()
            Application.DoEvents()

            Select Case frm_SelPrint.v_Selected_Index
                Case Enum_PrintSelect.PRINT_POS
                    StartOption_PRINT_POS()
                Case Enum_PrintSelect.PRINT_A4
                    StartOption_PRINT_A4()
                Case Enum_PrintSelect.PRINT_PDF
                    StartOption_CREATE_PDF()
                Case Enum_PrintSelect.PRINT_EXCEL_FILE
                    StartOption_CREATE_EXCEL()
                Case Enum_PrintSelect.PRINT_EMAIL
                    StartOption_EMAIL_SEND()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110032" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS form gets the configured printer and the report total through its
            ' constructor, then the report object and the print index that selects this report's
            ' layout.
            Dim frm_PosPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Var_CurObj_ProdaniArtikli.v__T_O_T_A_L)
            frm_PosPrint.SetPrintObjectAndIndex(Var_CurObj_ProdaniArtikli, Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA)
            frm_PosPrint.ShowDialog()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110033" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_A4()
        Try
            Dim frm_A4Print As New frm_Pub_PRINT_A4()
            ' The report object and print index are set before the modal A4 form is shown.
            frm_A4Print.StartPrint(Var_CurObj_ProdaniArtikli, Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA)
            frm_A4Print.ShowDialog()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110034" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' "PoslProstor_NapUredaj naslov datum" (ili "pocetak-kraj" za period), kao u ostalih izvjesca;
    ''' naslov je isti tekst koji SetData stavlja u zaglavlje forme.
    ''' </summary>
    Private Function Get_FileName() As String
        ' The prefix joins the trimmed premises and device codes with an underscore and ends in a
        ' space. For a period type other than DNEVNO or PERIOD, nothing is appended, so only that
        ' prefix with its trailing space is returned.
        Dim var_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "
        If Var_CurObj_ProdaniArtikli.enum_PeriodType = Enum_Period_Type.DNEVNO Then
            var_FileName &= frmReport_ProdArtikli_DAY_PRODANI_ARTIKLI_PO_POREZNIM_GRUPAMA & " " & Var_CurObj_ProdaniArtikli.SelDate.ToString("dd.MM.yyyy")
        ElseIf Var_CurObj_ProdaniArtikli.enum_PeriodType = Enum_Period_Type.PERIOD Then
            var_FileName &= frmReport_ProdArtikli_PERIOD_PRODANI_ARTIKLI_PO_POREZNIM_GRUPAMA & " " & Var_CurObj_ProdaniArtikli.SelDate_Start.ToString("dd.MM.yyyy") & "-" & Var_CurObj_ProdaniArtikli.SelDate_End.ToString("dd.MM.yyyy")
        End If
        Return var_FileName
    End Function

    Public Sub StartOption_CREATE_PDF()
        Try
            ' Unlike the other StartOption methods here, the three file outputs show the exception
            ' message in an error box before logging it.
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA, Get_FileName(), Var_CurObj_ProdaniArtikli)
        Catch ex As Exception
            Dim frm_msgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110035" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Try
            ' The Excel export is the only output that also receives the grid itself.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA, Get_FileName(), Var_CurObj_ProdaniArtikli, UltraGrid_Main)
        Catch ex As Exception
            Dim frm_msgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110036" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL_SEND()
        Try
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_PDV_GRUPAMA, Get_FileName(), Var_CurObj_ProdaniArtikli)
        Catch ex As Exception
            Dim frm_msgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_msgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110037" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
