' Shows the book of outgoing invoices for a chosen date range in an Infragistics grid, together
' with company details and totals, and passes the same data to A4 print, PDF, Excel or e-mail
' routines. The constructor styles the controls and picks the border, and Load fills captions and
' company labels and moves to the last grid row. SetData must supply the report object: it stores
' it in var_CurrentObj, binds a DataView sorted by rz_dan, and writes the count, period and total
' labels. F7 or the print button opens a selection dialog whose index sends var_CurrentObj to one
' of the four output routines. Each handler catches its own exceptions and logs them under a
' numeric code; the export routines also show the message to the user.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win


Public Class frm_Izvj_Knjiga_RACUNI_IZLAZNI

    ''' <summary>
    ''' Report object shared by SetData and every StartOption routine; it stays Nothing until
    ''' SetData runs, so printing earlier throws inside StartOption_PRINT and is only logged.
    ''' </summary>
    Public var_CurrentObj As cls_izvj_Knjiga_RACUNI_IZLAZNI

#Region "LOAD listing"

    ''' <summary>
    ''' Display_GUI must run after InitializeComponent because it styles and hides controls that the
    ''' designer code creates.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            Display_GUI()

            ' With the form toolbar setting on, the window gets a fixed single border; otherwise
            ' it is borderless.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59000" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Private Sub frm_adminPreg_MainList_Tvrtka_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            Call SetAllStaticStrings()

            Call Display_CompanyOwnerInfo()

            ' Painting is suspended while the grid jumps to its last row, which activates that row
            ' and so fires AfterRowActivate to select it; the jump only has a row to reach if
            ' SetData ran before the form loaded.
            Me.UltraGrid_Main.BeginUpdate()
            Application.DoEvents()

            Me.UltraGrid_Main.PerformAction(UltraGridAction.LastRowInGrid)

            Me.UltraGrid_Main.EndUpdate()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59001" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Private Sub frm_adminPreg_MainList_Tvrtka_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try


            ' F7 runs the same print path as the print button, F10 and F11 open the shared
            ' calculator and calendar dialogs, and Escape sets DialogResult to Cancel, which
            ' closes the form when it is shown modally.
            If e.KeyCode = Keys.F7 Then
                Call StartOption_PRINT()

            ElseIf e.KeyCode = Keys.F10 Then
                memFrm_Calculator.ShowDialog()

            ElseIf e.KeyCode = Keys.F11 Then
                memFrm_Calendar.ShowDialog()

            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59003" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the panel height among four stacked buttons separated by var_RazmakIzmedjuBotuna; for
    ''' example, a height of 400 and a gap of 5 give (400-15)/4 = 96.25, rounded to 96 on
    ''' assignment, so the tops are 0, 101, 202 and 303.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim BtnNr As Integer = 4
            Dim PanelHeight As Integer = Me.Panel_Buttons_UpDown.Height
            Dim BtnHeight As Integer = (PanelHeight - (BtnNr - 1) * var_RazmakIzmedjuBotuna) / BtnNr


            Me.UltraButton_page_up.Height = BtnHeight
            Me.UltraButton_up.Height = BtnHeight
            Me.UltraButton_down.Height = BtnHeight
            Me.UltraButton_page_down.Height = BtnHeight

            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, BtnHeight + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, 2 * BtnHeight + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, 3 * BtnHeight + 3 * var_RazmakIzmedjuBotuna)

            ' The last button is stretched to the panel bottom to absorb the rounding remainder;
            ' in the example above, its height becomes 400-303 = 97 instead of 96.
            Me.UltraButton_page_down.Height = PanelHeight - Me.UltraButton_page_down.Location.Y

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59733" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The report title is used both as the window caption and as the headline label; the other
    ''' captions come from shared string globals.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try

            Me.Text = frmIzvj_KnjigIzlRacuna_NASLOV

            Me.lbl_main.Text = frmIzvj_KnjigIzlRacuna_NASLOV

            Me.lbl_stat_1.Text = str_PT_TVRTKA
            Me.lbl_stat_2.Text = str_PT_ADRESA
            Me.lbl_stat_3.Text = str_PT_MJESTO
            Me.lbl_stat_4.Text = str_PT_OIB

            Me.lbl_stat_5.Text = str_PT_OSNOVICA
            Me.lbl_stat_6.Text = str_PT_POREZ_PDV
            Me.lbl_stat_8.Text = str_PT_UKUPNO

            Me.lbl_stat_9.Text = str_PT_POVRATNA_NAKNADA


            Me.UltraButton_Tisak.Text = str_Btn_ISPIS

            Me.lab_F_options.Text = frmIzvj_KnjigIzlRacuna_Fopt

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59004" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Copies company name, address, place and OIB from the licence configuration into the header
    ''' labels; ampersands in the name are doubled so that a Label shows them literally instead of
    ''' treating them as mnemonic markers.
    ''' </summary>
    Public Sub Display_CompanyOwnerInfo()
        Try

            ' ===================================== LABEL II tvrtke

            Me.lbl_CompName.Text = varConfig_LICENCE_WORK.str_CONFIG_CompanyName.Replace("&", "&&")
            Me.lbl_CompAddress.Text = varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Broj
            Me.lbl_CompPlace.Text = varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_PostanskiBroj & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name
            Me.lbl_Comp_OIB.Text = varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59005" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Takes ownership of the report object and refreshes everything that depends on it, so calling
    ''' it again replaces the grid contents and the totals.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_izvj_Knjiga_RACUNI_IZLAZNI)
        Try
            '' Data set to GRID
            Me.var_CurrentObj = inObj

            ' A new DataView is created over ResultDTable on each call, so the grid never keeps a
            ' view of an earlier table.
            Me.var_CurrentObj.ResultDView = New DataView(Me.var_CurrentObj.ResultDTable)

            Me.UltraGrid_Main.DataSource = Me.var_CurrentObj.ResultDView
            ' Sorting the bound view orders the grid rows by invoice day; the sort is set after
            ' binding, and the grid follows the view.
            Me.var_CurrentObj.ResultDView.Sort = "rz_dan"


            ' The count is taken from the table itself, which matches the view because no row
            ' filter is applied.
            Me.lbl_NrOf.Text = frmIzvj_KnjigIzlRacuna_GridCaption_Nr & " " & Me.var_CurrentObj.ResultDTable.Rows.Count
            Me.lbl_interval.Text = frmIzvj_KnjigIzlRacuna_VremRazdoblje_Period & " " & Me.var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & " - " & Me.var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")

            ' The format gives group separators and two decimals, so 1234567.5 prints as
            ' 1,234,567.50, with the separator characters taken from the current culture.
            Me.lab_TOT_pov_nak.Text = Me.var_CurrentObj.count_POV_NAK.ToString("####,##0.00")
            Me.lab_TOT_osnovica.Text = Me.var_CurrentObj.count_OSNOVICA.ToString("####,##0.00")
            Me.lab_TOT_pdv.Text = Me.var_CurrentObj.count_PDV.ToString("####,##0.00")
            Me.lab_TOT_ukupno.Text = Me.var_CurrentObj.count_UKUPNO.ToString("####,##0.00")

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59007" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the shared skin to the form, labels, grid and buttons, then shows either the
    ''' keyboard layout or the touch layout.
    ''' </summary>
    Private Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor          ' Boja pozadine forme

            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call SET_GUI_FORMS_LABEL_COUNT(Me.lbl_interval)
            Call SET_GUI_FORMS_LABEL_COUNT(Me.lbl_NrOf)

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_2)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_3)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_4)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_5)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_6)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_6)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_8)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_9)

            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_CompName)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_CompAddress)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_CompPlace)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Comp_OIB)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lab_TOT_pov_nak)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lab_TOT_osnovica)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lab_TOT_pdv)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lab_TOT_ukupno)

            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)

            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' In PC mode the grid fills the form, the on-screen buttons are hidden and the F-key
            ' hint is shown; in any other mode the buttons are shown and the hint is hidden, while
            ' Panel_Buttons_UpDown keeps its designer visibility.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                Me.PanelMain2.Dock = DockStyle.Fill

                Me.Panel_Buttons_UpDown.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                Me.lab_F_options.Visible = True
            Else
                ' Za mobitel - ima 7" ekran
                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True

                Me.lab_F_options.Visible = False
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59009" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "BUTTON CLICKED on MAIN form"
    ''' <summary>
    ''' One handler serves all four navigation buttons; the helper receives the clicked button's
    ''' Name, so renaming these buttons in the designer changes the key it gets.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try


            ' The implicit cast from Object relies on late conversion being allowed; a sender that
            ' is not an UltraButton throws, and the exception is logged.
            Dim objSender As Infragistics.Win.Misc.UltraButton = sender
            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, objSender.Name)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("6764565" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Tisak_Click(sender As Object, e As EventArgs) Handles UltraButton_Tisak.Click
        Try


            Call StartOption_PRINT()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59015" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try


            ' Setting DialogResult closes the modal form with Cancel, the same result Escape
            ' produces.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59016" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region "Grid Area, Context Menu and Selection"
    ''' <summary>
    ''' To Show row selection when form lost focus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        ' Selecting the newly active row keeps it highlighted after focus leaves the grid, because
        ' selection is drawn separately from activation.
        Try
            'Select all rows on active rows
            Me.UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59017" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Every column is hidden and locked first, so only the eight columns configured below appear;
    ''' their keys must match the column names in ResultDTable, and the last argument numbers them 0
    ''' to 7 in listing order.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ''' 1. Set All (Ultra grid) Coolumns as unVisible, unsortable and unEditable
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            ' Two header lines leave room for captions joined with vbNewLine, such as the invoice
            ' date and tax headers.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            Me.UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False

            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' ====================================================================================================================== FORMAT =============================================================================================================================
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "rz_broj_full", str_GridHeader_BROJ_RACUNA, "", 100, HAlign.Left, HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "rz_dan", str_GridHeader_NADNEVAK_RACUNA_1 & vbNewLine & str_GridHeader_NADNEVAK_RACUNA_2, "dd.MM.yyyy", 90, HAlign.Right, HAlign.Right, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "NazivKupca", str_GridHeader_NAZIV_KLIJENTA, "", 130, HAlign.Right, HAlign.Right, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "OIB", str_GridHeader_OIB, "", 100, HAlign.Right, HAlign.Right, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "PovNak", str_GridHeader_P_NAK, "N2", 80, HAlign.Right, HAlign.Right, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Osnovica", str_GridHeader_OSNOVICA, "N2", 100, HAlign.Right, HAlign.Right, 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "PDV", str_GridHeader_POREZ & vbNewLine & str_GridHeader_PDV, "N2", 100, HAlign.Right, HAlign.Right, 6)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Total", str_GridHeader_UKUPNO, "N2", 100, HAlign.Right, HAlign.Right, 7)


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("59018" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region


#Region "START procedures for this form"
    ''' <summary>
    ''' Does nothing when there is no table or it has no rows; otherwise it asks for an output type
    ''' and dispatches on the returned index.
    ''' </summary>
    Public Sub StartOption_PRINT()

        Try


            If Me.var_CurrentObj.ResultDTable Is Nothing Then Exit Sub
            If Me.var_CurrentObj.ResultDTable.Rows.Count = 0 Then Exit Sub

            Dim frmMenu As New frm_Pub_PRINT_SELECT
            ' The receipt-printer choice is disabled, so only the indices handled below lead
            ' anywhere.
            frmMenu.btn_print_pos.Enabled = False
            frmMenu.ShowDialog()
            ' Repaints this form after the dialog closes, before any output work starts.
            Me.Refresh()
            Application.DoEvents()

            ' The selected index is read before Dispose; 2 is A4, 3 is PDF, 4 is Excel and 5 is
            ' e-mail, and any other value, such as closing the dialog, does nothing.
            Dim SelectedMenuOption As Integer = frmMenu.v_Selected_Index
            frmMenu.Dispose()

            If SelectedMenuOption = 2 Then
                Call StartOption_PRINT_A4()

            ElseIf SelectedMenuOption = 3 Then
                Call StartOption_CREATE_PDF()

            ElseIf SelectedMenuOption = 4 Then
                Call StartOption_CREATE_EXCEL()

            ElseIf SelectedMenuOption = 5 Then
                Call StartOption_EMAIL_SEND()

            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("45006700" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_PRINT_A4()

        Try

            Dim frmPrint As New frm_Pub_PRINT_A4
            ' The print index tells the shared A4 form which layout to use for var_CurrentObj;
            ' printing is prepared before the dialog is shown.
            frmPrint.StartPrint(Me.var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_KNJIGA_IZLAZNIH_RACUNA)
            frmPrint.ShowDialog()
            frmPrint.Dispose()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("45006701" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_CREATE_PDF()

        Try

            ' The output name joins the trimmed business-premises and device labels with an
            ' underscore, then adds the report title and the period as two dd.MM.yyyy dates joined
            ' by a hyphen; the Excel and e-mail routines build the same string, so a change here
            ' has to be repeated there.
            Dim InstanceName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KNJIGA_IZLAZNIH_RACUNA & " " & Me.var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & Me.var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")

            Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_KNJIGA_IZLAZNIH_RACUNA, InstanceName, Me.var_CurrentObj)

        Catch ex As Exception
            ' Export failures are shown to the user in the shared message box before they are
            ' logged.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()

            Call mod_log_ErrorFileWrite("45006702" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_CREATE_EXCEL()

        Try

            Dim InstanceName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KNJIGA_IZLAZNIH_RACUNA & " " & Me.var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & Me.var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")

            ' Unlike the PDF and e-mail paths, the Excel export also receives the grid, so it has
            ' the column layout set in InitializeLayout.
            Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_IZVJ_KNJIGA_IZLAZNIH_RACUNA, InstanceName, Me.var_CurrentObj, UltraGrid_Main)

        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()

            Call mod_log_ErrorFileWrite("45006703" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_EMAIL_SEND()

        Try

            Dim InstanceName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KNJIGA_IZLAZNIH_RACUNA & " " & Me.var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & Me.var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")

            ' E-mail sending uses the same print index, name and report object as the PDF path,
            ' and its errors are reported the same way.
            Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_KNJIGA_IZLAZNIH_RACUNA, InstanceName, Me.var_CurrentObj)

        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()

            Call mod_log_ErrorFileWrite("45006704" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region

End Class
