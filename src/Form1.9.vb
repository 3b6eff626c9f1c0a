
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "methodes exemple"
    Public Function Rotation6(ByVal AngleDegre As Integer)
        Dim AngleRadian As Double
        Dim grap6 As Graphics
        Dim TailleX As Integer
        Dim TailleY As Integer
        Dim img As Object
        TailleX = tourniquet6.Picture.Width
        TailleY = tourniquet6.Picture.Height
        img = tourniquet6.Picture
        grap6 = tourniquet6.CreateGraphics
        AngleRadian = AngleDegre / 180 * Math.PI
        ' After simplifying, x and y equal TailleX/2·(cos+sin−1) and TailleX/2·(cos−sin−1), which
        ' keeps the picture's centre at (TailleX/2, TailleX/2) once rotated. Only width is used, so
        ' this assumes a square picture.
        Dim x As Single = Math.Sqrt(2) * TailleX * Math.Sin(AngleRadian / 2) * Math.Cos(Math.PI / 4 + AngleRadian / 2)
        Dim y As Single = -Math.Sqrt(2) * TailleX * Math.Sin(AngleRadian / 2) * Math.Cos(Math.PI / 4 - AngleRadian / 2)
        ' For example, 90 degrees gives offsets x=0 and y=−TailleX.
        grap6.RotateTransform(AngleDegre)
        grap6.DrawImage(CType(img, Image), x, y, TailleX, TailleY)
        grap6.Dispose()
    End Function
#End Region


End Class
