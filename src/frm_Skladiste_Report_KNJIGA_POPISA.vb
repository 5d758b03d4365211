' Displays a stock ledger report object passed in through SetData. SetData binds the object's row
' view to the grid, writes the period and the total amounts into labels, and plots the Saldo
' column against Dokument_Datum as a line chart. The constructor styles the controls, sets their
' texts and applies the first split between list and chart. Function keys and on-screen buttons
' call the same StartOption_ procedures, which cycle the layout or chart view, zoom and scroll the
' chart's X axis, or open print, PDF, Excel and e-mail output. Those output procedures read
' var_CurrentObj, so SetData must run before them. Every procedure catches its own exceptions and
' writes them to the error log with a distinct code.
Imports Infragistics.Win.UltraWinChart
Public Class frm_Skladiste_Report_KNJIGA_POPISA

    ''' <summary>
    ''' Report object shown by the form, assigned only in SetData. Until then it is Nothing, and the
    ''' print and export procedures that dereference it end up in their Catch blocks.
    ''' </summary>
    Public var_CurrentObj As cls_sklad_REPORT_Knjiga_Popisa
    ''' <summary>
    ''' Current layout of the list and chart split. It has no explicit initializer, so it starts at
    ''' the enum's zero value, and the constructor's call to DisplayGraphAndList applies whatever
    ''' layout that value selects.
    ''' </summary>
    Private enum_FrmListView As mod_CONSTANTS.Enum_FormListView
    ''' <summary>
    ''' Chart view index that StartOption_Graf_TEXT cycles through 1 to 4. Starting at 4 means the
    ''' first press selects view 1.
    ''' </summary>
    Private Cur_ChartView As Integer = 4

    ''' <summary>
    ''' Builds the form without report data. Display_GUI styles controls and sets their visibility
    ''' first, then captions are filled and the split layout is applied. The caller must still call
    ''' SetData to fill the grid, labels and chart.
    ''' </summary>
    Public Sub New()

        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            Call Display_GUI() 'NOVO

            Call SetAllStaticStrings()
            Call DisplayGraphAndList()

            ' The toolbar setting picks a fixed, non-resizable border. Otherwise the form is
            ' borderless and can be closed only through Escape or the Cancel button.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = FormBorderStyle.None
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328000" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts mirror the on-screen buttons, so keyboard users and touch users run the
    ''' same StartOption_ procedures.
    ''' </summary>
    Private Sub frm_Skladiste_Knjiga_popisa_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown 'NOVO


        Try
            Select Case e.KeyCode

                Case Keys.F1 'Graf
                    Call StartOption_Graf()

                Case Keys.F5 'Graf_TEXT
                    Call StartOption_Graf_TEXT()

                Case Keys.F6 'Graf_ALL
                    Call StartOption_Graf_ALL()

                Case Keys.Oemplus 'Plus
                    Call StartOption_Graf_PLUS()

                Case Keys.OemMinus 'Minus
                    Call StartOption_Graf_MINUS()

                ' Arrow keys are marked handled after they scroll the chart, so the same press is
                ' not also used as normal arrow navigation.
                Case Keys.Left 'LEFT
                    Call StartOption_Graf_LEFT()
                    e.Handled = True

                Case Keys.Right 'RIGHT
                    Call StartOption_Graf_RIGHT()
                    e.Handled = True

                Case Keys.F8 'LEFT_ALL
                    Call StartOption_Graf_LEFT_ALL()

                Case Keys.F9 'RIGHT_ALL
                    Call StartOption_Graf_RIGHT_ALL()

                Case Keys.F7 'Tisak
                    Call StartOption_PRINT()

                Case Keys.F10  'Kalkulator
                    memFrm_Calculator.ShowDialog()

                Case Keys.F11 'Kalendar
                    memFrm_Calendar.ShowDialog()

                ' Setting DialogResult on a form shown modally closes it and returns Cancel to the
                ' caller.
                Case Keys.Escape 'IZLAZ
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328001" & vbNewLine & ex.ToString)
        End Try

    End Sub

