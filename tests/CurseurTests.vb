''' <summary>
''' Checks the hand cursor over the board's active controls and the default cursor elsewhere.
''' </summary>
Public Class CurseurTests

    <Fact>
    Public Sub LaMainSeMontreSurCeQuiSeJoue()
        Using fenetre = Ouvre()
            For Each cible As Control In {fenetre.bouler1, fenetre.boulev1, fenetre.chronometre, fenetre.onoff}
                Survole(fenetre.Panel1)
                Survole(cible)
                Assert.Equal(Cursors.Hand, fenetre.Cursor)
            Next
            Survole(fenetre)
            Assert.Equal(Cursors.Default, fenetre.Cursor)
            ' After this release it is green's turn, so hovering the red ball shows the default
            ' cursor even right after the hand over chronometre.
            Lache(fenetre.bouler1)
            Survole(fenetre.chronometre)
            Survole(fenetre.bouler1)
            Assert.Equal(Cursors.Default, fenetre.Cursor)
            Survole(fenetre.chronometre)
            Survole(fenetre.Panel1)
            Assert.Equal(Cursors.Default, fenetre.Cursor)
        End Using
    End Sub

End Class
