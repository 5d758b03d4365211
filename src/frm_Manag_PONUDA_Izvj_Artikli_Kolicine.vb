' A Windows Forms report window that lists items from a cls_man_PONUDA_Izvj_Prodani_Artikli result
' in a grid, together with a grand total and a summary of which search filters were used. The
' constructor styles the controls and fills their captions. The caller must then pass a result
' object to SetData, which stores it in CurObj, shows the filter summary and binds the grid. The
' F7 key or the print button opens a choice dialog, and its index sends CurObj to one of five
' output routines. Escape or Cancel closes the form through DialogResult. Each method catches its
' own exceptions and logs them under a distinct numeric code rather than letting them escape.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Public Class frm_Manag_PONUDA_Izvj_Artikli_Kolicine

    ''' <summary>
    ''' Holds the result shown by the form. Only SetData assigns it, and the output routines read
    ''' it, so until SetData runs it is Nothing and any print, PDF, Excel or email option fails with
    ''' an exception that is only caught and logged.
    ''' </summary>
    Public CurObj As cls_man_PONUDA_Izvj_Prodani_Artikli

    ''' <summary>
    ''' InitializeComponent must run first, because Display_GUI and SetAllStaticStrings both use
    ''' designer-created controls that do not exist before it.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            Call InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            ' Formiranje GUI Forme
            Call Display_GUI()

            ' UPISIVANJE STATICKIH STRINGOVA U FORMU
            Call SetAllStaticStrings()

            ' TOOLBAR SETTINGS
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                ' When the toolbar configuration flag is on, the form keeps a fixed single border;
                ' otherwise it is shown with no border at all.
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If


        Catch ex As Exception
            ' Each method logs with its own code, from 2062330000 here up to 2062330016 in the
            ' last output routine, so a log entry points back to the method that failed.
            Call mod_log_ErrorFileWrite("2062330000" & vbNewLine & ex.ToString)
        End Try
    End Sub
