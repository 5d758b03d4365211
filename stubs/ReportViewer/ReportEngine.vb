' Stands in for Microsoft ReportViewer (Microsoft.Reporting.WinForms): reading of a report definition (RDL 2008/2010
' XML) and a plain page layout. Text boxes of the body stack in rows by their Top (a row grows with its text), each
' Tablix prints its static rows once and its details row once per data row (in a row group on an expression: for each
' of its values in data order, the group's static rows once, then its details rows), and pages break between rows. A
' body text box that CanShrink and shows no text takes no room.
' Expressions understood: plain text, "literal", Parameters!X.Value and Fields!X.Value joined with &. An Image shows the
' picture a parameter carries as Base64 (Source Database, =System.Convert.FromBase64String(Parameters!X.Value)), fitted
' to its box; an item of the page header is drawn at the top of every page.
Imports System.Data
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    Friend Class TextDef
        Public Expr As String = ""
        Public Size As Single = 10
        Public Bold As Boolean
        Public Align As Integer ' 0 left, 1 center, 2 right
        Public Format As String
        Public CanShrink As Boolean
    End Class

    Friend Class ItemDef
        Public IsTablix As Boolean
        Public Top, Left, Width, Height As Single
        Public Text As TextDef
        Public ImageExpr, HiddenExpr As String
        Public DataSetName As String
        Public Columns As New List(Of Single)
        Public Rows As New List(Of RowDef)
    End Class

    Friend Class RowDef
        Public Height As Single
        Public IsDetail As Boolean
        Public GroupExpr As String ' the row group (GroupExpression) the row belongs to, Nothing outside one
        Public Cells As New List(Of TextDef)
    End Class

    Friend Class ReportDefinition
        Public Parameters As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) ' name -> default (Nothing: none)
        Public ParamHasDefault As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Public DataSets As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase) ' field -> data field
        Public PageWidth As Single = 8.5F * 72, PageHeight As Single = 11 * 72
        Public Margins As Single() = {36, 36, 36, 36} ' left, top, right, bottom
        Public Items As New List(Of ItemDef)
        Public Header As New List(Of ItemDef)
        Public HeaderHeight As Single

        Private Shared Function El(ByVal x As XElement, ByVal name As String) As XElement
            If x Is Nothing Then Return Nothing
            Return x.Elements().FirstOrDefault(Function(e) e.Name.LocalName = name)
        End Function

        Private Shared Function Els(ByVal x As XElement, ByVal name As String) As IEnumerable(Of XElement)
            If x Is Nothing Then Return New XElement() {}
            Return x.Elements().Where(Function(e) e.Name.LocalName = name)
        End Function

        Private Shared Function Val(ByVal x As XElement, ByVal name As String) As String
            Dim e As XElement = El(x, name)
            Return If(e Is Nothing, Nothing, e.Value)
        End Function

        Friend Shared Function Size(ByVal s As String, ByVal dflt As Single) As Single
            If String.IsNullOrEmpty(s) Then Return dflt
            s = s.Trim().ToLowerInvariant()
            Dim units As String() = {"in", "cm", "mm", "pt", "pc"}
            Dim factor As Single() = {72, 72 / 2.54F, 72 / 25.4F, 1, 12}
            For i As Integer = 0 To units.Length - 1
                If s.EndsWith(units(i)) Then Return Single.Parse(s.Substring(0, s.Length - 2), CultureInfo.InvariantCulture) * factor(i)
            Next
            Return Single.Parse(s, CultureInfo.InvariantCulture)
        End Function

        Public Shared Function Load(ByVal st As Stream) As ReportDefinition
            Dim d As New ReportDefinition
            Dim root As XElement = XDocument.Load(st).Root
            For Each p As XElement In Els(El(root, "ReportParameters"), "ReportParameter")
                Dim name As String = p.Attribute("Name").Value
                Dim dv As XElement = El(El(El(p, "DefaultValue"), "Values"), "Value")
                d.Parameters(name) = If(dv Is Nothing, Nothing, dv.Value)
                If dv IsNot Nothing Then d.ParamHasDefault.Add(name)
            Next
            For Each ds As XElement In Els(El(root, "DataSets"), "DataSet")
                Dim fields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each f As XElement In Els(El(ds, "Fields"), "Field")
                    fields(f.Attribute("Name").Value) = If(Val(f, "DataField"), f.Attribute("Name").Value)
                Next
                d.DataSets(ds.Attribute("Name").Value) = fields
            Next
            ' RDL 2008: Report/Body and Report/Page; RDL 2010: Report/ReportSections/ReportSection/...
            Dim section As XElement = If(El(El(root, "ReportSections"), "ReportSection"), root)
            Dim page As XElement = El(section, "Page")
            If page IsNot Nothing Then
                d.PageWidth = Size(Val(page, "PageWidth"), d.PageWidth)
                d.PageHeight = Size(Val(page, "PageHeight"), d.PageHeight)
                d.Margins = {Size(Val(page, "LeftMargin"), 36), Size(Val(page, "TopMargin"), 36), Size(Val(page, "RightMargin"), 36), Size(Val(page, "BottomMargin"), 36)}
            End If
            For Each it As XElement In El(El(section, "Body"), "ReportItems").Elements()
                Dim item As New ItemDef With {.Top = Size(Val(it, "Top"), 0), .Left = Size(Val(it, "Left"), 0), .Width = Size(Val(it, "Width"), 72), .Height = Size(Val(it, "Height"), 14)}
                Select Case it.Name.LocalName
                    ' The Visibility/Hidden of text boxes and tablix rows is never read, so hidden
                    ' ones still print here, while the real renderer leaves them out.
                    Case "Textbox"
                        item.Text = ReadText(it)
                    Case "Tablix"
                        item.IsTablix = True
                        item.DataSetName = Val(it, "DataSetName")
                        Dim body As XElement = El(it, "TablixBody")
                        For Each c As XElement In Els(El(body, "TablixColumns"), "TablixColumn")
                            item.Columns.Add(Size(Val(c, "Width"), 72))
                        Next
                        Dim detail As New List(Of Boolean)
                        Dim groups As New List(Of String)
                        CollectRowMembers(El(El(it, "TablixRowHierarchy"), "TablixMembers"), False, Nothing, detail, groups)
                        Dim i As Integer = 0
                        For Each r As XElement In Els(El(body, "TablixRows"), "TablixRow")
                            Dim row As New RowDef With {.Height = Size(Val(r, "Height"), 14), .IsDetail = i < detail.Count AndAlso detail(i), .GroupExpr = If(i < groups.Count, groups(i), Nothing)}
                            For Each c As XElement In Els(El(r, "TablixCells"), "TablixCell")
                                row.Cells.Add(ReadText(El(El(c, "CellContents"), "Textbox")))
                            Next
                            item.Rows.Add(row)
                            i += 1
                        Next
                    Case "Image"
                        item.ImageExpr = Val(it, "Value")
                        item.HiddenExpr = Val(El(it, "Visibility"), "Hidden")
                    Case Else
                        Continue For ' lines, charts: not drawn by this stand-in
                End Select
                d.Items.Add(item)
            Next
            Dim header As XElement = El(page, "PageHeader")
            If header IsNot Nothing Then
                d.HeaderHeight = Size(Val(header, "Height"), 0)
                ' Only the Image items of the page header are read, and the page footer never is;
                ' the real renderer also draws the header's text boxes and other items, and the
                ' footer.
                For Each it As XElement In Els(El(header, "ReportItems"), "Image")
                    d.Header.Add(New ItemDef With {.Top = Size(Val(it, "Top"), 0), .Left = Size(Val(it, "Left"), 0), .Width = Size(Val(it, "Width"), 72), .Height = Size(Val(it, "Height"), 14),
                                                   .ImageExpr = Val(it, "Value"), .HiddenExpr = Val(El(it, "Visibility"), "Hidden")})
                Next
            End If
            Return d
        End Function

        Private Shared Sub CollectRowMembers(ByVal members As XElement, ByVal inGroup As Boolean, ByVal groupExpr As String, ByVal detail As List(Of Boolean), ByVal groups As List(Of String))
            For Each m As XElement In Els(members, "TablixMember")
                ' a group with a GroupExpression is a row group (its rows print per group value); one without is the details
                Dim own As String = Val(El(El(m, "Group"), "GroupExpressions"), "GroupExpression")
                Dim grp As Boolean = inGroup OrElse (El(m, "Group") IsNot Nothing AndAlso own Is Nothing)
                Dim expr As String = If(own, groupExpr)
                Dim inner As XElement = El(m, "TablixMembers")
                If inner Is Nothing Then
                    detail.Add(grp) : groups.Add(expr)
                Else
                    CollectRowMembers(inner, grp, expr, detail, groups)
                End If
            Next
        End Sub

        Private Shared Function ReadText(ByVal tb As XElement) As TextDef
            Dim t As New TextDef
            If tb Is Nothing Then Return t
            t.CanShrink = Val(tb, "CanShrink") = "true"
            Dim paras As New List(Of String)
            For Each para As XElement In Els(El(tb, "Paragraphs"), "Paragraph")
                Dim parts As New List(Of String)
                For Each run As XElement In Els(El(para, "TextRuns"), "TextRun")
                    parts.Add(If(Val(run, "Value"), ""))
                    Dim st As XElement = El(run, "Style")
                    ' Of a run's style only FontWeight Bold, FontSize and Format are read, and
                    ' they apply to the whole box, with the last run's size and format winning;
                    ' the real renderer styles each run by itself and also applies colour,
                    ' italics, decoration, borders and backgrounds.
                    If Val(st, "FontWeight") = "Bold" Then t.Bold = True
                    t.Size = Size(Val(st, "FontSize"), t.Size)
                    If Val(st, "Format") IsNot Nothing Then t.Format = Val(st, "Format")
                Next
                Select Case Val(El(para, "Style"), "TextAlign")
                    Case "Center" : t.Align = 1
                    Case "Right" : t.Align = 2
                End Select
                ' several runs of one paragraph are one expression joined with &
                paras.Add(If(parts.Count = 1, parts(0), "=" & String.Join(" & ", parts.Select(Function(p) If(p.StartsWith("="), p.Substring(1), """" & p.Replace("""", """""") & """")))))
            Next
            t.Expr = If(paras.Count = 1, paras(0), "=" & String.Join(" & vbLf & ", paras.Select(Function(p) If(p.StartsWith("="), p.Substring(1), """" & p.Replace("""", """""") & """"))))
            Return t
        End Function
    End Class

    ''' <summary>One piece of text on a page, in points from the page's top left corner.</summary>
    Friend Class DrawText
        Public X, Y, W, H As Single
        Public Lines As List(Of String)
        Public Size As Single
        Public Bold As Boolean
        Public Align As Integer
        Public Border As Boolean
        Public Image As Byte()
    End Class

    Friend Class RenderedPage
        Public Width, Height As Single
        Public Items As New List(Of DrawText)
    End Class

    Friend Class Block
        Public SpaceBefore, Height As Single
        Public Items As New List(Of DrawText)
        Public RepeatHeader As List(Of Block)
    End Class

    Friend Module ReportEngine
        ''' <summary>
        ''' Every text is measured and drawn in this one font, and any FontFamily the definition
        ''' names is never read; the real renderer uses each text box's own font family.
        ''' </summary>
        Public Const FontName As String = "DejaVu Sans"
        ''' <summary>
        ''' Held for all text work of this renderer through System.Drawing (measuring, drawing pages): under Mono,
        ''' GDI+ text (libgdiplus over Pango) used from two threads at once corrupts Pango's and GLib's lists ("corrupted
        ''' double-linked list") and then the process heap, and the fonts below are shared by every render.
        ''' </summary>
        Friend ReadOnly GdiLock As New Object
        Private ReadOnly _measureBmp As New Bitmap(1, 1)
        Private ReadOnly _measure As Graphics = CreateMeasure()
        Private ReadOnly _fonts As New Dictionary(Of String, Font)

        Private Function CreateMeasure() As Graphics
            Return Graphics.FromImage(_measureBmp)
        End Function

        ''' <summary>Fonts are sized in world units, which are points here (Mono's GDI+ ignores PageUnit Point for text).</summary>
        Public Function GetFont(ByVal size As Single, ByVal bold As Boolean) As Font
            Dim key As String = size.ToString(CultureInfo.InvariantCulture) & bold.ToString()
            SyncLock _fonts
                If Not _fonts.ContainsKey(key) Then _fonts(key) = New Font(FontName, size, If(bold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Pixel)
                Return _fonts(key)
            End SyncLock
        End Function

        Public Function TextWidth(ByVal s As String, ByVal size As Single, ByVal bold As Boolean) As Single
            SyncLock GdiLock
                Return _measure.MeasureString(s, GetFont(size, bold), PointF.Empty, StringFormat.GenericTypographic).Width
            End SyncLock
        End Function

        Public Function LineHeight(ByVal size As Single) As Single
            Return size * 1.25F
        End Function

        Public Function DeviceInfoValue(ByVal deviceInfo As String, ByVal name As String, ByVal dflt As String) As String
            If String.IsNullOrEmpty(deviceInfo) Then Return dflt
            Dim e As XElement = XElement.Parse(deviceInfo).Elements().FirstOrDefault(Function(x) x.Name.LocalName = name)
            Return If(e Is Nothing OrElse e.Value.Trim() = "", dflt, e.Value.Trim())
        End Function

        Public Function Dpi(ByVal deviceInfo As String) As Integer
            ' Without DpiX this stub uses 150, and DpiY is never read; the real image renderer
            ' defaults to 96 and reads DpiY separately.
            Return Integer.Parse(DeviceInfoValue(deviceInfo, "DpiX", "150"), CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Splits text into lines that fit the width (word wrap, long words broken).</summary>
        Public Function Wrap(ByVal text As String, ByVal width As Single, ByVal size As Single, ByVal bold As Boolean) As List(Of String)
            Dim result As New List(Of String)
            For Each para As String In text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ChrW(10))
                Dim line As String = ""
                For Each word As String In para.Split(" "c)
                    Dim candidate As String = If(line = "", word, line & " " & word)
                    If TextWidth(candidate, size, bold) <= width OrElse candidate = "" Then
                        line = candidate
                        Continue For
                    End If
                    If line <> "" Then result.Add(line)
                    line = word
                    While line.Length > 1 AndAlso TextWidth(line, size, bold) > width
                        Dim n As Integer = line.Length - 1
                        While n > 1 AndAlso TextWidth(line.Substring(0, n), size, bold) > width
                            n -= 1
                        End While
                        result.Add(line.Substring(0, n))
                        line = line.Substring(n)
                    End While
                Next
                result.Add(line)
            Next
            Return result
        End Function

        Private Function FormatValue(ByVal v As Object, ByVal fmt As String) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If fmt <> "" AndAlso TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(fmt, CultureInfo.CurrentCulture)
            Return Convert.ToString(v, CultureInfo.CurrentCulture)
        End Function

        ''' <summary>Evaluates plain text or "=" followed by literals, Parameters!X.Value and Fields!X.Value joined with &amp;.</summary>
        Public Function Evaluate(ByVal t As TextDef, ByVal params As Dictionary(Of String, String), ByVal fields As Dictionary(Of String, String), ByVal row As Func(Of String, Object)) As String
            Dim expr As String = t.Expr
            If Not expr.StartsWith("=") Then Return expr
            Dim sb As New System.Text.StringBuilder
            For Each part As String In SplitConcat(expr.Substring(1))
                Dim p As String = part.Trim()
                If p.StartsWith("""") Then
                    sb.Append(p.Substring(1, p.Length - 2).Replace("""""", """"))
                ElseIf p = "vbLf" OrElse p = "vbCrLf" Then
                    sb.Append(vbLf)
                ElseIf p.StartsWith("Parameters!") Then
                    Dim name As String = p.Substring(11).Replace(".Value", "")
                    If Not params.ContainsKey(name) Then Throw New InvalidOperationException("The Value expression for the text box refers to a nonexisting report parameter '" & name & "'.")
                    sb.Append(params(name))
                ElseIf p.StartsWith("Fields!") Then
                    Dim name As String = p.Substring(7).Replace(".Value", "")
                    If fields Is Nothing OrElse Not fields.ContainsKey(name) Then Throw New InvalidOperationException("The Value expression for the text box refers to the field '" & name & "'. Report item expressions can only refer to fields within the current dataset scope.")
                    If row IsNot Nothing Then sb.Append(FormatValue(row(fields(name)), t.Format))
                Else
                    ' Any other part, such as a function call, arithmetic, IIf or Globals, is
                    ' copied as its own text, where the real engine evaluates the full Visual
                    ' Basic expression.
                    sb.Append(p)
                End If
            Next
            Return sb.ToString()
        End Function

        Private Function SplitConcat(ByVal s As String) As List(Of String)
            Dim parts As New List(Of String)
            Dim cur As New System.Text.StringBuilder
            Dim inStr As Boolean = False
            For Each c As Char In s
                If c = """"c Then inStr = Not inStr
                If c = "&"c AndAlso Not inStr Then
                    parts.Add(cur.ToString()) : cur.Clear()
                Else
                    cur.Append(c)
                End If
            Next
            parts.Add(cur.ToString())
            Return parts
        End Function

        ''' <summary>The rows of a data source value as column readers (a missing column reads as Nothing, as the real engine warns and goes on).</summary>
        Private Function RowsOf(ByVal value As Object) As List(Of Func(Of String, Object))
            Dim rows As New List(Of Func(Of String, Object))
            If value Is Nothing Then Return rows
            If TypeOf value Is DataTable Then value = DirectCast(value, DataTable).DefaultView
            If TypeOf value Is DataView Then
                For Each rv As DataRowView In DirectCast(value, DataView)
                    Dim r As DataRowView = rv
                    rows.Add(Function(col) If(r.Row.Table.Columns.Contains(col), r(col), Nothing))
                Next
            ElseIf TypeOf value Is IEnumerable Then
                For Each o As Object In DirectCast(value, IEnumerable)
                    Dim obj As Object = o
                    rows.Add(Function(col)
                                 Dim pi = obj.GetType().GetProperty(col)
                                 Return If(pi Is Nothing, Nothing, pi.GetValue(obj, Nothing))
                             End Function)
                Next
            End If
            Return rows
        End Function

        Private Function TextBlockItem(ByVal t As TextDef, ByVal text As String, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal minH As Single, ByVal border As Boolean) As DrawText
            ' Two points of padding are kept on each side whatever Padding the definition sets,
            ' and the box always grows to its wrapped text; the real renderer honours Padding and
            ' lets a box grow only when CanGrow is true.
            Dim lines As List(Of String) = Wrap(text, Math.Max(w - 4, 4), t.Size, t.Bold)
            Return New DrawText With {.X = x, .Y = y, .W = w, .H = Math.Max(minH, lines.Count * LineHeight(t.Size) + 4), .Lines = lines, .Size = t.Size, .Bold = t.Bold, .Align = t.Align, .Border = border}
        End Function

        ''' <summary>The picture of an Image item in its box (proportionally fitted), or Nothing when hidden or empty.</summary>
        Private Function ImageItem(ByVal it As ItemDef, ByVal params As Dictionary(Of String, String), ByVal x As Single, ByVal y As Single) As DrawText
            If it.HiddenExpr IsNot Nothing AndAlso Evaluate(New TextDef With {.Expr = it.HiddenExpr}, params, Nothing, Nothing).Trim().ToLowerInvariant() = "true" Then Return Nothing
            Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(If(it.ImageExpr, ""), "Parameters!(\w+)\.Value")
            ' Embedded and External images, and any value other than a parameter, give no picture
            ' here; the real renderer draws them, External ones only when EnableExternalImages is
            ' set.
            If Not m.Success Then Return Nothing
            Dim v As String = Evaluate(New TextDef With {.Expr = "=" & m.Value}, params, Nothing, Nothing)
            If v = "" Then Return Nothing
            Dim bytes As Byte() = Convert.FromBase64String(v)
            Using img As Image = Image.FromStream(New MemoryStream(bytes))
                Dim f As Single = Math.Min(it.Width / img.Width, it.Height / img.Height)
                Return New DrawText With {.X = x, .Y = y, .W = img.Width * f, .H = img.Height * f, .Lines = New List(Of String), .Image = bytes}
            End Using
        End Function

        Public Function Layout(ByVal def As ReportDefinition, ByVal setValues As Dictionary(Of String, String), ByVal sources As ReportDataSourceCollection, ByVal deviceInfo As String) As List(Of RenderedPage)
            Dim params As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each name As String In def.Parameters.Keys
                If setValues.ContainsKey(name) Then
                    params(name) = setValues(name)
                ElseIf def.ParamHasDefault.Contains(name) Then
                    params(name) = def.Parameters(name)
                Else
                    Throw New InvalidOperationException("The '" & name & "' parameter is missing a value")
                End If
            Next
            Dim pw As Single = ReportDefinition.Size(DeviceInfoValue(deviceInfo, "PageWidth", Nothing), def.PageWidth)
            Dim ph As Single = ReportDefinition.Size(DeviceInfoValue(deviceInfo, "PageHeight", Nothing), def.PageHeight)
            Dim m As Single() = {ReportDefinition.Size(DeviceInfoValue(deviceInfo, "MarginLeft", Nothing), def.Margins(0)),
                                 ReportDefinition.Size(DeviceInfoValue(deviceInfo, "MarginTop", Nothing), def.Margins(1)),
                                 ReportDefinition.Size(DeviceInfoValue(deviceInfo, "MarginRight", Nothing), def.Margins(2)),
                                 ReportDefinition.Size(DeviceInfoValue(deviceInfo, "MarginBottom", Nothing), def.Margins(3))}
            Dim contentW As Single = pw - m(0) - m(2)

            ' 1. blocks: rows of text boxes, and table rows
            Dim blocks As New List(Of Block)
            Dim prevBottom As Single = 0
            Dim items As List(Of ItemDef) = def.Items.OrderBy(Function(i) i.Top).ThenBy(Function(i) i.Left).ToList()
            Dim k As Integer = 0
            While k < items.Count
                Dim first As ItemDef = items(k)
                Dim space As Single = Math.Max(0, first.Top - prevBottom)
                If Not first.IsTablix Then
                    Dim b As New Block With {.SpaceBefore = space}
                    While k < items.Count AndAlso Not items(k).IsTablix AndAlso Math.Abs(items(k).Top - first.Top) < 1
                        Dim it As ItemDef = items(k)
                        Dim d As DrawText = If(it.ImageExpr IsNot Nothing, ImageItem(it, params, it.Left, 0),
                                               TextBlockItem(it.Text, Evaluate(it.Text, params, Nothing, Nothing), it.Left, 0, Math.Min(it.Width, contentW - it.Left), it.Height, False))
                        If d IsNot Nothing AndAlso it.Text IsNot Nothing AndAlso it.Text.CanShrink AndAlso d.Lines.All(Function(l) l = "") Then d = Nothing
                        If d IsNot Nothing Then
                            b.Items.Add(d)
                            b.Height = Math.Max(b.Height, d.H)
                        End If
                        prevBottom = Math.Max(prevBottom, it.Top + it.Height)
                        k += 1
                    End While
                    blocks.Add(b)
                    Continue While
                End If
                k += 1
                prevBottom = first.Top + first.Height
                If Not def.DataSets.ContainsKey(If(first.DataSetName, "")) Then Throw New InvalidOperationException("The tablix refers to a nonexisting dataset '" & first.DataSetName & "'.")
                Dim src As ReportDataSource = sources.FirstOrDefault(Function(s) s.Name = first.DataSetName)
                If src Is Nothing Then Throw New InvalidOperationException("A data source instance has not been supplied for the data source '" & first.DataSetName & "'.")
                Dim fields As Dictionary(Of String, String) = def.DataSets(first.DataSetName)
                ' Rows go in the data source's order: SortExpressions and Filters of the tablix
                ' and its groups are never read, while the real engine applies them.
                Dim rows As List(Of Func(Of String, Object)) = RowsOf(src.Value)
                Dim total As Single = first.Columns.Sum()
                ' Columns are shrunk to fit the content width; the real renderer keeps their
                ' widths and carries a wider table onto further pages.
                Dim scale As Single = If(first.Left + total > contentW, (contentW - first.Left) / total, 1)
                Dim header As New List(Of Block)
                Dim seenDetail As Boolean = False
                Dim firstTableBlock As Boolean = True
                ' each row with the data rows it prints for; the rows of a row group print for each group value in data
                ' order: its static rows with the group's first data row, its details with all of the group's data rows
                Dim passes As New List(Of Tuple(Of RowDef, List(Of Func(Of String, Object))))
                Dim grouped As List(Of RowDef) = first.Rows.Where(Function(x) x.GroupExpr IsNot Nothing).ToList()
                For Each rd As RowDef In first.Rows
                    If rd.GroupExpr Is Nothing Then
                        passes.Add(Tuple.Create(rd, If(rd.IsDetail, rows, New List(Of Func(Of String, Object)) From {If(rows.Count > 0, rows(0), Nothing)})))
                    ElseIf rd Is grouped(0) Then
                        For Each g As IGrouping(Of String, Func(Of String, Object)) In rows.GroupBy(Function(r) Evaluate(New TextDef With {.Expr = rd.GroupExpr}, params, fields, r))
                            passes.AddRange(grouped.Select(Function(gr) Tuple.Create(gr, If(gr.IsDetail, g.ToList(), New List(Of Func(Of String, Object)) From {g.First()}))))
                        Next
                    End If
                Next
                For Each p As Tuple(Of RowDef, List(Of Func(Of String, Object))) In passes
                    Dim rd As RowDef = p.Item1
                    Dim inData As Boolean = rd.IsDetail OrElse rd.GroupExpr IsNot Nothing
                    For Each r As Func(Of String, Object) In p.Item2
                        Dim b As New Block With {.SpaceBefore = If(firstTableBlock, space, 0)}
                        firstTableBlock = False
                        Dim x As Single = first.Left
                        For c As Integer = 0 To Math.Min(rd.Cells.Count, first.Columns.Count) - 1
                            Dim w As Single = first.Columns(c) * scale
                            Dim d As DrawText = TextBlockItem(rd.Cells(c), Evaluate(rd.Cells(c), params, fields, r), x, 0, w, rd.Height, True)
                            b.Items.Add(d)
                            b.Height = Math.Max(b.Height, d.H)
                            x += w
                        Next
                        For Each d As DrawText In b.Items
                            d.H = b.Height
                        Next
                        ' Static rows above the first details row are always repeated after a page
                        ' break, while the real renderer repeats them only for members with
                        ' RepeatOnNewPage set.
                        If inData Then b.RepeatHeader = header
                        blocks.Add(b)
                        If Not inData AndAlso Not seenDetail Then header.Add(b)
                    Next
                    If inData Then seenDetail = True
                Next
            End While

            ' 2. pages
            Dim pages As New List(Of RenderedPage)
            Dim page As New RenderedPage With {.Width = pw, .Height = ph}
            pages.Add(page)
            Dim y As Single = 0
            ' the body goes below the page header
            Dim contentH As Single = ph - m(1) - m(3) - def.HeaderHeight
            Dim headerItems As List(Of DrawText) = def.Header.Select(Function(it) ImageItem(it, params, it.Left, it.Top)).Where(Function(d) d IsNot Nothing).ToList()
            m = {m(0), m(1) + def.HeaderHeight, m(2), m(3)}
            For Each b As Block In blocks
                If page.Items.Count > 0 Then y += b.SpaceBefore
                ' A page breaks only when the next block does not fit; PageBreak settings and
                ' KeepTogether of groups and items are never read, while the real renderer honours
                ' them.
                If page.Items.Count > 0 AndAlso y + b.Height > contentH Then
                    page = New RenderedPage With {.Width = pw, .Height = ph}
                    pages.Add(page)
                    y = 0
                    If b.RepeatHeader IsNot Nothing Then
                        For Each hb As Block In b.RepeatHeader
                            Place(page, hb, m, y)
                            y += hb.Height
                        Next
                    End If
                End If
                Place(page, b, m, y)
                y += b.Height
            Next
            For Each pg As RenderedPage In pages
                ' The header images go on every page, while the real renderer leaves the page
                ' header off the first or last page when PrintOnFirstPage or PrintOnLastPage is
                ' false.
                Place(pg, New Block With {.Items = headerItems}, {m(0), m(1) - def.HeaderHeight}, 0)
            Next
            Return pages
        End Function

        Private Sub Place(ByVal page As RenderedPage, ByVal b As Block, ByVal m As Single(), ByVal y As Single)
            For Each d As DrawText In b.Items
                page.Items.Add(New DrawText With {.X = m(0) + d.X, .Y = m(1) + y + d.Y, .W = d.W, .H = d.H, .Lines = d.Lines, .Size = d.Size, .Bold = d.Bold, .Align = d.Align, .Border = d.Border, .Image = d.Image})
            Next
        End Sub
    End Module

End Namespace
