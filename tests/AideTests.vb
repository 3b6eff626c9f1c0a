''' <summary>
''' Drives the help window and the rules window, both modal, by arming delayed actions with Ensuite
''' before each call that blocks. Opening help from the board stops the clock, and closing the rules
''' returns the board to a fresh game with the clock running again. Shown on its own, each language
''' picture opens the rules in that language.
''' </summary>
Public Class AideTests

    <Fact>
    Public Sub LAideArreteLHorlogePuisRendLePlateauAUneNouvellePartie()
        Using fenetre = Ouvre()
            fenetre.Timer1.Enabled = True
            ' Moving bouler1 up to 496 first lets the later return to 528 show that the board was
            ' reset.
            Lache(fenetre.bouler1)
            Assert.Equal(496, fenetre.bouler1.Top)
            ' The second time shows that help opens again after its first use.
            For fois As Integer = 1 To 2
                Dim languesaffichees = False
                Dim horlogearretee = False
                Dim regle As String = Nothing
                Ensuite(Sub()
                            languesaffichees = fenetreaide.Visible
                            horlogearretee = Not fenetre.Timer1.Enabled
                            ' This is armed before the picture click, because that click blocks
                            ' until the rules window closes.
                            Ensuite(Sub()
                                        regle = fenetreregle.Label1.Text
                                        fenetreregle.Button1.PerformClick()
                                    End Sub)
                            Appelle(fenetreaide.PictureBox1, "OnClick", EventArgs.Empty)
                        End Sub)
                ' This call blocks until both dialogs close, so the assertions below run only
                ' after the queued actions have finished.
                Appelle(fenetre.aide, "OnClick", EventArgs.Empty)
                Assert.True(languesaffichees)
                Assert.True(horlogearretee)
                Assert.StartsWith("La règle du jeu", regle)
                Assert.False(fenetreaide.Visible)
                Assert.False(fenetreregle.Visible)
                Assert.True(fenetre.Enabled)
                Assert.Equal(528, fenetre.bouler1.Top)
                Assert.Equal(0, debut)
                Assert.True(fenetre.Timer1.Enabled)
            Next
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
                    Ensuite(Sub()
                                regle = fenetreregle.Label1.Text
                                fenetreregle.Button1.PerformClick()
                            End Sub)
                    Appelle(fenetreaide.Controls(image), "OnClick", EventArgs.Empty)
                End Sub)
        fenetreaide.ShowDialog()
        Assert.StartsWith(debutdutexte, regle)
        Assert.False(fenetreaide.Visible)
        Assert.False(fenetreregle.Visible)
        ' When help is opened by ShowDialog alone, debut ends at 1, while the run through the
        ' board's aide button leaves it at 0.
        Assert.Equal(1, debut)
    End Sub

End Class
