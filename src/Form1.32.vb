

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation29(ByVal AngleDegre As Integer)
        Dim Alpha As Double
        Dim X, Y As Integer
        Dim O As Object
        Dim Graph As System.Drawing.Graphics
        X = tourniquet29.Picture.Width
        Y = tourniquet29.Picture.Height
        O = tourniquet29.Picture
        ' Drawn straight onto the control, so not kept across repaints.
        Graph = tourniquet29.CreateGraphics()
        Alpha = AngleDegre / 180 * Math.PI
        ' Offset uses only the width X. Example: 0 degrees gives (0, 0); 90 degrees gives (0, -X).
        Dim a29x1 = CSng(Math.Sqrt(2) * X * Math.Sin(Alpha / 2) * Math.Cos(Math.PI / 4 + Alpha / 2))
        Dim a29y1 = CSng(-Math.Sqrt(2) * X * Math.Sin(Alpha / 2) * Math.Cos(Math.PI / 4 - Alpha / 2))
        ' Must precede DrawImage, so the offset above is taken in rotated coordinates.
        Graph.RotateTransform(AngleDegre)
        Graph.DrawImage(O, a29x1, a29y1, X, Y)
        Graph.Dispose()
    End Function

End Class