#Region "GENERAL"
    ''' <summary>
    ''' Copies shared string values into the form caption, headline, F-key hint labels, the captions
    ''' of the static total labels and the button texts. The Cancel and grid navigation buttons get
    ''' no text here, so they keep their designer text.
    ''' </summary>
    Public Sub SetAllStaticStrings()

        Try
            Me.Text = frm_KnjigaPopisa_MainString
            lbl_main.Text = frm_KnjigaPopisa_MainString
            Me.lab_F_options_1.Text = frm_KnjigaPopisa_Foption_1
            Me.lab_F_options_2.Text = frm_KnjigaPopisa_Foption_2

            lbl_stat_3.Text = str_PT_POCETNI_SALDO
            lbl_stat_4.Text = str_PT_UKUPNO_ZADUZENJE
            lbl_stat_5.Text = str_PT_UKUPNO_RAZDUZENJE
            lbl_stat_6.Text = str_PT_SALDO
            lbl_stat_7.Text = str_PT_ODOBRENI_POPUST
            lbl_stat_8.Text = str_PT_PDV_ZADUZENJE
            lbl_stat_9.Text = str_PT_PDV_RAZDUZENJE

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

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328002" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Loads a report into the form. The grid binds to ResultListDView, and the chart receives both
    ''' ResultListDTable and ResultListDView. Each amount label is formatted with group separators
    ''' and exactly two decimals, for example 1234.5 becomes 1,234.50, with separators taken from
    ''' the current culture.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_sklad_REPORT_Knjiga_Popisa)

        Try
            var_CurrentObj = InObj
            ' The grid must be bound before the caption below reads Rows.Count, so the count
            ' reflects this report's rows.
            UltraGrid_Main.DataSource = var_CurrentObj.ResultListDView

            lbl_period.Text = str_PERIOD & " " & var_CurrentObj.Date_START.ToString("dd.MM.yyyy") & " - " & var_CurrentObj.Date_END.ToString("dd.MM.yyyy")
            lbl_start_saldo.Text = var_CurrentObj.Start_SALDO.ToString("####,##0.00")
            lbl_pdv_zaduzenje.Text = var_CurrentObj.Ukupno_ZADUZENJE_PDV.ToString("####,##0.00")
            lbl_pdv_razduzenje.Text = var_CurrentObj.Ukupno_RAZDUZENJE_PDV.ToString("####,##0.00")
            lbl_total_zaduzenje.Text = var_CurrentObj.Ukupno_ZADUZENJE.ToString("####,##0.00")
            lbl_total_razduzenje.Text = var_CurrentObj.Ukupno_RAZDUZENJE.ToString("####,##0.00")
            lbl_total_odobreni_popust.Text = var_CurrentObj.Ukupno_ODOBREN_POPUST.ToString("####,##0.00")
            lbl_total_saldo.Text = var_CurrentObj.Ukupno_SALDO.ToString("####,##0.00")

            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & UltraGrid_Main.Rows.Count

            'Set Graphs
            Call SET_GUI_FORMS_ULTRACHART_LINE(UltraChart_Main, var_CurrentObj.ResultListDTable, var_CurrentObj.ResultListDView, "Dokument_Datum", "Saldo", "<ITEM_LABEL:dd.MM.yyyy>", "<DATA_VALUE:###,0.00>", "dd.MM.yyyy", "(<DATA_VALUE:#0.00>)")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328003" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Moves the splitter to match enum_FrmListView. Distance 0 gives all the height to the second
    ''' panel, and the full Height gives it to the first. LIST_AND_GRAPH gives the first panel a
    ''' third, for example a height of 600 gives 200. A value matching no Case leaves the splitter
    ''' where it is.
    ''' </summary>
    Public Sub DisplayGraphAndList()

        Try
            Select Case enum_FrmListView
                Case Enum_FormListView.LIST_FULL_SCREEN
                    SplitContainerMain.SplitterDistance = 0

                Case Enum_FormListView.LIST_AND_GRAPH
                    ' Height / 3 is floating division, so the result is rounded when stored as an
                    ' integer distance. For example, 601 / 3 = 200.33 becomes 200.
                    SplitContainerMain.SplitterDistance = SplitContainerMain.Height / 3

                Case Enum_FormListView.GRAPH_FULL_SCREEN
                    SplitContainerMain.SplitterDistance = SplitContainerMain.Height
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328004" & vbNewLine & ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Runs when the chart rejects its data, for example an empty report. Instead of the chart it
    ''' shows a centred message in the headline colour, starting at size 18 and fitted to the
    ''' available space.
    ''' </summary>
    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived

        Try
            e.Text = frm_StanjeSklad_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New Font("Tahoma", 18)
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328029" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Applies skin colours and control styles, then chooses between two control sets by program
    ''' type. The PC type hides both button panels and shows the F-key hint labels. Any other type
    ''' shows the touch buttons and hides the hint labels.
    ''' </summary>
    Private Sub Display_GUI()

        Try
            'Nova skin
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            'LABELS
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_period)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_4)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_5)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_6)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_7)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_8)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_9)


            Call SET_GUI_FORMS_LABEL_MAIN(lbl_start_saldo)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_total_zaduzenje)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_total_razduzenje)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_total_odobreni_popust)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_total_saldo)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_pdv_zaduzenje)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_pdv_razduzenje)


            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            'GRID
            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            'BUTTONS
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Text)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_All)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Plus)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Minus)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Left)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_LeftAll)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Right)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_RightAll)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' With the button panels hidden on PC, the grid is docked to fill the space they would
            ' have taken.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                Me.UltraButton_Graf.Visible = False
                Me.UltraButton_Graf_Text.Visible = False
                Me.UltraButton_Graf_All.Visible = False
                Me.UltraButton_Graf_Plus.Visible = False
                Me.UltraButton_Graf_Minus.Visible = False
                Me.UltraButton_Graf_Left.Visible = False
                Me.UltraButton_Graf_LeftAll.Visible = False
                Me.UltraButton_Graf_Right.Visible = False
                Me.UltraButton_Graf_RightAll.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True


            Else
                Me.Panel_Buttons_UpDown.Visible = True
                Me.Panel_Bottom_Buttons.Visible = True

                Me.UltraButton_Graf.Visible = True
                Me.UltraButton_Graf_Text.Visible = True
                Me.UltraButton_Graf_All.Visible = True
                Me.UltraButton_Graf_Plus.Visible = True
                Me.UltraButton_Graf_Minus.Visible = True
                Me.UltraButton_Graf_Left.Visible = True
                Me.UltraButton_Graf_LeftAll.Visible = True
                Me.UltraButton_Graf_Right.Visible = True
                Me.UltraButton_Graf_RightAll.Visible = True
                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True

                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328005" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region

