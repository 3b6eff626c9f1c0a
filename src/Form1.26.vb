' Draws tourniquet23's picture onto the control's own surface, rotated by a given number of
' degrees about the fixed point (w/2, w/2).
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation23(ByVal AngleDegre As Integer)

        Dim AngleRadian As Double
        Dim w As Integer = tourniquet23.Picture.Width
        Dim h As Integer = tourniquet23.Picture.Height

        Dim img As Object = tourniquet23.Picture
        Dim g As Graphics = tourniquet23.CreateGraphics
        AngleRadian = AngleDegre / 180 * PI
        ' Offsets are chosen so the rotated point (X1 + w/2, Y1 + w/2) lands on (w/2, w/2). For
        ' example, 90° gives X1 = 0 and Y1 = -w.
        Dim X1 As Single = Sqrt(2) * w * Sin(AngleRadian / 2) * Cos(PI / 4 + AngleRadian / 2)
        Dim Y1 As Single = -Sqrt(2) * w * Sin(AngleRadian / 2) * Cos(PI / 4 - AngleRadian / 2)

        ' The rotation is set before drawing, so X1 and Y1 are read in rotated coordinates.
        g.RotateTransform(AngleDegre)

        g.DrawImage(CType(img, Image), X1, Y1, w, h)
        g.Dispose()
    End Function
End Class
