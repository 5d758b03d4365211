' Shows a modal, multi-select list for one of three data sets: articles, touch-screen groups or
' e-mail recipients. The caller builds the form with the list kind, calls SetData with a DataView
' that has an IsSelected column, can then call PreSelect_Rows_TOUCH_SCREEN_GRUPE, and shows the
' dialog. A row counts as chosen when its IsSelected cell holds ">"; an empty string or DBNull
' means not chosen. Keys, on-screen buttons and cell clicks all change these marks, and each
' change refreshes the grid caption count. On OK, the marked rows are copied into sel_DTable, a
' new table whose columns depend on the list kind, and the caller reads it after the dialog
' closes.
Imports Infragistics.Win.UltraWinGrid

Public Class frm_Pub_LIST_SELECT_MULTISELECT
    ''' <summary>
    ''' Chooses the visible columns, the sort order, the type-ahead search and the shape of the
    ''' output table. It is set in the constructor, so it is already known when binding in SetData
    ''' raises InitializeLayout.
    ''' </summary>
    Public enum_FormMultiSelectData As mod_CONSTANTS.Enum_MultiSelectList
    ''' <summary>
    ''' View bound to the grid by SetData; its Count is the total shown in the caption.
    ''' </summary>
    Public Current_DataView As DataView
    ''' <summary>
    ''' Result table, filled only by Start_Foption_CONTINUE just before the dialog returns OK. It
    ''' stays Nothing when the dialog is cancelled.
    ''' </summary>
    Public sel_DTable As DataTable

