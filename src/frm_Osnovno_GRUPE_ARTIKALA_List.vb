' A dialog that lists article groups from a DataTable in an Infragistics grid and lets the user
' add, edit and delete them with function keys or on-screen buttons. The caller hands over the
' table through SetData, which stores it with its sorted default view in the two public fields;
' the grid binds to it, and InitializeLayout then shows only the order index and name columns. Add
' and edit open the item dialog and copy its result back into the in-memory rows. Delete first
' asks the database object for related data, confirms with the user, deletes in the database and
' then removes the grid row. Each method catches its own exceptions and logs them with its own
' numeric code, and the three StartOption methods also show an error message box.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms

Public Class frm_Osnovno_GRUPE_ARTIKALA_List

    ''' <summary>
    ''' Default view of the bound table, sorted by ga_order_index; adding a group appends its row
    ''' through this view, so it stays Nothing and adding fails until SetData has run.
    ''' </summary>
    Public Var_CurrentDataView As DataView
    ''' <summary>
    ''' Table passed in through SetData and used as the grid's DataSource, so rows added through the
    ''' view above appear in the grid.
    ''' </summary>
    Public Var_CurrentDataTable As DataTable
    '-------------------------------------------------------------------------------------------------------------
    Public Sub New()

        ' InitializeComponent must come before Display_GUI, because Display_GUI styles and shows
        ' or hides the controls the designer creates; if either throws, the error is logged and
        ' the form is still returned.
        Try
            ' This call is required by the designer.
            InitializeComponent()
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821000" & vbNewLine & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Captions are filled on Load rather than in the constructor, so SetAllStaticStrings reads the
    ''' module-level strings at the moment the form is first shown.
    ''' </summary>
    Private Sub frm_Osnovno_GRUPE_ARTIKALA_List_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            SetAllStaticStrings()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821001" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Keyboard entry point: F5, F6 and F8 run the same add, edit and delete routines as the
    ''' on-screen buttons, F10 and F11 open shared calculator and calendar dialogs, and Escape
    ''' closes the form.
    ''' </summary>
    Private Sub frm_Osnovno_GRUPE_ARTIKALA_List_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Try
            Select Case e.KeyCode

                Case Keys.F5
                    StartOption_GRUPE_ARTIKALA_UPIS()

                Case Keys.F6
                    StartOption_GRUPE_ARTIKALA_IZMJENA()

                Case Keys.F8
                    StartOption_GRUPE_ARTIKALA_BRISANJE()

                Case Keys.F10
                    'Calculator
                    mod_STARTUP.memFrm_Calculator.ShowDialog()

                Case Keys.F11
                    'Calendar
                    mod_STARTUP.memFrm_Calendar.ShowDialog()

                Case Keys.Escape

                    ' Setting DialogResult on a modally shown form closes it; Escape returns OK,
                    ' while the Cancel button returns Cancel.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK

                ' F7 and F9 are matched but have empty bodies, so pressing them does nothing.
                Case Keys.F7

                Case Keys.F9

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821002" & vbNewLine & ex.ToString)
        End Try

    End Sub

#Region "Start_Functions"
    ''' <summary>
    ''' The window title and the headline label are both set from the same caption string, so they
    ''' always show the same text.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try


            Me.Text = frm_admin_listSmall_Caption_1_GRUPE_ARTIKALA
            lbl_headline.Text = frm_admin_listSmall_Caption_1_GRUPE_ARTIKALA
            lab_F_options_1.Text = frm_admin_listSmall_Foption_1
            lab_F_options_2.Text = frm_admin_listSmall_Foption_2
            UltraButton_Upis.Text = str_Btn_UNOS
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Brisi.Text = str_Btn_BRISI

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Set new datatable as Data Grid DataSource and make new DataView to differdata.
    ''' </summary>
    ''' <param name="in_dtable"></param>
    ''' <remarks></remarks>
    Public Sub SetData(in_dtable As DataTable)

        ' Because the grid is bound to the table, it displays rows through the table's default
        ' view, so the sort set here also fixes the order of rows in the grid. A Nothing table
        ' makes DefaultView throw; the field is already set to Nothing by then, and the error is
        ' only logged.
        Try
            Var_CurrentDataTable = in_dtable
            Var_CurrentDataView = Var_CurrentDataTable.DefaultView
            ' The sort needs a column named ga_order_index; if it is missing, the exception skips
            ' the binding below, and the grid keeps its previous data source.
            Var_CurrentDataView.Sort = "ga_order_index"
            UltraGrid_Main.DataSource = Var_CurrentDataTable

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821004" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the skin colours and control styles, then picks one of two layouts by program type.
    ''' In PC mode the grid fills the form, every button is hidden and the F-key hint labels are
    ''' shown. In any other mode the buttons are shown and the hint labels are hidden.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(lbl_headline)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Upis)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Brisi)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)


            ' The grid is docked to fill only in PC mode; in the other mode it keeps its designer
            ' size and position so the buttons stay visible beside it.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                '======================================================================================
                UltraGrid_Main.Dock = System.Windows.Forms.DockStyle.Fill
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
                '======================================================================================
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821005" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UltraButton_Functions"
    ''' <summary>
    ''' One handler serves all four navigation buttons; the button's Name is passed to the grid
    ''' helper, so renaming one of these buttons in the designer changes what the helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, _
                                                                                   UltraButton_up.Click, _
                                                                                   UltraButton_down.Click, _
                                                                                   UltraButton_page_down.Click
        Try
            ' The cast throws if sender is not an UltraButton, which cannot happen while only
            ' these four buttons are wired to this handler.
            Dim btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, btn.Name)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821006" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' The buttons call the same routines as F5, F6 and F8, so both input paths behave alike.
    ''' </summary>
    Private Sub UltraButton_Upis_Click(sender As Object, e As EventArgs) Handles UltraButton_Upis.Click

        Try
            StartOption_GRUPE_ARTIKALA_UPIS()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821007" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub UltraButton_Izmjena_Click(sender As Object, e As EventArgs) Handles UltraButton_Izmjena.Click

        Try
            StartOption_GRUPE_ARTIKALA_IZMJENA()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821008" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub UltraButton_Brisi_Click(sender As Object, e As EventArgs) Handles UltraButton_Brisi.Click

        Try
            StartOption_GRUPE_ARTIKALA_BRISANJE()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click

        Try

            ' The Cancel button returns Cancel, unlike Escape, which returns OK.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821010" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region


#Region "UltraGrid_Main"
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate

        Try
            ' Selecting the newly activated row keeps the highlight on the active row; if
            ' ActiveRow is Nothing, the resulting exception is only logged.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every column is first hidden and made read-only by the helper, then only the order index
    ''' column (width 40) and the name column (width 210) are given headers and shown. The caption
    ''' appends the current row count, for example "... 12" for twelve groups.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout

        Try
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_order_index", str_GridHeader_RED, "", 40, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA_ARTIKALA, "", 210, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)

            ' -------------------------------------------------------------------------
            UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_GRUPE_ARIKALA & " " & UltraGrid_Main.Rows.Count
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821012" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    '=============================================================================================
#Region "StartOption_GRUPE_ARTIKALA"
#Region "StartOption_GRUPE_ARTIKALA_UPIS"
    ''' <summary>
    ''' Add flow: opens the item dialog in new mode with no data, and only on OK copies the returned
    ''' group into a new row. Only the in-memory table and grid are changed here.
    ''' </summary>
    Public Sub StartOption_GRUPE_ARTIKALA_UPIS()

        Try

            Dim objFrm_ARTICLES As New frm_Osnovno_GRUPE_ARTIKALA_Item
            objFrm_ARTICLES.DisplayData_Artikli(Nothing, Enum_DialogMode.VIEW_NEW)
            objFrm_ARTICLES.ShowDialog()

            If objFrm_ARTICLES.DialogResult = System.Windows.Forms.DialogResult.OK Then

                Dim var_GRUPA_ARTIKALA As cls_osn_GRUPA_ARTIKALA_Item = objFrm_ARTICLES.var_CurrentArticleGroup
                Dim viewRow As DataRowView

                ' AddNew creates a pending row that belongs to the table only after EndEdit;
                ' without EndEdit the new group would not be committed to the table.
                viewRow = Var_CurrentDataView.AddNew
                viewRow.Item("ga_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(var_GRUPA_ARTIKALA.ID)
                viewRow.Item("ga_name") = mod_convert_data_APP_To_DB_Get_TEXT(var_GRUPA_ARTIKALA.Naziv)
                viewRow.Item("ga_order_index") = mod_convert_data_APP_To_DB_Get_INTEGER(var_GRUPA_ARTIKALA.ShowIndex)
                viewRow.EndEdit()

                ' The row is found again by its key rather than by position, because the view's
                ' sort on ga_order_index can place the new row anywhere in the list. The caption
                ' count is then refreshed so it includes the new row.
                mod_ultra_grid_SelectRow(UltraGrid_Main, "ga_id_pk", var_GRUPA_ARTIKALA.ID)
                ' -------------------------------------------------------------------------
                UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_GRUPE_ARIKALA & " " & UltraGrid_Main.Rows.Count

            End If

        Catch ex As Exception

            ' Any failure, including a missing view when SetData was never called, is turned into
            ' a readable message, shown to the user in an error box, and then logged.
            Dim sError As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim objNewDialog As New frm_Pub_MESSAGEBOX(sError, Enum_MessageBox.MSG_ERROR)
            objNewDialog.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821014" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region

#Region "StartOption_GRUPE_ARTIKALA_IZMJENA"
    ''' <summary>
    ''' Edit flow: with no active row it does nothing. Otherwise it copies the row's id, name and
    ''' order index into a group object, opens the item dialog in edit mode, and on OK writes all
    ''' three values back into the same grid row.
    ''' </summary>
    Public Sub StartOption_GRUPE_ARTIKALA_IZMJENA()

        Try

            Dim objFrm_GrupaArtikala As New frm_Osnovno_GRUPE_ARTIKALA_Item
            Dim var_GRUPA_ARTIKALA As New cls_osn_GRUPA_ARTIKALA_Item
            Dim Grid_Main_ActiveRow As Infragistics.Win.UltraWinGrid.UltraGridRow

            If Not UltraGrid_Main.ActiveRow Is Nothing Then
                '=============================================================================================
                Grid_Main_ActiveRow = UltraGrid_Main.ActiveRow
                '=============================================================================================
                var_GRUPA_ARTIKALA.ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Grid_Main_ActiveRow.Cells("ga_id_pk").Value)
                var_GRUPA_ARTIKALA.Naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Grid_Main_ActiveRow.Cells("ga_name").Value)
                var_GRUPA_ARTIKALA.ShowIndex = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Grid_Main_ActiveRow.Cells("ga_order_index").Value)
                '=============================================================================================
                objFrm_GrupaArtikala.DisplayData_Artikli(var_GRUPA_ARTIKALA, Enum_DialogMode.VIEW_EDIT)
                objFrm_GrupaArtikala.ShowDialog()

                If objFrm_GrupaArtikala.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    '=============================================================================================
                    Dim var_GrupaArtikala_Nova As cls_osn_GRUPA_ARTIKALA_Item = objFrm_GrupaArtikala.var_CurrentArticleGroup
                    '=============================================================================================
                    Grid_Main_ActiveRow.Cells("ga_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(var_GrupaArtikala_Nova.ID)
                    Grid_Main_ActiveRow.Cells("ga_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(var_GrupaArtikala_Nova.Naziv)
                    Grid_Main_ActiveRow.Cells("ga_order_index").Value = mod_convert_data_APP_To_DB_Get_INTEGER(var_GrupaArtikala_Nova.ShowIndex)
                    ' UpdateData commits the changed cells to the bound table, after which the
                    ' sort can move the row; it is therefore selected again by id and scrolled
                    ' into view.
                    UltraGrid_Main.UpdateData()

                    mod_ultra_grid_SelectRow(UltraGrid_Main, "ga_id_pk", var_GrupaArtikala_Nova.ID)
                    UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(Grid_Main_ActiveRow)
                    '=============================================================================================
                End If
            End If

        Catch ex As Exception
            Dim sError As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim objNewDialog As New frm_Pub_MESSAGEBOX(sError, Enum_MessageBox.MSG_ERROR)
            objNewDialog.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821015" & vbNewLine & ex.ToString)

        End Try
    End Sub
#End Region

#Region "StartOption_GRUPE_ARTIKALA_BRISANJE"
    ''' <summary>
    ''' Delete flow for the active row: its position, id and name are read before anything is
    ''' removed, so after the delete the selection can go to the row now at the same position.
    ''' </summary>
    Public Sub StartOption_GRUPE_ARTIKALA_BRISANJE()

        Try
            Dim GRID_ActiveRow As Infragistics.Win.UltraWinGrid.UltraGridRow

            If Not UltraGrid_Main.ActiveRow Is Nothing Then
                '=============================================================================================
                GRID_ActiveRow = UltraGrid_Main.ActiveRow
                '=============================================================================================
                Dim nIndex As Integer = GRID_ActiveRow.Index
                Dim var_id_pk As Integer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(GRID_ActiveRow.Cells("ga_id_pk").Value)
                Dim var_GRUPA_ARTIKALA_Name As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(GRID_ActiveRow.Cells("ga_name").Value)
                '=============================================================================================
                Dim dsRelated_Info As DataSet = var_DatabaseObject.DBase_DeleteInfo_GRUPE_ARTIKALA(var_id_pk)
                ' A related-data result with rows leads to the detailed delete form that lists
                ' those rows; an empty result leads to a plain yes/no question. Anything but OK in
                ' either dialog leaves before any deletion. A result with no tables throws here
                ' and ends in the error box.
                If Not dsRelated_Info.Tables(0).Rows.Count = 0 Then
                    '=============================================================================================
                    Dim objFrm_MESSAGEBOX As New frm_Osn_DELETE_Ask
                    objFrm_MESSAGEBOX.DisplayData(var_GRUPA_ARTIKALA_Name, Enum_Form_Data_DeleteAsk.GRUPE_ARTIKALA, dsRelated_Info)
                    objFrm_MESSAGEBOX.ShowDialog()
                    If objFrm_MESSAGEBOX.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                    '=============================================================================================
                Else
                    '=============================================================================================
                    Dim objFrm_MESSAGEBOX As New frm_Pub_MESSAGEBOX(frm_admin_listSmall_GrupaArtikala_AskDelete, Enum_MessageBox.MSG_QUESTION)
                    objFrm_MESSAGEBOX.ShowDialog()
                    If objFrm_MESSAGEBOX.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                    '=============================================================================================
                End If

                '=============================================================================================
                var_DatabaseObject.DBase_Delete_GRUPA_ARTIKALA(var_id_pk)
                ' The database delete runs first, so if it throws, the grid row stays. The False
                ' argument removes the row without the grid's own confirmation prompt, because the
                ' user has already confirmed above.
                GRID_ActiveRow.Delete(False)
                '=============================================================================================
                mod_ultra_grid_SelectRow(UltraGrid_Main, nIndex)
                ' -------------------------------------------------------------------------
                UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_GRUPE_ARIKALA & " " & UltraGrid_Main.Rows.Count
                '=============================================================================================
            End If

        Catch ex As Exception
            Dim sError As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim objNewDialog As New frm_Pub_MESSAGEBOX(sError, Enum_MessageBox.MSG_ERROR)
            objNewDialog.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("973821016" & vbNewLine & ex.ToString)
        End Try

    End Sub
#End Region
#End Region

End Class
