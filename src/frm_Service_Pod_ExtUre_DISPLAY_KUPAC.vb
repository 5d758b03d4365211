Imports Infragistics.Win
''' <summary>
''' Postavke displaya za kupca: korištenje, model (kontrolni nizovi modela), COM port i brzina,
''' broj znakova po redu i dijelovima reda, ispravak hrvatskih slova i kursor. F7 šalje test na display.
''' </summary>
Public Class frm_Service_Pod_ExtUre_DISPLAY_KUPAC
    ''' <summary>
    ''' Holds the settings rows. It is created empty in the constructor and filled by
    ''' InitCurrentConfig.
    ''' </summary>
    Private Settings_DTable As System.Data.DataTable
    Private Settings_DView As System.Data.DataView
    Private Flag_Is_Changed As Boolean = False
    ''' <summary>
    ''' Supplies the six control strings and their SOURCE texts when no new model is chosen.
    ''' InitCurrentConfig must set it before GetNewConfigParams or StartOption_TEST runs.
    ''' </summary>
    Private Var_CurrentObj As cls_settings_display_kupac
    ''' <summary>
    ''' The full list row of the model chosen in this session, including its control-string columns;
    ''' Nothing means the model has not been changed.
    ''' </summary>
    Private Sel_Device As DataRow

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Izmjene se spremaju kod svakog zatvaranja (i ESC), ali samo ako ih je bilo.
            If Flag_Is_Changed Then SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Closing raises FormClosing, which saves any pending changes.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.Enter
                    StartOption_IZMJENA()
                Case Keys.F7
                    ' F7 runs a test without saving anything or marking a change.
                    StartOption_TEST()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Functions"
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "DISPLAY KUPCA"
            lbl_main.Text = "DISPLAY KUPCA"
            lbl_description.Text = "Display za kupca na serijskom portu: model, port, brzina i raspored znakova."
            lbl_F_options.Text = "ENTER - Izmjena    F7 - Test displaya    ESC - Izlaz"
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Test.Text = "Test displaya"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Call this once after construction; each call adds another full set of rows to the same
    ''' table.
    ''' </summary>
    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_display_kupac)
        Try
            Var_CurrentObj = inObj
            FillSettingsValues(Var_CurrentObj)
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_display_kupac)
        Try
            ' Cleared so that control strings are replaced only after a model is picked in this
            ' session.
            Sel_Device = Nothing
            ' Rows are keyed by Settings_ID and shown in the order added: use, model, port, speed,
            ' the character counts, Croatian letters, then cursor.
            Settings_DTable.Rows.Add(10206, 4, "Korištenje displaya za kupca", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.Display_IsUsed))
            ' The model name and the speed go in as stored, without the grid value helpers;
            ' StartOption_IZMJENA edits both of them through lists.
            Settings_DTable.Rows.Add(10207, 0, "Model displaya", "", inObj.Display_DeviceTypeName)
            Settings_DTable.Rows.Add(10205, 2, "COM port (broj)", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.COM_Port))
            Settings_DTable.Rows.Add(10208, 0, "Brzina COM porta", "", inObj.COM_Speed)
            Settings_DTable.Rows.Add(10200, 2, "Ukupan broj znakova", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.Display_NrOfChars_TOTAL))
            Settings_DTable.Rows.Add(10201, 2, "1. red - lijevi dio (znakova)", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.Display_NrOfChars_Line1_Left))
            Settings_DTable.Rows.Add(10202, 2, "1. red - desni dio (znakova)", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.Display_NrOfChars_Line1_Right))
            Settings_DTable.Rows.Add(10203, 2, "2. red - lijevi dio (znakova)", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.Display_NrOfChars_Line2_Left))
            Settings_DTable.Rows.Add(10204, 2, "2. red - desni dio (znakova)", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.Display_NrOfChars_Line2_Right))
            Settings_DTable.Rows.Add(10209, 4, "Ispravak hrvatskih slova", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.Display_CorrectCroatianLetters))
            Settings_DTable.Rows.Add(10210, 4, "Prikaz kursora", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.Display_ShowCursor))
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Grid values are read by their Settings_ID. The control strings start as copies from
    ''' Var_CurrentObj and are replaced only when Sel_Device is set. On an exception, the object is
    ''' returned with whatever was set by then.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_display_kupac
        Dim varReturn As New cls_settings_display_kupac
        Try
            ' Copied first so that a save which did not change the model keeps the old strings.
            varReturn.CONTROL_Cursor_Home = Var_CurrentObj.CONTROL_Cursor_Home
            varReturn.CONTROL_Text_Clear = Var_CurrentObj.CONTROL_Text_Clear
            varReturn.CONTROL_Cursor_OFF = Var_CurrentObj.CONTROL_Cursor_OFF
            varReturn.CONTROL_Cursor_ON = Var_CurrentObj.CONTROL_Cursor_ON
            varReturn.CONTROL_Blink_ON = Var_CurrentObj.CONTROL_Blink_ON
            varReturn.CONTROL_Blink_OFF = Var_CurrentObj.CONTROL_Blink_OFF
            varReturn.CONTROL_SOURCE_Cursor_Home = Var_CurrentObj.CONTROL_SOURCE_Cursor_Home
            varReturn.CONTROL_SOURCE_Text_Clear = Var_CurrentObj.CONTROL_SOURCE_Text_Clear
            varReturn.CONTROL_SOURCE_Cursor_OFF = Var_CurrentObj.CONTROL_SOURCE_Cursor_OFF
            varReturn.CONTROL_SOURCE_Cursor_ON = Var_CurrentObj.CONTROL_SOURCE_Cursor_ON
            varReturn.CONTROL_SOURCE_Blink_ON = Var_CurrentObj.CONTROL_SOURCE_Blink_ON
            varReturn.CONTROL_SOURCE_Blink_OFF = Var_CurrentObj.CONTROL_SOURCE_Blink_OFF
            varReturn.Display_IsUsed = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 10206)
            varReturn.Display_DeviceTypeName = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 10207)
            varReturn.COM_Port = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 10205)
            ' The grid holds the speed as the text picked from the COMspeed list, and it is read
            ' back here through the integer reader.
            varReturn.COM_Speed = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 10208)
            varReturn.Display_NrOfChars_TOTAL = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 10200)
            varReturn.Display_NrOfChars_Line1_Left = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 10201)
            varReturn.Display_NrOfChars_Line1_Right = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 10202)
            varReturn.Display_NrOfChars_Line2_Left = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 10203)
            varReturn.Display_NrOfChars_Line2_Right = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 10204)
            varReturn.Display_CorrectCroatianLetters = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 10209)
            varReturn.Display_ShowCursor = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 10210)
            If Sel_Device IsNot Nothing Then
                ' Odabrani model donosi svoje kontrolne nizove, kao tekst (SOURCE) i kao znakove.
                varReturn.CONTROL_SOURCE_Cursor_Home = CStr(Sel_Device("CONTROL_Cursor_Home"))
                varReturn.CONTROL_SOURCE_Text_Clear = CStr(Sel_Device("CONTROL_Text_Clear"))
                varReturn.CONTROL_SOURCE_Cursor_OFF = CStr(Sel_Device("CONTROL_Cursor_OFF"))
                varReturn.CONTROL_SOURCE_Cursor_ON = CStr(Sel_Device("CONTROL_Cursor_ON"))
                varReturn.CONTROL_SOURCE_Blink_ON = CStr(Sel_Device("CONTROL_Blink_ON"))
                varReturn.CONTROL_SOURCE_Blink_OFF = CStr(Sel_Device("CONTROL_Blink_OFF"))
                ' Each converted string is derived from the SOURCE text set just above, using
                ' Convert_CONTROL_SOURCE.
                varReturn.CONTROL_Cursor_Home = Convert_CONTROL_SOURCE(varReturn.CONTROL_SOURCE_Cursor_Home)
                varReturn.CONTROL_Text_Clear = Convert_CONTROL_SOURCE(varReturn.CONTROL_SOURCE_Text_Clear)
                varReturn.CONTROL_Cursor_OFF = Convert_CONTROL_SOURCE(varReturn.CONTROL_SOURCE_Cursor_OFF)
                varReturn.CONTROL_Cursor_ON = Convert_CONTROL_SOURCE(varReturn.CONTROL_SOURCE_Cursor_ON)
                varReturn.CONTROL_Blink_ON = Convert_CONTROL_SOURCE(varReturn.CONTROL_SOURCE_Blink_ON)
                varReturn.CONTROL_Blink_OFF = Convert_CONTROL_SOURCE(varReturn.CONTROL_SOURCE_Blink_OFF)
            End If
            Return varReturn
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020007" & vbNewLine & ex.ToString)
            Return varReturn
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try
            Dim varNewConfig As cls_settings_display_kupac = GetNewConfigParams()
            ' The global config is replaced before the file is written, so the running program has
            ' the new values even if the write fails and is logged.
            varConfig_DISPLAY_KUPAC = varNewConfig
            modFile_SaveObject_Serialized(varConfig_DISPLAY_KUPAC, app_directory & "\" & str_CONFIG_FILE_NAME_display_kupac)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Return
            ' Rows whose value comes from a list are handled here and Return before the generic
            ' editor.
            Select Case mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("Settings_ID").Value)
                Case 10207
                    ' A confirmed model choice also sets Sel_Device, which is how the model's
                    ' control strings reach the saved config.
                    If Select_DEVICE(UltraGrid_Main.ActiveRow) Then Flag_Is_Changed = True
                    Me.UltraGrid_Main.UpdateData()
                    Return
                Case 10208
                    ' Only the displayed value changes here; GetNewConfigParams reads the speed
                    ' back from the grid.
                    If Select_COM_SPEED(UltraGrid_Main.ActiveRow) Then Flag_Is_Changed = True
                    Me.UltraGrid_Main.UpdateData()
                    Return
            End Select
            ' The generic editor changes the row's value in place and reports whether it changed.
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                Me.UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020009" & vbNewLine & ex.ToString)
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
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Test)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' PC: tipke i opis tipki; ostale vrste programa: botuni na ekranu.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_Izmjena.Visible = Not IsPC
            UltraButton_Test.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            UltraButton_page_up.Visible = Not IsPC
            UltraButton_up.Visible = Not IsPC
            UltraButton_down.Visible = Not IsPC
            UltraButton_page_down.Visible = Not IsPC
            lbl_F_options.Visible = IsPC
            ' Without the side buttons, the grid fills the whole form.
            If IsPC Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020010" & vbNewLine & ex.ToString)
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

    Private Function Select_DEVICE(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        ' The same table is shown in the list and then searched, so the matched DataRow is one of
        ' the list's own rows.
        Dim dt As DataTable = GetKupacDisplay_Devices_DataTable()
        Dim selRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Select_From_List(inRow, Enum_SelectListSmall.DISPLAY_ZA_KUPCA, dt, "DeviceName")
        If selRow Is Nothing Then Return False
        Dim devID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(selRow.Cells("DeviceID").Value)
        ' The chosen grid row only supplies the DeviceID, and this loop finds the DataRow holding
        ' all the control columns. With duplicate IDs the last match wins; if nothing matches,
        ' Sel_Device keeps its previous value while the method still returns True.
        For Each rw As DataRow In dt.Rows
            If CInt(rw("DeviceID")) = devID Then Sel_Device = rw
        Next
        Return True
    End Function

    Private Function Select_COM_SPEED(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        ' True only when a speed was picked, in which case the chosen COMspeed text is now the
        ' row's value.
        Return Select_From_List(inRow, Enum_SelectListSmall.COM_PORT_SPEED, mod_datatables_get_COM_SPEED(), "COMspeed") IsNot Nothing
    End Function

    ''' <summary>
    ''' Kontrolni niz modela zapisan kao tekst, npr. "Chr(27) + Chr(91)+ Chr(72)", pretvara se u znakove.
    ''' Dijelovi u navodnicima prenose se kako jesu; prazan tekst daje prazan niz.
    ''' </summary>
    Public Shared Function Convert_CONTROL_SOURCE(ByVal inSource As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each part As String In If(inSource, "").Split("+"c)
            Dim p As String = part.Trim
            If p.ToUpper.StartsWith("CHR(") AndAlso p.EndsWith(")") Then
                ' For "Chr(27)" (length 7), Substring(4, 2) takes "27", the text between "Chr("
                ' and the closing bracket.
                sb.Append(ChrW(CInt(p.Substring(4, p.Length - 5).Trim)))
            ElseIf p.Length >= 2 AndAlso p.StartsWith(ChrW(34)) AndAlso p.EndsWith(ChrW(34)) Then
                sb.Append(p.Substring(1, p.Length - 2))
            End If
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Test displaya s postavkama kakve su trenutno u tablici.
    ''' </summary>
    Public Sub StartOption_TEST()
        Try
            Dim frm As New frm_Pub_WAIT_BW_MAIN
            frm.enum_IndexDBAction = Enum_DB_Wait.TEST_DISPLAY
            ' Tests with the values currently in the grid, including an unsaved model choice,
            ' without touching the global config or Flag_Is_Changed.
            frm.ArgumentObj_1 = GetNewConfigParams()
            frm.ShowDialog()
            ' Any result other than OK shows the wait form's m_bw_ErrMess text as an error
            ' message.
            If frm.DialogResult <> Windows.Forms.DialogResult.OK Then
                Dim frm_Msg As New frm_Pub_MESSAGEBOX(frm.m_bw_ErrMess, Enum_MessageBox.MSG_ERROR)
                frm_Msg.ShowDialog()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020900" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Buttons"
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            Dim varSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            ' The button's Name tells the shared grid helper which move to make.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, varSender.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Izmjena.Click, UltraButton_Test.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch is by control Name, so a renamed button would no longer match any Case.
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena"
                    StartOption_IZMJENA()
                Case "UltraButton_Test"
                    StartOption_TEST()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020012" & vbNewLine & ex.ToString)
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020013" & vbNewLine & ex.ToString)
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1020014" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
