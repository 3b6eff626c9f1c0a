' Draws tourniquet21's picture onto the control rotated by a whole number of degrees, shifting the
' origin so a square image turns about its own centre.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Function Rotation21(ByVal AngleDegre As Integer)
        Dim largeur As Integer
        Dim hauteur As Integer
        Dim image As Object
        Dim disque As Graphics
        Dim angle As Double

        largeur = tourniquet21.Picture.Width
        hauteur = tourniquet21.Picture.Height
        image = tourniquet21.Picture
        disque = tourniquet21.CreateGraphics
        angle = AngleDegre / 180 * Math.PI
        ' Offset within the rotated frame uses only the width, so it fits square images; for 90
        ' degrees x = 0 and y = -largeur.
        Dim x As Single = Math.Sqrt(2) * largeur * Math.Sin(angle / 2) * Math.Cos(Math.PI / 4 + angle / 2)
        Dim y As Single = -Math.Sqrt(2) * largeur * Math.Sin(angle / 2) * Math.Cos(Math.PI / 4 - angle / 2)

        ' RotateTransform turns about the surface origin, so the offset above keeps the image in
        ' place.
        disque.RotateTransform(AngleDegre)
        disque.DrawImage(image, x, y, largeur, hauteur)
        disque.Dispose()

    End Function

End Class
