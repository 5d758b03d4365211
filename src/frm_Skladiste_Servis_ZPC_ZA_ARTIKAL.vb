' Shows, in a grid, the ZPC rows for one article over a date range: ZPC number and time, old and
' new VPC and MPC prices, old and new tax group names, warehouse quantity and zaduzenje amounts.
' The constructor styles the controls, sets their texts and the border; the caller then passes a
' cls_sklad_SERVIS_Zpc_Za_Artikal to SetData, whose result_DView feeds the grid and which
' Var_CurObj keeps for all later actions. Keys F7, Enter and Escape and the on-screen buttons lead
' to the same StartOption methods. StartOption_TISAK dispatches to one of five output methods by
' the index chosen in a selection dialog. Each method catches its own exceptions and logs them
' rather than passing them to callers.
Option Explicit On
Imports BluePOSM
Imports System.Data.SqlClient
Partial Public Class frm_Skladiste_Servis_ZPC_ZA_ARTIKAL

    'Current Object
    Public Var_CurObj As cls_sklad_SERVIS_Zpc_Za_Artikal

    'INITIALIZE
    Public Sub New()
        ' Order matters: InitializeComponent must create the controls before Display_GUI styles
        ' them and SetAllStaticStrings fills their text; no data is touched here, so the grid
        ' stays empty until SetData is called.
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Call Display_GUI()

            '-) Sva labele, natpisi i sav tekst za formu
            SetAllStaticStrings()

            ' With the program toolbar enabled the form gets a fixed single border; otherwise it
            ' is borderless and has no title bar or frame for the user to move or resize it by.
            If (varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True) Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            ' A failure here is only logged, so the form can still be shown partly set up; each
            ' catch in this class writes its own numeric code followed by a newline and the full
            ' exception text.
            Call mod_log_ErrorFileWrite("3994005000" & vbNewLine & ex.ToString)
        End Try

    End Sub

    'CHECK KEYS PREVIEW
    Private Sub frm_Skladiste_Report_ZPC_ZA_ARTIKAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' The keys run the same actions as the on-screen buttons, which matters on PC
            ' installs, where Display_GUI hides those buttons and the keys are the only way to
            ' reach them.
            Select Case e.KeyCode
                Case Windows.Forms.Keys.F7
                    Call StartOption_TISAK()

                ' Enter opens the ZPC document of the active grid row; with no active row
                ' StartOption_DETALJI_ZPC_DOKUMENTA does nothing.
                Case Windows.Forms.Keys.Enter
                    Call StartOption_DETALJI_ZPC_DOKUMENTA()

                ' Setting DialogResult closes the form when it was opened with ShowDialog and
                ' hands Cancel back to the caller.
                Case Windows.Forms.Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------
    'SUBS AND FUNCTIONS
    '------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------
    'SET ALL STATIC STRINGS
    '------------------------------------------------------------------------------------------------
    Public Sub SetAllStaticStrings()
        ' Fills the texts from global strings; it runs once from the constructor and is public, so
        ' a second call only writes the same texts again.
        Try
            '-) naslov forme
            Me.Text = frmReport_ZPC_Za_Artikal_HEADLINE
            ' The same headline goes to the window caption and to the title label inside the form,
            ' so it stays visible when the form is borderless and has no caption bar.
            Me.lbl_main.Text = frmReport_ZPC_Za_Artikal_HEADLINE

            '-) F opcije
            Me.lab_F_options.Text = frmReport_ZPC_Za_Artikal_F_option

            '-) Buttons
            Me.UltraButton_Tisak.Text = str_Btn_ISPIS
            ' Only the print and details buttons get text here; the cancel and navigation buttons
            ' keep whatever the designer gave them.
            Me.UltraButton_ZPC_Detalji.Text = str_Btn_DETALJI_ZPC_DOKUMENTA

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '=============================================================================================================================
    '=============================================================================================================================
    'SET DATA
    '=============================================================================================================================
    '=============================================================================================================================
    Public Sub SetData(ByVal inObj As cls_sklad_SERVIS_Zpc_Za_Artikal)
        ' Must be called before the user acts: the print and export options read Var_CurObj, which
        ' is Nothing until this runs, and the grid is empty until result_DView is bound.
        Try
            '-) Set inObj
            Me.Var_CurObj = inObj

            '-) period
            Me.lbl_period.Text = str_ZA_PERIOD & " " & inObj.var_selDay_START.ToString("dd.MM.yyyy") & " - " & inObj.var_selDay_END.ToString("dd.MM.yyyy")

            '-) artikal
            Me.lbl_Artikal.Text = str_PT_ARTIKAL & " " & inObj.var_ArticleObj.naziv

            '-) Data
            Me.UltraGrid_Main.DataSource = Var_CurObj.result_DView
        Catch ex As Exception
            ' A failure part-way, for example when var_ArticleObj is Nothing, leaves Var_CurObj
            ' already set but the grid not yet bound.
            Call mod_log_ErrorFileWrite("3994005003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    'DISPLAY GUI
    '------------------------------------------------------------------------------------------------
    Private Sub Display_GUI()
        ' Only styles controls and picks the layout by program type; it reads no data, which is
        ' why the constructor can call it before SetData.
        Try

            '-) Temeljna boja forme
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            '----------------------------------------------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------------------------------------------
            '-) Label Controls
            '----------------------------------------------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------------------------------------------
            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            ' The period and article labels share one style, separate from the headline and
            ' F-options styles.
            Call SET_GUI_FORMS_LABEL_COUNT(Me.lbl_period)
            Call SET_GUI_FORMS_LABEL_COUNT(Me.lbl_Artikal)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)

            '----------------------------------------------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------------------------------------------
            '-) Ultra Grid Box
            '----------------------------------------------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------------------------------------------
            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            '----------------------------------------------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------------------------------------------
            '-) Buttons
            '----------------------------------------------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------------------------------------------
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_ZPC_Detalji)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            ' The four navigation buttons are styled like the action buttons; their heights and
            ' positions are set later in Panel_Buttons_UpDown_Resize.
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            '-) Ako je PC onda nema tipki sa strane... treba forma biti preuzela
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then

                '-) Grid panel
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                '-) Visible property
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_ZPC_Detalji.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False
                ' Hiding both button panels while the grid is docked to fill lets the grid take
                ' the space the panels would use on PC installs.
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False

                '-) visible property control for label button UP, DOWN, NEXT, EXIT
                Me.lab_F_options.Visible = True

            Else
                '-) Visible property
                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_ZPC_Detalji.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True
                ' On other program types both panels and all buttons are shown and the hint label
                ' is hidden; the grid keeps its designer dock setting in this branch.
                Me.Panel_Buttons_UpDown.Visible = True
                Me.Panel_Bottom_Buttons.Visible = True

                '-) visible property control for label button UP, DOWN, NEXT, EXIT
                Me.lab_F_options.Visible = False

            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005004" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves all four navigation buttons; the sender is cast to UltraButton and its
    ''' Name is passed on, so renaming these buttons in the designer changes what
    ''' mod_ultra_grid_NavigateBtnPresseed receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click
        Try
            Dim inBtn = CType(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, inBtn.Name)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005005" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------
    'BUTTONS TISAK CLICK
    '------------------------------------------------------------------------------------------------
    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            ' Uses the same path as F7, so the empty-list check in StartOption_TISAK applies to
            ' both.
            Call StartOption_TISAK()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    'BUTTONS CANCEL CLICK
    '------------------------------------------------------------------------------------------------
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Same result as Escape in the KeyDown handler.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    'BUTTONS ZPC DETALJI CLICK
    '------------------------------------------------------------------------------------------------
    Private Sub UltraButton_ZPC_Detalji_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_ZPC_Detalji.Click
        Try

            ' Same path as the Enter key.
            Call StartOption_DETALJI_ZPC_DOKUMENTA()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    'GRID AFTER ROW ACTIVATE
    '------------------------------------------------------------------------------------------------
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Marks the newly active row as selected, so the highlighted row is the one that Enter
            ' and the details button open.
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    'GRID INITIALIZE LAYOUT
    '------------------------------------------------------------------------------------------------
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        ' Raised by the grid when SetData binds result_DView, so the column keys configured below
        ' must match that view's column names.
        Try
            ' mod_ultra_grid_SetAllColumns_Unvisible_NoEdit is applied to the whole grid first,
            ' and then twelve column keys are configured one by one; pcz_id_pk, which the details
            ' action reads, is not among them.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Two header lines match the captions below, most of which are two strings joined with
            ' vbNewLine.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            Me.UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            ' The Override turns off bold headers for all bands. Each call below passes the column
            ' key, caption, format string, width, two HAlign values and a position; positions run
            ' 0 to 11 in call order, the time column uses dd.MM.yyyy HH:mm and the amount columns
            ' use N2.
            Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False

            '-) Podesi kolonu
            '-) pcz_broj
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "pcz_broj", _
                                                   str_GridHeader_ZPC & vbNewLine & str_GridHeader_BROJ, _
                                                   "", _
                                                   64, _
                                                   Infragistics.Win.HAlign.Left, _
                                                   Infragistics.Win.HAlign.Left, _
                                                   0)

            '-) pcz_nadnevak
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "pcz_nadnevak", _
                                                   str_GridHeader_VRIJEME_ZPC, _
                                                   "dd.MM.yyyy HH:mm", _
                                                   140, _
                                                   Infragistics.Win.HAlign.Left, _
                                                   Infragistics.Win.HAlign.Left, _
                                                   1)


            '-) pcs_ar_old_price_vpc
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "pcs_ar_old_price_vpc", _
                                                   str_GridHeader_STARA_VPC_1 & vbNewLine & str_GridHeader_STARA_VPC_2, _
                                                   "N2", _
                                                   80, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   2)

            '-) gpdv_old_name
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "gpdv_old_name", _
                                                   str_GridHeader_STARA_PDV_GRUPA_1 & vbNewLine & str_GridHeader_STARA_PDV_GRUPA_2, _
                                                   "N2", _
                                                   86, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   3)

            '-) pcs_ar_old_price_mpc
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "pcs_ar_old_price_mpc", _
                                                   str_GridHeader_STARA_MPC_1 & vbNewLine & str_GridHeader_STARA_MPC_2, _
                                                   "N2", _
                                                   80, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   4)


            '-) pcs_ar_new_price_vpc
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "pcs_ar_new_price_vpc", _
                                                   str_GridHeader_NOVA_VPC_1 & vbNewLine & str_GridHeader_NOVA_VPC_2, _
                                                   "N2", _
                                                   80, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   5)


            '-) gpdv_new_name
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "gpdv_new_name", _
                                                   str_GridHeader_NOVA_PDV_GRUPA_1 & vbNewLine & str_GridHeader_NOVA_PDV_GRUPA_2, _
                                                   "N2", _
                                                   86, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   6)

            '-) pcs_ar_new_price_mpc
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "pcs_ar_new_price_mpc", _
                                                   str_GridHeader_NOVA_MPC_1 & vbNewLine & str_GridHeader_NOVA_MPC_2, _
                                                   "N2", _
                                                   80, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   7)

            '-) pcs_ar_kolicina_skladiste
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "pcs_ar_kolicina_skladiste", _
                                                   str_GridHeader_STANJE_NA_SKLADISTU_1 & vbNewLine & str_GridHeader_STANJE_NA_SKLADISTU_2, _
                                                   "N2", _
                                                   80, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   8)

            '-) pcs_ar_zaduzenje_vpc
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "pcs_ar_zaduzenje_vpc", _
                                                   str_GridHeader_ZADUZENJE_VPC_1 & vbNewLine & str_GridHeader_ZADUZENJE_VPC_2, _
                                                   "N2", _
                                                   80, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   9)

            '-) pcs_ar_zaduzenje_pdv
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "pcs_ar_zaduzenje_pdv", _
                                                   str_GridHeader_ZADUZENJE_PDV_1 & vbNewLine & str_GridHeader_ZADUZENJE_PDV_2, _
                                                   "N2", _
                                                   80, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   10)

            '-) pcs_ar_zaduzenje_mpc
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, _
                                                   "pcs_ar_zaduzenje_mpc", _
                                                   str_GridHeader_ZADUZENJE_MPC_1 & vbNewLine & str_GridHeader_ZADUZENJE_MPC_2, _
                                                   "N2", _
                                                   80, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   Infragistics.Win.HAlign.Center, _
                                                   11)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    'PANEL NAVI RESIZE
    '------------------------------------------------------------------------------------------------
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        ' Splits the panel height among the four stacked navigation buttons, with
        ' var_RazmakIzmedjuBotuna pixels between neighbours and none above the first or below the
        ' last.
        Try
            Dim FNumberOfButtons As Int32 = 4
            Dim _BtnHeight As Int32 = Me.Panel_Buttons_UpDown.Height
            ' Three gaps are subtracted before dividing by four. With a height of 400 and a gap of
            ' 10: (400 - 30) / 4 = 92.5, and CInt rounds half to even, giving 92.
            Dim _BtnNewHeight As Int32 = CInt((_BtnHeight - ((FNumberOfButtons - 1) * var_RazmakIzmedjuBotuna)) / FNumberOfButtons)

            '-) Height
            Me.UltraButton_page_up.Height = _BtnNewHeight
            Me.UltraButton_up.Height = _BtnNewHeight
            Me.UltraButton_down.Height = _BtnNewHeight
            Me.UltraButton_page_down.Height = _BtnNewHeight

            '-) Location
            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            ' Each button's top is one button height plus one gap below the previous one: with 92
            ' and 10 the tops are 0, 102, 204 and 306, so the last button ends at 398 and rounding
            ' leaves 2 pixels at the bottom.
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, (_BtnNewHeight + var_RazmakIzmedjuBotuna))
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, (2 * _BtnNewHeight + 2 * var_RazmakIzmedjuBotuna))
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, (3 * _BtnNewHeight + 3 * var_RazmakIzmedjuBotuna))

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------
    'DISPLAY DIALOG FORM ZPC DETALJI
    '------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------
    Public Sub StartOption_DETALJI_ZPC_DOKUMENTA()
        ' Opens the ZPC document behind the active row; the grid row supplies only the id, and the
        ' full document is loaded again through var_DatabaseObject.
        Try
            ' With no active row, for example in an empty grid, nothing happens.
            If (Me.UltraGrid_Main.ActiveRow Is Nothing = False) Then
                ' The raw pcz_id_pk cell value goes through
                ' mod_convert_data_DB_To_APP_Get_INTEGER, and that result is converted with CInt.
                With Me.UltraGrid_Main.ActiveRow
                    '-) Id of ZPC
                    Dim in_zpc_id As Integer = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(.Cells("pcz_id_pk").Value))

                    '-) Get obj zpc
                    Dim ObjZpc As New cls_sklad_ZPC_Item
                    ObjZpc = var_DatabaseObject.DBase_Skladiste_Get_ZPC_BY_ID(in_zpc_id)

                    '-) form
                    Dim frmZpcDetalji As New frm_Skladiste_ZPC_Item
                    ' The detail form gets EXIT_BEZ_SNIMANJA_PROMJENA as its exit message and
                    ' VIEW_READONLY as its mode through SetData before it is shown.
                    frmZpcDetalji.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA

                    '-) set data
                    Call frmZpcDetalji.SetData(ObjZpc, Enum_DialogMode.VIEW_READONLY)

                    '-) ShowDialog
                    Call frmZpcDetalji.ShowDialog()
                    ' ShowDialog blocks until the detail form closes; it is then disposed, because
                    ' a form shown modally is not disposed when it closes.
                    Call frmZpcDetalji.Dispose()
                End With
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------
    'ALL PRINT OPTIONS
    '------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------
    'ALL PRINT OPTIONS
    '------------------------------------------------------------------------------------------------
    Public Sub StartOption_TISAK()
        ' Entry point for all outputs; if SetData has not run, Var_CurObj is Nothing, reading
        ' result_DView throws, and the catch only logs it.
        Try
            '-) check ako knjiga nije prazna
            If (Var_CurObj.result_DView Is Nothing = True) Then Exit Sub
            ' A missing or empty result opens no dialog, so F7 and the print button do nothing
            ' without any message.
            If (Var_CurObj.result_DView.Count = 0) Then Exit Sub

            '-) ID of PRINT
            Dim frmPrintSelect As New frm_Pub_PRINT_SELECT
            ' ShowDialog blocks until the selection form closes; the choice is then read from its
            ' v_Selected_Index.
            frmPrintSelect.ShowDialog()

            'GET REFRESH
            Me.Refresh()
            ' The form is redrawn and pending messages are processed, so the area the closed
            ' selection dialog covered is repainted before the chosen output starts.
            System.Windows.Forms.Application.DoEvents()

            ' Index 1 prints on the POS printer, 2 on A4, 3 creates a PDF, 4 an Excel file and 5
            ' sends email; any other value runs nothing.
            Select Case frmPrintSelect.v_Selected_Index
                Case 1
                    Call StartOption_PRINT_POS()

                Case 2
                    Call StartOption_PRINT_A4()

                Case 3
                    Call StartOption_CREATE_PDF()

                Case 4
                    Call StartOption_CREATE_EXCEL()

                Case 5
                    Call StartOption_EMAIL_SEND()

            End Select
            ' The selection form is disposed only after the chosen output has returned.
            Call frmPrintSelect.Dispose()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    'PRINT POS 80
    '------------------------------------------------------------------------------------------------
    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS print form gets the POS printer setting and Var_CurObj.Zaduzenje_MPC in its
            ' constructor, then the whole report object with this report's print index.
            Dim frmPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Var_CurObj.Zaduzenje_MPC)
            Call frmPrint.SetPrintObjectAndIndex(Var_CurObj, Enum_PrintIndex.PRINT_SKLADISTE_ZPC_ZA_ARTIKAL)
            Call frmPrint.ShowDialog()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005014" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------
    'PRINT A4
    '------------------------------------------------------------------------------------------------
    Public Sub StartOption_PRINT_A4()
        Try
            Dim frmPrintA4 As New frm_Pub_PRINT_A4
            ' A4 printing passes the same object and print index as the POS path, through
            ' StartPrint, before the form is shown.
            Call frmPrintA4.StartPrint(Var_CurObj, Enum_PrintIndex.PRINT_SKLADISTE_ZPC_ZA_ARTIKAL)
            Call frmPrintA4.ShowDialog()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("3994005015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    'CREATE PDF
    '------------------------------------------------------------------------------------------------
    Public Sub StartOption_CREATE_PDF()
        ' The name is the premises and device values from varConfig_FISKALIZACIJA joined by an
        ' underscore, then the report title, the article name and the period as two yyyyMMdd dates
        ' joined by a hyphen, all separated by spaces; the Excel and email options build the same
        ' name, so the three stay alike only if they are edited together.
        Try
            '-) file name
            Dim VARopisZaPdf As String = _
                        varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                        str_Report_Title_ZPC_ZA_ARTIKAL & " " & _
                        Var_CurObj.var_ArticleObj.naziv & " " & _
                        Var_CurObj.var_selDay_START.ToString("yyyyMMdd") & "-" & Var_CurObj.var_selDay_END.ToString("yyyyMMdd")

            '-) create pdf
            Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_ZPC_ZA_ARTIKAL, VARopisZaPdf, Var_CurObj)

        Catch ex As Exception
            '-) Error dialog
            Dim frmErrDialog = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            ' Unlike the other handlers, the three file outputs show ex.Message to the user in a
            ' modal error box, and the log entry is written only after that box is closed.
            Call frmErrDialog.ShowDialog()

            Call mod_log_ErrorFileWrite("3994005016" & vbNewLine & ex.ToString)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------
    'CREATE EXCEL
    '------------------------------------------------------------------------------------------------
    Public Sub StartOption_CREATE_EXCEL()
        ' Same name pattern as the PDF option; this call also passes the grid, which the PDF and
        ' email calls do not.
        Try
            '-) file name
            Dim VARopisZaEXCEL As String = _
                varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                str_Report_Title_ZPC_ZA_ARTIKAL & " " & _
                Var_CurObj.var_ArticleObj.naziv & " " & _
                Var_CurObj.var_selDay_START.ToString("yyyyMMdd") & "-" & Var_CurObj.var_selDay_END.ToString("yyyyMMdd")

            '-) Create Excel FILE
            Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_ZPC_ZA_ARTIKAL, VARopisZaEXCEL, Var_CurObj, Me.UltraGrid_Main)

        Catch ex As Exception
            '-) Error dialog
            Dim frmErrDialog = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            ' Same order as the PDF option: error box first, then the log entry.
            Call frmErrDialog.ShowDialog()

            Call mod_log_ErrorFileWrite("3994005017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    'EMAIL SEND
    '------------------------------------------------------------------------------------------------
    Public Sub StartOption_EMAIL_SEND()
        ' Email uses the same name pattern, held in a variable named for PDF, and passes the print
        ' index and report object in the same order as the PDF call.
        Try
            '-) file name
            Dim VARopisZaPdf As String = _
                varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                str_Report_Title_ZPC_ZA_ARTIKAL & " " & _
                Var_CurObj.var_ArticleObj.naziv & " " & _
                Var_CurObj.var_selDay_START.ToString("yyyyMMdd") & "-" & Var_CurObj.var_selDay_END.ToString("yyyyMMdd")

            Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_ZPC_ZA_ARTIKAL, VARopisZaPdf, Var_CurObj)

        Catch ex As Exception
            '-) Error dialog
            Dim frmErrDialog = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Call frmErrDialog.ShowDialog()

            Call mod_log_ErrorFileWrite("3994005018" & vbNewLine & ex.ToString)
        End Try

    End Sub

End Class
