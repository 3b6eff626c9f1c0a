Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Rotation2(ByVal AngleDegre As Integer)
        Dim w, h As Integer ' la largeur et la hauteur 
        Dim x, y As Single ' la position du coin supérieur gauche de l'image 
        Dim original As Object ' image d'origine
        Dim gr As Graphics ' image tournée
        Dim alpha As Double ' l'angle demandé en radian

        ' Nom de fonction : Rotation2
        ' Objet : Applique à un PictCtl un angle de rotation calculé en radian
        '	à partir d'un angle en degré.
        ' Arguments : l'angle en degré
        ' Sortie : Nothing
        ' Appel : appelé directement

        w = tourniquet2.Picture.Width           'largeur
        h = tourniquet2.Picture.Height          'hauteur
        original = tourniquet2.Picture          'pour restaurer le fond d'origine
        gr = tourniquet2.CreateGraphics

        ' The / operator always yields a Double, so 45 gives 45 / 180 * pi ≈ 0.785 rad with no
        ' integer truncation.
        alpha = AngleDegre / 180 * Math.PI
        '1 - sans translation (dépassement de l'image à gauche et en bas
        x = Math.Sqrt(2) * w * Math.Sin(alpha / 2) * Math.Cos(Math.PI / 4 + alpha / 2)
        ' RotateTransform turns about the control's top-left corner. For example, 90 degrees gives
        ' x = 0 and y = -w, drawn in the rotated frame. Only w enters both offsets.
        y = -Math.Sqrt(2) * w * Math.Sin(alpha / 2) * Math.Cos(Math.PI / 4 - alpha / 2)

        'rotation de l'image (homothétie=0) (effacement éventuel de l'image)
        gr.RotateTransform(AngleDegre)

        'replacement à la position d'origine + calcul automatique du décalage pour
        'remettre l'image rouge à 0
        gr.DrawImage(CType(original, Image), x, y, w, h)

        'libération des objets graphiques
        gr.Dispose()

    End Function

End Class