#Region "GUI DESIGN"

    ''' <summary>
    ''' Stacks the four grid navigation buttons with equal heights and a fixed gap of
    ''' var_RazmakIzmedjuBotuna between them. Each height is (panel height − 3 gaps) / 4. For
    ''' example, height 430 with gap 10 gives 100, so the buttons start at Y 0, 110, 220 and 330.
    ''' The division result is rounded to an integer, so the stack can end a pixel or two away from
    ''' the panel's bottom edge.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize

        Try

            Dim count_Button As Integer = 4
            Dim total_Heigth As Integer = Me.Panel_Buttons_UpDown.Height
            Dim Heigth_One_Button As Integer = (total_Heigth - (count_Button - 1) * var_RazmakIzmedjuBotuna) / count_Button

            Me.UltraButton_page_up.Height = Heigth_One_Button
            Me.UltraButton_up.Height = Heigth_One_Button
            Me.UltraButton_down.Height = Heigth_One_Button
            Me.UltraButton_page_down.Height = Heigth_One_Button
            'UP PAGE
            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            'UP ======================================
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, Heigth_One_Button + var_RazmakIzmedjuBotuna)
            'DOWN ======================================
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, (2) * Heigth_One_Button + 2 * var_RazmakIzmedjuBotuna)
            'DOWN PAGE ================================
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, (3) * Heigth_One_Button + 3 * var_RazmakIzmedjuBotuna)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328006" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Lays out the eleven bottom buttons in one row with equal widths and a gap between each pair.
    ''' The width is (panel width − 10 gaps) / 11, rounded, and button i starts at i × (width +
    ''' gap). The order is Graf, Text, All, Plus, Minus, LeftAll, Left, Right, RightAll, Tisak,
    ''' Cancel, so LeftAll comes before Left even though Left is listed first elsewhere.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize

        Try

            Dim count_Button As Integer = 11
            Dim total_Lenght_Width As Integer = Me.Panel_Bottom_Buttons.Width
            Dim total_Heigth_Width As Integer = Me.Panel_Bottom_Buttons.Height
            Dim Width_One_Button As Integer = (total_Lenght_Width - (count_Button - 1) * var_RazmakIzmedjuBotuna) / count_Button

            'Postavljanje sirine svih botuna - menja samo sirinu
            Me.UltraButton_Graf.Width = Width_One_Button
            Me.UltraButton_Graf_Text.Width = Width_One_Button
            Me.UltraButton_Graf_All.Width = Width_One_Button
            Me.UltraButton_Graf_Plus.Width = Width_One_Button
            Me.UltraButton_Graf_Minus.Width = Width_One_Button
            Me.UltraButton_Graf_LeftAll.Width = Width_One_Button
            Me.UltraButton_Graf_Left.Width = Width_One_Button
            Me.UltraButton_Graf_Right.Width = Width_One_Button
            Me.UltraButton_Graf_RightAll.Width = Width_One_Button

            Me.UltraButton_Tisak.Width = Width_One_Button
            Me.UltraButton_Cancel.Width = Width_One_Button


            'Postavljanje X pozicija za sve buttone
            'GRAF
            Me.UltraButton_Graf.Location = New Point(0, Me.UltraButton_Graf.Location.Y)
            Me.UltraButton_Graf_Text.Location = New Point(Width_One_Button + var_RazmakIzmedjuBotuna, Me.UltraButton_Graf_Text.Location.Y)
            Me.UltraButton_Graf_All.Location = New Point(2 * Width_One_Button + 2 * var_RazmakIzmedjuBotuna, Me.UltraButton_Graf_All.Location.Y)
            Me.UltraButton_Graf_Plus.Location = New Point(3 * Width_One_Button + 3 * var_RazmakIzmedjuBotuna, Me.UltraButton_Graf_Plus.Location.Y)
            Me.UltraButton_Graf_Minus.Location = New Point(4 * Width_One_Button + 4 * var_RazmakIzmedjuBotuna, Me.UltraButton_Graf_Minus.Location.Y)
            Me.UltraButton_Graf_LeftAll.Location = New Point(5 * Width_One_Button + 5 * var_RazmakIzmedjuBotuna, Me.UltraButton_Graf_LeftAll.Location.Y)
            Me.UltraButton_Graf_Left.Location = New Point(6 * Width_One_Button + 6 * var_RazmakIzmedjuBotuna, Me.UltraButton_Graf_Left.Location.Y)
            Me.UltraButton_Graf_Right.Location = New Point(7 * Width_One_Button + 7 * var_RazmakIzmedjuBotuna, Me.UltraButton_Graf_Right.Location.Y)
            Me.UltraButton_Graf_RightAll.Location = New Point(8 * Width_One_Button + 8 * var_RazmakIzmedjuBotuna, Me.UltraButton_Graf_RightAll.Location.Y)

            Me.UltraButton_Tisak.Location = New Point(9 * Width_One_Button + 9 * var_RazmakIzmedjuBotuna, Me.UltraButton_Tisak.Location.Y)
            Me.UltraButton_Cancel.Location = New Point(10 * Width_One_Button + 10 * var_RazmakIzmedjuBotuna, Me.UltraButton_Cancel.Location.Y)
            ' Cancel is stretched or shrunk to the panel's right edge so it absorbs the rounding.
            ' For example, width 1200 with gap 5 gives buttons 105 wide, Cancel starts at 1100 and
            ' ends up 100 wide.
            Me.UltraButton_Cancel.Width = total_Lenght_Width - Me.UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328007" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "ULTRA GRID"


    ''' <summary>
    ''' One handler serves all four navigation buttons. It passes the clicked button's Name to the
    ''' grid helper, so renaming these buttons in the designer changes what the helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_down.Click, UltraButton_up.Click

        Try
            Dim ClickedButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, ClickedButton.Name)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328008" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "OPTIONS"

    Private Sub UltraButton_Tisak_Click(sender As Object, e As EventArgs) Handles UltraButton_Tisak.Click

        Try
            Call StartOption_PRINT()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328009" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click

        Try
            Me.DialogResult = DialogResult.Cancel

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328010" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Dispatches on the clicked button's Name string. There is no Case Else, so a renamed button
    ''' that no longer matches its Case string does nothing when clicked.
    ''' </summary>
    Private Sub UltraButton_Graf_AllButtons_Click(sender As Object, e As EventArgs) Handles UltraButton_Graf.Click, UltraButton_Graf_All.Click, UltraButton_Graf_Plus.Click, UltraButton_Graf_Minus.Click, UltraButton_Graf_Left.Click, UltraButton_Graf_LeftAll.Click, UltraButton_Graf_Right.Click, UltraButton_Graf_RightAll.Click, UltraButton_Graf_Text.Click

        Try

            Dim ClickedButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Select Case ClickedButton.Name

                Case "UltraButton_Graf"
                    Call StartOption_Graf()

                Case "UltraButton_Graf_Text"
                    Call StartOption_Graf_TEXT()

                Case "UltraButton_Graf_All"
                    Call StartOption_Graf_ALL()

                Case "UltraButton_Graf_Plus"
                    Call StartOption_Graf_PLUS()

                Case "UltraButton_Graf_Minus"
                    Call StartOption_Graf_MINUS()

                Case "UltraButton_Graf_Left"
                    Call StartOption_Graf_LEFT()

                Case "UltraButton_Graf_LeftAll"
                    Call StartOption_Graf_LEFT_ALL()

                Case "UltraButton_Graf_Right"
                    Call StartOption_Graf_RIGHT()

                Case "UltraButton_Graf_RightAll"
                    Call StartOption_Graf_RIGHT_ALL()

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328011" & vbNewLine & ex.ToString)
        End Try

    End Sub

