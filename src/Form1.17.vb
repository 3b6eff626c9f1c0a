Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation14(ByVal AngleDegre As Integer)

        Dim Angle As Double, Surface As Graphics

        Dim X2 As Integer

        Dim Y2 As Integer

        Dim ImgEnTour As Object

        X2 = tourniquet14.Picture.Width

        Y2 = tourniquet14.Picture.Height

        ImgEnTour = tourniquet14.Picture

        Surface = tourniquet14.CreateGraphics()

        Angle = AngleDegre / 180 * Math.PI

        ' Offset keeps the point (X2/2, X2/2) fixed, so a square image spins about its centre; at
        ' 90 degrees X=0, Y=-X2.
        Dim X As Single = Math.Sqrt(2) * X2 * Math.Sin(Angle / 2) * Math.Cos(Math.PI / 4 + Angle / 2)

        Dim Y As Single = -Math.Sqrt(2) * X2 * Math.Sin(Angle / 2) * Math.Cos(Math.PI / 4 - Angle / 2)

        ' Must come before DrawImage, since only later drawing is rotated.
        Surface.RotateTransform(AngleDegre)

        Surface.DrawImage(ImgEnTour, X, Y, X2, Y2)

        Surface.Dispose()

    End Function

End Class
