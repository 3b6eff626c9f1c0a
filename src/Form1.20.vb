' Draws tourniquet17's picture onto its surface rotated by AngleDegre degrees about the origin,
' shifting the draw position so a square picture stays over its original area.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation17(AngleDegre As Integer)

        Dim Longueur As Integer = tourniquet17.Picture.Width
        Dim hauteur As Integer = tourniquet17.Picture.Height
        Dim MonObjet As Object = tourniquet17.Picture
        Dim Dessin As System.Drawing.Graphics
        Dessin = tourniquet17.CreateGraphics
        Dim Angle As Double

        Angle = (AngleDegre / 180) * Math.PI
        ' Offsets counter the rotation's swing about the top-left origin, keeping a square
        ' picture's centre in place; for 90° with width L, DecalageX = 0 and DecalageY = -L, which
        ' lands back on the original square.
        Dim DecalageX As Single = (Math.Sqrt(2) * Longueur) * Math.Sin(Angle / 2) * Math.Cos(Math.PI / 4 + Angle / 2)
        Dim DecalageY As Single = (-1 * (Math.Sqrt(2) * Longueur) * Math.Sin(Angle / 2)) * Math.Cos(Math.PI / 4 - Angle / 2)
        ' Must come before DrawImage, since the transform only affects drawing done after it.
        Dessin.RotateTransform(AngleDegre)
        Dessin.DrawImage(CType(MonObjet, Image), DecalageX, DecalageY, Longueur, hauteur)
        Dessin.Dispose()


    End Function
End Class
