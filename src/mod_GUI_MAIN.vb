''' <summary>
''' Applies the program's colour skin and layout settings to WinForms and Infragistics controls.
''' Colours come from the shared ObjSkin_FORMS and ObjSkin_UC objects, and button styles come from
''' varConfig_SKIN.var_CONFIG_ButtonIndex. The chart builders bind a DataTable or DataView to an
''' UltraChart, exclude every table column and re-include only the name or time column and the value
''' column. They then set axes, labels and colours, and for column and line charts they add one
''' chart text per row. The matching _VIEW routines later switch those texts and the axis label
''' space, so they act only after a builder has filled the ChartText collections. Every routine
''' wraps its work in Try/Catch and logs a fixed numeric code with the exception text through
''' mod_LOG_ERRORS.mod_log_ErrorFileWrite instead of rethrowing, so a control keeps whatever
''' settings were applied before the failing step.
''' </summary>
Public Module mod_GUI_MAIN

#Region "MODULE_GUI_ULTRACHART"
    ''' <summary>
    ''' Builds a column chart with one column per row of inDView, named from NameColumn and sized
    ''' from ValueColumn, and ends by applying the CHART_AND_ASIX_TEXT view. inDTable is used only
    ''' to list the columns to exclude and to find the row-label index, which is then applied to
    ''' data bound from inDView, so the view must expose the same columns in the same order as the
    ''' table. The chart texts built here are the entries that SET_GUI_FORMS_ULTRACHART_COLUMN_VIEW
    ''' and SET_GUI_FORMS_ULTRACHART_COLUMN_REFILL_CHART_TEXT later change by index.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRACHART_COLUMN(ByRef inChart As Infragistics.Win.UltraWinChart.UltraChart, inDTable As DataTable, inDView As DataView, NameColumn As String, ValueColumn As String, ValueFormatString As String)
        Try

            'PODESI CHART
            inChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.ColumnChart

            'PODESAVA SE PODATKE ZA PRIKAZ
            inChart.DataSource = inDView
            inChart.DataBind()

            '==========================================================================================
            'PODESAVA SE PODATKE ZA PRIKAZ
            'KOLONE KOJE NE SE UKLJUCUJU SE OZNACAVAJU DA SE NE PRIKAZUJU
            '==========================================================================================
            Dim CountIndex As Integer
            ' Every column of the table is excluded first, so only the two columns re-included
            ' below reach the chart, however many the table carries. For a table with Id, Name,
            ' Amount and Note columns, passing Name and Amount leaves exactly those two included.
            For CountIndex = 0 To inDTable.Columns.Count - 1
                inChart.Data.IncludeColumn(inDTable.Columns(CountIndex).ColumnName, False)
            Next CountIndex

            '==========================================================================================
            'DODAJU SE KOLONE ZA PRIKAZ
            '==========================================================================================
            inChart.Data.IncludeColumn(NameColumn, True)        '1.KOLONA (NAZIV)
            ' Both columns stay included, and the name column is also named below as the row-label
            ' source that supplies the text for each column.
            inChart.Data.IncludeColumn(ValueColumn, True)       '2. KOLONA (VRIJEDNOST)

            '==========================================================================================
            'SETTING LABEL COLUMN IN DTABLE (FOR SHOWING TEXT INSIDE CHART)
            '==========================================================================================
            inChart.Data.RowLabelsColumn = inDTable.Columns.IndexOf(NameColumn)
            ' RowLabelsColumn was just set from inDTable.Columns.IndexOf(NameColumn), which gives
            ' the zero-based position, for example 1 for Name in Id, Name, Amount, and -1 when no
            ' column has that name. UseRowLabelsColumn turns that index on as the source of row
            ' labels.
            inChart.Data.UseRowLabelsColumn = True

            '==========================================================================================
            'PODESAVA SE FORMAT PRIKAZA BROJEVA NA SKALA ASIX X I Y
            '==========================================================================================
            inChart.Axis.X.Labels.SeriesLabels.Format = Infragistics.UltraChart.Shared.Styles.AxisSeriesLabelFormat.SeriesLabel


            '==========================================================================================
            'PODESAVA SE FORMAT LABELA NA CHART
            '==========================================================================================
            inChart.Axis.X.Labels.ItemFormatString = "<SERIES_LABEL>"
            ' The X labels use the <SERIES_LABEL> token, so each column is captioned by its row
            ' label. The Y labels use the caller's ValueFormatString, the same string that is
            ' embedded in every chart text below.
            inChart.Axis.Y.Labels.ItemFormatString = ValueFormatString


            '==========================================================================================
            'DODAJU SE TEXTOVI
            '==========================================================================================
            inChart.ColumnChart.ChartText.Clear()

            ' The row count of the view fixes how many chart texts are built. A view with 5 rows
            ' yields entries 0 to 4, and an empty view yields none, which leaves the view routine
            ' with nothing to show or hide.
            Dim CountIndex_B As Int32 = inDView.Count
            Dim CountIndex_C As Int32
            Dim ChartTextAppearance_temp As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance

            For CountIndex_C = 0 To CountIndex_B - 1
                'OBJEKAT CHART TEXT SE SPREMA
                ChartTextAppearance_temp = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
                ' Row follows the view row index and Column stays 0, so text i is tied to the i-th
                ' data row. The later loops rely on this one-to-one order.
                ChartTextAppearance_temp.Row = CountIndex_C
                ChartTextAppearance_temp.Column = 0

                ' Each text is centred both ways on its column.
                ChartTextAppearance_temp.HorizontalAlign = Drawing.StringAlignment.Center
                ChartTextAppearance_temp.VerticalAlign = Drawing.StringAlignment.Center
                ' The text is hidden while it is built and is still hidden when it is added. The
                ' view call at the end of this routine is what makes the texts visible.
                ChartTextAppearance_temp.Visible = False

                ' The text is the row's name, a line break, then the value format in parentheses.
                ' With name "Coffee" and ValueFormatString "<DATA_VALUE:0.00>", the stored string
                ' is "Coffee", a newline, then " (<DATA_VALUE:0.00>)", and the token is left for
                ' the chart to fill for each item.
                ' SET_GUI_FORMS_ULTRACHART_COLUMN_REFILL_CHART_TEXT rebuilds the string with the
                ' same pattern.
                ChartTextAppearance_temp.ItemFormatString = inDView(CountIndex_C).Item(NameColumn) & vbNewLine & " (" & ValueFormatString & ")"

                ' Each text gets its own new Tahoma 8 point font, one size below the 9 point axis
                ' labels.
                ChartTextAppearance_temp.ChartTextFont = New Font("Tahoma", 8, FontStyle.Regular)
                ' The colour is copied from ObjSkin_FORMS when the chart is built, because Color
                ' is a value type. A later change to the skin does not recolour existing texts
                ' until this builder runs again.
                ChartTextAppearance_temp.FontColor = ObjSkin_FORMS.Chart_CharText_ForeColor
                ChartTextAppearance_temp.Visible = False

                ' The add order sets the index that the view and refill loops use, so entry i
                ' always corresponds to view row i.
                inChart.ColumnChart.ChartText.Add(ChartTextAppearance_temp)
            Next CountIndex_C

            ' Both titles are hidden on the column chart, as they are on the bar and pie charts.
            inChart.TitleTop.Visible = False
            inChart.TitleBottom.Visible = False

            '             'SETTING CHART SWAP COLUMNS AND ROWS FALSE
            '             '==========================================================================================
            inChart.Data.SwapRowsAndColumns = False

            '             'PRIKAZ LEGENDE
            '             '==========================================================================================

            inChart.Legend.Visible = True
            ' The legend sits on the left with no margins and takes 7 percent of the chart span,
            ' with a solid one-pixel border. Its colours are set near the end of this routine from
            ' separate ObjSkin_FORMS entries.
            inChart.Legend.Margins.Bottom = 0
            inChart.Legend.Margins.Right = 0
            inChart.Legend.Margins.Left = 0
            inChart.Legend.Margins.Top = 0
            inChart.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Left
            inChart.Legend.SpanPercentage = 7
            inChart.Legend.BorderStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
            inChart.Legend.BorderThickness = 1
            inChart.Legend.AlphaLevel = 0

            '             'SETTING CHART Y ASIX
            '             '==========================================================================================
            inChart.Axis.Y.Visible = True
            ' The Y axis, its labels and its major grid lines are made visible. How much room the
            ' labels get is decided later by the view routine through Axis.Y.Extent.
            inChart.Axis.Y.Visible = True
            inChart.Axis.Y.Labels.Visible = True
            inChart.Axis.Y.Labels.Visible = True
            inChart.Axis.Y.MajorGridLines.Visible = True
            inChart.Axis.Y.MajorGridLines.Visible = True

            '             'SETTING FONT TO ALL LABELS
            '             '==========================================================================================
            inChart.Axis.X.Labels.Font = New Font("Tahoma", 9, FontStyle.Regular)
            ' Both axes use Tahoma 9 point for their labels.
            inChart.Axis.Y.Labels.Font = New Font("Tahoma", 9, FontStyle.Regular)

            '==========================================================================================
            'PODESAVA SE ROTACIJA TEXTA NA LABELAMA
            '==========================================================================================
            inChart.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            ' The X labels are turned to read vertically, left facing, and the setting is applied
            ' to both Labels.Orientation and LabelStyle.Orientation. Layout is automatic and the
            ' range is computed from the data.
            inChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
            inChart.Axis.X.Labels.LabelStyle.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
            inChart.Axis.X.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic

            inChart.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            ' The Y labels stay horizontal and near-aligned, with smart tick marks and an
            ' automatic range.
            inChart.Axis.Y.Labels.VerticalAlign = Drawing.StringAlignment.Near
            inChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
            inChart.Axis.Y.Labels.LabelStyle.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
            inChart.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
            inChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic

            ' The CustomLinear colour model takes its begin and end colours from the skin's
            ' Chart_Color_Begin and Chart_Color_End.
            inChart.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
            inChart.ColorModel.ColorBegin = ObjSkin_FORMS.Chart_Color_Begin
            inChart.ColorModel.ColorEnd = ObjSkin_FORMS.Chart_Color_End


            inChart.BackColor = ObjSkin_FORMS.Chart_BackColor
            inChart.Border.Color = ObjSkin_FORMS.Chart_BackColor
            ' The alpha of 255 set here is replaced by 200 when the CHART_AND_ASIX_TEXT view is
            ' applied at the end of this routine.
            inChart.ColorModel.AlphaLevel = 255

            ' Grid lines and axis lines on both axes share the one skin colour
            ' Chart_GridLines_Color.
            inChart.Axis.X.MajorGridLines.Color = ObjSkin_FORMS.Chart_GridLines_Color
            inChart.Axis.Y.MajorGridLines.Color = ObjSkin_FORMS.Chart_GridLines_Color
            inChart.Axis.X.LineColor = ObjSkin_FORMS.Chart_GridLines_Color
            inChart.Axis.Y.LineColor = ObjSkin_FORMS.Chart_GridLines_Color

            '==========================================================================================
            'SETTING FONT COLOR
            '==========================================================================================
            inChart.Axis.X.Labels.FontColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor
            ' Both axes share Chart_AsixLabels_ForeColor for their label text.
            inChart.Axis.Y.Labels.FontColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor

            ' The legend background, border and text colours come from their own skin entries.
            inChart.Legend.BackgroundColor = ObjSkin_FORMS.Chart_Legend_BackColor
            inChart.Legend.BorderColor = ObjSkin_FORMS.Chart_Legend_BorderColor
            inChart.Legend.FontColor = ObjSkin_FORMS.Chart_Legend_LabelColor

            ' The view is applied last because it loops over the ChartText entries created above.
            ' Applied any earlier, it would find an empty collection and the texts would stay
            ' hidden. This view sets alpha to 200, shows every text and reserves 70 for the labels
            ' on each axis.
            SET_GUI_FORMS_ULTRACHART_COLUMN_VIEW(inChart, mod_CONSTANTS.Enum_ChartView.CHART_AND_ASIX_TEXT)

        Catch ex As Exception
            ' Any exception in the steps above is logged with the code "50320100" and the
            ' exception text, and nothing is rethrown. Settings applied before the failing step
            ' remain on the chart.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320100" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Switches a column chart between four display modes by setting the colour alpha, the
    ''' visibility of every chart text and the axis label extents. NO_LABEL uses alpha 255, hides
    ''' the texts and hides both axes' labels with extent 0. CHART_TEXT uses alpha 200, shows the
    ''' texts and keeps only the Y labels, with extent 70. CHART_AND_ASIX_TEXT uses alpha 200 and
    ''' shows the texts and both axes, each with extent 70. ASIX_TEXT uses alpha 255, hides the
    ''' texts and shows both axes with extent 70. Any other inIndex matches no Case and leaves the
    ''' chart unchanged.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRACHART_COLUMN_VIEW(ByRef inChart As Infragistics.Win.UltraWinChart.UltraChart, inIndex As mod_CONSTANTS.Enum_ChartView)
        Try
            Select Case inIndex
                Case mod_CONSTANTS.Enum_ChartView.NO_LABEL
                    ' The fill is fully opaque when no text is drawn over the columns. Both modes
                    ' that show the texts use 200 instead.
                    inChart.ColorModel.AlphaLevel = 255

                    Dim CountIndex_C As Int32

                    '==========================================================================================
                    'KAD NE SMIJEJU DA SE PRIKAZU LABELI SVI SU NEVIDLJIVI
                    '==========================================================================================
                    For CountIndex_C = 0 To inChart.ColumnChart.ChartText.Count - 1
                        ' The loop covers whatever ChartText holds, so it works for any row count
                        ' and does nothing on an empty collection.
                        inChart.ColumnChart.ChartText.Item(CountIndex_C).Visible = False
                    Next CountIndex_C


                    inChart.Axis.X.Labels.Visible = False
                    ' An extent of 0 removes the space reserved for the hidden X labels, so the
                    ' plot area grows into it.
                    inChart.Axis.X.Extent = 0

                    inChart.Axis.Y.Labels.Visible = False
                    inChart.Axis.Y.Extent = 0

                Case mod_CONSTANTS.Enum_ChartView.CHART_TEXT

                    ' With alpha 200 the columns are drawn partly see-through while the texts sit
                    ' on top of them.
                    inChart.ColorModel.AlphaLevel = 200


                    Dim CountIndex_C As Int32
                    For CountIndex_C = 0 To inChart.ColumnChart.ChartText.Count - 1
                        ' Every text built by SET_GUI_FORMS_ULTRACHART_COLUMN is shown in this
                        ' mode.
                        inChart.ColumnChart.ChartText.Item(CountIndex_C).Visible = True
                    Next CountIndex_C

                    inChart.Axis.X.Labels.Visible = False
                    ' The X labels are hidden and their space is removed. The names still appear,
                    ' because each chart text begins with its row name.
                    inChart.Axis.X.Extent = 0

                    inChart.Axis.Y.Labels.Visible = True
                    ' Only the Y axis keeps its value labels, with 70 reserved for them.
                    inChart.Axis.Y.Extent = 70

                Case mod_CONSTANTS.Enum_ChartView.CHART_AND_ASIX_TEXT
                    inChart.ColorModel.AlphaLevel = 200

                    Dim CountIndex_C As Int32
                    For CountIndex_C = 0 To inChart.ColumnChart.ChartText.Count - 1
                        ' Texts are shown here as well, so this mode is CHART_TEXT with the X
                        ' labels added back.
                        inChart.ColumnChart.ChartText.Item(CountIndex_C).Visible = True
                    Next CountIndex_C

                    inChart.Axis.X.Labels.Visible = True
                    ' Both axes reserve the same extent of 70 in this mode and in ASIX_TEXT.
                    inChart.Axis.X.Extent = 70


                    inChart.Axis.Y.Labels.Visible = True
                    inChart.Axis.Y.Extent = 70

                Case mod_CONSTANTS.Enum_ChartView.ASIX_TEXT
                    ' The axis-only mode restores full opacity, because no texts are drawn over
                    ' the columns.
                    inChart.ColorModel.AlphaLevel = 255

                    Dim CountIndex_C As Int32
                    For CountIndex_C = 0 To inChart.ColumnChart.ChartText.Count - 1
                        ' Every text is hidden, leaving only the axis labels to identify the
                        ' columns.
                        inChart.ColumnChart.ChartText.Item(CountIndex_C).Visible = False
                    Next CountIndex_C

                    inChart.Axis.X.Labels.Visible = True
                    inChart.Axis.X.Extent = 70

                    inChart.Axis.Y.Labels.Visible = True
                    inChart.Axis.Y.Extent = 70

            End Select
        Catch ex As Exception
            ' A failure here is logged with the code "50320101". For example, an entry that cannot
            ' be reached ends the loop, and the axis settings after it are not applied.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320101" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the string of each existing column chart text from InDView without recreating the
    ''' entries, so their visibility, font, colour and position are kept. Entry i takes row i of
    ''' InDView, so the view must have at least as many rows as ChartText has entries. With fewer
    ''' rows the DataView indexer throws, the failure is logged with the code "50320102", and the
    ''' remaining entries keep their old text. ColumnName can differ from the NameColumn used at
    ''' build time, which puts another column's text on the same columns.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRACHART_COLUMN_REFILL_CHART_TEXT(ByRef inChart As Infragistics.Win.UltraWinChart.UltraChart, ByRef InDView As DataView, ColumnName As String, ValueFormatString As String)
        Try
            For CountIndex_C As Integer = 0 To inChart.ColumnChart.ChartText.Count - 1
                ' The string follows the pattern used by the builder: the cell value, a newline,
                ' then ValueFormatString in parentheses with a leading space.
                inChart.ColumnChart.ChartText.Item(CountIndex_C).ItemFormatString = InDView(CountIndex_C).Item(ColumnName) & vbNewLine & " (" & ValueFormatString & ")"
            Next CountIndex_C
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320102" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a line chart from inDTable that plots only ValueColumn and uses TimeColumn as the
    ''' row-label source. It adds one chart text per row of inDView to both the LineChart and
    ''' SplineChart text collections, then applies the CHART_AND_ASIX_TEXT line view. Rows and
    ''' columns are swapped, so the single value column becomes one series whose points are the
    ''' table rows. TimeFormatString formats the X labels and ValueFormatString the Y labels.
    ''' CharTextObjectFormatString formats each row's time value, and CharTextDataFormatString
    ''' follows it on a second line of that point's text.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRACHART_LINE(ByRef inChart As Infragistics.Win.UltraWinChart.UltraChart, inDTable As DataTable, inDView As DataView, TimeColumn As String, ValueColumn As String, ByVal TimeFormatString As String, ValueFormatString As String, CharTextObjectFormatString As String, CharTextDataFormatString As String)
        Try

            'PODESAVA SE CHART TIP
            inChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.LineChart

            'SPREMA SE DATATABLE
            inChart.DataSource = inDTable

            '==========================================================================================
            'PODESAVA SE PODATKE ZA PRIKAZ
            'KOLONE KOJE NE SE UKLJUCUJU SE OZNACAVAJU DA SE NE PRIKAZUJU
            '==========================================================================================
            Dim CountIndex As Integer
            ' The same exclude-everything step as in the column chart, but only ValueColumn is
            ' re-included here. TimeColumn stays excluded from the plotted data and reaches the
            ' chart only as the row-label column.
            For CountIndex = 0 To inDTable.Columns.Count - 1
                inChart.Data.IncludeColumn(inDTable.Columns(CountIndex).ColumnName, False)
            Next CountIndex

            '==========================================================================================
            'DODAJU SE KOLONE ZA PRIKAZ
            '==========================================================================================
            inChart.Data.IncludeColumn(ValueColumn, True)

            '==========================================================================================
            'SETTING LABEL COLUMN IN DTABLE (CHART X ASIX TEXT)
            '==========================================================================================
            inChart.Data.UseRowLabelsColumn = True
            ' IndexOf gives the position in inDTable. For columns Id, Amount and Time with
            ' TimeColumn "Time" it gives 2, and it gives -1 if the name is absent.
            inChart.Data.RowLabelsColumn = inDTable.Columns.IndexOf(TimeColumn)

            '==========================================================================================
            'SETTING LABEL FORMAT IN CHART
            '==========================================================================================
            inChart.Axis.X.Labels.ItemFormatString = TimeFormatString
            ' These are axis label formats only. The chart texts built below use the two CharText
            ' format strings instead.
            inChart.Axis.Y.Labels.ItemFormatString = ValueFormatString

            '==========================================================================================
            'SETING CHART LINE WIDTH
            '==========================================================================================
            inChart.LineChart.Thickness = 3

            '==========================================================================================
            'SETING CHART SWAP ROWS AND COLUMNS
            '==========================================================================================
            inChart.Data.SwapRowsAndColumns = True

            '==========================================================================================
            'DISABLE LEGEND
            '==========================================================================================
            inChart.Legend.Visible = False

            '==========================================================================================
            'SHOW AND FORMAT CHART GRID LINES AND LABELS
            '==========================================================================================
            inChart.Axis.X.Visible = True
            ' Both axes, their labels and their major grid lines are shown. The label extents are
            ' set by the view routine at the end.
            inChart.Axis.Y.Visible = True
            inChart.Axis.X.Labels.Visible = True
            inChart.Axis.Y.Labels.Visible = True
            inChart.Axis.X.MajorGridLines.Visible = True
            inChart.Axis.Y.MajorGridLines.Visible = True
            ' Both axes use Tahoma 9 point, the same size as the chart texts below.
            inChart.Axis.X.Labels.Font = New Font("Tahoma", 9, FontStyle.Regular)
            inChart.Axis.Y.Labels.Font = New Font("Tahoma", 9, FontStyle.Regular)

            ' With layout behaviour None, the X labels keep exactly the orientation and the -55
            ' degree rotation given here. The Y labels below keep automatic layout.
            inChart.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.None
            inChart.Axis.X.Labels.VerticalAlign = Drawing.StringAlignment.Near
            inChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalRightFacing
            inChart.Axis.X.Labels.LabelStyle.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalRightFacing
            inChart.Axis.X.Labels.LabelStyle.RotationAngle = -55

            inChart.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
            inChart.Axis.X.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic

            inChart.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            inChart.Axis.Y.Labels.VerticalAlign = Drawing.StringAlignment.Near
            inChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalRightFacing
            inChart.Axis.Y.Labels.LabelStyle.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalRightFacing
            ' The Y labels are right facing with a 22 degree rotation, set on both orientation
            ' properties like the X labels.
            inChart.Axis.Y.Labels.LabelStyle.RotationAngle = 22
            inChart.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
            inChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic

            '==========================================================================================
            'DODAJU SE TEXTOVI
            '==========================================================================================
            inChart.LineChart.ChartText.Clear()
            ' Both text collections are cleared together and filled together below, so they always
            ' hold the same number of entries. SET_GUI_FORMS_ULTRACHART_LINE_VIEW relies on this,
            ' because it indexes LineChart.ChartText with the SplineChart count.
            inChart.SplineChart.ChartText.Clear()

            Dim CountIndex_C As Int32
            Dim ChartTextAppearance_temp As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
            Dim TimeValue_temp As Date
            ' One text is built per row of inDView. The view must list its rows in the same order
            ' as inDTable, because text i is placed at point i of the table-bound data while its
            ' time comes from view row i.
            For CountIndex_C = 0 To inDView.Count - 1

                'OBJEKAT CHART TEXT SE SPREMA

                ChartTextAppearance_temp = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
                ' Row 0 addresses the single plotted series and Column steps through its points,
                ' matching the swapped layout set above.
                ChartTextAppearance_temp.Row = 0
                ChartTextAppearance_temp.Column = CountIndex_C

                ' Texts are anchored near-aligned, at the top left, rather than centred as in the
                ' column chart.
                ChartTextAppearance_temp.HorizontalAlign = Drawing.StringAlignment.Near
                ChartTextAppearance_temp.VerticalAlign = Drawing.StringAlignment.Near
                ChartTextAppearance_temp.Visible = True
                ' The raw cell is converted by mod_convert_data_DB_To_APP_Get_DATE before it is
                ' formatted. If that conversion throws, the loop ends, the colour and view
                ' settings below are skipped, and the failure is logged with the code "50320103".
                TimeValue_temp = mod_convert_data_DB_To_APP_Get_DATE(inDView(CountIndex_C).Item(TimeColumn))
                ' With CharTextObjectFormatString "HH:mm", a time of half past two in the
                ' afternoon, and CharTextDataFormatString "<DATA_VALUE:0.0>", the text is "14:30",
                ' a newline, then "<DATA_VALUE:0.0>". Unlike the column chart, the value part has
                ' no parentheses.
                ChartTextAppearance_temp.ItemFormatString = TimeValue_temp.ToString(CharTextObjectFormatString) & vbNewLine & CharTextDataFormatString
                ' The line chart texts use Tahoma 9 point, one size larger than the column chart
                ' texts.
                ChartTextAppearance_temp.ChartTextFont = New Font("Tahoma", 9, FontStyle.Regular)
                ChartTextAppearance_temp.FontColor = ObjSkin_FORMS.Chart_CharText_ForeColor
                ' The last Visible value before the text is added is False. The texts appear only
                ' when the view routine at the end of this builder shows them.
                ChartTextAppearance_temp.Visible = False

                ' The same appearance object is added to both the spline and the line collections,
                ' one after the other, which keeps their counts equal for the view routine.
                inChart.SplineChart.ChartText.Add(ChartTextAppearance_temp)
                inChart.LineChart.ChartText.Add(ChartTextAppearance_temp)
            Next CountIndex_C

            ' The LinearRange colour model is used at full opacity, and only ColorBegin is taken
            ' from the skin here.
            inChart.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.LinearRange
            inChart.ColorModel.AlphaLevel = 255
            inChart.ColorModel.ColorBegin = ObjSkin_FORMS.Chart_Color_Begin

            inChart.BackColor = ObjSkin_FORMS.Chart_BackColor
            ' The border uses the background colour, so no separate frame shows around the chart.
            inChart.Border.Color = ObjSkin_FORMS.Chart_BackColor


            inChart.Axis.X.MajorGridLines.Color = ObjSkin_FORMS.Chart_GridLines_Color
            inChart.Axis.Y.MajorGridLines.Color = ObjSkin_FORMS.Chart_GridLines_Color

            inChart.Axis.X.Labels.FontColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor
            inChart.Axis.Y.Labels.FontColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor
            ' The axis lines share the grid-line colour on both axes, as in the column chart.
            inChart.Axis.X.LineColor = ObjSkin_FORMS.Chart_GridLines_Color
            inChart.Axis.Y.LineColor = ObjSkin_FORMS.Chart_GridLines_Color

            ' This call must come after the loop above, because it only toggles texts that already
            ' exist. It shows the texts and reserves 60 for the X labels and 90 for the Y labels.
            SET_GUI_FORMS_ULTRACHART_LINE_VIEW(inChart, mod_CONSTANTS.Enum_ChartView.CHART_AND_ASIX_TEXT)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320103" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Switches a line chart between four display modes. Unlike the column version, alpha stays 255
    ''' in every mode, and both axes are always shown or hidden together. NO_LABEL hides everything
    ''' with extents of 0. CHART_TEXT shows only the point texts, with extents of 0.
    ''' CHART_AND_ASIX_TEXT shows the texts and both axes, with an X extent of 60 and a Y extent of
    ''' 90. ASIX_TEXT shows the axes at 60 and 90 and hides the texts. Any other inIndex leaves the
    ''' chart unchanged.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRACHART_LINE_VIEW(ByRef inChart As Infragistics.Win.UltraWinChart.UltraChart, inIndex As mod_CONSTANTS.Enum_ChartView)
        Try
            Select Case inIndex
                Case mod_CONSTANTS.Enum_ChartView.NO_LABEL
                    inChart.Axis.X.Labels.Visible = False
                    inChart.Axis.Y.Labels.Visible = False
                    inChart.Axis.X.Extent = 0
                    inChart.Axis.Y.Extent = 0

                    inChart.ColorModel.AlphaLevel = 255
                    '==========================================================================================
                    'KAD NE SMIJEJU DA SE PRIKAZU LABELI SVI SU NEVIDLJIVI
                    '==========================================================================================
                    Dim CountIndex_C As Int32
                    ' The loop bound comes from SplineChart.ChartText, while LineChart.ChartText
                    ' is indexed with the same counter. This works only while both collections
                    ' were filled together, as SET_GUI_FORMS_ULTRACHART_LINE does. If the line
                    ' collection were shorter, Item would throw, the remaining entries would be
                    ' skipped, and the code "50320104" would be logged.
                    For CountIndex_C = 0 To inChart.SplineChart.ChartText.Count - 1
                        inChart.SplineChart.ChartText.Item(CountIndex_C).Visible = False
                        inChart.LineChart.ChartText.Item(CountIndex_C).Visible = False
                    Next CountIndex_C

                Case mod_CONSTANTS.Enum_ChartView.CHART_TEXT
                    ' Only the point texts remain in this mode. Both axes lose their labels and
                    ' their reserved space.
                    inChart.Axis.X.Labels.Visible = False
                    inChart.Axis.Y.Labels.Visible = False
                    inChart.Axis.X.Extent = 0
                    inChart.Axis.Y.Extent = 0

                    inChart.ColorModel.AlphaLevel = 255

                    Dim CountIndex_C As Int32
                    For CountIndex_C = 0 To inChart.SplineChart.ChartText.Count - 1
                        inChart.SplineChart.ChartText.Item(CountIndex_C).Visible = True
                        ' Each index is set visible in both collections, so the spline and line
                        ' views stay in step.
                        inChart.LineChart.ChartText.Item(CountIndex_C).Visible = True
                    Next CountIndex_C
                Case mod_CONSTANTS.Enum_ChartView.CHART_AND_ASIX_TEXT
                    inChart.Axis.X.Labels.Visible = True
                    inChart.Axis.Y.Labels.Visible = True
                    ' X reserves 60 and Y reserves 90 in both modes that show the axes.
                    inChart.Axis.X.Extent = 60
                    inChart.Axis.Y.Extent = 90
                    inChart.ColorModel.AlphaLevel = 255

                    Dim CountIndex_C As Int32
                    For CountIndex_C = 0 To inChart.SplineChart.ChartText.Count - 1
                        inChart.SplineChart.ChartText.Item(CountIndex_C).Visible = True
                        ' The texts are shown together with the axis labels in this mode.
                        inChart.LineChart.ChartText.Item(CountIndex_C).Visible = True
                    Next CountIndex_C

                Case mod_CONSTANTS.Enum_ChartView.ASIX_TEXT
                    inChart.Axis.X.Labels.Visible = True
                    inChart.Axis.Y.Labels.Visible = True
                    inChart.Axis.X.Extent = 60
                    inChart.Axis.Y.Extent = 90
                    inChart.ColorModel.AlphaLevel = 255

                    Dim CountIndex_C As Int32
                    For CountIndex_C = 0 To inChart.SplineChart.ChartText.Count - 1
                        ' The axis-only mode hides the point texts in both collections and keeps
                        ' the 60 and 90 extents.
                        inChart.SplineChart.ChartText.Item(CountIndex_C).Visible = False
                        inChart.LineChart.ChartText.Item(CountIndex_C).Visible = False
                    Next CountIndex_C

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320104" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a horizontal bar chart from inDTable. NameColumn gives the category labels on the Y
    ''' axis, and ValueColumn gives the bar length along X. Unlike the column and line builders, it
    ''' creates no chart texts and applies no _VIEW routine. Instead it fixes the label visibility
    ''' and extents itself at the end, X at 130 and Y at 200, to go with its large fonts.
    ''' SET_GUI_FORMS_ULTRACHART_BAR_SMALL repeats these steps with smaller sizes.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRACHART_BAR(ByRef inChart As Infragistics.Win.UltraWinChart.UltraChart, inDTable As DataTable, inDView As DataView, NameColumn As String, ValueColumn As String, NameFormatString As String, ValueFormatString As String)
        Try

            'PODESAVA SE CHART TIP
            inChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.BarChart

            'SPREMA SE DATATABLE
            inChart.DataSource = inDTable
            ' The table itself is bound here, not inDView, so the table's own row order decides
            ' the order of the bars.
            inChart.DataBind()


            '==========================================================================================
            'PODESAVA SE PODATKE ZA PRIKAZ
            'KOLONE KOJE NE SE UKLJUCUJU SE OZNACAVAJU DA SE NE PRIKAZUJU
            '==========================================================================================
            Dim CountIndex As Integer
            ' The same exclude-everything then include-two step as the column chart, so extra
            ' table columns never reach the bars.
            For CountIndex = 0 To inDTable.Columns.Count - 1
                inChart.Data.IncludeColumn(inDTable.Columns(CountIndex).ColumnName, False)
            Next CountIndex

            '==========================================================================================
            'DODAJU SE KOLONE ZA PRIKAZ
            '==========================================================================================
            inChart.Data.IncludeColumn(NameColumn, True)        '1.KOLONA (NAZIV)
            inChart.Data.IncludeColumn(ValueColumn, True)       '2. KOLONA (VRIJEDNOST)
            '==========================================================================================
            'SETTING LABEL COLUMN IN DTABLE (FOR SHOWING TEXT INSIDE CHART)
            '==========================================================================================
            inChart.Data.UseRowLabelsColumn = True
            ' The names become row labels through the index of NameColumn in inDTable, or -1 if
            ' that column is missing.
            inChart.Data.RowLabelsColumn = inDTable.Columns.IndexOf(NameColumn)

            '==========================================================================================
            'PODESAVA SE FORMAT PRIKAZA BROJEVA NA SKALA ASIX X I Y
            '==========================================================================================
            inChart.Axis.Y.Labels.SeriesLabels.Format = Infragistics.UltraChart.Shared.Styles.AxisSeriesLabelFormat.SeriesLabel
            ' Series labels are enabled on Y, the category axis of a bar chart, while the X axis
            ' carries the values.
            inChart.Axis.Y.Labels.SeriesLabels.Visible = True

            '==========================================================================================
            'PODESAVA SE FORMAT LABELA NA CHART
            '==========================================================================================
            inChart.Axis.Y.Labels.ItemFormatString = NameFormatString
            ' NameFormatString formats the Y labels and ValueFormatString the X labels. This is
            ' the reverse of the column chart, where values sit on Y.
            inChart.Axis.X.Labels.ItemFormatString = ValueFormatString


            '             '==========================================================================================
            '             'SETTING CHART TITLE
            '             '==========================================================================================
            inChart.TitleTop.Visible = False
            ' Both titles and, below, the legend are hidden, so the bars and the two axes fill the
            ' control.
            inChart.TitleBottom.Visible = False
            '             '==========================================================================================
            '             'SETTING CHART SWAP COLUMNS AND ROWS FALSE
            '             '==========================================================================================
            inChart.Data.SwapRowsAndColumns = False

            '             'PRIKAZ LEGENDE
            '             '==========================================================================================
            inChart.Legend.Visible = False

            '             'SETTING CHART Y ASIX
            '             '==========================================================================================
            inChart.Axis.Y.Visible = True
            ' The Y axis, its labels and its grid lines are shown. The extents at the end of this
            ' routine decide how much room the labels get.
            inChart.Axis.Y.Visible = True
            inChart.Axis.Y.Labels.Visible = True
            inChart.Axis.Y.Labels.Visible = True
            inChart.Axis.Y.MajorGridLines.Visible = True
            inChart.Axis.Y.MajorGridLines.Visible = True

            '             'SETTING FONT TO ALL LABELS
            '             '==========================================================================================
            inChart.Axis.X.Labels.Font = New Font("Tahoma", 16, FontStyle.Regular)
            ' The value labels on X use Tahoma 16 and the names on Y use Tahoma 14. The small
            ' variant uses 9 and 7 with otherwise identical settings.
            inChart.Axis.Y.Labels.Font = New Font("Tahoma", 14, FontStyle.Regular)

            inChart.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            inChart.Axis.X.Labels.VerticalAlign = Drawing.StringAlignment.Near
            inChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalRightFacing
            inChart.Axis.X.Labels.LabelStyle.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalRightFacing
            ' The X value labels are right facing with a -55 degree rotation, smart tick marks and
            ' an automatic range.
            inChart.Axis.X.Labels.LabelStyle.RotationAngle = -55
            inChart.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
            inChart.Axis.X.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic


            ' The Y names use no automatic layout, are centred vertically and stay horizontal, so
            ' each name reads level beside its bar.
            inChart.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.None
            inChart.Axis.Y.Labels.VerticalAlign = Drawing.StringAlignment.Center
            inChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
            inChart.Axis.Y.Labels.LabelStyle.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
            inChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic

            ' The CustomLinear colour model takes its begin and end colours from the skin, at full
            ' opacity.
            inChart.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
            inChart.ColorModel.ColorBegin = ObjSkin_FORMS.Chart_Color_Begin
            inChart.ColorModel.ColorEnd = ObjSkin_FORMS.Chart_Color_End

            inChart.BackColor = ObjSkin_FORMS.Chart_BackColor
            inChart.Border.Color = ObjSkin_FORMS.Chart_BackColor
            inChart.ColorModel.AlphaLevel = 255

            ' Grid and axis lines share Chart_GridLines_Color, as in the other charts.
            inChart.Axis.X.MajorGridLines.Color = ObjSkin_FORMS.Chart_GridLines_Color
            inChart.Axis.Y.MajorGridLines.Color = ObjSkin_FORMS.Chart_GridLines_Color
            inChart.Axis.X.LineColor = ObjSkin_FORMS.Chart_GridLines_Color
            inChart.Axis.Y.LineColor = ObjSkin_FORMS.Chart_GridLines_Color

            '==========================================================================================
            'SETTING FONT COLOR
            '==========================================================================================
            inChart.Axis.X.Labels.FontColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor
            inChart.Axis.Y.Labels.FontColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor

            ' The legend colours are set even though the legend is hidden above, so making it
            ' visible later would already use the skin colours.
            inChart.Legend.BackgroundColor = ObjSkin_FORMS.Chart_Legend_BackColor
            inChart.Legend.BorderColor = ObjSkin_FORMS.Chart_Legend_BorderColor
            inChart.Legend.FontColor = ObjSkin_FORMS.Chart_Legend_LabelColor

            'FOR SAVING CHART BAR
            inChart.Axis.X.Labels.Visible = True
            ' The fixed extents of 130 on X and 200 on Y go with the 16 and 14 point fonts. The
            ' small variant uses 70 and 100.
            inChart.Axis.X.Extent = 130
            inChart.Axis.Y.Labels.Visible = True
            inChart.Axis.Y.Extent = 200


        Catch ex As Exception
            ' Any failure is logged with the code "50320105". Settings applied before the failing
            ' step stay on the chart.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320105" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a pie chart with one slice per table row, named from NameColumn and sized by
    ''' ValueColumn. The labels use the LabelPercent format with LabelFormatString, in Tahoma 14.
    ''' Colours use the LinearRange model between the skin's begin and end colours. No legend,
    ''' titles or chart texts are produced, and no _VIEW routine exists for pies.
    ''' SET_GUI_FORMS_ULTRACHART_PIE_SMALL differs only in its 8 point label font.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRACHART_PIE(ByRef inChart As Infragistics.Win.UltraWinChart.UltraChart, inDTable As DataTable, inDView As DataView, NameColumn As String, ValueColumn As String, LabelFormatString As String)
        Try
            'PODESAVA SE CHART TIP
            inChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart

            'SPREMA SE DATATABLE
            inChart.DataSource = inDTable

            ' The table is bound before the columns are chosen below. The pie takes its slices
            ' from inDTable, not from inDView.
            inChart.DataBind()

            '==========================================================================================
            'PODESAVA SE PODATKE ZA PRIKAZ
            'KOLONE KOJE NE SE UKLJUCUJU SE OZNACAVAJU DA SE NE PRIKAZUJU
            '==========================================================================================
            Dim CountIndex As Integer
            ' Every column is excluded, then only the name and value columns are re-included, so
            ' for columns Id, Name and Total only Name and Total feed the pie.
            For CountIndex = 0 To inDTable.Columns.Count - 1
                inChart.Data.IncludeColumn(inDTable.Columns(CountIndex).ColumnName, False)
            Next CountIndex

            '==========================================================================================
            'DODAJU SE KOLONE ZA PRIKAZ
            '==========================================================================================
            inChart.Data.IncludeColumn(NameColumn, True)        '1.KOLONA (NAZIV)
            ' OthersCategoryPercent is set to 0 straight after this. Because no slice falls below
            ' 0 percent, even a slice worth 1 percent is drawn on its own rather than merged into
            ' an "others" slice.
            inChart.Data.IncludeColumn(ValueColumn, True)       '2. KOLONA (VRIJEDNOST)

            'DISABLE OTHERS BUTTON
            inChart.PieChart.OthersCategoryPercent = 0

            '==========================================================================================
            'SETTING LABEL COLUMN IN DTABLE (FOR SHOWING TEXT INSIDE CHART)
            '==========================================================================================
            inChart.Data.UseRowLabelsColumn = True
            ' The slice names come from the column at NameColumn's index in inDTable.
            inChart.Data.RowLabelsColumn = inDTable.Columns.IndexOf(NameColumn)

            '==========================================================================================
            'PODESAVA SE FORMAT LABELA NA CHART
            '==========================================================================================
            inChart.PieChart.Labels.Format = Infragistics.UltraChart.Shared.Styles.PieLabelFormat.LabelPercent
            ' The label format is LabelPercent, and the caller's LabelFormatString is set as the
            ' label format string. Both are applied to every slice label.
            inChart.PieChart.Labels.FormatString = LabelFormatString
            ' Tahoma 14 is used for the pie labels, against 8 in the small variant.
            inChart.PieChart.Labels.Font = New Font("Tahoma", 14)


            inChart.TitleTop.Visible = False
            inChart.TitleBottom.Visible = False

            '             '==========================================================================================
            '             'SETTING CHART SWAP COLUMNS AND ROWS FALSE
            '             '==========================================================================================
            inChart.Data.SwapRowsAndColumns = False

            '             'PRIKAZ LEGENDE
            '             '==========================================================================================
            inChart.Legend.Visible = False

            '==========================================================================================
            'SETTING COLORS
            '==========================================================================================
            inChart.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.LinearRange
            ' The LinearRange colour model runs from Chart_Color_Begin to Chart_Color_End across
            ' the slices.
            inChart.ColorModel.ColorBegin = ObjSkin_FORMS.Chart_Color_Begin
            inChart.ColorModel.ColorEnd = ObjSkin_FORMS.Chart_Color_End


            inChart.BackColor = ObjSkin_FORMS.Chart_BackColor
            inChart.Border.Color = ObjSkin_FORMS.Chart_BackColor
            ' The colours are fully opaque, with the background and border both set to
            ' Chart_BackColor.
            inChart.ColorModel.AlphaLevel = 255

            '==========================================================================================
            'SETTING FONT COLOR
            '==========================================================================================
            inChart.PieChart.Labels.FontColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor
            ' The label text and the leader lines to the slices share the skin's axis label
            ' colour.
            inChart.PieChart.Labels.LeaderLineColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor

        Catch ex As Exception
            ' Any failure is logged with the code "50320106".
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320106" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Repeats SET_GUI_FORMS_ULTRACHART_BAR step for step with smaller sizes: Tahoma 9 on the X
    ''' value labels, Tahoma 7 on the Y names, and extents of 70 on X and 100 on Y. Formats,
    ''' orientations, rotation and colours are the same, so keep the two in step when changing
    ''' either.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRACHART_BAR_SMALL(ByRef inChart As Infragistics.Win.UltraWinChart.UltraChart, inDTable As DataTable, inDView As DataView, NameColumn As String, ValueColumn As String, NameFormatString As String, ValueFormatString As String)
        Try
            'PODESAVA SE CHART TIP
            inChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.BarChart
            'SPREMA SE DATATABLE
            inChart.DataSource = inDTable
            inChart.DataBind()

            '==========================================================================================
            'PODESAVA SE PODATKE ZA PRIKAZ
            'KOLONE KOJE NE SE UKLJUCUJU SE OZNACAVAJU DA SE NE PRIKAZUJU
            '==========================================================================================
            Dim CountIndex As Integer
            ' Exclude every table column, then re-include only the name and value columns.
            For CountIndex = 0 To inDTable.Columns.Count - 1
                inChart.Data.IncludeColumn(inDTable.Columns(CountIndex).ColumnName, False)
            Next CountIndex

            '==========================================================================================
            'DODAJU SE KOLONE ZA PRIKAZ
            '==========================================================================================
            inChart.Data.IncludeColumn(NameColumn, True)        '1.KOLONA (NAZIV)
            inChart.Data.IncludeColumn(ValueColumn, True)       '2. KOLONA (VRIJEDNOST)
            '==========================================================================================
            'SETTING LABEL COLUMN IN DTABLE (FOR SHOWING TEXT INSIDE CHART)
            '==========================================================================================
            inChart.Data.UseRowLabelsColumn = True
            ' The names become row labels through their index in inDTable.
            inChart.Data.RowLabelsColumn = inDTable.Columns.IndexOf(NameColumn)

            '==========================================================================================
            'PODESAVA SE FORMAT PRIKAZA BROJEVA NA SKALA ASIX X I Y
            '==========================================================================================
            inChart.Axis.Y.Labels.SeriesLabels.Format = Infragistics.UltraChart.Shared.Styles.AxisSeriesLabelFormat.SeriesLabel
            ' Series labels are shown on Y, the category axis of the bar chart.
            inChart.Axis.Y.Labels.SeriesLabels.Visible = True

            '==========================================================================================
            'PODESAVA SE FORMAT LABELA NA CHART
            '==========================================================================================
            inChart.Axis.Y.Labels.ItemFormatString = NameFormatString
            ' Names on Y use NameFormatString and values on X use ValueFormatString, as in the
            ' large variant.
            inChart.Axis.X.Labels.ItemFormatString = ValueFormatString


            '             '==========================================================================================
            '             'SETTING CHART TITLE
            '             '==========================================================================================
            inChart.TitleTop.Visible = False
            inChart.TitleBottom.Visible = False
            '             '==========================================================================================
            '             'SETTING CHART SWAP COLUMNS AND ROWS FALSE
            '             '==========================================================================================
            inChart.Data.SwapRowsAndColumns = False

            '             'PRIKAZ LEGENDE
            '             '==========================================================================================
            inChart.Legend.Visible = False

            '             'SETTING CHART Y ASIX
            '             '==========================================================================================
            inChart.Axis.Y.Visible = True
            inChart.Axis.Y.Visible = True
            inChart.Axis.Y.Labels.Visible = True
            inChart.Axis.Y.Labels.Visible = True
            inChart.Axis.Y.MajorGridLines.Visible = True
            inChart.Axis.Y.MajorGridLines.Visible = True

            '             'SETTING FONT TO ALL LABELS
            '             '==========================================================================================
            inChart.Axis.X.Labels.Font = New Font("Tahoma", 9, FontStyle.Regular)
            ' The names use Tahoma 7, the smallest label font in this module.
            inChart.Axis.Y.Labels.Font = New Font("Tahoma", 7, FontStyle.Regular)

            inChart.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            inChart.Axis.X.Labels.VerticalAlign = Drawing.StringAlignment.Near
            inChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalRightFacing
            inChart.Axis.X.Labels.LabelStyle.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalRightFacing
            ' The X value labels are rotated -55 degrees, matching the large variant.
            inChart.Axis.X.Labels.LabelStyle.RotationAngle = -55
            inChart.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
            inChart.Axis.X.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic

            ' The Y names are fixed horizontal and centred, with no automatic layout.
            inChart.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.None
            inChart.Axis.Y.Labels.VerticalAlign = Drawing.StringAlignment.Center
            inChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
            inChart.Axis.Y.Labels.LabelStyle.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
            inChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic


            ' The colour model, background and border settings are identical to the large bar
            ' chart.
            inChart.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
            inChart.ColorModel.ColorBegin = ObjSkin_FORMS.Chart_Color_Begin
            inChart.ColorModel.ColorEnd = ObjSkin_FORMS.Chart_Color_End


            inChart.BackColor = ObjSkin_FORMS.Chart_BackColor
            inChart.Border.Color = ObjSkin_FORMS.Chart_BackColor
            inChart.ColorModel.AlphaLevel = 255

            inChart.Axis.X.MajorGridLines.Color = ObjSkin_FORMS.Chart_GridLines_Color
            inChart.Axis.Y.MajorGridLines.Color = ObjSkin_FORMS.Chart_GridLines_Color
            inChart.Axis.X.LineColor = ObjSkin_FORMS.Chart_GridLines_Color
            inChart.Axis.Y.LineColor = ObjSkin_FORMS.Chart_GridLines_Color

            inChart.Axis.X.Labels.FontColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor
            inChart.Axis.Y.Labels.FontColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor

            inChart.Legend.BackgroundColor = ObjSkin_FORMS.Chart_Legend_BackColor
            inChart.Legend.BorderColor = ObjSkin_FORMS.Chart_Legend_BorderColor
            inChart.Legend.FontColor = ObjSkin_FORMS.Chart_Legend_LabelColor

            'FOR SAVING CHART BAR
            inChart.Axis.X.Labels.Visible = True
            ' The extents of 70 on X and 100 on Y fit the 9 and 7 point fonts.
            inChart.Axis.X.Extent = 70
            inChart.Axis.Y.Labels.Visible = True
            inChart.Axis.Y.Extent = 100


        Catch ex As Exception
            ' Any failure is logged with the code "50320107".
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320107" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Identical to SET_GUI_FORMS_ULTRACHART_PIE except that the slice labels use Tahoma 8 instead
    ''' of 14. A failure is logged with the code "50320108".
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRACHART_PIE_SMALL(ByRef inChart As Infragistics.Win.UltraWinChart.UltraChart, inDTable As DataTable, inDView As DataView, NameColumn As String, ValueColumn As String, LabelFormatString As String)
        Try
            'PODESAVA SE CHART TIP
            inChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart

            'SPREMA SE DATATABLE
            inChart.DataSource = inDTable

            ' The table is bound first, and the slices come from inDTable.
            inChart.DataBind()

            '==========================================================================================
            'PODESAVA SE PODATKE ZA PRIKAZ
            'KOLONE KOJE NE SE UKLJUCUJU SE OZNACAVAJU DA SE NE PRIKAZUJU
            '==========================================================================================
            Dim CountIndex As Integer
            ' Every column is excluded, and only the name and value columns are included again.
            For CountIndex = 0 To inDTable.Columns.Count - 1
                inChart.Data.IncludeColumn(inDTable.Columns(CountIndex).ColumnName, False)
            Next CountIndex

            '==========================================================================================
            'DODAJU SE KOLONE ZA PRIKAZ
            '==========================================================================================
            inChart.Data.IncludeColumn(NameColumn, True)        '1.KOLONA (NAZIV)
            ' Setting OthersCategoryPercent to 0 keeps every slice separate, however small.
            inChart.Data.IncludeColumn(ValueColumn, True)       '2. KOLONA (VRIJEDNOST)

            'DISABLE OTHERS BUTTON
            inChart.PieChart.OthersCategoryPercent = 0

            '==========================================================================================
            'SETTING LABEL COLUMN IN DTABLE (FOR SHOWING TEXT INSIDE CHART)
            '==========================================================================================
            inChart.Data.UseRowLabelsColumn = True
            ' The slice names come from the column at NameColumn's index in inDTable.
            inChart.Data.RowLabelsColumn = inDTable.Columns.IndexOf(NameColumn)

            '==========================================================================================
            'PODESAVA SE FORMAT LABELA NA CHART
            '==========================================================================================
            inChart.PieChart.Labels.Format = Infragistics.UltraChart.Shared.Styles.PieLabelFormat.LabelPercent
            ' LabelPercent with the caller's format string, as in the large pie.
            inChart.PieChart.Labels.FormatString = LabelFormatString
            inChart.PieChart.Labels.Font = New Font("Tahoma", 8)


            inChart.TitleTop.Visible = False
            inChart.TitleBottom.Visible = False

            '             '==========================================================================================
            '             'SETTING CHART SWAP COLUMNS AND ROWS FALSE
            '             '==========================================================================================
            inChart.Data.SwapRowsAndColumns = False

            '             'PRIKAZ LEGENDE
            '             '==========================================================================================
            inChart.Legend.Visible = False

            '==========================================================================================
            'SETTING colors FOR CHART
            '==========================================================================================

            inChart.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.LinearRange
            ' The LinearRange colours run between the skin's begin and end colours at full
            ' opacity.
            inChart.ColorModel.ColorBegin = ObjSkin_FORMS.Chart_Color_Begin
            inChart.ColorModel.ColorEnd = ObjSkin_FORMS.Chart_Color_End


            inChart.BackColor = ObjSkin_FORMS.Chart_BackColor
            inChart.Border.Color = ObjSkin_FORMS.Chart_BackColor
            inChart.ColorModel.AlphaLevel = 255

            '==========================================================================================
            'SETTING FONT COLOR
            '==========================================================================================
            inChart.PieChart.Labels.FontColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor
            ' The label text and leader lines share the axis label colour.
            inChart.PieChart.Labels.LeaderLineColor = ObjSkin_FORMS.Chart_AsixLabels_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320108" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
#Region "MODULE_GUI_UC"
    ''' <summary>
    ''' Sets a user-control text box's fore and back colours from ObjSkin_UC. The forms text box
    ''' routines further down read ObjSkin_FORMS instead.
    ''' </summary>
    Public Sub SET_GUI_UC_TEXTBOX(ByRef inObj As TextBox)
        Try
            inObj.ForeColor = ObjSkin_UC.TextBox_ForeColor
            inObj.BackColor = ObjSkin_UC.TextBox_BackColor


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320110" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Gives a plain WinForms panel a transparent background, so the parent's background shows
    ''' through it.
    ''' </summary>
    Public Sub SET_GUI_UC_PANEL_TRANSPARENT(ByRef inObj As Panel)
        Try
            inObj.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("40054500014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The group box header text and the content border share the AdminGroupBoxes_ForeColor entry,
    ''' and the box background is transparent.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_GROUPBOX(ByRef inObj As Infragistics.Win.Misc.UltraGroupBox)
        Try
            inObj.HeaderAppearance.ForeColor = ObjSkin_UC.AdminGroupBoxes_ForeColor
            inObj.ContentAreaAppearance.BorderColor = ObjSkin_UC.AdminGroupBoxes_ForeColor
            inObj.Appearance.BackColor = Color.Transparent

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320109" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Each UltraLabel routine in this group sets only the label's foreground from one ObjSkin_UC
    ''' entry and makes its background transparent. They differ only in the skin entry they read.
    ''' MAIN reads Labels_ForeColor_Main.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_MAIN(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Main
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320119" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Labels_ForeColor_Static, with a transparent background.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_STATIC(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Static
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5032017" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Labels_ForeColor_Static_2, with a transparent background.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_STATIC_2(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Static_2
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5034043" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Labels_ForeColor_Static_3, with a transparent background.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_STATIC_3(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Static_3
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5035044" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Panel_Iznosi_ForeColor, the foreground entry of the panel set that
    ''' SET_GUI_UC_ULTRA_PANEL_IZNOSI paints.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_IZNOSI(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor
            inObj.Appearance.BackColor = Color.Transparent

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320115" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the Panel_Iznosi_ForeColor_Static entry of the same panel set.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_IZNOSI_STATIC(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor_Static
            inObj.Appearance.BackColor = Color.Transparent

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320116" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the error label colour Labels_ForeColor_Error, with a transparent background.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_ERROR(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Error
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320118" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Labels_ForeColor_OK, otherwise the same as the error label routine.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_OK(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_OK
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320118" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Labels_ForeColor_Popust, with a transparent background.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_POPUST(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_Popust
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320117" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Labels_ForeColor_F_Options, with a transparent background.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_F_OPTION(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Labels_ForeColor_F_Options
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5033040" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Panel_Bottom_ForeColor. The bottom panel itself is made transparent by
    ''' SET_GUI_UC_ULTRA_PANEL_BOTTOM.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_BOTTOM(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Panel_Bottom_ForeColor
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320112" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the Panel_Bottom_ForeColor_Static entry.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_BOTTOM_STATIC(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Panel_Bottom_ForeColor_Static
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320113" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the Panel_Bottom_ForeColor_PleaseWait entry.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_LABEL_BOTTOM_PLEASE_WAIT(ByRef inObj As Infragistics.Win.Misc.UltraLabel)
        Try
            inObj.Appearance.ForeColor = ObjSkin_UC.Panel_Bottom_ForeColor_PleaseWait
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320114" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Styles a touch grid. It has a flat transparent background, header and row colours from
    ''' ObjSkin_UC with alternate-row colours, no cell or row borders, and single full-row selection
    ''' on click. Columns are auto-fitted, and moving, sizing, swapping, deleting and grouping are
    ''' turned off. It uses Bands(0), so the grid must already have its first band. If indexing the
    ''' band throws, the failure is logged with the code "50320121" and the settings after that step
    ''' are not applied.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_GRID_TOUCH(ByRef inObj As Infragistics.Win.UltraWinGrid.UltraGrid)
        Try

            inObj.DisplayLayout.Appearance.BackColor = Color.Transparent
            inObj.DisplayLayout.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            ' The cell borders use the row background colour, so they do not stand out against the
            ' rows.
            inObj.DisplayLayout.Override.CellAppearance.BorderColor = ObjSkin_UC.Grid_RowBackColor
            inObj.DisplayLayout.Override.HeaderAppearance.BackColor = ObjSkin_UC.Grid_ColHeaderBackColor
            inObj.DisplayLayout.Override.HeaderAppearance.ForeColor = ObjSkin_UC.Grid_ColHeaderForeColor

            inObj.DisplayLayout.Override.HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            inObj.DisplayLayout.Override.RowAppearance.ForeColor = ObjSkin_UC.Grid_RowForeColor
            inObj.DisplayLayout.Override.RowAppearance.BackColor = ObjSkin_UC.Grid_RowBackColor
            ' Alternate rows get their own back and fore colours, so neighbouring rows alternate
            ' between the two skin pairs.
            inObj.DisplayLayout.Override.RowAlternateAppearance.BackColor = ObjSkin_UC.Grid_RowAlterBackColor
            inObj.DisplayLayout.Override.RowAlternateAppearance.ForeColor = ObjSkin_UC.Grid_RowAlterForeColor

            inObj.DisplayLayout.Override.SelectedRowAppearance.ForeColor = ObjSkin_UC.Grid_RowSelectedForeColor
            inObj.DisplayLayout.Override.SelectedRowAppearance.BackColor = ObjSkin_UC.Grid_RowSelectedBackColor
            inObj.DisplayLayout.Override.SelectedRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None


            ' The scrollbar track and background use Grid_Color, while the buttons and thumb use
            ' Grid_Scroolbar_ForeColor.
            inObj.DisplayLayout.ScrollBarLook.Appearance.BackColor = ObjSkin_UC.Grid_Color
            inObj.DisplayLayout.ScrollBarLook.TrackAppearance.BackColor = ObjSkin_UC.Grid_Color
            inObj.DisplayLayout.ScrollBarLook.ButtonAppearance.BackColor = ObjSkin_UC.Grid_Scroolbar_ForeColor
            inObj.DisplayLayout.ScrollBarLook.ThumbAppearance.BackColor = ObjSkin_UC.Grid_Scroolbar_ForeColor
            inObj.DisplayLayout.ScrollBarLook.ThumbAppearance.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel

            inObj.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            ' The band caption is hidden and the column headers are shown.
            inObj.DisplayLayout.Bands(0).HeaderVisible = False
            inObj.DisplayLayout.Bands(0).ColHeadersVisible = True

            inObj.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
            inObj.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            ' Clicking any cell selects its whole row. With cell selection off and row selection
            ' set to Single, at most one row is selected at a time.
            inObj.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect

            inObj.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            inObj.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
            inObj.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
            inObj.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
            inObj.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            ' AutoFixed row sizing lets the grid set the row height, which the user cannot then
            ' drag to change.
            inObj.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed

            ' The column layout is locked: columns cannot be moved, resized or swapped.
            inObj.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
            inObj.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
            inObj.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed

            ' Rows cannot be deleted and the rows cannot be grouped by a column.
            inObj.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
            inObj.DisplayLayout.Override.AllowGroupBy = Infragistics.Win.DefaultableBoolean.False


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320121" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Styles an editable desktop grid. It has a circular gradient background, vertical gradient
    ''' headers and distinct colours for the active row, the active cell and the add-new template
    ''' row. Unlike the touch grid, it turns row selection off and allows single cell selection, and
    ''' it shows an empty template row at the top for adding records. It also relies on Bands(0)
    ''' existing, and a failure is logged with the code "5032022".
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_GRID_PC(ByRef inObj As Infragistics.Win.UltraWinGrid.UltraGrid)
        Try
            inObj.DisplayLayout.Appearance.BackColor = ObjSkin_UC.Grid_PC_BackColor_1
            inObj.DisplayLayout.Appearance.BackColor2 = ObjSkin_UC.Grid_PC_BackColor_2
            inObj.DisplayLayout.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular

            inObj.DisplayLayout.Override.CellAppearance.BorderColor = ObjSkin_UC.Grid_PC_CellBorderColor
            inObj.DisplayLayout.Override.RowAppearance.BorderColor = ObjSkin_UC.Grid_PC_RowBorderColor

            ' The grid caption and the column headers use the same two-colour vertical gradient
            ' and foreground.
            inObj.DisplayLayout.CaptionAppearance.BackColor = ObjSkin_UC.Grid_PC_ColHeaderBackColor
            inObj.DisplayLayout.CaptionAppearance.BackColor2 = ObjSkin_UC.Grid_PC_ColHeaderBackColor2
            inObj.DisplayLayout.CaptionAppearance.ForeColor = ObjSkin_UC.Grid_PC_ColHeaderForeColor
            inObj.DisplayLayout.CaptionAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

            inObj.DisplayLayout.Override.HeaderAppearance.BackColor = ObjSkin_UC.Grid_PC_ColHeaderBackColor
            inObj.DisplayLayout.Override.HeaderAppearance.BackColor2 = ObjSkin_UC.Grid_PC_ColHeaderBackColor2
            inObj.DisplayLayout.Override.HeaderAppearance.ForeColor = ObjSkin_UC.Grid_PC_ColHeaderForeColor
            inObj.DisplayLayout.Override.HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical


            inObj.DisplayLayout.Override.RowAppearance.ForeColor = ObjSkin_UC.Grid_PC_RowForeColor
            inObj.DisplayLayout.Override.RowAppearance.BackColor = ObjSkin_UC.Grid_PC_RowBackColor

            ' The active row is painted with a forward-diagonal gradient, and the active cell
            ' within it with a circular gradient, so the current cell stands out from its row.
            inObj.DisplayLayout.Override.ActiveRowAppearance.BackColor = ObjSkin_UC.Grid_PC_RowSelectedBackColor_1
            inObj.DisplayLayout.Override.ActiveRowAppearance.BackColor2 = ObjSkin_UC.Grid_PC_RowSelectedBackColor_2
            inObj.DisplayLayout.Override.ActiveRowAppearance.ForeColor = ObjSkin_UC.Grid_PC_RowSelectedForeColor
            inObj.DisplayLayout.Override.ActiveRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal

            inObj.DisplayLayout.Override.ActiveCellAppearance.BackColor = ObjSkin_UC.Grid_PC_CellSelectedBackColor_1
            inObj.DisplayLayout.Override.ActiveCellAppearance.BackColor2 = ObjSkin_UC.Grid_PC_CellSelectedBackColor_2

            inObj.DisplayLayout.Override.ActiveCellAppearance.ForeColor = ObjSkin_UC.Grid_PC_CellSelectedForeColor
            inObj.DisplayLayout.Override.ActiveCellAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular

            ' These colours paint the template add row that TemplateOnTop places at the top of the
            ' grid.
            inObj.DisplayLayout.Override.TemplateAddRowAppearance.BackColor = ObjSkin_UC.Grid_PC_AddRowSelectedBackColor_1
            inObj.DisplayLayout.Override.TemplateAddRowAppearance.BackColor2 = ObjSkin_UC.Grid_PC_AddRowSelectedBackColor_2
            inObj.DisplayLayout.Override.TemplateAddRowAppearance.ForeColor = ObjSkin_UC.Grid_PC_AddRowSelectedForeColor
            inObj.DisplayLayout.Override.TemplateAddRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal

            inObj.DisplayLayout.ScrollBarLook.Appearance.BackColor = ObjSkin_UC.Grid_PC_BackColor_2
            inObj.DisplayLayout.ScrollBarLook.TrackAppearance.BackColor = ObjSkin_UC.Grid_PC_BackColor_2
            inObj.DisplayLayout.ScrollBarLook.ButtonAppearance.BackColor = ObjSkin_UC.Grid_PC_Scroolbar_ForeColor
            inObj.DisplayLayout.ScrollBarLook.ThumbAppearance.BackColor = ObjSkin_UC.Grid_PC_Scroolbar_ForeColor
            inObj.DisplayLayout.ScrollBarLook.ThumbAppearance.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel

            ' The outer grid border is removed.
            inObj.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
            inObj.DisplayLayout.Bands(0).HeaderVisible = False
            inObj.DisplayLayout.Bands(0).ColHeadersVisible = True

            inObj.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
            inObj.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            inObj.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
            inObj.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            inObj.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
            ' Cells have no borders but rows keep a solid border, coloured by
            ' Grid_PC_RowBorderColor.
            inObj.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
            inObj.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnTop

            ' Rows cannot be selected, and one cell at a time can be, which suits editing cell by
            ' cell.
            inObj.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
            inObj.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Single

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5032022" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Colours the menus of a toolbars manager: the normal menu, the hot-tracked item (with a
    ''' two-colour back) and the icon area.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_TOOLBAR_ADMIN(ByRef inObj As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager)
        Try
            inObj.MenuSettings.Appearance.BackColor = ObjSkin_UC.Toolbar_BackColor
            inObj.MenuSettings.Appearance.ForeColor = ObjSkin_UC.Toolbar_ForeColor
            inObj.MenuSettings.HotTrackAppearance.BackColor = ObjSkin_UC.Toolbar_HotTrack_BackColor
            inObj.MenuSettings.HotTrackAppearance.BackColor2 = ObjSkin_UC.Toolbar_HotTrack_BackColor2
            inObj.MenuSettings.HotTrackAppearance.ForeColor = ObjSkin_UC.Toolbar_HotTrack_ForeColor
            inObj.MenuSettings.IconAreaAppearance.BackColor = ObjSkin_UC.Toolbar_IconArea_BackColor

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320123" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Styles an on-screen keyboard button in a user control with the normal and pressed colours
    ''' from ObjSkin_UC. It then picks the button style from varConfig_SKIN.var_CONFIG_ButtonIndex:
    ''' 0 is Default, 1 WindowsXPCommand, 2 WindowsVistaButton, 3 Office2007RibbonButton, 4
    ''' Borderless, 5 Office2010QuickAccessButton, 6 OfficeXPButton, and any other value Default.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_BUTTON_KEYBOARD(ByRef inButton As Infragistics.Win.Misc.UltraButton)
        Try
            inButton.Appearance.ForeColor = ObjSkin_UC.Btn_VK_uc_ForeColor
            inButton.Appearance.BackColor = ObjSkin_UC.Btn_VK_uc_BackColor_1
            inButton.Appearance.BackColor2 = ObjSkin_UC.Btn_VK_uc_BackColor_2
            inButton.PressedAppearance.ForeColor = ObjSkin_UC.Btn_VK_uc_ForeColorPressed
            inButton.PressedAppearance.BackColor = ObjSkin_UC.Btn_VK_uc_BackColorPressed_1
            inButton.PressedAppearance.BackColor2 = ObjSkin_UC.Btn_VK_uc_BackColorPressed_2


            ' The style switch runs after the colours, so index 2 can replace the skin foreground
            ' with black. For example, index 2 gives a Vista-style button with black text whatever
            ' Btn_VK_uc_ForeColor holds, while index 9 falls to Case Else and gives Default with
            ' the skin colour kept.
            Select Case varConfig_SKIN.var_CONFIG_ButtonIndex
                Case Is = 0
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
                Case Is = 1
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommand
                Case Is = 2
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
                    inButton.Appearance.ForeColor = Color.Black
                Case Is = 3
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
                Case Is = 4
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
                Case Is = 5
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
                Case Is = 6
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
                Case Else
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320124" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same colour and style steps as the keyboard button, but it reads the Btn_MainDjelatnik_ skin
    ''' entries. It logs failures with the code "50320126".
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_BUTTON_MAIN(ByRef inButton As Infragistics.Win.Misc.UltraButton)
        Try
            inButton.Appearance.ForeColor = ObjSkin_UC.Btn_MainDjelatnik_ForeColor
            inButton.Appearance.BackColor = ObjSkin_UC.Btn_MainDjelatnik_BackColor_1
            inButton.Appearance.BackColor2 = ObjSkin_UC.Btn_MainDjelatnik_BackColor_2
            inButton.PressedAppearance.ForeColor = ObjSkin_UC.Btn_MainDjelatnik_ForeColorPressed
            inButton.PressedAppearance.BackColor = ObjSkin_UC.Btn_MainDjelatnik_BackColorPressed_1
            inButton.PressedAppearance.BackColor2 = ObjSkin_UC.Btn_MainDjelatnik_BackColorPressed_2

            ' Button style from the shared skin index. Index 2 again forces a black foreground.
            Select Case varConfig_SKIN.var_CONFIG_ButtonIndex
                Case Is = 0
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
                Case Is = 1
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommand
                Case Is = 2
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
                    inButton.Appearance.ForeColor = Color.Black
                Case Is = 3
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
                Case Is = 4
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
                Case Is = 5
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
                Case Is = 6
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
                Case Else
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320126" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern, reading the plain Btn_ entries of ObjSkin_UC. It logs failures with the code
    ''' "50320125".
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_BUTTON_LIST(ByRef inButton As Infragistics.Win.Misc.UltraButton)
        Try
            inButton.Appearance.ForeColor = ObjSkin_UC.Btn_ForeColor
            inButton.Appearance.BackColor = ObjSkin_UC.Btn_BackColor_1
            inButton.Appearance.BackColor2 = ObjSkin_UC.Btn_BackColor_2
            inButton.PressedAppearance.ForeColor = ObjSkin_UC.Btn_ForeColorPressed
            inButton.PressedAppearance.BackColor = ObjSkin_UC.Btn_BackColorPressed_1
            inButton.PressedAppearance.BackColor2 = ObjSkin_UC.Btn_BackColorPressed_2

            ' Button style from the shared skin index. Index 2 forces a black foreground, and
            ' unknown values give Default.
            Select Case varConfig_SKIN.var_CONFIG_ButtonIndex
                Case Is = 0
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
                Case Is = 1
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommand
                Case Is = 2
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
                    inButton.Appearance.ForeColor = Color.Black
                Case Is = 3
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
                Case Is = 4
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
                Case Is = 5
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
                Case Is = 6
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
                Case Else
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320125" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Admin button colours for when it gains focus. The normal colours depend on AccessibleName:
    ''' Nothing selects the GotFocus set, and any other value selects the GotFocusDisabled set. The
    ''' pressed and disabled-state colours are then set the same way in both cases.
    ''' SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS mirrors this with the plain and Disabled sets.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_BUTTON_ADMIN_GOT_FOCUS(ByRef inButton As Infragistics.Win.Misc.UltraButton)
        Try

            ' AccessibleName decides between the two looks, and the button's Enabled property is
            ' not read. A button with AccessibleName set keeps the disabled-looking colours even
            ' while it is enabled and focused.
            If inButton.AccessibleName Is Nothing Then
                inButton.Appearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColorGotFocus
                inButton.Appearance.BackColor = ObjSkin_UC.Btn_Admin_BackColorGotFocus_1
                inButton.Appearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColorGotFocus_2
            Else
                inButton.Appearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColorGotFocusDisabled
                inButton.Appearance.BackColor = ObjSkin_UC.Btn_Admin_BackColorGotFocusDisabled_1
                inButton.Appearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColorGotFocusDisabled_2
            End If

            inButton.PressedAppearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColorPressed
            inButton.PressedAppearance.BackColor = ObjSkin_UC.Btn_Admin_BackColorPressed_1
            inButton.PressedAppearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColorPressed_2

            ' The *Disabled appearance properties, which the control uses when it is actually
            ' disabled, get the Btn_Admin_*Disabled colours. The lost-focus routine uses these
            ' same colours for its AccessibleName branch.
            inButton.Appearance.ForeColorDisabled = ObjSkin_UC.Btn_Admin_ForeColorDisabled
            inButton.Appearance.BackColorDisabled = ObjSkin_UC.Btn_Admin_BackColorDisabled_1
            inButton.Appearance.BackColorDisabled2 = ObjSkin_UC.Btn_Admin_BackColorDisabled_2

            Select Case varConfig_SKIN.var_CONFIG_ButtonIndex
                Case Is = 0
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
                Case Is = 1
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommand
                Case Is = 2
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
                    ' With index 2, this black foreground replaces whichever of the two branch
                    ' colours was chosen above.
                    inButton.Appearance.ForeColor = Color.Black
                Case Is = 3
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
                Case Is = 4
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
                Case Is = 5
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
                Case Is = 6
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
                Case Else
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5032028" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The lost-focus counterpart. With AccessibleName Nothing the button returns to the plain
    ''' Btn_Admin_ colours, and otherwise it uses the Disabled set. Calling this after the got-focus
    ''' routine undoes the focus colours, while the pressed, disabled-state and style settings stay
    ''' the same as that routine set them.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_BUTTON_ADMIN_LOST_FOCUS(ByRef inButton As Infragistics.Win.Misc.UltraButton)
        Try

            ' The same AccessibleName test as the got-focus routine, so both routines pick the
            ' same family of colours for a given button.
            If inButton.AccessibleName Is Nothing Then
                inButton.Appearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColor
                inButton.Appearance.BackColor = ObjSkin_UC.Btn_Admin_BackColor_1
                inButton.Appearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColor_2
            Else
                inButton.Appearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColorDisabled
                inButton.Appearance.BackColor = ObjSkin_UC.Btn_Admin_BackColorDisabled_1
                inButton.Appearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColorDisabled_2
            End If

            inButton.PressedAppearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColorPressed
            inButton.PressedAppearance.BackColor = ObjSkin_UC.Btn_Admin_BackColorPressed_1
            inButton.PressedAppearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColorPressed_2

            inButton.Appearance.ForeColorDisabled = ObjSkin_UC.Btn_Admin_ForeColorDisabled
            inButton.Appearance.BackColorDisabled = ObjSkin_UC.Btn_Admin_BackColorDisabled_1
            inButton.Appearance.BackColorDisabled2 = ObjSkin_UC.Btn_Admin_BackColorDisabled_2

            Select Case varConfig_SKIN.var_CONFIG_ButtonIndex
                Case Is = 0
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
                Case Is = 1
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommand
                Case Is = 2
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
                    inButton.Appearance.ForeColor = Color.Black
                Case Is = 3
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
                Case Is = 4
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
                Case Is = 5
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
                Case Is = 6
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
                Case Else
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5032028" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Drop-down button version of the admin got-focus routine, with the same AccessibleName choice
    ''' and the same pressed and disabled colours. Its style switch has no black override for index
    ''' 2.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_GOT_FOCUS(ByRef inDropDownButton As Infragistics.Win.Misc.UltraDropDownButton)
        Try
            ' Nothing selects the normal got-focus colours, and any other AccessibleName selects
            ' the GotFocusDisabled set.
            If inDropDownButton.AccessibleName Is Nothing Then
                inDropDownButton.Appearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColorGotFocus
                inDropDownButton.Appearance.BackColor = ObjSkin_UC.Btn_Admin_BackColorGotFocus_1
                inDropDownButton.Appearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColorGotFocus_2
            Else
                inDropDownButton.Appearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColorGotFocusDisabled
                inDropDownButton.Appearance.BackColor = ObjSkin_UC.Btn_Admin_BackColorGotFocusDisabled_1
                inDropDownButton.Appearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColorGotFocusDisabled_2
            End If


            inDropDownButton.PressedAppearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColorPressed
            inDropDownButton.PressedAppearance.BackColor = ObjSkin_UC.Btn_Admin_BackColorPressed_1
            inDropDownButton.PressedAppearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColorPressed_2

            inDropDownButton.Appearance.ForeColorDisabled = ObjSkin_UC.Btn_Admin_ForeColorDisabled
            inDropDownButton.Appearance.BackColorDisabled = ObjSkin_UC.Btn_Admin_BackColorDisabled_1
            inDropDownButton.Appearance.BackColorDisabled2 = ObjSkin_UC.Btn_Admin_BackColorDisabled_2

            Select Case varConfig_SKIN.var_CONFIG_ButtonIndex
                Case Is = 0
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
                Case Is = 1
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommand
                Case Is = 2
                    ' Here index 2 keeps the skin foreground chosen above, unlike the plain button
                    ' routines.
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
                Case Is = 3
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
                Case Is = 4
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
                Case Is = 5
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
                Case Is = 6
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
                Case Else
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5032026" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Drop-down lost-focus counterpart. It restores the plain or Disabled admin colours according
    ''' to AccessibleName and applies the same style switch without the black override.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_DROPDOWN_ADMIN_LOST_FOCUS(ByRef inDropDownButton As Infragistics.Win.Misc.UltraDropDownButton)
        Try
            ' The same AccessibleName test as the drop-down got-focus routine.
            If inDropDownButton.AccessibleName Is Nothing Then
                inDropDownButton.Appearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColor
                inDropDownButton.Appearance.BackColor = ObjSkin_UC.Btn_Admin_BackColor_1
                inDropDownButton.Appearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColor_2
            Else
                inDropDownButton.Appearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColorDisabled
                inDropDownButton.Appearance.BackColor = ObjSkin_UC.Btn_Admin_BackColorDisabled_1
                inDropDownButton.Appearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColorDisabled_2
            End If

            inDropDownButton.PressedAppearance.ForeColor = ObjSkin_UC.Btn_Admin_ForeColorPressed
            inDropDownButton.PressedAppearance.BackColor = ObjSkin_UC.Btn_Admin_BackColorPressed_1
            inDropDownButton.PressedAppearance.BackColor2 = ObjSkin_UC.Btn_Admin_BackColorPressed_2


            inDropDownButton.Appearance.ForeColorDisabled = ObjSkin_UC.Btn_Admin_ForeColorDisabled
            inDropDownButton.Appearance.BackColorDisabled = ObjSkin_UC.Btn_Admin_BackColorDisabled_1
            inDropDownButton.Appearance.BackColorDisabled2 = ObjSkin_UC.Btn_Admin_BackColorDisabled_2

            Select Case varConfig_SKIN.var_CONFIG_ButtonIndex
                Case Is = 0
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
                Case Is = 1
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommand
                Case Is = 2
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
                Case Is = 3
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
                Case Is = 4
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
                Case Is = 5
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
                Case Is = 6
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
                Case Else
                    inDropDownButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5032026" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Paints the main user-control panel with a vertical gradient from Main_Panel_BackColor_1 to
    ''' Main_Panel_BackColor_2.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_PANEL_MAIN(ByRef inObj As Infragistics.Win.Misc.UltraPanel)
        Try
            inObj.Appearance.BackColor = ObjSkin_UC.Main_Panel_BackColor_1
            inObj.Appearance.BackColor2 = ObjSkin_UC.Main_Panel_BackColor_2
            inObj.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320130" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The same vertical gradient, using the Main_Panel2_ entries.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_PANEL_MAIN_2(ByRef inObj As Infragistics.Win.Misc.UltraPanel)
        Try
            inObj.Appearance.BackColor = ObjSkin_UC.Main_Panel2_BackColor_1
            inObj.Appearance.BackColor2 = ObjSkin_UC.Main_Panel2_BackColor_2
            inObj.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5032249" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The Iznosi panel uses an elliptical gradient between its two skin colours. Its labels are
    ''' coloured by the two Iznosi label routines.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_PANEL_IZNOSI(ByRef inObj As Infragistics.Win.Misc.UltraPanel)
        Try
            inObj.Appearance.BackColor = ObjSkin_UC.Panel_Iznosi_BackColor_1
            inObj.Appearance.BackColor2 = ObjSkin_UC.Panel_Iznosi_BackColor_2
            inObj.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320131" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The bottom panel is transparent, so only its labels carry skin colours.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_PANEL_BOTTOM(ByRef inObj As Infragistics.Win.Misc.UltraPanel)
        Try

            inObj.Appearance.BackColor = Color.Transparent

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320111" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The UltraPanel counterpart of SET_GUI_UC_PANEL_TRANSPARENT.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_PANEL_TRANSPARENT(ByRef inObj As Infragistics.Win.Misc.UltraPanel)
        Try
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("40054500014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the second main-panel colour at the alpha level held in
    ''' varConfig_LoginPanel_Background_AlphaLevel. The level is read when this is called, so a
    ''' later change to that setting needs another call to take effect.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_PANEL_LOGIN_SEMI_TRANSPARENT(ByRef inObj As Infragistics.Win.Misc.UltraPanel)
        Try
            inObj.Appearance.BackColor = ObjSkin_UC.Main_Panel_BackColor_2
            inObj.Appearance.AlphaLevel = varConfig_LoginPanel_Background_AlphaLevel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("400676577014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Clears both the back colour and the alpha level to 0, so the panel shows nothing of its own.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_PANEL_LOGIN_TRANSPARENT(ByRef inObj As Infragistics.Win.Misc.UltraPanel)
        Try
            inObj.Appearance.BackColor = Color.Transparent
            inObj.Appearance.AlphaLevel = 0
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("400989787014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' A transparent background for the picture box, so the parent shows around its image.
    ''' </summary>
    Public Sub SET_GUI_UC_ULTRA_PICTUREBOX_TRANSPARENT(ByRef inObj As Infragistics.Win.UltraWinEditors.UltraPictureBox)
        Try
            inObj.Appearance.BackColor = Color.Transparent
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("40054500015" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
#Region "MODULE_GUI_FORMS"

    ''' <summary>
    ''' The barcode control takes the form's background and main foreground, so it blends into the
    ''' form it sits on.
    ''' </summary>
    Public Sub SET_GUI_FORMS_BARCODE(ByRef inObj As TechnoRiver.BarcodeDeveloper.BarcodeControl)
        Try
            inObj.BackColor = ObjSkin_FORMS.Form_BackColor
            inObj.ForeColor = ObjSkin_FORMS.Form_ForeColor_Main
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320148" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "LABELS COLOR"
    ''' <summary>
    ''' The group box caption text uses the headline colour, the same colour
    ''' SET_GUI_FORMS_LABEL_HEADLINE gives labels.
    ''' </summary>
    Public Sub SET_GUI_FORMS_GROUPBOX(ByRef inObj As GroupBox)
        Try
            inObj.ForeColor = ObjSkin_FORMS.Form_ForeColor_Headline
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320149" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Each SET_GUI_FORMS_LABEL_ routine sets only ForeColor from one ObjSkin_FORMS entry and
    ''' leaves BackColor as the designer set it. MAIN reads Form_ForeColor_Main.
    ''' </summary>
    Public Sub SET_GUI_FORMS_LABEL_MAIN(ByRef inlabel As Label)
        Try
            inlabel.ForeColor = ObjSkin_FORMS.Form_ForeColor_Main
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320150" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Form_ForeColor_Static.
    ''' </summary>
    Public Sub SET_GUI_FORMS_LABEL_STATIC(ByRef inlabel As Label)
        Try
            inlabel.ForeColor = ObjSkin_FORMS.Form_ForeColor_Static
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320151" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Form_ForeColor_Static2.
    ''' </summary>
    Public Sub SET_GUI_FORMS_LABEL_STATIC2(ByRef inlabel As Label)
        Try
            inlabel.ForeColor = ObjSkin_FORMS.Form_ForeColor_Static2
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320152" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Foptions_ForeColor, an entry without the Form_ prefix that the others use.
    ''' </summary>
    Public Sub SET_GUI_FORMS_LABEL_F_OPTIONS(ByRef inlabel As Label)
        Try
            inlabel.ForeColor = ObjSkin_FORMS.Foptions_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320153" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Form_ForeColor_Headline.
    ''' </summary>
    Public Sub SET_GUI_FORMS_LABEL_HEADLINE(ByRef inlabel As Label)
        Try
            inlabel.ForeColor = ObjSkin_FORMS.Form_ForeColor_Headline
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320154" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Reads Form_ForeColor_Description.
    ''' </summary>
    Public Sub SET_GUI_FORMS_LABEL_DESCRIPTION(ByRef inlabel As Label)
        Try
            inlabel.ForeColor = ObjSkin_FORMS.Form_ForeColor_Description
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320155" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads Form_ForeColor_SortBy.
    ''' </summary>
    Public Sub SET_GUI_FORMS_LABEL_SORTBY(ByRef inlabel As Label)
        Try
            inlabel.ForeColor = ObjSkin_FORMS.Form_ForeColor_SortBy
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320156" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads Form_ForeColor_ListCount.
    ''' </summary>
    Public Sub SET_GUI_FORMS_LABEL_COUNT(ByRef inlabel As Label)
        Try
            inlabel.ForeColor = ObjSkin_FORMS.Form_ForeColor_ListCount
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320157" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads Form_ForeColor_OK. The error routine that follows reads Form_ForeColor_Error.
    ''' </summary>
    Public Sub SET_GUI_FORMS_LABEL_OK(ByRef inlabel As Label)
        Try
            inlabel.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320158" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub SET_GUI_FORMS_LABEL_ERROR(ByRef inlabel As Label)
        Try
            inlabel.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320159" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' A text box paired with the on-screen keyboard uses the Btn_VK_TextBox colours, not the focus
    ''' colours.
    ''' </summary>
    Public Sub SET_GUI_FORMS_TEXTBOX_KEYBOARD(ByRef inTextBox As TextBox)
        Try
            inTextBox.ForeColor = ObjSkin_FORMS.Btn_VK_TextBox_ForeColor
            inTextBox.BackColor = ObjSkin_FORMS.Btn_VK_TextBox_BackColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320160" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Paired with SET_GUI_FORMS_TEXTBOX_GOT_FOCUS. Each routine overwrites both colours set by the
    ''' other, so calling them in turn from focus changes switches the box between the two looks.
    ''' </summary>
    Public Sub SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(ByRef inTextBox As TextBox)
        Try
            inTextBox.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            inTextBox.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320161" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The got-focus colours, which stay until the lost-focus routine replaces them.
    ''' </summary>
    Public Sub SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(ByRef inTextBox As TextBox)
        Try
            inTextBox.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            inTextBox.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320162" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A rich text box takes its own RText_ colour pair.
    ''' </summary>
    Public Sub SET_GUI_FORMS_RICH_TEXTBOX(ByRef inTextBox As RichTextBox)
        Try
            inTextBox.BackColor = ObjSkin_FORMS.RText_BackColor
            inTextBox.ForeColor = ObjSkin_FORMS.RText_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320163" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Styles a selection grid on a form with ObjSkin_FORMS colours. It has single full-row
    ''' selection on click, no cell borders, visible column headers and auto-fitted columns. Like
    ''' the user-control grids, it indexes Bands(0). If that fails, the failure is logged with the
    ''' code "50320164" and the remaining settings are skipped.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRA_GRID(ByRef inObj As Infragistics.Win.UltraWinGrid.UltraGrid)
        Try

            inObj.DisplayLayout.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_BackColor

            ' The cell borders take the row back colour, so they do not show against the rows.
            inObj.DisplayLayout.Override.CellAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor
            inObj.DisplayLayout.Override.RowAppearance.BorderColor = ObjSkin_FORMS.Frm_Sel_GridView_RowBorderColor

            inObj.DisplayLayout.CaptionAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor
            inObj.DisplayLayout.CaptionAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_ForeColor

            inObj.DisplayLayout.Override.HeaderAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor
            inObj.DisplayLayout.Override.HeaderAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_BackColor2
            inObj.DisplayLayout.Override.HeaderAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_ColHeader_ForeColor

            inObj.DisplayLayout.Override.RowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
            inObj.DisplayLayout.Override.RowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor

            ' The selected row gets a two-colour back and its own foreground from the skin.
            inObj.DisplayLayout.Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_ForeColor
            inObj.DisplayLayout.Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor
            inObj.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor2

            inObj.DisplayLayout.ScrollBarLook.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor
            inObj.DisplayLayout.ScrollBarLook.TrackAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_BackColor
            inObj.DisplayLayout.ScrollBarLook.ButtonAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_ScroolBar_ForeColor
            inObj.DisplayLayout.ScrollBarLook.ThumbAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_ScroolBar_ForeColor
            inObj.DisplayLayout.ScrollBarLook.ThumbAppearance.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel

            inObj.DisplayLayout.Bands(0).HeaderVisible = False
            inObj.DisplayLayout.Bands(0).ColHeadersVisible = True

            inObj.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
            inObj.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            ' Clicking a cell selects its row, and with cell selection off only one row can be
            ' selected at a time.
            inObj.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            inObj.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
            inObj.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
            inObj.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single

            inObj.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
            inObj.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320164" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The progress bar's unfilled area and its filled part each get their own colours, and the
    ''' fill has a two-colour back.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRA_PROGRESSBAR(ByRef inObj As Infragistics.Win.UltraWinProgressBar.UltraProgressBar)
        Try
            inObj.Appearance.BackColor = ObjSkin_FORMS.Form_ProgressBar_BackColor
            inObj.Appearance.ForeColor = ObjSkin_FORMS.Form_ProgressBar_ForeColor
            inObj.FillAppearance.BackColor = ObjSkin_FORMS.Form_ProgressBar_Fill_BackColor
            inObj.FillAppearance.BackColor2 = ObjSkin_FORMS.Form_ProgressBar_Fill_BackColor2
            inObj.FillAppearance.ForeColor = ObjSkin_FORMS.Form_ProgressBar_Fill_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320165" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The calendar combo reuses the text box lost-focus colours, so it looks like an unfocused
    ''' text box. Its scroll buttons use the calendar header button colours.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(ByRef inObj As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)
        Try
            inObj.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            inObj.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor
            inObj.ScrollButtonAppearance.BackColor = ObjSkin_FORMS.Calendar_Header_Button_BackColor
            inObj.ScrollButtonAppearance.ForeColor = ObjSkin_FORMS.Calendar_Header_Button_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320166" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Colours the scroll buttons and the disabled state of a multi-month view. Both disabled back
    ''' colours take the one Calendar_Disabled_BackColor, giving a flat disabled fill.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRA_MONTH_MULTI(ByRef inObj As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti)
        Try
            inObj.ScrollButtonAppearance.BackColor = ObjSkin_FORMS.Calendar_Header_Button_BackColor
            inObj.ScrollButtonAppearance.ForeColor = ObjSkin_FORMS.Calendar_Header_Button_ForeColor
            inObj.Appearance.ForeColorDisabled = ObjSkin_FORMS.Calendar_Disabled_ForeColor
            inObj.Appearance.BackColorDisabled = ObjSkin_FORMS.Calendar_Disabled_BackColor
            inObj.Appearance.BackColorDisabled2 = ObjSkin_FORMS.Calendar_Disabled_BackColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320167" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same calendar look assignments as SET_GUI_FORMS_ULTRA_CALENDAR_LOOK. The two
    ''' routines differ only in the code they log on failure.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRA_MONTH_MULTI_LOOK(ByRef inObj As Infragistics.Win.UltraWinSchedule.UltraCalendarLook)
        Try
            inObj.MonthAppearance.BackColor = ObjSkin_FORMS.Calendar_Main_BackColor
            inObj.MonthAppearance.BackColor2 = ObjSkin_FORMS.Calendar_Main_BackColor2

            inObj.MonthHeaderAppearance.BackColor = ObjSkin_FORMS.Calendar_Header_BackColor
            inObj.MonthHeaderAppearance.BackColor2 = ObjSkin_FORMS.Calendar_Header_BackColor2
            inObj.MonthHeaderAppearance.ForeColor = ObjSkin_FORMS.Calendar_Header_ForeColor

            inObj.DayOfWeekHeaderAppearance.ForeColor = ObjSkin_FORMS.Calendar_DaysWeeks_Header_ForeColor
            inObj.WeekHeaderAppearance.ForeColor = ObjSkin_FORMS.Calendar_DaysWeeks_Header_ForeColor
            inObj.MonthDayAppearance.ForeColor = ObjSkin_FORMS.Calendar_Days_Main_ForeColor
            ' Trailing days from the neighbouring months use the inactive day colour, so they read
            ' as outside the shown month.
            inObj.TrailingDayAppearance.ForeColor = ObjSkin_FORMS.Calendar_Days_Inactive_ForeColor

            inObj.ActiveDayAppearance.BackColor = ObjSkin_FORMS.Calendar_Days_Selected_BackColor
            inObj.ActiveDayAppearance.ForeColor = ObjSkin_FORMS.Calendar_Days_Selected_ForeColor

            ' The disabled month header gets a flat fill, with both back colours set to the same
            ' skin entry.
            inObj.MonthHeaderAppearance.BackColorDisabled = ObjSkin_FORMS.Calendar_Disabled_BackColor
            inObj.MonthHeaderAppearance.BackColorDisabled2 = ObjSkin_FORMS.Calendar_Disabled_BackColor
            inObj.MonthHeaderAppearance.ForeColorDisabled = ObjSkin_FORMS.Calendar_Disabled_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320168" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Colours a calendar look: month and header gradients, weekday and week headers, the normal
    ''' and trailing days, the active day, and the disabled header.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRA_CALENDAR_LOOK(ByRef inObj As Infragistics.Win.UltraWinSchedule.UltraCalendarLook)
        Try
            inObj.MonthAppearance.BackColor = ObjSkin_FORMS.Calendar_Main_BackColor
            inObj.MonthAppearance.BackColor2 = ObjSkin_FORMS.Calendar_Main_BackColor2

            inObj.MonthHeaderAppearance.BackColor = ObjSkin_FORMS.Calendar_Header_BackColor
            inObj.MonthHeaderAppearance.BackColor2 = ObjSkin_FORMS.Calendar_Header_BackColor2
            inObj.MonthHeaderAppearance.ForeColor = ObjSkin_FORMS.Calendar_Header_ForeColor

            inObj.DayOfWeekHeaderAppearance.ForeColor = ObjSkin_FORMS.Calendar_DaysWeeks_Header_ForeColor
            inObj.WeekHeaderAppearance.ForeColor = ObjSkin_FORMS.Calendar_DaysWeeks_Header_ForeColor
            inObj.MonthDayAppearance.ForeColor = ObjSkin_FORMS.Calendar_Days_Main_ForeColor
            inObj.TrailingDayAppearance.ForeColor = ObjSkin_FORMS.Calendar_Days_Inactive_ForeColor

            inObj.ActiveDayAppearance.BackColor = ObjSkin_FORMS.Calendar_Days_Selected_BackColor
            inObj.ActiveDayAppearance.ForeColor = ObjSkin_FORMS.Calendar_Days_Selected_ForeColor

            inObj.MonthHeaderAppearance.BackColorDisabled = ObjSkin_FORMS.Calendar_Disabled_BackColor
            inObj.MonthHeaderAppearance.BackColorDisabled2 = ObjSkin_FORMS.Calendar_Disabled_BackColor
            inObj.MonthHeaderAppearance.ForeColorDisabled = ObjSkin_FORMS.Calendar_Disabled_ForeColor
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320169" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The form-level keyboard button reads the Btn_VK_ entries of ObjSkin_FORMS, then applies the
    ''' shared style switch, in which index 2 forces black text.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRA_BUTTON_KEYBOARD(ByRef inButton As Infragistics.Win.Misc.UltraButton)
        Try
            inButton.Appearance.ForeColor = ObjSkin_FORMS.Btn_VK_ForeColor
            inButton.Appearance.BackColor = ObjSkin_FORMS.Btn_VK_BackColor_1
            inButton.Appearance.BackColor2 = ObjSkin_FORMS.Btn_VK_BackColor_2
            inButton.PressedAppearance.ForeColor = ObjSkin_FORMS.Btn_VK_ForeColorPressed
            inButton.PressedAppearance.BackColor = ObjSkin_FORMS.Btn_VK_BackColorPressed_1
            inButton.PressedAppearance.BackColor2 = ObjSkin_FORMS.Btn_VK_BackColorPressed_2

            Select Case varConfig_SKIN.var_CONFIG_ButtonIndex
                Case Is = 0
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
                Case Is = 1
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommand
                Case Is = 2
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
                    inButton.Appearance.ForeColor = Color.Black
                Case Is = 3
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
                Case Is = 4
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
                Case Is = 5
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
                Case Is = 6
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
                Case Else
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320170" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The standard form button. Its disabled-state colours are the Btn_*LostFocus entries, so a
    ''' disabled button looks the same as one painted by SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS. The
    ''' style switch follows the shared index mapping, with black text for index 2.
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRA_BUTTON(ByRef inButton As Infragistics.Win.Misc.UltraButton)
        Try
            inButton.Appearance.ForeColor = ObjSkin_FORMS.Btn_ForeColor
            inButton.Appearance.BackColor = ObjSkin_FORMS.Btn_BackColor_1
            inButton.Appearance.BackColor2 = ObjSkin_FORMS.Btn_BackColor_2
            inButton.PressedAppearance.ForeColor = ObjSkin_FORMS.Btn_ForeColorPressed
            inButton.PressedAppearance.BackColor = ObjSkin_FORMS.Btn_BackColorPressed_1
            inButton.PressedAppearance.BackColor2 = ObjSkin_FORMS.Btn_BackColorPressed_2

            ' Reusing the lost-focus entries for the disabled state means one skin change updates
            ' both looks.
            inButton.Appearance.ForeColorDisabled = ObjSkin_FORMS.Btn_ForeColorLostFocus
            inButton.Appearance.BackColorDisabled = ObjSkin_FORMS.Btn_BackColorLostFocus_1
            inButton.Appearance.BackColorDisabled2 = ObjSkin_FORMS.Btn_BackColorLostFocus_2

            Select Case varConfig_SKIN.var_CONFIG_ButtonIndex
                Case Is = 0
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
                Case Is = 1
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommand
                Case Is = 2
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
                    inButton.Appearance.ForeColor = Color.Black
                Case Is = 3
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
                Case Is = 4
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
                Case Is = 5
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
                Case Is = 6
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
                Case Else
                    inButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Default
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("50320171" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Changes only the normal fore and back colours to the lost-focus set. The pressed colours,
    ''' the disabled colours and ButtonStyle are left as SET_GUI_FORMS_ULTRA_BUTTON set them, and a
    ''' failure is logged with the code "654634545".
    ''' </summary>
    Public Sub SET_GUI_FORMS_ULTRA_BUTTON_LOST_FOCUS(ByRef inButton As Infragistics.Win.Misc.UltraButton)
        Try
            inButton.Appearance.BackColor = ObjSkin_FORMS.Btn_BackColorLostFocus_1
            inButton.Appearance.BackColor2 = ObjSkin_FORMS.Btn_BackColorLostFocus_2

            inButton.Appearance.ForeColor = ObjSkin_FORMS.Btn_ForeColorLostFocus

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("654634545" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Module
