Imports Infragistics.Win
''' <summary>
''' Postavke kartičnog terminala M2PAY: korištenje, način plaćanja koji ide preko terminala, API ključ,
''' ispis potvrde za kupca i trgovca te lista uređaja (vrsta, serijski broj, opis). F5 dodaje uređaj,
''' ENTER na uređaju ga briše. Postavke napojnica (način rada) ostaju kakve jesu.
''' </summary>
Public Class frm_Service_Pod_ExtSus_Kartice_M2PAY_Main
    ''' <summary>
    ''' Settings_DTable is the grid's backing table. Rows are added with values in the order: ID,
    ''' type, name, an empty field, display value. It is created empty in the constructor and filled
    ''' by FillSettingsValues.
    ''' </summary>
    Private Settings_DTable As System.Data.DataTable
    Private Settings_DView As System.Data.DataView
    Private Flag_Is_Changed As Boolean = False
    ''' <summary>
    ''' Var_CurrentObj is the object passed to InitCurrentConfig. GetNewConfigParams reads back only
    ''' its tip and footer fields, because those are not shown on this form. All other fields come
    ''' from the grid or the Sel_ fields.
    ''' </summary>
    Private Var_CurrentObj As cls_settings_ext_sust_kartice_m2pay_main
    ''' <summary>
    ''' The payment method is kept outside the grid because row 60201 displays only its name. The ID
    ''' stays -1 until FillSettingsValues copies the loaded value.
    ''' </summary>
    Private Sel_Placanje_ID As Integer = -1
    Private Sel_Placanje_NAME As String = ""
    ''' <summary>
    ''' Sel_Uredaji is the working device list. F5 adds to it and ENTER on a device row removes from
    ''' it. The grid's device rows are always rebuilt from it, and it is handed to the saved object.
    ''' </summary>
    Private Sel_Uredaji As DataTable

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            ' The settings table is created only after the GUI setup. InitCurrentConfig must be
            ' called after construction to fill it and bind the grid; until then,
            ' GetNewConfigParams has no source object.
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Izmjene se spremaju kod svakog zatvaranja (i ESC), ali samo ako ih je bilo.
            If Flag_Is_Changed Then SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                ' ENTER is routed by StartOption_IZMJENA according to the active row's ID. Device
                ' rows are deleted after confirmation, and every other row is edited.
                Case Keys.Enter
                    StartOption_IZMJENA()
                Case Keys.F5
                    StartOption_NOVI_UREDAJ()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Functions"
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "KARTIČNI TERMINAL M2PAY"
            lbl_main.Text = "KARTIČNI TERMINAL M2PAY"
            lbl_description.Text = "Korištenje terminala, način plaćanja, API ključ, ispis potvrda i uređaji."
            lbl_F_options.Text = "ENTER - Izmjena    F5 - Novi uređaj    ESC - Izlaz"
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Uredaj.Text = "Novi uređaj"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The rows are filled before the DataView is bound, so the grid's InitializeLayout sees a
    ''' populated table. FillSettingsValues only appends rows, so a second call would duplicate
    ''' every non-device row; the method expects to be called once.
    ''' </summary>
    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_ext_sust_kartice_m2pay_main)
        Try
            Var_CurrentObj = inObj
            FillSettingsValues(Var_CurrentObj)
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_ext_sust_kartice_m2pay_main)
        Try
            Sel_Placanje_ID = inObj.M2Pay_Placanje_ID
            Sel_Placanje_NAME = inObj.M2Pay_Placanje_NAME
            ' The object's device table is copied, so adding or deleting devices does not alter
            ' the caller's table until the form saves. When the object has no table, an empty
            ' device table is used instead. This assignment happens before any row is added, so
            ' Fill_UREDAJI_Rows always has a list to read.
            Sel_Uredaji = If(inObj.M2Pay_Uredaji_DataTable Is Nothing, mod_datatables_empty_Get_M2PAY_UREDAJI(), inObj.M2Pay_Uredaji_DataTable.Copy)
            ' The second column is the row type used by the shared row editor. Boolean rows here
            ' use 4, the payment row uses 0 (handled by Select_PLACANJE), and the API key row uses
            ' 1 (text).
            Settings_DTable.Rows.Add(60200, 4, "Korištenje kartičnog terminala M2PAY", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.M2Pay_IsUsed))
            Settings_DTable.Rows.Add(60201, 0, "Način plaćanja preko terminala", "", inObj.M2Pay_Placanje_NAME)
            Settings_DTable.Rows.Add(60202, 1, "API ključ (cloud)", "", inObj.M2Pay_API_KEY_CLOUD)
            Settings_DTable.Rows.Add(60203, 4, "Ispis potvrde transakcije za kupca", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.M2Pay_ISPIS_TRANSAKCIJE_KUPAC))
            Settings_DTable.Rows.Add(60204, 4, "Ispis potvrde transakcije za trgovca", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.M2Pay_ISPIS_TRANSAKCIJE_TRGOVAC))
            ' Device rows are added last, with IDs from 60300 upwards. This keeps them after the
            ' fixed 602xx rows.
            Fill_UREDAJI_Rows()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' GetNewConfigParams builds a new settings object instead of changing Var_CurrentObj. Tip
    ''' settings and footer text are copied unchanged. Flags and the API key are read back from the
    ''' grid by row ID. If an exception occurs, the object filled so far is returned rather than
    ''' Nothing.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_ext_sust_kartice_m2pay_main
        Dim varReturn As New cls_settings_ext_sust_kartice_m2pay_main
        Try
            varReturn.M2Pay_KORISTENJE_NAPOJNICA = Var_CurrentObj.M2Pay_KORISTENJE_NAPOJNICA
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1 = Var_CurrentObj.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_1
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_2 = Var_CurrentObj.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_2
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_3 = Var_CurrentObj.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_3
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_4 = Var_CurrentObj.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_4
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_5 = Var_CurrentObj.M2Pay_KORISTENJE_NAPOJNICA_POSTOTAK_5
            varReturn.M2Pay_KORISTENJE_NAPOJNICA_UNOS_NAPOJNICE = Var_CurrentObj.M2Pay_KORISTENJE_NAPOJNICA_UNOS_NAPOJNICE
            varReturn.M2Pay_FOOTER_TEXT = Var_CurrentObj.M2Pay_FOOTER_TEXT
            varReturn.M2Pay_IsUsed = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 60200)
            ' The payment ID and name come from the Sel_ fields set by Select_PLACANJE, not from
            ' the grid cell. The cell holds only the display name.
            varReturn.M2Pay_Placanje_ID = Sel_Placanje_ID : varReturn.M2Pay_Placanje_NAME = Sel_Placanje_NAME
            varReturn.M2Pay_API_KEY_CLOUD = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 60202)
            varReturn.M2Pay_ISPIS_TRANSAKCIJE_KUPAC = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 60203)
            varReturn.M2Pay_ISPIS_TRANSAKCIJE_TRGOVAC = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 60204)
            ' The working device table is assigned by reference, so the saved object and this form
            ' share the same DataTable instance.
            varReturn.M2Pay_Uredaji_DataTable = Sel_Uredaji
            Return varReturn
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020007" & vbNewLine & ex.ToString)
            Return varReturn
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try
            Dim varNewConfig As cls_settings_ext_sust_kartice_m2pay_main = GetNewConfigParams()
            ' The shared varConfig_M2PAY is replaced before the file is written. The rest of the
            ' program therefore sees the new settings even if serialization fails, which is only
            ' logged.
            varConfig_M2PAY = varNewConfig
            modFile_SaveObject_Serialized(varConfig_M2PAY, app_directory & "\" & str_CONFIG_FILE_NAME_m2pay)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Return
            ' Any ID of 60300 or above is a device row. For example, ID 60302 is the third device,
            ' and ENTER on it asks to delete that device instead of editing it.
            If mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("Settings_ID").Value) >= 60300 Then
                StartOption_BRISANJE_UREDAJA()
                Return
            End If
            Select Case mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("Settings_ID").Value)
                Case 60201
                    ' Row 60201 is chosen from the payment method list. UpdateData then commits
                    ' the name that Select_From_List wrote into the cell back to the bound table.
                    ' On cancel, the cell is unchanged and the flag stays as it was.
                    If Select_PLACANJE(UltraGrid_Main.ActiveRow) Then Flag_Is_Changed = True
                    Me.UltraGrid_Main.UpdateData()
                    Return
            End Select
            ' The remaining rows (60200, 60202, 60203 and 60204) use the shared editor, which
            ' picks its behaviour from the row type. The form counts as changed only when the
            ' editor reports an edit.
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                Me.UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020009" & vbNewLine & ex.ToString)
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
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Uredaj)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' PC: tipke i opis tipki; ostale vrste programa: botuni na ekranu.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_Izmjena.Visible = Not IsPC
            UltraButton_Uredaj.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            UltraButton_page_up.Visible = Not IsPC
            UltraButton_up.Visible = Not IsPC
            UltraButton_down.Visible = Not IsPC
            UltraButton_page_down.Visible = Not IsPC
            lbl_F_options.Visible = IsPC
            ' On PC builds the buttons are hidden, so the grid fills the whole form and is driven
            ' by the keys listed in lbl_F_options.
            If IsPC Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020010" & vbNewLine & ex.ToString)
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

    ' Uređaji su redovi 60300 + redni broj u listi uređaja.
    Private Sub Fill_UREDAJI_Rows()
        ' Existing device rows are removed from the end backwards, so RemoveAt never shifts a row
        ' not yet checked. The rows are then re-added from Sel_Uredaji as 60300 + index. IDs
        ' therefore always match list positions: deleting the second of three devices leaves rows
        ' 60300 and 60301.
        For i As Integer = Settings_DTable.Rows.Count - 1 To 0 Step -1
            If CInt(Settings_DTable.Rows(i)("Settings_ID")) >= 60300 Then Settings_DTable.Rows.RemoveAt(i)
        Next
        For i As Integer = 0 To Sel_Uredaji.Rows.Count - 1
            Dim rw As DataRow = Sel_Uredaji.Rows(i)
            ' The value shown is serial number and description joined by a space and trimmed. A
            ' device with serial 123 and an empty description shows just 123.
            Settings_DTable.Rows.Add(60300 + i, 0, "Uređaj: " & mod_convert_data_DB_To_APP_Get_TEXT(rw("TIP_UREDAJA")), "", (mod_convert_data_DB_To_APP_Get_TEXT(rw("SERIJSKI_BROJ")) & " " & mod_convert_data_DB_To_APP_Get_TEXT(rw("OPIS"))).Trim)
        Next
    End Sub

    Private Function Select_PLACANJE(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        ' The list comes from DBase_Get_NACINI_PLACANJA(1). Its np_name column is written into the
        ' grid row, and np_id_pk and np_name are kept in the Sel_ fields for saving.
        Dim selRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Select_From_List(inRow, Enum_SelectListSmall.NACINI_PLACANJA, var_DatabaseObject.DBase_Get_NACINI_PLACANJA(1), "np_name")
        If selRow Is Nothing Then Return False
        Sel_Placanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(selRow.Cells("np_id_pk").Value)
        Sel_Placanje_NAME = mod_convert_data_DB_To_APP_Get_TEXT(selRow.Cells("np_name").Value)
        Return True
    End Function

    Public Sub StartOption_NOVI_UREDAJ()
        Try
            Dim frm As New frm_Pub_LIST_SELECT_SMALL
            frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.M2PAY_TIP_UREDAJA
            frm.SetData(mod_datatables_get_M2PAY_TIP_UREDAJA())
            frm.ShowDialog()
            ' A device type must be picked from the list; cancelling at this step adds nothing.
            If frm.DialogResult <> Windows.Forms.DialogResult.OK OrElse frm.sel_SortByRow Is Nothing Then Return
            Dim xTip As String = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_SortByRow.Cells("Name").Value)
            Dim xSerijski As String = mod_INPUT.mod_Input_INSERT_TEXT("", 30, "Unesite serijski broj uređaja")
            ' Cancelling the serial number aborts the whole addition. Cancelling the description
            ' only leaves it empty, and the device is still added.
            If xSerijski = str_SYS_KEYBOARD_CANCELED Then Return
            Dim xOpis As String = mod_INPUT.mod_Input_INSERT_TEXT("", 50, "Unesite opis uređaja")
            If xOpis = str_SYS_KEYBOARD_CANCELED Then xOpis = ""
            ' The values are added positionally as type, serial number and description. Their
            ' order must match the columns of the device table that Fill_UREDAJI_Rows reads by
            ' name.
            Sel_Uredaji.Rows.Add(xTip, xSerijski, xOpis)
            Fill_UREDAJI_Rows()
            Flag_Is_Changed = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020900" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_BRISANJE_UREDAJA()
        Try
            ' The device index is derived from the row ID, so 60301 gives index 1. The bounds
            ' check returns without action for any ID outside the current list.
            Dim idx As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("Settings_ID").Value) - 60300
            If idx < 0 OrElse idx >= Sel_Uredaji.Rows.Count Then Return
            Dim frm_Ask As New frm_Pub_MESSAGEBOX("Obrisati uređaj " & mod_convert_data_DB_To_APP_Get_TEXT(Sel_Uredaji.Rows(idx)("SERIJSKI_BROJ")) & "?", Enum_MessageBox.MSG_QUESTION)
            frm_Ask.ShowDialog()
            If frm_Ask.DialogResult <> Windows.Forms.DialogResult.OK Then Return
            ' The device is removed only after the question box returns OK. The grid rows are then
            ' rebuilt so that the IDs of later devices move down by one.
            Sel_Uredaji.Rows.RemoveAt(idx)
            Fill_UREDAJI_Rows()
            Flag_Is_Changed = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020901" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Buttons"
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            Dim varSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, varSender.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Izmjena.Click, UltraButton_Uredaj.Click, UltraButton_Cancel.Click
        Try
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena"
                    StartOption_IZMJENA()
                Case "UltraButton_Uredaj"
                    StartOption_NOVI_UREDAJ()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020012" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UltraGrid_Main"
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' The selection follows the active row, so the highlighted row is always the one that
            ' ENTER or Izmjena acts on.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are first hidden and made read-only. Only the name and value columns are
            ' then shown, so the ID and type columns stay hidden but remain available by name.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", str_GridHeader_NAZIV_POSTAVKE, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", str_GridHeader_VRIJEDNOST, "", 160, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6020014" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
