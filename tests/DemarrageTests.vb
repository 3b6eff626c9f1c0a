''' <summary>
''' Unlike Ouvre, this opens Form1 without stopping Timer1, so it checks the board, the red marker,
''' the running clock and tour 1 exactly as the form leaves them.
''' </summary>
Public Class DemarrageTests

    <Fact>
    Public Sub LeJeuDemarreSurLePlateauEnPlace()
        Using fenetre As New Form1()
            fenetre.Show()
            Application.DoEvents()
            Assert.Equal(New Point(36, 528), fenetre.bouler1.Location)
            Assert.Equal(New Point(36, 12), fenetre.boulev1.Location)
            Assert.Equal(New Point(584, 432), fenetre.tourniquet35.Location)
            Assert.True(fenetre.boulerouge.Visible)
            Assert.False(fenetre.bouleverte.Visible)
            Assert.True(fenetre.Timer1.Enabled)
            Assert.Equal(1, tour)
        End Using
    End Sub

End Class
