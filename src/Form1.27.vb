' Draws tourniquet24's picture onto that control rotated by AngleDegre, offset so the rotated
' image covers its original square.
Imports System.Math

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Public Function Rotation24(ByVal AngleDegre As Integer)
		Dim Largeur, hauteur As Integer, AngleRadian As Double
		Dim Image
		Dim fenetre As Graphics
		Dim XDeplacement_Droite As Single
		Dim YDeplacement_Haut As Single
		Largeur = tourniquet24.Picture.Width
		hauteur = tourniquet24.Picture.Height
		Image = tourniquet24.Picture
		fenetre = tourniquet24.CreateGraphics
		AngleRadian = AngleDegre / 180 * Math.PI
		' Example: 90 degrees and width 100 give X = 0 and Y = -100; rotated clockwise, that
		' rectangle maps back onto 0..100 on both axes.
		XDeplacement_Droite = Sqrt(2) * Largeur * Sin(AngleRadian / 2) * Cos(PI / 4 + AngleRadian / 2)
		YDeplacement_Haut = -Sqrt(2) * Largeur * Sin(AngleRadian / 2) * Cos(PI / 4 - AngleRadian / 2)
		' Must come before DrawImage, because the transform applies only to later drawing.
		fenetre.RotateTransform(AngleDegre)
		fenetre.DrawImage(CType(Image, System.Drawing.Image), XDeplacement_Droite, YDeplacement_Haut, Largeur, hauteur)
		fenetre.Dispose()
	End Function
End Class
