' Draws tourniquet4's picture onto tourniquet4 itself, turned by the given angle in degrees about
' the point (W/2, W/2), which is the image centre when the picture is square.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation4(ByVal AngleDegre As Integer) As Object
        Dim W As Integer = tourniquet4.Picture.Width
        Dim H As Integer = tourniquet4.Picture.Height
        Dim IPict4 As Object = tourniquet4.Picture
        Dim Gr4 As Graphics = tourniquet4.CreateGraphics
        Dim Angle As Double = (AngleDegre / 180) * Math.PI
        ' Xref and Yref are the offset in the rotated frame that keeps (W/2, W/2) fixed on screen;
        ' at 90 degrees Xref is 0 and Yref is -W.
        Dim Xref As Single = Math.Sqrt(2) * W * Math.Sin(Angle / 2) * Math.Cos(Math.PI / 4 + Angle / 2)
        Dim Yref As Single = -Math.Sqrt(2) * W * Math.Sin(Angle / 2) * Math.Cos(Math.PI / 4 - Angle / 2)
        ' The rotation pivots on the control's top-left origin, so the image must be drawn at the
        ' Xref and Yref offset rather than at (0, 0).
        Gr4.RotateTransform(AngleDegre)
        Gr4.DrawImage(CType(IPict4, Image), Xref, Yref, W, H)
        Gr4.Dispose()
    End Function


End Class
