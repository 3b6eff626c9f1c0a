' Draws tourniquet19's picture onto that control, rotated by the given degrees about the point
' (L/2, L/2), which is the picture's centre when it is square.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Function Rotation19(ByVal AngleDegre As Integer)
        Dim Radian As Double
        Dim GrPattern As Graphics
        Dim H, L As Integer
        Dim Pattern As Object
        L = tourniquet19.Picture.Width
        H = tourniquet19.Picture.Height
        Pattern = tourniquet19.Picture
        GrPattern = tourniquet19.CreateGraphics
        Dim X As Single, Y As Single
        Radian = (AngleDegre / 180) * Math.PI
        ' This offset keeps (L/2, L/2) fixed under the rotation; for example, L=100 at 90 degrees
        ' gives X=0 and Y=-100.
        X = Math.Sqrt(2) * L * Math.Sin(Radian / 2) * Math.Cos(Math.PI / 4 + Radian / 2)
        Y = -Math.Sqrt(2) * L * Math.Sin(Radian / 2) * Math.Cos(Math.PI / 4 - Radian / 2)
        GrPattern.RotateTransform(AngleDegre)
        GrPattern.DrawImage(Pattern, X, Y, L, H)
        GrPattern.Dispose()
    End Function
End Class
