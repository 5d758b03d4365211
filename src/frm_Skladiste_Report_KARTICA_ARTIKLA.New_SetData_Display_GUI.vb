' Fills a report form from a cls_sklad_REPORT_Kartica_Artikla object: article details, a balance
' check, period quantity and money totals, a grid of result rows and a line chart of Saldo by
' document date. The constructor styles the controls, sets captions and the splitter layout, but
' loads no data, so callers must call SetData afterwards. Reload_DATA queries the database again
' for the same dates and article, hands the new object to SetData and restores the grid position.
' Key presses map to the chart, print and document actions. Each method catches its own exceptions
' and logs them with a numeric code instead of rethrowing.
Imports BluePOSM
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_Skladiste_Report_KARTICA_ARTIKLA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Styling runs before the captions are set and before the splitter is sized, and each step
    ''' depends only on designer controls and global configuration. If any step throws, the rest of
    ''' the constructor is skipped and only a log entry is written, so the form can still open
    ''' partly styled.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.

            Display_GUI()

            Call SetAllStaticStrings()
            ' Reads enum_FrmListView as it stands at construction, so a view mode set after New
            ' has no effect until DisplayGraphAndList is called again.
            Call DisplayGraphAndList()

            ' The window gets a fixed single border when the toolbar option is on and no border at
            ' all when it is off.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903000" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves the function keys here and the on-screen buttons, which call the same
    ''' StartOption_ methods.
    ''' </summary>
    Private Sub frm_adminSklad_Kartice_ResultList_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1 : Call StartOption_Graf()
                Case Keys.F5 : Call StartOption_Graf_TEXT()
                Case Keys.F6 : Call StartOption_Graf_ALL()
                Case Keys.Oemplus : Call StartOption_Graf_PLUS()
                Case Keys.OemMinus : Call StartOption_Graf_MINUS()
                ' Left and Right are marked handled so the key is not processed further, such as
                ' by the grid moving its active cell, after the chart has been shifted.
                Case Keys.Left : Call StartOption_Graf_LEFT() : e.Handled = True
                Case Keys.Right : Call StartOption_Graf_RIGHT() : e.Handled = True
                Case Keys.F8 : Call StartOption_Graf_LEFT_ALL()
                Case Keys.F9 : Call StartOption_Graf_RIGHT_ALL()

                Case Keys.F7 : Call StartOption_PRINT()

                Case Keys.Enter : Call StartOption_DETALJI_DOKUMENTA()

                ' Both dialogs are shared instances shown modally, so this form waits until they
                ' close.
                Case Keys.F10 : memFrm_Calculator.ShowDialog()
                Case Keys.F11 : memFrm_Calendar.ShowDialog()
                Case Keys.F12 : Call StartOption_IZMJENA_DOKUMENTA()

                ' Setting DialogResult closes the form when it was opened with ShowDialog and
                ' returns Cancel to the caller.
                Case Keys.Escape : Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903001" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Copies caption text from global string variables into labels, buttons and group boxes; it
    ''' does not touch CurrentObj, so it is safe to run before SetData.
    ''' </summary>
    Sub SetAllStaticStrings()
        Try
            Me.Text = frm_MatKartica_List_MainDesc
            lbl_main.Text = frm_MatKartica_List_MainDesc
            lab_F_options_1.Text = frm_MatKartica_List_Foptions_1
            lab_F_options_2.Text = frm_MatKartica_List_Foptions_2

            lbl_stat_1_1.Text = str_PT_NAZIV_ARTIKLA
            lbl_stat_1_2.Text = str_PT_GRUPA
            lbl_stat_1_3.Text = str_PT_JMJ
            lbl_stat_2_1.Text = str_PT_OCEKIVANI_SALDO
            lbl_stat_2_2.Text = str_PT_SALDO_RAZLIKA
            lbl_stat_3_1.Text = str_PT_POCETNA_KOLICINA
            lbl_stat_3_2.Text = str_PT_POCETNI_SALDO


            lbl_stat_6.Text = str_PT_UK_ULAZNA_KOL
            lbl_stat_7.Text = str_PT_UK_IZLAZNA_KOL
            lbl_stat_8.Text = str_PT_STANJE_SKLADISTA
            lbl_stat_9.Text = str_PT_UK_DUGUJE
            lbl_stat_10.Text = str_PT_UK_POTRAZUJE
            lbl_stat_11.Text = str_PT_SALDO

            UltraButton_Graf.Text = str_Btn_Graf
            UltraButton_Graf_Text.Text = str_Btn_Graf_Text
            UltraButton_Graf_All.Text = str_Btn_Graf_All
            UltraButton_Graf_Plus.Text = str_Btn_Graf_Plus
            UltraButton_Graf_Minus.Text = str_Btn_Graf_Minus
            UltraButton_Graf_Left.Text = str_Btn_Graf_Left
            UltraButton_Graf_LeftAll.Text = str_Btn_Graf_LeftAll
            UltraButton_Graf_Right.Text = str_Btn_Graf_Right
            UltraButton_Graf_RightAll.Text = str_Btn_Graf_RightAll

            UltraButton_Detalji_Dokumenta.Text = str_Btn_DETALJI
            UltraButton_UrediDokument.Text = str_Btn_IZMJENA
            UltraButton_Tisak.Text = str_Btn_ISPIS

            gbox_artikal.Text = frm_MatKartica_gbox_artikal
            gbox_valjanost_kartice.Text = frm_MatKartica_gbox_valjanost_kartice
            gbox_kolicine.Text = frm_MatKartica_gbox_podaci_kolicina
            gbox_saldo.Text = frm_MatKartica_gbox_podaci_saldo
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903002" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Stores inObj in CurrentObj, which Reload_DATA later reads for dates and article id, then
    ''' fills every value label, binds the grid to tbl_DView_Result_PERIOD and draws the chart from
    ''' the table and view with Dokument_Datum on the X axis and Saldo as the value.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_sklad_REPORT_Kartica_Artikla)
        Try
            Me.CurrentObj = inObj

            lbl_artikal_naziv.Text = CurrentObj.res_Artikal_Obj.naziv
            lbl_JMJ.Text = CurrentObj.res_Artikal_Obj.jmj
            lbl_grupa.Text = CurrentObj.res_Artikal_Obj.grupa_naziv

            ' The displayed difference is RAZLIKA when it is not zero, otherwise ZADNJA_STAVKA,
            ' otherwise 0. Example: RAZLIKA = 0 and ZADNJA_STAVKA = -12.5 give -12.50 and the
            ' error state.
            Dim RAZLIKA As Double = CurrentObj.Get_Neuskladeno_RAZLIKA_SALDO()
            Dim ZADNJA_STAVKA As Double = CurrentObj.Get_Neuskladeno_ZADNJA_STAVKA()

            Dim DISPLAY_RAZLIKA As Double = 0

            If RAZLIKA <> 0 Then
                DISPLAY_RAZLIKA = RAZLIKA
            Else
                If ZADNJA_STAVKA <> 0 Then
                    DISPLAY_RAZLIKA = ZADNJA_STAVKA
                End If
            End If

            ' The pattern shows two decimals with group separators taken from the current culture,
            ' so 1234.5 appears as "1,234.50" under an English culture.
            lbl_valjanost_ocekivani_saldo.Text = CurrentObj.var_Stanje_UKUPNO_MPC.ToString("####,##0.00")
            lbl_valjanost_saldo_razlika.Text = DISPLAY_RAZLIKA.ToString("####,##0.00")

            ' An exact zero marks the card as correct; any non-zero difference, however small,
            ' turns both the info label and the difference label to error styling.
            If DISPLAY_RAZLIKA = 0 Then
                lbl_valjanost_info.Text = str_KARTICA_ARTIKLA_ISPRAVNA
                Call SET_GUI_FORMS_LABEL_OK(lbl_valjanost_info)
            Else
                lbl_valjanost_info.Text = str_GRESKA_U_KARTICI_ARTIKLA
                Call SET_GUI_FORMS_LABEL_ERROR(lbl_valjanost_info)
                Call SET_GUI_FORMS_LABEL_ERROR(lbl_valjanost_saldo_razlika)
            End If

            'razdoblje
            lbl_start_kolicina.Text = CurrentObj.var_period_Start_KOLICINA.ToString("####,###0.0000")
            lbl_start_saldo.Text = CurrentObj.var_period_Start_SALDO.ToString("####,##0.00")

            ' Quantities use four decimals, so 2.5 appears as "2.5000".
            lbl_uk_kolicina_ulaz.Text = CurrentObj.var_period_KOLICINA_ULAZ.ToString("####,###0.0000")
            lbl_uk_kolicina_izlaz.Text = CurrentObj.var_period_KOLICINA_IZLAZ.ToString("####,###0.0000")
            lbl_uk_kolicina_stanje.Text = CurrentObj.var_period_KOLICINA_STANJE.ToString("####,###0.0000")
            lbl_uk_duguje.Text = CurrentObj.var_period_FIN_ZADUZENJE.ToString("####,##0.00")
            lbl_uk_potrazuje.Text = CurrentObj.var_period_FIN_RAZDUZENJE.ToString("####,##0.00")
            lbl_uk_saldo.Text = CurrentObj.var_period_FIN_SALDO.ToString("####,##0.00")

            ' Both period dates are shown as dd.MM.yyyy, for example "01.03.2024".
            lbl_period.Text = str_PERIOD & " " &
                                CurrentObj.res_Date_Start.ToString("dd.MM.yyyy") & " - " &
                                CurrentObj.res_Date_End.ToString("dd.MM.yyyy")

            'LISTA podataka
            UltraGrid_Main.DataSource = CurrentObj.tbl_DView_Result_PERIOD
            ' The count comes from the DataView, so it reflects the rows the view currently
            ' exposes rather than the full table.
            UltraGrid_Main.Text = frm_MatKartica_List_Grid_Count & " " & CurrentObj.tbl_DView_Result_PERIOD.Count
            ' Activates the last row, recolours the rows, then runs the row-activate handler
            ' directly with Nothing for both arguments. That handler must accept null sender and
            ' event args so that dependent displays refresh for the selected row.
            Call mod_ultra_grid_SelectRow_Last(UltraGrid_Main)
            Call UltraGrid_Main_RedisplayRowColors()

            Call UltraGrid_Main_AfterRowActivate(Nothing, Nothing)

            'chart
            Call SET_GUI_FORMS_ULTRACHART_LINE(UltraChart_Main,
                                               CurrentObj.tbl_DTable_Result_PERIOD, CurrentObj.tbl_DView_Result_PERIOD,
                                               "Dokument_Datum", "Saldo",
                                               "<ITEM_LABEL:dd.MM.yyyy>",
                                               "<DATA_VALUE:###,0.00>",
                                               "dd.MM.yyyy",
                                               "(<DATA_VALUE:#0.00>)")
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903003" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Refresh and DoEvents repaint the form before the blocking database call, so the user does
    ''' not see a stale or frozen window while it runs.
    ''' </summary>
    Sub Reload_DATA()
        Try
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            ' -1 means no row was active; otherwise the zero-based Index is passed on plus one, so
            ' a row at Index 4 is sent as 5 to mod_ultra_grid_SelectRow_ByIndex.
            Dim tmp_ActiveRow As Integer = -1
            If UltraGrid_Main.ActiveRow Is Nothing = False Then
                tmp_ActiveRow = UltraGrid_Main.ActiveRow.Index + 1
            End If
            Dim LocalObj As cls_sklad_REPORT_Kartica_Artikla
            LocalObj = var_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(Me.CurrentObj.res_Date_Start, Me.CurrentObj.res_Date_End,
                                                                        Me.CurrentObj.res_Artikal_Obj.id)
            ' SetData always selects the last row, so the saved position must be reapplied
            ' afterwards, not before.
            Call SetData(LocalObj)

            Call mod_ultra_grid_SelectRow_ByIndex(UltraGrid_Main, tmp_ActiveRow)
        Catch ex As Exception
            ' Unlike the other handlers here, a failed reload is also shown to the user in a modal
            ' error box before it is logged.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("454545666705" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the window between list and chart by setting the splitter distance to 0, to a third
    ''' of the container height, or to the full height. Example: with a height of 600,
    ''' LIST_AND_GRAPH gives 200. CInt rounds halves to even, so 601 / 3 = 200.33 also gives 200.
    ''' Any other enum value leaves the splitter unchanged.
    ''' </summary>
    Sub DisplayGraphAndList()
        Try
            Select Case Me.enum_FrmListView
                Case Enum_FormListView.LIST_FULL_SCREEN
                    Me.SplitContainerMain.SplitterDistance = 0
                Case Enum_FormListView.LIST_AND_GRAPH
                    Me.SplitContainerMain.SplitterDistance = CInt(Me.SplitContainerMain.Height / 3)
                Case Enum_FormListView.GRAPH_FULL_SCREEN
                    Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height
            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("255236723" & vbNewLine & ex.ToString)
        End Try
    End Sub
#Region "MISC"
    ''' <summary>
    ''' When the chart cannot use its data, it shows the empty-chart text instead, centred, in the
    ''' skin headline colour and in Tahoma 18 with best-fit sizing.
    ''' </summary>
    Private Sub UltraChart_Main_InvalidDataReceived(sender As Object, e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived
        Try
            e.Text = frm_MatKartica_List_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New Font("Tahoma", 18)
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903028" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "GUI"
    ''' <summary>
    ''' Applies the shared skin helpers to the form, labels, group boxes, grid and buttons, then
    ''' picks the control layout from the licensed program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)

            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_period)

            Call SET_GUI_FORMS_GROUPBOX(gbox_artikal)
            Call SET_GUI_FORMS_GROUPBOX(gbox_valjanost_kartice)
            Call SET_GUI_FORMS_GROUPBOX(gbox_kolicine)
            Call SET_GUI_FORMS_GROUPBOX(gbox_saldo)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1_1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1_2)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1_3)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2_2)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3_1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3_2)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_6)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_7)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_8)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_9)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_10)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_11)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_artikal_naziv)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_JMJ)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_grupa)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_start_kolicina)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_start_saldo)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_uk_kolicina_ulaz)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_uk_kolicina_izlaz)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_uk_kolicina_stanje)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_uk_duguje)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_uk_potrazuje)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_uk_saldo)

            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Text)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_All)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Plus)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Minus)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Left)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_LeftAll)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Right)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_RightAll)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Detalji_Dokumenta)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_UrediDokument)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' The PC program type hides both button panels and every on-screen button and shows
            ' the F-key hint labels instead. Every other type does the reverse, so key hints and
            ' buttons are never visible at the same time.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False

                ' The grid is docked to fill so that it takes the space left by the hidden panels.
                ' The other branch does not set Dock, so the grid keeps its designer docking
                ' there.
                UltraGrid_Main.Dock = DockStyle.Fill

                UltraButton_Graf.Visible = False
                UltraButton_Graf_Text.Visible = False
                UltraButton_Graf_All.Visible = False
                UltraButton_Graf_Plus.Visible = False
                UltraButton_Graf_Minus.Visible = False
                UltraButton_Graf_Left.Visible = False
                UltraButton_Graf_LeftAll.Visible = False
                UltraButton_Graf_Right.Visible = False
                UltraButton_Graf_RightAll.Visible = False

                UltraButton_Detalji_Dokumenta.Visible = False
                UltraButton_UrediDokument.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True
            Else
                Panel_Buttons_UpDown.Visible = True
                Panel_Bottom_Buttons.Visible = True

                UltraButton_Graf.Visible = True
                UltraButton_Graf_Text.Visible = True
                UltraButton_Graf_All.Visible = True
                UltraButton_Graf_Plus.Visible = True
                UltraButton_Graf_Minus.Visible = True
                UltraButton_Graf_Left.Visible = True
                UltraButton_Graf_LeftAll.Visible = True
                UltraButton_Graf_Right.Visible = True
                UltraButton_Graf_RightAll.Visible = True

                UltraButton_Detalji_Dokumenta.Visible = True
                UltraButton_UrediDokument.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("73903004" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
End Class
