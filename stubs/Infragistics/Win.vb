' Stands in for the Infragistics WinForms control library (core: Infragistics.Win).
' Only the types and members the program uses. Appearance values map onto
' plain WinForms colours, fonts, images and alignment; the rest is stored and ignored.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum Alpha
        [Default]
        Opaque
        Transparent
        UseAlphaLevel
    End Enum

    Public Enum GradientStyle
        [Default]
        None
        Vertical
        Horizontal
        ForwardDiagonal
        BackwardDiagonal
        Circular
        Elliptical
        Rectangular
        VerticalBump
    End Enum

    Public Enum HAlign
        [Default]
        Left
        Center
        Right
    End Enum

    Public Enum VAlign
        [Default]
        Top
        Middle
        Bottom
    End Enum

    Public Enum TextTrimming
        [Default]
        None
        EllipsisCharacter
        EllipsisCharacterWithLineLimit
    End Enum

    Public Enum UIElementBorderStyle
        [Default]
        None
        Solid
        Etched
        InsetSoft
    End Enum

    Public Enum UIElementButtonStyle
        [Default]
        Borderless
        Office2007CommandButton
        Office2007RibbonButton
        Office2010QuickAccessButton
        OfficeXPButton
        OfficeXPToolbarButton
        WindowsVistaButton
        WindowsXPCommand
    End Enum

    ''' <summary>Font settings of an Appearance: bold and size on top of the control's own font.</summary>
    Public Class FontData
        ''' <summary>
        ''' Only bold and size are kept and applied to the control's font; the library's FontData
        ''' also carries a font name, italic, underline and strikeout, which have no counterpart
        ''' here.
        ''' </summary>
        Friend Owner As Appearance
        Private _bold As DefaultableBoolean
        Private _size As Single

        Public Property Bold As DefaultableBoolean
            Get
                Return _bold
            End Get
            Set(value As DefaultableBoolean)
                _bold = value : Owner?.OnChanged()
            End Set
        End Property

        Public Property BoldAsString As String
            Get
                Return _bold.ToString()
            End Get
            Set(value As String)
                Bold = ParseBool(value)
            End Set
        End Property

        Public Property SizeInPoints As Single
            Get
                Return _size
            End Get
            Set(value As Single)
                _size = value : Owner?.OnChanged()
            End Set
        End Property

        Friend Shared Function ParseBool(s As String) As DefaultableBoolean
            If String.IsNullOrEmpty(s) Then Return DefaultableBoolean.Default
            If String.Equals(s, "True", StringComparison.OrdinalIgnoreCase) Then Return DefaultableBoolean.True
            If String.Equals(s, "False", StringComparison.OrdinalIgnoreCase) Then Return DefaultableBoolean.False
            Return DefaultableBoolean.Default
        End Function

        Friend ReadOnly Property IsSet As Boolean
            Get
                Return _bold <> DefaultableBoolean.Default OrElse _size > 0
            End Get
        End Property

        ''' <summary>The base font with this bold/size applied (the base itself when nothing is set).</summary>
        Friend Function Resolve(baseFont As Font) As Font
            If baseFont Is Nothing OrElse Not IsSet Then Return baseFont
            Dim style As FontStyle = baseFont.Style
            If _bold = DefaultableBoolean.True Then style = style Or FontStyle.Bold
            If _bold = DefaultableBoolean.False Then style = style And Not FontStyle.Bold
            Dim size As Single = If(_size > 0, _size, baseFont.SizeInPoints)
            Return FontCache.Get(baseFont.FontFamily.Name, size, style)
        End Function
    End Class

    Friend Module FontCache
        Private ReadOnly _fonts As New Dictionary(Of String, Font)
        Function [Get](name As String, size As Single, style As FontStyle) As Font
            Dim key As String = name & "|" & size.ToString() & "|" & CInt(style).ToString()
            Dim f As Font = Nothing
            SyncLock _fonts
                If Not _fonts.TryGetValue(key, f) Then
                    f = New Font(name, size, style, GraphicsUnit.Point)
                    _fonts(key) = f
                End If
            End SyncLock
            Return f
        End Function
    End Module

    ''' <summary>Look of an element: colours, gradient, font, image and alignment. Controls repaint on Changed.</summary>
    Public Class Appearance
        Friend Event Changed As EventHandler

        Private _backColor, _backColor2, _backColorDisabled, _backColorDisabled2, _borderColor, _foreColor, _foreColorDisabled As Color
        Private _gradient As GradientStyle
        Private _image As Object
        Private _imageBackground As Image
        Private _imageH, _textH As HAlign
        Private _imageV, _textV As VAlign
        Private _trimming As TextTrimming
        Private ReadOnly _fontData As New FontData()

        Public Sub New()
            _fontData.Owner = Me
        End Sub

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' These three are plain stored values, so setting them raises no Changed and no painting
        ''' reads them, whereas in the library an alpha level can make the element's colours
        ''' translucent.
        ''' </summary>
        Public Property AlphaLevel As Short
        Public Property BorderAlpha As Alpha
        Public Property ThemedElementAlpha As Alpha

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value : OnChanged()
            End Set
        End Property
        Public Property BackColor2 As Color
            Get
                Return _backColor2
            End Get
            Set(value As Color)
                _backColor2 = value : OnChanged()
            End Set
        End Property
        Public Property BackColorDisabled As Color
            Get
                Return _backColorDisabled
            End Get
            Set(value As Color)
                _backColorDisabled = value : OnChanged()
            End Set
        End Property
        Public Property BackColorDisabled2 As Color
            Get
                Return _backColorDisabled2
            End Get
            Set(value As Color)
                _backColorDisabled2 = value : OnChanged()
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value : OnChanged()
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value : OnChanged()
            End Set
        End Property
        Public Property ForeColorDisabled As Color
            Get
                Return _foreColorDisabled
            End Get
            Set(value As Color)
                _foreColorDisabled = value : OnChanged()
            End Set
        End Property
        Public Property BackGradientStyle As GradientStyle
            Get
                Return _gradient
            End Get
            Set(value As GradientStyle)
                _gradient = value : OnChanged()
            End Set
        End Property
        Public ReadOnly Property FontData As FontData
            Get
                Return _fontData
            End Get
        End Property
        ''' <summary>Designers assign resources.GetObject(...) here; an Image is drawn, anything else is kept.</summary>
        Public Property Image As Object
            Get
                Return _image
            End Get
            Set(value As Object)
                _image = value : OnChanged()
            End Set
        End Property
        Public Property ImageBackground As Image
            Get
                Return _imageBackground
            End Get
            Set(value As Image)
                _imageBackground = value : OnChanged()
            End Set
        End Property
        Public Property ImageHAlign As HAlign
            Get
                Return _imageH
            End Get
            Set(value As HAlign)
                _imageH = value : OnChanged()
            End Set
        End Property
        Public Property ImageVAlign As VAlign
            Get
                Return _imageV
            End Get
            Set(value As VAlign)
                _imageV = value : OnChanged()
            End Set
        End Property
        Public Property TextHAlign As HAlign
            Get
                Return _textH
            End Get
            Set(value As HAlign)
                _textH = value : OnChanged()
            End Set
        End Property
        Public Property TextVAlign As VAlign
            Get
                Return _textV
            End Get
            Set(value As VAlign)
                _textV = value : OnChanged()
            End Set
        End Property
        Public Property TextHAlignAsString As String
            Get
                Return _textH.ToString()
            End Get
            Set(value As String)
                Dim h As HAlign
                If [Enum].TryParse(value, True, h) Then TextHAlign = h
            End Set
        End Property
        Public Property TextVAlignAsString As String
            Get
                Return _textV.ToString()
            End Get
            Set(value As String)
                Dim v As VAlign
                If [Enum].TryParse(value, True, v) Then TextVAlign = v
            End Set
        End Property
        Public Property TextTrimming As TextTrimming
            Get
                Return _trimming
            End Get
            Set(value As TextTrimming)
                _trimming = value : OnChanged()
            End Set
        End Property

        Public Sub ResetForeColor()
            ForeColor = Color.Empty
        End Sub

        ''' <summary>
        ''' Only an Image object is drawn; the library's Appearance.Image also accepts an index or
        ''' key into an image list, which this gives back as Nothing, so such images are not shown.
        ''' </summary>
        Friend ReadOnly Property DrawImage As Image
            Get
                Return TryCast(_image, Image)
            End Get
        End Property
    End Class

    ''' <summary>Painting shared by the stand-in controls: gradient background, image and aligned text.</summary>
    Friend Module AppearancePainter

        ''' <summary>First non-empty colour of the list.</summary>
        Function Pick(ParamArray colors As Color()) As Color
            For Each c As Color In colors
                If Not c.IsEmpty Then Return c
            Next
            Return Color.Empty
        End Function

        ''' <summary>Appearance property read through a chain: the later appearances override the earlier ones.</summary>
        Function Layer(Of T)(apps As Appearance(), getter As Func(Of Appearance, T), isSet As Func(Of T, Boolean), fallback As T) As T
            Dim result As T = fallback
            For Each a As Appearance In apps
                If a IsNot Nothing Then
                    Dim v As T = getter(a)
                    If isSet(v) Then result = v
                End If
            Next
            Return result
        End Function

        Sub PaintBack(g As Graphics, r As Rectangle, back1 As Color, back2 As Color, style As GradientStyle)
            If r.Width <= 0 OrElse r.Height <= 0 OrElse back1.IsEmpty OrElse back1.A = 0 Then Return
            If back2.IsEmpty OrElse style = GradientStyle.None OrElse style = GradientStyle.Default Then
                Using b As New SolidBrush(back1)
                    g.FillRectangle(b, r)
                End Using
                Return
            End If
            Dim mode As LinearGradientMode = LinearGradientMode.Vertical
            Select Case style
                Case GradientStyle.Horizontal : mode = LinearGradientMode.Horizontal
                Case GradientStyle.ForwardDiagonal : mode = LinearGradientMode.ForwardDiagonal
                Case GradientStyle.BackwardDiagonal : mode = LinearGradientMode.BackwardDiagonal
            End Select
            Using b As New LinearGradientBrush(r, back1, back2, mode)
                g.FillRectangle(b, r)
            End Using
        End Sub

        Function ToContent(h As HAlign, v As VAlign, defH As HAlign, defV As VAlign) As ContentAlignment
            If h = HAlign.Default Then h = defH
            If v = VAlign.Default Then v = defV
            Dim row As Integer = If(v = VAlign.Top, 0, If(v = VAlign.Bottom, 2, 1))
            Dim col As Integer = If(h = HAlign.Left, 0, If(h = HAlign.Right, 2, 1))
            Dim all As ContentAlignment() = {ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight,
                                             ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight,
                                             ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight}
            Return all(row * 3 + col)
        End Function

        Function ToCellAlign(h As HAlign, v As VAlign) As DataGridViewContentAlignment
            Return CType(CInt(ToContent(h, v, HAlign.Left, VAlign.Middle)), DataGridViewContentAlignment)
        End Function

        ''' <summary>Draws image (sized and aligned) and text (aligned, trimmed, wrapped) into r.</summary>
        Sub DrawContent(g As Graphics, r As Rectangle, text As String, font As Font, fore As Color, img As Image, imgSize As Size,
                        imgH As HAlign, imgV As VAlign, txtH As HAlign, txtV As VAlign, defTxtH As HAlign, defTxtV As VAlign,
                        trimming As TextTrimming, wrap As Boolean)
            Dim textRect As Rectangle = r
            If img IsNot Nothing Then
                Dim sz As Size = If(imgSize.IsEmpty, img.Size, imgSize)
                sz = New Size(Math.Min(sz.Width, Math.Max(r.Width, 1)), Math.Min(sz.Height, Math.Max(r.Height, 1)))
                Dim h As HAlign = If(imgH = HAlign.Default, HAlign.Left, imgH)
                Dim v As VAlign = If(imgV = VAlign.Default, VAlign.Middle, imgV)
                Dim x As Integer = If(h = HAlign.Left, r.Left, If(h = HAlign.Right, r.Right - sz.Width, r.Left + (r.Width - sz.Width) \ 2))
                Dim y As Integer = If(v = VAlign.Top, r.Top, If(v = VAlign.Bottom, r.Bottom - sz.Height, r.Top + (r.Height - sz.Height) \ 2))
                Try
                    g.DrawImage(img, New Rectangle(x, y, sz.Width, sz.Height))
                Catch ex As Exception
                End Try
                If h = HAlign.Left Then
                    textRect = Rectangle.FromLTRB(r.Left + sz.Width + 2, r.Top, r.Right, r.Bottom)
                ElseIf h = HAlign.Right Then
                    textRect = Rectangle.FromLTRB(r.Left, r.Top, r.Right - sz.Width - 2, r.Bottom)
                End If
            End If
            If String.IsNullOrEmpty(text) OrElse font Is Nothing OrElse textRect.Width <= 0 Then Return
            Using sf As New StringFormat()
                Dim th As HAlign = If(txtH = HAlign.Default, defTxtH, txtH)
                Dim tv As VAlign = If(txtV = VAlign.Default, defTxtV, txtV)
                sf.Alignment = If(th = HAlign.Left, StringAlignment.Near, If(th = HAlign.Right, StringAlignment.Far, StringAlignment.Center))
                sf.LineAlignment = If(tv = VAlign.Top, StringAlignment.Near, If(tv = VAlign.Bottom, StringAlignment.Far, StringAlignment.Center))
                sf.Trimming = If(trimming = TextTrimming.None OrElse trimming = TextTrimming.Default, StringTrimming.None, StringTrimming.EllipsisCharacter)
                If Not wrap Then sf.FormatFlags = sf.FormatFlags Or StringFormatFlags.NoWrap
                sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.Show
                Using b As New SolidBrush(fore)
                    g.DrawString(text, font, b, textRect, sf)
                End Using
            End Using
        End Sub
    End Module

    ''' <summary>Element of a control's layout under a point; only the parent chain and the type are used.</summary>
    Public Class UIElement
        Private ReadOnly _parent As UIElement
        Protected Friend Sub New(parent As UIElement)
            _parent = parent
        End Sub
        Public ReadOnly Property Parent As UIElement
            Get
                Return _parent
            End Get
        End Property
    End Class

    ''' <summary>Text editor of a cell in edit mode; works on the grid's editing text box.</summary>
    Public Class EmbeddableEditorBase
        Friend ReadOnly Box As TextBoxBase
        Friend Sub New(box As TextBoxBase)
            Me.Box = box
        End Sub
        Public ReadOnly Property SupportsSelectableText As Boolean
            Get
                Return Box IsNot Nothing
            End Get
        End Property
        Public Property SelectionStart As Integer
            Get
                Return Box.SelectionStart
            End Get
            Set(value As Integer)
                Box.SelectionStart = value
            End Set
        End Property
        Public Property SelectionLength As Integer
            Get
                Return Box.SelectionLength
            End Get
            Set(value As Integer)
                Box.SelectionLength = value
            End Set
        End Property
        Public Property SelectedText As String
            Get
                Return Box.SelectedText
            End Get
            Set(value As String)
                Box.SelectedText = value
            End Set
        End Property
        Public ReadOnly Property TextLength As Integer
            Get
                Return Box.TextLength
            End Get
        End Property
        Public Property Value As Object
            Get
                Return Box.Text
            End Get
            Set(value As Object)
                Box.Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
            End Set
        End Property
    End Class

    ''' <summary>Masked editor kind; the stand-in grid edits with plain text boxes, so none is ever made.</summary>
    Public Class EditorWithMask
        Inherits EmbeddableEditorBase
        Friend Sub New(box As TextBoxBase)
            MyBase.New(box)
        End Sub
    End Class

    ''' <summary>The text box embedded in editor controls (the calendar combo); its Parent is the owning control.</summary>
    Public Class EmbeddableTextBoxWithUIPermissions
        Inherits TextBox
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinScrollBar
    ''' <summary>Scroll bar look of a grid; stored, the plain scroll bars keep their look.</summary>
    Public Class ScrollBarLook
        Public Property Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public ReadOnly Property ButtonAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public ReadOnly Property ThumbAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public ReadOnly Property TrackAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    End Class
End Namespace
