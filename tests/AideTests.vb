Public Class AideTests

    <Fact>
    Public Sub LImageDAideArreteLHorlogeEtOuvreLeChoixDeLangue()
        Using fenetre = Ouvre()
            fenetre.Timer1.Enabled = True
            Dim languesaffichees = False
            Ensuite(Sub()
                        languesaffichees = d.Visible
                        Ensuite(Sub() f.Button1.PerformClick())
                        Appelle(d.PictureBox1, "OnClick", EventArgs.Empty)
                    End Sub)
            Appelle(fenetre.aide, "OnClick", EventArgs.Empty)
            Assert.True(languesaffichees)
            Assert.False(fenetre.Timer1.Enabled)
            Assert.False(d.Visible)
            Assert.False(f.Visible)
            Assert.Equal(1, debut)
            ' Back on the board, the form's activation starts a new game.
            Lache(fenetre.bouler1)
            Appelle(fenetre, "OnActivated", EventArgs.Empty)
            Assert.Equal(528, fenetre.bouler1.Top)
            Assert.Equal(0, debut)
        End Using
    End Sub

    <Theory>
    <InlineData("PictureBox1", "La règle du jeu")>
    <InlineData("PictureBox2", "Die Spielregel")>
    <InlineData("PictureBox3", "The rule of the game")>
    <InlineData("PictureBox4", "La regola del gioco")>
    Public Sub ChaqueLangueMontreLaRegleDuJeu(ByVal image As String, ByVal debutdutexte As String)
        Dim regle As String = Nothing
        debut = 0
        Ensuite(Sub()
                    regle = f.Label1.Text
                    f.Button1.PerformClick()
                End Sub)
        Appelle(d.Controls(image), "OnClick", EventArgs.Empty)
        Assert.StartsWith(debutdutexte, regle)
        Assert.False(f.Visible)
        Assert.Equal(1, debut)
    End Sub

End Class
