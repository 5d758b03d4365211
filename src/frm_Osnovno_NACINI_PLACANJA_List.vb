''' <summary>
''' Shows the rows of a DataTable handed in through SetData in a grid sorted by np_sort, and lets
''' the user add, edit or delete a row. The constructor styles the controls and picks a keyboard
''' layout with F-key labels or a touch layout with on-screen buttons; Load then fills in the texts.
''' F5, F6 and F8 and the matching buttons call the same three StartOption methods, so both routes
''' behave the same. Add and edit take their result from the item dialog's var_CurrentNacinPlacanja
''' and write it into the view or the grid row, while delete calls the database object first and
''' only then removes the grid row. SetData has to run before an add, because adding goes through
''' Var_CurrentDataView. Rows named Config_VrstaPlacanja_OSTALO cannot be edited or deleted.
''' </summary>
Public Class frm_Osnovno_NACINI_PLACANJA_List

    ''' <summary>
    ''' InitializeComponent must come before Display_GUI, which styles the designer controls. A
    ''' failure is only logged, so the form is still built, just possibly unstyled.
    ''' </summary>
    Public Sub New()
        Try
            ' Ovaj poziv je potreban dizajneru.
            InitializeComponent()

            Call Display_GUI()
        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824000 & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sorted view over Var_CurrentDataTable, set by SetData. The add path appends rows through it
    ''' and reads its Count. It stays Nothing until SetData runs, so an earlier add ends in the
    ''' error message and log of its catch block.
    ''' </summary>
    Public Var_CurrentDataView As DataView
    Public Var_CurrentDataTable As DataTable

    ''' <summary>
    ''' Captions are set on Load, after the constructor has applied colours and visibility.
    ''' </summary>
    Private Sub frm_Osnovno_NACINI_PLACANJA_List_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Call SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824001 & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The function keys mirror the touch buttons: F5 adds, F6 edits and F8 deletes. F10 and F11
    ''' open the shared calculator and calendar modally. Escape closes the form with OK, while the
    ''' Cancel button closes it with Cancel, so the caller sees two different results.
    ''' </summary>
    Private Sub frm_Osnovno_NACINI_PLACANJA_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    Call StartOption_NACINI_PLACANJA_UPIS()
                Case Keys.F6
                    Call StartOption_NACINI_PLACANJA_IZMJENA()
                Case Keys.F8
                    Call StartOption_NACINI_PLACANJA_BRISANJE()
                Case Keys.F10
                    Call memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    Call memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    Me.DialogResult = DialogResult.OK
                Case Keys.F7 'premjesti gore
                Case Keys.F9 'premjesti dolje

            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824002 & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Public, so a caller can apply the texts again. It only assigns shared string values to the
    ''' form, the labels and the three action buttons.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try

            Me.Text = frm_admin_listSmall_Caption_1_NACINI_PLACANJA
            lbl_headline.Text = frm_admin_listSmall_Caption_1_NACINI_PLACANJA
            lbl_description.Text = frm_admin_listSmall_NaciniPlacanja_Description

            lab_F_options_1.Text = frm_admin_listSmall_Foption_1
            lab_F_options_2.Text = frm_admin_listSmall_Foption_2

            UltraButton_Upis.Text = str_Btn_UNOS
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Brisi.Text = str_Btn_BRISI

        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824003 & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The grid is bound to the table, and a bound DataTable supplies its DefaultView. Setting that
    ''' view's Sort to np_sort therefore also orders the grid, and a row added through
    ''' Var_CurrentDataView ends up in the grid in np_sort position.
    ''' </summary>
    Public Sub SetData(in_dtable As DataTable)
        Try
            Var_CurrentDataTable = in_dtable
            Var_CurrentDataView = Var_CurrentDataTable.DefaultView
            Var_CurrentDataView.Sort = "np_sort"
            UltraGrid_Main.DataSource = Var_CurrentDataTable
        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824004 & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns one more than the largest np_sort in the grid, ignoring rows whose name is exactly
    ''' "OSTALO". Example: sorts 1, 2, 3 and an OSTALO row at 9 give 4. An empty grid gives 1.
    ''' </summary>
    Private Function Get_Next_Order_Index() As Integer
        Try
            Dim max_sort = 0
            Dim curr_sort = 0

            Dim NazivPlacanja As String


            For Each iRow As Infragistics.Win.UltraWinGrid.UltraGridRow In UltraGrid_Main.Rows
                NazivPlacanja = mod_convert_data_DB_To_APP_Get_TEXT(iRow.Cells("np_name").Value)
                curr_sort = mod_convert_data_DB_To_APP_Get_INTEGER(iRow.Cells("np_sort").Value)

                ' A row counts only if its sort is above the current maximum and its name is not
                ' OSTALO. An OSTALO row leaves max_sort unchanged, so its high sort value never
                ' pushes the next index up.
                If curr_sort > max_sort Then
                    If NazivPlacanja = "OSTALO" Then 'ne uzimaj u obzir zadnji rbr ovih ostalog jer je on uvijek na zadn;jem mjestu
                    Else
                        max_sort = curr_sort
                    End If
                End If
            Next iRow

            Return max_sort + 1

        Catch ex As Exception
            ' On any exception during the scan the next index falls back to 1, the same value an
            ' empty grid gives.
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Applies the shared skin to the form, the labels, the grid and all eight buttons before
    ''' choosing which of them to show.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_headline)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Upis)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Brisi)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' The layout depends only on the licence program type when the form is built. PC fills
            ' the form with the grid, hides every button and shows the F-key hint labels. Any
            ' other type shows the buttons and hides the hints.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'prikaz listi u single screenu
                UltraGrid_Main.Dock = DockStyle.Fill
                UltraButton_Upis.Visible = False
                UltraButton_Izmjena.Visible = False
                UltraButton_Brisi.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False
                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True
            Else
                'prikaz listi za touchscreen
                UltraButton_Upis.Visible = True
                UltraButton_Izmjena.Visible = True
                UltraButton_Brisi.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True
                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824005 & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Buttons"
    ''' <summary>
    ''' One handler serves all four navigation buttons. It passes the clicked button's Name to the
    ''' helper rather than a direction, so these four designer names are what the helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_down.Click, UltraButton_up.Click
        Try
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824006 & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Upis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Upis.Click
        Try
            Call StartOption_NACINI_PLACANJA_UPIS()
        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824007 & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Izmjena_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Izmjena.Click
        Try
            Call StartOption_NACINI_PLACANJA_IZMJENA()
        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824008 & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Brisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Brisi.Click
        Try
            Call StartOption_NACINI_PLACANJA_BRISANJE()
        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824009 & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns Cancel, unlike Escape, which returns OK.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824010 & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "Grid"
    ''' <summary>
    ''' Selects the row that has just become active, so the highlight follows both keyboard moves
    ''' and the helper calls that select a row after add, edit or delete.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824011 & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every column is first hidden and made read-only, then exactly six are shown with their
    ''' headers, widths and alignments. Any other column in the table, such as np_category_fk or
    ''' sypl_name_long, stays hidden but can still be read from the cells.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            With UltraGrid_Main
                .DisplayLayout.Bands(0).HeaderVisible = False
                .DisplayLayout.Bands(0).ColHeadersVisible = True
            End With

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "np_id_pk", str_GridHeader_ID, "", 30, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "np_sort", str_GridHeader_SORT, "", 34, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "np_name", str_GridHeader_NAZIV, "", 170, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "sypl_name_short", str_GridHeader_KAT, "", 36, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)


            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "np_index", str_GridHeader_INDEX, "", 54, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "np_active", str_GridHeader_AKT, "", 36, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            ' The caption is the list title, a space and the row count, so seven rows give the
            ' title followed by " 7". Add and delete build the same string again afterwards.
            UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_NACINI_PLACANJA & " " & UltraGrid_Main.Rows.Count


        Catch ex As Exception
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824012 & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    'UPIS*******************************************************************************************************
    Public Sub StartOption_NACINI_PLACANJA_UPIS()
        ' Max_Sort_Index is filled before DisplayData so that the new-mode dialog can use it, and
        ' the current row count is passed as CurPlacanjaCount. Only an OK result adds a row to the
        ' view, then selects it by its key and refreshes the caption.
        Try
            Dim objFrmItem As New frm_Osnovno_NACINI_PLACANJA_Item
            objFrmItem.Max_Sort_Index = Get_Next_Order_Index()
            objFrmItem.DisplayData(Nothing, Enum_DialogMode.VIEW_NEW)
            objFrmItem.CurPlacanjaCount = Var_CurrentDataView.Count

            Call objFrmItem.ShowDialog()
            If objFrmItem.DialogResult = DialogResult.OK Then

                Dim obj As cls_osn_VRSTA_PLACANJA_Item = objFrmItem.var_CurrentNacinPlacanja


                Dim CurDRV As DataRowView
                ' AddNew gives a pending row, and EndEdit commits it to the table. Without EndEdit
                ' the row would stay pending and would not be sorted into the grid.
                CurDRV = Var_CurrentDataView.AddNew()
                CurDRV("np_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(obj.ID)
                CurDRV("np_name") = mod_convert_data_APP_To_DB_Get_TEXT(obj.Naziv)
                CurDRV("np_category_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(obj.Kategorija_ID)
                ' Provizija and Is_Active are stored as they are, while the other fields go
                ' through the APP-to-DB conversion helpers.
                CurDRV("np_kar_provizija") = obj.Provizija
                CurDRV("sypl_name_long") = mod_convert_data_APP_To_DB_Get_TEXT(obj.SysKat_Naziv_Long)
                CurDRV("sypl_name_short") = mod_convert_data_APP_To_DB_Get_TEXT(obj.SysKat_Naziv_Short)
                CurDRV("sypl_name_short") = mod_convert_data_APP_To_DB_Get_TEXT(obj.SysKat_Naziv_Short)
                CurDRV("np_sort") = mod_convert_data_APP_To_DB_Get_INTEGER(obj.SortIndex)
                CurDRV("np_index") = mod_convert_data_APP_To_DB_Get_INTEGER(obj.Index)
                CurDRV("np_active") = obj.Is_Active
                CurDRV.EndEdit()

                'select new row
                Call mod_ultra_grid_SelectRow(UltraGrid_Main, "np_id_pk", obj.ID)
                UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_NACINI_PLACANJA & " " & UltraGrid_Main.Rows.Count

            End If
            objFrmItem.Dispose()
        Catch ex As Exception
            ' Any failure, including one from the dialog or the row write, is turned into a user
            ' message by the database error helper, shown modally and then logged with its own
            ' code.
            Dim err_msg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim objFrmMsg = New frm_Pub_MESSAGEBOX(err_msg, Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()

            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824013 & vbNewLine & ex.ToString)
        End Try
    End Sub

    'IZMJENA*******************************************************************************************************
    Public Sub StartOption_NACINI_PLACANJA_IZMJENA()
        ' Nothing happens when no row is active. Otherwise the active row's cells, including the
        ' hidden columns, are copied into a new item object, which the dialog then edits.
        Try
            Dim objFrmItem As New frm_Osnovno_NACINI_PLACANJA_Item
            Dim objFrmMsg As frm_Pub_MESSAGEBOX

            Dim _objPlacanje As New cls_osn_VRSTA_PLACANJA_Item

            If ((UltraGrid_Main.ActiveRow IsNot Nothing)) Then
                'za UPDATE

                '***get data from active row******************************
                Dim CurRow As Infragistics.Win.UltraWinGrid.UltraGridRow
                CurRow = UltraGrid_Main.ActiveRow

                _objPlacanje.ID = mod_convert_data_DB_To_APP_Get_INTEGER(CurRow.Cells("np_id_pk").Value)
                _objPlacanje.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(CurRow.Cells("np_name").Value)
                _objPlacanje.Kategorija_ID = mod_convert_data_DB_To_APP_Get_INTEGER(CurRow.Cells("np_category_fk").Value)
                _objPlacanje.Provizija = mod_convert_data_DB_To_APP_Get_DOUBLE(CurRow.Cells("np_kar_provizija").Value)
                _objPlacanje.SysKat_Naziv_Long = mod_convert_data_DB_To_APP_Get_TEXT(CurRow.Cells("sypl_name_long").Value)
                _objPlacanje.SysKat_Naziv_Short = mod_convert_data_DB_To_APP_Get_TEXT(CurRow.Cells("sypl_name_short").Value)
                _objPlacanje.SortIndex = mod_convert_data_DB_To_APP_Get_INTEGER(CurRow.Cells("np_sort").Value)
                _objPlacanje.Index = mod_convert_data_DB_To_APP_Get_INTEGER(CurRow.Cells("np_index").Value)
                _objPlacanje.Is_Active = mod_convert_data_DB_To_APP_Get_BOOLEAN(CurRow.Cells("np_active").Value)

                '***za sve ostale rowove kod kojih nisu edit operacije**********************
                If _objPlacanje.Naziv = Config_VrstaPlacanja_OSTALO Then
                    objFrmMsg = New frm_Pub_MESSAGEBOX(frm_admin_listSmall_NacinPlacanja_OstaloNoChange, Enum_MessageBox.MSG_ERROR)
                    Call objFrmMsg.ShowDialog()
                    objFrmItem.Dispose()
                    Exit Sub
                End If

                ' The next sort index is worked out just as for adding, so the edit dialog gets
                ' the same upper value.
                objFrmItem.Max_Sort_Index = Get_Next_Order_Index()

                'open item form
                objFrmItem.DisplayData(_objPlacanje, Enum_DialogMode.VIEW_EDIT)
                Call objFrmItem.ShowDialog()

                If objFrmItem.DialogResult = DialogResult.OK Then
                    'update redaka u listi
                    Dim obj As cls_osn_VRSTA_PLACANJA_Item = objFrmItem.var_CurrentNacinPlacanja


                    ' The values from the dialog go straight into the grid cells, including the
                    ' key.
                    CurRow.Cells("np_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(obj.ID)
                    CurRow.Cells("np_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(obj.Naziv)
                    CurRow.Cells("np_category_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(obj.Kategorija_ID)
                    CurRow.Cells("np_kar_provizija").Value = obj.Provizija
                    CurRow.Cells("sypl_name_long").Value = mod_convert_data_APP_To_DB_Get_TEXT(obj.SysKat_Naziv_Long)
                    CurRow.Cells("sypl_name_short").Value = mod_convert_data_APP_To_DB_Get_TEXT(obj.SysKat_Naziv_Short)
                    CurRow.Cells("np_sort").Value = mod_convert_data_APP_To_DB_Get_INTEGER(obj.SortIndex)
                    CurRow.Cells("np_index").Value = mod_convert_data_APP_To_DB_Get_INTEGER(obj.Index)
                    CurRow.Cells("np_active").Value = obj.Is_Active

                    ' UpdateData pushes the edited cells into the bound table. Because the view is
                    ' sorted, a changed np_sort can move the row, so it is selected again by key
                    ' and scrolled into view.
                    UltraGrid_Main.UpdateData()

                    'select row
                    Call mod_ultra_grid_SelectRow(UltraGrid_Main, "np_id_pk", obj.ID)

                    Call UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(CurRow)


                End If

            End If
            objFrmItem.Dispose()

        Catch ex As Exception
            Dim err_msg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim objFrmMsg = New frm_Pub_MESSAGEBOX(err_msg, Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()
            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824014 & vbNewLine & ex.ToString)
        End Try
    End Sub

    'BRISANJE*******************************************************************************************************
    Public Sub StartOption_NACINI_PLACANJA_BRISANJE()
        ' Deletes the active row after two checks: it must not be the OSTALO row, and the user
        ' must confirm. The database delete runs before the grid row is removed. If it throws, the
        ' catch shows the message and the grid row stays.
        Try
            If ((UltraGrid_Main.ActiveRow IsNot Nothing)) Then

                Dim CurRow As Infragistics.Win.UltraWinGrid.UltraGridRow
                CurRow = UltraGrid_Main.ActiveRow


                ' The position is saved before the delete, while CurRow still points at a live
                ' row. Example: deleting index 2 of five rows passes 2, which after removal is the
                ' row that followed the deleted one.
                Dim CurRowIndex As Integer = CurRow.Index

                Dim itmID As Integer
                Dim itmNaziv As String
                Dim itmKratki As String


                itmID = mod_convert_data_DB_To_APP_Get_INTEGER(CurRow.Cells("np_id_pk").Value)
                itmKratki = mod_convert_data_DB_To_APP_Get_TEXT(CurRow.Cells("sypl_name_short").Value)
                itmNaziv = mod_convert_data_DB_To_APP_Get_TEXT(CurRow.Cells("np_name").Value)


                If itmNaziv = Config_VrstaPlacanja_OSTALO Then
                    Dim objFrmMsg = New frm_Pub_MESSAGEBOX(frm_admin_listSmall_NacinPlacanja_OstaloNoChange, Enum_MessageBox.MSG_ERROR)
                    Call objFrmMsg.ShowDialog()
                    Exit Sub
                End If

                Dim objFrmMsg2 = New frm_Pub_MESSAGEBOX(frm_admin_listSmall_NacinPlacanja_AskDelete, Enum_MessageBox.MSG_QUESTION)
                objFrmMsg2.ShowDialog()

                If objFrmMsg2.DialogResult = DialogResult.OK Then
                    'obrisi iz baze
                    var_DatabaseObject.DBase_Delete_NACINI_PLACANJA(itmID)

                    ' False turns off the grid's own delete prompt, since the user has already
                    ' confirmed in the message box.
                    CurRow.Delete(False)

                    'select row
                    Call mod_ultra_grid_SelectRow(UltraGrid_Main, CurRowIndex)
                    ' The caption count is rebuilt after the removal, so it drops by one.
                    UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_NACINI_PLACANJA & " " & UltraGrid_Main.Rows.Count
                End If
            End If

        Catch ex As Exception
            Dim err_msg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim objFrmMsg = New frm_Pub_MESSAGEBOX(err_msg, Enum_MessageBox.MSG_ERROR)
            objFrmMsg.ShowDialog()

            mod_log_ErrorFileWrite(mod_LOG_ERRORS.eSifra.err973824015 & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
