' Shows a ready-made stock report object as a sortable grid with its output totals and date
' period, and sends it to a POS printer, an A4 print, a PDF, an Excel file or e-mail. The caller
' builds the form, then calls SetData, which binds the grid to the report's DataView, sets the
' labels and applies the default sort. Sorting works by setting the Sort string on that shared
' DataView, so the grid reorders without rebinding, and the chosen order is stored back on the
' report object for the grid caption. Function keys and on-screen buttons lead to the same option
' methods, and most handlers log caught exceptions instead of rethrowing them.
Imports BluePOSM.mod_GUI_Main
Imports BluePOSM.mod_ULTRAGRID_MAIN
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.cls_sklad_REPORT_Materijalni_Dnevnik
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_PRINT_PDF
Imports BluePOSM.mod_PRINT_EXCEL
Imports BluePOSM.mod_PRINT_EMAIL
Imports BluePOSM.mod_LOG_ERRORS

''' <summary>
''' Which controls are visible depends on the program type: PC builds rely on function keys, while
''' other builds show touch buttons for sorting, printing, closing and scrolling.
''' </summary>
Public Class frm_Skladiste_Report_MATERIJALNI_DNEVNIK
    ''' <summary>
    ''' Set only by SetData. Every sort, header and output method reads it, so they need SetData to
    ''' have run first; before that it is Nothing, and the resulting exception is caught and logged.
    ''' </summary>
    Public var_CurrentObj As cls_sklad_REPORT_Materijalni_Dnevnik

    '------------------------------------------------------------------------------------------------------------------------------------------------------------------ CREATE
    Public Sub New()

        ' Styling runs before the captions are set, and the border style is chosen last from
        ' configuration.
        Try
            InitializeComponent()

            'FORM WIDTH AND PAGEL HISTORY PATH
            Me.Display_GUI()
            Me.SetAllStaticStrings()

            ' With the toolbar option on, the form keeps a fixed border; otherwise it is
            ' borderless.
            If (varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True) Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            ' Any failure during construction is only logged, so the form can still be returned
            ' partly initialised.
            Call mod_log_ErrorFileWrite("443373000" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' The same option methods are reached here as from the buttons, which lets PC builds with
    ''' hidden buttons work from the keyboard alone.
    ''' </summary>
    Private Sub frm_adminSklad_PosObr_NabavaUtrosakDoDana_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F2
                    Call StartOption_REDOSLIJED()

                Case Keys.F7
                    Call StartOption_PRINT()

                Case Keys.F10
                    memFrm_Calculator.ShowDialog()

                Case Keys.F11
                    memFrm_Calendar.ShowDialog()

                Case Keys.Escape
                    ' Setting DialogResult on a form shown modally closes it and returns Cancel to
                    ' the caller.
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

                Case Keys.F8


                Case Keys.F9

            End Select


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373001" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------------------------------------------------ Administration
    Public Sub SetAllStaticStrings()
        Try
            'SET FORM STATIC STRING
            Me.Text = frm_Sklad_PosObr_NabavaUtrosakDoDana_MainString
            ' The window title and the headline label share one string.
            lbl_main.Text = frm_Sklad_PosObr_NabavaUtrosakDoDana_MainString

            lbl_stat_1.Text = str_PT_UKUPNA_PRODAJA_PO_VPC
            lbl_stat_2.Text = str_PT_UKUPNA_PRODAJA_PO_MPC

            'SET ALL BUTTONS AND MENUS NAME
            lab_F_options.Text = frm_Sklad_PosObr_NabavaUtrosakDoDana_Foptions
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Tisak.Text = str_Btn_ISPIS

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373002" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Receives the report object and binds the grid to its DataView, so the grid reflects whatever
    ''' Sort string is later put on that view.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_sklad_REPORT_Materijalni_Dnevnik)
        Try
            var_CurrentObj = InObj

            ' The custom format groups thousands and keeps two decimals, so 1234567.5 shows as
            ' 1,234,567.50 with the culture's separators.
            lbl_tot_prodaja_po_vpc.Text = var_CurrentObj.Total_Izlaz_VPC.ToString("####,##0.00")
            lbl_tot_prodaja_po_mpc.Text = var_CurrentObj.Total_Izlaz_MPC.ToString("####,##0.00")

            lbl_period.Text = str_PERIOD & " " & var_CurrentObj.DateStart.ToString("dd.MM.yyyy") & " - " & var_CurrentObj.DateEnd.ToString("dd.MM.yyyy")

            ' The data source is set before the sort and caption steps because
            ' Redisplay_GridHeader counts the grid's rows.
            UltraGrid_Main.DataSource = var_CurrentObj.ResultList_DView

            ' Each new data set starts sorted by article name, whatever order was chosen before.
            var_CurrentObj.SortBy_Index = 1
            Call Apply_GridListSort()
            Call Redisplay_GridHeader()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373003" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the list shown in the sort dialog. The SortIndex values 1 to 5 must match the cases
    ''' in Apply_GridListSort, since the chosen row's index is passed straight into it.
    ''' </summary>
    Public Function CreateSortByList() As DataTable
        Dim return_DaTb As New DataTable

        return_DaTb.Columns.Add("SortIndex", System.Type.GetType("System.Int32"))
        return_DaTb.Columns.Add("SortByName", System.Type.GetType("System.String"))

        return_DaTb.Rows.Add(New Object() {1, str_SortBy_NAZIV_ARTIKLA})
        return_DaTb.Rows.Add(New Object() {2, str_SortBy_GRUPA})
        return_DaTb.Rows.Add(New Object() {3, str_SortBy_ULAZNA_KOLICINA})
        return_DaTb.Rows.Add(New Object() {4, str_SortBy_IZLAZNA_KOLICINA})
        return_DaTb.Rows.Add(New Object() {5, str_SortBy_IZLAZNA_VRIJEDNOST})

        Return return_DaTb
    End Function
    ''' <summary>
    ''' Sorts by writing a column name into the DataView's Sort property. With no direction given,
    ''' the order is ascending. The matching caption text is stored on the report object.
    ''' </summary>
    Public Sub Apply_GridListSort()
        Try
            ' No Case Else: an index outside 1 to 5 leaves both the sort and the description
            ' unchanged.
            Select Case var_CurrentObj.SortBy_Index
                Case 1
                    var_CurrentObj.ResultList_DView.Sort = "ar_naziv"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA

                Case 2
                    var_CurrentObj.ResultList_DView.Sort = "ga_name"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA

                Case 3
                    var_CurrentObj.ResultList_DView.Sort = "kol_ulaz"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_ULAZNA_KOLICINA

                Case 4
                    var_CurrentObj.ResultList_DView.Sort = "kol_izlaz"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZLAZNA_KOLICINA

                Case 5
                    ' Sorting by output value uses the retail-price column, not the wholesale one.
                    var_CurrentObj.ResultList_DView.Sort = "Izlaz_MPC"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZLAZNA_VRIJEDNOST
            End Select

            ' After a resort the active row can move, so it is scrolled back into view in the
            ' first scroll region.
            If Not UltraGrid_Main.ActiveRow Is Nothing Then
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)
            End If


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("445373023" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The caption has two lines: the row count, then the sort description. For example, 42 rows
    ''' sorted by group give the grid caption, ":  42", then the group sort text.
    ''' </summary>
    Public Sub Redisplay_GridHeader()
        Try
            UltraGrid_Main.Text = frmArtikliNr_GridCaption & ":  " & UltraGrid_Main.Rows.Count & vbNewLine & var_CurrentObj.SortBy_Description

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("446373023" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------------------------------------------------ Display
    Private Sub Display_GUI()
        Try

            'FORM BACKGROUND SET
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor

            'DISPLAY GUI Objects
            Call mod_GUI_Main.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call mod_GUI_Main.SET_GUI_FORMS_LABEL_COUNT(lbl_period)
            Call mod_GUI_Main.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1)
            Call mod_GUI_Main.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2)

            Call mod_GUI_Main.SET_GUI_FORMS_LABEL_MAIN(lbl_tot_prodaja_po_vpc)
            Call mod_GUI_Main.SET_GUI_FORMS_LABEL_MAIN(lbl_tot_prodaja_po_mpc)

            Call mod_GUI_Main.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)

            Call mod_GUI_Main.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            Call mod_GUI_Main.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            Call mod_GUI_Main.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            Call mod_GUI_Main.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            Call mod_GUI_Main.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call mod_GUI_Main.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call mod_GUI_Main.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call mod_GUI_Main.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' In PC builds, the grid fills the form and only the function-key hint label is shown.
            ' Other builds show the two button panels and hide the hint.
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False
                UltraGrid_Main.Dock = DockStyle.Fill

                UltraButton_Redoslijed.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                lab_F_options.Visible = True
            Else
                Panel_Buttons_UpDown.Visible = True
                Panel_Bottom_Buttons.Visible = True

                UltraButton_Redoslijed.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                lab_F_options.Visible = False
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373005" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------------------------------------------------ Control
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_up.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_down.Click
        Try
            ' The sender is cast to UltraButton, so this handler expects only the four navigation
            ' buttons it is wired to.
            Dim curr_Button As Infragistics.Win.Misc.UltraButton = sender

            ' The pressed button is passed to the shared grid routine only by its Name string.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, curr_Button.Name)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373006" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Redoslijed_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            Call StartOption_REDOSLIJED()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373227" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Tisak_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            Call StartOption_PRINT()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373007" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373008" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------------------------------------------------ Grid
    Private Sub UltraGrid_Main_AfterRowActivate(sender As System.Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on the row that was just activated, including rows
            ' reached by the navigation buttons or by the first-letter search.
            UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373010" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraGrid_Main_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            ' Only letters and digits trigger a search; any other key returns early and does
            ' nothing here.
            If (Char.IsLetter(e.KeyChar) = False) And (Char.IsNumber(e.KeyChar) = False) Then Exit Sub

            ' Jumps to a row by the typed character, matched against the article name column,
            ' regardless of the current sort.
            mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", e.KeyChar)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373011" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraGrid_Main_InitializeLayout(sender As System.Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is hidden and made read-only first, so only the eight columns set up
            ' below are shown. Any other column in the view stays hidden.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' Two header lines make room for the captions that are joined with vbNewLine below.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            'Multiple Language AppereanceColumn
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 100,
                                                      Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)

            ' The last argument runs from 0 to 7 in the order the columns are listed here.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 240,
                                                      Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 60,
                                                      Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA_ARTIKLA_1 & vbNewLine & str_GridHeader_GRUPA_ARTIKLA_2, "", 150,
                                                      Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)

            ' Quantities use the standard N3 format (three decimals, grouped) and the two value
            ' columns use N2, all right-aligned.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "kol_ulaz", str_GridHeader_ULAZNA_KOLICINA_1 & vbNewLine & str_GridHeader_ULAZNA_KOLICINA_2, "N3", 120,
                                                      Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "kol_izlaz", str_GridHeader_IZLAZNA_KOLICINA_1 & vbNewLine & str_GridHeader_IZLAZNA_KOLICINA_2, "N3", 120,
                                                      Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Izlaz_VPC", str_GridHeader_IZLAZ_PO_VPC_1 & vbNewLine & str_GridHeader_IZLAZ_PO_VPC_2, "N2", 120,
                                                      Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Izlaz_MPC", str_GridHeader_IZLAZ_PO_MPC_1 & vbNewLine & str_GridHeader_IZLAZ_PO_MPC_2, "N2", 120,
                                                      Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373012" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Stacks the four scroll buttons evenly over the panel's height, with var_RazmakIzmedjuBotuna
    ''' between them.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As System.Object, e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim num_of_Buttons As Integer = 4
            Dim StartPanel_H As Integer
            Dim BTN_Height As Integer

            StartPanel_H = Panel_Buttons_UpDown.Height
            ' Three gaps are taken off before dividing by four. With a height of 400 and a gap of
            ' 10, (400 - 30) / 4 = 92.5, which CInt rounds to even, giving 92. The buttons then
            ' sit at 0, 102, 204 and 306, and the last one ends at 398.
            BTN_Height = CInt((StartPanel_H - (num_of_Buttons - 1) * var_RazmakIzmedjuBotuna) / num_of_Buttons)

            UltraButton_page_up.Height = BTN_Height
            UltraButton_up.Height = BTN_Height
            UltraButton_down.Height = BTN_Height
            UltraButton_page_down.Height = BTN_Height

            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, BTN_Height + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, 2 * BTN_Height + 2 * var_RazmakIzmedjuBotuna)
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, 3 * BTN_Height + 3 * var_RazmakIzmedjuBotuna)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("443373023" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------------------------------------------------ Options
    Public Sub StartOption_REDOSLIJED()
        Try

            Dim ObjFrm As New frm_Pub_LIST_SELECT_SORTBY

            ObjFrm.SetData(CreateSortByList)
            ObjFrm.ShowDialog()

            If ObjFrm.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Reads the SortIndex cell of the chosen row, so the dialog's selected row must
                ' come from the table built by CreateSortByList.
                var_CurrentObj.SortBy_Index = ObjFrm.sel_SortByRow.Cells("SortIndex").Value

                Call Apply_GridListSort()
                Call Redisplay_GridHeader()
            End If


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("444373023" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the output-type selector, then sends the report to the matching output. Any index
    ''' outside 1 to 5 falls through without output.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try
            Dim ObjFrm As New frm_Pub_PRINT_SELECT
            ObjFrm.ShowDialog()

            ' Repaints this form and pumps pending messages once the selector has closed, so the
            ' form is redrawn before the chosen output starts.
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()


            Select Case ObjFrm.v_Selected_Index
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


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("44550076700" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS print form is given the configured POS printer and the retail output total
            ' in its constructor. The report object and print index are set before it is shown.
            Dim ObjFrm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, var_CurrentObj.Total_Izlaz_MPC)
            ObjFrm.SetPrintObjectAndIndex(var_CurrentObj, Enum_PrintIndex.PRINT_SKLADISTE_MATERIJALNI_DNEVNIK)
            ObjFrm.ShowDialog()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("44550076701" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_PRINT_A4()
        Try
            Dim ObjFrm As New frm_Pub_PRINT_A4

            ' The print is started with the report object before the A4 form is shown modally.
            ObjFrm.StartPrint(var_CurrentObj, Enum_PrintIndex.PRINT_SKLADISTE_MATERIJALNI_DNEVNIK)
            ObjFrm.ShowDialog()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("44550076702" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other handlers, the three file outputs show the exception message to the user and
    ''' then log it.
    ''' </summary>
    Public Sub StartOption_CREATE_PDF()
        Try
            ' The name is built from the two trimmed fiscal configuration values, the report title
            ' and the period, in the form premises_device title start-end, with dates as
            ' dd.MM.yyyy. The PDF, Excel and e-mail names are built the same way.
            Dim PDFileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_MATERIJALNI_DNEVNIK & " " &
                                       var_CurrentObj.DateStart.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.DateEnd.ToString("dd.MM.yyyy")

            Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_MATERIJALNI_DNEVNIK, PDFileName, var_CurrentObj)
        Catch ex As Exception
            Dim ObjFRM_MSGB As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            ObjFRM_MSGB.ShowDialog()

            Call mod_log_ErrorFileWrite("44550076703" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_CREATE_EXCEL()
        Try
            Dim EXCEL_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_MATERIJALNI_DNEVNIK & " " &
                                           var_CurrentObj.DateStart.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.DateEnd.ToString("dd.MM.yyyy")

            ' Unlike the PDF and e-mail paths, the grid control is passed along with the report
            ' object, and the print index is given as a cast number.
            Call mod_print_excel_CREATE_EXCEL(CType(109, Enum_PrintIndex), EXCEL_FileName, var_CurrentObj, UltraGrid_Main)

        Catch ex As Exception
            Dim ObjFRM_MSGB As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            ObjFRM_MSGB.ShowDialog()

            Call mod_log_ErrorFileWrite("44550076704" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_EMAIL_SEND()
        Try
            Dim EMAIL_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_MATERIJALNI_DNEVNIK & " " &
                                           var_CurrentObj.DateStart.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.DateEnd.ToString("dd.MM.yyyy")

            ' The e-mail output gets the same file name and report object as the PDF output.
            Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_MATERIJALNI_DNEVNIK, EMAIL_FileName, var_CurrentObj)

        Catch ex As Exception
            Dim ObjFRM_MSGB As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            ObjFRM_MSGB.ShowDialog()

            Call mod_log_ErrorFileWrite("44550076705" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
