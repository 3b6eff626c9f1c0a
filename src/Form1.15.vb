' Draws tourniquet12's picture turned by the given degrees straight onto that control's surface,
' shifting it so the turned image stays in its original area.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation12(ByVal AngleDegre As Integer)
        Dim AngleRadians As Double
        Dim g As Graphics
        Dim Width As Integer
        Dim Height As Integer
        Dim Picture As Object
        Dim DecX As Single
        Dim DecY As Single

        Width = tourniquet12.Picture.Width
        Height = tourniquet12.Picture.Height
        Picture = tourniquet12.Picture
        g = tourniquet12.CreateGraphics

        AngleRadians = (AngleDegre / 180 * Math.PI)
        ' The offsets are in rotated coordinates and undo the turn about the top-left corner: 90
        ' degrees with width 100 gives DecX 0 and DecY -100, which lands at (100,0) and keeps a
        ' square image in its box.
        DecX = Math.Sqrt(2) * Width * Math.Sin(AngleRadians / 2) * Math.Cos(45 / 180 * Math.PI + AngleRadians / 2)
        DecY = -(Math.Sqrt(2) * Width * Math.Sin(AngleRadians / 2) * Math.Cos(45 / 180 * Math.PI - AngleRadians / 2))

        g.RotateTransform(AngleDegre)
        g.DrawImage(Picture, DecX, DecY, Width, Height)
        g.Dispose()
    End Function
End Class
