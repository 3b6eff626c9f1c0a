' Draws the tourniquet28 picture rotated by a given number of degrees directly onto that control's
' surface.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Function Rotation28(AngleDegre As Integer)
        Dim Largeur As Integer = tourniquet28.Picture.Width
        Dim Hauteur As Integer = tourniquet28.Picture.Height
        Dim Image As Object = tourniquet28.Picture
        Dim g As Graphics = Me.tourniquet28.CreateGraphics
        Dim Angle As Double = AngleDegre / 180 * System.Math.PI
        ' RX and RY shift the image so the point (Largeur/2, Largeur/2) stays fixed, rotating a
        ' square image about its centre. At 90 degrees they come to 0 and -Largeur.
        Dim RX As Single = System.Math.Sqrt(2) * Largeur * System.Math.Sin(Angle / 2) * System.Math.Cos(System.Math.PI / 4 + Angle / 2)
        Dim RY As Single = -System.Math.Sqrt(2) * Largeur * System.Math.Sin(Angle / 2) * System.Math.Cos(System.Math.PI / 4 - Angle / 2)
        g.RotateTransform(AngleDegre)
        g.DrawImage(Image, RX, RY, Largeur, Hauteur)
        g.Dispose()
    End Function

End Class
