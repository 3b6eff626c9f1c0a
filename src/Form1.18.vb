' Draws tourniquet15's picture, rotated by a whole number of degrees, straight onto that control's
' surface. It turns a temporary Graphics about its top-left corner and shifts the drawing point so
' the rotated picture stays over its original square.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation15(ByVal AngleDegre As Integer)

        Dim blargeur As Integer
        Dim bHauteur As Integer
        Dim bImage
        Dim g1 As System.Drawing.Graphics
        Dim AngleEnRadian As Double
        Dim i As Single
        Dim j As Single

        blargeur = Me.tourniquet15.Picture.Width
        bHauteur = Me.tourniquet15.Picture.Height
        bImage = Me.tourniquet15.Picture
        g1 = Me.tourniquet15.CreateGraphics()
        ' Conversion de l'angle saisi en degrés en radian.
        AngleEnRadian = (AngleDegre / 180) * Math.PI
        ' Détermination des coordonnées.
        i = Math.Sqrt(2) * blargeur * Math.Sin(AngleEnRadian / 2) * Math.Cos((Math.PI / 4) + (AngleEnRadian / 2))
        ' Along with i above, this offset is taken from the width only, so a square picture turns
        ' about its centre; at 90 degrees i is 0 and j is minus the width.
        j = -Math.Sqrt(2) * blargeur * Math.Sin(AngleEnRadian / 2) * Math.Cos((Math.PI / 4) - (AngleEnRadian / 2))
        'Debut de l'animation
        g1.RotateTransform(AngleDegre)
        ' Coordinates here are in the rotated frame, since RotateTransform was already applied.
        g1.DrawImage(CType(bImage, System.Drawing.Image), i, j, blargeur, bHauteur)
        ' The result is not stored, so a repaint of the control draws over it.
        g1.Dispose()

    End Function

End Class
