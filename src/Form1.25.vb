Option Strict Off
Option Explicit On

Imports System.Math


Partial Public Class Form1
	Inherits System.Windows.Forms.Form


    '*************************************************

    Public Function Rotation22(ByVal AngleDegre As Integer)
        Dim Angle As Double ' Angle en radian
        Dim g As Graphics
        Dim largeur, hauteur As Integer
        Dim img As Object
        largeur = tourniquet22.Picture.Width
        hauteur = tourniquet22.Picture.Height
        img = tourniquet22.Picture
        g = tourniquet22.CreateGraphics
        Angle = (AngleDegre / 180) * PI 'Angle en radian
        ' Offsets keep the centre in place while rotating about the top-left corner. Width stands
        ' in for height, so only a square picture stays centred. At 90°: x = 0, y = -largeur.
        Dim x As Single = Sqrt(2) * largeur * Sin(Angle / 2) * Cos((PI / 4) + (Angle / 2))
        Dim y As Single = (-1) * Sqrt(2) * largeur * Sin(Angle / 2) * Cos((PI / 4) - (Angle / 2))
        g.RotateTransform(AngleDegre)
        g.DrawImage(img, x, y, largeur, hauteur)
        g.Dispose()
    End Function

End Class
