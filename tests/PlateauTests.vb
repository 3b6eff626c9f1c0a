''' <summary>
''' Checks single releases on the board: a red ball climbs 32 pixels, a green one drops 32, and the
''' ball numbered 7 higher slides into the freed column. An allowed move passes the turn and resets
''' valtimer1, while a refused one changes neither. The on button puts all 28 balls back.
''' </summary>
Public Class PlateauTests

    <Fact>
    Public Sub UneBouleRougeMonteEtPasseLaMainAuVert()
        Using fenetre = Ouvre()
            valtimer1 = 7
            Lache(fenetre.bouler3)
            ' bouler3 climbs from 528 to 496, and bouler10 slides from Left 198 into its column at
            ' 228.
            Assert.Equal(New Point(228, 496), fenetre.bouler3.Location)
            Assert.Equal(New Point(228, 528), fenetre.bouler10.Location)
            Assert.Equal(2, tour)
            Assert.True(fenetre.bouleverte.Visible)
            Assert.False(fenetre.boulerouge.Visible)
            Assert.Equal(0, valtimer1)
        End Using
    End Sub

    <Fact>
    Public Sub UneBouleVerteDescendEtRendLaMainAuRouge()
        Using fenetre = Ouvre()
            Lache(fenetre.bouler1)
            Lache(fenetre.boulev4)
            Assert.Equal(New Point(324, 44), fenetre.boulev4.Location)
            Assert.Equal(New Point(324, 12), fenetre.boulev11.Location)
            Assert.Equal(1, tour)
            Assert.True(fenetre.boulerouge.Visible)
            Assert.False(fenetre.bouleverte.Visible)
        End Using
    End Sub

    ' A refused release: the ball stays at place, the turn stays and the clock keeps running.
    Private Shared Sub Refuse(ByVal boule As Control, ByVal place As Point, ByVal tourAttendu As Integer)
        ' Set to 4 so that a clock reset, which an allowed move performs, would show.
        valtimer1 = 4
        Lache(boule)
        Assert.Equal(place, boule.Location)
        Assert.Equal(tourAttendu, tour)
        Assert.Equal(4, valtimer1)
    End Sub

    <Fact>
    Public Sub UnLacherEstRefuseQuandLaPlaceEstPriseOuQueCeNestPasSonTour()
        Using fenetre = Ouvre()
            ' Green ball on red's turn.
            Refuse(fenetre.boulev2, New Point(132, 12), 1)
            Lache(fenetre.bouler1)
            ' Red ball on green's turn.
            Refuse(fenetre.bouler2, New Point(132, 528), 2)
            ' This drop gives the turn back to red, so the next refusals test red balls on red's
            ' own turn.
            Lache(fenetre.boulev1)
            ' A ball that has already moved on, released again on its side's turn.
            Refuse(fenetre.bouler1, New Point(36, 496), 1)
            ' bouler8 slid under bouler1, whose slot above is taken.
            Refuse(fenetre.bouler8, New Point(36, 528), 1)
            ' Likewise boulev8 under boulev1, and boulev1 itself, already dropped.
            Lache(fenetre.bouler2)
            Refuse(fenetre.boulev8, New Point(36, 12), 2)
            Refuse(fenetre.boulev1, New Point(36, 44), 2)
        End Using
    End Sub

    <Fact>
    Public Sub Boulev14NeTombePasSurBoulev7DansLaColonneDeDroite()
        Using fenetre = Ouvre()
            Lache(fenetre.bouler1)
            Lache(fenetre.boulev7)
            Assert.Equal(New Point(612, 44), fenetre.boulev7.Location)
            Assert.Equal(New Point(612, 12), fenetre.boulev14.Location)
            Lache(fenetre.bouler2)
            Lache(fenetre.boulev14)
            ' boulev14 stays at row 12 on green's turn because boulev7 already holds the row below
            ' in column 612.
            Assert.Equal(New Point(612, 12), fenetre.boulev14.Location)
            Assert.Equal(2, tour)
        End Using
    End Sub

    <Fact>
    Public Sub LeBoutonOnRemetLesVingtHuitBoulesEnPlace()
        Using fenetre = Ouvre()
            Lache(fenetre.bouler5)
            Lache(fenetre.boulev6)
            Lache(fenetre.bouler7)
            ' The three moves before this leave the turn with green, so the reset must also hand
            ' it back to red.
            Lache(fenetre.boutonon)
            For Each couleur In {"bouler", "boulev"}
                Dim hauteur = If(couleur = "bouler", 528, 12)
                For numero = 1 To 14
                    ' Balls 1 to 7 start at Left 36 + 96(n-1) and balls 8 to 14 at 6 + 96(n-8):
                    ' ball 10 sits at 198, 30 pixels left of ball 3 at 228.
                    Dim gauche = If(numero <= 7, 36 + 96 * (numero - 1), 6 + 96 * (numero - 8))
                    Assert.Equal(New Point(gauche, hauteur), fenetre.Panel1.Controls(couleur & numero).Location)
                Next
            Next
            Assert.Equal(1, tour)
            Assert.True(fenetre.boulerouge.Visible)
            Assert.False(fenetre.bouleverte.Visible)
            Assert.True(fenetre.Timer1.Enabled)
        End Using
    End Sub

End Class
