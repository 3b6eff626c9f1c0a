''' <summary>
''' Checks one-player mode: a red release makes the computer drop exactly one green ball, to row 44,
''' and give the turn back to red.
''' </summary>
Public Class OrdinateurTests

    <Fact>
    Public Sub AuNiveauDifficileLOrdinateurJoueBoulev1()
        Using fenetre = Ouvre(unjoueur:=True)
            fenetre.difficile.Checked = True
            Lache(fenetre.bouler2)
            ' The hard level tries the green balls in order from boulev1, and boulev1 can drop, so
            ' it is the one that moves.
            Assert.Equal(New Point(36, 44), fenetre.boulev1.Location)
            Assert.Single(Boules(fenetre, "boulev").Where(Function(boule) boule.Top = 44))
            Assert.Equal(1, tour)
            Assert.True(fenetre.boulerouge.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AuNiveauFacileLOrdinateurFaitTomberUneSeuleBoule()
        Using fenetre = Ouvre(unjoueur:=True)
            fenetre.facile.Checked = True
            Lache(fenetre.bouler1)
            Dim tombees = Boules(fenetre, "boulev").Where(Function(boule) boule.Top = 44).ToList()
            Assert.Single(tombees)
            Assert.Equal(13, Boules(fenetre, "boulev").Where(Function(boule) boule.Top = 12).Count())
            Assert.Equal(1, tour)
            Assert.True(fenetre.boulerouge.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub QuandAucuneBouleVerteNePeutTomberRienNeBouge()
        Using fenetre = Ouvre(unjoueur:=True)
            ' Left Mod 96 = 36 picks boulev1 to boulev7 (Left 36 + 96k); placing them at row 44
            ' leaves no green drop allowed, so tour stays 2.
            For Each boule In Boules(fenetre, "boulev").Where(Function(verte) verte.Left Mod 96 = 36)
                boule.Top = 44
            Next
            Dim avant = Boules(fenetre, "boulev").Select(Function(boule) boule.Location).ToList()
            Lache(fenetre.bouler1)
            Assert.Equal(avant, Boules(fenetre, "boulev").Select(Function(boule) boule.Location).ToList())
            Assert.Equal(2, tour)
        End Using
    End Sub

End Class
