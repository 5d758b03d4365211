Imports Infragistics.Win
''' <summary>
''' Način rada kartičnog terminala M2PAY: korištenje napojnice (bez opcije, postotci, unos iznosa),
''' ponuđeni postotci napojnice i tekst na dnu potvrde. Ostale postavke terminala ostaju kakve jesu.
''' </summary>
Public Class frm_Service_Pod_ExtSus_Kartice_M2PAY_Rad
    Private Settings_DTable As System.Data.DataTable
    Private Settings_DView As System.Data.DataView
    Private Flag_Is_Changed As Boolean = False
    ''' <summary>
    ''' Var_CurrentObj holds the varConfig_M2PAY object current when DisplayCurrentConfig runs. Its
    ''' terminal, payment, print and device settings are copied unchanged into the object saved by
    ''' GetNewConfigParams.
    ''' </summary>
    Private Var_CurrentObj As cls_settings_ext_sust_kartice_m2pay_main
    ''' <summary>
    ''' The tip mode is kept here because row 60400 displays only its name. FillSettingsValues sets
    ''' it from the loaded object, and Select_NAPOJNICA changes it.
    ''' </summary>
    Private Sel_KORISTENJE_NAPOJNICA As Enum_M2PAY_KORISTENJE_NAPOJNICA

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' The table starts empty. DisplayCurrentConfig must be called once after construction
            ' to fill it and bind the grid; a second call would append duplicate rows.
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Izmjene se spremaju kod svakog zatvaranja (i ESC), ali samo ako ih je bilo.
            If Flag_Is_Changed Then SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.Enter
                    StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Functions"
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "M2PAY - NAČIN RADA"
            lbl_main.Text = "M2PAY - NAČIN RADA"
            lbl_description.Text = "Napojnice kod kartičnog plaćanja i tekst na dnu potvrde."
            lbl_F_options.Text = "ENTER - Izmjena    ESC - Izlaz"
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayCurrentConfig()
        Try
            ' This form reads the shared varConfig_M2PAY directly instead of taking the object as
            ' a parameter. Its saved result replaces that same shared object.
            Var_CurrentObj = varConfig_M2PAY
            FillSettingsValues(Var_CurrentObj)
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_ext_sust_kartice_m2pay_main)
        Try
            Sel_KORISTENJE_NAPOJNICA = inObj.M2Pay_KORISTENJE_NAPOJNICA
            ' The row shows the mode's display name from Get_NAPOJNICA_DTable. A mode value not in
            ' that table shows an empty string.
            Settings_DTable.Rows.Add(60400, 0, "Korištenje napojnice", "", Get_NAPOJNICA_Name(inObj.M2Pay_KORISTENJE_NAPOJNICA))
            ' Rows 60401 to 60405 are type 2 and carry integer percentages formatted by
            ' mod_settings_Get_Value_ForGrid_INTEGER. They are edited through the shared editor.
            Settings_DTable.Rows.Add(60401, 2, "Napojnica - postotak 1", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1))
            Settings_DTable.Rows.Add(60402, 2, "Napojnica - postotak 2", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_2))
            Settings_DTable.Rows.Add(60403, 2, "Napojnica - postotak 3", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_3))
            Settings_DTable.Rows.Add(60404, 2, "Napojnica - postotak 4", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_4))
            Settings_DTable.Rows.Add(60405, 2, "Napojnica - postotak 5", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_5))
            ' UNOS_NAPOJNICE is stored as an integer, and only 1 is displayed as yes; every other
            ' value shows as no. The row is type 0 but holds a yes/no value, so
            ' StartOption_IZMJENA sends it to Edit_YES_NO.
            Settings_DTable.Rows.Add(60406, 0, "Unos napojnice na terminalu", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.M2Pay_KORISTENJE_NAPOJNICA_UNOS_NAPOJNICE = 1))
            Settings_DTable.Rows.Add(60407, 1, "Tekst na dnu potvrde", "", inObj.M2Pay_FOOTER_TEXT)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Function GetNewConfigParams() As cls_settings_ext_sust_kartice_m2pay_main
        Dim varReturn As New cls_settings_ext_sust_kartice_m2pay_main
        Try
            varReturn.M2Pay_IsUsed = Var_CurrentObj.M2Pay_IsUsed
            varReturn.M2Pay_Placanje_ID = Var_CurrentObj.M2Pay_Placanje_ID
            varReturn.M2Pay_Placanje_NAME = Var_CurrentObj.M2Pay_Placanje_NAME
            varReturn.M2Pay_API_KEY_CLOUD = Var_CurrentObj.M2Pay_API_KEY_CLOUD
            varReturn.M2Pay_ISPIS_TRANSAKCIJE_KUPAC = Var_CurrentObj.M2Pay_ISPIS_TRANSAKCIJE_KUPAC
            varReturn.M2Pay_ISPIS_TRANSAKCIJE_TRGOVAC = Var_CurrentObj.M2Pay_ISPIS_TRANSAKCIJE_TRGOVAC
            ' The device table is passed through by reference. This form never reads or alters it.
            varReturn.M2Pay_Uredaji_DataTable = Var_CurrentObj.M2Pay_Uredaji_DataTable
            varReturn.M2Pay_KORISTENJE_NAPOJNICA = Sel_KORISTENJE_NAPOJNICA
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1 = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 60401)
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_2 = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 60402)
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_3 = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 60403)
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_4 = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 60404)
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_5 = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 60405)
            ' The grid's yes/no value is converted back to the stored integer form: yes becomes 1
            ' and no becomes 0.
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_UNOS_NAPOJNICE = If(mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 60406), 1, 0)
            varReturn.M2Pay_FOOTER_TEXT = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 60407)
            ' Each percentage is clamped to the range 0 to 99 in the returned object only; the
            ' grid keeps what was typed. For example, 150 is saved as 99 and -5 as 0.
            If varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1 < 0 Then varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1 = 0 Else If varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1 > 99 Then varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1 = 99
            If varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_2 < 0 Then varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_2 = 0 Else If varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_2 > 99 Then varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_2 = 99
            If varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_3 < 0 Then varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_3 = 0 Else If varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_3 > 99 Then varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_3 = 99
            If varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_4 < 0 Then varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_4 = 0 Else If varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_4 > 99 Then varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_4 = 99
            If varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_5 < 0 Then varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_5 = 0 Else If varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_5 > 99 Then varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_5 = 99
            Return varReturn
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040007" & vbNewLine & ex.ToString)
            ' If an exception occurs, the object filled up to that point is returned. Fields after
            ' the failing line keep their default values.
            Return varReturn
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try
            Dim varNewConfig As cls_settings_ext_sust_kartice_m2pay_main = GetNewConfigParams()
            ' The shared varConfig_M2PAY is replaced before the file is written, so the new tip
            ' settings are in memory even if the write fails and is only logged.
            varConfig_M2PAY = varNewConfig
            modFile_SaveObject_Serialized(varConfig_M2PAY, app_directory & "\" & str_CONFIG_FILE_NAME_m2pay)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Return
            ' Rows are routed by ID. Row 60400 uses the tip-mode list and row 60406 uses the
            ' yes/no editor. The percentage rows (type 2) and footer text row 60407 (type 1) fall
            ' through to the shared editor.
            Select Case mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("Settings_ID").Value)
                Case 60400
                    ' UpdateData commits the mode name written into the cell to the bound table.
                    ' The enum value itself lives in Sel_KORISTENJE_NAPOJNICA.
                    If Select_NAPOJNICA(UltraGrid_Main.ActiveRow) Then Flag_Is_Changed = True
                    Me.UltraGrid_Main.UpdateData()
                    Return
                Case 60406
                    If Edit_YES_NO(UltraGrid_Main.ActiveRow) Then Flag_Is_Changed = True
                    Me.UltraGrid_Main.UpdateData()
                    Return
            End Select
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                Me.UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040009" & vbNewLine & ex.ToString)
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
            ' On PC builds the grid fills the form because all the on-screen buttons are hidden.
            If IsPC Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' Odabir iz male liste; odabrani tekst ide u vrijednost reda, a odabrani red liste se vraća.
    Private Function Select_From_List(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal inList As Enum_SelectListSmall, ByVal inDTable As DataTable, ByVal inDisplayColumn As String) As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim frm As New frm_Pub_LIST_SELECT_SMALL
        frm.enum_CurFormSelectListSmall = inList
        frm.SetData(inDTable)
        frm.ShowDialog()
        ' On cancel or with no selected row, Nothing is returned and the grid cell is left
        ' untouched. Otherwise the chosen display text is written into Settings_Value.
        If frm.DialogResult <> Windows.Forms.DialogResult.OK OrElse frm.sel_SortByRow Is Nothing Then Return Nothing
        inRow.Cells("Settings_Value").Value = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_SortByRow.Cells(inDisplayColumn).Value)
        Return frm.sel_SortByRow
    End Function

    ''' <summary>
    ''' A new table is built on every call. The Index column holds the enum value and Name holds its
    ''' display text; rows appear in the order they are added.
    ''' </summary>
    Private Function Get_NAPOJNICA_DTable() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Index", Type.GetType("System.Int32"))
        dt.Columns.Add("Name", Type.GetType("System.String"))
        dt.Rows.Add(Enum_M2PAY_KORISTENJE_NAPOJNICA.M2PAY_NAPOJNICA_BEZ_OPCIJE, "Bez napojnice")
        dt.Rows.Add(Enum_M2PAY_KORISTENJE_NAPOJNICA.M2PAY_NAPOJNICA_POSTOTAK, "Odabir postotka")
        dt.Rows.Add(Enum_M2PAY_KORISTENJE_NAPOJNICA.M2PAY_NAPOJNICA_UNOS_IZNOSA, "Unos iznosa")
        Return dt
    End Function

    Private Function Get_NAPOJNICA_Name(ByVal inVal As Enum_M2PAY_KORISTENJE_NAPOJNICA) As String
        For Each rw As DataRow In Get_NAPOJNICA_DTable().Rows
            ' Rows are matched by comparing the integer Index with the enum value. The first match
            ' wins, and an empty string is returned when none matches.
            If CInt(rw("Index")) = inVal Then Return CStr(rw("Name"))
        Next
        Return ""
    End Function

    Private Function Select_NAPOJNICA(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Dim selRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Select_From_List(inRow, Enum_SelectListSmall.M2PAY_TIP_UREDAJA, Get_NAPOJNICA_DTable(), "Name")
        If selRow Is Nothing Then Return False
        ' The Index cell of the chosen list row is converted back to the enum. Only the three
        ' values offered by Get_NAPOJNICA_DTable can be selected.
        Sel_KORISTENJE_NAPOJNICA = CType(mod_convert_data_DB_To_APP_Get_INTEGER(selRow.Cells("Index").Value), Enum_M2PAY_KORISTENJE_NAPOJNICA)
        Return True
    End Function

    ' Red tipa 0 s vrijednošću DA/NE: uređuje se kao red tipa 4.
    Private Function Edit_YES_NO(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        ' The row type is set to 4 only for the duration of the shared editor call, so the editor
        ' treats the row as yes/no. Afterwards it is set back to 0, and the editor's result is
        ' returned as the change flag.
        inRow.Cells("Settings_Type").Value = 4
        Edit_YES_NO = mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(inRow)
        inRow.Cells("Settings_Type").Value = 0
    End Function
#End Region

#Region "Buttons"
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            Dim varSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            ' The pressed button's Name tells mod_ultra_grid_NavigateBtnPresseed which direction
            ' to move, so the names of the four navigation buttons must stay as they are.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, varSender.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Izmjena.Click, UltraButton_Cancel.Click
        Try
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel"
                    ' Cancel only sets DialogResult. Saving still happens in FormClosing when
                    ' Flag_Is_Changed is set.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena"
                    StartOption_IZMJENA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040012" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UltraGrid_Main"
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' The selection follows activation, so the highlighted row is the one that ENTER or
            ' Izmjena will edit.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are hidden and made read-only first, then only the name and value
            ' columns are shown. The ID and type columns remain in the table for routing and
            ' editing.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", str_GridHeader_NAZIV_POSTAVKE, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' The value column here is 120 wide, narrower than on the main M2PAY form, and with
            ' multi-line cells a long footer text wraps up to the 6-line auto-size limit.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", str_GridHeader_VRIJEDNOST, "", 120, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6040014" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
