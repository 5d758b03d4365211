Imports Infragistics.Win
''' <summary>
''' Postavke čitača bar kodova (tipkovnički): korištenje, vrsta bar koda (obični ili s količinom),
''' minimalna duljina koda, vrijeme očitanja i zvučni signal.
''' </summary>
Public Class frm_Service_Pod_ExtUre_BARKOD_SKENER
    ''' <summary>
    ''' Holds the settings rows. It is created empty in the constructor and filled by
    ''' InitCurrentConfig through FillSettingsValues.
    ''' </summary>
    Private Settings_DTable As System.Data.DataTable
    Private Settings_DView As System.Data.DataView
    Private Flag_Is_Changed As Boolean = False
    ''' <summary>
    ''' Kept as received from the caller. GetNewConfigParams builds a fresh object from the grid
    ''' instead of changing this one.
    ''' </summary>
    Private Var_CurrentObj As cls_settings_barcode_skener
    ''' <summary>
    ''' The grid shows only the type name, so the chosen enum value is kept here as an integer and
    ''' read back by GetNewConfigParams.
    ''' </summary>
    Private Sel_BarCode_Type As Integer

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' The table must exist before InitCurrentConfig runs, because FillSettingsValues adds
            ' its rows to it.
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Izmjene se spremaju kod svakog zatvaranja (i ESC), ali samo ako ih je bilo.
            If Flag_Is_Changed Then SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Setting DialogResult closes the modal form, which raises FormClosing and so
                    ' saves any pending changes.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.Enter
                    StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Functions"
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "BARKOD ČITAČ"
            lbl_main.Text = "BARKOD ČITAČ"
            lbl_description.Text = "Čitač bar kodova (tipkovnički): vrsta bar koda, minimalna duljina i vrijeme očitanja."
            lbl_F_options.Text = "ENTER - Izmjena    ESC - Izlaz"
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Call this once after construction; each call adds another full set of rows to the same
    ''' table.
    ''' </summary>
    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_barcode_skener)
        Try
            Var_CurrentObj = inObj
            FillSettingsValues(Var_CurrentObj)
            ' The grid is bound to the table's DefaultView, so edits made through the grid land in
            ' the Settings_DTable rows.
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each row carries a Settings_ID that StartOption_IZMJENA and the By_ID grid readers use as
    ''' its key. Rows appear in the order they are added (9202, 9203, 9200, 9201, 9204), not in ID
    ''' order.
    ''' </summary>
    Public Sub FillSettingsValues(ByVal inObj As cls_settings_barcode_skener)
        Try
            ' Seeds the selection from the input, so saving without choosing a type keeps the
            ' current one.
            Sel_BarCode_Type = CInt(inObj.BarCode_Type_Enum)
            Settings_DTable.Rows.Add(9202, 4, "Korištenje čitača bar kodova", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.BarCode_IsUsed))
            ' Shows the name for the enum value. If no list entry matches, the cell is empty, but
            ' Sel_BarCode_Type still holds the value.
            Settings_DTable.Rows.Add(9203, 0, "Vrsta bar koda", "", Get_BarCode_Type_Name(CInt(inObj.BarCode_Type_Enum)))
            Settings_DTable.Rows.Add(9200, 2, "Minimalna duljina koda", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.BarCode_MinCodeLength))
            Settings_DTable.Rows.Add(9201, 2, "Vrijeme očitanja koda (ms)", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.BarCode_ReadCodeTimeout_MiliSec))
            Settings_DTable.Rows.Add(9204, 4, "Zvučni signal", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.BarCode_SoundSignal))
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each value is read back from the grid by its Settings_ID, except the type, which comes from
    ''' Sel_BarCode_Type. If a read throws, the object is returned with the values set before the
    ''' failure and defaults for the rest.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_barcode_skener
        Dim varReturn As New cls_settings_barcode_skener
        Try
            varReturn.BarCode_IsUsed = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 9202)
            varReturn.BarCode_Type_Enum = CType(Sel_BarCode_Type, mod_CONSTANTS.Enum_BARCODE_PARSER_TYPE)
            varReturn.BarCode_MinCodeLength = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 9200)
            varReturn.BarCode_ReadCodeTimeout_MiliSec = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 9201)
            varReturn.BarCode_SoundSignal = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 9204)
            Return varReturn
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200007" & vbNewLine & ex.ToString)
            Return varReturn
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try
            Dim varNewConfig As cls_settings_barcode_skener = GetNewConfigParams()
            ' The global scanner config is replaced before the file is written, so the running
            ' program has the new values even if the write fails and is logged.
            varConfig_BARCODE_SCANNER = varNewConfig
            modFile_SaveObject_Serialized(varConfig_BARCODE_SCANNER, app_directory & "\" & str_CONFIG_FILE_NAME_barcode_scanner)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Return
            ' Rows whose value comes from a list are handled here and Return before the generic
            ' editor; all other rows fall through to mod_settings_E_D_I_T___R_O_W.
            Select Case mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("Settings_ID").Value)
                Case 9203
                    ' Only a confirmed list choice marks a change. UpdateData still runs after a
                    ' cancel, when there is nothing new to commit.
                    If Select_BarCode_Type(UltraGrid_Main.ActiveRow) Then Flag_Is_Changed = True
                    Me.UltraGrid_Main.UpdateData()
                    Return
            End Select
            ' The generic editor changes the row's value in place and reports whether it changed.
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                Me.UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)
            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' PC: tipke i opis tipki; ostale vrste programa: botuni na ekranu.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_Izmjena.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            UltraButton_page_up.Visible = Not IsPC
            UltraButton_up.Visible = Not IsPC
            UltraButton_down.Visible = Not IsPC
            UltraButton_page_down.Visible = Not IsPC
            lbl_F_options.Visible = IsPC
            ' Without the side buttons, the grid fills the whole form.
            If IsPC Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' Odabir iz male liste; odabrani tekst ide u vrijednost reda, a odabrani red liste se vraća.
    Private Function Select_From_List(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal inList As Enum_SelectListSmall, ByVal inDTable As DataTable, ByVal inDisplayColumn As String) As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim frm As New frm_Pub_LIST_SELECT_SMALL
        frm.enum_CurFormSelectListSmall = inList
        frm.SetData(inDTable)
        frm.ShowDialog()
        If frm.DialogResult <> Windows.Forms.DialogResult.OK OrElse frm.sel_SortByRow Is Nothing Then Return Nothing
        inRow.Cells("Settings_Value").Value = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_SortByRow.Cells(inDisplayColumn).Value)
        Return frm.sel_SortByRow
    End Function

    Private Function Get_BarCode_Type_Name(ByVal inIndex As Integer) As String
        ' Searches the parser-type table by its Index column one row at a time; the first match
        ' wins.
        For Each rw As DataRow In CType(mod_datatables_get_BARKOD_PARSER_TYPE(), DataTable).Rows
            If CInt(rw("Index")) = inIndex Then Return CStr(rw("Name"))
        Next
        ' An unknown index gives an empty name rather than an error.
        Return ""
    End Function

    Private Function Select_BarCode_Type(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Dim selRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Select_From_List(inRow, Enum_SelectListSmall.BAR_CODE_TYPE, CType(mod_datatables_get_BARKOD_PARSER_TYPE(), DataTable), "Name")
        If selRow Is Nothing Then Return False
        ' The Index of the chosen list row becomes the stored enum value; Select_From_List has
        ' already put its Name into the grid.
        Sel_BarCode_Type = mod_convert_data_DB_To_APP_Get_INTEGER(selRow.Cells("Index").Value)
        Return True
    End Function
#End Region

#Region "Buttons"
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            Dim varSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            ' The button's Name tells the shared grid helper which move to make.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, varSender.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Izmjena.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch is by control Name, so a renamed button would no longer match any Case.
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena"
                    StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200012" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UltraGrid_Main"
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on whichever row the keyboard or the navigation
            ' buttons made active.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Only Settings_Name and Settings_Value get headers, widths and alignment below; every
            ' other column stays as this call leaves it.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' AutoFree sizing together with multi-line cells lets long names and values wrap, up
            ' to six lines per row.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", str_GridHeader_NAZIV_POSTAVKE, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", str_GridHeader_VRIJEDNOST, "", 140, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9200014" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
