Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' === tourniquet27 ===
    Function Rotation27(AngleDegre As Integer) ' effectue la rotation d'angle AngleDegre (entier) de la picture "TaPicture"
        Dim cote, TaHauteur As Integer
        Dim AngleRadian As Double
        Dim TaGraph As Graphics
        Dim TaPicture As Object
        cote = tourniquet27.Picture.Width ' taille initiale du carré (unité=pixel)
        TaHauteur = tourniquet27.Picture.Height
        TaPicture = tourniquet27.Picture   ' Picture à faire tourner
        TaGraph = tourniquet27.CreateGraphics()    ' créer un objet graphique dans le contrôle
        AngleRadian = AngleDegre / 180 * Math.PI
        Dim PosX, PosY As Single
        ' Offset makes a square picture of side cote turn about its centre; at 90°, PosX = 0 and
        ' PosY = -cote, so the rotated picture stays inside the control.
        PosX = Math.Sqrt(2) * cote * Math.Sin(AngleRadian / 2) * Math.Cos(Math.PI / 4 + AngleRadian / 2)
        PosY = -Math.Sqrt(2) * cote * Math.Sin(AngleRadian / 2) * Math.Cos(Math.PI / 4 - AngleRadian / 2)
        ' The rotation must be set before DrawImage, because it only affects later drawing.
        TaGraph.RotateTransform(AngleDegre)
        TaGraph.DrawImage(TaPicture, PosX, PosY, cote, TaHauteur)
        TaGraph.Dispose()
    End Function
End Class
