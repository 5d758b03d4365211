''' <summary>
''' Shows a report built from a cls_sklad_REPORT_Ruc object. Its result view is bound to a grid, and
''' labels show the query period, the article group and article filters, and the report totals. The
''' constructor styles the form and fills in its fixed texts. A caller must then call SetData,
''' because Var_CurObj is assigned only there, and every sort and output method reads it. Sorting
''' goes through a numbered option list (GetOrderDatatable) whose indexes are turned into DataView
''' sort columns by Apply_SortByCurrentIndex. Output goes through a chooser dialog to POS, A4, PDF,
''' Excel or email handlers. On PC installations the on-screen buttons are hidden and only function
''' keys drive the form. Every method catches its own exceptions and logs them with a fixed code.
''' </summary>
Public Class frm_Custom_CALVATEC_Ruc

    'Implementing new sorting
    Public Var_CurObj As cls_sklad_REPORT_Ruc

    ''' <summary>
    ''' Styles the controls before setting their texts, then picks the border from configuration.
    ''' Var_CurObj is still Nothing when the constructor returns, so SetData must run before any key
    ''' or button that sorts or prints.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Dodaj inicijalizaciju 'ako ima' nakon poziva InitializeComponent().
            Display_GUI()
            ' Fills every fixed caption from the shared string variables, so the form shows the
            ' current language texts before any data is bound.
            SetAllStaticStrings()

            'SETING BORDER STYLE
            If mod_CONFIGURATION.varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                ' FixedSingle keeps a standard non-resizable window frame; None removes the frame
                ' and title bar entirely.
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            ' A failure here is only logged, so the caller still gets a form object, possibly only
            ' partly styled.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard entry point that mirrors the footer buttons: F2 picks a sort order, F7 opens
    ''' output, and Escape closes the form. F8 and F9 are matched but deliberately do nothing.
    ''' </summary>
    Private Sub frm_Skladiste_Report_RUC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Try
            Select Case e.KeyCode

                Case Keys.F2
                    ' Same path as the Redoslijed button click, so keyboard and touch users get
                    ' identical behaviour.
                    StartOption_REDOSLIJED()

                Case Keys.F7
                    StartOption_TISAK()

                Case Keys.F10
                    ' Shows a shared calculator form instance that is not created here; ShowDialog
                    ' blocks this form until it closes.
                    memFrm_Calculator.ShowDialog()

                Case Keys.F11
                    memFrm_Calendar.ShowDialog()

                Case Keys.Escape
                    ' Setting DialogResult on a form shown with ShowDialog closes it and returns
                    ' Cancel to the caller.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

                Case Keys.F8

                Case Keys.F9

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937001" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "  --  SORT BY OPTION  --"

    ''' <summary>
    ''' Builds the two-column list that the sort selection dialog shows. Each SortIndex value from 1
    ''' to 9 must match a Case in Apply_SortByCurrentIndex, otherwise choosing it leaves the old
    ''' sort in place. Returns Nothing if building fails.
    ''' </summary>
    Public Function GetOrderDatatable() As DataTable

        Try

            'Data table definition

            Dim dt As New DataTable

            ' The column is typed Int32, so the string values "1"…"9" added below are converted to
            ' integers when each row is added.
            dt.Columns.Add("SortIndex", Type.GetType("System.Int32"))
            dt.Columns.Add("SortByName", Type.GetType("System.String"))

            'ADD ROWS TO LISTBOX DROP DOWN

            dt.Rows.Add(New Object() {"1", str_SortBy_SIFRA_ARTIKLA})
            dt.Rows.Add(New Object() {"2", str_SortBy_NAZIV_ARTIKLA})
            dt.Rows.Add(New Object() {"3", str_SortBy_PRODANA_KOLICINA})
            dt.Rows.Add(New Object() {"4", str_SortBy_UKUPNO_POPUST})
            dt.Rows.Add(New Object() {"5", str_SortBy_PROS_NAB_VPC})
            dt.Rows.Add(New Object() {"6", str_SortBy_PRODAJNA_CIJENA_MPC})
            dt.Rows.Add(New Object() {"7", str_SortBy_UKUPNA_NABAVNA_VPC})
            dt.Rows.Add(New Object() {"8", str_SortBy_UKUPNA_PRODAJNA_MPC})
            dt.Rows.Add(New Object() {"9", str_SortBy_UKUPNO_RUC})

            'SUCCESS
            Return dt

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937002" & vbNewLine & ex.ToString)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Turns Var_CurObj.SortBy_Index into a DataView sort expression and updates both the stored
    ''' description and the on-screen label with the same text. The grid is bound to this same
    ''' DataView, so its rows reorder without rebinding. For example, index 3 sets Sort to
    ''' "rest_prodana_kolicina", which sorts ascending because no direction is given.
    ''' </summary>
    Public Sub Apply_SortByCurrentIndex()

        Try

            ' An index outside 1–9 matches no Case, so the previous sort, description and label
            ' all stay as they were.
            Select Case Var_CurObj.SortBy_Index

                Case 1
                    Var_CurObj.Result_DView.Sort = "ar_sifra"
                    ' The description is stored on the report object as well as on the label, so
                    ' anything else that reads SortBy_Description gets the order actually applied.
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA
                    Me.lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA

                Case 2
                    Var_CurObj.Result_DView.Sort = "ar_naziv"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                    Me.lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA

                Case 3
                    Var_CurObj.Result_DView.Sort = "rest_prodana_kolicina"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_PRODANA_KOLICINA
                    Me.lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_PRODANA_KOLICINA

                Case 4
                    ' The discount option sorts by the MPC discount column, matching the
                    ' rest_ukupno_popust_mpc column shown in the grid.
                    Var_CurObj.Result_DView.Sort = "rest_ukupno_popust_mpc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_UKUPNO_POPUST
                    Me.lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_UKUPNO_POPUST

                Case 5
                    Var_CurObj.Result_DView.Sort = "rest_pros_nabavna_vpc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_PROS_NAB_VPC
                    Me.lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_PROS_NAB_VPC

                Case 6
                    ' Option 6 sorts on the MPC selling price column, not the VPC one.
                    Var_CurObj.Result_DView.Sort = "rest_prod_cijena_mpc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_PRODAJNA_CIJENA_MPC
                    Me.lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_PRODAJNA_CIJENA_MPC

                Case 7
                    Var_CurObj.Result_DView.Sort = "rest_ukupno_nabava_vpc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_UKUPNA_NABAVNA_VPC
                    Me.lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_UKUPNA_NABAVNA_VPC

                Case 8
                    Var_CurObj.Result_DView.Sort = "rest_ukupno_prodaja_mpc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_UKUPNA_PRODAJNA_MPC
                    Me.lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_UKUPNA_PRODAJNA_MPC

                Case 9
                    ' The last option; its index 9 matches the final row added in
                    ' GetOrderDatatable.
                    Var_CurObj.Result_DView.Sort = "rest_ukupno_ruc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_UKUPNO_RUC
                    Me.lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_UKUPNO_RUC


            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937003" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "  --  STATIC TEXT  --  "

    ''' <summary>
    ''' Assigns every fixed caption from the shared string variables. This is separate from
    ''' Display_GUI, which only sets appearance and visibility.
    ''' </summary>
    Public Sub SetAllStaticStrings()

        Try

            ' The window title and the headline label use the same text.
            Me.Text = frmReport_RUC_Headline
            lbl_main.Text = frmReport_RUC_Headline

            lab_F_options.Text = frmReport_RUC_F_option

            ' The seven static labels are captions for the value labels that SetData fills in.
            lbl_Stat1.Text = str_PT_UKUPNO_POPUST
            lbl_Stat2.Text = str_PT_NABAVA_VPC
            lbl_Stat3.Text = str_PT_PRODAJA_VPC
            lbl_Stat4.Text = str_PT_PRODAJA_MPC
            lbl_Stat5.Text = str_PT_UKUPNO_RUC
            lbl_Stat6.Text = str_PT_GRUPA_ARTIKALA
            lbl_Stat7.Text = str_PT_ARTIKAL


            'Buttons Set strings

            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Tisak.Text = str_Btn_ISPIS

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937004" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "SET DATA"

    ''' <summary>
    ''' Binds a finished report object to the form: it stores the reference, fills the period and
    ''' filter labels, binds the grid, applies the default sort and shows totals and the row count.
    ''' Calling it again replaces the object and resets the sort to option 1.
    ''' </summary>
    Public Sub SetData(inObj As cls_sklad_REPORT_Ruc)

        Try

            Me.Var_CurObj = inObj

            Dim xstr_date As String = str_ZA_PERIOD & " "

            ' Both dates are formatted day.month.year with two-digit day and month, joined by " -
            ' ".
            xstr_date = xstr_date & inObj.Query_Obj.var_Time_Start.ToString("dd.MM.yyyy") & " - " & inObj.Query_Obj.var_Time_End.ToString("dd.MM.yyyy")

            lbl_period.Text = xstr_date


            ' An ID of -1 means no group filter was set, so a dash is shown instead of a name.
            If inObj.Query_Obj.var_GrupaArtikala_ID <> -1 Then
                lbl_grupa_artikala.Text = inObj.Query_Obj.var_GrupaArtikala_Name
            Else
                lbl_grupa_artikala.Text = "-"
            End If

            ' Same -1 convention for the article filter.
            If inObj.Query_Obj.var_Artikal_ID <> -1 Then
                lbl_artikal.Text = inObj.Query_Obj.var_Artikal_Name
            Else
                lbl_artikal.Text = "-"
            End If

            'BIND SOURCE
            Me.UltraGrid_Main.DataSource = Var_CurObj.Result_DView

            ' Forces the article code order on every bind. This comes after the grid is bound so
            ' the label and description are filled for the data now shown.
            Var_CurObj.SortBy_Index = 1
            Call Apply_SortByCurrentIndex()

            'SHOWING TOTALS

            lbl_TOTAL_POPUST.Text = inObj.UKUPNO_popust_mpc.ToString("####,##0.00")
            ' "####,##0.00" gives grouped thousands and two decimals, e.g. 1234567.5 becomes
            ' 1,234,567.50 and 0 becomes 0.00. The group and decimal symbols follow the current
            ' culture.
            lbl_TOTAL_NABAVA_VPC.Text = inObj.UKUPNO_nabava_vpc.ToString("####,##0.00")
            lbl_TOTAL_PRODAJA_VPC.Text = inObj.UKUPNO_prodaja_vpc.ToString("####,##0.00")
            lbl_TOTAL_PRODAJA_MPC.Text = inObj.UKUPNO_prodaja_mpc.ToString("####,##0.00")
            lbl_TOTAL_RUC.Text = inObj.UKUPNO_ruc.ToString("####,##0.00")

            ' Shows the number of grid rows present right after binding, under the grid caption.
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & UltraGrid_Main.Rows.Count


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937005" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "  --  FORM DISPLAY  --  "

    ''' <summary>
    ''' Applies the skin styling to each control, then switches between two layouts by program type.
    ''' PC mode hides all on-screen buttons and shows the function key hint; any other type does the
    ''' opposite.
    ''' </summary>
    Private Sub Display_GUI()

        Try

            'Color of the form background

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'Labels
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            ' The period and sort labels share the count style, not the static label style.
            SET_GUI_FORMS_LABEL_COUNT(lbl_period)
            SET_GUI_FORMS_LABEL_COUNT(lbl_SortBy)

            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat5)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat6)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat7)

            ' Value labels for totals and filters use the main style, which sets them apart from
            ' their static captions.
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_POPUST)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_NABAVA_VPC)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_PRODAJA_VPC)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_PRODAJA_MPC)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_RUC)

            SET_GUI_FORMS_LABEL_MAIN(lbl_grupa_artikala)
            SET_GUI_FORMS_LABEL_MAIN(lbl_artikal)

            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)

            ' Grid styling happens here. Column captions and widths are set later in
            ' InitializeLayout, once data is bound.
            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'Podesavanje prema tipu rada Desktop ili Server
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' The grid fills the form and both button panels are hidden, so on PC only the
                ' keyboard handler drives sorting, printing and closing.
                UltraGrid_Main.Dock = DockStyle.Fill
                UltraButton_Redoslijed.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                Panel_Buttons_UpDown.Visible = False

                Panel_Bottom_Buttons.Visible = False
                lab_F_options.Visible = True
            Else

                ' On non-PC types every button and both panels are shown and the F-key hint is
                ' hidden, because the buttons give the same actions.
                UltraButton_Redoslijed.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True
                Panel_Buttons_UpDown.Visible = True
                Panel_Bottom_Buttons.Visible = True
                lab_F_options.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937006" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "  --  GRID BUTTONS  --  "

    ''' <summary>
    ''' One handler serves all four navigation buttons. It passes the clicked button's Name to the
    ''' shared grid helper, so renaming one of these buttons in the designer changes the value the
    ''' helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click

        Try
            ' The implicit cast from Object assumes the sender is this button type; any other
            ' sender throws and is logged.
            Dim xButton As Infragistics.Win.Misc.UltraButton = sender
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, xButton.Name)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937007" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "  -- (FOOTER BUTTON) BUTTON CLICK  --  "

    ''' <summary>
    ''' Button path for the sort dialog, identical to F2.
    ''' </summary>
    Private Sub UltraButton_Redoslijed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Redoslijed.Click

        Try

            StartOption_REDOSLIJED()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937008" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Button path for output, identical to F7.
    ''' </summary>
    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click

        Try

            StartOption_TISAK()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937009" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Button path for closing, identical to Escape; setting DialogResult closes a modal form.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click

        Try

            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937010" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "  --  GRID ITERACTION  --  "

    ''' <summary>
    ''' Keeps the active row also selected, so the highlight follows the row moved to by keys or the
    ''' navigation buttons. If there is no active row the access throws and is only logged.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate

        Try

            Me.UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937011" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs when the grid gets its data. It first applies the blanket column setup, then configures
    ''' each report column with its caption, number format, width, alignment and a trailing integer
    ''' that runs 0 to 16 in listing order. The blanket call must come first so it does not undo the
    ''' per-column settings.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout

        Try

            'SET ALL COLUMNS AS INVISIBLE OPTION

            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            ' Hides the band header but keeps column headers.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Two header lines are needed because most captions below join two words with
            ' vbNewLine.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            'SET DEFAULT BOLD FONT

            UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            ' Header text is not bold and is set to 8 points, so the two-line captions fit the
            ' narrow widths used below.
            UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 8

            ' Text columns pass an empty format string and align left; the numeric columns further
            ' down use "N2" and align right.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA & vbNewLine & str_GridHeader_ARTIKLA, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "syak_name", str_GridHeader_KATEGORIJA & vbNewLine & str_GridHeader_ARTIKLA, "", 60, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA & vbNewLine & str_GridHeader_ARTIKLA, "", 56, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV & vbNewLine & str_GridHeader_ARTIKLA, "", 130, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)

            ' "N2" shows two decimals with grouping, e.g. 1500 shows as 1,500.00 in a culture
            ' using those symbols.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_prodana_kolicina", str_GridHeader_PRODANA & vbNewLine & str_GridHeader_KOLICINA, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_pros_nabavna_vpc", str_GridHeader_PROS & vbNewLine & str_GridHeader_NAB_VPC, "N2", 62, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_nabava_vpc", str_GridHeader_UKUPNO & vbNewLine & str_GridHeader_NABAVA_VPC, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_prod_cijena_vpc", str_GridHeader_PRODAJNA & vbNewLine & str_GridHeader_CIJENA_VPC, "N2", 62, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_prodaja_vpc", str_GridHeader_UKUPNO & vbNewLine & str_GridHeader_PRODAJA_VPC, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_prodaja_pdv", str_GridHeader_UKUPNO & vbNewLine & str_GridHeader_PRODAJA_PDV, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)
            ' The only caption here without a line break, so it takes one of the two header lines.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_pov_nak", str_GridHeader_POV_NAK, "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 10)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_prod_cijena_mpc", str_GridHeader_PRODAJNA & vbNewLine & str_GridHeader_CIJENA_MPC, "N2", 62, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 11)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_prodaja_mpc", str_GridHeader_UKUPNO & vbNewLine & str_GridHeader_PRODAJA_MPC, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 12)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_ruc", str_GridHeader_UKUPNO & vbNewLine & str_GridHeader_RUC, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 13)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_popust_mpc", str_GridHeader_UKUPNO & vbNewLine & str_GridHeader_POPUST_MPC, "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 14)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_postotak", str_GridHeader_PDV & vbNewLine & str_GridHeader_PERCENT, "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 15)

            ' Last configured column, with trailing value 16.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_ruc_percent", str_GridHeader_RUC & vbNewLine & str_GridHeader_PERCENT, "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 16)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937012" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "  --  OTHER PANEL  --  "

    ''' <summary>
    ''' Splits the panel height between four stacked buttons with a fixed gap between them. For
    ''' example, a height of 200 and a gap of 4 gives (200 − 3×4)/4 = 47, so the tops are at 0, 51,
    ''' 102 and 153 and the last button ends at 200.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try

            'Globalni razmak

            Dim VAR_PanelButtonsGrid As Panel = Panel_Buttons_UpDown

            Dim xLine_Total As Integer = 4
            Dim xTotal_HEIGHT As Integer = VAR_PanelButtonsGrid.Height
            ' CInt rounds the division, so heights that don't divide evenly can leave a pixel or
            ' two at the bottom. For example, 201 gives 47.25, which becomes 47.
            Dim sirinaButtona As Integer = CInt((xTotal_HEIGHT - (xLine_Total - 1) * var_RazmakIzmedjuBotuna) / xLine_Total)

            UltraButton_page_up.Height = sirinaButtona
            UltraButton_up.Height = sirinaButtona
            UltraButton_down.Height = sirinaButtona
            UltraButton_page_down.Height = sirinaButtona

            ' Only Y changes; each button keeps the X position set in the designer.
            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0 * sirinaButtona + 0 * var_RazmakIzmedjuBotuna)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, 1 * sirinaButtona + 1 * var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, 2 * sirinaButtona + 2 * var_RazmakIzmedjuBotuna)
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, 3 * sirinaButtona + 3 * var_RazmakIzmedjuBotuna)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937013" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "  --  REDOSLIJED  --  "

    ''' <summary>
    ''' Opens the sort selection dialog filled from GetOrderDatatable. Only an OK result reads the
    ''' chosen row's SortIndex and reapplies the sort; any other result leaves the current order
    ''' unchanged.
    ''' </summary>
    Public Sub StartOption_REDOSLIJED()

        Try

            Dim memFrm_REDOSLIJED As New frm_Pub_LIST_SELECT_SORTBY

            memFrm_REDOSLIJED.SetData(Me.GetOrderDatatable)

            memFrm_REDOSLIJED.ShowDialog()

            If memFrm_REDOSLIJED.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Reads the selected row kept by the dialog. If no row was selected, this access
                ' throws and is logged, and the sort stays as it was.
                Var_CurObj.SortBy_Index = CInt(memFrm_REDOSLIJED.sel_SortByRow.Cells("SortIndex").Value)
                Call Apply_SortByCurrentIndex()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937014" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region "  --  TISAK --  "

    ''' <summary>
    ''' Entry point for every output path. It does nothing when there is no result view or it has no
    ''' rows. Otherwise it asks for an output type and dispatches on index 1 to 5; any other index
    ''' does nothing.
    ''' </summary>
    Public Sub StartOption_TISAK()

        Try
            'PRVO PROVJERA ZA NULL
            If Var_CurObj.Result_DView Is Nothing Then  'NULL CHECK
                Exit Sub
            End If

            If Var_CurObj.Result_DView.Count = 0 Then 'Table doesn't have any rows
                Exit Sub
            End If


            Dim memFrm_Print_SELECT As New frm_Pub_PRINT_SELECT
            memFrm_Print_SELECT.ShowDialog()

            ' Repaints this form and processes pending messages so the area the chooser covered is
            ' redrawn before a possibly slow output step starts.
            Me.Refresh()
            Application.DoEvents()

            Select Case memFrm_Print_SELECT.v_Selected_Index

                Case 1
                    StartOption_PRINT_POS()

                Case 2
                    StartOption_PRINT_A4()

                Case 3
                    StartOption_CREATE_PDF()

                Case 4
                    StartOption_CREATE_EXCEL()

                Case 5
                    StartOption_EMAIL_SEND()

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937015" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The POS print form receives the configured POS printer and the RUC total when created, then
    ''' the report object and print index before it is shown.
    ''' </summary>
    Public Sub StartOption_PRINT_POS()

        Try

            ' Only UKUPNO_ruc is passed to the constructor here; the other figures reach the print
            ' form through the report object.
            Dim xPrintObj As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Var_CurObj.UKUPNO_ruc)

            xPrintObj.SetPrintObjectAndIndex(Var_CurObj, Enum_PrintIndex.PRINT_SKLADISTE_RUC)
            xPrintObj.ShowDialog()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937016" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The A4 form is given its data through StartPrint before ShowDialog, so it is ready when it
    ''' appears.
    ''' </summary>
    Public Sub StartOption_PRINT_A4()

        Try

            Dim memFrm_PRINT_A4 As New frm_Pub_PRINT_A4

            memFrm_PRINT_A4.StartPrint(Var_CurObj, Enum_PrintIndex.PRINT_SKLADISTE_RUC)
            memFrm_PRINT_A4.ShowDialog()


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937017" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the document header as "&lt;business space&gt;_&lt;device&gt; &lt;report title&gt;
    ''' &lt;start yyyyMMdd&gt;-&lt;end yyyyMMdd&gt;" from trimmed configuration values and the query
    ''' dates. The same pattern is repeated in the Excel and email methods. Unlike most handlers
    ''' here, errors are also shown to the user.
    ''' </summary>
    Public Sub StartOption_CREATE_PDF()

        Try

            'Podatci od tvrtke Full NAME printanje
            Dim xItemHeaderPDF As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_RUC & " " & Var_CurObj.Query_Obj.var_Time_Start.ToString("yyyyMMdd") & "-" & Var_CurObj.Query_Obj.var_Time_End.ToString("yyyyMMdd")
            Call mod_print_pdf_CREATE_PDF( _
                                           Enum_PrintIndex.PRINT_SKLADISTE_RUC, _
                                           xItemHeaderPDF, _
                                           Var_CurObj)

        Catch ex As Exception
            Dim memFrmMsgBox_Print As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            memFrmMsgBox_Print.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937018" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub StartOption_CREATE_EXCEL()

        Try

            ' Same header pattern as the PDF method. Here it is also the base for the default file
            ' name and is passed to the sheet export as its header.
            Dim xItemHeaderPDF As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_RUC & " " & Var_CurObj.Query_Obj.var_Time_Start.ToString("yyyyMMdd") & "-" & Var_CurObj.Query_Obj.var_Time_End.ToString("yyyyMMdd")

            Dim memStr As String

            memStr = xItemHeaderPDF
            ' The name is lowercased first, so the following helper only affects the first letter.
            memStr = memStr.ToLower
            memStr = mod_PUBLIC_FUNCTIONS.mod_public_Get_String_UppercaseFirstLetter(memStr)
            memStr = mod_FORMAT_TEXT.mod_text_format_CORRECT_CROATIAN_LETTERS(memStr)

            ' Spaces become underscores before the extension is added, e.g. "Abc def" becomes
            ' "Abc_def.xls". The result is then passed through the file-name check helper before
            ' it is offered in the dialog.
            memStr = memStr.Replace(" ", "_")
            memStr = memStr & ".xls"

            Dim xFileName_Return As String = ""
            Dim xExtension As String = "xls"
            Dim xFileName As String = mod_PUBLIC_FUNCTIONS.mod_public_Check_And_CorrectFileName(memStr)

            Dim xSaveFileDialog As New SaveFileDialog
            xSaveFileDialog.DefaultExt = "." & xExtension
            xSaveFileDialog.Filter = xExtension & " Files|*." & xExtension
            xSaveFileDialog.FileName = xFileName

            ' Starts the save dialog in the custom default folder only when that setting is not
            ' empty; otherwise the dialog uses its own default location.
            If mod_CUSTOM.mod_custom_CALVATEC_DEFAULT_FOLDER <> "" Then xSaveFileDialog.InitialDirectory = mod_CUSTOM.mod_custom_CALVATEC_DEFAULT_FOLDER

            If xSaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                xFileName_Return = xSaveFileDialog.FileName
            Else
                Exit Sub
            End If

            ' Extra guard so nothing is exported if the dialog returned OK with no name.
            If xFileName_Return = "" Then Exit Sub

            ' Exports from the grid control, not from Var_CurObj. The sheet therefore follows the
            ' grid as it is currently set up, including its current sort.
            ExcelExporterObj.mod_excel_SAVE(UltraGrid_Main, xFileName_Return, "BLUE POS SHEET", xItemHeaderPDF)

            ' When the open-after-export option is on, the user is asked whether to open the file;
            ' otherwise only an information box confirms the path.
            If varConfig_PRINT_OPTIONS.Config_OPEN_FILE_AFTER_PRINT_XLS Then
                Dim memFrmMsgBox_Question As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & xFileName_Return & ". " & str_DA_LI_ZELITE_OTVORITI_DATOTEKU, Enum_MessageBox.MSG_QUESTION)
                memFrmMsgBox_Question.ShowDialog()

                If memFrmMsgBox_Question.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' Opening goes through the shell's associated program. It has its own Try, so
                    ' a failed open is reported without being logged as an export failure.
                    Try
                        Process.Start(xFileName_Return)
                    Catch exOpen As Exception
                        Dim memFrmMsgBox_Open As New frm_Pub_MESSAGEBOX(exOpen.Message, Enum_MessageBox.MSG_ERROR)
                        memFrmMsgBox_Open.ShowDialog()
                    End Try
                End If
            Else
                Dim memFrmMsgBox_Info As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & xFileName_Return & ".", Enum_MessageBox.MSG_INFO)
                memFrmMsgBox_Info.ShowDialog()
            End If


        Catch ex As Exception
            Dim memFrmMsgBox_Print As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            memFrmMsgBox_Print.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937019" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the report by email using the same header pattern as the PDF and Excel paths. Errors
    ''' are shown to the user as well as logged.
    ''' </summary>
    Public Sub StartOption_EMAIL_SEND()

        Try

            Dim xItemHeaderPDF As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_RUC & " " & Var_CurObj.Query_Obj.var_Time_Start.ToString("yyyyMMdd") & "-" & Var_CurObj.Query_Obj.var_Time_End.ToString("yyyyMMdd")
            Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_RUC, xItemHeaderPDF, Var_CurObj)

        Catch ex As Exception
            Dim memFrmMsgBox_Print As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            memFrmMsgBox_Print.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("51937020" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

End Class
