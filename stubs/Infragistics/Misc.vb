' Stands in for the Infragistics WinForms control library (Infragistics.Win.Misc: buttons, labels, panels, group boxes).
' Each control is the plain WinForms control it resembles, painted from its Appearance.
Imports Infragistics.Win

Namespace Infragistics.Win

    ''' <summary>Holds one Appearance of a control and calls back when it or its values change.</summary>
    Friend Class AppearanceSlot
        Private _app As Appearance
        Private ReadOnly _changed As Action
        Sub New(changed As Action)
            _changed = changed
        End Sub
        Property Value As Appearance
            Get
                If _app Is Nothing Then Assign(New Appearance())
                Return _app
            End Get
            Set(v As Appearance)
                Assign(v)
            End Set
        End Property
        Private Sub Assign(v As Appearance)
            If _app IsNot Nothing Then RemoveHandler _app.Changed, AddressOf OnChanged
            _app = v
            If _app IsNot Nothing Then AddHandler _app.Changed, AddressOf OnChanged
            _changed()
        End Sub
        ''' <summary>The appearance if one was given or made, else Nothing (no lazy creation).</summary>
        ReadOnly Property Peek As Appearance
            Get
                Return _app
            End Get
        End Property
        Private Sub OnChanged(sender As Object, e As EventArgs)
            _changed()
        End Sub
    End Class

    Friend Module ControlLook
        ''' <summary>Takes the appearance's back colour (with its alpha level) onto the plain control.</summary>
        Sub ApplyBack(c As Control, a As Appearance)
            If a Is Nothing OrElse a.BackColor.IsEmpty Then Return
            Dim col As Color = a.BackColor
            If a.AlphaLevel > 0 AndAlso a.AlphaLevel < 255 Then col = Color.FromArgb(a.AlphaLevel, col)
            Try
                c.BackColor = col
            Catch ex As ArgumentException
                ' the control does not take a transparent colour: keep its own
            End Try
        End Sub

        Function Fore(c As Control, a As Appearance) As Color
            If a Is Nothing Then Return If(c.Enabled, c.ForeColor, SystemColors.GrayText)
            If Not c.Enabled Then Return Pick(a.ForeColorDisabled, SystemColors.GrayText)
            Return Pick(a.ForeColor, c.ForeColor)
        End Function

        Sub PaintGradient(c As Control, g As Graphics, a As Appearance)
            If a Is Nothing Then Return
            If c.Enabled Then
                If Not a.BackColor2.IsEmpty Then PaintBack(g, c.ClientRectangle, a.BackColor, a.BackColor2, a.BackGradientStyle)
            ElseIf Not a.BackColorDisabled.IsEmpty Then
                PaintBack(g, c.ClientRectangle, a.BackColorDisabled, a.BackColorDisabled2, a.BackGradientStyle)
            End If
            If a.ImageBackground IsNot Nothing Then g.DrawImage(a.ImageBackground, c.ClientRectangle)
        End Sub
    End Module
End Namespace

Namespace Infragistics.Win.Misc

    ''' <summary>Common part of UltraButton and UltraDropDownButton: a Button painted from Appearance/PressedAppearance.</summary>
    Public MustInherit Class PaintedButton
        Inherits Button

        Private ReadOnly _app, _pressedApp As AppearanceSlot
        Private _pressed As Boolean
        Private _acceptsFocus As Boolean = True
        Private _backInternal As Color

        Protected Sub New()
            _app = New AppearanceSlot(AddressOf AppearanceChanged)
            _pressedApp = New AppearanceSlot(AddressOf Invalidate)
        End Sub

        Private Sub AppearanceChanged()
            ApplyBack(Me, _app.Peek)
            Invalidate()
        End Sub

        Public Property Appearance As Appearance
            Get
                Return _app.Value
            End Get
            Set(value As Appearance)
                _app.Value = value
            End Set
        End Property
        Public Property PressedAppearance As Appearance
            Get
                Return _pressedApp.Value
            End Get
            Set(value As Appearance)
                _pressedApp.Value = value
            End Set
        End Property
        ''' <summary>False keeps the button out of the focus order (it still clicks).</summary>
        Public Property AcceptsFocus As Boolean
            Get
                Return _acceptsFocus
            End Get
            Set(value As Boolean)
                _acceptsFocus = value
                SetStyle(ControlStyles.Selectable, value)
            End Set
        End Property
        Public Property BackColorInternal As Color
            Get
                Return _backInternal
            End Get
            Set(value As Color)
                _backInternal = value : Invalidate()
            End Set
        End Property
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property ImageSize As Size = New Size(16, 16)
        Public Property ShowFocusRect As Boolean = True
        Public Property ShowOutline As Boolean = True
        ''' <summary>
        ''' StyleLibraryName, UseHotTracking and UseOsThemes are stored but never read in this stub,
        ''' and ButtonStyle only matters as Borderless (which drops the outline), whereas in
        ''' Infragistics these settings change how the button is drawn, such as the highlight under
        ''' the mouse and the operating-system theme.
        ''' </summary>
        Public Property StyleLibraryName As String
        Public Property UseHotTracking As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then _pressed = True : Invalidate()
            MyBase.OnMouseDown(e)
        End Sub
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _pressed = False : Invalidate()
            MyBase.OnMouseUp(e)
        End Sub
        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _pressed = False : Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overridable ReadOnly Property ArrowWidth As Integer
            Get
                Return 0
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = ClientRectangle
            Dim apps As Appearance() = If(_pressed, {_app.Peek, _pressedApp.Peek}, {_app.Peek})
            Dim back1, back2 As Color
            If Enabled Then
                back1 = Layer(apps, Function(a) a.BackColor, Function(c) Not c.IsEmpty, Pick(_backInternal, BackColor))
                back2 = Layer(apps, Function(a) a.BackColor2, Function(c) Not c.IsEmpty, Color.Empty)
            Else
                back1 = Layer(apps, Function(a) a.BackColorDisabled, Function(c) Not c.IsEmpty, Pick(If(_app.Peek?.BackColor, Color.Empty), BackColor))
                back2 = Layer(apps, Function(a) a.BackColorDisabled2, Function(c) Not c.IsEmpty, Color.Empty)
            End If
            Dim grad As GradientStyle = Layer(apps, Function(a) a.BackGradientStyle, Function(s) s <> GradientStyle.Default, GradientStyle.Default)
            PaintBack(g, r, back1, back2, grad)
            If _pressed AndAlso _pressedApp.Peek Is Nothing Then
                Using b As New SolidBrush(Color.FromArgb(60, Color.Black))
                    g.FillRectangle(b, r)
                End Using
            End If
            If ShowOutline AndAlso ButtonStyle <> UIElementButtonStyle.Borderless Then
                Dim bc As Color = Layer(apps, Function(a) a.BorderColor, Function(c) Not c.IsEmpty, Color.FromArgb(120, Color.Black))
                Using p As New Pen(bc)
                    g.DrawRectangle(p, 0, 0, r.Width - 1, r.Height - 1)
                End Using
            End If
            Dim fore As Color
            If Enabled Then
                fore = Layer(apps, Function(a) a.ForeColor, Function(c) Not c.IsEmpty, ForeColor)
            Else
                fore = Layer(apps, Function(a) a.ForeColorDisabled, Function(c) Not c.IsEmpty, SystemColors.GrayText)
            End If
            Dim a0 As Appearance = If(_app.Peek, New Appearance())
            Dim img As Image = Layer(apps, Function(a) a.DrawImage, Function(i) i IsNot Nothing, CType(Nothing, Image))
            Dim fnt As Font = a0.FontData.Resolve(Font)
            If _pressed AndAlso _pressedApp.Peek IsNot Nothing AndAlso _pressedApp.Peek.FontData.IsSet Then fnt = _pressedApp.Peek.FontData.Resolve(fnt)
            Dim inner As Rectangle = Rectangle.FromLTRB(r.Left + 3, r.Top + 2, r.Right - 3 - ArrowWidth, r.Bottom - 2)
            DrawContent(g, inner, Text, fnt, fore, img, ImageSize, a0.ImageHAlign, a0.ImageVAlign, a0.TextHAlign, a0.TextVAlign,
                        HAlign.Center, VAlign.Middle, a0.TextTrimming, True)
            If ArrowWidth > 0 Then
                Dim cx As Integer = r.Right - ArrowWidth \ 2 - 3, cy As Integer = r.Height \ 2
                Using b As New SolidBrush(fore)
                    g.FillPolygon(b, {New Point(cx - 5, cy - 2), New Point(cx + 5, cy - 2), New Point(cx, cy + 4)})
                End Using
            End If
            If Focused AndAlso ShowFocusRect Then ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(r, -3, -3))
        End Sub
    End Class

    Public Class UltraButton
        Inherits PaintedButton
    End Class

    ''' <summary>A button that opens the popup menu of a toolbar tool (PopupItem) when DropDown is called.</summary>
    Public Class UltraDropDownButton
        Inherits PaintedButton

        Public Property PopupItem As Infragistics.Win.UltraWinToolbars.ToolBase

        Protected Overrides ReadOnly Property ArrowWidth As Integer
            Get
                Return 18
            End Get
        End Property

        ''' <summary>
        ''' Only a PopupMenuTool is shown here, as a plain WinForms ContextMenuStrip below the
        ''' button; any other PopupItem, or a menu with no items, makes the call do nothing.
        ''' </summary>
        Public Sub DropDown()
            Dim popup As Infragistics.Win.UltraWinToolbars.PopupMenuTool = TryCast(PopupItem, Infragistics.Win.UltraWinToolbars.PopupMenuTool)
            If popup Is Nothing Then Return
            Dim menu As ContextMenuStrip = popup.BuildMenu()
            If menu.Items.Count = 0 Then Return
            menu.Show(Me, New Point(0, Height))
        End Sub
    End Class

    ''' <summary>Label drawn from its Appearance (colours, gradient, font, image, alignment).</summary>
    Public Class UltraLabel
        Inherits Label
        Private ReadOnly _app As AppearanceSlot

        Public Sub New()
            _app = New AppearanceSlot(Sub()
                                          ApplyBack(Me, _app.Peek)
                                          Invalidate()
                                      End Sub)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return _app.Value
            End Get
            Set(value As Appearance)
                _app.Value = value
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim a As Appearance = _app.Peek
            If a Is Nothing Then
                MyBase.OnPaint(e)
                Return
            End If
            PaintGradient(Me, e.Graphics, a)
            DrawContent(e.Graphics, Rectangle.Inflate(ClientRectangle, -1, -1), Text, a.FontData.Resolve(Font), Fore(Me, a), a.DrawImage, Size.Empty,
                        a.ImageHAlign, a.ImageVAlign, a.TextHAlign, a.TextVAlign, HAlign.Left, VAlign.Top, a.TextTrimming, True)
        End Sub
    End Class

    ''' <summary>Panel whose children live in ClientArea (an inner panel filling it).</summary>
    Public Class UltraPanel
        Inherits Panel
        Private ReadOnly _app As AppearanceSlot
        Private ReadOnly _client As New Panel With {.Dock = DockStyle.Fill, .BackColor = Color.Transparent}

        Public Sub New()
            _app = New AppearanceSlot(Sub()
                                          ApplyBack(Me, _app.Peek)
                                          Invalidate(True)
                                      End Sub)
            Controls.Add(_client)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return _app.Value
            End Get
            Set(value As Appearance)
                _app.Value = value
            End Set
        End Property

        Public ReadOnly Property ClientArea As Panel
            Get
                Return _client
            End Get
        End Property

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            PaintGradient(Me, e.Graphics, _app.Peek)
        End Sub

        ''' <summary>The client area takes the panel's size at once, not at the next layout: designers size the panel and
        ''' then place the client area's anchored controls while layout is suspended, measuring them from its edges.</summary>
        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            _client.Bounds = DisplayRectangle
            MyBase.OnSizeChanged(e)
        End Sub
    End Class

    ''' <summary>Group box with a header text and a border, coloured from its appearances.</summary>
    Public Class UltraGroupBox
        Inherits GroupBox
        Private ReadOnly _app, _content, _header As AppearanceSlot

        Public Sub New()
            _app = New AppearanceSlot(Sub()
                                          ApplyBack(Me, _app.Peek)
                                          Invalidate()
                                      End Sub)
            _content = New AppearanceSlot(AddressOf Invalidate)
            _header = New AppearanceSlot(AddressOf Invalidate)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return _app.Value
            End Get
            Set(value As Appearance)
                _app.Value = value
            End Set
        End Property
        Public Property ContentAreaAppearance As Appearance
            Get
                Return _content.Value
            End Get
            Set(value As Appearance)
                _content.Value = value
            End Set
        End Property
        Public Property HeaderAppearance As Appearance
            Get
                Return _header.Value
            End Get
            Set(value As Appearance)
                _header.Value = value
            End Set
        End Property

        ''' <summary>
        ''' ContentAreaAppearance only gives the border colour and HeaderAppearance only the header
        ''' text colour here; unlike Infragistics, their back colours, fonts and images are not
        ''' painted.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim th As Integer = Font.Height
            Dim border As Color = Pick(If(_content.Peek?.BorderColor, Color.Empty), SystemColors.ControlDark)
            Using p As New Pen(border)
                g.DrawRectangle(p, 0, th \ 2, Width - 1, Height - th \ 2 - 1)
            End Using
            If Not String.IsNullOrEmpty(Text) Then
                Dim sz As Size = TextRenderer.MeasureText(Text, Font)
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, 8, 0, sz.Width, th)
                End Using
                Using b As New SolidBrush(Fore(Me, _header.Peek))
                    g.DrawString(Text, Font, b, 8, 0)
                End Using
            End If
        End Sub
    End Class

End Namespace
