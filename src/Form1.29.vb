Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation26(ByVal AngleDegre As Integer)
        Dim ang As Double
        Dim x, y As Single
        Dim wid, hei As Integer
        Dim Img6 As Object
        Dim gr As Graphics

        wid = tourniquet26.Picture.Width
        hei = tourniquet26.Picture.Height
        Img6 = tourniquet26.Picture
        gr = tourniquet26.CreateGraphics
        

        ' Sin and Cos need radians; RotateTransform takes degrees.
        ang = (AngleDegre / 180) * Math.PI

        ' Offset shifts the drawing so the turn stays about the corner; e.g. 90 degrees, wid 100
        ' gives x 0, y -100.
        x = Math.Sqrt(2) * wid * Math.Sin(ang / 2) * Math.Cos(Math.PI / 4 + ang / 2)
        y = -Math.Sqrt(2) * wid * Math.Sin(ang / 2) * Math.Cos(Math.PI / 4 - ang / 2)
        'Le 45 degre ( PI/4) est lié á l'angle duquel on tourne la grille...
        ' c'est PI/2 quand la grille elle-meme est obliquée de 45 degre

        gr.RotateTransform(AngleDegre)

        gr.DrawImage(Img6, x, y, wid, hei)
        ' Graphics from CreateGraphics must be released here.
        gr.Dispose()

        Return Nothing
    End Function

End Class
