' Stands in for the Infragistics WinForms control library (Infragistics.Win.UltraWinChart and Infragistics.UltraChart.*).
' UltraChart draws its DataSource plainly: each data row is a category (labelled from
' the row-labels column), each included numeric column a series; columns, bars, lines or a pie by ChartType, with axis
' labels, chart texts and legend. Label formats understand <DATA_VALUE:fmt>, <ITEM_LABEL:fmt>, <SERIES_LABEL> and
' <PERCENT_VALUE:fmt>. Most look settings are stored and ignored.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Shared.Events

Namespace Infragistics.UltraChart.Shared.Styles
    Public Enum AxisLabelLayoutBehaviors
        [Auto]
        None
    End Enum
    Public Enum AxisRangeType
        Automatic
    End Enum
    Public Enum AxisSeriesLabelFormat
        SeriesLabel
    End Enum
    Public Enum AxisTickStyle
        Smart
        Percentage
    End Enum
    ''' <summary>
    ''' The stub has only these four chart types, and DrawAxes treats every type other than BarChart
    ''' and LineChart as columns; the real Infragistics ChartType enumeration has many more kinds,
    ''' such as area, scatter and 3D charts.
    ''' </summary>
    Public Enum ChartType
        ColumnChart
        BarChart
        LineChart
        PieChart
    End Enum
    Public Enum ColorModels
        CustomLinear
        CustomSkin
        LinearRange
        Office2007
    End Enum
    Public Enum GradientStyle
        None
        Horizontal
        Vertical
        ForwardDiagonal
    End Enum
    ''' <summary>
    ''' The stub has only Left here, and OnPaint always puts the legend strip on the left edge
    ''' whatever Location holds; in Infragistics the legend can also sit at the top, right or
    ''' bottom.
    ''' </summary>
    Public Enum LegendLocation
        Left
    End Enum
    Public Enum LineDrawStyle
        Solid
        Dot
        DashDotDot
    End Enum
    Public Enum PaintElementType
        None
        Gradient
    End Enum
    Public Enum PieLabelFormat
        LabelPercent
    End Enum
    Public Enum TextOrientation
        Horizontal
        HorizontalLeftFacing
        VerticalLeftFacing
        VerticalRightFacing
    End Enum
End Namespace

