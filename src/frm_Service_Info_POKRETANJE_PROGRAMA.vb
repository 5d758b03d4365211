''' <summary>
''' Zapisi pokretanja programa za odabrani period (Management_Get_START_LOG): pregled i ispis.
''' </summary>
Public Class frm_Service_Info_POKRETANJE_PROGRAMA

    ''' <summary>
    ''' Set only by SetData; while it is Nothing, printing returns at once.
    ''' </summary>
    Private var_CurrentObj As cls_ser_POKRETANJE_PROGRAMA

    Public Sub New()
        Try
            InitializeComponent()
            ' Styling runs before the texts; the program type read there decides which buttons and
            ' F-key labels stay visible.
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71205000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' F7 does the same as the Ispis button; ESC closes the dialog with Cancel.
    ''' </summary>
    Private Sub frm_Service_Info_POKRETANJE_PROGRAMA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F7
                    StartOption_ISPIS()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71205001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' This headline is replaced by SetData with one that carries the shown period.
            Me.Text = "POKRETANJE PROGRAMA"
            lbl_main.Text = "POKRETANJE PROGRAMA"
            lbl_description.Text = "Vremena pokretanja programa po danima."
            lbl_F_options_1.Text = "F7 - ispis"
            lbl_F_options_2.Text = "ESC - izlaz"
            UltraButton_Ispis.Text = mod_LANGUAGE.str_Btn_ISPIS
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71205002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Ispis)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            ' Every program type other than PC counts as touch: on-screen buttons show and the
            ' F-key hints hide; on PC it is the other way round.
            UltraButton_Ispis.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options_1.Visible = Not IsTouch
            lbl_F_options_2.Visible = Not IsTouch
            ' With the buttons hidden, the grid fills the whole form.
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71205003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' The helper is given the button's Name, so the four navigation buttons must keep
            ' their designer names.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71205004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Ispis.Click
        Try
            ' Dispatch is by control Name; a renamed button would match no case and its click
            ' would do nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Ispis" : StartOption_ISPIS()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71205005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection on the active row, so the highlight follows the keyboard and the
            ' navigation buttons.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71205006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are hidden and locked first, then only the three below are shown; their
            ' names must match columns of the bound data view.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Each call gives column name, caption, display format, width, header and cell
            ' alignment, and an index, here 0 to 2 for the three shown columns.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "sp_nadnevak", mod_LANGUAGE.str_GridHeader_NADNEVAK, "dd.MM.yyyy", 150, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "sp_start", mod_LANGUAGE.str_GridHeader_VRIJEME, "dd.MM.yyyy HH:mm:ss", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "sp_ks_id_fk", mod_LANGUAGE.str_GridHeader_KASA, "", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71205007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal inObj As cls_ser_POKRETANJE_PROGRAMA)
        Try
            var_CurrentObj = inObj
            ' The sort description is set on the same object that is later handed to every print
            ' and export path.
            var_CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_VRIJEME
            ' The grid binds to the object's data view, so InitializeLayout works against that
            ' view's columns.
            UltraGrid_Main.DataSource = var_CurrentObj.ResultDView
            lbl_main.Text = "POKRETANJE PROGRAMA " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & " - " & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
            ' Row count in the grid caption, taken from the same view the grid is bound to.
            UltraGrid_Main.Text = mod_LANGUAGE.str_PT_BROJ_STAVKI_U_LISTI & " " & var_CurrentObj.ResultDView.Count
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71205020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Ispis na POS ili A4 pisac, PDF, Excel ili e-mail (frm_Pub_PRINT_SELECT: 1 POS, 2 A4, 3 PDF, 4 Excel, 5 e-mail).
    ''' </summary>
    Public Sub StartOption_ISPIS()
        Try
            ' Nothing to print before SetData has supplied data.
            If var_CurrentObj Is Nothing Then Exit Sub
            Dim objSelect As New frm_Pub_PRINT_SELECT
            objSelect.ShowDialog()
            ' Repaints the form once the selection dialog has closed, before the print or export
            ' work starts.
            Me.Refresh()
            Application.DoEvents()
            ' Base name for PDF, Excel and e-mail: business premises and device from the fiscal
            ' settings joined by "_", then the report title and the period as
            ' dd.MM.yyyy-dd.MM.yyyy.
            Dim _FileInfo As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_frmPrintA4_MAIN_STRING_MANAG_POKRETANJE_PROGRAMA & " " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
            ' Only indexes 1 to 5 act; any other value leaves the method without output.
            Select Case objSelect.v_Selected_Index
                Case 1
                    ' The POS print form gets the data object and the report index before it is
                    ' shown.
                    Dim objFrmPrint_Pos As New frm_Pub_PRINT_POS(mod_CONFIGURATION.varConfig_PRINTER_POS, 0)
                    objFrmPrint_Pos.SetPrintObjectAndIndex(var_CurrentObj, Enum_PrintIndex.PRINT_MANAG_POKRETANJE_PROGRAMA)
                    objFrmPrint_Pos.ShowDialog()
                Case 2
                    Dim objFrmPrint_A4 As New frm_Pub_PRINT_A4()
                    ' The A4 form receives the data through StartPrint before the dialog is shown.
                    objFrmPrint_A4.StartPrint(var_CurrentObj, Enum_PrintIndex.PRINT_MANAG_POKRETANJE_PROGRAMA)
                    objFrmPrint_A4.ShowDialog()
                Case 3
                    mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_MANAG_POKRETANJE_PROGRAMA, _FileInfo, var_CurrentObj)
                Case 4
                    ' The Excel export also gets the grid, unlike the PDF and e-mail paths.
                    mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_MANAG_POKRETANJE_PROGRAMA, _FileInfo, var_CurrentObj, UltraGrid_Main)
                Case 5
                    mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_MANAG_POKRETANJE_PROGRAMA, _FileInfo, var_CurrentObj)
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71205021" & vbCrLf & ex.ToString)
            ' Errors are logged and the exception message is shown to the user.
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

End Class
