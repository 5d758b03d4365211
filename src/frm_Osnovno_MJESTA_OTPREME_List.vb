''' <summary>
''' Lista mjesta otpreme (Osnovno_Get_MJESTA_OTPREME: mo_id_pk, mo_oznaka, mo_note). F5 upis, F6 izmjena,
''' F8 brisanje; mjesto koje koriste drugi podaci ne briše se (frm_Osn_DELETE_Error).
''' </summary>
Public Class frm_Osnovno_MJESTA_OTPREME_List

    ''' <summary>
    ''' This is the table's DefaultView, sorted by mo_oznaka. New rows from
    ''' StartOption_MJESTA_OTPREME_UPIS are added through it, so they land in the same table the
    ''' grid shows.
    ''' </summary>
    Public Var_CurrentDataView As DataView
    ''' <summary>
    ''' Set by SetData and bound to the grid. SetData must run before the StartOption methods, which
    ''' rely on this table, its view and the grid rows.
    ''' </summary>
    Public Var_CurrentDataTable As DataTable

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_MJESTA_OTPREME_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_MJESTA_OTPREME_List_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    StartOption_MJESTA_OTPREME_UPIS()
                Case Keys.F6
                    StartOption_MJESTA_OTPREME_IZMJENA()
                Case Keys.F8
                    StartOption_MJESTA_OTPREME_BRISANJE()
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "MJESTA OTPREME"
            lbl_headline.Text = "MJESTA OTPREME"
            lab_F_options_1.Text = frm_admin_listSmall_Foption_1
            lab_F_options_2.Text = frm_admin_listSmall_Foption_2
            UltraButton_Upis.Text = str_Btn_UNOS
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Brisi.Text = str_Btn_BRISI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(in_dtable As DataTable)
        Try
            Var_CurrentDataTable = in_dtable
            ' Sorting the DefaultView also orders the grid, because a bound DataTable is shown
            ' through its default view. For example, codes 'C', 'A' and 'B' appear as A, B, C.
            Var_CurrentDataView = Var_CurrentDataTable.DefaultView
            Var_CurrentDataView.Sort = "mo_oznaka"
            UltraGrid_Main.DataSource = Var_CurrentDataTable
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_headline)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_Upis, UltraButton_Izmjena, UltraButton_Brisi, UltraButton_Cancel,
                                                                  UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                ' Outside PC mode the on-screen buttons replace the F keys. In PC mode they are
                ' hidden and the hint labels are shown instead.
                btn.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            Next
            ' U PC načinu rada rade F tipke, a grid zauzima cijeli panel.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then UltraGrid_Main.Dock = System.Windows.Forms.DockStyle.Fill
            lab_F_options_1.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            lab_F_options_2.Visible = lab_F_options_1.Visible
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            ' The button's Name tells the shared helper which move to make, so the names of these
            ' four buttons must stay as they are.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Upis.Click, UltraButton_Izmjena.Click, UltraButton_Brisi.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch is by the button's Name string, so a renamed button would match no case and
            ' do nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Upis" : StartOption_MJESTA_OTPREME_UPIS()
                Case "UltraButton_Izmjena" : StartOption_MJESTA_OTPREME_IZMJENA()
                Case "UltraButton_Brisi" : StartOption_MJESTA_OTPREME_BRISANJE()
                Case "UltraButton_Cancel" : Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection in step with the active row, so the highlighted row is the one
            ' that F6 and F8 act on.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column starts hidden and read-only. Only the two columns set up below are
            ' shown, with widths 180 and 220 at positions 0 and 1, so mo_id_pk stays hidden but is
            ' still readable from the cells.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "mo_oznaka", str_GridHeader_UDALJENA_LOKACIJA, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "mo_note", str_GridHeader_BILJESKA, "", 220, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            ' The count is taken when the layout is set up, so the first caption matches the
            ' loaded rows.
            DisplayGridHeaderText()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub DisplayGridHeaderText()
        ' With 12 rows, for example, the caption reads 'Broj mjesta otpreme u listi: 12'. Callers
        ' refresh it after adding or deleting; editing does not change the count.
        UltraGrid_Main.Text = "Broj mjesta otpreme u listi:" & " " & UltraGrid_Main.Rows.Count
    End Sub

    Public Sub StartOption_MJESTA_OTPREME_UPIS()
        Try
            Dim frmItem As New frm_Osnovno_MJESTA_OTPREME_Item
            ' Passing Nothing makes the item dialog start from an empty item in new-entry mode.
            frmItem.DisplayData_MJESTA_OTPREME(Nothing, Enum_DialogMode.VIEW_NEW)
            frmItem.ShowDialog()
            If frmItem.DialogResult = System.Windows.Forms.DialogResult.OK Then
                Dim obj As cls_osn_MJESTO_OTPREME_Item = frmItem.var_CurrentMjestoOtpreme
                ' The saved item is added to the local table instead of reloading from the
                ' database. AddNew on the default view creates the row, and EndEdit commits it to
                ' the table, after which the sort places it.
                Dim viewRow As DataRowView = Var_CurrentDataView.AddNew
                viewRow("mo_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(obj.ID)
                viewRow("mo_oznaka") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Oznaka)
                viewRow("mo_note") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Opis)
                viewRow.EndEdit()
                ' The row is found again by ID because sorting by mo_oznaka may have placed it
                ' anywhere in the grid.
                mod_ultra_grid_SelectRow(UltraGrid_Main, "mo_id_pk", obj.ID)
                DisplayGridHeaderText()
            End If
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_MJESTA_OTPREME_IZMJENA()
        Try
            ' With no active row, for example in an empty list, edit does nothing.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
            Dim obj As New cls_osn_MJESTO_OTPREME_Item
            ' The item is rebuilt from the grid cells, so the edit dialog shows what the list
            ' shows.
            obj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(activeRow.Cells("mo_id_pk").Value)
            obj.Oznaka = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("mo_oznaka").Value)
            obj.Opis = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("mo_note").Value)

            Dim frmItem As New frm_Osnovno_MJESTA_OTPREME_Item
            frmItem.DisplayData_MJESTA_OTPREME(obj, Enum_DialogMode.VIEW_EDIT)
            frmItem.ShowDialog()
            If frmItem.DialogResult = System.Windows.Forms.DialogResult.OK Then
                Dim res As cls_osn_MJESTO_OTPREME_Item = frmItem.var_CurrentMjestoOtpreme
                ' Only the code and description are written back, because the ID does not change
                ' in an update.
                activeRow.Cells("mo_oznaka").Value = mod_convert_data_APP_To_DB_Get_TEXT(res.Oznaka)
                activeRow.Cells("mo_note").Value = mod_convert_data_APP_To_DB_Get_TEXT(res.Opis)
                ' UpdateData commits the cell edits to the bound table. Selecting by ID and
                ' scrolling then follow the row if the new code re-sorts it.
                UltraGrid_Main.UpdateData()
                mod_ultra_grid_SelectRow(UltraGrid_Main, "mo_id_pk", res.ID)
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(activeRow)
            End If
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_MJESTA_OTPREME_BRISANJE()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
            ' The index is kept before deletion so the selection can move to the row that takes
            ' its place. For example, deleting row 3 of 5 selects the new row 3.
            Dim nIndex As Integer = activeRow.Index
            Dim var_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(activeRow.Cells("mo_id_pk").Value)
            Dim var_Naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("mo_oznaka").Value)

            ' Mjesto otpreme koje je u upotrebi ne briše se; prikazuje se što ga koristi.
            Dim dsDeleteInfo As DataSet = var_DatabaseObject.DBase_DeleteInfo_MJESTA_OTPREME(var_ID)
            ' Any row in the first table of the delete info means the place is in use. The user is
            ' shown what uses it, and nothing is deleted.
            If dsDeleteInfo.Tables(0).Rows.Count <> 0 Then
                Dim frmDeleteError As New frm_Osn_DELETE_Error
                frmDeleteError.DisplayData(var_Naziv, Enum_Form_Data_DeleteError.MJESTA_OTPREME, dsDeleteInfo)
                frmDeleteError.ShowDialog()
                Exit Sub
            End If

            Dim msgAsk As New frm_Pub_MESSAGEBOX(str_frm_SelListMediumEdit_AskDelete, Enum_MessageBox.MSG_QUESTION)
            msgAsk.ShowDialog()
            ' Only OK on the question dialog continues. Any other result leaves both the database
            ' and the list untouched.
            If msgAsk.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            ' The database delete runs first. If it throws, the catch skips the grid removal, so
            ' the row stays in the list.
            var_DatabaseObject.DBase_Delete_MJESTA_OTPREME(var_ID)
            ' False suppresses the grid's own delete prompt, since the user has already confirmed.
            activeRow.Delete(False)
            mod_ultra_grid_SelectRow(UltraGrid_Main, nIndex)
            DisplayGridHeaderText()
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973825012" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