Namespace Infragistics.UltraChart.Resources.Appearance

    ''' <summary>
    ''' Palette reads only Fill from each paint element in this stub, so ElementType,
    ''' FillGradientStyle and FillStopColor are stored but no gradient is ever painted; in
    ''' Infragistics a Gradient element is filled from Fill to FillStopColor.
    ''' </summary>
    Public Class PaintElement
        Public Property ElementType As PaintElementType
        Public Property Fill As Color
        Public Property FillGradientStyle As Infragistics.UltraChart.Shared.Styles.GradientStyle
        Public Property FillStopColor As Color
    End Class

    Public Class PaintElementCollection
        Inherits Collection(Of PaintElement)
        Public Sub AddRange(items As PaintElement())
            For Each p As PaintElement In items
                Add(p)
            Next
        End Sub
    End Class

    Public Class SkinAppearance
        Public ReadOnly Property PEs As New PaintElementCollection()
    End Class

    ''' <summary>
    ''' AlphaLevel is stored but never used, because Palette builds fully opaque colours from R, G
    ''' and B only; in Infragistics it sets the transparency of the chart elements.
    ''' </summary>
    Public Class ColorAppearance
        Public Property AlphaLevel As Byte = 255
        Public Property ColorBegin As Color
        Public Property ColorEnd As Color
        Public Property ModelStyle As ColorModels
        Public ReadOnly Property Skin As New SkinAppearance()
    End Class

    Public Class LabelStyle
        Public Property Font As Font
        Public Property FontColor As Color
        Public Property FontSizeBestFit As Boolean
        Public Property HorizontalAlign As StringAlignment
        Public Property VerticalAlign As StringAlignment
        Public Property Orientation As TextOrientation
        Public Property RotationAngle As Integer
    End Class

    Public Class AxisLabelLayoutAppearance
        Public Property Behavior As AxisLabelLayoutBehaviors
    End Class

    Public Class AxisLabelAppearanceBase
        Public Property Font As Font
        Public Property FontColor As Color
        Public Property HorizontalAlign As StringAlignment
        Public Property VerticalAlign As StringAlignment
        Public Property Orientation As TextOrientation
        Public Property Visible As Boolean = True
        Public ReadOnly Property Layout As New AxisLabelLayoutAppearance()
    End Class

    Public Class AxisSeriesLabelAppearance
        Inherits AxisLabelAppearanceBase
        Public Property Format As AxisSeriesLabelFormat
        Public Property FormatString As String
    End Class

    Public Class AxisLabelAppearance
        Inherits AxisLabelAppearanceBase
        Public Property ItemFormatString As String
        Public ReadOnly Property LabelStyle As New LabelStyle()
        Public ReadOnly Property SeriesLabels As New AxisSeriesLabelAppearance()
    End Class

    ''' <summary>
    ''' The stub draws only the value axis's major gridlines, draws every DrawStyle other than Solid
    ''' as dots, and ignores AlphaLevel; Infragistics also draws minor gridlines and each listed
    ''' dash style.
    ''' </summary>
    Public Class GridlinesAppearance
        Public Property AlphaLevel As Byte = 255
        Public Property Color As Color = Color.Gainsboro
        Public Property DrawStyle As LineDrawStyle
        Public Property Visible As Boolean
    End Class

    Public Class ScrollScaleAppearance
        Public Property Scale As Double = 1
        Public Property Scroll As Double
    End Class

    ''' <summary>
    ''' The stub ignores TickmarkInterval, TickmarkStyle and RangeType: DrawAxes always labels six
    ''' evenly spaced values from the shown minimum (never above zero) to the maximum, for example
    ''' 0, 20, 40, 60, 80 and 100 for a largest value of 100; Infragistics places tickmarks by these
    ''' settings.
    ''' </summary>
    Public Class AxisAppearance
        Public Property Extent As Integer
        Public ReadOnly Property Labels As New AxisLabelAppearance()
        Public Property LineColor As Color = Color.Gray
        Public ReadOnly Property MajorGridLines As New GridlinesAppearance()
        Public ReadOnly Property MinorGridLines As New GridlinesAppearance()
        Public Property RangeType As AxisRangeType
        Public ReadOnly Property ScrollScale As New ScrollScaleAppearance()
        Public Property TickmarkInterval As Double
        Public Property TickmarkStyle As AxisTickStyle
        Public Property Visible As Boolean = True
    End Class

    Public Class ChartGridAppearance
        Public Property BackColor As Color
        Public Property PE As PaintElement
        Public ReadOnly Property X As New AxisAppearance()
        Public ReadOnly Property X2 As New AxisAppearance()
        Public ReadOnly Property Y As New AxisAppearance()
        Public ReadOnly Property Y2 As New AxisAppearance()
        Public ReadOnly Property Z As New AxisAppearance()
        Public ReadOnly Property Z2 As New AxisAppearance()
    End Class

    ''' <summary>
    ''' The stub stores these border settings but never draws a border; Infragistics outlines the
    ''' control with them.
    ''' </summary>
    Public Class BorderAppearance
        Public Property Color As Color
        Public Property CornerRadius As Integer
        Public Property Thickness As Integer
    End Class

    ''' <summary>A text drawn at a data point (Row = category when rows are not swapped, else Column).</summary>
    Public Class ChartTextAppearance
        Public Property ChartTextFont As Font
        Public Property Column As Integer
        Public Property Row As Integer
        Public Property FontColor As Color
        Public Property HorizontalAlign As StringAlignment
        Public Property VerticalAlign As StringAlignment
        Public Property ItemFormatString As String
        Public Property Visible As Boolean
    End Class

    Public Class ChartTextCollection
        Inherits Collection(Of ChartTextAppearance)
    End Class

    Public Class ColumnChartAppearance
        Public ReadOnly Property ChartText As New ChartTextCollection()
    End Class

    Public Class LineChartAppearance
        Public ReadOnly Property ChartText As New ChartTextCollection()
        Public Property Thickness As Integer = 2
    End Class

    Public Class SplineChartAppearance
        Public ReadOnly Property ChartText As New ChartTextCollection()
    End Class

    Public Class PieLabelAppearance
        Public Property Font As Font
        Public Property FontColor As Color
        Public Property Format As PieLabelFormat
        Public Property FormatString As String
        Public Property LeaderLineColor As Color
    End Class

    ''' <summary>
    ''' The stub ignores OthersCategoryPercent, so DrawPie gives each row its own slice;
    ''' Infragistics merges slices below this percentage into one Others slice.
    ''' </summary>
    Public Class PieChartAppearance
        Public ReadOnly Property Labels As New PieLabelAppearance()
        Public Property OthersCategoryPercent As Integer
    End Class

    ''' <summary>Which columns of the data source are series and which column labels the rows.</summary>
    Public Class DataAppearance
        Friend ReadOnly Included As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
        Public Sub IncludeColumn(columnName As String, include As Boolean)
            Included(columnName) = include
        End Sub
        Public Property RowLabelsColumn As Integer = -1
        ''' <summary>
        ''' The stub never swaps the data: rows stay categories and numeric columns stay series. The
        ''' flag only swaps how a ChartTextAppearance's Row and Column are matched in DrawAxes,
        ''' whereas in Infragistics it turns rows into series.
        ''' </summary>
        Public Property SwapRowsAndColumns As Boolean
        Public Property UseRowLabelsColumn As Boolean
    End Class

    Public Class MarginsAppearance
        Public Property Bottom As Integer
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
    End Class

    Public Class LegendAppearance
        Public Property AlphaLevel As Byte = 255
        Public Property BackgroundColor As Color
        Public Property BorderColor As Color = Color.Gray
        Public Property BorderStyle As LineDrawStyle
        Public Property BorderThickness As Integer = 1
        Public Property FontColor As Color = Color.Black
        Public Property Location As LegendLocation
        Public ReadOnly Property Margins As New MarginsAppearance()
        Public Property SpanPercentage As Integer = 15
        Public Property Visible As Boolean
    End Class

    ''' <summary>
    ''' The stub stores TitleTop and TitleBottom but never draws them; Infragistics draws Text above
    ''' or below the chart when Visible is set.
    ''' </summary>
    Public Class TitleAppearance
        Public Property Text As String
        Public Property Visible As Boolean
    End Class

    ''' <summary>
    ''' The stub never shows tooltips, so this font has no effect; Infragistics shows data tooltips
    ''' over chart elements.
    ''' </summary>
    Public Class TooltipsAppearance
        Public Property Font As Font
    End Class
End Namespace

Namespace Infragistics.UltraChart.Shared.Events
    Public Class ChartDataInvalidEventArgs
        Inherits EventArgs
        Public ReadOnly Property LabelStyle As New LabelStyle()
        Public Property Text As String
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinChart

    Public Class UltraChart
        Inherits Control
        Implements ISupportInitialize

        Public Event InvalidDataReceived As EventHandler(Of ChartDataInvalidEventArgs)

        Private _dataSource As Object
        Private _invalid As ChartDataInvalidEventArgs
        Private _invalidRaised As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Public ReadOnly Property Axis As New ChartGridAppearance()
        Public ReadOnly Property Border As New BorderAppearance()
        Public Property ChartType As ChartType
        Public ReadOnly Property ColorModel As New ColorAppearance()
        Public ReadOnly Property ColumnChart As New ColumnChartAppearance()
        Public ReadOnly Property Data As New DataAppearance()
        Public Property EmptyChartText As String = ""
        Public ReadOnly Property Legend As New LegendAppearance()
        Public ReadOnly Property LineChart As New LineChartAppearance()
        Public ReadOnly Property PieChart As New PieChartAppearance()
        Public ReadOnly Property SplineChart As New SplineChartAppearance()
        Public ReadOnly Property TitleBottom As New TitleAppearance()
        Public ReadOnly Property TitleTop As New TitleAppearance()
        Public ReadOnly Property Tooltips As New TooltipsAppearance()

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                DataBind()
            End Set
        End Property

        Public Sub DataBind()
            _invalidRaised = False
            _invalid = Nothing
            Invalidate()
        End Sub

        Private Function View() As DataView
            If TypeOf _dataSource Is DataView Then Return DirectCast(_dataSource, DataView)
            If TypeOf _dataSource Is DataTable Then Return DirectCast(_dataSource, DataTable).DefaultView
            Return Nothing
        End Function

        Private Shared Function IsNumeric(t As Type) As Boolean
            Return Type.GetTypeCode(t) >= TypeCode.SByte AndAlso Type.GetTypeCode(t) <= TypeCode.Decimal
        End Function

        ''' <summary>Fills in the label tokens the program uses.</summary>
        Friend Shared Function FormatLabel(fmt As String, label As Object, value As Double, percent As Double) As String
            If String.IsNullOrEmpty(fmt) Then Return If(label Is Nothing, value.ToString("N2"), Convert.ToString(label))
            Return Regex.Replace(fmt, "<(DATA_VALUE|ITEM_LABEL|SERIES_LABEL|PERCENT_VALUE)(?::([^>]*))?>",
                Function(m)
                    Dim f As String = m.Groups(2).Value
                    Select Case m.Groups(1).Value
                        Case "DATA_VALUE" : Return value.ToString(If(f = "", "N2", f))
                        Case "PERCENT_VALUE" : Return percent.ToString(If(f = "", "N2", f))
                        Case Else
                            Dim fo As IFormattable = TryCast(label, IFormattable)
                            If fo IsNot Nothing AndAlso f <> "" Then Return fo.ToString(f, Nothing)
                            Return If(label Is Nothing OrElse IsDBNull(label), "", label.ToString())
                    End Select
                End Function)
        End Function

        Private Function Palette(n As Integer) As Color()
            Dim result(Math.Max(n, 1) - 1) As Color
            Dim pes As PaintElementCollection = ColorModel.Skin.PEs
            Dim defaults As Color() = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple, Color.Goldenrod, Color.CadetBlue, Color.Chocolate}
            For i As Integer = 0 To result.Length - 1
                If ColorModel.ModelStyle = ColorModels.CustomSkin AndAlso pes.Count > 0 Then
                    result(i) = pes(i Mod pes.Count).Fill
                ElseIf Not ColorModel.ColorBegin.IsEmpty Then
                    Dim b As Color = ColorModel.ColorBegin, e As Color = If(ColorModel.ColorEnd.IsEmpty, b, ColorModel.ColorEnd)
                    Dim t As Double = If(result.Length = 1, 0, i / (result.Length - 1))
                    result(i) = Color.FromArgb(CInt(b.R + (CInt(e.R) - b.R) * t), CInt(b.G + (CInt(e.G) - b.G) * t), CInt(b.B + (CInt(e.B) - b.B) * t))
                Else
                    result(i) = defaults(i Mod defaults.Length)
                End If
            Next
            Return result
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim dv As DataView = View()
            Dim series As New List(Of DataColumn)
            Dim labelCol As DataColumn = Nothing
            If dv IsNot Nothing Then
                Dim cols As DataColumnCollection = dv.Table.Columns
                Dim explicitIncl As Boolean = Data.Included.ContainsValue(True)
                For Each c As DataColumn In cols
                    Dim inc As Boolean = False
                    If Data.Included.TryGetValue(c.ColumnName, inc) Then
                        If inc AndAlso IsNumeric(c.DataType) Then series.Add(c)
                    ElseIf Not explicitIncl AndAlso IsNumeric(c.DataType) Then
                        series.Add(c)
                    End If
                Next
                If Data.UseRowLabelsColumn AndAlso Data.RowLabelsColumn >= 0 AndAlso Data.RowLabelsColumn < cols.Count Then
                    labelCol = cols(Data.RowLabelsColumn)
                Else
                    labelCol = cols.Cast(Of DataColumn)().FirstOrDefault(Function(c) Not IsNumeric(c.DataType))
                End If
                series.Remove(labelCol)
            End If
            Dim n As Integer = If(dv Is Nothing, 0, dv.Count)
            If n = 0 OrElse series.Count = 0 Then
                If Not _invalidRaised Then
                    _invalidRaised = True
                    _invalid = New ChartDataInvalidEventArgs() With {.Text = EmptyChartText}
                    RaiseEvent InvalidDataReceived(Me, _invalid)
                End If
                Dim ls As LabelStyle = _invalid?.LabelStyle
                Using b As New SolidBrush(If(ls Is Nothing OrElse ls.FontColor.IsEmpty, ForeColor, ls.FontColor)),
                      sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    g.DrawString(If(_invalid?.Text, EmptyChartText), If(ls?.Font, Font), b, ClientRectangle, sf)
                End Using
                Return
            End If
            Dim labels(n - 1) As Object
            Dim values(n - 1, series.Count - 1) As Double
            For i As Integer = 0 To n - 1
                labels(i) = If(labelCol Is Nothing, (i + 1).ToString(), dv(i)(labelCol.ColumnName))
                For s As Integer = 0 To series.Count - 1
                    Dim v As Object = dv(i)(series(s).ColumnName)
                    values(i, s) = If(v Is Nothing OrElse IsDBNull(v), 0, Convert.ToDouble(v))
                Next
            Next
            Dim area As Rectangle = Rectangle.Inflate(ClientRectangle, -6, -6)
            If Legend.Visible Then
                Dim lw As Integer = area.Width * Math.Max(5, Legend.SpanPercentage) \ 100
                Dim names As String() = If(ChartType = ChartType.PieChart OrElse series.Count = 1,
                                           labels.Select(Function(l) FormatLabel(Nothing, l, 0, 0)).ToArray(),
                                           series.Select(Function(c) c.ColumnName).ToArray())
                DrawLegend(g, New Rectangle(area.Left, area.Top, lw, area.Height), names, Palette(names.Length))
                area = Rectangle.FromLTRB(area.Left + lw + 6, area.Top, area.Right, area.Bottom)
            End If
            If ChartType = ChartType.PieChart Then
                DrawPie(g, area, labels, values)
            Else
                DrawAxes(g, area, labels, values, series)
            End If
        End Sub

        Private Sub DrawLegend(g As Graphics, r As Rectangle, names As String(), colors As Color())
            If Not Legend.BackgroundColor.IsEmpty Then
                Using b As New SolidBrush(Legend.BackgroundColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            Using p As New Pen(Legend.BorderColor, Math.Max(1, Legend.BorderThickness)), tb As New SolidBrush(Legend.FontColor)
                g.DrawRectangle(p, r)
                Dim y As Integer = r.Top + 4
                For i As Integer = 0 To names.Length - 1
                    If y + Font.Height > r.Bottom Then Exit For
                    Using cb As New SolidBrush(colors(i))
                        g.FillRectangle(cb, r.Left + 4, y + 2, 10, 10)
                    End Using
                    g.DrawString(names(i), Font, tb, New RectangleF(r.Left + 18, y, r.Width - 20, Font.Height), New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.EllipsisCharacter})
                    y += Font.Height + 2
                Next
            End Using
        End Sub

        Private Sub DrawPie(g As Graphics, r As Rectangle, labels As Object(), values(,) As Double)
            Dim n As Integer = labels.Length
            Dim total As Double = 0
            For i As Integer = 0 To n - 1
                total += Math.Max(0, values(i, 0))
            Next
            If total <= 0 Then Return
            Dim d As Integer = Math.Max(10, Math.Min(r.Width, r.Height) - 2 * Font.Height - 10)
            Dim pie As New Rectangle(r.Left + (r.Width - d) \ 2, r.Top + (r.Height - d) \ 2, d, d)
            Dim colors As Color() = Palette(n)
            Dim start As Single = -90
            Dim lf As Font = If(PieChart.Labels.Font, Font)
            For i As Integer = 0 To n - 1
                Dim v As Double = Math.Max(0, values(i, 0))
                Dim sweep As Single = CSng(360 * v / total)
                Using b As New SolidBrush(colors(i))
                    g.FillPie(b, pie, start, sweep)
                End Using
                Dim mid As Double = (start + sweep / 2) * Math.PI / 180
                Dim txt As String = FormatLabel(If(PieChart.Labels.FormatString, "<ITEM_LABEL> <PERCENT_VALUE:#0.00>%"), labels(i), v, 100 * v / total)
                Dim pt As New PointF(CSng(pie.Left + d / 2 + Math.Cos(mid) * d * 0.55), CSng(pie.Top + d / 2 + Math.Sin(mid) * d * 0.55))
                Using tb As New SolidBrush(If(PieChart.Labels.FontColor.IsEmpty, ForeColor, PieChart.Labels.FontColor)),
                      sf As New StringFormat With {.Alignment = If(Math.Cos(mid) >= 0, StringAlignment.Near, StringAlignment.Far), .LineAlignment = StringAlignment.Center}
                    g.DrawString(txt, lf, tb, pt, sf)
                End Using
                start += sweep
            Next
        End Sub

        Private Sub DrawAxes(g As Graphics, area As Rectangle, labels As Object(), values(,) As Double, series As List(Of DataColumn))
            Dim n As Integer = labels.Length
            Dim sc As Integer = series.Count
            Dim bar As Boolean = (ChartType = ChartType.BarChart)
            Dim catAxis As AxisAppearance = If(bar, Axis.Y, Axis.X), valAxis As AxisAppearance = If(bar, Axis.X, Axis.Y)
            ' the category window the program scrolls and zooms with Axis.X.ScrollScale
            Dim scale As Double = Math.Min(1, Math.Max(0.01, Axis.X.ScrollScale.Scale))
            Dim shown As Integer = Math.Max(1, CInt(Math.Ceiling(n * scale)))
            Dim first As Integer = CInt(Math.Floor(Math.Min(1, Math.Max(0, Axis.X.ScrollScale.Scroll)) * (n - shown)))
            Dim max As Double = 0, min As Double = 0
            For i As Integer = first To first + shown - 1
                For s As Integer = 0 To sc - 1
                    max = Math.Max(max, values(i, s)) : min = Math.Min(min, values(i, s))
                Next
            Next
            If max = min Then max = min + 1
            Dim catExtent As Integer = If(catAxis.Extent > 0, catAxis.Extent, 40)
            Dim valExtent As Integer = If(valAxis.Extent > 0, valAxis.Extent, 60)
            Dim plot As Rectangle = If(bar, Rectangle.FromLTRB(area.Left + catExtent, area.Top, area.Right - 4, area.Bottom - valExtent),
                                            Rectangle.FromLTRB(area.Left + valExtent, area.Top + 4, area.Right - 4, area.Bottom - catExtent))
            If plot.Width < 10 OrElse plot.Height < 10 Then Return
            If Not Axis.BackColor.IsEmpty Then
                Using b As New SolidBrush(Axis.BackColor)
                    g.FillRectangle(b, plot)
                End Using
            End If
            Dim valFont As Font = If(valAxis.Labels.Font, Font), catFont As Font = If(catAxis.Labels.Font, Font)
            Dim valBrush As New SolidBrush(If(valAxis.Labels.FontColor.IsEmpty, ForeColor, valAxis.Labels.FontColor))
            Dim catBrush As New SolidBrush(If(catAxis.Labels.FontColor.IsEmpty, ForeColor, catAxis.Labels.FontColor))
            Dim gridPen As New Pen(valAxis.MajorGridLines.Color) With {.DashStyle = If(valAxis.MajorGridLines.DrawStyle = LineDrawStyle.Solid, Drawing2D.DashStyle.Solid, Drawing2D.DashStyle.Dot)}
            Dim toPix As Func(Of Double, Single) = Function(v) If(bar, CSng(plot.Left + (v - min) / (max - min) * plot.Width), CSng(plot.Bottom - (v - min) / (max - min) * plot.Height))
            For t As Integer = 0 To 5
                Dim v As Double = min + (max - min) * t / 5
                Dim p As Single = toPix(v)
                If valAxis.MajorGridLines.Visible Then
                    If bar Then g.DrawLine(gridPen, p, plot.Top, p, plot.Bottom) Else g.DrawLine(gridPen, plot.Left, p, plot.Right, p)
                End If
                If valAxis.Visible AndAlso valAxis.Labels.Visible Then
                    Dim s As String = FormatLabel(If(valAxis.Labels.ItemFormatString, "<DATA_VALUE:N0>"), Nothing, v, 0)
                    If bar Then
                        g.DrawString(s, valFont, valBrush, p, plot.Bottom + 2, New StringFormat With {.Alignment = StringAlignment.Center})
                    Else
                        g.DrawString(s, valFont, valBrush, New RectangleF(area.Left, p - valFont.Height / 2.0F, valExtent - 4, valFont.Height), New StringFormat With {.Alignment = StringAlignment.Far})
                    End If
                End If
            Next
            Dim colors As Color() = Palette(If(sc = 1 AndAlso Not ChartType = ChartType.LineChart, shown, sc))
            Dim slot As Single = CSng(If(bar, plot.Height, plot.Width) / shown)
            Dim zero As Single = toPix(0)
            Dim prev(sc - 1) As PointF
            Dim texts As ChartTextCollection = If(ChartType = ChartType.LineChart, LineChart.ChartText, ColumnChart.ChartText)
            For k As Integer = 0 To shown - 1
                Dim i As Integer = first + k
                Dim c0 As Single = If(bar, plot.Top, plot.Left) + k * slot
                For s As Integer = 0 To sc - 1
                    Dim p As Single = toPix(values(i, s))
                    Dim col As Color = If(sc = 1 AndAlso Not ChartType = ChartType.LineChart, colors(k), colors(s))
                    Dim anchor As PointF
                    If ChartType = ChartType.LineChart Then
                        anchor = New PointF(c0 + slot / 2, p)
                        If k > 0 Then
                            Using lp As New Pen(col, Math.Max(1, LineChart.Thickness))
                                g.DrawLine(lp, prev(s), anchor)
                            End Using
                        End If
                        prev(s) = anchor
                    Else
                        Dim w As Single = slot * 0.8F / sc
                        Dim a As Single = c0 + slot * 0.1F + s * w
                        Dim rect As RectangleF = If(bar, RectangleF.FromLTRB(Math.Min(zero, p), a, Math.Max(zero, p), a + w),
                                                         RectangleF.FromLTRB(a, Math.Min(zero, p), a + w, Math.Max(zero, p)))
                        Using b As New SolidBrush(col)
                            g.FillRectangle(b, rect)
                        End Using
                        anchor = New PointF(rect.Left + rect.Width / 2, rect.Top + rect.Height / 2)
                    End If
                    For Each ct As ChartTextAppearance In texts
                        Dim hitRow As Integer = If(Data.SwapRowsAndColumns, ct.Column, ct.Row)
                        If ct.Visible AndAlso hitRow = i AndAlso (sc = 1 OrElse If(Data.SwapRowsAndColumns, ct.Row, ct.Column) = s) Then
                            Using tb As New SolidBrush(If(ct.FontColor.IsEmpty, ForeColor, ct.FontColor)),
                                  sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Far}
                                g.DrawString(FormatLabel(ct.ItemFormatString, labels(i), values(i, s), 0), If(ct.ChartTextFont, Font), tb, anchor, sf)
                            End Using
                        End If
                    Next
                Next
                If catAxis.Visible AndAlso catAxis.Labels.Visible Then
                    Dim txt As String = FormatLabel(If(catAxis.Labels.ItemFormatString, "<ITEM_LABEL>"), labels(i), 0, 0)
                    If bar Then
                        g.DrawString(txt, catFont, catBrush, New RectangleF(area.Left, c0, catExtent - 4, slot), New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center})
                    Else
                        Dim st As Drawing2D.GraphicsState = g.Save()
                        g.TranslateTransform(c0 + slot / 2, plot.Bottom + 4)
                        ' Every orientation other than Horizontal becomes the same rotation here,
                        ' either by minus RotationAngle or by 90 degrees when the angle is 0, so
                        ' VerticalLeftFacing and VerticalRightFacing look alike in this stub,
                        ' unlike Infragistics.
                        If catAxis.Labels.Orientation <> TextOrientation.Horizontal Then g.RotateTransform(If(catAxis.Labels.LabelStyle.RotationAngle <> 0, -catAxis.Labels.LabelStyle.RotationAngle, 90))
                        g.DrawString(txt, catFont, catBrush, 0, 0)
                        g.Restore(st)
                    End If
                End If
            Next
            ' The stub always draws both axis lines along the plot's left and bottom edges with
            ' the value axis's LineColor, even for a bar chart, and whether or not Visible is set
            ' on either axis.
            Using ap As New Pen(If(valAxis.LineColor.IsEmpty, Color.Gray, valAxis.LineColor))
                g.DrawLine(ap, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
                g.DrawLine(ap, plot.Left, plot.Top, plot.Left, plot.Bottom)
            End Using
            valBrush.Dispose() : catBrush.Dispose() : gridPen.Dispose()
        End Sub
    End Class

End Namespace
