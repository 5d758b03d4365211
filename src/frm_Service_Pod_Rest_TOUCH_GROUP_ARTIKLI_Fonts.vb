' Lets the user choose the font name, size and bold flag for twelve touch-screen article matrix
' layouts, and saves the choices to a configuration file. InitCurrentConfig copies each layout's
' three values from a settings object into a DataTable row keyed 5000 to 5011 and binds it to the
' grid, which gets its data only there. Enter or the edit button opens a FontDialog and writes its
' result into the active row, marking the form dirty. When the form closes dirty, GetNew_Config
' reads the rows back by the same keys into a new settings object, which SaveNewConfigParams
' stores in varConfig_TOUCH_SCREEN_ARTIKLI_FONT and serializes to a file under app_directory.
Imports Infragistics.Win.UltraWinGrid

Public Class frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_Fonts

    '###############################....
    '=== GLOBALS
    '###############################....
    Public Var_CurrentObj As cls_settings_touch_grupe_artikli_fonts
    ''' <summary>
    ''' Set to True only after the user confirms a font in StartOption_IZMJENA; FormClosing checks
    ''' it to decide whether anything is written to disk.
    ''' </summary>
    Private IsFormDirty As Boolean
    Private Cur_DTable As DataTable
    Private Cur_DView As DataView


    '###############################....

    Public Sub New()

        Try

            InitializeComponent()
            ' Display_GUI styles and shows or hides designer-created controls, so it must run
            ' after InitializeComponent has created them.
            Display_GUI()
            SetAllStaticStrings()

        Catch ex As Exception
            ' Each handler in this form logs under its own numeric code, 308700300 to 308700313,
            ' so a log entry points to the method that failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700300" & vbNewLine & ex.ToString())
        End Try
    End Sub

    Private Sub frm_Service_Podesavanje_TouchArtikli_Fonts_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' FormClosing runs on every close, including Escape and the Cancel button, so a dirty
            ' form is saved even when it was closed through Cancel.
            If IsFormDirty Then
                SaveNewConfigParams()
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700301" & vbNewLine & ex.ToString())
            Dim objFrmMSG As New frm_Pub_MESSAGEBOX(ex.ToString(), mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            objFrmMSG.ShowDialog()
        End Try
    End Sub

    Private Sub frm_Service_Podesavanje_TouchArtikli_Fonts_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Enter edits the active row like the edit button does; Escape sets DialogResult to
            ' Cancel, which closes the form when it is shown modally.
            Select Case e.KeyCode
                Case Keys.Enter
                    StartOption_IZMJENA()
                Case Keys.F10
                    ' F10 and F11 open shared calculator and calendar dialogs that are created
                    ' elsewhere and only shown from here.
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700302" & vbNewLine & ex.ToString())
        End Try
    End Sub

    '###############################....
    Public Sub SetAllStaticStrings()
        Try

            ' The window title and the headline label use the same text.
            Me.Text = frm_PodesavanjeTouchFonts_Lbl_Main
            lbl_main.Text = frm_PodesavanjeTouchFonts_Lbl_Main
            lbl_description.Text = frm_PodesavanjeTouchFonts_Lbl_Description
            lbl_F_options.Text = frm_PodesavanjeTouchFonts_Foption
            UltraButton_Izmjena.Text = str_Btn_IZMJENA

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700303" & vbNewLine & ex.ToString())
        End Try
    End Sub

    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_touch_grupe_artikli_fonts)
        Try
            ' Only this reference is kept; the grid rows below are built from its current property
            ' values.
            Var_CurrentObj = inObj

            ' Index is the lookup key used by the Get_GridValue functions, FontBold holds the real
            ' flag, and FontString holds its displayed yes or no text; all three are kept in step
            ' by Insert_Grid_Row and StartOption_IZMJENA.
            Dim tmpDTable As New DataTable
            tmpDTable.Columns.Add("Index", GetType(System.Int32))
            tmpDTable.Columns.Add("OptionName", GetType(System.String))
            tmpDTable.Columns.Add("FontName", GetType(System.String))
            tmpDTable.Columns.Add("FontSize", GetType(System.Int32))
            tmpDTable.Columns.Add("FontBold", GetType(System.Boolean))
            tmpDTable.Columns.Add("FontString", GetType(System.String))

            '####.....
            Dim tmpIndex As Integer
            Dim tmpSettingsText As String

            ' The keys 5000 to 5011 must match the ones in GetNew_Config exactly; if a key is
            ' changed here only, its lookup finds no row and that layout is saved with an empty
            ' name, size 0 and not bold.
            tmpIndex = 5000
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_05_X_04
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_05_X_04_FontName, Var_CurrentObj.Articlematrix_05_X_04_FontSize, Var_CurrentObj.Articlematrix_05_X_04_FontBold)

            tmpIndex = 5001
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_06_X_04
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_06_X_04_FontName, Var_CurrentObj.Articlematrix_06_X_04_FontSize, Var_CurrentObj.Articlematrix_06_X_04_FontBold)

            tmpIndex = 5002
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_06_X_05
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_06_X_05_FontName, Var_CurrentObj.Articlematrix_06_X_05_FontSize, Var_CurrentObj.Articlematrix_06_X_05_FontBold)

            tmpIndex = 5003
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_07_X_05
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_07_X_05_FontName, Var_CurrentObj.Articlematrix_07_X_05_FontSize, Var_CurrentObj.Articlematrix_07_X_05_FontBold)

            tmpIndex = 5004
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_07_X_06
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_07_X_06_FontName, Var_CurrentObj.Articlematrix_07_X_06_FontSize, Var_CurrentObj.Articlematrix_07_X_06_FontBold)

            tmpIndex = 5005
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_07_X_07
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_07_X_07_FontName, Var_CurrentObj.Articlematrix_07_X_07_FontSize, Var_CurrentObj.Articlematrix_07_X_07_FontBold)

            tmpIndex = 5006
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_07_X_08
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_07_X_08_FontName, Var_CurrentObj.Articlematrix_07_X_08_FontSize, Var_CurrentObj.Articlematrix_07_X_08_FontBold)

            tmpIndex = 5007
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_07_X_09
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_07_X_09_FontName, Var_CurrentObj.Articlematrix_07_X_09_FontSize, Var_CurrentObj.Articlematrix_07_X_09_FontBold)

            tmpIndex = 5008
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_08_X_09
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_08_X_09_FontName, Var_CurrentObj.Articlematrix_08_X_09_FontSize, Var_CurrentObj.Articlematrix_08_X_09_FontBold)

            tmpIndex = 5009
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_09_X_09
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_09_X_09_FontName, Var_CurrentObj.Articlematrix_09_X_09_FontSize, Var_CurrentObj.Articlematrix_09_X_09_FontBold)

            tmpIndex = 5010
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_10_X_09
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_10_X_09_FontName, Var_CurrentObj.Articlematrix_10_X_09_FontSize, Var_CurrentObj.Articlematrix_10_X_09_FontBold)

            tmpIndex = 5011
            tmpSettingsText = frm_PodesavanjeTouchFonts_Option_10_X_10
            Insert_Grid_Row(tmpDTable, tmpIndex, tmpSettingsText, Var_CurrentObj.Articlematrix_10_X_10_FontName, Var_CurrentObj.Articlematrix_10_X_10_FontSize, Var_CurrentObj.Articlematrix_10_X_10_FontBold)

            ' Binding the view raises InitializeLayout, which hides every column except the four
            ' shown to the user.
            UltraGrid_Main.DataSource = tmpDTable.DefaultView

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700304" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole settings object from the grid by looking up each key three times, once
    ''' per value; on any exception it logs and returns Nothing.
    ''' </summary>
    Public Function GetNew_Config() As cls_settings_touch_grupe_artikli_fonts
        Try

            ' A new object is filled instead of changing Var_CurrentObj, so the object passed in
            ' stays as it was.
            Dim NewSettingsObj As New cls_settings_touch_grupe_artikli_fonts

            ' For example, the row keyed 5000 supplies the 05 X 04 values: if its FontSize cell
            ' holds 12, Articlematrix_05_X_04_FontSize becomes 12.
            NewSettingsObj.Articlematrix_05_X_04_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5000)
            NewSettingsObj.Articlematrix_05_X_04_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5000)
            NewSettingsObj.Articlematrix_05_X_04_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5000)

            NewSettingsObj.Articlematrix_06_X_04_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5001)
            NewSettingsObj.Articlematrix_06_X_04_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5001)
            NewSettingsObj.Articlematrix_06_X_04_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5001)

            NewSettingsObj.Articlematrix_06_X_05_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5002)
            NewSettingsObj.Articlematrix_06_X_05_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5002)
            NewSettingsObj.Articlematrix_06_X_05_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5002)

            NewSettingsObj.Articlematrix_07_X_05_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5003)
            NewSettingsObj.Articlematrix_07_X_05_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5003)
            NewSettingsObj.Articlematrix_07_X_05_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5003)

            NewSettingsObj.Articlematrix_07_X_06_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5004)
            NewSettingsObj.Articlematrix_07_X_06_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5004)
            NewSettingsObj.Articlematrix_07_X_06_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5004)

            NewSettingsObj.Articlematrix_07_X_07_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5005)
            NewSettingsObj.Articlematrix_07_X_07_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5005)
            NewSettingsObj.Articlematrix_07_X_07_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5005)

            NewSettingsObj.Articlematrix_07_X_08_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5006)
            NewSettingsObj.Articlematrix_07_X_08_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5006)
            NewSettingsObj.Articlematrix_07_X_08_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5006)

            NewSettingsObj.Articlematrix_07_X_09_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5007)
            NewSettingsObj.Articlematrix_07_X_09_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5007)
            NewSettingsObj.Articlematrix_07_X_09_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5007)

            NewSettingsObj.Articlematrix_08_X_09_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5008)
            NewSettingsObj.Articlematrix_08_X_09_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5008)
            NewSettingsObj.Articlematrix_08_X_09_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5008)

            NewSettingsObj.Articlematrix_09_X_09_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5009)
            NewSettingsObj.Articlematrix_09_X_09_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5009)
            NewSettingsObj.Articlematrix_09_X_09_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5009)

            NewSettingsObj.Articlematrix_10_X_09_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5010)
            NewSettingsObj.Articlematrix_10_X_09_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5010)
            NewSettingsObj.Articlematrix_10_X_09_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5010)

            NewSettingsObj.Articlematrix_10_X_10_FontSize = Get_GridValue_FONT_SIZE_By_ID(UltraGrid_Main, 5011)
            NewSettingsObj.Articlematrix_10_X_10_FontBold = Get_GridValue_FONT_BOLD_By_ID(UltraGrid_Main, 5011)
            NewSettingsObj.Articlematrix_10_X_10_FontName = Get_GridValue_FONT_NAME_By_ID(UltraGrid_Main, 5011)

            Return NewSettingsObj

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700305" & vbNewLine & ex.ToString())
            Return Nothing
        End Try
    End Function

    '###############################....

    Public Sub SaveNewConfigParams()

        ' The global configuration is replaced before the file is written, so if serialization
        ' throws, the program keeps using the new values while the file still holds the old ones.
        Try

            '=== Dohvat objekta iz grida
            varConfig_TOUCH_SCREEN_ARTIKLI_FONT = GetNew_Config()

            '===Save...
            Call modFile_SaveObject_Serialized(varConfig_TOUCH_SCREEN_ARTIKLI_FONT, app_directory & "\" & str_CONFIG_FILE_NAME_TouchScreenArtikliFont)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700306" & vbNewLine & ex.ToString())
            ' Only the exception message is shown here, while the full exception text goes to the
            ' log.
            Dim objFrmMSG As New frm_Pub_MESSAGEBOX(ex.Message(), mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            objFrmMSG.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared skin to the form and its controls, then picks the layout by program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try

            ' Загрузка скина формы
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)

            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Izmjena)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' A PC build hides the touch buttons, shows the function-key hint label and lets the
            ' grid fill the form. Any other type shows the buttons and hides the hint, because
            ' those screens are driven by the buttons.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Izmjena.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                lbl_F_options.Visible = True
                ' The grid is docked to fill only in the PC branch; otherwise it keeps its
                ' designer layout beside the buttons.
                UltraGrid_Main.Dock = DockStyle.Fill
            Else
                UltraButton_Izmjena.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                lbl_F_options.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700307" & vbNewLine & ex.ToString())
        End Try
    End Sub

    '###############################....

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try

            ' Selecting the activated row keeps the highlight on the row that Enter or the edit
            ' button will change, including after moves made with the navigation buttons.
            UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700308" & vbNewLine & ex.ToString())
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            ' Every column is first hidden and made non-editable, and only the four set up below
            ' are shown again, so Index and FontBold stay hidden and values change only through
            ' the font dialog.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            ' Two header lines are needed because the font headers below join two texts with
            ' vbNewLine.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            ' The last argument is the column position, so the display order is option name, font
            ' name, size, then the bold text at 3.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "OptionName", str_GridHeader_NAZIV_OPCIJE, "", 220, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "FontName", str_GridHeader_FONT & vbNewLine & str_GridHeader_NAZIV, "", 150, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "FontSize", str_GridHeader_FONT & vbNewLine & str_GridHeader_VELICINA, "", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)

            ' The bold column shows the FontString text rather than the Boolean FontBold value.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "FontString", str_GridHeader_FONT & vbNewLine & str_GridHeader_BOLD, "", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700309" & vbNewLine & ex.ToString())
        End Try
    End Sub

    '###############################....
    Public Sub Insert_Grid_Row(ByRef inDTable As DataTable, ByVal var_Index As Integer, ByVal var_SettingsText As String, ByVal var_FontName As String, ByVal var_FontSize As Integer, ByVal var_FontBold As Boolean)

        ' Adds one row whose values follow the column order built in InitCurrentConfig; a
        ' different order or count makes Rows.Add fail, and the error is only logged. For example,
        ' bold True stores True in FontBold and str_DA in FontString.
        Try
            Dim var_String As String
            If var_FontBold Then
                var_String = str_DA
            Else
                var_String = str_NE
            End If

            inDTable.Rows.Add(New Object() {var_Index, var_SettingsText, var_FontName, var_FontSize, var_FontBold, var_String})

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700310" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Scans the rows in order and returns FontBold from the first row whose Index equals in_ID; it
    ''' returns False when no row matches or the grid is empty.
    ''' </summary>
    Public Function Get_GridValue_FONT_BOLD_By_ID(ByRef inGrid As UltraGrid, ByVal in_ID As Integer) As Boolean

        Dim tmpLP As Integer
        Dim var_GridRowCount As Integer = inGrid.Rows.Count
        Dim varReturnValue As Boolean = False

        Dim varTempID As Integer

        For tmpLP = 0 To var_GridRowCount - 1

            ' The key is read through the conversion helper, so the comparison works on an Integer
            ' whatever type the cell value has.
            varTempID = mod_convert_data_DB_To_APP_Get_INTEGER(inGrid.Rows(tmpLP).Cells("Index").Value)

            If varTempID = in_ID Then
                varReturnValue = mod_convert_data_DB_To_APP_Get_BOOLEAN(inGrid.Rows(tmpLP).Cells("FontBold").Value)
                Exit For
            End If
        Next

        Return varReturnValue

    End Function

    ''' <summary>
    ''' Same scan as the bold lookup, but returns FontName, or an empty string when no row has the
    ''' key.
    ''' </summary>
    Public Function Get_GridValue_FONT_NAME_By_ID(ByRef inGrid As UltraGrid, ByVal in_ID As Integer) As String

        Dim tmpLP As Integer
        Dim var_GridRowCount As Integer = inGrid.Rows.Count
        Dim varReturnValue As String = ""

        Dim varTempID As Integer

        For tmpLP = 0 To var_GridRowCount - 1

            varTempID = mod_convert_data_DB_To_APP_Get_INTEGER(inGrid.Rows(tmpLP).Cells("Index").Value)

            If varTempID = in_ID Then
                varReturnValue = mod_convert_data_DB_To_APP_Get_TEXT(inGrid.Rows(tmpLP).Cells("FontName").Value)
                Exit For
            End If
        Next

        Return varReturnValue

    End Function

    ''' <summary>
    ''' Same scan again, returning FontSize, or 0 when no row has the key.
    ''' </summary>
    Public Function Get_GridValue_FONT_SIZE_By_ID(ByRef inGrid As UltraGrid, ByVal in_ID As Integer) As Integer

        Dim tmpLP As Integer
        Dim var_GridRowCount As Integer = inGrid.Rows.Count
        Dim varReturnValue As Integer = 0

        Dim varTempID As Integer

        For tmpLP = 0 To var_GridRowCount - 1

            varTempID = mod_convert_data_DB_To_APP_Get_INTEGER(inGrid.Rows(tmpLP).Cells("Index").Value)

            If varTempID = in_ID Then
                varReturnValue = mod_convert_data_DB_To_APP_Get_INTEGER(inGrid.Rows(tmpLP).Cells("FontSize").Value)
                Exit For
            End If
        Next

        Return varReturnValue

    End Function

    '###############################....
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_down.Click, UltraButton_up.Click
        Try
            ' The clicked button's name is passed to the shared helper, which decides how to move
            ' the grid's active row.
            Dim ClickedButton As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, ClickedButton.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700311" & vbNewLine & ex.ToString())
        End Try
    End Sub
    Private Sub UltraButton_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Izmjena.Click, UltraButton_Cancel.Click
        Try

            Dim ClickedButton As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            ' Buttons are told apart by their designer names, so renaming either button stops its
            ' branch from running.
            Select Case ClickedButton.Name
                Case "UltraButton_Izmjena"
                    StartOption_IZMJENA()

                Case "UltraButton_Cancel"
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700312" & vbNewLine & ex.ToString())
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try


            ' With no active row nothing happens and the form stays clean.
            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                Dim var_ActiveRow As UltraGridRow = UltraGrid_Main.ActiveRow

                ' The dialog opens with its own default font, not with the row's current values.
                Dim frmDialog = New FontDialog()
                If (frmDialog.ShowDialog() = DialogResult.OK) Then
                    ' Only the active row's cells change; the values reach the settings object
                    ' later, when GetNew_Config reads them back.
                    var_ActiveRow.Cells("FontName").Value = frmDialog.Font.Name
                    var_ActiveRow.Cells("FontSize").Value = frmDialog.Font.Size

                    ' FontBold and FontString are set together so that the hidden flag and its
                    ' displayed text always match.
                    If frmDialog.Font.Bold Then
                        var_ActiveRow.Cells("FontBold").Value = True
                        var_ActiveRow.Cells("FontString").Value = str_DA
                    Else
                        var_ActiveRow.Cells("FontBold").Value = False
                        var_ActiveRow.Cells("FontString").Value = str_NE
                    End If

                    ' The form is marked dirty only when the dialog returns OK, so cancelling the
                    ' dialog leaves both the row and the saved file unchanged.
                    IsFormDirty = True
                End If
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("308700313" & vbNewLine & ex.ToString())
            Dim objFrmMSG As New frm_Pub_MESSAGEBOX(ex.ToString(), mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            objFrmMSG.ShowDialog()
        End Try
    End Sub

End Class
