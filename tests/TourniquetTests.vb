''' <summary>
''' Checks turnstile rotation by painting a red square in the top-left corner of tourniquet1 and
''' reading back screen pixels, so the form must really be on screen.
''' </summary>
Public Class TourniquetTests

    Private Shared Function Rouge(ByVal fenetre As Form1, ByVal x As Integer, ByVal y As Integer) As Boolean
        Dim ecran As New Bitmap(1, 1)
        Using g = Graphics.FromImage(ecran)
            g.CopyFromScreen(fenetre.tourniquet1.PointToScreen(New Point(x, y)), Point.Empty, ecran.Size)
        End Using
        Dim couleur = ecran.GetPixel(0, 0)
        ' Strong red with little green counts as red, which tells the square apart from the white
        ' background.
        Return couleur.R > 200 AndAlso couleur.G < 60
    End Function

    <Fact>
    Public Sub UnClicGaucheTourneDUnQuartADroiteEtLeDroitRevient()
        Using fenetre = Ouvre()
            Dim image As New Bitmap(fenetre.tourniquet1.Width, fenetre.tourniquet1.Height)
            Using g = Graphics.FromImage(image)
                g.Clear(Color.White)
                g.FillRectangle(Brushes.Red, 0, 0, 20, 20)
            End Using
            fenetre.tourniquet1.Picture = image
            Application.DoEvents()
            angle1 = 0
            Lache(fenetre.tourniquet1, MouseButtons.Left)
            Assert.Equal(90, angle1)
            ' A quarter turn to the right carries the top-left square to the top-right corner.
            Assert.True(Rouge(fenetre, image.Width - 10, 10))
            Assert.False(Rouge(fenetre, 10, 10))
            Lache(fenetre.tourniquet1, MouseButtons.Right)
            Assert.Equal(0, angle1)
            Assert.True(Rouge(fenetre, 10, 10))
            Assert.False(Rouge(fenetre, image.Width - 10, 10))
        End Using
    End Sub

End Class
