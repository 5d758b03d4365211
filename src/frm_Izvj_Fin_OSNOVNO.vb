''' <summary>
''' Osnovno financijsko izvjesce (dnevno ili periodicno): broj racuna, pocetni i zavrsni racun,
''' dnevni polog i stanje gotovine (samo za dan), totali te rekapitulacija poreza u tekstu i grafu.
''' SetData_FINANC_OSNOVNO se poziva prije ShowDialog.
''' </summary>
Public Class frm_Izvj_Fin_OSNOVNO

    ''' <summary>
    ''' Text layout widths. The separator is 40 characters, two-column lines split 20+20, and the
    ''' second line of each tax rate uses 14 then 13, so that line ends at column 27.
    ''' </summary>
    Dim v_NR_TOTAL_LENGTH As Integer = 40
    Dim v_NR_HALF_LENGTH As Integer = 20
    Dim v_NR_COL3_1_LENGTH As Integer = 14
    Dim v_NR_COL3_3_LENGTH As Integer = 13

    ''' <summary>
    ''' Holds the chart type on display. Load presets it to BARCHART so that the first toggle yields
    ''' PIE.
    ''' </summary>
    Private enum_ChartTypeDisplay As Enum_ChartType
    ''' <summary>
    ''' Holds the report object set by SetData_FINANC_OSNOVNO. Load, the charts and every output
    ''' path read it, so a form loaded without it only logs null reference errors.
    ''' </summary>
    Public varCurrentObj_Fin_Osnovno As cls_izvj_Fin_OSNOVNO

    ''' <summary>
    ''' Styles the controls before data arrives. The border is fixed when the BLUEPOS toolbar option
    ''' is on and removed otherwise. A failure here is only logged.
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The captions and text report need the object set beforehand. The chart is drawn last, once
    ''' its type has been chosen.
    ''' </summary>
    Private Sub frm_Izvj_Fin_OSNOVNO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call SetAllStaticStrings()
            Call DisplayResult_OSNOVNO()
            ' graf se otvara kao PIE, kao kod frm_Izvj_Fin_DETALJNO
            enum_ChartTypeDisplay = Enum_ChartType.BARCHART
            ' The click handler both flips the type and draws the chart, so presetting the
            ' opposite type is how the starting chart is chosen.
            Call btn_graf_type_Click(Nothing, Nothing)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts matching the F-key hint shown in the PC build. Setting DialogResult on a
    ''' modal form closes it.
    ''' </summary>
    Private Sub frm_Izvj_Fin_OSNOVNO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291002" & vbCrLf & ex.ToString)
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the value labels straight from the object, including the daily deposit and
    ''' cash-in-till, which SetAllStaticStrings later hides for a period report. It must run before
    ''' ShowDialog because Load reads the stored object. The count uses CStr, and amounts use
    ''' ####,##0.00, so 1234.5 shows as 1,234.50 with the current culture's separators.
    ''' </summary>
    Public Sub SetData_FINANC_OSNOVNO(ByVal IN_OBJ As cls_izvj_Fin_OSNOVNO)
        Try
            varCurrentObj_Fin_Osnovno = IN_OBJ

            lbl_uk_broj_racuna.Text = CStr(IN_OBJ.UkupanBrojRacuna)
            lbl_pocetni_racun.Text = IN_OBJ.PocetniRacunFull
            lbl_zavrsni_racun.Text = IN_OBJ.ZavrsniRacunFull
            lbl_dnevni_polog.Text = IN_OBJ.DnevniPolog.ToString("####,##0.00")
            lbl_stanje_gotovine.Text = IN_OBJ.UkupnoUKasi.ToString("####,##0.00")

            lbl_osnovica.Text = IN_OBJ.tot_OSNOVICA.ToString("####,##0.00")
            lbl_pdv.Text = IN_OBJ.tot_PDV.ToString("####,##0.00")
            lbl_pov_nak.Text = IN_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            lbl_ukupno.Text = IN_OBJ.tot_TOTAL.ToString("####,##0.00")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the nine caption labels, each paired with one of the nine value labels filled in
    ''' SetData_FINANC_OSNOVNO, then the title and period text.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            lbl_stat_1.Text = str_PT_UKUPAN_BROJ_RACUNA
            lbl_stat_2.Text = str_PT_POCETNI_RACUN
            lbl_stat_3.Text = str_PT_ZAVRSNI_RACUN
            lbl_stat_4.Text = str_PT_DNEVNI_POLOG
            lbl_stat_5.Text = str_PT_STANJE_GOTOVINE
            lbl_stat_6.Text = str_PT_OSNOVICA
            lbl_stat_7.Text = str_PT_PDV
            lbl_stat_8.Text = str_PT_POV_NAK
            lbl_stat_9.Text = str_PT_UKUPNO

            Me.Text = str_Report_Title_FIN_OSNOVNO
            ' DNEVNO shows one date. Any other period type takes the range branch and also hides
            ' the deposit and cash rows, captions and values alike.
            If varCurrentObj_Fin_Osnovno.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                lbl_main.Text = str_frmReportFin_Caption_FINANC_DNEVNO___M_A_I_N
                lbl_period.Text = str_ZA_DAN & " " & varCurrentObj_Fin_Osnovno.SelectedDay.ToString("dd.MM.yyyy")
            Else
                lbl_main.Text = str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N
                lbl_period.Text = str_ZA_PERIOD & " " & varCurrentObj_Fin_Osnovno.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & varCurrentObj_Fin_Osnovno.SelectedDay_End.ToString("dd.MM.yyyy")
                ' dnevni polog i stanje gotovine postoje samo za jedan dan
                lbl_stat_4.Visible = False
                lbl_stat_5.Visible = False
                lbl_dnevni_polog.Visible = False
                lbl_stanje_gotovine.Visible = False
            End If

            btn_graf_type.Text = str_Btn_Tip_grafa
            UltraButton_Tisak.Text = str_Btn_ISPIS
            lab_F_options.Text = str_frmReportFinText_Short_Foptions
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rekapitulacija poreza: svaka stopa u dva retka (naziv i osnovica, zatim PDV i ukupno).
    ''' </summary>
    Public Sub DisplayResult_OSNOVNO()
        Try
            ' Header block: two caption lines and a separator, then a two-line column header that
            ' mirrors the two-line rows below. The first line holds name and base (20+20); the
            ' second holds VAT and total, right-aligned in 14 and 13.
            Dim t As New System.Text.StringBuilder
            t.Append(str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1 & vbCrLf)
            t.Append(str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2 & vbCrLf)
            t.Append(mod_FORMAT_TEXT.mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH) & vbCrLf)
            t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(str_frmReportFin_NAZIV_POREZA, v_NR_HALF_LENGTH))
            t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_OSNOVICA, v_NR_HALF_LENGTH) & vbCrLf)
            t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_PDV, v_NR_COL3_1_LENGTH))
            t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_UKUPNO, v_NR_COL3_3_LENGTH) & vbCrLf)
            t.Append(mod_FORMAT_TEXT.mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH) & vbCrLf)

            ' Makes one pass over the tax recap table. Each row needs the columns gpdv_name,
            ' OSNOVICA, PDV and TOTAL. Each rate ends with an extra blank line. An empty table
            ' leaves only the headers and the grand total.
            For Each row As DataRow In varCurrentObj_Fin_Osnovno.RekapitulacijaPoreza_DTable.Rows
                t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(row("gpdv_name")), v_NR_HALF_LENGTH))
                t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(mod_convert_data_DB_To_APP_Get_DOUBLE(row("OSNOVICA")).ToString("####,##0.00"), v_NR_HALF_LENGTH) & vbCrLf)
                t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(mod_convert_data_DB_To_APP_Get_DOUBLE(row("PDV")).ToString("####,##0.00"), v_NR_COL3_1_LENGTH))
                t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(mod_convert_data_DB_To_APP_Get_DOUBLE(row("TOTAL")).ToString("####,##0.00"), v_NR_COL3_3_LENGTH) & vbCrLf & vbCrLf)
            Next

            t.Append(mod_FORMAT_TEXT.mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH) & vbCrLf)
            ' The grand total is read from tot_TOTAL on the object, not summed from the rows
            ' above.
            t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(str_frmReportFin_Stat_UKUPNO, v_NR_HALF_LENGTH))
            t.Append(mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(varCurrentObj_Fin_Osnovno.tot_TOTAL.ToString("####,##0.00"), v_NR_HALF_LENGTH) & vbCrLf)

            ' The text is assigned in one step after it is built, so a failure midway leaves the
            ' box as it was, which is empty on first load.
            rtxt.Text = t.ToString
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The chart reads the same tax recap table as the text report, labelled by gpdv_name and sized
    ''' by TOTAL. Any other chart type leaves the chart unchanged.
    ''' </summary>
    Public Sub SetChartType_AccordingToIndex()
        Try
            Dim dt As DataTable = varCurrentObj_Fin_Osnovno.RekapitulacijaPoreza_DTable
            Select Case enum_ChartTypeDisplay
                Case Enum_ChartType.PIE
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_PIE_SMALL(UltraChart_Main, dt, dt.DefaultView, "gpdv_name", "TOTAL", "<ITEM_LABEL>" & vbCrLf & "(<DATA_VALUE:###,0.00>)")
                Case Enum_ChartType.BARCHART
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_BAR_SMALL(UltraChart_Main, dt, dt.DefaultView, "gpdv_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the skin styles to the headline, the nine caption and nine value labels, the text
    ''' box and the five buttons.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_period)
            For Each lbl As Label In New Label() {lbl_stat_1, lbl_stat_2, lbl_stat_3, lbl_stat_4, lbl_stat_5, lbl_stat_6, lbl_stat_7, lbl_stat_8, lbl_stat_9}
                SET_GUI_FORMS_LABEL_STATIC(lbl)
            Next
            For Each lbl As Label In New Label() {lbl_uk_broj_racuna, lbl_pocetni_racun, lbl_zavrsni_racun, lbl_dnevni_polog, lbl_stanje_gotovine, lbl_osnovica, lbl_pdv, lbl_pov_nak, lbl_ukupno}
                SET_GUI_FORMS_LABEL_MAIN(lbl)
            Next
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_RICH_TEXTBOX(rtxt)
            For Each btn As Infragistics.Win.Misc.UltraButton In New Infragistics.Win.Misc.UltraButton() {btn_graf_type, UltraButton_down, UltraButton_up, UltraButton_Tisak, UltraButton_Cancel}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
            Next

            ' PC izdanje radi s F tipkama, ostala s gumbima na dnu
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            ' Both visibilities come from the same flag, so exactly one of the bottom panel and
            ' the hint label is shown.
            Panel_Bottom_Buttons.Visible = Not isPC
            lab_F_options.Visible = isPC
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291008" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Divides the panel width among five equal buttons. With a width of 600 and a gap of 4, each
    ''' gets CInt(584/5) = CInt(116.8) = 117 and is placed at x = 0, 121, 242, 363 and 484. Cancel,
    ''' which is last in the array and therefore already positioned, is then set to 600-484 = 116,
    ''' so the row ends at the panel edge.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim buttons() As Infragistics.Win.Misc.UltraButton = {btn_graf_type, UltraButton_down, UltraButton_up, UltraButton_Tisak, UltraButton_Cancel}
            Dim v_BTN_WIDTH As Integer = CInt((Panel_Bottom_Buttons.Width - ((buttons.Length - 1) * var_RazmakIzmedjuBotuna)) / buttons.Length)
            For i As Integer = 0 To buttons.Length - 1
                buttons(i).Width = v_BTN_WIDTH
                buttons(i).Location = New Point(i * (v_BTN_WIDTH + var_RazmakIzmedjuBotuna), buttons(i).Location.Y)
            Next
            UltraButton_Cancel.Width = Panel_Bottom_Buttons.Width - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291009" & vbCrLf & ex.ToString)
        End Try
    End Sub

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
    ''' button, by F3 and from Load.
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    ' TISAK
    '------------------------------------------------------------------------------------------------
    Private Function Get_FileName() As String
        ' The name is the premises and device codes joined by an underscore, then the title with
        ' the day or the start-end range in dd.MM.yyyy. There is no employee name. If the period
        ' type is neither DNEVNO nor PERIOD, only the code prefix and a trailing space remain.
        Dim FILE_NAME As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "
        If varCurrentObj_Fin_Osnovno.enum_PeriodType = Enum_Period_Type.DNEVNO Then
            FILE_NAME += str_Report_Title_FIN_OSNOVNO & " " & varCurrentObj_Fin_Osnovno.SelectedDay.ToString("dd.MM.yyyy")
        ElseIf varCurrentObj_Fin_Osnovno.enum_PeriodType = Enum_Period_Type.PERIOD Then
            FILE_NAME += str_Report_Title_FIN_OSNOVNO & " " & varCurrentObj_Fin_Osnovno.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Osnovno.SelectedDay_End.ToString("dd.MM.yyyy")
        End If
        Return FILE_NAME
    End Function

    ''' <summary>
    ''' Excel is disabled in the selection dialog, and the POS form receives tot_TOTAL. Errors in
    ''' this method are only logged, while the PDF and e-mail paths show their own errors to the
    ''' user.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try
            Dim FrmPrintSelect As New frm_Pub_PRINT_SELECT
            FrmPrintSelect.btn_print_excel.Enabled = False
            FrmPrintSelect.ShowDialog()
            ' Repaints the form after the selection dialog closes and before output begins.
            Me.Refresh()
            Application.DoEvents()

            ' A selection index that matches none of the four cases does nothing.
            Select Case FrmPrintSelect.v_Selected_Index
                Case Enum_PrintSelect.PRINT_POS
                    Dim FRM As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, varCurrentObj_Fin_Osnovno.tot_TOTAL)
                    FRM.SetPrintObjectAndIndex(varCurrentObj_Fin_Osnovno, Enum_PrintIndex.PRINT_IZVJ_FIN_OSNOVNO)
                    FRM.ShowDialog()
                Case Enum_PrintSelect.PRINT_A4
                    Dim FRM As New frm_Pub_PRINT_A4
                    FRM.StartPrint(varCurrentObj_Fin_Osnovno, Enum_PrintIndex.PRINT_IZVJ_FIN_OSNOVNO)
                    FRM.ShowDialog()
                Case Enum_PrintSelect.PRINT_PDF
                    StartOption_CREATE_PDF()
                Case Enum_PrintSelect.PRINT_EMAIL
                    StartOption_EMAIL_SEND()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291011" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the file name from the current object on each call and shows any failure in a
    ''' message box before logging it.
    ''' </summary>
    Public Sub StartOption_CREATE_PDF()
        Try
            mod_PRINT_PDF.mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_FIN_OSNOVNO, Get_FileName(), varCurrentObj_Fin_Osnovno)
        Catch ex As Exception
            Dim FRMMSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FRMMSG.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291012" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same file name as the PDF path and reports failures the same way, with a message
    ''' box followed by a log entry.
    ''' </summary>
    Public Sub StartOption_EMAIL_SEND()
        Try
            mod_PRINT_EMAIL.mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_FIN_OSNOVNO, Get_FileName(), varCurrentObj_Fin_Osnovno)
        Catch ex As Exception
            Dim FRMMSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FRMMSG.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86291013" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
