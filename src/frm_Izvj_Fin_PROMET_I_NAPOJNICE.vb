''' <summary>
''' Izvjesce prometa i napojnica (dnevno ili periodicno): lijevo promet i napojnice odvojeno, desno
''' promet i napojnice zbirno po djelatnicima i placanjima, dva grafa i totali. Objekt dolazi vec
''' popunjen (SetData_ALL i FILL_* u cls_izvj_Fin_PROMET_I_NAPOJNICE).
''' </summary>
Public Class frm_Izvj_Fin_PROMET_I_NAPOJNICE

    ''' <summary>
    ''' Text widths: a 40-character separator, and lines split into a 24-column name (20+4) and a
    ''' 16-column value (20-4).
    ''' </summary>
    Dim v_NR_TOTAL_LENGTH As Integer = 40
    Dim v_NR_HALF_LENGTH As Integer = 20

    ''' <summary>
    ''' Holds one chart type for both charts. It starts at the enum's default value and is flipped
    ''' by btn_graf_type_Click.
    ''' </summary>
    Private enum_ChartTypeDisplay As Enum_ChartType
    ''' <summary>
    ''' Holds the report object, already filled, passed to SetData. Load, both charts and every
    ''' output path read it.
    ''' </summary>
    Public varCurrentObj As cls_izvj_Fin_PROMET_I_NAPOJNICE

    ''' <summary>
    ''' Styles the controls and empties both text boxes before any data arrives. The border is fixed
    ''' when the BLUEPOS toolbar option is on and removed otherwise. Failures are only logged.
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
            rtxt_osnovno.Clear()
            rtxt_detaljno.Clear()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the three totals (turnover, tips and combined) exactly as the object holds them; no
    ''' sums are made here. It must run before Load.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_izvj_Fin_PROMET_I_NAPOJNICE)
        Try
            varCurrentObj = InObj
            lbl_promet.Text = InObj.tot_TOTAL.ToString("####,##0.00")
            lbl_napojnice.Text = InObj.ukupno_NAPOJNICE.ToString("####,##0.00")
            lbl_ukupno.Text = InObj.ukupno_PROMET_I_NAPOJNICE.ToString("####,##0.00")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the left text (turnover, then tips separately) and the right text (combined), then
    ''' flips the chart type and draws both charts.
    ''' </summary>
    Private Sub frm_Izvj_Fin_PROMET_I_NAPOJNICE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call SetAllStaticStrings()
            Call DisplayResult_OSNOVNO()
            Call DisplayResult_DETALJNO()
            Call btn_graf_type_Click(Nothing, Nothing)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts matching the F-key hint shown in the PC build. Escape closes the modal
    ''' form through DialogResult.
    ''' </summary>
    Private Sub frm_Izvj_Fin_PROMET_I_NAPOJNICE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both charts, so either chart, when its data cannot be plotted, shows the
    ''' same centred message.
    ''' </summary>
    Private Sub UltraChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraChart_po_djelatnicima.InvalidDataReceived, ultraChart_po_placanjima.InvalidDataReceived
        Try
            e.Text = str_frmReportFin_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New Font("Tahoma", 18)
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_Report_Title_FIN_PROMET_NAPOJNICE_ZBIRNO
            lbl_stat_1.Text = str_PT_OSTVARENI_PROMET
            lbl_stat_2.Text = str_frmPrintA4_lbl_NAPOJNICE
            lbl_stat_3.Text = str_PT_PROMET_I_NAPOJNICE_ZBIRNO
            ' DNEVNO shows one day; any other period type is shown as a start-end range in
            ' dd.MM.yyyy.
            If varCurrentObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                lbl_main.Text = str_frmReportFin_Caption_FINANC_DNEVNO___M_A_I_N
                lbl_period.Text = str_PRINT_IZVJESTAJ_PROMETA_I_NAPOJNICA & " - " & str_ZA_DAN & " " & varCurrentObj.SelectedDay.ToString("dd.MM.yyyy")
            Else
                lbl_main.Text = str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N
                lbl_period.Text = str_PRINT_IZVJESTAJ_PROMETA_I_NAPOJNICA & " - " & str_ZA_PERIOD & " " & varCurrentObj.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & varCurrentObj.SelectedDay_End.ToString("dd.MM.yyyy")
            End If
            btn_graf_type.Text = str_Btn_Tip_grafa
            UltraButton_Tisak.Text = str_Btn_ISPIS
            lab_F_options.Text = str_frmReportFinText_Short_Foptions
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a caption, a separator and one line per row, with the name from inNameColumn and
    ''' TOTAL formatted as ####,##0.00, followed by a blank line. An empty table yields only the
    ''' caption, separator and blank line. Every table passed in needs both columns, and errors
    ''' reach the caller's Try.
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
    ''' Builds one line: the name padded in 24 columns and the value in 16. With an empty name, as
    ''' used for the till total below, only the value column carries text.
    ''' </summary>
    Private Function Get_LineText(ByVal inName As String, ByVal inValue As String) As String
        Return mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(inName, v_NR_HALF_LENGTH + 4) & mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(inValue, v_NR_HALF_LENGTH - 4) & vbCrLf
    End Function

    ''' <summary>
    ''' Promet (broj racuna, totali, polog za dan, po djelatnicima i placanjima) pa napojnice, kao na
    ''' ispisu na POS pisacu.
    ''' </summary>
    Public Sub DisplayResult_OSNOVNO()
        Try
            ' Mirrors the POS printout. It writes the turnover summary lines, adds deposit and
            ' cash for a single day, then three turnover tables, three tip tables and the tip
            ' total. The turnover payment tables come from the nested resObj_Fin_VRSTE_PLACANJA
            ' object, so that object must be filled as well.
            Dim t As New System.Text.StringBuilder
            With varCurrentObj
                t.Append(str_PRINT_IZVJESTAJ_PROMETA & vbCrLf)
                t.Append(mod_FORMAT_TEXT.mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH) & vbCrLf)
                t.Append(Get_LineText(str_PT_UKUPAN_BROJ_RACUNA, CStr(.UkupanBrojRacuna)))
                t.Append(Get_LineText(str_PT_POCETNI_RACUN, .PocetniRacunFull))
                t.Append(Get_LineText(str_PT_ZAVRSNI_RACUN, .ZavrsniRacunFull))
                t.Append(Get_LineText(str_PT_POVRATNA_NAKNADA, .tot_POVRATNA_NAKNADA.ToString("####,##0.00")))
                t.Append(Get_LineText(str_PT_OSNOVICA, .tot_OSNOVICA.ToString("####,##0.00")))
                t.Append(Get_LineText(str_PT_PDV, .tot_PDV.ToString("####,##0.00")))
                t.Append(Get_LineText(str_PT_UKUPNO, .tot_TOTAL.ToString("####,##0.00")))
                ' Deposit and cash-in-till are written only for a single day; a period report
                ' leaves them out.
                If .enum_PeriodType = Enum_Period_Type.DNEVNO Then
                    t.Append(Get_LineText(str_PT_DNEVNI_POLOG, .DnevniPolog.ToString("####,##0.00")))
                    t.Append(Get_LineText(str_PT_STANJE_GOTOVINE, .UkupnoUKasi.ToString("####,##0.00")))
                End If
                t.Append(vbCrLf)
                t.Append(Get_TableText(str_PRINT_PROMET_PO_DJELATNICIMA, .Promet_PO_DJELATNICIMA_RAW_DTable, "dj_name"))
                t.Append(Get_TableText(str_PRINT_PROMET_PO_VRSTAMA_PLACANJA, .resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_MAIN_DTable, "np_name"))
                t.Append(Get_TableText(str_PRINT_UKUPNO_PO_SYS_PLACANJIMA, .resObj_Fin_VRSTE_PLACANJA.Promet_PO_NACINU_PLACANJA_SYS_DTable, "sypl_name_long"))

                ' The tip section title is followed by a blank line, and each Get_TableText block
                ' then adds its own caption and separator.
                t.Append(str_PRINT_IZVJESTAJ_NAPOJNICA & vbCrLf & vbCrLf)
                t.Append(Get_TableText(str_PRINT_NAPOJNICE_PO_DJELATNICIMA, .Promet_NAPOJNICE_PO_DJELATNICIMA_DTable, "dj_name"))
                t.Append(Get_TableText(str_PRINT_NAPOJNICE_PO_PLACANJIMA_OSNOVNO, .Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable, "np_name"))
                t.Append(Get_TableText(str_PRINT_NAPOJNICE_PO_PLACANJIMA_SYS, .Promet_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable, "sypl_name_long"))
                ' The tip total is ukupno_NAPOJNICE, the same value SetData shows in
                ' lbl_napojnice.
                t.Append(Get_LineText(str_PT_IZNOS_NAPOJNICE, .ukupno_NAPOJNICE.ToString("####,##0.00")))
            End With
            rtxt_osnovno.Text = t.ToString
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Promet i napojnice zbirno: po djelatnicima, po placanjima i po djelatnicima i placanjima
    ''' (jedna tablica po djelatniku: TableName je ime, Namespace ukupni iznos).
    ''' </summary>
    Public Sub DisplayResult_DETALJNO()
        Try
            Dim t As New System.Text.StringBuilder
            ' The combined turnover-plus-tips part begins with three summary tables, in the same
            ' order as the turnover part of the left text.
            t.Append(str_PRINT_IZVJESTAJ_PROMETA_I_NAPOJNICA & vbCrLf & vbCrLf)
            t.Append(Get_TableText(str_PRINT_PROMET_PO_DJELATNICIMA, varCurrentObj.Promet_I_Napojnice_PO_DJELATNICIMA_DTable, "dj_name"))
            t.Append(Get_TableText(str_PRINT_PROMET_PO_VRSTAMA_PLACANJA, varCurrentObj.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable, "np_name"))
            t.Append(Get_TableText(str_PRINT_UKUPNO_PO_SYS_PLACANJIMA, varCurrentObj.Promet_I_Napojnice_PO_PLACANJIMA_SYS_DTable, "sypl_name_long"))

            Dim Dset_MAIN As DataSet
            ' A config index of 0 selects the details dataset; any other value selects the system
            ' dataset. Both are read the same way, so the rows of each table must have np_name and
            ' TOTAL.
            If varConfig_PRINT_OPTIONS.Config_FIN_DJELATNICI_PLACANJA_INDEX = 0 Then
                Dset_MAIN = varCurrentObj.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet
            Else
                Dset_MAIN = varCurrentObj.Promet_I_Napojnice_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet
            End If
            t.Append(str_PRINT_PROMET_PO_DJELATNICIMA_I_PLACANJIMA & vbCrLf)
            t.Append(mod_FORMAT_TEXT.mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH) & vbCrLf)
            ' Stores where each employee's header line starts in the builder, so those lines can
            ' be coloured after the text is assigned.
            Dim HeadPositions As New List(Of Integer)
            For Each tbl As DataTable In Dset_MAIN.Tables
                ' The length is taken before the header is appended, so each entry is the offset
                ' where that header begins.
                HeadPositions.Add(t.Length)
                ' The header uses the table's TableName as the label. The text in Namespace is
                ' converted by mod_convert_data_STRING_To_DOUBLE and formatted as the employee's
                ' amount.
                t.Append(Get_LineText(tbl.TableName, mod_convert_data_STRING_To_DOUBLE(tbl.Namespace).ToString("####,##0.00")))
                For Each row As DataRow In tbl.Rows
                    t.Append(Get_LineText(mod_convert_data_DB_To_APP_Get_TEXT(row("np_name")), mod_convert_data_DB_To_APP_Get_DOUBLE(row("TOTAL")).ToString("####,##0.00")))
                Next
                ' A blank line separates one employee's block from the next.
                t.Append(vbCrLf)
            Next
            t.Append(mod_FORMAT_TEXT.mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH) & vbCrLf)
            t.Append(Get_LineText(str_PT_PROMET_I_NAPOJNICE_ZBIRNO, varCurrentObj.ukupno_PROMET_I_NAPOJNICE.ToString("####,##0.00")))
            ' For a single day, the combined cash-in-till is added: its caption on its own line,
            ' then the amount in the value column with an empty name.
            If varCurrentObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                t.Append(str_frmPrintA4_lbl_UKUPNO_U_KASI_PROMET_NAPOJNICE & vbCrLf)
                t.Append(Get_LineText("", varCurrentObj.ukupno_UkupnoUKasi_PROMET_I_NAPOJNICE.ToString("####,##0.00")))
            End If
            rtxt_detaljno.Text = t.ToString

            ' Colours v_NR_TOTAL_LENGTH characters from each recorded offset in the skin's
            ' selected-text colour. This must come after the Text assignment, because assigning
            ' Text replaces the contents together with their formatting.
            For Each pos As Integer In HeadPositions
                rtxt_detaljno.SelectionStart = pos
                rtxt_detaljno.SelectionLength = v_NR_TOTAL_LENGTH
                rtxt_detaljno.SelectionColor = ObjSkin_FORMS.RText_ForeColor_Selected
            Next
            ' Clears the selection so that the last coloured range is not left selected and the
            ' caret returns to the start.
            rtxt_detaljno.SelectionStart = 0
            rtxt_detaljno.SelectionLength = 0
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Both charts use the same type: one by employee (dj_name) and one by basic payment method
    ''' (np_name). Both read the combined turnover-plus-tips tables that also head the right-hand
    ''' text.
    ''' </summary>
    Public Sub SetChartType_AccordingToIndex()
        Try
            Dim dtDj As DataTable = varCurrentObj.Promet_I_Napojnice_PO_DJELATNICIMA_DTable
            Dim dtNp As DataTable = varCurrentObj.Promet_I_Napojnice_PO_PLACANJIMA_MAIN_DTable
            Select Case enum_ChartTypeDisplay
                Case Enum_ChartType.PIE
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_PIE_SMALL(ultraChart_po_djelatnicima, dtDj, dtDj.DefaultView, "dj_name", "TOTAL", "<ITEM_LABEL>" & vbCrLf & "(<DATA_VALUE:###,0.00>)")
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_PIE_SMALL(ultraChart_po_placanjima, dtNp, dtNp.DefaultView, "np_name", "TOTAL", "<ITEM_LABEL>" & vbCrLf & "(<DATA_VALUE:###,0.00>)")
                Case Enum_ChartType.BARCHART
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_BAR_SMALL(ultraChart_po_djelatnicima, dtDj, dtDj.DefaultView, "dj_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_BAR_SMALL(ultraChart_po_placanjima, dtNp, dtNp.DefaultView, "np_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342008" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stacks the two charts in halves with 2-pixel margins, payments on top and employees below.
    ''' With a height of 401 and a width of 300, CInt(200.5) = 200 (rounding to even), so the charts
    ''' are 296x196 at (2,2) and (2,202), with a 4-pixel gap between them and 3 pixels left at the
    ''' bottom.
    ''' </summary>
    Private Sub Panel_Graph_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Graph.Resize
        Try
            ultraChart_po_placanjima.Location = New Point(2, 2)
            ultraChart_po_placanjima.Width = Panel_Graph.Width - 4
            ultraChart_po_placanjima.Height = CInt(Panel_Graph.Height / 2) - 4
            ultraChart_po_djelatnicima.Location = New Point(2, CInt(Panel_Graph.Height / 2) + 2)
            ultraChart_po_djelatnicima.Width = Panel_Graph.Width - 4
            ultraChart_po_djelatnicima.Height = CInt(Panel_Graph.Height / 2) - 4
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Styles the headline, the three caption and three value labels, both text boxes and the five
    ''' buttons. The bottom panel shows outside the PC build, and the F-key hint shows in it.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_period)
            For Each lbl As Label In New Label() {lbl_stat_1, lbl_stat_2, lbl_stat_3}
                SET_GUI_FORMS_LABEL_STATIC(lbl)
            Next
            For Each lbl As Label In New Label() {lbl_promet, lbl_napojnice, lbl_ukupno}
                SET_GUI_FORMS_LABEL_MAIN(lbl)
            Next
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_RICH_TEXTBOX(rtxt_osnovno)
            SET_GUI_FORMS_RICH_TEXTBOX(rtxt_detaljno)
            For Each btn As Infragistics.Win.Misc.UltraButton In New Infragistics.Win.Misc.UltraButton() {btn_graf_type, UltraButton_down, UltraButton_up, UltraButton_Tisak, UltraButton_Cancel}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
            Next
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            Panel_Bottom_Buttons.Visible = Not isPC
            lab_F_options.Visible = isPC
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Divides the panel width among five buttons. With a width of 400 and a gap of 10, each gets
    ''' (400-40)/5 = 72 and is placed at x = 0, 82, 164, 246 and 328. Cancel, last in the array, is
    ''' then set to 400-328 = 72, which absorbs any rounding when the division is not exact.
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342011" & vbCrLf & ex.ToString)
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
    ''' Flips between PIE and BARCHART; any value other than PIE becomes PIE. Both charts are then
    ''' redrawn together.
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342012" & vbCrLf & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    ' TISAK
    '------------------------------------------------------------------------------------------------
    Private Function Get_FileName() As String
        ' The name is the premises and device codes joined by an underscore, then the combined
        ' report title with the day or the range in dd.MM.yyyy. If the period type is neither
        ' DNEVNO nor PERIOD, only the code prefix and a trailing space remain.
        Dim FILE_NAME As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "
        If varCurrentObj.enum_PeriodType = Enum_Period_Type.DNEVNO Then
            FILE_NAME += str_Report_Title_FIN_PROMET_NAPOJNICE_ZBIRNO & " " & varCurrentObj.SelectedDay.ToString("dd.MM.yyyy")
        ElseIf varCurrentObj.enum_PeriodType = Enum_Period_Type.PERIOD Then
            FILE_NAME += str_Report_Title_FIN_PROMET_NAPOJNICE_ZBIRNO & " " & varCurrentObj.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj.SelectedDay_End.ToString("dd.MM.yyyy")
        End If
        Return FILE_NAME
    End Function

    ''' <summary>
    ''' The POS form receives the combined turnover-plus-tips total rather than turnover alone.
    ''' Errors in this method are only logged, while the PDF and e-mail paths show their own errors.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try
            ' A4, PDF i e-mail citaju tip grafa iz objekta izvjesca
            varCurrentObj.CurGrafTypeShow = enum_ChartTypeDisplay

            Dim FrmPrintSelect As New frm_Pub_PRINT_SELECT
            FrmPrintSelect.btn_print_excel.Enabled = False
            FrmPrintSelect.ShowDialog()
            Me.Refresh()
            ' Repaints the form after the selection dialog closes and before the chosen output
            ' runs.
            Application.DoEvents()

            ' A selection index that matches none of the four cases does nothing. Excel was
            ' disabled in the dialog above.
            Select Case FrmPrintSelect.v_Selected_Index
                Case Enum_PrintSelect.PRINT_POS
                    Dim FRM As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, varCurrentObj.ukupno_PROMET_I_NAPOJNICE)
                    FRM.SetPrintObjectAndIndex(varCurrentObj, Enum_PrintIndex.PRINT_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO)
                    FRM.ShowDialog()
                Case Enum_PrintSelect.PRINT_A4
                    Dim FRM As New frm_Pub_PRINT_A4
                    FRM.StartPrint(varCurrentObj, Enum_PrintIndex.PRINT_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO)
                    FRM.ShowDialog()
                Case Enum_PrintSelect.PRINT_PDF
                    StartOption_CREATE_PDF()
                Case Enum_PrintSelect.PRINT_EMAIL
                    StartOption_EMAIL_SEND()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342013" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the file name from the current object on each call and shows any failure in a
    ''' message box before logging it.
    ''' </summary>
    Public Sub StartOption_CREATE_PDF()
        Try
            mod_PRINT_PDF.mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO, Get_FileName(), varCurrentObj)
        Catch ex As Exception
            Dim FRMMSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FRMMSG.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342014" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same file name as the PDF path and reports failures the same way, with a message
    ''' box followed by a log entry.
    ''' </summary>
    Public Sub StartOption_EMAIL_SEND()
        Try
            mod_PRINT_EMAIL.mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_FIN_PROMET_NAPOJNICE_ZBIRNO, Get_FileName(), varCurrentObj)
        Catch ex As Exception
            Dim FRMMSG As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FRMMSG.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86342015" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