#Region "INITIALIZE FORM"
    Public Sub New(ByVal useIndex As mod_CONSTANTS.Enum_MultiSelectList)
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            enum_FormMultiSelectData = useIndex

            ' Styling and visibility depend only on the program type, so they can run before any
            ' data is bound.
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            ' Every handler in this form catches all exceptions and only logs them with a fixed
            ' code, so a failure leaves the form open in whatever state it reached.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232000" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The same actions as the on-screen buttons, so the form can be used with the keyboard alone
    ''' when the PC layout hides those buttons.
    ''' </summary>
    Private Sub frm_Pub_LIST_SELECT_MULTISELECT_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    Call Start_Foption_SELECT_UNSELECT()
                Case Keys.F2
                    Call Start_Foption_SELECT_ALL()
                Case Keys.F3
                    Call Start_Foption_UNSELECT_ALL()
                Case Keys.F9
                    Call Start_Foption_CONTINUE()
                Case Keys.F10
                    ' Opens a shared calculator dialog modally; the selection is unchanged when it
                    ' closes.
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    ' Setting DialogResult on a modal form closes it; sel_DTable is not filled on
                    ' this path.
                    DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.str_frm_SelListMedium_Caption
            UltraButton_OznaciPonisti.Text = mod_LANGUAGE.str_Btn_OZNACI_POSNISTI
            UltraButton_OznaciSve.Text = mod_LANGUAGE.str_Btn_OZNACI_SVE
            UltraButton_PonistiSve.Text = mod_LANGUAGE.str_Btn_PONISTI_SVE

            lab_F_options_1.Text = mod_LANGUAGE.str_ListMulti_Foptions_1
            lab_F_options_2.Text = mod_LANGUAGE.str_ListMulti_Foptions_2
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before the dialog is shown and before any pre-selection. Assigning DataSource
    ''' raises InitializeLayout, which picks the columns for the list kind.
    ''' </summary>
    Public Sub SetData(ByVal in_DView As DataView)
        Try
            Current_DataView = in_DView
            UltraGrid_Main.DataSource = Current_DataView
            ' Articles and groups are sorted by their name column; e-mail recipients keep whatever
            ' sort the incoming view already has.
            Select Case enum_FormMultiSelectData
                Case mod_CONSTANTS.Enum_MultiSelectList.ARTIKLI
                    Current_DataView.Sort = "ar_naziv"
                Case mod_CONSTANTS.Enum_MultiSelectList.TOUCH_SCREEN_GRUPE
                    Current_DataView.Sort = "gt_name"
            End Select
            ' Writes "" into every IsSelected cell, so the list always opens with nothing marked,
            ' including marks already held by the incoming view. Any pre-selection therefore has
            ' to come after this call. The same call also sets the first caption.
            Call Start_Foption_UNSELECT_ALL()
            Call RedisplayGridHeaderText()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Counts marked rows by scanning every grid row. For example, a view with 5 rows where 2 cells
    ''' hold "&gt;" gives the caption "&lt;caption 1&gt; 5   &lt;caption 2&gt; 2".
    ''' </summary>
    Public Sub RedisplayGridHeaderText()
        Try
            Dim i As Integer
            Dim gridRowsCount As Integer = UltraGrid_Main.Rows.Count
            Dim cntSelectedRows As Integer = 0

            For i = 0 To gridRowsCount - 1
                ' DBNull has to be tested first, because the late-bound comparison with ">" would
                ' fail on it.
                If UltraGrid_Main.Rows(i).Cells("IsSelected").Value IsNot DBNull.Value Then
                    If UltraGrid_Main.Rows(i).Cells("IsSelected").Value = ">" Then
                        cntSelectedRows += 1
                    End If
                End If
            Next

            ' The total comes from the DataView and the marked count from the grid rows; both are
            ' counted over the same bound rows.
            UltraGrid_Main.Text = mod_LANGUAGE.str_ListMulti_GridCaption_1 & " " & CStr(Current_DataView.Count) & "   " & mod_LANGUAGE.str_ListMulti_GridCaption_2 & " " & CStr(cntSelectedRows)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' On the PC program type, the grid fills the form and every on-screen button is hidden,
    ''' leaving the F-key hint labels as the guide. Any other type shows the buttons and hides the
    ''' labels for touch use.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OznaciPonisti)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OznaciSve)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_PonistiSve)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'work with touch screen
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'Grid
                UltraGrid_Main.Dock = DockStyle.Fill
                'Buttons
                UltraButton_OznaciPonisti.Visible = False
                UltraButton_OznaciSve.Visible = False
                UltraButton_PonistiSve.Visible = False

                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                'labels F
                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True
            Else
                'Buttons
                UltraButton_OznaciPonisti.Visible = True
                UltraButton_OznaciSve.Visible = True
                UltraButton_PonistiSve.Visible = True

                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                'labels F
                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232008" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "BUTTONS CLICKS"
    Private Sub UltraButton_OznaciPonisti_Click(sender As Object, e As EventArgs) Handles UltraButton_OznaciPonisti.Click
        Try
            Call Start_Foption_SELECT_UNSELECT()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OznaciSve_Click(sender As Object, e As EventArgs) Handles UltraButton_OznaciSve.Click
        Try
            Call Start_Foption_SELECT_ALL()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_PonistiSve_Click(sender As Object, e As EventArgs) Handles UltraButton_PonistiSve.Click
        Try
            Call Start_Foption_UNSELECT_ALL()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            Call Start_Foption_CONTINUE()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four scroll buttons; only the clicked button's Name goes to the
    ''' helper, so renaming a button changes what the helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_down.Click, UltraButton_up.Click
        Try
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("8845674" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "ULTRA GRID"
    ''' <summary>
    ''' Makes the highlighted row follow the active row when it is moved by keys, navigation buttons
    ''' or the select-and-advance action.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the mark on the active row: DBNull becomes "&gt;", "&gt;" becomes "", and "" becomes
    ''' "&gt;". Unlike the Enter action, it does not move to the next row.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_ClickCell(sender As Object, e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles UltraGrid_Main.ClickCell
        Try
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                If UltraGrid_Main.ActiveRow.Cells("IsSelected").Value Is DBNull.Value Then
                    UltraGrid_Main.ActiveRow.Cells("IsSelected").Value = ">"
                Else
                    If UltraGrid_Main.ActiveRow.Cells("IsSelected").Value = ">" Then
                        UltraGrid_Main.ActiveRow.Cells("IsSelected").Value = ""
                    Else
                        UltraGrid_Main.ActiveRow.Cells("IsSelected").Value = ">"
                    End If
                End If
            End If
            Call RedisplayGridHeaderText()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81244519" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_ChooseList_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Hides every column and makes it read-only first, so only the columns set up below
            ' are shown.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            Select Case enum_FormMultiSelectData
                Case mod_CONSTANTS.Enum_MultiSelectList.ARTIKLI
                    ' The last argument sets the column order; the mark column always comes first
                    ' and is 40 wide.
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "IsSelected", "", "", CStr(40), Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", mod_LANGUAGE.str_GridHeader_SIFRA, "", CStr(80), Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", mod_LANGUAGE.str_GridHeader_NAZIV_ARTIKLA, "", CStr(300), Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_1", mod_LANGUAGE.str_GridHeader_MPC, "N2", CStr(120), Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
                Case mod_CONSTANTS.Enum_MultiSelectList.TOUCH_SCREEN_GRUPE
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "IsSelected", "", "", CStr(40), Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gt_name", mod_LANGUAGE.str_GridHeader_GRUPA, "", CStr(420), Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
                Case mod_CONSTANTS.Enum_MultiSelectList.EMAIL_RECIPIENTS
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "IsSelected", "", "", CStr(40), Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Email_Address", mod_LANGUAGE.str_GridHeader_NAZIV, "", CStr(420), Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only letters and digits trigger the search, and each key press searches by that single
    ''' character alone, not by a growing prefix.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsDigit(e.KeyChar) Then
                Call Grid_START_SEARCH_MAIN(e.KeyChar.ToString)
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("6354655463" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Grid_START_SEARCH_MAIN(ByVal search_text As String)
        Try
            ' Only the article list has type-ahead; for the other kinds this does nothing.
            Select Case enum_FormMultiSelectData
                Case mod_CONSTANTS.Enum_MultiSelectList.ARTIKLI
                    Call mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "ar_naziv", search_text)
            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("898695677" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "PRESELECT ROWS"
    ''' <summary>
    ''' Marks every grid row whose gt_id_pk matches an id in inDView; marks already present stay as
    ''' they are. For example, ids {3, 7} against grid rows 7 and 9 mark row 7, and id 3 is skipped.
    ''' It must run after SetData, whose clear-all would wipe these marks. It does not refresh the
    ''' caption.
    ''' </summary>
    Public Sub PreSelect_Rows_TOUCH_SCREEN_GRUPE(ByVal inDView As DataView)
        Try
            Dim i, j As Integer
            Dim selected_RowsCnt As Integer = inDView.Count
            Dim grid_RowsCnt As Integer = UltraGrid_Main.Rows.Count

            Dim gt_id_pk_selected As Integer
            Dim gt_id_pk_in_grid As Integer

            For i = 0 To selected_RowsCnt - 1
                ' The id from the incoming view goes through the DB conversion helper, while the
                ' grid value below is converted with CInt.
                gt_id_pk_selected = mod_convert_data_DB_To_APP_Get_INTEGER(inDView(i)("gt_id_pk"))

                For j = 0 To grid_RowsCnt - 1
                    gt_id_pk_in_grid = CInt(UltraGrid_Main.Rows(j).Cells("gt_id_pk").Value)
                    If gt_id_pk_selected = gt_id_pk_in_grid Then
                        UltraGrid_Main.Rows(j).Cells("IsSelected").Value = ">"
                        ' Stops at the first grid row with a matching id, so a duplicate id in the
                        ' grid leaves later rows unmarked.
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("4005409002" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "F OPTIONS"
    ''' <summary>
    ''' Toggles the active row like a cell click, then activates the next row. Pressing Enter
    ''' repeatedly therefore walks down the list and toggles each row in turn.
    ''' </summary>
    Public Sub Start_Foption_SELECT_UNSELECT()
        Try
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                If UltraGrid_Main.ActiveRow.Cells("IsSelected").Value Is DBNull.Value Then
                    UltraGrid_Main.ActiveRow.Cells("IsSelected").Value = ">"
                Else
                    If UltraGrid_Main.ActiveRow.Cells("IsSelected").Value = ">" Then
                        UltraGrid_Main.ActiveRow.Cells("IsSelected").Value = ""
                    Else
                        UltraGrid_Main.ActiveRow.Cells("IsSelected").Value = ">"
                    End If
                End If
            End If

            ' On the last row there is no next sibling, so the active row stays where it is.
            If UltraGrid_Main.ActiveRow IsNot Nothing AndAlso UltraGrid_Main.ActiveRow.HasNextSibling = True Then
                Dim sib As UltraGridRow = Me.UltraGrid_Main.ActiveRow.GetSibling(SiblingRow.Next)
                sib.Selected = True
                sib.Activate()
            End If

            Call RedisplayGridHeaderText()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Marks every grid row, then refreshes the caption.
    ''' </summary>
    Public Sub Start_Foption_SELECT_ALL()
        Try
            Dim i As Integer
            Dim gridRowsCount As Integer = UltraGrid_Main.Rows.Count

            For i = 0 To gridRowsCount - 1
                UltraGrid_Main.Rows(i).Cells("IsSelected").Value = ">"
            Next

            Call RedisplayGridHeaderText()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Start_Foption_UNSELECT_ALL()
        Try
            Dim i As Integer
            Dim gridRowsCount As Integer = UltraGrid_Main.Rows.Count

            For i = 0 To gridRowsCount - 1
                UltraGrid_Main.Rows(i).Cells("IsSelected").Value = ""
            Next

            Call RedisplayGridHeaderText()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the marked rows into sel_DTable with the builder for the current list kind, then
    ''' closes the dialog with OK. If the list kind matches none of the cases, sel_DTable keeps its
    ''' previous value.
    ''' </summary>
    Public Sub Start_Foption_CONTINUE()
        Try
            Select Case enum_FormMultiSelectData
                Case mod_CONSTANTS.Enum_MultiSelectList.ARTIKLI
                    sel_DTable = GetSelectedArtikliDataTable()
                Case mod_CONSTANTS.Enum_MultiSelectList.TOUCH_SCREEN_GRUPE
                    sel_DTable = GetSelectedTouchScreenGroupDataTable()
                Case mod_CONSTANTS.Enum_MultiSelectList.EMAIL_RECIPIENTS
                    sel_DTable = GetSelectedEmailRecipientsDataTable()
            End Select
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232024" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The table is declared outside the Try, so on an error the rows copied so far are still
    ''' returned, not Nothing.
    ''' </summary>
    Public Function GetSelectedArtikliDataTable() As DataTable
        Dim out_dataTable As New DataTable
        Try
            With out_dataTable
                ' Thirteen columns in a fixed order, and the Rows.Add call below passes values in
                ' the same order. The bound view must supply each of these columns, even those the
                ' grid hides.
                .Columns.Add("ar_id_pk", Type.GetType("System.Int32"))
                .Columns.Add("ar_sifra", Type.GetType("System.String"))
                .Columns.Add("ar_naziv", Type.GetType("System.String"))
                .Columns.Add("ar_jmj", Type.GetType("System.String"))
                .Columns.Add("ar_grupa_fk", Type.GetType("System.Int32"))
                .Columns.Add("ga_name", Type.GetType("System.String"))
                .Columns.Add("ar_pdv_fk", Type.GetType("System.Int32"))
                .Columns.Add("gpdv_name", Type.GetType("System.String"))
                .Columns.Add("gpdv_postotak", Type.GetType("System.Double"))
                .Columns.Add("ar_cijena_vpc", Type.GetType("System.Double"))
                .Columns.Add("ar_cijena_mpc_1", Type.GetType("System.Double"))
                .Columns.Add("ar_povratna_naknada", Type.GetType("System.Double"))
                .Columns.Add("ar_barcode", Type.GetType("System.String"))
            End With

            Dim i As Integer
            Dim gridRowsCount As Integer = UltraGrid_Main.Rows.Count

            For i = 0 To gridRowsCount - 1
                ' An empty If branch skips DBNull cells; only cells holding exactly ">" are
                ' copied.
                If UltraGrid_Main.Rows(i).Cells("IsSelected").Value Is DBNull.Value Then
                Else
                    If UltraGrid_Main.Rows(i).Cells("IsSelected").Value = ">" Then
                        out_dataTable.Rows.Add(UltraGrid_Main.Rows(i).Cells("ar_id_pk").Value, UltraGrid_Main.Rows(i).Cells("ar_sifra").Value, UltraGrid_Main.Rows(i).Cells("ar_naziv").Value,
                                                             UltraGrid_Main.Rows(i).Cells("ar_jmj").Value, UltraGrid_Main.Rows(i).Cells("ar_grupa_fk").Value, UltraGrid_Main.Rows(i).Cells("ga_name").Value,
                                                             UltraGrid_Main.Rows(i).Cells("ar_pdv_fk").Value, UltraGrid_Main.Rows(i).Cells("gpdv_name").Value, UltraGrid_Main.Rows(i).Cells("gpdv_postotak").Value,
                                                             UltraGrid_Main.Rows(i).Cells("ar_cijena_vpc").Value, UltraGrid_Main.Rows(i).Cells("ar_cijena_mpc_1").Value,
                                                             UltraGrid_Main.Rows(i).Cells("ar_povratna_naknada").Value, UltraGrid_Main.Rows(i).Cells("ar_barcode").Value)
                    End If
                End If
            Next

            Return out_dataTable
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232006" & vbNewLine & ex.ToString)
            Return out_dataTable
        End Try
    End Function

    ''' <summary>
    ''' The table is created inside the Try, so an error here returns Nothing, and the caller must
    ''' check sel_DTable for Nothing.
    ''' </summary>
    Public Function GetSelectedTouchScreenGroupDataTable() As DataTable
        Try
            Dim out_dataTable As New DataTable
            With out_dataTable
                .Columns.Add("gt_id_pk", Type.GetType("System.Int32"))
                .Columns.Add("gt_name", Type.GetType("System.String"))
            End With

            Dim i As Integer
            Dim gridRowsCount As Integer = UltraGrid_Main.Rows.Count

            For i = 0 To gridRowsCount - 1
                If UltraGrid_Main.Rows(i).Cells("IsSelected").Value Is DBNull.Value Then
                Else
                    If UltraGrid_Main.Rows(i).Cells("IsSelected").Value = ">" Then
                        out_dataTable.Rows.Add(UltraGrid_Main.Rows(i).Cells("gt_id_pk").Value, UltraGrid_Main.Rows(i).Cells("gt_name").Value)
                    End If
                End If
            Next
            Return out_dataTable
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232006" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The result keeps the SortIndex from the source rows, so the caller can restore the original
    ''' recipient order, because this list is not re-sorted by SetData.
    ''' </summary>
    Public Function GetSelectedEmailRecipientsDataTable() As DataTable
        Dim out_dataTable As New DataTable
        Try
            With out_dataTable
                .Columns.Add("SortIndex", Type.GetType("System.Int32"))
                .Columns.Add("Email_Address", Type.GetType("System.String"))
            End With

            Dim i As Integer
            Dim gridRowsCount As Integer = UltraGrid_Main.Rows.Count

            For i = 0 To gridRowsCount - 1
                If UltraGrid_Main.Rows(i).Cells("IsSelected").Value Is DBNull.Value Then
                Else
                    If UltraGrid_Main.Rows(i).Cells("IsSelected").Value = ">" Then
                        out_dataTable.Rows.Add(UltraGrid_Main.Rows(i).Cells("SortIndex").Value, UltraGrid_Main.Rows(i).Cells("Email_Address").Value)
                    End If
                End If
            Next

            Return out_dataTable
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("81232006" & vbNewLine & ex.ToString)
            ' Returns whatever rows were copied before the error, as the article builder does.
            Return out_dataTable
        End Try
    End Function
#End Region

End Class
