Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws tourniquet25's picture onto the control itself, rotated by AngleDegre around the
    ''' control's top-left origin.
    ''' </summary>
    Public Function Rotation25(ByVal AngleDegre As Integer)
        Dim largeurImg As Integer = tourniquet25.Picture.Width
        Dim hautImg As Integer = tourniquet25.Picture.Height
        Dim image As Object = tourniquet25.Picture
        Dim graph As Graphics = tourniquet25.CreateGraphics
        Dim angleRad As Double = AngleDegre / 180 * Math.PI
        ' Offset in the rotated frame so the image centre lands at (largeurImg/2, largeurImg/2);
        ' simplifies to largeurImg/2·(sinθ+cosθ−1), so 90° gives 0.
        Dim DistanceEnX As Single = Math.Sqrt(2) * largeurImg * Math.Sin(angleRad / 2) * Math.Cos(Math.PI / 4 + angleRad / 2)
        ' Equals −largeurImg/2·(sinθ+1−cosθ); for 90° this is −largeurImg, which brings the
        ' rotated image back inside the control.
        Dim DistanceEnY As Single = -Math.Sqrt(2) * largeurImg * Math.Sin(angleRad / 2) * Math.Cos(Math.PI / 4 - angleRad / 2)

        'PremièreRotation et 1er affichage
        graph.RotateTransform(AngleDegre)
        graph.DrawImage(image, DistanceEnX, DistanceEnY, largeurImg, hautImg)
        ' Graphics from CreateGraphics is not persistent, so a later repaint of tourniquet25
        ' erases this drawing.
        graph.Dispose()
    End Function

End Class
