' Draws the image of tourniquet35 rotated by AngleDegre degrees onto that control, offsetting it
' so that it turns about its own centre.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation35(ByVal AngleDegre As Integer)

        Dim hauteur As Integer
        Dim largeur As Integer

        Dim pic As Object
        Dim hGraph As Graphics
        Dim angle As Double

        largeur = tourniquet35.Picture.Width
        hauteur = tourniquet35.Picture.Height

        pic = tourniquet35.Picture
        hGraph = tourniquet35.CreateGraphics
        angle = (AngleDegre / 180) * Math.PI

        Dim dessinx As Single
        Dim dessiny As Single


        ' Both offsets use the width. For 180 degrees they give (-width, -width), and the rotation
        ' maps this back onto the image's original area.
        dessinx = Math.Sqrt(2) * largeur * Math.Sin(angle / 2) * Math.Cos(Math.PI / 4 + angle / 2)

        dessiny = -Math.Sqrt(2) * largeur * Math.Sin(angle / 2) * Math.Cos(Math.PI / 4 - angle / 2)

        ' RotateTransform takes degrees, while the Math calls above need the radian value.
        hGraph.RotateTransform((AngleDegre))
        hGraph.DrawImage(pic, dessinx, dessiny, largeur, hauteur)
        hGraph.Dispose()

    End Function

End Class
