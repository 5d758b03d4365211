''' <summary>
''' Podaci o vezi s bazom podataka (cls_settings_dbase) i verziji baze; lozinka se prikazuje zvjezdicama.
''' </summary>
Public Class frm_Dbase_DATABASE_Item

    ''' <summary>
    ''' SetData builds this two-column name/value table and binds it to the grid. Each SetData call
    ''' replaces the table.
    ''' </summary>
    Private var_DTable As DataTable

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            ' Styling runs first, then the static texts are assigned.
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71210000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Escape is the only key handled here.
    ''' </summary>
    Private Sub frm_Dbase_DATABASE_Item_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71210001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "BAZA PODATAKA"
            lbl_main.Text = "BAZA PODATAKA"
            lbl_description.Text = "Podaci o vezi s bazom podataka s kojom program trenutno radi."
            ' The first options line stays empty because exit is the only action on this form.
            lbl_F_options_1.Text = ""
            lbl_F_options_2.Text = "ESC - izlaz"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71210002" & vbCrLf & ex.ToString)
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
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            ' Any program type other than PC counts as touch. Touch shows the on-screen buttons
            ' and hides the key hints. PC does the reverse and lets the grid fill the whole form.
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options_1.Visible = Not IsTouch
            lbl_F_options_2.Visible = Not IsTouch
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71210003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' The pressed button's Name is passed to the grid helper unchanged. Renaming a
            ' navigation button changes what the helper receives.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71210004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71210005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' This keeps the selection highlight on the row that just became active.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71210006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' The helper first resets all columns, then the two columns bound from SetData are
            ' configured. "Naziv" and "Vrijednost" must match the column names added in SetData.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Naziv", mod_LANGUAGE.str_GridHeader_NAZIV, "", 250, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Vrijednost", mod_LANGUAGE.str_GridHeader_VRIJEDNOST, "", 400, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71210007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal inObj As cls_settings_dbase)
        Try
            ' A new table is built on each call, so calling SetData again replaces the rows
            ' instead of appending to them.
            var_DTable = New DataTable
            var_DTable.Columns.Add("Naziv", Type.GetType("System.String"))
            var_DTable.Columns.Add("Vrijednost", Type.GetType("System.String"))
            ' Rows are added in a fixed order: server, database, business year, user, then the
            ' password. The password appears as the star string from
            ' mod_public_Get_StarsPasswordString.
            var_DTable.Rows.Add("Poslužitelj (SQL server)", inObj.DBase_HOST)
            var_DTable.Rows.Add("Baza podataka", inObj.DBase_DBASE_NAME)
            var_DTable.Rows.Add("Poslovna godina", inObj.CurrentBussinessYear.ToString)
            var_DTable.Rows.Add("Korisnik", inObj.DBase_USER)
            var_DTable.Rows.Add("Lozinka", mod_public_Get_StarsPasswordString(inObj.DBase_PASSWORD))
            ' The connection name and description rows are added only when their values are
            ' non-empty. For example, with both empty and a successful version read the grid shows
            ' six rows; with both set it shows eight.
            If inObj.CONNECTION_NAME <> "" Then var_DTable.Rows.Add("Naziv veze", inObj.CONNECTION_NAME)
            If inObj.CONNECTION_DESCRIPTION <> "" Then var_DTable.Rows.Add("Opis veze", inObj.CONNECTION_DESCRIPTION)
            ' This step has its own Try, so a failure while reading the version from the database
            ' logs 71210021 and drops only the version row. The other rows are still shown.
            Try
                Dim objDB As New cls_db_DATABASE(inObj)
                var_DTable.Rows.Add(mod_LANGUAGE.str_PT_VERZIJA_BAZE_PODATAKA, objDB.DBase_Get_SYS_VERSION.Get_Version_String)
            Catch ex As Exception
                mod_LOG_ERRORS.mod_log_ErrorFileWrite("71210021" & vbCrLf & ex.ToString)
            End Try
            ' The table is bound only after every row is added, so the grid receives the complete
            ' table at once.
            UltraGrid_Main.DataSource = var_DTable.DefaultView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71210020" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
