' Draws tourniquet8's picture onto the control rotated by a given angle, shifting the draw point
' so a square picture turns about its centre.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation8(ByVal AngleDegre As Integer)
        Dim w8, h8 As Integer
        Dim radians As Double
        Dim im As Object
        w8 = tourniquet8.Picture.Width
        h8 = tourniquet8.Picture.Height

        im = tourniquet8.Picture
        Dim gra = tourniquet8.CreateGraphics
        radians = AngleDegre / 180.0 * Math.PI

        Dim x, y As Single
        ' Example: at 90 degrees x is 0 and y is -w8, which the rotation maps back onto the
        ' original square.
        x = Math.Sqrt(2) * w8 * Math.Sin(radians / 2) * Math.Cos(Math.PI / 4 + radians / 2)
        y = -Math.Sqrt(2) * w8 * Math.Sin(radians / 2) * Math.Cos(Math.PI / 4 - radians / 2)

        gra.RotateTransform(AngleDegre)

        gra.DrawImage(im, x, y, w8, h8)

        gra.Dispose()
    End Function

End Class
