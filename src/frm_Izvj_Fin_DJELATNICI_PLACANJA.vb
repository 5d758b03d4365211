''' <summary>
''' Shows a financial report of turnover per employee and per payment method as monospaced text in
''' two rich text boxes, plus two charts, with on-screen buttons or function keys for printing. The
''' caller creates the form, then must call SetData before showing it. The Load handler, the
''' captions and every display routine read the report object and the colour arrays that SetData
''' prepares. On Load, the captions are set, the summary text and the detailed text are appended to
''' boxes emptied in the constructor, and the chart toggle runs once to draw both charts. The print
''' menu hands the same report object, with the current chart style copied onto it, to the POS, A4,
''' PDF or e-mail paths.
''' </summary>
Public Class frm_Izvj_Fin_DJELATNICI_PLACANJA
    ''' <summary>
    ''' Start offsets and lengths in rtxt_detaljno of the header lines to recolour.
    ''' DisplayResult_DETALJNO fills them through curColorPos, and DisplayResult_SET_SELECTION_COLOR
    ''' reads them.
    ''' </summary>
    Dim pos_StartColor_Position() As Integer
    Dim pos_StartColor_Length() As Integer
    ''' <summary>
    ''' Column widths in characters. A full line of 40 splits into two halves of 20, or into a
    ''' 24-character name and a 16-character amount for payment rows (20 + 4 and 20 - 4).
    ''' </summary>
    Dim v_NR_TOTAL_LENGTH As Integer = 40
    Dim v_NR_HALF_LENGTH As Integer = 20
    Dim v_NR_COL3_1_LENGTH As Integer = 14
    Dim v_NR_COL3_2_LENGTH As Integer = 13
    Dim v_NR_COL3_3_LENGTH As Integer = 13

    Dim Cur_LabelSize As Integer = 11
    ''' <summary>
    ''' Next free slot in the colour arrays. It is reset to 0 at the start of each detailed render.
    ''' </summary>
    Dim curColorPos As Integer
    ''' <summary>
    ''' Current chart style. btn_graf_type_Click flips it, and StartOption_PRINT copies it onto the
    ''' report object before printing.
    ''' </summary>
    Dim enum_ChartTypeDisplay As Enum_ChartType
    Public varCurrentObj_Fin_Po_Djelatnicima_Placanja As cls_izvj_Fin_DJELATNICI_PLACANJA

    Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            'DODANO
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

            ' Styling runs before any data is present. The text boxes are then emptied because the
            ' display routines append with += rather than assigning, so any earlier text would
            ' stay in front of the report.
            Call Display_GUI()

            rtxt_osnovno.Clear()
            rtxt_detaljno.Clear()
        Catch ex As Exception
            ' Each handler in the form logs a failure with its own numeric code and the exception
            ' text instead of letting it propagate.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281000" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub frm_Izvjesca_Fin_ResultText_DjelatniciPlacanja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Requires SetData to have run first: the captions and the period line read the report
            ' object, and the two display routines read its tables and the colour arrays.
            Call SetAllStaticStrings()

            Call DisplayResult_OSNOVNO()
            Call DisplayResult_DETALJNO()
            ' Passing Nothing reuses the click handler. It toggles before drawing, so the first
            ' chart style shown is the opposite of the field's starting value.
            Call btn_graf_type_Click(Nothing, Nothing)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Izvjesca_Fin_ResultText_DjelatniciPlacanja_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Function keys mirror the on-screen buttons, which are hidden on the PC program type.
            ' F3 switches charts, F7 opens the print menu, F10 and F11 open the shared calculator
            ' and calendar dialogs, and Escape sets DialogResult to Cancel.
            If e.KeyCode = Keys.F3 Then
                Call btn_graf_type_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.F7 Then
                StartOption_PRINT()
            ElseIf e.KeyCode = Keys.F10 Then
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = DialogResult.Cancel
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281002" & vbCrLf & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shared by both charts. When a chart receives data it cannot plot, such as an empty table, it
    ''' shows the empty-report caption centred in place of a chart.
    ''' </summary>
    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraChart_po_djelatnicima.InvalidDataReceived, ultraChart_po_placanjima.InvalidDataReceived
        Try

            'Has no values returns this
            e.Text = str_frmReportFin_Chart_Empty

            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New Font("Tahoma", 18)
            ' Best fit lets the chart resize the 18-point Tahoma text to fit the chart area.
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281003" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub SetAllStaticStrings()
        Try
            ' Tracks whether the report covers one day; period reports hide the cash-only rows
            ' further down.
            Dim vIsDay As Boolean = False

            lbl_stat_1.Text = str_PT_UKUPAN_BROJ_RACUNA
            lbl_stat_2.Text = str_PT_POCETNI_RACUN
            lbl_stat_3.Text = str_PT_ZAVRSNI_RACUN
            lbl_stat_4.Text = str_PT_DNEVNI_POLOG
            lbl_stat_5.Text = str_PT_STANJE_GOTOVINE
            lbl_stat_6.Text = str_PT_OSNOVICA
            lbl_stat_7.Text = str_PT_PDV
            lbl_stat_8.Text = str_PT_POVRATNA_NAKNADA
            lbl_stat_9.Text = str_PT_UKUPNO

            Me.Text = str_frmReportFinText_Djelatnici_Placanja_Caption

            If varCurrentObj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                lbl_main.Text = str_frmReportFin_Caption_FINANC_DNEVNO___M_A_I_N
                ' Daily reports show one date, and period reports show the start and end dates,
                ' all in dd.MM.yyyy form.
                lbl_period.Text = str_frmReportFin_Caption_PROMET_PO_DJELATNICIMA_PLACANJA & " - " & str_ZA_DAN & " " & varCurrentObj_Fin_Po_Djelatnicima_Placanja.SelectedDay.ToString("dd.MM.yyyy")
                vIsDay = True

            Else
                lbl_main.Text = str_frmReportFin_Caption_FINANC_PERIOD___M_A_I_N
                lbl_period.Text = str_frmReportFin_Caption_PROMET_PO_DJELATNICIMA_PLACANJA & " - " & str_ZA_PERIOD & " " & varCurrentObj_Fin_Po_Djelatnicima_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & varCurrentObj_Fin_Po_Djelatnicima_Placanja.SelectedDay_End.ToString("dd.MM.yyyy")
                vIsDay = False

            End If

            btn_graf_type.Text = str_Btn_Tip_grafa
            UltraButton_Tisak.Text = str_Btn_ISPIS
            lab_F_options.Text = str_frmReportFinText_Short_Foptions
            ' Deposit and cash-in-register values are shown only for a single day. SetData still
            ' fills their labels, so hiding them here is what keeps them off period reports.
            If vIsDay = False Then
                lbl_stat_4.Visible = False  'STR_DNEVNI POLOG
                lbl_stat_5.Visible = False  'STR_STANJE GOTOVINE
                lbl_dnevni_polog.Visible = False
                lbl_stanje_gotovine.Visible = False
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    'SETIRANJE TEKSTA U BOJU
    Public Sub DisplayResult_SET_SELECTION_COLOR()
        Try
            Dim index As Integer

            ' Walks every slot of the arrays. Slots that DisplayResult_DETALJNO did not write keep
            ' offset 0 and length 0, which selects nothing. Each range is applied in its own Try,
            ' so one bad offset does not stop the rest from being coloured.
            For index = 0 To pos_StartColor_Position.Length - 1
                Try
                    rtxt_detaljno.SelectionStart = pos_StartColor_Position(index)
                    rtxt_detaljno.SelectionLength = pos_StartColor_Length(index)
                    rtxt_detaljno.SelectionColor = ObjSkin_FORMS.RText_ForeColor_Selected
                Catch ex As Exception
                End Try
            Next

            ' Leaves the caret at the start with nothing selected after the colouring.
            rtxt_detaljno.SelectionStart = 0
            rtxt_detaljno.SelectionLength = 0

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Draws both charts in the style held by enum_ChartTypeDisplay. Employee totals come from the
    ''' raw per-employee table keyed by dj_name, and payment totals from the payment-method main
    ''' table keyed by np_name; both plot the TOTAL column.
    ''' </summary>
    Public Sub SetChartType_AccordingToIndex()
        Try
            Select Case enum_ChartTypeDisplay
                Case Enum_ChartType.PIE
                    'Pie 2D
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_PIE_SMALL(ultraChart_po_djelatnicima, varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable, varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable.DefaultView(), "dj_name", "TOTAL", "<ITEM_LABEL>" & vbCrLf & "(<DATA_VALUE:###,0.00>)")
                    ' Pie labels put the item name above its value in brackets; bar labels use the
                    ' series label and the value. Values are formatted with thousands grouping and
                    ' two decimals.
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_PIE_SMALL(ultraChart_po_placanjima, varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_MAIN_DTable, varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_MAIN_DTable.DefaultView(), "np_name", "TOTAL", "<ITEM_LABEL>" & vbCrLf & "(<DATA_VALUE:###,0.00>)")

                Case Enum_ChartType.BARCHART
                    'Bar chart
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_BAR_SMALL(ultraChart_po_djelatnicima, varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable, varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable.DefaultView(), "dj_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
                    mod_GUI_MAIN.SET_GUI_FORMS_ULTRACHART_BAR_SMALL(ultraChart_po_placanjima, varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_MAIN_DTable, varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_MAIN_DTable.DefaultView(), "np_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Graph_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Graph.Resize
        Try
            ' Splits the panel into two stacked charts with a 2-pixel margin: payment methods on
            ' top, employees below.
            ultraChart_po_placanjima.Location = New Point(2, 2)
            ultraChart_po_placanjima.Width = Panel_Graph.Width - 4
            'IZRACUN GORNJE POLOVINE
            ultraChart_po_placanjima.Height = (Panel_Graph.Height / 2) - 4

            ultraChart_po_djelatnicima.Location = New Point(2, (Panel_Graph.Height / 2) + 2)
            ultraChart_po_djelatnicima.Width = Panel_Graph.Width - 4
            'IZRACUN DONJE POLOVINE
            ultraChart_po_djelatnicima.Height = (Panel_Graph.Height / 2) - 4
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281008" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the skin colours and shared styling helpers to each label, text box and button. It
    ''' is called from the constructor, before any data arrives.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_period)

            ' Static labels carry captions; the labels styled as main hold the values that SetData
            ' fills.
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

            ' The PC program type uses the function keys, so the button row is hidden and the
            ' F-key hint is shown. Every other type shows the buttons and hides the hint.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                btn_graf_type.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_Cancel.Visible = False

                Panel_Bottom_Buttons.Visible = False
                lab_F_options.Visible = True
            Else
                btn_graf_type.Visible = True
                UltraButton_down.Visible = True
                UltraButton_up.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_Cancel.Visible = True

                Panel_Bottom_Buttons.Visible = True
                lab_F_options.Visible = False
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            ' Must match the five buttons laid out below.
            Dim v_NO_OF_BUTTONS As Integer = 5
            Dim v_WIDTH As Integer = Panel_Bottom_Buttons.Width
            Dim v_HEIGHT As Integer = Panel_Bottom_Buttons.Height

            'Sirina svakog botuna
            Dim v_BTN_WIDTH As Integer = ((v_WIDTH - ((v_NO_OF_BUTTONS - 1) * var_RazmakIzmedjuBotuna)) / v_NO_OF_BUTTONS)

            btn_graf_type.Width = v_BTN_WIDTH
            UltraButton_down.Width = v_BTN_WIDTH
            UltraButton_up.Width = v_BTN_WIDTH
            UltraButton_Tisak.Width = v_BTN_WIDTH
            UltraButton_Cancel.Width = v_BTN_WIDTH

            btn_graf_type.Location = New Point(0, btn_graf_type.Location.Y)
            ' Button n, counted from 0, starts at n times (width + gap). With the numbers above,
            ' the starts are 0, 101, 202, 303 and 404.
            UltraButton_down.Location = New Point(v_BTN_WIDTH + var_RazmakIzmedjuBotuna, UltraButton_down.Location.Y)
            UltraButton_up.Location = New Point(v_BTN_WIDTH * 2 + var_RazmakIzmedjuBotuna * 2, UltraButton_up.Location.Y)
            UltraButton_Tisak.Location = New Point(v_BTN_WIDTH * 3 + var_RazmakIzmedjuBotuna * 3, UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New Point(v_BTN_WIDTH * 4 + var_RazmakIzmedjuBotuna * 4, UltraButton_Cancel.Location.Y)

            'popravak zadnjeg buttona kako bi stao uz rub
            UltraButton_Cancel.Width = v_WIDTH - UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281011" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal InObj As cls_izvj_Fin_DJELATNICI_PLACANJA, ByVal InObj2 As cls_izvj_Fin_VRSTE_PLACANJA)
        Try
            ' The payment-method object is attached to the employee report object itself. Later
            ' display, chart and print code reach both data sets through this one reference.
            varCurrentObj_Fin_Po_Djelatnicima_Placanja = InObj
            varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj = InObj2
            ' VB array bounds are upper indexes, so each array gets Rows.Count + 1 elements.
            ' DisplayResult_DETALJNO writes one slot per table of the data set it chooses.
            pos_StartColor_Position = New Integer(varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count) {}
            pos_StartColor_Length = New Integer(varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count) {}

            lbl_uk_broj_racuna.Text = InObj.UkupanBrojRacuna
            lbl_pocetni_racun.Text = InObj.PocetniRacunFull
            lbl_zavrsni_racun.Text = InObj.ZavrsniRacunFull

            ' The format groups thousands and keeps two decimals, using the current culture's
            ' separators; 1234.5 becomes 1,234.50 under an English culture.
            lbl_dnevni_polog.Text = InObj.DnevniPolog.ToString("####,##0.00")
            lbl_stanje_gotovine.Text = InObj.UkupnoUKasi.ToString("####,##0.00")

            lbl_osnovica.Text = InObj.tot_OSNOVICA.ToString("####,##0.00")
            lbl_pdv.Text = InObj.tot_PDV.ToString("####,##0.00")
            lbl_povratna_naknada.Text = InObj.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            lbl_ukupno.Text = InObj.tot_TOTAL.ToString("####,##0.00")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281012" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the summary text in four sections: per employee, per payment method, per system
    ''' payment type, and a tax recap. The first three headings are always written, but their rows,
    ''' with a blank line before and after, appear only when the table has rows. The tax recap is
    ''' left out entirely when its table is empty.
    ''' </summary>
    Public Sub DisplayResult_OSNOVNO()
        Try
            rtxt_osnovno.Text += str_frmReportFin_Caption_PROMET_PO_DJELATNICIMA
            rtxt_osnovno.Text += vbCrLf

            If varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count <> 0 Then
                rtxt_osnovno.Text += vbCrLf

                Dim cnt As Integer
                Dim Total As Double
                For cnt = 0 To varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count - 1
                    ' TOTAL is assigned by implicit conversion here, while the tax recap rows go
                    ' through the conversion helper.
                    Total = varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable.Rows(cnt)("TOTAL")

                    ' A name column of 20 plus an amount column of 20 gives the 40-character line
                    ' width.
                    rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable.Rows(cnt)("dj_name")), v_NR_HALF_LENGTH)
                    rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(Total.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt_osnovno.Text += vbCrLf
                Next

                rtxt_osnovno.Text += vbCrLf
            End If

            rtxt_osnovno.Text += vbCrLf

            rtxt_osnovno.Text += str_frmReportFin_Caption_PROMET_PO_VRSTAMA_PLACANJA
            rtxt_osnovno.Text += vbCrLf

            If varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count <> 0 Then
                rtxt_osnovno.Text += vbCrLf

                Dim cnt As Integer
                Dim Total As Double
                For cnt = 0 To varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count - 1
                    Total = varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(cnt)("TOTAL")

                    ' Payment rows use a 24-character name and a 16-character amount, still 40 in
                    ' total.
                    rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(cnt)("np_name")), v_NR_HALF_LENGTH + 4)
                    rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(Total.ToString("####,##0.00"), v_NR_HALF_LENGTH - 4)
                    rtxt_osnovno.Text += vbCrLf
                Next

                rtxt_osnovno.Text += vbCrLf
            End If

            rtxt_osnovno.Text += vbCrLf

            rtxt_osnovno.Text += str_frmReportFin_Caption_PROMET_PO_VRSTAMA_PLACANJA_ZBIRNO
            rtxt_osnovno.Text += vbCrLf

            ' Same layout as the section above, listing the system payment types by their long
            ' name.
            If varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count <> 0 Then
                rtxt_osnovno.Text += vbCrLf

                Dim cnt As Integer
                Dim Total As Double
                For cnt = 0 To varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count - 1
                    Total = varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(cnt)("TOTAL")

                    rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Djelatnicima_Placanja.PoVrstamaPlacanjaObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(cnt)("sypl_name_long")), v_NR_HALF_LENGTH + 4)
                    rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(Total.ToString("####,##0.00"), v_NR_HALF_LENGTH - 4)
                    rtxt_osnovno.Text += vbCrLf
                Next

                rtxt_osnovno.Text += vbCrLf
            End If

            If varCurrentObj_Fin_Po_Djelatnicima_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows.Count <> 0 Then
                rtxt_osnovno.Text += vbCrLf

                rtxt_osnovno.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_1
                rtxt_osnovno.Text += vbCrLf

                rtxt_osnovno.Text += str_frmReportFin_Caption_REKAPITULACIJA_POREZA_2
                rtxt_osnovno.Text += vbCrLf

                ' The tax header spans two text lines to stay within 40 characters: name and base
                ' on the first, VAT and total on the second, with a rule above and below.
                rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt_osnovno.Text += vbCrLf

                rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(str_frmReportFin_NAZIV_POREZA, v_NR_HALF_LENGTH)
                rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_OSNOVICA, v_NR_HALF_LENGTH)
                rtxt_osnovno.Text += vbCrLf

                ' The second line uses widths 14 and 13, so the VAT column ends at character 14
                ' and the total at character 27.
                rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_PDV, v_NR_COL3_1_LENGTH)
                rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(str_frmReportFin_Stat_UKUPNO, v_NR_COL3_3_LENGTH)
                rtxt_osnovno.Text += vbCrLf

                rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Get_FULL_LINE(v_NR_TOTAL_LENGTH)
                rtxt_osnovno.Text += vbCrLf

                Dim Pdv, Osnovica, Ukupno As Double
                Dim pdvName As String
                Dim cnt As Integer

                For cnt = 0 To varCurrentObj_Fin_Po_Djelatnicima_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows.Count - 1
                    ' Each tax value goes through the conversion helper rather than a direct cast.
                    Pdv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Djelatnicima_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows(cnt)("PDV"))
                    Osnovica = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Djelatnicima_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows(cnt)("OSNOVICA"))
                    Ukupno = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(varCurrentObj_Fin_Po_Djelatnicima_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows(cnt)("TOTAL"))
                    pdvName = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(varCurrentObj_Fin_Po_Djelatnicima_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows(cnt)("gpdv_name"))

                    rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(pdvName, v_NR_HALF_LENGTH)
                    rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(Osnovica.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt_osnovno.Text += vbCrLf

                    rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(Pdv.ToString("####,##0.00"), v_NR_COL3_1_LENGTH)
                    rtxt_osnovno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(Ukupno.ToString("####,##0.00"), v_NR_COL3_3_LENGTH)

                    ' A blank line separates rate entries, and the last entry ends without any
                    ' line break.
                    If (cnt <> varCurrentObj_Fin_Po_Djelatnicima_Placanja.RekapitulacijaPoreza_RAW_DTable.Rows.Count - 1) Then
                        rtxt_osnovno.Text += vbCrLf
                        rtxt_osnovno.Text += vbCrLf
                    End If
                Next

            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281013" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the detailed text as one block per table of the chosen data set. Each block has a
    ''' coloured header line with the table name and its total, followed by one line per payment
    ''' method. The colours are applied at the end.
    ''' </summary>
    Public Sub DisplayResult_DETALJNO()
        Try
            Dim cnt, cnt2 As Integer
            Dim Temp_Str As String
            Dim Temp_Total As Double

            rtxt_detaljno.Text += str_frmReportFin_Caption_PROMET_PO_DJELATNICIMA_PLACANJA
            rtxt_detaljno.Text += vbCrLf

            ' Offsets are recorded while the text grows, so colouring must wait until all text is
            ' written. That is why DisplayResult_SET_SELECTION_COLOR runs last.
            curColorPos = 0

            If varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_RAW_DTable.Rows.Count <> 0 Then
                rtxt_detaljno.Text += vbCrLf

                Dim Temp_DTable As System.Data.DataTable
                Dim v_TABELA As System.Data.DataTable
                Dim v_Profit_Total As Double

                Dim Dset_MAIN As System.Data.DataSet

                ' The print-options setting chooses the source: index 0 lists payments by detailed
                ' method, and any other value lists them by system payment type.
                If varConfig_PRINT_OPTIONS.Config_FIN_DJELATNICI_PLACANJA_INDEX = 0 Then
                    Dset_MAIN = varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_PLACANJIMA_DETAILS_DSet
                Else
                    Dset_MAIN = varCurrentObj_Fin_Po_Djelatnicima_Placanja.Promet_PO_DJELATNICIMA_PLACANJIMA_SYSTEM_DSet
                End If

                For cnt = 0 To Dset_MAIN.Tables.Count - 1
                    Temp_DTable = Dset_MAIN.Tables(cnt)
                    v_TABELA = Dset_MAIN.Tables(cnt)
                    ' The block total is read from the table's Namespace property and converted
                    ' implicitly from text to Double; the rows below are not summed here.
                    v_Profit_Total = Dset_MAIN.Tables(cnt).Namespace

                    'Total Value
                    pos_StartColor_Position(curColorPos) = rtxt_detaljno.Text.Length
                    pos_StartColor_Length(curColorPos) = v_NR_TOTAL_LENGTH
                    curColorPos += 1

                    rtxt_detaljno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(v_TABELA.TableName, v_NR_HALF_LENGTH + 4)
                    rtxt_detaljno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(v_Profit_Total.ToString("####,##0.00"), v_NR_HALF_LENGTH - 4)
                    rtxt_detaljno.Text += vbCrLf

                    Dim br_slogova As Integer
                    ' Each row supplies np_name and TOTAL, read through the conversion helpers.
                    br_slogova = Temp_DTable.Rows.Count
                    For cnt2 = 0 To br_slogova - 1
                        Temp_Str = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Temp_DTable.Rows(cnt2)("np_name"))
                        Temp_Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Temp_DTable.Rows(cnt2)("TOTAL"))

                        rtxt_detaljno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(Temp_Str, v_NR_HALF_LENGTH + 4)
                        rtxt_detaljno.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(Temp_Total.ToString("####,##0.00"), v_NR_HALF_LENGTH - 4)
                        rtxt_detaljno.Text += vbCrLf
                    Next

                    rtxt_detaljno.Text += vbCrLf
                Next
            End If

            ' Runs even when no table was written; the arrays then hold only zero slots, which
            ' colour nothing.
            Call DisplayResult_SET_SELECTION_COLOR()

        Catch ex As Exception
            ' Unlike the other handlers, a failure here is also shown to the user with the full
            ' exception text before it is logged.
            Dim FrmMsg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            FrmMsg.ShowDialog()
            FrmMsg.Dispose()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281014" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click
        Try
            ' The up and down buttons pass an arrow-key name to the keyboard helper from
            ' mod_WIN_API.
            mod_WIN_API.Keyboard_SimulateClick("Arrow_up")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281015" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click
        Try
            mod_WIN_API.Keyboard_SimulateClick("Arrow_down")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281016" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            Call StartOption_PRINT()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281017" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Setting DialogResult closes a form shown with ShowDialog and reports Cancel to the
            ' caller.
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281018" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub btn_graf_type_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_graf_type.Click
        Try
            ' Toggles between pie and bar; any value other than PIE becomes PIE.
            If enum_ChartTypeDisplay = Enum_ChartType.PIE Then
                enum_ChartTypeDisplay = Enum_ChartType.BARCHART
            Else
                enum_ChartTypeDisplay = Enum_ChartType.PIE
            End If

            Cur_LabelSize = 10

            ' Both charts are rebuilt from the report tables on each toggle.
            Call SetChartType_AccordingToIndex()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("86281019" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT()
        Try
            ' The chart style on screen is stored on the report object, which each print path
            ' below receives.
            varCurrentObj_Fin_Po_Djelatnicima_Placanja.enumGraftype = enum_ChartTypeDisplay

            'PRINT SELECT
            Dim FrmPrintSelect As New frm_Pub_PRINT_SELECT
            ' Excel output is not offered for this report.
            FrmPrintSelect.btn_print_excel.Enabled = False
            FrmPrintSelect.ShowDialog()

            ' Repaints the form and handles pending window messages after the menu closes, before
            ' output starts.
            Me.Refresh()
            Application.DoEvents()

            ' Only indexes 1, 2, 3 and 5 start an action; any other value does nothing. The menu
            ' is disposed in either case.
            Select Case FrmPrintSelect.v_Selected_Index
                Case 1
                    StartOption_PRINT_POS()

                Case 2
                    StartOption_PRINT_A4()

                Case 3
                    StartOption_CREATE_PDF()

                Case 5
                    StartOption_EMAIL_SEND()
            End Select
            FrmPrintSelect.Dispose()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3400670000" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS print form receives the POS printer settings and the report total in its
            ' constructor, then the report object with this report's print index.
            Dim FRM As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, varCurrentObj_Fin_Po_Djelatnicima_Placanja.tot_TOTAL)
            FRM.SetPrintObjectAndIndex(varCurrentObj_Fin_Po_Djelatnicima_Placanja, mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA_PLACANJA)
            FRM.ShowDialog()
            FRM.Dispose()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3400670001" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_PRINT_A4()
        Try
            Dim FRM As New frm_Pub_PRINT_A4
            ' The A4 form receives the report object and print index before it is shown.
            FRM.StartPrint(varCurrentObj_Fin_Po_Djelatnicima_Placanja, mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA_PLACANJA)
            FRM.ShowDialog()
            FRM.Dispose()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3400670002" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_CREATE_PDF()
        Try
            Dim FILE_NAME As String
            ' The name joins v_PoslProstor and v_NapUredaj, both trimmed, with an underscore, then
            ' adds a space, the report title and the date in dd.MM.yyyy. A period report gets its
            ' start and end dates joined by a hyphen instead. For any other period type, the name
            ' stops at the trailing space.
            FILE_NAME = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            If varCurrentObj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                FILE_NAME += str_Report_Title_FIN_DJELATNICI_PLACANJA & " " & varCurrentObj_Fin_Po_Djelatnicima_Placanja.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                FILE_NAME += str_Report_Title_FIN_DJELATNICI_PLACANJA & " " & varCurrentObj_Fin_Po_Djelatnicima_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Djelatnicima_Placanja.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            mod_PRINT_PDF.mod_print_pdf_CREATE_PDF(mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA_PLACANJA, FILE_NAME, varCurrentObj_Fin_Po_Djelatnicima_Placanja)
        Catch ex As Exception
            ' The user sees only the exception message, while the log receives the full exception
            ' text.
            Dim FRMMSG As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            FRMMSG.ShowDialog()
            FRMMSG.Dispose()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3400670003" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_EMAIL_SEND()
        Try
            Dim FILE_NAME As String
            ' Builds the same name as StartOption_CREATE_PDF and passes it to the e-mail helper
            ' together with the report object.
            FILE_NAME = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            If varCurrentObj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                FILE_NAME += str_Report_Title_FIN_DJELATNICI_PLACANJA & " " & varCurrentObj_Fin_Po_Djelatnicima_Placanja.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Djelatnicima_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                FILE_NAME += str_Report_Title_FIN_DJELATNICI_PLACANJA & " " & varCurrentObj_Fin_Po_Djelatnicima_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Djelatnicima_Placanja.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            mod_PRINT_EMAIL.mod_print_email_EMAIL_SEND(mod_CONSTANTS.Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA_PLACANJA, FILE_NAME, varCurrentObj_Fin_Po_Djelatnicima_Placanja)
        Catch ex As Exception
            ' The user sees only the exception message, while the log receives the full exception
            ' text.
            Dim FRMMSG As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            FRMMSG.ShowDialog()
            FRMMSG.Dispose()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3400670004" & vbCrLf & ex.ToString)
        End Try
    End Sub
End Class
