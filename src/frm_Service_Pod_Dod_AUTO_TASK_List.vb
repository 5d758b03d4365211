''' <summary>
''' Automatski zadaci iz mape tasks\ (mod_task_Get_TASK_ALL): pregled stanja i sadrzaja zadataka.
''' Dospjele zadatke izvrsava provjera zadataka kod pokretanja programa (mod_tasks_PROVJERA_ZADATAKA).
''' </summary>
Public Class frm_Service_Pod_Dod_AUTO_TASK_List

    ''' <summary>
    ''' Set by SetData. Its Tasks_DView is the grid source and its List_Tasks is searched by
    ''' StartOption_DETALJI. Nothing calls Fill_DTable here, so the caller must pass an object whose
    ''' view is already filled.
    ''' </summary>
    Private var_CurrentObj As cls_ser_TASK_List

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71206000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This form only views tasks. Enter opens details and Escape closes; there is no key that
    ''' executes a task.
    ''' </summary>
    Private Sub frm_Service_Pod_Dod_AUTO_TASK_List_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                ' Enter works on the grid's active row. With no active row StartOption_DETALJI
                ' returns without doing anything.
                Case Keys.Enter
                    StartOption_DETALJI()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71206001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "AUTOMATSKI ZADACI"
            lbl_main.Text = "AUTOMATSKI ZADACI"
            lbl_description.Text = "Zadaci iz mape tasks programa: naziv, tip, planirani dan, vrijeme izvršenja i ispravnost datoteke."
            lbl_F_options_1.Text = "ENTER - detalji zadatka"
            lbl_F_options_2.Text = "ESC - izlaz"
            UltraButton_Detalji.Text = mod_LANGUAGE.str_Btn_DETALJI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71206002" & vbCrLf & ex.ToString)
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
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Detalji)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            ' Any program type other than PC counts as touch. Touch mode shows the on-screen
            ' buttons and hides the F-key hint labels, and PC mode does the reverse.
            UltraButton_Detalji.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options_1.Visible = Not IsTouch
            lbl_F_options_2.Visible = Not IsTouch
            ' With the buttons hidden on PC, the grid fills the form.
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71206003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' The navigation helper chooses the move from the button's Name, so these control
            ' names are part of how it works.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71206004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Detalji.Click
        Try
            ' Dispatch is by control Name string, so a renamed button would fall through the
            ' Select without an error.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Detalji" : StartOption_DETALJI()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71206005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection on the active row, which is the row StartOption_DETALJI reads.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71206006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is hidden first. Only the seven configured below are then shown, in
            ' order 0 to 6, which adds execution time and two status columns to those on the
            ' execution form.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ID", mod_LANGUAGE.str_GridHeader_RB, "", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "v_Name", mod_LANGUAGE.str_GridHeader_NAZIV, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "v_Type", "Tip", "", 160, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "v_Planned_Time", "Planirano", "dd.MM.yyyy", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            ' The execution time is shown with hours and minutes, unlike the planned time above,
            ' which is a date only.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "v_Execution_Time", "Izvršeno", "dd.MM.yyyy HH:mm", 130, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "v_Finished", "Završen", "", 70, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 5)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "p_Task_OK", "Ispravan", "", 70, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 6)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71206007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The grid binds directly to the caller's Tasks_DView. The view and List_Tasks must describe
    ''' the same tasks, because details are looked up by the ID shown in the grid.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_ser_TASK_List)
        Try
            var_CurrentObj = inObj
            UltraGrid_Main.DataSource = var_CurrentObj.Tasks_DView
            ' The caption shows the row count, for example str_PT_BROJ_STAVKI_U_LISTI followed by
            ' " 5" for five task files.
            UltraGrid_Main.Text = mod_LANGUAGE.str_PT_BROJ_STAVKI_U_LISTI & " " & var_CurrentObj.Tasks_DView.Count
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71206020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Datoteka, greska citanja i tijelo odabranog zadatka.
    ''' </summary>
    Public Sub StartOption_DETALJI()
        Try
            ' With an empty grid or no active row there is nothing to show, so the method returns
            ' silently.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' The grid row and the task item are linked only through the ID column. The loop below
            ' looks up the item with that ID in List_Tasks.
            Dim var_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ID").Value)
            For Each item As cls_ser_TASK_Item In var_CurrentObj.List_Tasks
                If item.ID = var_ID Then
                    ' Builds the message from the full file name, then the read error if there is
                    ' one, then a blank line and the task's SQL script.
                    Dim var_Text As String = item.main_full_file_name & vbNewLine
                    ' The error line appears only when p_Task_Error is not empty. For a valid task
                    ' the text goes straight from the file name to the blank line and the script.
                    If item.p_Task_Error <> "" Then var_Text = var_Text & item.p_Task_Error & vbNewLine
                    var_Text = var_Text & vbNewLine & item.v_SQL_script
                    Dim frmMsg As New frm_Pub_MESSAGEBOX(var_Text, Enum_MessageBox.MSG_INFO)
                    frmMsg.ShowDialog()
                    ' Only the first item with a matching ID is shown. If no item matches, the
                    ' loop ends and nothing is displayed.
                    Exit For
                End If
            Next
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71206021" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
