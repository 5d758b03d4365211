Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Colour pick list: one row per Enum_COLOR_INDEX value, shown in its colour with its name. A click
''' on a row or ENTER ends with Sel_Enum_COLOR_INDEX set and DialogResult OK, ESC or ODUSTANI with
''' Cancel.
''' </summary>
Public Class frm_Pub_SELECT_COLOR

    ''' <summary>
    ''' Set only in Select_Row, just before OK. After Cancel it keeps its default, the enum's zero
    ''' value.
    ''' </summary>
    Public Sel_Enum_COLOR_INDEX As Enum_COLOR_INDEX

    Sub New()
        Try
            InitializeComponent()
            ' Styling runs before the table is bound, so the grid already has the skin when its
            ' rows are built.
            Display_GUI()

            Dim colorTable As New DataTable
            colorTable.Columns.Add("ColorIndex", GetType(Integer))
            colorTable.Columns.Add("ColorName", GetType(String))
            ' The grid gets one row per value in the order that Enum.GetValues returns them.
            For Each colorIndex As Enum_COLOR_INDEX In [Enum].GetValues(GetType(Enum_COLOR_INDEX))
                ' The row stores the numeric value, which InitializeRow and Select_Row convert
                ' back to the enum, together with the display name.
                colorTable.Rows.Add(CInt(colorIndex), mod_color_Get_COLOR_NAME_By_Index(colorIndex))
            Next
            Me.UltraGrid_Main.DataSource = colorTable
        Catch ex As Exception
            mod_log_ErrorFileWrite("749000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_SELECT_COLOR_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Text = str_PT_INDEX_BOJE
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            mod_log_ErrorFileWrite("749001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_SELECT_COLOR_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    ' With no active row, ENTER does nothing and the list stays open.
                    If UltraGrid_Main.ActiveRow IsNot Nothing Then Select_Row(UltraGrid_Main.ActiveRow)
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("749002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by ENTER and click. It has no Try block of its own, so a bad ColorIndex cell throws
    ''' into the caller's handler, which logs it as 749002 or 749006.
    ''' </summary>
    Private Sub Select_Row(ByVal in_Row As UltraGridRow)
        Sel_Enum_COLOR_INDEX = CType(CInt(in_Row.Cells("ColorIndex").Value), Enum_COLOR_INDEX)
        ' The field is set before DialogResult, because setting DialogResult closes the modal form
        ' and the caller reads the field afterwards.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            ' On PC ESC replaces the hidden button and the grid fills the form. Unlike the sort
            ' list, the form height is not fitted to the row count.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraButton_Cancel.Visible = False
                Me.UltraGrid_Main.Dock = DockStyle.Fill
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("749003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the active row highlighted during keyboard movement; exceptions, such as when
            ' no row is active, are swallowed.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is hidden and made read-only first; only ColorName is shown, while
            ' ColorIndex stays in the data for Select_Row.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("ColorName").Hidden = False
        Catch ex As Exception
            mod_log_ErrorFileWrite("749004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each row is painted in the colour it stands for; an empty colour keeps the grid colours.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles UltraGrid_Main.InitializeRow
        Try
            Dim rowColor As Color = mod_color_Get_COLOR_By_Index(CType(CInt(e.Row.Cells("ColorIndex").Value), Enum_COLOR_INDEX))
            If Not rowColor.IsEmpty Then
                e.Row.Appearance.BackColor = rowColor
                ' GetBrightness is HSL lightness from 0 to 1. White (1.0) gets black text, while
                ' pure red or yellow give exactly 0.5, which is not above 0.5, and so get white
                ' text.
                e.Row.Appearance.ForeColor = If(rowColor.GetBrightness > 0.5, Color.Black, Color.White)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("749005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_Click(sender As Object, e As EventArgs) Handles UltraGrid_Main.Click
        Try
            ' Same hit test as the sort list: a click counts only when a RowUIElement lies under
            ' the pointer or among its parents.
            Dim element As UIElement = UltraGrid_Main.DisplayLayout.UIElement.ElementFromPoint(UltraGrid_Main.PointToClient(System.Windows.Forms.Cursor.Position))
            While element IsNot Nothing
                If element.GetType() Is GetType(RowUIElement) Then
                    If UltraGrid_Main.ActiveRow IsNot Nothing Then Select_Row(UltraGrid_Main.ActiveRow)
                    Return
                End If
                element = element.Parent
            End While
        Catch ex As Exception
            mod_log_ErrorFileWrite("749006" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