#Region "ULTRA GRID FORM OPTIONS"

    ''' <summary>
    ''' Selects the row as soon as it becomes active, so the highlight follows keyboard and
    ''' navigation-button movement.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate

        Try

            UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328012" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Runs when the grid builds its layout after being bound. The first helper hides and locks
    ''' every column. Each later call then sets one named column's header, display format, width,
    ''' header and cell alignment, and position index 0 to 9. Headers use two lines, so captions
    ''' joined with vbNewLine show on two rows.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout

        Try
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Redni_Broj", str_GridHeader_RB, "", 40, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Dokument_Datum", str_GridHeader_DATUM_DOKUMENTA_1 & vbNewLine & str_GridHeader_DATUM_DOKUMENTA_2, "dd.MM.yyyy", 80, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Opis_Knjizenja", str_GridHeader_OPIS_DOKUMENTA_1 & vbNewLine & str_GridHeader_OPIS_DOKUMENTA_2, "", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Dokument_Broj_Sys", str_GridHeader_BROJ_DOKUMENTA_1 & vbNewLine & str_GridHeader_BROJ_DOKUMENTA_2, "", 40, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Partner_Naziv", str_GridHeader_PARTNER, "", 130, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Zaduzenje_PDV", str_GridHeader_ZADUZENJE & vbNewLine & str_GridHeader_PDV, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Razduzenje_PDV", str_GridHeader_RAZDUZENJE & vbNewLine & str_GridHeader_PDV, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Zaduzenje", str_GridHeader_ZADUZENJE, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Razduzenje", str_GridHeader_RAZDUZENJE, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Saldo", str_GridHeader_SALDO, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)

            UltraGrid_Main.PerformAction(CType(32, Infragistics.Win.UltraWinGrid.UltraGridAction))

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328013" & vbNewLine & ex.ToString)
        End Try

    End Sub

