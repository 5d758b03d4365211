' Stands in for the Infragistics WinForms control library (Infragistics.Win.UltraWinGrid).
' UltraGrid is a DataGridView bound to the DataSource (DataTable, DataView, or the first
' table of a DataSet). Band 0 holds one UltraGridColumn per data column (kept across bindings, so designer and code
' settings survive); rows, cells, active row/cell and selection are views of the DataGridView's own rows and cells;
' cell values read and write the bound DataRow. Events are raised when the DataGridView reports the matching change.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinGrid

    Public Enum Activation
        AllowEdit
        NoEdit
        Disabled
    End Enum
    Public Enum AllowAddNew
        [Default]
        TemplateOnTop
        TemplateOnBottom
    End Enum
    Public Enum AllowColMoving
        [Default]
        NotAllowed
    End Enum
    Public Enum AllowColSizing
        [Default]
        None
    End Enum
    Public Enum AllowColSwapping
        [Default]
        NotAllowed
    End Enum
    Public Enum AutoFitStyle
        None
        ResizeAllColumns
    End Enum
    Public Enum CellClickAction
        [Default]
        RowSelect
    End Enum
    Public Enum ChildRow
        First
        Last
    End Enum
    Public Enum RowLayoutStyle
        None
        ColumnLayout
    End Enum
    Public Enum RowSizing
        [Default]
        Fixed
        AutoFixed
        AutoFree
    End Enum
    Public Enum ScrollBounds
        ScrollToLastItem
        ScrollToFill
    End Enum
    Public Enum Scrollbars
        [Default]
        Both
    End Enum
    Public Enum SelectType
        [Default]
        None
        [Single]
        Extended
    End Enum
    Public Enum SiblingRow
        [Next]
        Previous
    End Enum
    ''' <summary>Grid actions. Two list forms call CType(32, UltraGridAction) in the same Load sequence
    ''' (BeginUpdate, DoEvents, action, EndUpdate) where their neighbours call LastRowInGrid, so 32 is LastRowInGrid.</summary>
    Public Enum UltraGridAction
        EnterEditMode = 1
        ExitEditMode = 2
        FirstRowInBand = 3
        FirstRowInGrid = 4
        LastColumn = 5
        LastRowInBand = 6
        PrevCell = 7
        LastRowInGrid = 32
    End Enum

    ''' <summary>
    ''' Carries no data in this stub, unlike UltraGrid's InitializeLayoutEventArgs, whose Layout
    ''' property hands the grid's layout to the handler; handlers here must reach it through the
    ''' grid's DisplayLayout.
    ''' </summary>
    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
    End Class
    Public Class InitializeRowEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As UltraGridRow
        Public Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub
    End Class
    Public Class RowEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As UltraGridRow
        Public Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub
    End Class
    Public Class CellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Cell As UltraGridCell
        Public Sub New(cell As UltraGridCell)
            Me.Cell = cell
        End Sub
    End Class
    Public Class ClickCellEventArgs
        Inherits CellEventArgs
        Public Sub New(cell As UltraGridCell)
            MyBase.New(cell)
        End Sub
    End Class
    Public Class CellDataErrorEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' Ignored by this stub: RaiseDataError reads only RestoreOriginalValue and StayInEditMode,
        ''' whereas UltraGrid raises its Error event when this stays true.
        ''' </summary>
        Public Property RaiseErrorEvent As Boolean = True
        Public Property RestoreOriginalValue As Boolean = True
        Public Property StayInEditMode As Boolean
    End Class

    Public Class RowUIElement
        Inherits UIElement
        Friend Sub New(parent As UIElement)
            MyBase.New(parent)
        End Sub
    End Class

    ''' <summary>The grid's element: finds the element under a point (a cell inside a RowUIElement, or the grid itself).</summary>
    Public Class UltraGridUIElement
        Inherits UIElement
        Private ReadOnly _grid As UltraGrid
        Friend Sub New(grid As UltraGrid)
            MyBase.New(Nothing)
            _grid = grid
        End Sub
        Public Function ElementFromPoint(pt As Point) As UIElement
            Dim hit As DataGridView.HitTestInfo = _grid.HitTest(pt.X, pt.Y)
            If hit.RowIndex >= 0 AndAlso (hit.Type = DataGridViewHitTestType.Cell OrElse hit.Type = DataGridViewHitTestType.RowHeader) Then
                Return New UIElement(New RowUIElement(Me))
            End If
            Return Me
        End Function
    End Class

    ''' <summary>
    ''' Only stored: no row layout is drawn in this stub, while UltraGrid places cells by these
    ''' origins, spans and sizes when a band uses RowLayoutStyle.ColumnLayout.
    ''' </summary>
    Public Class RowLayoutColumnInfo
        Public Property OriginX As Integer
        Public Property OriginY As Integer
        Public Property SpanX As Integer
        Public Property SpanY As Integer
        Public Property PreferredCellSize As Size
        Public Property PreferredLabelSize As Size
    End Class

    Public Class ColumnHeader
        Friend Column As UltraGridColumn
        Private _caption As String
        Private _pos As Integer = -1
        Private ReadOnly _app As AppearanceSlot

        Friend Sub New(col As UltraGridColumn)
            Column = col
            _app = New AppearanceSlot(Sub() Column.Push())
        End Sub
        Public Property Appearance As Appearance
            Get
                Return _app.Value
            End Get
            Set(value As Appearance)
                _app.Value = value
            End Set
        End Property
        Friend ReadOnly Property PeekAppearance As Appearance
            Get
                Return _app.Peek
            End Get
        End Property
        Public Property Caption As String
            Get
                Return If(_caption, Column.Key)
            End Get
            Set(value As String)
                _caption = value : Column.Push()
            End Set
        End Property
        Public Property VisiblePosition As Integer
            Get
                Return _pos
            End Get
            Set(value As Integer)
                _pos = value
                Column.Band?.Moved(Column)
                Column.Band?.Grid?.ApplyPositions()
            End Set
        End Property
    End Class

    ''' <summary>Column settings by key; pushed onto the DataGridView column of the same data column when bound.</summary>
    Public Class UltraGridColumn
        Private ReadOnly _key As String
        Private _hidden As Boolean
        Private _width As Integer
        Private _format As String
        Private _activation As Activation
        Private _multiLine As DefaultableBoolean
        Private ReadOnly _header As ColumnHeader
        Private ReadOnly _cellApp As AppearanceSlot
        Friend Band As UltraGridBand
        Friend Col As DataGridViewColumn

        Public Sub New(key As String)
            _key = key
            _header = New ColumnHeader(Me)
            _cellApp = New AppearanceSlot(AddressOf Push)
        End Sub
        Public Sub New(key As String, index As Integer)
            Me.New(key)
        End Sub

        Public ReadOnly Property Key As String
            Get
                Return _key
            End Get
        End Property
        Public ReadOnly Property Header As ColumnHeader
            Get
                Return _header
            End Get
        End Property
        Public ReadOnly Property RowLayoutColumnInfo As New RowLayoutColumnInfo()
        Public Property CellAppearance As Appearance
            Get
                Return _cellApp.Value
            End Get
            Set(value As Appearance)
                _cellApp.Value = value
            End Set
        End Property
        Friend ReadOnly Property PeekCellAppearance As Appearance
            Get
                Return _cellApp.Peek
            End Get
        End Property
        Public Property Hidden As Boolean
            Get
                Return _hidden
            End Get
            Set(value As Boolean)
                _hidden = value : Push()
            End Set
        End Property
        Public Property Width As Integer
            Get
                If _width = 0 AndAlso Col IsNot Nothing Then Return Col.Width
                Return _width
            End Get
            Set(value As Integer)
                _width = value : Push()
            End Set
        End Property
        Friend ReadOnly Property SetWidth As Integer
            Get
                Return _width
            End Get
        End Property
        Public Property Format As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = value : Push()
            End Set
        End Property
        Public Property CellActivation As Activation
            Get
                Return _activation
            End Get
            Set(value As Activation)
                _activation = value : Push()
            End Set
        End Property
        Public Property CellMultiLine As DefaultableBoolean
            Get
                Return _multiLine
            End Get
            Set(value As DefaultableBoolean)
                _multiLine = value : Push()
            End Set
        End Property

        ''' <summary>Copies the settings onto the bound DataGridView column.</summary>
        Friend Sub Push()
            Dim c As DataGridViewColumn = Col
            If c Is Nothing OrElse c.DataGridView Is Nothing Then Return
            Try
                If c.Visible = _hidden Then c.Visible = Not _hidden
                c.HeaderText = _header.Caption
                Dim g As UltraGrid = TryCast(c.DataGridView, UltraGrid)
                If _width > 0 AndAlso Not g.Fits Then c.Width = _width
                c.DefaultCellStyle.Format = If(_format, "")
                c.ReadOnly = (_activation <> Activation.AllowEdit)
                c.DefaultCellStyle.WrapMode = If(_multiLine = DefaultableBoolean.True, DataGridViewTriState.True, DataGridViewTriState.NotSet)
                Dim ca As Appearance = _cellApp.Peek
                If ca IsNot Nothing Then
                    If ca.TextHAlign <> HAlign.Default OrElse ca.TextVAlign <> VAlign.Default Then c.DefaultCellStyle.Alignment = ToCellAlign(ca.TextHAlign, ca.TextVAlign)
                    If ca.FontData.IsSet Then c.DefaultCellStyle.Font = ca.FontData.Resolve(c.DataGridView.Font)
                End If
                Dim ha As Appearance = _header.PeekAppearance
                If ha IsNot Nothing Then
                    If ha.TextHAlign <> HAlign.Default OrElse ha.TextVAlign <> VAlign.Default Then c.HeaderCell.Style.Alignment = ToCellAlign(ha.TextHAlign, ha.TextVAlign)
                    If ha.FontData.IsSet Then c.HeaderCell.Style.Font = ha.FontData.Resolve(c.DataGridView.Font)
                End If
                g.FitColumns()
            Catch ex As InvalidOperationException
                ' e.g. hiding the column of the current cell while it is being edited
            End Try
        End Sub
    End Class

    Public Class ColumnEnumerator
        Private ReadOnly _list As List(Of UltraGridColumn)
        Private _i As Integer = -1
        Friend Sub New(list As List(Of UltraGridColumn))
            _list = New List(Of UltraGridColumn)(list)
        End Sub
        Public ReadOnly Property Current As UltraGridColumn
            Get
                Return _list(_i)
            End Get
        End Property
        Public Function MoveNext() As Boolean
            _i += 1
            Return _i < _list.Count
        End Function
    End Class

    Public Class ColumnsCollection
        Implements IEnumerable
        Private ReadOnly _band As UltraGridBand
        Friend ReadOnly List As New List(Of UltraGridColumn)

        Friend Sub New(band As UltraGridBand)
            _band = band
        End Sub

        ''' <summary>The column of that key; an unknown key throws, as the callers expect.</summary>
        Default Public ReadOnly Property Item(key As String) As UltraGridColumn
            Get
                Dim c As UltraGridColumn = Find(key)
                If c Is Nothing Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
                Return c
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return List(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public Sub AddRange(columns As Object())
            For Each o As Object In columns
                Dim c As UltraGridColumn = TryCast(o, UltraGridColumn)
                If c IsNot Nothing AndAlso Find(c.Key) Is Nothing Then
                    c.Band = _band
                    List.Add(c)
                    If c.Header.VisiblePosition >= 0 Then _band.Moved(c)
                End If
            Next
        End Sub
        Public Function GetEnumerator() As ColumnEnumerator
            Return New ColumnEnumerator(List)
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function

        Friend Function Find(key As String) As UltraGridColumn
            For Each c As UltraGridColumn In List
                If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function
        Friend Function GetOrAdd(key As String) As UltraGridColumn
            Dim c As UltraGridColumn = Find(key)
            If c Is Nothing Then
                c = New UltraGridColumn(key) With {.Band = _band}
                List.Add(c)
            End If
            Return c
        End Function
    End Class

    ''' <summary>
    ''' Only some of these settings reach the DataGridView (ApplyLayout and OnCellFormatting read
    ''' them); others such as AllowDelete, AllowGroupBy, AllowColMoving, AllowColSwapping,
    ''' RowSelectorAppearance, SelectedCellAppearance and CardAreaAppearance are only stored here,
    ''' while UltraGrid acts on each of them.
    ''' </summary>
    Public Class UltraGridOverride
        Public Property ActiveCellAppearance As Appearance = New Appearance()
        Public Property ActiveRowAppearance As Appearance = New Appearance()
        Public Property CardAreaAppearance As Appearance = New Appearance()
        Public Property CellAppearance As Appearance = New Appearance()
        Public Property HeaderAppearance As Appearance = New Appearance()
        Public Property RowAlternateAppearance As Appearance = New Appearance()
        Public Property RowAppearance As Appearance = New Appearance()
        Public Property RowSelectorAppearance As Appearance = New Appearance()
        Public Property SelectedCellAppearance As Appearance = New Appearance()
        Public Property SelectedRowAppearance As Appearance = New Appearance()
        Public Property TemplateAddRowAppearance As Appearance = New Appearance()
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowColMoving As AllowColMoving
        Public Property AllowColSizing As AllowColSizing
        Public Property AllowColSwapping As AllowColSwapping
        Public Property AllowDelete As DefaultableBoolean
        Public Property AllowGroupBy As DefaultableBoolean
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CellClickAction As CellClickAction
        Public Property CellMultiLine As DefaultableBoolean
        Public Property RowSelectors As DefaultableBoolean
        Public Property RowSizing As RowSizing
        Public Property RowSizingAutoMaxLines As Integer
        Public Property SelectTypeCell As SelectType
        Public Property SelectTypeCol As SelectType
        Public Property SelectTypeRow As SelectType
        Public Property TemplateAddRowSpacingAfter As Integer
        Public Property WrapHeaderText As DefaultableBoolean
    End Class

    Public Class UltraGridBand
        Friend Grid As UltraGrid
        Private ReadOnly _key As String
        Private ReadOnly _columns As ColumnsCollection
        Private _colHeadersVisible As Boolean = True

        ''' <summary>
        ''' parentIndex is ignored and the key is never exposed, so a band here has no parent band,
        ''' unlike UltraGrid, where the index links the band to its parent band.
        ''' </summary>
        Public Sub New(key As String, parentIndex As Integer)
            _key = key
            _columns = New ColumnsCollection(Me)
        End Sub

        Public ReadOnly Property Columns As ColumnsCollection
            Get
                Return _columns
            End Get
        End Property
        ''' <summary>The columns placed by Header.VisiblePosition, in the order they were placed (a column placed again moves
        ''' to the end): each in turn takes its position among the band's columns, the others moving aside.</summary>
        Friend ReadOnly Moves As New List(Of UltraGridColumn)
        Friend Sub Moved(c As UltraGridColumn)
            Moves.Remove(c)
            Moves.Add(c)
        End Sub
        Public ReadOnly Property Override As New UltraGridOverride()
        Public Property ColHeaderLines As Integer = 1
        Public Property ColHeadersVisible As Boolean
            Get
                Return _colHeadersVisible
            End Get
            Set(value As Boolean)
                _colHeadersVisible = value
                If Grid IsNot Nothing AndAlso Grid.Layout0Band Is Me Then Grid.ColumnHeadersVisible = value
            End Set
        End Property
        ''' <summary>
        ''' GroupHeaderLines, HeaderVisible, Indentation and RowLayoutStyle are only stored; nothing
        ''' in this stub draws or lays out from them as UltraGrid does.
        ''' </summary>
        Public Property GroupHeaderLines As Integer
        Public Property HeaderVisible As Boolean
        Public Property Indentation As Integer
        Public Property RowLayoutStyle As RowLayoutStyle
    End Class

    ''' <summary>Bands by index; a band not defined yet is made on first use.</summary>
    Public Class BandsCollection
        Private ReadOnly _grid As UltraGrid
        Friend ReadOnly List As New List(Of UltraGridBand)
        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub
        ''' <summary>
        ''' An index past the end adds empty bands instead of throwing, unlike UltraGrid's band
        ''' collection, which holds only the bands it was given or found in the data.
        ''' </summary>
        Default Public ReadOnly Property Item(index As Integer) As UltraGridBand
            Get
                While List.Count <= index
                    List.Add(New UltraGridBand("Band " & List.Count.ToString(), List.Count - 1) With {.Grid = _grid})
                End While
                Return List(index)
            End Get
        End Property
    End Class

    Public Class BandsSerializer
        Private ReadOnly _bands As BandsCollection
        Friend Sub New(bands As BandsCollection)
            _bands = bands
        End Sub
        Public Sub Add(band As UltraGridBand)
            band.Grid = _bands.Item(0).Grid
            Dim i As Integer = _bands.List.FindIndex(Function(b) b.Columns.Count = 0)
            If i >= 0 Then _bands.List(i) = band Else _bands.List.Add(band)
        End Sub
    End Class

    Public Class RowScrollRegion
        Private ReadOnly _grid As UltraGrid
        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub
        Public Sub ScrollRowIntoView(row As UltraGridRow)
            If row Is Nothing Then Return
            Dim i As Integer = row.Index
            If i < 0 OrElse Not row.R.Visible Then Return
            If _grid.DisplayedRowCount(False) > 0 AndAlso i >= _grid.FirstDisplayedScrollingRowIndex AndAlso
               i < _grid.FirstDisplayedScrollingRowIndex + _grid.DisplayedRowCount(False) Then Return
            Try
                _grid.FirstDisplayedScrollingRowIndex = i
            Catch ex As InvalidOperationException
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Every index gives the same single region, where UltraGrid's collection holds one entry per
    ''' scroll region and rejects an index past them.
    ''' </summary>
    Public Class RowScrollRegionsCollection
        Private ReadOnly _region As RowScrollRegion
        Friend Sub New(grid As UltraGrid)
            _region = New RowScrollRegion(grid)
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As RowScrollRegion
            Get
                Return _region
            End Get
        End Property
    End Class

    Public Class UltraGridLayout
        Private ReadOnly _grid As UltraGrid
        Friend ReadOnly BandList As BandsCollection
        Private ReadOnly _serializer As BandsSerializer
        Private ReadOnly _regions As RowScrollRegionsCollection
        Private ReadOnly _element As UltraGridUIElement

        Friend Sub New(grid As UltraGrid)
            _grid = grid
            BandList = New BandsCollection(grid)
            _serializer = New BandsSerializer(BandList)
            _regions = New RowScrollRegionsCollection(grid)
            _element = New UltraGridUIElement(grid)
        End Sub

        Public Property Appearance As Appearance = New Appearance()
        Public Property CaptionAppearance As Appearance = New Appearance()
        Public ReadOnly Property Override As New UltraGridOverride()
        ''' <summary>
        ''' ScrollBarLook, RowConnectorColor, Scrollbars, ScrollBounds and CaptionAppearance are
        ''' only stored; nothing in this stub draws from them as UltraGrid does.
        ''' </summary>
        Public Property ScrollBarLook As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Public Property AutoFitStyle As AutoFitStyle
        Public Property BorderStyle As UIElementBorderStyle
        Public Property RowConnectorColor As Color
        Public Property Scrollbars As Scrollbars
        Public Property ScrollBounds As ScrollBounds
        Public ReadOnly Property Bands As BandsCollection
            Get
                Return BandList
            End Get
        End Property
        Public ReadOnly Property BandsSerializer As BandsSerializer
            Get
                Return _serializer
            End Get
        End Property
        Public ReadOnly Property RowScrollRegions As RowScrollRegionsCollection
            Get
                Return _regions
            End Get
        End Property
        Public ReadOnly Property UIElement As UltraGridUIElement
            Get
                Return _element
            End Get
        End Property
    End Class

    Public Class UltraGridCell
        Friend ReadOnly C As DataGridViewCell
        Private ReadOnly _app As AppearanceSlot

        Friend Sub New(cell As DataGridViewCell)
            C = cell
            _app = New AppearanceSlot(Sub() Grid?.InvalidateCell(C))
        End Sub

        Private ReadOnly Property Grid As UltraGrid
            Get
                Return TryCast(C.DataGridView, UltraGrid)
            End Get
        End Property
        Friend ReadOnly Property PeekAppearance As Appearance
            Get
                Return _app.Peek
            End Get
        End Property
        Public Property Appearance As Appearance
            Get
                Return _app.Value
            End Get
            Set(value As Appearance)
                _app.Value = value
            End Set
        End Property
        Public ReadOnly Property Row As UltraGridRow
            Get
                Return UltraGridRow.Wrap(C.OwningRow)
            End Get
        End Property
        Public ReadOnly Property Column As UltraGridColumn
            Get
                Return UltraGrid.ColumnOf(C.OwningColumn)
            End Get
        End Property

        ''' <summary>The bound DataRow's value (DBNull for empty); without a bound row, the cell's own value.</summary>
        Public Property Value As Object
            Get
                Dim drv As DataRowView = TryCast(C.OwningRow.DataBoundItem, DataRowView)
                Dim prop As String = C.OwningColumn.DataPropertyName
                If drv IsNot Nothing AndAlso prop <> "" Then Return drv(prop)
                Return If(C.Value, DBNull.Value)
            End Get
            Set(value As Object)
                Dim drv As DataRowView = TryCast(C.OwningRow.DataBoundItem, DataRowView)
                Dim prop As String = C.OwningColumn.DataPropertyName
                If value Is Nothing Then value = DBNull.Value
                If drv IsNot Nothing AndAlso prop <> "" Then
                    drv.Row(prop) = value
                    Grid?.InvalidateCell(C)
                Else
                    C.Value = value
                End If
            End Set
        End Property
        Public Property Activation As Activation
            Get
                ' A cell set to Disabled becomes read-only and reads back as NoEdit here, unlike
                ' UltraGrid, which keeps Disabled and greys the cell out and keeps it from being
                ' activated.
                Return If(C.ReadOnly, Global.Infragistics.Win.UltraWinGrid.Activation.NoEdit, Global.Infragistics.Win.UltraWinGrid.Activation.AllowEdit)
            End Get
            Set(value As Activation)
                C.ReadOnly = (value <> Global.Infragistics.Win.UltraWinGrid.Activation.AllowEdit)
            End Set
        End Property
        Public ReadOnly Property CanEnterEditMode As Boolean
            Get
                Return Not C.ReadOnly AndAlso C.Visible
            End Get
        End Property
        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Dim g As UltraGrid = Grid
                Return g IsNot Nothing AndAlso (g.EditCell Is C OrElse (g.IsCurrentCellInEditMode AndAlso g.CurrentCell Is C))
            End Get
        End Property
        Public Property Selected As Boolean
            Get
                Return C.Selected
            End Get
            Set(value As Boolean)
                C.Selected = value
            End Set
        End Property
        ''' <summary>The editor of the cell in edit mode (its text box); outside edit mode it has no selectable text.</summary>
        Public ReadOnly Property EditorResolved As EmbeddableEditorBase
            Get
                Dim g As UltraGrid = Grid
                Return New EmbeddableEditorBase(If(g IsNot Nothing AndAlso g.CurrentCell Is C, TryCast(g.EditingControl, TextBoxBase), Nothing))
            End Get
        End Property
    End Class

    Public Class CellsCollection
        Private ReadOnly _row As DataGridViewRow
        Friend Sub New(row As DataGridViewRow)
            _row = row
        End Sub
        Default Public ReadOnly Property Item(key As String) As UltraGridCell
            Get
                Dim g As UltraGrid = TryCast(_row.DataGridView, UltraGrid)
                Dim col As DataGridViewColumn = If(g Is Nothing, Nothing, g.FindColumn(key))
                If col Is Nothing Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
                Return UltraGrid.CellOf(_row.Cells(col.Index))
            End Get
        End Property
    End Class

    Public Class UltraGridRow
        Friend ReadOnly R As DataGridViewRow
        Private ReadOnly _cells As CellsCollection
        Private ReadOnly _app As AppearanceSlot
        Private _expanded As Boolean

        Private Sub New(row As DataGridViewRow)
            R = row
            _cells = New CellsCollection(row)
            _app = New AppearanceSlot(Sub() R.DataGridView?.InvalidateRow(R.Index))
        End Sub

        ''' <summary>The one wrapper of a DataGridView row (kept in its Tag, so the same row gives the same object).</summary>
        Friend Shared Function Wrap(row As DataGridViewRow) As UltraGridRow
            If row Is Nothing OrElse row.Index < 0 Then Return Nothing
            Dim w As UltraGridRow = TryCast(row.Tag, UltraGridRow)
            If w Is Nothing Then
                w = New UltraGridRow(row)
                row.Tag = w
            End If
            Return w
        End Function

        Private ReadOnly Property Grid As UltraGrid
            Get
                Return TryCast(R.DataGridView, UltraGrid)
            End Get
        End Property
        Friend ReadOnly Property PeekAppearance As Appearance
            Get
                Return _app.Peek
            End Get
        End Property
        Public Property Appearance As Appearance
            Get
                Return _app.Value
            End Get
            Set(value As Appearance)
                _app.Value = value
            End Set
        End Property
        Public ReadOnly Property Cells As CellsCollection
            Get
                Return _cells
            End Get
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return R.Index
            End Get
        End Property
        ''' <summary>The template row, or a new row not yet committed to the data source.</summary>
        Public ReadOnly Property IsAddRow As Boolean
            Get
                If R.IsNewRow Then Return True
                Dim drv As DataRowView = TryCast(R.DataBoundItem, DataRowView)
                Return drv IsNot Nothing AndAlso drv.IsNew
            End Get
        End Property
        Public Property Selected As Boolean
            Get
                Return R.Selected
            End Get
            Set(value As Boolean)
                R.Selected = value
            End Set
        End Property
        Public Property Hidden As Boolean
            Get
                Return Not R.Visible
            End Get
            Set(value As Boolean)
                Grid?.SetRowHidden(R, value)
            End Set
        End Property
        ''' <summary>
        ''' Only stored: no child rows are shown or hidden by it, whereas expanding a row in
        ''' UltraGrid shows its child band rows.
        ''' </summary>
        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(value As Boolean)
                _expanded = value
            End Set
        End Property
        Public ReadOnly Property IsExpanded As Boolean
            Get
                Return _expanded
            End Get
        End Property

        Public Sub Activate()
            Grid?.ActivateRow(R)
        End Sub
        ''' <summary>Deletes the row from its data source (or from the grid when it is not bound).</summary>
        Public Sub Delete(displayPrompt As Boolean)
            ' displayPrompt is ignored, so no confirmation is ever shown, whereas UltraGrid asks
            ' the user before deleting when it is true.
            Dim g As UltraGrid = Grid
            If g Is Nothing OrElse R.IsNewRow OrElse g.Removing Then Return
            ' the current cell leaving the row being removed raises no BeforeCellDeactivate (whose handler may delete again)
            g.Removing = True
            Try
                Dim drv As DataRowView = TryCast(R.DataBoundItem, DataRowView)
                If drv IsNot Nothing Then
                    If drv.IsEdit OrElse drv.IsNew Then drv.CancelEdit()
                    If drv.Row.RowState <> DataRowState.Detached AndAlso drv.Row.RowState <> DataRowState.Deleted Then drv.Delete()
                Else
                    g.Rows0.Remove(R)
                End If
            Finally
                g.Removing = False
            End Try
        End Sub
        Public Function GetSibling(which As SiblingRow) As UltraGridRow
            Dim g As UltraGrid = Grid
            If g Is Nothing Then Return Nothing
            Dim i As Integer = R.Index + If(which = SiblingRow.Next, 1, -1)
            If i < 0 OrElse i >= g.Rows.Count Then Return Nothing
            Return g.Rows(i)
        End Function
        Public Function HasNextSibling() As Boolean
            Return GetSibling(SiblingRow.Next) IsNot Nothing
        End Function
        Public Function HasPrevSibling() As Boolean
            Return GetSibling(SiblingRow.Previous) IsNot Nothing
        End Function
        Public Sub PerformAutoSize()
            Dim g As UltraGrid = Grid
            If g IsNot Nothing AndAlso R.Index >= 0 Then g.AutoResizeRow(R.Index, DataGridViewAutoSizeRowMode.AllCells)
        End Sub
    End Class

    Public Class RowEnumerator
        Private ReadOnly _rows As RowsCollection
        Private _i As Integer = -1
        Friend Sub New(rows As RowsCollection)
            _rows = rows
        End Sub
        Public ReadOnly Property Current As UltraGridRow
            Get
                Return _rows(_i)
            End Get
        End Property
        Public Function MoveNext() As Boolean
            _i += 1
            Return _i < _rows.Count
        End Function
    End Class

    ''' <summary>The grid's data rows in display order (the template add row is not counted).</summary>
    Public Class RowsCollection
        Implements IEnumerable
        Private ReadOnly _grid As UltraGrid
        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Dim n As Integer = _grid.Rows0.Count
                If _grid.AllowUserToAddRows AndAlso n > 0 AndAlso _grid.Rows0(n - 1).IsNewRow Then n -= 1
                Return n
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                If index < 0 OrElse index >= Count Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return UltraGridRow.Wrap(_grid.Rows0(index))
            End Get
        End Property
        Public ReadOnly Property TemplateAddRow As UltraGridRow
            Get
                If Not _grid.AllowUserToAddRows OrElse _grid.NewRowIndex < 0 Then Return Nothing
                Return UltraGridRow.Wrap(_grid.Rows0(_grid.NewRowIndex))
            End Get
        End Property
        Public Function GetEnumerator() As RowEnumerator
            Return New RowEnumerator(Me)
        End Function
        Private Iterator Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            For i As Integer = 0 To Count - 1
                Yield Item(i)
            Next
        End Function
    End Class

    ''' <summary>
    ''' Only Clear exists, and ClearSelection drops selected cells as well as rows, unlike
    ''' UltraGrid's collection, which also lists the selected rows and clears only rows.
    ''' </summary>
    Public Class SelectedRowsCollection
        Private ReadOnly _grid As UltraGrid
        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub
        Public Sub Clear()
            _grid.ClearSelection()
        End Sub
    End Class

    Public Class Selected
        Private ReadOnly _rows As SelectedRowsCollection
        Friend Sub New(grid As UltraGrid)
            _rows = New SelectedRowsCollection(grid)
        End Sub
        Public ReadOnly Property Rows As SelectedRowsCollection
            Get
                Return _rows
            End Get
        End Property
    End Class

    Public Class UltraGrid
        Inherits DataGridView

        Private ReadOnly _layout As UltraGridLayout
        Private ReadOnly _rows As RowsCollection
        Private ReadOnly _selected As Selected
        Private _dataSource As Object
        Private _binding As Boolean
        Private _updating As Integer
        Private _lastRow As DataGridViewRow
        Private _lastCell As DataGridViewCell
        Private _dirtyRow As DataGridViewRow
        Private _syncing, _fitting As Boolean
        Friend EditCell As DataGridViewCell
        ''' <summary>True while rows are removed or swapped: the current cell's moves then raise no activation events.</summary>
        Friend Removing As Boolean
        Private _inDataError As Boolean
        Private _list As IBindingList
        Private _pendingCell As DataGridViewCell
        Private _trimming As Boolean


        Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)
        Public Event InitializeRow As EventHandler(Of InitializeRowEventArgs)
        Public Event AfterRowActivate As EventHandler
        Public Event AfterCellActivate As EventHandler
        Public Event ClickCell As EventHandler(Of ClickCellEventArgs)
        Public Event AfterCellUpdate As EventHandler(Of CellEventArgs)
        Public Event AfterCellCancelUpdate As EventHandler(Of CellEventArgs)
        Public Event AfterRowUpdate As EventHandler(Of RowEventArgs)
        Public Event BeforeCellDeactivate As CancelEventHandler
        Public Event CellDataError As EventHandler(Of CellDataErrorEventArgs)

        Public Sub New()
            _layout = New UltraGridLayout(Me)
            _rows = New RowsCollection(Me)
            _selected = New Selected(Me)
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToOrderColumns = False
            AllowUserToResizeRows = False
            RowHeadersVisible = False
            EnableHeadersVisualStyles = False
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
            BackgroundColor = SystemColors.Window
            AddHandler VerticalScrollBar.VisibleChanged, Sub() FitColumns()
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return _layout
            End Get
        End Property
        Public Shadows ReadOnly Property Rows As RowsCollection
            Get
                Return _rows
            End Get
        End Property
        Friend ReadOnly Property Rows0 As DataGridViewRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property
        Public ReadOnly Property Selected As Selected
            Get
                Return _selected
            End Get
        End Property
        ''' <summary>
        ''' Only stored; the grid's drawing does not follow it as UltraGrid's does.
        ''' </summary>
        Public Property UseOsThemes As DefaultableBoolean
        Friend ReadOnly Property Layout0Band As UltraGridBand
            Get
                Return _layout.BandList.Item(0)
            End Get
        End Property

        ''' <summary>Binds the data (a DataSet or DataViewManager shows its first table), then raises InitializeLayout and InitializeRow per row.</summary>
        Public Shadows Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                _binding = True
                Try
                    If BindingContext Is Nothing Then BindingContext = New BindingContext()
                    Dim ds As DataSet = TryCast(value, DataSet)
                    If TypeOf value Is DataViewManager Then ds = DirectCast(value, DataViewManager).DataSet
                    MyBase.DataSource = Nothing
                    MyBase.DataMember = If(ds IsNot Nothing AndAlso ds.Tables.Count > 0, ds.Tables(0).TableName, "")
                    ApplyLayout()
                    MyBase.DataSource = value
                    SyncColumns()
                    HookList()

                Finally
                    _binding = False
                End Try
                _lastRow = Nothing
                _lastCell = Nothing
                RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs())
                SyncColumns()
                ApplyLayout()
                InitializeRows(0, MyBase.Rows.Count)
            End Set
        End Property

        ''' <summary>Mono's DataGridView adds a second row for an item added to a bound list once the item is committed; that
        ''' row holds no item (it lies past the end of the list) and is removed after each change of the list.</summary>
        Private Sub HookList()
            If _list IsNot Nothing Then RemoveHandler _list.ListChanged, AddressOf TrimSurplusRows
            _list = Nothing
            If MyBase.DataSource Is Nothing OrElse BindingContext Is Nothing Then Return
            Dim cm As CurrencyManager = TryCast(BindingContext(MyBase.DataSource, MyBase.DataMember), CurrencyManager)
            _list = TryCast(cm?.List, IBindingList)
            If _list IsNot Nothing Then AddHandler _list.ListChanged, AddressOf TrimSurplusRows
        End Sub

        Private Sub TrimSurplusRows(sender As Object, e As ListChangedEventArgs)
            If _trimming OrElse _list Is Nothing Then Return
            _trimming = True
            Removing = True
            Try
                Dim last As Integer = MyBase.Rows.Count - If(AllowUserToAddRows, 2, 1)
                For i As Integer = last To _list.Count Step -1
                    MyBase.Rows.RemoveAt(i)
                Next
                ' the template row too is gone once the list has emptied: it is put back
                If AllowUserToAddRows AndAlso NewRowIndex < 0 Then
                    MyBase.AllowUserToAddRows = False
                    MyBase.AllowUserToAddRows = True
                End If
            Catch ex As InvalidOperationException
            Finally
                Removing = False
                _trimming = False
            End Try
        End Sub

        Friend Shared Function ColumnOf(c As DataGridViewColumn) As UltraGridColumn
            Return If(c Is Nothing, Nothing, TryCast(c.Tag, UltraGridColumn))
        End Function

        Friend Shared Function CellOf(c As DataGridViewCell) As UltraGridCell
            If c Is Nothing OrElse c.RowIndex < 0 Then Return Nothing
            Dim w As UltraGridCell = TryCast(c.Tag, UltraGridCell)
            If w Is Nothing Then
                w = New UltraGridCell(c)
                c.Tag = w
            End If
            Return w
        End Function

        Friend Function FindColumn(key As String) As DataGridViewColumn
            For Each c As DataGridViewColumn In Columns
                If String.Equals(c.DataPropertyName, key, StringComparison.OrdinalIgnoreCase) OrElse
                   String.Equals(c.Name, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        ''' <summary>Gives every bound column its UltraGridColumn of band 0 (made for new keys) and pushes the settings.</summary>
        Private Sub SyncColumns()
            Dim band As UltraGridBand = Layout0Band
            For Each c As DataGridViewColumn In Columns
                Dim key As String = If(c.DataPropertyName <> "", c.DataPropertyName, c.Name)
                Dim uc As UltraGridColumn = band.Columns.GetOrAdd(key)
                uc.Col = c
                c.Tag = uc
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            _syncing = True
            Try
                For Each c As DataGridViewColumn In Columns
                    ColumnOf(c)?.Push()
                Next
            Finally
                _syncing = False
            End Try
            ApplyPositions()
            FitColumns()
            ' a DataSet's child tables (the first relation of each level) give the keys of bands 1, 2 ...; their
            ' rows are not shown here, but the callers' layout settings for them find their columns
            Dim ds As DataSet = TryCast(_dataSource, DataSet)
            If TypeOf _dataSource Is DataViewManager Then ds = DirectCast(_dataSource, DataViewManager).DataSet
            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
                Dim t As DataTable = ds.Tables(0)
                For level As Integer = 1 To 4
                    If t.ChildRelations.Count = 0 Then Exit For
                    t = t.ChildRelations(0).ChildTable
                    For Each dc As DataColumn In t.Columns
                        _layout.Bands(level).Columns.GetOrAdd(dc.ColumnName)
                    Next
                Next
            End If
        End Sub

        ''' <summary>The visible columns in display order.</summary>
        Friend Function VisibleColumns() As List(Of DataGridViewColumn)
            Return Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
        End Function

        Friend ReadOnly Property Fits As Boolean
            Get
                Return _layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            End Get
        End Property

        ''' <summary>ResizeAllColumns: shares the client width among the visible columns in proportion to their set widths.</summary>
        Friend Sub FitColumns()
            If _syncing OrElse _fitting OrElse Not Fits Then Return
            Dim vis As List(Of DataGridViewColumn) = VisibleColumns()
            If vis.Count = 0 Then Return
            Dim avail As Integer = ClientSize.Width - If(RowHeadersVisible, RowHeadersWidth, 0) - If(VerticalScrollBar.Visible, VerticalScrollBar.Width, 0) - 2
            If avail < vis.Count * 5 Then Return
            Dim weights As List(Of Integer) = vis.Select(Function(c) WidthWeight(c)).ToList()
            Dim total As Integer = weights.Sum()
            _fitting = True
            Try
                Dim used As Integer = 0
                For i As Integer = 0 To vis.Count - 1
                    Dim w As Integer = If(i = vis.Count - 1, avail - used, CInt(Math.Floor(avail * weights(i) / total)))
                    w = Math.Max(5, w)
                    If vis(i).Width <> w Then vis(i).Width = w
                    used += w
                Next
            Finally
                _fitting = False
            End Try
        End Sub

        Private Shared Function WidthWeight(c As DataGridViewColumn) As Integer
            Dim uc As UltraGridColumn = ColumnOf(c)
            Return If(uc IsNot Nothing AndAlso uc.SetWidth > 0, uc.SetWidth, 100)
        End Function

        Protected Overrides Sub OnClientSizeChanged(e As EventArgs)
            MyBase.OnClientSizeChanged(e)
            FitColumns()
        End Sub

        ''' <summary>Orders the columns as UltraGrid does: the data's order, then each VisiblePosition placement in turn moves its
        ''' column to that position. Every column then gets its place as DisplayIndex, from the first.</summary>
        Friend Sub ApplyPositions()
            Dim order As List(Of DataGridViewColumn) = Columns.Cast(Of DataGridViewColumn)().OrderBy(Function(c) c.Index).ToList()
            For Each uc As UltraGridColumn In Layout0Band.Moves
                Dim dc As DataGridViewColumn = order.FirstOrDefault(Function(c) ColumnOf(c) Is uc)
                If dc Is Nothing Then Continue For
                order.Remove(dc)
                order.Insert(Math.Max(0, Math.Min(uc.Header.VisiblePosition, order.Count)), dc)
            Next
            If Enumerable.Range(0, order.Count).All(Function(i) order(i).DisplayIndex = i) Then Return
            For i As Integer = 0 To order.Count - 1
                Try
                    ' each column in turn is put past all the others: Mono's DataGridView renumbers the columns after
                    ' each change and orders equal numbers at random, so only a number no other column holds is safe
                    order(i).DisplayIndex = order.Count + i
                Catch ex As ArgumentOutOfRangeException
                    order(i).DisplayIndex = i
                Catch ex As InvalidOperationException
                End Try
            Next
        End Sub

        ''' <summary>Maps the layout settings (override, appearances, sizing) onto the DataGridView.</summary>
        Private Sub ApplyLayout()
            Dim o As UltraGridOverride = _layout.Override
            Dim band As UltraGridBand = Layout0Band
            If ColumnHeadersVisible <> band.ColHeadersVisible Then ColumnHeadersVisible = band.ColHeadersVisible
            RowHeadersVisible = (o.RowSelectors = DefaultableBoolean.True)
            Dim rowSelect As Boolean = (o.CellClickAction = CellClickAction.RowSelect OrElse band.Override.CellClickAction = CellClickAction.RowSelect)
            Dim mode As DataGridViewSelectionMode = If(rowSelect OrElse o.SelectTypeCell = SelectType.None, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            If SelectionMode <> mode Then SelectionMode = mode
            MultiSelect = (o.SelectTypeRow = SelectType.Extended)
            EditMode = If(rowSelect, DataGridViewEditMode.EditProgrammatically, DataGridViewEditMode.EditOnKeystrokeOrF2)
            Dim addNew As Boolean = (o.AllowAddNew = AllowAddNew.TemplateOnTop OrElse o.AllowAddNew = AllowAddNew.TemplateOnBottom)
            If AllowUserToAddRows <> addNew Then AllowUserToAddRows = addNew
            AllowUserToResizeColumns = (o.AllowColSizing <> AllowColSizing.None)
            If _layout.BorderStyle = UIElementBorderStyle.None Then MyBase.BorderStyle = BorderStyle.None
            CellBorderStyle = If(o.BorderStyleCell = UIElementBorderStyle.None,
                                 If(o.BorderStyleRow = UIElementBorderStyle.None, DataGridViewCellBorderStyle.None, DataGridViewCellBorderStyle.SingleHorizontal),
                                 DataGridViewCellBorderStyle.Single)
            Dim back As Color = _layout.Appearance.BackColor
            If Not back.IsEmpty AndAlso back.A = 255 Then BackgroundColor = back
            If Not back.IsEmpty AndAlso back.A < 255 AndAlso BackColor <> back Then BackColor = back
            Dim gridCol As Color = Pick(o.RowAppearance.BorderColor, o.CellAppearance.BorderColor)
            If Not gridCol.IsEmpty AndAlso gridCol.A = 255 Then GridColor = gridCol
            Dim cellFont As Font = _layout.Appearance.FontData.Resolve(Font)
            If o.RowAppearance.FontData.IsSet Then cellFont = o.RowAppearance.FontData.Resolve(cellFont)
            If o.CellAppearance.FontData.IsSet Then cellFont = o.CellAppearance.FontData.Resolve(cellFont)
            If Not DefaultCellStyle.Font Is cellFont Then DefaultCellStyle.Font = cellFont
            Dim hs As DataGridViewCellStyle = ColumnHeadersDefaultCellStyle
            Dim ha As Appearance = o.HeaderAppearance
            Dim hb As Color = Pick(band.Override.HeaderAppearance.BackColor, ha.BackColor, SystemColors.Control)
            If hb.A = 255 Then hs.BackColor = hb
            hs.ForeColor = Pick(band.Override.HeaderAppearance.ForeColor, ha.ForeColor, SystemColors.ControlText)
            hs.Font = ha.FontData.Resolve(cellFont)
            Dim multi As Boolean = (o.CellMultiLine = DefaultableBoolean.True OrElse o.RowSizing = RowSizing.AutoFree)
            Dim rowsMode As DataGridViewAutoSizeRowsMode = If(multi, DataGridViewAutoSizeRowsMode.AllCells, DataGridViewAutoSizeRowsMode.None)
            If AutoSizeRowsMode <> rowsMode Then AutoSizeRowsMode = rowsMode
            If multi Then DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' Mono draws no line of text that its cell cannot hold whole: headers and rows are as tall as their largest font
            Dim vis As List(Of DataGridViewColumn) = VisibleColumns()
            Dim headH As Integer = Math.Max(1, band.ColHeaderLines) * vis.Select(Function(c) If(c.HeaderCell.Style.Font, hs.Font).Height).DefaultIfEmpty(hs.Font.Height).Max() + 8
            If ColumnHeadersHeight <> headH Then ColumnHeadersHeight = headH
            Dim h As Integer = vis.Select(Function(c) If(c.DefaultCellStyle.Font, cellFont).Height).DefaultIfEmpty(cellFont.Height).Max() + 8
            If RowTemplate.Height <> h Then
                RowTemplate.Height = h
                RowTemplate.MinimumHeight = h
                If Not _binding Then
                    For Each r As DataGridViewRow In MyBase.Rows
                        If Not multi OrElse r.Height < h Then r.Height = h
                    Next
                End If
            End If
            FitColumns()
        End Sub

        Private Sub InitializeRows(first As Integer, count As Integer)
            If InitializeRowEvent Is Nothing Then Return
            For i As Integer = first To Math.Min(first + count, MyBase.Rows.Count) - 1
                Dim r As DataGridViewRow = MyBase.Rows(i)
                If Not r.IsNewRow Then RaiseEvent InitializeRow(Me, New InitializeRowEventArgs(UltraGridRow.Wrap(r)))
            Next
        End Sub

        Protected Overrides Sub OnRowsAdded(e As DataGridViewRowsAddedEventArgs)
            MyBase.OnRowsAdded(e)
            If Not _binding Then InitializeRows(e.RowIndex, e.RowCount)
        End Sub

        Protected Overrides Sub OnDataBindingComplete(e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            If Not _binding AndAlso e.ListChangedType = ListChangedType.Reset Then
                SyncColumns()
                InitializeRows(0, MyBase.Rows.Count)
            End If
        End Sub

        Friend Sub SetRowHidden(r As DataGridViewRow, hidden As Boolean)
            If r.Visible = Not hidden Then Return
            Try
                If hidden AndAlso CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex = r.Index Then CurrentCell = Nothing
                r.Visible = Not hidden
            Catch ex As InvalidOperationException
                ' the data source's current row cannot be hidden
            End Try
        End Sub

        ''' <summary>Makes the row active on its first visible cell (binding leaves the current cell where the data
        ''' source put it, often in the id column InitializeLayout hides). A row that already holds the current cell but
        ''' was not activated since the binding is reported as activated now; a row selected before stays selected.</summary>
        Friend Sub ActivateRow(r As DataGridViewRow)
            If r Is Nothing OrElse r.Index < 0 OrElse Not r.Visible Then Return
            Dim col As DataGridViewColumn = VisibleColumns().FirstOrDefault()
            If col Is Nothing Then Return
            Dim wasSelected As Boolean = r.Selected
            Try
                CurrentCell = r.Cells(col.Index)
            Catch ex As InvalidOperationException
            End Try
            If CurrentCell Is Nothing OrElse CurrentCell.OwningRow IsNot r Then Return
            ReportActivation(CurrentCell)
            If wasSelected AndAlso Not r.Selected Then r.Selected = True
        End Sub

        ''' <summary>
        ''' Read-only in this stub, whereas UltraGrid lets a row be made active by setting
        ''' ActiveRow; here UltraGridRow.Activate does that.
        ''' </summary>
        Public ReadOnly Property ActiveRow As UltraGridRow
            Get
                If CurrentCell IsNot Nothing Then Return UltraGridRow.Wrap(CurrentCell.OwningRow)
                Return UltraGridRow.Wrap(CurrentRow)
            End Get
        End Property

        Public Property ActiveCell As UltraGridCell
            Get
                Return CellOf(CurrentCell)
            End Get
            Set(value As UltraGridCell)
                Try
                    CurrentCell = If(value Is Nothing, Nothing, value.C)
                Catch ex As InvalidOperationException
                Catch ex As ArgumentOutOfRangeException When value.C.OwningRow.IsNewRow AndAlso NewRowIndex >= 0
                    ' leaving the current cell removed a line (a handler deletes empty ones), so the template row moved up
                    CurrentCell = MyBase.Rows(NewRowIndex).Cells(value.C.ColumnIndex)
                End Try
            End Set
        End Property

        Public Function GetRow(which As ChildRow) As UltraGridRow
            Dim n As Integer = _rows.Count
            If n = 0 Then Return Nothing
            Return _rows(If(which = ChildRow.First, 0, n - 1))
        End Function

        ''' <summary>
        ''' A Sub here, where UltraGrid's PerformAction returns whether the action was carried out;
        ''' FirstRowInBand and FirstRowInGrid (and the two last-row actions) act alike because only
        ''' band 0 holds rows.
        ''' </summary>
        Public Sub PerformAction(action As UltraGridAction)
            Select Case action
                Case UltraGridAction.EnterEditMode
                    BeginEdit(False)
                Case UltraGridAction.ExitEditMode
                    EndEdit()
                Case UltraGridAction.FirstRowInBand, UltraGridAction.FirstRowInGrid
                    For i As Integer = 0 To _rows.Count - 1
                        If MyBase.Rows(i).Visible Then ActivateRow(MyBase.Rows(i)) : Exit For
                    Next
                Case UltraGridAction.LastRowInBand, UltraGridAction.LastRowInGrid
                    For i As Integer = _rows.Count - 1 To 0 Step -1
                        If MyBase.Rows(i).Visible Then ActivateRow(MyBase.Rows(i)) : Exit For
                    Next
                Case UltraGridAction.LastColumn
                    Dim col As DataGridViewColumn = VisibleColumns().LastOrDefault()
                    If col IsNot Nothing AndAlso CurrentCell IsNot Nothing Then CurrentCell = CurrentCell.OwningRow.Cells(col.Index)
                Case UltraGridAction.PrevCell
                    If CurrentCell Is Nothing Then Return
                    Dim vis As List(Of DataGridViewColumn) = VisibleColumns()
                    Dim k As Integer = vis.IndexOf(CurrentCell.OwningColumn)
                    If k > 0 Then
                        CurrentCell = CurrentCell.OwningRow.Cells(vis(k - 1).Index)
                    ElseIf CurrentCell.RowIndex > 0 AndAlso vis.Count > 0 Then
                        CurrentCell = MyBase.Rows(CurrentCell.RowIndex - 1).Cells(vis(vis.Count - 1).Index)
                    End If
            End Select
        End Sub

        ''' <summary>Entering the template add row of a bound grid adds nothing to the data source: the row is added when an
        ''' edit of it is committed (CommitTemplateEdit), as UltraGrid does.</summary>
        Protected Overrides Sub OnUserAddedRow(e As DataGridViewRowEventArgs)
            If _dataSource Is Nothing Then MyBase.OnUserAddedRow(e)
        End Sub

        ''' <summary>Ends the edit of the current cell. The edit of a template add row cell of a bound grid becomes a new row of the
        ''' data source holding the typed value; that row's cell becomes current and AfterCellUpdate is raised for it as for a
        ''' cell in edit mode. The new row is committed when the row is left or the data updated.</summary>
        Public Shadows Function EndEdit() As Boolean
            If CommitTemplateEdit() Then Return True
            Return MyBase.EndEdit()
        End Function

        Private Function CommitTemplateEdit() As Boolean
            Dim c As DataGridViewCell = CurrentCell
            If c Is Nothing OrElse _dataSource Is Nothing OrElse Not IsCurrentCellInEditMode OrElse Not c.OwningRow.IsNewRow Then Return False
            Dim prop As String = c.OwningColumn.DataPropertyName
            Dim cm As CurrencyManager = TryCast(BindingContext(MyBase.DataSource, MyBase.DataMember), CurrencyManager)
            If prop = "" OrElse cm Is Nothing Then Return False
            Dim typed As String = Convert.ToString(c.EditedFormattedValue)
            Dim colIndex As Integer = c.ColumnIndex
            ' the placeholder's edit is dropped and the data row added without raising the grid's events for the rows
            ' Mono's DataGridView swaps in between
            Removing = True
            Try
                MyBase.CancelEdit()
                MyBase.EndEdit()
                cm.AddNew()
            Finally
                Removing = False
            End Try
            Dim drv As DataRowView = TryCast(cm.Current, DataRowView)
            If drv Is Nothing Then Return True
            Dim t As Type = drv.Row.Table.Columns(prop).DataType
            drv(prop) = If(typed = "", CObj(DBNull.Value), Convert.ChangeType(typed, t, Globalization.CultureInfo.CurrentCulture))
            Dim r As DataGridViewRow = MyBase.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(x) x.DataBoundItem Is drv)
            If r Is Nothing Then Return True
            CurrentCell = r.Cells(colIndex)
            _dirtyRow = r
            EditCell = r.Cells(colIndex)
            Try
                RaiseEvent AfterCellUpdate(Me, New CellEventArgs(CellOf(r.Cells(colIndex))))
            Finally
                EditCell = Nothing
            End Try
            Return True
        End Function

        ''' <summary>Commits the cell being edited and the current row to the data source.</summary>
        Public Sub UpdateData()
            EndEdit()
            If _dataSource IsNot Nothing AndAlso BindingContext IsNot Nothing Then
                Try
                    BindingContext(MyBase.DataSource, MyBase.DataMember).EndCurrentEdit()
                Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is ArgumentException
                End Try
            End If
        End Sub

        Public Sub BeginUpdate()
            _updating += 1
            SuspendLayout()
        End Sub
        Public Sub EndUpdate()
            If _updating > 0 Then _updating -= 1
            ResumeLayout()
            If _updating = 0 Then ApplyLayout() : Invalidate()
        End Sub

        Public Overrides Sub Refresh()
            ApplyLayout()
            MyBase.Refresh()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            ApplyLayout()
        End Sub

        ''' <summary>A grid whose appearance is transparent shows what lies beneath it, as its parent paints it.</summary>
        Protected Overrides Sub PaintBackground(graphics As Graphics, clipBounds As Rectangle, gridBounds As Rectangle)
            If BackColor.A < 255 Then MyBase.OnPaintBackground(New PaintEventArgs(graphics, clipBounds)) Else MyBase.PaintBackground(graphics, clipBounds, gridBounds)
        End Sub

        ''' <summary>Row and cell colours from the override appearances, the row's and the cell's own; a row no appearance
        ''' colours is transparent in a transparent grid.</summary>
        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim o As UltraGridOverride = _layout.Override
            Dim bo As UltraGridOverride = Layout0Band.Override
            Dim r As DataGridViewRow = MyBase.Rows(e.RowIndex)
            Dim rw As UltraGridRow = TryCast(r.Tag, UltraGridRow)
            Dim cw As UltraGridCell = TryCast(r.Cells(e.ColumnIndex).Tag, UltraGridCell)
            Dim uc As UltraGridColumn = ColumnOf(Columns(e.ColumnIndex))
            Dim isCurrent As Boolean = CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex = e.RowIndex
            Dim layers As New List(Of Appearance) From {o.RowAppearance, bo.RowAppearance}
            If e.RowIndex Mod 2 = 1 Then layers.Add(o.RowAlternateAppearance)
            If r.IsNewRow Then layers.Add(o.TemplateAddRowAppearance)
            If isCurrent AndAlso SelectionMode = DataGridViewSelectionMode.CellSelect Then layers.Add(o.ActiveRowAppearance)
            layers.Add(uc?.PeekCellAppearance)
            layers.Add(rw?.PeekAppearance)
            layers.Add(cw?.PeekAppearance)
            Dim arr As Appearance() = layers.ToArray()
            Dim back As Color = Layer(arr, Function(a) a.BackColor, Function(c) Not c.IsEmpty AndAlso c.A = 255, Color.Empty)
            Dim fore As Color = Layer(arr, Function(a) a.ForeColor, Function(c) Not c.IsEmpty, Color.Empty)
            If Not back.IsEmpty Then e.CellStyle.BackColor = back Else If BackColor.A < 255 Then e.CellStyle.BackColor = BackColor
            If Not fore.IsEmpty Then e.CellStyle.ForeColor = fore
            Dim sel As Appearance() = {o.SelectedRowAppearance, bo.SelectedRowAppearance,
                                       If(SelectionMode = DataGridViewSelectionMode.CellSelect, o.ActiveCellAppearance, Nothing)}
            Dim sb As Color = Layer(sel, Function(a) a.BackColor, Function(c) Not c.IsEmpty AndAlso c.A = 255, Color.Empty)
            Dim sf As Color = Layer(sel, Function(a) a.ForeColor, Function(c) Not c.IsEmpty, Color.Empty)
            If Not sb.IsEmpty Then e.CellStyle.SelectionBackColor = sb
            If Not sf.IsEmpty Then e.CellStyle.SelectionForeColor = sf
            If bo.SelectedRowAppearance.FontData.IsSet AndAlso r.Selected Then e.CellStyle.Font = bo.SelectedRowAppearance.FontData.Resolve(e.CellStyle.Font)
        End Sub

        ''' <summary>Mono sizes a row to its text alone, too small for the text to be drawn inside the cell's borders: a row
        ''' keeps at least the height its fonts need (ApplyLayout).</summary>
        Protected Overrides Sub OnRowHeightChanged(e As DataGridViewRowEventArgs)
            If e.Row.Index >= 0 AndAlso e.Row.Height < RowTemplate.MinimumHeight Then e.Row.Height = RowTemplate.MinimumHeight : Return
            MyBase.OnRowHeightChanged(e)
        End Sub

        ''' <summary>Mono paints every cell white before its own colour: in a transparent grid only a coloured cell paints its
        ''' background (OnCellPainting).</summary>
        Protected Overrides Sub OnRowPrePaint(e As DataGridViewRowPrePaintEventArgs)
            MyBase.OnRowPrePaint(e)
            If BackColor.A < 255 Then e.PaintParts = e.PaintParts And Not DataGridViewPaintParts.Background
        End Sub

        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If BackColor.A < 255 AndAlso e.RowIndex >= 0 AndAlso e.CellStyle.BackColor.A > 0 Then
                Using b As New SolidBrush(e.CellStyle.BackColor)
                    e.Graphics.FillRectangle(b, e.CellBounds)
                End Using
            End If
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If CurrentCell Is Nothing OrElse _binding OrElse Removing Then Return
            ReportActivation(CurrentCell)
        End Sub

        ''' <summary>AfterRowActivate / AfterCellActivate for a row / cell not reported active before.</summary>
        Private Sub ReportActivation(c As DataGridViewCell)
            Dim r As DataGridViewRow = c.OwningRow
            If r IsNot _lastRow Then
                _lastRow = r
                RaiseEvent AfterRowActivate(Me, EventArgs.Empty)
            End If
            If c IsNot _lastCell Then
                _lastCell = c
                RaiseEvent AfterCellActivate(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnCellClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                RaiseEvent ClickCell(Me, New ClickCellEventArgs(CellOf(MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex))))
            End If
        End Sub

        Protected Overrides Sub OnCellEnter(e As DataGridViewCellEventArgs)
            Try
                MyBase.OnCellEnter(e)
            Catch ex As ArgumentOutOfRangeException
            End Try
        End Sub

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            If Not e.Cancel Then EditCell = MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex)
        End Sub

        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            Dim pending As DataGridViewCell = _pendingCell
            _pendingCell = Nothing
            If pending IsNot Nothing AndAlso pending.DataGridView Is Me AndAlso pending.RowIndex >= 0 Then
                EditCell = pending
                Try
                    RaiseEvent AfterCellUpdate(Me, New CellEventArgs(CellOf(pending)))
                Finally
                    EditCell = Nothing
                End Try
            End If
            EditCell = Nothing
            MyBase.OnCellEndEdit(e)
        End Sub

        Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse _binding Then Return
            Dim r As DataGridViewRow = MyBase.Rows(e.RowIndex)
            _dirtyRow = r
            ' a value the user typed is reported once the edit has ended (OnCellEndEdit), the cell still counting as in
            ' edit mode; the handler may then move the current cell or update the data without committing it again
            If EditCell IsNot Nothing AndAlso EditCell Is r.Cells(e.ColumnIndex) Then
                _pendingCell = EditCell
                Return
            End If
            RaiseEvent AfterCellUpdate(Me, New CellEventArgs(CellOf(r.Cells(e.ColumnIndex))))
        End Sub

        Protected Overrides Sub OnRowValidated(e As DataGridViewCellEventArgs)
            MyBase.OnRowValidated(e)
            If _dirtyRow IsNot Nothing AndAlso e.RowIndex >= 0 AndAlso e.RowIndex < MyBase.Rows.Count AndAlso MyBase.Rows(e.RowIndex) Is _dirtyRow Then
                _dirtyRow = Nothing
                RaiseEvent AfterRowUpdate(Me, New RowEventArgs(UltraGridRow.Wrap(MyBase.Rows(e.RowIndex))))
            End If
        End Sub

        Protected Overrides Sub OnCellLeave(e As DataGridViewCellEventArgs)
            ' Mono's DataGridView looks the cell up by the indexes it held before rows moved, which may no longer exist
            Try
                MyBase.OnCellLeave(e)
            Catch ex As ArgumentOutOfRangeException
            End Try
            If _binding OrElse Removing OrElse e.RowIndex < 0 Then Return
            ' a cell of a row Mono has already replaced is gone: there is nothing to deactivate
            If CurrentCell Is Nothing OrElse CurrentCell.OwningRow.DataGridView IsNot Me Then Return
            ' The handler's Cancel is never read, so the cell is left even when a handler cancels,
            ' unlike UltraGrid, where cancelling keeps the cell active.
            RaiseEvent BeforeCellDeactivate(Me, New CancelEventArgs())
        End Sub

        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            ' a handler that leaves edit mode commits again: that second failure is only dropped
            If _inDataError Then
                e.ThrowException = False
                Return
            End If
            _inDataError = True
            Try
                RaiseDataError(e)
            Finally
                _inDataError = False
            End Try
        End Sub

        Private Sub RaiseDataError(e As DataGridViewDataErrorEventArgs)
            Dim a As New CellDataErrorEventArgs()
            RaiseEvent CellDataError(Me, a)
            e.ThrowException = False
            If a.RestoreOriginalValue Then CancelEdit()
            e.Cancel = a.StayInEditMode
        End Sub

        ''' <summary>Enter commits an edit and stays on the row; Escape cancels an edit (AfterCellCancelUpdate).</summary>
        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            If keyData = Keys.Escape AndAlso IsCurrentCellInEditMode Then
                Dim cell As UltraGridCell = ActiveCell
                CancelEdit()
                EndEdit()
                RaiseEvent AfterCellCancelUpdate(Me, New CellEventArgs(cell))
                Return True
            End If
            If keyData = Keys.Enter Then
                If IsCurrentCellInEditMode Then EndEdit()
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            If e.KeyCode = Keys.Enter Then Return True
            Return MyBase.ProcessDataGridViewKey(e)
        End Function
    End Class

End Namespace
