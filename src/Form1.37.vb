' Draws tourniquet34's picture rotated by a given angle onto that control's surface, shifting the
' drawing origin to offset the rotation.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Function Rotation34(AngleDegre As Integer)
        Dim Angle As Double
        Dim length As Integer
        Dim height As Integer
        Dim leIm
        Dim gp As Graphics

        length = tourniquet34.Picture.Width
        height = tourniquet34.Picture.Height


        leIm = tourniquet34.Picture

        gp = tourniquet34.CreateGraphics


        Angle = AngleDegre / 180 * Math.PI


        ' The offset uses only the width; for 90° with width 100, t = 0 and h = -100.
        Dim t As Single = Math.Sqrt(2) * length * Math.Sin(Angle / 2) * Math.Cos(Math.PI / 4 + Angle / 2)
        Dim h As Single = -Math.Sqrt(2) * length * Math.Sin(Angle / 2) * Math.Cos(Math.PI / 4 - Angle / 2)

        gp.RotateTransform(AngleDegre)
        gp.DrawImage(CType(leIm, Image), t, h, length, height)

        ' Drawing through CreateGraphics is not kept and is erased on the next repaint.
        gp.Dispose()


    End Function


End Class