#Region "GRAF OPTIONS"
    ''' <summary>
    ''' Cycles the layout in the order list only, list with chart, chart only, then back to list
    ''' only. Any other stored value also goes to list only, and the splitter is moved right away.
    ''' </summary>
    Public Sub StartOption_Graf()

        Try
            If enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN Then
                enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH
            ElseIf enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH Then
                enum_FrmListView = Enum_FormListView.GRAPH_FULL_SCREEN
            Else
                enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN
            End If
            Call DisplayGraphAndList()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328015" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Cycles the chart view 1 → 2 → 3 → 4 → 1, and any value outside 1 to 3 goes to 1. The helper
    ''' decides what each view index displays.
    ''' </summary>
    Public Sub StartOption_Graf_TEXT()

        Try
            If Cur_ChartView = 1 Then
                Cur_ChartView = 2
            ElseIf Cur_ChartView = 2 Then
                Cur_ChartView = 3
            ElseIf Cur_ChartView = 3 Then
                Cur_ChartView = 4
            Else
                Cur_ChartView = 1
            End If
            Call SET_GUI_FORMS_ULTRACHART_LINE_VIEW(UltraChart_Main, Cur_ChartView)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328016" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Resets zoom and scroll on both axes. Scale 1 is the same upper limit that
    ''' StartOption_Graf_MINUS enforces, and Scroll 0 is the position StartOption_Graf_LEFT_ALL
    ''' uses. Plus, Minus and the scroll procedures change only the X axis, so this is the only
    ''' place the Y axis is reset.
    ''' </summary>
    Public Sub StartOption_Graf_ALL()

        Try

            UltraChart_Main.Axis.X.ScrollScale.Scale = 1
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
            UltraChart_Main.Axis.Y.ScrollScale.Scale = 1
            UltraChart_Main.Axis.Y.ScrollScale.Scroll = 0
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328017" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Zooms in by cutting the X scale by a tenth of its current value, so repeated presses go 1 →
    ''' 0.9 → 0.81. Because each step shrinks geometrically, the scale would never reach zero on its
    ''' own. The 0.0001 floor still keeps it from getting too small.
    ''' </summary>
    Public Sub StartOption_Graf_PLUS()

        Try

            Dim MinusVal As Double = (UltraChart_Main.Axis.X.ScrollScale.Scale) / 10
            Dim NewScale As Double = UltraChart_Main.Axis.X.ScrollScale.Scale - MinusVal

            If NewScale < 0.0001 Then
                NewScale = 0.0001
            End If
            UltraChart_Main.Axis.X.ScrollScale.Scale = NewScale

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328018" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Zooms out by adding a tenth of the current scale, capped at 1. This is not the exact reverse
    ''' of Plus: 0.9 × 1.1 = 0.99, and from 0.9801 the next step would be 1.078, which becomes 1.
    ''' </summary>
    Public Sub StartOption_Graf_MINUS()

        Try

            Dim PlusVal As Double = (UltraChart_Main.Axis.X.ScrollScale.Scale) / 10
            Dim NewScale As Double = UltraChart_Main.Axis.X.ScrollScale.Scale + PlusVal

            If NewScale > 1 Then
                NewScale = 1
            End If
            UltraChart_Main.Axis.X.ScrollScale.Scale = NewScale

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328019" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Scrolls left by one third of the visible scale. For example, scale 0.3 at scroll 0.5 moves
    ''' to 0.4. The floor is 0.0001 rather than 0, so only LEFT_ALL reaches scroll 0 exactly.
    ''' </summary>
    Public Sub StartOption_Graf_LEFT()

        Try
            Dim CurTick_Delta As Double = UltraChart_Main.Axis.X.ScrollScale.Scale
            Dim CurTick_Pos As Double = UltraChart_Main.Axis.X.ScrollScale.Scroll

            Dim NewTick_Pos As Double = CurTick_Pos - CurTick_Delta / 3

            If NewTick_Pos < 0.0001 Then
                NewTick_Pos = 0.0001
            End If
            UltraChart_Main.Axis.X.ScrollScale.Scroll = NewTick_Pos

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328020" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_Graf_LEFT_ALL()

        Try
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328021" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Scrolls right by one third of the visible scale, capped at 1. At full scale 1, the step is
    ''' 1/3 and reaches the cap after three presses from 0.
    ''' </summary>
    Public Sub StartOption_Graf_RIGHT()

        Try
            Dim CurTick_Delta As Double = UltraChart_Main.Axis.X.ScrollScale.Scale
            Dim CurTick_Pos As Double = UltraChart_Main.Axis.X.ScrollScale.Scroll

            Dim NewTick_Pos As Double = CurTick_Pos + CurTick_Delta / 3
            If NewTick_Pos > 1 Then
                NewTick_Pos = 1
            End If
            UltraChart_Main.Axis.X.ScrollScale.Scroll = NewTick_Pos

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328022" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_Graf_RIGHT_ALL()

        Try
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 1

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("80328023" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region

#Region "PRINT OPTIONS"
    ''' <summary>
    ''' Shows the output choice dialog, then runs the chosen option: 1 POS print, 2 A4 print, 3 PDF,
    ''' 4 Excel, 5 e-mail. Any other index, such as closing the dialog without a choice, does
    ''' nothing. The index is read inside the Using block, before the dialog is disposed.
    ''' </summary>
    Public Sub StartOption_PRINT()

        Try

            Using frm_PrintOptions As New frm_Pub_PRINT_SELECT
            Call frm_PrintOptions.ShowDialog()
            ' Repaints this form and processes pending messages, so the closed dialog's area is
            ' redrawn before the slower print or export work starts.
            Me.Refresh()
            Application.DoEvents()


            If frm_PrintOptions.v_Selected_Index = 1 Then
                Call StartOption_PRINT_POS()
            ElseIf frm_PrintOptions.v_Selected_Index = 2 Then
                Call StartOption_PRINT_A4()
            ElseIf frm_PrintOptions.v_Selected_Index = 3 Then
                Call StartOption_CREATE_PDF()
            ElseIf frm_PrintOptions.v_Selected_Index = 4 Then
                Call StartOption_CREATE_EXCEL()
            ElseIf frm_PrintOptions.v_Selected_Index = 5 Then
                Call StartOption_EMAIL_SEND()
            End If
            End Using

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076700" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' The POS print form receives the configured POS printer and the report's total saldo in its
    ''' constructor. The report object and print index are set before the dialog is shown.
    ''' </summary>
    Public Sub StartOption_PRINT_POS()

        Try

            Using frm_Print As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, var_CurrentObj.Ukupno_SALDO)
            Call frm_Print.SetPrintObjectAndIndex(var_CurrentObj, Enum_PrintIndex.PRINT_SKLADISTE_KNJIGA_POPISA)
            Call frm_Print.ShowDialog()
            End Using

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076701" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_PRINT_A4()

        Try

            ' StartPrint receives the report and print index before ShowDialog, so the A4 form
            ' already has its content when it appears.
            Using frm_Print As New frm_Pub_PRINT_A4

            Call frm_Print.StartPrint(var_CurrentObj, Enum_PrintIndex.PRINT_SKLADISTE_KNJIGA_POPISA)
            Call frm_Print.ShowDialog()
            End Using

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076702" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_CREATE_PDF()

        Try

            ' The output file name joins the trimmed business-premises and device values from
            ' fiscalisation config, the report title, and the start and end dates as dd.MM.yyyy.
            ' The Excel and e-mail procedures build the same name, so a change to the format must
            ' be made in all three places.
            Dim FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KNJIGA_POPISA & "-" & var_CurrentObj.Date_START.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Date_END.ToString("dd.MM.yyyy")
            Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_KNJIGA_POPISA, FileName, var_CurrentObj)

        Catch ex As Exception
            ' Unlike the other procedures, export failures are also shown to the user in an error
            ' message box before being logged.
            Dim frm_Err As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Call frm_Err.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076703" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_CREATE_EXCEL()

        Try

            Dim FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KNJIGA_POPISA & "-" & var_CurrentObj.Date_START.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Date_END.ToString("dd.MM.yyyy")
            ' Unlike PDF and e-mail, Excel export also receives the grid, along with the report
            ' object.
            Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_KNJIGA_POPISA, FileName, var_CurrentObj, UltraGrid_Main)

        Catch ex As Exception
            Dim frm_Err As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Call frm_Err.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076704" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_EMAIL_SEND()

        Try

            Dim FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KNJIGA_POPISA & "-" & var_CurrentObj.Date_START.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Date_END.ToString("dd.MM.yyyy")
            ' E-mail sending gets the same print index, file name and report object as PDF
            ' creation.
            Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_KNJIGA_POPISA, FileName, var_CurrentObj)

        Catch ex As Exception
            Dim frm_Err As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Call frm_Err.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("44550076705" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region

#End Region

#End Region


End Class
