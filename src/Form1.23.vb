' Draws the tourniquet20 picture onto that control's own surface, turned by the given number of
' degrees.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Public Function Rotation20(ByVal AngleDegre As Integer) As Object
        Dim AngleRadian As Double
        Dim Figure_rotate As Graphics
		Dim HauteurImage As Integer
		Dim CopiePicture As Object
		
		Dim LargeImage As Integer = tourniquet20.Picture.Width
		HauteurImage = tourniquet20.Picture.Height
		CopiePicture = tourniquet20.Picture
		
		Figure_rotate = tourniquet20.CreateGraphics
		
		AngleRadian = (AngleDegre / 180) * System.Math.PI
		' These offsets make a turn about the origin act as a turn about (W/2, W/2), using the
		' width for both axes. For example, at 90 degrees X is 0 and Y is -W.
		Dim Xrdstart As Single = System.Math.Sqrt(2) * LargeImage * System.Math.Sin(AngleRadian / 2) * System.Math.Cos((System.Math.PI / 4) + (AngleRadian / 2))
		Dim Yrdstart As Single = -System.Math.Sqrt(2) * LargeImage * System.Math.Sin(AngleRadian / 2) * System.Math.Cos((System.Math.PI / 4) - (AngleRadian / 2))

		Figure_rotate.RotateTransform(AngleDegre)
        Figure_rotate.DrawImage(CopiePicture, Xrdstart, Yrdstart, LargeImage, HauteurImage)
        Figure_rotate.Dispose()
	End Function
End Class
