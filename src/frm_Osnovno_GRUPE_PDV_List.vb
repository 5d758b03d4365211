''' <summary>
''' Porezne (PDV) grupe iz Osnovno_Get_GRUPE_PDV (gpdv_id_pk, gpdv_name, gpdv_postotak, gpdv_type,
''' gpdv_text_porezne_obveze, gpdv_type_text). F5 upis, F6 izmjena (naziv, postotak, tip poreza, tekst
''' porezne obveze), F8 brisanje (grupa koju koriste artikli ili računi se ne briše), F9 prijenos svih
''' artikala odabrane grupe u drugu poreznu grupu.
''' </summary>
Public Class frm_Osnovno_GRUPE_PDV_List

    ''' <summary>
    ''' The DefaultView of the loaded table, sorted by name in SetData. New rows are added through
    ''' it, so they join the same sorted view the grid shows.
    ''' </summary>
    Public Var_CurrentDataView As DataView
    ''' <summary>
    ''' The table given to SetData and bound to the grid. It is also the source of the target list
    ''' in the article transfer.
    ''' </summary>
    Public Var_CurrentDataTable As DataTable

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_GRUPE_PDV_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_GRUPE_PDV_List_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' F5 to F9 start the same operations as the buttons. Change, delete and transfer
            ' return at once when the grid has no active row.
            Select Case e.KeyCode
                Case Keys.F5
                    StartOption_GRUPE_PDV_UPIS()
                Case Keys.F6
                    StartOption_GRUPE_PDV_IZMJENA()
                Case Keys.F8
                    StartOption_GRUPE_PDV_BRISANJE()
                Case Keys.F9
                    StartOption_GRUPE_PDV_PRIJENOS_ARTIKALA()
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    ' Escape closes the list with OK, while the Cancel button closes it with
                    ' Cancel, so a caller checking the result sees the two differently.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "POREZNE GRUPE"
            lbl_headline.Text = "POREZNE GRUPE"
            ' The F9 hint is appended to the shared list hints because the transfer exists only in
            ' this list.
            lab_F_options_1.Text = frm_admin_listSmall_Foption_1 & "    F9 - Prijenos artikala"
            lab_F_options_2.Text = frm_admin_listSmall_Foption_2
            UltraButton_Upis.Text = str_Btn_UNOS
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Brisi.Text = str_Btn_BRISI
            UltraButton_Prijenos.Text = "PRIJENOS ARTIKALA"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Must run before any list option, since they all work through Var_CurrentDataView or
    ''' Var_CurrentDataTable. Binding a DataTable shows its DefaultView, so the grid follows the
    ''' name sort set here.
    ''' </summary>
    Public Sub SetData(in_dtable As DataTable)
        Try
            Var_CurrentDataTable = in_dtable
            Var_CurrentDataView = Var_CurrentDataTable.DefaultView
            Var_CurrentDataView.Sort = "gpdv_name"
            UltraGrid_Main.DataSource = Var_CurrentDataTable
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_headline)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_Upis, UltraButton_Izmjena, UltraButton_Brisi, UltraButton_Prijenos, UltraButton_Cancel,
                                                                  UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                btn.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            Next
            ' On PC all buttons are hidden and the grid is docked to fill the whole form instead.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then UltraGrid_Main.Dock = System.Windows.Forms.DockStyle.Fill
            lab_F_options_1.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            lab_F_options_2.Visible = lab_F_options_1.Visible
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            ' The helper learns which button was pressed from its control name, so the four
            ' navigation buttons must keep their designer names.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Upis.Click, UltraButton_Izmjena.Click, UltraButton_Brisi.Click, UltraButton_Prijenos.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch is by control name with no fallback, so a renamed button would do nothing
            ' when clicked.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Upis" : StartOption_GRUPE_PDV_UPIS()
                Case "UltraButton_Izmjena" : StartOption_GRUPE_PDV_IZMJENA()
                Case "UltraButton_Brisi" : StartOption_GRUPE_PDV_BRISANJE()
                Case "UltraButton_Prijenos" : StartOption_GRUPE_PDV_PRIJENOS_ARTIKALA()
                Case "UltraButton_Cancel" : Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on whichever row keyboard or navigation made active.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns start hidden and read-only, and only the four configured below become
            ' visible. gpdv_id_pk and gpdv_type stay hidden but remain readable by the code
            ' through the row cells.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", str_GridHeader_PDV_GRUPA, "", 160, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' The "N2" format shows the percentage with two decimal places, so 25 is displayed as
            ' 25 followed by two zero decimals.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_postotak", str_GridHeader_PERCENT, "N2", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_type_text", "Tip poreza", "", 160, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_text_porezne_obveze", str_GridHeader_OPIS, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            ' The row count in the caption is taken once the layout is built.
            DisplayGridHeaderText()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub DisplayGridHeaderText()
        ' Called again after insert and delete. Edits do not change the count, so they do not call
        ' it.
        UltraGrid_Main.Text = "Broj poreznih grupa u listi:" & " " & UltraGrid_Main.Rows.Count
    End Sub

    ''' <summary>
    ''' Unos podataka porezne grupe redom: naziv, postotak, tip poreza i tekst porezne obveze.
    ''' Odustajanje na bilo kojem koraku vraća False i ništa se ne sprema.
    ''' </summary>
    Private Function Unos_GRUPE_PDV(ByVal in_Obj As cls_osn_GRUPA_PDV_Item) As Boolean
        ' Each prompt starts from the object's current value, so editing shows the stored name and
        ' percent, and later the stored text.
        Dim naziv As String = mod_Input_INSERT_TEXT(in_Obj.Naziv, 20, "NAZIV POREZNE GRUPE")
        If naziv = str_SYS_KEYBOARD_CANCELED Then Return False
        ' A name made only of spaces counts as empty and ends the input with an error, just as a
        ' cancel does.
        If naziv.Trim = "" Then
            Dim msg As New frm_Pub_MESSAGEBOX("Naziv porezne grupe nije upisan!", Enum_MessageBox.MSG_ERROR)
            msg.ShowDialog()
            Return False
        End If
        Dim postotak As Double = mod_Input_INSERT_DOUBLE(in_Obj.Postotak, "POSTOTAK POREZA (%)", False)
        ' Comparing the returned number with the keyboard cancel marker is how a cancelled numeric
        ' input is recognised.
        If postotak = var_Enum_KEYBOARD_NR_CANCELED Then Return False

        Dim frmTip As New frm_Pub_LIST_SELECT_SMALL
        ' The tax type always comes from this list, for new and edited groups alike. Closing the
        ' list without OK ends the input.
        frmTip.enum_CurFormSelectListSmall = Enum_SelectListSmall.TIP_POREZA
        frmTip.SetData(mod_datatables_get_TIPOVI_POREZA())
        frmTip.ShowDialog()
        If frmTip.DialogResult <> System.Windows.Forms.DialogResult.OK Then Return False

        ' The tax obligation text is not checked for content, so an empty text is accepted.
        Dim tekst As String = mod_Input_INSERT_TEXT(in_Obj.Tekst_Porezne_Obveze, 150, "TEKST POREZNE OBVEZE")
        If tekst = str_SYS_KEYBOARD_CANCELED Then Return False

        ' Fields of in_Obj are assigned only here, after every step has succeeded. A cancel or an
        ' empty name therefore leaves the object, and the grid row it was read from, unchanged.
        in_Obj.Naziv = naziv.Trim
        in_Obj.Postotak = postotak
        ' The type number and its name come from the Index and Name cells of the row chosen in the
        ' list.
        in_Obj.Tip_Poreza_Int = mod_convert_data_DB_To_APP_Get_INTEGER(frmTip.sel_SortByRow.Cells("Index").Value)
        in_Obj.Tip_Poreza_Name = mod_convert_data_DB_To_APP_Get_TEXT(frmTip.sel_SortByRow.Cells("Name").Value)
        in_Obj.Tekst_Porezne_Obveze = tekst.Trim
        Return True
    End Function

    ''' <summary>
    ''' Fills every column of a new view row, including the ID returned by the insert. EndEdit then
    ''' commits the row created by AddNew into the table; without it the row would stay pending.
    ''' </summary>
    Private Sub Set_Row(ByVal in_Row As DataRowView, ByVal in_Obj As cls_osn_GRUPA_PDV_Item)
        in_Row("gpdv_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(in_Obj.ID)
        in_Row("gpdv_name") = mod_convert_data_APP_To_DB_Get_TEXT(in_Obj.Naziv)
        in_Row("gpdv_postotak") = in_Obj.Postotak
        in_Row("gpdv_type") = in_Obj.Tip_Poreza_Int
        in_Row("gpdv_type_text") = mod_convert_data_APP_To_DB_Get_TEXT(in_Obj.Tip_Poreza_Name)
        in_Row("gpdv_text_porezne_obveze") = mod_convert_data_APP_To_DB_Get_TEXT(in_Obj.Tekst_Porezne_Obveze)
        in_Row.EndEdit()
    End Sub

    Public Sub StartOption_GRUPE_PDV_UPIS()
        Try
            Dim obj As New cls_osn_GRUPA_PDV_Item
            If Not Unos_GRUPE_PDV(obj) Then Exit Sub
            ' The insert result replaces obj, and its ID is used both for the new row and to
            ' select that row.
            obj = var_DatabaseObject.DBase_Insert_PDV_GRUPA(obj)
            ' The row goes in through the sorted view, so it appears in name order.
            Set_Row(Var_CurrentDataView.AddNew, obj)
            ' Selected by ID rather than by position, because the name sort decides where the row
            ' lands.
            mod_ultra_grid_SelectRow(UltraGrid_Main, "gpdv_id_pk", obj.ID)
            DisplayGridHeaderText()
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_GRUPE_PDV_IZMJENA()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
            ' Only ID, name, percent and text are read from the row. The tax type is chosen anew
            ' in Unos_GRUPE_PDV.
            Dim obj As New cls_osn_GRUPA_PDV_Item
            obj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(activeRow.Cells("gpdv_id_pk").Value)
            obj.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("gpdv_name").Value)
            obj.Postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(activeRow.Cells("gpdv_postotak").Value)
            obj.Tekst_Porezne_Obveze = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("gpdv_text_porezne_obveze").Value)
            ' If the input is cancelled, nothing is sent to the database and the row keeps its old
            ' values.
            If Not Unos_GRUPE_PDV(obj) Then Exit Sub
            obj = var_DatabaseObject.DBase_Update_PDV_GRUPA(obj)
            ' The grid row is filled from the object returned by the update call, so it shows what
            ' the call returned.
            activeRow.Cells("gpdv_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(obj.Naziv)
            activeRow.Cells("gpdv_postotak").Value = obj.Postotak
            activeRow.Cells("gpdv_type").Value = obj.Tip_Poreza_Int
            activeRow.Cells("gpdv_type_text").Value = mod_convert_data_APP_To_DB_Get_TEXT(obj.Tip_Poreza_Name)
            activeRow.Cells("gpdv_text_porezne_obveze").Value = mod_convert_data_APP_To_DB_Get_TEXT(obj.Tekst_Porezne_Obveze)
            ' UpdateData pushes the cell edits from the grid into the bound table.
            UltraGrid_Main.UpdateData()
            ' Reselected by ID, since a renamed group may move to another position under the name
            ' sort.
            mod_ultra_grid_SelectRow(UltraGrid_Main, "gpdv_id_pk", obj.ID)
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_GRUPE_PDV_BRISANJE()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
            ' The position is kept so that, after the delete, the row that moves into the same
            ' index is selected.
            Dim nIndex As Integer = activeRow.Index
            Dim var_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(activeRow.Cells("gpdv_id_pk").Value)
            Dim var_Naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("gpdv_name").Value)

            ' Porezna grupa koju koriste artikli ili stavke računa ne briše se.
            Dim dsDeleteInfo As DataSet = var_DatabaseObject.DBase_DeleteInfo_GRUPE_PDV(var_ID)
            ' Any row in the first table of the delete info means the group is still referenced.
            ' The error form shows those usages and nothing is deleted.
            If dsDeleteInfo.Tables(0).Rows.Count <> 0 Then
                Dim frmDeleteError As New frm_Osn_DELETE_Error
                frmDeleteError.DisplayData(var_Naziv, Enum_Form_Data_DeleteError.GRUPE_PDV, dsDeleteInfo)
                frmDeleteError.ShowDialog()
                Exit Sub
            End If

            Dim msgAsk As New frm_Pub_MESSAGEBOX("Brisanje odabrane porezne grupe?", Enum_MessageBox.MSG_QUESTION)
            msgAsk.ShowDialog()
            ' Deletion goes ahead only after the user confirms with OK.
            If msgAsk.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            ' The database delete runs before the grid row is removed, so if the database call
            ' throws, the row stays in the list.
            var_DatabaseObject.DBase_Delete_PDV_GRUPA(var_ID)
            ' False suppresses the grid's own delete prompt, since the user has already confirmed
            ' above.
            activeRow.Delete(False)
            mod_ultra_grid_SelectRow(UltraGrid_Main, nIndex)
            DisplayGridHeaderText()
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Svi artikli odabrane porezne grupe prelaze u grupu odabranu s liste (Osnovno_Update_ARTIKLI_PDV_GRUPA).
    ''' </summary>
    Public Sub StartOption_GRUPE_PDV_PRIJENOS_ARTIKALA()
        Try
            ' The active row is the source group; without one there is nothing to transfer from.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim cur_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("gpdv_id_pk").Value)
            Dim cur_Naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("gpdv_name").Value)

            ' A separate view over the table filters out the source group so it cannot be picked
            ' as the target; for source ID 5 the filter reads "gpdv_id_pk <> 5". ToTable gives the
            ' list a new table and leaves the grid's view untouched.
            Dim ostale As New DataView(Var_CurrentDataTable)
            ostale.RowFilter = "gpdv_id_pk <> " & CStr(cur_ID)
            Dim frmSel As New frm_Pub_LIST_SELECT_SMALL
            frmSel.enum_CurFormSelectListSmall = Enum_SelectListSmall.PDV_GRUPE
            frmSel.SetData(ostale.ToTable)
            frmSel.ShowDialog()
            ' Closing the list without OK ends the transfer with no change.
            If frmSel.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim new_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(frmSel.sel_SortByRow.Cells("gpdv_id_pk").Value)
            Dim new_Naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(frmSel.sel_SortByRow.Cells("gpdv_name").Value)

            Dim msgAsk As New frm_Pub_MESSAGEBOX("Svi artikli porezne grupe " & cur_Naziv & " prelaze u poreznu grupu " & new_Naziv & ". Nastaviti?", Enum_MessageBox.MSG_QUESTION)
            msgAsk.ShowDialog()
            If msgAsk.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            ' Only the articles change group. The tax groups themselves stay as they are, so the
            ' grid is not refreshed.
            var_DatabaseObject.DBase_Update_ARTIKLI_New_PDV_Group(cur_ID, new_ID)
            ' The result is reported with the timed message form.
            Dim msgOK As New frm_Pub_MESSAGEBOX_TIMER("Artikli su prebačeni u poreznu grupu " & new_Naziv & ".", Enum_MessageBox.MSG_INFO)
            msgOK.ShowDialog()
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973826013" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
