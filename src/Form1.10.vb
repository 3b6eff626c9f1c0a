' Draws the tourniquet7 picture turned by a given number of degrees directly onto that control's
' surface, offsetting the image so it pivots about its centre.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    Public Function Rotation7(ByVal AngleDegre As Integer)
        Dim Img1 As Object
        Dim Wimg, Himg As Integer
        Dim g As Graphics
        Wimg = tourniquet7.Picture.Width
        Himg = tourniquet7.Picture.Height
        Img1 = tourniquet7.Picture
        g = tourniquet7.CreateGraphics
        Dim rad As Double = AngleDegre / 180 * Math.PI
        ' For 90 degrees these give (0, -Wimg); for a square image the centre lands back at
        ' (Wimg/2, Wimg/2).
        Dim Xrotation As Single = Math.Sqrt(2) * Wimg * Math.Sin(rad / 2) * Math.Cos(Math.PI / 4 + rad / 2)
        Dim Yrotation As Single = -Math.Sqrt(2) * Wimg * Math.Sin(rad / 2) * Math.Cos(Math.PI / 4 - rad / 2)
        g.RotateTransform(CSng(AngleDegre))
        g.DrawImage(Img1, Xrotation, Yrotation, Wimg, Himg)
        g.Dispose()
    End Function


End Class
