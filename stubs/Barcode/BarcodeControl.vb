' Stand-in for the TechnoRiver barcode control (TechnoRiver.BarcodeDeveloper.BarcodeControl), which can't be had here.
' Only the members the program uses; the bars are drawn by ZXing.Net (Code 128, Code 39, EAN-13).
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Namespace TechnoRiver.BarcodeDeveloper

    Public Class BarcodeControl
        Inherits Control

        Public Enum BarcodeSymbology
            Code128
            Code128B
            Code_128
            Code39
            Code_39_Mod43
            EAN13
            EAN_13
        End Enum
        Public Enum BarcodeDisplayText
            Text_Shown
            ShowText
            Bottom
            Vertical
            Text_Hidden
        End Enum
        Public Enum BarcodeRotation
            [Default]
            No_Rotation
            Normal
        End Enum
        Public Enum BarcodeDisplayCheckBar
            Chk_Bar_Hidden
            Chk_Bar_Shown
        End Enum
        Public Enum BarcodeDisplayCheckDigitText
            Text_Hidden
            Text_Shown
        End Enum
        Public Enum BarcodeDisplayStartStopCharacter
            Character_Hidden
            Character_Shown
        End Enum

        Private _data As String = ""
        Private _symbology As BarcodeSymbology = BarcodeSymbology.Code128
        Private _displayText As BarcodeDisplayText = BarcodeDisplayText.Text_Shown

        Public Property BarcodeData As String
            Get
                Return _data
            End Get
            Set(value As String)
                _data = If(value, "")
                Invalidate()
            End Set
        End Property
        Public Property Symbology As BarcodeSymbology
            Get
                Return _symbology
            End Get
            Set(value As BarcodeSymbology)
                _symbology = value
                Invalidate()
            End Set
        End Property
        Public Property DisplayText As BarcodeDisplayText
            Get
                Return _displayText
            End Get
            Set(value As BarcodeDisplayText)
                _displayText = value
                Invalidate()
            End Set
        End Property

        ' sizes, quiet zones and display options the designers set; the drawing fits the control's size
        Public Property BarcodeHeightInch As Decimal
        Public Property BarcodeHeightMilli As Decimal
        Public Property BarcodeWidthInch As Decimal
        Public Property BarcodeWidthMilli As Decimal
        Public Property BarRatio As Double
        Public Property BorderStyle As BorderStyle
        Public Property BoundaryZoneX As Integer
        Public Property BoundaryZoneXInch As Decimal
        Public Property BoundaryZoneXMilli As Decimal
        Public Property BoundaryZoneY As Integer
        Public Property BoundaryZoneYInch As Decimal
        Public Property BoundaryZoneYMilli As Decimal
        Public Property DisplayCheckBar As BarcodeDisplayCheckBar
        Public Property DisplayCheckDigitText As BarcodeDisplayCheckDigitText
        Public Property DisplayStartStopCharacter As BarcodeDisplayStartStopCharacter
        Public Property NarrowBarWidthInch As Decimal
        Public Property NarrowBarWidthMilli As Decimal
        Public Property PreviousRotation As BarcodeRotation
        Public Property TextDistanceInch As Decimal
        Public Property TextDistanceMilli As Decimal
        Public Property TextFilter As Object

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            ForeColor = Color.Black
        End Sub

        ''' <summary>The barcode of BarcodeData at the control's size, or Nothing when the data can't be encoded.</summary>
        Private Function RenderBitmap() As Bitmap
            If _data = "" OrElse Width < 2 OrElse Height < 2 Then Return Nothing
            Dim format As ZXing.BarcodeFormat
            Select Case _symbology
                Case BarcodeSymbology.Code39, BarcodeSymbology.Code_39_Mod43 : format = ZXing.BarcodeFormat.CODE_39
                Case BarcodeSymbology.EAN13, BarcodeSymbology.EAN_13 : format = ZXing.BarcodeFormat.EAN_13
                Case Else : format = ZXing.BarcodeFormat.CODE_128
            End Select
            Dim writer As New ZXing.BarcodeWriter With {.Format = format}
            writer.Options = New ZXing.Common.EncodingOptions With {
                .Width = Width, .Height = Height, .Margin = 0,
                .PureBarcode = (_displayText = BarcodeDisplayText.Text_Hidden)}
            writer.Renderer = New ZXing.Rendering.BitmapRenderer With {.Background = BackColor, .Foreground = ForeColor}
            Try
                Return writer.Write(If(format = ZXing.BarcodeFormat.CODE_39, _data.ToUpperInvariant(), _data))
            Catch ex As ArgumentException
                Return Nothing
            End Try
        End Function

        ''' <summary>The barcode as a BMP file's bytes (an empty array when there is nothing to draw).</summary>
        Public Function GetImageBMP() As Byte()
            Using bmp = RenderBitmap()
                If bmp Is Nothing Then Return New Byte() {}
                Using ms As New MemoryStream
                    bmp.Save(ms, Imaging.ImageFormat.Bmp)
                    Return ms.ToArray()
                End Using
            End Using
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Using bmp = RenderBitmap()
                If bmp IsNot Nothing Then e.Graphics.DrawImage(bmp, 0, 0)
            End Using
            If BorderStyle <> BorderStyle.None Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, ForeColor, ButtonBorderStyle.Solid)
        End Sub

    End Class

End Namespace
