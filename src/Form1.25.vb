Option Strict Off
Option Explicit On

Imports System.Math


Partial Public Class Form1
	Inherits System.Windows.Forms.Form


    '*************************************************

    Public Function Rotation22(ByVal AngleDegre As Integer)
        Dim Angle As Double ' Angle en radian
        Dim _grapheures2 As Graphics
        Dim x, y As Integer
        Dim img As Object
        x = tourniquet22.Picture.Width
        y = tourniquet22.Picture.Height
        img = tourniquet22.Picture
        _grapheures2 = tourniquet22.CreateGraphics
        Angle = (AngleDegre / 180) * PI 'Angle en radian
        ' Offsets keep the centre in place while rotating about the top-left corner. Width stands
        ' in for height, so only a square picture stays centred. At 90°: W = 0, H = -x.
        Dim W As Single = Sqrt(2) * x * Sin(Angle / 2) * Cos((PI / 4) + (Angle / 2))
        Dim H As Single = (-1) * Sqrt(2) * x * Sin(Angle / 2) * Cos((PI / 4) - (Angle / 2))
        _grapheures2.RotateTransform(AngleDegre)
        _grapheures2.DrawImage(img, W, H, x, y)
        _grapheures2.Dispose()
    End Function

End Class
