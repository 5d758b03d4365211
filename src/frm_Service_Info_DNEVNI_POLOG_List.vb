''' <summary>
''' Dnevni polog blagajne: lista iz Servis_Get_DNEVNI_POLOG_LIST_ALL, unos, izmjena iznosa, ispis na POS pisac i brisanje.
''' </summary>
Public Class frm_Service_Info_DNEVNI_POLOG_List

    ''' <summary>
    ''' This keeps the list object passed to SetData. Its BlagajnaList_DView is the grid's data
    ''' source.
    ''' </summary>
    Private var_CurrentObj As cls_ser_DNEVNI_POLOG_List

    ''' <summary>
    ''' Constructor errors are logged under this form's own codes. Display_GUI and
    ''' SetAllStaticStrings catch their own errors, so a failure in one does not stop the other.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Info_DNEVNI_POLOG_List_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' F7 prints the selected entry. The other keys match the administrator list: F5
            ' insert, F6 edit, F8 delete, Escape close.
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F5
                    StartOption_UNOS()
                Case Keys.F6
                    StartOption_IZMJENA()
                Case Keys.F7
                    StartOption_ISPIS()
                Case Keys.F8
                    StartOption_BRISANJE()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "DNEVNI POLOG"
            lbl_main.Text = "DNEVNI POLOG"
            lbl_description.Text = "Iznos gotovine u blagajni na početku radnog dana."
            lbl_F_options_1.Text = "F5 - unos     F6 - izmjena iznosa     F7 - ispis     F8 - brisanje"
            lbl_F_options_2.Text = "ESC - izlaz"
            UltraButton_Unos.Text = mod_LANGUAGE.str_Btn_UNOS
            UltraButton_Izmjena.Text = mod_LANGUAGE.str_Btn_IZMJENA
            UltraButton_Brisi.Text = mod_LANGUAGE.str_Btn_BRISI
            UltraButton_Ispis.Text = mod_LANGUAGE.str_Btn_ISPIS
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202002" & vbCrLf & ex.ToString)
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
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Unos)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Brisi)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Ispis)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            ' IsTouch is True for every program type except PC. The print button joins the other
            ' touch buttons, while the F-key labels appear only in PC mode.
            UltraButton_Unos.Visible = IsTouch
            UltraButton_Izmjena.Visible = IsTouch
            UltraButton_Brisi.Visible = IsTouch
            UltraButton_Ispis.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options_1.Visible = Not IsTouch
            lbl_F_options_2.Visible = Not IsTouch
            ' In PC mode the grid fills the form, because no buttons need space.
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' The clicked button's Name decides the grid movement inside
            ' mod_ultra_grid_NavigateBtnPresseed.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Unos.Click, UltraButton_Izmjena.Click, UltraButton_Brisi.Click, UltraButton_Ispis.Click
        Try
            ' The actions are dispatched by button Name, and there is no Case Else. A renamed
            ' button would do nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Unos" : StartOption_UNOS()
                Case "UltraButton_Izmjena" : StartOption_IZMJENA()
                Case "UltraButton_Brisi" : StartOption_BRISANJE()
                Case "UltraButton_Ispis" : StartOption_ISPIS()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' The active row is marked as selected, so the highlighted row is the one that edit,
            ' print and delete use.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are hidden, then only the date and the amount are shown. dp_id_pk stays
            ' hidden but is still read by edit and delete.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dp_vrijeme", mod_LANGUAGE.str_GridHeader_NADNEVAK, "dd.MM.yyyy", 150, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' The amount is shown with digit grouping and two decimals. For example, 1234.5 shows
            ' as 1,234.50 under a culture that groups with commas.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dp_iznos", mod_LANGUAGE.str_GridHeader_IZNOS, "####,##0.00", 150, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal inObj As cls_ser_DNEVNI_POLOG_List)
        Try
            var_CurrentObj = inObj
            ' The sort is set on the view every time, so the newest deposit is always listed
            ' first, including after each reload.
            var_CurrentObj.BlagajnaList_DView.Sort = "dp_vrijeme DESC"
            UltraGrid_Main.DataSource = var_CurrentObj.BlagajnaList_DView
            ' The count comes from the view, so it matches the rows the grid actually shows.
            UltraGrid_Main.Text = mod_LANGUAGE.str_PT_BROJ_STAVKI_U_LISTI & " " & var_CurrentObj.BlagajnaList_DView.Count
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub RefreshData()
        ' The list is reloaded from the database after every change. Unlike the administrator
        ' list, no particular row is selected again.
        SetData(mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Get_DNEVNI_POLOG_LIST())
    End Sub

    ''' <summary>
    ''' Dan pologa (odabir dana) i iznos.
    ''' </summary>
    Public Sub StartOption_UNOS()
        Try
            ' A shared day-picker form is reused. The chosen day is read from its var_SelectedDay
            ' only after it returns OK.
            memFrm_Izvj_SelectDay.ShowDialog()
            If memFrm_Izvj_SelectDay.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            Dim var_Day As Date = memFrm_Izvj_SelectDay.var_SelectedDay
            Me.Refresh()
            Application.DoEvents()

            ' The amount prompt starts at 0, and its title includes the chosen day.
            Dim var_Iznos As Double = mod_INPUT.mod_Input_INSERT_DOUBLE(0, mod_LANGUAGE.str_PT_DNEVNI_POLOG & " " & var_Day.ToString("dd.MM.yyyy"), False)
            If var_Iznos = mod_INPUT.var_Enum_KEYBOARD_NR_CANCELED Then Exit Sub
            Me.Refresh()
            Application.DoEvents()

            Dim NewObj As New cls_ser_DNEVNI_POLOG_Item
            ' Only year, month and day are kept, so any time of day carried by the picker's value
            ' is dropped before saving.
            NewObj.Nadnevak = New Date(var_Day.Year, var_Day.Month, var_Day.Day)
            NewObj.Iznos = var_Iznos
            mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Insert_DNEVNI_POLOG(NewObj)
            RefreshData()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202021" & vbCrLf & ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim CurObj As New cls_ser_DNEVNI_POLOG_Item
            ' The ID, date and amount are read from the active row. Only the amount can be
            ' changed, and the stored date is written back as it was read.
            CurObj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("dp_id_pk").Value)
            CurObj.Nadnevak = mod_convert_data_DB_To_APP_Get_DATE(UltraGrid_Main.ActiveRow.Cells("dp_vrijeme").Value)
            CurObj.Iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("dp_iznos").Value)

            ' The prompt is prefilled with the current amount and titled with the deposit's date.
            Dim var_Iznos As Double = mod_INPUT.mod_Input_INSERT_DOUBLE(CurObj.Iznos, mod_LANGUAGE.str_PT_DNEVNI_POLOG & " " & CurObj.Nadnevak.ToString("dd.MM.yyyy"), False)
            If var_Iznos = mod_INPUT.var_Enum_KEYBOARD_NR_CANCELED Then Exit Sub
            Me.Refresh()
            Application.DoEvents()

            CurObj.Iznos = var_Iznos
            ' The update is keyed on dp_id_pk from the row.
            mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Update_DNEVNI_POLOG(CurObj)
            RefreshData()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202022" & vbCrLf & ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Odabrani polog (nadnevak i iznos) na POS pisac.
    ''' </summary>
    Public Sub StartOption_ISPIS()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' The printed object carries only date and amount. No ID is set, because printing does
            ' not touch the database.
            Dim CurObj As New cls_ser_DNEVNI_POLOG_Item
            CurObj.Nadnevak = mod_convert_data_DB_To_APP_Get_DATE(UltraGrid_Main.ActiveRow.Cells("dp_vrijeme").Value)
            CurObj.Iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("dp_iznos").Value)
            ' The print form receives the configured POS printer and the amount. PRINT_MANAG_POLOG
            ' selects which print layout it uses for the object.
            Dim objFrmPrint_Pos As New frm_Pub_PRINT_POS(mod_CONFIGURATION.varConfig_PRINTER_POS, CurObj.Iznos)
            objFrmPrint_Pos.SetPrintObjectAndIndex(CurObj, Enum_PrintIndex.PRINT_MANAG_POLOG)
            objFrmPrint_Pos.ShowDialog()
        Catch ex As Exception
            ' Print errors are only logged. Unlike insert, edit and delete, no message is shown to
            ' the user.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202024" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_BRISANJE()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim frmAsk As New frm_Pub_MESSAGEBOX("Obrisati odabrani dnevni polog?", Enum_MessageBox.MSG_QUESTION)
            frmAsk.ShowDialog()
            ' Any result other than OK leaves the deposit untouched.
            If frmAsk.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            Me.Refresh()
            Application.DoEvents()
            ' The ID is read from the active row after confirmation, then the list is reloaded so
            ' the deleted row disappears.
            mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Delete_DNEVNI_POLOG(mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("dp_id_pk").Value))
            RefreshData()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71202023" & vbCrLf & ex.ToString)
            Dim frmMsg As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

End Class
