''' <summary>
''' Drives Timer1 by calling its OnTick directly, one call per second, because Ouvre leaves the real
''' timer stopped. valtimer1 counts the ticks and Label3 shows the count; when the count reaches the
''' seconds in selecttime, the turn passes and the count restarts at 0.
''' </summary>
Public Class HorlogeTests

    Private Shared Sub Tic(ByVal fenetre As Form1, ByVal fois As Integer)
        For seconde As Integer = 1 To fois
            Appelle(fenetre.Timer1, "OnTick", EventArgs.Empty)
        Next
    End Sub

    <Fact>
    Public Sub ChaqueSecondeSAfficheEtLeTourPasseAuTempsChoisi()
        Using fenetre = Ouvre()
            fenetretemps.selecttime.Text = "3"
            valtimer1 = 0
            ' With 3 chosen, ticks 1 and 2 only show the count, tick 3 hands over to green and
            ' resets valtimer1, and three more ticks give the turn back.
            Tic(fenetre, 2)
            Assert.Equal("2", fenetre.Label3.Text)
            Assert.Equal(1, tour)
            Tic(fenetre, 1)
            Assert.Equal(2, tour)
            Assert.True(fenetre.bouleverte.Visible)
            Assert.Equal(0, valtimer1)
            Tic(fenetre, 3)
            Assert.Equal(1, tour)
            Assert.True(fenetre.boulerouge.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SeulLOrdinateurJoueDesQueLeTempsDuRougeEstEcoule()
        Using fenetre = Ouvre(unjoueur:=True)
            fenetretemps.selecttime.Text = "3"
            valtimer1 = 0
            ' In one-player mode, red's time running out lets the computer drop a single green
            ' ball and return the turn at once.
            Tic(fenetre, 3)
            Assert.Single(Boules(fenetre, "boulev").Where(Function(boule) boule.Top = 44))
            Assert.Equal(1, tour)
        End Using
    End Sub

    <Fact>
    Public Sub LeCompteRepartDeZeroApresSoixante()
        Using fenetre = Ouvre()
            fenetretemps.selecttime.Text = "30"
            valtimer1 = 59
            ' 59 plus 1 wraps to 0 without passing the turn, because 30 was never reached.
            Tic(fenetre, 1)
            Assert.Equal("0", fenetre.Label3.Text)
            Assert.Equal(0, valtimer1)
            Assert.Equal(1, tour)
        End Using
    End Sub

    <Fact>
    Public Sub LeDialogueDeLHorlogeEnregistreLesSecondesChoisies()
        Using fenetre = Ouvre()
            ' Opened twice in a row: each time the board takes clicks again afterwards.
            For Each secondes In {"7", "5"}
                valtimer1 = 2
                Ensuite(Sub()
                            fenetretemps.selecttime.Text = secondes
                            fenetretemps.Button1.PerformClick()
                        End Sub)
                Lache(fenetre.chronometre)
                Assert.False(fenetretemps.Visible)
                Assert.True(fenetre.Enabled)
                Assert.Equal(secondes, lireINI("temps", "temps"))
            Next
            ' Opening the dialog reset the count from 2, so with 5 seconds saved, 4 ticks keep the
            ' turn with red and the 5th passes it to green.
            Assert.Equal(0, valtimer1)
            Tic(fenetre, 4)
            Assert.Equal(1, tour)
            Tic(fenetre, 1)
            Assert.Equal(2, tour)
        End Using
    End Sub

End Class
