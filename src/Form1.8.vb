' Draws tourniquet5's picture directly onto that control's surface, rotated by AngleDegre about
' the centre of a square whose side is the picture width.
Imports System.math


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation5(ByVal AngleDegre As Integer)

        Dim AngleRad As Double
        Dim G As Graphics
        Dim Haut1 As Integer
        Dim Larg1 As Integer
        Dim Pict As Object

        Larg1 = tourniquet5.Picture.Width
        Haut1 = tourniquet5.Picture.Height
        Pict = tourniquet5.Picture
        G = tourniquet5.CreateGraphics
        AngleRad = (AngleDegre / 180) * PI

        Dim Delta1 As Single

        Dim Delta2 As Single

        ' These offsets keep the centre at (Larg1/2, Larg1/2) after the rotation; for example, 90
        ' degrees gives Delta1 = 0 and Delta2 = -Larg1.
        Delta1 = Math.Sqrt(2) * Larg1 * Math.Sin(AngleRad / 2) * Math.Cos((PI / 4) + (AngleRad / 2))
        Delta2 = -Math.Sqrt(2) * Larg1 * Math.Sin(AngleRad / 2) * Math.Cos((PI / 4) - (AngleRad / 2))


        ' The rotation must be set before DrawImage because it turns the drawing coordinates about
        ' the surface origin.
        G.RotateTransform(AngleDegre)
        G.DrawImage(Pict, Delta1, Delta2, Larg1, Haut1)

        G.Dispose()


    End Function

End Class
