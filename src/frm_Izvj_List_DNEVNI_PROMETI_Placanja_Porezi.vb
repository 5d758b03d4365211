' Shows a daily turnover report broken down by payment types and taxes, as a grid with a line
' chart under one split container. SetData takes a report object, binds its data set to the grid,
' sorts its view by day, writes the totals into labels and feeds the chart from the same table and
' view. SetAllStaticStrings and Display_GUI fill in translated captions and skinning. Display_GUI
' also shows or hides the touch buttons and the keyboard-hint labels depending on the program
' type. DisplayGraphAndList sizes the grid/chart split from a shared view-mode value. Every method
' catches all exceptions and logs them with its own numeric code instead of rethrowing.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Events

Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Placanja_Porezi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on UltraGrid_Main_AfterRowActivate can attach
    ''' to this grid.
    ''' </summary>
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid

    'Prijevod svih stringova
    Public Sub SetAllStaticStrings()
        ' Only assigns captions, so it can be called again after a language change. The form title
        ' and lbl_main share the same string.
        Try
            'Forma
            Me.Text = frmReport_DnevPrometPoDanima_MAIN_LABEL_PO_PLACANJIMA_I_POREZIMA
            'Labele
            lbl_main.Text = frmReport_DnevPrometPoDanima_MAIN_LABEL_PO_PLACANJIMA_I_POREZIMA
            ' These three labels carry the keyboard hints, which Display_GUI shows only in the PC
            ' layout.
            lab_F_options_1.Text = frmReport_DnevPrometPoDanima_F_Options_Adv_1
            lab_F_options_2.Text = frmReport_DnevPrometPoDanima_F_Options_Adv_2
            lab_F_options_3.Text = frmReport_DnevPrometPoDanima_F_Options_Adv_3
            lbl_stat_6.Text = str_PT_UKUPNO
            lbl_stat_7.Text = str_PT_PDV
            lbl_stat_9.Text = str_PT_OSNOVICA
            lbl_stat_10.Text = str_PT_POVRATNA_NAKNADA
            'Buttoni
            Me.UltraButton_Graf.Text = str_Btn_Graf
            Me.UltraButton_Graf_Text.Text = str_Btn_Graf_Text
            Me.UltraButton_Graf_All.Text = str_Btn_Graf_All
            Me.UltraButton_Graf_Plus.Text = str_Btn_Graf_Plus
            Me.UltraButton_Graf_Minus.Text = str_Btn_Graf_Minus
            Me.UltraButton_Graf_Left.Text = str_Btn_Graf_Left
            Me.UltraButton_Graf_LeftAll.Text = str_Btn_Graf_LeftAll
            Me.UltraButton_Graf_Right.Text = str_Btn_Graf_Right
            Me.UltraButton_Graf_RightAll.Text = str_Btn_Graf_RightAll
            Me.UltraButton_Tisak.Text = str_Btn_ISPIS
            Me.UltraButton_PrikazZaglavlja.Text = str_Btn_PRIKAZ_ZAGLAVLJA
            Me.UltraButton_Plus.Text = str_Btn_PLUS
            Me.UltraButton_Minus.Text = str_Btn_MINUS
            Me.UltraButton_CurItem.Text = str_Btn_RIGHT
        Catch ex As Exception
            ' Each method logs under a different fixed code, so the log line identifies which
            ' method failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6829600402" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'Set podataka
    Public Sub SetData(ByVal in_Obj As cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi)
        ' Steps run in order, and an exception aborts the rest, so labels set before the failing
        ' step keep their new values while later ones keep their old values.
        Try
            ' The object is kept in var_CurrentObj, and the sort below goes through this stored
            ' reference rather than the parameter.
            var_CurrentObj = in_Obj
            ' The period is built from the start and end days in day.month.year form, for example
            ' "01.03.2024 ... 31.03.2024", with the translated "from" and "to" words between them.
            lbl_period.Text = str_PERIOD_OD & " " & in_Obj.Selected_Day_Start.ToString("dd.MM.yyyy") & " " & str_DO & " " & in_Obj.Selected_Day_End.ToString("dd.MM.yyyy")
            UltraGrid_Main.DataSource = var_CurrentObj.DnevniPrometPoDanima_Po_PlacanjimaPorezi_DSet
            ' The sort runs before the chart call, so the view passed to the chart is already
            ' ordered by rz_dan.
            Me.var_CurrentObj.ListaPrometaDView.Sort = "rz_dan"
            ' The "####,##0.00" format groups thousands and always shows two decimals; 1234567.5
            ' becomes "1,234,567.50" under a culture using comma grouping and dot decimals. The
            ' separators follow the current culture.
            lbl_POVRATNA_NAKNADA.Text = in_Obj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            lbl_OSNOVICA.Text = in_Obj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_OSNOVICA.ToString("####,##0.00")
            lbl_total.Text = in_Obj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_TOTAL.ToString("####,##0.00")
            lbl_PDV.Text = in_Obj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_PDV.ToString("####,##0.00")
            ' The count is read after DataSource is assigned, so it reflects the newly bound rows,
            ' for example "caption:  31" for a month of days.
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & CStr(UltraGrid_Main.Rows.Count)
            'Set podataka u grafikon
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_LINE(UltraChart_Main, in_Obj.ListaPrometaDTable, in_Obj.ListaPrometaDView, "rz_dan", "TOTAL", "<ITEM_LABEL:dd.MM.yyyy>", "<DATA_VALUE:###,0.00>", "dd.MM.yyyy", "(<DATA_VALUE:#0.00>)")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6829600403" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'Grafikon - kada nema podatake
    Private Sub UltraChart_Main_InvalidDataReceived(sender As Object, e As ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived
        ' Raised by the chart when the data it receives cannot be drawn, such as an empty period.
        ' Instead of a blank chart, it shows a translated message centred in the chart area.
        Try
            e.Text = frmReport_DnevPrometPoDanima_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            ' Tahoma 18 is only the starting size, because FontSizeBestFit on the next line lets
            ' the chart resize the text to fit.
            e.LabelStyle.Font = New System.Drawing.Font("Tahoma", 18)
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.VerticalAlign = System.Drawing.StringAlignment.Center
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6829600404" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'Podesavanje gledanja tablicno/grafikoni
    Public Sub DisplayGraphAndList()
        Try
            ' A value of enum_FrmListView outside these three cases leaves the splitter where it
            ' is.
            Select Case enum_FrmListView
                Case Enum_FormListView.LIST_FULL_SCREEN
                    'Tablica preko cijelog ekrana
                    Me.SplitContainerMain.SplitterDistance = 0
                Case Enum_FormListView.LIST_AND_GRAPH
                    'Tablica i grafikon
                    Me.SplitContainerMain.SplitterDistance = CInt(Me.SplitContainerMain.Height / 3)
                Case Enum_FormListView.GRAPH_FULL_SCREEN
                    'Grafikon preko cijelog ekrana
                    Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6829600405" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared skin styles to every label and button first, then decides visibility.
    ''' Styling is applied even to controls that the PC branch hides afterwards.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            'Form
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            'Labele
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_COUNT(lbl_period)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_6)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_7)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_9)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_10)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_POVRATNA_NAKNADA)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_OSNOVICA)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_PDV)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_total)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_3)
            'Grid
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            'MAIN BUTTONS
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Minus)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Plus)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PrikazZaglavlja)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_CurItem)
            'GRAFIKONI
            'Chart
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Text)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_All)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Plus)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Minus)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Left)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_LeftAll)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Right)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_RightAll)
            'BOTTOM BUTTONS
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' The PC layout hides all touch-style buttons and both bottom panels and shows the
            ' keyboard-hint labels. Every other program type does the reverse.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then 'PC
                ' Fill docking is set only in this branch and is not reset in the Else branch, so
                ' the grid keeps whatever docking the designer gave it on other program types.
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                Me.UltraButton_Minus.Visible = False
                Me.UltraButton_Plus.Visible = False
                Me.UltraButton_PrikazZaglavlja.Visible = False
                Me.UltraButton_CurItem.Visible = False
                Me.UltraButton_Graf.Visible = False
                Me.UltraButton_Graf_Text.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False
                'GRAFIKONI
                'Chart
                Me.UltraButton_Graf_All.Visible = False
                Me.UltraButton_Graf_Plus.Visible = False
                Me.UltraButton_Graf_Minus.Visible = False
                Me.UltraButton_Graf_Left.Visible = False
                Me.UltraButton_Graf_LeftAll.Visible = False
                Me.UltraButton_Graf_Right.Visible = False
                Me.UltraButton_Graf_RightAll.Visible = False
                'BOTTOM PANEL KOJI SADRZI VISE Z-Indexe
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                'Settings i keyboard shortcuts
                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
                Me.lab_F_options_3.Visible = True
            Else
                ' The Else branch sets each control explicitly back to visible, so calling
                ' Display_GUI again after the program type changes restores the touch layout.
                Me.UltraButton_Minus.Visible = True
                Me.UltraButton_Plus.Visible = True
                Me.UltraButton_PrikazZaglavlja.Visible = True
                Me.UltraButton_CurItem.Visible = True
                Me.UltraButton_Graf.Visible = True
                Me.UltraButton_Graf_Text.Visible = True
                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True
                'GRAFIKONI
                'Chart
                Me.UltraButton_Graf_All.Visible = True
                Me.UltraButton_Graf_Plus.Visible = True
                Me.UltraButton_Graf_Minus.Visible = True
                Me.UltraButton_Graf_Left.Visible = True
                Me.UltraButton_Graf_LeftAll.Visible = True
                Me.UltraButton_Graf_Right.Visible = True
                Me.UltraButton_Graf_RightAll.Visible = True
                'BOTTOM PANEL KOJI SADRZI VISE Z-Indexe
                Me.Panel_Buttons_UpDown.Visible = True
                Me.Panel_Bottom_Buttons.Visible = True
                'Settings i keyboard shortcuts
                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
                Me.lab_F_options_3.Visible = False
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6829600406" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the activated row also selected, so the highlighted row follows keyboard or touch
    ''' navigation.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' If ActiveRow is Nothing here, the resulting exception is caught and logged rather
            ' than stopping the form.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6829600407" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
