Imports Infragistics.Win
''' <summary>
''' Opće postavke eRačuna: oznaka poslovnog procesa (P1-P12), broj dana do dospijeća i do isporuke,
''' opis stavke u XML-u i prikaz opcija prije slanja. Sprema se kod zatvaranja ako je bilo izmjena.
''' </summary>
Public Class frm_Service_Pod_ExtSus_ERACUN_POSTAVKE_2
    ''' <summary>
    ''' Built empty in the constructor, filled by FillSettingsValues, and bound to the grid through
    ''' its DefaultView. Each row holds an ID, a kind code, a caption, an empty field and the value.
    ''' </summary>
    Private Settings_DTable As System.Data.DataTable
    Private Settings_DView As System.Data.DataView
    ''' <summary>
    ''' Set by StartOption_IZMJENA only when an edit or list selection reports success. It decides
    ''' whether SaveNewConfigParams runs on close.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False
    ''' <summary>
    ''' Points to the global settings object at display time. SaveNewConfigParams replaces the
    ''' global with a new object instead of editing this one.
    ''' </summary>
    Private Var_CurrentObj As cls_settings_ext_sust_eracun_postavke

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' The table is created after the GUI setup and must exist before DisplayCurrentConfig
            ' adds rows. If an earlier step throws, it stays Nothing, and DisplayCurrentConfig
            ' fails and only logs.
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Saving rebuilds the settings from the grid, so only values committed to the grid by
    ''' UpdateData reach the file.
    ''' </summary>
    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Izmjene se spremaju kod svakog zatvaranja (i ESC), ali samo ako ih je bilo.
            If Flag_Is_Changed Then SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' ENTER edits the active row and ESC closes the form, which triggers the save check.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.Enter
                    StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Functions"
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "POSTAVKE ERAČUNA"
            lbl_main.Text = "POSTAVKE ERAČUNA"
            lbl_description.Text = "Opće postavke eRačuna: poslovni proces, rokovi dospijeća i isporuke, opis stavke u XML-u."
            lbl_F_options.Text = "ENTER - Izmjena    ESC - Izlaz"
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rows are added before the grid is bound, so the grid sees all five settings when its layout
    ''' initializes. Each call appends five more rows, because the table is not cleared here.
    ''' </summary>
    Public Sub DisplayCurrentConfig()
        Try
            Var_CurrentObj = varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE
            FillSettingsValues(Var_CurrentObj)
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_ext_sust_eracun_postavke)
        Try
            ' The kind code is 0 for the text process code, 2 for the two day counts and 4 for the
            ' two yes/no options. Only the process code is put in as stored, without a grid
            ' conversion helper.
            Settings_DTable.Rows.Add(456201, 0, "Poslovni proces (zadani)", "", inObj.var_CONFIG_ERacun_POSLOVNI_PROCES_DEFAULT)
            Settings_DTable.Rows.Add(456202, 2, "Datum dospijeća - broj dana od izdavanja", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.var_CONFIG_ERacun_DATUM_DOSPJECA_BROJ_DANA))
            Settings_DTable.Rows.Add(456203, 2, "Datum isporuke - broj dana od izdavanja", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.var_CONFIG_ERacun_DATUM_ISPORUKE_BROJ_DANA))
            Settings_DTable.Rows.Add(456204, 4, "Opis stavke u XML-u", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_ERacun_OPIS_STAVKE_U_XML))
            Settings_DTable.Rows.Add(456205, 4, "Prikaz opcija eRačuna prije slanja", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_ERacun_PRIKAZ_OPCIJA))
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Values are read back by Settings_ID, not by row position, so the IDs must match those in
    ''' FillSettingsValues. On an exception, the new object is returned with only the fields read so
    ''' far, and SaveNewConfigParams still saves it.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_ext_sust_eracun_postavke
        Dim varReturn As New cls_settings_ext_sust_eracun_postavke
        Try
            varReturn.var_CONFIG_ERacun_POSLOVNI_PROCES_DEFAULT = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 456201)
            varReturn.var_CONFIG_ERacun_DATUM_DOSPJECA_BROJ_DANA = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 456202)
            varReturn.var_CONFIG_ERacun_DATUM_ISPORUKE_BROJ_DANA = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 456203)
            varReturn.var_CONFIG_ERacun_OPIS_STAVKE_U_XML = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 456204)
            varReturn.var_CONFIG_ERacun_PRIKAZ_OPCIJA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 456205)
            Return varReturn
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561007" & vbNewLine & ex.ToString)
            Return varReturn
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try
            Dim varNewConfig As cls_settings_ext_sust_eracun_postavke = GetNewConfigParams()
            ' The global reference is replaced before writing, so the rest of the program sees the
            ' new values even if the file write then fails.
            varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE = varNewConfig
            modFile_SaveObject_Serialized(varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE, app_directory & "\" & str_CONFIG_FILE_NAME_ERacun_Postavke)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try
            ' With no active row, ENTER or the edit button does nothing.
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Return
            ' The process-code row (456201) uses its own list picker and returns early. Any other
            ' ID, for example 456202, falls through to the generic row editor in mod_SETTINGS.
            Select Case mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("Settings_ID").Value)
                Case 456201
                    ' UpdateData runs even when the list was cancelled. It commits the grid cell
                    ' to the bound table; only a confirmed selection sets the flag.
                    If Select_POSLOVNI_PROCES(UltraGrid_Main.ActiveRow) Then Flag_Is_Changed = True
                    Me.UltraGrid_Main.UpdateData()
                    Return
            End Select
            ' The generic editor returns True only when it changed the row. Only then is the edit
            ' committed and the form marked as changed.
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                Me.UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561009" & vbNewLine & ex.ToString)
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
            ' On PC the navigation and action buttons are hidden, so the grid is docked to fill
            ' the form.
            If IsPC Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561010" & vbNewLine & ex.ToString)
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

    Private Function Select_POSLOVNI_PROCES(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        ' Lista prikazuje opis procesa, a sprema se oznaka (P1-P12).
        Dim selRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Select_From_List(inRow, Enum_SelectListSmall.ERACUN_PROVIDERS, mod_datatables_get_ERACUN_POSLOVNI_PROCESI(), "Name")
        ' A cancelled list returns False, so StartOption_IZMJENA does not set Flag_Is_Changed.
        If selRow Is Nothing Then Return False
        ' This overwrites the Name text just written by Select_From_List. For example, choosing a
        ' process whose Oznaka is P1 leaves the cell as P1, and GetNewConfigParams then saves P1
        ' as text.
        inRow.Cells("Settings_Value").Value = mod_convert_data_DB_To_APP_Get_TEXT(selRow.Cells("Oznaka").Value)
        Return True
    End Function
#End Region

#Region "Buttons"
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            Dim varSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            ' The button's Name is passed to the shared navigation helper, which picks the move
            ' (page up, up, down, page down) from it.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, varSender.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Izmjena.Click, UltraButton_Cancel.Click
        Try
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena"
                    StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561012" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UltraGrid_Main"
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the activated row keeps the highlight on the row that ENTER and the edit
            ' button will act on.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are hidden and made read-only first. Then only Settings_Name and
            ' Settings_Value are configured for display, with widths 200 and 120.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Free automatic row height capped at 6 lines, together with multi-line cells below,
            ' lets long setting captions wrap instead of being cut off.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", str_GridHeader_NAZIV_POSTAVKE, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", str_GridHeader_VRIJEDNOST, "", 120, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("4561014" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
