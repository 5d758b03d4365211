' A report window that shows turnover per cash register and per payment method, for one day or for
' a period, as two text panes and two charts. SetData must run before the form is shown, because
' the Load handler reads the stored report object to set captions, build both panes and draw both
' charts. DisplayResult_DETALJNO records where each register heading starts in the detailed pane,
' and DisplayResult_SET_SELECTION_COLOR then recolors those ranges. The chart toggles between pie
' and bar, and the print path hands the same report object and the current chart type to POS, A4,
' PDF or email output. Every method catches its own exceptions and logs them under its own numeric
' code.
Imports System.Windows.Forms
Imports Infragistics.Win


Public Class frm_Izvj_Fin_KASE_PLACANJA

    ''' <summary>
    ''' Start offsets in rtxt_detaljno of the register headings to recolor, filled by
    ''' DisplayResult_DETALJNO. SetData sizes this array and the length array from the raw register
    ''' row count. Slots that are never filled stay 0, so they select an empty range at offset 0.
    ''' </summary>
    Dim pos_StartColor_Position() As Integer
    Dim pos_StartColor_Length() As Integer
    ''' <summary>
    ''' Full line width of the text layout; the half width gives a two-column row of 20 + 20
    ''' characters.
    ''' </summary>
    Dim v_NR_TOTAL_LENGTH As Integer = 40
    Dim v_NR_HALF_LENGTH As Integer = 20
    ''' <summary>
    ''' Widths of a three-column sub-layout that add up to the 40-character line (14 + 13 + 13).
    ''' </summary>
    Dim v_NR_COL3_1_LENGTH As Integer = 14
    Dim v_NR_COL3_2_LENGTH As Integer = 13
    Dim v_NR_COL3_3_LENGTH As Integer = 13
    ''' <summary>
    ''' Starts at the enum's default value. Load toggles it once through btn_graf_type_Click, so the
    ''' first chart shown is BARCHART if the default is PIE, and PIE otherwise.
    ''' </summary>
    Dim enum_ChartTypeDisplay As Enum_ChartType
    Dim Cur_LabelSize As Integer = 11
    ''' <summary>
    ''' Next free slot in the highlight arrays; DisplayResult_DETALJNO resets it to 0 before writing
    ''' any headings.
    ''' </summary>
    Dim curColorPos As Integer

    'OBJECT
    Public varCurrentObj_Fin_Po_Kasama_Placanja As cls_izvj_Fin_KASE_PLACANJA


    ''' <summary>
    ''' Only styles the form and empties the panes; no report data is touched here, because SetData
    ''' has not been called yet.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = FormBorderStyle.None
            End If

            ' Runs before SetData, so it may only set colours and visibility, not values.
            Display_GUI()

            ' Both display methods append to Text rather than replace it, so the panes must start
            ' empty or the report would follow leftover text.
            rtxt_osnovno.Clear()
            rtxt_detaljno.Clear()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455000" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Order matters: captions and both panes read the object stored by SetData, and the final
    ''' toggle call both picks the first chart type and draws both charts.
    ''' </summary>
    Private Sub frm_Izvjesca_Fin_ResultText_KasePlacanja_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            SetAllStaticStrings()
            DisplayResult_OSNOVNO()
            DisplayResult_DETALJNO()
            btn_graf_type_Click(Nothing, Nothing)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455001" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Keyboard equivalents of the bottom buttons, which are hidden in PC mode: F3 toggles the
    ''' chart, F7 opens print options, F10 and F11 open shared calculator and calendar dialogs, and
    ''' Escape sets DialogResult to Cancel, which closes the window when it is shown modally.
    ''' </summary>
    Private Sub frm_Izvjesca_Fin_ResultText_KasePlacanja_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                btn_graf_type_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.F7 Then
                StartOption_PRINT()
            ElseIf e.KeyCode = Keys.F10 Then
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455002" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Shared by both charts. When a chart gets data it cannot plot, the blank area is replaced
    ''' with the localized "empty chart" text, centered in the headline colour and scaled to fit.
    ''' </summary>
    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraChart_po_placanjima.InvalidDataReceived, ultraChart_po_kasama.InvalidDataReceived
        Try
            e.Text = str_frmReportFin_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New System.Drawing.Font("Tahoma", 18.0!)
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455003" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Sub SetAllStaticStrings()
        Try
            Dim vIsDnevni As Boolean = False

            lbl_stat_1.Text = str_PT_UKUPAN_BROJ_RACUNA
            lbl_stat_2.Text = str_PT_POCETNI_RACUN
            lbl_stat_3.Text = str_PT_ZAVRSNI_RACUN
            lbl_stat_4.Text = str_PT_DNEVNI_POLOG
            lbl_stat_5.Text = str_PT_STANJE_GOTOVINE

            lbl_stat_6.Text = str_PT_OSNOVICA
            lbl_stat_7.Text = str_PT_PDV
            lbl_stat_8.Text = str_PT_POVRATNA_NAKNADA
            lbl_stat_9.Text = str_PT_UKUPNO

            Me.Text = str_frmReportFinText_Kase_Placanja_Caption

            ' A daily report shows one date in the caption; any other period type shows the
            ' start–end range, both in dd.MM.yyyy format.
            If varCurrentObj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                lbl_main.Text = str_frmReportFin_Caption_FINANC_DNEVNO___M_A_I_N
                lbl_period.Text = str_frmReportFin_Caption_PROMET_PO_KASAMA_PLACANJA & " - " & str_ZA_DAN & " " & varCurrentObj_Fin_Po_Kasama_Placanja.SelectedDay.ToString("dd.MM.yyyy")
                vIsDnevni = True
            Else
                lbl_main.Text = str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N
                lbl_period.Text = str_frmReportFin_Caption_PROMET_PO_KASAMA_PLACANJA & " - " & str_ZA_PERIOD & " " & varCurrentObj_Fin_Po_Kasama_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & varCurrentObj_Fin_Po_Kasama_Placanja.SelectedDay_End.ToString("dd.MM.yyyy")
                vIsDnevni = False
            End If

            btn_graf_type.Text = str_Btn_Tip_grafa
            UltraButton_Tisak.Text = str_Btn_ISPIS
            lab_F_options.Text = str_frmReportFinText_Short_Foptions

            ' The daily deposit and cash-state rows, both captions and values, are hidden for any
            ' non-daily report; nothing in this form makes them visible again.
            If vIsDnevni = False Then
                lbl_stat_4.Visible = False
                lbl_stat_5.Visible = False
                lbl_dnevni_polog.Visible = False
                lbl_stanje_gotovine.Visible = False
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455004" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Selects each recorded range and paints it in the skin's highlight colour, including unused
    ''' slots whose range is empty. The inner Try skips a range the control rejects, for example one
    ''' past the end of the text, so the remaining ranges are still coloured.
    ''' </summary>
    Sub DisplayResult_SET_SELECTION_COLOR()
        Try
            Dim index As Integer
            For index = 0 To pos_StartColor_Position.Length - 1
                Try
                    rtxt_detaljno.SelectionStart = pos_StartColor_Position(index)
                    rtxt_detaljno.SelectionLength = pos_StartColor_Length(index)
                    rtxt_detaljno.SelectionColor = ObjSkin_FORMS.RText_ForeColor_Selected
                Catch ex As Exception
                End Try
            Next
            ' Collapses the selection to the start so no text is left visibly selected after the
            ' colouring.
            rtxt_detaljno.SelectionStart = 0
            rtxt_detaljno.SelectionLength = 0
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455005" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds both charts from the report object: the register chart binds ks_name/TOTAL of the
    ''' raw register table, and the payment chart binds np_name/TOTAL of the main payment-method
    ''' table. Pie labels show the name with the value on a second line; bar charts use a series
    ''' label and the same ###,0.00 value format. Any other enum value leaves the charts unchanged.
    ''' </summary>
    Public Sub SetChartType_AccordingToIndex()
        Try
            Select Case enum_ChartTypeDisplay
                Case Enum_ChartType.PIE
                    SET_GUI_FORMS_ULTRACHART_PIE_SMALL(ultraChart_po_kasama, varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable, varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable.DefaultView, "ks_name", "TOTAL", "<ITEM_LABEL>" & vbNewLine & "(<DATA_VALUE:###,0.00>)")
                    SET_GUI_FORMS_ULTRACHART_PIE_SMALL(ultraChart_po_placanjima, varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_MAIN_DTable, varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_MAIN_DTable.DefaultView, "np_name", "TOTAL", "<ITEM_LABEL>" & vbNewLine & "(<DATA_VALUE:###,0.00>)")
                Case Enum_ChartType.BARCHART
                    SET_GUI_FORMS_ULTRACHART_BAR_SMALL(ultraChart_po_kasama, varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable, varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable.DefaultView, "ks_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                    SET_GUI_FORMS_ULTRACHART_BAR_SMALL(ultraChart_po_placanjima, varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_MAIN_DTable, varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_MAIN_DTable.DefaultView, "np_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455006" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Stacks the two charts in the panel with a 2-pixel margin. For example, a 400×300 panel gives
    ''' the payment chart 396×146 at (2,2) and the register chart 396×146 at (2,152).
    ''' </summary>
    Private Sub Panel_Graph_Resize(sender As System.Object, e As System.EventArgs) Handles Panel_Graph.Resize
        Try
            ultraChart_po_placanjima.Location = New Point(2, 2)
            ultraChart_po_placanjima.Width = Panel_Graph.Width - 4
            ultraChart_po_placanjima.Height = CInt(Panel_Graph.Height / 2 - 4)

            ultraChart_po_kasama.Location = New Point(2, CInt(Panel_Graph.Height / 2 + 2))
            ultraChart_po_kasama.Width = Panel_Graph.Width - 4
            ultraChart_po_kasama.Height = CInt(Panel_Graph.Height / 2 - 4)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455007" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_period)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_5)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_6)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_7)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_8)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_9)

            SET_GUI_FORMS_LABEL_MAIN(lbl_uk_broj_racuna)
            SET_GUI_FORMS_LABEL_MAIN(lbl_pocetni_racun)
            SET_GUI_FORMS_LABEL_MAIN(lbl_zavrsni_racun)
            SET_GUI_FORMS_LABEL_MAIN(lbl_dnevni_polog)
            SET_GUI_FORMS_LABEL_MAIN(lbl_stanje_gotovine)

            SET_GUI_FORMS_LABEL_MAIN(lbl_osnovica)
            SET_GUI_FORMS_LABEL_MAIN(lbl_pdv)
            SET_GUI_FORMS_LABEL_MAIN(lbl_povratna_naknada)
            SET_GUI_FORMS_LABEL_MAIN(lbl_ukupno)

            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)

            SET_GUI_FORMS_RICH_TEXTBOX(rtxt_osnovno)
            SET_GUI_FORMS_RICH_TEXTBOX(rtxt_detaljno)

            SET_GUI_FORMS_ULTRA_BUTTON(btn_graf_type)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' PC mode hides the whole bottom button bar and shows the F-key hint label instead;
            ' any other program type does the reverse. The keyboard shortcuts work in both modes.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then  'PC MODE
                btn_graf_type.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_Cancel.Visible = False
                Panel_Bottom_Buttons.Visible = False
                lab_F_options.Visible = True
            Else                                                         'NORMAL MODE
                btn_graf_type.Visible = True
                UltraButton_down.Visible = True
                UltraButton_up.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_Cancel.Visible = True
                Panel_Bottom_Buttons.Visible = True
                lab_F_options.Visible = False
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455008" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Splits the panel width into five equal buttons separated by var_RazmakIzmedjuBotuna. With
    ''' width 500 and gap 5, each button is (500 − 20) / 5 = 96 wide, at X positions 0, 101, 202,
    ''' 303 and 404.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize

        Try
            Dim v_ButtonCount As Integer = 5
            Dim vPanel_Width As Integer = Panel_Bottom_Buttons.Width
            Dim vPanel_Height As Integer = Panel_Bottom_Buttons.Height

            Dim vCalculatedButtonWidth As Integer = CInt((vPanel_Width - ((v_ButtonCount - 1) * var_RazmakIzmedjuBotuna)) / v_ButtonCount)
            btn_graf_type.Width = vCalculatedButtonWidth
            UltraButton_down.Width = vCalculatedButtonWidth
            UltraButton_up.Width = vCalculatedButtonWidth
            UltraButton_Tisak.Width = vCalculatedButtonWidth
            UltraButton_Cancel.Width = vCalculatedButtonWidth

            btn_graf_type.Location = New Point(0, btn_graf_type.Location.Y)
            UltraButton_down.Location = New Point(vCalculatedButtonWidth + var_RazmakIzmedjuBotuna, UltraButton_down.Location.Y)
            UltraButton_up.Location = New Point(2 * vCalculatedButtonWidth + 2 * var_RazmakIzmedjuBotuna, UltraButton_up.Location.Y)
            UltraButton_Tisak.Location = New Point(3 * vCalculatedButtonWidth + 3 * var_RazmakIzmedjuBotuna, UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New Point(4 * vCalculatedButtonWidth + 4 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
            ' The last button is stretched or shrunk to reach the right edge, which absorbs
            ' rounding. With width 503 and gap 5, the buttons are 97 wide, Cancel starts at 408
            ' and ends up 503 − 408 = 95 wide.
            UltraButton_Cancel.Width = vPanel_Width - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455009" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Must be called before the form is shown. It attaches InObj2 to InObj itself, so the charts,
    ''' the text panes and every print path reach the payment-method data through the report object.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_izvj_Fin_KASE_PLACANJA, ByVal InObj2 As cls_izvj_Fin_VRSTE_PLACANJA)
        Try
            varCurrentObj_Fin_Po_Kasama_Placanja = InObj
            varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj = InObj2

            ' ReDim(n) creates n + 1 slots (indexes 0..n), one per possible register heading plus
            ' one.
            ReDim pos_StartColor_Position(varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable.Rows.Count)
            ReDim pos_StartColor_Length(varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable.Rows.Count)

            lbl_uk_broj_racuna.Text = CStr(InObj.UkupanBrojRacuna)
            lbl_pocetni_racun.Text = InObj.PocetniRacunFull
            lbl_zavrsni_racun.Text = InObj.ZavrsniRacunFull
            ' Filled for every period type; SetAllStaticStrings hides these two values for
            ' non-daily reports.
            lbl_dnevni_polog.Text = InObj.DnevniPolog.ToString("####,##0.00")
            lbl_stanje_gotovine.Text = InObj.UkupnoUKasi.ToString("####,##0.00")

            ' Totals use the "####,##0.00" pattern, so 1234.5 becomes "1,234.50" and 0 becomes
            ' "0.00", with separators taken from the current culture.
            lbl_osnovica.Text = InObj.tot_OSNOVICA.ToString("####,##0.00")
            lbl_pdv.Text = InObj.tot_PDV.ToString("####,##0.00")
            lbl_povratna_naknada.Text = InObj.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            lbl_ukupno.Text = InObj.tot_TOTAL.ToString("####,##0.00")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455010" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the summary pane in four blocks: per register, per payment method, per system payment
    ''' type, and a tax recap. The first three headings are always written, but their rows only when
    ''' the table has rows. Each step reassigns the whole Text with one more piece appended.
    ''' </summary>
    Public Sub DisplayResult_OSNOVNO()
        'Fill Text - Osnovno
        Try
            Dim i As Integer
            Dim var_Real_Value As Double

            rtxt_osnovno.Text = rtxt_osnovno.Text & str_frmReportFin_Caption_PROMET_PO_KASAMA
            rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
            If varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable.Rows.Count <> 0 Then
                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine

                Dim i_limit As Integer = varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable.Rows.Count
                For i = 0 To i_limit - 1
                    ' TOTAL is converted with CDbl directly, so a DBNull cell throws, and the
                    ' catch leaves the pane holding only what was appended before it.
                    var_Real_Value = CDbl(varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable.Rows(i)("TOTAL"))
                    ' Register rows use a 20-character name column and a 20-character amount
                    ' column, filling the 40-character line.
                    rtxt_osnovno.Text = rtxt_osnovno.Text & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable.Rows(i)("ks_name")), CStr(v_NR_HALF_LENGTH))
                    rtxt_osnovno.Text = rtxt_osnovno.Text & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(var_Real_Value.ToString("####,##0.00"), CStr(v_NR_HALF_LENGTH))
                    rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                Next
                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
            End If


            rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
            rtxt_osnovno.Text = rtxt_osnovno.Text & str_frmReportFin_Caption_PROMET_PO_VRSTAMA_PLACANJA
            rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
            If varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count <> 0 Then
                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine

                Dim i_limit As Integer = varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count
                For i = 0 To i_limit - 1
                    var_Real_Value = CDbl(varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i)("TOTAL"))
                    ' Payment-method rows shift the split to 24 + 16, which still totals 40, to
                    ' give longer names more room.
                    rtxt_osnovno.Text = rtxt_osnovno.Text & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(i)("np_name")), CStr(v_NR_HALF_LENGTH + 4))
                    rtxt_osnovno.Text = rtxt_osnovno.Text & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(var_Real_Value.ToString("####,##0.00"), CStr(v_NR_HALF_LENGTH - 4))
                    rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                Next
                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
            End If

            '------------------------------
            'RESULT NACIN PLACANJA_ SYSTEM
            '------------------------------
            rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
            rtxt_osnovno.Text = rtxt_osnovno.Text & str_frmReportFin_Caption_PROMET_PO_VRSTAMA_PLACANJA_ZBIRNO
            rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
            ' Same 24 + 16 layout as the block above, but lists system payment types by
            ' sypl_name_long.
            If varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count <> 0 Then
                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine

                Dim i_limit As Integer = varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count
                For i = 0 To i_limit - 1
                    var_Real_Value = CDbl(varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(i)("TOTAL"))
                    rtxt_osnovno.Text = rtxt_osnovno.Text & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Kasama_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(i)("sypl_name_long")), CStr(v_NR_HALF_LENGTH + 4))
                    rtxt_osnovno.Text = rtxt_osnovno.Text & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(var_Real_Value.ToString("####,##0.00"), CStr(v_NR_HALF_LENGTH - 4))
                    rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                Next
                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
            End If


            '------------------------------
            'REKAPITULACIJA POREZA
            '------------------------------
            If varCurrentObj_Fin_Po_Kasama_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows.Count <> 0 Then
                ' The tax recap, heading included, appears only when there are tax rows. Each rate
                ' takes two lines: name and base (20 + 20), then VAT and total right-aligned in 14
                ' + 13 columns. Rates are separated by a blank line, and none follows the last
                ' one.
                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                rtxt_osnovno.Text = rtxt_osnovno.Text & str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1

                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                rtxt_osnovno.Text = rtxt_osnovno.Text & str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2

                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                rtxt_osnovno.Text = rtxt_osnovno.Text & mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)

                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                ' The two-line column header mirrors the two-line layout of each rate row below
                ' it.
                rtxt_osnovno.Text = rtxt_osnovno.Text & mod_text_format_Add_SPACES_AFTER(str_frmReportFin_NAZIV_POREZA, CStr(v_NR_HALF_LENGTH))
                rtxt_osnovno.Text = rtxt_osnovno.Text & mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_OSNOVICA, CStr(v_NR_HALF_LENGTH))

                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                rtxt_osnovno.Text = rtxt_osnovno.Text & mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_PDV, CStr(v_NR_COL3_1_LENGTH))
                rtxt_osnovno.Text = rtxt_osnovno.Text & mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_UKUPNO, CStr(v_NR_COL3_3_LENGTH))

                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                rtxt_osnovno.Text = rtxt_osnovno.Text & mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                Dim vpdv, vosnovica, vtotal As Double
                Dim vnaziv As String
                For i = 0 To varCurrentObj_Fin_Po_Kasama_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows.Count - 1
                    ' Unlike the blocks above, each value passes through
                    ' mod_convert_data_DB_To_APP_Get_DOUBLE before CDbl.
                    vpdv = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Kasama_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows(i)("PDV")))
                    vosnovica = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Kasama_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows(i)("OSNOVICA")))
                    vtotal = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Kasama_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows(i)("TOTAL")))
                    vnaziv = mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Kasama_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows(i)("gpdv_name"))

                    rtxt_osnovno.Text = rtxt_osnovno.Text & mod_text_format_Add_SPACES_AFTER(vnaziv, CStr(v_NR_HALF_LENGTH))
                    rtxt_osnovno.Text = rtxt_osnovno.Text & mod_text_format_Add_SPACES_BEFORE(vosnovica.ToString("####,##0.00"), CStr(v_NR_HALF_LENGTH))
                    rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                    rtxt_osnovno.Text = rtxt_osnovno.Text & mod_text_format_Add_SPACES_BEFORE(vpdv.ToString("####,##0.00"), CStr(v_NR_COL3_1_LENGTH))
                    rtxt_osnovno.Text = rtxt_osnovno.Text & mod_text_format_Add_SPACES_BEFORE(vtotal.ToString("####,##0.00"), CStr(v_NR_COL3_3_LENGTH))
                    ' Skips the separator after the last rate, so the pane ends directly after the
                    ' final total.
                    If i <> varCurrentObj_Fin_Po_Kasama_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows.Count - 1 Then
                        rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                        rtxt_osnovno.Text = rtxt_osnovno.Text & vbNewLine
                    End If
                Next
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455011" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the detailed pane as one section per register, each listing its payment methods. Each
    ''' DataTable in the chosen DataSet is one register: its TableName is the heading text and its
    ''' Namespace holds the register total as a number string. Heading offsets are recorded for
    ''' later colouring. Errors here are also shown to the user in full, not only logged.
    ''' </summary>
    Public Sub DisplayResult_DETALJNO()
        'Fill Text - Detaljno
        Try
            Dim vOsnovica As String
            Dim i_roditelj As Integer
            Dim i As Integer
            Dim i_var_Real_Value As Double
            Dim vDataTable As Data.DataTable
            Dim vDataSet As Data.DataSet
            Dim var_Real_Value As Double


            rtxt_detaljno.Text = rtxt_detaljno.Text & str_frmReportFin_Caption_PROMET_PO_KASAMA_PLACANJA
            rtxt_detaljno.Text = rtxt_detaljno.Text & vbNewLine


            ' Heading slots are counted from zero on every build, so the highlight arrays always
            ' match the current text.
            curColorPos = 0

            If varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_RAW_DTable.Rows.Count <> 0 Then
                rtxt_detaljno.Text = rtxt_detaljno.Text & vbNewLine


                ' Print option index 0 selects the per-payment-method detail DataSet; any other
                ' value selects the system payment type DataSet.
                If varConfig_PRINT_OPTIONS.Config_FIN_KASE_PLACANJA_INDEX = 0 Then
                    vDataSet = varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_PLACANJIMA_DETAILS_DSet
                Else
                    vDataSet = varCurrentObj_Fin_Po_Kasama_Placanja.Promet_PO_KASAMA_PLACANJIMA_SYSTEM_DSet
                End If

                Dim i_roditjelja_max As Integer = vDataSet.Tables.Count
                Dim cnt_of_ROW As Integer
                For i_roditelj = 0 To i_roditjelja_max - 1

                    vDataTable = vDataSet.Tables.Item(i_roditelj)
                    vOsnovica = vDataSet.Tables.Item(i_roditelj).TableName
                    ' The register total is parsed from Namespace with CDbl, so it must be a
                    ' number string the current culture can read, or the catch ends the build.
                    var_Real_Value = CDbl(vDataSet.Tables.Item(i_roditelj).Namespace)


                    ' The offset is read from the current text just before the heading is
                    ' appended, so it points at the heading's first character.
                    pos_StartColor_Position(curColorPos) = rtxt_detaljno.Text.Length
                    ' Each highlight covers the full 40-character heading line (24 + 16 columns).
                    pos_StartColor_Length(curColorPos) = v_NR_TOTAL_LENGTH
                    curColorPos += 1

                    rtxt_detaljno.Text = rtxt_detaljno.Text & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(vOsnovica, CStr(v_NR_HALF_LENGTH + 4))
                    rtxt_detaljno.Text = rtxt_detaljno.Text & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(var_Real_Value.ToString("####,##0.00"), CStr(v_NR_HALF_LENGTH - 4))
                    rtxt_detaljno.Text = rtxt_detaljno.Text & vbNewLine

                    cnt_of_ROW = vDataTable.Rows.Count
                    For i = 0 To cnt_of_ROW - 1
                        vOsnovica = mod_convert_data_DB_To_APP_Get_TEXT(vDataTable.Rows(i)("np_name"))
                        i_var_Real_Value = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(vDataTable.Rows(i)("TOTAL")))

                        rtxt_detaljno.Text = rtxt_detaljno.Text & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(vOsnovica, CStr(v_NR_HALF_LENGTH + 4))
                        rtxt_detaljno.Text = rtxt_detaljno.Text & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(i_var_Real_Value.ToString("####,##0.00"), CStr(v_NR_HALF_LENGTH - 4))
                        rtxt_detaljno.Text = rtxt_detaljno.Text & vbNewLine
                    Next

                    rtxt_detaljno.Text = rtxt_detaljno.Text & vbNewLine
                Next

            End If
            ' Colouring runs only after all text is in place, because each later assignment to
            ' Text would replace the content along with its colours.
            DisplayResult_SET_SELECTION_COLOR()

        Catch ex As Exception
            Dim frm_GRID_MSG As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frm_GRID_MSG.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455012" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Passes an arrow-key name to Keyboard_SimulateClick, giving touch users a way to scroll
    ''' without a keyboard.
    ''' </summary>
    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click
        Try
            Keyboard_SimulateClick("Arrow_up")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455013" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click
        Try
            Keyboard_SimulateClick("Arrow_down")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            StartOption_PRINT()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455015" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455016" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' PIE switches to BARCHART, and any other value switches to PIE; both charts are then rebuilt.
    ''' </summary>
    Private Sub btn_graf_type_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_graf_type.Click
        Try
            If enum_ChartTypeDisplay = Enum_ChartType.PIE Then
                enum_ChartTypeDisplay = Enum_ChartType.BARCHART
            Else
                enum_ChartTypeDisplay = Enum_ChartType.PIE
            End If
            Cur_LabelSize = 10
            SetChartType_AccordingToIndex()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455017" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Stores the current chart type on the report object so the printed output uses the chart type
    ''' shown on screen, and disables Excel output for this report. Refresh and DoEvents repaint the
    ''' window after the dialog closes and before output starts. Index 1 prints to POS, 2 to A4, 3
    ''' creates a PDF and 5 sends email; any other index does nothing.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try
            varCurrentObj_Fin_Po_Kasama_Placanja.enumGraftype = enum_ChartTypeDisplay

            Dim frm_Print_Select As New frm_Pub_PRINT_SELECT
            frm_Print_Select.btn_print_excel.Enabled = False
            frm_Print_Select.ShowDialog()

            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            Select Case frm_Print_Select.v_Selected_Index
                Case 1 : StartOption_PRINT_POS()
                Case 2 : StartOption_PRINT_A4()
                Case 3 : StartOption_CREATE_PDF()
                Case 5 : StartOption_EMAIL_SEND()
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455018" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS print form receives the configured POS printer and the report grand total
            ' along with the report object.
            Dim frm_Print As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, varCurrentObj_Fin_Po_Kasama_Placanja.tot_TOTAL)
            frm_Print.SetPrintObjectAndIndex(varCurrentObj_Fin_Po_Kasama_Placanja, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA_PLACANJA)
            frm_Print.ShowDialog()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455019" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_PRINT_A4()
        Try
            Dim frm_Print As New frm_Pub_PRINT_A4()
            frm_Print.StartPrint(varCurrentObj_Fin_Po_Kasama_Placanja, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA_PLACANJA)
            frm_Print.ShowDialog()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455020" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_CREATE_PDF()
        Try
            ' The file name is v_PoslProstor and v_NapUredaj, trimmed and joined with "_", then
            ' the report title and either "dd.MM.yyyy" for a daily report or
            ' "dd.MM.yyyy-dd.MM.yyyy" for a period. Any other period type leaves only the prefix
            ' with its trailing space.
            Dim v_filename As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "
            If varCurrentObj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_filename = v_filename & str_Report_Title_FIN_KASE_PLACANJA & " " & varCurrentObj_Fin_Po_Kasama_Placanja.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_filename = v_filename & str_Report_Title_FIN_KASE_PLACANJA & " " & varCurrentObj_Fin_Po_Kasama_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Kasama_Placanja.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA_PLACANJA, v_filename, varCurrentObj_Fin_Po_Kasama_Placanja)
        Catch ex As Exception
            ' Only the exception message is shown to the user here; the full text goes to the log.
            Dim frm_GRID_MSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_GRID_MSG.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455021" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_EMAIL_SEND()
        'SEND Email
        Try
            ' Builds the same file name as StartOption_CREATE_PDF, so the attachment is named like
            ' the saved PDF.
            Dim v_filename As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "
            If varCurrentObj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_filename = v_filename & str_Report_Title_FIN_KASE_PLACANJA & " " & varCurrentObj_Fin_Po_Kasama_Placanja.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Kasama_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_filename = v_filename & str_Report_Title_FIN_KASE_PLACANJA & " " & varCurrentObj_Fin_Po_Kasama_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Kasama_Placanja.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA_PLACANJA, v_filename, varCurrentObj_Fin_Po_Kasama_Placanja)
        Catch ex As Exception
            Dim frm_GRID_MSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_GRID_MSG.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8823455022" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
