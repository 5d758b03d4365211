' Holds an integer copy of a RectangleF, each coordinate and size rounded to the nearest whole
' number.
Imports System.Drawing.Printing
Public Class cls_print_RECTANGLE
    Public DrawRec As Rectangle
    Sub New(ByVal inRectF As RectangleF)
        Me.DrawRec = New Rectangle

        Me.DrawRec.X = inRectF.X
        Me.DrawRec.Y = inRectF.Y
        Me.DrawRec.Width = inRectF.Width
        Me.DrawRec.Height = inRectF.Height
    End Sub

End Class
