' Displays a per-day sales report for a single article as a grid, a column chart and summary
' labels. The constructor only styles the controls, sets their text and sizes the list/graph
' split. The caller must then pass the report object to SetData, which stores it in
' Current_ResObj, binds the grid to its view, applies the default sort and builds the chart.
' Apply_SortByCurrentIndex reads Current_ResObj, so it only works after SetData has run. Key
' presses and the touch buttons lead into the StartOption_ routines, which carry out charting,
' ordering and printing.
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_GUI_MAIN
Imports BluePOSM.mod_LOG_ERRORS
Imports Infragistics.Win.UltraWinGrid
Imports BluePOSM.mod_EncodeDecode
Imports BluePOSM.mod_STARTUP
Imports BluePOSM.mod_ULTRAGRID_MAIN
Imports BluePOSM.mod_CONFIGURATION
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Resources
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Core.Layers
Partial Public Class frm_Izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared here with WithEvents. SetData fills it with the article's povratna_naknada value,
    ''' and Display_GUI styles it like the other value labels.
    ''' </summary>
    Private WithEvents lbl_ar_povratna_naknada As System.Windows.Forms.Label

    ''' <summary>
    ''' InitializeComponent must run first because every later step touches controls it creates. No
    ''' report data is loaded here, so the grid and chart stay empty until SetData is called.
    ''' Display_GUI, SetAllStaticStrings and DisplayGraphAndList each catch their own errors, so the
    ''' outer catch mostly covers InitializeComponent and the border setting.
    ''' </summary>
    Public Sub New()

        Try

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.

            Display_GUI()
            SetAllStaticStrings()

            DisplayGraphAndList()

            ' The form keeps a fixed single border only when the toolbar-on-forms option is set.
            ' Otherwise it has no border at all and cannot be resized or moved by its frame.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = FormBorderStyle.None
            End If
        Catch ex As Exception
            ' Each catch in this form logs a distinct numeric prefix followed by the exception
            ' text, so a log entry points back to the routine that failed.
            mod_log_ErrorFileWrite("55186000" & vbCrLf & ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Maps keyboard shortcuts to the same StartOption_ routines the buttons use, so PC installs,
    ''' where Display_GUI hides the buttons, can still reach every action. Only the keys listed here
    ''' are acted on; all other keys pass through untouched.
    ''' </summary>
    Private Sub frm_adminReport_ProdajaArtiklaPoDanima_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        Try

            Select Case e.KeyCode
                Case Keys.F1
                    StartOption_Graf()
                Case Keys.F2
                    StartOption_REDOSLIJED()
                Case Keys.F5
                    StartOption_Graf_TEXT()
                Case Keys.F6
                    StartOption_Graf_ALL()
                Case Keys.Oemplus
                    StartOption_Graf_PLUS()
                Case Keys.OemMinus
                    StartOption_Graf_MINUS()
                ' Handled is set for the arrow keys so the focused control, such as the grid, does
                ' not also move its selection when the chart is scrolled.
                Case Keys.Left
                    StartOption_Graf_LEFT()
                    e.Handled = True
                Case Keys.Right
                    StartOption_Graf_RIGHT()
                    e.Handled = True
                Case Keys.F8
                    StartOption_Graf_LEFT_ALL()
                Case Keys.F9
                    StartOption_Graf_RIGHT_ALL()
                Case Keys.F7
                    StartOption_TISAK()
                Case Keys.F10
                    ' The calculator and calendar open modally, so this form waits until they are
                    ' closed.
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    ' Setting DialogResult on a form shown with ShowDialog closes it and returns
                    ' Cancel to the caller. F10 and F11 reuse shared form instances rather than
                    ' creating new ones.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("55186001" & vbCrLf & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Raised when the chart receives data it cannot plot, for example an empty result view.
    ''' Instead of a blank chart area, it shows a centred message in the skin's headline colour.
    ''' </summary>
    Private Sub UltraChart_Main_InvalidDataReceived(ByVal sender As Object, ByVal e As ChartDataInvalidEventArgs) Handles UltraChart_Main.InvalidDataReceived


        Try

            e.Text = str_frmAdRep_ProdArtPoDanima_Chart_Empty
            e.LabelStyle.FontColor = ObjSkin_FORMS.Form_ForeColor_Headline
            e.LabelStyle.Font = New Font("Tahoma", 18)
            ' FontSizeBestFit lets the chart shrink or grow the 18pt Tahoma text to fit the
            ' available area.
            e.LabelStyle.FontSizeBestFit = True
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center

        Catch ex As Exception
            mod_log_ErrorFileWrite("55186033" & vbCrLf & ex.ToString)
        End Try
    End Sub
#Region "Staticni LABELI i komponente "
    ''' <summary>
    ''' Assigns the language-dependent captions to the form title, group boxes, static labels,
    ''' buttons and F-key hint labels. It must be rerun after a language change for the captions to
    ''' follow.
    ''' </summary>
    Sub SetAllStaticStrings()

        Try

            ' The window title and the headline label share the same string.
            Me.Text = str_frmAdRep_ProdArtPoDanima_LblMain

            Me.lbl_main.Text = str_frmAdRep_ProdArtPoDanima_LblMain
            Me.gbox_artikal.Text = str_frmAdRep_ProdArtPoDanima_Gbox_Artikal
            Me.lblstat_1.Text = str_PT_NAZIV_ARTIKLA
            Me.lblstat_2.Text = str_PT_SIFRA
            Me.lblstat_3.Text = str_PT_JMJ
            Me.lblstat_4.Text = str_PT_CIJENA_MPC
            Me.lblstat_8.Text = str_PT_GRUPA_ARTIKALA
            Me.lblstat_10.Text = str_PT_PDV_GRUPA

            Me.lblstat_11.Text = str_PT_UKUPNA_PRODANA_KOLICINA
            Me.lblstat_16.Text = str_PT_POVRATNA_NAKNADA
            Me.lblstat_17.Text = str_PT_CIJENA_VPC
            Me.lblstat_18.Text = str_PT_POV_NAK
            Me.lblstat_19.Text = str_PT_KATEGORIJA

            Me.gbox_ukupne_vrijednosti.Text = str_frmAdRep_ProdArtPoDanima_Gbox_UkVrij

            Me.lblstat_13.Text = str_PT_POREZ_NA_DOD_VRIJEDNOST_PDV
            Me.lblstat_14.Text = str_PT_UKUPNA_FINANCIJSKA_VRIJEDNOST
            Me.lblstat_15.Text = str_PT_OSNOVICA_BEZ_POREZA



            'Btn
            Me.UltraButton_Graf.Text = str_Btn_Graf
            ' These captions apply to the touch buttons, which Display_GUI hides on PC installs.
            Me.UltraButton_Graf_Text.Text = str_Btn_Graf_Text
            Me.UltraButton_Graf_All.Text = str_Btn_Graf_All
            Me.UltraButton_Graf_Plus.Text = str_Btn_Graf_Plus
            Me.UltraButton_Graf_Minus.Text = str_Btn_Graf_Minus
            Me.UltraButton_Graf_Left.Text = str_Btn_Graf_Left
            Me.UltraButton_Graf_LeftAll.Text = str_Btn_Graf_LeftAll
            Me.UltraButton_Graf_Right.Text = str_Btn_Graf_Right
            Me.UltraButton_Graf_RightAll.Text = str_Btn_Graf_RightAll
            Me.UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            Me.UltraButton_Tisak.Text = str_Btn_ISPIS

            'fOPTION LABELS
            Me.lab_F_options_1.Text = str_frmAdRep_ProdArtPoDanima_Foptions_1
            ' The F-key hint labels are only visible on PC installs, where they replace the hidden
            ' buttons.
            Me.lab_F_options_2.Text = str_frmAdRep_ProdArtPoDanima_Foptions_2

        Catch ex As Exception
            mod_log_ErrorFileWrite("55186002" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region
#Region "Postavi defaultne vrijednosti"
    ''' <summary>
    ''' Loads a report result into the form. Current_ResObj is assigned first because
    ''' Apply_SortByCurrentIndex and the grid binding read it rather than the parameter.
    ''' </summary>
    Public Sub SetData(ByVal ResObj As cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA)

        Try

            'SET current ResObj
            Current_ResObj = ResObj

            'OBAVI OSNOVNE PRIKAZE
            Me.lbl_period.Text = str_PERIOD_OD & " " & ResObj.Selected_Day_Start.ToString("dd.MM.yyyy") & " " & str_DO & " " & ResObj.Selected_Day_End.ToString("dd.MM.yyyy")

            Me.lbl_ar_name.Text = ResObj.Selected_Article.naziv
            Me.lbl_ar_sifra.Text = ResObj.Selected_Article.sifra
            Me.lbl_ar_JMJ.Text = ResObj.Selected_Article.jmj
            ' The pattern "####,##0.00" gives digit grouping and exactly two decimals. For
            ' example, 1234.5 becomes 1,234.50, with the group and decimal symbols taken from the
            ' current culture.
            Me.lbl_ar_price_MPC.Text = ResObj.Selected_Article.cijena_mpc_1.ToString("####,##0.00")
            Me.lbl_ar_povratna_naknada.Text = ResObj.Selected_Article.povratna_naknada.ToString("####,##0.00")
            Me.lbl_ar_kategorija.Text = ResObj.Selected_Article.Kategorija_Name
            Me.lbl_ar_price_VPC.Text = ResObj.Selected_Article.cijena_vpc.ToString("####,##0.00")
            ' A grupa_id of -1 is treated as no group, so the label is blanked instead of showing
            ' grupa_naziv. The PDV label below follows the same rule with pdv_id.
            If Not ResObj.Selected_Article.grupa_id = -1 Then
                Me.lbl_ar_articleGroup.Text = ResObj.Selected_Article.grupa_naziv
            Else
                Me.lbl_ar_articleGroup.Text = ""
            End If
            If Not ResObj.Selected_Article.pdv_id = -1 Then
                Me.lbl_ar_PDV.Text = ResObj.Selected_Article.pdv_naziv
            Else
                Me.lbl_ar_PDV.Text = ""
            End If

            ' The grid is bound to the DataView, not the table, so changing the view's Sort later
            ' reorders the grid without rebinding.
            UltraGrid_Main.DataSource = Current_ResObj.ResultDView

            'Sort by sa defaultnom vrijednosti 
            Current_ResObj.SortBy_Index = 1
            ' Index 1 orders the rows by rz_dan. Apply_SortByCurrentIndex also sets the order
            ' caption and refreshes the chart labels from the view.
            Apply_SortByCurrentIndex()

            'nakon sta se setao DVIEW mmoji postaviti broj redova
            Me.UltraGrid_Main.Text = str_frmAdRep_ProdArtPoDanima_GridCount & " " & Current_ResObj.ResultDView.Count

            ' All five totals use the same two-decimal grouped format as the article prices.
            Me.lbl_uk_pov_naknada.Text = ResObj.Result_Total_POV_NAK.ToString("####,##0.00")
            Me.lbl_uk_kolicina.Text = ResObj.Result_Total_KOLICINA.ToString("####,##0.00")
            Me.lbl_uk_osnovica.Text = ResObj.Result_Total_OSNOVICA.ToString("####,##0.00")
            Me.lbl_uk_pdv.Text = ResObj.Result_Total_PDV.ToString("####,##0.00")
            Me.lbl_uk_financijsko.Text = ResObj.Result_Total_UKUPNO.ToString("####,##0.00")

            ' Builds the column chart from the result table and view, with rz_dan as the category
            ' and KOLICINA as the plotted value. Each column's value is shown using the ###,0.00
            ' pattern.
            SET_GUI_FORMS_ULTRACHART_COLUMN(UltraChart_Main, ResObj.ResultDTable, ResObj.ResultDView, "rz_dan", "KOLICINA", "<DATA_VALUE:###,0.00>")

        Catch ex As Exception
            mod_log_ErrorFileWrite("55186003" & vbCrLf & ex.ToString)
        End Try

    End Sub
#End Region
#Region "order by -ovi su staticni tj uvijek isti"
    ''' <summary>
    ''' Supplies the list of sort choices. The SortIndex values 1 and 2 must match the Case values
    ''' in Apply_SortByCurrentIndex, so a new order option needs a row here and a Case there.
    ''' </summary>
    Public Function GetDTable_Order() As DataTable


        Dim DTable As New DataTable

        Try

            ' The columns are typed, so the string "1" and "2" passed to Rows.Add are converted to
            ' Int32 when the rows are added.
            DTable.Columns.Add("SortIndex", Type.GetType("System.Int32"))
            DTable.Columns.Add("SortByName", Type.GetType("System.String"))


            DTable.Rows.Add("1", str_SortBy_NADNEVAK)
            DTable.Rows.Add("2", str_SortBy_KOLICINA)


            Return DTable

        Catch ex As Exception
            mod_log_ErrorFileWrite("55186004" & vbCrLf & ex.ToString)
            ' The caller receives Nothing when building the table fails, so it must check for it
            ' before binding.
            Return Nothing
        End Try

    End Function
#End Region
#Region "Napravi sa sortby-om reload current REPORTa"
    ''' <summary>
    ''' Applies the order chosen in Current_ResObj.SortBy_Index to the shared view, which reorders
    ''' the bound grid. It also records a caption on the report object for later use. An index other
    ''' than 1 or 2 leaves the sort and the captions unchanged, but the chart text is still
    ''' refilled.
    ''' </summary>
    Public Sub Apply_SortByCurrentIndex()

        Try

            Select Case Current_ResObj.SortBy_Index
                Case 1
                    Current_ResObj.ResultDView.Sort = "rz_dan"
                    Current_ResObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NADNEVAK
                    Me.lbl_redoslijed.Text = str_REDOSLIJED & " " & str_SortBy_NADNEVAK
                Case 2
                    ' DataView sorts ascending by default. Quantities of 5, 2 and 9 would list as
                    ' 2, 5, 9.
                    Current_ResObj.ResultDView.Sort = "KOLICINA"
                    Current_ResObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_KOLICINA
                    Me.lbl_redoslijed.Text = str_REDOSLIJED & " " & str_SortBy_KOLICINA
            End Select


            ' The chart labels are rebuilt from rz_dan in the view's current order, so they follow
            ' the row order chosen above.
            SET_GUI_FORMS_ULTRACHART_COLUMN_REFILL_CHART_TEXT(UltraChart_Main, Current_ResObj.ResultDView, "rz_dan", "<DATA_VALUE:###,0.00>")


        Catch ex As Exception
            mod_log_ErrorFileWrite("55186005" & vbCrLf & ex.ToString)
        End Try

    End Sub
#End Region
#Region "Display list i graph"
    ''' <summary>
    ''' Sizes the split container from the global enum_FrmListView setting. A distance of 0 gives
    ''' all the height to the second panel, and the full height gives it all to the first panel.
    ''' </summary>
    Public Sub DisplayGraphAndList()

        Try

            Select Case enum_FrmListView

                Case Enum_FormListView.LIST_FULL_SCREEN

                    Me.SplitContainerMain.SplitterDistance = 0

                Case Enum_FormListView.LIST_AND_GRAPH

                    ' One third of the height goes to the first panel. A 601-pixel container gives
                    ' 200.33, which CInt rounds to 200.
                    Me.SplitContainerMain.SplitterDistance = CInt(Me.SplitContainerMain.Height / 3)

                Case Enum_FormListView.GRAPH_FULL_SCREEN
                    ' The SplitterDistance setter throws if the value falls outside the range its
                    ' minimum panel sizes allow. In that case the catch logs the error and the
                    ' previous split stays.
                    Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height

            End Select


        Catch ex As Exception
            mod_log_ErrorFileWrite("6563232424" & vbCrLf & ex.ToString)
        End Try


    End Sub
#End Region
#Region "setup GUI"
    ''' <summary>
    ''' Applies the skin colours and the shared control styles. It then switches between a PC
    ''' layout, with buttons hidden, the grid filling its area and F-key hints shown, and a touch
    ''' layout, with buttons shown and hints hidden.
    ''' </summary>
    Private Sub Display_GUI()

        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            SET_GUI_FORMS_LABEL_COUNT(Me.lbl_period)
            SET_GUI_FORMS_LABEL_COUNT(Me.lbl_redoslijed)


            SET_GUI_FORMS_GROUPBOX(Me.gbox_artikal)
            SET_GUI_FORMS_GROUPBOX(Me.gbox_ukupne_vrijednosti)


            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_3)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_4)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_8)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_10)

            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_11)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_13)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_14)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_15)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_16)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_17)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_18)
            SET_GUI_FORMS_LABEL_STATIC(Me.lblstat_19)

            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_ar_name)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_ar_sifra)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_ar_JMJ)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_ar_price_MPC)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_ar_articleGroup)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_ar_PDV)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_ar_povratna_naknada)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_ar_kategorija)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_ar_price_VPC)

            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_uk_pov_naknada)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_uk_kolicina)

            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_uk_osnovica)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_uk_pdv)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_uk_financijsko)

            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)

            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Text)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_All)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Plus)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Minus)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Left)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_LeftAll)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_Right)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Graf_RightAll)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)


            ' Only the PC program type gets the keyboard layout. Every other type falls into the
            ' Else branch and shows the on-screen buttons.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                'Makniti desno gdje se nalaze up down botuni i dodati full dock na grid
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False

                ' Filling the dock lets the grid take over the space left by the two hidden button
                ' panels.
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
                Me.UltraButton_Redoslijed.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True

            Else

                ' The touch layout does not reset the grid's Dock, so it keeps whatever docking
                ' the designer gave it.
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
                Me.UltraButton_Redoslijed.Visible = True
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
            mod_log_ErrorFileWrite("55186006" & vbCrLf & ex.ToString)
        End Try

    End Sub
#End Region
#Region "Button Naviagtion "


    ''' <summary>
    ''' One handler serves all four scroll buttons. The clicked button's Name is the only thing
    ''' passed to the grid helper to tell which movement was requested.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click

        Try

            Dim tmpButtonSender As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, tmpButtonSender.Name)

        Catch ex As Exception
            mod_log_ErrorFileWrite("55186008" & vbCrLf & ex.ToString)
        End Try

    End Sub
#End Region
#Region "Ostali Buttoni"

    'REPORTS
    Private Sub UltraButton_Redoslijed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Redoslijed.Click
        ' Same action as the F2 key.
        Try
            StartOption_REDOSLIJED()
        Catch ex As Exception
            mod_log_ErrorFileWrite("55186009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same action as the F7 key.
    ''' </summary>
    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            StartOption_TISAK()
        Catch ex As Exception
            mod_log_ErrorFileWrite("55186010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same effect as Escape: it closes a modally shown form with a Cancel result.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("55186011" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
