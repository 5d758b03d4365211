''' <summary>
''' Dospjeli automatski zadaci kod pokretanja programa: izvrsavaju se na potvrdu (OK); greske zadataka
''' skupljaju se u Var_Error. Izlaz bez izvrsavanja vraca Cancel (pozivatelj tada zavrsava program).
''' </summary>
Public Class frm_Service_Pod_Dod_AUTO_TASK_Execute

    ''' <summary>
    ''' Holds one line per failing task, in the form "name: message". It is emptied at the start of
    ''' each run. The caller reads it after OK; an empty value means no task returned error text.
    ''' </summary>
    Public Var_Error As String = ""
    ''' <summary>
    ''' This is the same list reference passed to SetData, and it stays Nothing until SetData is
    ''' called. StartOption_IZVRSI loops over it, so running before SetData throws inside the Try,
    ''' the error is logged, and the form stays open.
    ''' </summary>
    Private var_Tasks As List(Of cls_ser_TASK_Item)
    ''' <summary>
    ''' Wraps the task list to build the DataView that the grid binds to. It is used only for
    ''' display, not for execution.
    ''' </summary>
    Private var_TaskList As New cls_ser_TASK_List

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71207000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only two keys act here. F9 runs every listed task and Escape cancels; other keys are
    ''' ignored.
    ''' </summary>
    Private Sub frm_Service_Pod_Dod_AUTO_TASK_Execute_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F9
                    StartOption_IZVRSI()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71207001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "AUTOMATSKI ZADACI ZA IZVRŠAVANJE"
            lbl_main.Text = "AUTOMATSKI ZADACI ZA IZVRŠAVANJE"
            lbl_description.Text = "Sljedeći automatski zadaci su dospjeli i moraju se izvršiti prije nastavka rada."
            lbl_F_options_1.Text = "F9 - izvrši zadatke"
            lbl_F_options_2.Text = "ESC - izlaz iz programa"
            UltraButton_Izvrsi.Text = "Izvrši zadatke"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71207002" & vbCrLf & ex.ToString)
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
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izvrsi)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            ' Any program type other than PC counts as touch. Touch mode shows the on-screen
            ' buttons and hides the F-key hint labels, and PC mode does the reverse.
            UltraButton_Izvrsi.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options_1.Visible = Not IsTouch
            lbl_F_options_2.Visible = Not IsTouch
            ' On PC the buttons are hidden, so the grid is docked to fill the space they would
            ' have used.
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71207003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' The helper picks the move (row up/down, page up/down) from the button's Name, so
            ' these control names must not be renamed.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71207004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Izvrsi.Click
        Try
            ' Dispatch compares the control Name as a string. Renaming either button in the
            ' designer would silently stop its click from doing anything.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Izvrsi" : StartOption_IZVRSI()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71207005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the row selection on the active row, so the highlighted row is the one
            ' keyboard and button navigation have moved to.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71207006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are first hidden and made read-only. Only the four columns configured
            ' below get a header, format, width and alignment; the last argument runs 0 to 3
            ' across them.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ID", mod_LANGUAGE.str_GridHeader_RB, "", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "v_Name", mod_LANGUAGE.str_GridHeader_NAZIV, "", 250, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "v_Type", "Tip", "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            ' The planned time is shown as a date only (dd.MM.yyyy). The list form uses the same
            ' format for this column.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "v_Planned_Time", "Planirano", "dd.MM.yyyy", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71207007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before the user can execute. The same list feeds both execution (var_Tasks)
    ''' and display (var_TaskList), so what is shown is what runs.
    ''' </summary>
    Public Sub SetData(ByVal inList As List(Of cls_ser_TASK_Item))
        Try
            var_Tasks = inList
            var_TaskList.List_Tasks = inList
            ' List_Tasks is assigned on the line above so Fill_DTable builds its table from this
            ' list before the grid is bound to Tasks_DView.
            var_TaskList.Fill_DTable()
            UltraGrid_Main.DataSource = var_TaskList.Tasks_DView
            ' The grid caption shows the row count. For example, three due tasks give
            ' str_PT_BROJ_STAVKI_U_LISTI followed by " 3".
            UltraGrid_Main.Text = mod_LANGUAGE.str_PT_BROJ_STAVKI_U_LISTI & " " & var_TaskList.Tasks_DView.Count
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71207020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Izvrsava sve zadatke redom (mod_tasks_Execute_TASK_MAIN oznacava svaki kao zavrsen u njegovoj
    ''' datoteci); poruke gresaka idu u Var_Error, a prozor se zatvara s OK.
    ''' </summary>
    Public Sub StartOption_IZVRSI()
        Try
            ' Clearing first stops a second run (F9 pressed again after an exception) from adding
            ' to the previous run's messages.
            Var_Error = ""
            Me.Cursor = Cursors.WaitCursor
            For Each item As cls_ser_TASK_Item In var_Tasks
                ' Tasks run one after another in list order. An empty return means success; any
                ' other string is taken as error text.
                Dim var_Res As String = mod_TASK.mod_tasks_Execute_TASK_MAIN(item)
                ' A task named X that returns "E" adds the line "X: E", and later failures are
                ' appended after it.
                If var_Res <> "" Then Var_Error = Var_Error & item.v_Name & ": " & var_Res & vbNewLine
            Next
            Me.Cursor = Cursors.Default
            ' OK is returned even when some tasks failed. The caller has to check Var_Error to
            ' tell full success from partial failure.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' If an exception escapes the loop, the cursor is restored but DialogResult is not
            ' set. The form stays open, tasks already executed are not undone, and Var_Error keeps
            ' only the messages gathered before the exception.
            Me.Cursor = Cursors.Default
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71207021" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
