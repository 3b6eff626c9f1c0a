' Draws the tourniquet31 picture rotated by a whole-degree angle straight onto that control's
' surface, offsetting it by amounts derived from the picture width.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "tourniquet"


    'ROTATION
    Function Rotation31(ByVal AngleDegre As Integer)
        Dim lpic_Width31 As Integer = tourniquet31.Picture.Width
        Dim lpic_Height31 As Integer = tourniquet31.Picture.Height
        Dim lpicFrom31 As Object = tourniquet31.Picture
        Dim theAngle31 As Double
        Dim lGraph31 As System.Drawing.Graphics = tourniquet31.CreateGraphics()

        ' Radians feed the Math trigonometry; RotateTransform still takes degrees.
        theAngle31 = AngleDegre / 180 * Math.PI

        ' Offsets depend only on width; at 90 degrees TransX is 0 and TransY is minus the width.
        Dim TransX031 As Single = ((Math.Sqrt(2) * lpic_Width31 * Math.Sin(theAngle31 / 2) * Math.Cos(Math.PI / 4 + theAngle31 / 2)))
        Dim TransY031 As Single = -((Math.Sqrt(2) * lpic_Width31 * Math.Sin(theAngle31 / 2) * Math.Cos(Math.PI / 4 - theAngle31 / 2)))


        lGraph31.RotateTransform(AngleDegre)
        lGraph31.DrawImage(lpicFrom31, TransX031, TransY031, lpic_Width31, lpic_Height31)

        ' Frees the Graphics that CreateGraphics created.
        lGraph31.Dispose()

    End Function

#End Region
 End Class
