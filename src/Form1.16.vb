' Draws tourniquet13's picture onto the control itself, turned by a whole number of degrees about
' the picture's centre.
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Function Rotation13(ByVal AngleDegre As Integer)


        Dim Angle As Double, g As Graphics, dimx As Integer, dimy As Integer, pict As Object
        Dim posx As Single, posy As Single
        dimx = tourniquet13.Picture.Width
        dimy = tourniquet13.Picture.Height
        pict = tourniquet13.Picture
        g = tourniquet13.CreateGraphics
        Angle = AngleDegre / 180 * PI
        ' The offset cancels the turn about the top-left corner so the centre stays put; with dimx
        ' for both axes this holds for a square picture, e.g. 90 degrees gives posx 0 and posy
        ' -dimx.
        posx = Sqrt(2) * dimx * Sin(Angle / 2) * Cos(PI / 4 + Angle / 2)
        posy = -Sqrt(2) * dimx * Sin(Angle / 2) * Cos(PI / 4 - Angle / 2)
        ' Degrees go straight to RotateTransform, so the turn is clockwise on screen.
        g.RotateTransform(AngleDegre)
        g.DrawImage(pict, posx, posy, dimx, dimy)
        g.Dispose()

    End Function

End Class
