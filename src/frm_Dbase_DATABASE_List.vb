''' <summary>
''' Odabir baze podataka (poslovne godine) s liste var_Databases_DTable (DbaseName, DbaseYear). OK uz
''' IsNewDBselected = True znaci da je odabrana druga baza od trenutne; njene postavke su u NewDBBSettings.
''' </summary>
Public Class frm_Dbase_DATABASE_List

    ''' <summary>
    ''' The value becomes True only when StartOption_ODABERI picks a database whose name differs
    ''' from the current one. Picking the current database again resets it to False.
    ''' </summary>
    Public IsNewDBselected As Boolean = False
    ''' <summary>
    ''' This is Nothing until StartOption_ODABERI runs. After OK it holds either the current
    ''' settings or new settings for the chosen database.
    ''' </summary>
    Public NewDBBSettings As cls_settings_dbase
    ''' <summary>
    ''' DisplayData sets this field. StartOption_ODABERI compares against it and copies host, user
    ''' and password from it, so DisplayData must run before any selection.
    ''' </summary>
    Private var_CurrentSettings As cls_settings_dbase

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71209000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_DATABASE_List_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                ' Enter selects the active row, the same action as the select button on touch
                ' devices.
                Case Keys.Enter
                    StartOption_ODABERI()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71209001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "POSLOVNA GODINA"
            lbl_main.Text = "POSLOVNA GODINA"
            lbl_description.Text = "Baze podataka po poslovnim godinama. Odabrana baza postaje radna baza."
            lbl_F_options_1.Text = "ENTER - odabir baze podataka"
            lbl_F_options_2.Text = "ESC - izlaz"
            UltraButton_Odaberi.Text = mod_LANGUAGE.str_Btn_ODABERI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71209002" & vbCrLf & ex.ToString)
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
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            ' Any program type other than PC counts as touch. Touch shows the select, cancel and
            ' navigation buttons and hides the key hints. On PC the grid fills the form.
            UltraButton_Odaberi.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options_1.Visible = Not IsTouch
            lbl_F_options_2.Visible = Not IsTouch
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71209003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' The button's Name is passed unchanged to the grid helper.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71209004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Odaberi.Click
        Try
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                ' The select button goes through the same StartOption_ODABERI as the Enter key.
                Case "UltraButton_Odaberi" : StartOption_ODABERI()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71209005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' This keeps the selection highlight on the newly active row.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71209006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' "DbaseYear" and "DbaseName" must match the columns of the table given to
            ' DisplayData. StartOption_ODABERI reads "DbaseName", and DisplayData uses it to
            ' preselect the current row.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "DbaseYear", "Poslovna godina", "", 150, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "DbaseName", "Baza podataka", "", 300, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71209007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayData(ByVal in_DTable As DataTable, ByVal in_CurrentSettings As cls_settings_dbase)
        Try
            var_CurrentSettings = in_CurrentSettings
            ' The view wraps the caller's table rather than copying it. The descending sort puts
            ' the row with the largest DbaseYear at the top.
            Dim DView As New DataView(in_DTable)
            DView.Sort = "DbaseYear DESC"
            UltraGrid_Main.DataSource = DView
            ' The description names the current database and year, which are what a selection is
            ' compared against.
            lbl_description.Text = "Baze podataka po poslovnim godinama. Trenutna baza: " & var_CurrentSettings.DBase_DBASE_NAME & " (" & var_CurrentSettings.CurrentBussinessYear & ")."
            ' This preselects the row whose DbaseName equals the current database. Pressing Enter
            ' straight away keeps the current database, and IsNewDBselected stays False.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow(UltraGrid_Main, "DbaseName", var_CurrentSettings.DBase_DBASE_NAME)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71209020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Nove postavke imaju posluzitelja, korisnika i lozinku trenutnih, a naziv i godinu odabrane baze.
    ''' </summary>
    Public Sub StartOption_ODABERI()
        Try
            ' Without an active row the method returns silently, and the dialog stays open.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim var_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("DbaseName").Value)
            Dim var_Year As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("DbaseYear").Value)
            ' Only the name is compared, not the year. A row with the current name counts as the
            ' current database whatever its DbaseYear is.
            If var_Name = var_CurrentSettings.DBase_DBASE_NAME Then
                IsNewDBselected = False
                ' The current settings are returned as they are, and no new settings object is
                ' built.
                NewDBBSettings = var_CurrentSettings
            Else
                IsNewDBselected = True
                ' The connection details come from var_CurrentSettings, not from the row. For
                ' example, the current host, user and password combined with the chosen row's name
                ' and DbaseYear make the new settings.
                NewDBBSettings = New cls_settings_dbase(var_CurrentSettings.DBase_HOST, var_Name, var_CurrentSettings.DBase_USER, var_CurrentSettings.DBase_PASSWORD, var_Year)
            End If
            ' Both branches set OK, so the caller tells them apart by IsNewDBselected.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71209021" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
