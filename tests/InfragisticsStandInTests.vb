' Tests of the Infragistics control stand-in (stubs/Infragistics): the grid over its data and the toolbar menus.
Imports System.Data
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Public Class InfragisticsStandInTests

    <Fact>
    Public Sub Grid_shows_its_data_raises_its_events_and_writes_the_data()
        Dim dt As New DataTable
        dt.Columns.Add("id", GetType(Integer))
        dt.Columns.Add("naziv", GetType(String))
        dt.Columns.Add("kol", GetType(Decimal))
        dt.Rows.Add(1, "A", 1D)
        dt.Rows.Add(2, "B", 2D)
        dt.Rows.Add(3, "C", 3D)
        dt.AcceptChanges()
        Using f As New Form, grid As New UltraGrid
            f.Controls.Add(grid)
            Dim layouts As Integer = 0
            AddHandler grid.InitializeLayout, Sub(s, e)
                                                  layouts += 1
                                                  grid.DisplayLayout.Bands(0).Columns("naziv").Header.Caption = "Naziv"
                                                  grid.DisplayLayout.Bands(0).Columns("id").Hidden = True
                                              End Sub
            AddHandler grid.InitializeRow, Sub(s, e) e.Row.Hidden = (e.Row.Cells("id").Value = 2)
            grid.DataSource = New DataView(dt)

            Assert.Equal(1, layouts)
            Assert.Equal(3, grid.Rows.Count)
            Assert.True(grid.Rows(1).Hidden)
            Assert.Equal("C", grid.Rows(2).Cells("naziv").Value)
            Dim dgv As DataGridView = grid
            Assert.Equal("Naziv", dgv.Columns("naziv").HeaderText)
            Assert.False(dgv.Columns("id").Visible)

            grid.Rows(0).Cells("kol").Value = 5
            Assert.Equal(5D, dt.Rows(0)("kol"))
            grid.Rows(2).Delete(False)
            Assert.Equal(DataRowState.Deleted, dt.Rows(2).RowState)
            Assert.Throws(Of ArgumentException)(Function() grid.DisplayLayout.Bands(0).Columns("nema"))
        End Using
    End Sub

    <Fact>
    Public Sub Popup_lists_its_declared_visible_tools_and_submenus_and_a_click_reports_the_key()
        Dim tm As New UltraToolbarsManager
        Dim popup As New PopupMenuTool("tool_a"), nested As New PopupMenuTool("tool_a_b")
        tm.Tools.AddRange(New ToolBase() {popup, nested})
        ' keys need not extend the popup's key; a tool under the key that the popup does not declare is not listed
        popup.Tools.AddRange(New ToolBase() {tm.Tools("tool_x"), tm.Tools("tool_a_skriveni"), tm.Tools("tool_a_b")})
        nested.Tools.AddRange(New ToolBase() {tm.Tools("tool_a_b_x")})
        For Each k As String In {"tool_a_lista", "tool_x", "tool_a_skriveni", "tool_a_b", "tool_a_b_x"}
            tm.Tools(k).SharedProps.Caption = k
        Next
        tm.Tools("tool_a_skriveni").SharedProps.Visible = False
        Dim build As MethodInfo = GetType(PopupMenuTool).GetMethod("BuildMenu", BindingFlags.Instance Or BindingFlags.NonPublic)
        Using menu As ContextMenuStrip = build.Invoke(popup, Nothing)
            Assert.Equal({"tool_x", "tool_a_b"}, menu.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
            Dim submenu As ToolStripItemCollection = CType(menu.Items(1), ToolStripMenuItem).DropDownItems
            Assert.Equal({"tool_a_b_x"}, submenu.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
            Dim clicked As String = Nothing
            AddHandler tm.ToolClick, Sub(s, e) clicked = e.Tool.Key
            submenu(0).PerformClick()
            Assert.Equal("tool_a_b_x", clicked)
        End Using
    End Sub

    <Fact>
    Public Sub Header_VisiblePosition_moves_the_column_there_and_the_others_aside_in_the_order_set()
        Dim dt As New DataTable
        For Each n In {"a", "b", "c", "d", "e"}
            dt.Columns.Add(n, GetType(String))
        Next
        dt.Rows.Add("A", "B", "C", "D", "E")
        Using f As New Form With {.Width = 600}, grid As New UltraGrid With {.Dock = DockStyle.Fill}
            f.Controls.Add(grid)
            ' a designer places b first; the layout code then places d, c and a (later placements win)
            Dim b As New UltraGridColumn("b")
            b.Header.VisiblePosition = 0
            grid.DisplayLayout.Bands(0).Columns.AddRange(New Object() {b})
            AddHandler grid.InitializeLayout, Sub(s, e)
                                                  Dim cols = grid.DisplayLayout.Bands(0).Columns
                                                  cols("d").Header.VisiblePosition = 0
                                                  cols("c").Header.VisiblePosition = 1
                                                  cols("a").Header.VisiblePosition = 4
                                              End Sub
            f.Show()
            grid.DataSource = dt
            Application.DoEvents()
            Dim dgv As DataGridView = grid
            Dim shown = dgv.Columns.Cast(Of DataGridViewColumn)().OrderBy(Function(c) dgv.GetColumnDisplayRectangle(c.Index, False).X).Select(Function(c) c.Name)
            Assert.Equal({"d", "c", "b", "e", "a"}, shown.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub A_transparent_grid_paints_its_cells_text_in_a_column_font_larger_than_its_own_over_what_lies_beneath()
        ' the keyboard cashier's bill grid: transparent over its panel, 14 pt rows, 18 pt article names, light text
        Dim dt As New DataTable
        dt.Columns.Add("naziv", GetType(String))
        dt.Rows.Add("Kava")
        Using f As New Form With {.ClientSize = New Size(300, 150)}, p As New Panel With {.Dock = DockStyle.Fill, .BackColor = Color.Navy},
              grid As New UltraGrid With {.Dock = DockStyle.Fill}
            p.Controls.Add(grid)
            f.Controls.Add(p)
            grid.DisplayLayout.Appearance.BackColor = Color.Transparent
            grid.DisplayLayout.Override.RowAppearance.BackColor = Color.Transparent
            grid.DisplayLayout.Override.RowAppearance.ForeColor = Color.White
            grid.DisplayLayout.Override.RowSizing = RowSizing.AutoFree
            AddHandler grid.InitializeLayout, Sub(s, e)
                                                  grid.DisplayLayout.Appearance.FontData.SizeInPoints = 14
                                                  grid.DisplayLayout.Bands(0).Columns("naziv").CellAppearance.FontData.SizeInPoints = 18
                                              End Sub
            f.Show()
            grid.DataSource = dt
            Application.DoEvents()
            Dim dgv As DataGridView = grid
            dgv.ClearSelection()
            Dim cell As Rectangle = dgv.GetCellDisplayRectangle(0, 0, False)
            Using bmp As New Bitmap(grid.Width, grid.Height)
                grid.DrawToBitmap(bmp, New Rectangle(0, 0, grid.Width, grid.Height))
                Dim px = From x In Enumerable.Range(cell.Left, cell.Width) From y In Enumerable.Range(cell.Top + 2, cell.Height - 4) Select bmp.GetPixel(x, y)
                Assert.Contains(px, Function(c) c.R > 200 AndAlso c.G > 200 AndAlso c.B > 200)
                Assert.Equal(Color.Navy.ToArgb(), bmp.GetPixel(cell.Right - 3, cell.Top + 3).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Controls_a_designer_anchors_in_a_panels_client_area_keep_their_distances_to_its_edges()
        Using f As New Form With {.ClientSize = New Size(400, 300)}, p As New Infragistics.Win.Misc.UltraPanel, grid As New UltraGrid
            ' the designer's order: layout suspended, the panel sized, then its client area's controls placed
            p.ClientArea.SuspendLayout() : p.SuspendLayout() : f.SuspendLayout()
            p.ClientArea.Controls.Add(grid)
            p.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            p.SetBounds(10, 10, 380, 280)
            grid.Anchor = p.Anchor
            grid.SetBounds(5, 5, 370, 270)
            f.Controls.Add(p)
            p.ClientArea.ResumeLayout(False) : p.ResumeLayout(False) : f.ResumeLayout(False)
            f.Show()
            f.ClientSize = New Size(500, 300)
            Application.DoEvents()
            Assert.Equal(New Rectangle(5, 5, 470, 270), grid.Bounds)
        End Using
    End Sub

End Class
