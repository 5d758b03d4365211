''' <summary>
''' Form for viewing and editing the print-layout settings of the offer document, shown as one grid
''' row per setting. The constructor styles the controls, sets the captions and takes an empty
''' settings table from mod_SETTINGS. DisplayCurrentConfig must then be called to fill that table
''' from the global varConfig_IZGLED_PONUDE and bind it to the grid. The Enter key and the Izmjena
''' button both edit the active row through mod_settings_E_D_I_T___R_O_W and set Flag_Is_Changed. On
''' closing, a set flag makes SaveNewConfigParams read every value back by its numeric ID, replace
''' the global object and serialize it to the configuration file, so the IDs in FillSettingsValues
''' and GetNewConfigParams must match one for one.
''' </summary>
Public Class frm_Service_Pod_Izgled_PONUDA

    Dim CurrentObj As cls_settings_print_izgled_ponude
    ''' <summary>
    ''' Table behind the grid; FillSettingsValues adds rows positionally as ID, type number, name
    ''' text, description text and value, so the table's column order has to follow that layout.
    ''' </summary>
    Dim Settings_DTable As DataTable
    Dim Settings_DView As DataView
    ''' <summary>
    ''' Becomes True only after an edit helper reports a change and is never reset, so once any row
    ''' is edited the form saves on every close.
    ''' </summary>
    Dim Flag_Is_Changed As Boolean = False

    Public Sub New()
        MyBase.New()
        Try

            'This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Both helpers touch designer controls, so they must run after InitializeComponent.
            Call Display_GUI()
            Call SetAllStaticStrings()

            'Dim Settings Table Here
            Settings_DTable = mod_SETTINGS.mod_settings_Get_Settings_DTable_Empty

        Catch ex As Exception
            ' Exceptions are only logged, so a failure here can leave Settings_DTable unset and
            ' make the later fill fail and be logged as well.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109000" + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    Private Sub frm_prikaz_ponude_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Saving happens only when an edit was confirmed; closing without edits leaves the
            ' global object and the file untouched.
            If Flag_Is_Changed = True Then
                Call SaveNewConfigParams()
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109001" + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    Private Sub frm_prikaz_ponude_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Setting DialogResult closes the form, which still raises FormClosing, so edits
                ' made before Escape are saved despite the Cancel result.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            ElseIf e.KeyCode = Keys.Enter Then
                'Veliko dugme u PC verziji
                If Not UltraGrid_Main.ActiveRow Is Nothing Then
                    ' The helper returns True when the row value was changed; UpdateData then
                    ' commits the pending cell edit to the bound view so GetNewConfigParams reads
                    ' the new value and not the old one.
                    If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                        Flag_Is_Changed = True
                        UltraGrid_Main.UpdateData()
                    Else
                        Exit Sub
                    End If
                End If

            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109002" + Environment.NewLine + ex.ToString)
        End Try
    End Sub


    Public Sub SetAllStaticStrings()
        Try
            ' Captions come from language-module strings, so the text follows the selected program
            ' language.
            Me.Text = str_Podes_IzgledPonude_Caption
            lbl_description.Text = str_Podes_IzgledPonude_MainDescription
            lbl_F_options.Text = str_Podes_IzgledPonude_Foptions
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109003" + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    Public Sub DisplayCurrentConfig()
        Try
            ' Rows are built from the global object currently in memory, not read from the file.
            Call FillSettingsValues(varConfig_IZGLED_PONUDE)
            Settings_DView = Settings_DTable.DefaultView
            ' Binding the default view means the grid shows the table rows in the order they were
            ' added, with no sorting applied here.
            UltraGrid_Main.DataSource = Settings_DView

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109004" + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    Public Sub FillSettingsValues(ByVal inObj As cls_settings_print_izgled_ponude)
        Try
            ' The second value selects the row's edit type: 4 for boolean rows, 2 for the document
            ' name, 1 for free text. Boolean settings pass through Get_Value_ForGrid_BOOLEAN to
            ' get a grid-friendly value, while the other values are stored as they are.
            Settings_DTable.Rows.Add(New Object() {45000, 4, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_SHOW_NAPOMENA_main, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_SHOW_NAPOMENA_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_NAPOMENA)})
            Settings_DTable.Rows.Add(New Object() {45200, 2, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_NAZIV_DOKUMENTA_main, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_NAZIV_DOKUMENTA_desc, inObj.var_CONFIG_Printer_NAZIV_DOKUMENTA})
            Settings_DTable.Rows.Add(New Object() {45601, 1, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_TEXT_ZAVRSNI_1_main, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_TEXT_ZAVRSNI_1_desc, inObj.var_CONFIG_Printer_TEXT_ZAVRSNI_1})
            Settings_DTable.Rows.Add(New Object() {45602, 1, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_TEXT_ZAVRSNI_2_main, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_TEXT_ZAVRSNI_2_desc, inObj.var_CONFIG_Printer_TEXT_ZAVRSNI_2})
            Settings_DTable.Rows.Add(New Object() {45603, 1, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_TEXT_ZAVRSNI_3_main, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_TEXT_ZAVRSNI_3_desc, inObj.var_CONFIG_Printer_TEXT_ZAVRSNI_3})
            Settings_DTable.Rows.Add(New Object() {45604, 1, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_TEXT_FOOTER_A4_main, mod_LANGUAGE.str_Podes_IzgledPonude_LblStat_TEXT_FOOTER_A4_desc, inObj.var_CONFIG_Printer_TEXT_FOOTER_A4})
            ' Added last, so the barcode row appears at the bottom of the grid even though its ID
            ' 45001 is next to 45000.
            Settings_DTable.Rows.Add(New Object() {45001, 4, str_Podes_IzgledPonude_LblStat_SHOW_IMAGE_BARCODE_main, str_Podes_IzgledPonude_LblStat_SHOW_IMAGE_BARCODE_desc, mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(inObj.var_CONFIG_Printer_SHOW_IMAGE_BARCODE)})
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109005" + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new settings object from the grid rather than changing the global one. If a lookup
    ''' throws, the object is still returned with the fields read so far and the rest at the class's
    ''' defaults, and that object is what gets saved.
    ''' </summary>
    Public Function GetNewConfigParams() As cls_settings_print_izgled_ponude
        Dim outObj As New cls_settings_print_izgled_ponude
        Try

            With outObj
                .var_CONFIG_Printer_SHOW_NAPOMENA = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 45000)
                ' Read back as an integer although FillSettingsValues put the raw object value
                ' into the grid, so the type-2 edit must keep a value that converts to an integer.
                .var_CONFIG_Printer_NAZIV_DOKUMENTA = mod_SETTINGS.mod_settings_Get_GridValue_INTEGER_By_ID(UltraGrid_Main, 45200)

                .var_CONFIG_Printer_TEXT_ZAVRSNI_1 = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 45601)
                .var_CONFIG_Printer_TEXT_ZAVRSNI_2 = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 45602)
                .var_CONFIG_Printer_TEXT_ZAVRSNI_3 = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 45603)
                .var_CONFIG_Printer_TEXT_FOOTER_A4 = mod_SETTINGS.mod_settings_Get_GridValue_TEXT_By_ID(UltraGrid_Main, 45604)
                ' Uses ID 45001, the row with edit type 4 added last in FillSettingsValues.
                .var_CONFIG_Printer_SHOW_IMAGE_BARCODE = mod_SETTINGS.mod_settings_Get_GridValue_BOOLEAN_By_ID(UltraGrid_Main, 45001)

            End With

            Return outObj

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109006" + Environment.NewLine + ex.ToString)
            Return outObj
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try
            Dim newobj As cls_settings_print_izgled_ponude = GetNewConfigParams()
            ' The global is replaced before the file write, so the rest of the program sees the
            ' new settings even if serialization fails and is only logged.
            varConfig_IZGLED_PONUDE = newobj
            CurrentObj = varConfig_IZGLED_PONUDE

            ' The path is the application directory joined with a backslash and the configured
            ' file name, so the file is overwritten on each save.
            Call mod_FILESYSTEM.modFile_SaveObject_Serialized(varConfig_IZGLED_PONUDE, app_directory + "\" + str_CONFIG_FILE_NAME_IzgledPonude)

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109007" + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' The PC program type is driven by keyboard, so it hides the on-screen buttons, shows
            ' the function-key hint label and lets the grid fill the form; any other type shows
            ' the buttons and hides the hint label.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Izmjena.Visible = False
                UltraButton_Cancel.Visible = False
                lbl_F_options.Visible = True

                UltraButton_page_up.Visible = False 'Po ovom grupnom prikazu ne mogu se vrsiti navigacije a slicno se desava i na grid-u 1024x768 rez
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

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
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109008" + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click
        Try

            ' Only the button's Name is passed to the navigation helper, so that name is the sole
            ' thing telling it which move to make and the control names must stay as they are.
            Dim TmpButton As Infragistics.Win.Misc.UltraButton = sender
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, TmpButton.Name)


        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109009" + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109010" + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same path as the Enter key in KeyDown, for program types that show the button instead of the
    ''' hint label.
    ''' </summary>
    Private Sub UltraButton_Izmjena_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Izmjena.Click
        Try

            If Not UltraGrid_Main.ActiveRow Is Nothing Then
                If mod_SETTINGS.mod_settings_E_D_I_T___R_O_W(UltraGrid_Main.ActiveRow) Then
                    Flag_Is_Changed = True
                    UltraGrid_Main.UpdateData()
                Else
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109011" + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As System.Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try

            ' Selecting the row on activation keeps the highlight on the active row when it
            ' changes by keyboard, by button or by click.
            UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109012" + Environment.NewLine + ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As System.Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            ' Starts by hiding all columns and making them read-only; the appearance calls below
            ' then set up the name, description and value columns, so any other columns in the
            ' settings table, such as the ID and type number, stay hidden and values change only
            ' through the edit helper.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            Me.UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            ' Rows grow with their wrapped multiline text up to 6 lines, so long descriptions and
            ' closing texts stay readable without widening the columns.
            Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 6
            Me.UltraGrid_Main.DisplayLayout.Override.RowAppearance.FontData.SizeInPoints = 10
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Description").CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            'Set grid size of column
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Settings_Name", mod_LANGUAGE.str_GridHeader_NAZIV_POSTAVKE, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' Widths are 180, 190 and 130, with the final arguments 0, 1 and 2 following the name,
            ' description, value order; only the value column is right-aligned.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Settings_Description", mod_LANGUAGE.str_GridHeader_OPIS, "", 190, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Settings_Value", mod_LANGUAGE.str_GridHeader_VRIJEDNOST, "", 130, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)

            'Set font size of Cells
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellAppearance.FontData.SizeInPoints = 11
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Name").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            ' Descriptions use 8 point against 11 point for names and values, keeping the longer
            ' explanatory text compact within the six-line row limit.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Description").CellAppearance.FontData.SizeInPoints = 8
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Description").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellAppearance.FontData.SizeInPoints = 11
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Settings_Value").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            ' Set on the override, so vertical centring applies to cells in every column, which
            ' keeps single-line names level with taller wrapped descriptions.
            Me.UltraGrid_Main.DisplayLayout.Override.CellAppearance.TextVAlign = Infragistics.Win.VAlign.Middle

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("34109013" + Environment.NewLine + ex.ToString)
        End Try
    End Sub


End Class
