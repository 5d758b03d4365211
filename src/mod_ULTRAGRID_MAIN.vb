Option Strict Off
Option Explicit On

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Grid helpers shared by the list and report forms: column layout of band 0, row selection by
''' index, value or text, navigation by the up/down/page buttons, and expanding or collapsing the
''' rows. Selecting a row clears the other selected rows, selects and activates it (so the form's
''' AfterRowActivate runs) and scrolls it into view.
''' </summary>
Public Module mod_ULTRAGRID_MAIN

    '---------------------------------------------------------------------------------------------
    ' COLUMNS
    '---------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Hides every column of band 0 and makes it read-only, so that only the columns set afterwards
    ''' with mod_ultra_grid_SetAppereanceOfColumn are shown.
    ''' </summary>
    Public Sub mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(ByVal inGrid As UltraGrid)
        For Each col As UltraGridColumn In inGrid.DisplayLayout.Bands(0).Columns
            col.Hidden = True
            col.CellActivation = Activation.NoEdit
        Next
    End Sub

    ''' <summary>
    ''' Shows one column of band 0: column key, header text, display format ("" for none), width,
    ''' header and cell alignment, and its position among the visible columns.
    ''' </summary>
    Public Sub mod_ultra_grid_SetAppereanceOfColumn(ByVal inGrid As UltraGrid, ByVal inColumnKey As String, ByVal inCaption As String,
                                                    ByVal inFormat As String, ByVal inWidth As Integer,
                                                    Optional ByVal inHeaderAlign As HAlign = HAlign.Default, Optional ByVal inCellAlign As HAlign = HAlign.Default, Optional ByVal inVisiblePosition As Integer = 0)
        Dim col As UltraGridColumn = inGrid.DisplayLayout.Bands(0).Columns(inColumnKey)
        col.Hidden = False
        col.Header.Caption = inCaption
        col.Format = inFormat
        col.Width = inWidth
        col.Header.Appearance.TextHAlign = inHeaderAlign
        col.CellAppearance.TextHAlign = inCellAlign
        col.Header.VisiblePosition = inVisiblePosition
    End Sub

    '---------------------------------------------------------------------------------------------
    ' ROW SELECTION
    '---------------------------------------------------------------------------------------------
    Private Sub SelectGridRow(ByVal inGrid As UltraGrid, ByVal inRow As UltraGridRow)
        inGrid.Selected.Rows.Clear()
        inRow.Selected = True
        inRow.Activate()
        inGrid.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(inRow)
    End Sub

    Private Function CellText(ByVal inRow As UltraGridRow, ByVal inColumnKey As String) As String
        Return mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells(inColumnKey).Value).Trim
    End Function

    ''' <summary>
    ''' Selects the first row whose cell text equals the value's text (ignoring case and surrounding
    ''' spaces). False, with the selection unchanged, when no row has it.
    ''' </summary>
    Private Function SelectFirstRowWithValue(ByVal inGrid As UltraGrid, ByVal inColumnKey As String, ByVal inValue As Object) As Boolean
        Dim searched As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inValue).Trim
        For i As Integer = 0 To inGrid.Rows.Count - 1
            If String.Equals(CellText(inGrid.Rows(i), inColumnKey), searched, StringComparison.CurrentCultureIgnoreCase) Then
                SelectGridRow(inGrid, inGrid.Rows(i))
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Selects the row at the index. An index past the last row selects the last row (e.g. after the
    ''' last row was deleted), a negative one the first; an empty grid is left as it is.
    ''' </summary>
    Public Function mod_ultra_grid_SelectRow(ByVal inGrid As UltraGrid, ByVal inRowIndex As Integer) As Boolean
        If inGrid.Rows.Count = 0 Then Return False
        If inRowIndex > inGrid.Rows.Count - 1 Then inRowIndex = inGrid.Rows.Count - 1
        If inRowIndex < 0 Then inRowIndex = 0
        SelectGridRow(inGrid, inGrid.Rows(inRowIndex))
        Return True
    End Function

    ''' <summary>
    ''' Selects the row whose column holds the value (e.g. the id of a saved record).
    ''' </summary>
    Public Function mod_ultra_grid_SelectRow(ByVal inGrid As UltraGrid, ByVal inColumnKey As String, ByVal inValue As Object) As Boolean
        Return SelectFirstRowWithValue(inGrid, inColumnKey, inValue)
    End Function

    Public Function mod_ultra_grid_SelectRow_ByIndex(ByVal inGrid As UltraGrid, ByVal inRowIndex As Integer) As Boolean
        Return mod_ultra_grid_SelectRow(inGrid, inRowIndex)
    End Function

    Public Function mod_ultra_grid_SelectRow_ByValue(ByVal inGrid As UltraGrid, ByVal inColumnKey As String, ByVal inValue As Object) As Boolean
        Return SelectFirstRowWithValue(inGrid, inColumnKey, inValue)
    End Function

    ''' <summary>
    ''' True when a row with the value (code, barcode) was found and selected.
    ''' </summary>
    Public Function mod_ultra_grid_SelectRow_WithResult(ByVal inGrid As UltraGrid, ByVal inColumnKey As String, ByVal inValue As Object) As Boolean
        Return SelectFirstRowWithValue(inGrid, inColumnKey, inValue)
    End Function

    ''' <summary>
    ''' Selects the first row whose column text starts with the typed text, ignoring case. Empty text
    ''' matches the first row.
    ''' </summary>
    Public Function mod_ultra_grid_SelectRow_By_StartText(ByVal inGrid As UltraGrid, ByVal inColumnKey As String, ByVal inText As String) As Boolean
        If inText Is Nothing Then inText = ""
        For i As Integer = 0 To inGrid.Rows.Count - 1
            If CellText(inGrid.Rows(i), inColumnKey).StartsWith(inText.Trim, StringComparison.CurrentCultureIgnoreCase) Then
                SelectGridRow(inGrid, inGrid.Rows(i))
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Selects the first row whose column text starts with that letter or a similar one: case is
    ''' ignored and the Croatian letters count as their plain ones (C, Č and Ć alike). A key that
    ''' starts no row leaves the selection as it is.
    ''' </summary>
    Public Function mod_ultra_grid_SelectRow_ByFirstLetter(ByVal inGrid As UltraGrid, ByVal inColumnKey As String, ByVal inLetter As String) As Boolean
        If inLetter Is Nothing OrElse inLetter = "" Then Return False
        Dim letter As String = mod_FORMAT_TEXT.mod_text_format_CORRECT_CROATIAN_LETTERS(inLetter.Substring(0, 1)).ToUpper
        For i As Integer = 0 To inGrid.Rows.Count - 1
            Dim text As String = CellText(inGrid.Rows(i), inColumnKey)
            If text <> "" AndAlso mod_FORMAT_TEXT.mod_text_format_CORRECT_CROATIAN_LETTERS(text.Substring(0, 1)).ToUpper = letter Then
                SelectGridRow(inGrid, inGrid.Rows(i))
                Return True
            End If
        Next
        Return False
    End Function

    Public Function mod_ultra_grid_SelectRow_First(ByVal inGrid As UltraGrid) As Boolean
        Return mod_ultra_grid_SelectRow(inGrid, 0)
    End Function

    Public Function mod_ultra_grid_SelectRow_Last(ByVal inGrid As UltraGrid) As Boolean
        Return mod_ultra_grid_SelectRow(inGrid, inGrid.Rows.Count - 1)
    End Function

    '---------------------------------------------------------------------------------------------
    ' NAVIGATION BUTTONS
    '---------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Moves the selection by the pressed button's Name: UltraButton_up and UltraButton_down one
    ''' row, UltraButton_page_up and UltraButton_page_down by the rows the grid shows at once. Without
    ''' an active row the first row is selected. It stops at the first and the last row.
    ''' </summary>
    Public Sub mod_ultra_grid_NavigateBtnPresseed(ByVal inGrid As UltraGrid, ByVal inButtonName As String)
        If inGrid.Rows.Count = 0 Then Exit Sub
        If inGrid.ActiveRow Is Nothing Then
            mod_ultra_grid_SelectRow(inGrid, 0)
            Exit Sub
        End If

        ' Rows that fit in the grid's height at its font, less the header row.
        Dim pageRows As Integer = Math.Max(1, inGrid.Height \ (inGrid.Font.Height + 8) - 1)
        Dim current As Integer = inGrid.ActiveRow.Index

        Select Case inButtonName.ToLower
            Case "ultrabutton_up"
                mod_ultra_grid_SelectRow(inGrid, Math.Max(0, current - 1))
            Case "ultrabutton_down"
                mod_ultra_grid_SelectRow(inGrid, current + 1)
            Case "ultrabutton_page_up"
                mod_ultra_grid_SelectRow(inGrid, Math.Max(0, current - pageRows))
            Case "ultrabutton_page_down"
                mod_ultra_grid_SelectRow(inGrid, current + pageRows)
        End Select
    End Sub

    '---------------------------------------------------------------------------------------------
    ' GROUPED ROWS
    '---------------------------------------------------------------------------------------------
    Public Sub mod_ultra_grid_ExpandAll(ByVal inGrid As UltraGrid)
        For Each row As UltraGridRow In inGrid.Rows
            row.Expanded = True
        Next
    End Sub

    Public Sub mod_ultra_grid_CollapseAll(ByVal inGrid As UltraGrid)
        For Each row As UltraGridRow In inGrid.Rows
            row.Expanded = False
        Next
    End Sub

End Module
