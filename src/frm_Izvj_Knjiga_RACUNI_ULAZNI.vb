' Shows a ledger report of incoming invoices in a grid, with company header data, the reporting
' interval, a row count and totals, and sends it to A4 print, PDF, Excel or email. The constructor
' styles the controls and picks the border style. The caller then passes a
' cls_izvj_Knjiga_RACUNI_ULAZNI to SetData, which binds a DataView sorted by pr_datum to the grid
' and fills in the totals. On Load the grid jumps to its last row and the captions are set. F7 or
' the print button opens a selection dialog and dispatches to one output method. All of these read
' var_CurrentObj, so SetData must run before any output is requested. Every method catches its own
' exceptions and writes them to the error log with a numeric code instead of letting them
' propagate.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class frm_Izvj_Knjiga_RACUNI_ULAZNI
    ''' <summary>
    ''' Report object kept by SetData and read by every output method. It is Nothing until SetData
    ''' runs, so a print request made before then throws at the null check in StartOption_PRINT;
    ''' that exception is caught and logged there.
    ''' </summary>
    Public var_CurrentObj As cls_izvj_Knjiga_RACUNI_ULAZNI

    Public Sub New()
        MyBase.New()

        Try
            'This call is required by the Windows Form Designer.
            InitializeComponent()
            'Add any initialization after the InitializeComponent() call.
            Me.Display_GUI()

            ' ********* PC / TS ********

            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            ' If an exception occurs here it is only logged, so the caller still receives the
            ' form, possibly only partly styled.
            mod_log_ErrorFileWrite("60000" & vbNewLine & ex.ToString)
        End Try


    End Sub

    Private Sub frm_adminPreg_MainList_Tvrtka_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The sort set in SetData is ascending on pr_datum, so activating the last row lands
            ' on the latest-dated invoice. This only applies if SetData ran before the form was
            ' shown. Activating the row also raises AfterRowActivate, which selects it.
            Me.UltraGrid_Main.BeginUpdate()
            System.Windows.Forms.Application.DoEvents()
            Me.UltraGrid_Main.PerformAction(UltraGridAction.LastRowInBand)
            Me.UltraGrid_Main.EndUpdate()

            ' Captions are set at load time rather than in the constructor;
            ' Display_CompanyOwnerInfo then overwrites the company labels with configuration
            ' values.
            Me.SetAllStaticStrings()

            Me.Display_CompanyOwnerInfo()

        Catch ex As Exception
            mod_log_ErrorFileWrite("60001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: F7 opens the output selection, F10 and F11 open the shared calculator
    ''' and calendar dialogs, and Escape sets DialogResult to Cancel, which closes the form when it
    ''' is shown modally.
    ''' </summary>
    Private Sub frm_adminPreg_MainList_Tvrtka_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.F7 Then
                Me.StartOption_PRINT()
            ElseIf e.KeyCode = Keys.F10 Then
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Windows.Forms.Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("60003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            ' Splits the panel height among four buttons with var_RazmakIzmedjuBotuna pixels
            ' between neighbours. For example, a height of 400 and a spacing of 5 give CInt((400 -
            ' 15) / 4) = CInt(96.25) = 96, which places the buttons at Y = 0, 101, 202 and 303.
            Dim var_Number_of_Buttons As Integer = 4

            Dim var_PanelHeight As Integer = Me.Panel_Buttons_UpDown.Height
            Dim var_Button_Height As Integer = CInt((var_PanelHeight - (var_Number_of_Buttons - 1) * var_RazmakIzmedjuBotuna) / var_Number_of_Buttons)

            Me.UltraButton_page_up.Height = var_Button_Height
            Me.UltraButton_up.Height = var_Button_Height
            Me.UltraButton_down.Height = var_Button_Height
            Me.UltraButton_page_down.Height = var_Button_Height

            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)

            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, var_Button_Height + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, 2 * var_Button_Height + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, 3 * var_Button_Height + 3 * var_RazmakIzmedjuBotuna)
            ' Stretches the last button down to the panel bottom so the remainder lost to rounding
            ' is filled. In the example above its height becomes 400 - 303 = 97 instead of 96.
            Me.UltraButton_page_down.Height = var_PanelHeight - Me.UltraButton_page_down.Location.Y

        Catch ex As Exception
            mod_log_ErrorFileWrite("663223" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form title, the static labels and the button captions from shared string values;
    ''' it is called from Load.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frmIzvj_KnjigUlRacuna_NASLOV


            Me.lbl_main.Text = frmIzvj_KnjigUlRacuna_NASLOV
            Me.lbl_stat_1.Text = str_PT_TVRTKA
            Me.lbl_stat_2.Text = str_PT_ADRESA
            Me.lbl_stat_3.Text = str_PT_MJESTO
            Me.lbl_stat_4.Text = str_PT_OIB
            Me.lbl_stat_5.Text = str_PT_OSNOVICA
            Me.lbl_stat_6.Text = str_PT_POREZ_PDV
            Me.lbl_stat_8.Text = str_PT_UKUPNO

            Me.UltraButton_Tisak.Text = str_Btn_ISPIS

            Me.lab_F_options.Text = frmIzvj_KnjigUlRacuna_Fopt

        Catch ex As Exception
            mod_log_ErrorFileWrite("60004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Display_CompanyOwnerInfo()
        Try
            ' A WinForms label treats a single ampersand as a mnemonic marker, so each one is
            ' doubled to show the company name literally.
            Me.lbl_CompName.Text = varConfig_LICENCE_WORK.str_CONFIG_CompanyName.Replace("&", "&&")
            Me.lbl_CompAddress.Text = varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Broj
            Me.lbl_CompPlace.Text = varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_PostanskiBroj & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyPlace_Name
            Me.lbl_Comp_OIB.Text = varConfig_LICENCE_WORK.str_CONFIG_CompanyOIB

        Catch ex As Exception
            mod_log_ErrorFileWrite("60005" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the report object, then fills the interval label, the row count, the grid binding and
    ''' the totals from it.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_izvj_Knjiga_RACUNI_ULAZNI)
        Try
            Me.var_CurrentObj = inObj

            ' Only the PERIOD and GODISNJE period types write the interval label; any other type
            ' leaves its current text as it is.
            If inObj.enum_PeriodType = Enum_Period_Type.PERIOD Then
                Me.lbl_interval.Text = frmIzvj_KnjigUlRacuna_VremRazdoblje_Period & " " & inObj.Selected_Day_Start.ToString("dd.MM.yyyy") & " - " & inObj.Selected_Day_End.ToString("dd.MM.yyyy")
            ElseIf inObj.enum_PeriodType = Enum_Period_Type.GODISNJE Then
                Me.lbl_interval.Text = frmIzvj_KnjigUlRacuna_VremRazdoblje_Godina & " " & inObj.Selected_Year
            End If

            ' The count is taken from the underlying table, so it includes every row whatever
            ' filter the grid may later apply.
            Me.lbl_nrOf.Text = frmIzvj_KnjigUlRacuna_GridCaption_Nr & " " & inObj.ResultDTable.Rows.Count

            ' The new view is stored back on the report object as well as bound to the grid, and
            ' the sort applied after binding reorders the grid rows by pr_datum in ascending
            ' order.
            var_CurrentObj.ResultDView = New DataView(var_CurrentObj.ResultDTable)
            Me.UltraGrid_Main.DataSource = Me.var_CurrentObj.ResultDView
            var_CurrentObj.ResultDView.Sort = "pr_datum"

            ' The format adds group separators and two decimals using the current culture. For
            ' example, 1234.5 becomes 1,234.50 under an English culture and 1.234,50 under a
            ' Croatian one.
            Me.lab_TOT_osnovica.Text = var_CurrentObj.count_OSNOVICA.ToString("####,##0.00")
            Me.lab_TOT_pdv.Text = var_CurrentObj.count_PDV.ToString("####,##0.00")
            Me.lab_TOT_ukupno.Text = var_CurrentObj.count_UKUPNO.ToString("####,##0.00")

        Catch ex As Exception
            mod_log_ErrorFileWrite("60006" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Standart Functions"
    ''' <summary>
    ''' Applies the shared skin helpers to each label, grid and button, then chooses the layout for
    ''' the program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            ' ********** USE PUBLIC FUNCTION ****************
            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            SET_GUI_FORMS_LABEL_COUNT(Me.lbl_interval)
            SET_GUI_FORMS_LABEL_COUNT(Me.lbl_nrOf)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_3)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_4)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_5)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_6)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_8)

            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_CompName)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_CompAddress)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_CompPlace)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Comp_OIB)

            SET_GUI_FORMS_LABEL_MAIN(Me.lab_TOT_osnovica)
            SET_GUI_FORMS_LABEL_MAIN(Me.lab_TOT_pdv)
            SET_GUI_FORMS_LABEL_MAIN(Me.lab_TOT_ukupno)

            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)

            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' The PC program type fills the form with the grid, hides the on-screen print, cancel
            ' and navigation buttons, and shows the function-key hint label. Every other type
            ' shows those buttons and hides the hint. In that case the navigation panel keeps
            ' whatever visibility the designer gave it.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.Panel1Main2.Dock = DockStyle.Fill
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                Me.Panel_Buttons_UpDown.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                lab_F_options.Visible = True

            Else

                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True

                lab_F_options.Visible = False
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("60008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four navigation buttons. The only thing passed to the helper is the
    ''' clicked button's Name, so renaming a button changes what the helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_page_down.Click, UltraButton_down.Click

        Try
            Dim localButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, localButton.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("5646777" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Tisak_Click(sender As Object, e As EventArgs) Handles UltraButton_Tisak.Click
        Try
            Me.StartOption_PRINT()
        Catch ex As Exception
            mod_log_ErrorFileWrite("60014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("60015" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Makes the highlighted selection follow the active row, both for navigation buttons
            ' and for the last-row jump on load.
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("60016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Resets every column to hidden and read-only. The calls below then configure the
            ' eight report columns by key, giving each a header, format, width, alignments and
            ' position 0 to 7.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            'multi row header 
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' Two header lines leave room for the captions below that are joined with vbNewLine,
            ' such as the invoice date and booking date headers.
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True


            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_sys_broj", str_GridHeader_P_NAK, "", 50, HAlign.Left, HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_broj", str_GridHeader_BROJ_RACUNA, "", 100, HAlign.Right, HAlign.Right, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "do_name", str_GridHeader_DOBAVLJAC, "", 80, HAlign.Right, HAlign.Right, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_datum", str_GridHeader_NADNEVAK_RACUNA_1 & vbNewLine & str_GridHeader_NADNEVAK_RACUNA_2, "dd.MM.yyyy", 100, HAlign.Right, HAlign.Right, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_datum_knjizenja", str_GridHeader_DATUM_KNJIZENJA_1 & vbNewLine & str_GridHeader_DATUM_KNJIZENJA_2, "dd.MM.yyyy", 80, HAlign.Right, HAlign.Right, 4)
            ' The amount columns use N2, which shows two decimals with group separators, matching
            ' the totals labels.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_osnovica", str_GridHeader_OSNOVICA, "N2", 90, HAlign.Right, HAlign.Right, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_pdv", str_GridHeader_POREZ & vbNewLine & str_GridHeader_PDV, "N2", 90, HAlign.Right, HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_ukupno", str_GridHeader_UKUPNO, "N2", 90, HAlign.Right, HAlign.Right, 7)

        Catch ex As Exception
            mod_log_ErrorFileWrite("60017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT()
        Try
            ' An empty or missing result silently does nothing, so no selection dialog appears.
            If Me.var_CurrentObj.ResultDTable Is Nothing Then Exit Sub
            If Me.var_CurrentObj.ResultDTable.Rows.Count = 0 Then Exit Sub
            ' ************ SELECT PRINT ***************

            Dim var_FormPrintSelect As New frm_Pub_PRINT_SELECT()

            ' The POS print option is disabled for this report, which leaves the A4, PDF, Excel
            ' and email options.
            var_FormPrintSelect.btn_print_pos.Enabled = False

            var_FormPrintSelect.ShowDialog()
            ' The form is repainted and pending messages are processed after the dialog closes, so
            ' the form looks current before any output work starts.
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            ' The dialog's index maps 2 to A4, 3 to PDF, 4 to Excel and 5 to email. Any other
            ' value, such as closing the dialog without choosing, skips straight to disposal.
            If var_FormPrintSelect.v_Selected_Index = 2 Then    'PRINT A4

                StartOption_PRINT_A4()

            ElseIf var_FormPrintSelect.v_Selected_Index = 3 Then   'CREATE PDF

                StartOption_CREATE_PDF()

            ElseIf var_FormPrintSelect.v_Selected_Index = 4 Then   'CREATE EXCEL

                StartOption_CREATE_EXCEL()

            ElseIf var_FormPrintSelect.v_Selected_Index = 5 Then   'EMAIL_SEND

                StartOption_EMAIL_SEND()

            End If
            var_FormPrintSelect.Dispose()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2300400" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_PRINT_A4()
        Try
            Dim var_FormA4 As New frm_Pub_PRINT_A4()

            ' StartPrint receives the report object and the print index before the preview form is
            ' shown modally; the form is disposed after it closes.
            var_FormA4.StartPrint(Me.var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_KNJIGA_ULAZNIH_RACUNA)

            var_FormA4.ShowDialog()
            var_FormA4.Dispose()

        Catch ex As Exception
            mod_log_ErrorFileWrite("2300401" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_PDF()
        Try
            ' The title is the trimmed v_PoslProstor and v_NapUredaj joined by an underscore, then
            ' the report title, then the start and end dates in dd.MM.yyyy joined by a hyphen. The
            ' Selected_Day_Start and Selected_Day_End values are used whatever the period type.
            Dim var_TextTitle As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KNJIGA_ULAZNIH_RACUNA & " " & Me.var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & Me.var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_KNJIGA_ULAZNIH_RACUNA, var_TextTitle, Me.var_CurrentObj)
        Catch ex As Exception
            ' Unlike most handlers here, output failures are shown to the user in a message box
            ' before being logged.
            Dim var_frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            var_frmMsg.ShowDialog()


            mod_log_ErrorFileWrite("2300402" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()

        Try
            Dim var_TextTitle As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KNJIGA_ULAZNIH_RACUNA & " " & Me.var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & Me.var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
            ' Excel export also receives the grid, unlike the PDF and email calls, which receive
            ' only the title and the report object.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_IZVJ_KNJIGA_ULAZNIH_RACUNA, var_TextTitle, Me.var_CurrentObj, Me.UltraGrid_Main)
        Catch ex As Exception
            Dim var_frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            var_frmMsg.ShowDialog()

            mod_log_ErrorFileWrite("2300403" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL_SEND()
        Try
            Dim var_TextTitle As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_KNJIGA_ULAZNIH_RACUNA & " " & Me.var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & Me.var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
            ' Email uses the same title format as the PDF and Excel exports.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_KNJIGA_ULAZNIH_RACUNA, var_TextTitle, Me.var_CurrentObj)
        Catch ex As Exception
            Dim var_frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            var_frmMsg.ShowDialog()

            mod_log_ErrorFileWrite("2300403" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
