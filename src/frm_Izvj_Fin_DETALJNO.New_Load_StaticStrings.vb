' Shows a detailed financial report as text and a chart; the same form serves every report type,
' picked from shared state. The constructor builds the controls, applies the visual style and
' picks the border from configuration. Load then fills every caption from enum_FinRepData and the
' matching varCurrentObj_* object before DISPLAY_RESULT_BASED_ON_SET_VALUES runs. Function keys
' route to the chart, print, calculator and calendar actions. Each handler catches every exception
' and writes it to the error log with its own numeric code instead of rethrowing, so a failure
' leaves the form open in whatever state it had reached.
Partial Public Class frm_Izvj_Fin_DETALJNO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on UltraChart_Main_InvalidDataReceived can bind to
    ''' it.
    ''' </summary>
    Private WithEvents UltraChart_Main As Infragistics.Win.UltraWinChart.UltraChart

    '-------------------------------------------------------------------------------------------------------------
    'READ ME...
    '^^^^^^^^^
    'Isti Form se treba rabiti i za Retail i za Bazar i za Sve...zato je tu ova vremenska puna zavrzanost s podatcima.
    '-------------------------------------------------------------------------------------------------------------

    Dim v_NR_TOTAL_LENGTH As Integer = 40
    ''' <summary>
    ''' The three column widths sum to 40 (14 + 13 + 13), the same as v_NR_TOTAL_LENGTH, and
    ''' v_NR_HALF_LENGTH is exactly half of that total.
    ''' </summary>
    Dim v_NR_HALF_LENGTH As Integer = 20
    Dim v_NR_COL3_1_LENGTH As Integer = 14
    Dim v_NR_COL3_2_LENGTH As Integer = 13
    Dim v_NR_COL3_3_LENGTH As Integer = 13

    Dim Cur_LabelSize As Integer = 14 'parametrizirati ovo...

    ''' <summary>
    ''' InitializeComponent must run first because Display_GUI, the border setting and rtxt all
    ''' touch designer-created controls. If any step throws, the later steps are skipped and the
    ''' error is logged under 3475000.
    ''' </summary>
    Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            Display_GUI() ' visual style
            ' The toolbar option gives a fixed single-line border; without it the form has no
            ' border or title bar.
            If mod_CONFIGURATION.varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
            ' The result text box starts empty for every new instance.
            rtxt.Clear()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3475000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Captions and label visibility are set before the results are displayed. If either call
    ''' throws, the error is logged under 3475001 and the form still opens.
    ''' </summary>
    Private Sub frm_Izvjesca_Fin_ResultText_Detaljno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            SetAllStaticStrings()

            DISPLAY_RESULT_BASED_ON_SET_VALUES()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3475001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The click handlers are called with Nothing for sender and e, so they must not depend on
    ''' either argument. Keys not listed here are ignored.
    ''' </summary>
    Private Sub frm_Izvjesca_Fin_ResultText_Detaljno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                btn_graf_type_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.F5 Then
                btn_graf_labels_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.F7 Then
                StartOption_PRINT()
            ElseIf e.KeyCode = Keys.F10 Then
                ' The calculator and calendar are shared instances and open modally, blocking this
                ' form until they close.
                mod_STARTUP.memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                mod_STARTUP.memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.Escape Then
                ' Setting DialogResult closes the form when it was opened with ShowDialog.
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3475002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the chart rejects its data. It replaces the chart's message with the report's
    ''' empty-chart text, centred both ways in the skin's headline colour.
    ''' </summary>
    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived
        Try
            e.Text = str_frmReportFin_Chart_Empty
            e.LabelStyle.FontColor = mod_STARTUP.ObjSkin_FORMS.Form_ForeColor_Headline
            ' A new Font is created on every call. With FontSizeBestFit on, the size of 18 is only
            ' a starting point the chart may adjust to fit.
            e.LabelStyle.Font = New Font("Tahoma", 18)
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3475040" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the nine fixed statistic captions, then sets the window title, main caption and period
    ''' line for the selected report type. In period mode it hides the daily-only labels.
    ''' </summary>
    Sub SetAllStaticStrings()
        Try
            ' Starts as False, so an enum value that matches no Case leaves the captions unchanged
            ' and is treated as period mode.
            Dim v_isDay As Boolean = False

            lbl_stat_1.Text = str_PT_UKUPAN_BROJ_RACUNA
            lbl_stat_2.Text = str_PT_POCETNI_RACUN
            lbl_stat_3.Text = str_PT_ZAVRSNI_RACUN
            lbl_stat_4.Text = str_PT_DNEVNI_POLOG
            lbl_stat_5.Text = str_PT_STANJE_GOTOVINE
            lbl_stat_6.Text = str_PT_OSNOVICA
            lbl_stat_7.Text = str_PT_PDV
            lbl_stat_8.Text = str_PT_POV_NAK
            lbl_stat_9.Text = str_PT_UKUPNO


            ' Each Case reads its own varCurrentObj_* object, so adding a report type needs both a
            ' new Case and its matching object. All six branches follow the same pattern: DNEVNO
            ' gives the day caption with one date, and anything else gives the period caption with
            ' a start and end date.
            Select Case enum_FinRepData
                Case Enum_FinReport_Data.DJELATNICI
                    Me.Text = str_frmReportFinText_Djelatnici_Caption
                    If varCurrentObj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_DNEVNO___M_A_I_N & " - " & str_frmReportFin_Caption_PO_DJELATNICIMA
                        ' The custom format yields a two-digit day and month and a four-digit year
                        ' separated by literal dots, independent of the current culture.
                        lbl_period.Text = str_ZA_DAN & " " & varCurrentObj_Fin_Po_Djelatnicima.SelectedDay.ToString("dd.MM.yyyy")
                        v_isDay = True
                    Else
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N & " - " & str_frmReportFin_Caption_PO_DJELATNICIMA
                        ' Start and end are joined with " - " as stored; their order is not
                        ' checked here.
                        lbl_period.Text = str_ZA_PERIOD & " " & varCurrentObj_Fin_Po_Djelatnicima.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & varCurrentObj_Fin_Po_Djelatnicima.SelectedDay_End.ToString("dd.MM.yyyy")
                        v_isDay = False
                    End If
                Case Enum_FinReport_Data.GRUPE_ARTIKALA
                    Me.Text = str_frmReportFinText_Grupama_Artikala_Caption
                    If varCurrentObj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_DNEVNO___M_A_I_N & " - " & str_frmReportFin_Caption_PO_GRUPAMA_ARTIKALA
                        lbl_period.Text = str_ZA_DAN & " " & varCurrentObj_Fin_Po_Grupama_Artikala.SelectedDay.ToString("dd.MM.yyyy")
                        v_isDay = True
                    Else
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N & " - " & str_frmReportFin_Caption_PO_GRUPAMA_ARTIKALA
                        lbl_period.Text = str_ZA_PERIOD & " " & varCurrentObj_Fin_Po_Grupama_Artikala.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & varCurrentObj_Fin_Po_Grupama_Artikala.SelectedDay_End.ToString("dd.MM.yyyy")
                        v_isDay = False
                    End If
                Case Enum_FinReport_Data.VRSTE_PLACANJA
                    Me.Text = str_frmReportFinText_Vrste_Placanja_Caption
                    If varCurrentObj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_DNEVNO___M_A_I_N & " - " & str_frmReportFin_Caption_PO_VRSTAMA_PLACANJA
                        lbl_period.Text = str_ZA_DAN & " " & varCurrentObj_Fin_Po_Vrstama_Placanja.SelectedDay.ToString("dd.MM.yyyy")
                        v_isDay = True
                    Else
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N & " - " & str_frmReportFin_Caption_PO_VRSTAMA_PLACANJA
                        lbl_period.Text = str_ZA_PERIOD & " " & varCurrentObj_Fin_Po_Vrstama_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & varCurrentObj_Fin_Po_Vrstama_Placanja.SelectedDay_End.ToString("dd.MM.yyyy")
                        v_isDay = False
                    End If
                Case Enum_FinReport_Data.VRSTE_PLACANJA_POREZI
                    Me.Text = str_frmReportFinText_Vrste_Placanja_Porezi_Caption
                    If varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_DNEVNO___M_A_I_N & " - " & str_frmReportFin_Caption_PO_VRSTAMA_PLACANJA_POREZI
                        lbl_period.Text = str_ZA_DAN & " " & varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay.ToString("dd.MM.yyyy")
                        v_isDay = True
                    Else
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N & " - " & str_frmReportFin_Caption_PO_VRSTAMA_PLACANJA_POREZI
                        lbl_period.Text = str_ZA_PERIOD & " " & varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.SelectedDay_End.ToString("dd.MM.yyyy")
                        v_isDay = False
                    End If
                Case Enum_FinReport_Data.KASE
                    Me.Text = str_frmReportFinText_Po_kasama_Caption
                    If varCurrentObj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_DNEVNO___M_A_I_N & " - " & str_frmReportFin_Caption_PO_KASAMA
                        lbl_period.Text = str_ZA_DAN & " " & varCurrentObj_Fin_Po_Kasama.SelectedDay.ToString("dd.MM.yyyy")
                        v_isDay = True
                    Else
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N & " - " & str_frmReportFin_Caption_PO_KASAMA
                        lbl_period.Text = str_ZA_PERIOD & " " & varCurrentObj_Fin_Po_Kasama.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & varCurrentObj_Fin_Po_Kasama.SelectedDay_End.ToString("dd.MM.yyyy")
                        v_isDay = False
                    End If
                Case Enum_FinReport_Data.KATEGORIJA_POREZI
                    Me.Text = str_frmReportFinText_Po_Kategorijama_Porezima_Caption
                    If varCurrentObj_Fin_Po_Kategorijama_Porezi.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_DNEVNO___M_A_I_N & " - " & str_frmReportFin_Caption_PO_KATEGORIJAMA_POREZIMA
                        lbl_period.Text = str_ZA_DAN & " " & varCurrentObj_Fin_Po_Kategorijama_Porezi.SelectedDay.ToString("dd.MM.yyyy")
                        v_isDay = True
                    Else
                        lbl_main.Text = str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N & " - " & str_frmReportFin_Caption_PO_KATEGORIJAMA_POREZIMA
                        lbl_period.Text = str_ZA_PERIOD & " " & varCurrentObj_Fin_Po_Kategorijama_Porezi.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & varCurrentObj_Fin_Po_Kategorijama_Porezi.SelectedDay_End.ToString("dd.MM.yyyy")
                        v_isDay = False
                    End If
            End Select

            ' The trailing comments name each button's role; the captions come from the localised
            ' string fields like the rest.
            btn_graf_type.Text = str_Btn_Tip_grafa                         'Tip grafa
            btn_graf_labels.Text = str_Btn_Text_Grafa                      'Text grafa
            UltraButton_Tisak.Text = str_Btn_ISPIS                         'ispis

            lab_F_options.Text = str_frmReportFinText_Foptions             'shortcut options at the bottom

            ' The daily deposit and cash-balance captions and their value labels are hidden in
            ' period mode. Nothing here makes them visible again, so in day mode they keep their
            ' designer visibility.
            If Not v_isDay Then 'setup za rad na razini Periode
                lbl_stat_4.Visible = False
                lbl_stat_5.Visible = False
                lbl_dnevni_polog.Visible = False
                lbl_stanje_gotovine.Visible = False
            End If

        Catch ex As Exception
            ' Any exception in the caption setup is logged under 3475003. Captions assigned before
            ' the failure stay, and the rest keep their designer values.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3475003" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
