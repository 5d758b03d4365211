' Shows a warehouse report from a cls_sklad_REPORT_Ruc object: a grid of per-article rows, plus
' labels for the period, the article and group filters, and the totals. It also lets the user
' reorder the rows and send the report to several outputs. The constructor styles the form and
' sets its captions. The caller then passes the report object to SetData, which stores it in
' Var_CurObj, binds the grid to its Result_DView, applies sort index 1 and fills the totals. F2 or
' the Redoslijed button opens a sort dialog fed by GetOrderDatatable, whose SortIndex values are
' the cases of Apply_SortByCurrentIndex. F7 or the Tisak button opens a print-choice dialog and
' dispatches to the POS, A4, PDF, Excel or email routine, each working on Var_CurObj. Every method
' catches its own exceptions and logs them under a distinct numeric code, so SetData must run
' before any sort or output action.
Imports Infragistics.Win.UltraWinGrid

Public Class frm_Skladiste_Report_RUC
    '===================================================================================================
    '=      PUBLIC   CLASSES     =======================================================================
    '===================================================================================================
    Public Var_CurObj As cls_sklad_REPORT_Ruc

    '===================================================================================================
    '=      New                  =======================================================================
    '===================================================================================================
    Public Sub New()
        ' InitializeComponent must run first because Display_GUI and SetAllStaticStrings both
        ' touch designer-created controls.
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            '---------------------------------------------------------------------------------------------------------
            Display_GUI()             'Sets all GUI(Colors, fonts ..)
            SetAllStaticStrings()
            '---------------------------------------------------------------------------------------------------------
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle    'Must be before mod_mdi_CREATE_FORMS
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None           'Must be before mod_mdi_CREATE_FORMS
            End If
            '---------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            ' Each handler logs its own numeric code followed by the full exception text. Nothing
            ' is rethrown, so a failure here leaves the form partly styled but still constructed.
            mod_log_ErrorFileWrite("51937000" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      KEY DOWN HANDLER     =======================================================================
    '===================================================================================================
    Private Sub frm_Skladiste_Report_RUC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' The keys mirror the on-screen buttons: F2 does what the Redoslijed button does, F7
            ' what Tisak does, and Escape what Cancel does. F8 and F9 are matched but do nothing.
            Select Case e.KeyCode
                Case Keys.F2
                    StartOption_REDOSLIJED()
                Case Keys.F7
                    StartOption_TISAK()
                Case Keys.F10
                    Call memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    Call memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    ' For a form shown with ShowDialog, setting DialogResult ends the modal loop,
                    ' so this closes the report and returns Cancel to the caller.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F8
                Case Keys.F9
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937001" _
                                & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      Get Ordered Datatable (SORTBY)    ==========================================================
    '===================================================================================================
    Public Function GetOrderDatatable() As DataTable
        ' Builds the list offered by the sort dialog. The SortIndex values 1 to 9 must match the
        ' Case numbers in Apply_SortByCurrentIndex, because the chosen row's SortIndex is written
        ' straight into SortBy_Index.
        Dim outResultTable As DataTable
        Try
            outResultTable = New DataTable
            outResultTable.Columns.Add("SortIndex", Type.GetType("System.Int32"))
            outResultTable.Columns.Add("SortByName", Type.GetType("System.String"))
            ' The index is given as the string "1" but lands in an Int32 column, since DataTable
            ' converts the value to the column type when the row is added.
            outResultTable.Rows.Add(New Object() {"1", str_SortBy_SIFRA_ARTIKLA})
            outResultTable.Rows.Add(New Object() {"2", str_SortBy_NAZIV_ARTIKLA})
            outResultTable.Rows.Add(New Object() {"3", str_SortBy_PRODANA_KOLICINA})
            outResultTable.Rows.Add(New Object() {"4", str_SortBy_UKUPNO_POPUST})
            outResultTable.Rows.Add(New Object() {"5", str_SortBy_PROS_NAB_VPC})
            outResultTable.Rows.Add(New Object() {"6", str_SortBy_PRODAJNA_CIJENA_MPC})
            outResultTable.Rows.Add(New Object() {"7", str_SortBy_UKUPNA_NABAVNA_VPC})
            outResultTable.Rows.Add(New Object() {"8", str_SortBy_UKUPNA_PRODAJNA_MPC})
            outResultTable.Rows.Add(New Object() {"9", str_SortBy_UKUPNO_RUC})
            GetOrderDatatable = outResultTable
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937002" _
                                & vbCrLf & ex.ToString)
            ' On failure the caller receives Nothing, and StartOption_REDOSLIJED passes that
            ' straight to the sort dialog.
            GetOrderDatatable = Nothing
        End Try
    End Function

    '===================================================================================================
    '=      Apply SortBy Current Index    ==============================================================
    '===================================================================================================
    Public Sub Apply_SortByCurrentIndex()
        Try
            ' Each case sets the DataView sort to one column, stores the same caption on the
            ' report object and shows it in the label. No DESC is given, so every order is
            ' ascending; for example, index 9 puts the smallest rest_ukupno_ruc first. An index
            ' outside 1 to 9 leaves the current sort and captions unchanged.
            Select Case Var_CurObj.SortBy_Index
                Case 1
                    ' The grid is bound to this same view, so changing Sort reorders the grid rows
                    ' directly. A column name that is missing from the view's table makes the
                    ' assignment throw, and the catch below logs it.
                    Var_CurObj.Result_DView.Sort = "ar_sifra"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA
                Case 2
                    Var_CurObj.Result_DView.Sort = "ar_naziv"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                Case 3
                    Var_CurObj.Result_DView.Sort = "rest_prodana_kolicina"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_PRODANA_KOLICINA
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_PRODANA_KOLICINA
                Case 4
                    Var_CurObj.Result_DView.Sort = "rest_ukupno_popust_mpc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_UKUPNO_POPUST
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_UKUPNO_POPUST
                Case 5
                    Var_CurObj.Result_DView.Sort = "rest_pros_nabavna_vpc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_PROS_NAB_VPC
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_PROS_NAB_VPC
                Case 6
                    Var_CurObj.Result_DView.Sort = "rest_prod_cijena_mpc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_PRODAJNA_CIJENA_MPC
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_PRODAJNA_CIJENA_MPC
                Case 7
                    Var_CurObj.Result_DView.Sort = "rest_ukupno_nabava_vpc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_UKUPNA_NABAVNA_VPC
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_UKUPNA_NABAVNA_VPC
                Case 8
                    Var_CurObj.Result_DView.Sort = "rest_ukupno_prodaja_mpc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_UKUPNA_PRODAJNA_MPC
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_UKUPNA_PRODAJNA_MPC
                Case 9
                    Var_CurObj.Result_DView.Sort = "rest_ukupno_ruc"
                    Var_CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_UKUPNO_RUC
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_UKUPNO_RUC
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937003" _
                                & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' The window caption and the headline label share one string, and the F-key hint text
            ' is set even on layouts where that label is later hidden.
            Me.Text = frmReport_RUC_Headline
            lbl_main.Text = frmReport_RUC_Headline
            lab_F_options.Text = frmReport_RUC_F_option

            'Caption
            lbl_Stat1.Text = str_PT_UKUPNO_POPUST
            ' Caption labels are numbered independently of their value labels: lbl_Stat1 goes with
            ' the discount total, lbl_Stat4 with the MPC sales total, and so on.
            lbl_Stat2.Text = str_PT_NABAVA_VPC
            lbl_Stat3.Text = str_PT_PRODAJA_VPC
            lbl_Stat4.Text = str_PT_PRODAJA_MPC
            lbl_Stat5.Text = str_PT_UKUPNO_RUC
            lbl_Stat6.Text = str_PT_GRUPA_ARTIKALA
            lbl_Stat7.Text = str_PT_ARTIKAL
            lbl_Stat8.Text = str_PT_PRODAJA_PDV

            'Buttons
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Tisak.Text = str_Btn_ISPIS
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937004" _
                                & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      Public SetData     =========================================================================
    '===================================================================================================
    Public Sub SetData(ByVal inObj As cls_sklad_REPORT_Ruc)
        Try
            ' Stored first because Apply_SortByCurrentIndex, called a few lines below, reads
            ' Var_CurObj rather than inObj.
            Var_CurObj = inObj

            ' Both period ends are shown as day.month.year with a four-digit year, joined by " -
            ' ".
            lbl_period.Text = str_ZA_PERIOD + " " + inObj.Query_Obj.var_Time_Start.ToString("dd.MM.yyyy") + " - " + inObj.Query_Obj.var_Time_End.ToString("dd.MM.yyyy")
            ' An ID of -1 means no filter on that field, so a dash is shown instead of a name.
            If inObj.Query_Obj.var_GrupaArtikala_ID <> -1 Then
                lbl_grupa_artikala.Text = inObj.Query_Obj.var_GrupaArtikala_Name
            Else
                lbl_grupa_artikala.Text = "-"
            End If
            If inObj.Query_Obj.var_Artikal_ID <> -1 Then
                lbl_artikal.Text = inObj.Query_Obj.var_Artikal_Name
            Else
                lbl_artikal.Text = "-"
            End If
            ' Binding triggers the grid's InitializeLayout handler, which sets up the columns for
            ' the new view.
            UltraGrid_Main.DataSource = Var_CurObj.Result_DView
            ' The sort is reset to article code on every call, so calling SetData again discards
            ' any order the user chose.
            Var_CurObj.SortBy_Index = 1
            Apply_SortByCurrentIndex()

            '-----------------------------------------------------------------------------------------------------------------------
            lbl_TOTAL_POPUST.Text = inObj.UKUPNO_popust_mpc.ToString("####,##0.00")
            lbl_TOTAL_NABAVA_VPC.Text = inObj.UKUPNO_nabava_vpc.ToString("####,##0.00")
            lbl_TOTAL_PRODAJA_VPC.Text = inObj.UKUPNO_prodaja_vpc.ToString("####,##0.00")
            lbl_TOTAL_PRODAJA_PDV.Text = inObj.UKUPNO_prodaja_pdv.ToString("####,##0.00")
            lbl_TOTAL_PRODAJA_MPC.Text = inObj.UKUPNO_prodaja_mpc.ToString("####,##0.00")
            lbl_TOTAL_RUC.Text = inObj.UKUPNO_ruc.ToString("####,##0.00")

            '-----------------------------------------------------------------------------------------------------------------------
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & UltraGrid_Main.Rows.Count
            '-----------------------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937005" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      Display GUI (Font style, colors)     =======================================================
    '===================================================================================================
    Private Sub Display_GUI()
        Try
            ' Colours and fonts come from the shared skin object, so this form follows the same
            ' theme as the rest of the application.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_COUNT(lbl_period)
            SET_GUI_FORMS_LABEL_COUNT(lbl_SortBy)
            '---------------------------------------------------------
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat5)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat6)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat7)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat8)
            '---------------------------------------------------------
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_POPUST)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_NABAVA_VPC)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_PRODAJA_VPC)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_PRODAJA_PDV)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_PRODAJA_MPC)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL_RUC)

            SET_GUI_FORMS_LABEL_MAIN(lbl_grupa_artikala)
            SET_GUI_FORMS_LABEL_MAIN(lbl_artikal)
            '---------------------------------------------------------
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)
            '-------------------------------------------
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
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
                lab_F_options.Visible = True          'visible only for PC
            Else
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
            mod_log_ErrorFileWrite("51937006" _
                                & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      UltraButton_NAVIGATION_Click     ===========================================================
    '===================================================================================================
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            Dim CurBtn As Infragistics.Win.Misc.UltraButton
            ' One handler serves all four scroll buttons. The button's Name is what the helper
            ' receives, so renaming one of these controls changes what the helper is given.
            CurBtn = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CurBtn.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937007" _
                                & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      UltraButton_Redoslijed_Click   =============================================================
    '===================================================================================================
    Private Sub UltraButton_Redoslijed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            StartOption_REDOSLIJED()
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937008" _
                                & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      UltraButton_Tisak_Click     ================================================================
    '===================================================================================================
    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            StartOption_TISAK()
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937009" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      UltraButton_Cancel_Click     ===============================================================
    '===================================================================================================
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937010" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      UltraGrid_Main_AfterRowActivate       ======================================================
    '===================================================================================================
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Makes the activated row also the selected one so it is highlighted. If there is no
            ' active row, the resulting exception is caught and logged.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937011" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      UltraGrid_Main_InitializeLayout       ======================================================
    '===================================================================================================
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' This is applied to every column before the listed ones are configured, so any column
            ' of the view not named below keeps only the state this call gives it.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            'HIDE HEADER
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Two header lines are needed because most captions are two strings joined by vbCrLf;
            ' the one-line PDV group caption simply leaves the second line empty.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 8.0!

            '========================================================================================================================
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA & vbCrLf & str_GridHeader_ARTIKLA, "", 56, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV & vbCrLf & str_GridHeader_ARTIKLA, "", 130, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "syak_name", str_GridHeader_KATEGORIJA & vbCrLf & str_GridHeader_ARTIKLA, "", 60, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA & vbCrLf & str_GridHeader_ARTIKLA, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", str_GridHeader_PDV_GRUPA, "", 78, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_postotak", str_GridHeader_PDV & vbCrLf & str_GridHeader_PERCENT, "N2", 30, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            '---------------------------------------------------------------------------------------------------------------------------------------------------
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_pov_nak", str_GridHeader_POV_NAK, "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_pros_nabavna_vpc", str_GridHeader_PROS & vbCrLf & str_GridHeader_NAB_VPC, "N2", 62, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_prod_cijena_vpc", str_GridHeader_PRODAJNA & vbCrLf & str_GridHeader_CIJENA_VPC, "N2", 62, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_prod_cijena_mpc", str_GridHeader_PRODAJNA & vbCrLf & str_GridHeader_CIJENA_MPC, "N2", 62, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_prodana_kolicina", str_GridHeader_PRODANA & vbCrLf & str_GridHeader_KOLICINA, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 10)
            '---------------------------------------------------------------------------------------------------------------------------------------------------
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_popust_mpc", str_GridHeader_UKUPNO & vbCrLf & str_GridHeader_POPUST_MPC, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 11)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_nabava_vpc", str_GridHeader_UKUPNO & vbCrLf & str_GridHeader_NABAVA_VPC, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 12)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_prodaja_vpc", str_GridHeader_UKUPNO & vbCrLf & str_GridHeader_PRODAJA_VPC, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 13)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_prodaja_pdv", str_GridHeader_UKUPNO & vbCrLf & str_GridHeader_PRODAJA_PDV, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 14)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_prodaja_mpc", str_GridHeader_UKUPNO & vbCrLf & str_GridHeader_PRODAJA_MPC, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 15)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rest_ukupno_ruc", str_GridHeader_UKUPNO & vbCrLf & str_GridHeader_RUC, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 16)
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937012" _
                                     & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      Panel_Buttons_UpDown_Resize   ==============================================================
    '===================================================================================================
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim NumOfButtons As Integer
            Dim HeightOfPanel As Integer
            Dim HeightOfButton As Integer

            ' The four scroll buttons share the panel height equally, with var_RazmakIzmedjuBotuna
            ' pixels between neighbours and none at the top or bottom.
            NumOfButtons = 4
            HeightOfPanel = Panel_Buttons_UpDown.Height
            ' Example: a panel 200 high with a gap of 4 gives (200 - 3*4) / 4 = 47, so the tops
            ' fall at 0, 51, 102 and 153. The "/" operator yields a Double that is rounded to the
            ' nearest Integer on assignment, with ties going to even, so 47.5 becomes 48.
            HeightOfButton = ((HeightOfPanel - ((NumOfButtons - 1) * var_RazmakIzmedjuBotuna)) / NumOfButtons)

            UltraButton_page_up.Height = HeightOfButton
            UltraButton_up.Height = HeightOfButton
            UltraButton_down.Height = HeightOfButton
            UltraButton_page_down.Height = HeightOfButton

            ' Only the vertical positions are recomputed; each button keeps its designer X
            ' position.
            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, (1 * (HeightOfButton + var_RazmakIzmedjuBotuna)))
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, (2 * HeightOfButton + 2 * var_RazmakIzmedjuBotuna))
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, (3 * HeightOfButton + 3 * var_RazmakIzmedjuBotuna))
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937013" _
                                   & vbCrLf & ex.ToString)
        End Try
    End Sub

    '===================================================================================================
    '=      START OPTION     ===========================================================================
    '===================================================================================================
    Public Sub StartOption_REDOSLIJED()
        ' Opens the sort dialog with the nine choices from GetOrderDatatable.
        Dim objForm As frm_Pub_LIST_SELECT_SORTBY
        Try
            objForm = New frm_Pub_LIST_SELECT_SORTBY
            objForm.SetData(GetOrderDatatable)
            objForm.ShowDialog()
            If objForm.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The SortIndex cell of the row the dialog returns becomes the new index; CInt
                ' converts the boxed cell value. Any result other than OK leaves the current order
                ' untouched.
                Var_CurObj.SortBy_Index = CInt(objForm.sel_SortByRow.Cells("SortIndex").Value)
                Apply_SortByCurrentIndex()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937014" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_TISAK()
        Dim objForm As frm_Pub_PRINT_SELECT
        Dim Result_Selected_Index As Integer
        Try
            '----------------------------------------
            If Var_CurObj.Result_DView Is Nothing Then Exit Sub
            If Var_CurObj.Result_DView.Count = 0 Then Exit Sub
            '----------------------------------------
            objForm = New frm_Pub_PRINT_SELECT
            objForm.ShowDialog()
            ' Repaints the report and processes pending messages so the area behind the closed
            ' dialog is redrawn before a possibly slow output starts.
            Me.Refresh()
            Application.DoEvents()
            Result_Selected_Index = objForm.v_Selected_Index

            ' Values 1 to 5 select POS print, A4 print, PDF, Excel or email; any other value, such
            ' as one left when no choice was made, does nothing.
            Select Case Result_Selected_Index
                Case 1 : StartOption_PRINT_POS()
                Case 2 : StartOption_PRINT_A4()
                Case 3 : StartOption_CREATE_PDF()
                Case 4 : StartOption_CREATE_EXCEL()
                Case 5 : StartOption_EMAIL_SEND()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937015" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_POS()
        Dim objForm As frm_Pub_PRINT_POS
        Try
            ' The POS print form is given the configured POS printer and the UKUPNO_ruc total, and
            ' the print index tells it which report layout to use for the object.
            objForm = New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Var_CurObj.UKUPNO_ruc)
            objForm.SetPrintObjectAndIndex(Var_CurObj, Enum_PrintIndex.PRINT_SKLADISTE_RUC)
            objForm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937016" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_A4()
        Dim objForm As frm_Pub_PRINT_A4
        Try
            objForm = New frm_Pub_PRINT_A4()
            ' The report object and print index are passed before the dialog opens, so the dialog
            ' has them when it is shown.
            objForm.StartPrint(Var_CurObj, Enum_PrintIndex.PRINT_SKLADISTE_RUC)
            objForm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("51937017" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_PDF()
        Dim CurFileName_No_Ext As String
        Dim objForm_Msg As frm_Pub_MESSAGEBOX
        Try
            ' The file name without extension is the two configuration values, trimmed and joined
            ' by an underscore, then a space, the report title, a space, and the start and end
            ' dates as yyyyMMdd joined by a hyphen. The same rule is used for Excel and email.
            CurFileName_No_Ext = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_RUC & " " & Var_CurObj.Query_Obj.var_Time_Start.ToString("yyyyMMdd") & "-" & Var_CurObj.Query_Obj.var_Time_End.ToString("yyyyMMdd")
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_RUC, CurFileName_No_Ext, Var_CurObj)
        Catch ex As Exception
            ' Unlike the other handlers, the three file outputs show the exception message to the
            ' user in the application's message box before logging it.
            objForm_Msg = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            objForm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("51937018" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Dim CurFileName_No_Ext As String
        Dim objForm_Msg As frm_Pub_MESSAGEBOX
        Try
            CurFileName_No_Ext = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_RUC & " " & Var_CurObj.Query_Obj.var_Time_Start.ToString("yyyyMMdd") & "-" & Var_CurObj.Query_Obj.var_Time_End.ToString("yyyyMMdd")
            ' Excel is the only output that also receives the grid, alongside the report object.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_RUC, CurFileName_No_Ext, Var_CurObj, UltraGrid_Main)
        Catch ex As Exception
            objForm_Msg = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            objForm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("51937019" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL_SEND()
        Dim CurFileName_No_Ext As String
        Dim objForm_Msg As frm_Pub_MESSAGEBOX
        Try
            CurFileName_No_Ext = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_RUC & " " & Var_CurObj.Query_Obj.var_Time_Start.ToString("yyyyMMdd") & "-" & Var_CurObj.Query_Obj.var_Time_End.ToString("yyyyMMdd")
            ' The email routine receives the same file name and report object as the PDF routine.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_RUC, CurFileName_No_Ext, Var_CurObj)
        Catch ex As Exception
            objForm_Msg = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            objForm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("51937020" _
                                    & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
