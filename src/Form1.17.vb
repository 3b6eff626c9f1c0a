Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation14(ByVal AngleDegre As Integer)

        Dim Angle As Double, Surface As Graphics

        Dim largeur As Integer

        Dim hauteur As Integer

        Dim ImgEnTour As Object

        largeur = tourniquet14.Picture.Width

        hauteur = tourniquet14.Picture.Height

        ImgEnTour = tourniquet14.Picture

        Surface = tourniquet14.CreateGraphics()

        Angle = AngleDegre / 180 * Math.PI

        ' Offset keeps the point (largeur/2, largeur/2) fixed, so a square image spins about its
        ' centre; at 90 degrees X=0, Y=-largeur.
        Dim X As Single = Math.Sqrt(2) * largeur * Math.Sin(Angle / 2) * Math.Cos(Math.PI / 4 + Angle / 2)

        Dim Y As Single = -Math.Sqrt(2) * largeur * Math.Sin(Angle / 2) * Math.Cos(Math.PI / 4 - Angle / 2)

        ' Must come before DrawImage, since only later drawing is rotated.
        Surface.RotateTransform(AngleDegre)

        Surface.DrawImage(ImgEnTour, X, Y, largeur, hauteur)

        Surface.Dispose()

    End Function

End Class