#Region "BASIC I/O FORM"


    ''' <summary>
    ''' BeginUpdate suspends grid painting while DoEvents lets pending messages finish. The grid
    ''' then jumps to its last row, and EndUpdate repaints once, so the window opens at the end of
    ''' the list without visible scrolling.
    ''' </summary>
    Private Sub frm_Management_Ponuda_Lista_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            UltraGrid_Main.BeginUpdate()
            Application.DoEvents()

            UltraGrid_Main.PerformAction(UltraGridAction.LastRowInGrid)

            UltraGrid_Main.EndUpdate()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Escape only sets DialogResult, which closes the form when it was opened with ShowDialog. F7
    ''' does the same as the print button.
    ''' </summary>
    Private Sub frm_Management_Ponuda_Lista_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.F7 Then
                Call StartOption_TISAK()
            ElseIf e.KeyCode = Keys.Escape Then

                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330002" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "SETDATA"

    ''' <summary>
    ''' Fills every caption from shared string variables. It is public, so the texts can be applied
    ''' again after the constructor has run.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frm_PonudeProdaniArtikli_Headline
            lbl_main.Text = frm_PonudeProdaniArtikli_Headline

            lbl_stat1_time.Text = str_PT_VREMENSKI_INTERVAL
            lbl_stat1_djelatnik.Text = str_PT_DJELATNIK
            lbl_stat1_tvrtka.Text = str_PT_TVRTKA
            lbl_stat1_narucitelj.Text = str_PT_OSOBA
            lbl_stat1_status.Text = str_PT_STATUS
            lbl_Stat_1.Text = str_PT_UKUPNO
            UltraButton_Ispis.Text = str_Btn_ISPIS

            lab_F_options.Text = frm_PonudeProdaniArtikli_Fopt
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' For each filter, the label pair shows yes or no (with the OK or Error colour) and the filter
    ''' value. A time filter counts as unset when the start date's year is 1, the default DateTime.
    ''' The other filters count as unset at ID -1. Status 0 shows str_OTVORENO and any other value
    ''' except -1 shows str_ZATVORENO. For example, var_Status_ID = 1 gives yes plus str_ZATVORENO,
    ''' and -1 gives no plus an empty name.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_man_PONUDA_Izvj_Prodani_Artikli)
        Try
            ' GLOBAL OBJECT
            CurObj = InObj

            ' GUI CONFIGURACIJA INFO o search-u

            '----------------------------- VREMENSKI INTERVAL --------------------------------------------------
            If CurObj.QueryObj.var_UseTime_Start.Year <> 1 Then
                ' DA jeste customer na Searchu
                lbl_time_DA_NE.Text = str_DA
                lbl_time_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                ' postavi i vrijednost pretrage
                lbl_dateStartEnd.Text = CurObj.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") & " - " & CurObj.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy")
            Else
                ' NE jeste customer na Searchu
                lbl_time_DA_NE.Text = str_NE
                lbl_time_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                ' postavi i vrijednost pretrage
                lbl_dateStartEnd.Text = ""
            End If

            '----------------------------- DJELATNIK --------------------------------------------------
            If CurObj.QueryObj.var_UseDjelatnik_ID <> -1 Then
                ' DA jeste customer na Searchu
                lbl_djelatnik_DA_NE.Text = str_DA
                lbl_djelatnik_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                ' postavi i vrijednost pretrage
                lbl_djelatnik_name.Text = CurObj.QueryObj.var_UseDjelatnik_Name
            Else
                ' NE jeste customer na Searchu
                lbl_djelatnik_DA_NE.Text = str_NE
                lbl_djelatnik_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                ' postavi i vrijednost pretrage
                lbl_djelatnik_name.Text = ""
            End If

            '----------------------------- TVRTKA --------------------------------------------------
            If CurObj.QueryObj.var_UseTvrtka_ID <> -1 Then
                ' DA jeste customer na Searchu
                lbl_tvrtka_DA_NE.Text = str_DA
                lbl_tvrtka_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                ' postavi i vrijednost pretrage
                lbl_tvrtka_name.Text = CurObj.QueryObj.var_UseTvrtka_Name
            Else
                ' NE jeste customer na Searchu
                lbl_tvrtka_DA_NE.Text = str_NE
                lbl_tvrtka_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                ' postavi i vrijednost pretrage
                lbl_tvrtka_name.Text = ""
            End If

            '----------------------------- OSOBA --------------------------------------------------
            If CurObj.QueryObj.var_UseNarucitelj_ID <> -1 Then
                ' DA jeste customer na Searchu
                lbl_narucitelj_DA_NE.Text = str_DA
                lbl_narucitelj_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                ' postavi i vrijednost pretrage
                lbl_narucitelj_name.Text = CurObj.QueryObj.var_UseNarucitelj_Name
            Else
                ' NE jeste customer na Searchu
                lbl_narucitelj_DA_NE.Text = str_NE
                lbl_narucitelj_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                ' postavi i vrijednost pretrage
                lbl_narucitelj_name.Text = ""
            End If

            '----------------------------- STATUS --------------------------------------------------

            If CurObj.QueryObj.var_Status_ID <> -1 Then
                ' DA jeste customer na Searchu
                lbl_status_DA_NE.Text = str_DA
                lbl_status_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                ' postavi i vrijednost pretrage
                If CurObj.QueryObj.var_Status_ID = 0 Then
                    lbl_status_name.Text = str_OTVORENO
                Else
                    lbl_status_name.Text = str_ZATVORENO
                End If
            Else
                ' NE jeste customer na Searchu
                lbl_status_DA_NE.Text = str_NE
                lbl_status_DA_NE.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                ' postavi i vrijednost pretrage
                lbl_status_name.Text = ""
            End If


            ' DATA SOURCE
            UltraGrid_Main.DataSource = CurObj.Result_DView
            ' The total is formatted with grouping and two decimals, so 1234567.5 becomes
            ' 1,234,567.50, using the current culture's separators.
            lbl_TOTAL.Text = CurObj.Total_Ukupno.ToString("####,##0.00")
            ' The row count is read after DataSource is assigned, so it reflects the newly bound
            ' view.
            UltraGrid_Main.Text = frm_Ponuda_List_GridCaption_ItemNr & " " & UltraGrid_Main.Rows.Count

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330004" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "GUI DISPLAY"

    ''' <summary>
    ''' Styles the form and every label, grid and button through the shared SET_GUI_FORMS helpers,
    ''' then chooses a layout by program type. On PC the grid fills the form, the button panels and
    ''' navigation buttons are hidden, and the F-key hint label is shown instead. For other program
    ''' types the buttons are shown, the hint is hidden, and the panels keep their designer
    ''' visibility.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            ' FORMA
            ' backcolor forme
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' LABELE MAIN
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            ' labele lbl_Stat_1
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_1)
            'LABELA IZNOS
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL)
            ' LABEL F opcija, donja linija forme
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)

            ' STATIC LABELE po formi:
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_time)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_djelatnik)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_tvrtka)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_narucitelj)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_status)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_time_DA_NE)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_djelatnik_DA_NE)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_tvrtka_DA_NE)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_narucitelj_DA_NE)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_status_DA_NE)

            ' ULTRA GRID
            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            ' BUTTONS
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Ispis)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' NAVIGACIJA
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraGrid_Main.Dock = DockStyle.Fill

                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False

                UltraButton_Ispis.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                lab_F_options.Visible = True

            Else
                UltraButton_Ispis.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                lab_F_options.Visible = False
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the panel height among four stacked buttons with var_RazmakIzmedjuBotuna between
    ''' them. The / operator yields a Double that is rounded into the Integer. For example, with
    ''' height 300 and gap 10, (300 - 30) / 4 = 67.5, which rounds to 68. The buttons then sit at 0,
    ''' 78, 156 and 234, and the last one is stretched to 300 - 234 = 66, so its bottom edge always
    ''' meets the panel edge despite the rounding.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim BrBut As Integer = 4
            Dim CurrHeight As Integer = Me.Panel_Buttons_UpDown.Height
            Dim ButHeight As Integer = (CurrHeight - (BrBut - 1) * var_RazmakIzmedjuBotuna) / BrBut

            Me.UltraButton_page_up.Height = ButHeight
            Me.UltraButton_up.Height = ButHeight
            Me.UltraButton_down.Height = ButHeight
            Me.UltraButton_page_down.Height = ButHeight

            Me.UltraButton_page_up.Location = New Drawing.Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Drawing.Point(Me.UltraButton_up.Location.X, ButHeight + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Drawing.Point(Me.UltraButton_down.Location.X, 2 * ButHeight + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Drawing.Point(Me.UltraButton_page_down.Location.X, 3 * ButHeight + 3 * var_RazmakIzmedjuBotuna)

            Me.UltraButton_page_down.Height = CurrHeight - Me.UltraButton_page_down.Location.Y
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330006" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "ULTRA_GRID"


    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the row that was just activated keeps the highlight on the row reached by
            ' the keyboard or by the navigation buttons.
            UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' All columns are first hidden and made read-only, then seven named columns are configured,
    ''' with the last argument running 0 to 6 in the order listed. Any other column in Result_DView
    ''' stays hidden, and a column key here must match the data view's column name exactly. "N2" is
    ''' the standard two-decimal numeric format.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            '*** Visible FALSE SVI kolone
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            ' Sets a 12-point font for the whole grid layout, not for a single column.
            UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = 12

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 70, HAlign.Left, HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 220, HAlign.Left, HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", str_GridHeader_PDV_GRUPA, "", 120, HAlign.Right, HAlign.Right, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pns_cijena", str_GridHeader_CIJENA, "N2", 110, HAlign.Right, HAlign.Right, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Kolicina", str_GridHeader_KOLICINA, "N2", 80, HAlign.Right, HAlign.Right, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "PDV", str_GridHeader_PDV, "N2", 70, HAlign.Right, HAlign.Right, 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Total", str_GridHeader_IZNOS, "N2", 90, HAlign.Right, HAlign.Right, 6)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330008" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "BUTTONS NAVIGATION"
    ''' <summary>
    ''' The four navigation buttons share one handler. The helper receives the clicked button's
    ''' Name, so renaming any of these controls changes which action it performs.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, _
                                                                                                        UltraButton_page_down.Click, _
                                                                                                        UltraButton_page_up.Click, _
                                                                                                        UltraButton_up.Click
        Try
            Dim TmpBtn As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, TmpBtn.Name)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                        Handles UltraButton_Cancel.Click, UltraButton_Ispis.Click

        Try
            Dim TmpBtn As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            ' The match is on the control Name strings, so a renamed button falls through the
            ' Select Case and does nothing.
            Select Case TmpBtn.Name
                Case "UltraButton_Ispis"
                    Call StartOption_TISAK()
                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330010" & vbNewLine & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Opens the output-choice dialog modally. Refresh and DoEvents repaint this form after the
    ''' dialog closes, before any slower output starts. Index 1 to 5 selects POS print, A4 print,
    ''' PDF, Excel or email, and any other index does nothing. The dialog is disposed explicitly
    ''' because a form shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Public Sub StartOption_TISAK()
        Try
            Dim frm As New frm_Pub_PRINT_SELECT()
            Call frm.ShowDialog()
            Me.Refresh()
            Application.DoEvents()

            Select Case frm.v_Selected_Index
                Case 1 '  PRINT POS
                    Call StartOption_PRINT_POS()
                Case 2 ' PRINT A4
                    Call StartOption_PRINT_A4()
                Case 3 ' KREIRAJ PDF
                    Call StartOption_CREATE_PDF()
                Case 4 ' EXCEL
                    Call StartOption_CREATE_EXCEL()
                Case 5 '  POST EMAIL
                    Call StartOption_EMAIL_SEND()
            End Select
            frm.Dispose()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330011" & vbNewLine & ex.ToString)
        End Try

    End Sub
    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS print form receives the configured POS printer and the grand total, then the
            ' whole result object together with the print index for this report.
            Dim FRM As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, CurObj.Total_Ukupno)
            FRM.SetPrintObjectAndIndex(CurObj, Enum_PrintIndex.PRINT_MANAG_PONUDA_PRODANI_ARTIKLI)
            FRM.ShowDialog()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_A4()
        Try
            ' StartPrint is called before ShowDialog, so the report is handed over before the A4
            ' window appears.
            Dim FRM As New frm_Pub_PRINT_A4()
            FRM.StartPrint(CurObj, Enum_PrintIndex.PRINT_MANAG_PONUDA_PRODANI_ARTIKLI)
            FRM.ShowDialog()
            FRM.Dispose()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("2062330013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_PDF()
        Try
            ' The file name joins the trimmed values of v_PoslProstor and v_NapUredaj with an
            ' underscore, then the report title and the date range. Without a time filter both
            ' dates are the default DateTime, so the range reads 01.01.0001-01.01.0001.
            Dim v_PdfFileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_PONUDE_PRODANI_ARTIKLI & " " & CurObj.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") & "-" & CurObj.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy")
            Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_MANAG_PONUDA_PRODANI_ARTIKLI, v_PdfFileName, CurObj)
        Catch ex As Exception
            ' Unlike the print paths, which only log, PDF, Excel and email failures also show the
            ' exception message to the user in an error box before logging.
            Dim FRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()
            Call mod_log_ErrorFileWrite("2062330014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Try
            ' Uses the same name pattern as the PDF option. This export also receives
            ' UltraGrid_Main along with the result object.
            Dim v_PdfFileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_PONUDE_PRODANI_ARTIKLI & " " & CurObj.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") & "-" & CurObj.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy")
            Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_MANAG_PONUDA_PRODANI_ARTIKLI, v_PdfFileName, CurObj, UltraGrid_Main)
        Catch ex As Exception
            Dim FRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()
            Call mod_log_ErrorFileWrite("2062330015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL_SEND()
        Try
            ' The email option uses the same file name pattern and passes the same print index and
            ' result object as the PDF and Excel options.
            Dim v_PdfFileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_PONUDE_PRODANI_ARTIKLI & " " & CurObj.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") & "-" & CurObj.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy")
            Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_MANAG_PONUDA_PRODANI_ARTIKLI, v_PdfFileName, CurObj)
        Catch ex As Exception
            Dim FRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()
            Call mod_log_ErrorFileWrite("2062330016" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region

End Class
