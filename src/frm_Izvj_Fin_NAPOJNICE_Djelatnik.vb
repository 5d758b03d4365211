''' <summary>
''' Napojnice jednog djelatnika (dnevno ili periodicno): po nacinima i po vrstama placanja, graf
''' po nacinima placanja i ukupni iznos. Podatke daje cls_izvj_Fin_NAPOJNICE.Get_NAPOJNICE_By_Djelatnik_ID.
''' </summary>
Public Class frm_Izvj_Fin_NAPOJNICE_Djelatnik

    ''' <summary>
    ''' Column widths in characters for the text report. The separator line is 40 wide, and each
    ''' table row splits into a name column of 20+4 = 24 and an amount column of 20-4 = 16, which
    ''' together fill the same 40.
    ''' </summary>
    Dim v_NR_TOTAL_LENGTH As Integer = 40
    Dim v_NR_HALF_LENGTH As Integer = 20

    ''' <summary>
    ''' Holds the chart type on display. It starts at the enum's default value and is flipped by
    ''' btn_graf_type_Click, which also redraws the chart. StartOption_PRINT copies it into the
    ''' report object so that printed output uses the same type.
    ''' </summary>
    Private enum_ChartTypeDisplay As Enum_ChartType
    ''' <summary>
    ''' Holds the report object passed to SetData, and everything else in the form reads from it.
    ''' SetData must therefore run before the form loads. Otherwise SetAllStaticStrings and
    ''' DisplayResult hit a null reference, which is only logged.
    ''' </summary>
    Public varCurrentObj As cls_izvj_Fin_DJELATNIK_NAPOJNICE

    ''' <summary>
    ''' Styles the controls before any data exists. The border is fixed when the BLUEPOS toolbar
    ''' option is on and removed otherwise. As in the other Try blocks here, a failure is only
    ''' written to the error log; StartOption_PRINT alone also shows it to the user.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
            Call Display_GUI()
            rtxt.Clear()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the object and fills the employee and total labels right away. The period captions
    ''' and text report are built later in Load from the stored object. Amounts use ####,##0.00, so
    ''' 1234.5 shows as 1,234.50 with the current culture's separators, and 0 shows as 0.00.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_izvj_Fin_DJELATNIK_NAPOJNICE)
        Try
            varCurrentObj = InObj
            lbl_djelatnik.Text = InObj.DJELATNIK_NAME
            lbl_ukupno.Text = InObj.tot_TOTAL.ToString("####,##0.00")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters. The captions and text report read varCurrentObj, and the last call both
    ''' flips the chart type from its initial value and draws the chart, so the form opens with a
    ''' chart already rendered.
    ''' </summary>
    Private Sub frm_Izvj_Fin_NAPOJNICE_Djelatnik_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call SetAllStaticStrings()
            Call DisplayResult()
            Call btn_graf_type_Click(Nothing, Nothing)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts matching the F-key hint that Display_GUI shows in the PC build. Setting
    ''' DialogResult on a form opened with ShowDialog closes it.
    ''' </summary>
    Private Sub frm_Izvj_Fin_NAPOJNICE_Djelatnik_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                Call btn_graf_type_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.F7 Then
                Call StartOption_PRINT()
            ElseIf e.KeyCode = Keys.F10 Then
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = DialogResult.Cancel
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Raised when the chart cannot plot its data. It replaces the chart with a centred message in
    ''' the headline colour, with the font size fitted to the area.
    ''' </summary>
    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived
        Try
            e.Text = str_frmReportFin_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New Font("Tahoma", 18)
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_Report_Title_FIN_NAPOJNICE
            lbl_stat_1.Text = str_PT_DJELATNIK
            lbl_stat_2.Text = str_PT_UKUPNO
            ' A daily report shows one day; any other period type shows a start and end date. Both
            ' use the dd.MM.yyyy pattern.
            If varCurrentObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                lbl_main.Text = str_frmReportFin_Caption_FINANC_DNEVNO___M_A_I_N & " " & str_PRINT_Caption_NAPOJNICE
                lbl_period.Text = str_frmPrintA4_MAIN_STRING_IZVJ_FIN_NAPOJNICE_ZA_DJELATNIKA & " - " & str_ZA_DAN & " " & varCurrentObj.SelectedDay.ToString("dd.MM.yyyy")
            Else
                lbl_main.Text = str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N & " " & str_PRINT_Caption_NAPOJNICE
                lbl_period.Text = str_frmPrintA4_MAIN_STRING_IZVJ_FIN_NAPOJNICE_ZA_DJELATNIKA & " - " & str_ZA_PERIOD & " " & varCurrentObj.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & varCurrentObj.SelectedDay_End.ToString("dd.MM.yyyy")
            End If
            btn_graf_type.Text = str_Btn_Tip_grafa
            UltraButton_Tisak.Text = str_Btn_ISPIS
            lab_F_options.Text = str_frmReportFinText_Short_Foptions
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one captioned block: the caption, a 40-character separator, one line per row with the
    ''' name from inNameColumn and the row's TOTAL, then a blank line. Every table passed in needs a
    ''' TOTAL column and the named column. An empty table yields only the caption, separator and
    ''' blank line. There is no Try here, so errors reach the caller's handler.
    ''' </summary>
    Private Function Get_TableText(ByVal inCaption As String, ByVal inTable As DataTable, ByVal inNameColumn As String) As String
        Dim t As New System.Text.StringBuilder
        t.Append(inCaption & vbCrLf)
        t.Append(mod_FORMAT_TEXT.mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH) & vbCrLf)
        For Each row As DataRow In inTable.Rows
            t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(row(inNameColumn)), v_NR_HALF_LENGTH + 4))
            t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(mod_convert_data_DB_To_APP_Get_DOUBLE(row("TOTAL")).ToString("####,##0.00"), v_NR_HALF_LENGTH - 4) & vbCrLf)
        Next
        t.Append(vbCrLf)
        Return t.ToString
    End Function

    ''' <summary>
    ''' Builds two tip tables, by basic payment method (np_name) and by system payment type
    ''' (sypl_name_long), followed by the grand total. The total line splits 20+20 instead of the
    ''' 24+16 used in the rows, yet its amount still ends at column 40.
    ''' </summary>
    Public Sub DisplayResult()
        Try
            rtxt.Text = Get_TableText(str_PRINT_NAPOJNICE_PO_PLACANJIMA_OSNOVNO, varCurrentObj.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable, "np_name") _
                      & Get_TableText(str_PRINT_NAPOJNICE_PO_PLACANJIMA_SYS, varCurrentObj.NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable, "sypl_name_long") _
                      & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(str_frmReportFin_Stat_UKUPNO, v_NR_HALF_LENGTH) _
                      & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(varCurrentObj.tot_TOTAL.ToString("####,##0.00"), v_NR_HALF_LENGTH)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only the basic payment-method table feeds the chart, labelled by np_name and sized by TOTAL.
    ''' If the chart type is neither PIE nor BARCHART, the chart is left as it was.
    ''' </summary>
    Public Sub SetChartType_AccordingToIndex()
        Try
            Dim dt As DataTable = varCurrentObj.NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable
            Select Case enum_ChartTypeDisplay
                Case Enum_ChartType.PIE
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_PIE_SMALL(UltraChart_Main, dt, dt.DefaultView, "np_name", "TOTAL", "<ITEM_LABEL>" & vbCrLf & "(<DATA_VALUE:###,0.00>)")
                Case Enum_ChartType.BARCHART
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_BAR_SMALL(UltraChart_Main, dt, dt.DefaultView, "np_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the skin colours and label styles. The bottom button panel appears only when the
    ''' program type is not PC. The PC build shows the F-key hint label instead.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_period)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2)
            SET_GUI_FORMS_LABEL_MAIN(lbl_djelatnik)
            SET_GUI_FORMS_LABEL_MAIN(lbl_ukupno)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_RICH_TEXTBOX(rtxt)
            For Each btn As Infragistics.Win.Misc.UltraButton In New Infragistics.Win.Misc.UltraButton() {btn_graf_type, UltraButton_down, UltraButton_up, UltraButton_Tisak, UltraButton_Cancel}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
            Next
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            Panel_Bottom_Buttons.Visible = Not isPC
            lab_F_options.Visible = isPC
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293008" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Divides the panel width among five equal buttons separated by var_RazmakIzmedjuBotuna. With
    ''' a width of 503 and a gap of 5, each button gets CInt(483/5) = CInt(96.6) = 97 and is placed
    ''' at x = 0, 102, 204, 306 and 408. Cancel is then stretched to 503-408 = 95, so the row ends
    ''' exactly at the panel edge despite the rounding.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {btn_graf_type, UltraButton_down, UltraButton_up, UltraButton_Tisak, UltraButton_Cancel}
            Dim v_BTN_WIDTH As Integer = CInt((Panel_Bottom_Buttons.Width - ((buttons.Length - 1) * var_RazmakIzmedjuBotuna)) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Width = v_BTN_WIDTH
                buttons(i).Location = New Point(i * (v_BTN_WIDTH + var_RazmakIzmedjuBotuna), buttons(i).Location.Y)
            Next
            ' Relies on Cancel being last in the array, so the loop has already set its X.
            UltraButton_Cancel.Width = Panel_Bottom_Buttons.Width - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' These on-screen up and down buttons belong to the bottom panel, which is shown only outside
    ''' the PC build.
    ''' </summary>
    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click
        mod_WIN_API.Keyboard_SimulateClick("Arrow_up")
    End Sub

    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click
        mod_WIN_API.Keyboard_SimulateClick("Arrow_down")
    End Sub

    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Call StartOption_PRINT()
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Flips between PIE and BARCHART; any value other than PIE becomes PIE. It is called by the
    ''' button, by F3 and once from Load.
    ''' </summary>
    Private Sub btn_graf_type_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_graf_type.Click
        Try
            If enum_ChartTypeDisplay = Enum_ChartType.PIE Then
                enum_ChartTypeDisplay = Enum_ChartType.BARCHART
            Else
                enum_ChartTypeDisplay = Enum_ChartType.PIE
            End If
            Call SetChartType_AccordingToIndex()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    ' TISAK
    '------------------------------------------------------------------------------------------------
    Private Function Get_FileName() As String
        ' The name is the premises and device codes joined by an underscore, then the report title
        ' and employee name, then the day or the start-end range in dd.MM.yyyy. If the period type
        ' is neither DNEVNO nor PERIOD, the name ends with the employee name and a trailing space.
        Dim FILE_NAME As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_FIN_NAPOJNICE & " " & varCurrentObj.DJELATNIK_NAME & " "
        If varCurrentObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
            FILE_NAME += varCurrentObj.SelectedDay.ToString("dd.MM.yyyy")
        ElseIf varCurrentObj.enum_PeriodType = Enum_Period_Type.PERIOD Then
            FILE_NAME += varCurrentObj.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj.SelectedDay_End.ToString("dd.MM.yyyy")
        End If
        Return FILE_NAME
    End Function

    ''' <summary>
    ''' Copies the current chart type into the report object first, so that POS, A4, PDF and e-mail
    ''' output can use the type seen on screen. Excel output is disabled in the selection dialog for
    ''' this report.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try
            varCurrentObj.CurGrafDisplayType = enum_ChartTypeDisplay

            Dim FrmPrintSelect As New frm_Pub_PRINT_SELECT
            FrmPrintSelect.btn_print_excel.Enabled = False
            FrmPrintSelect.ShowDialog()
            ' Repaints the form after the selection dialog closes and before the chosen output is
            ' produced.
            Me.Refresh()
            Application.DoEvents()

            ' A selection index that matches none of the four cases produces no output. The POS
            ' form also receives the grand total, and PDF and e-mail share the name built by
            ' Get_FileName.
            Select Case FrmPrintSelect.v_Selected_Index
                Case Enum_PrintSelect.PRINT_POS
                    Dim FRM As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, varCurrentObj.tot_TOTAL)
                    FRM.SetPrintObjectAndIndex(varCurrentObj, Enum_PrintIndex.PRINT_IZVJ_FIN_NAPOJNICE_DJELATNIK)
                    FRM.ShowDialog()
                Case Enum_PrintSelect.PRINT_A4
                    Dim FRM As New frm_Pub_PRINT_A4
                    FRM.StartPrint(varCurrentObj, Enum_PrintIndex.PRINT_IZVJ_FIN_NAPOJNICE_DJELATNIK)
                    FRM.ShowDialog()
                Case Enum_PrintSelect.PRINT_PDF
                    mod_PRINT_PDF.mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_FIN_NAPOJNICE_DJELATNIK, Get_FileName(), varCurrentObj)
                Case Enum_PrintSelect.PRINT_EMAIL
                    mod_PRINT_EMAIL.mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_FIN_NAPOJNICE_DJELATNIK, Get_FileName(), varCurrentObj)
            End Select
        Catch ex As Exception
            ' Here a failure is shown to the user as a message box as well as logged.
            Dim FRMMSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FRMMSG.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86293011" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
