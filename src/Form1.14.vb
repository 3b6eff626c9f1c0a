' Draws the picture of tourniquet11, rotated about its centre, directly onto that control's
' surface.
Partial Public Class Form1
    Inherits Form

    Public Function Rotation11(ByVal AngleDegre As Integer)
        Dim largeur As Integer, hauteur As Integer
        Dim image As Object, matrice As System.Drawing.Graphics
        Dim AngleRadian As Double, translationX As Single, translationY As Single
        largeur = tourniquet11.Picture.Width
        hauteur = tourniquet11.Picture.Height
        image = tourniquet11.Picture
        matrice = tourniquet11.CreateGraphics
        AngleRadian = AngleDegre / 180 * Math.PI
        ' The offsets keep the image centre in place, assuming a square image since only the width
        ' is used. They equal half the width times (cos+sin-1) and (cos-sin-1). At 90 degrees that
        ' gives 0 and minus the width.
        translationX = Math.Sqrt(2) * largeur * Math.Sin(AngleRadian / 2) * Math.Cos(Math.PI / 4 + AngleRadian / 2)
        translationY = -Math.Sqrt(2) * largeur * Math.Sin(AngleRadian / 2) * Math.Cos(Math.PI / 4 - AngleRadian / 2)
        matrice.RotateTransform(AngleDegre)
        matrice.DrawImage(CType(image, Image), translationX, translationY, largeur, hauteur)
        matrice.Dispose()
    End Function

End Class
