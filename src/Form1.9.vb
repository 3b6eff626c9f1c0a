

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "methodes exemple"
    Public Function Rotation6(ByVal AngleDegre As Integer)
        Dim AngleRadian As Double
        Dim grap6 As Graphics
        Dim TailleX As New Integer
        Dim TailleY As New Integer
        Dim i As Object
        TailleX = tourniquet6.Picture.Width
        TailleY = tourniquet6.Picture.Height
        i = tourniquet6.Picture
        grap6 = tourniquet6.CreateGraphics
        AngleRadian = AngleDegre / 180 * Math.PI
        ' After simplifying, z and w equal X/2·(cos+sin−1) and X/2·(cos−sin−1), which keeps the
        ' picture's centre at (X/2, X/2) once rotated. Only width is used, so this assumes a
        ' square picture.
        Dim z As Single = Math.Sqrt(2) * TailleX * Math.Sin(AngleRadian / 2) * Math.Cos(Math.PI / 4 + AngleRadian / 2)
        Dim w As Single = -Math.Sqrt(2) * TailleX * Math.Sin(AngleRadian / 2) * Math.Cos(Math.PI / 4 - AngleRadian / 2)
        ' For example, 90 degrees gives offsets z=0 and w=−X.
        grap6.RotateTransform(AngleDegre)
        grap6.DrawImage(CType(i, Image), z, w, TailleX, TailleY)
        grap6.Dispose()
    End Function
#End Region


End Class
