' Draws tourniquet1's picture on that control's surface, rotated by the given number of degrees
' about the point (w/2, w/2).
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation1(ByVal AngleDegre As Integer)

        Dim w, h As Integer
        Dim p As Object
        Dim g As Graphics
        Dim angle As Double
        w = tourniquet1.Picture.Width
        h = tourniquet1.Picture.Height
        p = tourniquet1.Picture

        g = tourniquet1.CreateGraphics()
        angle = AngleDegre / 180 * Math.PI

        ' These offsets cancel the rotation about the origin so that (w/2, w/2) stays fixed. At 90
        ' degrees, x is 0 and y is -w.
        Dim x As Single = Math.Sqrt(2) * w * Math.Sin(angle / 2) * Math.Cos((Math.PI / 4) + angle / 2)
        Dim y As Single = -Math.Sqrt(2) * w * Math.Sin(angle / 2) * Math.Cos((Math.PI / 4) - angle / 2)
        g.RotateTransform(AngleDegre)

        g.DrawImage(CType(p, Image), x, y, w, h)
        g.Dispose()
    End Function

End Class
