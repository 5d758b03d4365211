Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Sort-order pick list. SetData takes the caller's table (columns SortIndex and SortByName); a
''' click on a row or ENTER ends with sel_SortByRow set and DialogResult OK, ESC or ODUSTANI with
''' Cancel.
''' </summary>
Public Class frm_Pub_LIST_SELECT_SORTBY

    ''' <summary>
    ''' Set only together with DialogResult OK.
    ''' </summary>
    Public sel_SortByRow As UltraGridRow

    ''' <summary>
    ''' Display_GUI runs right after InitializeComponent because it styles the grid and button that
    ''' the designer code creates; the grid gets its rows later, through SetData.
    ''' </summary>
    Sub New()
        InitializeComponent()
        Display_GUI()
    End Sub

    ''' <summary>
    ''' Caption and button text are set on Load rather than in the constructor; a failure is logged
    ''' with 748000 and the form still opens.
    ''' </summary>
    Private Sub frm_Pub_LIST_SELECT_SORTBY_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Text = str_frm_SelListSmall_Caption
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            mod_log_ErrorFileWrite("748000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' ENTER with no active row does nothing, so the list stays open; the ENTER path takes the same
    ''' row as a click inside a row in UltraGrid_Main_Click.
    ''' </summary>
    Private Sub frm_Pub_LIST_SELECT_SORTBY_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    If UltraGrid_Main.ActiveRow IsNot Nothing Then
                        ' The row is stored before DialogResult is set, because setting
                        ' DialogResult closes a modal form and the caller reads sel_SortByRow
                        ' after ShowDialog returns.
                        Me.sel_SortByRow = UltraGrid_Main.ActiveRow
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    End If
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("748001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rows.Count is read after binding, so the height follows the table just passed in.
    ''' </summary>
    Public Sub SetData(in_Dtable As DataTable)
        Try
            Me.UltraGrid_Main.DataSource = in_Dtable

            ' Visina forme prati broj redova (44 px po redu), izmedu 100 i 700.
            Dim FormHeight As Integer
            ' On PC the grid fills the form. Elsewhere 42 px more are added for the ODUSTANI
            ' button, which Display_GUI shows only outside PC.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                FormHeight = 60 + (44 * UltraGrid_Main.Rows.Count)
            Else
                FormHeight = 60 + (44 * UltraGrid_Main.Rows.Count) + 42
            End If
            ' Worked values: 5 rows on PC give 60 + 220 = 280; on touch they give 322. An empty
            ' table gives 60, which is raised to 100. Twenty rows give 940, which is capped at 700
            ' and left to the grid to scroll.
            Me.Height = Math.Max(100, Math.Min(700, FormHeight))
        Catch ex As Exception
            mod_log_ErrorFileWrite("748002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Failures in skinning are logged as 748003 and leave the designer look in place.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            ' Na PC-u se odustaje s ESC, gumb je samo za touch.
            Me.UltraButton_Cancel.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
        Catch ex As Exception
            mod_log_ErrorFileWrite("748003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Marks the active row as selected so that keyboard movement shows the row ENTER will take.
    ''' Any exception, such as when no row is active, is swallowed without logging.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only the sort name is shown.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is hidden and made read-only first; only SortByName is then shown.
            ' SortIndex stays in the row data for the caller to read from sel_SortByRow.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = False
            ' If the caller's table has no SortByName column, this lookup throws, the error is
            ' logged as 748004, and every column stays hidden.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("SortByName").Hidden = False
        Catch ex As Exception
            mod_log_ErrorFileWrite("748004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A click counts only when it lands inside a row, so scrolling does not close the list.
    ''' </summary>
    Private Sub UltraGrid_Main_Click(sender As Object, e As EventArgs) Handles UltraGrid_Main.Click
        Try
            ' Cursor.Position is in screen coordinates; PointToClient turns it into grid
            ' coordinates so that ElementFromPoint finds what lies under the pointer.
            Dim element As UIElement = UltraGrid_Main.DisplayLayout.UIElement.ElementFromPoint(UltraGrid_Main.PointToClient(System.Windows.Forms.Cursor.Position))
            ' Walks from the deepest element up through its parents. A cell inside a row reaches a
            ' RowUIElement; a scrollbar or empty space reaches the top without one, and the click
            ' is ignored.
            While element IsNot Nothing
                ' The comparison is on the exact type, so only a RowUIElement itself matches, not
                ' a type derived from it.
                If element.GetType() Is GetType(RowUIElement) Then
                    ' The row returned is the grid's active row, not one looked up from the
                    ' element that was hit.
                    If UltraGrid_Main.ActiveRow IsNot Nothing Then
                        Me.sel_SortByRow = UltraGrid_Main.ActiveRow
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    End If
                    Return
                End If
                element = element.Parent
            End While
        Catch ex As Exception
            mod_log_ErrorFileWrite("748005" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
