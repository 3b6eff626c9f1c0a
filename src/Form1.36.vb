' Draws tourniquet33's picture rotated by the given angle straight onto the control's surface,
' shifting the draw origin so that a square image turns about its own centre.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Rotations image"


    Public Function Rotation33(ByVal AngleDegre As Integer)

        Dim largeur, hauteur As Integer
        Dim pict As Object                 'utiliser Object afin de permettre la compilation sous Windows Xp
        Dim Gr As Graphics
        Dim theta As Double
        Dim xVar As Single
        Dim yVar As Single

        largeur = tourniquet33.Picture.Width()
        hauteur = tourniquet33.Picture.Height
        pict = tourniquet33.Picture
        Gr = tourniquet33.CreateGraphics()
        ' Radians feed only the offset trigonometry. RotateTransform below still takes degrees.
        theta = (AngleDegre / 180) * Math.PI

        ' The offset undoes the rotation about the control's top-left corner, using largeur for
        ' both axes. For example, 90° gives (0, -largeur), which the rotation maps back onto the
        ' original square.
        xVar = Math.Sqrt(2) * largeur * Math.Sin(theta / 2) * Math.Cos((Math.PI / 4) + theta / 2)
        yVar = -Math.Sqrt(2) * largeur * Math.Sin(theta / 2) * Math.Cos((Math.PI / 4) - theta / 2)

        Gr.RotateTransform(AngleDegre)
        Gr.DrawImage(CType(pict, Image), xVar, yVar, largeur, hauteur)
        Gr.Dispose()


    End Function



#End Region

End Class
