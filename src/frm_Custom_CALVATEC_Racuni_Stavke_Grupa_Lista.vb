' Shows a grid of invoice line items for one article group over a date range and can export that
' grid to an Excel file. The grid's data, the group name and the dates all come from the object
' passed to SetData, which stores it in var_CurrentObj for the export to read later. SetData must
' therefore run before the Excel export, because the export builds its default file name from
' var_CurrentObj. The grid's InitializeLayout hides every column, then shows and formats twelve
' chosen ones. Every handler catches its own exceptions and writes them to the error log with its
' own numeric prefix, so no error leaves the form.
Option Explicit On
Public Class frm_Custom_CALVATEC_Racuni_Stavke_Grupa_Lista
    'A. CONST , VARIABLES AND OBJECT CLASS LEVEL

    Public var_CurrentObj As cls_custom_CALVATEC_RACUNI_STAVKE


    ''' <summary>
    ''' Display_GUI comes after InitializeComponent because it styles controls that only exist once
    ''' the designer code has created them. The border is a fixed single frame when the
    ''' toolbar-on-forms setting is on, and there is no border at all otherwise.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Try
            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call.
            Display_GUI()
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240000" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "FORM LOAD - FORM_CLOSE"


    ''' <summary>
    ''' Painting is suspended while the grid jumps to its last row, so the list opens scrolled to
    ''' the end without visible flicker. EndUpdate must follow BeginUpdate, or the grid stays
    ''' frozen.
    ''' </summary>
    Private Sub frm_Pregledi_SpecialList_Load(ByVal sender As Object, _
                     ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            UltraGrid_Main.BeginUpdate()
            Application.DoEvents()

            UltraGrid_Main.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.LastRowInGrid)

            UltraGrid_Main.EndUpdate()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240001" & vbCrLf & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Escape sets DialogResult to Cancel, which closes the form when it was opened with
    ''' ShowDialog. F10 and F11 open the shared calculator and calendar forms modally on top of this
    ''' one.
    ''' </summary>
    Private Sub frm_Pregledi_SpecialList_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240003" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The grid is bound straight to the object's DataView, so setting Sort afterwards reorders the
    ''' displayed rows by rz_broj. The row count is read after binding, so the caption reflects the
    ''' bound rows. Both dates use the dd.MM.yyyy format, giving zero-padded day.month.year.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_custom_CALVATEC_RACUNI_STAVKE)
        Try
            var_CurrentObj = inObj

            lbl_dateStartEnd.Text = var_CurrentObj.DateStart.ToString("dd.MM.yyyy") + " - " + var_CurrentObj.DateEnd.ToString("dd.MM.yyyy")
            lbl_grupa_name.Text = var_CurrentObj.Grupa_Artikala_NAME

            UltraGrid_Main.DataSource = var_CurrentObj.Result_DView
            var_CurrentObj.Result_DView.Sort = "rz_broj"
            UltraGrid_Main.Text = "Broj stavki u listi: " + CStr(UltraGrid_Main.Rows.Count)

        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240006" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "GUI"
    ''' <summary>
    ''' All colours and fonts come from the shared skin helpers, so this form matches the others.
    ''' The four navigation buttons get the same button style as Excel and Cancel.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main_description)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_dateStartEnd)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_grupa_name)
            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Excel)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the panel height among four stacked buttons with a gap of var_RazmakIzmedjuBotuna
    ''' between each pair. For example, with height 201 and gap 4, (201 - 12) / 4 = 47.25, which
    ''' CInt makes 47. The buttons then sit at Y = 0, 51, 102 and 153.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As System.Object, e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim intNumberButtons As Integer = 4
            Dim intPanelButtonsHeight As Integer = Panel_Buttons_UpDown.Height
            Dim intBtnHeight As Integer = CInt((intPanelButtonsHeight - (intNumberButtons - 1) * var_RazmakIzmedjuBotuna) / intNumberButtons)

            UltraButton_page_up.Height = intBtnHeight
            UltraButton_up.Height = intBtnHeight
            UltraButton_down.Height = intBtnHeight
            UltraButton_page_down.Height = intBtnHeight
            UltraButton_page_up.Location = New System.Drawing.Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New System.Drawing.Point(UltraButton_up.Location.X, intBtnHeight + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New System.Drawing.Point(UltraButton_down.Location.X, 2 * intBtnHeight + 2 * var_RazmakIzmedjuBotuna)
            UltraButton_page_down.Location = New System.Drawing.Point(UltraButton_page_down.Location.X, 3 * intBtnHeight + 3 * var_RazmakIzmedjuBotuna)
            ' The last button is stretched to the panel's bottom edge so rounding leaves no gap.
            ' With height 201 its height becomes 201 - 153 = 48, taking up the extra pixel.
            UltraButton_page_down.Height = intPanelButtonsHeight - UltraButton_page_down.Location.Y
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240548" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region



#Region "NAVIGATION AND CLICK"


    ''' <summary>
    ''' One handler serves all four navigation buttons. The clicked button's Name tells the shared
    ''' grid helper which way to move.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            Dim tmpBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, tmpBtn.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("56478833" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Excel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Excel.Click
        Try
            StartOption_CREATE_EXCEL()
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813247713" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("8813240017" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region


#Region "GRID EVENTS"
    ''' <summary>
    ''' Marks the newly activated row as selected, so keyboard or button navigation also shows the
    ''' row highlight.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("81340002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every column is first made hidden and read-only, so only the twelve columns set below
    ''' appear, even if the view holds more fields. The trailing numbers 0 to 11 follow the order of
    ''' the calls. Money and quantity columns use N2, which shows two decimals, and are
    ''' right-aligned.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            ' The band caption is hidden but the column headers stay visible.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_broj_full", str_GridHeader_BROJ, "", 80, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_vrijeme", str_GridHeader_VRIJEME, "dd.MM.yyyy HH:mm:ss", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "np_name", str_GridHeader_PLACANJE, "", 90, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_name", str_GridHeader_DJELATNIK, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", "Šifra", "", 50, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", "Naziv artikla", "", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", "JMJ", "", 30, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 6)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rs_cijena", "Cijena", "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rs_kolicina", "Kol.", "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rs_tot_pov_naknada", "P.Nak.", "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rs_pdv", "PDV", "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 10)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rs_iznos", "Ukupno", "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 11)


        Catch ex As Exception
            mod_log_ErrorFileWrite("81340001" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region


#Region "EXCEL"


    ''' <summary>
    ''' Builds a default name of the form premises_device_StavkeRacuna_group_start_end.xls, with
    ''' both dates as yyyyMMdd. All spaces are then removed, so a group named "Topli napici" becomes
    ''' "Toplinapici". Only the dialog copy goes through mod_public_Check_And_CorrectFileName. The
    ''' uncorrected name is still passed to the exporter as its last argument.
    ''' </summary>
    Public Sub StartOption_CREATE_EXCEL()
        Try

            Dim strDefaultFileName As String
            strDefaultFileName = (varConfig_FISKALIZACIJA.v_PoslProstor.Trim())
            strDefaultFileName += "_" + (varConfig_FISKALIZACIJA.v_NapUredaj.Trim())
            strDefaultFileName += "_" + ("StavkeRacuna")
            strDefaultFileName += "_" + (var_CurrentObj.Grupa_Artikala_NAME)
            strDefaultFileName += "_" + (var_CurrentObj.DateStart.ToString("yyyyMMdd") + "_" + var_CurrentObj.DateEnd.ToString("yyyyMMdd"))
            strDefaultFileName += ".xls"
            strDefaultFileName = strDefaultFileName.Replace(" ", "")

            Dim fullfilename As String = ""
            Dim ddfilter As String = "xls"
            Dim file_name As String = mod_public_Check_And_CorrectFileName(strDefaultFileName)

            Dim dlgSave As New SaveFileDialog
            dlgSave.DefaultExt = "." & ddfilter
            dlgSave.Filter = (ddfilter & " Files|*." & ddfilter)
            dlgSave.FileName = file_name

            ' The dialog starts in the custom default folder only when one is set; otherwise it
            ' uses its own default location.
            If mod_custom_CALVATEC_DEFAULT_FOLDER <> "" Then
                dlgSave.InitialDirectory = mod_custom_CALVATEC_DEFAULT_FOLDER
            End If

            ' If the user cancels the save dialog, nothing is written and no message is shown.
            If dlgSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                fullfilename = dlgSave.FileName
            Else
                Exit Sub
            End If


            ' Exports the grid as it is displayed, so the file gets the visible columns in their
            ' current order.
            ExcelExporterObj.mod_excel_SAVE(UltraGrid_Main, fullfilename, "BLUE POS SHEET", strDefaultFileName)

            'FILE CREATED, OPEN IT?
            If varConfig_PRINT_OPTIONS.Config_OPEN_FILE_AFTER_PRINT_XLS Then
                ' When the open-after-export setting is on, the user is asked whether to open the
                ' file. OK hands the path to the shell, which opens it in the program registered
                ' for .xls files. A failure to open is shown in a message box but not logged.
                Dim TempFrom = New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED + vbCrLf + fullfilename + ". " + str_DA_LI_ZELITE_OTVORITI_DATOTEKU, Enum_MessageBox.MSG_QUESTION)
                TempFrom.ShowDialog()

                If TempFrom.DialogResult = Windows.Forms.DialogResult.OK Then
                    Try
                        System.Diagnostics.Process.Start(fullfilename)
                    Catch ex2 As Exception
                        Dim TempFrom2 = New frm_Pub_MESSAGEBOX(ex2.Message, Enum_MessageBox.MSG_ERROR)
                        TempFrom2.ShowDialog()
                    End Try
                End If
            Else
                ' With the setting off, the user is only told where the file was written.
                Dim TempFrom = New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED + vbCrLf + fullfilename + ".", Enum_MessageBox.MSG_INFO)
                TempFrom.ShowDialog()
            End If
        Catch ex As Exception
            ' Any failure while building the name, exporting or showing messages is both shown to
            ' the user and written to the error log.
            Dim TempFrom = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            TempFrom.ShowDialog()
            mod_log_ErrorFileWrite("8813246702" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

End Class
