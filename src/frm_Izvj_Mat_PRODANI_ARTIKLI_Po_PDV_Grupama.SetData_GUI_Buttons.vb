' Fills and styles a report form that lists sold articles by tax group, with totals, a grid and a
' column chart. SetAllStaticStrings puts text on labels and buttons. SetData stores the report
' object in Var_CurObj_ProdaniArtikli, sets the title and period label, binds the grid, writes the
' totals and builds the chart. Display_GUI applies skin styling and chooses between the
' lab_F_options labels for PC mode and on-screen buttons for any other program type. Click
' handlers pass each button press on to a StartOption_ routine or to the grid navigation helper.
' Each method catches and logs its own exceptions, so a failed step leaves the form partly filled
' but still open.
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Resources.Appearance

Partial Public Class frm_Izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to whichever chart instance this field
    ''' holds; assigning a new instance moves the handlers with it.
    ''' </summary>
    Private WithEvents UltraChart_Main As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid

    ''' <summary>
    ''' All assignments share one Try, so if any control or string throws, the assignments after it
    ''' are skipped and keep their previous text.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            lab_F_options_1.Text = frmReport_ProdArtikli_PorezneGrupe_F_option_1
            lab_F_options_2.Text = frmReport_ProdArtikli_PorezneGrupe_F_option_2
            lab_F_options_3.Text = frmReport_ProdArtikli_PorezneGrupe_F_option_3
            lbl_Stat2.Text = str_PT_PDV
            lbl_Stat3.Text = str_PT_UKUPNO
            lbl_Stat4.Text = str_PT_OSNOVICA
            lbl_Stat5.Text = str_PT_POV_NAK
            lbl_Stat6.Text = str_PT_UKUPNA_KOLICINA
            'BUTTONS
            UltraButton_Graf.Text = str_Btn_Graf
            UltraButton_Graf_Text.Text = str_Btn_Graf_Text
            UltraButton_Graf_All.Text = str_Btn_Graf_All
            UltraButton_Graf_Plus.Text = str_Btn_Graf_Plus
            UltraButton_Graf_Minus.Text = str_Btn_Graf_Minus
            UltraButton_Graf_Left.Text = str_Btn_Graf_Left
            UltraButton_Graf_LeftAll.Text = str_Btn_Graf_LeftAll
            UltraButton_Graf_Right.Text = str_Btn_Graf_Right
            UltraButton_Graf_RightAll.Text = str_Btn_Graf_RightAll
            UltraButton_Tisak.Text = str_Btn_ISPIS
            UltraButton_PrikazZaglavlja.Text = str_Btn_PRIKAZ_ZAGLAVLJA
            UltraButton_Plus.Text = str_Btn_PLUS
            UltraButton_Minus.Text = str_Btn_MINUS

        Catch ex As Exception
            ' Codes 34110003 to 34110015 are used once per method in this file and identify the
            ' failing method in the error log, so new handlers should get their own code.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal inObj As cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama)
        Try
            ' Kept in a form field so it stays available after this call; later lines read from
            ' both the field and inObj, which are the same object here.
            Var_CurObj_ProdaniArtikli = inObj

            'FILL STATIC PARAMS
            Select Case Var_CurObj_ProdaniArtikli.enum_PeriodType
                ' Only DNEVNO and PERIOD are handled; any other period type leaves the window
                ' title, headline and period label as they were. The "dd.MM.yyyy" pattern treats
                ' the dots as literal characters, so the date shows day.month.year whatever the
                ' current culture.
                Case Enum_Period_Type.DNEVNO
                    Me.Text = frmReport_ProdArtikli_DAY_PRODANI_ARTIKLI_PO_POREZNIM_GRUPAMA
                    lbl_main.Text = frmReport_ProdArtikli_DAY_PRODANI_ARTIKLI_PO_POREZNIM_GRUPAMA
                    'STATIC LABELS
                    lbl_period.Text = str_ZA_DAN & " " & inObj.SelDate.ToString("dd.MM.yyyy")
                Case Enum_Period_Type.PERIOD
                    Me.Text = frmReport_ProdArtikli_PERIOD_PRODANI_ARTIKLI_PO_POREZNIM_GRUPAMA
                    lbl_main.Text = frmReport_ProdArtikli_PERIOD_PRODANI_ARTIKLI_PO_POREZNIM_GRUPAMA
                    'STATIC LABELS
                    lbl_period.Text = str_ZA_PERIOD & " " & inObj.SelDate_Start.ToString("dd.MM.yyyy") & " - " & inObj.SelDate_End.ToString("dd.MM.yyyy")
            End Select

            ' The whole DataSet is bound rather than a single table, so the grid takes its bands
            ' from the DataSet's tables and relations.
            UltraGrid_Main.DataSource = Var_CurObj_ProdaniArtikli.Artikli_PoPoreznimGrupama_DSet

            ' "####,##0.00" always prints at least one integer digit, two decimals and group
            ' separators. For example, 1234.5 becomes "1,234.50" under a culture that uses a comma
            ' as the group separator and a dot as the decimal mark.
            lbl_TOTAL_KOLICINA.Text = inObj.v__T_O_T_A_L__KOLICINA.ToString("####,##0.00")
            lbl_POVRATNA_NAKNADA.Text = inObj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00")
            lbl_osnovica.Text = inObj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00")
            lbl_PDV.Text = inObj.v__T_O_T_A_L__PDV.ToString("####,##0.00")
            lbl_TOTAL.Text = inObj.v__T_O_T_A_L.ToString("####,##0.00")
            ' The caption counts rows in Tables(1), the second table, not Tables(0). If the
            ' DataSet has fewer than two tables this throws and the chart step below is skipped,
            ' though the totals above are already written.
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & Var_CurObj_ProdaniArtikli.Artikli_PoPoreznimGrupama_DSet.Tables(1).Rows.Count

            ' The chart uses the FULL article table and view, with "ar_naziv" as the label column
            ' and "Kolicina" as the value column. The last argument is the chart's label template,
            ' which prints each data value with grouping and two decimals.
            SET_GUI_FORMS_ULTRACHART_COLUMN(UltraChart_Main, Var_CurObj_ProdaniArtikli.ArticlesDataTable_FULL, Var_CurObj_ProdaniArtikli.ArticlesDView_FULL, "ar_naziv", "Kolicina", "<DATA_VALUE:###,0.00>")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the form by setting SplitterDistance, the size of the first panel: 0 gives the first
    ''' panel no space, and Height gives it all of it.
    ''' </summary>
    Public Sub DisplayGraphAndList()
        Try
            Select Case Me.enum_FrmListView
                Case Enum_FormListView.LIST_FULL_SCREEN
                    Me.SplitContainerMain.SplitterDistance = 0
                Case Enum_FormListView.LIST_AND_GRAPH
                    ' Height / 3 is a Double converted to Integer with rounding. For example, a
                    ' height of 600 gives 200 to the first panel and leaves the rest to the
                    ' second.
                    Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height / 3
                Case Enum_FormListView.GRAPH_FULL_SCREEN
                    Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the chart gets data it cannot draw, such as an empty table, and replaces the
    ''' default message with the report's own empty-chart text.
    ''' </summary>
    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived
        Try
            e.Text = frmReport_ProdArtikli_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New Font("Tahoma", 18)
            ' With best-fit sizing on, the Tahoma 18 font is a starting size that the chart can
            ' scale to fit the plot area.
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared skin helpers to every label, the grid and the buttons, then shows or
    ''' hides controls by program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            'LABELS and FIELDS
            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)

            SET_GUI_FORMS_LABEL_COUNT(Me.lbl_period)

            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat3)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat4)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat5)

            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_POVRATNA_NAKNADA)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_osnovica)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_PDV)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_TOTAL)

            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_3)

            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            'BUTTONS
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Text)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_All)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Plus)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Minus)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Left)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_LeftAll)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Right)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_RightAll)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PrikazZaglavlja)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Plus)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Minus)

            'SET BUTRON PANELS AND BUTTONS VISIBLE/NOT_VISIBLE POS or PC
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' In PC mode the button panels and every on-screen button are hidden and only the
                ' lab_F_options labels are shown.
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False

                ' Dock is changed only in this branch; the other branch leaves the grid's Dock
                ' setting as it is.
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                Me.UltraButton_Graf.Visible = False
                Me.UltraButton_Graf_Text.Visible = False
                Me.UltraButton_Graf_All.Visible = False
                Me.UltraButton_Graf_Plus.Visible = False
                Me.UltraButton_Graf_Minus.Visible = False
                Me.UltraButton_Graf_Left.Visible = False
                Me.UltraButton_Graf_LeftAll.Visible = False
                Me.UltraButton_Graf_Right.Visible = False
                Me.UltraButton_Graf_RightAll.Visible = False

                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False
                Me.UltraButton_PrikazZaglavlja.Visible = False
                Me.UltraButton_Plus.Visible = False
                Me.UltraButton_Minus.Visible = False

                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
                Me.lab_F_options_3.Visible = True
            Else
                ' The mirror image of the PC branch: everything hidden there is shown here, and
                ' the lab_F_options labels are hidden. A new button must be added to both branches
                ' and to SetAllStaticStrings.
                Me.Panel_Buttons_UpDown.Visible = True
                Me.Panel_Bottom_Buttons.Visible = True

                Me.UltraButton_Graf.Visible = True
                Me.UltraButton_Graf_Text.Visible = True
                Me.UltraButton_Graf_All.Visible = True
                Me.UltraButton_Graf_Plus.Visible = True
                Me.UltraButton_Graf_Minus.Visible = True
                Me.UltraButton_Graf_Left.Visible = True
                Me.UltraButton_Graf_LeftAll.Visible = True
                Me.UltraButton_Graf_Right.Visible = True
                Me.UltraButton_Graf_RightAll.Visible = True

                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Cancel.Visible = True

                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True
                Me.UltraButton_PrikazZaglavlja.Visible = True
                Me.UltraButton_Plus.Visible = True
                Me.UltraButton_Minus.Visible = True

                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
                Me.lab_F_options_3.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four navigation buttons. The button's Name is passed to the helper,
    ''' which decides the direction from it, so renaming these controls changes how they navigate.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            ' The implicit cast expects an UltraButton; any other sender throws, and the exception
            ' is logged.
            Dim Var_CUR_BTN As Infragistics.Win.Misc.UltraButton = sender
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, Var_CUR_BTN.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the press on to StartOption_SHOW_HEADERS without arguments; the header display is
    ''' handled there.
    ''' </summary>
    Private Sub UltraButton_PrikazZaglavlja_Click(sender As Object, e As EventArgs) Handles UltraButton_PrikazZaglavlja.Click
        Try
            StartOption_SHOW_HEADERS()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Printing is started through StartOption_TISAK.
    ''' </summary>
    Private Sub UltraButton_Tisak_Click(sender As Object, e As EventArgs) Handles UltraButton_Tisak.Click
        Try
            StartOption_TISAK()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the form when it was opened with ShowDialog and returns Cancel
    ''' to the caller.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The minus button collapses all grid rows through StartOption_COLLAPSE_ALL, and the plus
    ''' button below expands them.
    ''' </summary>
    Private Sub UltraButton_Minus_Click(sender As Object, e As EventArgs) Handles UltraButton_Minus.Click
        Try
            StartOption_COLLAPSE_ALL()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Expand counterpart of the minus button above.
    ''' </summary>
    Private Sub UltraButton_Plus_Click(sender As Object, e As EventArgs) Handles UltraButton_Plus.Click
        Try
            StartOption_EXPAND_ALL()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The button's Name string selects the chart action, so the Case strings must match the
    ''' designer names exactly; a name with no matching Case does nothing.
    ''' </summary>
    Private Sub UltraButton_Graf_AllButtons_Click(sender As Object, e As EventArgs) Handles UltraButton_Graf.Click, UltraButton_Graf_Text.Click, UltraButton_Graf_RightAll.Click, UltraButton_Graf_Minus.Click, UltraButton_Graf_LeftAll.Click, UltraButton_Graf_Left.Click, UltraButton_Graf_Right.Click, UltraButton_Graf_Plus.Click, UltraButton_Graf_All.Click
        Try
            Dim Var_CUR_BTN As Infragistics.Win.Misc.UltraButton = sender

            Select Case Var_CUR_BTN.Name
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the newly activated row so the selection highlight follows keyboard and button
    ''' navigation. If no row is active, the resulting exception is only logged.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34110015" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
