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
    Public Sub Popup_lists_the_tools_under_its_key_and_a_click_reports_the_key()
        Dim tm As New UltraToolbarsManager
        For Each k As String In {"tool_a", "tool_a_lista", "tool_a_skriveni", "tool_a_b", "tool_a_b_x", "tool_c"}
            tm.Tools(k).SharedProps.Caption = k
        Next
        tm.Tools("tool_a_skriveni").SharedProps.Visible = False
        Assert.Same(tm.Tools("tool_a"), tm.Tools("tool_a"))
        Using udd As New Infragistics.Win.Misc.UltraDropDownButton, udd2 As New Infragistics.Win.Misc.UltraDropDownButton
            udd.PopupItem = tm.Tools("tool_a")
            udd2.PopupItem = tm.Tools("tool_a_b")
            Dim build As MethodInfo = GetType(ToolBase).GetMethod("BuildMenu", BindingFlags.Instance Or BindingFlags.NonPublic)
            Using menu As ContextMenuStrip = build.Invoke(tm.Tools("tool_a"), Nothing)
                Assert.Equal({"tool_a_lista"}, menu.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text.Trim()).ToArray())
                Dim clicked As String = Nothing
                AddHandler tm.ToolClick, Sub(s, e) clicked = e.Tool.Key
                menu.Items(0).PerformClick()
                Assert.Equal("tool_a_lista", clicked)
            End Using
        End Using
    End Sub
End Class
