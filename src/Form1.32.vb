
' Draws the tourniquet29 picture onto the same control, turned by a whole-degree angle, by
' rotating the drawing surface about its top-left corner and then shifting the image.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation29(ByVal AngleDegre As Integer)
        Dim Alpha As Double
        Dim largeur, hauteur As Integer
        Dim image As Object
        Dim Graph As System.Drawing.Graphics
        largeur = tourniquet29.Picture.Width
        hauteur = tourniquet29.Picture.Height
        image = tourniquet29.Picture
        Graph = tourniquet29.CreateGraphics()
        ' Converts degrees to radians for the trig calls; 180 gives Math.PI.
        Alpha = AngleDegre / 180 * Math.PI
        ' Offset uses only the width, largeur. Example: 0 degrees gives (0, 0); 90 degrees gives
        ' (0, -largeur).
        Dim x As Single = Math.Sqrt(2) * largeur * Math.Sin(Alpha / 2) * Math.Cos(Math.PI / 4 + Alpha / 2)
        Dim y As Single = -Math.Sqrt(2) * largeur * Math.Sin(Alpha / 2) * Math.Cos(Math.PI / 4 - Alpha / 2)
        ' In rotated coordinates, the offset keeps control point (largeur/2, largeur/2) fixed,
        ' which is the picture's centre when the picture is square.
        Graph.RotateTransform(AngleDegre)
        Graph.DrawImage(image, x, y, largeur, hauteur)
        ' Releases the Graphics object created by CreateGraphics.
        Graph.Dispose()
    End Function

End Class
