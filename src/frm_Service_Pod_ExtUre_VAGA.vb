Imports Infragistics.Win
''' <summary>
''' Postavke vage na serijskom portu: korištenje, model, COM port, brzina, broj bita, naredba za očitanje
''' (WriteLine ili Enter na kraju) i zvučni signal. F7 očita vagu s postavkama kakve su u tablici.
''' </summary>
Public Class frm_Service_Pod_ExtUre_VAGA
    ''' <summary>
    ''' Holds the nine setting rows, IDs 61200 to 61208. It is created in the constructor and filled
    ''' by FillSettingsValues.
    ''' </summary>
    Private Settings_DTable As System.Data.DataTable
    ''' <summary>
    ''' This view is bound to UltraGrid_Main, so edits committed with UpdateData land in
    ''' Settings_DTable.
    ''' </summary>
    Private Settings_DView As System.Data.DataView
    ''' <summary>
    ''' Set by StartOption_IZMJENA after an accepted edit or list choice. A test read through F7 or
    ''' the Test button does not set it, so testing alone saves nothing on close.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False
    ''' <summary>
    ''' The object passed to InitCurrentConfig, which supplies the initial grid values.
    ''' </summary>
    Private Var_CurrentObj As cls_settings_vaga

    ''' <summary>
    ''' Layout and texts come first and the table is created here. Rows and grid binding wait for
    ''' InitCurrentConfig, which the caller must invoke next.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty()
        Catch ex As Exception
            ' Every handler logs its own code with the exception text and swallows the exception,
            ' so a failure leaves the form open in its current state.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel and ESC only set DialogResult, which closes the dialog and reaches this handler.
    ''' Accepted edits are therefore saved even when the user leaves with ESC.
    ''' </summary>
    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Izmjene se spremaju kod svakog zatvaranja (i ESC), ali samo ako ih je bilo.
            If Flag_Is_Changed Then SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' F7 reads the scale with the values currently in the grid. Enter edits the active row, and
    ''' Escape closes the form through Form_FormClosing.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.Enter
                    StartOption_IZMJENA()
                Case Keys.F7
                    StartOption_TEST()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Functions"
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "VAGA"
            lbl_main.Text = "VAGA"
            lbl_description.Text = "Vaga na serijskom portu: port, brzina, naredba za očitanje težine."
            ' This legend matches the three keys handled in Form_KeyDown and is visible only on
            ' PC.
            lbl_F_options.Text = "ENTER - Izmjena    F7 - Test vage    ESC - Izlaz"
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Test.Text = "Test vage"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The table is filled before its default view is bound, so the grid's layout is set up with
    ''' all nine rows present. A second call adds another set of rows with the same IDs.
    ''' </summary>
    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_vaga)
        Try
            Var_CurrentObj = inObj
            FillSettingsValues(Var_CurrentObj)
            Settings_DView = Settings_DTable.DefaultView
            UltraGrid_Main.DataSource = Settings_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_vaga)
        Try
            ' Each ID here must match the one GetNewConfigParams reads. Boolean and integer values
            ' pass through the mod_SETTINGS grid converters, while the model name, port speed and
            ' command go in as they are.
            Settings_DTable.Rows.Add(61200, 4, "Korištenje vage", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.USE_VAGA))
            Settings_DTable.Rows.Add(61201, 0, "Model vage", "", inObj.VagaType_Name)
            Settings_DTable.Rows.Add(61202, 2, "COM port (broj)", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.com_port_NUMBER))
            Settings_DTable.Rows.Add(61203, 0, "Brzina COM porta", "", inObj.com_port_SPEED)
            Settings_DTable.Rows.Add(61204, 2, "Broj bita podatka", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_INTEGER(inObj.com_port_DATA_BITS))
            Settings_DTable.Rows.Add(61205, 1, "Naredba za očitanje težine", "", inObj.sending_TEXT)
            Settings_DTable.Rows.Add(61206, 4, "Slanje naredbe kao linije (WriteLine)", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.sending_USE_WRITE_LINE))
            Settings_DTable.Rows.Add(61207, 4, "Enter na kraju naredbe", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.sending_USE_ENTER))
            Settings_DTable.Rows.Add(61208, 4, "Zvučni signal", "", mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.Zvucni_Signal))
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new object from the grid rows by ID, so it reflects committed edits and not
    ''' Var_CurrentObj. Both StartOption_TEST and SaveNewConfigParams depend on it.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_vaga
        Dim varReturn As New cls_settings_vaga
        Try
            varReturn.USE_VAGA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 61200)
            varReturn.VagaType_Name = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 61201)
            varReturn.com_port_NUMBER = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 61202)
            varReturn.com_port_SPEED = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 61203)
            varReturn.com_port_DATA_BITS = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 61204)
            varReturn.sending_TEXT = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 61205)
            varReturn.sending_USE_WRITE_LINE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 61206)
            varReturn.sending_USE_ENTER = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 61207)
            varReturn.Zvucni_Signal = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 61208)
            ' The port number is held to 1..255 and the data bits to 5..8. For example, port 0
            ' becomes 1 and port 300 becomes 255, while data bits 9 become 8 and data bits 4
            ' become 5. Only the returned object is changed; the grid cell keeps the typed value.
            If varReturn.com_port_NUMBER < 1 Then varReturn.com_port_NUMBER = 1 Else If varReturn.com_port_NUMBER > 255 Then varReturn.com_port_NUMBER = 255
            If varReturn.com_port_DATA_BITS < 5 Then varReturn.com_port_DATA_BITS = 5 Else If varReturn.com_port_DATA_BITS > 8 Then varReturn.com_port_DATA_BITS = 8
            Return varReturn
        Catch ex As Exception
            ' If any read throws, the object comes back partly filled and unclamped, with defaults
            ' for the fields not yet reached.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120007" & vbNewLine & ex.ToString)
            Return varReturn
        End Try
    End Function

    ''' <summary>
    ''' Swaps the global varConfig_VAGA for the grid values, then serializes it to
    ''' str_CONFIG_FILE_NAME_vaga under app_directory. It is reached from Form_FormClosing only when
    ''' Flag_Is_Changed is set.
    ''' </summary>
    Public Sub SaveNewConfigParams()
        Try
            Dim varNewConfig As cls_settings_vaga = GetNewConfigParams()
            varConfig_VAGA = varNewConfig
            modFile_SaveObject_Serialized(varConfig_VAGA, app_directory & "\" & str_CONFIG_FILE_NAME_vaga)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try
            ' With no active row, nothing happens.
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Return
            ' Model (61201) and port speed (61203) are chosen from lists, and every other row goes
            ' to the generic editor. For the list rows UpdateData runs even when the choice is
            ' cancelled, but the flag is set only when a row is actually picked.
            Select Case mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("Settings_ID").Value)
                Case 61201
                    If Select_VAGA_TYPE(UltraGrid_Main.ActiveRow) Then Flag_Is_Changed = True
                    Me.UltraGrid_Main.UpdateData()
                    Return
                Case 61203
                    If Select_COM_SPEED(UltraGrid_Main.ActiveRow) Then Flag_Is_Changed = True
                    Me.UltraGrid_Main.UpdateData()
                    Return
            End Select
            ' For the generic editor, the flag is set and the cell committed only when
            ' mod_settings_E_D_I_T___R_O_W returns True.
            If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                Flag_Is_Changed = True
                Me.UltraGrid_Main.UpdateData()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            ' Applies the skin to the form and every control, then chooses on-screen buttons or
            ' the key legend by program type.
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
            ' Outside PC the seven on-screen buttons, Test included, are shown and the legend is
            ' hidden. On PC it is the other way round, and the grid fills the form.
            UltraButton_Izmjena.Visible = Not IsPC
            UltraButton_Test.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            UltraButton_page_up.Visible = Not IsPC
            UltraButton_up.Visible = Not IsPC
            UltraButton_down.Visible = Not IsPC
            UltraButton_page_down.Visible = Not IsPC
            lbl_F_options.Visible = IsPC
            If IsPC Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' Odabir iz male liste; odabrani tekst ide u vrijednost reda, a odabrani red liste se vraća.
    Private Function Select_From_List(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal inList As Enum_SelectListSmall, ByVal inDTable As DataTable, ByVal inDisplayColumn As String) As Infragistics.Win.UltraWinGrid.UltraGridRow
        ' The list dialog is modal. A cancel and an OK with no picked row both give Nothing and
        ' leave the cell unchanged.
        Dim frm As New frm_Pub_LIST_SELECT_SMALL
        frm.enum_CurFormSelectListSmall = inList
        frm.SetData(inDTable)
        frm.ShowDialog()
        If frm.DialogResult <> Windows.Forms.DialogResult.OK OrElse frm.sel_SortByRow Is Nothing Then Return Nothing
        ' The cell receives the text of the picked row's display column, and GetNewConfigParams
        ' later reads this value for rows 61201 and 61203.
        inRow.Cells("Settings_Value").Value = mod_convert_data_DB_To_APP_Get_TEXT(frm.sel_SortByRow.Cells(inDisplayColumn).Value)
        Return frm.sel_SortByRow
    End Function

    ''' <summary>
    ''' True only when a model was picked from the VAGA_TYPE list; its VagaName text becomes the row
    ''' value.
    ''' </summary>
    Private Function Select_VAGA_TYPE(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Return Select_From_List(inRow, Enum_SelectListSmall.VAGA_TYPE, mod_datatables_get_VAGA_TYPES(), "VagaName") IsNot Nothing
    End Function

    ''' <summary>
    ''' Works the same way for port speed, taking the COMspeed column of the table from
    ''' mod_datatables_get_COM_SPEED.
    ''' </summary>
    Private Function Select_COM_SPEED(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Return Select_From_List(inRow, Enum_SelectListSmall.COM_PORT_SPEED, mod_datatables_get_COM_SPEED(), "COMspeed") IsNot Nothing
    End Function

    ''' <summary>
    ''' Očitanje vage s trenutnim (još nespremljenim) postavkama iz tablice.
    ''' </summary>
    Public Sub StartOption_TEST()
        Try
            ' The settings come straight from GetNewConfigParams, so they carry its clamping and
            ' need not be saved first. The test does not touch Flag_Is_Changed.
            Dim frmVAGA As New frm_Djelatnik_VAGA(GetNewConfigParams(), "TEST VAGE")
            frmVAGA.ShowDialog()
            Dim strMsg As String
            ' A non-empty ErrorText takes precedence. Otherwise a read_Data_KOLICINA of -1 gives
            ' the no-response text, and any other value is shown with three decimals, so 12.5
            ' becomes "Očitano: 12.500".
            If frmVAGA.ErrorText <> "" Then
                strMsg = frmVAGA.ErrorText
            ElseIf frmVAGA.read_Data_KOLICINA = -1 Then
                strMsg = str_Podes_vaga_Message_VAGA_NOT_RESPONSE
            Else
                strMsg = "Očitano: " & frmVAGA.read_Data_KOLICINA.ToString("0.000")
            End If
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(strMsg, Enum_MessageBox.MSG_INFO)
            frm_Msg.ShowDialog()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120900" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Buttons"
    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            ' The button's Name is handed to mod_ultra_grid_NavigateBtnPresseed, so these control
            ' names must stay as they are.
            Dim varSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, varSender.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Izmjena.Click, UltraButton_Test.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch goes by Name string, and the Test button runs the same read as F7. A
            ' renamed button matches no Case and does nothing.
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izmjena"
                    StartOption_IZMJENA()
                Case "UltraButton_Test"
                    StartOption_TEST()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120012" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UltraGrid_Main"
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on the row that navigation has just activated.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are hidden and made non-editable first. Only Settings_Name and
            ' Settings_Value are then set up again, with widths of 200 and 100, and their names
            ' must match the table's columns.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' AutoFree sizing, capped at 6 lines, with multi-line cells lets long names and
            ' commands wrap inside their row.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Name", str_GridHeader_NAZIV_POSTAVKE, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Settings_Value", str_GridHeader_VRIJEDNOST, "", 100, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("6120014" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
