''' <summary>
''' Shows a report of articles sold within one article group, for one day or a date range, as a grid
''' next to a column chart, with totals underneath. It also offers sorting, chart zoom and
''' scrolling, and output to a POS printer, A4, PDF, Excel or e-mail. The constructor styles the
''' controls and sets their captions. The caller must then call SetData with the report object
''' before showing the form, because the sort, chart and output methods all read that object.
''' Function keys and on-screen buttons both route to the same StartOption methods. Each handler
''' catches its own exceptions and logs them under a numeric code.
''' </summary>
Public Class frm_Izvj_Mat_PRODANI_ARTIKLI_Po_Grupi

    ''' <summary>
    ''' Report object handed in by SetData. It carries the bound DataView, the underlying DataTable,
    ''' the totals, the period type, the dates and the group name. It stays Nothing until SetData
    ''' runs, so a sort or output call made earlier raises inside its Try and is only logged.
    ''' </summary>
    Public Var_CurObj_ProdaniArtikli As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi
 
    '####################################################################################################################
    Private enum_FrmListView As Enum_FormListView
    ''' <summary>
    ''' This field and enum_FrmListView above start at their enums' default values. enum_FrmListView
    ''' is advanced by StartOption_Graf. This one holds the chart label mode and is advanced by
    ''' StartOption_Graf_TEXT, which then hands it to the shared chart helper.
    ''' </summary>
    Private enum_ChartDisplay As Enum_ChartView
    '####################################################################################################################

    Public Sub New()
        ' Styling comes first, then captions, then splitter placement. DisplayGraphAndList reads
        ' the list/graph field while it still holds its default, so the form opens in that layout
        ' until F1 or the graph button cycles it.
        Try
            InitializeComponent()

            'postavljanje default objekata na display
            Call Display_GUI()
            ' Captions come from shared string globals and are applied only here, so they reflect
            ' the language loaded when the form is built.
            Call SetAllStaticStrings()
            Call DisplayGraphAndList()

            ' With the toolbar option on, the form gets a fixed single border. Otherwise it is
            ' borderless and closes only through Escape or the cancel button, both of which set
            ' DialogResult.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            ' A failure here is logged and the constructor still returns, so the form may be only
            ' partly styled.
            Call mod_log_ErrorFileWrite("307600800" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '###################################################################################
    Private Sub frm_adminReport_ResultList_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The function keys duplicate the bottom buttons. This matters in the PC edition, where
        ' Display_GUI hides those buttons and shows the F-key hint labels instead.
        Try
            'provjeravamo koja je tipka kliknuta
            Select Case e.KeyCode

                Case Keys.F1
                    Call StartOption_Graf()
                Case Keys.F2
                    Call StartOption_REDOSLIJED()
                Case Keys.F5
                    Call StartOption_Graf_TEXT()
                Case Keys.F6
                    Call StartOption_Graf_ALL()
                ' Plus and minus zoom the chart's X axis in and out by a tenth of the current
                ' scale (see StartOption_Graf_PLUS and StartOption_Graf_MINUS).
                Case Keys.Oemplus
                    Call StartOption_Graf_PLUS()
                Case Keys.OemMinus
                    Call StartOption_Graf_MINUS()
                ' Left and Right scroll the chart. Marking them handled stops the same arrow
                ' keystroke from being processed further once the chart has moved.
                Case Keys.Left
                    Call StartOption_Graf_LEFT()
                    e.Handled = True
                Case Keys.Right
                    Call StartOption_Graf_RIGHT()
                    e.Handled = True
                Case Keys.F8
                    Call StartOption_Graf_LEFT_ALL()
                Case Keys.F9
                    Call StartOption_Graf_RIGHT_ALL()
                Case Keys.F7
                    Call StartOption_TISAK()
                Case Keys.F10
                    ' The calculator and calendar are shared form instances, shown modally over
                    ' this report.
                    Call memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    Call memFrm_Calendar.ShowDialog()
                ' Setting DialogResult on a modally shown form closes it and returns Cancel to the
                ' caller, the same as the cancel button.
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600801" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived
        ' Raised when the chart gets data it cannot draw. The chart area is replaced with a
        ' centred empty-chart message in the skin's headline colour, using Tahoma 18 that best-fit
        ' may resize to fit.
        Try
            With e
                .Text = frmReport_ProdArtikli_Chart_Empty

                .LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
                .LabelStyle.Font = New System.Drawing.Font("Tahoma", 18)

                .LabelStyle.FontSizeBestFit = True
                .LabelStyle.HorizontalAlign = StringAlignment.Center
                .LabelStyle.VerticalAlign = StringAlignment.Center
            End With
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600834" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '###################################################################################
    Public Function GetOrderDatatable() As DataTable
        ' Builds the choices for the sort picker. SortIndex holds the keys that
        ' Apply_SortByCurrentIndex switches on, and SortByName holds the text shown. The string
        ' literals "1" to "6" are converted to Int32 by the typed column. Index 3 appears neither
        ' here nor in the Select Case there, so the two lists stay aligned. A new sort needs both
        ' a row here and a matching Case.
        Dim DT As New DataTable
        Try

            DT.Columns.Add("SortIndex", Type.GetType("System.Int32"))
            DT.Columns.Add("SortByName", Type.GetType("System.String"))
            DT.Rows.Add(New Object() {"1", str_SortBy_SIFRA_ARTIKLA})
            DT.Rows.Add(New Object() {"2", str_SortBy_NAZIV_ARTIKLA})
            ' The indexes skip from 2 to 4. The picker only offers what is listed, so an unlisted
            ' index cannot be chosen.
            DT.Rows.Add(New Object() {"4", str_SortBy_KOLICINA})
            DT.Rows.Add(New Object() {"5", str_SortBy_CIJENA})
            DT.Rows.Add(New Object() {"6", str_SortBy_IZNOS})

            Return DT
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600802" & vbNewLine & ex.ToString)
            ' On failure the caller gets Nothing, and StartOption_REDOSLIJED passes that straight
            ' to the picker's SetData.
            Return Nothing
        End Try
    End Function

    '###################################################################################
    Public Sub Apply_SortByCurrentIndex()
        ' Sets the DataView's Sort column for the current index, stores the matching caption on
        ' the report object, and shows the caption in lbl_SortBy. The grid is bound to this same
        ' view, so its rows reorder immediately. An index that matches no Case leaves the previous
        ' sort and caption in place.
        Try
            Select Case Var_CurObj_ProdaniArtikli.SortBy_Index
                ' Each Case names a column of the bound view. A renamed column in the report data
                ' would make the Sort assignment raise, and the error would be logged here.
                Case 1
                    Var_CurObj_ProdaniArtikli.ArticlesDView_FULL.Sort = "ar_sifra"
                    Var_CurObj_ProdaniArtikli.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA

                Case 2
                    Var_CurObj_ProdaniArtikli.ArticlesDView_FULL.Sort = "ar_naziv"
                    Var_CurObj_ProdaniArtikli.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA

                Case 4
                    Var_CurObj_ProdaniArtikli.ArticlesDView_FULL.Sort = "Kolicina"
                    Var_CurObj_ProdaniArtikli.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_KOLICINA
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_KOLICINA

                Case 5
                    Var_CurObj_ProdaniArtikli.ArticlesDView_FULL.Sort = "rs_cijena"
                    Var_CurObj_ProdaniArtikli.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_CIJENA
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_CIJENA

                Case 6
                    Var_CurObj_ProdaniArtikli.ArticlesDView_FULL.Sort = "Total"
                    Var_CurObj_ProdaniArtikli.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_IZNOS
            End Select

            ' The chart is refilled from the same view with ar_naziv as bar labels, so bar order
            ' always follows the grid order after each sort change.
            Call SET_GUI_FORMS_ULTRACHART_COLUMN_REFILL_CHART_TEXT(UltraChart_Main, _
                                                                   Var_CurObj_ProdaniArtikli.ArticlesDView_FULL, _
                                                                   "ar_naziv", _
                                                                   "<DATA_VALUE:###,0.00>")

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600803" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '###################################################################################
    Public Sub SetData(ByVal inObj As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi)
        ' Must run before the form is shown; it binds everything and sets the titles. After the
        ' totals it also puts the full table's row count into the grid caption. It then builds the
        ' chart from the table and view, plotting Kolicina per ar_naziv with a ###,0.00 label
        ' format. A period type other than DNEVNO or PERIOD leaves the title and period label
        ' unchanged.
        Try
            Var_CurObj_ProdaniArtikli = inObj

            '#########################################################################################################################
            Select Case Var_CurObj_ProdaniArtikli.enum_PeriodType
                Case Enum_Period_Type.DNEVNO
                    ' A daily report shows its single SelDate as dd.MM.yyyy, so day and month are
                    ' always two digits.
                    Me.Text = frmReport_ProdArtikli_PoGrupi_DAY_PRODANI_ARTIKLI
                    lbl_main.Text = frmReport_ProdArtikli_PoGrupi_DAY_PRODANI_ARTIKLI
                    lbl_period.Text = str_ZA_DAN & " " & inObj.SelDate.ToString("dd.MM.yyyy")

                ' A period report shows "start - end", both dates in dd.MM.yyyy.
                Case Enum_Period_Type.PERIOD
                    Me.Text = frmReport_ProdArtikli_PoGrupi_PERIOD_PRODANI_ARTIKLI
                    lbl_main.Text = frmReport_ProdArtikli_PoGrupi_PERIOD_PRODANI_ARTIKLI
                    lbl_period.Text = str_ZA_PERIOD & " " & inObj.SelDate_Start.ToString("dd.MM.yyyy") & " - " & inObj.SelDate_End.ToString("dd.MM.yyyy")
            End Select

            lbl_grupa_artikala.Text = str_PT_GRUPA_ARTIKALA & " " & Var_CurObj_ProdaniArtikli.GrupaArtikala_Naziv

            'treba popuniti grid s podacima
            UltraGrid_Main.DataSource = Var_CurObj_ProdaniArtikli.ArticlesDView_FULL

            '#########################################################################################################################
            Var_CurObj_ProdaniArtikli.SortBy_Index = 1
            ' The sort is reset to article code (index 1) every time data is set. This happens
            ' after the grid is bound, so the grid opens in that order.
            Call Apply_SortByCurrentIndex()

            ' The totals come precomputed on the report object. "####,##0.00" groups thousands and
            ' always shows two decimals, using the current culture's separators; for example,
            ' 1234.5 shows as 1,234.50 or 1.234,50.
            lbl_TOTAL_KOLICINA.Text = inObj.v__T_O_T_A_L__KOLICINA.ToString("####,##0.00")
            lbl_POVRATNA_NAKNADA.Text = inObj.v__T_O_T_A_L__POV_NAK.ToString("####,##0.00")
            lbl_osnovica.Text = inObj.v__T_O_T_A_L__OSNOVICA.ToString("####,##0.00")
            lbl_PDV.Text = inObj.v__T_O_T_A_L__PDV.ToString("####,##0.00")
            lbl_TOTAL.Text = inObj.v__T_O_T_A_L.ToString("####,##0.00")

            'labelu pored grida stavimo broj artikala na prikazu
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & Var_CurObj_ProdaniArtikli.ArticlesDataTable_FULL.Rows.Count

            'postavljamo iznose
            Call SET_GUI_FORMS_ULTRACHART_COLUMN(UltraChart_Main, _
                                                 Var_CurObj_ProdaniArtikli.ArticlesDataTable_FULL, _
                                                 Var_CurObj_ProdaniArtikli.ArticlesDView_FULL, _
                                                 "ar_naziv", _
                                                 "Kolicina", "<DATA_VALUE:###,0.00>")

        Catch ex As Exception
            ' Anything failing midway, such as a missing column, leaves the labels set so far and
            ' skips the rest.
            Call mod_log_ErrorFileWrite("307600807" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub SetAllStaticStrings()
        ' Captions for the F-key hint labels and the bottom buttons. Positions are set elsewhere,
        ' by Panel_Bottom_Buttons_Resize.
        Try
            lab_F_options_1.Text = frmReport_ProdArtikli_F_option_1
            lab_F_options_2.Text = frmReport_ProdArtikli_F_option_2

            'SUBTOTALI
            lbl_Stat2.Text = str_PT_PDV
            ' Going by the strings they get, the static labels lbl_Stat2 to lbl_Stat6 caption the
            ' value labels lbl_PDV, lbl_TOTAL, lbl_osnovica, lbl_POVRATNA_NAKNADA and
            ' lbl_TOTAL_KOLICINA that SetData fills.
            lbl_Stat3.Text = str_PT_UKUPNO
            lbl_Stat4.Text = str_PT_OSNOVICA
            lbl_Stat5.Text = str_PT_POV_NAK
            lbl_Stat6.Text = str_PT_UKUPNA_KOLICINA

            ' Buttoni s donje trake
            UltraButton_Graf.Text = str_Btn_Graf
            ' Each button's caption matches the action chosen for it by name in
            ' UltraButton_Graf_AllButtons_Click.
            UltraButton_Graf_Text.Text = str_Btn_Graf_Text
            UltraButton_Graf_All.Text = str_Btn_Graf_All
            UltraButton_Graf_Plus.Text = str_Btn_Graf_Plus
            UltraButton_Graf_Minus.Text = str_Btn_Graf_Minus
            UltraButton_Graf_Left.Text = str_Btn_Graf_Left
            UltraButton_Graf_LeftAll.Text = str_Btn_Graf_LeftAll
            UltraButton_Graf_Right.Text = str_Btn_Graf_Right
            UltraButton_Graf_RightAll.Text = str_Btn_Graf_RightAll
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Tisak.Text = str_Btn_ISPIS

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600804" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub DisplayGraphAndList()
        ' Places the splitter according to the current mode: 0, a third of the height, or the full
        ' height. Height / 3 is a floating division rounded on assignment to the Integer property;
        ' for example, 601 / 3 = 200.33 becomes 200. Which pane then shows the list or the graph
        ' depends on how the designer filled the two panels.
        Try
            'tu znamo odgovor koji zelimo napraviti i ovisno o odgovoru prikazujemo formu i obavljamo akciju
            Select Case enum_FrmListView
                Case Enum_FormListView.LIST_FULL_SCREEN
                    Me.SplitContainerMain.SplitterDistance = 0
                Case Enum_FormListView.LIST_AND_GRAPH
                    ' The middle mode gives the first panel a third of the height and the second
                    ' panel the rest.
                    Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height / 3
                Case Enum_FormListView.GRAPH_FULL_SCREEN
                    Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height
            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600805" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '#########################################################################################################################################
    Private Sub Display_GUI()
        ' Applies the skin helpers to every control, then picks one of two mirrored layouts by
        ' program type.
        Try
            'FORM
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'LABELS
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            ' Both the title and the group name use headline styling, so they read as one heading.
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_grupa_artikala)
            Call SET_GUI_FORMS_LABEL_COUNT(lbl_period)
            Call SET_GUI_FORMS_LABEL_COUNT(lbl_SortBy)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat2)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat3)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat4)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat5)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat6)

            ' Value labels get main styling, which sets them apart from the static captions styled
            ' above.
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_KOLICINA)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_POVRATNA_NAKNADA)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_osnovica)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_PDV)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL)

            'ovo su labele na dnu forme
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            'ULTRA GRID
            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            'DUGMICI
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Text)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_All)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Plus)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Minus)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Left)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_LeftAll)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Right)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_RightAll)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ako je PC izdanje
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'GRID povecamo na max
                UltraGrid_Main.Dock = DockStyle.Fill

                'dio grafa maknemo
                UltraButton_Graf.Visible = False
                ' In the PC edition the grid fills the form, and every chart, sort, print, cancel
                ' and arrow button is hidden along with its panel. Those features are then reached
                ' only through the function keys listed in the F-option labels shown below.
                UltraButton_Graf_Text.Visible = False
                UltraButton_Graf_All.Visible = False
                UltraButton_Graf_Plus.Visible = False
                UltraButton_Graf_Minus.Visible = False
                UltraButton_Graf_Left.Visible = False
                UltraButton_Graf_LeftAll.Visible = False
                UltraButton_Graf_Right.Visible = False
                UltraButton_Graf_RightAll.Visible = False

                'ispis makemo
                UltraButton_Redoslijed.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_Cancel.Visible = False

                'ovo je za strelice gore dolje
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                'ova dva panela se ne vide na PC verziji
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False

                ' The F-key hint labels are visible only in this branch, replacing the hidden
                ' buttons.
                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True
            Else
                'ako je NORMALNO izdanje

                'dio grafa prikazemo
                UltraButton_Graf.Visible = True
                ' The other editions show the full button set and both panels and hide the F-key
                ' labels, exactly mirroring the PC branch. A new button has to be handled in both
                ' branches.
                UltraButton_Graf_Text.Visible = True
                UltraButton_Graf_All.Visible = True
                UltraButton_Graf_Plus.Visible = True
                UltraButton_Graf_Minus.Visible = True
                UltraButton_Graf_Left.Visible = True
                UltraButton_Graf_LeftAll.Visible = True
                UltraButton_Graf_Right.Visible = True
                UltraButton_Graf_RightAll.Visible = True

                'ispis dodamo
                UltraButton_Redoslijed.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_Cancel.Visible = True

                'ovo je za strelice gore dolje
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                'ova dva panela se ne vide na PC verziji
                Panel_Buttons_UpDown.Visible = True
                Panel_Bottom_Buttons.Visible = True

                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600806" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '#########################################################################################################################################
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        ' Shared by the four arrow buttons. The pressed button's Name is passed to the grid
        ' helper, which chooses the movement from it, so renaming these buttons in the designer
        ' changes their behaviour.
        Try
            'uzmemo koji button je pritisnut
            Dim CurUltraButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            'posaljemo proceduri da napravi pageDown na gridu
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CurUltraButton.Name)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600808" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '#########################################################################################################################################
    Private Sub UltraButton_Redoslijed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            ' Same path as F2, so the mouse and the keyboard sort identically.
            Call StartOption_REDOSLIJED()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600809" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '#########################################################################################################################################
    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            ' Same path as F7, including the empty-data check inside StartOption_TISAK.
            Call StartOption_TISAK()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600810" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '#########################################################################################################################################
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Same effect as Escape: the modal form closes with Cancel.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600811" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '#########################################################################################################################################
    Private Sub UltraButton_Graf_AllButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Graf.Click, _
                                                                                                                     UltraButton_Graf_Text.Click, _
                                                                                                                     UltraButton_Graf_All.Click, _
                                                                                                                     UltraButton_Graf_Plus.Click, _
                                                                                                                     UltraButton_Graf_Minus.Click, _
                                                                                                                     UltraButton_Graf_Left.Click, _
                                                                                                                     UltraButton_Graf_LeftAll.Click, _
                                                                                                                     UltraButton_Graf_Right.Click, _
                                                                                                                     UltraButton_Graf_RightAll.Click
        ' The button's Name selects the action, mirroring the key map in the KeyDown handler. A
        ' renamed button matches no Case and does nothing.
        Try

            'uzmemo koji button je pritisnut
            Dim CurUltraButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            'ovisno o buttonu pokrecemo opciju grafa
            Select Case CurUltraButton.Name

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
            Call mod_log_ErrorFileWrite("307600812" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '###################################################################################################################################
    '###################################################################################################################################
    '###################################################################################################################################
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the activated row keeps the highlight on whichever row keyboard, arrow
            ' buttons or click moved to. If no row is active, the property access raises and is
            ' logged.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600813" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        ' First hides every column and makes it read-only. Then exactly six columns are shown,
        ' each with header text, number format, width, alignment and position 0 to 5. Any other
        ' column of the bound view stays hidden.
        Try
            'sve sakrijemo
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            ' The band caption is hidden and only the column headers show, so the grid's own Text,
            ' set in SetData, serves as the caption.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)

            ' "N2" shows two decimals. Omitted alignment arguments take the helper's defaults.
            ' PovNaknada is shown but has no sort option.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rs_cijena", str_GridHeader_CIJENA, "N2", 110, , , 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Kolicina", str_GridHeader_KOLICINA, "N2", 80, , , 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "PovNaknada", str_GridHeader_POV_NAK, "N2", 70, , , 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Total", str_GridHeader_IZNOS, "N2", 130, , , 5)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600814" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '###################################################################################
    Public Sub StartOption_REDOSLIJED()
        ' Opens the sort picker filled from GetOrderDatatable. On OK it reads SortIndex from the
        ' chosen row, stores it on the report object and reapplies the sort. Any other result
        ' keeps the current order.
        Try
            'nakon pristiska napravi
            Dim frm_ListSelect As New frm_Pub_LIST_SELECT_SORTBY
            Call frm_ListSelect.SetData(GetOrderDatatable)
            frm_ListSelect.ShowDialog()

            'vrati se sa selectanjem predmeta
            If frm_ListSelect.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The cell name must match the column created in GetOrderDatatable. The value is
                ' converted to Integer for the Select Case in Apply_SortByCurrentIndex.
                Var_CurObj_ProdaniArtikli.SortBy_Index = CType(frm_ListSelect.sel_SortByRow.Cells("SortIndex").Value, Integer)
                Call Apply_SortByCurrentIndex()
            End If
            ' The picker is disposed on both the OK and the cancel path.
            frm_ListSelect.Dispose()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600817" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub StartOption_Graf()
        Try
            ' Cycles LIST_FULL_SCREEN, then LIST_AND_GRAPH, then GRAPH_FULL_SCREEN, then back. Any
            ' value outside the first two falls to LIST_FULL_SCREEN.
            If enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN Then
                enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH
            ElseIf enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH Then
                enum_FrmListView = Enum_FormListView.GRAPH_FULL_SCREEN
            Else
                enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN
            End If

            ' The splitter is moved right away, so each F1 press or button click shows the next
            ' layout.
            Call DisplayGraphAndList()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600818" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub StartOption_Graf_TEXT()
        Try
            ' Cycles NO_LABEL, CHART_TEXT, CHART_AND_ASIX_TEXT, ASIX_TEXT, then back to NO_LABEL.
            ' ASIX_TEXT and any unexpected value wrap to NO_LABEL.
            If enum_ChartDisplay = Enum_ChartView.NO_LABEL Then
                enum_ChartDisplay = Enum_ChartView.CHART_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_TEXT Then
                enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT Then
                enum_ChartDisplay = Enum_ChartView.ASIX_TEXT
            Else
                enum_ChartDisplay = Enum_ChartView.NO_LABEL
            End If

            'postavljamo
            Call SET_GUI_FORMS_ULTRACHART_COLUMN_VIEW(UltraChart_Main, enum_ChartDisplay)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600819" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub StartOption_Graf_ALL()
        Try
            ' A scale of 1 shows the whole axis range and a scroll of 0 puts the window at its
            ' start. Doing this on both axes undoes all zooming from PLUS/MINUS and all scrolling
            ' from LEFT/RIGHT.
            UltraChart_Main.Axis.X.ScrollScale.Scale = 1
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0

            UltraChart_Main.Axis.Y.ScrollScale.Scale = 1
            UltraChart_Main.Axis.Y.ScrollScale.Scroll = 0

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600820" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub StartOption_Graf_PLUS()
        Try
            ' Zooms in by shrinking the scale by a tenth of its current value, so the steps are
            ' geometric: 1 → 0.9 → 0.81 → 0.729.
            Dim var_Increment As Double = UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            Dim var_Scale As Double = UltraChart_Main.Axis.X.ScrollScale.Scale - var_Increment

            ' The floor of 0.0001 keeps the scale positive however often plus is pressed.
            If var_Scale < 0.0001 Then var_Scale = 0.0001
            UltraChart_Main.Axis.X.ScrollScale.Scale = var_Scale

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600821" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub StartOption_Graf_MINUS()
        Try
            ' Zooms out by growing the scale by a tenth: 0.81 → 0.891 → 0.9801 → 1.078, which is
            ' clamped to 1.
            Dim var_Increment As Double = UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            Dim var_Scale As Double = UltraChart_Main.Axis.X.ScrollScale.Scale + var_Increment

            ' At 1 the whole axis is visible, so further presses change nothing.
            If var_Scale > 1.0 Then var_Scale = 1
            UltraChart_Main.Axis.X.ScrollScale.Scale = var_Scale

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600822" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub StartOption_Graf_LEFT()
        Try
            ' The step is a third of the current scale, so each press moves about a third of the
            ' visible window at any zoom. For example, a scroll of 0.5 at scale 0.3 becomes 0.4.
            Dim var_Increment As Double = UltraChart_Main.Axis.X.ScrollScale.Scale  'za koliki se pomice Scroll
            Dim var_Scroll As Double = UltraChart_Main.Axis.X.ScrollScale.Scroll    'vrijednost od 0 - 1

            Dim var_NewScroll As Double = var_Scroll - (var_Increment / 3)          'pomicemo ga ulijevo     scroll = scroll - increment
            ' The floor here is 0.0001, not 0. Only LEFT_ALL and ALL set the scroll to exactly 0.
            If var_NewScroll < 0.0001 Then var_NewScroll = 0.0001
            UltraChart_Main.Axis.X.ScrollScale.Scroll = var_NewScroll

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600823" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub StartOption_Graf_LEFT_ALL()
        Try
            ' Jumps the window to the start of the X axis and keeps the current zoom.
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600824" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub StartOption_Graf_RIGHT()
        Try
            ' Mirror of LEFT: a scroll of 0.5 at scale 0.3 becomes 0.6, and it is capped at 1.0,
            ' the same value RIGHT_ALL sets.
            Dim var_Increment As Double = UltraChart_Main.Axis.X.ScrollScale.Scale  'za koliki se pomice Scroll
            Dim var_Scroll As Double = UltraChart_Main.Axis.X.ScrollScale.Scroll    'vrijednost od 0 - 1

            Dim var_NewScroll As Double = var_Scroll + (var_Increment / 3)          'pomicemo ga udesno     scroll = scroll + increment
            If var_NewScroll > 1.0 Then var_NewScroll = 1.0
            UltraChart_Main.Axis.X.ScrollScale.Scroll = var_NewScroll

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600825" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub StartOption_Graf_RIGHT_ALL()
        Try
            ' Jumps the window to the end of the X axis and keeps the current zoom.
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 1
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600826" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '############################################################################################
    '############################################################################################
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            ' Stacks the four arrow buttons vertically with var_RazmakIzmedjuBotuna gaps between
            ' them. Each height is (panel height − 3 gaps) / 4. For a 300-pixel panel with a
            ' 4-pixel gap, (300 − 12) / 4 = 72, giving tops at 0, 76, 152 and 228.
            Dim var_ButtonCount As Integer = 4
            Dim var_PanelHeight As Integer = Me.Panel_Buttons_UpDown.Height
            ' "/" divides as floating point and the result is rounded when stored in the Integer,
            ' so the last button may end a pixel or two short of, or past, the panel's bottom.
            Dim var_ButtonHeight As Integer = (var_PanelHeight - ((var_ButtonCount - 1) * (var_RazmakIzmedjuBotuna))) / var_ButtonCount

            'Postavljamo velicine
            Me.UltraButton_page_up.Height = var_ButtonHeight
            Me.UltraButton_up.Height = var_ButtonHeight
            Me.UltraButton_down.Height = var_ButtonHeight
            Me.UltraButton_page_down.Height = var_ButtonHeight

            'postavljamo ispravne Y pozicije
            Me.UltraButton_page_up.Location = New System.Drawing.Point(Me.UltraButton_page_up.Location.X, 0)
            ' Each top is its index times (height + gap). X stays as placed in the designer.
            Me.UltraButton_up.Location = New System.Drawing.Point(Me.UltraButton_up.Location.X, var_ButtonHeight + var_RazmakIzmedjuBotuna)              'ispod prethodnog razmak
            Me.UltraButton_down.Location = New System.Drawing.Point(Me.UltraButton_down.Location.X, (2 * var_ButtonHeight) + (2 * var_RazmakIzmedjuBotuna)) 'ispod prethodnog razmak
            Me.UltraButton_page_down.Location = New System.Drawing.Point(Me.UltraButton_page_down.Location.X, (3 * var_ButtonHeight) + (3 * var_RazmakIzmedjuBotuna)) 'ispod prethodnog razmak

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600827" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '############################################################################################
    '############################################################################################
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            ' Lays out twelve equal-width buttons with eleven gaps. From the left they run:
            ' Redoslijed, Graf, Text, All, Plus, Minus, LeftAll, Left, Right, RightAll, Tisak,
            ' Cancel. With a 1200-pixel panel and a 4-pixel gap, (1200 − 44) / 12 = 96.33 rounds
            ' to 96, so slot n starts at n × 100. The count must match the number of buttons
            ' placed.
            Dim var_ButtonCount As Integer = 12
            Dim var_PanelWidth As Integer = Me.Panel_Bottom_Buttons.Width
            Dim var_PanelHeight As Integer = Me.Panel_Bottom_Buttons.Height
            Dim var_ButtonWidth As Integer = (var_PanelWidth - ((var_ButtonCount - 1) * (var_RazmakIzmedjuBotuna))) / var_ButtonCount

            'Postavljamo velicine
            Me.UltraButton_Graf.Width = var_ButtonWidth
            Me.UltraButton_Graf_Text.Width = var_ButtonWidth
            Me.UltraButton_Graf_All.Width = var_ButtonWidth
            Me.UltraButton_Graf_Plus.Width = var_ButtonWidth
            Me.UltraButton_Graf_Minus.Width = var_ButtonWidth
            Me.UltraButton_Graf_LeftAll.Width = var_ButtonWidth
            Me.UltraButton_Graf_Left.Width = var_ButtonWidth
            Me.UltraButton_Graf_Right.Width = var_ButtonWidth
            Me.UltraButton_Graf_RightAll.Width = var_ButtonWidth
            Me.UltraButton_Redoslijed.Width = var_ButtonWidth
            Me.UltraButton_Tisak.Width = var_ButtonWidth
            Me.UltraButton_Cancel.Width = var_ButtonWidth

            'postavljamo ispravne X pozicije
            Me.UltraButton_Redoslijed.Location = New System.Drawing.Point(0, Me.UltraButton_Redoslijed.Location.Y)

            ' Slot n's left edge is n × (width + gap). Y stays as placed in the designer.
            Me.UltraButton_Graf.Location = New System.Drawing.Point(var_ButtonWidth + var_RazmakIzmedjuBotuna, Me.UltraButton_Graf.Location.Y)
            Me.UltraButton_Graf_Text.Location = New System.Drawing.Point((2 * var_ButtonWidth) + (2 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_Text.Location.Y)
            Me.UltraButton_Graf_All.Location = New System.Drawing.Point((3 * var_ButtonWidth) + (3 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_All.Location.Y)
            Me.UltraButton_Graf_Plus.Location = New System.Drawing.Point((4 * var_ButtonWidth) + (4 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_Plus.Location.Y)
            Me.UltraButton_Graf_Minus.Location = New System.Drawing.Point((5 * var_ButtonWidth) + (5 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_Minus.Location.Y)
            Me.UltraButton_Graf_LeftAll.Location = New System.Drawing.Point((6 * var_ButtonWidth) + (6 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_LeftAll.Location.Y)
            Me.UltraButton_Graf_Left.Location = New System.Drawing.Point((7 * var_ButtonWidth) + (7 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_Left.Location.Y)
            Me.UltraButton_Graf_Right.Location = New System.Drawing.Point((8 * var_ButtonWidth) + (8 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_Right.Location.Y)
            Me.UltraButton_Graf_RightAll.Location = New System.Drawing.Point((9 * var_ButtonWidth) + (9 * var_RazmakIzmedjuBotuna), Me.UltraButton_Graf_RightAll.Location.Y)
            Me.UltraButton_Tisak.Location = New System.Drawing.Point((10 * var_ButtonWidth) + (10 * var_RazmakIzmedjuBotuna), Me.UltraButton_Tisak.Location.Y)

            Me.UltraButton_Cancel.Location = New System.Drawing.Point((11 * var_ButtonWidth) + (11 * var_RazmakIzmedjuBotuna), Me.UltraButton_Cancel.Location.Y)
            ' Cancel's width is recomputed to reach the panel's right edge, absorbing the rounding
            ' remainder. In the example above it sits at x = 1100 with width 100.
            Me.UltraButton_Cancel.Width = var_PanelWidth - UltraButton_Cancel.Location.X

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("307600828" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '####################################################################################################################
    Public Sub StartOption_TISAK()
        Try
            ' With no table or no rows, no output dialog is opened at all.
            If Var_CurObj_ProdaniArtikli.ArticlesDataTable_FULL Is Nothing Then Exit Sub
            If Var_CurObj_ProdaniArtikli.ArticlesDataTable_FULL.Rows.Count = 0 Then Exit Sub

            'u sljedecom proceduri se daje samo izbor vrste tiska
            '-------------------------------------------------------------------
            Dim frm_SelPrint As New frm_Pub_PRINT_SELECT
            frm_SelPrint.ShowDialog()

            'nakon sto se vratimo provjerit cemo sto je korisnik odabrao
            '-----------------------------------------------------------
            Me.Refresh()
            ' Repaints this form and processes pending messages after the picker closes, so the
            ' covered area is redrawn before a possibly slow output starts.
            Application.DoEvents()

            ' Only the five listed choices act. Any other value does nothing apart from disposing
            ' the picker.
            Select Case frm_SelPrint.v_Selected_Index
                Case Enum_PrintSelect.PRINT_POS
                    Call StartOption_PRINT_POS()
                Case Enum_PrintSelect.PRINT_A4
                    Call StartOption_PRINT_A4()
                Case Enum_PrintSelect.PRINT_PDF
                    Call StartOption_CREATE_PDF()
                Case Enum_PrintSelect.PRINT_EXCEL_FILE
                    Call StartOption_CREATE_EXCEL()
                Case Enum_PrintSelect.PRINT_EMAIL
                    Call StartOption_EMAIL_SEND()
            End Select
            frm_SelPrint.Dispose()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450067000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Sub StartOption_PRINT_POS()
        Try
            ' Both branches build the POS print dialog with the configured POS printer and the
            ' report total, and pass the report object with the same print index, so the period
            ' type does not change the result here.
            If Var_CurObj_ProdaniArtikli.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                Dim frm_PosPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Var_CurObj_ProdaniArtikli.v__T_O_T_A_L)

                frm_PosPrint.SetPrintObjectAndIndex(Var_CurObj_ProdaniArtikli, Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPI)
                frm_PosPrint.ShowDialog()
                frm_PosPrint.Dispose()
            Else
                Dim frm_PosPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Var_CurObj_ProdaniArtikli.v__T_O_T_A_L)

                frm_PosPrint.SetPrintObjectAndIndex(Var_CurObj_ProdaniArtikli, Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPI)
                frm_PosPrint.ShowDialog()
                frm_PosPrint.Dispose()
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450067001" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Sub StartOption_PRINT_A4()
        Try
            ' The report content and print index are handed over by StartPrint before the dialog
            ' is shown modally.
            Dim frm_A4Print As New frm_Pub_PRINT_A4()

            'postavljamo na formu sto treba ispisati
            frm_A4Print.StartPrint(Var_CurObj_ProdaniArtikli, Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPI)

            frm_A4Print.ShowDialog()
            frm_A4Print.Dispose()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("450067002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Sub StartOption_CREATE_PDF()
        Try
            ' The base name is "<v_PoslProstor>_<v_NapUredaj> " from the trimmed fiscal settings,
            ' followed by the report title, the group name, and the date or a "start-end" range,
            ' all in dd.MM.yyyy. An unknown period type leaves only the prefix. Excel and e-mail
            ' build the same pattern.
            Dim var_PdfFileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            If Var_CurObj_ProdaniArtikli.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                var_PdfFileName &= str_Report_Title_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPI & " " & Var_CurObj_ProdaniArtikli.GrupaArtikala_Naziv & " " & Var_CurObj_ProdaniArtikli.SelDate.ToString("dd.MM.yyyy")
            ElseIf Var_CurObj_ProdaniArtikli.enum_PeriodType = Enum_Period_Type.PERIOD Then
                var_PdfFileName &= str_Report_Title_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPI & " " & Var_CurObj_ProdaniArtikli.GrupaArtikala_Naziv & " " & Var_CurObj_ProdaniArtikli.SelDate_Start.ToString("dd.MM.yyyy") & "-" & Var_CurObj_ProdaniArtikli.SelDate_End.ToString("dd.MM.yyyy")
            End If

            Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPI, _
                                        var_PdfFileName, _
                                        Var_CurObj_ProdaniArtikli)

        Catch ex As Exception
            ' Output errors are shown to the user in a message box as well as logged, unlike most
            ' handlers here, which only log.
            Dim frm_msgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_msgBox.ShowDialog()
            Call mod_log_ErrorFileWrite("450067003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Sub StartOption_CREATE_EXCEL()
        Try
            ' Same naming pattern as the PDF. The grid is passed to the export helper along with
            ' the report object.
            Dim var_ExcelFileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            If Var_CurObj_ProdaniArtikli.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                var_ExcelFileName &= str_Report_Title_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPI & " " & Var_CurObj_ProdaniArtikli.GrupaArtikala_Naziv & " " & Var_CurObj_ProdaniArtikli.SelDate.ToString("dd.MM.yyyy")
            ElseIf Var_CurObj_ProdaniArtikli.enum_PeriodType = Enum_Period_Type.PERIOD Then
                var_ExcelFileName &= str_Report_Title_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPI & " " & Var_CurObj_ProdaniArtikli.GrupaArtikala_Naziv & " " & Var_CurObj_ProdaniArtikli.SelDate_Start.ToString("dd.MM.yyyy") & "-" & Var_CurObj_ProdaniArtikli.SelDate_End.ToString("dd.MM.yyyy")
            End If

            Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPI, _
                                            var_ExcelFileName, _
                                            Var_CurObj_ProdaniArtikli, UltraGrid_Main)

        Catch ex As Exception
            ' An export error is reported on screen first, then logged with its own code.
            Dim frm_msgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_msgBox.ShowDialog()
            Call mod_log_ErrorFileWrite("450067004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Sub StartOption_EMAIL_SEND()
        Try
            ' E-mail uses the same base name as the PDF, held in var_PdfFileName.
            Dim var_PdfFileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            If Var_CurObj_ProdaniArtikli.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                var_PdfFileName &= str_Report_Title_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPI & " " & Var_CurObj_ProdaniArtikli.GrupaArtikala_Naziv & " " & Var_CurObj_ProdaniArtikli.SelDate.ToString("dd.MM.yyyy")
            ElseIf Var_CurObj_ProdaniArtikli.enum_PeriodType = Enum_Period_Type.PERIOD Then
                var_PdfFileName &= str_Report_Title_MATERIJALNO_PRODANI_ARTIKLI_PO_GRUPI & " " & Var_CurObj_ProdaniArtikli.GrupaArtikala_Naziv & " " & Var_CurObj_ProdaniArtikli.SelDate_Start.ToString("dd.MM.yyyy") & "-" & Var_CurObj_ProdaniArtikli.SelDate_End.ToString("dd.MM.yyyy")
            End If

            Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_MAT_PRODANI_ARTIKLI_PO_GRUPI, _
                                        var_PdfFileName, _
                                        Var_CurObj_ProdaniArtikli)

        Catch ex As Exception
            ' As with PDF and Excel, a send failure is shown to the user before it is logged.
            Dim frm_msgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_msgBox.ShowDialog()
            Call mod_log_ErrorFileWrite("450067005" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
