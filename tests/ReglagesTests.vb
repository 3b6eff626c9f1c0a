''' <summary>
''' Checks that mode, level and clock seconds are written to the INI file and that a new Form1 reads
''' them back when shown; a second round switches both options the other way.
''' </summary>
Public Class ReglagesTests

    <Fact>
    Public Sub ModeEtNiveauSontEnregistresEtRelusAuDemarrage()
        Using fenetre = Ouvre()
            fenetre.seul.PerformClick()
            fenetre.difficile.PerformClick()
            ecrireINI("temps", "temps", "10")
        End Using
        ' Read after disposal, the values are stored as the text "1" and "0", and the option not
        ' chosen gets "0".
        Assert.Equal("1", lireINI("choix du mode", "seul"))
        Assert.Equal("0", lireINI("choix du mode", "a2"))
        Assert.Equal("0", lireINI("niveaux", "facile"))
        Using fenetre As New Form1()
            fenetre.Show()
            Assert.True(fenetre.seul.Checked)
            Assert.True(fenetre.difficile.Checked)
            Assert.Equal("10", fenetretemps.selecttime.Text)
            fenetre.a2.PerformClick()
            fenetre.facile.PerformClick()
        End Using
        Assert.Equal("0", lireINI("choix du mode", "seul"))
        Assert.Equal("1", lireINI("niveaux", "facile"))
        Using fenetre As New Form1()
            fenetre.Show()
            Assert.True(fenetre.a2.Checked)
            Assert.True(fenetre.facile.Checked)
        End Using
    End Sub

End Class
