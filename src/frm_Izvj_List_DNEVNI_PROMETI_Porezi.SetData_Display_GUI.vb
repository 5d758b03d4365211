' Fills a daily-turnover-by-tax report form. SetAllStaticStrings puts localized captions on the
' window, labels and buttons. SetData binds a report object's dataset to the grid, formats its
' four totals and feeds the same data to a line chart. Display_GUI applies skin styles and shows
' either the touch button panels or the F-key hint labels, depending on the licensed program type.
' DisplayGraphAndList divides the space between grid and chart according to a view-mode value.
' Each method catches every exception and writes it to the error log with its own numeric tag, so
' a failure stops that method but never propagates to the caller.
Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Porezi
	Inherits System.Windows.Forms.Form

	Public Sub SetAllStaticStrings()

		Try

			' The window title and the headline label share one caption string.
			Me.Text = frmReport_DnevPrometPoDanima_MAIN_LABEL_PO_POREZIMA
			lbl_main.Text = frmReport_DnevPrometPoDanima_MAIN_LABEL_PO_POREZIMA


			lab_F_options_1.Text = frmReport_DnevPrometPoDanima_F_Options_Adv_1
			lab_F_options_2.Text = frmReport_DnevPrometPoDanima_F_Options_Adv_2
			lab_F_options_3.Text = frmReport_DnevPrometPoDanima_F_Options_Adv_3

			'********************		LABELE   	LABELE   	LABELE   			*************************'
			'**************		INFO BOX LABELE , PORUKA U AREA ISPOD grida    	*******************'
			lbl_stat_6.Text = str_PT_UKUPNO
			lbl_stat_7.Text = str_PT_PDV
			lbl_stat_9.Text = str_PT_OSNOVICA
			lbl_stat_10.Text = str_PT_POVRATNA_NAKNADA


			'********************		BUTTONI		BUTTONI		BUTTONI				*************************'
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
			' Because the exception is logged and not rethrown, the form keeps every caption set
			' before the failing line and leaves the rest at their designer values.
			Call mod_log_ErrorFileWrite("33366502" & vbNewLine & ex.ToString)
		End Try

	End Sub

	Public Sub SetData(ByVal in_Obj As cls_izvj_List_DNEVNI_PROMETI_Porezi)

		Try
			' The object is stored first, so the field points to the new report even if a later
			' step throws; the sort below also reaches the view through this field.
			var_CurrentObj = in_Obj

			'********************		LABELA		LABELA	*************************'
			lbl_period.Text = str_PERIOD_OD & " " & in_Obj.Selected_Day_Start.ToString("dd.MM.yyyy") & " " & str_DO & " " & in_Obj.Selected_Day_End.ToString("dd.MM.yyyy")

			' The grid binds to the dataset, while the chart below reads the separate DataTable
			' and DataView pair from the same object.
			UltraGrid_Main.DataSource = var_CurrentObj.DnevniPrometPoDanima_Po_Porezima_DSet
			' Sorting the view by rz_dan puts the rows in day order, which fixes the order of the
			' chart's points because the same view is passed to the chart helper.
			var_CurrentObj.ListaPrometaDView.Sort = "rz_dan"


			'********************		TOTAL LABELE	--  STATICKI DIO  	-- 	*************************'
			lbl_POVRATNA_NAKNADA.Text = in_Obj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
			' "####,##0.00" groups thousands and always shows two decimals in the current culture,
			' so 1234567.5 becomes 1,234,567.50 with invariant-style separators and 0 becomes
			' 0.00.
			lbl_OSNOVICA.Text = in_Obj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_OSNOVICA.ToString("####,##0.00")
			lbl_total.Text = in_Obj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_TOTAL.ToString("####,##0.00")
			lbl_PDV.Text = in_Obj.Tot_DnevniPromet_Fin_OSNOVNO_Obj.tot_PDV.ToString("####,##0.00")

			'******************************************************************'
			UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & UltraGrid_Main.Rows.Count


			'********** 		ZA LINE CHARTOVE		***************'
			SET_GUI_FORMS_ULTRACHART_LINE(UltraChart_Main, in_Obj.ListaPrometaDTable, in_Obj.ListaPrometaDView, "rz_dan", "TOTAL", "<ITEM_LABEL:dd.MM.yyyy>", "<DATA_VALUE:###,0.00>", "dd.MM.yyyy", "(<DATA_VALUE:#0.00>)")

		Catch ex As Exception
			' Any step that throws, for example a null totals object, skips every assignment after
			' it, including the row count caption and the chart.
			Call mod_log_ErrorFileWrite("33366503" & vbNewLine & ex.ToString)
		End Try

	End Sub

	''' <summary>
	''' The chart raises this event when it cannot plot the data it was given. The handler replaces
	''' the default message with a localized empty-chart text in the skin's headline colour.
	''' </summary>
	Private Sub UltraChart_Main_InvalidDataReceived(sender As Object, e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived

		Try

			e.Text = frmReport_DnevPrometPoDanima_Chart_Empty
			e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline

			' FontSizeBestFit lets the chart shrink this 18-point starting size so the text fits
			' the plot area, and the two alignments centre it.
			e.LabelStyle.Font = New System.Drawing.Font("Tahoma", 18.0F)
			e.LabelStyle.FontSizeBestFit = True
			e.LabelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center
			e.LabelStyle.VerticalAlign = System.Drawing.StringAlignment.Center
		Catch ex As Exception
			Call mod_log_ErrorFileWrite("33366504" & vbNewLine & ex.ToString)
		End Try


	End Sub

	''' <summary>
	''' SplitterDistance is the pixel size of the first panel. 0 collapses that panel and the full
	''' Height gives it all the space. LIST_AND_GRAPH gives it one third, so a 600-pixel container
	''' gets 200. A mode not listed leaves the splitter where it was.
	''' </summary>
	Public Sub DisplayGraphAndList()
		Try
			Select Case enum_FrmListView

				Case Enum_FormListView.LIST_FULL_SCREEN
					Me.SplitContainerMain.SplitterDistance = 0

				Case Enum_FormListView.LIST_AND_GRAPH
					' CInt rounds the Double to the nearest integer, with halves going to the even
					' neighbour, so a height of 700 gives 233.33 and then 233.
					Me.SplitContainerMain.SplitterDistance = CInt(Me.SplitContainerMain.Height / 3)

				Case Enum_FormListView.GRAPH_FULL_SCREEN
					Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height

			End Select
		Catch ex As Exception
			Call mod_log_ErrorFileWrite("33366505" & vbNewLine & ex.ToString)
		End Try

	End Sub

	Private Sub Display_GUI()

		Try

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

			SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
			SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
			SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_3)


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

			' PC builds fill the form with the grid and hide all touch buttons and both button
			' panels, leaving the F-key hint labels as the only controls. Other builds do the
			' reverse. Both branches set every listed control, so calling this again after a type
			' change gives a consistent layout.
			If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

				' Dock is only set in this branch; the other branch keeps the grid's designer
				' docking.
				UltraGrid_Main.Dock = DockStyle.Fill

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
				Panel_Buttons_UpDown.Visible = False
				Panel_Bottom_Buttons.Visible = False
				lab_F_options_1.Visible = True
				lab_F_options_2.Visible = True
				lab_F_options_3.Visible = True

			Else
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
				Panel_Buttons_UpDown.Visible = True
				Panel_Bottom_Buttons.Visible = True
				lab_F_options_1.Visible = False
				lab_F_options_2.Visible = False
				lab_F_options_3.Visible = False
			End If


		Catch ex As Exception
			Call mod_log_ErrorFileWrite("33366506" & vbNewLine & ex.ToString)
		End Try


	End Sub

	''' <summary>
	''' Marking the activated row as selected makes keyboard or button navigation highlight it. If
	''' ActiveRow is Nothing, the exception is caught and logged.
	''' </summary>
	Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
		Try
			UltraGrid_Main.ActiveRow.Selected = True
		Catch ex As Exception
			Call mod_log_ErrorFileWrite("33366507" & vbNewLine & ex.ToString)
		End Try
	End Sub


End Class
