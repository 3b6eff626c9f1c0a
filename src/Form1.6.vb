' Draws tourniquet3's picture onto that control's surface, rotated by the given number of degrees
' about the point (largeur/2, largeur/2).
Option Strict Off
Option Explicit On
Imports System.Math

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    Public Function Rotation3(ByVal AngleDegre As Integer)
        Dim x0, y0 As Single

        Dim AngleRadian As Double

        Dim hauteur As Integer
        Dim largeur As Integer

        Dim b_graph As Graphics

        Dim Objet As Object

        largeur = Me.tourniquet3.Picture.Width
        hauteur = Me.tourniquet3.Picture.Height

        Objet = Me.tourniquet3.Picture
        b_graph = Me.tourniquet3.CreateGraphics
        AngleRadian = AngleDegre / 180 * PI

        ' These offsets reduce to x0 = largeur/2·(sinθ+cosθ−1) and y0 = −largeur/2·(1+sinθ−cosθ),
        ' which keeps that point fixed under the rotation. At 90°, x0 = 0 and y0 = −largeur.
        x0 = Sqrt(2) * largeur * Sin(AngleRadian / 2) * Cos(PI / 4 + AngleRadian / 2)
        y0 = -Sqrt(2) * largeur * Sin(AngleRadian / 2) * Cos(PI / 4 - AngleRadian / 2)

        b_graph.RotateTransform(AngleDegre)
        b_graph.DrawImage(CType(Objet, Image), x0, y0, largeur, hauteur)
        b_graph.Dispose()

    End Function

End Class
