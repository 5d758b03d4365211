''' <summary>
''' Touch-screen grupe (gt_id_pk, gt_name, gt_order_index, gt_color_index, gt_active). F5 upis i F6
''' izmjena (naziv i redoslijed), F4 boja gumba grupe, F9 aktivna/neaktivna, F8 brisanje (grupa s
''' artiklima briše se tek nakon potvrde, zajedno s vezama na artikle), ENTER artikli grupe
''' (frm_Osnovno_GRUPE_TOUCH_ARTIKLI_List, koja veze sprema pri zatvaranju).
''' </summary>
Public Class frm_Osnovno_GRUPE_TOUCH_List

    ''' <summary>
    ''' The DefaultView of the table passed to FillGridWithData, sorted by gt_order_index.
    ''' StartOption_GRUPE_TOUCH_UPIS scans it for the next order index and adds new rows through it.
    ''' It is Nothing until FillGridWithData has run, so an insert before then fails inside that
    ''' routine's handler.
    ''' </summary>
    Public Var_CurrentDataView As DataView
    ''' <summary>
    ''' The same DataTable is bound to the grid and extended with two text columns that exist only
    ''' for display. Grid edits and new rows land here, not in a separate copy.
    ''' </summary>
    Public Var_CurrentDataTable As DataTable

    ''' <summary>
    ''' InitializeComponent must run before Display_GUI, because Display_GUI styles and hides the
    ''' designer's controls. Any failure is only logged, so the form is still constructed.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Captions are set on Load rather than in the constructor. They come from shared strings, so
    ''' SetAllStaticStrings can also be called again later.
    ''' </summary>
    Private Sub frm_Osnovno_GRUPE_TOUCH_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each key starts the same routine as the matching on-screen button, so keyboard and touch
    ''' behave the same. Escape closes with DialogResult.OK, while the Cancel button closes with
    ''' DialogResult.Cancel.
    ''' </summary>
    Private Sub frm_Osnovno_GRUPE_TOUCH_List_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F4
                    StartOption_GRUPE_TOUCH_BOJA()
                Case Keys.F5
                    StartOption_GRUPE_TOUCH_UPIS()
                Case Keys.F6
                    StartOption_GRUPE_TOUCH_IZMJENA()
                Case Keys.F8
                    StartOption_GRUPE_TOUCH_BRISANJE()
                Case Keys.F9
                    StartOption_GRUPE_TOUCH_AKTIVNA()
                Case Keys.Enter
                    StartOption_GRUPE_TOUCH_ARTIKLI()
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The two F-key labels join shared option texts with the keys this form adds (ENTER, F4, F9).
    ''' Display_GUI shows these labels only on the PC program type.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "TOUCH GRUPE"
            lbl_headline.Text = "TOUCH GRUPE"
            lab_F_options_1.Text = frm_admin_listSmall_Foption_1 & "    ENTER - Artikli grupe"
            lab_F_options_2.Text = "F4 - Boja    F9 - Aktivna    " & frm_admin_listSmall_Foption_2
            UltraButton_Upis.Text = str_Btn_UNOS
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Brisi.Text = str_Btn_BRISI
            UltraButton_Artikli.Text = "ARTIKLI"
            UltraButton_Boja.Text = "BOJA"
            UltraButton_Aktivna.Text = "AKTIVNA"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Grid prikazuje i naziv boje i tekst aktivnosti, pa se ti stupci dodaju tablici grupa.
    ''' </summary>
    Public Sub FillGridWithData(ByVal in_dtable As DataTable)
        Try
            Var_CurrentDataTable = in_dtable
            ' Each column is added only when missing, because DataColumnCollection.Add throws on a
            ' duplicate name. This lets FillGridWithData be called again with the same table.
            If Not Var_CurrentDataTable.Columns.Contains("gt_color_name") Then Var_CurrentDataTable.Columns.Add("gt_color_name", Type.GetType("System.String"))
            If Not Var_CurrentDataTable.Columns.Contains("gt_active_string") Then Var_CurrentDataTable.Columns.Add("gt_active_string", Type.GetType("System.String"))
            ' Every row loaded from the database gets its display texts here. Rows added or
            ' changed later get them from StartOption_GRUPE_TOUCH_UPIS and Set_Row_From_Grupa.
            For Each row As DataRow In Var_CurrentDataTable.Rows
                Set_Display_Columns(row)
            Next
            Var_CurrentDataView = Var_CurrentDataTable.DefaultView
            ' The grid is bound to the table, and a DataTable binds through its DefaultView. This
            ' sort therefore sets the grid order, and an edited order index can move a row.
            Var_CurrentDataView.Sort = "gt_order_index"
            UltraGrid_Main.DataSource = Var_CurrentDataTable
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Derives the two display columns from gt_color_index and gt_active. For example, gt_active
    ''' True gives str_AKTIVNO and False gives str_NEAKTIVNO. It must run whenever those source
    ''' columns change, or the grid shows stale text.
    ''' </summary>
    Private Sub Set_Display_Columns(ByVal in_Row As DataRow)
        in_Row("gt_color_name") = mod_color_Get_COLOR_NAME_By_Index(CType(mod_convert_data_DB_To_APP_Get_INTEGER(in_Row("gt_color_index")), Enum_COLOR_INDEX))
        in_Row("gt_active_string") = If(mod_convert_data_DB_To_APP_Get_BOOLEAN(in_Row("gt_active")), str_AKTIVNO, str_NEAKTIVNO)
    End Sub

    ''' <summary>
    ''' Applies the shared skin. The layout then depends on the program type. On PC, every on-screen
    ''' button is hidden, the grid fills the form and the F-key labels are shown. On any other type,
    ''' the buttons are shown and the labels are hidden, so exactly one of the two control sets is
    ''' visible.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_headline)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_Upis, UltraButton_Izmjena, UltraButton_Brisi, UltraButton_Artikli, UltraButton_Boja,
                                                                  UltraButton_Aktivna, UltraButton_Cancel, UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                btn.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            Next
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then UltraGrid_Main.Dock = System.Windows.Forms.DockStyle.Fill
            lab_F_options_1.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            lab_F_options_2.Visible = lab_F_options_1.Visible
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The helper receives only the pressed button's Name, not the button itself. The four
    ''' navigation buttons must keep the names it expects.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Upis.Click, UltraButton_Izmjena.Click, UltraButton_Brisi.Click,
                                                                              UltraButton_Artikli.Click, UltraButton_Boja.Click, UltraButton_Aktivna.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch uses the control Name string and has no Case Else. A button renamed in the
            ' designer would still raise this handler but would start nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Upis" : StartOption_GRUPE_TOUCH_UPIS()
                Case "UltraButton_Izmjena" : StartOption_GRUPE_TOUCH_IZMJENA()
                Case "UltraButton_Brisi" : StartOption_GRUPE_TOUCH_BRISANJE()
                Case "UltraButton_Artikli" : StartOption_GRUPE_TOUCH_ARTIKLI()
                Case "UltraButton_Boja" : StartOption_GRUPE_TOUCH_BOJA()
                Case "UltraButton_Aktivna" : StartOption_GRUPE_TOUCH_AKTIVNA()
                Case "UltraButton_Cancel" : Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the activated row keeps the highlight on the row that the edit, colour, active and
    ''' delete routines will act on.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' All columns are hidden first, then only four are shown in positions 0 to 3. gt_id_pk,
    ''' gt_color_index and gt_active stay hidden but are still read by Get_Grupa_From_Row.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gt_order_index", str_GridHeader_RED, "", 50, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gt_name", str_GridHeader_NAZIV, "", 260, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gt_color_name", str_GridHeader_BOJA, "", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gt_active_string", str_GridHeader_AKTIVAN, "", 110, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            DisplayGridHeaderText()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The count comes from the grid rows, so it is refreshed after every insert and delete.
    ''' </summary>
    Private Sub DisplayGridHeaderText()
        UltraGrid_Main.Text = "Broj touch grupa u listi:" & " " & UltraGrid_Main.Rows.Count
    End Sub

    ''' <summary>
    ''' Builds a fresh item from both visible and hidden cells. Edits work on this copy, so a
    ''' cancelled dialog leaves the grid row untouched.
    ''' </summary>
    Private Function Get_Grupa_From_Row(ByVal in_Row As Infragistics.Win.UltraWinGrid.UltraGridRow) As cls_osn_GRUPA_TOUCH_SCREEN_Item
        Dim obj As New cls_osn_GRUPA_TOUCH_SCREEN_Item
        obj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row.Cells("gt_id_pk").Value)
        obj.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(in_Row.Cells("gt_name").Value)
        obj.ShowIndex = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row.Cells("gt_order_index").Value)
        obj.ColorIndex = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row.Cells("gt_color_index").Value)
        obj.Aktivna = mod_convert_data_DB_To_APP_Get_BOOLEAN(in_Row.Cells("gt_active").Value)
        Return obj
    End Function

    ''' <summary>
    ''' Writes the item back and recomputes the display texts the same way as Set_Display_Columns.
    ''' UpdateData commits the cell edits to the bound DataRow. The row is then reselected by ID
    ''' rather than by position, because the sort on gt_order_index may have moved it.
    ''' </summary>
    Private Sub Set_Row_From_Grupa(ByVal in_Row As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal in_Obj As cls_osn_GRUPA_TOUCH_SCREEN_Item)
        in_Row.Cells("gt_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(in_Obj.Naziv)
        in_Row.Cells("gt_order_index").Value = in_Obj.ShowIndex
        in_Row.Cells("gt_color_index").Value = in_Obj.ColorIndex
        in_Row.Cells("gt_active").Value = in_Obj.Aktivna
        in_Row.Cells("gt_color_name").Value = mod_color_Get_COLOR_NAME_By_Index(CType(in_Obj.ColorIndex, Enum_COLOR_INDEX))
        in_Row.Cells("gt_active_string").Value = If(in_Obj.Aktivna, str_AKTIVNO, str_NEAKTIVNO)
        UltraGrid_Main.UpdateData()
        mod_ultra_grid_SelectRow(UltraGrid_Main, "gt_id_pk", in_Obj.ID)
    End Sub

    ''' <summary>
    ''' Naziv i redoslijed prikaza grupe; odustajanje vraća False.
    ''' </summary>
    Private Function Unos_GRUPE_TOUCH(ByVal in_Obj As cls_osn_GRUPA_TOUCH_SCREEN_Item) As Boolean
        Dim naziv As String = mod_Input_INSERT_TEXT(in_Obj.Naziv, 30, "NAZIV TOUCH GRUPE")
        ' The cancel sentinel is checked before trimming, so cancelling is never reported as an
        ' empty name.
        If naziv = str_SYS_KEYBOARD_CANCELED Then Return False
        ' A blank or whitespace-only name shows an error and returns False. The caller then exits
        ' before any database call.
        If naziv.Trim = "" Then
            Dim msg As New frm_Pub_MESSAGEBOX("Naziv touch grupe nije upisan!", Enum_MessageBox.MSG_ERROR)
            msg.ShowDialog()
            Return False
        End If
        ' The order index comes back as a Double so it can be compared with the numeric cancel
        ' value. CInt then rounds it to an integer.
        Dim redoslijed As Double = mod_Input_INSERT_INTEGER(in_Obj.ShowIndex, frm_admin_TSGrupe_Keyboard_REDOSLIJED, False)
        If redoslijed = var_Enum_KEYBOARD_NR_CANCELED Then Return False
        ' in_Obj is changed only after both prompts succeed. Cancelling the order prompt keeps the
        ' original name as well.
        in_Obj.Naziv = naziv.Trim
        in_Obj.ShowIndex = CInt(redoslijed)
        Return True
    End Function

    Public Sub StartOption_GRUPE_TOUCH_UPIS()
        Try
            ' The suggested order index is one past the largest existing one. For example, indexes
            ' 1, 4 and 2 give 5. With an empty list, it stays at the ShowIndex a new item starts
            ' with.
            Dim obj As New cls_osn_GRUPA_TOUCH_SCREEN_Item
            For Each row As DataRowView In Var_CurrentDataView
                obj.ShowIndex = Math.Max(obj.ShowIndex, mod_convert_data_DB_To_APP_Get_INTEGER(row("gt_order_index")) + 1)
            Next
            If Not Unos_GRUPE_TOUCH(obj) Then Exit Sub
            ' The ID returned by the insert becomes gt_id_pk of the new grid row. If the insert
            ' throws, the handler shows the database message and the grid is not touched.
            obj.ID = var_DatabaseObject.DBase_Insert_TOUCH_SCREEN_GRUPA(obj)

            ' AddNew creates a pending row in the view. The display columns are filled before
            ' EndEdit commits the row into the table and so into the grid.
            Dim viewRow As DataRowView = Var_CurrentDataView.AddNew
            viewRow("gt_id_pk") = obj.ID
            viewRow("gt_name") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Naziv)
            viewRow("gt_order_index") = obj.ShowIndex
            viewRow("gt_color_index") = obj.ColorIndex
            viewRow("gt_active") = obj.Aktivna
            Set_Display_Columns(viewRow.Row)
            viewRow.EndEdit()
            ' The new row is selected by ID, because the sort places it by its order index, not at
            ' the end.
            mod_ultra_grid_SelectRow(UltraGrid_Main, "gt_id_pk", obj.ID)
            DisplayGridHeaderText()
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_GRUPE_TOUCH_IZMJENA()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
            Dim obj As cls_osn_GRUPA_TOUCH_SCREEN_Item = Get_Grupa_From_Row(activeRow)
            If Not Unos_GRUPE_TOUCH(obj) Then Exit Sub
            ' The database is updated before the grid, so a failed update leaves the row showing
            ' its old values.
            var_DatabaseObject.DBase_Update_TOUCH_SCREEN_GRUPA(obj)
            Set_Row_From_Grupa(activeRow, obj)
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_GRUPE_TOUCH_BOJA()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
            Dim obj As cls_osn_GRUPA_TOUCH_SCREEN_Item = Get_Grupa_From_Row(activeRow)
            ' Only the colour changes. The update still sends name, order and active as read from
            ' the row, so the whole record is rewritten.
            Dim frmColor As New frm_Pub_SELECT_COLOR
            frmColor.ShowDialog()
            If frmColor.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            obj.ColorIndex = CInt(frmColor.Sel_Enum_COLOR_INDEX)
            var_DatabaseObject.DBase_Update_TOUCH_SCREEN_GRUPA(obj)
            Set_Row_From_Grupa(activeRow, obj)
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Neaktivna grupa ostaje u bazi, ali je blagajna ne prikazuje.
    ''' </summary>
    Public Sub StartOption_GRUPE_TOUCH_AKTIVNA()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
            Dim obj As cls_osn_GRUPA_TOUCH_SCREEN_Item = Get_Grupa_From_Row(activeRow)
            ' Any answer other than cancel or str_D sets the group inactive.
            Dim odgovor As String = mod_Input_INSERT_BOOLEAN("TOUCH GRUPA " & obj.Naziv & " AKTIVNA?")
            If odgovor = str_SYS_KEYBOARD_CANCELED Then Exit Sub
            obj.Aktivna = (odgovor = str_D)
            var_DatabaseObject.DBase_Update_TOUCH_SCREEN_GRUPA(obj)
            Set_Row_From_Grupa(activeRow, obj)
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_GRUPE_TOUCH_ARTIKLI()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' All touch group to article links are loaded, then filtered by this group's ID. The
            ' filtered table and its DefaultView travel with the item to the article form.
            Dim obj As cls_osn_GRUPA_TOUCH_SCREEN_Item = Get_Grupa_From_Row(UltraGrid_Main.ActiveRow)
            ' Artikli grupe čitaju se svaki put iz baze, jer lista artikala veze sprema pri zatvaranju.
            Dim grupe_Artikli As cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(False)
            obj.ListaArtikala_DTable = grupe_Artikli.Get_ARTIKLI_By_TouchGrupa_ID(obj.ID)
            obj.ListaArtikala_DView = obj.ListaArtikala_DTable.DefaultView

            Dim frmArtikli As New frm_Osnovno_GRUPE_TOUCH_ARTIKLI_List
            frmArtikli.SetData(obj)
            frmArtikli.ShowDialog()
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Grupa koja ima artikle briše se tek kad korisnik potvrdi popis (frm_Osn_DELETE_Ask); tada se
    ''' najprije brišu veze grupe s artiklima, pa grupa.
    ''' </summary>
    Public Sub StartOption_GRUPE_TOUCH_BRISANJE()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
            ' The position is saved before deletion so that, afterwards, the row now at that
            ' position can be selected.
            Dim nIndex As Integer = activeRow.Index
            Dim obj As cls_osn_GRUPA_TOUCH_SCREEN_Item = Get_Grupa_From_Row(activeRow)

            ' If the first table of the delete info has rows, the detailed confirmation form lists
            ' them. Otherwise a plain question is asked. Either refusal exits before anything is
            ' deleted.
            Dim dsDeleteInfo As DataSet = var_DatabaseObject.DBase_DeleteInfo_TOUCH_SCREEN_GRUPE(obj.ID)
            If dsDeleteInfo.Tables(0).Rows.Count <> 0 Then
                Dim frmDeleteAsk As New frm_Osn_DELETE_Ask
                frmDeleteAsk.DisplayData(obj.Naziv, Enum_Form_Data_DeleteAsk.TOUCH_SCREEN_GRUPA, dsDeleteInfo)
                frmDeleteAsk.ShowDialog()
                If frmDeleteAsk.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Else
                Dim msgAsk As New frm_Pub_MESSAGEBOX("Brisanje odabrane touch grupe?", Enum_MessageBox.MSG_QUESTION)
                msgAsk.ShowDialog()
                If msgAsk.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            End If

            ' Each article link is deleted by its ar_id_pk before the group itself. If one call
            ' throws, links already deleted stay deleted, and the group and its grid row remain.
            Dim grupa_Artikli As DataTable = var_DatabaseObject.DBase_Get_TOUCH_SCREEN_GRUPE_ARTIKLI(False).Get_ARTIKLI_By_TouchGrupa_ID(obj.ID)
            For Each row As DataRow In grupa_Artikli.Rows
                var_DatabaseObject.DBase_Delete_TOUCH_SCREEN_GRUPA_ARTIKAL(obj, mod_convert_data_DB_To_APP_Get_INTEGER(row("ar_id_pk")))
            Next
            var_DatabaseObject.DBase_Delete_TOUCH_SCREEN_GRUPA(obj)
            ' Delete(False) removes the grid row without the grid's own confirmation prompt, since
            ' the user has already confirmed above.
            activeRow.Delete(False)
            mod_ultra_grid_SelectRow(UltraGrid_Main, nIndex)
            DisplayGridHeaderText()
        Catch ex As Exception
            Dim objFrmMsg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973827015" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
