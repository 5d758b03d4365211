''' <summary>
''' Pisac racuna (cnfg\bpos_printer_pos.bps): model POS pisaca s liste SYS_PRINTERI (broj znakova u retku
''' i kontrolni nizovi), sucelje (datoteka ili Windows driver), Windows pisac, kodna stranica, kasnjenje,
''' broj praznih redaka i testni ispis. Svaka promjena sprema se odmah.
''' </summary>
Public Class frm_Service_Pod_Ispis_PRINTER_RACUN_POS

    ''' <summary>
    ''' The printer model list passed to the constructor. Its Lista_DView feeds the grid, and
    ''' StartOption_MODEL checks its Lista_DTable for an sypr_id_pk column.
    ''' </summary>
    Private var_PrinterList As cls_osn__LIST
    ''' <summary>
    ''' The settings object handed in by InitCurrentPrintConfig. Every StartOption_ method writes
    ''' into this object directly, and SaveNewConfigParams saves it. Until InitCurrentPrintConfig
    ''' runs it is Nothing, so any option fails and ends in that option's catch block.
    ''' </summary>
    Private CurObj As cls_settings_printer_pos_racun

    Public Sub New(ByVal in_PrinterList As cls_osn__LIST)
        Try
            InitializeComponent()
            ' Styling and texts are applied before the data source is bound. Setting DataSource
            ' raises InitializeLayout, which hides every list column except the five it shows
            ' again.
            var_PrinterList = in_PrinterList
            Display_GUI()
            SetAllStaticStrings()
            UltraGrid_Main.DataSource = var_PrinterList.Lista_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Pod_Ispis_PRINTER_RACUN_POS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The keys map to the same StartOption_ methods as the touch buttons in
        ' UltraButtons_ALL_Click, so keyboard and touch modes reach the same code. Escape sets
        ' DialogResult to Cancel, which closes the form when it is shown modally.
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.Enter
                    StartOption_MODEL()
                Case Keys.F3
                    StartOption_SUCELJE()
                Case Keys.F4
                    StartOption_WINDOWS_PISAC()
                Case Keys.F5
                    StartOption_OPCIJE()
                Case Keys.F8
                    StartOption_TEST()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "PISAČ RAČUNA"
            lbl_main.Text = "PISAČ RAČUNA"
            lbl_description.Text = ""
            lbl_F_options_1.Text = "ENTER - odabir modela pisača     F3 - sučelje     F4 - Windows pisač     F5 - opcije ispisa"
            lbl_F_options_2.Text = "F8 - testni ispis     ESC - izlaz"
            UltraButton_Odaberi.Text = mod_LANGUAGE.str_Btn_ODABERI
            UltraButton_Sucelje.Text = "Sučelje"
            UltraButton_WinPrinter.Text = "Windows pisač"
            UltraButton_Opcije.Text = "Opcije ispisa"
            UltraButton_Test.Text = "Testni ispis"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212002" & vbCrLf & ex.ToString)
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
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Odaberi)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Sucelje)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_WinPrinter)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Opcije)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Test)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            UltraButton_Odaberi.Visible = IsTouch
            UltraButton_Sucelje.Visible = IsTouch
            UltraButton_WinPrinter.Visible = IsTouch
            UltraButton_Opcije.Visible = IsTouch
            UltraButton_Test.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options_1.Visible = Not IsTouch
            lbl_F_options_2.Visible = Not IsTouch
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' The helper receives the button's Name, so the control names set in the designer must
            ' stay as they are for navigation to keep working.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Odaberi.Click, UltraButton_Sucelje.Click, UltraButton_WinPrinter.Click, UltraButton_Opcije.Click, UltraButton_Test.Click
        Try
            ' Dispatch is by control Name string, so each Case text must match the designer name
            ' exactly. A button whose name matches no Case does nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Odaberi" : StartOption_MODEL()
                Case "UltraButton_Sucelje" : StartOption_SUCELJE()
                Case "UltraButton_WinPrinter" : StartOption_WINDOWS_PISAC()
                Case "UltraButton_Opcije" : StartOption_OPCIJE()
                Case "UltraButton_Test" : StartOption_TEST()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on the row the user moved to. StartOption_MODEL reads
            ' its data from ActiveRow.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All list columns start hidden and read-only. Only the five columns below become
            ' visible, in the order given by the last argument (0 to 4).
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "sypr_name", mod_LANGUAGE.str_GridHeader_NAZIV, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "sypr_N", "Znakova", "", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "sypr_B1", "Bold 1", "", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "sypr_B2", "Bold 2", "", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "sypr_description", mod_LANGUAGE.str_GridHeader_OPIS, "", 300, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            ' AutoFree row sizing together with a multi-line sypr_description lets long
            ' descriptions grow the row height instead of being cut off.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("sypr_description").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Radi na objektu koji se prima (varConfig_PRINTER_POS).
    ''' </summary>
    Public Sub InitCurrentPrintConfig(ByVal inObj As cls_settings_printer_pos_racun)
        Try
            ' The reference is kept, not copied. Every later change and save therefore acts on the
            ' caller's object, which SaveNewConfigParams also places in varConfig_PRINTER_POS.
            CurObj = inObj
            DisplayCurrentConfig()
            ' Moves the grid to the row whose sypr_name equals the saved model name, so the user
            ' starts on the current model.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow(UltraGrid_Main, "sypr_name", CurObj.CurrentPRINTER_NAME)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try of its own, so an exception (for example when CurObj is Nothing) reaches the
    ''' calling method's catch. An interface value outside the four Cases leaves the interface text
    ''' empty.
    ''' </summary>
    Private Sub DisplayCurrentConfig()
        Dim var_Sucelje As String = ""
        Select Case CurObj.CurrentPRINTER_INTERFACE
            Case Enum_PrintInterface.FILE : var_Sucelje = mod_LANGUAGE.str_DATOTEKA
            Case Enum_PrintInterface.DRIVER : var_Sucelje = mod_LANGUAGE.str_DRIVER
            Case Enum_PrintInterface.COM : var_Sucelje = mod_LANGUAGE.str_COM
            Case Enum_PrintInterface.LPT : var_Sucelje = mod_LANGUAGE.str_LPT
        End Select
        lbl_description.Text = "Model: " & CurObj.CurrentPRINTER_NAME & "     Sučelje: " & var_Sucelje & _
                               "     Windows pisač: " & CurObj.WinCurrentPRINTER_Name & vbNewLine & _
                               "Kodna stranica: " & CurObj.CurrentPRINTER_KODNA_STRANICA & "     Kašnjenje ispisa: " & CurObj.CurrentPRINTER_PrintDelay_ms & " ms" & _
                               "     Prazni redovi: " & CurObj.CurrentPRINTER_BR_PRAZNIH_LINIJA
    End Sub

    Private Sub SaveNewConfigParams()
        ' The global configuration is set before the file is written. If serialization throws, the
        ' in-memory setting has already changed, and the error reaches the caller's catch before
        ' the label is refreshed.
        mod_CONFIGURATION.varConfig_PRINTER_POS = CurObj
        mod_FILESYSTEM.modFile_SaveObject_Serialized(CurObj, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_Printer_POS)
        DisplayCurrentConfig()
    End Sub

    ''' <summary>
    ''' Kontrolni niz iz SYS_PRINTERI: decimalni kodovi znakova odvojeni zarezom, tockom sa zarezom ili
    ''' razmakom (npr. "27,33,0"); dio koji nije broj prenosi se kao tekst.
    ''' </summary>
    Private Function Get_CONTROL_From_SOURCE(ByVal in_Source As String) As String
        ' Example: "27,33,0" becomes three characters with codes 27, 33 and 0. "27 ESC" becomes
        ' the character 27 followed by the literal text ESC. A number above 255, such as 300, is
        ' kept as the text "300". Separators are dropped, so "A B" gives "AB". Nothing and an
        ' empty string both give an empty result.
        Dim ret As String = ""
        If in_Source Is Nothing Then Return ret
        For Each part As String In in_Source.Split(New Char() {","c, ";"c, " "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim code As Integer
            If Integer.TryParse(part.Trim, code) AndAlso code >= 0 AndAlso code <= 255 Then
                ret = ret & ChrW(code)
            Else
                ret = ret & part.Trim
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Dijeli broj znakova retka na stupce u omjeru zadanih sirina za 48 znakova (ostatak ide prvom stupcu).
    ''' </summary>
    Private Function Get_COLUMNS(ByVal in_Total As Integer, ByVal ParamArray in_Widths48() As Integer) As Integer()
        ' Only the widths from index 1 onward are scaled. Column 0 receives whatever is left, so
        ' the parts always add up to in_Total, and the first width passed only sets the column
        ' count. Example: in_Total 42 with widths 30 and 18 gives floor(42*18/48) = 15, so the
        ' result is 27 and 15. With in_Total 48 the widths come back unchanged.
        Dim ret(in_Widths48.Length - 1) As Integer
        Dim sum As Integer = 0
        For i As Integer = 1 To in_Widths48.Length - 1
            ret(i) = CInt(Math.Floor(in_Total * in_Widths48(i) / 48.0))
            sum += ret(i)
        Next
        ret(0) = in_Total - sum
        Return ret
    End Function

    ''' <summary>
    ''' Odabrani model postavlja broj znakova u retku za normalni i oba bold fonta, raspored stupaca i
    ''' kontrolne nizove (izvorni tekst u CONTROL_SOURCE_*, znakovi za pisac u CONTROL_*).
    ''' </summary>
    Public Sub StartOption_MODEL()
        Try
            ' Without an active row nothing is changed and nothing is saved.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim r As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
            Dim var_N As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(r.Cells("sypr_N").Value)
            Dim var_B1 As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(r.Cells("sypr_B1").Value)
            Dim var_B2 As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(r.Cells("sypr_B2").Value)

            ' The row position is the fallback ID. It is replaced by the sypr_id_pk value only
            ' when the list table has that column.
            CurObj.CurrentPRINTER_ID = r.Index
            If var_PrinterList.Lista_DTable.Columns.Contains("sypr_id_pk") Then CurObj.CurrentPRINTER_ID = mod_convert_data_DB_To_APP_Get_INTEGER(r.Cells("sypr_id_pk").Value)
            CurObj.CurrentPRINTER_NAME = mod_convert_data_DB_To_APP_Get_TEXT(r.Cells("sypr_name").Value)
            CurObj.CurrentPRINTER_OPIS = mod_convert_data_DB_To_APP_Get_TEXT(r.Cells("sypr_description").Value)

            ' PS refers to the settings object inside CurObj, so the assignments below change
            ' CurObj directly.
            Dim PS As cls_print_SETTINGS = CurObj.PrintSettingsObj
            Dim c() As Integer
            PS.var_ChNr_NORMAL_TOTALNUMBER = var_N
            ' Normal font layouts for two, three and four columns. Example for 32 characters with
            ' widths 25, 7, 7 and 9: floor(32*7/48) = 4, 4 and floor(32*9/48) = 6, so column 1
            ' gets 32 - 14 = 18.
            c = Get_COLUMNS(var_N, 30, 18) : PS.var_ChNr_NORMAL_LEFT_STRING = c(0) : PS.var_ChNr_NORMAL_RIGHT_STRING = c(1)
            c = Get_COLUMNS(var_N, 25, 11, 12) : PS.var_ChNr_NORMAL_COL1_STRING = c(0) : PS.var_ChNr_NORMAL_COL2_STRING = c(1) : PS.var_ChNr_NORMAL_COL3_STRING = c(2)
            c = Get_COLUMNS(var_N, 25, 7, 7, 9) : PS.var_ChNr4_NORMAL_COL1_STRING = c(0) : PS.var_ChNr4_NORMAL_COL2_STRING = c(1) : PS.var_ChNr4_NORMAL_COL3_STRING = c(2) : PS.var_ChNr4_NORMAL_COL4_STRING = c(3)
            c = Get_COLUMNS(var_N, 16, 10, 10, 12) : PS.var_ChNr4_NORMAL_RIGHT_COL1_STRING = c(0) : PS.var_ChNr4_NORMAL_RIGHT_COL2_STRING = c(1) : PS.var_ChNr4_NORMAL_RIGHT_COL3_STRING = c(2) : PS.var_ChNr4_NORMAL_RIGHT_COL4_STRING = c(3)
            ' Both bold fonts get only a two-column split, based on their own characters per line.
            PS.var_ChNr_BOLD_1_TOTALNUMBER = var_B1
            c = Get_COLUMNS(var_B1, 30, 18) : PS.var_ChNr_BOLD_1_LEFT_STRING = c(0) : PS.var_ChNr_BOLD_1_RIGHT_STRING = c(1)
            PS.var_ChNr_BOLD_2_TOTALNUMBER = var_B2
            c = Get_COLUMNS(var_B2, 30, 18) : PS.var_ChNr_BOLD_2_LEFT_STRING = c(0) : PS.var_ChNr_BOLD_2_RIGHT_STRING = c(1)

            ' The raw text from the list is stored alongside the converted characters. This keeps
            ' the readable source, and CONTROL_* is always rebuilt from it by
            ' Get_CONTROL_From_SOURCE.
            PS.CONTROL_SOURCE_TextNormal = mod_convert_data_DB_To_APP_Get_TEXT(r.Cells("sypr_cntr_text_normal").Value)
            PS.CONTROL_SOURCE_TextBold_1 = mod_convert_data_DB_To_APP_Get_TEXT(r.Cells("sypr_cntr_text_bold_1").Value)
            PS.CONTROL_SOURCE_TextBold_2 = mod_convert_data_DB_To_APP_Get_TEXT(r.Cells("sypr_cntr_text_bold_2").Value)
            PS.CONTROL_SOURCE_Ladica = mod_convert_data_DB_To_APP_Get_TEXT(r.Cells("sypr_cntr_ladica").Value)
            PS.CONTROL_SOURCE_Rezac = mod_convert_data_DB_To_APP_Get_TEXT(r.Cells("sypr_cntr_rezac").Value)
            PS.CONTROL_TextNormal = Get_CONTROL_From_SOURCE(PS.CONTROL_SOURCE_TextNormal)
            PS.CONTROL_TextBold_1 = Get_CONTROL_From_SOURCE(PS.CONTROL_SOURCE_TextBold_1)
            PS.CONTROL_TextBold_2 = Get_CONTROL_From_SOURCE(PS.CONTROL_SOURCE_TextBold_2)
            PS.CONTROL_Ladica = Get_CONTROL_From_SOURCE(PS.CONTROL_SOURCE_Ladica)
            PS.CONTROL_Rezac = Get_CONTROL_From_SOURCE(PS.CONTROL_SOURCE_Rezac)

            ' If any cell read above throws, for example because a column is missing from the
            ' list, the fields already set stay changed in CurObj but nothing is written to the
            ' file.
            SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212021" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Pisac racuna radi preko datoteke ili Windows drivera (mod_datatables_get_PRINTER_INTERFACE_RACUN).
    ''' </summary>
    Public Sub StartOption_SUCELJE()
        Try
            ' The value is taken from the Interface_Const column of the chosen row and cast to
            ' Enum_PrintInterface. The configuration is saved only when the selection dialog
            ' returns OK.
            Dim frmSel As New frm_Pub_LIST_SELECT_SMALL
            frmSel.enum_CurFormSelectListSmall = Enum_SelectListSmall.PRINT_INTERFACE
            frmSel.SetData(mod_DATATABLE_GET_DATA.mod_datatables_get_PRINTER_INTERFACE_RACUN())
            frmSel.ShowDialog()
            If frmSel.DialogResult = Windows.Forms.DialogResult.OK Then
                CurObj.CurrentPRINTER_INTERFACE = CType(mod_convert_data_DB_To_APP_Get_INTEGER(frmSel.sel_SortByRow.Cells("Interface_Const").Value), Enum_PrintInterface)
                SaveNewConfigParams()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212022" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_WINDOWS_PISAC()
        Try
            ' Stores the Printer_name of the chosen Windows printer. Cancelling the dialog leaves
            ' the printer unchanged and saves nothing.
            Dim frmSel As New frm_Pub_LIST_SELECT_SMALL
            frmSel.enum_CurFormSelectListSmall = Enum_SelectListSmall.WINDOWS_PRINTERS
            frmSel.SetData(mod_DATATABLE_GET_DATA.mod_datatables_get_PRINTER_WINDOWS())
            frmSel.ShowDialog()
            If frmSel.DialogResult = Windows.Forms.DialogResult.OK Then
                CurObj.WinCurrentPRINTER_Name = mod_convert_data_DB_To_APP_Get_TEXT(frmSel.sel_SortByRow.Cells("Printer_name").Value)
                SaveNewConfigParams()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212023" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Kodna stranica, kasnjenje ispisa (ms) i broj praznih redaka na kraju; odustajanje zadrzava vrijednost.
    ''' </summary>
    Public Sub StartOption_OPCIJE()
        Try
            Dim var_Value As Double
            ' The three prompts run one after another. A prompt that returns
            ' var_Enum_KEYBOARD_NR_CANCELED keeps its old value without ending the sequence.
            var_Value = mod_INPUT.mod_Input_INSERT_INTEGER(CurObj.CurrentPRINTER_KODNA_STRANICA, "Kodna stranica pisača (-1 - bez kodne stranice):", True)
            If var_Value <> mod_INPUT.var_Enum_KEYBOARD_NR_CANCELED Then CurObj.CurrentPRINTER_KODNA_STRANICA = CInt(var_Value)
            ' Repaints the form and processes pending messages, so the next input dialog opens
            ' over an updated screen.
            Me.Refresh()
            Application.DoEvents()

            var_Value = mod_INPUT.mod_Input_INSERT_INTEGER(CurObj.CurrentPRINTER_PrintDelay_ms, "Kašnjenje ispisa (ms):", False)
            If var_Value <> mod_INPUT.var_Enum_KEYBOARD_NR_CANCELED Then CurObj.CurrentPRINTER_PrintDelay_ms = CInt(var_Value)
            Me.Refresh()
            Application.DoEvents()

            var_Value = mod_INPUT.mod_Input_INSERT_INTEGER(CurObj.CurrentPRINTER_BR_PRAZNIH_LINIJA, "Broj praznih redaka na kraju ispisa:", False)
            If var_Value <> mod_INPUT.var_Enum_KEYBOARD_NR_CANCELED Then CurObj.CurrentPRINTER_BR_PRAZNIH_LINIJA = CInt(var_Value)
            Me.Refresh()
            Application.DoEvents()

            ' The save runs even when all three prompts were cancelled, writing the unchanged
            ' values back to the file.
            SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212024" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_TEST()
        Try
            ' Sends the current CurObj, which holds the last saved settings, to the print form
            ' with the test print index. The test itself changes nothing and saves nothing.
            Dim objFrmPrint_Pos As New frm_Pub_PRINT_POS(CurObj, 0)
            objFrmPrint_Pos.SetPrintObjectAndIndex(CurObj, Enum_PrintIndex.PRINT___T_E_S_T)
            objFrmPrint_Pos.ShowDialog()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71212025" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
