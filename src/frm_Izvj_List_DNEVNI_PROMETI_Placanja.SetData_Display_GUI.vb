' Fills and lays out a report form that lists daily turnover by payment type, with a grid, a line
' chart and four totals. SetAllStaticStrings puts the shared localized texts on the captions.
' SetData stores the report object, binds the grid, sorts the view by day, formats the totals and
' hands the table and view to the line-chart helper. Display_GUI applies the skin and shows or
' hides the button panels by program type, and DisplayGraphAndList moves the splitter between list
' and chart. Each method catches its own exceptions and writes them to the error log under a
' distinct numeric code, so a failure leaves the form partly filled instead of reaching the
' caller.
Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Placanja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach to the grid's events.
    ''' </summary>
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid

#Region "   FORM STATIC SUBs "

    ''' <summary>
    ''' Only assigns captions, so it can run again after the shared strings change. Every assignment
    ''' sits in one Try, so a failure stops the remaining captions from being set.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frmReport_DnevPrometPoDanima_MAIN_LABEL_PO_PLACANJIMA
            lbl_main.Text = frmReport_DnevPrometPoDanima_MAIN_LABEL_PO_PLACANJIMA

            lab_F_options_1.Text = frmReport_DnevPrometPoDanima_F_Options_Adv_1
            lab_F_options_2.Text = frmReport_DnevPrometPoDanima_F_Options_Adv_2
            lab_F_options_3.Text = frmReport_DnevPrometPoDanima_F_Options_Adv_3

            lbl_stat_6.Text = str_PT_UKUPNO
            lbl_stat_7.Text = str_PT_PDV
            lbl_stat_9.Text = str_PT_OSNOVICA
            lbl_stat_10.Text = str_PT_POVRATNA_NAKNADA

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
            UltraButton_CurItem.Text = str_Btn_RIGHT
        Catch ex As Exception
            ' The numeric prefix tells this method's log entries apart from the other handlers'
            ' entries in the same file.
            mod_log_ErrorFileWrite("3054400402" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Must run before anything that reads var_CurrentObj, because this is where that field is
    ''' assigned.
    ''' </summary>
    Public Sub SetData(ByVal in_Obj As cls_izvj_List_DNEVNI_PROMETI_Placanja)
        Try
            Me.var_CurrentObj = in_Obj

            ' Both dates use a fixed day.month.year pattern whatever the culture, e.g. "01.03.2024
            ' ... 31.03.2024".
            lbl_period.Text = str_PERIOD_OD & " " & in_Obj.Selected_Day_Start.ToString("dd.MM.yyyy") & " " & _
                str_DO & " " & in_Obj.Selected_Day_End.ToString("dd.MM.yyyy")

            ' The grid binds to the whole data set; the row count read further down depends on
            ' this binding already being in place.
            UltraGrid_Main.DataSource = var_CurrentObj.DnevniPrometPoDanima_Po_Placanjima_DSet

            '2. NACIN TERMINA SORTIRANJE PODATAKA U GRIDU
            var_CurrentObj.ListaPrometaDView.Sort = "rz_dan"

            ' "####,##0.00" gives group separators, at least one integer digit and always two
            ' decimals, so 1234.5 shows as "1,234.50" and 0 as "0.00", using the current culture's
            ' separator characters.
            lbl_POVRATNA_NAKNADA.Text = in_Obj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            lbl_OSNOVICA.Text = in_Obj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_OSNOVICA.ToString("####,##0.00")
            lbl_total.Text = in_Obj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_TOTAL.ToString("####,##0.00")
            lbl_PDV.Text = in_Obj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_PDV.ToString("####,##0.00")

            'SETIRANJE BROJA ITEMA U GRID_MAIN.TEXT
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & UltraGrid_Main.Rows.Count

            ' "rz_dan" is passed as the column the view was just sorted on, and "TOTAL" as the
            ' plotted value. The remaining strings are label templates: day labels as dd.MM.yyyy
            ' and values with two decimals.
            SET_GUI_FORMS_ULTRACHART_LINE(UltraChart_Main, _
                                          in_Obj.ListaPrometaDTable, _
                                          in_Obj.ListaPrometaDView, _
                                          "rz_dan", _
                                          "TOTAL", _
                                          "<ITEM_LABEL:dd.MM.yyyy>", _
                                          "<DATA_VALUE:###,0.00>", _
                                          "dd.MM.yyyy", _
                                          "(<DATA_VALUE:#0.00>)")
        Catch ex As Exception
            mod_log_ErrorFileWrite("3054400403" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the chart rejects its data, for example an empty period, and draws the localized
    ''' empty-chart text in the headline colour. The text is centred both ways, starts at Tahoma 18
    ''' and lets best fit resize it.
    ''' </summary>
    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived
        Try
            e.Text = frmReport_DnevPrometPoDanima_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New Font("Tahoma", 18)
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
        Catch ex As Exception
            mod_log_ErrorFileWrite("3054400404" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the form-level enum_FrmListView and changes only SplitterDistance, so it has to be
    ''' called again after that value or the container height changes.
    ''' </summary>
    Public Sub DisplayGraphAndList()
        Try
            Select Case enum_FrmListView
                Case Enum_FormListView.LIST_FULL_SCREEN
                    ' A distance of 0 shrinks the first panel as far as the container allows.
                    SplitContainerMain.SplitterDistance = 0

                Case Enum_FormListView.LIST_AND_GRAPH
                    ' Integer third of the height, e.g. 600 gives 200; CInt rounds 601 / 3 =
                    ' 200.33 down to 200.
                    SplitContainerMain.SplitterDistance = CInt(SplitContainerMain.Height / 3)

                Case Enum_FormListView.GRAPH_FULL_SCREEN
                    ' Using the full height pushes the splitter to the far end, leaving the second
                    ' panel as small as the container allows.
                    SplitContainerMain.SplitterDistance = SplitContainerMain.Height

                ' Any other value leaves the splitter where it is.
                Case Else
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("3054400405" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region "   FORM SPECIFIC GUI SUBs "

    ''' <summary>
    ''' Styles the labels, the grid and every button through the shared skin helpers, then picks one
    ''' of two layouts. Visibility is set explicitly in both branches, so calling it again switches
    ''' the layout cleanly.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            ' BACKGROUND COLOR
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_COUNT(lbl_period)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_6)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_7)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_9)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_10)
            SET_GUI_FORMS_LABEL_MAIN(lbl_POVRATNA_NAKNADA)
            SET_GUI_FORMS_LABEL_MAIN(lbl_OSNOVICA)
            SET_GUI_FORMS_LABEL_MAIN(lbl_PDV)
            SET_GUI_FORMS_LABEL_MAIN(lbl_total)

            ' GROUP BOX
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_3)

            ' GIRD
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Minus)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Plus)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PrikazZaglavlja)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_CurItem)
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

            ' For the PC program type the grid fills the form and all on-screen navigation, chart
            ' and print buttons plus both button panels are hidden, while the three option labels
            ' are shown. Any other type shows the buttons and hides the labels.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' UPON LISTING GRID IS FULL.. AND CHART IS NOT SHOWING
                UltraGrid_Main.Dock = DockStyle.Fill

                ' BUTTONS
                UltraButton_Minus.Visible = False
                UltraButton_Plus.Visible = False
                UltraButton_PrikazZaglavlja.Visible = False
                UltraButton_CurItem.Visible = False

                UltraButton_Graf.Visible = False
                UltraButton_Graf_Text.Visible = False

                UltraButton_Tisak.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                UltraButton_Graf_All.Visible = False
                UltraButton_Graf_Plus.Visible = False
                UltraButton_Graf_Minus.Visible = False
                UltraButton_Graf_Left.Visible = False
                UltraButton_Graf_LeftAll.Visible = False
                UltraButton_Graf_Right.Visible = False
                UltraButton_Graf_RightAll.Visible = False

                ' PANELI
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False
                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True
                lab_F_options_3.Visible = True

            Else
                ' This branch does not reset the grid's Dock, so it keeps whatever the designer or
                ' an earlier call set.
                UltraButton_Minus.Visible = True
                UltraButton_Plus.Visible = True
                UltraButton_PrikazZaglavlja.Visible = True
                UltraButton_CurItem.Visible = True

                UltraButton_Graf.Visible = True
                UltraButton_Graf_Text.Visible = True

                UltraButton_Tisak.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                UltraButton_Graf_All.Visible = True
                UltraButton_Graf_Plus.Visible = True
                UltraButton_Graf_Minus.Visible = True
                UltraButton_Graf_Left.Visible = True
                UltraButton_Graf_LeftAll.Visible = True
                UltraButton_Graf_Right.Visible = True
                UltraButton_Graf_RightAll.Visible = True


                ' PANELI
                Panel_Buttons_UpDown.Visible = True
                Panel_Bottom_Buttons.Visible = True
                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False
                lab_F_options_3.Visible = False

            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("3054400406" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the activated row as selected so the highlight follows keyboard and programmatic
    ''' navigation. If ActiveRow is Nothing, the resulting exception is only logged.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("3054400407" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
