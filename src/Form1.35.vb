' Draws tourniquet32's picture onto the control itself, rotated by a whole number of degrees about
' the centre of a square whose side is the picture width.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation32(ByVal AngleDegre As Integer)

        Dim taille As Integer = tourniquet32.Picture.Width
        Dim hauteur As Integer = tourniquet32.Picture.Height


        Dim img_source
        Dim Trace_source As System.Drawing.Graphics

        Dim angle_radian As Double

        img_source = tourniquet32.Picture
        ' display du graphique '
        Trace_source = Me.tourniquet32.CreateGraphics()

        ' VB's / divides as floating point, so 45 gives π/4 rather than truncating.
        angle_radian = AngleDegre / 180 * System.Math.PI

        Dim xx As Single
        Dim yy As Single
        ' Offset that makes the rotation turn about (taille/2, taille/2): it reduces to
        ' (taille/2)(cos+sin−1), (taille/2)(cos−sin−1); at 90 degrees, xx = 0 and yy = −taille.
        xx = Math.Sqrt(2) * taille * Math.Sin(angle_radian / 2) * Math.Cos(Math.PI / 4 + angle_radian / 2)
        yy = -Math.Sqrt(2) * taille * Math.Sin(angle_radian / 2) * Math.Cos(Math.PI / 4 - angle_radian / 2)

        ' Set before DrawImage so xx, yy are read in rotated coordinates.
        Trace_source.RotateTransform(AngleDegre)
        Trace_source.DrawImage(img_source, xx, yy, taille, hauteur)
        Trace_source.Dispose()

    End Function
End Class
