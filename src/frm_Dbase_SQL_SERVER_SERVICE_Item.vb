Imports System.ServiceProcess

''' <summary>
''' Rucno pokretanje SQL Server servisa kod pokretanja programa (cnfg\sqlserv_service.bps): ukljucenje i
''' odabir servisa s liste Windows servisa (cls_rest_WINDOWS_SERVICES). Promjene se spremaju odmah.
''' </summary>
Public Class frm_Dbase_SQL_SERVER_SERVICE_Item

    ''' <summary>
    ''' This table is bound to the grid. It comes from cls_rest_WINDOWS_SERVICES or, when that call
    ''' fails, it is an empty table with the same columns.
    ''' </summary>
    Private var_DTable As DataTable

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Dbase_SQL_SERVER_SERVICE_Item_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.Enter
                    ' Enter stores the active row's service as the configured service.
                    StartOption_ODABERI()
                Case Keys.F4
                    ' F4 flips the manual-start setting, independent of the grid selection.
                    StartOption_UKLJUCI_ISKLJUCI()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "SQL SERVER SERVIS"
            lbl_main.Text = "SQL SERVER SERVIS"
            ' The description starts empty because DisplayServiceSettings fills it with the
            ' current settings.
            lbl_description.Text = ""
            lbl_F_options_1.Text = "ENTER - odabir servisa     F4 - uključi / isključi ručno pokretanje"
            lbl_F_options_2.Text = "ESC - izlaz"
            UltraButton_Odaberi.Text = mod_LANGUAGE.str_Btn_ODABERI
            UltraButton_UkljuciIskljuci.Text = mod_LANGUAGE.str_Btn_Turn_ON_OFF
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211002" & vbCrLf & ex.ToString)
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
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_UkljuciIskljuci)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            ' Any program type other than PC counts as touch. Touch shows the buttons and hides
            ' the key hints. On PC the grid fills the form.
            UltraButton_Odaberi.Visible = IsTouch
            UltraButton_UkljuciIskljuci.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options_1.Visible = Not IsTouch
            lbl_F_options_2.Visible = Not IsTouch
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' The button's Name is passed unchanged to the grid helper.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Odaberi.Click, UltraButton_UkljuciIskljuci.Click
        Try
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Odaberi" : StartOption_ODABERI()
                ' The buttons call the same methods as Enter and F4.
                Case "UltraButton_UkljuciIskljuci" : StartOption_UKLJUCI_ISKLJUCI()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' This keeps the selection highlight on the newly active row.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' The columns service_name, service_display_name and service_status must exist both in
            ' the table from cls_rest_WINDOWS_SERVICES and in the fallback table built in
            ' DisplayCurrentConfig.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "service_name", mod_LANGUAGE.str_GridHeader_NAZIV, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "service_display_name", mod_LANGUAGE.str_GridHeader_OPIS, "", 350, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "service_status", mod_LANGUAGE.str_GridHeader_STATUS, "", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lista Windows servisa; gdje je servisi nisu dostupni lista ostaje prazna, a postavke se i dalje mijenjaju.
    ''' </summary>
    Public Sub DisplayCurrentConfig()
        Try
            ' This inner Try lets only the reading of the service list fail without stopping the
            ' method. Binding, the description and the preselection below still run.
            Try
                Dim objWindowsServices As New cls_rest_WINDOWS_SERVICES
                var_DTable = objWindowsServices.Get_Services_DTable()
            Catch ex As Exception
                ' Racunalo bez Windows servisa (NotImplementedException) nije greska: lista je prazna.
                If Not TypeOf ex Is NotImplementedException Then mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211020" & vbCrLf & ex.ToString)
                ' The empty table repeats the four columns of the normal list, so the grid layout
                ' finds its columns even when the list is empty. A NotImplementedException is not
                ' logged; any other exception is logged as 71211020.
                var_DTable = New DataTable
                var_DTable.Columns.Add("service_name", Type.GetType("System.String"))
                var_DTable.Columns.Add("service_display_name", Type.GetType("System.String"))
                var_DTable.Columns.Add("service_status", Type.GetType("System.String"))
                var_DTable.Columns.Add("service_status_int", Type.GetType("System.Int32"))
            End Try
            UltraGrid_Main.DataSource = var_DTable.DefaultView
            ' The description is refreshed from the configuration before the preselection, so it
            ' appears even when no row matches.
            DisplayServiceSettings()
            ' This preselects the row whose service_name equals the configured service. With an
            ' empty list nothing is selected.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SelectRow(UltraGrid_Main, "service_name", mod_CONFIGURATION.varConfig_SQL_SERVER_SERVICE.SQL_Service_NAME)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211021" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub DisplayServiceSettings()
        ' The text is rebuilt from varConfig_SQL_SERVER_SERVICE on every call, so it reflects the
        ' latest saved change.
        lbl_description.Text = "Ručno pokretanje SQL servisa kod pokretanja programa: " & _
                               mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(mod_CONFIGURATION.varConfig_SQL_SERVER_SERVICE.USE_MANUAL_START) & _
                               "     Servis: " & mod_CONFIGURATION.varConfig_SQL_SERVER_SERVICE.SQL_Service_NAME
    End Sub

    Private Sub SaveNewConfigParams()
        ' The whole configuration object is written to the file in app_directory on every change.
        ' There is no separate save step, and Escape does not undo earlier changes.
        mod_FILESYSTEM.modFile_SaveObject_Serialized(mod_CONFIGURATION.varConfig_SQL_SERVER_SERVICE, mod_STARTUP.app_directory & "\" & mod_CONFIGURATION.str_CONFIG_FILE_NAME_SQL_Server_Service)
        DisplayServiceSettings()
    End Sub

    Public Sub StartOption_ODABERI()
        Try
            ' Without an active row the configured service stays as it is, and nothing is saved.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' Only the name is taken from the row. The display name and status are shown to the
            ' user but not stored.
            mod_CONFIGURATION.varConfig_SQL_SERVER_SERVICE.SQL_Service_NAME = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("service_name").Value)
            SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211022" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_UKLJUCI_ISKLJUCI()
        Try
            ' Each call inverts the flag and saves immediately. Two F4 presses return the original
            ' value and write the file twice.
            mod_CONFIGURATION.varConfig_SQL_SERVER_SERVICE.USE_MANUAL_START = Not mod_CONFIGURATION.varConfig_SQL_SERVER_SERVICE.USE_MANUAL_START
            SaveNewConfigParams()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71211023" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
