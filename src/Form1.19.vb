' Draws the tourniquet16 picture onto that control, rotated by the given number of degrees about
' the top-left corner, and offsets it so the rotated image lands back over the picture's own area.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation16(ByVal AngleDegre As Integer)

        Dim dx As Integer
        Dim dy As Integer
        Dim ma As Double
        Dim g As Graphics
        Dim ElementCourant As Object

        dx = Me.tourniquet16.Picture.Width
        dy = Me.tourniquet16.Picture.Height

        ElementCourant = Me.tourniquet16.Picture

        g = Me.tourniquet16.CreateGraphics()
        ma = AngleDegre / 180 * Math.PI
        ' Both offsets come from the width alone. At 90 degrees they are 0 and -dx, so after the
        ' rotation the image again covers the square from 0 to dx.
        Dim DeplacementHorizontal As Single = Math.Sqrt(2) * dx * Math.Sin(ma / 2) * Math.Cos(Math.PI / 4 + ma / 2)
        Dim DeplacementVertical As Single = -Math.Sqrt(2) * dx * Math.Sin(ma / 2) * Math.Cos(Math.PI / 4 - ma / 2)

        g.RotateTransform(AngleDegre)

        g.DrawImage(ElementCourant, DeplacementHorizontal, DeplacementVertical, dx, dy)

        g.Dispose()

    End Function

End Class
