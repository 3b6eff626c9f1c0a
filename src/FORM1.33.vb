' Draws the tourniquet30 picture onto its own surface, turned by a whole number of degrees and
' offset so the turn pivots on (LenX/2, LenX/2).
Option Explicit On
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Function Rotation30(ByVal AngleDegre As Integer)
        Dim r As Double, x, y As Single
        Dim LenX, LenY As Integer
        Dim image As Object, g As Graphics
        LenX = tourniquet30.Picture.Width
        LenY = tourniquet30.Picture.Height
        image = tourniquet30.Picture
        g = tourniquet30.CreateGraphics

        r = AngleDegre / 180 * PI
        ' Offset in the rotated frame that keeps that pivot fixed; at 90 degrees x is 0 and y is
        ' -LenX.
        x = Sqrt(2) * (LenX) * Sin(r / 2) * Cos((PI / 4) + (r / 2))
        y = -Sqrt(2) * (LenX) * Sin(r / 2) * Cos((PI / 4) - (r / 2))

        g.RotateTransform(AngleDegre)
        g.DrawImage(CType(image, Image), x, y, LenX, LenY)
        g.Dispose()
    End Function


End Class
