' Stands in for the Infragistics WinForms control library (Infragistics.Win.UltraWinEditors.UltraPictureBox and
' Infragistics.Win.UltraWinProgressBar.UltraProgressBar). Built on PictureBox and ProgressBar.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>Picture box that scales its image to fit; Image takes whatever the designer's resources give.</summary>
    Public Class UltraPictureBox
        Inherits PictureBox
        Implements ISupportInitialize

        Private ReadOnly _app As AppearanceSlot
        Private _image As Object
        Private _border As UIElementBorderStyle

        Public Sub New()
            _app = New AppearanceSlot(Sub() ApplyBack(Me, _app.Peek))
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub

        Public Shadows Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Shadows Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property Appearance As Appearance
            Get
                Return _app.Value
            End Get
            Set(value As Appearance)
                _app.Value = value
            End Set
        End Property
        ''' <summary>
        ''' Only stored: nothing in this stub draws a border shadow, while UltraPictureBox paints
        ''' its shadow in this colour.
        ''' </summary>
        Public Property BorderShadowColor As Color

        Public Shadows Property Image As Object
            Get
                Return _image
            End Get
            Set(value As Object)
                _image = value
                MyBase.Image = TryCast(value, Image)
            End Set
        End Property

        Public Shadows Property BorderStyle As UIElementBorderStyle
            Get
                Return _border
            End Get
            Set(value As UIElementBorderStyle)
                _border = value
                Select Case value
                    Case UIElementBorderStyle.Solid : MyBase.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                    Case UIElementBorderStyle.Etched, UIElementBorderStyle.InsetSoft : MyBase.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
                    Case Else : MyBase.BorderStyle = Windows.Forms.BorderStyle.None
                End Select
            End Set
        End Property
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinProgressBar

    ''' <summary>Progress bar; the fill appearance's back colour becomes the bar colour.</summary>
    Public Class UltraProgressBar
        Inherits ProgressBar

        Private ReadOnly _app, _fill As AppearanceSlot

        Public Sub New()
            _app = New AppearanceSlot(Sub() ApplyBack(Me, _app.Peek))
            _fill = New AppearanceSlot(Sub()
                                           Dim c As Color = If(_fill.Peek?.BackColor, Color.Empty)
                                           If Not c.IsEmpty Then ForeColor = c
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
        Public Property FillAppearance As Appearance
            Get
                Return _fill.Value
            End Get
            Set(value As Appearance)
                _fill.Value = value
            End Set
        End Property
        ''' <summary>
        ''' BorderStyle and UseOsThemes are only stored and change nothing on screen here, unlike
        ''' UltraProgressBar, whose border and themed drawing follow them.
        ''' </summary>
        Public Property BorderStyle As UIElementBorderStyle
        Public Property UseOsThemes As DefaultableBoolean
    End Class

End Namespace
