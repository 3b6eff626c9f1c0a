' Draws tourniquet10's picture onto the control's own surface, turned by AngleDegre degrees about
' the picture's centre.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form


    Public Function Rotation10(ByVal AngleDegre As Integer)
        Dim R As Double

        Dim w As Integer
        Dim h As Integer
        Dim Image As Object
        Dim Graphic As Graphics
        Dim DecalX As Single, DecalY As Single


        w = tourniquet10.Picture.Width
        h = tourniquet10.Picture.Height


        Image = tourniquet10.Picture
        Graphic = tourniquet10.CreateGraphics

        ' Converts degrees to radians for the trigonometry below; 90 gives π/2.
        R = AngleDegre / 180 * Math.PI


        ' These offsets, taken in the rotated frame, keep the centre fixed, which holds for square
        ' pictures because only w is used. For 90° and w=100, DecalX is 0 and DecalY is -100.
        DecalX = Math.Sqrt(2) * w * Math.Sin(R / 2) * Math.Cos(Math.PI / 4 + R / 2)
        DecalY = -Math.Sqrt(2) * w * Math.Sin(R / 2) * Math.Cos(Math.PI / 4 - R / 2)

        ' The rotation turns around the top-left corner and must be set before DrawImage so that
        ' the offsets above are applied in the rotated frame.
        Graphic.RotateTransform(AngleDegre)
        Graphic.DrawImage(Image, DecalX, DecalY, w, h)

        Graphic.Dispose()
    End Function



End Class
